' Shared helper routines for a record-entry form: reading one setting from an INI file, filling
' shared lookup tables, updating a position counter, clearing work and search fields, handling
' duplicates, and computing ages. Normierung fills the tables, including tx_Tab(1, 1) and
' col_Text, that Altersermittlung and Altersstatistik later read, so it has to run first.
' Altersstatistik reads each row of tx_Tab(1, 1), loads the date parts into shared fields, and
' calls Altersermittlung for the age in iOld1. It then tallies that age into int_Age and fills the
' form's grid and list box.
Imports System.IO

Friend Class Cls_04_Util

    ''' <summary>
    ''' Reads FENDEDOR.ini line by line and keeps only lines starting with "[KB01]=". If several
    ''' lines match, the last one wins. On any exception the message is shown and str_INI is set to
    ''' "", so callers can tell the load failed.
    ''' </summary>
    Public Shared Sub Load_INI()
        str_KB01 = ""

        str_INI = "FENDEDOR.ini"
        Try
            ' Einlesen der INI-Datei
            Dim myfile As New FileStream(str_INI, FileMode.Open, FileAccess.Read)
            Dim mystream As New StreamReader(myfile)
            While Not mystream.Peek() = -1
                Dim inzeile As String = mystream.ReadLine()
                ' The 7-character prefix is cut off, e.g. "[KB01]=abc" (length 10) gives
                ' Mid(inzeile, 8, 3) = "abc".
                If Mid(inzeile, 1, 7) = "[KB01]=" Then str_KB01 = Mid(inzeile, 8, Len(inzeile) - 7)
            End While
            mystream.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
            str_INI = ""
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared lookup arrays in place. The indices used here are the ones other code
    ''' reads, so keep them fixed when adding entries.
    ''' </summary>
    Public Shared Sub Normierung()
        ' festlegen der Spaltenarry über Def und der falls nötigen anzupassenden Regeln
        DB_Struktur()   'falsch angelegte Stammdatenbanken anpassen

        ' Normierung der Dtenbanktabellen je Db-Typ
        tx_Tab(1, 1) = "t4_Beleg_TZ"
        tx_Tab(1, 2) = "s4_Search"
        tx_Tab(1, 3) = "w4_Beleg_TZ"
        tx_Tab(1, 4) = "b4_Basis"
        tx_Tab(1, 5) = "r4_Beleg_TZ"
        tx_Tab(1, 6) = "t4_Name, t4_Vorname, t4_SDat_JJ"
        tx_Tab(1, 7) = "Name Vorname Sdat_JJ"
        tx_Tab(1, 8) = "d4_Sammel"
        tx_Tab(2, 1) = "b4_Basis"
        tx_Tab(2, 6) = "b4_BestKZ"
        tx_Tab(2, 7) = "BestKZ"
        tx_Tab(3, 1) = "t02_Mand"

        ' Counts the filled first-index groups of tx_Tab, rows 1 to 3 above.
        int_Max_Tab = 3 ' sollte 2 sein, bei Test mit 3


        ' Text für lbx_Type belegen
        tx_Typ(1) = " Totenzettel"
        tx_Typ(2) = ""
        tx_Typ(3) = ""
        tx_Typ(4) = ""
        tx_Typ(5) = ""
        tx_Typ(6) = ""
        tx_Typ(7) = ""
        tx_Typ(8) = ""
        tx_Typ(9) = ""
        tx_Typ(10) = ""
        tx_Typ(19) = " Dienstprogramm"

        tx_Typ(21) = " Basis"

        ' nicht selektierbare Typen(für nachstehend definierte Unter-Typen
        tx_UTyp(1) = ""
        tx_UTyp(2) = ""
        tx_UTyp(3) = ""
        tx_UTyp(4) = ""
        tx_UTyp(5) = "Parameter"
        tx_UTyp(6) = "Import"
        tx_UTyp(7) = "" ' hat auch eine Übersicht
        tx_UTyp(8) = " Dienstprogramme"
        tx_UTyp(9) = ""
        tx_UTyp(10) = ""


        ' Image suffixes use indices 1 to 4. col_Text(0..4) are background colours chosen by
        ' int_Text_Color: 3 (yellow) marks a search hit in Searchzeile, and 4 (tomato) marks an
        ' implausible age in Altersermittlung.
        str_img_End(1) = "_a.jpg" : str_img_End(2) = "_b.jpg" : str_img_End(3) = "_c.jpg" : str_img_End(4) = "_d.jpg"
        col_Text(0) = Color.White : col_Text(1) = Color.PaleGreen : col_Text(2) = Color.Plum
        col_Text(3) = Color.Yellow : col_Text(4) = Color.Tomato

        ' Namenerkennung
        str_neg(1) = " gent."
        str_neg(2) = " gen."
        str_neg(3) = " gnt."
        str_neg(4) = " gen"
        str_neg(5) = " gnt"
        str_neg(6) = " gt."

        str_neg(7) = "Witwe"
        str_neg(8) = "Wwe."
        str_neg(9) = "Wwe"
        str_neg(10) = "Ww."
        str_neg(11) = " verw."

        str_neg(12) = "Sr."
        str_neg(13) = "+"
        str_neg(14) = "Br."

        str_neg(15) = " von"
        str_neg(16) = " und"
        str_neg(17) = " zu"
        str_neg(18) = "hl."

        ' Must equal the highest filled str_neg index when tokens are added or removed.
        int_Max_Neg = 18

        int_BoxW(0) = 0
        int_BoxW(1) = 155
        int_BoxW(2) = 115
        int_BoxW(3) = 145
        int_BoxW(4) = 245
        int_BoxW(5) = 95
        int_BoxW(6) = 65
        int_BoxW(7) = 65
        int_BoxW(8) = 65
        int_BoxW(9) = 75

        Call MaskPos() ' Bildpositionen in Cld_10_Mask belegen
    End Sub

    ''' <summary>
    ''' Converts the zero-based int_Pos into a 1-based display, e.g. int_Pos = 4 and int_MaxPos =
    ''' 120 give "  5 von 120". A negative int_Pos leaves str_Zaehler empty and the label untouched.
    ''' </summary>
    Public Shared Sub Zaehler()
        str_Zaehler = ""
        If int_Pos < 0 Then Exit Sub
        str_Zaehl1 = (int_Pos + 1).ToString("######")
        str_Zaehl2 = int_MaxPos.ToString("######")
        str_Zaehler = "  " + str_Zaehl1 + " von " + str_Zaehl2
        FormTZ.lbl_Zaehler.Text = str_Zaehler
        FormTZ.lbl_Zaehler.Visible = True
    End Sub

    Public Shared Sub LoeschSearch()
        'nach der Übernahme löschen
        str_Search1 = ""
        str_Search2 = ""
        str_Search3 = ""

        str_Search12 = ""
        str_Search22 = ""
        str_Search32 = ""

        str_Search13 = ""
        str_Search23 = ""
        str_Search33 = ""
    End Sub

    Public Shared Sub LoeschWorkFelder()
        'nach der Übernahme löschen
        str_NN = ""
        str_GN = ""
        str_VN = ""
        str_SD = ""
        str_SDJ = ""
        str_SDM = ""
        str_SDT = ""
        str_GDJ = ""
        str_GDM = ""
        str_GDT = ""

    End Sub

    ''' <summary>
    ''' Stores the chosen tab index in the shared Cls_00_Def.int_Reg as well, then selects that tab
    ''' and shows the form.
    ''' </summary>
    Public Shared Sub Grundmaske(int_Reg As Integer)
        Cls_00_Def.int_Reg = int_Reg
        With FormTZ
            .Tab1.SelectedIndex = int_Reg
            .Tab1.Visible = True
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' int_Text_Color is reset to 0 (white) first. It becomes 3 (yellow) only when str_Ifind is
    ''' non-empty and InStr finds it in str_TX.
    ''' </summary>
    Public Shared Sub Searchzeile(str_TX As String)
        int_Text_Color = 0
        Dim int_Fund As Integer
        If str_Ifind > "" Then int_Fund = InStr(str_TX, str_Ifind) 'Suchwort aus der Suchmaske
        If int_Fund > 0 Then int_Text_Color = 3
    End Sub

    ''' <summary>
    ''' True hides the picture panels, shows the duplicate group and asks the user. Yes sets
    ''' int_Merk_Dup = 1; No sets int_Merk_Dup = 0 and int_Find_Dup = 98. False only restores the
    ''' panels and changes neither flag.
    ''' </summary>
    Public Shared Sub Dublette(ByVal b_Funk As Boolean)
        With FormTZ
            If b_Funk = b_Wahr Then
                .gbx_Double.Visible = b_Funk
                .pBX_1_TZ.Visible = b_Falsch
                .gbx_1_PicBlaett.Visible = b_Falsch
                Dim msgResult As MsgBoxResult = MsgBox("Datensatz bereits vorhanden - soll trotzdem Übernahme erfolgen?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Dublette")
                If msgResult = MsgBoxResult.Yes Then int_Merk_Dup = 1
                If msgResult = MsgBoxResult.No Then
                    int_Merk_Dup = 0
                    int_Find_Dup = 98
                End If
            Else
                .gbx_Double.Visible = b_Funk
                .pBX_1_TZ.Visible = b_Wahr
                .gbx_1_PicBlaett.Visible = b_Wahr
            End If
        End With
    End Sub

    ''' <summary>
    ''' Computes whole years from the shared date-part strings into iOld1. A part that is empty or
    ''' out of range (year &gt;= 2100, month &gt;= 13, day &gt;= 32) is skipped, so its iOld
    ''' variable keeps the value from the previous call.
    ''' </summary>
    Public Shared Sub Altersermittlung()
        If int_FGdat = 1 And int_FSdat = 1 Then ' Geburts- und Sterbedatum vorhanden

            ' Alterberechnung
            If str_OldY1 > "" And Val(str_OldY1) < 2100 Then iOld11 = Val(str_OldY1)
            If str_OldY2 > "" And Val(str_OldY2) < 2100 Then iOld12 = Val(str_OldY2)
            If str_OldM1 > "" And Val(str_OldM1) < 13 Then iOld21 = Val(str_OldM1)
            If str_OldM2 > "" And Val(str_OldM2) < 13 Then iOld22 = Val(str_OldM2)
            If str_OldD1 > "" And Val(str_OldD1) < 32 Then iOld31 = Val(str_OldD1)
            If str_OldD2 > "" And Val(str_OldD2) < 32 Then iOld32 = Val(str_OldD2)

            iOld1 = iOld12 - iOld11
            iOld2 = iOld22 - iOld21
            iOld3 = iOld32 - iOld31
            ' Borrowing runs day first, then month, e.g. birth 15.06.1900 and death 10.03.1980
            ' give 80, -3, -5. The day borrow makes the month -4, and the month borrow makes the
            ' years 79.
            If iOld3 < 0 Then iOld2 = iOld2 - 1 ' Geburtstag noch nicht erreicht
            If iOld2 < 0 Then iOld1 = iOld1 - 1 ' Geburtstag noch nicht erreicht

            ' Farb- und Feldübergabe nur, wenn Geburts- und Sterbedatum vorhanden

            FormTZ.tx_1_Alter.Text = iOld1.ToString
            FormTZ.tx_1_Alter.BackColor = col_Text(int_Text_Color)
            If iOld1 < 0 Then
                iOld1 = 148
                FormTZ.tx_1_Alter.BackColor = col_Text(4)   ' <0 JJ ..rot
            End If
            If iOld1 > 150 Then
                iOld1 = 149
                FormTZ.tx_1_Alter.BackColor = col_Text(4)
            End If
            If iOld1 > 110 Then FormTZ.tx_1_Alter.BackColor = col_Text(4)   ' >110 JJ..rot
        Else
            ' 150 is the unknown-age bucket in Altersstatistik.
            iOld1 = 150 ' für Statistikberechnung
        End If

    End Sub

    Public Shared Sub Altersstatistik()
        Dim myReader1 As OleDb.OleDbDataReader
        Dim i As Integer = 0 'Zähler
        FormTZ.dgv_100.Rows.Clear()
        Dim Sum As Integer = 0
        FormTZ.Cursor = Cursors.WaitCursor
        ' ReDim gives fresh zeroed arrays indexed 0 to 150 on every run, so counts do not build up
        ' across calls.
        ReDim int_Age(150)
        ReDim dbl_AgeP(150)
        mySelect.CommandText = "select * from " + tx_Tab(1, 1)
        myReader1 = mySelect.ExecuteReader()
        Dim str_Text As String
        Dim str_NN1 As String
        Dim str_VN1 As String
        Dim str_OldDa1 As String
        Dim str_OldDa2 As String
        ' Columns are read by position from "select *": 0 id, 2 surname, 4 first name, 9 to 11
        ' birth day/month/year, and 15 to 17 death day/month/year. A change in the table's column
        ' order breaks this.
        Do While myReader1.Read() ' Record Reader
            ' Flags, date fields and names are reset for each row; otherwise a null column would
            ' keep the previous row's value.
            int_FGdat = 0 ' Geb.Dat. Flag
            int_FSdat = 0 ' Ster.Dat. Flag
            str_OldD1 = "" : str_OldM1 = "" : str_OldY1 = ""
            str_OldD2 = "" : str_OldM2 = "" : str_OldY2 = ""
            str_NN1 = "" : str_VN1 = ""

            dblmax = myReader1(0) ' Max_ID
            myNull = IsDBNull(myReader1(2))
            If myNull = False Then str_NN1 = myReader1(2)
            myNull = IsDBNull(myReader1(4))
            If myNull = False Then str_VN1 = myReader1(4)

            myNull = IsDBNull(myReader1(9))
            If myNull = False Then str_OldD1 = myReader1(9)
            myNull = IsDBNull(myReader1(10))
            If myNull = False Then str_OldM1 = myReader1(10)
            myNull = IsDBNull(myReader1(11))
            If myNull = False Then str_OldY1 = myReader1(11)
            myNull = IsDBNull(myReader1(15))
            If myNull = False Then str_OldD2 = myReader1(15)
            myNull = IsDBNull(myReader1(16))
            If myNull = False Then str_OldM2 = myReader1(16)
            myNull = IsDBNull(myReader1(17))
            If myNull = False Then str_OldY2 = myReader1(17)

            ' A date counts only when all three parts are non-empty. Plausibility checks happen in
            ' Altersermittlung.
            If str_OldD1 <> "" And str_OldM1 <> "" And str_OldY1 <> "" Then int_FGdat = 1
            If str_OldD2 <> "" And str_OldM2 <> "" And str_OldY2 <> "" Then int_FSdat = 1

            ' Wenn Sterbedatum und Geburtsdatum vorhanden ist:
            If int_FGdat = 1 And int_FSdat = 1 Then
                Call Altersermittlung()
            Else
                iOld1 = 150 ' unbekanntes Alter
            End If ' Wenn Sterbedatum und Geburtsdatum vorhanden ist

            ' iOld1 is always 0 to 150 here, because Altersermittlung maps values outside that
            ' range to 148 or 149 and the missing-date branch uses 150.
            int_Age(iOld1) = int_Age(iOld1) + 1

            ' Only ages 100 to 146 are listed in the grid, which keeps the special buckets 148 to
            ' 150 out. Val turns empty parts into 0, so they show as "00".
            If iOld1 > 99 And iOld1 < 147 Then
                str_OldDa1 = Val(str_OldD1).ToString("00") + "." + Val(str_OldM1).ToString("00") + "." + Val(str_OldY1).ToString("0000")
                str_OldDa2 = Val(str_OldD2).ToString("00") + "." + Val(str_OldM2).ToString("00") + "." + Val(str_OldY2).ToString("0000")
                ' füllen Datagrid mit Import-Daten
                FormTZ.dgv_100.Rows.Add(dblmax.ToString("##0"), str_NN1, str_VN1, str_OldDa1, str_OldDa2, iOld1.ToString("##0"))
            End If
        Loop
        myReader1.Close()
        FormTZ.dgv_100.ClearSelection()
        i = 0
        Do While i <= 150
            Sum = Sum + int_Age(i)
            i = i + 1
        Loop
        i = 0
        Do While i <= 150
            If int_Age(i) > 0 Then
                ' Percent is the count divided by the grand total, e.g. 3 of 400 gives 0.75.
                ' Buckets with no count are skipped, so an empty table never divides by Sum = 0.
                dbl_AgeP(i) = Math.Round(int_Age(i) / Sum * 100, 2)
            End If
            i = i + 1
        Loop
        ' Statistik als Abwischung in lbx_Stat  >> neue Serie ab 149 mit üb.150 JJ, ab 150 mit unb.
        FormTZ.lbl_8_Header.Text = "Alter         Anzahl         Prozent"
        With FormTZ.lbx_Stat.Items
            .Clear()
            i = 0
            Do While i <= 150
                ' Each list line is a fixed 26-character template, and Mid overwrites parts of it
                ' without changing its length: label in columns 1 to 5, count in 9 to 14, percent
                ' in 18 to 25.
                str_Text = "                          "
                If int_Age(i) > 0 Then
                    Mid(str_Text, 1, 5) = i.ToString("####0")
                    ' Buckets 148 to 150 get text labels instead of the numeric age.
                    If i = 148 Then Mid(str_Text, 1, 5) = "Neg  "
                    If i = 149 Then Mid(str_Text, 1, 5) = "ü 150"
                    If i = 150 Then Mid(str_Text, 1, 5) = "unb. "
                    Mid(str_Text, 9, 6) = int_Age(i).ToString("#####0")
                    Mid(str_Text, 18, 8) = dbl_AgeP(i).ToString("####0.00")
                    .Add(str_Text)
                End If
                i = i + 1
            Loop
            ' Gesamtwert
            str_Text = "                          "
            ' The total line reuses the template and leaves the percent column blank.
            Mid(str_Text, 1, 5) = "Ges. "
            Mid(str_Text, 9, 6) = Sum.ToString("#####0")
            .Add(str_Text)
        End With
        FormTZ.bt_M_Statistik.BackColor = col_Label
        FormTZ.bt_M_Statistik.Enabled = b_Wahr
        FormTZ.lbx_Stat.Visible = b_Wahr
        FormTZ.lbx_Stat.Show()
        FormTZ.Show()
        FormTZ.Cursor = Cursors.Default

    End Sub

End Class
