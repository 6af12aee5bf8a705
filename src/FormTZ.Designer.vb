Partial Class FormTZ
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Programm = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.spc_1 = New System.Windows.Forms.SplitContainer()
        Me.bt_M_Mon = New System.Windows.Forms.Button()
        Me.bt_M_DB = New System.Windows.Forms.Button()
        Me.bt_M_Admin = New System.Windows.Forms.Button()
        Me.bt_M_Plausi = New System.Windows.Forms.Button()
        Me.bt_M_Statistik = New System.Windows.Forms.Button()
        Me.bt_M_Control = New System.Windows.Forms.Button()
        Me.bt_M_Index = New System.Windows.Forms.Button()
        Me.bt_M_Work = New System.Windows.Forms.Button()
        Me.bt_M_Return = New System.Windows.Forms.Button()
        Me.bt_M_Ende = New System.Windows.Forms.Button()
        Me.bt_M_Bestand = New System.Windows.Forms.Button()
        Me.bt_M_Beleg = New System.Windows.Forms.Button()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.Titel = New System.Windows.Forms.TabPage()
        Me.pbx_Titel = New System.Windows.Forms.PictureBox()
        Me.Beleg = New System.Windows.Forms.TabPage()
        Me.pan_Pic = New System.Windows.Forms.Panel()
        Me.pBX_1_TZ = New System.Windows.Forms.PictureBox()
        Me.tx_1_R2Text = New System.Windows.Forms.TextBox()
        Me.tx_1_R1Text = New System.Windows.Forms.TextBox()
        Me.tx_1_R2Dat_Day = New System.Windows.Forms.TextBox()
        Me.tx_1_R1Dat_Day = New System.Windows.Forms.TextBox()
        Me.tx_1_R2Dat_JJ = New System.Windows.Forms.TextBox()
        Me.tx_1_R2Dat_MM = New System.Windows.Forms.TextBox()
        Me.tx_1_R1Dat_JJ = New System.Windows.Forms.TextBox()
        Me.tx_1_R2Dat_TT = New System.Windows.Forms.TextBox()
        Me.tx_1_R1Dat_MM = New System.Windows.Forms.TextBox()
        Me.tx_1_R1Dat_TT = New System.Windows.Forms.TextBox()
        Me.lbl_1_R2Text = New System.Windows.Forms.Label()
        Me.lbl_1_R1Text = New System.Windows.Forms.Label()
        Me.lbl_1_R2Dat = New System.Windows.Forms.Label()
        Me.lbl_1_R1Dat = New System.Windows.Forms.Label()
        Me.gbx_Double = New System.Windows.Forms.GroupBox()
        Me.lbl_TZD_4_ResText2 = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_ResText2 = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_ResText1 = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_ResText1 = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_R2Dat = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_R2Dat = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_R1Dat = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_R1Dat = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Sonst = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Sonst = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Druck = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Druck = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_StOrt = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_StOrt = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_StDat = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_StDat = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_GebOrt = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_GebOrt = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_GebDat = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_GebDat = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Geschlecht = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Geschlecht = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Beruf = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Beruf = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Titel = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Titel = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Vorname = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Vorname = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_NameZ = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_NameZ = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_GebName = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_GebName = New System.Windows.Forms.Label()
        Me.lbl_TZD_4_Name = New System.Windows.Forms.Label()
        Me.lbl_TZD_3_Name = New System.Windows.Forms.Label()
        Me.tx_1_SDat_Day = New System.Windows.Forms.TextBox()
        Me.tx_1_GDat_Day = New System.Windows.Forms.TextBox()
        Me.tx_1_SDat_JJ = New System.Windows.Forms.TextBox()
        Me.tx_1_SDat_MM = New System.Windows.Forms.TextBox()
        Me.tx_1_GDat_JJ = New System.Windows.Forms.TextBox()
        Me.tx_1_GDat_MM = New System.Windows.Forms.TextBox()
        Me.tx_1_Alter = New System.Windows.Forms.TextBox()
        Me.lbl_1_Alter = New System.Windows.Forms.Label()
        Me.gbx_1_Bestand = New System.Windows.Forms.GroupBox()
        Me.txt_11_info = New System.Windows.Forms.TextBox()
        Me.lbl_11_BestComb = New System.Windows.Forms.Label()
        Me.cbx_11_Best = New System.Windows.Forms.ComboBox()
        Me.lbx_Bestand1 = New System.Windows.Forms.ListBox()
        Me.gbx_1_PicBlaett = New System.Windows.Forms.GroupBox()
        Me.lbl_1_PicZaehler = New System.Windows.Forms.Label()
        Me.bt_1_BL_Next = New System.Windows.Forms.Label()
        Me.bt_1_BL_Prev = New System.Windows.Forms.Label()
        Me.rtx_1_Sonstiges = New System.Windows.Forms.RichTextBox()
        Me.tx_1_Druck = New System.Windows.Forms.TextBox()
        Me.tx_1_SOrt = New System.Windows.Forms.TextBox()
        Me.tx_1_SDat_TT = New System.Windows.Forms.TextBox()
        Me.tx_1_GOrt = New System.Windows.Forms.TextBox()
        Me.tx_1_GDat_TT = New System.Windows.Forms.TextBox()
        Me.tx_1_Geschlecht = New System.Windows.Forms.TextBox()
        Me.tx_1_Beruf = New System.Windows.Forms.TextBox()
        Me.tx_1_Titel = New System.Windows.Forms.TextBox()
        Me.tx_1_Vorname = New System.Windows.Forms.TextBox()
        Me.tx_1_NameZ = New System.Windows.Forms.TextBox()
        Me.tx_1_GebName = New System.Windows.Forms.TextBox()
        Me.tx_1_Name = New System.Windows.Forms.TextBox()
        Me.lbl_1_Sonstiges = New System.Windows.Forms.Label()
        Me.lbl_1_Druck = New System.Windows.Forms.Label()
        Me.lbl_1_SOrt = New System.Windows.Forms.Label()
        Me.lbl_1_GOrt = New System.Windows.Forms.Label()
        Me.lbl_1_SDat = New System.Windows.Forms.Label()
        Me.lbl_1_GDat = New System.Windows.Forms.Label()
        Me.lbl_1_Geschlecht = New System.Windows.Forms.Label()
        Me.lbl_1_Beruf = New System.Windows.Forms.Label()
        Me.lbl_1_Titel = New System.Windows.Forms.Label()
        Me.lbl_1_Vorname = New System.Windows.Forms.Label()
        Me.lbl_1_NameZ = New System.Windows.Forms.Label()
        Me.lbl_1_GebName = New System.Windows.Forms.Label()
        Me.lbl_1_Name = New System.Windows.Forms.Label()
        Me.bt_11_Cancel = New System.Windows.Forms.Button()
        Me.bt_11_OK = New System.Windows.Forms.Button()
        Me.Bestand = New System.Windows.Forms.TabPage()
        Me.bt_12_Check = New System.Windows.Forms.Button()
        Me.bt_12_Cancel = New System.Windows.Forms.Button()
        Me.bt_12_OK = New System.Windows.Forms.Button()
        Me.bt_12_Default = New System.Windows.Forms.Button()
        Me.bt_12_Aktuell = New System.Windows.Forms.Button()
        Me.gbx_2_Best = New System.Windows.Forms.GroupBox()
        Me.dgv_2_Bestand = New System.Windows.Forms.DataGridView()
        Me.Col1x = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tx_2_Lang = New System.Windows.Forms.TextBox()
        Me.tx_2_Kurz = New System.Windows.Forms.TextBox()
        Me.lbl_2_Anz2 = New System.Windows.Forms.Label()
        Me.lbl_2_Anz1 = New System.Windows.Forms.Label()
        Me.lbl_2_Lang = New System.Windows.Forms.Label()
        Me.lbl_2_Kurz = New System.Windows.Forms.Label()
        Me.Tabelle = New System.Windows.Forms.TabPage()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Col1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Detail = New System.Windows.Forms.TabPage()
        Me.tx_4_R2Dat_JJ_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R2Dat_JJ_von = New System.Windows.Forms.TextBox()
        Me.tx_4_R2Dat_MM_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R2Dat_MM_von = New System.Windows.Forms.TextBox()
        Me.tx_4_R2Dat_TT_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R2Dat_TT_von = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_JJ_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_JJ_von = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_MM_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_MM_von = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_TT_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_R1Dat_TT_von = New System.Windows.Forms.TextBox()
        Me.lbl_4_R2DatJJ = New System.Windows.Forms.Label()
        Me.lbl_4_R2DatMM = New System.Windows.Forms.Label()
        Me.lbl_4_R2DatTT = New System.Windows.Forms.Label()
        Me.lbl_4_R1DatJJ = New System.Windows.Forms.Label()
        Me.lbl_4_R1DatMM = New System.Windows.Forms.Label()
        Me.lbl_4_R1DatTT = New System.Windows.Forms.Label()
        Me.lbl_4_Plausi = New System.Windows.Forms.Label()
        Me.bt_4_Cancel = New System.Windows.Forms.Button()
        Me.tx_4_SDat_MM_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_SDat_MM_von = New System.Windows.Forms.TextBox()
        Me.tx_4_SDat_TT_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_SDat_TT_von = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_MM_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_MM_von = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_TT_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_TT_von = New System.Windows.Forms.TextBox()
        Me.lbl_4_GDatTT = New System.Windows.Forms.Label()
        Me.lbl_4_GDatMM = New System.Windows.Forms.Label()
        Me.lbl_4_SDatTT = New System.Windows.Forms.Label()
        Me.lbl_4_SDatMM = New System.Windows.Forms.Label()
        Me.bt_4_Starten = New System.Windows.Forms.Button()
        Me.tx_4_Druck_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_Druck_von = New System.Windows.Forms.TextBox()
        Me.tx_4_SOrt_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_SOrt_von = New System.Windows.Forms.TextBox()
        Me.tx_4_SDat_JJ_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_SDat_JJ_von = New System.Windows.Forms.TextBox()
        Me.tx_4_GOrt_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_GOrt_von = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_JJ_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_GDat_JJ_von = New System.Windows.Forms.TextBox()
        Me.tx_4_Beruf_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_Beruf_von = New System.Windows.Forms.TextBox()
        Me.tx_4_Titel_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_Titel_von = New System.Windows.Forms.TextBox()
        Me.tx_4_Vorname_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_Vorname_von = New System.Windows.Forms.TextBox()
        Me.tx_4_NameZ_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_NameZ_von = New System.Windows.Forms.TextBox()
        Me.tx_4_GebName_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_GebName_von = New System.Windows.Forms.TextBox()
        Me.tx_4_Name_bis = New System.Windows.Forms.TextBox()
        Me.tx_4_Name_von = New System.Windows.Forms.TextBox()
        Me.lbl_4_Druck = New System.Windows.Forms.Label()
        Me.lbl_4_SOrt = New System.Windows.Forms.Label()
        Me.lbl_4_SDatJJ = New System.Windows.Forms.Label()
        Me.lbl_4_GOrt = New System.Windows.Forms.Label()
        Me.lbl_4_GDatJJ = New System.Windows.Forms.Label()
        Me.lbl_4_Beruf = New System.Windows.Forms.Label()
        Me.lbl_4_Titel = New System.Windows.Forms.Label()
        Me.lbl_4_Vorname = New System.Windows.Forms.Label()
        Me.lbl_4_NameZ = New System.Windows.Forms.Label()
        Me.lbl_4_GebName = New System.Windows.Forms.Label()
        Me.lbl_4_Name = New System.Windows.Forms.Label()
        Me.lbl_4_Auswahl_bis = New System.Windows.Forms.Label()
        Me.lbl_4_Auswahl_von = New System.Windows.Forms.Label()
        Me.K_Index = New System.Windows.Forms.TabPage()
        Me.pgb_6 = New System.Windows.Forms.ProgressBar()
        Me.lbl_6_2_Text = New System.Windows.Forms.Label()
        Me.lbl_6_1_text = New System.Windows.Forms.Label()
        Me.bt_6_Start = New System.Windows.Forms.Button()
        Me.lbl_6_Header = New System.Windows.Forms.Label()
        Me.lbl_6_2X = New System.Windows.Forms.Label()
        Me.lbl_6_1X = New System.Windows.Forms.Label()
        Me.PicDouble = New System.Windows.Forms.TabPage()
        Me.bt_TZP_Dub = New System.Windows.Forms.Button()
        Me.pbx_Help = New System.Windows.Forms.PictureBox()
        Me.bt_TZP_InfoN4 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoN3 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoN2 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoN1 = New System.Windows.Forms.Label()
        Me.bt_TZP_PN4 = New System.Windows.Forms.Button()
        Me.bt_TZP_PN3 = New System.Windows.Forms.Button()
        Me.bt_TZP_PA4 = New System.Windows.Forms.Button()
        Me.bt_TZP_PA3 = New System.Windows.Forms.Button()
        Me.pbx_TZP_PN4 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PN3 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PA4 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PA3 = New System.Windows.Forms.PictureBox()
        Me.bt_TZP_InfoA4 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoA3 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoA2 = New System.Windows.Forms.Label()
        Me.bt_TZP_InfoA1 = New System.Windows.Forms.Label()
        Me.bt_TZP_PN2 = New System.Windows.Forms.Button()
        Me.bt_TZP_PN1 = New System.Windows.Forms.Button()
        Me.bt_TZP_PA2 = New System.Windows.Forms.Button()
        Me.bt_TZP_PA1 = New System.Windows.Forms.Button()
        Me.bt_TZP_Cancel = New System.Windows.Forms.Button()
        Me.bt_TZP_OK = New System.Windows.Forms.Button()
        Me.lbl_TZP_Neu = New System.Windows.Forms.Label()
        Me.lbl_TZP_Alt = New System.Windows.Forms.Label()
        Me.pbx_TZP_PN2 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PN1 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PA2 = New System.Windows.Forms.PictureBox()
        Me.pbx_TZP_PA1 = New System.Windows.Forms.PictureBox()
        Me.Statistik = New System.Windows.Forms.TabPage()
        Me.dgv_100 = New System.Windows.Forms.DataGridView()
        Me.col1001 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col1002 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col1003 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col1004 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col1005 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col1006 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_8_100 = New System.Windows.Forms.Label()
        Me.lbl_8_Header = New System.Windows.Forms.Label()
        Me.lbl_8_Titel = New System.Windows.Forms.Label()
        Me.lbx_Stat = New System.Windows.Forms.ListBox()
        Me.Admin = New System.Windows.Forms.TabPage()
        Me.bt_Ad_Cancel = New System.Windows.Forms.Button()
        Me.bt_Ad_OK = New System.Windows.Forms.Button()
        Me.lbl_9_Header = New System.Windows.Forms.Label()
        Me.lbl_9_MandNr2 = New System.Windows.Forms.Label()
        Me.lbl_9_MandNr = New System.Windows.Forms.Label()
        Me.tx_9_Name = New System.Windows.Forms.TextBox()
        Me.grp_Mask = New System.Windows.Forms.GroupBox()
        Me.lbl_9_Head4 = New System.Windows.Forms.Label()
        Me.lbl_9_Head3 = New System.Windows.Forms.Label()
        Me.lbl_9_Head2 = New System.Windows.Forms.Label()
        Me.lbl_9_Head1 = New System.Windows.Forms.Label()
        Me.tx_9_Size4 = New System.Windows.Forms.TextBox()
        Me.tx_9_Size3 = New System.Windows.Forms.TextBox()
        Me.lbl_9_Var1 = New System.Windows.Forms.Label()
        Me.tx_9_Var4 = New System.Windows.Forms.TextBox()
        Me.lbl_9_Var4 = New System.Windows.Forms.Label()
        Me.tx_9_Var3 = New System.Windows.Forms.TextBox()
        Me.lbl_9_Var3 = New System.Windows.Forms.Label()
        Me.tx_9_Var2 = New System.Windows.Forms.TextBox()
        Me.lbl_9_Var2 = New System.Windows.Forms.Label()
        Me.tx_9_Var1 = New System.Windows.Forms.TextBox()
        Me.chk_9_Var1 = New System.Windows.Forms.CheckBox()
        Me.chk_9_Var4 = New System.Windows.Forms.CheckBox()
        Me.chk_9_Var2 = New System.Windows.Forms.CheckBox()
        Me.chk_9_Var3 = New System.Windows.Forms.CheckBox()
        Me.lbl_9_Md_Name = New System.Windows.Forms.Label()
        Me.Pfade = New System.Windows.Forms.TabPage()
        Me.grp_Pfade = New System.Windows.Forms.GroupBox()
        Me.bt_9_Cancel = New System.Windows.Forms.Button()
        Me.bt_9_OK = New System.Windows.Forms.Button()
        Me.tx_Pfad4 = New System.Windows.Forms.TextBox()
        Me.tx_Pfad3 = New System.Windows.Forms.TextBox()
        Me.tx_Pfad2 = New System.Windows.Forms.TextBox()
        Me.tx_Pfad1 = New System.Windows.Forms.TextBox()
        Me.rb_Pfad4 = New System.Windows.Forms.RadioButton()
        Me.rb_Pfad3 = New System.Windows.Forms.RadioButton()
        Me.rb_Pfad2 = New System.Windows.Forms.RadioButton()
        Me.rb_Pfad1 = New System.Windows.Forms.RadioButton()
        Me.Info = New System.Windows.Forms.TabPage()
        Me.bt_I_OK = New System.Windows.Forms.Button()
        Me.chb_I_01 = New System.Windows.Forms.CheckBox()
        Me.rtx_I_01 = New System.Windows.Forms.RichTextBox()
        Me.Monitor = New System.Windows.Forms.TabPage()
        Me.gbx_monitor = New System.Windows.Forms.GroupBox()
        Me.rb_M3 = New System.Windows.Forms.RadioButton()
        Me.rb_M2 = New System.Windows.Forms.RadioButton()
        Me.rb_M1 = New System.Windows.Forms.RadioButton()
        Me.Sammel = New System.Windows.Forms.TabPage()
        Me.tx_12_GOrt = New System.Windows.Forms.TextBox()
        Me.lbl_12_GOrt = New System.Windows.Forms.Label()
        Me.gbx_12_PicBlaett = New System.Windows.Forms.GroupBox()
        Me.bt_12_BL_Next = New System.Windows.Forms.Button()
        Me.bt_12_BL_Prev = New System.Windows.Forms.Button()
        Me.lbl_12_PicZaehler = New System.Windows.Forms.Label()
        Me.lbl_12_Bez = New System.Windows.Forms.Label()
        Me.tx_12_Druck = New System.Windows.Forms.TextBox()
        Me.lbl_12_Druck = New System.Windows.Forms.Label()
        Me.tx_12_Geschlecht = New System.Windows.Forms.TextBox()
        Me.lbl_12_Geschlecht = New System.Windows.Forms.Label()
        Me.dgv_Sammel = New System.Windows.Forms.DataGridView()
        Me.c1_Lfd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c2_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c3_VName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c4_SDat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c5_SOrt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PIC_12 = New System.Windows.Forms.PictureBox()
        Me.Bt_12_Ready = New System.Windows.Forms.Button()
        Me.Bt_12_Add = New System.Windows.Forms.Button()
        Me.Bt_12_IO = New System.Windows.Forms.Button()
        Me.tx_12_Bem = New System.Windows.Forms.TextBox()
        Me.tx_12_SOrt = New System.Windows.Forms.TextBox()
        Me.tx_12_SDat_JJ = New System.Windows.Forms.TextBox()
        Me.tx_12_SDat_MM = New System.Windows.Forms.TextBox()
        Me.tx_12_SDat_TT = New System.Windows.Forms.TextBox()
        Me.tx_12_VName = New System.Windows.Forms.TextBox()
        Me.tx_12_Name = New System.Windows.Forms.TextBox()
        Me.lbl_12_Bem = New System.Windows.Forms.Label()
        Me.lbl_12_SOrt = New System.Windows.Forms.Label()
        Me.lbl_12_SDat = New System.Windows.Forms.Label()
        Me.lbl_12_VName = New System.Windows.Forms.Label()
        Me.lbl_12_Name = New System.Windows.Forms.Label()
        Me.tx_12_Bez = New System.Windows.Forms.TextBox()
        Me.lbl_12_SNr = New System.Windows.Forms.Label()
        Me.Lbl_12_Header = New System.Windows.Forms.Label()
        Me.gbx_BestKZ = New System.Windows.Forms.GroupBox()
        Me.lbl_0_BestKZ = New System.Windows.Forms.Label()
        Me.gbx_0_Blaettern = New System.Windows.Forms.GroupBox()
        Me.lbl_Zaehler = New System.Windows.Forms.Label()
        Me.bt_BL_Last = New System.Windows.Forms.Button()
        Me.bt_BL_Next = New System.Windows.Forms.Button()
        Me.bt_BL_Prev = New System.Windows.Forms.Button()
        Me.bt_BL_First = New System.Windows.Forms.Button()
        Me.Statusleiste = New System.Windows.Forms.StatusStrip()
        Me.Stat_Autor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Release = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_AnzBel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Mann = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Frau = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_AnzBest = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_AnzSel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Datum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Zeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_ID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stat_Sort = New System.Windows.Forms.ToolStripStatusLabel()
        Me.gbx_Print = New System.Windows.Forms.GroupBox()
        Me.bt_0_Print = New System.Windows.Forms.Button()
        Me.gbx_Tab = New System.Windows.Forms.GroupBox()
        Me.bt_0_Tabelle = New System.Windows.Forms.Button()
        Me.gbx_OK = New System.Windows.Forms.GroupBox()
        Me.lbl_0_Cancel = New System.Windows.Forms.Label()
        Me.lbl_0_Aend = New System.Windows.Forms.Label()
        Me.lbl_0_New = New System.Windows.Forms.Label()
        Me.bt_0_New = New System.Windows.Forms.Button()
        Me.bt_0_Aend = New System.Windows.Forms.Button()
        Me.bt_0_Cancel = New System.Windows.Forms.Button()
        Me.gbx_Ident = New System.Windows.Forms.GroupBox()
        Me.cbx_0_BKZ = New System.Windows.Forms.ComboBox()
        Me.gbx_SName = New System.Windows.Forms.GroupBox()
        Me.bt_0_Search2 = New System.Windows.Forms.Button()
        Me.tx_0_SName = New System.Windows.Forms.TextBox()
        Me.gbx_Filter = New System.Windows.Forms.GroupBox()
        Me.bt_0_Filter = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.bt_0_Excel = New System.Windows.Forms.Button()
        Me.gbx_Excel = New System.Windows.Forms.GroupBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.spc_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spc_1.Panel1.SuspendLayout()
        Me.spc_1.Panel2.SuspendLayout()
        Me.spc_1.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.Titel.SuspendLayout()
        CType(Me.pbx_Titel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Beleg.SuspendLayout()
        Me.pan_Pic.SuspendLayout()
        CType(Me.pBX_1_TZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx_Double.SuspendLayout()
        Me.gbx_1_Bestand.SuspendLayout()
        Me.gbx_1_PicBlaett.SuspendLayout()
        Me.Bestand.SuspendLayout()
        Me.gbx_2_Best.SuspendLayout()
        CType(Me.dgv_2_Bestand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabelle.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Detail.SuspendLayout()
        Me.K_Index.SuspendLayout()
        Me.PicDouble.SuspendLayout()
        CType(Me.pbx_Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbx_TZP_PA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Statistik.SuspendLayout()
        CType(Me.dgv_100, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Admin.SuspendLayout()
        Me.grp_Mask.SuspendLayout()
        Me.Pfade.SuspendLayout()
        Me.grp_Pfade.SuspendLayout()
        Me.Info.SuspendLayout()
        Me.Monitor.SuspendLayout()
        Me.gbx_monitor.SuspendLayout()
        Me.Sammel.SuspendLayout()
        Me.gbx_12_PicBlaett.SuspendLayout()
        CType(Me.dgv_Sammel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC_12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx_BestKZ.SuspendLayout()
        Me.gbx_0_Blaettern.SuspendLayout()
        Me.Statusleiste.SuspendLayout()
        Me.gbx_Print.SuspendLayout()
        Me.gbx_Tab.SuspendLayout()
        Me.gbx_OK.SuspendLayout()
        Me.gbx_Ident.SuspendLayout()
        Me.gbx_SName.SuspendLayout()
        Me.gbx_Filter.SuspendLayout()
        Me.gbx_Excel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Programm
        '
        Me.lbl_Programm.AutoSize = True
        Me.lbl_Programm.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_Programm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Programm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Programm.Location = New System.Drawing.Point(3, 9)
        Me.lbl_Programm.MinimumSize = New System.Drawing.Size(160, 60)
        Me.lbl_Programm.Name = "lbl_Programm"
        Me.lbl_Programm.Size = New System.Drawing.Size(160, 60)
        Me.lbl_Programm.TabIndex = 1
        Me.lbl_Programm.Text = "Menü"
        Me.lbl_Programm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.spc_1)
        Me.Panel1.Location = New System.Drawing.Point(3, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1238, 668)
        Me.Panel1.TabIndex = 2
        '
        'spc_1
        '
        Me.spc_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spc_1.Location = New System.Drawing.Point(0, 0)
        Me.spc_1.Name = "spc_1"
        '
        'spc_1.Panel1
        '
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Mon)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_DB)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Admin)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Plausi)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Statistik)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Control)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Index)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Work)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Return)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Ende)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Bestand)
        Me.spc_1.Panel1.Controls.Add(Me.bt_M_Beleg)
        '
        'spc_1.Panel2
        '
        Me.spc_1.Panel2.Controls.Add(Me.Tab1)
        Me.spc_1.Size = New System.Drawing.Size(1238, 668)
        Me.spc_1.SplitterDistance = 174
        Me.spc_1.TabIndex = 0
        '
        'bt_M_Mon
        '
        Me.bt_M_Mon.Location = New System.Drawing.Point(8, 451)
        Me.bt_M_Mon.Name = "bt_M_Mon"
        Me.bt_M_Mon.Size = New System.Drawing.Size(143, 35)
        Me.bt_M_Mon.TabIndex = 13
        Me.bt_M_Mon.Text = "Monitor"
        Me.bt_M_Mon.UseVisualStyleBackColor = True
        '
        'bt_M_DB
        '
        Me.bt_M_DB.Location = New System.Drawing.Point(9, 291)
        Me.bt_M_DB.Name = "bt_M_DB"
        Me.bt_M_DB.Size = New System.Drawing.Size(138, 35)
        Me.bt_M_DB.TabIndex = 12
        Me.bt_M_DB.Text = "Prüfen DB / Scan"
        Me.bt_M_DB.UseVisualStyleBackColor = True
        '
        'bt_M_Admin
        '
        Me.bt_M_Admin.Location = New System.Drawing.Point(5, 492)
        Me.bt_M_Admin.Name = "bt_M_Admin"
        Me.bt_M_Admin.Size = New System.Drawing.Size(143, 35)
        Me.bt_M_Admin.TabIndex = 11
        Me.bt_M_Admin.Text = "Verwaltung"
        Me.bt_M_Admin.UseVisualStyleBackColor = True
        '
        'bt_M_Plausi
        '
        Me.bt_M_Plausi.Location = New System.Drawing.Point(15, 332)
        Me.bt_M_Plausi.Name = "bt_M_Plausi"
        Me.bt_M_Plausi.Size = New System.Drawing.Size(138, 35)
        Me.bt_M_Plausi.TabIndex = 10
        Me.bt_M_Plausi.Text = "Altersplausi"
        Me.bt_M_Plausi.UseVisualStyleBackColor = True
        '
        'bt_M_Statistik
        '
        Me.bt_M_Statistik.Location = New System.Drawing.Point(12, 207)
        Me.bt_M_Statistik.Name = "bt_M_Statistik"
        Me.bt_M_Statistik.Size = New System.Drawing.Size(138, 35)
        Me.bt_M_Statistik.TabIndex = 9
        Me.bt_M_Statistik.Text = "Altersstatistik"
        Me.bt_M_Statistik.UseVisualStyleBackColor = True
        '
        'bt_M_Control
        '
        Me.bt_M_Control.Location = New System.Drawing.Point(12, 250)
        Me.bt_M_Control.Name = "bt_M_Control"
        Me.bt_M_Control.Size = New System.Drawing.Size(138, 35)
        Me.bt_M_Control.TabIndex = 8
        Me.bt_M_Control.Text = "Prüfen Scan-Bestand"
        Me.bt_M_Control.UseVisualStyleBackColor = True
        '
        'bt_M_Index
        '
        Me.bt_M_Index.Location = New System.Drawing.Point(12, 166)
        Me.bt_M_Index.Name = "bt_M_Index"
        Me.bt_M_Index.Size = New System.Drawing.Size(138, 35)
        Me.bt_M_Index.TabIndex = 7
        Me.bt_M_Index.Text = "Indexaufbau"
        Me.bt_M_Index.UseVisualStyleBackColor = True
        '
        'bt_M_Work
        '
        Me.bt_M_Work.Location = New System.Drawing.Point(5, 80)
        Me.bt_M_Work.Name = "bt_M_Work"
        Me.bt_M_Work.Size = New System.Drawing.Size(146, 34)
        Me.bt_M_Work.TabIndex = 6
        Me.bt_M_Work.Text = "Workspace"
        Me.bt_M_Work.UseVisualStyleBackColor = True
        '
        'bt_M_Return
        '
        Me.bt_M_Return.Location = New System.Drawing.Point(5, 548)
        Me.bt_M_Return.Name = "bt_M_Return"
        Me.bt_M_Return.Size = New System.Drawing.Size(143, 35)
        Me.bt_M_Return.TabIndex = 5
        Me.bt_M_Return.Text = "Zurück"
        Me.bt_M_Return.UseVisualStyleBackColor = True
        '
        'bt_M_Ende
        '
        Me.bt_M_Ende.Location = New System.Drawing.Point(5, 601)
        Me.bt_M_Ende.Name = "bt_M_Ende"
        Me.bt_M_Ende.Size = New System.Drawing.Size(143, 35)
        Me.bt_M_Ende.TabIndex = 3
        Me.bt_M_Ende.Text = "Programmende"
        Me.bt_M_Ende.UseVisualStyleBackColor = True
        '
        'bt_M_Bestand
        '
        Me.bt_M_Bestand.Location = New System.Drawing.Point(4, 42)
        Me.bt_M_Bestand.Name = "bt_M_Bestand"
        Me.bt_M_Bestand.Size = New System.Drawing.Size(146, 34)
        Me.bt_M_Bestand.TabIndex = 2
        Me.bt_M_Bestand.Text = "Bestand"
        Me.bt_M_Bestand.UseVisualStyleBackColor = True
        '
        'bt_M_Beleg
        '
        Me.bt_M_Beleg.Location = New System.Drawing.Point(5, 3)
        Me.bt_M_Beleg.Name = "bt_M_Beleg"
        Me.bt_M_Beleg.Size = New System.Drawing.Size(148, 33)
        Me.bt_M_Beleg.TabIndex = 1
        Me.bt_M_Beleg.Text = "Beleg"
        Me.bt_M_Beleg.UseVisualStyleBackColor = True
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.Titel)
        Me.Tab1.Controls.Add(Me.Beleg)
        Me.Tab1.Controls.Add(Me.Bestand)
        Me.Tab1.Controls.Add(Me.Tabelle)
        Me.Tab1.Controls.Add(Me.Detail)
        Me.Tab1.Controls.Add(Me.K_Index)
        Me.Tab1.Controls.Add(Me.PicDouble)
        Me.Tab1.Controls.Add(Me.Statistik)
        Me.Tab1.Controls.Add(Me.Admin)
        Me.Tab1.Controls.Add(Me.Pfade)
        Me.Tab1.Controls.Add(Me.Info)
        Me.Tab1.Controls.Add(Me.Monitor)
        Me.Tab1.Controls.Add(Me.Sammel)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(1060, 668)
        Me.Tab1.TabIndex = 0
        Me.Tab1.TabStop = False
        '
        'Titel
        '
        Me.Titel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Titel.Controls.Add(Me.pbx_Titel)
        Me.Titel.Location = New System.Drawing.Point(4, 22)
        Me.Titel.Name = "Titel"
        Me.Titel.Size = New System.Drawing.Size(1052, 642)
        Me.Titel.TabIndex = 2
        Me.Titel.Text = "Titel"
        Me.Titel.UseVisualStyleBackColor = True
        '
        'pbx_Titel
        '
        Me.pbx_Titel.Image = My.Resources.Resources.Beten
        Me.pbx_Titel.Location = New System.Drawing.Point(331, 66)
        Me.pbx_Titel.Name = "pbx_Titel"
        Me.pbx_Titel.Size = New System.Drawing.Size(280, 405)
        Me.pbx_Titel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbx_Titel.TabIndex = 0
        Me.pbx_Titel.TabStop = False
        '
        'Beleg
        '
        Me.Beleg.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Beleg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Beleg.Controls.Add(Me.pan_Pic)
        Me.Beleg.Controls.Add(Me.tx_1_R2Text)
        Me.Beleg.Controls.Add(Me.tx_1_R1Text)
        Me.Beleg.Controls.Add(Me.tx_1_R2Dat_Day)
        Me.Beleg.Controls.Add(Me.tx_1_R1Dat_Day)
        Me.Beleg.Controls.Add(Me.tx_1_R2Dat_JJ)
        Me.Beleg.Controls.Add(Me.tx_1_R2Dat_MM)
        Me.Beleg.Controls.Add(Me.tx_1_R1Dat_JJ)
        Me.Beleg.Controls.Add(Me.tx_1_R2Dat_TT)
        Me.Beleg.Controls.Add(Me.tx_1_R1Dat_MM)
        Me.Beleg.Controls.Add(Me.tx_1_R1Dat_TT)
        Me.Beleg.Controls.Add(Me.lbl_1_R2Text)
        Me.Beleg.Controls.Add(Me.lbl_1_R1Text)
        Me.Beleg.Controls.Add(Me.lbl_1_R2Dat)
        Me.Beleg.Controls.Add(Me.lbl_1_R1Dat)
        Me.Beleg.Controls.Add(Me.gbx_Double)
        Me.Beleg.Controls.Add(Me.tx_1_SDat_Day)
        Me.Beleg.Controls.Add(Me.tx_1_GDat_Day)
        Me.Beleg.Controls.Add(Me.tx_1_SDat_JJ)
        Me.Beleg.Controls.Add(Me.tx_1_SDat_MM)
        Me.Beleg.Controls.Add(Me.tx_1_GDat_JJ)
        Me.Beleg.Controls.Add(Me.tx_1_GDat_MM)
        Me.Beleg.Controls.Add(Me.tx_1_Alter)
        Me.Beleg.Controls.Add(Me.lbl_1_Alter)
        Me.Beleg.Controls.Add(Me.gbx_1_Bestand)
        Me.Beleg.Controls.Add(Me.gbx_1_PicBlaett)
        Me.Beleg.Controls.Add(Me.rtx_1_Sonstiges)
        Me.Beleg.Controls.Add(Me.tx_1_Druck)
        Me.Beleg.Controls.Add(Me.tx_1_SOrt)
        Me.Beleg.Controls.Add(Me.tx_1_SDat_TT)
        Me.Beleg.Controls.Add(Me.tx_1_GOrt)
        Me.Beleg.Controls.Add(Me.tx_1_GDat_TT)
        Me.Beleg.Controls.Add(Me.tx_1_Geschlecht)
        Me.Beleg.Controls.Add(Me.tx_1_Beruf)
        Me.Beleg.Controls.Add(Me.tx_1_Titel)
        Me.Beleg.Controls.Add(Me.tx_1_Vorname)
        Me.Beleg.Controls.Add(Me.tx_1_NameZ)
        Me.Beleg.Controls.Add(Me.tx_1_GebName)
        Me.Beleg.Controls.Add(Me.tx_1_Name)
        Me.Beleg.Controls.Add(Me.lbl_1_Sonstiges)
        Me.Beleg.Controls.Add(Me.lbl_1_Druck)
        Me.Beleg.Controls.Add(Me.lbl_1_SOrt)
        Me.Beleg.Controls.Add(Me.lbl_1_GOrt)
        Me.Beleg.Controls.Add(Me.lbl_1_SDat)
        Me.Beleg.Controls.Add(Me.lbl_1_GDat)
        Me.Beleg.Controls.Add(Me.lbl_1_Geschlecht)
        Me.Beleg.Controls.Add(Me.lbl_1_Beruf)
        Me.Beleg.Controls.Add(Me.lbl_1_Titel)
        Me.Beleg.Controls.Add(Me.lbl_1_Vorname)
        Me.Beleg.Controls.Add(Me.lbl_1_NameZ)
        Me.Beleg.Controls.Add(Me.lbl_1_GebName)
        Me.Beleg.Controls.Add(Me.lbl_1_Name)
        Me.Beleg.Controls.Add(Me.bt_11_Cancel)
        Me.Beleg.Controls.Add(Me.bt_11_OK)
        Me.Beleg.Location = New System.Drawing.Point(4, 22)
        Me.Beleg.Name = "Beleg"
        Me.Beleg.Padding = New System.Windows.Forms.Padding(3)
        Me.Beleg.Size = New System.Drawing.Size(1052, 642)
        Me.Beleg.TabIndex = 0
        Me.Beleg.Text = "Beleg"
        Me.Beleg.UseVisualStyleBackColor = True
        '
        'pan_Pic
        '
        Me.pan_Pic.AutoScroll = True
        Me.pan_Pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Pic.Controls.Add(Me.pBX_1_TZ)
        Me.pan_Pic.Location = New System.Drawing.Point(628, 33)
        Me.pan_Pic.Name = "pan_Pic"
        Me.pan_Pic.Padding = New System.Windows.Forms.Padding(2)
        Me.pan_Pic.Size = New System.Drawing.Size(200, 348)
        Me.pan_Pic.TabIndex = 55
        '
        'pBX_1_TZ
        '
        Me.pBX_1_TZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBX_1_TZ.Location = New System.Drawing.Point(23, 60)
        Me.pBX_1_TZ.Name = "pBX_1_TZ"
        Me.pBX_1_TZ.Size = New System.Drawing.Size(144, 204)
        Me.pBX_1_TZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pBX_1_TZ.TabIndex = 25
        Me.pBX_1_TZ.TabStop = False
        '
        'tx_1_R2Text
        '
        Me.tx_1_R2Text.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R2Text.Location = New System.Drawing.Point(109, 359)
        Me.tx_1_R2Text.Name = "tx_1_R2Text"
        Me.tx_1_R2Text.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_R2Text.TabIndex = 54
        '
        'tx_1_R1Text
        '
        Me.tx_1_R1Text.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R1Text.Location = New System.Drawing.Point(113, 341)
        Me.tx_1_R1Text.Name = "tx_1_R1Text"
        Me.tx_1_R1Text.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_R1Text.TabIndex = 53
        '
        'tx_1_R2Dat_Day
        '
        Me.tx_1_R2Dat_Day.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R2Dat_Day.Location = New System.Drawing.Point(229, 321)
        Me.tx_1_R2Dat_Day.Name = "tx_1_R2Dat_Day"
        Me.tx_1_R2Dat_Day.ReadOnly = True
        Me.tx_1_R2Dat_Day.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_R2Dat_Day.TabIndex = 52
        '
        'tx_1_R1Dat_Day
        '
        Me.tx_1_R1Dat_Day.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R1Dat_Day.Location = New System.Drawing.Point(229, 298)
        Me.tx_1_R1Dat_Day.Name = "tx_1_R1Dat_Day"
        Me.tx_1_R1Dat_Day.ReadOnly = True
        Me.tx_1_R1Dat_Day.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_R1Dat_Day.TabIndex = 51
        '
        'tx_1_R2Dat_JJ
        '
        Me.tx_1_R2Dat_JJ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R2Dat_JJ.Location = New System.Drawing.Point(185, 321)
        Me.tx_1_R2Dat_JJ.Name = "tx_1_R2Dat_JJ"
        Me.tx_1_R2Dat_JJ.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R2Dat_JJ.TabIndex = 50
        '
        'tx_1_R2Dat_MM
        '
        Me.tx_1_R2Dat_MM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R2Dat_MM.Location = New System.Drawing.Point(150, 318)
        Me.tx_1_R2Dat_MM.Name = "tx_1_R2Dat_MM"
        Me.tx_1_R2Dat_MM.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R2Dat_MM.TabIndex = 49
        '
        'tx_1_R1Dat_JJ
        '
        Me.tx_1_R1Dat_JJ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R1Dat_JJ.Location = New System.Drawing.Point(187, 299)
        Me.tx_1_R1Dat_JJ.Name = "tx_1_R1Dat_JJ"
        Me.tx_1_R1Dat_JJ.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R1Dat_JJ.TabIndex = 48
        '
        'tx_1_R2Dat_TT
        '
        Me.tx_1_R2Dat_TT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R2Dat_TT.Location = New System.Drawing.Point(109, 319)
        Me.tx_1_R2Dat_TT.Name = "tx_1_R2Dat_TT"
        Me.tx_1_R2Dat_TT.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R2Dat_TT.TabIndex = 47
        '
        'tx_1_R1Dat_MM
        '
        Me.tx_1_R1Dat_MM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R1Dat_MM.Location = New System.Drawing.Point(148, 299)
        Me.tx_1_R1Dat_MM.Name = "tx_1_R1Dat_MM"
        Me.tx_1_R1Dat_MM.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R1Dat_MM.TabIndex = 46
        '
        'tx_1_R1Dat_TT
        '
        Me.tx_1_R1Dat_TT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_R1Dat_TT.Location = New System.Drawing.Point(111, 301)
        Me.tx_1_R1Dat_TT.Name = "tx_1_R1Dat_TT"
        Me.tx_1_R1Dat_TT.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_R1Dat_TT.TabIndex = 45
        '
        'lbl_1_R2Text
        '
        Me.lbl_1_R2Text.AutoSize = True
        Me.lbl_1_R2Text.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_R2Text.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_R2Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_R2Text.Location = New System.Drawing.Point(10, 361)
        Me.lbl_1_R2Text.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_R2Text.Name = "lbl_1_R2Text"
        Me.lbl_1_R2Text.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_R2Text.TabIndex = 44
        Me.lbl_1_R2Text.Text = "Res_2_Text"
        Me.lbl_1_R2Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_R1Text
        '
        Me.lbl_1_R1Text.AutoSize = True
        Me.lbl_1_R1Text.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_R1Text.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_R1Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_R1Text.Location = New System.Drawing.Point(7, 341)
        Me.lbl_1_R1Text.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_R1Text.Name = "lbl_1_R1Text"
        Me.lbl_1_R1Text.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_R1Text.TabIndex = 43
        Me.lbl_1_R1Text.Text = "Res_1_Text"
        Me.lbl_1_R1Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_R2Dat
        '
        Me.lbl_1_R2Dat.AutoSize = True
        Me.lbl_1_R2Dat.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_R2Dat.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_R2Dat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_R2Dat.Location = New System.Drawing.Point(9, 321)
        Me.lbl_1_R2Dat.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_R2Dat.Name = "lbl_1_R2Dat"
        Me.lbl_1_R2Dat.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_R2Dat.TabIndex = 42
        Me.lbl_1_R2Dat.Text = "Res_2_Dat"
        Me.lbl_1_R2Dat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_R1Dat
        '
        Me.lbl_1_R1Dat.AutoSize = True
        Me.lbl_1_R1Dat.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_R1Dat.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_R1Dat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_R1Dat.Location = New System.Drawing.Point(9, 301)
        Me.lbl_1_R1Dat.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_R1Dat.Name = "lbl_1_R1Dat"
        Me.lbl_1_R1Dat.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_R1Dat.TabIndex = 41
        Me.lbl_1_R1Dat.Text = "Res_1_Dat"
        Me.lbl_1_R1Dat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbx_Double
        '
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_ResText2)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_ResText2)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_ResText1)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_ResText1)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_R2Dat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_R2Dat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_R1Dat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_R1Dat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Sonst)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Sonst)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Druck)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Druck)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_StOrt)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_StOrt)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_StDat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_StDat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_GebOrt)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_GebOrt)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_GebDat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_GebDat)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Geschlecht)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Geschlecht)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Beruf)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Beruf)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Titel)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Titel)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Vorname)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Vorname)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_NameZ)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_NameZ)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_GebName)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_GebName)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_4_Name)
        Me.gbx_Double.Controls.Add(Me.lbl_TZD_3_Name)
        Me.gbx_Double.Location = New System.Drawing.Point(764, 18)
        Me.gbx_Double.Name = "gbx_Double"
        Me.gbx_Double.Size = New System.Drawing.Size(259, 481)
        Me.gbx_Double.TabIndex = 40
        Me.gbx_Double.TabStop = False
        Me.gbx_Double.Text = "GroupBox1"
        '
        'lbl_TZD_4_ResText2
        '
        Me.lbl_TZD_4_ResText2.Location = New System.Drawing.Point(120, 346)
        Me.lbl_TZD_4_ResText2.Name = "lbl_TZD_4_ResText2"
        Me.lbl_TZD_4_ResText2.Size = New System.Drawing.Size(59, 13)
        Me.lbl_TZD_4_ResText2.TabIndex = 34
        Me.lbl_TZD_4_ResText2.Text = "ResText2"
        '
        'lbl_TZD_3_ResText2
        '
        Me.lbl_TZD_3_ResText2.Location = New System.Drawing.Point(26, 346)
        Me.lbl_TZD_3_ResText2.Name = "lbl_TZD_3_ResText2"
        Me.lbl_TZD_3_ResText2.Size = New System.Drawing.Size(71, 13)
        Me.lbl_TZD_3_ResText2.TabIndex = 33
        Me.lbl_TZD_3_ResText2.Text = "ResText2"
        '
        'lbl_TZD_4_ResText1
        '
        Me.lbl_TZD_4_ResText1.Location = New System.Drawing.Point(120, 326)
        Me.lbl_TZD_4_ResText1.Name = "lbl_TZD_4_ResText1"
        Me.lbl_TZD_4_ResText1.Size = New System.Drawing.Size(59, 13)
        Me.lbl_TZD_4_ResText1.TabIndex = 32
        Me.lbl_TZD_4_ResText1.Text = "ResText1"
        '
        'lbl_TZD_3_ResText1
        '
        Me.lbl_TZD_3_ResText1.Location = New System.Drawing.Point(26, 323)
        Me.lbl_TZD_3_ResText1.Name = "lbl_TZD_3_ResText1"
        Me.lbl_TZD_3_ResText1.Size = New System.Drawing.Size(65, 13)
        Me.lbl_TZD_3_ResText1.TabIndex = 31
        Me.lbl_TZD_3_ResText1.Text = "ResText1"
        '
        'lbl_TZD_4_R2Dat
        '
        Me.lbl_TZD_4_R2Dat.Location = New System.Drawing.Point(118, 303)
        Me.lbl_TZD_4_R2Dat.Name = "lbl_TZD_4_R2Dat"
        Me.lbl_TZD_4_R2Dat.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_4_R2Dat.TabIndex = 30
        Me.lbl_TZD_4_R2Dat.Text = "ResDat2"
        '
        'lbl_TZD_3_R2Dat
        '
        Me.lbl_TZD_3_R2Dat.Location = New System.Drawing.Point(26, 303)
        Me.lbl_TZD_3_R2Dat.Name = "lbl_TZD_3_R2Dat"
        Me.lbl_TZD_3_R2Dat.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_3_R2Dat.TabIndex = 29
        Me.lbl_TZD_3_R2Dat.Text = "ResDat2"
        '
        'lbl_TZD_4_R1Dat
        '
        Me.lbl_TZD_4_R1Dat.Location = New System.Drawing.Point(117, 281)
        Me.lbl_TZD_4_R1Dat.Name = "lbl_TZD_4_R1Dat"
        Me.lbl_TZD_4_R1Dat.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_4_R1Dat.TabIndex = 28
        Me.lbl_TZD_4_R1Dat.Text = "ResDat1"
        '
        'lbl_TZD_3_R1Dat
        '
        Me.lbl_TZD_3_R1Dat.Location = New System.Drawing.Point(26, 280)
        Me.lbl_TZD_3_R1Dat.Name = "lbl_TZD_3_R1Dat"
        Me.lbl_TZD_3_R1Dat.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_3_R1Dat.TabIndex = 27
        Me.lbl_TZD_3_R1Dat.Text = "ResDat1"
        '
        'lbl_TZD_4_Sonst
        '
        Me.lbl_TZD_4_Sonst.Location = New System.Drawing.Point(117, 398)
        Me.lbl_TZD_4_Sonst.Name = "lbl_TZD_4_Sonst"
        Me.lbl_TZD_4_Sonst.Size = New System.Drawing.Size(53, 13)
        Me.lbl_TZD_4_Sonst.TabIndex = 26
        Me.lbl_TZD_4_Sonst.Text = "Sonstiges"
        '
        'lbl_TZD_3_Sonst
        '
        Me.lbl_TZD_3_Sonst.Location = New System.Drawing.Point(25, 398)
        Me.lbl_TZD_3_Sonst.Name = "lbl_TZD_3_Sonst"
        Me.lbl_TZD_3_Sonst.Size = New System.Drawing.Size(53, 13)
        Me.lbl_TZD_3_Sonst.TabIndex = 25
        Me.lbl_TZD_3_Sonst.Text = "Sonstiges"
        '
        'lbl_TZD_4_Druck
        '
        Me.lbl_TZD_4_Druck.Location = New System.Drawing.Point(120, 373)
        Me.lbl_TZD_4_Druck.Name = "lbl_TZD_4_Druck"
        Me.lbl_TZD_4_Druck.Size = New System.Drawing.Size(59, 13)
        Me.lbl_TZD_4_Druck.TabIndex = 24
        Me.lbl_TZD_4_Druck.Text = "Druckhaus"
        '
        'lbl_TZD_3_Druck
        '
        Me.lbl_TZD_3_Druck.Location = New System.Drawing.Point(26, 377)
        Me.lbl_TZD_3_Druck.Name = "lbl_TZD_3_Druck"
        Me.lbl_TZD_3_Druck.Size = New System.Drawing.Size(59, 13)
        Me.lbl_TZD_3_Druck.TabIndex = 23
        Me.lbl_TZD_3_Druck.Text = "Druckhaus"
        '
        'lbl_TZD_4_StOrt
        '
        Me.lbl_TZD_4_StOrt.Location = New System.Drawing.Point(115, 255)
        Me.lbl_TZD_4_StOrt.Name = "lbl_TZD_4_StOrt"
        Me.lbl_TZD_4_StOrt.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_4_StOrt.TabIndex = 22
        Me.lbl_TZD_4_StOrt.Text = "SterbeOrt"
        '
        'lbl_TZD_3_StOrt
        '
        Me.lbl_TZD_3_StOrt.Location = New System.Drawing.Point(25, 255)
        Me.lbl_TZD_3_StOrt.Name = "lbl_TZD_3_StOrt"
        Me.lbl_TZD_3_StOrt.Size = New System.Drawing.Size(52, 13)
        Me.lbl_TZD_3_StOrt.TabIndex = 21
        Me.lbl_TZD_3_StOrt.Text = "SterbeOrt"
        '
        'lbl_TZD_4_StDat
        '
        Me.lbl_TZD_4_StDat.Location = New System.Drawing.Point(112, 231)
        Me.lbl_TZD_4_StDat.Name = "lbl_TZD_4_StDat"
        Me.lbl_TZD_4_StDat.Size = New System.Drawing.Size(67, 13)
        Me.lbl_TZD_4_StDat.TabIndex = 20
        Me.lbl_TZD_4_StDat.Text = "Sterbedatum"
        '
        'lbl_TZD_3_StDat
        '
        Me.lbl_TZD_3_StDat.Location = New System.Drawing.Point(24, 231)
        Me.lbl_TZD_3_StDat.Name = "lbl_TZD_3_StDat"
        Me.lbl_TZD_3_StDat.Size = New System.Drawing.Size(67, 13)
        Me.lbl_TZD_3_StDat.TabIndex = 19
        Me.lbl_TZD_3_StDat.Text = "Sterbedatum"
        '
        'lbl_TZD_4_GebOrt
        '
        Me.lbl_TZD_4_GebOrt.Location = New System.Drawing.Point(115, 210)
        Me.lbl_TZD_4_GebOrt.Name = "lbl_TZD_4_GebOrt"
        Me.lbl_TZD_4_GebOrt.Size = New System.Drawing.Size(44, 13)
        Me.lbl_TZD_4_GebOrt.TabIndex = 18
        Me.lbl_TZD_4_GebOrt.Text = "Geb.Ort"
        '
        'lbl_TZD_3_GebOrt
        '
        Me.lbl_TZD_3_GebOrt.Location = New System.Drawing.Point(24, 210)
        Me.lbl_TZD_3_GebOrt.Name = "lbl_TZD_3_GebOrt"
        Me.lbl_TZD_3_GebOrt.Size = New System.Drawing.Size(44, 13)
        Me.lbl_TZD_3_GebOrt.TabIndex = 17
        Me.lbl_TZD_3_GebOrt.Text = "Geb.Ort"
        '
        'lbl_TZD_4_GebDat
        '
        Me.lbl_TZD_4_GebDat.Location = New System.Drawing.Point(115, 188)
        Me.lbl_TZD_4_GebDat.Name = "lbl_TZD_4_GebDat"
        Me.lbl_TZD_4_GebDat.Size = New System.Drawing.Size(47, 13)
        Me.lbl_TZD_4_GebDat.TabIndex = 16
        InitializeComponent_Beleg_bis_Detail()
        InitializeComponent_Detail_bis_Info()
        InitializeComponent_Info_bis_Hauptfenster()
    End Sub
End Class
