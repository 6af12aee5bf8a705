''' <summary>
''' Holds the program's global state as Shared fields only: tab index numbers, layout sizes, status
''' flags and counters, database and print objects, images, colors and fonts. There are no methods;
''' other code reads and writes these fields through the class name, so every change is seen
''' process-wide at once. All initializers run once, in declaration order, when the class is first
''' touched. That moment fixes the screen sizes, the Now timestamp, the resource images and the
''' fonts. Fields without initializers start as 0, False or Nothing, and arrays declared without
''' bounds stay Nothing until code elsewhere sizes them with ReDim.
''' </summary>
Friend Class Cls_00_Def

    ''' <summary>
    ''' These are Shared fields, not Const, so this value and every value below can be reassigned at
    ''' run time by any code that sees the class.
    ''' </summary>
    Public Shared int_Reg As Integer = 0
    ''' <summary>
    ''' The index values are distinct: 0 to 8, then 10, 11 and 12, and none of these fields takes 9.
    ''' int_Reg_Info (10) is declared after int_Reg_Mon (11), so the textual order does not follow
    ''' the numeric order.
    ''' </summary>
    Public Shared int_Reg_Titel As Integer = 0
    Public Shared int_Reg_Beleg As Integer = 1
    Public Shared int_Reg_Bestand As Integer = 2
    Public Shared int_Reg_Tabelle As Integer = 3
    Public Shared int_Reg_Detail As Integer = 4
    Public Shared int_Reg_KIndex As Integer = 5
    Public Shared int_Reg_PicDouble As Integer = 6
    Public Shared int_Reg_Statistik As Integer = 7
    Public Shared int_Reg_Admin As Integer = 8
    Public Shared int_Reg_Mon As Integer = 11
    Public Shared int_Reg_Info As Integer = 10
    Public Shared int_Reg_Sammel As Integer = 12
    Public Shared int_Pos As Integer = 0
    Public Shared int_PosS As Integer = 0
    Public Shared int_MaxPos As Integer = 0
    Public Shared int_DB_Fehler As Integer = 0
    ''' <summary>
    ''' Read once from the primary screen's working area, which excludes taskbars, when the class
    ''' initializes. Later resolution changes and other monitors are not reflected unless code
    ''' reassigns these fields.
    ''' </summary>
    Public Shared int_Screen_W1 As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
    Public Shared int_Screen_H1 As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
    ''' <summary>
    ''' Captures Now once at type initialization, not on each read, so it holds the time this class
    ''' was first used.
    ''' </summary>
    Public Shared dt As Date = Now
    ''' <summary>
    ''' Reads the same source at the same moment as int_Screen_W1/H1, so both pairs start equal and
    ''' can differ only after a later assignment.
    ''' </summary>
    Public Shared int_Screen_W As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
    Public Shared int_Screen_H As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
    Public Shared int_BordW As Integer = 3
    Public Shared int_SplitDisP As Integer = 13
    Public Shared int_Zeile As Integer = 1
    ''' <summary>
    ''' The _1024 fields here and below hold smaller sizes than their plain counterparts. For
    ''' example, row height is 20 instead of 25, label height 18 instead of 20, and text box height
    ''' 18 instead of 20.
    ''' </summary>
    Public Shared int_Zeilenhöhe As Integer = 25
    Public Shared int_Zeilenhöhe_1024 As Integer = 20
    Public Shared int_lbl_x1 As Integer = 10
    Public Shared int_lbl_x2 As Integer = 500
    Public Shared int_lbl_x3 As Integer = 260
    Public Shared int_lbl_y1 As Integer = 20
    Public Shared int_lbl_y2 As Integer = 20
    Public Shared int_lbl_h As Integer = 20
    Public Shared int_lbl_h_1024 As Integer = 18
    Public Shared int_lbl_w As Integer = 100
    Public Shared int_lbl_d As Integer = 10
    Public Shared int_pc_h As Integer = 400
    Public Shared int_pc_w As Integer = 300
    Public Shared int_lbx_h As Integer = 100
    Public Shared int_lbx_w As Integer = 220
    Public Shared int_tx_h As Integer = 20
    Public Shared int_tx_h_1024 As Integer = 18
    Public Shared int_tx_w As Integer = 384
    Public Shared int_tx_w2 As Integer = 200
    Public Shared int_tx_w3 As Integer = 133
    Public Shared int_Stat_H1 As Integer = 22
    Public Shared int_Stat_H2 As Integer = 17
    ''' <summary>
    ''' Typed As Object, so the Fixed3D BorderStyle value is stored boxed. Assigning it to a
    ''' control's BorderStyle needs a cast or late-bound conversion.
    ''' </summary>
    Public Shared border_text As Object = System.Windows.Forms.BorderStyle.Fixed3D
    Public Shared int_Pan_Pos1 As Integer = 3
    Public Shared int_Pan_Pos2 As Integer = 80
    Public Shared int_PicT_H As Integer = 450
    Public Shared int_PicT_W As Integer = 280
    Public Shared int_PicT_H1 As Integer = 450
    Public Shared int_PicT_W1 As Integer = 280
    Public Shared int_PicT_x As Integer = 0
    Public Shared int_PicT_y As Integer = 0
    Public Shared int_BoxH As Integer = 70
    Public Shared int_BoxD As Integer = 10
    ''' <summary>
    ''' VB array bounds are upper indices, so int_BoxW(9) has ten slots, 0 to 9, all starting at 0.
    ''' </summary>
    Public Shared int_BoxW(9) As Integer
    Public Shared int_BoxPos As Integer = 0
    Public Shared int_BoxAnz As Integer = 0
    Public Shared int_ButH As Integer = 35
    Public Shared int_ButW As Integer = 140
    Public Shared int_Dup_ButH As Integer = 30
    Public Shared int_Dup_ButW As Integer = 80
    Public Shared int_Master As Integer = 0
    Public Shared int_MdNr As Integer = 1
    Public Shared str_MdBez As String = ""
    Public Shared int_Demo As Integer = 0
    Public Shared int_Demo_Anz As Integer = 0
    Public Shared b_Mod01 As Boolean = False
    ''' <summary>
    ''' Single-character arrow glyphs stored as text, so the font showing them must contain these
    ''' characters.
    ''' </summary>
    Public Shared str_PDown As String = "▼"
    Public Shared str_PUp As String = "▲"
    ''' <summary>
    ''' Five slots each, indices 0 to 4, all Nothing until assigned.
    ''' </summary>
    Public Shared str_ViewP(4) As String
    Public Shared str_ViewW(4) As String
    ''' <summary>
    ''' Kept as a String, so its seven leading zeros survive; an integer type would hold only 0.
    ''' </summary>
    Public Shared str_Ifind As String = "0000000"
    Public Shared int_PicAnz As Integer = 4
    ''' <summary>
    ''' int_PicAnz is 4, which equals the upper bound of these arrays, not their length. Each of
    ''' them has five slots, 0 to 4.
    ''' </summary>
    Public Shared int_Pic(4) As Integer
    Public Shared int_Pic1 As Integer = 1
    Public Shared int_PicP11(4) As Integer
    Public Shared int_Pic11(4) As Integer
    Public Shared i9 As Integer = 0
    Public Shared i10 As Integer = 0
    Public Shared i11 As Integer = 0
    Public Shared int_Merk_AgePlausi As Integer = 0
    Public Shared int_Merk_DBScan As Integer = 0 ' In Aktion =1
    Public Shared int_Merk_Num As Integer = 0 ' In Aktion =1
    Public Shared int_Merk_Info As Integer = 0
    Public Shared int_Merk_InfoNeu As Integer = 0
    Public Shared int_Merk_Monitor As Integer = 0
    Public Shared int_Merk_MonAkt As Integer = 0
    Public Shared int_Merk_Work As Integer = 0
    ''' <summary>
    ''' The counters here and below are Double rather than Integer, so they can grow past the
    ''' Integer maximum of 2147483647 without overflowing.
    ''' </summary>
    Public Shared dbl_Zaehl As Double = 0
    Public Shared int_Men1 As Integer = 0
    Public Shared int_Men2 As Integer = 0
    Public Shared int_Men3 As Integer = 0
    Public Shared int_AnzDB1 As Integer = 0
    Public Shared int_AnzDB2 As Integer = 0
    Public Shared int_AnzDBX As Integer = 0
    Public Shared int_AnzBest As Integer = 0
    Public Shared int_AnzBestPos As Integer = 0
    Public Shared dbl_Anz_Upd As Double = 0
    Public Shared dbl_Anz_Up1 As Double = 0
    Public Shared dbl_Anz_Ins As Double = 0
    Public Shared dbl_Anz_No As Double = 0
    Public Shared dbl_Tmp As Double = 0
    Public Shared dblmax As Double = 0
    Public Shared dbl_ID As Double = 0

    ''' <summary>
    ''' Strings without an initializer start as Nothing, not "". In VB, comparing Nothing = "" gives
    ''' True, but calling a member such as .Length on Nothing throws NullReferenceException.
    ''' </summary>
    Public Shared str_Modul As String
    Public Shared str_Command As String
    Public Shared str_Error As String
    '******************************************
    '*** Dieser Block muss zum porgrammstart zugewiesen werden
    Public Shared str_MonDef As String
    Public Shared int_PicH As Integer
    '*** Deklaration aller globalen Variablen:
    Public Shared str_Update_Info As String
    Public Shared str_Update_Info1 As String
    ''' <summary>
    ''' A single dialog instance is shared, so properties such as Filter, InitialDirectory and
    ''' FileName carry over from one ShowDialog call to the next.
    ''' </summary>
    Public Shared dlgFileOpen As OpenFileDialog = New OpenFileDialog
    ''' <summary>
    ''' Eleven slots, indices 0 to 10.
    ''' </summary>
    Public Shared FileList(10) As String
    ''' <summary>
    ''' Loaded from the project resources once, at type initialization, and shared by every user of
    ''' these fields. Disposing one of these images affects every control that still shows it.
    ''' </summary>
    Public Shared img_reload As System.Drawing.Image = My.Resources.Reload1
    Public Shared img_search As System.Drawing.Image = My.Resources.ICO3159
    Public Shared img_Def As System.Drawing.Image = My.Resources.NM_Default
    ''' <summary>
    ''' These arrays all have bounds 0 to 4, so one index can address matching entries in each of
    ''' them.
    ''' </summary>
    Public Shared img_Help(4) As System.Drawing.Image
    Public Shared img_Vis(4) As System.Drawing.Image
    Public Shared img_Width(4) As Double
    Public Shared img_Height(4) As Double
    Public Shared str_img_End(4) As String
    Public Shared int_Merk_Image As Integer = 0
    ''' <summary>
    ''' Nothing until assigned. Because the field is shared, any code can replace the stream, and
    ''' closing it is left to whatever code opens it.
    ''' </summary>
    Public Shared myStream As System.IO.Stream
    Public Shared dbProv As String
    Public Shared myNull As Boolean
    Public Shared Path As String
    Public Shared int_Merk_Dup As Integer
    Public Shared NumRecords As Integer
    Public Shared Anzahl As Integer
    Public Shared int_Total_Error As Integer = 0
    Public Shared int_Merk_Typ As Integer = 1
    Public Shared int_Merk_DB_Open As Integer = 0
    Public Shared int_Merk_First As Integer = 0
    Public Shared int_Merk_First2 As Integer = 0
    Public Shared int_Merk_Sel As Integer = 0
    Public Shared int_Merk_Where As Integer = 0
    Public Shared int_Merk_Plausi As Integer = 0
    Public Shared int_Merk_Tab As Integer = 0
    Public Shared int_Navi_Aktiv As Integer = 0
    Public Shared int_Text_Color As Integer = 0
    Public Shared i_Tab As Integer = 0
    Public Shared i_Tab2 As Integer = 0
    Public Shared int_Max_ID As Integer = 0
    Public Shared int_MaxBS_ID As Integer = 0
    Public Shared int_MaxSearch_ID As Integer = 0
    Public Shared int_Merk_Filter As Integer = 0
    Public Shared int_Merk_Index As Integer = 0
    Public Shared int_Merk_bt_Search1 As Integer = 0
    Public Shared int_Merk_bt_Search2 As Integer = 0
    Public Shared int_Merk_bt_Search3 As Integer = 0
    Public Shared int_Search_i1 As Integer = 0
    Public Shared int_Search_i2 As Integer = 0
    ''' <summary>
    ''' These are writable fields, not literals. Code that compares against them relies on nothing
    ''' reassigning them.
    ''' </summary>
    Public Shared b_Wahr As Boolean = True
    Public Shared b_Falsch As Boolean = False
    Public Shared int_TabInd As Integer = 0
    Public Shared int_MenNr As Integer = 0
    Public Shared int_MenNrU As Integer = 0
    Public Shared int_Reg21 As Integer = 0
    Public Shared int_DBTyp As Integer = 0
    Public Shared int_VerarbTyp As Integer = 0
    Public Shared int_Max_BKZ2 As Integer = 0
    Public Shared str_OldY1 As String = ""
    Public Shared str_OldY2 As String = ""
    Public Shared str_OldM1 As String = ""
    Public Shared str_OldM2 As String = ""
    Public Shared str_OldD1 As String = ""
    Public Shared str_OldD2 As String = ""
    Public Shared iOld1 As Integer = 0
    Public Shared iOld11 As Integer = 0
    Public Shared iOld12 As Integer = 0
    Public Shared iOld2 As Integer = 0
    Public Shared iOld21 As Integer = 0
    Public Shared iOld22 As Integer = 0
    Public Shared iOld3 As Integer = 0
    Public Shared iOld31 As Integer = 0
    Public Shared iOld32 As Integer = 0
    Public Shared int_FGdat As Integer = 0
    Public Shared int_FSdat As Integer = 0
    ''' <summary>
    ''' Two-dimensional with bounds 5 and 8, giving 6 × 9 = 54 string cells.
    ''' </summary>
    Public Shared tx_Tab(5, 8) As String
    Public Shared int_Max_Tab As Integer = 0
    ''' <summary>
    ''' 22 slots, 0 to 21; tx_UTyp has 11, 0 to 10.
    ''' </summary>
    Public Shared tx_Typ(21) As String
    Public Shared tx_UTyp(10) As String
    ''' <summary>
    ''' 14 rows (0 to 13) by 2 columns (0 and 1).
    ''' </summary>
    Public Shared tx_Sort(13, 1) As String
    Public Shared str_Sel_O As String = ""
    Public Shared int_Search_P1 As Integer = 0
    Public Shared int_Search_P2 As Integer = 0
    Public Shared str_neg(20) As String
    ''' <summary>
    ''' Both arrays have 45 slots, 0 to 44, so one column index fits each of them.
    ''' </summary>
    Public Shared tx_t1_Col(44) As String
    Public Shared int_ex_Col(44) As Integer
    ''' <summary>
    ''' Declared As String, so its five slots hold text, Nothing at start, whatever the prefix
    ''' suggests.
    ''' </summary>
    Public Shared int_Msk_Merk(4) As String
    Public Shared tx_Msk_Text(4) As String
    Public Shared int_Msk_Typ(4) As Integer
    Public Shared int_Msk_Size(4) As Integer
    Public Shared ex_Pfad As String
    Public Shared ex_File As String
    Public Shared prResult As DialogResult
    Public Shared RecGes As Long = 0
    Public Shared str_EName As String = ""
    Public Shared str_Prog_Titel As String = "Totenzettel"
    Public Shared str_Prog_SubTitel As String = "Bestandsübersicht"
    Public Shared str_Prog_Name As String = "NM-TZ"
    Public Shared str_Prog_Rel As String = "Rel: 4.1.12"
    Public Shared str_Copyright As String = "(c) Hans Beispiel, 2015 ff"
    Public Shared str_Vir_Warnung As String = "Virusfrei"
    '############ Aus cls_Remote
    Public Shared Con As New OleDb.OleDbConnection
    ''' <summary>
    ''' The my* command, adapter, DataSet, DataView and DataTable form one working set; the bs*
    ''' fields below form a second, independent set.
    ''' </summary>
    Public Shared mySelect As New OleDb.OleDbCommand
    Public Shared myAdapter As New OleDb.OleDbDataAdapter
    Public Shared myDataSet As New DataSet
    Public Shared myDataView As New DataView
    Public Shared myTable As New DataTable
    Public Shared bsAdapter As New OleDb.OleDbDataAdapter
    Public Shared bsDataSet As New DataSet
    Public Shared bsDataView As New DataView
    Public Shared bsSelect As New OleDb.OleDbCommand
    Public Shared bsTable As New DataTable
    Public Shared str_Dok As String = ""
    ''' <summary>
    ''' The print document and print dialog are single shared instances, so printer settings chosen
    ''' in the dialog persist for later print jobs.
    ''' </summary>
    Public Shared myDoc As New Printing.PrintDocument
    Public Shared prSettings As New PrintDialog
    ''' <summary>
    ''' In VB the one As clause applies to all three names, so each is a String array of 81 slots, 0
    ''' to 80.
    ''' </summary>
    Public Shared tx_Zeil1(80), tx_Zeil2(80), tx_Zeil3(80) As String

    ' Print Param.
    Public Shared pr_LR, pr_RR, pr_OR, pr_UR, pr_NB, pr_MP, pr_DP, pr_D2 As Single
    Public Shared pr_PP, pr_SP, pr_FP As Single
    Public Shared pr_HP, pr_H1, pr_H2, pr_HX, pr_D1, pr_D3, pr_DX As Single
    Public Shared pr_V1, pr_V2, pr_V3, pr_V4, pr_VX As Single
    Public Shared pr_B1, pr_B2, pr_B3, pr_B4, pr_BX As Single
    Public Shared LH0, LH1 As Single
    ''' <summary>
    ''' All three names are Integer, as the single As clause covers the whole list.
    ''' </summary>
    Public Shared int_PRV, int_PRB, int_PR1 As Integer
    Public Shared int_L1 As Integer
    Public Shared tx_Kopf01 As String
    Public Shared tx_Kopf02 As String
    Public Shared tx_Pfarre As String
    Public Shared tx_Sig As String
    Public Shared tx_Fuss01 As String
    Public Shared tx_Fuss02 As String
    Public Shared tx_Bestand As String
    Public Shared str_ViewPath As String
    Public Shared str_ViewPathX As String
    Public Shared str_ViewHelp As String
    Public Shared str_ID As String
    Public Shared str_PicName As String
    Public Shared str_PicNameX As String
    Public Shared str_PicInfo As String
    Public Shared int_PicInd As Integer
    Public Shared int_PicG As Integer
    Public Shared int_PicP As Integer
    Public Shared str_AktJahr As String
    Public Shared int_Find_Dup As Integer
    Public Shared int_SammelNR As Integer
    Public Shared int_Merk_Sammel As Integer
    Public Shared int_Samm_lfnr As Integer
    Public Shared int_Samm_Pic As Integer
    Public Shared int_Merk_Upd As Integer
    Public Shared int_MaxUpd As Integer
    Public Shared str_End As String
    ' Tagespics der Titelseiten
    Public Shared int_Merk_Pic1a() As Integer
    Public Shared int_Merk_Pic1n() As Integer
    Public Shared int_Merk_Pic1ax() As Integer
    Public Shared int_Merk_Pic1nx() As Integer
    Public Shared int_Merk_PicOK As Integer
    Public Shared int_Mon_Pos_X As Integer
    Public Shared int_Mon_Pos_Y As Integer
    Public Shared int_AnzI13, int_AnzI12 As Integer
    Public Shared str_FileName As String
    Public Shared str_NN As String
    Public Shared str_GN As String
    Public Shared str_VN As String
    Public Shared str_SD As String
    Public Shared str_SDJ As String
    Public Shared str_SDM As String
    Public Shared str_SDT As String
    Public Shared str_GDJ As String
    Public Shared str_GDM As String
    Public Shared str_GDT As String
    Public Shared str_Men As String
    Public Shared str_Sort As String
    Public Shared str_Direction As String
    Public Shared str_Zaehler As String
    Public Shared str_Zaehl1 As String
    Public Shared str_Zaehl2 As String
    Public Shared str_ZX As String
    Public Shared str_Z1 As String
    Public Shared str_Z2 As String
    Public Shared str_DB As String
    Public Shared str_DBE41 As String
    Public Shared str_DBE42 As String
    Public Shared str_DBTZ41 As String
    Public Shared str_DBTZ42 As String
    Public Shared str_DBR41 As String
    Public Shared str_DBR42 As String
    Public Shared str_DBD41 As String
    Public Shared str_DBD42 As String
    Public Shared str_DBB4 As String
    Public Shared str_DBB41 As String
    Public Shared str_DBB42 As String
    Public Shared str_DBS41 As String
    Public Shared str_DBS42 As String
    Public Shared str_DBM41 As String
    Public Shared str_DBM42 As String
    Public Shared str_Insert As String
    Public Shared str_Where As String
    Public Shared str_Where1 As String
    Public Shared str_Where_Md As String
    Public Shared int_Md_O As Integer
    ''' <summary>
    ''' Nothing until code sizes it with ReDim. The same holds for every boundless array declared
    ''' below.
    ''' </summary>
    Public Shared dbl_Tab_ID() As Double
    Public Shared dbl_Anz_t4 As Double
    Public Shared int_G_TT As Integer
    Public Shared int_G_MM As Integer
    Public Shared int_G_JJ As Integer
    Public Shared int_S_TT As Integer
    Public Shared int_S_MM As Integer
    Public Shared int_S_JJ As Integer
    Public Shared int_R1D_TT As Integer
    Public Shared int_R1D_MM As Integer
    Public Shared int_R1D_JJ As Integer
    Public Shared int_R2D_TT As Integer
    Public Shared int_R2D_MM As Integer
    Public Shared int_R2D_JJ As Integer
    Public Shared lg_ID() As Integer
    Public Shared str_BKZ() As String
    ''' <summary>
    ''' Two-dimensional and unsized. ReDim Preserve on it can change only the last dimension; the
    ''' first stays fixed once set.
    ''' </summary>
    Public Shared temp_ID(,) As Double
    Public Shared tmx_ID() As Double
    Public Shared tx_PF() As String
    Public Shared tx_BKZ1() As String
    Public Shared int_BKZ1() As Integer
    Public Shared tx_BKZ1_L() As String
    Public Shared int_BKZ1_A() As Integer
    Public Shared tx_BKZ2() As String
    Public Shared int_BKZ2() As Integer
    Public Shared Aus1 As Integer
    Public Shared Aus2 As String
    Public Shared Aus3 As Integer
    Public Shared int_BKZ_ID As Integer
    Public Shared tx_Def_BKZ As String
    Public Shared int_Def_BKZ As Integer
    Public Shared str_BKZ7 As String
    Public Shared int_BKZ7 As Integer
    Public Shared str_Order As String
    Public Shared str_Search1 As String
    Public Shared str_Search2 As String
    Public Shared str_Search3 As String
    Public Shared str_Search12 As String
    Public Shared str_Search22 As String
    Public Shared str_Search32 As String
    Public Shared str_Search13 As String
    Public Shared str_Search23 As String
    Public Shared str_Search33 As String
    Public Shared str_Search1_Old As String
    Public Shared str_Search2_Old As String
    Public Shared str_Search3_Old As String
    Public Shared str_Search12_Old As String
    Public Shared str_Search22_Old As String
    Public Shared str_Search32_Old As String
    Public Shared str_Search13_Old As String
    Public Shared str_Search23_Old As String
    Public Shared str_Search33_Old As String
    Public Shared str_Searchx1 As String
    Public Shared str_Searchx2 As String
    Public Shared str_Searchx3 As String
    Public Shared int_k1 As Integer
    Public Shared int_k2 As Integer
    ''' <summary>
    ''' vgl_ID is a Double, and every other vgl_ field is a String.
    ''' </summary>
    Public Shared vgl_ID As Double
    Public Shared vgl_Name As String
    Public Shared vgl_NameZusatz As String
    Public Shared vgl_GebName As String
    Public Shared vgl_Vorname As String
    Public Shared vgl_Titel As String
    Public Shared vgl_Beruf As String
    Public Shared vgl_Geschlecht As String
    Public Shared vgl_GebOrt As String
    Public Shared vgl_GebOrt2 As String
    Public Shared vgl_SterbOrt As String
    Public Shared vgl_SterbOrt2 As String
    Public Shared vgl_Druckhaus As String
    Public Shared vgl_Sonstiges As String
    ''' <summary>
    ''' Day, month and year parts are held as strings, so ordering comparisons on them are textual:
    ''' "9" sorts after "10".
    ''' </summary>
    Public Shared vgl_GDat_TT As String
    Public Shared vgl_GDat_MM As String
    Public Shared vgl_GDat_JJ As String
    Public Shared vgl_SDat_TT As String
    Public Shared vgl_SDat_MM As String
    Public Shared vgl_SDat_JJ As String
    Public Shared vgl_R1Dat_TT As String
    Public Shared vgl_R1Dat_MM As String
    Public Shared vgl_R1Dat_JJ As String
    Public Shared vgl_R2Dat_TT As String
    Public Shared vgl_R2Dat_MM As String
    Public Shared vgl_R2Dat_JJ As String
    Public Shared vgl_R1_Text As String
    Public Shared vgl_R2_Text As String
    Public Shared vgl_Kurz As String
    Public Shared vgl_Lang As String
    Public Shared int_Merk_vgl As Integer
    Public Shared str_UString As String
    Public Shared int_Max_Neg As Integer
    Public Shared int_Age() As Integer
    Public Shared dbl_AgeP() As Double


    ' Grid - Standardmässige Fenstereinstellungen
    Public Shared int_SC_FormW As Integer
    Public Shared int_SC_FormH As Integer
    Public Shared int_tb1_AllW As Integer
    Public Shared int_tb1_AllH As Integer
    Public Shared int_tb1_All_SubW As Integer
    Public Shared int_tb1_All_SubH As Integer
    Public Shared int_Grid_W As Integer
    Public Shared int_Grid_W2 As Integer
    Public Shared int_Grid_H As Integer
    Public Shared int_SplitContW As Integer
    Public Shared int_SplitContH As Integer
    Public Shared int_SplitDisW As Integer


    Public Shared str_INI As String
    Public Shared str_INI_Dat As String
    Public Shared str_INI_DatH As String
    Public Shared str_KB01 As String
    Public Shared lng_Num As Long
    ''' <summary>
    ''' Each As clause covers its whole list: three Strings here, three Integers on the next line.
    ''' </summary>
    Public Shared str_Tag, str_Mon, str_Jahr As String
    Public Shared int_Tag, int_Mon, int_Jahr As Integer
    Public Shared str_Dat As String
    Public Shared str_SysDat As String
    Public Shared str_SysDat1 As String
    Public Shared str_WeekDay As String
    Public Shared str_Filter As String
    ''' <summary>
    ''' Starts at Date's minimum value, not at today.
    ''' </summary>
    Public Shared datevalue As Date
    Public Shared str_Dat1 As String
    Public Shared str_Dat1_T As String
    Public Shared str_Dat1_M As String
    Public Shared str_Dat1_J As String

    '##########################################################
    '##        alle Konstanten für die View-Formulare

    ' Konstanten Farben für Audski-View
    Public Shared col_Text(4) As System.Drawing.Color
    '##############################################
    '     Alte Farben
    ' Konstanten Farben
    Public Shared col_Basis = System.Drawing.Color.Silver
    Public Shared col_Back = System.Drawing.Color.Azure
    Public Shared col_Foretext = System.Drawing.Color.DarkBlue
    Public Shared col_Menue = System.Drawing.Color.Silver
    Public Shared col_Menue_Aktiv = System.Drawing.Color.LightCoral
    Public Shared col_Men2 = System.Drawing.Color.Ivory
    Public Shared col_Box = System.Drawing.Color.DarkGray
    Public Shared col_Tab = System.Drawing.Color.LightSkyBlue
    Public Shared col_Label = System.Drawing.Color.LightGray
    Public Shared col_Label_Aktiv = System.Drawing.Color.LightYellow
    Public Shared col_Lbl_Text = System.Drawing.Color.LightYellow
    Public Shared col_grp_Box = System.Drawing.Color.Gainsboro
    Public Shared col_Button = System.Drawing.Color.LightGray
    ''' <summary>
    ''' Each Font is created once and shared by every control it is assigned to. Disposing one
    ''' breaks all of those controls.
    ''' </summary>
    Public Shared font_Box As Object = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    ''' <summary>
    ''' The _1024 fonts are smaller: 6 points instead of 8.25, and for Tahoma 8 points instead of 9.
    ''' </summary>
    Public Shared font_Box_1024 As Object = New System.Drawing.Font("Microsoft Sans Serif", 6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Symb As Object = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Symb_1024 As Object = New System.Drawing.Font("Microsoft Sans Serif", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_LblBox As Object = New System.Drawing.Font("Microsoft Sans Serif", 6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Foretext As Object = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Foretext_1024 As Object = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Label As Object = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Label_1024 As Object = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_Menue As Object = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    Public Shared font_HeadLbl As Object = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
    ''' <summary>
    ''' At 15 points bold, this is the largest font defined here.
    ''' </summary>
    Public Shared font_Head As Object = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Global.System.Byte))
End Class
