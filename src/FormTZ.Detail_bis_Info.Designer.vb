Partial Class FormTZ
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent_Detail_bis_Info()
        '
        'lbl_4_GDatMM
        '
        Me.lbl_4_GDatMM.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_GDatMM.Location = New System.Drawing.Point(6, 218)
        Me.lbl_4_GDatMM.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_GDatMM.Name = "lbl_4_GDatMM"
        Me.lbl_4_GDatMM.Size = New System.Drawing.Size(78, 20)
        Me.lbl_4_GDatMM.TabIndex = 38
        Me.lbl_4_GDatMM.Text = "Geb.Dat(MM)"
        Me.lbl_4_GDatMM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_SDatTT
        '
        Me.lbl_4_SDatTT.AutoSize = True
        Me.lbl_4_SDatTT.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_SDatTT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_SDatTT.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_SDatTT.Location = New System.Drawing.Point(6, 278)
        Me.lbl_4_SDatTT.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_SDatTT.Name = "lbl_4_SDatTT"
        Me.lbl_4_SDatTT.Size = New System.Drawing.Size(83, 20)
        Me.lbl_4_SDatTT.TabIndex = 37
        Me.lbl_4_SDatTT.Text = "SterbeDat (TT)"
        Me.lbl_4_SDatTT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_SDatMM
        '
        Me.lbl_4_SDatMM.AutoSize = True
        Me.lbl_4_SDatMM.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_SDatMM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_SDatMM.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_SDatMM.Location = New System.Drawing.Point(6, 298)
        Me.lbl_4_SDatMM.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_SDatMM.Name = "lbl_4_SDatMM"
        Me.lbl_4_SDatMM.Size = New System.Drawing.Size(91, 20)
        Me.lbl_4_SDatMM.TabIndex = 36
        Me.lbl_4_SDatMM.Text = "SterbeDat (MM)"
        Me.lbl_4_SDatMM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_4_Starten
        '
        Me.bt_4_Starten.Location = New System.Drawing.Point(9, 574)
        Me.bt_4_Starten.Name = "bt_4_Starten"
        Me.bt_4_Starten.Size = New System.Drawing.Size(80, 31)
        Me.bt_4_Starten.TabIndex = 35
        Me.bt_4_Starten.Text = "Starten"
        Me.bt_4_Starten.UseVisualStyleBackColor = True
        '
        'tx_4_Druck_bis
        '
        Me.tx_4_Druck_bis.Location = New System.Drawing.Point(397, 511)
        Me.tx_4_Druck_bis.Name = "tx_4_Druck_bis"
        Me.tx_4_Druck_bis.Size = New System.Drawing.Size(266, 20)
        Me.tx_4_Druck_bis.TabIndex = 34
        '
        'tx_4_Druck_von
        '
        Me.tx_4_Druck_von.Location = New System.Drawing.Point(110, 510)
        Me.tx_4_Druck_von.Name = "tx_4_Druck_von"
        Me.tx_4_Druck_von.Size = New System.Drawing.Size(232, 20)
        Me.tx_4_Druck_von.TabIndex = 33
        '
        'tx_4_SOrt_bis
        '
        Me.tx_4_SOrt_bis.Location = New System.Drawing.Point(400, 338)
        Me.tx_4_SOrt_bis.Name = "tx_4_SOrt_bis"
        Me.tx_4_SOrt_bis.Size = New System.Drawing.Size(267, 20)
        Me.tx_4_SOrt_bis.TabIndex = 32
        '
        'tx_4_SOrt_von
        '
        Me.tx_4_SOrt_von.Location = New System.Drawing.Point(107, 338)
        Me.tx_4_SOrt_von.Name = "tx_4_SOrt_von"
        Me.tx_4_SOrt_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_SOrt_von.TabIndex = 31
        '
        'tx_4_SDat_JJ_bis
        '
        Me.tx_4_SDat_JJ_bis.Location = New System.Drawing.Point(400, 318)
        Me.tx_4_SDat_JJ_bis.Name = "tx_4_SDat_JJ_bis"
        Me.tx_4_SDat_JJ_bis.Size = New System.Drawing.Size(265, 20)
        Me.tx_4_SDat_JJ_bis.TabIndex = 30
        '
        'tx_4_SDat_JJ_von
        '
        Me.tx_4_SDat_JJ_von.Location = New System.Drawing.Point(108, 318)
        Me.tx_4_SDat_JJ_von.Name = "tx_4_SDat_JJ_von"
        Me.tx_4_SDat_JJ_von.Size = New System.Drawing.Size(231, 20)
        Me.tx_4_SDat_JJ_von.TabIndex = 29
        '
        'tx_4_GOrt_bis
        '
        Me.tx_4_GOrt_bis.Location = New System.Drawing.Point(399, 258)
        Me.tx_4_GOrt_bis.Name = "tx_4_GOrt_bis"
        Me.tx_4_GOrt_bis.Size = New System.Drawing.Size(264, 20)
        Me.tx_4_GOrt_bis.TabIndex = 28
        '
        'tx_4_GOrt_von
        '
        Me.tx_4_GOrt_von.Location = New System.Drawing.Point(111, 258)
        Me.tx_4_GOrt_von.Name = "tx_4_GOrt_von"
        Me.tx_4_GOrt_von.Size = New System.Drawing.Size(229, 20)
        Me.tx_4_GOrt_von.TabIndex = 27
        '
        'tx_4_GDat_JJ_bis
        '
        Me.tx_4_GDat_JJ_bis.Location = New System.Drawing.Point(398, 238)
        Me.tx_4_GDat_JJ_bis.Name = "tx_4_GDat_JJ_bis"
        Me.tx_4_GDat_JJ_bis.Size = New System.Drawing.Size(267, 20)
        Me.tx_4_GDat_JJ_bis.TabIndex = 26
        '
        'tx_4_GDat_JJ_von
        '
        Me.tx_4_GDat_JJ_von.Location = New System.Drawing.Point(113, 237)
        Me.tx_4_GDat_JJ_von.Name = "tx_4_GDat_JJ_von"
        Me.tx_4_GDat_JJ_von.Size = New System.Drawing.Size(225, 20)
        Me.tx_4_GDat_JJ_von.TabIndex = 25
        '
        'tx_4_Beruf_bis
        '
        Me.tx_4_Beruf_bis.Location = New System.Drawing.Point(397, 178)
        Me.tx_4_Beruf_bis.Name = "tx_4_Beruf_bis"
        Me.tx_4_Beruf_bis.Size = New System.Drawing.Size(281, 20)
        Me.tx_4_Beruf_bis.TabIndex = 24
        '
        'tx_4_Beruf_von
        '
        Me.tx_4_Beruf_von.Location = New System.Drawing.Point(111, 177)
        Me.tx_4_Beruf_von.Name = "tx_4_Beruf_von"
        Me.tx_4_Beruf_von.Size = New System.Drawing.Size(227, 20)
        Me.tx_4_Beruf_von.TabIndex = 23
        '
        'tx_4_Titel_bis
        '
        Me.tx_4_Titel_bis.Location = New System.Drawing.Point(396, 159)
        Me.tx_4_Titel_bis.Name = "tx_4_Titel_bis"
        Me.tx_4_Titel_bis.Size = New System.Drawing.Size(282, 20)
        Me.tx_4_Titel_bis.TabIndex = 22
        '
        'tx_4_Titel_von
        '
        Me.tx_4_Titel_von.Location = New System.Drawing.Point(113, 157)
        Me.tx_4_Titel_von.Name = "tx_4_Titel_von"
        Me.tx_4_Titel_von.Size = New System.Drawing.Size(227, 20)
        Me.tx_4_Titel_von.TabIndex = 21
        '
        'tx_4_Vorname_bis
        '
        Me.tx_4_Vorname_bis.Location = New System.Drawing.Point(395, 137)
        Me.tx_4_Vorname_bis.Name = "tx_4_Vorname_bis"
        Me.tx_4_Vorname_bis.Size = New System.Drawing.Size(280, 20)
        Me.tx_4_Vorname_bis.TabIndex = 20
        '
        'tx_4_Vorname_von
        '
        Me.tx_4_Vorname_von.Location = New System.Drawing.Point(114, 137)
        Me.tx_4_Vorname_von.Name = "tx_4_Vorname_von"
        Me.tx_4_Vorname_von.Size = New System.Drawing.Size(228, 20)
        Me.tx_4_Vorname_von.TabIndex = 19
        '
        'tx_4_NameZ_bis
        '
        Me.tx_4_NameZ_bis.Location = New System.Drawing.Point(395, 118)
        Me.tx_4_NameZ_bis.Name = "tx_4_NameZ_bis"
        Me.tx_4_NameZ_bis.Size = New System.Drawing.Size(282, 20)
        Me.tx_4_NameZ_bis.TabIndex = 18
        '
        'tx_4_NameZ_von
        '
        Me.tx_4_NameZ_von.Location = New System.Drawing.Point(113, 117)
        Me.tx_4_NameZ_von.Name = "tx_4_NameZ_von"
        Me.tx_4_NameZ_von.Size = New System.Drawing.Size(228, 20)
        Me.tx_4_NameZ_von.TabIndex = 17
        '
        'tx_4_GebName_bis
        '
        Me.tx_4_GebName_bis.Location = New System.Drawing.Point(395, 97)
        Me.tx_4_GebName_bis.Name = "tx_4_GebName_bis"
        Me.tx_4_GebName_bis.Size = New System.Drawing.Size(283, 20)
        Me.tx_4_GebName_bis.TabIndex = 16
        '
        'tx_4_GebName_von
        '
        Me.tx_4_GebName_von.Location = New System.Drawing.Point(113, 97)
        Me.tx_4_GebName_von.Name = "tx_4_GebName_von"
        Me.tx_4_GebName_von.Size = New System.Drawing.Size(231, 20)
        Me.tx_4_GebName_von.TabIndex = 15
        '
        'tx_4_Name_bis
        '
        Me.tx_4_Name_bis.Location = New System.Drawing.Point(397, 72)
        Me.tx_4_Name_bis.Name = "tx_4_Name_bis"
        Me.tx_4_Name_bis.Size = New System.Drawing.Size(283, 20)
        Me.tx_4_Name_bis.TabIndex = 14
        '
        'tx_4_Name_von
        '
        Me.tx_4_Name_von.Location = New System.Drawing.Point(113, 75)
        Me.tx_4_Name_von.Name = "tx_4_Name_von"
        Me.tx_4_Name_von.Size = New System.Drawing.Size(233, 20)
        Me.tx_4_Name_von.TabIndex = 13
        '
        'lbl_4_Druck
        '
        Me.lbl_4_Druck.AutoSize = True
        Me.lbl_4_Druck.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Druck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Druck.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Druck.Location = New System.Drawing.Point(9, 511)
        Me.lbl_4_Druck.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_Druck.Name = "lbl_4_Druck"
        Me.lbl_4_Druck.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_Druck.TabIndex = 12
        Me.lbl_4_Druck.Text = "Druckhaus"
        Me.lbl_4_Druck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_SOrt
        '
        Me.lbl_4_SOrt.AutoSize = True
        Me.lbl_4_SOrt.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_SOrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_SOrt.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_SOrt.Location = New System.Drawing.Point(10, 338)
        Me.lbl_4_SOrt.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_SOrt.Name = "lbl_4_SOrt"
        Me.lbl_4_SOrt.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_SOrt.TabIndex = 11
        Me.lbl_4_SOrt.Text = "SterbeOrt"
        Me.lbl_4_SOrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_SDatJJ
        '
        Me.lbl_4_SDatJJ.AutoSize = True
        Me.lbl_4_SDatJJ.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_SDatJJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_SDatJJ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_SDatJJ.Location = New System.Drawing.Point(6, 318)
        Me.lbl_4_SDatJJ.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_SDatJJ.Name = "lbl_4_SDatJJ"
        Me.lbl_4_SDatJJ.Size = New System.Drawing.Size(91, 20)
        Me.lbl_4_SDatJJ.TabIndex = 10
        Me.lbl_4_SDatJJ.Text = "SterbeDat (JJJJ)"
        Me.lbl_4_SDatJJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_GOrt
        '
        Me.lbl_4_GOrt.AutoSize = True
        Me.lbl_4_GOrt.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_GOrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_GOrt.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_GOrt.Location = New System.Drawing.Point(9, 258)
        Me.lbl_4_GOrt.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_GOrt.Name = "lbl_4_GOrt"
        Me.lbl_4_GOrt.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_GOrt.TabIndex = 9
        Me.lbl_4_GOrt.Text = "Geb.Ort"
        Me.lbl_4_GOrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_GDatJJ
        '
        Me.lbl_4_GDatJJ.AutoSize = True
        Me.lbl_4_GDatJJ.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_GDatJJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_GDatJJ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_GDatJJ.Location = New System.Drawing.Point(7, 238)
        Me.lbl_4_GDatJJ.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_GDatJJ.Name = "lbl_4_GDatJJ"
        Me.lbl_4_GDatJJ.Size = New System.Drawing.Size(78, 20)
        Me.lbl_4_GDatJJ.TabIndex = 8
        Me.lbl_4_GDatJJ.Text = "Geb.Dat(JJJJ)"
        Me.lbl_4_GDatJJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Beruf
        '
        Me.lbl_4_Beruf.AutoSize = True
        Me.lbl_4_Beruf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Beruf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Beruf.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Beruf.Location = New System.Drawing.Point(10, 178)
        Me.lbl_4_Beruf.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_Beruf.Name = "lbl_4_Beruf"
        Me.lbl_4_Beruf.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_Beruf.TabIndex = 7
        Me.lbl_4_Beruf.Text = "Beruf"
        Me.lbl_4_Beruf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Titel
        '
        Me.lbl_4_Titel.AutoSize = True
        Me.lbl_4_Titel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Titel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Titel.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Titel.Location = New System.Drawing.Point(12, 158)
        Me.lbl_4_Titel.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_Titel.Name = "lbl_4_Titel"
        Me.lbl_4_Titel.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_Titel.TabIndex = 6
        Me.lbl_4_Titel.Text = "Titel"
        Me.lbl_4_Titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Vorname
        '
        Me.lbl_4_Vorname.AutoSize = True
        Me.lbl_4_Vorname.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Vorname.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Vorname.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Vorname.Location = New System.Drawing.Point(12, 138)
        Me.lbl_4_Vorname.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_Vorname.Name = "lbl_4_Vorname"
        Me.lbl_4_Vorname.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_Vorname.TabIndex = 5
        Me.lbl_4_Vorname.Text = "Vorname"
        Me.lbl_4_Vorname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_NameZ
        '
        Me.lbl_4_NameZ.AutoSize = True
        Me.lbl_4_NameZ.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_NameZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_NameZ.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_NameZ.Location = New System.Drawing.Point(12, 118)
        Me.lbl_4_NameZ.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_NameZ.Name = "lbl_4_NameZ"
        Me.lbl_4_NameZ.Size = New System.Drawing.Size(83, 20)
        Me.lbl_4_NameZ.TabIndex = 4
        Me.lbl_4_NameZ.Text = "NamensZusatz"
        Me.lbl_4_NameZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_GebName
        '
        Me.lbl_4_GebName.AutoSize = True
        Me.lbl_4_GebName.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_GebName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_GebName.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_GebName.Location = New System.Drawing.Point(12, 98)
        Me.lbl_4_GebName.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_GebName.Name = "lbl_4_GebName"
        Me.lbl_4_GebName.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_GebName.TabIndex = 3
        Me.lbl_4_GebName.Text = "Geb.Name"
        Me.lbl_4_GebName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Name
        '
        Me.lbl_4_Name.AutoSize = True
        Me.lbl_4_Name.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Name.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Name.Location = New System.Drawing.Point(12, 78)
        Me.lbl_4_Name.MinimumSize = New System.Drawing.Size(70, 20)
        Me.lbl_4_Name.Name = "lbl_4_Name"
        Me.lbl_4_Name.Size = New System.Drawing.Size(70, 20)
        Me.lbl_4_Name.TabIndex = 2
        Me.lbl_4_Name.Text = "Name"
        Me.lbl_4_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Auswahl_bis
        '
        Me.lbl_4_Auswahl_bis.AutoSize = True
        Me.lbl_4_Auswahl_bis.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Auswahl_bis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Auswahl_bis.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Auswahl_bis.Location = New System.Drawing.Point(395, 14)
        Me.lbl_4_Auswahl_bis.MaximumSize = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_bis.MinimumSize = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_bis.Name = "lbl_4_Auswahl_bis"
        Me.lbl_4_Auswahl_bis.Size = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_bis.TabIndex = 1
        Me.lbl_4_Auswahl_bis.Text = "Auswahlkriterien bis"
        Me.lbl_4_Auswahl_bis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_4_Auswahl_von
        '
        Me.lbl_4_Auswahl_von.AutoSize = True
        Me.lbl_4_Auswahl_von.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_4_Auswahl_von.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4_Auswahl_von.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4_Auswahl_von.Location = New System.Drawing.Point(93, 15)
        Me.lbl_4_Auswahl_von.MaximumSize = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_von.MinimumSize = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_von.Name = "lbl_4_Auswahl_von"
        Me.lbl_4_Auswahl_von.Size = New System.Drawing.Size(100, 40)
        Me.lbl_4_Auswahl_von.TabIndex = 0
        Me.lbl_4_Auswahl_von.Text = "Auswahlkriterien von"
        Me.lbl_4_Auswahl_von.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K_Index
        '
        Me.K_Index.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_Index.Controls.Add(Me.pgb_6)
        Me.K_Index.Controls.Add(Me.lbl_6_2_Text)
        Me.K_Index.Controls.Add(Me.lbl_6_1_text)
        Me.K_Index.Controls.Add(Me.bt_6_Start)
        Me.K_Index.Controls.Add(Me.lbl_6_Header)
        Me.K_Index.Controls.Add(Me.lbl_6_2X)
        Me.K_Index.Controls.Add(Me.lbl_6_1X)
        Me.K_Index.Location = New System.Drawing.Point(4, 22)
        Me.K_Index.Name = "K_Index"
        Me.K_Index.Size = New System.Drawing.Size(1052, 642)
        Me.K_Index.TabIndex = 6
        Me.K_Index.Text = "K_Index"
        Me.K_Index.UseVisualStyleBackColor = True
        '
        'pgb_6
        '
        Me.pgb_6.Location = New System.Drawing.Point(29, 225)
        Me.pgb_6.Name = "pgb_6"
        Me.pgb_6.Size = New System.Drawing.Size(350, 27)
        Me.pgb_6.TabIndex = 6
        '
        'lbl_6_2_Text
        '
        Me.lbl_6_2_Text.AutoSize = True
        Me.lbl_6_2_Text.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_6_2_Text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6_2_Text.Location = New System.Drawing.Point(29, 144)
        Me.lbl_6_2_Text.MinimumSize = New System.Drawing.Size(250, 20)
        Me.lbl_6_2_Text.Name = "lbl_6_2_Text"
        Me.lbl_6_2_Text.Size = New System.Drawing.Size(250, 20)
        Me.lbl_6_2_Text.TabIndex = 3
        Me.lbl_6_2_Text.Text = "Step 2 (Insert)"
        Me.lbl_6_2_Text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_6_1_text
        '
        Me.lbl_6_1_text.AutoSize = True
        Me.lbl_6_1_text.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_6_1_text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6_1_text.Location = New System.Drawing.Point(29, 91)
        Me.lbl_6_1_text.MinimumSize = New System.Drawing.Size(250, 20)
        Me.lbl_6_1_text.Name = "lbl_6_1_text"
        Me.lbl_6_1_text.Size = New System.Drawing.Size(250, 20)
        Me.lbl_6_1_text.TabIndex = 2
        Me.lbl_6_1_text.Text = "Step 1 (Update)"
        Me.lbl_6_1_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_6_Start
        '
        Me.bt_6_Start.Location = New System.Drawing.Point(29, 436)
        Me.bt_6_Start.Name = "bt_6_Start"
        Me.bt_6_Start.Size = New System.Drawing.Size(110, 28)
        Me.bt_6_Start.TabIndex = 1
        Me.bt_6_Start.Text = "Starten"
        Me.bt_6_Start.UseVisualStyleBackColor = True
        '
        'lbl_6_Header
        '
        Me.lbl_6_Header.AutoSize = True
        Me.lbl_6_Header.BackColor = System.Drawing.Color.LightBlue
        Me.lbl_6_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6_Header.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6_Header.Location = New System.Drawing.Point(29, 21)
        Me.lbl_6_Header.MinimumSize = New System.Drawing.Size(350, 25)
        Me.lbl_6_Header.Name = "lbl_6_Header"
        Me.lbl_6_Header.Size = New System.Drawing.Size(350, 25)
        Me.lbl_6_Header.TabIndex = 0
        Me.lbl_6_Header.Text = "Generieren Suchbegriffe"
        Me.lbl_6_Header.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_6_2X
        '
        Me.lbl_6_2X.AutoSize = True
        Me.lbl_6_2X.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_6_2X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6_2X.Image = My.Resources.Resources._381
        Me.lbl_6_2X.Location = New System.Drawing.Point(359, 144)
        Me.lbl_6_2X.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lbl_6_2X.Name = "lbl_6_2X"
        Me.lbl_6_2X.Size = New System.Drawing.Size(20, 20)
        Me.lbl_6_2X.TabIndex = 5
        '
        'lbl_6_1X
        '
        Me.lbl_6_1X.AutoSize = True
        Me.lbl_6_1X.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_6_1X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6_1X.Image = My.Resources.Resources._381
        Me.lbl_6_1X.Location = New System.Drawing.Point(359, 91)
        Me.lbl_6_1X.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lbl_6_1X.Name = "lbl_6_1X"
        Me.lbl_6_1X.Size = New System.Drawing.Size(20, 20)
        Me.lbl_6_1X.TabIndex = 4
        '
        'PicDouble
        '
        Me.PicDouble.BackColor = System.Drawing.Color.PapayaWhip
        Me.PicDouble.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicDouble.Controls.Add(Me.bt_TZP_Dub)
        Me.PicDouble.Controls.Add(Me.pbx_Help)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoN4)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoN3)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoN2)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoN1)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PN4)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PN3)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PA4)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PA3)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PN4)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PN3)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PA4)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PA3)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoA4)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoA3)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoA2)
        Me.PicDouble.Controls.Add(Me.bt_TZP_InfoA1)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PN2)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PN1)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PA2)
        Me.PicDouble.Controls.Add(Me.bt_TZP_PA1)
        Me.PicDouble.Controls.Add(Me.bt_TZP_Cancel)
        Me.PicDouble.Controls.Add(Me.bt_TZP_OK)
        Me.PicDouble.Controls.Add(Me.lbl_TZP_Neu)
        Me.PicDouble.Controls.Add(Me.lbl_TZP_Alt)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PN2)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PN1)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PA2)
        Me.PicDouble.Controls.Add(Me.pbx_TZP_PA1)
        Me.PicDouble.Location = New System.Drawing.Point(4, 22)
        Me.PicDouble.Name = "PicDouble"
        Me.PicDouble.Padding = New System.Windows.Forms.Padding(3)
        Me.PicDouble.Size = New System.Drawing.Size(1052, 642)
        Me.PicDouble.TabIndex = 7
        Me.PicDouble.Text = "PicDouble"
        Me.PicDouble.UseVisualStyleBackColor = True
        '
        'bt_TZP_Dub
        '
        Me.bt_TZP_Dub.Location = New System.Drawing.Point(386, 587)
        Me.bt_TZP_Dub.Name = "bt_TZP_Dub"
        Me.bt_TZP_Dub.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_Dub.TabIndex = 33
        Me.bt_TZP_Dub.Text = "Dublette"
        Me.bt_TZP_Dub.UseVisualStyleBackColor = True
        '
        'pbx_Help
        '
        Me.pbx_Help.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_Help.Location = New System.Drawing.Point(750, 78)
        Me.pbx_Help.Name = "pbx_Help"
        Me.pbx_Help.Size = New System.Drawing.Size(129, 234)
        Me.pbx_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_Help.TabIndex = 32
        Me.pbx_Help.TabStop = False
        Me.pbx_Help.Visible = False
        '
        'bt_TZP_InfoN4
        '
        Me.bt_TZP_InfoN4.AutoSize = True
        Me.bt_TZP_InfoN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoN4.Location = New System.Drawing.Point(703, 536)
        Me.bt_TZP_InfoN4.Name = "bt_TZP_InfoN4"
        Me.bt_TZP_InfoN4.Size = New System.Drawing.Size(41, 15)
        Me.bt_TZP_InfoN4.TabIndex = 31
        Me.bt_TZP_InfoN4.Text = "InfoN4"
        '
        'bt_TZP_InfoN3
        '
        Me.bt_TZP_InfoN3.AutoSize = True
        Me.bt_TZP_InfoN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoN3.Location = New System.Drawing.Point(528, 545)
        Me.bt_TZP_InfoN3.Name = "bt_TZP_InfoN3"
        Me.bt_TZP_InfoN3.Size = New System.Drawing.Size(41, 15)
        Me.bt_TZP_InfoN3.TabIndex = 30
        Me.bt_TZP_InfoN3.Text = "InfoN3"
        '
        'bt_TZP_InfoN2
        '
        Me.bt_TZP_InfoN2.AutoSize = True
        Me.bt_TZP_InfoN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoN2.Location = New System.Drawing.Point(378, 545)
        Me.bt_TZP_InfoN2.Name = "bt_TZP_InfoN2"
        Me.bt_TZP_InfoN2.Size = New System.Drawing.Size(41, 15)
        Me.bt_TZP_InfoN2.TabIndex = 29
        Me.bt_TZP_InfoN2.Text = "InfoN2"
        '
        'bt_TZP_InfoN1
        '
        Me.bt_TZP_InfoN1.AutoSize = True
        Me.bt_TZP_InfoN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoN1.Location = New System.Drawing.Point(236, 541)
        Me.bt_TZP_InfoN1.Name = "bt_TZP_InfoN1"
        Me.bt_TZP_InfoN1.Size = New System.Drawing.Size(41, 15)
        Me.bt_TZP_InfoN1.TabIndex = 28
        Me.bt_TZP_InfoN1.Text = "InfoN1"
        '
        'bt_TZP_PN4
        '
        Me.bt_TZP_PN4.Location = New System.Drawing.Point(618, 531)
        Me.bt_TZP_PN4.Name = "bt_TZP_PN4"
        Me.bt_TZP_PN4.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PN4.TabIndex = 27
        Me.bt_TZP_PN4.Text = "Aktiv"
        Me.bt_TZP_PN4.UseVisualStyleBackColor = True
        '
        'bt_TZP_PN3
        '
        Me.bt_TZP_PN3.Location = New System.Drawing.Point(447, 536)
        Me.bt_TZP_PN3.Name = "bt_TZP_PN3"
        Me.bt_TZP_PN3.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PN3.TabIndex = 26
        Me.bt_TZP_PN3.Text = "Aktiv"
        Me.bt_TZP_PN3.UseVisualStyleBackColor = True
        '
        'bt_TZP_PA4
        '
        Me.bt_TZP_PA4.Location = New System.Drawing.Point(615, 262)
        Me.bt_TZP_PA4.Name = "bt_TZP_PA4"
        Me.bt_TZP_PA4.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PA4.TabIndex = 25
        Me.bt_TZP_PA4.Text = "Aktiv"
        Me.bt_TZP_PA4.UseVisualStyleBackColor = True
        '
        'bt_TZP_PA3
        '
        Me.bt_TZP_PA3.Location = New System.Drawing.Point(447, 267)
        Me.bt_TZP_PA3.Name = "bt_TZP_PA3"
        Me.bt_TZP_PA3.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PA3.TabIndex = 24
        Me.bt_TZP_PA3.Text = "Aktiv"
        Me.bt_TZP_PA3.UseVisualStyleBackColor = True
        '
        'pbx_TZP_PN4
        '
        Me.pbx_TZP_PN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PN4.Location = New System.Drawing.Point(618, 294)
        Me.pbx_TZP_PN4.Name = "pbx_TZP_PN4"
        Me.pbx_TZP_PN4.Size = New System.Drawing.Size(126, 224)
        Me.pbx_TZP_PN4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PN4.TabIndex = 23
        Me.pbx_TZP_PN4.TabStop = False
        '
        'pbx_TZP_PN3
        '
        Me.pbx_TZP_PN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PN3.Location = New System.Drawing.Point(447, 294)
        Me.pbx_TZP_PN3.Name = "pbx_TZP_PN3"
        Me.pbx_TZP_PN3.Size = New System.Drawing.Size(126, 224)
        Me.pbx_TZP_PN3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PN3.TabIndex = 22
        Me.pbx_TZP_PN3.TabStop = False
        '
        'pbx_TZP_PA4
        '
        Me.pbx_TZP_PA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PA4.Location = New System.Drawing.Point(615, 19)
        Me.pbx_TZP_PA4.Name = "pbx_TZP_PA4"
        Me.pbx_TZP_PA4.Size = New System.Drawing.Size(129, 234)
        Me.pbx_TZP_PA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PA4.TabIndex = 21
        Me.pbx_TZP_PA4.TabStop = False
        '
        'pbx_TZP_PA3
        '
        Me.pbx_TZP_PA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PA3.Location = New System.Drawing.Point(444, 19)
        Me.pbx_TZP_PA3.Name = "pbx_TZP_PA3"
        Me.pbx_TZP_PA3.Size = New System.Drawing.Size(129, 234)
        Me.pbx_TZP_PA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PA3.TabIndex = 20
        Me.pbx_TZP_PA3.TabStop = False
        '
        'bt_TZP_InfoA4
        '
        Me.bt_TZP_InfoA4.AutoSize = True
        Me.bt_TZP_InfoA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoA4.Location = New System.Drawing.Point(711, 267)
        Me.bt_TZP_InfoA4.Name = "bt_TZP_InfoA4"
        Me.bt_TZP_InfoA4.Size = New System.Drawing.Size(33, 15)
        Me.bt_TZP_InfoA4.TabIndex = 19
        Me.bt_TZP_InfoA4.Text = "Info4"
        '
        'bt_TZP_InfoA3
        '
        Me.bt_TZP_InfoA3.AutoSize = True
        Me.bt_TZP_InfoA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoA3.Location = New System.Drawing.Point(540, 267)
        Me.bt_TZP_InfoA3.Name = "bt_TZP_InfoA3"
        Me.bt_TZP_InfoA3.Size = New System.Drawing.Size(33, 15)
        Me.bt_TZP_InfoA3.TabIndex = 18
        Me.bt_TZP_InfoA3.Text = "Info3"
        '
        'bt_TZP_InfoA2
        '
        Me.bt_TZP_InfoA2.AutoSize = True
        Me.bt_TZP_InfoA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoA2.Location = New System.Drawing.Point(386, 267)
        Me.bt_TZP_InfoA2.Name = "bt_TZP_InfoA2"
        Me.bt_TZP_InfoA2.Size = New System.Drawing.Size(33, 15)
        Me.bt_TZP_InfoA2.TabIndex = 17
        Me.bt_TZP_InfoA2.Text = "Info2"
        '
        'bt_TZP_InfoA1
        '
        Me.bt_TZP_InfoA1.AutoSize = True
        Me.bt_TZP_InfoA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_TZP_InfoA1.Location = New System.Drawing.Point(229, 277)
        Me.bt_TZP_InfoA1.Name = "bt_TZP_InfoA1"
        Me.bt_TZP_InfoA1.Size = New System.Drawing.Size(33, 15)
        Me.bt_TZP_InfoA1.TabIndex = 16
        Me.bt_TZP_InfoA1.Text = "Info1"
        '
        'bt_TZP_PN2
        '
        Me.bt_TZP_PN2.Location = New System.Drawing.Point(290, 536)
        Me.bt_TZP_PN2.Name = "bt_TZP_PN2"
        Me.bt_TZP_PN2.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PN2.TabIndex = 15
        Me.bt_TZP_PN2.Text = "Inaktiv"
        Me.bt_TZP_PN2.UseVisualStyleBackColor = True
        '
        'bt_TZP_PN1
        '
        Me.bt_TZP_PN1.Location = New System.Drawing.Point(125, 539)
        Me.bt_TZP_PN1.Name = "bt_TZP_PN1"
        Me.bt_TZP_PN1.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PN1.TabIndex = 14
        Me.bt_TZP_PN1.Text = "Inaktiv"
        Me.bt_TZP_PN1.UseVisualStyleBackColor = True
        '
        'bt_TZP_PA2
        '
        Me.bt_TZP_PA2.Location = New System.Drawing.Point(300, 267)
        Me.bt_TZP_PA2.Name = "bt_TZP_PA2"
        Me.bt_TZP_PA2.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PA2.TabIndex = 13
        Me.bt_TZP_PA2.Text = "Aktiv"
        Me.bt_TZP_PA2.UseVisualStyleBackColor = True
        '
        'bt_TZP_PA1
        '
        Me.bt_TZP_PA1.Location = New System.Drawing.Point(133, 272)
        Me.bt_TZP_PA1.Name = "bt_TZP_PA1"
        Me.bt_TZP_PA1.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_PA1.TabIndex = 12
        Me.bt_TZP_PA1.Text = "Aktiv"
        Me.bt_TZP_PA1.UseVisualStyleBackColor = True
        '
        'bt_TZP_Cancel
        '
        Me.bt_TZP_Cancel.Location = New System.Drawing.Point(279, 589)
        Me.bt_TZP_Cancel.Name = "bt_TZP_Cancel"
        Me.bt_TZP_Cancel.Size = New System.Drawing.Size(62, 20)
        Me.bt_TZP_Cancel.TabIndex = 11
        Me.bt_TZP_Cancel.Text = "Nein"
        Me.bt_TZP_Cancel.UseVisualStyleBackColor = True
        '
        'bt_TZP_OK
        '
        Me.bt_TZP_OK.Location = New System.Drawing.Point(153, 587)
        Me.bt_TZP_OK.Name = "bt_TZP_OK"
        Me.bt_TZP_OK.Size = New System.Drawing.Size(75, 23)
        Me.bt_TZP_OK.TabIndex = 10
        Me.bt_TZP_OK.Text = "Ja"
        Me.bt_TZP_OK.UseVisualStyleBackColor = True
        '
        'lbl_TZP_Neu
        '
        Me.lbl_TZP_Neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TZP_Neu.Location = New System.Drawing.Point(22, 279)
        Me.lbl_TZP_Neu.Name = "lbl_TZP_Neu"
        Me.lbl_TZP_Neu.Size = New System.Drawing.Size(79, 23)
        Me.lbl_TZP_Neu.TabIndex = 1
        Me.lbl_TZP_Neu.Text = "Neu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Workspace"
        '
        'lbl_TZP_Alt
        '
        Me.lbl_TZP_Alt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TZP_Alt.Location = New System.Drawing.Point(22, 16)
        Me.lbl_TZP_Alt.Name = "lbl_TZP_Alt"
        Me.lbl_TZP_Alt.Size = New System.Drawing.Size(79, 31)
        Me.lbl_TZP_Alt.TabIndex = 0
        Me.lbl_TZP_Alt.Text = "Bestand" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(vorhanden)"
        '
        'pbx_TZP_PN2
        '
        Me.pbx_TZP_PN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PN2.Location = New System.Drawing.Point(290, 296)
        Me.pbx_TZP_PN2.Name = "pbx_TZP_PN2"
        Me.pbx_TZP_PN2.Size = New System.Drawing.Size(126, 224)
        Me.pbx_TZP_PN2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PN2.TabIndex = 5
        Me.pbx_TZP_PN2.TabStop = False
        '
        'pbx_TZP_PN1
        '
        Me.pbx_TZP_PN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PN1.Location = New System.Drawing.Point(125, 304)
        Me.pbx_TZP_PN1.Name = "pbx_TZP_PN1"
        Me.pbx_TZP_PN1.Size = New System.Drawing.Size(144, 224)
        Me.pbx_TZP_PN1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PN1.TabIndex = 4
        Me.pbx_TZP_PN1.TabStop = False
        '
        'pbx_TZP_PA2
        '
        Me.pbx_TZP_PA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PA2.Location = New System.Drawing.Point(290, 19)
        Me.pbx_TZP_PA2.Name = "pbx_TZP_PA2"
        Me.pbx_TZP_PA2.Size = New System.Drawing.Size(129, 234)
        Me.pbx_TZP_PA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PA2.TabIndex = 3
        Me.pbx_TZP_PA2.TabStop = False
        '
        'pbx_TZP_PA1
        '
        Me.pbx_TZP_PA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_TZP_PA1.Location = New System.Drawing.Point(125, 19)
        Me.pbx_TZP_PA1.Name = "pbx_TZP_PA1"
        Me.pbx_TZP_PA1.Size = New System.Drawing.Size(144, 239)
        Me.pbx_TZP_PA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_TZP_PA1.TabIndex = 2
        Me.pbx_TZP_PA1.TabStop = False
        '
        'Statistik
        '
        Me.Statistik.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Statistik.Controls.Add(Me.dgv_100)
        Me.Statistik.Controls.Add(Me.lbl_8_100)
        Me.Statistik.Controls.Add(Me.lbl_8_Header)
        Me.Statistik.Controls.Add(Me.lbl_8_Titel)
        Me.Statistik.Controls.Add(Me.lbx_Stat)
        Me.Statistik.Location = New System.Drawing.Point(4, 22)
        Me.Statistik.Name = "Statistik"
        Me.Statistik.Size = New System.Drawing.Size(1052, 642)
        Me.Statistik.TabIndex = 8
        Me.Statistik.Text = "Statistik"
        Me.Statistik.UseVisualStyleBackColor = True
        '
        'dgv_100
        '
        Me.dgv_100.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgv_100.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_100.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col1001, Me.col1002, Me.Col1003, Me.Col1004, Me.col1005, Me.col1006})
        Me.dgv_100.Location = New System.Drawing.Point(356, 74)
        Me.dgv_100.Name = "dgv_100"
        Me.dgv_100.RowHeadersVisible = False
        Me.dgv_100.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_100.Size = New System.Drawing.Size(553, 503)
        Me.dgv_100.TabIndex = 6
        '
        'col1001
        '
        Me.col1001.HeaderText = "ID"
        Me.col1001.Name = "col1001"
        '
        'col1002
        '
        Me.col1002.HeaderText = "Name"
        Me.col1002.Name = "col1002"
        '
        'Col1003
        '
        Me.Col1003.HeaderText = "Vorname"
        Me.Col1003.Name = "Col1003"
        '
        'Col1004
        '
        Me.Col1004.HeaderText = "GebDat"
        Me.Col1004.Name = "Col1004"
        '
        'col1005
        '
        Me.col1005.HeaderText = "St.Dat"
        Me.col1005.Name = "col1005"
        '
        'col1006
        '
        Me.col1006.HeaderText = "Alter"
        Me.col1006.Name = "col1006"
        '
        'lbl_8_100
        '
        Me.lbl_8_100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_8_100.Location = New System.Drawing.Point(351, 31)
        Me.lbl_8_100.Name = "lbl_8_100"
        Me.lbl_8_100.Size = New System.Drawing.Size(245, 23)
        Me.lbl_8_100.TabIndex = 5
        Me.lbl_8_100.Text = "Liste der über 99jährigen"
        '
        'lbl_8_Header
        '
        Me.lbl_8_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8_Header.Location = New System.Drawing.Point(36, 69)
        Me.lbl_8_Header.Name = "lbl_8_Header"
        Me.lbl_8_Header.Size = New System.Drawing.Size(246, 23)
        Me.lbl_8_Header.TabIndex = 4
        Me.lbl_8_Header.Text = "Überschrift"
        '
        'lbl_8_Titel
        '
        Me.lbl_8_Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8_Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_8_Titel.Location = New System.Drawing.Point(37, 31)
        Me.lbl_8_Titel.Name = "lbl_8_Titel"
        Me.lbl_8_Titel.Size = New System.Drawing.Size(245, 23)
        Me.lbl_8_Titel.TabIndex = 3
        Me.lbl_8_Titel.Text = "Altersstatistik"
        '
        'lbx_Stat
        '
        Me.lbx_Stat.ColumnWidth = 50
        Me.lbx_Stat.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbx_Stat.FormattingEnabled = True
        Me.lbx_Stat.ItemHeight = 16
        Me.lbx_Stat.Location = New System.Drawing.Point(37, 94)
        Me.lbx_Stat.Name = "lbx_Stat"
        Me.lbx_Stat.Size = New System.Drawing.Size(245, 484)
        Me.lbx_Stat.TabIndex = 2
        '
        'Admin
        '
        Me.Admin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Admin.Controls.Add(Me.bt_Ad_Cancel)
        Me.Admin.Controls.Add(Me.bt_Ad_OK)
        Me.Admin.Controls.Add(Me.lbl_9_Header)
        Me.Admin.Controls.Add(Me.lbl_9_MandNr2)
        Me.Admin.Controls.Add(Me.lbl_9_MandNr)
        Me.Admin.Controls.Add(Me.tx_9_Name)
        Me.Admin.Controls.Add(Me.grp_Mask)
        Me.Admin.Controls.Add(Me.lbl_9_Md_Name)
        Me.Admin.Location = New System.Drawing.Point(4, 22)
        Me.Admin.Name = "Admin"
        Me.Admin.Size = New System.Drawing.Size(1052, 642)
        Me.Admin.TabIndex = 9
        Me.Admin.Text = "Admin"
        Me.Admin.UseVisualStyleBackColor = True
        '
        'bt_Ad_Cancel
        '
        Me.bt_Ad_Cancel.Location = New System.Drawing.Point(141, 407)
        Me.bt_Ad_Cancel.Name = "bt_Ad_Cancel"
        Me.bt_Ad_Cancel.Size = New System.Drawing.Size(62, 20)
        Me.bt_Ad_Cancel.TabIndex = 21
        Me.bt_Ad_Cancel.Text = "Nein"
        Me.bt_Ad_Cancel.UseVisualStyleBackColor = True
        '
        'bt_Ad_OK
        '
        Me.bt_Ad_OK.Location = New System.Drawing.Point(34, 404)
        Me.bt_Ad_OK.Name = "bt_Ad_OK"
        Me.bt_Ad_OK.Size = New System.Drawing.Size(75, 23)
        Me.bt_Ad_OK.TabIndex = 20
        Me.bt_Ad_OK.Text = "Ja"
        Me.bt_Ad_OK.UseVisualStyleBackColor = True
        '
        'lbl_9_Header
        '
        Me.lbl_9_Header.AutoSize = True
        Me.lbl_9_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Header.Location = New System.Drawing.Point(180, 13)
        Me.lbl_9_Header.Name = "lbl_9_Header"
        Me.lbl_9_Header.Size = New System.Drawing.Size(117, 15)
        Me.lbl_9_Header.TabIndex = 17
        Me.lbl_9_Header.Text = "Verwaltungsfunktionen"
        '
        'lbl_9_MandNr2
        '
        Me.lbl_9_MandNr2.AutoSize = True
        Me.lbl_9_MandNr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_MandNr2.Location = New System.Drawing.Point(104, 33)
        Me.lbl_9_MandNr2.Name = "lbl_9_MandNr2"
        Me.lbl_9_MandNr2.Size = New System.Drawing.Size(21, 15)
        Me.lbl_9_MandNr2.TabIndex = 16
        Me.lbl_9_MandNr2.Text = "01"
        '
        'lbl_9_MandNr
        '
        Me.lbl_9_MandNr.AutoSize = True
        Me.lbl_9_MandNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_MandNr.Location = New System.Drawing.Point(27, 31)
        Me.lbl_9_MandNr.Name = "lbl_9_MandNr"
        Me.lbl_9_MandNr.Size = New System.Drawing.Size(51, 15)
        Me.lbl_9_MandNr.TabIndex = 15
        Me.lbl_9_MandNr.Text = "Mandant"
        '
        'tx_9_Name
        '
        Me.tx_9_Name.Location = New System.Drawing.Point(88, 72)
        Me.tx_9_Name.Name = "tx_9_Name"
        Me.tx_9_Name.Size = New System.Drawing.Size(190, 20)
        Me.tx_9_Name.TabIndex = 14
        '
        'grp_Mask
        '
        Me.grp_Mask.Controls.Add(Me.lbl_9_Head4)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Head3)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Head2)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Head1)
        Me.grp_Mask.Controls.Add(Me.tx_9_Size4)
        Me.grp_Mask.Controls.Add(Me.tx_9_Size3)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Var1)
        Me.grp_Mask.Controls.Add(Me.tx_9_Var4)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Var4)
        Me.grp_Mask.Controls.Add(Me.tx_9_Var3)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Var3)
        Me.grp_Mask.Controls.Add(Me.tx_9_Var2)
        Me.grp_Mask.Controls.Add(Me.lbl_9_Var2)
        Me.grp_Mask.Controls.Add(Me.tx_9_Var1)
        Me.grp_Mask.Controls.Add(Me.chk_9_Var1)
        Me.grp_Mask.Controls.Add(Me.chk_9_Var4)
        Me.grp_Mask.Controls.Add(Me.chk_9_Var2)
        Me.grp_Mask.Controls.Add(Me.chk_9_Var3)
        Me.grp_Mask.Location = New System.Drawing.Point(29, 130)
        Me.grp_Mask.Name = "grp_Mask"
        Me.grp_Mask.Size = New System.Drawing.Size(574, 209)
        Me.grp_Mask.TabIndex = 13
        Me.grp_Mask.TabStop = False
        Me.grp_Mask.Text = "Variable Zeilen"
        '
        'lbl_9_Head4
        '
        Me.lbl_9_Head4.AutoSize = True
        Me.lbl_9_Head4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Head4.Location = New System.Drawing.Point(373, 163)
        Me.lbl_9_Head4.Name = "lbl_9_Head4"
        Me.lbl_9_Head4.Size = New System.Drawing.Size(101, 15)
        Me.lbl_9_Head4.TabIndex = 18
        Me.lbl_9_Head4.Text = "max. Feldlänge (50)"
        '
        'lbl_9_Head3
        '
        Me.lbl_9_Head3.AutoSize = True
        Me.lbl_9_Head3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Head3.Location = New System.Drawing.Point(292, 163)
        Me.lbl_9_Head3.Name = "lbl_9_Head3"
        Me.lbl_9_Head3.Size = New System.Drawing.Size(93, 15)
        Me.lbl_9_Head3.TabIndex = 17
        Me.lbl_9_Head3.Text = "Bezeichnungstext"
        '
        'lbl_9_Head2
        '
        Me.lbl_9_Head2.AutoSize = True
        Me.lbl_9_Head2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Head2.Location = New System.Drawing.Point(193, 164)
        Me.lbl_9_Head2.Name = "lbl_9_Head2"
        Me.lbl_9_Head2.Size = New System.Drawing.Size(54, 15)
        Me.lbl_9_Head2.TabIndex = 16
        Me.lbl_9_Head2.Text = "Akt/Inakt"
        '
        'lbl_9_Head1
        '
        Me.lbl_9_Head1.AutoSize = True
        Me.lbl_9_Head1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Head1.Location = New System.Drawing.Point(130, 164)
        Me.lbl_9_Head1.Name = "lbl_9_Head1"
        Me.lbl_9_Head1.Size = New System.Drawing.Size(55, 15)
        Me.lbl_9_Head1.TabIndex = 15
        Me.lbl_9_Head1.Text = "Datenfeld"
        '
        'tx_9_Size4
        '
        Me.tx_9_Size4.Location = New System.Drawing.Point(403, 98)
        Me.tx_9_Size4.Name = "tx_9_Size4"
        Me.tx_9_Size4.Size = New System.Drawing.Size(55, 20)
        Me.tx_9_Size4.TabIndex = 14
        '
        'tx_9_Size3
        '
        Me.tx_9_Size3.Location = New System.Drawing.Point(403, 72)
        Me.tx_9_Size3.Name = "tx_9_Size3"
        Me.tx_9_Size3.Size = New System.Drawing.Size(55, 20)
        Me.tx_9_Size3.TabIndex = 13
        '
        'lbl_9_Var1
        '
        Me.lbl_9_Var1.AutoSize = True
        Me.lbl_9_Var1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Var1.Location = New System.Drawing.Point(24, 25)
        Me.lbl_9_Var1.Name = "lbl_9_Var1"
        Me.lbl_9_Var1.Size = New System.Drawing.Size(71, 15)
        Me.lbl_9_Var1.TabIndex = 1
        Me.lbl_9_Var1.Text = "Datumsfeld 1"
        '
        'tx_9_Var4
        '
        Me.tx_9_Var4.Location = New System.Drawing.Point(177, 102)
        Me.tx_9_Var4.Name = "tx_9_Var4"
        Me.tx_9_Var4.Size = New System.Drawing.Size(181, 20)
        Me.tx_9_Var4.TabIndex = 12
        '
        'lbl_9_Var4
        '
        Me.lbl_9_Var4.AutoSize = True
        Me.lbl_9_Var4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Var4.Location = New System.Drawing.Point(24, 106)
        Me.lbl_9_Var4.Name = "lbl_9_Var4"
        Me.lbl_9_Var4.Size = New System.Drawing.Size(56, 15)
        Me.lbl_9_Var4.TabIndex = 4
        Me.lbl_9_Var4.Text = "Textfeld 2"
        '
        'tx_9_Var3
        '
        Me.tx_9_Var3.Location = New System.Drawing.Point(177, 72)
        Me.tx_9_Var3.Name = "tx_9_Var3"
        Me.tx_9_Var3.Size = New System.Drawing.Size(181, 20)
        Me.tx_9_Var3.TabIndex = 11
        '
        'lbl_9_Var3
        '
        Me.lbl_9_Var3.AutoSize = True
        Me.lbl_9_Var3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Var3.Location = New System.Drawing.Point(26, 75)
        Me.lbl_9_Var3.Name = "lbl_9_Var3"
        Me.lbl_9_Var3.Size = New System.Drawing.Size(56, 15)
        Me.lbl_9_Var3.TabIndex = 3
        Me.lbl_9_Var3.Text = "Textfeld 1"
        '
        'tx_9_Var2
        '
        Me.tx_9_Var2.Location = New System.Drawing.Point(177, 51)
        Me.tx_9_Var2.Name = "tx_9_Var2"
        Me.tx_9_Var2.Size = New System.Drawing.Size(181, 20)
        Me.tx_9_Var2.TabIndex = 10
        '
        'lbl_9_Var2
        '
        Me.lbl_9_Var2.AutoSize = True
        Me.lbl_9_Var2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Var2.Location = New System.Drawing.Point(24, 50)
        Me.lbl_9_Var2.Name = "lbl_9_Var2"
        Me.lbl_9_Var2.Size = New System.Drawing.Size(71, 15)
        Me.lbl_9_Var2.TabIndex = 2
        Me.lbl_9_Var2.Text = "Datumsfeld 2"
        '
        'tx_9_Var1
        '
        Me.tx_9_Var1.Location = New System.Drawing.Point(177, 24)
        Me.tx_9_Var1.Name = "tx_9_Var1"
        Me.tx_9_Var1.Size = New System.Drawing.Size(181, 20)
        Me.tx_9_Var1.TabIndex = 9
        '
        'chk_9_Var1
        '
        Me.chk_9_Var1.AutoSize = True
        Me.chk_9_Var1.Location = New System.Drawing.Point(98, 24)
        Me.chk_9_Var1.Name = "chk_9_Var1"
        Me.chk_9_Var1.Size = New System.Drawing.Size(58, 17)
        Me.chk_9_Var1.TabIndex = 5
        Me.chk_9_Var1.Text = "Inaktiv"
        Me.chk_9_Var1.UseVisualStyleBackColor = True
        '
        'chk_9_Var4
        '
        Me.chk_9_Var4.AutoSize = True
        Me.chk_9_Var4.Location = New System.Drawing.Point(98, 105)
        Me.chk_9_Var4.Name = "chk_9_Var4"
        Me.chk_9_Var4.Size = New System.Drawing.Size(58, 17)
        Me.chk_9_Var4.TabIndex = 8
        Me.chk_9_Var4.Text = "Inaktiv"
        Me.chk_9_Var4.UseVisualStyleBackColor = True
        '
        'chk_9_Var2
        '
        Me.chk_9_Var2.AutoSize = True
        Me.chk_9_Var2.Location = New System.Drawing.Point(98, 49)
        Me.chk_9_Var2.Name = "chk_9_Var2"
        Me.chk_9_Var2.Size = New System.Drawing.Size(58, 17)
        Me.chk_9_Var2.TabIndex = 6
        Me.chk_9_Var2.Text = "Inaktiv"
        Me.chk_9_Var2.UseVisualStyleBackColor = True
        '
        'chk_9_Var3
        '
        Me.chk_9_Var3.AutoSize = True
        Me.chk_9_Var3.Location = New System.Drawing.Point(98, 75)
        Me.chk_9_Var3.Name = "chk_9_Var3"
        Me.chk_9_Var3.Size = New System.Drawing.Size(58, 17)
        Me.chk_9_Var3.TabIndex = 7
        Me.chk_9_Var3.Text = "Inaktiv"
        Me.chk_9_Var3.UseVisualStyleBackColor = True
        '
        'lbl_9_Md_Name
        '
        Me.lbl_9_Md_Name.AutoSize = True
        Me.lbl_9_Md_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9_Md_Name.Location = New System.Drawing.Point(29, 77)
        Me.lbl_9_Md_Name.Name = "lbl_9_Md_Name"
        Me.lbl_9_Md_Name.Size = New System.Drawing.Size(37, 15)
        Me.lbl_9_Md_Name.TabIndex = 0
        Me.lbl_9_Md_Name.Text = "Name"
        '
        'Pfade
        '
        Me.Pfade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pfade.Controls.Add(Me.grp_Pfade)
        Me.Pfade.Location = New System.Drawing.Point(4, 22)
        Me.Pfade.Name = "Pfade"
        Me.Pfade.Size = New System.Drawing.Size(1052, 642)
        Me.Pfade.TabIndex = 10
        Me.Pfade.Text = "Pfade"
        Me.Pfade.UseVisualStyleBackColor = True
        '
        'grp_Pfade
        '
        Me.grp_Pfade.Controls.Add(Me.bt_9_Cancel)
        Me.grp_Pfade.Controls.Add(Me.bt_9_OK)
        Me.grp_Pfade.Controls.Add(Me.tx_Pfad4)
        Me.grp_Pfade.Controls.Add(Me.tx_Pfad3)
        Me.grp_Pfade.Controls.Add(Me.tx_Pfad2)
        Me.grp_Pfade.Controls.Add(Me.tx_Pfad1)
        Me.grp_Pfade.Controls.Add(Me.rb_Pfad4)
        Me.grp_Pfade.Controls.Add(Me.rb_Pfad3)
        Me.grp_Pfade.Controls.Add(Me.rb_Pfad2)
        Me.grp_Pfade.Controls.Add(Me.rb_Pfad1)
        Me.grp_Pfade.Location = New System.Drawing.Point(50, 43)
        Me.grp_Pfade.Name = "grp_Pfade"
        Me.grp_Pfade.Size = New System.Drawing.Size(711, 444)
        Me.grp_Pfade.TabIndex = 0
        Me.grp_Pfade.TabStop = False
        Me.grp_Pfade.Text = "ScanPfade"
        '
        'bt_9_Cancel
        '
        Me.bt_9_Cancel.Location = New System.Drawing.Point(110, 273)
        Me.bt_9_Cancel.Name = "bt_9_Cancel"
        Me.bt_9_Cancel.Size = New System.Drawing.Size(48, 26)
        Me.bt_9_Cancel.TabIndex = 9
        Me.bt_9_Cancel.Text = "Abbruch"
        Me.bt_9_Cancel.UseVisualStyleBackColor = True
        '
        'bt_9_OK
        '
        Me.bt_9_OK.Location = New System.Drawing.Point(39, 273)
        Me.bt_9_OK.Name = "bt_9_OK"
        Me.bt_9_OK.Size = New System.Drawing.Size(46, 27)
        Me.bt_9_OK.TabIndex = 8
        Me.bt_9_OK.Text = "OK"
        Me.bt_9_OK.UseVisualStyleBackColor = True
        '
        'tx_Pfad4
        '
        Me.tx_Pfad4.Location = New System.Drawing.Point(221, 213)
        Me.tx_Pfad4.Name = "tx_Pfad4"
        Me.tx_Pfad4.Size = New System.Drawing.Size(393, 20)
        Me.tx_Pfad4.TabIndex = 7
        '
        'tx_Pfad3
        '
        Me.tx_Pfad3.Location = New System.Drawing.Point(221, 152)
        Me.tx_Pfad3.Name = "tx_Pfad3"
        Me.tx_Pfad3.Size = New System.Drawing.Size(394, 20)
        Me.tx_Pfad3.TabIndex = 6
        '
        'tx_Pfad2
        '
        Me.tx_Pfad2.Location = New System.Drawing.Point(223, 98)
        Me.tx_Pfad2.Name = "tx_Pfad2"
        Me.tx_Pfad2.Size = New System.Drawing.Size(393, 20)
        Me.tx_Pfad2.TabIndex = 5
        '
        'tx_Pfad1
        '
        Me.tx_Pfad1.Location = New System.Drawing.Point(221, 41)
        Me.tx_Pfad1.Name = "tx_Pfad1"
        Me.tx_Pfad1.Size = New System.Drawing.Size(395, 20)
        Me.tx_Pfad1.TabIndex = 4
        '
        'rb_Pfad4
        '
        Me.rb_Pfad4.AutoSize = True
        Me.rb_Pfad4.Location = New System.Drawing.Point(70, 210)
        Me.rb_Pfad4.Name = "rb_Pfad4"
        Me.rb_Pfad4.Size = New System.Drawing.Size(98, 17)
        Me.rb_Pfad4.TabIndex = 3
        Me.rb_Pfad4.TabStop = True
        Me.rb_Pfad4.Text = "Pfad-Variante 4"
        Me.rb_Pfad4.UseVisualStyleBackColor = True
        '
        'rb_Pfad3
        '
        Me.rb_Pfad3.AutoSize = True
        Me.rb_Pfad3.Location = New System.Drawing.Point(70, 149)
        Me.rb_Pfad3.Name = "rb_Pfad3"
        Me.rb_Pfad3.Size = New System.Drawing.Size(98, 17)
        Me.rb_Pfad3.TabIndex = 2
        Me.rb_Pfad3.TabStop = True
        Me.rb_Pfad3.Text = "Pfad-Variante 3"
        Me.rb_Pfad3.UseVisualStyleBackColor = True
        '
        'rb_Pfad2
        '
        Me.rb_Pfad2.AutoSize = True
        Me.rb_Pfad2.Location = New System.Drawing.Point(68, 90)
        Me.rb_Pfad2.Name = "rb_Pfad2"
        Me.rb_Pfad2.Size = New System.Drawing.Size(98, 17)
        Me.rb_Pfad2.TabIndex = 1
        Me.rb_Pfad2.TabStop = True
        Me.rb_Pfad2.Text = "Pfad-Variante 2"
        Me.rb_Pfad2.UseVisualStyleBackColor = True
        '
        'rb_Pfad1
        '
        Me.rb_Pfad1.AutoSize = True
        Me.rb_Pfad1.Location = New System.Drawing.Point(69, 41)
        Me.rb_Pfad1.Name = "rb_Pfad1"
        Me.rb_Pfad1.Size = New System.Drawing.Size(98, 17)
        Me.rb_Pfad1.TabIndex = 0
        Me.rb_Pfad1.TabStop = True
        Me.rb_Pfad1.Text = "Pfad-Variante 1"
        Me.rb_Pfad1.UseVisualStyleBackColor = True
        '
        'Info
        '
        Me.Info.BackColor = System.Drawing.Color.PapayaWhip
        Me.Info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Info.Controls.Add(Me.bt_I_OK)
        Me.Info.Controls.Add(Me.chb_I_01)
        Me.Info.Controls.Add(Me.rtx_I_01)
        Me.Info.Location = New System.Drawing.Point(4, 22)
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(1052, 642)
        Me.Info.TabIndex = 11
        Me.Info.Text = "Info"
        Me.Info.UseVisualStyleBackColor = True
    End Sub

End Class
