''' <summary>
''' Reads, adds and deletes rows of the relation table named in tx_Tab(1, 5), concatenating each
''' statement and running it through the shared mySelect command.
''' </summary>
Friend Class Cls_02_DB_Relation

    Public Shared Sub DB_Relation_High()

        mySelect.CommandText = "Select MAX(r4_ID) from " & tx_Tab(1, 5)
        myAdapter.SelectCommand = mySelect
        Try
            ' Any failure, including an empty table whose MAX is null, leaves int_MaxBS_ID at 0.
            int_MaxBS_ID = mySelect.ExecuteScalar
        Catch ex As Exception
            int_MaxBS_ID = 0
        End Try
    End Sub

    Public Shared Sub DB_Relation_Insert()

        str_Modul = "DB_Relation_Insert"
        ' The column list and values come prebuilt in str_DBR41 and str_DBR42 and are appended
        ' after the table name.
        str_DB = str_DBR41 & str_DBR42

        mySelect.CommandText = "insert into " & tx_Tab(1, 5) & str_DB
        DB_Execute()

    End Sub

    Public Shared Sub DB_Relation_Delete()
        str_Modul = "DB_Relation_Delete"

        ' Removes every relation between record str_ID and int_BKZ_ID.
        str_DB = " where r4_FK_t4 = " & str_ID & " and r4_FK_b4 = " & int_BKZ_ID.ToString

        mySelect.CommandText = "Delete * from " & tx_Tab(1, 5) & str_DB
        DB_Execute()
    End Sub

    Public Shared Sub DB_Relation_Delete_Search()
        str_Modul = "DB_Relation_Delete_Search"

        ' Deletes only the single row whose r4_ID equals str_ID.
        str_DB = " where r4_ID = " & str_ID

        mySelect.CommandText = "Delete * from " & tx_Tab(1, 5) & str_DB
        DB_Execute()
    End Sub


End Class
