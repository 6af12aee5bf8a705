''' <summary>
''' Opens the Jet database and runs the startup sequence: it loads the record IDs, checks the
''' schema, copies the system and mask settings into shared fields, and then runs the versioned
''' update routine. Every method shares one command, mySelect, on the connection con, so each method
''' sets CommandText just before it executes, and the next call overwrites it. DB_Execute is the
''' common path for non-query statements, and it logs failures to y4_Log_TZ through DB_Error_Insert.
''' The upgrade routines check the current schema first and alter it only when that check fails.
''' They gather their messages in str_Update_Info1, which DB_Update_Control shows once at the end.
''' The counting helpers feed the status labels on FormTZ.
''' </summary>
Class Cls_02_DB

    ''' <summary>
    ''' Builds the connection string from the folder in str_KB01, opens con, and then runs the loads
    ''' in a fixed order. DB_Update_Control_Sys must come before DB_A0_System, because DB_A0_System
    ''' reads a0 columns by name and a missing column makes Item throw. DB_ID_Load must come before
    ''' DB_Update_Control, because DB_Update_ColumnsNew walks the ID array. DB_A0_System also sets
    ''' int_Merk_Upd, which DB_Update_Control compares.
    ''' </summary>
    Public Shared Sub Open_DB()
        'Connection schliessen wenn das Programm beendet wird

        dbProv = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & _
        str_KB01 & "\TZ_DB.mdb; Jet OLEDB:Database Password=" & "<DB_PASSWORD>;"

        con.ConnectionString = dbProv
        Try
            con.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Beim Öffnen der Datenbank ist ein Fehler aufgetreten.")
            ' On failure the flag makes the sub return before the command is bound, so none of the
            ' later loads run against a closed connection.
            int_Total_Error = 1
        End Try

        If int_Total_Error = 1 Then
            Exit Sub
        End If

        int_Merk_DB_Open = 1  'Hier bei mir die Datenbank als immer geöffnet angenommen

        ' The rest of this class reuses this one command object. The count helpers and schema
        ' checks create their own commands but pass con explicitly.
        mySelect.Connection = con

        Normierung()
        DB_ID_Load()
        DB_Update_Control_Sys()

        DB_A0_System()
        DB_A1_System()
        ' The export columns follow the reserve fields that DB_A1_System has just loaded.
        Fill_ColArray()

        DB_Update_Control()

    End Sub

    ''' <summary>
    ''' Sizes dbl_Tab_ID from the count that StatusAktuell_TZ has just stored in NumRecords. It then
    ''' fills the array with the first column of each t4 row. The shared counter dbl_Zaehl is
    ''' incremented before each store and is not reset here, so counting continues from its current
    ''' value. Starting from 0, three rows fill indices 1 to 3 and leave index 0 unfilled.
    ''' </summary>
    Public Shared Sub DB_ID_Load()
        Dim str_S1 As String
        Dim myReader As OleDb.OleDbDataReader

        StatusAktuell_TZ()

        ' ReDim with NumRecords gives indices 0 to NumRecords, which is one slot more than the
        ' counted rows.
        ReDim dbl_Tab_ID(NumRecords)

        str_S1 = "select * from t4_Beleg_TZ"
        mySelect.CommandText = str_S1
        myReader = mySelect.ExecuteReader()

        While myReader.Read
            dbl_Zaehl += 1
            ' DB_Update_ColumnsNew uses these first-column values as t4_ID in its update filter.
            dbl_Tab_ID(dbl_Zaehl) = myReader.Item(0)
        End While
        ' Replaces the count stored by StatusAktuell_TZ with the number of rows actually read.
        dbl_Anz_t4 = dbl_Zaehl   '22.08.2023
        myReader.Close()
    End Sub

    ''' <summary>
    ''' Reads the single a0 row with ID 1 into shared settings. Each column is copied only when it
    ''' is not DBNull, so a null column leaves the field at its previous value. The row must exist:
    ''' the result of Read is not checked, and Item raises an exception when there is no current
    ''' row.
    ''' </summary>
    Public Shared Sub DB_A0_System()
        Dim str_S1 As String
        Dim myReader As OleDb.OleDbDataReader

        str_S1 = "select * from a0_System where a0_ID = 1"
        mySelect.CommandText = str_S1
        ' Reset before the read, so a null a0_MerkUpdate counts as level 0 and DB_Update_Control
        ' then runs its checks.
        int_Merk_Upd = 0
        myReader = mySelect.ExecuteReader()
        myReader.Read()

        myNull = IsDBNull(myReader.Item("a0_Security"))
        If myNull = False Then
            int_Master = myReader.Item("a0_Security")
        End If

        myNull = IsDBNull(myReader.Item("a0_Datum"))
        If myNull = False Then
            str_INI_Dat = myReader.Item("a0_Datum")
        End If

        ' Pads the year to four digits and the month and day to two each. Month 3 becomes "03", so
        ' the result has eight characters for any four-digit year.
        str_INI_DatH = dt.Year.ToString("0000") & dt.Month.ToString("00") & dt.Day.ToString("00")

        myNull = IsDBNull(myReader.Item("a0_Mod01"))
        If myNull = False Then
            b_Mod01 = myReader.Item("a0_Mod01")
        End If

        myNull = IsDBNull(myReader.Item("a0_MandNr"))
        If myNull = False Then
            int_MdNr = myReader.Item("a0_MandNr")
        End If

        myNull = IsDBNull(myReader.Item("a0_MandName"))
        If myNull = False Then
            str_MdBez = myReader.Item("a0_MandName")
        End If

        myNull = IsDBNull(myReader.Item("a0_MerkInfo"))
        If myNull = False Then
            int_Merk_Info = myReader.Item("a0_MerkInfo")
        End If

        myNull = IsDBNull(myReader.Item("a0_Monitor"))
        If myNull = False Then
            int_Merk_Monitor = myReader.Item("a0_Monitor")
        End If

        myNull = IsDBNull(myReader.Item("a0_Mon_PX"))
        If myNull = False Then
            int_Mon_Pos_X = myReader.Item("a0_Mon_PX")
        End If

        myNull = IsDBNull(myReader.Item("a0_Mon_PY"))
        If myNull = False Then
            int_Mon_Pos_Y = myReader.Item("a0_Mon_PY")
        End If

        myNull = IsDBNull(myReader.Item("a0_MerkUpdate"))
        If myNull = False Then
            int_Merk_Upd = myReader.Item("a0_MerkUpdate")
        End If

        myNull = IsDBNull(myReader.Item("a0_Demo"))
        If myNull = False Then
            int_Demo = myReader.Item("a0_Demo")
        End If

        myNull = IsDBNull(myReader.Item("a0_Demo_Anz"))
        If myNull = False Then
            int_Demo_Anz = myReader.Item("a0_Demo_Anz")
        End If

        myReader.Close()

        FormTZ.tx_9_Name.Text = str_MdBez
        ' The title joins program name, release, client number and client name. For example,
        ' int_MdNr 12 and str_MdBez "X" end the title with "(12 / X)".
        FormTZ.Text = str_Prog_Name & " " & str_Prog_Rel & " (" & int_MdNr.ToString & " / " & str_MdBez & ")"

    End Sub

    ''' <summary>
    ''' Stores the given number in a0_MerkInfo as a quoted literal.
    ''' </summary>
    Public Shared Sub DB_A0_UpdateMerker(int_MI As Integer)

        ' Set first, so that any failure DB_Execute logs carries this routine's name.
        str_Modul = "DB_InfoMerker"

        mySelect.CommandText = "update a0_System set a0_MerkInfo = '" & int_MI.ToString & "' where a0_ID = 1"
        DB_Execute()

    End Sub

    ''' <summary>
    ''' Reads mask rows 1 to 4 into index iX of the mask arrays, so each array needs an upper bound
    ''' of at least 4. A null column keeps the previous entry for that index.
    ''' </summary>
    Public Shared Sub DB_A1_System()
        Dim str_S1 As String
        Dim iX As Integer
        Dim myReader As OleDb.OleDbDataReader

        For iX = 1 To 4
            str_S1 = "select * from a1_Mask where a1_ID = " & iX.ToString
            mySelect.CommandText = str_S1
            myReader = mySelect.ExecuteReader()
            myReader.Read()

            myNull = IsDBNull(myReader.Item("a1_Merk"))
            If myNull = False Then
                int_Msk_Merk(iX) = myReader.Item("a1_Merk")
            End If

            myNull = IsDBNull(myReader.Item("a1_Typ"))
            If myNull = False Then
                int_Msk_Typ(iX) = myReader.Item("a1_Typ")
            End If

            myNull = IsDBNull(myReader.Item("a1_Text"))
            If myNull = False Then
                tx_Msk_Text(iX) = myReader.Item("a1_Text")
            End If

            myNull = IsDBNull(myReader.Item("a1_Size"))
            If myNull = False Then
                int_Msk_Size(iX) = myReader.Item("a1_Size")
            End If
            ' The reader is closed inside the loop, before the next pass reuses mySelect for
            ' another ExecuteReader.
            myReader.Close()

        Next

        MaskPos_4()

    End Sub

    ''' <summary>
    ''' Writes one entry to y4_Log_TZ from the shared fields str_Modul, str_Command and str_Error.
    ''' The statement is the prefix held in str_DBE41 followed by the values clause built here.
    ''' </summary>
    Public Shared Sub DB_Error_Insert()

        Dim iX, iY As Integer

        'Cls_00_Def.str_Error nachbearbeiten, falls Chars enthalten, die später beim Lesen zu Problemen führen
        iY = Len(str_Error)
        ' Every straight apostrophe becomes an acute accent, so the text can sit inside a
        ' single-quoted literal: "can't" is stored as "can´t".
        For iX = 1 To iY
            If Mid(str_Error, iX, 1) = "'" Then
                ' The Mid statement swaps one character for one character, so the length iY taken
                ' before the loop stays valid.
                Mid(str_Error, iX, 1) = "´"
            End If
        Next

        iY = Len(str_Command)
        For iX = 1 To iY
            If Mid(str_Command, iX, 1) = "'" Then
                Mid(str_Command, iX, 1) = "´"
            End If
        Next

        DB_Error_High()
        ' The new ID is the current maximum plus one. On an empty log DB_Error_High returns 0, so
        ' the first entry gets ID 1.
        int_Max_ID += 1

        str_DBE42 = ""

        str_DBE42 = str_DBE42 & "values ('" 'satz
        str_DBE42 = str_DBE42 & int_Max_ID.ToString & "', '"
        str_DBE42 = str_DBE42 & str_SysDat1 & "', '"  'Ziel_Dat As String,
        str_DBE42 = str_DBE42 & TimeString & "', '"  'Ziel_Zeit As String,
        str_DBE42 = str_DBE42 & str_Modul & "', '"  'Ziel_Modul As String,
        str_DBE42 = str_DBE42 & str_Command & "', '"  'Ziel_Read As String,
        str_DBE42 = str_DBE42 & str_Error & "', '"  'Ziel_Fld_Name As String,
        ' The last two values are always the constants R1 and R2.
        str_DBE42 = str_DBE42 & "R1', "   'Ziel_Key_Old As String
        str_DBE42 = str_DBE42 & "'R2')"   'Ziel_Key_New As String)

        str_DB = str_DBE41 & str_DBE42

        mySelect.Connection = con
        mySelect.CommandText = "insert into y4_Log_TZ " & str_DB

        ' A failed log insert is only shown here and does not go through DB_Execute. Routing it
        ' there would call DB_Error_Insert again from inside itself.
        Try
            Anzahl = mySelect.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the highest y4_ID. On an empty table MAX yields DBNull, converting it to Integer
    ''' throws, and the Catch turns that into 0.
    ''' </summary>
    Public Shared Sub DB_Error_High()

        mySelect.Connection = con
        mySelect.CommandText = "Select MAX(y4_ID) from y4_Log_TZ"
        myAdapter.SelectCommand = mySelect
        Try

            int_Max_ID = mySelect.ExecuteScalar
        Catch ex As Exception
            int_Max_ID = 0
        End Try

    End Sub

    ''' <summary>
    ''' Counts the rows of table tx_Tab(1, 1) and stores the result in NumRecords, which DB_ID_Load
    ''' uses to size its array. When str_Where_Md is set, it is appended to the statement unchanged,
    ''' so it must begin with a space and its own where keyword.
    ''' </summary>
    Public Shared Sub StatusAktuell_TZ()
        If str_Where_Md <> "" Then
            NumRecords = GetNumberOfRecordsTyp(con, tx_Tab(1, 1), str_Where_Md)
        Else
            NumRecords = GetNumberOfRecords(con, tx_Tab(1, 1))
        End If
        dbl_Anz_t4 = NumRecords
        FormTZ.Stat_AnzBel.Text = "Anzahl TZ: " & NumRecords.ToString

    End Sub

    ''' <summary>
    ''' Does the same as StatusAktuell_TZ for table tx_Tab(1, 4), keeping the result in int_AnzBest.
    ''' </summary>
    Public Shared Sub StatusAktuell_BS()
        If str_Where_Md <> "" Then
            NumRecords = GetNumberOfRecordsTyp(con, tx_Tab(1, 4), str_Where_Md)
        Else
            NumRecords = GetNumberOfRecords(con, tx_Tab(1, 4))
        End If
        int_AnzBest = NumRecords
        FormTZ.Stat_AnzBest.Text = "Anzahl Best: " & int_AnzBest.ToString
    End Sub


    ''' <summary>
    ''' Counts the 'M' and 'W' rows with two separate queries. Afterwards NumRecords holds the 'W'
    ''' count, so code that reads NumRecords later must refresh it first.
    ''' </summary>
    Public Shared Sub StatusAktuell_Geschlecht()
        Dim str_W As String = " where t4_Geschlecht = 'M'"
        NumRecords = GetNumberOfRecordsTyp(con, tx_Tab(1, 1), str_W)
        FormTZ.Stat_Mann.Text = "M: " & NumRecords.ToString

        str_W = " where t4_Geschlecht = 'W'"
        NumRecords = GetNumberOfRecordsTyp(con, tx_Tab(1, 1), str_W)
        FormTZ.Stat_Frau.Text = "W: " & NumRecords.ToString
    End Sub

    ''' <summary>
    ''' count(*) always returns one row, so the Nothing check and the fallback to 0 only matter if
    ''' the provider returns no scalar.
    ''' </summary>
    Public Shared Function GetNumberOfRecords(cnn As OleDb.OleDbConnection, ByVal TableName As String) As Integer
        Dim cmd As New OleDb.OleDbCommand("select count(*) from " & TableName, cnn)
        Dim result = cmd.ExecuteScalar
        If result IsNot Nothing Then
            Return CInt(result)
        End If

        Return 0
    End Function

    Public Shared Function GetNumberOfRecordsTyp(cnn As OleDb.OleDbConnection, ByVal TableName As String, where As String) As Integer
        ' The filter is appended with no separator, as " where ..." in StatusAktuell_Geschlecht
        ' shows.
        Dim cmd As New OleDb.OleDbCommand("select count(*) from " & TableName & where, cnn)
        Dim result = cmd.ExecuteScalar
        If result IsNot Nothing Then
            Return CInt(result)
        End If

        Return 0
    End Function


    ''' <summary>
    ''' Anzahl receives the affected-row count. When the statement fails, Anzahl keeps its previous
    ''' value, and the statement and message are logged and shown.
    ''' </summary>
    Public Shared Sub DB_Execute()
        'Hier kommen alle SQL-Befehle an um sie auf "Fehler" abzuarbeiten
        Try

            Anzahl = mySelect.ExecuteNonQuery()
        Catch ex As Exception
            ' CommandText is captured before DB_Error_Insert, which replaces mySelect.CommandText
            ' with its own insert.
            str_Command = mySelect.CommandText
            str_Error = ex.Message
            DB_Error_Insert()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the shared dataset, using the table named tx_Tab(i_Tab, i_Tab2) as its
    ''' member, and resets int_PosS to 0 before the column setup runs.
    ''' </summary>
    Public Shared Sub DB_Grid_View()

        int_PosS = 0

        With FormTZ

            .dgv.DataSource = myDataSet
            .dgv.DataMember = tx_Tab(i_Tab, i_Tab2)
        End With

        Cls_02_DB_Beleg.GridSpalten()

        Zaehler()
    End Sub

    '20.08.2023 - errechnen der Gridbreite
    Public Shared Function GridWeite(int_GP As Integer) As Integer
        Dim int_GW As Integer

        ' Takes int_GP percent of the grid width after first removing 2 percent of that width.
        ' With int_Grid_W 1000 and int_GP 25, this gives (1000 - 20) * 25 / 100 = 245. The /
        ' operator divides in floating point and the result is rounded when it is stored as
        ' Integer: a width of 1010 gives 247.45, which becomes 247.
        int_GW = (int_Grid_W - (int_Grid_W * 2) / 100) * int_GP / 100

        Return int_GW

    End Function

    ''' <summary>
    ''' Copies the current form position into the shared fields, then stores the monitor number and
    ''' both coordinates in the a0 row with ID 1.
    ''' </summary>
    Public Shared Sub Parameter_Save()

        int_Mon_Pos_X = FormTZ.Location.X
        int_Mon_Pos_Y = FormTZ.Location.Y

        Dim str_U As String = "a0_Monitor = '" & int_Merk_Monitor.ToString & "',"
        str_U = str_U & "a0_Mon_PX = '" & int_Mon_Pos_X.ToString & "',"
        str_U = str_U & "a0_Mon_PY = '" & int_Mon_Pos_Y.ToString & "'"

        mySelect.CommandText = "update a0_System set " & str_U & "where a0_ID = 1"
        DB_Execute()

    End Sub

    Public Shared Sub DB_Update_Control()

        ' The target update level. Only an exact match with the stored level skips the checks, so
        ' any other value, including 0 from a null column, runs all four.
        int_MaxUpd = 5

        If int_Merk_Upd = int_MaxUpd Then
            Exit Sub
        End If

        'int_Merk_UpdEnd ist vor jedem Update um 1 höher
        'Nach Abschluß des Updates ist int_MaxUpd 1 höher

        MessageBox.Show(" Das Programm wird auf Updates geprüft - bitte etwas Geduld")

        str_Update_Info = "Updateinfo:" & vbCrLf
        str_Update_Info1 = ""

        'Hier die Änderungen einbauen
        'Umwandlung von Strukturen - Auflistung von int_Merk_Upd aufsteigend
        'Erzeugung neuer Tabellen

        RecGes = 0
        ' RecGes is cleared before each step, because each step reports its own count from it.
        DB_Update_Control_A()
        RecGes = 0
        DB_Update_Control_B()
        RecGes = 0
        DB_Update_Control_C()
        RecGes = 0
        DB_Update_Control_D()

        If str_Update_Info1 = "" Then
            str_Update_Info1 = "Alles ok, kein Updatebedarf"
        End If

        str_Update_Info = str_Update_Info & str_Update_Info1  '19.08.2023
        MessageBox.Show(str_Update_Info)

        ' The level is written even when single statements failed, since DB_Execute only logs
        ' them. The next start then skips the checks.
        mySelect.CommandText = "update a0_System set a0_MerkUpdate = '" & int_MaxUpd.ToString & "' where a0_ID = 1"
        DB_Execute()

    End Sub

    ''' <summary>
    ''' Reads only the schema of s1_Search. In a schema table, column index 2 is ColumnSize, so row
    ''' 0 gives the field's length. A length of 25 means the widening was already done; any other
    ''' length widens every search column.
    ''' </summary>
    Public Shared Sub DB_Update_Control_A()
        'Überprüfung und Update der Laengenprüfung laut DB 30.10.2024
        '1) Test ob der Wert 25  richtig ist
        '2) Durchlauf aller Felder
        Dim selectCmd As System.Data.Common.DbCommand
        Dim int_Len As Integer
        Dim dt_Schema As DataTable

        selectCmd = New OleDb.OleDbCommand("Select s1_Search FROM s4_Search")
        selectCmd.Connection = con
        Dim reader As System.Data.Common.DbDataReader = selectCmd.ExecuteReader(CommandBehavior.SchemaOnly)
        dt_Schema = reader.GetSchemaTable
        int_Len = dt_Schema.Rows(0).Item(2)
        reader.Close()

        If int_Len = 25 Then
            Exit Sub
        End If

        DB_Update_Laenge()

    End Sub


    ''' <summary>
    ''' Sets each listed search column in t4_Beleg_TZ, w4_Beleg_TZ and s4_Search to TEXT(25), adding
    ''' Anzahl to int_Merk after each statement. A failed statement adds the previous Anzahl again,
    ''' because DB_Execute leaves that value unchanged.
    ''' </summary>
    Public Shared Sub DB_Update_Laenge()
        Dim int_Merk As Long = 0

        Dim str_Updat As String

        'Tabelle t4
        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_Name_Search_1 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_2 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_GebName_Search_3 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_Name_Search_12 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_Name_Search_13 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_22 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_23 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_GebName_Search_32 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE t4_Beleg_TZ ALTER COLUMN t4_GebName_Search_33 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        'Tabelle w4
        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_Name_Search_1 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_Name_Search_12 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_2 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_GebName_Search_3 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_Name_Search_13 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_22 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_NameZ_Search_23 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_GebName_Search_32 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Updat = "ALTER TABLE w4_Beleg_TZ ALTER COLUMN t4_GebName_Search_33 TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        'Tabelle s4
        str_Updat = "ALTER TABLE s4_Search ALTER COLUMN s1_Search TEXT(25)"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()
        int_Merk += Anzahl

        str_Update_Info1 = str_Update_Info1 & int_Merk.ToString & " Records in Tabelle s1 geändert" & vbCrLf

    End Sub


    ''' <summary>
    ''' Fills a DataTable from the full t4 select only to read its column names, so every row is
    ''' loaded as well. The local myAdapter hides any shared field of that name. The new column is
    ''' added only when t4_Sammel is not found.
    ''' </summary>
    Public Shared Sub DB_Update_Control_B()

        Dim selectCmd As System.Data.Common.DbCommand
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim dt_Schema As DataTable
        Dim str_Fld As String
        Dim int_Merk As Integer = 0

        selectCmd = New OleDb.OleDbCommand("Select * FROM t4_Beleg_TZ")
        myAdapter = New OleDb.OleDbDataAdapter(selectCmd)

        dt_Schema = New DataTable("t4_Schema")

        selectCmd.Connection = con
        myAdapter.Fill(dt_Schema)

        '*** Hiermit durchlaufe ich die Spaltennamen im Schema der Tabelle *** 

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "t4_Sammel" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            DB_Update_ColumnsNew()
        End If

    End Sub

    ''' <summary>
    ''' Adds t4_Sammel to both t4 and w4, then sets it to '0' on t4 alone, one update per stored ID.
    ''' </summary>
    Public Shared Sub DB_Update_ColumnsNew()

        Dim str_Updat As String

        'Erweiterung Tabelle t4.  *** Neue Spalten ergänzt
        str_Updat = "ALTER TABLE t4_Beleg_TZ ADD COLUMN t4_Sammel integer"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()

        RecGes += 1

        'Erweiterung Tabelle w4.  *** Neue Spalten ergänzt
        str_Updat = "ALTER TABLE w4_Beleg_TZ ADD COLUMN t4_Sammel integer"
        mySelect.CommandText = str_Updat
        mySelect.CommandType = CommandType.Text
        DB_Execute()

        RecGes += 1

        str_Update_Info1 = str_Update_Info1 & "Tabelle t4 und w4 ergänzt" & vbCrLf

        'Tabelle t4 normalisieren - hier filetrn ist nicht der Test auf bestimmte Werte entscheidend, sondern das Update generell
        RecGes = 0

        ' The loop starts at index 0, which DB_ID_Load leaves unfilled, so it runs dbl_Anz_t4 + 1
        ' updates. With three rows, RecGes reaches 4.
        For iX As Integer = 0 To dbl_Anz_t4
            str_UString = "t4_Sammel = '0'"   'Test oder echte Arbeit
            mySelect.CommandText = "update t4_Beleg_TZ set " & str_UString & "where t4_ID = " & dbl_Tab_ID(iX)
            DB_Execute()
            RecGes += 1
        Next

        str_Update_Info1 = str_Update_Info1 & RecGes.ToString & " Spalte(n) in Tabelle t4-Beleg normiert" & vbCrLf

    End Sub

    ''' <summary>
    ''' DB_Update_Control_Sys runs earlier in Open_DB and adds a0_Monitor when it is missing. This
    ''' check therefore finds the column unless that ALTER failed, and only in that case adds the
    ''' three monitor columns.
    ''' </summary>
    Public Shared Sub DB_Update_Control_C()

        Dim selectCmd As System.Data.Common.DbCommand
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim dt_Schema As DataTable = Nothing
        Dim str_Fld As String
        Dim str_U As String
        Dim int_Merk As Integer

        int_Merk = 0
        selectCmd = New OleDb.OleDbCommand("Select * FROM a0_System")
        myAdapter = New OleDb.OleDbDataAdapter(selectCmd)
        dt_Schema = New DataTable("t4_Schema")

        selectCmd.Connection = con
        myAdapter.Fill(dt_Schema)

        '*** Hiermit durchlaufe ich die Spaltennamen im Schema der Tabelle *** 

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Monitor" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 1 Then
            Exit Sub
        End If

        'Update Tabelle a0.  *** Neue Spalte ergänzt
        str_U = "ALTER TABLE a0_System ADD COLUMN a0_Monitor Integer"
        mySelect.CommandText = str_U
        mySelect.CommandType = CommandType.Text
        DB_Execute()

        RecGes += 1

        str_U = "ALTER TABLE a0_System ADD COLUMN a0_Mon_PX Integer"
        mySelect.CommandText = str_U
        mySelect.CommandType = CommandType.Text
        DB_Execute()

        RecGes += 1

        str_U = "ALTER TABLE a0_System ADD COLUMN a0_Mon_PY Integer"
        mySelect.CommandText = str_U
        mySelect.CommandType = CommandType.Text
        DB_Execute()

        RecGes += 1

        str_Update_Info1 = str_Update_Info1 & RecGes.ToString & " Spalte(n) in Tabelle a0-System eingefügt" & vbCrLf

    End Sub

    ''' <summary>
    ''' Lists the table names through GetSchema("Tables"), counts them, then scans them by index for
    ''' d4_Sammel. Con is the same shared connection as con, since Visual Basic names ignore case.
    ''' </summary>
    Public Shared Sub DB_Update_Control_D()
        'Anlage der Tabelle d4s_Sammel  20.08.2023
        Dim int_Merk As Integer = 0
        Dim iX, iY As Integer
        Dim str_Tab As String

        iY = 0

        Dim Table As String
        Dim List As New List(Of String)
        Dim dtTbl As DataTable

        dtTbl = Con.GetSchema("Tables")
        List.AddRange(dtTbl.AsEnumerable().[Select](Function(rw) rw("TABLE_NAME").ToString()))

        For Each Table In List
            iY += 1
        Next

        For iX = 0 To iY - 1
            str_Tab = List(iX)
            If str_Tab = "d4_Sammel" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            DB_Create_Tab_d4()
        End If

    End Sub

    ''' <summary>
    ''' Runs the CREATE on its own command instead of through DB_Execute, so a failure here is
    ''' neither logged nor caught. It passes to the caller.
    ''' </summary>
    Public Shared Sub DB_Create_Tab_d4()
        'Anlage der Tabelle d4_Sammel  20.08.2023
        Dim str_CreaTab As String

        str_CreaTab = "CREATE TABLE d4_Sammel (d4_ID         integer NOT NULL PRIMARY KEY, d4_Nr         smallint, d4_Bez        varchar(50) )"

        Dim Myconnection As New OleDb.OleDbCommand(str_CreaTab, con)
        Myconnection.ExecuteNonQuery()

        str_Update_Info1 = str_Update_Info1 & " Tabelle d4 eingefügt" & vbCrLf

    End Sub

    ''' <summary>
    ''' Takes the a0 column list once, then checks it for each of seven columns: a0_MerkUpdate,
    ''' a0_Monitor, a0_Mon_PX, a0_Mon_PY, a0_Res1_Int, a0_Res2_Int and a0_Demo_Anz. Each column is
    ''' added only if it is absent. The list is not refreshed after an ALTER, which does not matter
    ''' because each check looks for a different name.
    ''' </summary>
    Public Shared Sub DB_Update_Control_Sys()

        'Ergänzung der Spalte int_Merk_Upd  a0_Update   Test  20.08.2023

        Dim selectCmd As System.Data.Common.DbCommand
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim dt_Schema As DataTable
        Dim str_Fld, str_U As String
        Dim int_Merk As Integer = 0

        RecGes = 0

        selectCmd = New OleDb.OleDbCommand("Select * FROM a0_System")
        myAdapter = New OleDb.OleDbDataAdapter(selectCmd)
        dt_Schema = New DataTable("t4_Schema")

        selectCmd.Connection = con
        myAdapter.Fill(dt_Schema)

        '*** Hiermit durchlaufe ich die Spaltennamen im Schema der Tabelle *** 

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_MerkUpdate" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_MerkUpdate Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        ' Cleared before each scan, so one column's result cannot carry over into the next check.
        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Monitor" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Monitor Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Mon_PX" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Mon_PX Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Mon_PY" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Mon_PY Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Res1_Int" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Res1_Int Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Res2_Int" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Res2_Int Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        int_Merk = 0

        For Each NewDataColumn As DataColumn In dt_Schema.Columns
            str_Fld = NewDataColumn.ColumnName
            If str_Fld = "a0_Demo_Anz" Then
                int_Merk = 1
            End If
        Next

        If int_Merk = 0 Then
            str_U = "ALTER TABLE a0_System ADD COLUMN a0_Demo_Anz Integer"
            mySelect.CommandText = str_U
            mySelect.CommandType = CommandType.Text
            DB_Execute()
            RecGes += 1
        End If

        ' The message is added only when something was inserted. For example, adding a0_Monitor
        ' and a0_Mon_PX reports "2 Spalte(n) in Tabelle a0-System eingefügt".
        If RecGes > 0 Then
            str_Update_Info1 = str_Update_Info1 & RecGes.ToString & " Spalte(n) in Tabelle a0-System eingefügt" & vbCrLf
        End If

    End Sub

End Class
