''' <summary>
''' The holdings table b4_Basis (tx_Tab(2, 1)), modelled on Cls_02_DB_Beleg. Its page works on the
''' bs* objects, so the cards in the my* objects stay as they are. New statements take their
''' values as parameters @p0, @p1, ...
''' </summary>
Friend Class Cls_02_DB_Bestand

    Private Shared Sub DB_Param(str_Sql As String, ParamArray obj_Wert() As Object)
        mySelect.Parameters.Clear()
        mySelect.CommandText = str_Sql
        For i As Integer = 0 To obj_Wert.Length - 1
            mySelect.Parameters.AddWithValue("@p" & i.ToString, obj_Wert(i))
        Next
    End Sub

    ''' <summary>
    ''' Mode 1 counts one more linked card on holding int_ID, mode 2 one less.
    ''' </summary>
    Public Shared Sub DB_Bestand_Update(int_Modus As Integer, int_ID As Integer)
        str_Modul = "DB_Bestand_Update"
        DB_Param("update " & tx_Tab(2, 1) & " set b4_Anzahl = b4_Anzahl + @p0 where b4_ID = @p1", If(int_Modus = 1, 1, -1), int_ID)
        DB_Execute()
    End Sub

    ''' <summary>
    ''' int_Find_Dup counts the holdings with the code str_NN.
    ''' </summary>
    Public Shared Sub DB_Einzel_Bestand()
        DB_Param("select count(*) from " & tx_Tab(2, 1) & " where b4_BestKZ = @p0", str_NN)
        int_Find_Dup = CInt(mySelect.ExecuteScalar())
    End Sub

    Public Shared Sub DB_Bestand_High()
        DB_Param("Select MAX(b4_ID) from " & tx_Tab(2, 1))
        Try
            ' An empty table gives DBNull, so the first holding gets ID 1.
            int_Max_ID = CInt(mySelect.ExecuteScalar)
        Catch ex As Exception
            int_Max_ID = 0
        End Try
    End Sub

    Public Shared Sub DB_Bestand_Insert()
        str_Modul = "DB_Bestand_Insert"
        DB_Param("insert into " & tx_Tab(2, 1) & str_DBB41 & str_DBB42)
        DB_Execute()
    End Sub

    ''' <summary>
    ''' Fills code, name, count and ID of every holding into tx_BKZ1, tx_BKZ1_L, int_BKZ1_A and
    ''' int_BKZ1 from index 1 on, and the codes into the choice boxes of the Beleg page.
    ''' </summary>
    Public Shared Sub Load_Bestand()
        Dim myReader As OleDb.OleDbDataReader
        Dim i As Integer = 0

        StatusAktuell_BS()
        ReDim tx_BKZ1(int_AnzBest), tx_BKZ1_L(int_AnzBest), int_BKZ1_A(int_AnzBest), int_BKZ1(int_AnzBest)
        FormTZ.cbx_11_Best.Items.Clear()
        FormTZ.cbx_0_BKZ.Items.Clear()

        DB_Param("select * from " & tx_Tab(2, 1) & " order by " & tx_Tab(2, 6))
        myReader = mySelect.ExecuteReader()
        While myReader.Read()
            i += 1
            int_BKZ1(i) = myReader("b4_ID")
            tx_BKZ1(i) = myReader("b4_BestKZ").ToString
            tx_BKZ1_L(i) = myReader("b4_Bezeichnung").ToString
            int_BKZ1_A(i) = Val(myReader("b4_Anzahl").ToString)
            FormTZ.cbx_11_Best.Items.Add(tx_BKZ1(i))
            FormTZ.cbx_0_BKZ.Items.Add(tx_BKZ1(i))
        End While
        myReader.Close()
    End Sub

    Public Shared Sub DB_Tab2_First()
        bsDataSet.Clear()
        bsSelect.Connection = Con
        bsSelect.CommandText = "select * from " & tx_Tab(2, 1) & " order by " & tx_Tab(2, 6)
        bsAdapter.SelectCommand = bsSelect
        bsAdapter.Fill(bsDataSet, tx_Tab(2, 1))
        bsDataView = New DataView(bsDataSet.Tables(tx_Tab(2, 1)))
        int_MaxPos = FormTZ.BindingContext(bsDataView).Count
        int_Pos = FormTZ.BindingContext(bsDataView).Position
        int_Merk_First2 = 1
    End Sub

    ''' <summary>
    ''' The grid shows bsDataView itself, so a row index is a position in the view.
    ''' </summary>
    Public Shared Sub DB_Grid2_View()
        With FormTZ
            .dgv_2_Bestand.DataSource = bsDataView
            .dgv_2_Bestand.Columns("b4_BestKZ").HeaderText = "Best-KZ"
            .dgv_2_Bestand.Columns("b4_Bezeichnung").HeaderText = "Bezeichnung"
            .dgv_2_Bestand.Columns("b4_Anzahl").HeaderText = "Anzahl"
        End With
        Zaehler()
    End Sub

    Public Shared Sub DB_Bestand_Update_Text()
        str_Modul = "DB_Bestand_Update_Text"
        DB_Param("update " & tx_Tab(2, 1) & " set " & str_UString & "where b4_ID = @p0", int_BKZ_ID)
        DB_Execute()
    End Sub

    Public Shared Sub DB_Bestand_Delete()
        str_Modul = "DB_Bestand_Delete"
        DB_Param("delete from " & tx_Tab(2, 1) & " where b4_ID = @p0", int_BKZ_ID)
        DB_Execute()
    End Sub

End Class
