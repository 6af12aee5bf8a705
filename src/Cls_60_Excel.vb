' Exports every row of the table tx_Tab(i_Tab, i_Tab2) to a CSV file under str_KB01\Export, named
' with the date and time. Fields are quoted and separated by semicolons, and the file is written
' in UTF-16. The int_ex_Col flags pick the columns, and tx_t1_Col supplies their headings. When
' int_Merk_DBScan is 1 the file gets the PrfScan prefix, and rows whose scan image already exists
' under TZ_Scans are left out. Transfer_Excel is the entry point and clears that flag after each
' run.
Imports System.IO
Imports System.Text
Imports QUABERA.Cls_00_Def
Public Class Cls_60_Excel

    Public Shared Sub Transfer_Excel()

        Call Transfer_csv_Zellen()
        ' Scan-check mode holds for one export only, also one that left early.
        int_Merk_DBScan = 0

    End Sub


    Public Shared Sub Transfer_csv_Zellen()

        Dim str_myID As String
        Dim str_Name, str_Geb, str_Vor As String
        Dim str_EinSDatJ, str_EinSDatM, str_EinSDatT As String
        Dim str_PicName1 As String
        Dim int_Dummy As Integer
        Dim int_SammNr_filt As Integer

        ' TimeString is "HH:mm:ss", so taking characters 1–2, 4–5 and 7–8 turns 14:30:05 into
        ' 143005.
        Dim str_act_Time As String = Mid(TimeString, 1, 2) + Mid(TimeString, 4, 2) + Mid(TimeString, 7, 2)
        ex_Pfad = str_KB01 + "\Export"

        ' The date part is dt as four-digit year and two-digit month and day, giving names like
        ' Exp-yyyyMMdd_143005.csv.
        ex_File = ex_Pfad + "\Exp-" + _
               dt.Year.ToString("0000") + dt.Month.ToString("00") + dt.Day.ToString("00") + "_" + str_act_Time + ".csv"

        If int_Merk_DBScan = 1 Then
            ex_File = ex_Pfad + "\PrfScan-" + _
            dt.Year.ToString("0000") + dt.Month.ToString("00") + dt.Day.ToString("00") + "_" + str_act_Time + ".csv"
        End If

        Dim dataReader As OleDb.OleDbDataReader
        Dim i, j As Integer
        Dim array(32) As String

        mySelect.Connection = Con

        '---Zu übertragende Sätze ermitteln
        mySelect.CommandText = "select count(*) from " & tx_Tab(i_Tab, i_Tab2)
        NumRecords = Cls_02_DB.GetNumberOfRecords(Con, tx_Tab(i_Tab, i_Tab2))

        ' An empty table creates no file and no folder.
        If NumRecords = 0 Then
            Exit Sub
        End If

        ' When the count equals dbl_Anz_t4, the user must confirm; No is the default button, and
        ' answering No exits before any folder or file is made.
        If NumRecords = dbl_Anz_t4 Then
            If MsgBox("Soll wirklich der Gesamtbestand (" + NumRecords.ToString + ") exportiert werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Excel-Export") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If Directory.Exists(ex_Pfad) Then
        Else
            Directory.CreateDirectory(ex_Pfad)
        End If

        ' FileMode.Create overwrites a file of the same name, such as a second export within the
        ' same second.
        Using mstream As New FileStream(ex_File, FileMode.Create)
            Using sw As New StreamWriter(mstream, Encoding.Unicode)


                '------------------ Header
                For j = 0 To 32
                    If int_ex_Col(j) = 1 Then
                        sw.Write(String.Format("""{0}"";", tx_t1_Col(j)))
                    End If
                Next
                sw.WriteLine()


                mySelect.Connection = Con
                ' Row values are read by position with dataReader(i), so the table's column order
                ' must match the indexes of int_ex_Col and tx_t1_Col.
                mySelect.CommandText = "select * from " & tx_Tab(i_Tab, i_Tab2)

                dataReader = mySelect.ExecuteReader()
                i = 0

                Do While dataReader.Read

                    ' int_Samm_Pic is cleared for each row, so a null t4_Sammel counts as none.
                    int_Samm_Pic = 0
                    str_Name = "" : str_Geb = "" : str_Vor = ""
                    str_EinSDatJ = "" : str_EinSDatM = "" : str_EinSDatT = ""

                    str_myID = ""
                    str_PicName1 = ""
                    int_SammNr_filt = 0

                    myNull = IsDBNull(dataReader("t4_Name"))
                    If myNull = False Then
                        str_Name = CStr(dataReader("t4_Name"))
                    End If

                    myNull = IsDBNull(dataReader("t4_GebName"))
                    If myNull = False Then
                        str_Geb = CStr(dataReader("t4_GebName"))
                    End If

                    myNull = IsDBNull(dataReader("t4_Vorname"))
                    If myNull = False Then
                        str_Vor = CStr(dataReader("t4_Vorname"))
                    End If

                    myNull = IsDBNull(dataReader("t4_SDat_JJ"))
                    If myNull = False Then
                        str_EinSDatJ = CStr(dataReader("t4_SDat_JJ"))
                    Else
                        str_EinSDatJ = "0000"
                    End If

                    ' Val takes the leading number, so "7" becomes 07 for month and day and "98"
                    ' becomes 0098 for the year; text that is not a number gives 0.
                    int_Dummy = CInt(Val(str_EinSDatJ))
                    str_EinSDatJ = int_Dummy.ToString("0000")

                    myNull = IsDBNull(dataReader("t4_SDat_MM"))
                    If myNull = False Then
                        str_EinSDatM = CStr(dataReader("t4_SDat_MM"))
                    Else
                        str_EinSDatM = "00"
                    End If

                    int_Dummy = CInt(Val(str_EinSDatM))
                    str_EinSDatM = int_Dummy.ToString("00")

                    myNull = IsDBNull(dataReader("t4_SDat_TT"))
                    If myNull = False Then
                        str_EinSDatT = CStr(dataReader("t4_SDat_TT"))
                    Else
                        str_EinSDatT = "00"
                    End If

                    int_Dummy = CInt(Val(str_EinSDatT))
                    str_EinSDatT = int_Dummy.ToString("00")

                    myNull = IsDBNull(dataReader("t4_Sammel"))
                    If myNull = False Then
                        int_Samm_Pic = CInt(Val(dataReader("t4_Sammel")))
                    End If

                    ' The image name is Name_[Birthname_]Firstname_yyyyMMdd_a.jpg, with the birth
                    ' name only when non-empty; A, empty, B and 1950/3/7 give A_B_19500307_a.jpg.
                    str_PicName1 = str_PicName1 + str_Name + "_"
                    If str_Geb > "" Then
                        str_PicName1 = str_PicName1 + str_Geb + "_"
                    End If

                    str_PicName1 = str_PicName1 + str_Vor + "_"
                    str_PicName1 = str_PicName1 + str_EinSDatJ + str_EinSDatM + str_EinSDatT + "_a" + ".jpg"

                    ' A collection number replaces the whole name, so 42 gives 000042_a.jpg.
                    If int_Samm_Pic > 0 Then
                        str_PicName1 = int_Samm_Pic.ToString("000000") + "_a.jpg"
                    End If

                    ' The path joins str_KB01, TZ_Scans and the name with forward slashes.
                    str_ViewPath = str_KB01 + "/TZ_Scans/" + str_PicName1

                    ' In scan-check mode a row is skipped only when its image file exists, so the
                    ' export lists the rows still lacking a scan.
                    If int_Merk_DBScan = 1 Then
                        If File.Exists(str_ViewPath) Then
                            str_PicName1 = ""
                            int_SammNr_filt = 1
                        End If
                    End If

                    If int_SammNr_filt = 0 Then
                        For i = 0 To 32
                            If int_ex_Col(i) = 1 Then
                                ' A double quote inside a field is doubled, as CSV asks.
                                array(i) = dataReader(i).ToString.Replace("""", """""")
                                sw.Write(String.Format("""{0}"";", array(i)))
                            End If
                        Next
                        sw.WriteLine()

                    End If
                Loop

                dataReader.Close()

            End Using
        End Using

        ' Clears the flag on a full run; the early exits above skip this line.
        int_Merk_DBScan = 0

    End Sub

End Class
