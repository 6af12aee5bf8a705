' Builds the values clauses for relation and search inserts in shared strings that the Cls_02
' routines then read. DB_StrukturRS_Fuellen fills str_DBR42 from ids already set elsewhere.
' DB_Search_Insert goes through nine search strings. For each non-empty one it refreshes
' int_MaxSearch_ID, increments it, fills str_DBS42 and calls DB_Search_InsertX. Every search row
' points to int_Max_ID, which the caller must have set before the call.
Imports QUABERA.Cls_00_Def
Public Class Cls_30_Daten_Relation

    ''' <summary>
    ''' The values are int_MaxBS_ID, str_ID and int_BKZ_ID, in that order, each quoted as a string.
    ''' </summary>
    Public Shared Sub DB_StrukturRS_Fuellen()

        str_DBR42 = ""
        str_DBR42 = str_DBR42 + "values ('"
        ' The numbers are turned into text with ToString, and str_ID is appended unchanged.
        str_DBR42 = str_DBR42 + int_MaxBS_ID.ToString + "', '"

        str_DBR42 = str_DBR42 + str_ID + "', '"
        str_DBR42 = str_DBR42 + int_BKZ_ID.ToString + "')"

    End Sub


    Public Shared Sub DB_Search_Insert()

        If str_Search1 <> "" Then
            ' DB_Search_High runs again before each insert, so each row gets one more than what
            ' that call leaves; if it leaves 40 three times, every row would get 41.
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search1, int_Max_ID, 1)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

        If str_Search2 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search2, int_Max_ID, 2)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

        If str_Search3 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search3, int_Max_ID, 3)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If


        ' The third argument groups the strings: str_Search1, 12 and 13 pass 1, str_Search2, 22
        ' and 23 pass 2, and str_Search3, 32 and 33 pass 3.
        If str_Search12 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search12, int_Max_ID, 1)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

        If str_Search13 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search13, int_Max_ID, 1)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If


        If str_Search22 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search22, int_Max_ID, 2)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

        If str_Search23 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search23, int_Max_ID, 2)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If


        If str_Search32 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search32, int_Max_ID, 3)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

        If str_Search33 <> "" Then
            Call Cls_02_DB_Search.DB_Search_High()
            int_MaxSearch_ID = int_MaxSearch_ID + 1
            Call DB_StrukturSearch_Fuellen(str_Search33, int_Max_ID, 3)
            Call Cls_02_DB_Search.DB_Search_InsertX()
        End If

    End Sub


    ''' <summary>
    ''' The order is new search id, int_MdNr, search text with quotes doubled, int_FK and int_FP,
    ''' each quoted; str_DBS42 is overwritten on every call, so it must be used before the next
    ''' call.
    ''' </summary>
    Public Shared Sub DB_StrukturSearch_Fuellen(str_X1 As String, int_FK As Integer, int_FP As Integer)

        With FormTZ
            str_DBS42 = ""
            str_DBS42 = str_DBS42 + "values ('"
            str_DBS42 = str_DBS42 + int_MaxSearch_ID.ToString + "', '"
            str_DBS42 = str_DBS42 + int_MdNr.ToString + "', '"
            str_DBS42 = str_DBS42 + Replace(str_X1, "'", "''") + "', '"
            str_DBS42 = str_DBS42 + int_FK.ToString + "', '"
            str_DBS42 = str_DBS42 + int_FP.ToString + "')"

        End With


    End Sub


End Class
