Partial Class FormTZ
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent_Info_bis_Hauptfenster()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTZ))
        Me.bt_I_OK.Location = New System.Drawing.Point(591, 306)
        Me.bt_I_OK.Name = "bt_I_OK"
        Me.bt_I_OK.Size = New System.Drawing.Size(36, 29)
        Me.bt_I_OK.TabIndex = 4
        Me.bt_I_OK.Text = "OK"
        Me.bt_I_OK.UseVisualStyleBackColor = True
        '
        'chb_I_01
        '
        Me.chb_I_01.AutoSize = True
        Me.chb_I_01.Checked = True
        Me.chb_I_01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chb_I_01.Location = New System.Drawing.Point(137, 313)
        Me.chb_I_01.Name = "chb_I_01"
        Me.chb_I_01.Size = New System.Drawing.Size(197, 17)
        Me.chb_I_01.TabIndex = 3
        Me.chb_I_01.Text = "Bei jedem Programmstart anzeigen ?"
        Me.chb_I_01.UseVisualStyleBackColor = True
        '
        'rtx_I_01
        '
        Me.rtx_I_01.Location = New System.Drawing.Point(137, 91)
        Me.rtx_I_01.Name = "rtx_I_01"
        Me.rtx_I_01.Size = New System.Drawing.Size(490, 209)
        Me.rtx_I_01.TabIndex = 2
        Me.rtx_I_01.Text = ""
        '
        'Monitor
        '
        Me.Monitor.Controls.Add(Me.gbx_monitor)
        Me.Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Monitor.Name = "Monitor"
        Me.Monitor.Size = New System.Drawing.Size(1052, 642)
        Me.Monitor.TabIndex = 12
        Me.Monitor.Text = "Monitor"
        Me.Monitor.UseVisualStyleBackColor = True
        '
        'gbx_monitor
        '
        Me.gbx_monitor.Controls.Add(Me.rb_M3)
        Me.gbx_monitor.Controls.Add(Me.rb_M2)
        Me.gbx_monitor.Controls.Add(Me.rb_M1)
        Me.gbx_monitor.Location = New System.Drawing.Point(63, 104)
        Me.gbx_monitor.Name = "gbx_monitor"
        Me.gbx_monitor.Size = New System.Drawing.Size(423, 200)
        Me.gbx_monitor.TabIndex = 0
        Me.gbx_monitor.TabStop = False
        Me.gbx_monitor.Text = "Monitorauflösungen"
        '
        'rb_M3
        '
        Me.rb_M3.AutoSize = True
        Me.rb_M3.Location = New System.Drawing.Point(30, 153)
        Me.rb_M3.Name = "rb_M3"
        Me.rb_M3.Size = New System.Drawing.Size(78, 17)
        Me.rb_M3.TabIndex = 2
        Me.rb_M3.TabStop = True
        Me.rb_M3.Text = "1024 x 768"
        Me.rb_M3.UseVisualStyleBackColor = True
        '
        'rb_M2
        '
        Me.rb_M2.AutoSize = True
        Me.rb_M2.Location = New System.Drawing.Point(30, 99)
        Me.rb_M2.Name = "rb_M2"
        Me.rb_M2.Size = New System.Drawing.Size(78, 17)
        Me.rb_M2.TabIndex = 1
        Me.rb_M2.TabStop = True
        Me.rb_M2.Text = "1280 x 720"
        Me.rb_M2.UseVisualStyleBackColor = True
        '
        'rb_M1
        '
        Me.rb_M1.AutoSize = True
        Me.rb_M1.Location = New System.Drawing.Point(30, 38)
        Me.rb_M1.Name = "rb_M1"
        Me.rb_M1.Size = New System.Drawing.Size(84, 17)
        Me.rb_M1.TabIndex = 0
        Me.rb_M1.TabStop = True
        Me.rb_M1.Text = "1920 x 1080"
        Me.rb_M1.UseVisualStyleBackColor = True
        '
        'Sammel
        '
        Me.Sammel.Controls.Add(Me.tx_12_GOrt)
        Me.Sammel.Controls.Add(Me.lbl_12_GOrt)
        Me.Sammel.Controls.Add(Me.gbx_12_PicBlaett)
        Me.Sammel.Controls.Add(Me.lbl_12_Bez)
        Me.Sammel.Controls.Add(Me.tx_12_Druck)
        Me.Sammel.Controls.Add(Me.lbl_12_Druck)
        Me.Sammel.Controls.Add(Me.tx_12_Geschlecht)
        Me.Sammel.Controls.Add(Me.lbl_12_Geschlecht)
        Me.Sammel.Controls.Add(Me.dgv_Sammel)
        Me.Sammel.Controls.Add(Me.PIC_12)
        Me.Sammel.Controls.Add(Me.Bt_12_Ready)
        Me.Sammel.Controls.Add(Me.Bt_12_Add)
        Me.Sammel.Controls.Add(Me.Bt_12_IO)
        Me.Sammel.Controls.Add(Me.tx_12_Bem)
        Me.Sammel.Controls.Add(Me.tx_12_SOrt)
        Me.Sammel.Controls.Add(Me.tx_12_SDat_JJ)
        Me.Sammel.Controls.Add(Me.tx_12_SDat_MM)
        Me.Sammel.Controls.Add(Me.tx_12_SDat_TT)
        Me.Sammel.Controls.Add(Me.tx_12_VName)
        Me.Sammel.Controls.Add(Me.tx_12_Name)
        Me.Sammel.Controls.Add(Me.lbl_12_Bem)
        Me.Sammel.Controls.Add(Me.lbl_12_SOrt)
        Me.Sammel.Controls.Add(Me.lbl_12_SDat)
        Me.Sammel.Controls.Add(Me.lbl_12_VName)
        Me.Sammel.Controls.Add(Me.lbl_12_Name)
        Me.Sammel.Controls.Add(Me.tx_12_Bez)
        Me.Sammel.Controls.Add(Me.lbl_12_SNr)
        Me.Sammel.Controls.Add(Me.Lbl_12_Header)
        Me.Sammel.Location = New System.Drawing.Point(4, 22)
        Me.Sammel.Name = "Sammel"
        Me.Sammel.Size = New System.Drawing.Size(1052, 642)
        Me.Sammel.TabIndex = 13
        Me.Sammel.Text = "Sammel"
        Me.Sammel.UseVisualStyleBackColor = True
        '
        'tx_12_GOrt
        '
        Me.tx_12_GOrt.Location = New System.Drawing.Point(229, 81)
        Me.tx_12_GOrt.Name = "tx_12_GOrt"
        Me.tx_12_GOrt.Size = New System.Drawing.Size(336, 20)
        Me.tx_12_GOrt.TabIndex = 28
        '
        'lbl_12_GOrt
        '
        Me.lbl_12_GOrt.AutoSize = True
        Me.lbl_12_GOrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_12_GOrt.Location = New System.Drawing.Point(18, 73)
        Me.lbl_12_GOrt.Name = "lbl_12_GOrt"
        Me.lbl_12_GOrt.Size = New System.Drawing.Size(58, 15)
        Me.lbl_12_GOrt.TabIndex = 27
        Me.lbl_12_GOrt.Text = "Geburtsort"
        '
        'gbx_12_PicBlaett
        '
        Me.gbx_12_PicBlaett.Controls.Add(Me.bt_12_BL_Next)
        Me.gbx_12_PicBlaett.Controls.Add(Me.bt_12_BL_Prev)
        Me.gbx_12_PicBlaett.Controls.Add(Me.lbl_12_PicZaehler)
        Me.gbx_12_PicBlaett.Location = New System.Drawing.Point(736, 371)
        Me.gbx_12_PicBlaett.Name = "gbx_12_PicBlaett"
        Me.gbx_12_PicBlaett.Size = New System.Drawing.Size(156, 99)
        Me.gbx_12_PicBlaett.TabIndex = 26
        Me.gbx_12_PicBlaett.TabStop = False
        Me.gbx_12_PicBlaett.Text = "Blättern"
        '
        'bt_12_BL_Next
        '
        Me.bt_12_BL_Next.Location = New System.Drawing.Point(85, 43)
        Me.bt_12_BL_Next.Name = "bt_12_BL_Next"
        Me.bt_12_BL_Next.Size = New System.Drawing.Size(24, 15)
        Me.bt_12_BL_Next.TabIndex = 2
        Me.bt_12_BL_Next.Text = ">"
        Me.bt_12_BL_Next.UseVisualStyleBackColor = True
        '
        'bt_12_BL_Prev
        '
        Me.bt_12_BL_Prev.Location = New System.Drawing.Point(20, 69)
        Me.bt_12_BL_Prev.Name = "bt_12_BL_Prev"
        Me.bt_12_BL_Prev.Size = New System.Drawing.Size(75, 23)
        Me.bt_12_BL_Prev.TabIndex = 1
        Me.bt_12_BL_Prev.Text = "<"
        Me.bt_12_BL_Prev.UseVisualStyleBackColor = True
        '
        'lbl_12_PicZaehler
        '
        Me.lbl_12_PicZaehler.AutoSize = True
        Me.lbl_12_PicZaehler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_PicZaehler.Location = New System.Drawing.Point(17, 41)
        Me.lbl_12_PicZaehler.Name = "lbl_12_PicZaehler"
        Me.lbl_12_PicZaehler.Size = New System.Drawing.Size(41, 15)
        Me.lbl_12_PicZaehler.TabIndex = 0
        Me.lbl_12_PicZaehler.Text = "Label1"
        '
        'lbl_12_Bez
        '
        Me.lbl_12_Bez.AutoSize = True
        Me.lbl_12_Bez.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_12_Bez.Location = New System.Drawing.Point(18, 43)
        Me.lbl_12_Bez.Name = "lbl_12_Bez"
        Me.lbl_12_Bez.Size = New System.Drawing.Size(71, 15)
        Me.lbl_12_Bez.TabIndex = 25
        Me.lbl_12_Bez.Text = "Bezeichnung"
        '
        'tx_12_Druck
        '
        Me.tx_12_Druck.Location = New System.Drawing.Point(229, 55)
        Me.tx_12_Druck.Name = "tx_12_Druck"
        Me.tx_12_Druck.Size = New System.Drawing.Size(336, 20)
        Me.tx_12_Druck.TabIndex = 24
        '
        'lbl_12_Druck
        '
        Me.lbl_12_Druck.AutoSize = True
        Me.lbl_12_Druck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_12_Druck.Location = New System.Drawing.Point(18, 58)
        Me.lbl_12_Druck.Name = "lbl_12_Druck"
        Me.lbl_12_Druck.Size = New System.Drawing.Size(55, 15)
        Me.lbl_12_Druck.TabIndex = 23
        Me.lbl_12_Druck.Text = "Druckerei"
        '
        'tx_12_Geschlecht
        '
        Me.tx_12_Geschlecht.Location = New System.Drawing.Point(215, 135)
        Me.tx_12_Geschlecht.Name = "tx_12_Geschlecht"
        Me.tx_12_Geschlecht.Size = New System.Drawing.Size(87, 20)
        Me.tx_12_Geschlecht.TabIndex = 22
        '
        'lbl_12_Geschlecht
        '
        Me.lbl_12_Geschlecht.AutoSize = True
        Me.lbl_12_Geschlecht.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_Geschlecht.Location = New System.Drawing.Point(29, 140)
        Me.lbl_12_Geschlecht.Name = "lbl_12_Geschlecht"
        Me.lbl_12_Geschlecht.Size = New System.Drawing.Size(63, 15)
        Me.lbl_12_Geschlecht.TabIndex = 21
        Me.lbl_12_Geschlecht.Text = "Geschlecht"
        '
        'dgv_Sammel
        '
        Me.dgv_Sammel.AllowUserToAddRows = False
        Me.dgv_Sammel.AllowUserToDeleteRows = False
        Me.dgv_Sammel.AllowUserToResizeColumns = False
        Me.dgv_Sammel.AllowUserToResizeRows = False
        Me.dgv_Sammel.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgv_Sammel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Sammel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.c1_Lfd, Me.c2_Name, Me.c3_VName, Me.c4_SDat, Me.c5_SOrt})
        Me.dgv_Sammel.Location = New System.Drawing.Point(27, 339)
        Me.dgv_Sammel.Name = "dgv_Sammel"
        Me.dgv_Sammel.ReadOnly = True
        Me.dgv_Sammel.RowHeadersVisible = False
        Me.dgv_Sammel.Size = New System.Drawing.Size(609, 255)
        Me.dgv_Sammel.TabIndex = 20
        '
        'c1_Lfd
        '
        Me.c1_Lfd.HeaderText = "LfdNr"
        Me.c1_Lfd.Name = "c1_Lfd"
        Me.c1_Lfd.ReadOnly = True
        '
        'c2_Name
        '
        Me.c2_Name.HeaderText = "Name"
        Me.c2_Name.Name = "c2_Name"
        Me.c2_Name.ReadOnly = True
        '
        'c3_VName
        '
        Me.c3_VName.HeaderText = "Vorname"
        Me.c3_VName.Name = "c3_VName"
        Me.c3_VName.ReadOnly = True
        '
        'c4_SDat
        '
        Me.c4_SDat.HeaderText = "St.Dat"
        Me.c4_SDat.Name = "c4_SDat"
        Me.c4_SDat.ReadOnly = True
        '
        'c5_SOrt
        '
        Me.c5_SOrt.HeaderText = "St.Ort"
        Me.c5_SOrt.Name = "c5_SOrt"
        Me.c5_SOrt.ReadOnly = True
        '
        'PIC_12
        '
        Me.PIC_12.Location = New System.Drawing.Point(659, 151)
        Me.PIC_12.Name = "PIC_12"
        Me.PIC_12.Size = New System.Drawing.Size(131, 160)
        Me.PIC_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC_12.TabIndex = 19
        Me.PIC_12.TabStop = False
        '
        'Bt_12_Ready
        '
        Me.Bt_12_Ready.BackColor = System.Drawing.Color.LightCoral
        Me.Bt_12_Ready.Location = New System.Drawing.Point(181, 280)
        Me.Bt_12_Ready.Name = "Bt_12_Ready"
        Me.Bt_12_Ready.Size = New System.Drawing.Size(27, 21)
        Me.Bt_12_Ready.TabIndex = 18
        Me.Bt_12_Ready.Text = "Fertig"
        Me.Bt_12_Ready.UseVisualStyleBackColor = False
        '
        'Bt_12_Add
        '
        Me.Bt_12_Add.BackColor = System.Drawing.Color.LightYellow
        Me.Bt_12_Add.Location = New System.Drawing.Point(115, 277)
        Me.Bt_12_Add.Name = "Bt_12_Add"
        Me.Bt_12_Add.Size = New System.Drawing.Size(38, 25)
        Me.Bt_12_Add.TabIndex = 17
        Me.Bt_12_Add.Text = "+"
        Me.Bt_12_Add.UseVisualStyleBackColor = False
        '
        'Bt_12_IO
        '
        Me.Bt_12_IO.BackColor = System.Drawing.Color.LightGreen
        Me.Bt_12_IO.Location = New System.Drawing.Point(50, 271)
        Me.Bt_12_IO.Name = "Bt_12_IO"
        Me.Bt_12_IO.Size = New System.Drawing.Size(39, 32)
        Me.Bt_12_IO.TabIndex = 16
        Me.Bt_12_IO.Text = "OK"
        Me.Bt_12_IO.UseVisualStyleBackColor = False
        '
        'tx_12_Bem
        '
        Me.tx_12_Bem.Location = New System.Drawing.Point(121, 217)
        Me.tx_12_Bem.Name = "tx_12_Bem"
        Me.tx_12_Bem.Size = New System.Drawing.Size(87, 20)
        Me.tx_12_Bem.TabIndex = 14
        '
        'tx_12_SOrt
        '
        Me.tx_12_SOrt.Location = New System.Drawing.Point(122, 185)
        Me.tx_12_SOrt.Name = "tx_12_SOrt"
        Me.tx_12_SOrt.Size = New System.Drawing.Size(87, 20)
        Me.tx_12_SOrt.TabIndex = 13
        '
        'tx_12_SDat_JJ
        '
        Me.tx_12_SDat_JJ.Location = New System.Drawing.Point(180, 152)
        Me.tx_12_SDat_JJ.Name = "tx_12_SDat_JJ"
        Me.tx_12_SDat_JJ.Size = New System.Drawing.Size(41, 20)
        Me.tx_12_SDat_JJ.TabIndex = 12
        '
        'tx_12_SDat_MM
        '
        Me.tx_12_SDat_MM.Location = New System.Drawing.Point(150, 152)
        Me.tx_12_SDat_MM.Name = "tx_12_SDat_MM"
        Me.tx_12_SDat_MM.Size = New System.Drawing.Size(23, 20)
        Me.tx_12_SDat_MM.TabIndex = 11
        '
        'tx_12_SDat_TT
        '
        Me.tx_12_SDat_TT.Location = New System.Drawing.Point(122, 152)
        Me.tx_12_SDat_TT.Name = "tx_12_SDat_TT"
        Me.tx_12_SDat_TT.Size = New System.Drawing.Size(22, 20)
        Me.tx_12_SDat_TT.TabIndex = 10
        '
        'tx_12_VName
        '
        Me.tx_12_VName.Location = New System.Drawing.Point(122, 120)
        Me.tx_12_VName.Name = "tx_12_VName"
        Me.tx_12_VName.Size = New System.Drawing.Size(87, 20)
        Me.tx_12_VName.TabIndex = 9
        '
        'tx_12_Name
        '
        Me.tx_12_Name.Location = New System.Drawing.Point(121, 92)
        Me.tx_12_Name.Name = "tx_12_Name"
        Me.tx_12_Name.Size = New System.Drawing.Size(87, 20)
        Me.tx_12_Name.TabIndex = 8
        '
        'lbl_12_Bem
        '
        Me.lbl_12_Bem.AutoSize = True
        Me.lbl_12_Bem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_Bem.Location = New System.Drawing.Point(27, 217)
        Me.lbl_12_Bem.Name = "lbl_12_Bem"
        Me.lbl_12_Bem.Size = New System.Drawing.Size(63, 15)
        Me.lbl_12_Bem.TabIndex = 7
        Me.lbl_12_Bem.Text = "Bemerkung"
        '
        'lbl_12_SOrt
        '
        Me.lbl_12_SOrt.AutoSize = True
        Me.lbl_12_SOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_SOrt.Location = New System.Drawing.Point(27, 185)
        Me.lbl_12_SOrt.Name = "lbl_12_SOrt"
        Me.lbl_12_SOrt.Size = New System.Drawing.Size(52, 15)
        Me.lbl_12_SOrt.TabIndex = 6
        Me.lbl_12_SOrt.Text = "Sterbeort"
        '
        'lbl_12_SDat
        '
        Me.lbl_12_SDat.AutoSize = True
        Me.lbl_12_SDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_SDat.Location = New System.Drawing.Point(29, 155)
        Me.lbl_12_SDat.Name = "lbl_12_SDat"
        Me.lbl_12_SDat.Size = New System.Drawing.Size(69, 15)
        Me.lbl_12_SDat.TabIndex = 5
        Me.lbl_12_SDat.Text = "Sterbedatum"
        '
        'lbl_12_VName
        '
        Me.lbl_12_VName.AutoSize = True
        Me.lbl_12_VName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_VName.Location = New System.Drawing.Point(29, 125)
        Me.lbl_12_VName.Name = "lbl_12_VName"
        Me.lbl_12_VName.Size = New System.Drawing.Size(51, 15)
        Me.lbl_12_VName.TabIndex = 4
        Me.lbl_12_VName.Text = "Vorname"
        '
        'lbl_12_Name
        '
        Me.lbl_12_Name.AutoSize = True
        Me.lbl_12_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_Name.Location = New System.Drawing.Point(27, 97)
        Me.lbl_12_Name.Name = "lbl_12_Name"
        Me.lbl_12_Name.Size = New System.Drawing.Size(37, 15)
        Me.lbl_12_Name.TabIndex = 3
        Me.lbl_12_Name.Text = "Name"
        '
        'tx_12_Bez
        '
        Me.tx_12_Bez.Location = New System.Drawing.Point(229, 32)
        Me.tx_12_Bez.Name = "tx_12_Bez"
        Me.tx_12_Bez.Size = New System.Drawing.Size(336, 20)
        Me.tx_12_Bez.TabIndex = 2
        '
        'lbl_12_SNr
        '
        Me.lbl_12_SNr.AutoSize = True
        Me.lbl_12_SNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12_SNr.Location = New System.Drawing.Point(159, 32)
        Me.lbl_12_SNr.Name = "lbl_12_SNr"
        Me.lbl_12_SNr.Size = New System.Drawing.Size(27, 15)
        Me.lbl_12_SNr.TabIndex = 1
        Me.lbl_12_SNr.Text = "SNr"
        '
        'Lbl_12_Header
        '
        Me.Lbl_12_Header.AutoSize = True
        Me.Lbl_12_Header.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_12_Header.Location = New System.Drawing.Point(18, 27)
        Me.Lbl_12_Header.Name = "Lbl_12_Header"
        Me.Lbl_12_Header.Size = New System.Drawing.Size(92, 15)
        Me.Lbl_12_Header.TabIndex = 0
        Me.Lbl_12_Header.Text = "Sammelerfassung"
        '
        'gbx_BestKZ
        '
        Me.gbx_BestKZ.Controls.Add(Me.lbl_0_BestKZ)
        Me.gbx_BestKZ.Location = New System.Drawing.Point(1167, 8)
        Me.gbx_BestKZ.Name = "gbx_BestKZ"
        Me.gbx_BestKZ.Size = New System.Drawing.Size(61, 63)
        Me.gbx_BestKZ.TabIndex = 11
        Me.gbx_BestKZ.TabStop = False
        Me.gbx_BestKZ.Text = "BestKZ"
        Me.gbx_BestKZ.Visible = False
        '
        'lbl_0_BestKZ
        '
        Me.lbl_0_BestKZ.AutoSize = True
        Me.lbl_0_BestKZ.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_0_BestKZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_0_BestKZ.Location = New System.Drawing.Point(19, 18)
        Me.lbl_0_BestKZ.Name = "lbl_0_BestKZ"
        Me.lbl_0_BestKZ.Size = New System.Drawing.Size(2, 15)
        Me.lbl_0_BestKZ.TabIndex = 0
        Me.lbl_0_BestKZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbx_0_Blaettern
        '
        Me.gbx_0_Blaettern.Controls.Add(Me.lbl_Zaehler)
        Me.gbx_0_Blaettern.Controls.Add(Me.bt_BL_Last)
        Me.gbx_0_Blaettern.Controls.Add(Me.bt_BL_Next)
        Me.gbx_0_Blaettern.Controls.Add(Me.bt_BL_Prev)
        Me.gbx_0_Blaettern.Controls.Add(Me.bt_BL_First)
        Me.gbx_0_Blaettern.Location = New System.Drawing.Point(169, 2)
        Me.gbx_0_Blaettern.Name = "gbx_0_Blaettern"
        Me.gbx_0_Blaettern.Size = New System.Drawing.Size(170, 70)
        Me.gbx_0_Blaettern.TabIndex = 3
        Me.gbx_0_Blaettern.TabStop = False
        Me.gbx_0_Blaettern.Text = "Blättern"
        '
        'lbl_Zaehler
        '
        Me.lbl_Zaehler.AutoSize = True
        Me.lbl_Zaehler.Location = New System.Drawing.Point(20, 51)
        Me.lbl_Zaehler.Name = "lbl_Zaehler"
        Me.lbl_Zaehler.Size = New System.Drawing.Size(0, 13)
        Me.lbl_Zaehler.TabIndex = 4
        '
        'bt_BL_Last
        '
        Me.bt_BL_Last.Location = New System.Drawing.Point(123, 17)
        Me.bt_BL_Last.Name = "bt_BL_Last"
        Me.bt_BL_Last.Size = New System.Drawing.Size(29, 29)
        Me.bt_BL_Last.TabIndex = 3
        Me.bt_BL_Last.Text = "> |"
        Me.bt_BL_Last.UseVisualStyleBackColor = True
        '
        'bt_BL_Next
        '
        Me.bt_BL_Next.Location = New System.Drawing.Point(88, 17)
        Me.bt_BL_Next.Name = "bt_BL_Next"
        Me.bt_BL_Next.Size = New System.Drawing.Size(29, 29)
        Me.bt_BL_Next.TabIndex = 2
        Me.bt_BL_Next.Text = ">"
        Me.bt_BL_Next.UseVisualStyleBackColor = True
        '
        'bt_BL_Prev
        '
        Me.bt_BL_Prev.Location = New System.Drawing.Point(53, 17)
        Me.bt_BL_Prev.Name = "bt_BL_Prev"
        Me.bt_BL_Prev.Size = New System.Drawing.Size(29, 29)
        Me.bt_BL_Prev.TabIndex = 1
        Me.bt_BL_Prev.Text = "<"
        Me.bt_BL_Prev.UseVisualStyleBackColor = True
        '
        'bt_BL_First
        '
        Me.bt_BL_First.Location = New System.Drawing.Point(18, 17)
        Me.bt_BL_First.Name = "bt_BL_First"
        Me.bt_BL_First.Size = New System.Drawing.Size(29, 29)
        Me.bt_BL_First.TabIndex = 0
        Me.bt_BL_First.Text = "| <"
        Me.bt_BL_First.UseVisualStyleBackColor = True
        '
        'Statusleiste
        '
        Me.Statusleiste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stat_Autor, Me.Stat_Release, Me.Stat_AnzBel, Me.Stat_Mann, Me.Stat_Frau, Me.Stat_AnzBest, Me.Stat_AnzSel, Me.Stat_Datum, Me.Stat_Zeit, Me.Stat_ID, Me.Stat_Sort})
        Me.Statusleiste.Location = New System.Drawing.Point(0, 760)
        Me.Statusleiste.Name = "Statusleiste"
        Me.Statusleiste.Size = New System.Drawing.Size(1388, 22)
        Me.Statusleiste.TabIndex = 4
        Me.Statusleiste.Text = "Status"
        '
        'Stat_Autor
        '
        Me.Stat_Autor.Name = "Stat_Autor"
        Me.Stat_Autor.Size = New System.Drawing.Size(37, 17)
        Me.Stat_Autor.Text = "Autor"
        '
        'Stat_Release
        '
        Me.Stat_Release.Name = "Stat_Release"
        Me.Stat_Release.Size = New System.Drawing.Size(46, 17)
        Me.Stat_Release.Text = "Release"
        '
        'Stat_AnzBel
        '
        Me.Stat_AnzBel.Name = "Stat_AnzBel"
        Me.Stat_AnzBel.Size = New System.Drawing.Size(81, 17)
        Me.Stat_AnzBel.Text = "Anzahl Belege"
        '
        'Stat_Mann
        '
        Me.Stat_Mann.Name = "Stat_Mann"
        Me.Stat_Mann.Size = New System.Drawing.Size(31, 17)
        Me.Stat_Mann.Text = "G_M"
        '
        'Stat_Frau
        '
        Me.Stat_Frau.Name = "Stat_Frau"
        Me.Stat_Frau.Size = New System.Drawing.Size(31, 17)
        Me.Stat_Frau.Text = "G_W"
        '
        'Stat_AnzBest
        '
        Me.Stat_AnzBest.Name = "Stat_AnzBest"
        Me.Stat_AnzBest.Size = New System.Drawing.Size(88, 17)
        Me.Stat_AnzBest.Text = "Anzahl Bestand"
        '
        'Stat_AnzSel
        '
        Me.Stat_AnzSel.Name = "Stat_AnzSel"
        Me.Stat_AnzSel.Size = New System.Drawing.Size(55, 17)
        Me.Stat_AnzSel.Text = "Selektiert"
        '
        'Stat_Datum
        '
        Me.Stat_Datum.Name = "Stat_Datum"
        Me.Stat_Datum.Size = New System.Drawing.Size(43, 17)
        Me.Stat_Datum.Text = "Datum"
        '
        'Stat_Zeit
        '
        Me.Stat_Zeit.Name = "Stat_Zeit"
        Me.Stat_Zeit.Size = New System.Drawing.Size(44, 17)
        Me.Stat_Zeit.Text = "Uhrzeit"
        '
        'Stat_ID
        '
        Me.Stat_ID.Name = "Stat_ID"
        Me.Stat_ID.Size = New System.Drawing.Size(18, 17)
        Me.Stat_ID.Text = "ID"
        '
        'Stat_Sort
        '
        Me.Stat_Sort.Name = "Stat_Sort"
        Me.Stat_Sort.Size = New System.Drawing.Size(28, 17)
        Me.Stat_Sort.Text = "Sort"
        '
        'gbx_Print
        '
        Me.gbx_Print.Controls.Add(Me.bt_0_Print)
        Me.gbx_Print.Location = New System.Drawing.Point(1063, 3)
        Me.gbx_Print.Name = "gbx_Print"
        Me.gbx_Print.Size = New System.Drawing.Size(82, 69)
        Me.gbx_Print.TabIndex = 5
        Me.gbx_Print.TabStop = False
        Me.gbx_Print.Text = "Drucken"
        '
        'bt_0_Print
        '
        Me.bt_0_Print.Image = My.Resources.Resources._1388
        Me.bt_0_Print.Location = New System.Drawing.Point(6, 16)
        Me.bt_0_Print.Name = "bt_0_Print"
        Me.bt_0_Print.Size = New System.Drawing.Size(50, 46)
        Me.bt_0_Print.TabIndex = 0
        Me.bt_0_Print.UseVisualStyleBackColor = True
        Me.bt_0_Print.Visible = False
        '
        'gbx_Tab
        '
        Me.gbx_Tab.Controls.Add(Me.bt_0_Tabelle)
        Me.gbx_Tab.Location = New System.Drawing.Point(975, 3)
        Me.gbx_Tab.Name = "gbx_Tab"
        Me.gbx_Tab.Size = New System.Drawing.Size(82, 69)
        Me.gbx_Tab.TabIndex = 6
        Me.gbx_Tab.TabStop = False
        Me.gbx_Tab.Text = "Tabelle"
        '
        'bt_0_Tabelle
        '
        Me.bt_0_Tabelle.Image = My.Resources.Resources._50
        Me.bt_0_Tabelle.Location = New System.Drawing.Point(6, 16)
        Me.bt_0_Tabelle.Name = "bt_0_Tabelle"
        Me.bt_0_Tabelle.Size = New System.Drawing.Size(50, 46)
        Me.bt_0_Tabelle.TabIndex = 0
        Me.bt_0_Tabelle.UseVisualStyleBackColor = True
        '
        'gbx_OK
        '
        Me.gbx_OK.Controls.Add(Me.lbl_0_Cancel)
        Me.gbx_OK.Controls.Add(Me.lbl_0_Aend)
        Me.gbx_OK.Controls.Add(Me.lbl_0_New)
        Me.gbx_OK.Controls.Add(Me.bt_0_New)
        Me.gbx_OK.Controls.Add(Me.bt_0_Aend)
        Me.gbx_OK.Controls.Add(Me.bt_0_Cancel)
        Me.gbx_OK.Location = New System.Drawing.Point(345, 3)
        Me.gbx_OK.Name = "gbx_OK"
        Me.gbx_OK.Size = New System.Drawing.Size(156, 68)
        Me.gbx_OK.TabIndex = 7
        Me.gbx_OK.TabStop = False
        Me.gbx_OK.Text = "Bearbeitung"
        '
        'lbl_0_Cancel
        '
        Me.lbl_0_Cancel.AutoSize = True
        Me.lbl_0_Cancel.Location = New System.Drawing.Point(114, 51)
        Me.lbl_0_Cancel.Name = "lbl_0_Cancel"
        Me.lbl_0_Cancel.Size = New System.Drawing.Size(36, 13)
        Me.lbl_0_Cancel.TabIndex = 5
        Me.lbl_0_Cancel.Text = "Lösch"
        '
        'lbl_0_Aend
        '
        Me.lbl_0_Aend.AutoSize = True
        Me.lbl_0_Aend.Location = New System.Drawing.Point(68, 49)
        Me.lbl_0_Aend.Name = "lbl_0_Aend"
        Me.lbl_0_Aend.Size = New System.Drawing.Size(29, 13)
        Me.lbl_0_Aend.TabIndex = 4
        Me.lbl_0_Aend.Text = "Änd."
        '
        'lbl_0_New
        '
        Me.lbl_0_New.AutoSize = True
        Me.lbl_0_New.Location = New System.Drawing.Point(17, 52)
        Me.lbl_0_New.Name = "lbl_0_New"
        Me.lbl_0_New.Size = New System.Drawing.Size(27, 13)
        Me.lbl_0_New.TabIndex = 3
        Me.lbl_0_New.Text = "Neu"
        '
        'bt_0_New
        '
        Me.bt_0_New.Image = My.Resources.Resources._1275
        Me.bt_0_New.Location = New System.Drawing.Point(17, 19)
        Me.bt_0_New.Name = "bt_0_New"
        Me.bt_0_New.Size = New System.Drawing.Size(32, 29)
        Me.bt_0_New.TabIndex = 2
        Me.bt_0_New.UseVisualStyleBackColor = True
        '
        'bt_0_Aend
        '
        Me.bt_0_Aend.Image = My.Resources.Resources._381
        Me.bt_0_Aend.Location = New System.Drawing.Point(71, 19)
        Me.bt_0_Aend.Name = "bt_0_Aend"
        Me.bt_0_Aend.Size = New System.Drawing.Size(32, 29)
        Me.bt_0_Aend.TabIndex = 1
        Me.bt_0_Aend.UseVisualStyleBackColor = True
        '
        'bt_0_Cancel
        '
        Me.bt_0_Cancel.Image = My.Resources.Resources._393
        Me.bt_0_Cancel.Location = New System.Drawing.Point(109, 19)
        Me.bt_0_Cancel.Name = "bt_0_Cancel"
        Me.bt_0_Cancel.Size = New System.Drawing.Size(32, 29)
        Me.bt_0_Cancel.TabIndex = 0
        Me.bt_0_Cancel.UseVisualStyleBackColor = True
        '
        'gbx_Ident
        '
        Me.gbx_Ident.BackColor = System.Drawing.Color.AntiqueWhite
        Me.gbx_Ident.Controls.Add(Me.cbx_0_BKZ)
        Me.gbx_Ident.Location = New System.Drawing.Point(507, 3)
        Me.gbx_Ident.Name = "gbx_Ident"
        Me.gbx_Ident.Size = New System.Drawing.Size(127, 69)
        Me.gbx_Ident.TabIndex = 8
        Me.gbx_Ident.TabStop = False
        Me.gbx_Ident.Text = "Suchen BestKZ"
        Me.gbx_Ident.Visible = False
        '
        'cbx_0_BKZ
        '
        Me.cbx_0_BKZ.FormattingEnabled = True
        Me.cbx_0_BKZ.Location = New System.Drawing.Point(11, 20)
        Me.cbx_0_BKZ.Name = "cbx_0_BKZ"
        Me.cbx_0_BKZ.Size = New System.Drawing.Size(71, 21)
        Me.cbx_0_BKZ.TabIndex = 2
        '
        'gbx_SName
        '
        Me.gbx_SName.Controls.Add(Me.bt_0_Search2)
        Me.gbx_SName.Controls.Add(Me.tx_0_SName)
        Me.gbx_SName.Location = New System.Drawing.Point(651, 3)
        Me.gbx_SName.Name = "gbx_SName"
        Me.gbx_SName.Size = New System.Drawing.Size(177, 69)
        Me.gbx_SName.TabIndex = 9
        Me.gbx_SName.TabStop = False
        Me.gbx_SName.Text = "Suchen Name"
        '
        'bt_0_Search2
        '
        Me.bt_0_Search2.Image = My.Resources.Resources.ICO3159
        Me.bt_0_Search2.Location = New System.Drawing.Point(138, 18)
        Me.bt_0_Search2.Name = "bt_0_Search2"
        Me.bt_0_Search2.Size = New System.Drawing.Size(33, 30)
        Me.bt_0_Search2.TabIndex = 2
        Me.bt_0_Search2.UseVisualStyleBackColor = True
        '
        'tx_0_SName
        '
        Me.tx_0_SName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_0_SName.Location = New System.Drawing.Point(12, 22)
        Me.tx_0_SName.MinimumSize = New System.Drawing.Size(4, 25)
        Me.tx_0_SName.Name = "tx_0_SName"
        Me.tx_0_SName.Size = New System.Drawing.Size(120, 22)
        Me.tx_0_SName.TabIndex = 0
        Me.tx_0_SName.Visible = False
        '
        'gbx_Filter
        '
        Me.gbx_Filter.Controls.Add(Me.bt_0_Filter)
        Me.gbx_Filter.Location = New System.Drawing.Point(851, 1)
        Me.gbx_Filter.Name = "gbx_Filter"
        Me.gbx_Filter.Size = New System.Drawing.Size(102, 70)
        Me.gbx_Filter.TabIndex = 10
        Me.gbx_Filter.TabStop = False
        Me.gbx_Filter.Text = "Filter"
        '
        'bt_0_Filter
        '
        Me.bt_0_Filter.Image = CType(resources.GetObject("bt_0_Filter.Image"), System.Drawing.Image)
        Me.bt_0_Filter.Location = New System.Drawing.Point(11, 21)
        Me.bt_0_Filter.MinimumSize = New System.Drawing.Size(30, 30)
        Me.bt_0_Filter.Name = "bt_0_Filter"
        Me.bt_0_Filter.Size = New System.Drawing.Size(38, 41)
        Me.bt_0_Filter.TabIndex = 0
        Me.bt_0_Filter.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'bt_0_Excel
        '
        Me.bt_0_Excel.Image = My.Resources.Resources.excel
        Me.bt_0_Excel.Location = New System.Drawing.Point(6, 16)
        Me.bt_0_Excel.Name = "bt_0_Excel"
        Me.bt_0_Excel.Size = New System.Drawing.Size(48, 48)
        Me.bt_0_Excel.TabIndex = 12
        Me.bt_0_Excel.UseVisualStyleBackColor = True
        '
        'gbx_Excel
        '
        Me.gbx_Excel.Controls.Add(Me.bt_0_Excel)
        Me.gbx_Excel.Location = New System.Drawing.Point(1228, 14)
        Me.gbx_Excel.Name = "gbx_Excel"
        Me.gbx_Excel.Size = New System.Drawing.Size(50, 58)
        Me.gbx_Excel.TabIndex = 13
        Me.gbx_Excel.TabStop = False
        Me.gbx_Excel.Text = "Excel"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'FormTZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(1388, 782)
        Me.Controls.Add(Me.gbx_Excel)
        Me.Controls.Add(Me.gbx_BestKZ)
        Me.Controls.Add(Me.gbx_Filter)
        Me.Controls.Add(Me.gbx_SName)
        Me.Controls.Add(Me.gbx_Ident)
        Me.Controls.Add(Me.gbx_OK)
        Me.Controls.Add(Me.gbx_Tab)
        Me.Controls.Add(Me.gbx_Print)
        Me.Controls.Add(Me.Statusleiste)
        Me.Controls.Add(Me.gbx_0_Blaettern)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_Programm)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormTZ"
        Me.Text = "FENDEDOR 4.0"
        Me.Panel1.ResumeLayout(False)
        Me.spc_1.Panel1.ResumeLayout(False)
        Me.spc_1.Panel2.ResumeLayout(False)
        CType(Me.spc_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spc_1.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.Titel.ResumeLayout(False)
        CType(Me.pbx_Titel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Beleg.ResumeLayout(False)
        Me.Beleg.PerformLayout()
        Me.pan_Pic.ResumeLayout(False)
        CType(Me.pBX_1_TZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx_Double.ResumeLayout(False)
        Me.gbx_1_Bestand.ResumeLayout(False)
        Me.gbx_1_Bestand.PerformLayout()
        Me.gbx_1_PicBlaett.ResumeLayout(False)
        Me.gbx_1_PicBlaett.PerformLayout()
        Me.Bestand.ResumeLayout(False)
        Me.Bestand.PerformLayout()
        Me.gbx_2_Best.ResumeLayout(False)
        CType(Me.dgv_2_Bestand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabelle.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Detail.ResumeLayout(False)
        Me.Detail.PerformLayout()
        Me.K_Index.ResumeLayout(False)
        Me.K_Index.PerformLayout()
        Me.PicDouble.ResumeLayout(False)
        Me.PicDouble.PerformLayout()
        CType(Me.pbx_Help, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbx_TZP_PA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Statistik.ResumeLayout(False)
        CType(Me.dgv_100, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Admin.ResumeLayout(False)
        Me.Admin.PerformLayout()
        Me.grp_Mask.ResumeLayout(False)
        Me.grp_Mask.PerformLayout()
        Me.Pfade.ResumeLayout(False)
        Me.grp_Pfade.ResumeLayout(False)
        Me.grp_Pfade.PerformLayout()
        Me.Info.ResumeLayout(False)
        Me.Info.PerformLayout()
        Me.Monitor.ResumeLayout(False)
        Me.gbx_monitor.ResumeLayout(False)
        Me.gbx_monitor.PerformLayout()
        Me.Sammel.ResumeLayout(False)
        Me.Sammel.PerformLayout()
        Me.gbx_12_PicBlaett.ResumeLayout(False)
        Me.gbx_12_PicBlaett.PerformLayout()
        CType(Me.dgv_Sammel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC_12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx_BestKZ.ResumeLayout(False)
        Me.gbx_BestKZ.PerformLayout()
        Me.gbx_0_Blaettern.ResumeLayout(False)
        Me.gbx_0_Blaettern.PerformLayout()
        Me.Statusleiste.ResumeLayout(False)
        Me.Statusleiste.PerformLayout()
        Me.gbx_Print.ResumeLayout(False)
        Me.gbx_Tab.ResumeLayout(False)
        Me.gbx_OK.ResumeLayout(False)
        Me.gbx_OK.PerformLayout()
        Me.gbx_Ident.ResumeLayout(False)
        Me.gbx_SName.ResumeLayout(False)
        Me.gbx_SName.PerformLayout()
        Me.gbx_Filter.ResumeLayout(False)
        Me.gbx_Excel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
