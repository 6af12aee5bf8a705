''' <summary>
''' Moves up to four scanned images into the TZ_Scans folder, naming them from the form fields or
''' from a collective number.
''' </summary>
Public Class Cls_40_Picture_Beleg


    Public Shared Sub PictureBeleg_New()
        Dim str_OldName As String
        Dim int_AddMin As Integer

        str_Modul = "PictureBeleg_New"

        ' Without a collective number, the name is surname, birth name (only if given), first name
        ' and a yyyyMMdd date, joined by underscores. Day and month are padded to two digits and
        ' the year to four, and the padded values are written back into the boxes.
        If int_SammelNR = 0 Then
            With FormTZ
                .tx_1_SDat_TT.Text = Format(Val(.tx_1_SDat_TT.Text), "00")
                .tx_1_SDat_MM.Text = Format(Val(.tx_1_SDat_MM.Text), "00")
                .tx_1_SDat_JJ.Text = Format(Val(.tx_1_SDat_JJ.Text), "0000")
                str_PicNameX = ""
                str_PicNameX = str_PicNameX & .tx_1_Name.Text & "_"
                If .tx_1_GebName.Text = "" Then
                Else
                    str_PicNameX = str_PicNameX & .tx_1_GebName.Text & "_"
                End If
                str_PicNameX = str_PicNameX & .tx_1_Vorname.Text & "_"
                str_PicNameX = str_PicNameX & .tx_1_SDat_JJ.Text & .tx_1_SDat_MM.Text & .tx_1_SDat_TT.Text
            End With
        End If

        ' A positive number gives six zero-padded digits, e.g. 42 becomes 000042. A negative
        ' number leaves str_PicNameX as it was.
        If int_SammelNR > 0 Then
            str_PicNameX = int_SammelNR.ToString("000000")
        End If

        For int_AddMin = 1 To 4
            ' Empty slots are skipped, and each moved file keeps its slot's ending from
            ' str_img_End.
            If str_ViewP(int_AddMin) = "" Then
            Else
                str_OldName = str_KB01 & "\TZ_Scans\" & str_PicNameX & str_img_End(int_AddMin)

                Try
                    System.IO.File.Move(str_ViewP(int_AddMin), str_OldName)
                Catch ex As Exception
                    ' The scan stays where it is, e.g. in Work when TZ_Scans has one of that name.
                    MsgBox(ex.Message)
                End Try
            End If
        Next

    End Sub

End Class
