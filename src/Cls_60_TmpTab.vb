''' <summary>
''' Empties the table named by tx_Tab(int_TabInd, 3), then copies into it, for each index from 0 to
''' dbl_Tmp, the rows of tx_Tab(int_TabInd, 1) whose t4_ID equals temp_ID(ind, 0). A failed insert
''' shows its message, and the loop goes on.
''' </summary>
Class Cls_60_TmpTab

    Public Shared Sub BuildWork_TZ()
        str_Modul = "BuildWork_TZ"
        '   Work_TZ leeren
        mySelect.CommandText = "delete * from " & tx_Tab(int_TabInd, 3)
        DB_Execute()
        '   Repliken in Work_TZ eintragen
        Dim ind As Double
        For ind = 0 To dbl_Tmp
            Try
                mySelect.CommandText = "Insert into " & tx_Tab(int_TabInd, 3) &
                                      " select * from " & tx_Tab(int_TabInd, 1) &
                                      " where t4_ID = " & temp_ID(ind, 0).ToString
                Anzahl = mySelect.ExecuteNonQuery
            Catch myerror As Exception
                MsgBox(myerror.Message)
            End Try
        Next

    End Sub


End Class
