' Builds Cologne-phonetics search codes for three name fields of each record and stores them in
' two places: nine code columns on the record itself, and one row per code in a search table.
' Update_Search collects the record IDs into the shared lg_ID array, resets the counters and the
' progress bar, and then calls Update_Search_TZ, which makes two passes over those IDs. The first
' pass uses SearchTeilen and TeilString to split each field into up to three parts, encodes each
' part with KoelnKonvert and writes the codes back. The second pass deletes all rows of s4_Search
' and inserts one row per non-empty code through SearchBuild. The routines share state through
' fields such as str_Searchx1 to str_Searchx3, str_Search1 to str_Search33, dbl_ID and the
' counters, and they report progress on FormTZ through Statusanzeige and Fortschritt.
Imports System.Data.OleDb
Imports QUABERA.Cls_00_Def
Imports QUABERA.Cls_02_DB
Imports QUABERA.Cls_04_Util


Public Class Cls_09_Koeln
    ''' <summary>
    ''' Modul 09_Koeln
    ''' Kölner Phonetik
    ''' </summary>

    ''' <summary>
    ''' Kölner Phonetik
    ''' </summary>
    ''' <param name="str_Koeln1"></param>
    ''' <returns></returns>
    Public Shared Function KoelnKonvert(str_Koeln1 As String)

        ' Encodes a word in three stages: each letter is mapped to a digit code using its
        ' neighbours, runs of equal adjacent codes are collapsed, and every 0 after the first
        ' character is dropped. Letters with no branch below, such as H, digits and spaces, add
        ' nothing, and an empty input returns an empty string. No return type is declared, so the
        ' String result comes back as Object. Example: Müller gives 605507, then 60507, then 657.
        Dim lg_Len As Integer
        Dim lg_Pos As Integer
        Dim str_Sel As String
        Dim str_oKons As String
        Dim str_Kons As String
        Dim str_uKons As String

        lg_Len = Len(str_Koeln1)
        str_Sel = ""
        For lg_Pos = 1 To lg_Len
            ' The current letter is compared with its uppercased neighbours: str_oKons is the
            ' previous letter and str_uKons the next. Both stay empty at the word edges, so the
            ' context rules never match past them.
            str_Kons = Mid(str_Koeln1.ToUpper(), lg_Pos, 1)
            str_uKons = ""
            If lg_Pos < lg_Len Then
                str_uKons = Mid(str_Koeln1.ToUpper(), lg_Pos + 1, 1)
            End If
            str_oKons = ""
            If lg_Pos > 1 Then
                str_oKons = Mid(str_Koeln1.ToUpper(), lg_Pos - 1, 1)
            End If


            If str_Kons = "A" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "B" Then
                str_Sel = str_Sel & "1"
            End If
            ' As the first letter, C is coded 4 before A, H, K, L, O, Q, R, U or X, and 8 before
            ' anything else.
            If str_Kons = "C" Then
                If lg_Pos = 1 Then
                    If str_uKons = "A" Or str_uKons = "H" Or str_uKons = "K" Or str_uKons = "L" Or str_uKons = "O" Or str_uKons = "Q" Or str_uKons = "R" Or str_uKons = "U" Or str_uKons = "X" Then
                        str_Sel = str_Sel & "4"
                    Else
                        str_Sel = str_Sel & "8"
                    End If
                Else
                    ' After the first position, C is coded when followed by A, H, O, Q, U or X: it
                    ' gives 8 after S or Z and 4 otherwise.
                    If str_uKons = "A" Or str_uKons = "H" Or str_uKons = "O" Or str_uKons = "Q" Or str_uKons = "U" Or str_uKons = "X" Then
                        If str_oKons = "S" Or str_oKons = "Z" Then
                            str_Sel = str_Sel & "8"
                        Else
                            str_Sel = str_Sel & "4"
                        End If
                    End If
                End If
            End If
            ' D and T share one rule: 8 when the next letter is C, S or Z, else 2.
            If str_Kons = "D" Then
                If str_uKons = "C" Or str_uKons = "S" Or str_uKons = "Z" Then
                    str_Sel = str_Sel & "8"
                Else
                    str_Sel = str_Sel & "2"
                End If
            End If
            If str_Kons = "E" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "F" Then
                str_Sel = str_Sel & "3"
            End If
            If str_Kons = "G" Then
                str_Sel = str_Sel & "4"
            End If
            If str_Kons = "I" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "J" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "K" Then
                str_Sel = str_Sel & "4"
            End If
            If str_Kons = "L" Then
                str_Sel = str_Sel & "5"
            End If
            If str_Kons = "M" Then
                str_Sel = str_Sel & "6"
            End If
            If str_Kons = "N" Then
                str_Sel = str_Sel & "6"
            End If
            If str_Kons = "O" Then
                str_Sel = str_Sel & "0"
            End If
            ' P before H is coded 3, the same as F, so Philipp starts with 3 while Peter starts
            ' with 1.
            If str_Kons = "P" Then
                If str_uKons = "H" Then
                    str_Sel = str_Sel & "3"
                Else
                    str_Sel = str_Sel & "1"
                End If
            End If
            If str_Kons = "Q" Then
                str_Sel = str_Sel & "4"
            End If
            If str_Kons = "R" Then
                str_Sel = str_Sel & "7"
            End If
            If str_Kons = "S" Then
                str_Sel = str_Sel & "8"
            End If
            If str_Kons = "T" Then
                If str_uKons = "C" Or str_uKons = "S" Or str_uKons = "Z" Then
                    str_Sel = str_Sel & "8"
                Else
                    str_Sel = str_Sel & "2"
                End If
            End If
            If str_Kons = "U" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "V" Then
                str_Sel = str_Sel & "3"
            End If
            If str_Kons = "W" Then
                str_Sel = str_Sel & "3"
            End If
            ' X looks back instead of ahead. After C, K or Q it adds only 8; elsewhere it adds two
            ' digits, so Xaver gives 480307 and finally 4837.
            If str_Kons = "X" Then
                If str_oKons = "C" Or str_oKons = "K" Or str_oKons = "Q" Then
                    str_Sel = str_Sel & "8"
                Else
                    str_Sel = str_Sel & "48"
                End If
            End If
            If str_Kons = "Y" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "Z" Then
                str_Sel = str_Sel & "8"
            End If
            If str_Kons = "Ä" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "Ö" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "Ü" Then
                str_Sel = str_Sel & "0"
            End If
            If str_Kons = "ß" Then
                str_Sel = str_Sel & "8"
            End If
        Next

        str_Koeln1 = str_Sel

        Dim lg_oPos As Integer
        ' Stage two: str_Sel starts with the first code, and lg_oPos tracks its length. Each code
        ' is therefore compared with the last one kept and appended only if it differs.
        str_Sel = Mid(str_Koeln1, 1, 1)
        lg_oPos = 1
        lg_Len = Len(str_Koeln1)
        For lg_Pos = 2 To lg_Len
            If Mid(str_Koeln1, lg_Pos, 1) <> Mid(str_Sel, lg_oPos, 1) Then
                str_Sel = str_Sel & Mid(str_Koeln1, lg_Pos, 1)
                lg_oPos = lg_oPos + 1
            End If
        Next

        str_Koeln1 = str_Sel
        ' Stage three keeps the first character whatever it is and drops every later 0. Because
        ' collapsing ran first, codes separated only by a vowel survive as a pair: Nana gives
        ' 6060, then 66. Anna gives 0660, then 060, then 06, keeping its leading 0.
        str_Sel = Mid(str_Koeln1, 1, 1)
        lg_Len = Len(str_Koeln1)
        For lg_Pos = 2 To lg_Len
            If Mid(str_Koeln1, lg_Pos, 1) <> "0" Then
                str_Sel = str_Sel & Mid(str_Koeln1, lg_Pos, 1)
            End If
        Next

        Return str_Sel

    End Function


    ''' <summary>
    ''' Modul 09_Koeln
    ''' Such-Items erzeugen
    ''' </summary>
    ''' <param name="str_Search"></param>
    ''' <param name="FId"></param>
    ''' <param name="Pos"></param>
    Public Shared Sub SearchBuild(str_Search As String, FId As Double, Pos As Integer)
        ' Inserts one row into the table named by tx_Tab(int_TabInd, 2), taking s1_ID from dbl_ID,
        ' s1_Mandant from int_Md_O and s1_F_ID from lg_ID. Callers must therefore set int_Md_O and
        ' fill lg_ID first. Each call that gets past the empty check raises dbl_Anz_Ins and dbl_ID
        ' by one, which keeps s1_ID consecutive within one build.
        Cls_00_Def.str_Modul = "SearchBuild"
        ' Empty text and a string of exactly four spaces are skipped: no row is written and
        ' neither counter moves.
        If Len(str_Search) = 0 Or str_Search = "    " Then
            Exit Sub
        End If

        Dim str_Insert As String

        str_Insert = "(s1_ID, s1_Mandant, s1_Search, s1_F_ID, s1_Pos) "
        str_Insert = str_Insert & "values ('"
        str_Insert = str_Insert & dbl_ID.ToString & "', '"
        str_Insert = str_Insert & int_Md_O.ToString & "', '"
        ' Apostrophes in the search text are doubled so they stay inside the quoted literal; the
        ' other values, numbers included, are also written in quotes.
        str_Insert = str_Insert & Replace(str_Search, "'", "''") & "', '"
        ' FId is an index into lg_ID, not an ID. Update_Search_TZ passes its loop counter here,
        ' and CInt turns it back into an index.
        str_Insert = str_Insert & lg_ID(CInt(FId)).ToString & "', '"
        str_Insert = str_Insert & Pos.ToString & "')"

        Cls_00_Def.mySelect.CommandText = "insert into " & tx_Tab(int_TabInd, 2) & str_Insert
        DB_Execute()

        dbl_Anz_Ins = dbl_Anz_Ins + 1
        dbl_ID = dbl_ID + 1

    End Sub

    ''' <summary>
    ''' Modul 09_Koeln
    ''' Aufbau des Suchbegriffs
    ''' wird von verschiedenen Stellen aufgerufen
    ''' </summary>
    Public Shared Sub Update_Search()


        ' Programmstart
        Dim myReader As OleDbDataReader
        ' Suchbegriff aufbauen
        Dim int_z As Integer = 0                 ' 25.09.2015 vorbelegen

        ' Button deaktivieren
        FormTZ.bt_6_Start.Enabled = b_Falsch

        ' Satzzahl ermitteln
        QUABERA.Cls_00_Def.mySelect.CommandText = "select * from " & QUABERA.Cls_00_Def.tx_Tab(1, 1)
        ' Fills lg_ID with the first column of every row of tx_Tab(1, 1) and sets dblmax, which
        ' bounds both loops of Update_Search_TZ. It then runs that routine with the start button
        ' disabled and relabels the button Ende when it finishes.
        QUABERA.Cls_00_Def.NumRecords = Cls_02_DB.GetNumberOfRecords(QUABERA.Cls_00_Def.Con, QUABERA.Cls_00_Def.tx_Tab(1, 1))
        dblmax = QUABERA.Cls_00_Def.NumRecords

        ' Datensätze lesen und ID im Array ablegen
        myReader = QUABERA.Cls_00_Def.mySelect.ExecuteReader
        ' An upper bound of NumRecords gives NumRecords + 1 slots. The reader fills them from
        ' index 0, and later loops read only indices 0 to dblmax - 1.
        ReDim QUABERA.Cls_00_Def.lg_ID(QUABERA.Cls_00_Def.NumRecords)

        While myReader.Read()
            QUABERA.Cls_00_Def.lg_ID(int_z) = myReader.Item(0)
            int_z = int_z + 1
        End While
        myReader.Close()

        ' Fortschrittsbalken 
        Fortschritt(dblmax)
        ' The counters are reset here and not in Update_Search_TZ, so calling Update_Search_TZ
        ' directly adds to the previous totals shown by Statusanzeige.
        dbl_Anz_Ins = 0           ' 05.09.2013
        dbl_Anz_Up1 = 0           ' 05.09.2013
        dbl_Anz_Upd = 0           ' 05.09.2013
        dbl_Anz_No = 0

        ' Suchbegriff aufbauen
        Update_Search_TZ()

        ' Button aktivieren
        FormTZ.Cursor = Cursors.Default
        FormTZ.bt_6_Start.Text = "Ende"
        FormTZ.bt_6_Start.Enabled = b_Wahr

    End Sub

    ''' <summary>
    ''' Modul 09_Phonet
    ''' 01/2021
    ''' Aufbau des Suchbegriffs
    ''' wird von verschiedenen Stellen aufgerufen
    ''' </summary>
    Public Shared Sub Update_Search_TZ()


        ' Suchbegriff aufbauen
        Dim myReader As OleDbDataReader
        ' Runs two passes over lg_ID(0) to lg_ID(dblmax - 1), so lg_ID and dblmax must be set
        ' before it is called. Pass one reads the three name columns of each record, turns them
        ' into up to nine codes and writes them back with one UPDATE per record. Pass two reads
        ' those codes back together with t4_Mandant and inserts one search row per non-empty code.
        ' Each pass steps the progress bar once per record.
        Dim int_z As Integer = 0                 ' 25.09.2015 vorbelegen
        Dim str_Where As String                  ' 01.10.2024

        Dim str_Select As String                 ' 01.02.2021
        Dim str_Update As String                 ' 01.02.2021

        Dim str_Sel_TZ As String                 ' 25.09.2015

        str_Sel_TZ = ""                          ' 25.02.2021
        str_Select = "t4_Name, t4_NameZusatz, t4_GebName"                  ' 01.10.2024

        Statusanzeige(1)
        FormTZ.Cursor = Cursors.WaitCursor
        For int_z = 0 To dblmax - 1
            ' Datensätze lesen und Suchinfos auslesen
            Cls_00_Def.mySelect.CommandText = "select " & str_Select & " from " & tx_Tab(int_TabInd, 1) &
                " where t4_ID = " & lg_ID(int_z).ToString()
            myReader = Cls_00_Def.mySelect.ExecuteReader

            ' Satz lesen
            myReader.Read()

            ' Datenstring leeren
            LoeschSearch()

            ' Name 06.12.2012
            str_Sel_TZ = ""
            ' A NULL column leaves str_Sel_TZ empty; SearchTeilen then yields only empty parts, so
            ' no code is made for this field.
            myNull = IsDBNull(myReader("t4_Name"))
            If myNull = False Then
                str_Sel_TZ = myReader("t4_Name")
            End If
            ' The text k.A. is skipped entirely, so this field's codes keep whatever LoeschSearch
            ' left in them.
            If str_Sel_TZ <> "k.A." Then
                SearchTeilen(str_Sel_TZ)
                If str_Searchx1 <> "" Then
                    ' In the target field names, the first digit is the source field (1 name, 2
                    ' suffix, 3 building name) and the second is the part number. dbl_Anz_Up1
                    ' counts every code made, so one record adds at most nine.
                    str_Search1 = KoelnKonvert(str_Searchx1)           ' 06.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx2 <> "" Then
                    str_Search12 = KoelnKonvert(str_Searchx2)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx3 <> "" Then
                    str_Search13 = KoelnKonvert(str_Searchx3)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
            End If

            ' Namenszusatz 06.12.2012
            str_Sel_TZ = ""
            myNull = IsDBNull(myReader("t4_NameZusatz"))
            If myNull = False Then
                str_Sel_TZ = myReader("t4_NameZusatz")
            End If
            If str_Sel_TZ <> "k.A." Then
                SearchTeilen(str_Sel_TZ)
                If str_Searchx1 <> "" Then
                    str_Search2 = KoelnKonvert(str_Searchx1)                ' 06.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx2 <> "" Then
                    str_Search22 = KoelnKonvert(str_Searchx2)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx3 <> "" Then
                    str_Search23 = KoelnKonvert(str_Searchx3)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
            End If

            ' Gebäudename 06.12.2012
            str_Sel_TZ = ""
            myNull = IsDBNull(myReader("t4_GebName"))
            If myNull = False Then
                str_Sel_TZ = myReader("t4_GebName")
            End If
            If str_Sel_TZ <> "k.A." Then
                SearchTeilen(str_Sel_TZ)
                If str_Searchx1 <> "" Then
                    str_Search3 = KoelnKonvert(str_Searchx1)                 ' 06.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx2 <> "" Then
                    str_Search32 = KoelnKonvert(str_Searchx2)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
                If str_Searchx3 <> "" Then
                    str_Search33 = KoelnKonvert(str_Searchx3)    ' 24.12.2012
                    dbl_Anz_Up1 = dbl_Anz_Up1 + 1
                End If
            End If

            ' Fortschrittsbalken
            FormTZ.pgb_6.PerformStep()

            ' Reader und Suchinfokonto leeren
            myReader.Close()

            ' SQL Update - Das Konto hat eine Suchinfo bekommen
            Cls_00_Def.str_Modul = "Update_Search_TZ"

            ' 01.10.2024
            str_Where = ""
            ' The codes hold only the digits 0 to 8, so no apostrophes can appear inside the
            ' quotes. All nine columns are written every time, so a field with fewer parts
            ' overwrites the remaining columns with the values currently held in the shared
            ' fields.
            str_Where = str_Where & "t4_Name_Search_1 = '" & str_Search1 & "', "             ' 06.12.2012
            str_Where = str_Where & "t4_NameZ_Search_2 = '" & str_Search2 & "', "            ' 06.12.2012
            str_Where = str_Where & "t4_GebName_Search_3 = '" & str_Search3 & "', "          ' 06.12.2012
            str_Where = str_Where & "t4_Name_Search_12 = '" & str_Search12 & "', "           ' 24.12.2012
            str_Where = str_Where & "t4_Name_Search_13 = '" & str_Search13 & "', "           ' 24.12.2012
            str_Where = str_Where & "t4_NameZ_Search_22 = '" & str_Search22 & "', "          ' 24.12.2012
            str_Where = str_Where & "t4_NameZ_Search_23 = '" & str_Search23 & "', "          ' 24.12.2012
            str_Where = str_Where & "t4_GebName_Search_32 = '" & str_Search32 & "', "        ' 24.12.2012
            str_Where = str_Where & "t4_GebName_Search_33 = '" & str_Search33 & "' "         ' 24.12.2012
            Cls_00_Def.mySelect.CommandText = "update " & tx_Tab(int_TabInd, 1) & " set " & str_Where & "where t4_ID = " & lg_ID(int_z)
            DB_Execute()
            dbl_Anz_Upd = dbl_Anz_Upd + 1
        Next
        FormTZ.lbl_6_1X.Visible = True

        ' Satzbestände löschen, ind die durch expand entstanden sind
        Statusanzeige(2)
        Cls_00_Def.str_Modul = "Update_Search_TZ_01"

        ' str_Update holds the column list for the SELECT of pass two: t4_Mandant plus the nine
        ' code columns written in pass one.
        str_Update = ""
        ' 01.10.2024
        str_Update = str_Update & "t4_Mandant, "                 '  01.02.2021
        str_Update = str_Update & "t4_Name_Search_1, "           '  01.02.2021
        str_Update = str_Update & "t4_NameZ_Search_2, "          '  01.02.2021
        str_Update = str_Update & "t4_GebName_Search_3, "        '  01.02.2021
        str_Update = str_Update & "t4_Name_Search_12, "          '  01.02.2021
        str_Update = str_Update & "t4_Name_Search_13, "          '  01.02.2021
        str_Update = str_Update & "t4_NameZ_Search_22, "         '  01.02.2021
        str_Update = str_Update & "t4_NameZ_Search_23, "         '  01.02.2021
        str_Update = str_Update & "t4_GebName_Search_32, "       '  01.02.2021
        str_Update = str_Update & "t4_GebName_Search_33 "        '  01.02.2021

        ' Every row is removed before any insert, so the search rows are rebuilt from scratch on
        ' each run.
        Cls_00_Def.mySelect.CommandText = "delete * from s4_Search"
        DB_Execute()

        Fortschritt(dblmax)
        ' dbl_ID restarts at 1 and SearchBuild increments it per row, so the first row inserted
        ' gets s1_ID 1.
        dbl_ID = 1

        Statusanzeige(3)
        ' Datensätze lesen und Suchinfos neu aufbauen
        For int_z = 0 To dblmax - 1
            Cls_00_Def.mySelect.CommandText = "select " & str_Update & " from " & tx_Tab(int_TabInd, 1) &
                " where t4_ID = " & lg_ID(int_z).ToString()
            myReader = Cls_00_Def.mySelect.ExecuteReader

            ' Satz lesen
            myReader.Read()

            ' Datenstring leeren
            LoeschSearch()

            ' Mandant
            int_Md_O = 99
            ' When t4_Mandant is NULL, int_Md_O keeps 99 and that value is stored with every row
            ' of this record.
            myNull = IsDBNull(myReader("t4_Mandant"))    ' 01.02.2021
            If myNull = False Then
                int_Md_O = myReader("t4_Mandant")
            End If

            ' Name (vorne)
            myNull = IsDBNull(myReader("t4_Name_Search_1"))    ' 01.02.2021
            If myNull = False Then
                ' The codes are read back from the columns written in pass one; a NULL column
                ' leaves the shared field as LoeschSearch left it.
                str_Search1 = myReader("t4_Name_Search_1")           ' 06.12.2012
            End If                                              ' 24.12.2012
            myNull = IsDBNull(myReader("t4_Name_Search_12"))   ' 24.12.2012
            If myNull = False Then
                str_Search12 = myReader("t4_Name_Search_12")
            End If
            myNull = IsDBNull(myReader("t4_Name_Search_13"))   ' 24.12.2012
            If myNull = False Then
                str_Search13 = myReader("t4_Name_Search_13")
            End If

            ' Namenszusatz (vorne)
            myNull = IsDBNull(myReader("t4_NameZ_Search_2"))    ' 01.02.2021
            If myNull = False Then
                str_Search2 = myReader("t4_NameZ_Search_2")           ' 06.12.2012
            End If                                               ' 24.12.2012
            myNull = IsDBNull(myReader("t4_NameZ_Search_22"))    ' 24.12.2012
            If myNull = False Then
                str_Search22 = myReader("t4_NameZ_Search_22")
            End If
            myNull = IsDBNull(myReader("t4_NameZ_Search_23"))    ' 24.12.2012
            If myNull = False Then
                str_Search23 = myReader("t4_NameZ_Search_23")
            End If

            ' Gebäudeanschrift (vorne)
            myNull = IsDBNull(myReader("t4_GebName_Search_3"))    ' 01.02.2021
            If myNull = False Then
                str_Search3 = myReader("t4_GebName_Search_3")           ' 06.12.2012
            End If                                                 ' 24.12.2012
            myNull = IsDBNull(myReader("t4_GebName_Search_32"))  ' 24.12.2012
            If myNull = False Then
                str_Search32 = myReader("t4_GebName_Search_32")
            End If
            myNull = IsDBNull(myReader("t4_GebName_Search_33"))   ' 24.12.2012
            If myNull = False Then
                str_Search33 = myReader("t4_GebName_Search_33")
            End If

            ' Fortschrittsbalken
            FormTZ.pgb_6.PerformStep()

            ' Reader und Suchinfokonto leeren
            myReader.Close()

            ' neuen Datensatz aufbauen
            If str_Search1 > "" Then
                ' The test > "" is true for any non-empty string. The third argument gives the
                ' source field (1 name, 2 suffix, 3 building name) whatever the part number, and
                ' int_z is passed so that SearchBuild can look up the record ID.
                SearchBuild(str_Search1, int_z, 1)
            End If
            If str_Search2 > "" Then
                SearchBuild(str_Search2, int_z, 2)
            End If
            If str_Search3 > "" Then
                SearchBuild(str_Search3, int_z, 3)
            End If
            If str_Search12 > "" Then
                SearchBuild(str_Search12, int_z, 1)
            End If
            If str_Search13 > "" Then
                SearchBuild(str_Search13, int_z, 1)
            End If
            If str_Search22 > "" Then
                SearchBuild(str_Search22, int_z, 2)
            End If
            If str_Search23 > "" Then
                SearchBuild(str_Search23, int_z, 2)
            End If
            If str_Search32 > "" Then
                SearchBuild(str_Search32, int_z, 3)
            End If
            If str_Search33 > "" Then
                SearchBuild(str_Search33, int_z, 3)
            End If

        Next
        FormTZ.lbl_6_2X.Visible = True

        ' Programmende
        Statusanzeige(4)

    End Sub

    ''' <summary>
    ''' Modul 09_Phonet
    ''' 02/2021
    ''' zweiteiligen Suchbegriff zerlegen
    ''' </summary>
    ''' <param name="str_Search"></param>
    Public Shared Sub SearchTeilen(str_Search As String)

        ' Splits one field value into up to three parts, left in str_Searchx1 to str_Searchx3.
        ' Hyphens, periods and the words str_neg(1) to str_neg(int_Max_Neg), with or without a
        ' leading space, end the current part; plain spaces do not. Characters collect in
        ' str_Sel_O, and TeilString stores each finished part in the next slot. Example:
        ' Müller-Lüdenscheidt gives Müller and Lüdenscheidt.
        Dim int_Pos_End As Integer   ' Position Ende
        Dim str_Neg1 As String       ' Negativesuchwort1
        Dim str_Neg2 As String       ' Negativesuchwort2
        Dim int_Neg_w As Integer     ' Negativesuchwortlänge
        Dim int_Pos As Integer       ' Positionszähler
        Dim int_CNeg As Integer      ' Cntr_Negativesuchbegriff
        Dim int_CNL As Integer       ' Cntr_Negativesuchbegriffslänge
        Dim str_Teil As String       ' Suchbegriffteilstring
        Dim int_oLen As Integer      ' Länge des Teilstrings

        ' str_Searchx1 starts as the whole text. It is replaced by the first part that TeilString
        ' stores, and for text without separators the final call stores the whole text again.
        str_Searchx1 = str_Search
        str_Searchx2 = ""
        str_Searchx3 = ""
        str_Sel_O = ""
        int_Search_i1 = Len(str_Search)
        int_Search_i2 = 1

        int_Pos_End = 0
        For int_Pos = 1 To int_Search_i1
            str_Teil = Mid(str_Search, int_Pos, 1)
            If str_Teil = "-" Or str_Teil = "." Then
                int_Pos_End = 1
            Else
                For int_CNeg = 1 To int_Max_Neg
                    str_Neg1 = str_neg(int_CNeg)
                    str_Neg2 = " " & str_Neg1
                    int_Neg_w = Len(str_Neg1)
                    int_CNL = Len(str_Neg2)
                    ' Both forms of each word are tested at this position; if both match, the form
                    ' with the space wins because it is tested second.
                    If Mid(str_Search, int_Pos, int_Neg_w) = str_Neg1 Then
                        int_Pos_End = int_Neg_w + 1
                        ' Raising the counter to int_Max_Neg makes Next step past the limit, which
                        ' ends the word search after the first matching word.
                        int_CNeg = int_Max_Neg
                    End If
                    If Mid(str_Search, int_Pos, int_CNL) = str_Neg2 Then
                        int_Pos_End = int_CNL + 1
                        int_CNeg = int_Max_Neg
                    End If
                Next
            End If
            If int_Pos_End > 0 Then
                If str_Sel_O <> "" Then
                    ' A one-character part is discarded without using a slot: in A-Meier the A is
                    ' dropped and the final call puts Meier into str_Searchx1.
                    If int_oLen > 1 Then
                        TeilString()
                    End If
                End If
                ' Together with the loop's own increment, a hyphen or period skips only itself. A
                ' word of length w skips w + 1 characters, the word and the one after it, and the
                ' form with a leading space skips w + 2.
                int_Pos = int_Pos + (int_Pos_End - 1)
                str_Sel_O = ""
                int_Pos_End = 0
            Else
                str_Sel_O = str_Sel_O & Mid(str_Search, int_Pos, 1)
                int_oLen = Len(str_Sel_O)
            End If
        Next

        ' The last part is always passed on, even if it is empty or one character long.
        TeilString()

    End Sub

    ''' <summary>
    ''' Modul 09_Phonet
    ''' 02/2021
    ''' Teilstring zuordnen
    ''' </summary>
    Public Shared Sub TeilString()
        ' Stores str_Sel_O in the slot numbered by int_Search_i2, which SearchTeilen starts at 1.
        ' From the fourth call on, no slot matches, so further parts are dropped.
        If int_Search_i2 = 1 Then
            str_Searchx1 = str_Sel_O
            str_Sel_O = ""
        End If
        If int_Search_i2 = 2 Then
            ' A second part equal to the first is not stored, so Meier-Meier yields only
            ' str_Searchx1.
            If str_Searchx1 <> str_Sel_O Then
                str_Searchx2 = str_Sel_O
            End If
            str_Sel_O = ""
        End If
        If int_Search_i2 = 3 Then
            str_Searchx3 = str_Sel_O
            str_Sel_O = ""
        End If

        int_Search_i2 = int_Search_i2 + 1
    End Sub

    ''' <summary>
    ''' Modul 09_Phonet
    ''' 02/2021
    ''' Statusanzeige füllen
    ''' </summary>
    ''' <param name="int_Merk_Stat"></param>
    Public Shared Sub Statusanzeige(int_Merk_Stat As Integer)

        ' die folgende Zuweisung wirkt sich auf alles weitere aus, Änderungen auf "Me." bringen was
        With FormTZ
            ' Values 1 and 3 announce the start of the update and insert passes, and 2 and 4
            ' report their counts. Any other value changes no text and only repaints the form.
            If int_Merk_Stat = 1 Then
                .lbl_6_1_text.Text = " Step 1 - Updatefunktion gestartet"
                .lbl_6_1_text.Visible = True
            End If  ' 26.10.2011
            If int_Merk_Stat = 2 Then
                ' Shows the number of records updated, then the number of codes made in pass one.
                .lbl_6_1_text.Text = " Step 1 - Update fertig: " + dbl_Anz_Upd.ToString + " / " + dbl_Anz_Up1.ToString
                .lbl_6_1_text.Visible = True
            End If  ' 26.10.2011
            If int_Merk_Stat = 3 Then
                .lbl_6_2_Text.Text = " Step 2 - Insertfunktion gestartet"
                .lbl_6_2_Text.Visible = True
            End If
            If int_Merk_Stat = 4 Then
                ' Shows the number of rows inserted, then dbl_Anz_No, and hides the progress bar
                ' because both passes are done.
                .lbl_6_2_Text.Text = " Step 2 - Insert fertig: " + dbl_Anz_Ins.ToString + " / " + dbl_Anz_No.ToString
                .lbl_6_2_Text.Visible = True
                .pgb_6.Visible = False
            End If
            ' Refresh forces an immediate repaint, so the text shows before the next long loop
            ' starts.
            .Refresh()
        End With

    End Sub

    ''' <summary>
    ''' Modul 09_Phonet
    ''' 02/2021
    ''' Fortschrittsbalken füllen
    ''' </summary>
    ''' <param name="dbl_Anz"></param>
    Public Shared Sub Fortschritt(dbl_Anz As Double)

        ' Shows the bar and resets it, so that one PerformStep per record reaches the maximum at
        ' the end of a pass. It is called once before each pass.
        With FormTZ
            .pgb_6.Visible = True
            ' Maximum is an Integer, so the Double count is converted implicitly here.
            .pgb_6.Maximum = dbl_Anz
            .pgb_6.Step = 1
            .pgb_6.Value = 0
        End With

    End Sub
End Class
