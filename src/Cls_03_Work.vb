' Brings scanned card images into the program. Work_Beleg takes the files the user picked and
' checks that they are sides a to d of one scan. It decodes surname, names and key date from the
' file name, then opens either the collection entry path (numeric first part) or the single record
' mask with a duplicate check. Verarb_Pic_Dublette and Bildwechsel compare the sides in the
' TZ_Scans folder with same-named files in the Work folder and delete or move files by per-side
' flag arrays, while ScanCheck moves every TZ_Scans file that cannot be decoded or matched to a
' record into Work. All members are Shared and pass data through shared fields such as str_ViewP,
' str_ViewW, str_NN, str_GN, str_VN and str_SD, so each routine depends on what its caller filled
' in before.
Imports QUABERA.Cls_00_Def
Imports QUABERA.Cls_02_DB
Imports QUABERA.Cls_02_DB_Beleg
Imports QUABERA.Cls_04_Util
Imports QUABERA.Cls_05_Navigation
Imports QUABERA.Cls_10_Mask
Imports QUABERA.Cls_20_View_Beleg
Imports QUABERA.Cls_30_Daten_Beleg

Public Class Cls_03_Work

    ''' <summary>
    ''' Runs from a file selection to a filled mask: every selected file gets a side slot, the slots
    ''' must share one base name, the base name is split into its parts, the images are loaded, and
    ''' control goes either to Work_Sammel or to the single record mask with duplicate handling.
    ''' Every rejection shows a message and leaves the routine, so nothing after the failing check
    ''' runs.
    ''' </summary>
    Public Shared Sub Work_Beleg()
        '===========================
        '
        Cls_20_View_Beleg.Mask_TZ_Clear()
        ' Zeroed here; Sammel_Text, reached through Work_Sammel, assigns the next collection
        ' number.
        int_SammelNR = 0
        Dim i01 As Integer
        '
        i01 = FileList.Count()
        '
        Dim int_i1, int_i3, int_i4, int_i9, int_i2 As Integer
        Dim str_GO As String
        Dim str_D() As String
        ReDim str_D(4)
        '
        ' Array_File_Info
        '
        int_i1 = 0
        ' Slot 0 of str_ViewP holds the file being checked and slots 1 to 4 the sides a to d;
        ' clearing all five, together with the load flags, keeps sides of an earlier selection out
        ' of the name comparison and the image loading below.
        Do While int_i1 <= 4
            str_ViewP(int_i1) = ""
            int_Pic11(int_i1) = 0
            int_PicP11(int_i1) = 0
            str_D(int_i1) = ""
            int_i1 += 1
        Loop
        '
        ' Dateinamen auf Dublette prüfen
        ' - A:\TZ_Scans
        ' - A:\Work\
        '
        If i01 = 0 Then
            MsgBox("Keine Auswahl erfolgt !",
                   MsgBoxStyle.Information)
            Exit Sub
        Else
            ' Walks the selection from index 0 to Count - 1; after the loop str_ViewP(0) still
            ' holds the last file, which becomes the reference for the name comparison.
            int_i2 = i01 - 1
            int_i9 = 0
            Do While int_i9 <= int_i2
                ' DB_Zeichen may rename the file on disk, so the stored path is the new name with
                ' each apostrophe replaced.
                str_ViewP(0) = DB_Zeichen(FileList(int_i9))
                PicDateiEndung()
                ' PicDateiEndung sets int_PicInd to 1 to 4 for a name ending in _a to _d before
                ' the extension and to 0 otherwise; one file without such an ending aborts the
                ' whole selection.
                If int_PicInd = 0 Then
                    MsgBox("Auswahldatei - ungültige Endung! " &
                           str_ViewP(0) & " " & str_ViewP(2),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Two files for the same side leave only the later one in its slot.
                str_ViewP(int_PicInd) = str_ViewP(0)
                int_i9 += 1
            Loop
            str_ViewPath = str_KB01 & "\Work"
            '
            '--- Namensdifferenz ermiteln
            '
            int_i3 = Len(str_ViewP(0))
            ' Finds the last dot of the reference path and keeps its position minus 3 as the
            ' prefix length, cutting off the dot and the two suffix characters; for a path ending
            ' in _a.jpg with the dot at position 30 the prefix is the first 27 characters.
            int_i4 = int_i3
            Do While int_i4 >= 0
                If Mid(str_ViewP(0), int_i4, 1) = "." Then
                    int_i3 = int_i4 - 3
                    Exit Do
                End If
                int_i4 = int_i4 - 1
            Loop
            '
            ' The prefix includes the folder. Sides a to d must therefore sit in the same folder
            ' as the last selected file and share its base name.
            If str_ViewP(1) > "" Then
                If Mid(str_ViewP(0), 1, int_i3) <> Mid(str_ViewP(1), 1, int_i3) Then
                    MsgBox("Auswahldateien passen nicht zusammen! " &
                           str_ViewP(0) & " " & str_ViewP(1),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            '
            If str_ViewP(2) > "" Then
                If Mid(str_ViewP(0), 1, int_i3) <> Mid(str_ViewP(2), 1, int_i3) Then
                    MsgBox("Auswahldateien passen nicht zusammen! " &
                           str_ViewP(0) & " " & str_ViewP(2),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            '
            If str_ViewP(3) > "" Then
                If Mid(str_ViewP(0), 1, int_i3) <> Mid(str_ViewP(3), 1, int_i3) Then
                    MsgBox("Auswahldateien passen nicht zusammen! " &
                           str_ViewP(0) & " " & str_ViewP(3),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            '
            If str_ViewP(4) > "" Then
                If Mid(str_ViewP(0), 1, int_i3) <> Mid(str_ViewP(4), 1, int_i3) Then
                    MsgBox("Auswahldateien passen nicht zusammen! " &
                           str_ViewP(0) & " " & str_ViewP(4),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            '
            int_i3 = Len(str_ViewP(0))
            ' Scans the reference path backwards for the last backslash and takes the file name
            ' after it; setting int_i4 to 0 inside the loop ends it on the next pass.
            int_i4 = int_i3
            Do While int_i4 >= 0
                If Mid(str_ViewP(0), int_i4, 1) = "\" Then
                    str_FileName = Mid(str_ViewP(0), int_i4 + 1, int_i3 - int_i4)
                    int_i4 = 0
                End If
                int_i4 = int_i4 - 1
            Loop
            If str_FileName <> "" Then
                int_i3 = Len(str_FileName)
                ' int_i3 becomes the length before the last dot, reduced by 2 below when the name
                ' ends in a side suffix, so only the name parts are split.
                For int_i10 As Integer = int_i3 To 1 Step -1
                    If Mid(str_FileName, int_i10, 1) = "." Then
                        int_i4 = int_i10
                        int_i3 = int_i4 - 1
                        Exit For
                    End If
                Next int_i10
                If int_i4 > 2 Then
                    str_GO = Mid(str_FileName, int_i4 - 2, 2)
                    If str_GO = "_a" Or
                       str_GO = "_b" Or
                       str_GO = "_c" Or
                       str_GO = "_d" Then
                        int_i3 = int_i3 - 2
                    End If
                End If
                '
                int_i1 = 0
                ' Counts underscores while walking the name and appends every other character to
                ' the part chosen by that count: 0 surname, 1 birth name, 2 first name, 3 key
                ' date; characters after a fourth underscore are dropped. The fields are appended
                ' to and not assigned, and nothing in this routine clears them first.
                For int_i4 = 1 To int_i3
                    If Mid(str_FileName, int_i4, 1) = "_" Then int_i1 += 1
                    If Mid(str_FileName, int_i4, 1) <> "_" Then
                        If int_i1 = 0 Then
                            str_NN = str_NN + Mid(str_FileName, int_i4, 1)
                        End If
                        If int_i1 = 1 Then
                            str_GN = str_GN + Mid(str_FileName, int_i4, 1)
                        End If
                        If int_i1 = 2 Then
                            str_VN = str_VN + Mid(str_FileName, int_i4, 1)
                        End If
                        If int_i1 = 3 Then
                            str_SD = str_SD + Mid(str_FileName, int_i4, 1)
                        End If
                    End If
                Next int_i4
                '
                If str_SD = "" Then
                    ' With only three parts the birth name is missing and the parts shift:
                    ' X_Y_20200131 first yields surname X, birth name Y, first name 20200131, and
                    ' after this step first name Y, key date 20200131 and an empty birth name.
                    str_SD = str_VN
                    str_VN = str_GN
                    str_GN = ""
                End If
            End If
            '
            '--- Stichtag erfassen
            '
            If IsNumeric(str_NN) = False Then
                ' A numeric first part marks a collection scan and skips the date; any other name
                ' needs exactly eight characters read as year, month and day, so 20200131 gives
                ' 2020, 01 and 31. Val turns non-digits into 0, so only the length is enforced
                ' here.
                int_i1 = Len(str_SD)
                If int_i1 = 8 Then
                    str_SDJ = Format(Val(Mid(str_SD, 1, 4)), "0000")
                    str_SDM = Format(Val(Mid(str_SD, 5, 2)), "00")
                    str_SDT = Format(Val(Mid(str_SD, 7, 2)), "00")
                Else
                    MsgBox("Datumsformat im Scan ungültig - 8 Stellen! " &
                           str_ViewP(0) & " " & str_ViewP(4),
                           MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            '
            ' Bilde einlesen
            '
            int_PicG = 0
            ' int_PicG counts the loaded sides and img_Vis is filled from index 1 without gaps, so
            ' a selection of sides a and c puts them at img_Vis(1) and img_Vis(2) while img_Help
            ' keeps them at 1 and 3.
            int_Pic1 = 1
            With FormTZ
                For int_i1 = 1 To 4
                    If System.IO.File.Exists(str_ViewP(int_i1)) Then
                        Dim mFs As New System.IO.FileStream(str_ViewP(int_i1),
                                                            System.IO.FileMode.Open,
                                                            System.IO.FileAccess.Read)
                        img_Help(int_i1) = Image.FromStream(mFs)
                        If int_PicG = 0 Then
                            ' Only the first side found is shown directly in pBX_1_TZ.
                            .pBX_1_TZ.Image = img_Help(int_i1)
                        End If
                        img_Vis(int_PicG + 1) = img_Help(int_i1)
                        mFs.Close()
                        mFs.Dispose()
                        ' Both flag arrays record per side which images were loaded.
                        int_Pic11(int_i1) = 1
                        int_PicP11(int_i1) = 1
                        int_PicG += 1
                    End If
                Next int_i1
                .pBX_1_TZ.Show()
            End With
            '
            ' Bild 1 anzeigen und weitere aktiviern
            '
            Mask_Pic_Blaettern()
            ' Collection scans show side a in PIC_12 and continue in Work_Sammel; the decoded name
            ' fields are not written to the mask on that path.
            If IsNumeric(str_NN) = True Then
                FormTZ.PIC_12.Image = img_Help(1)
                Work_Sammel()
            Else
                With FormTZ
                    ' Trim removes blanks around the decoded parts; the date parts are padded
                    ' again to two and four digits.
                    .tx_1_Name.Text = Trim(str_NN)
                    .tx_1_GebName.Text = Trim(str_GN)
                    .tx_1_Vorname.Text = Trim(str_VN)
                    .tx_1_SDat_TT.Text = Format(Val(str_SDT), "00")
                    .tx_1_SDat_MM.Text = Format(Val(str_SDM), "00")
                    .tx_1_SDat_JJ.Text = Format(Val(str_SDJ), "0000")
                End With
                '
                ' Namensdecodierung gelungen ? - dann defaults Mahnung senden
                '
                TabPosMaskBeleg()
                int_Max_BKZ2 = -1
                DB_Einzel()
                ' A positive int_Find_Dup after DB_Einzel marks a matching record; it is set to 99
                ' before the Dublette calls, so the value 98 tested afterwards can only come from
                ' those calls.
                If int_Find_Dup > 0 Then
                    int_Find_Dup = 99
                    Dublette(b_Wahr)
                    Dublette(b_Falsch)
                    If int_Find_Dup = 98 Then
                        ' Order matters here: Verarb_Pic_Dublette builds its file paths from the
                        ' name and date still in the mask, before Datentausch overwrites them with
                        ' the stored record's values; Bestand_TZ runs both before and after
                        ' DatensatzBeleg_BestKZ.
                        Verarb_Pic_Dublette()
                        Datentausch()
                        Bestand_TZ()
                        DatensatzBeleg_BestKZ()
                        Bestand_TZ()
                        Picture_TZ()
                        FormTZ.txt_11_info.Text = "BestKZ und Scan hinzugefügt"
                        FormTZ.txt_11_info.Visible = True
                    End If
                    Dublette(b_Falsch)
                End If
                Mask_TZ_Zeilen(b_Falsch)
                Blaett_Aktiv(b_Falsch)
                ' In the 98 case OK and Cancel stay hidden and the image comparison mask is shown
                ' instead of the record mask.
                If int_Find_Dup = 98 Then
                    FormTZ.bt_11_OK.Visible = b_Falsch
                    FormTZ.bt_11_Cancel.Visible = b_Falsch
                Else
                    FormTZ.bt_11_OK.Visible = b_Wahr
                    FormTZ.bt_11_Cancel.Visible = b_Wahr
                End If
                If int_Find_Dup = 98 Then
                    Grundmaske(int_Reg_PicDouble)
                    Exit Sub
                Else
                    Grundmaske(int_Reg_Beleg)
                End If
            End If
        End If
    End Sub
    '
    Public Shared Sub PicDateiEndung()
        '
        ' Prüfe auf vierfache Datei aus Scan
        ' Beispiele "..._d.jpg"
        '
        Dim int_i3, int_i4 As Integer
        ' Resolves the side of str_ViewP(0) by taking the file name behind the last backslash and
        ' reading the two characters before the last dot, so Scan_b.png gives 2, while Scan.png
        ' gives 0.
        int_PicInd = 0
        int_i3 = Len(str_ViewP(0))
        int_i4 = int_i3
        Do While int_i4 >= 0
            If Mid(str_ViewP(0), int_i4, 1) = "\" Then
                str_FileName = Mid(str_ViewP(0), int_i4 + 1, int_i3 - int_i4)
                int_i4 = 0
            End If
            int_i4 = int_i4 - 1
        Loop
        Dim str_GO As String
        If str_FileName <> "" Then
            int_i3 = Len(str_FileName)
            For i As Integer = int_i3 To 1 Step -1
                If Mid(str_FileName, i, 1) = "." Then
                    int_i4 = i
                    Exit For
                End If
            Next i
            ' The dot must be at position 3 or later so two characters fit before it; _a.jpg, with
            ' the dot at 3, is the shortest name that matches.
            If int_i4 > 2 Then
                str_GO = Mid(str_FileName, int_i4 - 2, 2)
                If str_GO = "_a" Then int_PicInd = 1
                If str_GO = "_b" Then int_PicInd = 2
                If str_GO = "_c" Then int_PicInd = 3
                If str_GO = "_d" Then int_PicInd = 4
            End If
        End If
        '
    End Sub
    '
    Public Shared Sub Work_Sammel()
        '============================
        '
        '--- Auswahl Sammel2, Einzel, Grundmaske setzen
        ' Diverse Feldvorbelegungen
        ' wenn kein Merkfeld gefüllt ist - dann Kopfdatei.
        '
        int_Men2 = 12
        ' Prepares a new collection: int_Merk_Sammel 0 marks no stored header yet, entry numbering
        ' restarts at 1, the collection mask is shown with paging off, and Sammel_Text supplies
        ' the next collection number.
        int_Merk_Sammel = 0
        int_Samm_lfnr = 1
        '
        FormTZ.Cursor = Cursors.Default
        '
        Grundmaske(int_Reg_Sammel)
        Blaett_Aktiv(b_Falsch)
        '
        Sammel_Text()
        '
    End Sub
    '
    Public Shared Sub Sammel_Text()
        '
        Sammel_Einzel_Frei(False)
        '
        FormTZ.tx_12_Bez.Text = ""
        ' Header entry comes first: the entry fields are locked, the description is emptied and
        ' focused, and the tab order runs description, print, place, button.
        FormTZ.tx_12_Bez.Focus()
        '
        FormTZ.tx_12_Bez.TabIndex = 1
        FormTZ.tx_12_Druck.TabIndex = 3
        FormTZ.tx_12_GOrt.TabIndex = 4
        FormTZ.Bt_12_IO.TabIndex = 5
        '
        Sammel_High()
        ' The next number is one above the highest stored ID; when Sammel_High falls back to 300
        ' the number becomes 301. The label pads to three digits, so 7 shows as 007.
        int_SammelNR = int_Max_ID + 1
        FormTZ.lbl_12_SNr.Text = int_SammelNR.ToString("000")
        '
    End Sub
    '
    Public Shared Sub Sammel_High()
        '
        mySelect.Connection = Con
        ' ExecuteScalar returns DBNull for MAX over an empty table, which CInt cannot convert, so
        ' that case also ends in the Catch branch.
        mySelect.CommandText = "Select MAX(d4_ID) from d4_Sammel"
        myAdapter.SelectCommand = mySelect
        '
        Try
            int_Max_ID = CInt(mySelect.ExecuteScalar())
        Catch ex As Exception
            ' Any failure, including a connection error, yields 300.
            int_Max_ID = 300
        End Try
        '
    End Sub
    '
    Public Shared Sub Sammel_Einzel_Frei(b_OK As Boolean)
        '
        ' Felder sperren
        '
        With FormTZ
            ' Switches the eight entry fields together; the header fields are locked separately by
            ' Sammel_Einzel.
            .tx_12_Name.Enabled = b_OK
            .tx_12_VName.Enabled = b_OK
            .tx_12_Geschlecht.Enabled = b_OK
            .tx_12_SDat_TT.Enabled = b_OK
            .tx_12_SDat_MM.Enabled = b_OK
            .tx_12_SDat_JJ.Enabled = b_OK
            .tx_12_SOrt.Enabled = b_OK
            .tx_12_Bem.Enabled = b_OK
        End With
    End Sub
    '
    Public Shared Sub Sammel_Einzel()
        '
        ' Vorbelegung Felder
        '
        With FormTZ
            ' Locks the header fields, then empties the entry fields and numbers their tab order 1
            ' to 8, starting at the focused name field.
            .tx_12_Bez.Enabled = False
            .tx_12_Druck.Enabled = False
            '--- Adresse
            .tx_12_GOrt.Enabled = False
            '
            .tx_12_Name.Text = ""
            .tx_12_Name.TabIndex = 1
            .tx_12_Name.Focus()
            .tx_12_VName.Text = ""
            .tx_12_VName.TabIndex = 2
            .tx_12_Geschlecht.Text = ""
            .tx_12_Geschlecht.TabIndex = 3
            .tx_12_SDat_TT.Text = ""
            .tx_12_SDat_TT.TabIndex = 4
            .tx_12_SDat_MM.Text = ""
            .tx_12_SDat_MM.TabIndex = 5
            .tx_12_SDat_JJ.Text = ""
            .tx_12_SDat_JJ.TabIndex = 6
            .tx_12_SOrt.Text = ""
            .tx_12_SOrt.TabIndex = 7
            .tx_12_Bem.Text = ""
            .tx_12_Bem.TabIndex = 8
        End With
        '
    End Sub
    '
    Public Shared Sub Sammel_Insert()
        '
        '--- Sammelbezeichnung Eintrag
        '
        With FormTZ
            ' Builds the values part of the insert: the collection number twice and the
            ' description, each in single quotes. Doubling apostrophes keeps a description such as
            ' Haus 'Alt' from ending the SQL string early; it is sent as 'Haus ''Alt'''.
            str_DBD42 = ""
            str_DBD42 = str_DBD42 & "values ('"
            str_DBD42 = str_DBD42 & int_SammelNR.ToString & "'"
            str_DBD42 = str_DBD42 & ", '"
            str_DBD42 = str_DBD42 & int_SammelNR.ToString & "'"
            str_DBD42 = str_DBD42 & ", '"
            str_DBD42 = str_DBD42 & Replace(.tx_12_Bez.Text, "'", "''") & "')"
            '
        End With
        '
        str_Modul = "DB_Sammel_Insert"
        '
        str_DB = str_DBD41 & str_DBD42
        ' The column list comes from str_DBD41 and the table name from tx_Tab(1, 8); after
        ' DB_Execute, int_Merk_Sammel 1 marks the header as stored.
        mySelect.CommandText = "insert into " & tx_Tab(1, 8) & str_DB
        '
        DB_Execute()
        '
        int_Merk_Sammel = 1
        '
        ' DG loeschen
        '
        FormTZ.dgv_Sammel.Rows.Clear()
        '
        ' Form Neuanlage
        '
        Sammel_Einzel_Frei(True)
        ' With the header stored, the grid is emptied and the entry fields are opened and reset
        ' for the first entry.
        Sammel_Einzel()
        '
    End Sub
    '
    Public Shared Sub Sammel_Einzel_Insert()
        '
        ' Datensatz übertragen
        ' Namen usw. übertragen in eigenes Formular
        '
        With FormTZ
            ' Copies the entry into the single record mask before DatensatzBeleg_New is called;
            ' Bem goes to the free text box.
            .tx_1_Name.Text = .tx_12_Name.Text
            .tx_1_Vorname.Text = .tx_12_VName.Text
            .tx_1_Geschlecht.Text = .tx_12_Geschlecht.Text
            .tx_1_SDat_TT.Text = .tx_12_SDat_TT.Text
            .tx_1_SDat_MM.Text = .tx_12_SDat_MM.Text
            .tx_1_SDat_JJ.Text = .tx_12_SDat_JJ.Text
            .tx_1_Druck.Text = .tx_12_Druck.Text
            .tx_1_SOrt.Text = .tx_12_SOrt.Text
            .tx_1_GOrt.Text = .tx_12_GOrt.Text
            .rtx_1_Sonstiges.Text = .tx_12_Bem.Text
        End With
        '
        Dim str_Datum As String
        With FormTZ
            ' The grid date is built from the three parts as typed, without padding, so 5, 03 and
            ' 1950 give 5.03.1950.
            str_Datum = .tx_12_SDat_TT.Text & "." &
                        .tx_12_SDat_MM.Text & "." &
                        .tx_12_SDat_JJ.Text
            ' The running number uses format ##0, so 1 shows as 1, not 001.
            .dgv_Sammel.Rows.Add(int_Samm_lfnr.ToString("##0"),
                                 .tx_12_Name.Text,
                                 .tx_12_VName.Text,
                                 str_Datum,
                                 .tx_12_SOrt.Text)
            '
        End With
        int_Samm_lfnr += 1
        '
        DatensatzBeleg_New()
        ' The entry fields keep their contents here; Sammel_Einzel_Add clears them for the next
        ' entry.
        Grundmaske(int_Reg_Sammel)
        '
    End Sub
    '
    Public Shared Sub Sammel_Einzel_Add()
        '
        Sammel_Einzel_Frei(True)
        ' Reopens and clears the entry fields for the next entry of the same collection; header
        ' and grid stay as they are.
        Sammel_Einzel()
        '
    End Sub
    '
    Public Shared Function DB_Zeichen(str_File As String)
        '
        ' Ersetzung der Hochkommata (') in Dateinamen , da DB-Konflikt / SQL_Syntax
        ' wurde in Beschriftung gesperrt
        '
        Dim str_Old As String = str_File
        ' Replaces every apostrophe in the path with ´ in place through the Mid statement and, if
        ' at least one was found, renames the file by copying it and deleting the original, so
        ' A'B_a.jpg becomes A´B_a.jpg. File.Copy without overwrite throws when the target name
        ' already exists. With no declared return type the result is an Object holding the path.
        Dim int_i1, int_i3 As Integer
        Dim int_i2 As Integer = 0
        int_i3 = Len(str_File)
        For int_i1 = 1 To int_i3
            If Mid(str_File, int_i1, 1) = "'" Then
                Mid(str_File, int_i1, 1) = "´"
                int_i2 = int_i2 + 1
            End If
        Next
        If int_i2 > 0 Then
            System.IO.File.Copy(str_Old, str_File)
            System.IO.File.Delete(str_Old)
        End If
        DB_Zeichen = str_File
    End Function
    '
    Public Shared Sub Datentausch()
        '================================
        '
        ' Daten der gefundenen Dublette in die Maske übernehmen
        '
        With FormTZ
            '
            ' Daten einfügen (allgemein)
            '
            str_ID = vgl_ID
            '
            .tx_1_Name.Text = .lbl_TZD_4_Name.Text
            ' Copies the duplicate's values from the comparison labels into the single record
            ' mask; dates come from the int_ fields, and only the key date is padded to 00 and
            ' 0000.
            .tx_1_NameZ.Text = .lbl_TZD_4_NameZ.Text
            .tx_1_Vorname.Text = .lbl_TZD_4_Vorname.Text
            .tx_1_GebName.Text = .lbl_TZD_4_GebName.Text
            .tx_1_Titel.Text = .lbl_TZD_4_Titel.Text
            .tx_1_Beruf.Text = .lbl_TZD_4_Beruf.Text
            .tx_1_Geschlecht.Text = .lbl_TZD_4_Geschlecht.Text
            .tx_1_GDat_TT.Text = int_G_TT
            .tx_1_GDat_MM.Text = int_G_MM
            .tx_1_GDat_JJ.Text = int_G_JJ
            .tx_1_GOrt.Text = .lbl_TZD_4_GebOrt.Text
            .tx_1_SDat_TT.Text = Format(int_S_TT, "00")
            .tx_1_SDat_MM.Text = Format(int_S_MM, "00")
            .tx_1_SDat_JJ.Text = Format(int_S_JJ, "0000")
            .tx_1_SOrt.Text = .lbl_TZD_4_StOrt.Text
            .tx_1_R1Dat_TT.Text = int_R1D_TT
            .tx_1_R1Dat_MM.Text = int_R1D_MM
            .tx_1_R1Dat_JJ.Text = int_R1D_JJ
            .tx_1_R2Dat_TT.Text = int_R2D_TT
            .tx_1_R2Dat_MM.Text = int_R2D_MM
            .tx_1_R2Dat_JJ.Text = int_R2D_JJ
            .tx_1_R1Text.Text = .lbl_TZD_4_ResText1.Text
            .tx_1_R2Text.Text = .lbl_TZD_4_ResText2.Text
            .rtx_1_Sonstiges.Text = .lbl_TZD_4_Sonst.Text
            .tx_1_Druck.Text = .lbl_TZD_4_Druck.Text

            '
        End With
        '
    End Sub
    '
    Public Shared Sub Verarb_Pic_Dublette()
        '=================================
        '
        ' Aufruf aus Work_Beleg()
        '
        ' Lege Datendateien in Pic-Struktur
        ' Aktiv + Ablage
        '
        ' Voreinstellungen Bilddublette
        '
        ReDim int_Merk_Pic1a(4)
        ' Sets up the stored sides (TZ_Scans, A column) beside the new sides (Work, N column).
        ' ReDim(4) gives zeroed arrays 0 to 4, of which 1 to 4 are used: a marks an existing
        ' stored side, n an existing new side, and ax and nx are read by Bildwechsel to choose
        ' which file survives. int_PicAnz starts at 2 and rises to 3 or 4 when side c or d exists.
        ReDim int_Merk_Pic1n(4)
        ReDim int_Merk_Pic1ax(4)
        ReDim int_Merk_Pic1nx(4)
        int_Merk_PicOK = 0
        int_PicAnz = 2
        '
        ' Erstelle Bilddatei Pfad für Dublette
        '
        str_Dat1_T = Format(Val(FormTZ.tx_1_SDat_TT.Text), "00")
        ' The base name is Surname_[BirthName_]FirstName_YYYYMMDD from the mask, so X, no birth
        ' name, Y and 31.01.2020 give X_Y_20200131, the same pattern Work_Beleg decodes.
        str_Dat1_M = Format(Val(FormTZ.tx_1_SDat_MM.Text), "00")
        str_Dat1_J = Format(Val(FormTZ.tx_1_SDat_JJ.Text), "0000")
        str_Dat1 = str_Dat1_J & str_Dat1_M & str_Dat1_T
        str_PicName = FormTZ.tx_1_Name.Text & "_"
        If FormTZ.tx_1_GebName.Text <> "" Then
            str_PicName = str_PicName & FormTZ.tx_1_GebName.Text & "_"
        End If
        str_PicName = str_PicName & FormTZ.tx_1_Vorname.Text & "_"
        str_PicName = str_PicName & str_Dat1
        str_ViewPath = str_KB01 & "\TZ_Scans\"
        '
        For i As Integer = 1 To 4
            ' Each side's stored path is the TZ_Scans folder plus the base name plus that side's
            ' ending from str_img_End.
            str_ViewP(i) = str_ViewPath & str_PicName & str_img_End(i)
        Next
        Dim int_i1, int_i3, int_i4 As Integer
        '
        ' Lese Pfad Aktiv + Pic und lege Bild bereit
        '
        With FormTZ
            .bt_TZP_InfoA1.Text = ""
            .bt_TZP_InfoA2.Text = ""
            .bt_TZP_InfoA3.Text = ""
            .bt_TZP_InfoA4.Text = ""
            .pbx_TZP_PA1.Image = Nothing
            .pbx_TZP_PA2.Image = Nothing
            .pbx_TZP_PA3.Image = Nothing
            .pbx_TZP_PA4.Image = Nothing
        End With
        '
        For int_i1 = 1 To 4
            '
            If System.IO.File.Exists(str_ViewP(int_i1)) Then
                '
                '--- Bilddatei referenzieren
                '
                str_ViewHelp = str_ViewP(int_i1)
                ' BildInfo loads the file into pbx_Help and fills str_PicInfo; that image is then
                ' reused for the side's box.
                BildInfo()
                '
                '--- Bild in Pic-Box übertragen
                '
                If int_i1 = 1 Then
                    ' A stored side is marked active by default and its new counterpart inactive.
                    FormTZ.pbx_TZP_PA1.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoA1.Text = str_PicInfo
                    '
                    FormTZ.bt_TZP_PA1.BackColor = col_Label_Aktiv
                    FormTZ.bt_TZP_PA1.Text = "Aktiv"
                    FormTZ.bt_TZP_PN1.Text = "InAktiv"
                    FormTZ.bt_TZP_PN1.BackColor = col_Label
                End If
                If int_i1 = 2 Then
                    FormTZ.pbx_TZP_PA2.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoA2.Text = str_PicInfo
                    '
                    FormTZ.bt_TZP_PA2.BackColor = col_Label_Aktiv
                    FormTZ.bt_TZP_PA2.Text = "Aktiv"
                    FormTZ.bt_TZP_PN2.Text = "Inaktiv"
                    FormTZ.bt_TZP_PN2.BackColor = col_Label
                End If
                If int_i1 = 3 Then
                    FormTZ.pbx_TZP_PA3.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoA3.Text = str_PicInfo
                    '
                    FormTZ.bt_TZP_PA3.BackColor = col_Label_Aktiv
                    FormTZ.bt_TZP_PA3.Text = "Aktiv"
                    FormTZ.bt_TZP_PN3.Text = "Inaktiv"
                    FormTZ.bt_TZP_PN3.BackColor = col_Label
                    int_PicAnz = 3
                End If
                If int_i1 = 4 Then
                    FormTZ.pbx_TZP_PA4.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoA4.Text = str_PicInfo
                    '
                    FormTZ.bt_TZP_PA4.BackColor = col_Label_Aktiv
                    FormTZ.bt_TZP_PA4.Text = "Aktiv"
                    FormTZ.bt_TZP_PN4.Text = "Inaktiv"
                    FormTZ.bt_TZP_PN4.BackColor = col_Label
                    int_PicAnz = 4
                End If
                ' Only sides found on disk set a and ax.
                int_Merk_Pic1a(int_i1) = 1
                int_Merk_Pic1ax(int_i1) = 1
            End If
            '
        Next
        '
        ' pbx_TZP_PN1, PN2, PN3, PN4 löschen
        '
        str_ViewPathX = str_KB01 & "\Work\"
        str_ViewW(1) = ""
        str_ViewW(2) = ""
        str_ViewW(3) = ""
        str_ViewW(4) = ""
        ' Derives the Work path per side by searching backwards for a six-character slice equal to
        ' the side ending that str_ViewP was just built with; the match needs str_img_End to be
        ' six characters long, and it yields the Work folder plus the same base name and ending.
        For i01 As Integer = 1 To 4
            If str_ViewP(i01) <> "" Then
                int_i3 = Len(str_ViewP(i01))
                For int_i4 = int_i3 To 0 Step -1
                    If Mid(str_ViewP(i01), int_i4, 6) = str_img_End(i01) Then
                        str_ViewW(i01) = str_ViewPathX & str_PicName & str_img_End(i01)
                        int_i3 = 0
                        Exit For
                    End If
                Next int_i4
            End If
        Next i01
        With FormTZ
            .bt_TZP_InfoN1.Text = ""
            .bt_TZP_InfoN2.Text = ""
            .bt_TZP_InfoN3.Text = ""
            .bt_TZP_InfoN4.Text = ""
            .pbx_TZP_PN1.Image = Nothing
            .pbx_TZP_PN2.Image = Nothing
            .pbx_TZP_PN3.Image = Nothing
            .pbx_TZP_PN4.Image = Nothing
        End With
        For int_i1 = 1 To 4
            '
            If System.IO.File.Exists(str_ViewW(int_i1)) Then
                '
                '--- Bilddatei referenzieren
                '
                str_ViewHelp = str_ViewW(int_i1)
                BildInfo()
                '
                '--- Bild in Pic-Box übertragen
                '
                If int_i1 = 1 Then
                    FormTZ.pbx_TZP_PN1.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoN1.Text = str_PicInfo
                    '
                    If int_Merk_Pic1a(int_i1) = 0 Then
                        ' A new side only becomes active when no stored file exists for that side;
                        ' otherwise the stored one stays active.
                        FormTZ.bt_TZP_PN1.Text = "Aktiv"
                        FormTZ.bt_TZP_PN1.BackColor = col_Label_Aktiv
                        FormTZ.bt_TZP_PA1.Text = "Inaktiv"
                        FormTZ.bt_TZP_PA1.BackColor = col_Label
                    End If
                End If
                If int_i1 = 2 Then
                    FormTZ.pbx_TZP_PN2.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoN2.Text = str_PicInfo
                    '
                    If int_Merk_Pic1a(int_i1) = 0 Then
                        FormTZ.bt_TZP_PN2.Text = "Aktiv"
                        FormTZ.bt_TZP_PN2.BackColor = col_Label_Aktiv
                        FormTZ.bt_TZP_PA2.Text = "Inaktiv"
                        FormTZ.bt_TZP_PA2.BackColor = col_Label
                    End If

                End If
                If int_i1 = 3 Then
                    FormTZ.pbx_TZP_PN3.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoN3.Text = str_PicInfo
                    '
                    If int_Merk_Pic1a(int_i1) = 0 Then
                        FormTZ.bt_TZP_PN3.Text = "Aktiv"
                        FormTZ.bt_TZP_PN3.BackColor = col_Label_Aktiv
                        FormTZ.bt_TZP_PA3.Text = "Inaktiv"
                        FormTZ.bt_TZP_PA3.BackColor = col_Label
                        ' For sides c and d the count grows here only when the side exists in Work
                        ' alone, since a stored side already raised it.
                        If int_PicAnz < 3 Then int_PicAnz = 3
                    End If
                End If
                If int_i1 = 4 Then
                    FormTZ.pbx_TZP_PN4.Image = FormTZ.pbx_Help.Image
                    '
                    FormTZ.bt_TZP_InfoN4.Text = str_PicInfo
                    '
                    If int_Merk_Pic1a(int_i1) = 0 Then
                        FormTZ.bt_TZP_PN4.Text = "Aktiv"
                        FormTZ.bt_TZP_PN4.BackColor = col_Label_Aktiv
                        FormTZ.bt_TZP_PA4.Text = "Inaktiv"
                        FormTZ.bt_TZP_PA4.BackColor = col_Label
                        If int_PicAnz < 4 Then int_PicAnz = 4
                    End If
                End If
                ' With nx 0, the replacing branch of Bildwechsel does not apply to this side.
                int_Merk_Pic1n(int_i1) = 1
                int_Merk_Pic1nx(int_i1) = 0
            End If

            '
        Next
        '
        If int_Merk_Pic1a(1) <> 0 Or
           int_Merk_Pic1a(2) <> 0 Or
           int_Merk_Pic1a(3) <> 0 Or
           int_Merk_Pic1a(4) <> 0 Or
           int_Merk_Pic1n(1) <> 0 Or
           int_Merk_Pic1n(2) <> 0 Or
           int_Merk_Pic1n(3) <> 0 Or
           int_Merk_Pic1n(4) <> 0 Then
            ' The comparison mask is opened only when at least one side exists in either folder.
            MaskPosPic()
            Navigation(str_Men)
            Grundmaske(int_Reg_PicDouble)

        End If
        '
    End Sub
    '
    Public Shared Sub Bildwechsel()
        '=============================
        ' Wenn Aktiv und BestStandort Neu vorhanden
        '      dann lösche Bild aus Work
        '
        For i10 = 1 To 4
            ' Applies the choice per side: stored and new present with ax 1 deletes the Work file;
            ' no stored file but a new one moves the Work file into TZ_Scans under the stored
            ' name; stored and new present with nx 1 deletes the stored file and moves the new one
            ' into its place. As Verarb_Pic_Dublette leaves the flags (ax 1, nx 0 wherever a side
            ' exists), a side present in both folders loses its Work copy.
            If int_Merk_Pic1a(i10) = 1 And
               int_Merk_Pic1n(i10) = 1 And
               int_Merk_Pic1ax(i10) = 1 Then
                System.IO.File.Delete(str_ViewW(i10))
            End If
            '
            ' Wenn Aktiv war 
            '      und BestStandort Aktuell gemeldet
            '      und Aktuell war 
            '      dann wandere Datei aus Work in Aktiv
            '
            If int_Merk_Pic1a(i10) = 0 And
               int_Merk_Pic1n(i10) = 1 Then
                System.IO.File.Move(str_ViewW(i10), str_ViewP(i10))

            End If
            '
            ' Wenn Aktiv und BestStandort AUSWAHL, dann Löschen Aktiv
            ' wandere Datei aus Work in Aktiv
            '
            If int_Merk_Pic1a(i10) = 1 And
               int_Merk_Pic1n(i10) = 1 And
               int_Merk_Pic1nx(i10) = 1 Then
                System.IO.File.Delete(str_ViewP(i10))
                System.IO.File.Move(str_ViewW(i10), str_ViewP(i10))
            End If
        Next i10
    End Sub
    '
    Public Shared Sub BildInfo()
        '
        Dim HRES, VRES, lenght As Integer
        ' Loads str_ViewHelp through a read-only stream into pbx_Help and writes file size and
        ' pixel dimensions to str_PicInfo.
        Dim KB As Double
        With FormTZ
            Dim mFs As New System.IO.FileStream(str_ViewHelp,
                                                System.IO.FileMode.Open,
                                                System.IO.FileAccess.Read)
            .pbx_Help.Image = Image.FromStream(mFs)
            ' These are the image's width and height in pixels.
            HRES = .pbx_Help.Image.Width
            VRES = .pbx_Help.Image.Height
            '
            lenght = My.Computer.FileSystem.GetFileInfo(str_ViewHelp).Length()
            ' Size in KB is bytes / 1024 with at most one decimal: 1536 bytes gives 1.5, with the
            ' current culture's decimal separator, so the text reads like " 1.5 KB  800 * 600
            ' Pixel".
            KB = lenght / 1024
            str_PicInfo = " " & KB.ToString("####.#") & " " & "KB  " & HRES.ToString & " * " & VRES.ToString() & " Pixel"
            '
            mFs.Close()
            mFs.Dispose()
        End With
        '
    End Sub
    '
    Public Shared Sub ScanCheck()
        '============================
        '
        ' Verarbeite Karteikarten scan
        ' Bestand Scan - KK
        ' A. Filepath in str_ViewP(1) / str_ViewW(1)
        ' B. Bestand Namensgliederung
        ' C. Bestandsprüfung struckturelle Voraussetzungen
        '    Filelänge , Untergliederungen
        ' D. Namensdefinition in str_NN, str_GN, str_VN, str_SD
        '    Ungültige Dateien wandern nach Work
        '
        str_ViewPath = str_KB01 & "\TZ_Scans"
        ' Checks every file in TZ_Scans in the order GetFiles returns them. A file moves to Work
        ' when it lacks a side suffix, has too few name parts (unless its first part is numeric),
        ' has a key date that is not eight digits, or has no matching record after DB_Einzel.
        ' int_AnzI13 counts checked files and int_AnzI12 moved ones; only int_AnzI13 is reset
        ' here.
        Dim myDir As New System.IO.DirectoryInfo(str_ViewPath)
        Dim myFiles As System.IO.FileInfo() = myDir.GetFiles()
        Dim int_i1, int_i2, int_i3, int_i4 As Integer
        int_AnzI13 = 0
        str_ViewPathX = ""
        str_ViewPathX = str_KB01 & "\Work\"
        Dim str_GO As String
        Dim m As System.IO.FileInfo
        '
        ' --- Bestand Scan - KK
        '
        For Each m In myFiles
            int_i1 = 0
            int_AnzI13 = int_AnzI13 + 1
            ' Für Datei
            int_i2 = 0
            str_FileName = m.Name
            str_ViewP(1) = str_ViewPath & "\" & str_FileName
            ' These two paths are the source and target Scan_to_Work uses.
            str_ViewW(1) = str_ViewPathX & str_FileName
            '
            LoeschWorkFelder()
            '
            ' B. Bestand Namensgliederung
            '
            If str_FileName <> "" Then
                int_i3 = Len(str_FileName)
                For i As Integer = int_i3 To 1 Step -1
                    If Mid(str_FileName, i, 1) = "." Then
                        int_i4 = i
                        Exit For
                    End If
                Next i
                ' int_i3 becomes the dot position when the dot is not the last character;
                ' subtracting 2 for the suffix leaves the underscore before it in range, so
                ' A_B_20200131_a.jpg has the dot at 15, int_i3 ends at 13, and the fourth
                ' underscore is counted but adds no characters.
                If int_i4 > 0 And int_i4 < int_i3 Then int_i3 = int_i4
                If int_i4 > 2 Then
                    str_GO = Mid(str_FileName, int_i4 - 2, 2)
                    If str_GO = "_a" Or
                       str_GO = "_b" Or
                       str_GO = "_c" Or
                       str_GO = "_d" Then
                        int_i3 = int_i3 - 2
                    Else
                        ' A name without _a to _d before the extension goes to Work at once and
                        ' skips all later checks.
                        Scan_to_Work()
                        int_i2 = 1
                    End If
                End If
                If int_i2 = 0 Then
                    ' Same split as in Work_Beleg: the underscore count selects surname, birth
                    ' name, first name or key date for each character.
                    For int_i4 = 1 To int_i3
                        If Mid(str_FileName, int_i4, 1) = "_" Then int_i1 += 1
                        If Mid(str_FileName, int_i4, 1) <> "_" Then
                            If int_i1 = 0 Then str_NN = str_NN + Mid(str_FileName, int_i4, 1)
                            If int_i1 = 1 Then str_GN = str_GN + Mid(str_FileName, int_i4, 1)
                            If int_i1 = 2 Then str_VN = str_VN + Mid(str_FileName, int_i4, 1)
                            If int_i1 = 3 Then str_SD = str_SD + Mid(str_FileName, int_i4, 1)
                        End If
                    Next int_i4
                    ' Fewer than two underscores mean the name has too few parts, so the file goes
                    ' to Work, unless it is the scan of a collection, named by its number.
                    If int_i1 < 2 Then
                        If Not IsNumeric(str_NN) Then Scan_to_Work()
                        ' A numeric first part with fewer than two underscores stays in TZ_Scans
                        ' but is not checked further.
                        int_i2 = 1
                    End If
                    If str_SD = "" Then
                        str_SD = str_VN
                        str_VN = str_GN
                        str_GN = ""
                    End If
                End If
            End If
            '
            ' Stichtag erfassen
            '
            If int_i2 = 0 Then
                ' The key date must be eight digits; a part made only of zeros becomes empty, so
                ' 00001231 gives an empty year, month 12 and day 31.
                int_i3 = Len(str_SD)
                If int_i3 = 8 Then
                    If IsNumeric(str_SD) = True Then
                        str_SDJ = Mid(str_SD, 1, 4)
                        If str_SDJ = "0000" Then str_SDJ = ""
                        str_SDM = Mid(str_SD, 5, 2)
                        If str_SDM = "00" Then str_SDM = ""
                        str_SDT = Mid(str_SD, 7, 2)
                        If str_SDT = "00" Then str_SDT = ""
                    Else
                        Scan_to_Work()
                        int_i2 = 1
                    End If
                Else
                    Scan_to_Work()
                    int_i2 = 1
                End If
            End If
            '
            ' Berechtigung zur Verarbeitung im Sinne On
            ' Datei geändert nach - Work
            '
            If int_i2 = 0 Then
                ' Only fully decoded names reach DB_Einzel; int_Find_Dup 0 means no matching
                ' record, so the scan goes to Work.
                DB_Einzel()
                If int_Find_Dup = 0 Then
                    Scan_to_Work()
                End If
            End If
            ' The status shows checked and moved counts, such as Anz Korr: 40/3, refreshed after
            ' each file.
            FormTZ.Stat_AnzSel.Text = "Anz Korr: " & int_AnzI13.ToString() & "/" & int_AnzI12.ToString()
            FormTZ.Show()
            '
        Next m
        '
    End Sub
    '
    Public Shared Sub Scan_to_Work()
        '==========================
        '
        System.IO.File.Move(str_ViewP(1), str_ViewW(1))
        ' Moves the current file from TZ_Scans to Work under the same name and counts it;
        ' File.Move throws when a file of that name already exists in Work.
        int_AnzI12 = int_AnzI12 + 1
    End Sub
    '
    Public Shared Sub Pic_Delete()
        '=========================
        System.IO.File.Delete(str_ViewP(1))
        '
    End Sub
    '


End Class
