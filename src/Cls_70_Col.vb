' Fills shared column settings and SQL column lists declared in Cls_00_Def. Fill_ColArray writes
' 32 captions into tx_t1_Col and a 0/1 flag per index into int_ex_Col. It turns reserve columns 21
' to 28 back on only where the matching int_Msk_Merk entry is 1, so the mask arrays must be loaded
' before it runs. DB_Struktur builds seven parenthesised, comma-separated column-name strings and
' sets int_AnzDB1. The two methods share no state.
Imports QUABERA.Cls_00_Def

Public Class Cls_70_Col

    ''' <summary>
    ''' Assigns values by fixed index, so both shared arrays must allow at least index 44.
    ''' </summary>
    Public Shared Sub Fill_ColArray()

        ' Captions 1 to 32 run in the same order as t4_Mandant through t4_AendDat in DB_Struktur,
        ' shifted by one because t4_ID has no caption.
        tx_t1_Col(1) = "Mandant"
        tx_t1_Col(2) = "Name"
        tx_t1_Col(3) = "Namenszusatz"
        tx_t1_Col(4) = "Vorname"
        tx_t1_Col(5) = "GebName"
        tx_t1_Col(6) = "Titel"
        tx_t1_Col(7) = "Beruf"
        tx_t1_Col(8) = "Geschlecht"
        tx_t1_Col(9) = "GebDat_TT"
        tx_t1_Col(10) = "GebDat_MM"
        tx_t1_Col(11) = "GebDat_JJ"
        tx_t1_Col(12) = "GebOrt"
        tx_t1_Col(13) = "GebOrt2"
        tx_t1_Col(14) = "GebOrtInd"

        tx_t1_Col(15) = "SterbDat_TT"
        tx_t1_Col(16) = "SterbDat_MM"
        tx_t1_Col(17) = "SterbDat_JJ"
        tx_t1_Col(18) = "SterbOrt"
        tx_t1_Col(19) = "SterbOrt2"
        tx_t1_Col(20) = "SterbOrtInd"
        tx_t1_Col(21) = "ReserveDat1_TT"
        tx_t1_Col(22) = "ReserveDat1_MM"
        tx_t1_Col(23) = "ReserveDat1_JJ"
        tx_t1_Col(24) = "ReserveDat2_TT"
        tx_t1_Col(25) = "ReserveDat2_MM"
        tx_t1_Col(26) = "ReserveDat2_JJ"
        tx_t1_Col(27) = "Reserve-Text1"
        tx_t1_Col(28) = "Reserve-Text2"
        tx_t1_Col(29) = "Sonstiges"
        tx_t1_Col(30) = "Druckhaus"
        tx_t1_Col(31) = "NeuDat"
        tx_t1_Col(32) = "Aenddat"

        ' Every captioned column starts flagged 1, and the later steps clear flags selectively.
        ' The masks are applied last so that this clearing cannot undo them.
        For i = 1 To 32
            int_ex_Col(i) = 1
        Next i

        ' Reserve dates and texts start off and are switched on only by the mask blocks below.
        For i = 21 To 28
            int_ex_Col(i) = 0
        Next i

        ' Indices 33 to 44 have no caption here but still get an explicit 0, so no stale flag
        ' survives a repeated call.
        For i = 33 To 44
            int_ex_Col(i) = 0
        Next i

        ' Result without masks: flags are 1 for 2–12, 15–18 and 29–32, and 0 elsewhere.
        int_ex_Col(1) = 0
        int_ex_Col(13) = 0
        int_ex_Col(14) = 0
        int_ex_Col(19) = 0
        int_ex_Col(20) = 0

        ' The mask text is joined to the suffix with no separator, so it must carry any separator
        ' itself. For example, mask text "Heirat_" gives "Heirat_TT", "Heirat_MM" and "Heirat_JJ".
        ' Any value other than 1 leaves the default caption with its flag at 0.
        If int_Msk_Merk(1) = 1 Then
            tx_t1_Col(21) = tx_Msk_Text(1) & "TT"
            tx_t1_Col(22) = tx_Msk_Text(1) & "MM"
            tx_t1_Col(23) = tx_Msk_Text(1) & "JJ"
            int_ex_Col(21) = 1
            int_ex_Col(22) = 1
            int_ex_Col(23) = 1
        End If

        If int_Msk_Merk(2) = 1 Then
            tx_t1_Col(24) = tx_Msk_Text(2) & "TT"
            tx_t1_Col(25) = tx_Msk_Text(2) & "MM"
            tx_t1_Col(26) = tx_Msk_Text(2) & "JJ"
            int_ex_Col(24) = 1
            int_ex_Col(25) = 1
            int_ex_Col(26) = 1
        End If

        ' Text reserve columns take the mask text unchanged as their caption.
        If int_Msk_Merk(3) = 1 Then
            tx_t1_Col(27) = tx_Msk_Text(3)
            int_ex_Col(27) = 1
        End If

        If int_Msk_Merk(4) = 1 Then
            tx_t1_Col(28) = tx_Msk_Text(4)
            int_ex_Col(28) = 1
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds each string from scratch on every call, so calling it again does not duplicate
    ''' names.
    ''' </summary>
    Public Shared Sub DB_Struktur()

        ' Each list has a leading space and opening parenthesis and ends with a closing
        ' parenthesis and a space, so it can be joined straight onto surrounding SQL text.
        str_DBTZ41 = " ("
        str_DBTZ41 = str_DBTZ41 & "t4_ID, "
        str_DBTZ41 = str_DBTZ41 & "t4_Mandant, "
        str_DBTZ41 = str_DBTZ41 & "t4_Name, "
        str_DBTZ41 = str_DBTZ41 & "t4_NameZusatz, "
        str_DBTZ41 = str_DBTZ41 & "t4_Vorname, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebName, "
        str_DBTZ41 = str_DBTZ41 & "t4_Titel, "
        str_DBTZ41 = str_DBTZ41 & "t4_Beruf, "
        str_DBTZ41 = str_DBTZ41 & "t4_Geschlecht, "
        str_DBTZ41 = str_DBTZ41 & "t4_GDat_TT, "
        str_DBTZ41 = str_DBTZ41 & "t4_GDat_MM, "
        str_DBTZ41 = str_DBTZ41 & "t4_GDat_JJ, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebOrt, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebOrt2, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebOrtInd, "
        str_DBTZ41 = str_DBTZ41 & "t4_SDat_TT, "
        str_DBTZ41 = str_DBTZ41 & "t4_SDat_MM, "
        str_DBTZ41 = str_DBTZ41 & "t4_SDat_JJ, "
        str_DBTZ41 = str_DBTZ41 & "t4_SterbOrt, "
        str_DBTZ41 = str_DBTZ41 & "t4_SterbOrt2, "
        str_DBTZ41 = str_DBTZ41 & "t4_SterbOrtInd, "
        str_DBTZ41 = str_DBTZ41 & "t4_R1Dat_TT, "
        str_DBTZ41 = str_DBTZ41 & "t4_R1Dat_MM, "
        str_DBTZ41 = str_DBTZ41 & "t4_R1Dat_JJ, "
        str_DBTZ41 = str_DBTZ41 & "t4_R2Dat_TT, "
        str_DBTZ41 = str_DBTZ41 & "t4_R2Dat_MM, "
        str_DBTZ41 = str_DBTZ41 & "t4_R2Dat_JJ, "
        str_DBTZ41 = str_DBTZ41 & "t4_R1_Text, "
        str_DBTZ41 = str_DBTZ41 & "t4_R2_Text, "
        str_DBTZ41 = str_DBTZ41 & "t4_Sonstiges, "
        str_DBTZ41 = str_DBTZ41 & "t4_Druckhaus, "
        str_DBTZ41 = str_DBTZ41 & "t4_NeuDat, "
        str_DBTZ41 = str_DBTZ41 & "t4_AendDat, "
        str_DBTZ41 = str_DBTZ41 & "t4_Name_Search_1, "
        str_DBTZ41 = str_DBTZ41 & "t4_Name_Search_12, "
        str_DBTZ41 = str_DBTZ41 & "t4_Name_Search_13, "
        str_DBTZ41 = str_DBTZ41 & "t4_NameZ_Search_2, "
        str_DBTZ41 = str_DBTZ41 & "t4_NameZ_Search_22, "
        str_DBTZ41 = str_DBTZ41 & "t4_NameZ_Search_23, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebName_Search_3,"
        str_DBTZ41 = str_DBTZ41 & "t4_GebName_Search_32, "
        str_DBTZ41 = str_DBTZ41 & "t4_GebName_Search_33, "
        str_DBTZ41 = str_DBTZ41 & "t4_Sammel "
        str_DBTZ41 = str_DBTZ41 & ") "
        ' This counter is set beside the t4 list. The other lists have no count.
        int_AnzDB1 = 41

        ' Shorter lists follow the same wrapping, each starting with its ID column.
        str_DBB41 = " ("
        str_DBB41 = str_DBB41 & "b4_ID, "
        str_DBB41 = str_DBB41 & "b4_BestKZ, "
        str_DBB41 = str_DBB41 & "b4_Bezeichnung, "
        str_DBB41 = str_DBB41 & "b4_Anzahl "
        str_DBB41 = str_DBB41 & ") "

        str_DBD41 = " ("
        str_DBD41 = str_DBD41 & "d4_ID, "
        str_DBD41 = str_DBD41 & "d4_Nr, "
        str_DBD41 = str_DBD41 & "d4_Bez "
        str_DBD41 = str_DBD41 & ") "

        str_DBR41 = " ("
        str_DBR41 = str_DBR41 & "r4_ID, "
        str_DBR41 = str_DBR41 & "r4_FK_t4, "
        str_DBR41 = str_DBR41 & "r4_FK_b4 "
        str_DBR41 = str_DBR41 & ") "

        str_DBS41 = " ("
        str_DBS41 = str_DBS41 & "s1_ID, "
        str_DBS41 = str_DBS41 & "s1_Mandant, "
        str_DBS41 = str_DBS41 & "s1_Search, "
        str_DBS41 = str_DBS41 & "s1_F_ID, "
        str_DBS41 = str_DBS41 & "s1_Pos "
        str_DBS41 = str_DBS41 & ") "

        str_DBM41 = " ("
        str_DBM41 = str_DBM41 & "a1_ID, "
        str_DBM41 = str_DBM41 & "a1_Merk, "
        str_DBM41 = str_DBM41 & "a1_Typ, "
        str_DBM41 = str_DBM41 & "a1_Text, "
        str_DBM41 = str_DBM41 & "a1_Size "
        str_DBM41 = str_DBM41 & ") "

        str_DBE41 = " ("
        str_DBE41 = str_DBE41 & "y4_ID, "
        str_DBE41 = str_DBE41 & "y4_Dat, "
        str_DBE41 = str_DBE41 & "y4_Time, "
        str_DBE41 = str_DBE41 & "y4_Modul, "
        str_DBE41 = str_DBE41 & "y4_Text, "
        str_DBE41 = str_DBE41 & "y4_Error, "
        str_DBE41 = str_DBE41 & "y4_R1, "
        str_DBE41 = str_DBE41 & "y4_R2 "
        str_DBE41 = str_DBE41 & ") "

    End Sub

End Class
