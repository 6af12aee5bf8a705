''' <summary>
''' Moves four mask field settings and a client name between the FormTZ dialog and the database.
''' Load_Mask fills the dialog from the shared arrays int_Msk_Merk, tx_Msk_Text and int_Msk_Size,
''' indexed 1 to 4. DB_Mask_Update reads the dialog back into those arrays through Mask_to_Fields
''' and writes one a1_Mask row per index. Each row's SET clause is passed in the shared str_DBM42,
''' so it must be built before DB_Mask_UpdateX runs. DB_MandName stores the name in a0_System and
''' shows it in the window title.
''' </summary>
Friend Class Cls_02_DB_Mask

    Public Shared Sub Load_Mask()
        Dim int_TabIM As Integer

        ' Tab order counts up from 1 in this order: the name, then each checkbox before its text
        ' box (plus the size box for fields 3 and 4), then OK and Cancel, ending at 12.
        int_TabIM = 0
        With FormTZ

            int_TabIM = int_TabIM + 1
            .tx_9_Name.TabIndex = int_TabIM

            int_TabIM = int_TabIM + 1
            .chk_9_Var1.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Var1.TabIndex = int_TabIM

            int_TabIM = int_TabIM + 1
            .chk_9_Var2.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Var2.TabIndex = int_TabIM

            int_TabIM = int_TabIM + 1
            .chk_9_Var3.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Var3.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Size3.TabIndex = int_TabIM

            int_TabIM = int_TabIM + 1
            .chk_9_Var4.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Var4.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .tx_9_Size4.TabIndex = int_TabIM

            int_TabIM = int_TabIM + 1
            .bt_Ad_OK.TabIndex = int_TabIM
            int_TabIM = int_TabIM + 1
            .bt_Ad_Cancel.TabIndex = int_TabIM

            .tx_9_Name.Focus()
            ' Only a stored flag of 1 checks a box; any other value leaves it unchecked.
            .chk_9_Var1.Checked = False
            If int_Msk_Merk(1) = 1 Then .chk_9_Var1.Checked = True

            .chk_9_Var2.Checked = False
            If int_Msk_Merk(2) = 1 Then .chk_9_Var2.Checked = True

            .chk_9_Var3.Checked = False
            If int_Msk_Merk(3) = 1 Then .chk_9_Var3.Checked = True

            .chk_9_Var4.Checked = False
            If int_Msk_Merk(4) = 1 Then .chk_9_Var4.Checked = True

            .tx_9_Var1.Text = tx_Msk_Text(1)
            .tx_9_Var2.Text = tx_Msk_Text(2)
            .tx_9_Var3.Text = tx_Msk_Text(3)
            .tx_9_Var4.Text = tx_Msk_Text(4)

            ' Only fields 3 and 4 have a size box, so sizes 1 and 2 are never shown.
            .tx_9_Size3.Text = int_Msk_Size(3)
            .tx_9_Size4.Text = int_Msk_Size(4)
        End With

    End Sub

    Public Shared Sub Mask_to_Fields()

        With FormTZ
            str_MdBez = .tx_9_Name.Text

            ' Flags are reset first, so an unchecked box stores 0 instead of keeping an earlier 1.
            int_Msk_Merk(1) = "0"
            int_Msk_Merk(2) = "0"
            int_Msk_Merk(3) = "0"
            int_Msk_Merk(4) = "0"

            If .chk_9_Var1.Checked = True Then int_Msk_Merk(1) = "1"
            If .chk_9_Var2.Checked = True Then int_Msk_Merk(2) = "1"
            If .chk_9_Var3.Checked = True Then int_Msk_Merk(3) = "1"
            If .chk_9_Var4.Checked = True Then int_Msk_Merk(4) = "1"

            tx_Msk_Text(1) = .tx_9_Var1.Text
            tx_Msk_Text(2) = .tx_9_Var2.Text
            tx_Msk_Text(3) = .tx_9_Var3.Text
            tx_Msk_Text(4) = .tx_9_Var4.Text

            ' Types come from the index, not the dialog: fields 1 and 2 get 1, fields 3 and 4 get
            ' 2, and sizes 1 and 2 are always stored as 0.
            int_Msk_Typ(1) = 1
            int_Msk_Typ(2) = 1
            int_Msk_Typ(3) = 2
            int_Msk_Typ(4) = 2

            int_Msk_Size(1) = 0
            int_Msk_Size(2) = 0

            ' The text is read as a number and capped at 50, so "80" becomes 50. Empty or
            ' non-numeric text counts as 0.
            If Val(.tx_9_Size3.Text) > 50 Then .tx_9_Size3.Text = 50
            If Val(.tx_9_Size4.Text) > 50 Then .tx_9_Size4.Text = 50

            int_Msk_Size(3) = Val(.tx_9_Size3.Text)
            int_Msk_Size(4) = Val(.tx_9_Size4.Text)
        End With

    End Sub


    Public Shared Sub DB_Mask_Update()
        Dim int_MD02 As Integer

        Call Mask_to_Fields()

        For int_MD02 = 1 To 4
            str_DBM42 = ""

            str_DBM42 = "a1_Merk = '" & (int_Msk_Merk(int_MD02)).ToString & "', "
            str_DBM42 = str_DBM42 & "a1_Typ = '" & (int_Msk_Typ(int_MD02)).ToString & "', "
            ' Single quotes in the text are doubled so the SQL literal stays closed; it's is
            ' written as 'it''s'.
            str_DBM42 = str_DBM42 & "a1_Text = '" & Replace(tx_Msk_Text(int_MD02), "'", "''") & "', "
            str_DBM42 = str_DBM42 & "a1_Size = '" & (int_Msk_Size(int_MD02)).ToString & "'"

            ' The loop index is used as a1_ID, so the rows with IDs 1 to 4 are updated.
            Call DB_Mask_UpdateX(int_MD02)
        Next

        Call DB_MandName()

    End Sub

    Public Shared Sub DB_Mask_UpdateX(ByVal int_AddMin As Integer)

        str_Modul = "DB_Mask_UpdateX"

        mySelect.CommandText = "update a1_Mask set " & str_DBM42 &
           "where a1_ID = " & int_AddMin.ToString
        DB_Execute()

    End Sub


    Public Shared Sub DB_MandName()
        Dim int_M1 As Integer
        int_M1 = 1

        str_Modul = "DB_MandName"

        ' Only the a0_System row with ID 1 is changed.
        mySelect.CommandText = "update a0_System set a0_MandName = '" & Replace(str_MdBez, "'", "''") & "' where a0_ID = " & int_M1.ToString
        DB_Execute()
        ' The title shows program name and release, then client number and name in parentheses,
        ' e.g. "P R (3 / N)".
        FormTZ.Text = (str_Prog_Name & " " & str_Prog_Rel & " (" & int_MdNr.ToString & " / " & str_MdBez & ")")

    End Sub


End Class
