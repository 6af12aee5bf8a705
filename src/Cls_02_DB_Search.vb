''' <summary>
''' Queries, deletes and inserts rows of the search table named in tx_Tab(1, 2) through the shared
''' mySelect command and DB_Execute.
''' </summary>
Friend Class Cls_02_DB_Search

    Public Shared Sub DB_Search_High()
        mySelect.CommandText = "Select MAX(s1_ID) from " & tx_Tab(1, 2)
        myAdapter.SelectCommand = mySelect
        Try
            ' On an empty table MAX gives DBNull, the conversion fails and 0 is used instead.
            int_MaxSearch_ID = mySelect.ExecuteScalar
        Catch ex As Exception
            int_MaxSearch_ID = 0
        End Try
    End Sub

    Public Shared Sub DB_Search_Delete(ByVal int_PosS As Integer, ByVal int_FID As Integer, ByVal str_SR1 As String)
        str_Modul = "DB_Search_Delete"


        ' A row is deleted only when the search text, s1_F_ID and s1_Pos all match; quotes in the
        ' text are doubled.
        str_Where = " delete * from " & tx_Tab(1, 2) & " where s1_Search = '" & Replace(str_SR1, "'", "''") & "' and s1_F_ID = " & int_FID.ToString & " and s1_Pos = " & int_PosS.ToString

        mySelect.CommandText = str_Where
        DB_Execute()

    End Sub

    Public Shared Sub DB_Search_InsertX()
        str_Modul = "DB_Search_InsertX"


        ' The insert text is assembled from str_DBS41 and str_DBS42, which must be filled
        ' beforehand.
        str_DB = str_DBS41 & str_DBS42
        mySelect.CommandText = "insert into " & tx_Tab(1, 2) & str_DB
        DB_Execute()

    End Sub

End Class
