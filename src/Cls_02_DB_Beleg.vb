''' <summary>
''' Shared routines that read, write and select records of the main table through the shared command
''' mySelect, adapter myAdapter and dataset myDataSet, all named through tx_Tab. The selection
''' routines build a where clause, check it with GetNumberOfRecordsTyp, collect the matching record
''' IDs into temp_ID or tmx_ID and finally call DB_Tab_All. DB_Tab_All calls DB_Tab_First when
''' int_Merk_First is 0, which fills myDataSet and wraps it in myDataView. Insert, update and delete
''' only assemble SQL text and hand it to DB_Execute after setting str_Modul. State passes through
''' shared globals: the int_Merk_* flags, str_Where1, str_Search2, str_ID and the FormTZ controls.
''' GridSpalten needs myDataView to exist, so DB_Tab_First must already have run.
''' </summary>
Class Cls_02_DB_Beleg

    ''' <summary>
    ''' Looks for another record with the same surname and, where given, birth name, first name and
    ''' birth or death date parts, and shows the first one found in the TZD labels unless it is the
    ''' record being edited.
    ''' </summary>
    Public Shared Sub DB_Einzel()
        ' Every date part is reset first, so a null column shows as zero rather than a leftover
        ' from the previous call; with all three parts null the label reads "00.00.0000".
        int_G_TT = 0
        int_G_MM = 0
        int_G_JJ = 0
        int_S_TT = 0
        int_S_MM = 0
        int_S_JJ = 0
        int_R1D_TT = 0
        int_R1D_MM = 0
        int_R1D_JJ = 0
        int_R2D_TT = 0
        int_R2D_MM = 0
        int_R2D_JJ = 0
        int_Samm_Pic = 0
        Dim dataReader As OleDb.OleDbDataReader
        ' Single quotes are doubled to stay inside the SQL literal, so O'Neil becomes O''Neil; the
        ' surname is always in the filter, and an empty str_NN gives t4_Name = ''.
        Dim str_Where1 As Object = " where t4_Name = '" + Replace(str_NN, "'", "''") + "'"
        If str_GN <> "" Then str_Where1 += " and t4_GebName = '" + Replace(str_GN, "'", "''") + "'"
        If str_VN <> "" Then str_Where1 += " and t4_Vorname = '" + Replace(str_VN, "'", "''") + "'"
        ' Date parts go through Val and CLng and are appended unquoted, so "07" gives 7, "12a"
        ' gives 12 and text without leading digits gives 0.
        If str_SDT <> "" Then str_Where1 += " and t4_SDat_TT = " + CLng(Val(str_SDT)).ToString
        If str_SDM <> "" Then str_Where1 += " and t4_SDat_MM = " + CLng(Val(str_SDM)).ToString
        If str_SDJ <> "" Then str_Where1 += " and t4_SDat_JJ = " + CLng(Val(str_SDJ)).ToString
        If str_GDT <> "" Then str_Where1 += " and t4_GDat_TT = " + CLng(Val(str_GDT)).ToString
        If str_GDM <> "" Then str_Where1 += " and t4_GDat_MM = " + CLng(Val(str_GDM)).ToString
        If str_GDJ <> "" Then str_Where1 += " and t4_GDat_JJ = " + CLng(Val(str_GDJ)).ToString
        ' int_Find_Dup keeps the value GetNumberOfRecordsTyp returns for this filter, and a result
        ' of 0 ends the routine before any reader is opened.
        int_Find_Dup = GetNumberOfRecordsTyp(Con, tx_Tab(1, 1), str_Where1)
        If int_Find_Dup = 0 Then Exit Sub
        ' With int_MenNr = 6 only int_Find_Dup is produced and the labels are left untouched.
        If int_MenNr = 6 Then Exit Sub
        mySelect.CommandText = "Select * from " & tx_Tab(1, 1) & str_Where1
        dataReader = mySelect.ExecuteReader
        ' Only the first matching row is examined.
        dataReader.Read()
        Clear_TZD_Out()

        With FormTZ
            ' vgl_ID keeps its previous value when t4_ID is null.
            myNull = IsDBNull(dataReader("t4_ID"))
            If myNull = False Then vgl_ID = dataReader("t4_ID")
            ' If the first match is the record currently open (str_ID), nothing is shown. The
            ' reader must be closed here because this exit skips the Close at the end. A second
            ' match with another ID is not looked at in this case.
            If vgl_ID = CDbl(str_ID) Then
                dataReader.Close()
                Exit Sub
            End If

            myNull = IsDBNull(dataReader("t4_Name"))
            If myNull = False Then .lbl_TZD_4_Name.Text = dataReader("t4_Name")
            myNull = IsDBNull(dataReader("t4_NameZusatz"))
        If myNull = False Then .lbl_TZD_4_NameZ.Text = dataReader("t4_NameZusatz")
        myNull = IsDBNull(dataReader("t4_Vorname"))
        If myNull = False Then .lbl_TZD_4_Vorname.Text = dataReader("t4_Vorname")
        myNull = IsDBNull(dataReader("t4_GebName"))
        If myNull = False Then .lbl_TZD_4_GebName.Text = dataReader("t4_GebName")
        myNull = IsDBNull(dataReader("t4_Titel"))
        If myNull = False Then .lbl_TZD_4_Titel.Text = dataReader("t4_Titel")
        myNull = IsDBNull(dataReader("t4_Beruf"))
        If myNull = False Then .lbl_TZD_4_Beruf.Text = dataReader("t4_Beruf")
        myNull = IsDBNull(dataReader("t4_Geschlecht"))
        If myNull = False Then .lbl_TZD_4_Geschlecht.Text = dataReader("t4_Geschlecht")
        myNull = IsDBNull(dataReader("t4_GDat_TT"))
        If myNull = False Then int_G_TT = dataReader("t4_GDat_TT")
        myNull = IsDBNull(dataReader("t4_GDat_MM"))
        If myNull = False Then int_G_MM = dataReader("t4_GDat_MM")
        myNull = IsDBNull(dataReader("t4_GDat_JJ"))
        If myNull = False Then int_G_JJ = dataReader("t4_GDat_JJ")
        ' Example: parts 5, 3 and 1890 display as "05.03.1890".
        .lbl_TZD_4_GebDat.Text = int_G_TT.ToString("00") & "." & int_G_MM.ToString("00") & "." & int_G_JJ.ToString("0000")
        myNull = IsDBNull(dataReader("t4_GebOrt"))
        If myNull = False Then .lbl_TZD_4_GebOrt.Text = dataReader("t4_GebOrt")
        myNull = IsDBNull(dataReader("t4_SDat_TT"))
        If myNull = False Then int_S_TT = dataReader("t4_SDat_TT")
        myNull = IsDBNull(dataReader("t4_SDat_MM"))
        If myNull = False Then int_S_MM = dataReader("t4_SDat_MM")
        myNull = IsDBNull(dataReader("t4_SDat_JJ"))
        If myNull = False Then int_S_JJ = dataReader("t4_SDat_JJ")
        .lbl_TZD_4_StDat.Text = int_S_TT.ToString("00") & "." & int_S_MM.ToString("00") & "." & int_S_JJ.ToString("0000")
        myNull = IsDBNull(dataReader("t4_SterbOrt"))
        If myNull = False Then .lbl_TZD_4_StOrt.Text = dataReader("t4_SterbOrt")
        myNull = IsDBNull(dataReader("t4_R1Dat_TT"))
        If myNull = False Then int_R1D_TT = dataReader("t4_R1Dat_TT")
        myNull = IsDBNull(dataReader("t4_R1Dat_MM"))
        If myNull = False Then int_R1D_MM = dataReader("t4_R1Dat_MM")
        myNull = IsDBNull(dataReader("t4_R1Dat_JJ"))
        If myNull = False Then int_R1D_JJ = dataReader("t4_R1Dat_JJ")
        .lbl_TZD_4_R1Dat.Text = int_R1D_TT.ToString("00") & "." & int_R1D_MM.ToString("00") & "." & int_R1D_JJ.ToString("0000")
        myNull = IsDBNull(dataReader("t4_R2Dat_TT"))
        If myNull = False Then int_R2D_TT = dataReader("t4_R2Dat_TT")
        myNull = IsDBNull(dataReader("t4_R2Dat_MM"))
        If myNull = False Then int_R2D_MM = dataReader("t4_R2Dat_MM")
        myNull = IsDBNull(dataReader("t4_R2Dat_JJ"))
        If myNull = False Then int_R2D_JJ = dataReader("t4_R2Dat_JJ")
        .lbl_TZD_4_R2Dat.Text = int_R2D_TT.ToString("00") & "." & int_R2D_MM.ToString("00") & "." & int_R2D_JJ.ToString("0000")
        myNull = IsDBNull(dataReader("t4_R1_Text"))
        If myNull = False Then .lbl_TZD_4_ResText1.Text = dataReader("t4_R1_Text")
        myNull = IsDBNull(dataReader("t4_R2_Text"))
        If myNull = False Then .lbl_TZD_4_ResText2.Text = dataReader("t4_R2_Text")
        myNull = IsDBNull(dataReader("t4_Sonstiges"))
        If myNull = False Then .lbl_TZD_4_Sonst.Text = dataReader("t4_Sonstiges")
        myNull = IsDBNull(dataReader("t4_Druckhaus"))
        If myNull = False Then .lbl_TZD_4_Druck.Text = dataReader("t4_Druckhaus")
        myNull = IsDBNull(dataReader("t4_Sammel"))
        ' Val turns the stored t4_Sammel value into a number, and int_Samm_Pic stays 0 when the
        ' column is null.
        If myNull = False Then int_Samm_Pic = Val(dataReader("t4_Sammel"))

        End With
        dataReader.Close()
    End Sub

    ''' <summary>
    ''' Reads the highest t4_ID into int_Max_ID; for IDs 3, 8 and 15 it is 15. On an empty table MAX
    ''' returns DBNull, CInt throws, and the Catch sets 0, as it does for any other failure.
    ''' </summary>
    Public Shared Sub DB_Beleg_High()
        mySelect.CommandText = "Select MAX(t4_ID) from " & tx_Tab(1, 1)
        myAdapter.SelectCommand = mySelect
        Try
            int_Max_ID = CInt(mySelect.ExecuteScalar)
        Catch ex As Exception
            int_Max_ID = 0
        End Try
    End Sub

    ''' <summary>
    ''' The insert statement is the table name followed directly by str_DBTZ41 and str_DBTZ42, so
    ''' together they must start with a space and supply the column list and the values.
    ''' </summary>
    Public Shared Sub DB_Beleg_Insert()
        str_Modul = "DB_Beleg_Insert"
        ' int_DB_Fehler is reset here only, not in the update or delete routines.
        int_DB_Fehler = 0
        str_DB = str_DBTZ41 + str_DBTZ42
        mySelect.CommandText = "insert into " & tx_Tab(1, 1) & str_DB
        DB_Execute()
    End Sub

    Public Shared Sub DB_Beleg_Update()
        str_Modul = "DB_Beleg_Update"
        ' str_UString supplies the "column = value" pairs and must end with a space, because
        ' "where" follows it directly, as in "t4_Name = 'X' where t4_ID = 42".
        mySelect.CommandText = "update " & tx_Tab(1, 1) & " set " & str_UString + "where t4_ID = " + str_ID
        DB_Execute()
    End Sub

    Public Shared Sub DB_Beleg_Delete()
        str_Modul = "DB_Beleg_Delete"
        ' Removes the record whose t4_ID equals str_ID; str_ID is appended unquoted, so it must be
        ' numeric text.
        mySelect.CommandText = "delete * from " & tx_Tab(1, 1) & " where t4_ID = " & str_ID
        DB_Execute()
    End Sub

    ''' <summary>
    ''' DB_Tab_First reloads the data only when int_Merk_First is 0, so the selection routines reset
    ''' that flag before calling here; DB_Grid_View then runs on whatever data is loaded.
    ''' </summary>
    Public Shared Sub DB_Tab_All()
        If int_Merk_First = 0 Then DB_Tab_First()
        DB_Grid_View()
        int_Merk_Tab = 1 'anders als in PmView -> Merk_DB in Formload
    End Sub

    ''' <summary>
    ''' Reloads the grid data from tx_Tab(int_TabInd, 1), or from tx_Tab(int_TabInd, 3) while a
    ''' selection is active; column 6 of tx_Tab gives the order-by column and column 7 the sort
    ''' label.
    ''' </summary>
    Public Shared Sub DB_Tab_First()
        int_PosS = 0
        i_Tab = int_TabInd
        i_Tab2 = 1
        str_Order = " order by " & tx_Tab(int_TabInd, 6)
        ' Table 3 holds the rows a selection copied over, so the filter is already applied;
        ' int_Merk_Where is cleared so str_Where1 is not added a second time.
        If int_Merk_Sel = 1 Then
            i_Tab2 = 3
            int_Merk_Where = 0
        End If
        myDataSet.Clear()
        mySelect.CommandText = "select * from " & tx_Tab(i_Tab, i_Tab2)
        ' With int_Merk_Where = 1 the caller's str_Where1 narrows the rows, and the status bar
        ' shows the value GetNumberOfRecordsTyp returns for it.
        If int_Merk_Where = 1 Then  'oder neu selektiert
            mySelect.CommandText += str_Where1
            NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(i_Tab, i_Tab2), str_Where1)
            FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString
        Else

        End If
        ' The client filter str_Where_Md applies only when str_Where1 is not used, since both are
        ' complete where clauses and cannot be chained.
        If int_Merk_Where <> 1 And str_Where_Md <> "" Then mySelect.CommandText += str_Where_Md
        mySelect.CommandText += str_Order
        str_Sort = tx_Tab(i_Tab, 7)
        str_Direction = 1
        FormTZ.Stat_Sort.Text = "Sort: " + str_Sort + "  " + str_PUp
        FormTZ.dgv.ClearSelection()

        myAdapter.SelectCommand = mySelect
        ' The DataTable is named after the source table, and the DataView and BindingContext read
        ' the row count and position from that same table.
        myAdapter.Fill(myDataSet, tx_Tab(i_Tab, i_Tab2))
        myDataView = New DataView(myDataSet.Tables(tx_Tab(i_Tab, i_Tab2)))
        int_MaxPos = FormTZ.BindingContext(myDataView).Count
        int_Pos = FormTZ.BindingContext(myDataView).Position
        ' Setting the flag to 1 makes later DB_Tab_All calls skip the reload until a selection
        ' routine resets it.
        int_Merk_First = 1
    End Sub
    ''' <summary>
    ''' Selects records in one of two modes. With int_Merk_Num = 0 it does a LIKE search on
    ''' s1_Search in the search table, tx_Tab column 2. Otherwise it does an exact t4_ID match in
    ''' the main table.
    ''' </summary>
    Public Shared Sub DB_Sel_All()
        Dim dataReader As OleDb.OleDbDataReader
        If int_Merk_Num = 0 Then
            str_Where = " where s1_Search like '"
            If str_Where_Md <> "" Then str_Where = " where s1_Mandant = " & int_MdNr.ToString & " and s1_Search like '"
            str_Order = " order by s1_F_ID"
            FormTZ.Stat_Sort.Text = "Sort: ID"
            ' The pattern is used as typed with no wildcards added: "Mül%" matches names that
            ' start with Mül, while "Müller" matches only exactly "Müller". The closing quote is
            ' appended here.
            str_Search2 = Replace(str_Search1, "'", "''") & "'"
            i_Tab2 = 2
        Else
            str_Where = " where t4_ID = "    'neu 4.0.1
            If str_Where_Md <> "" Then str_Where = " where t4_Mandant = " & int_MdNr.ToString & " and t4_ID = "
            str_Order = " order by T4_ID"
            FormTZ.Stat_Sort.Text = "Sort: ID"
            ' Example: "42" gives " where t4_ID = 42", and non-numeric input gives t4_ID = 0.
            str_Search2 = CLng(Val(str_Search1)).ToString
            i_Tab2 = 1
        End If
        myDataSet.Clear()

        FormTZ.dgv.ClearSelection()

        ' Without an active selection flag the routine only reloads the grid.
        If int_Merk_Sel <> 0 Then
            mySelect.CommandText = "select count(*) from " & tx_Tab(int_TabInd, i_Tab2) & str_Where + str_Search2
            NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(int_TabInd, i_Tab2), str_Where + str_Search2)
            FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString
            ' When nothing matches, all selection flags are reset, the search text and button
            ' image are restored, and int_Total_Error = 1 tells the caller that the search failed.
            If NumRecords = 0 Then
                MsgBox("Keine Treffer!")
                int_Total_Error = 1
                int_Merk_Sel = 0
                int_Merk_Where = 0
                int_Merk_First = 0
                int_Merk_bt_Search2 = 0
                FormTZ.tx_0_SName.Text = ""
                FormTZ.bt_0_Search2.Image = img_search
                Exit Sub
            End If
            ' ReDim gives rows 0 to NumRecords and columns 0 to 5: column 0 holds the record ID,
            ' and columns 1 to 5 are flags set to 1 per r_Aussch value, so r_Aussch must lie
            ' between 1 and 5.
            ReDim temp_ID(NumRecords, 5)
            mySelect.CommandText = "select * from " & tx_Tab(int_TabInd, i_Tab2) & str_Where + str_Search2 + str_Order
            dataReader = mySelect.ExecuteReader()
            Dim rec As Integer = 0
            Dim r_ID, r_T_ID, r_Aussch As Integer
            Dim r_Feld As String
            ' Adjacent rows with the same record ID merge into one temp_ID row, so grouping
            ' depends on the sort order. Example: IDs 7, 7, 9 with r_Aussch 1, 3, 2 give row 0 = 7
            ' with flags 1 and 3, row 1 = 9 with flag 2, and rec = 2.
            Do While dataReader.Read()
                r_ID = dataReader.Item(0)
                r_T_ID = dataReader.Item(1)
                r_Feld = dataReader.Item(2)
                If int_Merk_Num = 0 Then
                    r_T_ID = dataReader.Item(3)
                    r_Aussch = dataReader.Item(4)
                Else
                    ' In ID mode the record ID itself is the key, and flag column 1 is set.
                    r_T_ID = r_ID
                    r_Aussch = 1
                End If
                If rec = 0 Then
                    temp_ID(rec, 0) = r_T_ID
                    temp_ID(rec, r_Aussch) = 1
                    rec += 1
                Else
                    If r_T_ID = temp_ID(rec - 1, 0) Then
                        temp_ID(rec - 1, r_Aussch) = 1
                    Else
                        temp_ID(rec, 0) = r_T_ID
                        temp_ID(rec, r_Aussch) = 1
                        rec += 1
                    End If
                End If
            Loop
            dataReader.Close()
            ' dbl_Tmp is the highest filled index, rec - 1 (1 in the example above), and the
            ' status bar shows the number of distinct records rather than the number of rows read.
            dbl_Tmp = rec - 1
            FormTZ.Stat_AnzSel.Text = "Selektiert: " + rec.ToString
            BuildWork_TZ()
            int_Merk_Sel = 1
        End If
        ' Resetting int_Merk_First forces DB_Tab_All to reload through DB_Tab_First.
        int_Merk_First = 0
        DB_Tab_All()
    End Sub
   ''' <summary>
   ''' Loads record int_Num into the edit fields. The fields are cleared only inside the loop, so if
   ''' no row exists they keep their earlier contents. Stat_ID shows str_ID, not int_Num.
   ''' </summary>
   Public Shared Sub DB_Read_Num(int_Num As Long)
        int_FGdat = 0
        int_FSdat = 0
        str_OldD1 = ""
        str_OldM1 = ""
        str_OldY1 = ""
        str_OldD2 = ""
        str_OldM2 = ""
        str_OldY2 = ""
        mySelect.CommandText = "select * from t4_Beleg_TZ where t4_ID = " & int_Num
        Dim dataReader As OleDb.OleDbDataReader = mySelect.ExecuteReader()
        Dim int_Res As Integer

        Do While dataReader.Read()

            With FormTZ
                .tx_1_Name.Text = ""
                .tx_1_NameZ.Text = ""
                .tx_1_Vorname.Text = ""
                .tx_1_GebName.Text = ""
                .tx_1_Titel.Text = ""
                .tx_1_Beruf.Text = ""
                .tx_1_Geschlecht.Text = ""
                .tx_1_GDat_TT.Text = ""
                .tx_1_GDat_MM.Text = ""
                .tx_1_GDat_JJ.Text = ""
                .tx_1_GOrt.Text = ""
                .tx_1_SDat_TT.Text = ""
                .tx_1_SDat_MM.Text = ""
                .tx_1_SDat_JJ.Text = ""
                .tx_1_SOrt.Text = ""
                .rtx_1_Sonstiges.Text = ""
                .tx_1_Druck.Text = ""
               .Stat_ID.Text = "ID: " & str_ID

                myNull = IsDBNull(dataReader("t4_Name"))
                If myNull = False Then .tx_1_Name.Text = dataReader("t4_Name")
                myNull = IsDBNull(dataReader("t4_NameZusatz"))
                If myNull = False Then .tx_1_NameZ.Text = dataReader("t4_NameZusatz")
                myNull = IsDBNull(dataReader("t4_Vorname"))
                If myNull = False Then .tx_1_Vorname.Text = dataReader("t4_Vorname")
                myNull = IsDBNull(dataReader("t4_GebName"))
                If myNull = False Then .tx_1_GebName.Text = dataReader("t4_GebName")
                myNull = IsDBNull(dataReader("t4_Titel"))
                If myNull = False Then .tx_1_Titel.Text = dataReader("t4_Titel")
                myNull = IsDBNull(dataReader("t4_Beruf"))
                If myNull = False Then .tx_1_Beruf.Text = dataReader("t4_Beruf")
                myNull = IsDBNull(dataReader("t4_Geschlecht"))
                If myNull = False Then .tx_1_Geschlecht.Text = dataReader("t4_Geschlecht")
                myNull = IsDBNull(dataReader("t4_GDat_TT"))
                If myNull = False Then
                    ' Val then formatting pads the parts: day 3 becomes "03" and year 812 becomes
                    ' "0812"; the padded text is copied into str_Old* for later comparison.
                    int_Res = Val(dataReader("t4_GDat_TT"))
                    .tx_1_GDat_TT.Text = int_Res.ToString("00")
                    str_OldD1 = .tx_1_GDat_TT.Text
                End If
                myNull = IsDBNull(dataReader("t4_GDat_MM"))
                If myNull = False Then
                    int_Res = Val(dataReader("t4_GDat_MM"))
                    .tx_1_GDat_MM.Text = int_Res.ToString("00")
                    str_OldM1 = .tx_1_GDat_MM.Text
                End If
                myNull = IsDBNull(dataReader("t4_GDat_JJ"))
                If myNull = False Then
                    int_Res = Val(dataReader("t4_GDat_JJ"))
                    .tx_1_GDat_JJ.Text = int_Res.ToString("0000")
                    str_OldY1 = .tx_1_GDat_JJ.Text
                End If 'kopieren notwendige
                ' int_FGdat becomes 1 only when all three birth parts are non-null; day 05, month
                ' 03 and a null year leave it at 0.
                If str_OldD1 <> "" And str_OldM1 <> "" And str_OldY1 <> "" Then int_FGdat = 1 'satz hat Geburtsdatum!!!
                myNull = IsDBNull(dataReader("t4_GebOrt"))
                If myNull = False Then .tx_1_GOrt.Text = dataReader("t4_GebOrt")
                myNull = IsDBNull(dataReader("t4_SDat_TT"))
                If myNull = False Then
                    int_Res = Val(dataReader("t4_SDat_TT"))
                    .tx_1_SDat_TT.Text = int_Res.ToString("00")
                    str_OldD2 = .tx_1_SDat_TT.Text
                End If
                myNull = IsDBNull(dataReader("t4_SDat_MM"))
                If myNull = False Then
                    int_Res = Val(dataReader("t4_SDat_MM"))
                    .tx_1_SDat_MM.Text = int_Res.ToString("00")
                    str_OldM2 = .tx_1_SDat_MM.Text
                End If
                myNull = IsDBNull(dataReader("t4_SDat_JJ"))
                If myNull = False Then
                    int_Res = Val(dataReader("t4_SDat_JJ"))
                    .tx_1_SDat_JJ.Text = int_Res.ToString("0000")
                    str_OldY2 = .tx_1_SDat_JJ.Text
                End If

                If str_OldD2 <> "" And str_OldM2 <> "" And str_OldY2 <> "" Then int_FSdat = 1
                myNull = IsDBNull(dataReader("t4_SterbOrt"))
                If myNull = False Then .tx_1_SOrt.Text = dataReader("t4_SterbOrt")
                myNull = IsDBNull(dataReader("t4_Sonstiges"))
                If myNull = False Then .rtx_1_Sonstiges.Text = dataReader("t4_Sonstiges")
                myNull = IsDBNull(dataReader("t4_Druckhaus"))
                If myNull = False Then .tx_1_Druck.Text = dataReader("t4_Druckhaus")
            End With
        Loop
        dataReader.Close()
        ' These run after the reader is closed and run even when no row was found.
        Altersermittlung()
        Cls_20_View_Beleg.Bestand_TZ
        Cls_20_View_Beleg.Picture_TZ
    End Sub

    ''' <summary>
    ''' Copies every main-table record linked through tx_Tab column 5 into the table in column 3,
    ''' which DB_Tab_First then shows. The count and select use str_Where1, which the caller must
    ''' have set. str_Where, str_Order and str_Search2 are only assigned here.
    ''' </summary>
    Public Shared Sub DB_Sel_BestKZ()
        str_Where = " where r4_FK_b4 like '"
        str_Order = " order by r4_FK_t4"
        FormTZ.Stat_Sort.Text = "Sort: ID"
        str_Search2 = Replace(str_Search1, "'", "''") & "'"

        myDataSet.Clear()
        FormTZ.dgv.ClearSelection()
        If int_Merk_Sel <> 0 Then
            mySelect.CommandText = "select count(*) from " & tx_Tab(int_TabInd, 5) & str_Where1
            NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(int_TabInd, 5), str_Where1)
            FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString
            If NumRecords = 0 Then
                MsgBox("Keine Treffer!")
                int_Total_Error = 1
                int_Merk_Sel = 0
                int_Merk_Where = 0
                int_Merk_bt_Search1 = 0
                int_Merk_First = 0
                Exit Sub
            End If
            ReDim tmx_ID(NumRecords)
            mySelect.CommandText = "select * from " & tx_Tab(int_TabInd, 5) & str_Where1
            Dim dataReader As OleDb.OleDbDataReader = mySelect.ExecuteReader
            Dim rec As Integer = 0
            Dim r_ID, r_T_ID, r_Feld As Integer
            Do While dataReader.Read()
                r_ID = dataReader.Item(0)
                ' The second column of each link row is the main-table record ID, which is
                ' collected in tmx_ID.
                r_T_ID = dataReader.Item(1)        'beleg ID als work-Schl
                r_Feld = dataReader.Item(2)
                tmx_ID(rec) = r_T_ID
                rec += 1
            Loop
            dataReader.Close()
            dbl_Tmp = rec - 1
            str_Modul = "DB_Sel_BestKZ"
            ' Table 3 is emptied first so it holds only this selection.
            mySelect.CommandText = "delete * from " & tx_Tab(int_TabInd, 3)
            DB_Execute()

            str_Modul = "DB_Sel_BestKZ"
            ' One insert runs per collected ID, so an ID listed in several link rows is copied
            ' once for each of those rows.
            For rec = 0 To dbl_Tmp
                mySelect.CommandText = "insert into " & tx_Tab(int_TabInd, 3) & " select * from " & tx_Tab(int_TabInd, 1) & " where t4_ID = " & tmx_ID(rec).ToString
                DB_Execute()
            Next

            int_Merk_Sel = 1
        End If
        int_Merk_First = 0
        DB_Tab_All()
     End Sub

    ''' <summary>
    ''' Filters the main table by str_Where1 followed by str_Search2, which together must form a
    ''' complete clause. The matching IDs are put in temp_ID column 0, and the filter group box is
    ''' coloured as active.
    ''' </summary>
    Public Shared Sub DB_Sel_Filter()

        myDataSet.Clear()
        FormTZ.dgv.ClearSelection()
        mySelect.CommandText = "select count(*) from " & tx_Tab(int_TabInd, 1) & str_Where1 & str_Search2
        NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(int_TabInd, 1), str_Where1 + str_Search2)
        FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString
        If NumRecords = 0 Then
            MsgBox("Keine Treffer!")
            int_Total_Error = 1
            int_Merk_Sel = 0
            int_Merk_Where = 0
            int_Merk_First = 0
            int_Merk_bt_Search3 = 0
            FormTZ.tx_0_SName.Text = ""
            FormTZ.bt_0_Search2.Image = img_search
            Exit Sub
        End If
        ReDim temp_ID(NumRecords, 5)
        mySelect.CommandText = "select * from " & tx_Tab(int_TabInd, 1) & str_Where1 & str_Search2 + str_Order
        Dim dataReader As OleDb.OleDbDataReader = mySelect.ExecuteReader
        Dim rec As Integer = 0
        Dim r_ID As Integer
        NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(int_TabInd, 1), str_Where1 + str_Search2)
        FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString

        Do While dataReader.Read()
            r_ID = dataReader.Item(0)
            'beleg ID als work-Schl
            temp_ID(rec, 0) = r_ID
            rec = rec + 1
        Loop
        dataReader.Close()
        dbl_Tmp = rec - 1

        BuildWork_TZ()
        FormTZ.gbx_Filter.BackColor = col_Label_Aktiv
        int_Merk_Sel = 1
        int_Merk_First = 0
        DB_Tab_All()
    End Sub

    ''' <summary>
    ''' Selects records with implausible dates. SQL AND binds tighter than OR, so a record matches
    ''' when the birth year is after a non-zero death year, or when the death year exceeds a
    ''' non-zero birth year by more than 110.
    ''' </summary>
    Public Shared Sub DB_Sel_Fehler()
        ' Both are cleared so the count and select do not inherit a search term or sort order from
        ' an earlier selection.
        str_Search2 = ""
        str_Order = ""
        ' Example: birth 1950 with death 1940 matches the first test, and birth 1800 with death
        ' 1915 matches the second because 1915 > 1910; a birth year of 0 never triggers the second
        ' test.
        str_Where1 = " where t4_GDat_JJ > t4_SDat_JJ and t4_SDat_JJ > 0 or " &
                     "t4_SDat_JJ > (t4_GDat_JJ + 110) and t4_GDat_JJ > 0"
        i_Tab = 1
        i_Tab2 = 1
        myDataSet.Clear()
        FormTZ.dgv.ClearSelection()
        mySelect.CommandText = "select count(*) from " & tx_Tab(int_TabInd, 1) & str_Where1
        NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(int_TabInd, 1), str_Where1 + str_Search2)
        FormTZ.Stat_AnzSel.Text = "Selektiert: " + NumRecords.ToString
        If NumRecords = 0 Then
            MsgBox("Keine Treffer!")
            int_Total_Error = 1
            int_Merk_Sel = 0
            int_Merk_Where = 0
            int_Merk_First = 0


            Exit Sub
        End If
        ' As in DB_Sel_Filter, only column 0 of temp_ID is filled with each matching ID.
        ReDim temp_ID(NumRecords, 5)
        mySelect.CommandText = "select * from " & tx_Tab(int_TabInd, 1) & str_Where1
        Dim dataReader As OleDb.OleDbDataReader = mySelect.ExecuteReader()
        Dim rec As Integer = 0
        Dim r_ID As Integer
        Do While dataReader.Read()
            r_ID = dataReader.Item(0)
            ' beleg ID als work-Schl
            temp_ID(rec, 0) = r_ID
            rec = rec + 1
        Loop
        dataReader.Close()
        dbl_Tmp = rec - 1
        BuildWork_TZ()
        int_Merk_Sel = 1
        int_Merk_First = 0
        DB_Tab_All()
     End Sub
    ''' <summary>
    ''' Sorts myDataView by tx_Tab column 6, so DB_Tab_First must have created it. Every grid column
    ''' from index 1 up is hidden (column 0 is left as it is), and then exactly 13 columns are shown
    ''' again in display positions 1 to 13.
    ''' </summary>
    Public Shared Sub GridSpalten()
        Dim i_Tab2, i_Max As Integer
        int_AnzDBX = int_AnzDB1
        int_AnzDBX = int_AnzDBX + 1
        With FormTZ
            myDataView.Sort = tx_Tab(int_TabInd, 6)
            i_Max = .dgv.ColumnCount
            For i_Tab2 = 1 To i_Max - 1
                .dgv.Columns(i_Tab2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .dgv.Columns(i_Tab2).Visible = False
            Next
            ' Rows 0 to 13 of tx_Sort are cleared; GridSpalte_X refills rows 1 to 13, and row 0
            ' stays empty.
            For i_Tab2 = 0 To 13
                tx_Sort(i_Tab2, 0) = ""
                tx_Sort(i_Tab2, 1) = ""
            Next ' clear!!!
            Call GridSpalte_X("t4_ID", 1, "ID", 4, "ID", "")
            Call GridSpalte_X("t4_Name", 2, "Name", 12, "Name", "")
            Call GridSpalte_X("t4_NameZusatz", 3, "Name Zusatz", 14, "Name Zusatz", "")
            Call GridSpalte_X("t4_Vorname", 4, "Vorname", 11, "Vorname", "")
            Call GridSpalte_X("t4_GebName", 5, "Geburtsname", 13, "Geburtsname", "")
            Call GridSpalte_X("t4_GDat_TT", 6, "GDat TT", 3, "GebDat (TT)", "00")
            Call GridSpalte_X("t4_GDat_MM", 7, "GDat MM", 3, "GebDat (MM)", "00")
            Call GridSpalte_X("t4_GDat_JJ", 8, "GDat JJ", 4, "GebDat (JJ)", "0000")
            Call GridSpalte_X("t4_GebOrt", 9, "Geb.Ort", 11, "Geb.Ort", "")
            Call GridSpalte_X("t4_SDat_TT", 10, "SDat TT", 3, "SterbeDat (TT)", "00")
            Call GridSpalte_X("t4_SDat_MM", 11, "SDat MM", 3, "SterbeDat (MM)", "00")
            Call GridSpalte_X("t4_SDat_JJ", 12, "SDat JJ", 4, "SterbeDat (JJ)", "0000")
            Call GridSpalte_X("t4_SterbOrt", 13, "SterbeOrt", 11, "SterbeOrt", "")

        End With
    End Sub
    ''' <summary>
    ''' Shows the column named GT at display position GI with header GIH and width GridWeite(GIW).
    ''' It enables automatic sorting, applies ZFor as the format (with "00", 5 shows as "05") and
    ''' stores GT and the label GIS in tx_Sort row GI. GIS is only read.
    ''' </summary>
    Public Shared Sub GridSpalte_X(GT As String, GI As Integer, GIH As String, GIW As Integer, ByRef GIS As String,
                                   ZFor As String)
        With FormTZ
            .dgv.Columns(GT).DisplayIndex = GI
            .dgv.Columns(GT).HeaderText = GIH
            .dgv.Columns(GT).Visible = True
            .dgv.Columns(GT).Width = GridWeite(GIW)
            .dgv.Columns(GT).SortMode = DataGridViewColumnSortMode.Automatic
            If ZFor <> "" Then .dgv.Columns(GT).DefaultCellStyle.Format = ZFor
            tx_Sort(GI, 0) = GT
            tx_Sort(GI, 1) = GIS
        End With
    End Sub

End Class
