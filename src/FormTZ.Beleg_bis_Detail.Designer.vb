Imports System

Partial Public Class FormTZ
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent_Beleg_bis_Detail()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_TZD_4_GebDat.Text = "Geb.Dat"
        Me.lbl_TZD_3_GebDat.Location = New System.Drawing.Point(24, 188)
        Me.lbl_TZD_3_GebDat.Name = "lbl_TZD_3_GebDat"
        Me.lbl_TZD_3_GebDat.Size = New System.Drawing.Size(47, 13)
        Me.lbl_TZD_3_GebDat.TabIndex = 15
        Me.lbl_TZD_3_GebDat.Text = "Geb.Dat"
        '
        'lbl_TZD_4_Geschlecht
        '
        Me.lbl_TZD_4_Geschlecht.Location = New System.Drawing.Point(118, 156)
        Me.lbl_TZD_4_Geschlecht.Name = "lbl_TZD_4_Geschlecht"
        Me.lbl_TZD_4_Geschlecht.Size = New System.Drawing.Size(61, 13)
        Me.lbl_TZD_4_Geschlecht.TabIndex = 14
        Me.lbl_TZD_4_Geschlecht.Text = "Geschlecht"
        '
        'lbl_TZD_3_Geschlecht
        '
        Me.lbl_TZD_3_Geschlecht.Location = New System.Drawing.Point(24, 167)
        Me.lbl_TZD_3_Geschlecht.Name = "lbl_TZD_3_Geschlecht"
        Me.lbl_TZD_3_Geschlecht.Size = New System.Drawing.Size(61, 13)
        Me.lbl_TZD_3_Geschlecht.TabIndex = 13
        Me.lbl_TZD_3_Geschlecht.Text = "Geschlecht"
        '
        'lbl_TZD_4_Beruf
        '
        Me.lbl_TZD_4_Beruf.Location = New System.Drawing.Point(117, 140)
        Me.lbl_TZD_4_Beruf.Name = "lbl_TZD_4_Beruf"
        Me.lbl_TZD_4_Beruf.Size = New System.Drawing.Size(32, 13)
        Me.lbl_TZD_4_Beruf.TabIndex = 12
        Me.lbl_TZD_4_Beruf.Text = "Beruf"
        '
        'lbl_TZD_3_Beruf
        '
        Me.lbl_TZD_3_Beruf.Location = New System.Drawing.Point(24, 140)
        Me.lbl_TZD_3_Beruf.Name = "lbl_TZD_3_Beruf"
        Me.lbl_TZD_3_Beruf.Size = New System.Drawing.Size(32, 13)
        Me.lbl_TZD_3_Beruf.TabIndex = 11
        Me.lbl_TZD_3_Beruf.Text = "Beruf"
        '
        'lbl_TZD_4_Titel
        '
        Me.lbl_TZD_4_Titel.Location = New System.Drawing.Point(117, 114)
        Me.lbl_TZD_4_Titel.Name = "lbl_TZD_4_Titel"
        Me.lbl_TZD_4_Titel.Size = New System.Drawing.Size(100, 23)
        Me.lbl_TZD_4_Titel.TabIndex = 10
        Me.lbl_TZD_4_Titel.Text = "Titel"
        '
        'lbl_TZD_3_Titel
        '
        Me.lbl_TZD_3_Titel.Location = New System.Drawing.Point(22, 116)
        Me.lbl_TZD_3_Titel.Name = "lbl_TZD_3_Titel"
        Me.lbl_TZD_3_Titel.Size = New System.Drawing.Size(27, 13)
        Me.lbl_TZD_3_Titel.TabIndex = 9
        Me.lbl_TZD_3_Titel.Text = "Titel"
        '
        'lbl_TZD_4_Vorname
        '
        Me.lbl_TZD_4_Vorname.Location = New System.Drawing.Point(117, 97)
        Me.lbl_TZD_4_Vorname.Name = "lbl_TZD_4_Vorname"
        Me.lbl_TZD_4_Vorname.Size = New System.Drawing.Size(100, 23)
        Me.lbl_TZD_4_Vorname.TabIndex = 8
        Me.lbl_TZD_4_Vorname.Text = "Vorname"
        '
        'lbl_TZD_3_Vorname
        '
        Me.lbl_TZD_3_Vorname.Location = New System.Drawing.Point(22, 97)
        Me.lbl_TZD_3_Vorname.Name = "lbl_TZD_3_Vorname"
        Me.lbl_TZD_3_Vorname.Size = New System.Drawing.Size(49, 13)
        Me.lbl_TZD_3_Vorname.TabIndex = 7
        Me.lbl_TZD_3_Vorname.Text = "Vorname"
        '
        'lbl_TZD_4_NameZ
        '
        Me.lbl_TZD_4_NameZ.Location = New System.Drawing.Point(115, 75)
        Me.lbl_TZD_4_NameZ.Name = "lbl_TZD_4_NameZ"
        Me.lbl_TZD_4_NameZ.Size = New System.Drawing.Size(100, 23)
        Me.lbl_TZD_4_NameZ.TabIndex = 6
        Me.lbl_TZD_4_NameZ.Text = "Namenszusatz"
        '
        'lbl_TZD_3_NameZ
        '
        Me.lbl_TZD_3_NameZ.Location = New System.Drawing.Point(21, 75)
        Me.lbl_TZD_3_NameZ.Name = "lbl_TZD_3_NameZ"
        Me.lbl_TZD_3_NameZ.Size = New System.Drawing.Size(76, 13)
        Me.lbl_TZD_3_NameZ.TabIndex = 5
        Me.lbl_TZD_3_NameZ.Text = "Namenszusatz"
        '
        'lbl_TZD_4_GebName
        '
        Me.lbl_TZD_4_GebName.Location = New System.Drawing.Point(117, 56)
        Me.lbl_TZD_4_GebName.Name = "lbl_TZD_4_GebName"
        Me.lbl_TZD_4_GebName.Size = New System.Drawing.Size(100, 23)
        Me.lbl_TZD_4_GebName.TabIndex = 4
        Me.lbl_TZD_4_GebName.Text = "GebName"
        '
        'lbl_TZD_3_GebName
        '
        Me.lbl_TZD_3_GebName.Location = New System.Drawing.Point(22, 54)
        Me.lbl_TZD_3_GebName.Name = "lbl_TZD_3_GebName"
        Me.lbl_TZD_3_GebName.Size = New System.Drawing.Size(55, 13)
        Me.lbl_TZD_3_GebName.TabIndex = 3
        Me.lbl_TZD_3_GebName.Text = "GebName"
        '
        'lbl_TZD_4_Name
        '
        Me.lbl_TZD_4_Name.Location = New System.Drawing.Point(115, 32)
        Me.lbl_TZD_4_Name.Name = "lbl_TZD_4_Name"
        Me.lbl_TZD_4_Name.Size = New System.Drawing.Size(100, 23)
        Me.lbl_TZD_4_Name.TabIndex = 2
        Me.lbl_TZD_4_Name.Text = "Name"
        '
        'lbl_TZD_3_Name
        '
        Me.lbl_TZD_3_Name.Location = New System.Drawing.Point(21, 32)
        Me.lbl_TZD_3_Name.Name = "lbl_TZD_3_Name"
        Me.lbl_TZD_3_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_TZD_3_Name.TabIndex = 1
        Me.lbl_TZD_3_Name.Text = "Name"
        '
        'tx_1_SDat_Day
        '
        Me.tx_1_SDat_Day.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_SDat_Day.Location = New System.Drawing.Point(233, 254)
        Me.tx_1_SDat_Day.Name = "tx_1_SDat_Day"
        Me.tx_1_SDat_Day.ReadOnly = True
        Me.tx_1_SDat_Day.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_SDat_Day.TabIndex = 37
        '
        'tx_1_GDat_Day
        '
        Me.tx_1_GDat_Day.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GDat_Day.Location = New System.Drawing.Point(235, 202)
        Me.tx_1_GDat_Day.Name = "tx_1_GDat_Day"
        Me.tx_1_GDat_Day.ReadOnly = True
        Me.tx_1_GDat_Day.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_GDat_Day.TabIndex = 36
        '
        'tx_1_SDat_JJ
        '
        Me.tx_1_SDat_JJ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_SDat_JJ.Location = New System.Drawing.Point(179, 254)
        Me.tx_1_SDat_JJ.Name = "tx_1_SDat_JJ"
        Me.tx_1_SDat_JJ.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_SDat_JJ.TabIndex = 35
        '
        'tx_1_SDat_MM
        '
        Me.tx_1_SDat_MM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_SDat_MM.Location = New System.Drawing.Point(147, 250)
        Me.tx_1_SDat_MM.Name = "tx_1_SDat_MM"
        Me.tx_1_SDat_MM.Size = New System.Drawing.Size(26, 23)
        Me.tx_1_SDat_MM.TabIndex = 34
        '
        'tx_1_GDat_JJ
        '
        Me.tx_1_GDat_JJ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GDat_JJ.Location = New System.Drawing.Point(170, 204)
        Me.tx_1_GDat_JJ.Name = "tx_1_GDat_JJ"
        Me.tx_1_GDat_JJ.Size = New System.Drawing.Size(48, 23)
        Me.tx_1_GDat_JJ.TabIndex = 32
        '
        'tx_1_GDat_MM
        '
        Me.tx_1_GDat_MM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GDat_MM.Location = New System.Drawing.Point(147, 204)
        Me.tx_1_GDat_MM.Name = "tx_1_GDat_MM"
        Me.tx_1_GDat_MM.Size = New System.Drawing.Size(26, 23)
        Me.tx_1_GDat_MM.TabIndex = 31
        '
        'tx_1_Alter
        '
        Me.tx_1_Alter.Enabled = False
        Me.tx_1_Alter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Alter.Location = New System.Drawing.Point(418, 259)
        Me.tx_1_Alter.Name = "tx_1_Alter"
        Me.tx_1_Alter.ReadOnly = True
        Me.tx_1_Alter.Size = New System.Drawing.Size(80, 23)
        Me.tx_1_Alter.TabIndex = 30
        '
        'lbl_1_Alter
        '
        Me.lbl_1_Alter.AutoSize = True
        Me.lbl_1_Alter.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Alter.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Alter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Alter.Location = New System.Drawing.Point(312, 256)
        Me.lbl_1_Alter.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Alter.Name = "lbl_1_Alter"
        Me.lbl_1_Alter.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Alter.TabIndex = 29
        Me.lbl_1_Alter.Text = "Alter"
        Me.lbl_1_Alter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbx_1_Bestand
        '
        Me.gbx_1_Bestand.Controls.Add(Me.txt_11_info)
        Me.gbx_1_Bestand.Controls.Add(Me.lbl_11_BestComb)
        Me.gbx_1_Bestand.Controls.Add(Me.cbx_11_Best)
        Me.gbx_1_Bestand.Controls.Add(Me.lbx_Bestand1)
        Me.gbx_1_Bestand.Location = New System.Drawing.Point(111, 467)
        Me.gbx_1_Bestand.Name = "gbx_1_Bestand"
        Me.gbx_1_Bestand.Size = New System.Drawing.Size(449, 135)
        Me.gbx_1_Bestand.TabIndex = 28
        Me.gbx_1_Bestand.TabStop = False
        Me.gbx_1_Bestand.Text = "Bestand"
        '
        'txt_11_info
        '
        Me.txt_11_info.Location = New System.Drawing.Point(144, 94)
        Me.txt_11_info.Name = "txt_11_info"
        Me.txt_11_info.Size = New System.Drawing.Size(168, 20)
        Me.txt_11_info.TabIndex = 30
        Me.txt_11_info.Visible = False
        '
        'lbl_11_BestComb
        '
        Me.lbl_11_BestComb.AutoSize = True
        Me.lbl_11_BestComb.Location = New System.Drawing.Point(138, 24)
        Me.lbl_11_BestComb.Name = "lbl_11_BestComb"
        Me.lbl_11_BestComb.Size = New System.Drawing.Size(39, 13)
        Me.lbl_11_BestComb.TabIndex = 29
        Me.lbl_11_BestComb.Text = "Label1"
        '
        'cbx_11_Best
        '
        Me.cbx_11_Best.FormattingEnabled = True
        Me.cbx_11_Best.Location = New System.Drawing.Point(141, 44)
        Me.cbx_11_Best.Name = "cbx_11_Best"
        Me.cbx_11_Best.Size = New System.Drawing.Size(171, 21)
        Me.cbx_11_Best.TabIndex = 28
        '
        'lbx_Bestand1
        '
        Me.lbx_Bestand1.FormattingEnabled = True
        Me.lbx_Bestand1.Location = New System.Drawing.Point(12, 19)
        Me.lbx_Bestand1.Name = "lbx_Bestand1"
        Me.lbx_Bestand1.Size = New System.Drawing.Size(95, 95)
        Me.lbx_Bestand1.TabIndex = 27
        '
        'gbx_1_PicBlaett
        '
        Me.gbx_1_PicBlaett.Controls.Add(Me.lbl_1_PicZaehler)
        Me.gbx_1_PicBlaett.Controls.Add(Me.bt_1_BL_Next)
        Me.gbx_1_PicBlaett.Controls.Add(Me.bt_1_BL_Prev)
        Me.gbx_1_PicBlaett.Location = New System.Drawing.Point(589, 452)
        Me.gbx_1_PicBlaett.Name = "gbx_1_PicBlaett"
        Me.gbx_1_PicBlaett.Size = New System.Drawing.Size(265, 40)
        Me.gbx_1_PicBlaett.TabIndex = 27
        Me.gbx_1_PicBlaett.TabStop = False
        '
        'lbl_1_PicZaehler
        '
        Me.lbl_1_PicZaehler.AutoSize = True
        Me.lbl_1_PicZaehler.Location = New System.Drawing.Point(57, 17)
        Me.lbl_1_PicZaehler.Name = "lbl_1_PicZaehler"
        Me.lbl_1_PicZaehler.Size = New System.Drawing.Size(58, 13)
        Me.lbl_1_PicZaehler.TabIndex = 2
        Me.lbl_1_PicZaehler.Text = "PicZaehler"
        '
        'bt_1_BL_Next
        '
        Me.bt_1_BL_Next.AutoSize = True
        Me.bt_1_BL_Next.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_1_BL_Next.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_1_BL_Next.Location = New System.Drawing.Point(218, 20)
        Me.bt_1_BL_Next.Name = "bt_1_BL_Next"
        Me.bt_1_BL_Next.Size = New System.Drawing.Size(21, 15)
        Me.bt_1_BL_Next.TabIndex = 1
        Me.bt_1_BL_Next.Text = " > "
        '
        'bt_1_BL_Prev
        '
        Me.bt_1_BL_Prev.AutoSize = True
        Me.bt_1_BL_Prev.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_1_BL_Prev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_1_BL_Prev.Location = New System.Drawing.Point(18, 16)
        Me.bt_1_BL_Prev.Name = "bt_1_BL_Prev"
        Me.bt_1_BL_Prev.Size = New System.Drawing.Size(21, 15)
        Me.bt_1_BL_Prev.TabIndex = 0
        Me.bt_1_BL_Prev.Text = " < "
        '
        'rtx_1_Sonstiges
        '
        Me.rtx_1_Sonstiges.Location = New System.Drawing.Point(111, 408)
        Me.rtx_1_Sonstiges.Name = "rtx_1_Sonstiges"
        Me.rtx_1_Sonstiges.Size = New System.Drawing.Size(403, 53)
        Me.rtx_1_Sonstiges.TabIndex = 24
        Me.rtx_1_Sonstiges.Text = ""
        '
        'tx_1_Druck
        '
        Me.tx_1_Druck.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Druck.Location = New System.Drawing.Point(110, 379)
        Me.tx_1_Druck.Name = "tx_1_Druck"
        Me.tx_1_Druck.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_Druck.TabIndex = 23
        '
        'tx_1_SOrt
        '
        Me.tx_1_SOrt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_SOrt.Location = New System.Drawing.Point(111, 279)
        Me.tx_1_SOrt.Name = "tx_1_SOrt"
        Me.tx_1_SOrt.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_SOrt.TabIndex = 22
        '
        'tx_1_SDat_TT
        '
        Me.tx_1_SDat_TT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_SDat_TT.Location = New System.Drawing.Point(111, 250)
        Me.tx_1_SDat_TT.Name = "tx_1_SDat_TT"
        Me.tx_1_SDat_TT.Size = New System.Drawing.Size(30, 23)
        Me.tx_1_SDat_TT.TabIndex = 21
        '
        'tx_1_GOrt
        '
        Me.tx_1_GOrt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GOrt.Location = New System.Drawing.Point(111, 230)
        Me.tx_1_GOrt.Name = "tx_1_GOrt"
        Me.tx_1_GOrt.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_GOrt.TabIndex = 20
        '
        'tx_1_GDat_TT
        '
        Me.tx_1_GDat_TT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GDat_TT.Location = New System.Drawing.Point(110, 204)
        Me.tx_1_GDat_TT.Name = "tx_1_GDat_TT"
        Me.tx_1_GDat_TT.Size = New System.Drawing.Size(31, 23)
        Me.tx_1_GDat_TT.TabIndex = 19
        '
        'tx_1_Geschlecht
        '
        Me.tx_1_Geschlecht.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tx_1_Geschlecht.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Geschlecht.Location = New System.Drawing.Point(110, 178)
        Me.tx_1_Geschlecht.Name = "tx_1_Geschlecht"
        Me.tx_1_Geschlecht.Size = New System.Drawing.Size(80, 23)
        Me.tx_1_Geschlecht.TabIndex = 18
        '
        'tx_1_Beruf
        '
        Me.tx_1_Beruf.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Beruf.Location = New System.Drawing.Point(110, 149)
        Me.tx_1_Beruf.Name = "tx_1_Beruf"
        Me.tx_1_Beruf.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_Beruf.TabIndex = 17
        '
        'tx_1_Titel
        '
        Me.tx_1_Titel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Titel.Location = New System.Drawing.Point(110, 123)
        Me.tx_1_Titel.Name = "tx_1_Titel"
        Me.tx_1_Titel.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_Titel.TabIndex = 16
        '
        'tx_1_Vorname
        '
        Me.tx_1_Vorname.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Vorname.Location = New System.Drawing.Point(111, 92)
        Me.tx_1_Vorname.Name = "tx_1_Vorname"
        Me.tx_1_Vorname.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_Vorname.TabIndex = 15
        '
        'tx_1_NameZ
        '
        Me.tx_1_NameZ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_NameZ.Location = New System.Drawing.Point(110, 65)
        Me.tx_1_NameZ.Name = "tx_1_NameZ"
        Me.tx_1_NameZ.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_NameZ.TabIndex = 14
        '
        'tx_1_GebName
        '
        Me.tx_1_GebName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_GebName.Location = New System.Drawing.Point(111, 38)
        Me.tx_1_GebName.Name = "tx_1_GebName"
        Me.tx_1_GebName.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_GebName.TabIndex = 13
        '
        'tx_1_Name
        '
        Me.tx_1_Name.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_1_Name.Location = New System.Drawing.Point(110, 13)
        Me.tx_1_Name.Name = "tx_1_Name"
        Me.tx_1_Name.Size = New System.Drawing.Size(450, 23)
        Me.tx_1_Name.TabIndex = 1
        '
        'lbl_1_Sonstiges
        '
        Me.lbl_1_Sonstiges.AutoSize = True
        Me.lbl_1_Sonstiges.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Sonstiges.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Sonstiges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Sonstiges.Location = New System.Drawing.Point(9, 408)
        Me.lbl_1_Sonstiges.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Sonstiges.Name = "lbl_1_Sonstiges"
        Me.lbl_1_Sonstiges.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Sonstiges.TabIndex = 12
        Me.lbl_1_Sonstiges.Text = "Sonstiges"
        Me.lbl_1_Sonstiges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Druck
        '
        Me.lbl_1_Druck.AutoSize = True
        Me.lbl_1_Druck.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Druck.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Druck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Druck.Location = New System.Drawing.Point(7, 381)
        Me.lbl_1_Druck.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Druck.Name = "lbl_1_Druck"
        Me.lbl_1_Druck.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Druck.TabIndex = 11
        Me.lbl_1_Druck.Text = "Druckhaus"
        Me.lbl_1_Druck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_SOrt
        '
        Me.lbl_1_SOrt.AutoSize = True
        Me.lbl_1_SOrt.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_SOrt.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_SOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_SOrt.Location = New System.Drawing.Point(12, 276)
        Me.lbl_1_SOrt.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_SOrt.Name = "lbl_1_SOrt"
        Me.lbl_1_SOrt.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_SOrt.TabIndex = 10
        Me.lbl_1_SOrt.Text = "SterbeOrt"
        Me.lbl_1_SOrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_GOrt
        '
        Me.lbl_1_GOrt.AutoSize = True
        Me.lbl_1_GOrt.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_GOrt.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_GOrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_GOrt.Location = New System.Drawing.Point(12, 230)
        Me.lbl_1_GOrt.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_GOrt.Name = "lbl_1_GOrt"
        Me.lbl_1_GOrt.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_GOrt.TabIndex = 9
        Me.lbl_1_GOrt.Text = "Geb.Ort"
        Me.lbl_1_GOrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_SDat
        '
        Me.lbl_1_SDat.AutoSize = True
        Me.lbl_1_SDat.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_SDat.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_SDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_SDat.Location = New System.Drawing.Point(12, 250)
        Me.lbl_1_SDat.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_SDat.Name = "lbl_1_SDat"
        Me.lbl_1_SDat.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_SDat.TabIndex = 8
        Me.lbl_1_SDat.Text = "SterbeDat"
        Me.lbl_1_SDat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_GDat
        '
        Me.lbl_1_GDat.AutoSize = True
        Me.lbl_1_GDat.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_GDat.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_GDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_GDat.Location = New System.Drawing.Point(12, 204)
        Me.lbl_1_GDat.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_GDat.Name = "lbl_1_GDat"
        Me.lbl_1_GDat.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_GDat.TabIndex = 7
        Me.lbl_1_GDat.Text = "Geb.Dat"
        Me.lbl_1_GDat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Geschlecht
        '
        Me.lbl_1_Geschlecht.AutoSize = True
        Me.lbl_1_Geschlecht.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Geschlecht.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Geschlecht.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Geschlecht.Location = New System.Drawing.Point(12, 175)
        Me.lbl_1_Geschlecht.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Geschlecht.Name = "lbl_1_Geschlecht"
        Me.lbl_1_Geschlecht.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Geschlecht.TabIndex = 6
        Me.lbl_1_Geschlecht.Text = "Geschlecht"
        Me.lbl_1_Geschlecht.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Beruf
        '
        Me.lbl_1_Beruf.AutoSize = True
        Me.lbl_1_Beruf.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Beruf.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Beruf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Beruf.Location = New System.Drawing.Point(10, 149)
        Me.lbl_1_Beruf.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Beruf.Name = "lbl_1_Beruf"
        Me.lbl_1_Beruf.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Beruf.TabIndex = 5
        Me.lbl_1_Beruf.Text = "Beruf"
        Me.lbl_1_Beruf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Titel
        '
        Me.lbl_1_Titel.AutoSize = True
        Me.lbl_1_Titel.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Titel.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Titel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Titel.Location = New System.Drawing.Point(9, 123)
        Me.lbl_1_Titel.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Titel.Name = "lbl_1_Titel"
        Me.lbl_1_Titel.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Titel.TabIndex = 4
        Me.lbl_1_Titel.Text = "Titel"
        Me.lbl_1_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Vorname
        '
        Me.lbl_1_Vorname.AutoSize = True
        Me.lbl_1_Vorname.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Vorname.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Vorname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Vorname.Location = New System.Drawing.Point(9, 94)
        Me.lbl_1_Vorname.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Vorname.Name = "lbl_1_Vorname"
        Me.lbl_1_Vorname.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Vorname.TabIndex = 3
        Me.lbl_1_Vorname.Text = "Vorname"
        Me.lbl_1_Vorname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_NameZ
        '
        Me.lbl_1_NameZ.AutoSize = True
        Me.lbl_1_NameZ.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_NameZ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_NameZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_NameZ.Location = New System.Drawing.Point(9, 65)
        Me.lbl_1_NameZ.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_NameZ.Name = "lbl_1_NameZ"
        Me.lbl_1_NameZ.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_NameZ.TabIndex = 2
        Me.lbl_1_NameZ.Text = "NamensZusatz"
        Me.lbl_1_NameZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_GebName
        '
        Me.lbl_1_GebName.AutoSize = True
        Me.lbl_1_GebName.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_GebName.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_GebName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_GebName.Location = New System.Drawing.Point(9, 38)
        Me.lbl_1_GebName.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_GebName.Name = "lbl_1_GebName"
        Me.lbl_1_GebName.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_GebName.TabIndex = 1
        Me.lbl_1_GebName.Text = "GebName"
        Me.lbl_1_GebName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1_Name
        '
        Me.lbl_1_Name.AutoSize = True
        Me.lbl_1_Name.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbl_1_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_1_Name.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1_Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_1_Name.Location = New System.Drawing.Point(10, 13)
        Me.lbl_1_Name.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lbl_1_Name.Name = "lbl_1_Name"
        Me.lbl_1_Name.Size = New System.Drawing.Size(100, 20)
        Me.lbl_1_Name.TabIndex = 0
        Me.lbl_1_Name.Text = "Name"
        Me.lbl_1_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_11_Cancel
        '
        Me.bt_11_Cancel.Image = My.Resources.Resources._393
        Me.bt_11_Cancel.Location = New System.Drawing.Point(175, 614)
        Me.bt_11_Cancel.Name = "bt_11_Cancel"
        Me.bt_11_Cancel.Size = New System.Drawing.Size(31, 24)
        Me.bt_11_Cancel.TabIndex = 39
        Me.bt_11_Cancel.UseVisualStyleBackColor = True
        '
        'bt_11_OK
        '
        Me.bt_11_OK.Image = My.Resources.Resources._381
        Me.bt_11_OK.Location = New System.Drawing.Point(113, 613)
        Me.bt_11_OK.Name = "bt_11_OK"
        Me.bt_11_OK.Size = New System.Drawing.Size(27, 26)
        Me.bt_11_OK.TabIndex = 38
        Me.bt_11_OK.UseVisualStyleBackColor = True
        '
        'Bestand
        '
        Me.Bestand.BackColor = System.Drawing.Color.PapayaWhip
        Me.Bestand.Controls.Add(Me.bt_12_Check)
        Me.Bestand.Controls.Add(Me.bt_12_Cancel)
        Me.Bestand.Controls.Add(Me.bt_12_OK)
        Me.Bestand.Controls.Add(Me.bt_12_Default)
        Me.Bestand.Controls.Add(Me.bt_12_Aktuell)
        Me.Bestand.Controls.Add(Me.gbx_2_Best)
        Me.Bestand.Controls.Add(Me.tx_2_Lang)
        Me.Bestand.Controls.Add(Me.tx_2_Kurz)
        Me.Bestand.Controls.Add(Me.lbl_2_Anz2)
        Me.Bestand.Controls.Add(Me.lbl_2_Anz1)
        Me.Bestand.Controls.Add(Me.lbl_2_Lang)
        Me.Bestand.Controls.Add(Me.lbl_2_Kurz)
        Me.Bestand.Location = New System.Drawing.Point(4, 22)
        Me.Bestand.Name = "Bestand"
        Me.Bestand.Padding = New System.Windows.Forms.Padding(3)
        Me.Bestand.Size = New System.Drawing.Size(1052, 642)
        Me.Bestand.TabIndex = 1
        Me.Bestand.Text = "Bestand"
        Me.Bestand.UseVisualStyleBackColor = True
        '
        'bt_12_Check
        '
        Me.bt_12_Check.Location = New System.Drawing.Point(257, 369)
        Me.bt_12_Check.Name = "bt_12_Check"
        Me.bt_12_Check.Size = New System.Drawing.Size(96, 28)
        Me.bt_12_Check.TabIndex = 41
        Me.bt_12_Check.Text = "Best.Prüfung"
        Me.bt_12_Check.UseVisualStyleBackColor = True
        '
        'bt_12_Cancel
        '
        Me.bt_12_Cancel.Image = My.Resources.Resources._393
        Me.bt_12_Cancel.Location = New System.Drawing.Point(117, 280)
        Me.bt_12_Cancel.Name = "bt_12_Cancel"
        Me.bt_12_Cancel.Size = New System.Drawing.Size(31, 24)
        Me.bt_12_Cancel.TabIndex = 40
        Me.bt_12_Cancel.UseVisualStyleBackColor = True
        '
        'bt_12_OK
        '
        Me.bt_12_OK.Image = My.Resources.Resources._381
        Me.bt_12_OK.Location = New System.Drawing.Point(39, 278)
        Me.bt_12_OK.Name = "bt_12_OK"
        Me.bt_12_OK.Size = New System.Drawing.Size(27, 26)
        Me.bt_12_OK.TabIndex = 39
        Me.bt_12_OK.UseVisualStyleBackColor = True
        '
        'bt_12_Default
        '
        Me.bt_12_Default.Location = New System.Drawing.Point(28, 151)
        Me.bt_12_Default.Name = "bt_12_Default"
        Me.bt_12_Default.Size = New System.Drawing.Size(44, 20)
        Me.bt_12_Default.TabIndex = 8
        Me.bt_12_Default.Text = "Vorauswahl"
        Me.bt_12_Default.UseVisualStyleBackColor = True
        '
        'bt_12_Aktuell
        '
        Me.bt_12_Aktuell.Location = New System.Drawing.Point(249, 108)
        Me.bt_12_Aktuell.Name = "bt_12_Aktuell"
        Me.bt_12_Aktuell.Size = New System.Drawing.Size(73, 17)
        Me.bt_12_Aktuell.TabIndex = 7
        Me.bt_12_Aktuell.Text = "Aktualisieren"
        Me.bt_12_Aktuell.UseVisualStyleBackColor = True
        '
        'gbx_2_Best
        '
        Me.gbx_2_Best.Controls.Add(Me.dgv_2_Bestand)
        Me.gbx_2_Best.Location = New System.Drawing.Point(453, 59)
        Me.gbx_2_Best.Name = "gbx_2_Best"
        Me.gbx_2_Best.Size = New System.Drawing.Size(570, 421)
        Me.gbx_2_Best.TabIndex = 6
        Me.gbx_2_Best.TabStop = False
        Me.gbx_2_Best.Text = "Bestandsliste"
        '
        'dgv_2_Bestand
        '
        Me.dgv_2_Bestand.AllowUserToAddRows = False
        Me.dgv_2_Bestand.AllowUserToDeleteRows = False
        Me.dgv_2_Bestand.AllowUserToResizeColumns = False
        Me.dgv_2_Bestand.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_2_Bestand.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_2_Bestand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_2_Bestand.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col1x})
        Me.dgv_2_Bestand.Location = New System.Drawing.Point(19, 29)
        Me.dgv_2_Bestand.MultiSelect = False
        Me.dgv_2_Bestand.Name = "dgv_2_Bestand"
        Me.dgv_2_Bestand.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_2_Bestand.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_2_Bestand.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_2_Bestand.Size = New System.Drawing.Size(518, 373)
        Me.dgv_2_Bestand.TabIndex = 0
        '
        'Col1x
        '
        Me.Col1x.HeaderText = ""
        Me.Col1x.Name = "Col1x"
        Me.Col1x.ReadOnly = True
        Me.Col1x.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col1x.Width = 25
        '
        'tx_2_Lang
        '
        Me.tx_2_Lang.Location = New System.Drawing.Point(120, 70)
        Me.tx_2_Lang.Name = "tx_2_Lang"
        Me.tx_2_Lang.Size = New System.Drawing.Size(196, 20)
        Me.tx_2_Lang.TabIndex = 5
        '
        'tx_2_Kurz
        '
        Me.tx_2_Kurz.Location = New System.Drawing.Point(118, 36)
        Me.tx_2_Kurz.Name = "tx_2_Kurz"
        Me.tx_2_Kurz.Size = New System.Drawing.Size(68, 20)
        Me.tx_2_Kurz.TabIndex = 4
        '
        'lbl_2_Anz2
        '
        Me.lbl_2_Anz2.AutoSize = True
        Me.lbl_2_Anz2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_2_Anz2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_2_Anz2.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2_Anz2.Location = New System.Drawing.Point(117, 106)
        Me.lbl_2_Anz2.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_2_Anz2.Name = "lbl_2_Anz2"
        Me.lbl_2_Anz2.Size = New System.Drawing.Size(70, 20)
        Me.lbl_2_Anz2.TabIndex = 3
        Me.lbl_2_Anz2.Text = "00000"
        Me.lbl_2_Anz2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_2_Anz1
        '
        Me.lbl_2_Anz1.AutoSize = True
        Me.lbl_2_Anz1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_2_Anz1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_2_Anz1.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2_Anz1.Location = New System.Drawing.Point(28, 106)
        Me.lbl_2_Anz1.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_2_Anz1.Name = "lbl_2_Anz1"
        Me.lbl_2_Anz1.Size = New System.Drawing.Size(70, 20)
        Me.lbl_2_Anz1.TabIndex = 2
        Me.lbl_2_Anz1.Text = "Anzahl"
        Me.lbl_2_Anz1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_2_Lang
        '
        Me.lbl_2_Lang.AutoSize = True
        Me.lbl_2_Lang.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_2_Lang.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_2_Lang.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2_Lang.Location = New System.Drawing.Point(28, 69)
        Me.lbl_2_Lang.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_2_Lang.Name = "lbl_2_Lang"
        Me.lbl_2_Lang.Size = New System.Drawing.Size(70, 20)
        Me.lbl_2_Lang.TabIndex = 1
        Me.lbl_2_Lang.Text = "Langbez."
        Me.lbl_2_Lang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_2_Kurz
        '
        Me.lbl_2_Kurz.AutoSize = True
        Me.lbl_2_Kurz.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_2_Kurz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_2_Kurz.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2_Kurz.Location = New System.Drawing.Point(28, 33)
        Me.lbl_2_Kurz.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_2_Kurz.Name = "lbl_2_Kurz"
        Me.lbl_2_Kurz.Size = New System.Drawing.Size(70, 20)
        Me.lbl_2_Kurz.TabIndex = 0
        Me.lbl_2_Kurz.Text = "Kurzbez."
        Me.lbl_2_Kurz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tabelle
        '
        Me.Tabelle.BackColor = System.Drawing.Color.PapayaWhip
        Me.Tabelle.Controls.Add(Me.dgv)
        Me.Tabelle.Location = New System.Drawing.Point(4, 22)
        Me.Tabelle.Name = "Tabelle"
        Me.Tabelle.Size = New System.Drawing.Size(1052, 642)
        Me.Tabelle.TabIndex = 3
        Me.Tabelle.Text = "Tabelle"
        Me.Tabelle.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col1})
        Me.dgv.Location = New System.Drawing.Point(24, 20)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv.Size = New System.Drawing.Size(691, 387)
        Me.dgv.TabIndex = 0
        '
        'Col1
        '
        Me.Col1.HeaderText = ""
        Me.Col1.Name = "Col1"
        Me.Col1.ReadOnly = True
        Me.Col1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Col1.Width = 25
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.PapayaWhip
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_JJ_bis)
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_JJ_von)
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_MM_bis)
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_MM_von)
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_TT_bis)
        Me.Detail.Controls.Add(Me.tx_4_R2Dat_TT_von)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_JJ_bis)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_JJ_von)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_MM_bis)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_MM_von)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_TT_bis)
        Me.Detail.Controls.Add(Me.tx_4_R1Dat_TT_von)
        Me.Detail.Controls.Add(Me.lbl_4_R2DatJJ)
        Me.Detail.Controls.Add(Me.lbl_4_R2DatMM)
        Me.Detail.Controls.Add(Me.lbl_4_R2DatTT)
        Me.Detail.Controls.Add(Me.lbl_4_R1DatJJ)
        Me.Detail.Controls.Add(Me.lbl_4_R1DatMM)
        Me.Detail.Controls.Add(Me.lbl_4_R1DatTT)
        Me.Detail.Controls.Add(Me.lbl_4_Plausi)
        Me.Detail.Controls.Add(Me.bt_4_Cancel)
        Me.Detail.Controls.Add(Me.tx_4_SDat_MM_bis)
        Me.Detail.Controls.Add(Me.tx_4_SDat_MM_von)
        Me.Detail.Controls.Add(Me.tx_4_SDat_TT_bis)
        Me.Detail.Controls.Add(Me.tx_4_SDat_TT_von)
        Me.Detail.Controls.Add(Me.tx_4_GDat_MM_bis)
        Me.Detail.Controls.Add(Me.tx_4_GDat_MM_von)
        Me.Detail.Controls.Add(Me.tx_4_GDat_TT_bis)
        Me.Detail.Controls.Add(Me.tx_4_GDat_TT_von)
        Me.Detail.Controls.Add(Me.lbl_4_GDatTT)
        Me.Detail.Controls.Add(Me.lbl_4_GDatMM)
        Me.Detail.Controls.Add(Me.lbl_4_SDatTT)
        Me.Detail.Controls.Add(Me.lbl_4_SDatMM)
        Me.Detail.Controls.Add(Me.bt_4_Starten)
        Me.Detail.Controls.Add(Me.tx_4_Druck_bis)
        Me.Detail.Controls.Add(Me.tx_4_Druck_von)
        Me.Detail.Controls.Add(Me.tx_4_SOrt_bis)
        Me.Detail.Controls.Add(Me.tx_4_SOrt_von)
        Me.Detail.Controls.Add(Me.tx_4_SDat_JJ_bis)
        Me.Detail.Controls.Add(Me.tx_4_SDat_JJ_von)
        Me.Detail.Controls.Add(Me.tx_4_GOrt_bis)
        Me.Detail.Controls.Add(Me.tx_4_GOrt_von)
        Me.Detail.Controls.Add(Me.tx_4_GDat_JJ_bis)
        Me.Detail.Controls.Add(Me.tx_4_GDat_JJ_von)
        Me.Detail.Controls.Add(Me.tx_4_Beruf_bis)
        Me.Detail.Controls.Add(Me.tx_4_Beruf_von)
        Me.Detail.Controls.Add(Me.tx_4_Titel_bis)
        Me.Detail.Controls.Add(Me.tx_4_Titel_von)
        Me.Detail.Controls.Add(Me.tx_4_Vorname_bis)
        Me.Detail.Controls.Add(Me.tx_4_Vorname_von)
        Me.Detail.Controls.Add(Me.tx_4_NameZ_bis)
        Me.Detail.Controls.Add(Me.tx_4_NameZ_von)
        Me.Detail.Controls.Add(Me.tx_4_GebName_bis)
        Me.Detail.Controls.Add(Me.tx_4_GebName_von)
        Me.Detail.Controls.Add(Me.tx_4_Name_bis)
        Me.Detail.Controls.Add(Me.tx_4_Name_von)
        Me.Detail.Controls.Add(Me.lbl_4_Druck)
        Me.Detail.Controls.Add(Me.lbl_4_SOrt)
        Me.Detail.Controls.Add(Me.lbl_4_SDatJJ)
        Me.Detail.Controls.Add(Me.lbl_4_GOrt)
        Me.Detail.Controls.Add(Me.lbl_4_GDatJJ)
        Me.Detail.Controls.Add(Me.lbl_4_Beruf)
        Me.Detail.Controls.Add(Me.lbl_4_Titel)
        Me.Detail.Controls.Add(Me.lbl_4_Vorname)
        Me.Detail.Controls.Add(Me.lbl_4_NameZ)
        Me.Detail.Controls.Add(Me.lbl_4_GebName)
        Me.Detail.Controls.Add(Me.lbl_4_Name)
        Me.Detail.Controls.Add(Me.lbl_4_Auswahl_bis)
        Me.Detail.Controls.Add(Me.lbl_4_Auswahl_von)
        Me.Detail.Location = New System.Drawing.Point(4, 22)
        Me.Detail.Name = "Detail"
        Me.Detail.Size = New System.Drawing.Size(1052, 642)
        Me.Detail.TabIndex = 4
        Me.Detail.Text = "Detail"
        Me.Detail.UseVisualStyleBackColor = True
        '
        'tx_4_R2Dat_JJ_bis
        '
        Me.tx_4_R2Dat_JJ_bis.Location = New System.Drawing.Point(397, 458)
        Me.tx_4_R2Dat_JJ_bis.Name = "tx_4_R2Dat_JJ_bis"
        Me.tx_4_R2Dat_JJ_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_JJ_bis.TabIndex = 67
        '
        'tx_4_R2Dat_JJ_von
        '
        Me.tx_4_R2Dat_JJ_von.Location = New System.Drawing.Point(108, 458)
        Me.tx_4_R2Dat_JJ_von.Name = "tx_4_R2Dat_JJ_von"
        Me.tx_4_R2Dat_JJ_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_JJ_von.TabIndex = 66
        '
        'tx_4_R2Dat_MM_bis
        '
        Me.tx_4_R2Dat_MM_bis.Location = New System.Drawing.Point(397, 437)
        Me.tx_4_R2Dat_MM_bis.Name = "tx_4_R2Dat_MM_bis"
        Me.tx_4_R2Dat_MM_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_MM_bis.TabIndex = 65
        '
        'tx_4_R2Dat_MM_von
        '
        Me.tx_4_R2Dat_MM_von.Location = New System.Drawing.Point(108, 437)
        Me.tx_4_R2Dat_MM_von.Name = "tx_4_R2Dat_MM_von"
        Me.tx_4_R2Dat_MM_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_MM_von.TabIndex = 64
        '
        'tx_4_R2Dat_TT_bis
        '
        Me.tx_4_R2Dat_TT_bis.Location = New System.Drawing.Point(394, 417)
        Me.tx_4_R2Dat_TT_bis.Name = "tx_4_R2Dat_TT_bis"
        Me.tx_4_R2Dat_TT_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_TT_bis.TabIndex = 63
        '
        'tx_4_R2Dat_TT_von
        '
        Me.tx_4_R2Dat_TT_von.Location = New System.Drawing.Point(105, 418)
        Me.tx_4_R2Dat_TT_von.Name = "tx_4_R2Dat_TT_von"
        Me.tx_4_R2Dat_TT_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R2Dat_TT_von.TabIndex = 62
        '
        'tx_4_R1Dat_JJ_bis
        '
        Me.tx_4_R1Dat_JJ_bis.Location = New System.Drawing.Point(396, 398)
        Me.tx_4_R1Dat_JJ_bis.Name = "tx_4_R1Dat_JJ_bis"
        Me.tx_4_R1Dat_JJ_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_JJ_bis.TabIndex = 61
        '
        'tx_4_R1Dat_JJ_von
        '
        Me.tx_4_R1Dat_JJ_von.Location = New System.Drawing.Point(105, 397)
        Me.tx_4_R1Dat_JJ_von.Name = "tx_4_R1Dat_JJ_von"
        Me.tx_4_R1Dat_JJ_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_JJ_von.TabIndex = 60
        '
        'tx_4_R1Dat_MM_bis
        '
        Me.tx_4_R1Dat_MM_bis.Location = New System.Drawing.Point(399, 377)
        Me.tx_4_R1Dat_MM_bis.Name = "tx_4_R1Dat_MM_bis"
        Me.tx_4_R1Dat_MM_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_MM_bis.TabIndex = 59
        '
        'tx_4_R1Dat_MM_von
        '
        Me.tx_4_R1Dat_MM_von.Location = New System.Drawing.Point(104, 377)
        Me.tx_4_R1Dat_MM_von.Name = "tx_4_R1Dat_MM_von"
        Me.tx_4_R1Dat_MM_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_MM_von.TabIndex = 58
        '
        'tx_4_R1Dat_TT_bis
        '
        Me.tx_4_R1Dat_TT_bis.Location = New System.Drawing.Point(399, 357)
        Me.tx_4_R1Dat_TT_bis.Name = "tx_4_R1Dat_TT_bis"
        Me.tx_4_R1Dat_TT_bis.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_TT_bis.TabIndex = 57
        '
        'tx_4_R1Dat_TT_von
        '
        Me.tx_4_R1Dat_TT_von.Location = New System.Drawing.Point(104, 357)
        Me.tx_4_R1Dat_TT_von.Name = "tx_4_R1Dat_TT_von"
        Me.tx_4_R1Dat_TT_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_R1Dat_TT_von.TabIndex = 56
        '
        'lbl_4_R2DatJJ
        '
        Me.lbl_4_R2DatJJ.AutoSize = True
        Me.lbl_4_R2DatJJ.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R2DatJJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R2DatJJ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R2DatJJ.Location = New System.Drawing.Point(9, 458)
        Me.lbl_4_R2DatJJ.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R2DatJJ.Name = "lbl_4_R2DatJJ"
        Me.lbl_4_R2DatJJ.Size = New System.Drawing.Size(72, 20)
        Me.lbl_4_R2DatJJ.TabIndex = 55
        Me.lbl_4_R2DatJJ.Text = "Res2Dat (JJ)"
        Me.lbl_4_R2DatJJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_R2DatMM
        '
        Me.lbl_4_R2DatMM.AutoSize = True
        Me.lbl_4_R2DatMM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R2DatMM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R2DatMM.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R2DatMM.Location = New System.Drawing.Point(12, 438)
        Me.lbl_4_R2DatMM.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R2DatMM.Name = "lbl_4_R2DatMM"
        Me.lbl_4_R2DatMM.Size = New System.Drawing.Size(82, 20)
        Me.lbl_4_R2DatMM.TabIndex = 54
        Me.lbl_4_R2DatMM.Text = "Res2Dat (MM)"
        Me.lbl_4_R2DatMM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_R2DatTT
        '
        Me.lbl_4_R2DatTT.AutoSize = True
        Me.lbl_4_R2DatTT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R2DatTT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R2DatTT.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R2DatTT.Location = New System.Drawing.Point(2, 418)
        Me.lbl_4_R2DatTT.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R2DatTT.Name = "lbl_4_R2DatTT"
        Me.lbl_4_R2DatTT.Size = New System.Drawing.Size(74, 20)
        Me.lbl_4_R2DatTT.TabIndex = 53
        Me.lbl_4_R2DatTT.Text = "Res2Dat (TT)"
        Me.lbl_4_R2DatTT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_R1DatJJ
        '
        Me.lbl_4_R1DatJJ.AutoSize = True
        Me.lbl_4_R1DatJJ.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R1DatJJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R1DatJJ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R1DatJJ.Location = New System.Drawing.Point(6, 398)
        Me.lbl_4_R1DatJJ.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R1DatJJ.Name = "lbl_4_R1DatJJ"
        Me.lbl_4_R1DatJJ.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_R1DatJJ.TabIndex = 52
        Me.lbl_4_R1DatJJ.Text = "Res1Dat (JJ)"
        Me.lbl_4_R1DatJJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_R1DatMM
        '
        Me.lbl_4_R1DatMM.AutoSize = True
        Me.lbl_4_R1DatMM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R1DatMM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R1DatMM.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R1DatMM.Location = New System.Drawing.Point(9, 378)
        Me.lbl_4_R1DatMM.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R1DatMM.Name = "lbl_4_R1DatMM"
        Me.lbl_4_R1DatMM.Size = New System.Drawing.Size(80, 20)
        Me.lbl_4_R1DatMM.TabIndex = 51
        Me.lbl_4_R1DatMM.Text = "Res1Dat (MM)"
        Me.lbl_4_R1DatMM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_R1DatTT
        '
        Me.lbl_4_R1DatTT.AutoSize = True
        Me.lbl_4_R1DatTT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_R1DatTT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_R1DatTT.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_R1DatTT.Location = New System.Drawing.Point(9, 358)
        Me.lbl_4_R1DatTT.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_R1DatTT.Name = "lbl_4_R1DatTT"
        Me.lbl_4_R1DatTT.Size = New System.Drawing.Size(72, 20)
        Me.lbl_4_R1DatTT.TabIndex = 50
        Me.lbl_4_R1DatTT.Text = "Res1Dat (TT)"
        Me.lbl_4_R1DatTT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Plausi
        '
        Me.lbl_4_Plausi.AutoSize = True
        Me.lbl_4_Plausi.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_4_Plausi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_4_Plausi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Plausi.Location = New System.Drawing.Point(9, 611)
        Me.lbl_4_Plausi.MinimumSize = New System.Drawing.Size(700, 20)
        Me.lbl_4_Plausi.Name = "lbl_4_Plausi"
        Me.lbl_4_Plausi.Size = New System.Drawing.Size(700, 20)
        Me.lbl_4_Plausi.TabIndex = 49
        Me.lbl_4_Plausi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_4_Cancel
        '
        Me.bt_4_Cancel.Location = New System.Drawing.Point(110, 572)
        Me.bt_4_Cancel.Name = "bt_4_Cancel"
        Me.bt_4_Cancel.Size = New System.Drawing.Size(69, 33)
        Me.bt_4_Cancel.TabIndex = 48
        Me.bt_4_Cancel.Text = "Abbruch"
        Me.bt_4_Cancel.UseVisualStyleBackColor = True
        '
        'tx_4_SDat_MM_bis
        '
        Me.tx_4_SDat_MM_bis.Location = New System.Drawing.Point(398, 298)
        Me.tx_4_SDat_MM_bis.Name = "tx_4_SDat_MM_bis"
        Me.tx_4_SDat_MM_bis.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_SDat_MM_bis.TabIndex = 47
        '
        'tx_4_SDat_MM_von
        '
        Me.tx_4_SDat_MM_von.Location = New System.Drawing.Point(108, 298)
        Me.tx_4_SDat_MM_von.Name = "tx_4_SDat_MM_von"
        Me.tx_4_SDat_MM_von.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_SDat_MM_von.TabIndex = 46
        '
        'tx_4_SDat_TT_bis
        '
        Me.tx_4_SDat_TT_bis.Location = New System.Drawing.Point(397, 278)
        Me.tx_4_SDat_TT_bis.Name = "tx_4_SDat_TT_bis"
        Me.tx_4_SDat_TT_bis.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_SDat_TT_bis.TabIndex = 45
        '
        'tx_4_SDat_TT_von
        '
        Me.tx_4_SDat_TT_von.Location = New System.Drawing.Point(109, 278)
        Me.tx_4_SDat_TT_von.Name = "tx_4_SDat_TT_von"
        Me.tx_4_SDat_TT_von.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_SDat_TT_von.TabIndex = 44
        '
        'tx_4_GDat_MM_bis
        '
        Me.tx_4_GDat_MM_bis.Location = New System.Drawing.Point(397, 218)
        Me.tx_4_GDat_MM_bis.Name = "tx_4_GDat_MM_bis"
        Me.tx_4_GDat_MM_bis.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_GDat_MM_bis.TabIndex = 43
        '
        'tx_4_GDat_MM_von
        '
        Me.tx_4_GDat_MM_von.Location = New System.Drawing.Point(112, 218)
        Me.tx_4_GDat_MM_von.Name = "tx_4_GDat_MM_von"
        Me.tx_4_GDat_MM_von.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_GDat_MM_von.TabIndex = 42
        '
        'tx_4_GDat_TT_bis
        '
        Me.tx_4_GDat_TT_bis.Location = New System.Drawing.Point(395, 198)
        Me.tx_4_GDat_TT_bis.Name = "tx_4_GDat_TT_bis"
        Me.tx_4_GDat_TT_bis.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_GDat_TT_bis.TabIndex = 41
        '
        'tx_4_GDat_TT_von
        '
        Me.tx_4_GDat_TT_von.Location = New System.Drawing.Point(112, 198)
        Me.tx_4_GDat_TT_von.Name = "tx_4_GDat_TT_von"
        Me.tx_4_GDat_TT_von.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_GDat_TT_von.TabIndex = 40
        '
        'lbl_4_GDatTT
        '
        Me.lbl_4_GDatTT.AutoSize = True
        Me.lbl_4_GDatTT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_GDatTT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_GDatTT.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_GDatTT.Location = New System.Drawing.Point(7, 198)
        Me.lbl_4_GDatTT.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_GDatTT.Name = "lbl_4_GDatTT"
        Me.lbl_4_GDatTT.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_GDatTT.TabIndex = 39
        Me.lbl_4_GDatTT.Text = "Geb.Dat(TT)"
        Me.lbl_4_GDatTT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_GDatMM
        '
        Me.lbl_4_GDatMM.AutoSize = True
        Me.lbl_4_GDatMM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_GDatMM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    End Sub

End Class
