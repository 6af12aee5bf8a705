''' <summary>
''' Turns the day, month and year boxes of four dates on FormTZ into a weekday name. Each Ermitteln_
''' reader copies its three boxes into the shared str_Tag, str_Mon and str_Jahr, calls Datum_String,
''' and writes the resulting str_WeekDay into that date's Day box. Datum_String also leaves int_Tag,
''' int_Mon, int_Jahr, str_Dat and int_Text_Color set for other code to read.
''' </summary>
Class Cls_80_Datum

    ''' <summary>
    ''' A part that is not numeric is kept as 0 in the str_Old value and cleared in the shared
    ''' str_Tag, str_Mon and str_Jahr, which Datum_String reads, so they are set before the call.
    ''' </summary>
    Public Shared Sub Ermitteln_GDay()
        '   Wochentag ermitteln
        Dim okay As Boolean
        With FormTZ
            okay = IsNumeric(.tx_1_GDat_TT.Text)
            If okay = True Then
                str_Tag = .tx_1_GDat_TT.Text
                str_OldD1 = str_Tag
            Else
                str_Tag = "" : str_OldD1 = 0
            End If
            okay = IsNumeric(.tx_1_GDat_MM.Text)
            If okay = True Then
                str_Mon = .tx_1_GDat_MM.Text
                str_OldM1 = str_Mon
            Else
                str_Mon = "" : str_OldM1 = 0
            End If
            okay = IsNumeric(.tx_1_GDat_JJ.Text)
            If okay = True Then
                str_Jahr = .tx_1_GDat_JJ.Text
                str_OldY1 = str_Jahr
            Else
                str_Jahr = "" : str_OldY1 = 0
            End If
            ' Set to 1 on every call, whether or not the three parts were numeric.
            int_FGdat = 1
            Datum_String()
            .tx_1_GDat_Day.Text = str_WeekDay
        End With
    End Sub

    Public Shared Sub Ermitteln_SDay()
        Dim okay As Boolean
        With FormTZ
            okay = IsNumeric(.tx_1_SDat_TT.Text)
            If okay = True Then
                str_Tag = .tx_1_SDat_TT.Text
                str_OldD2 = str_Tag
            Else
                str_Tag = "" : str_OldD2 = 0
            End If
            okay = IsNumeric(.tx_1_SDat_MM.Text)
            If okay = True Then
                str_Mon = .tx_1_SDat_MM.Text
                str_OldM2 = str_Mon
            Else
                str_Mon = "" : str_OldM2 = 0
            End If
            okay = IsNumeric(.tx_1_SDat_JJ.Text)
            If okay = True Then
                str_Jahr = .tx_1_SDat_JJ.Text
                str_OldY2 = str_Jahr
            Else
                str_Jahr = "" : str_OldY2 = 0
            End If
            int_FSdat = 1
            Datum_String()
            .tx_1_SDat_Day.Text = str_WeekDay
        End With
    End Sub

    ''' <summary>
    ''' Unlike the birth and death readers, the text goes to Datum_String unchecked and no str_Old
    ''' values are kept, so the numeric test happens only in Datum_String.
    ''' </summary>
    Public Shared Sub Ermitteln_R1Day()
        With FormTZ
            str_Tag = .tx_1_R1Dat_TT.Text
            str_Mon = .tx_1_R1Dat_MM.Text
            str_Jahr = .tx_1_R1Dat_JJ.Text
            Datum_String()
            .tx_1_R1Dat_Day.Text = str_WeekDay
        End With
    End Sub

    Public Shared Sub Ermitteln_R2Day()

        With FormTZ
            str_Tag = .tx_1_R2Dat_TT.Text
            str_Mon = .tx_1_R2Dat_MM.Text
            str_Jahr = .tx_1_R2Dat_JJ.Text
            Datum_String()
            .tx_1_R2Dat_Day.Text = str_WeekDay
        End With

    End Sub

    Public Shared Sub Datum_String()
        '   Datum an Zahlen übertragen
        str_WeekDay = ""
        ' int_Text_Color starts at 0, and any bad part raises it to 2; nothing later in the call
        ' lowers it again.
        int_Text_Color = 0

        If IsNumeric(str_Tag) Then
            int_Tag = Val(str_Tag)
        Else
            int_Tag = 0
            int_Text_Color = 2
        End If
        ' A day over 31 or a month over 12 only marks the colour and keeps the value. The CDate
        ' parse below then fails, so 32.01.1900 gives ungültig.
        If int_Tag > 31 Then
            int_Text_Color = 2
        End If
        If IsNumeric(str_Mon) Then
            int_Mon = Val(str_Mon)
        Else
            int_Mon = 0
            int_Text_Color = 2
        End If
        If int_Mon > 12 Then
            int_Text_Color = 2
        End If
        If IsNumeric(str_Jahr) Then
            int_Jahr = Val(str_Jahr)
        Else
            int_Jahr = 0
            int_Text_Color = 2
        End If

        ' The date is unknown only when all three parts are 0, and str_WeekDay then stays empty.
        ' One nonzero part is enough to build a string and try a parse.
        If int_Tag = 0 And int_Mon = 0 And int_Jahr = 0 Then
            str_Dat = "unbekannt"
        Else
            str_Dat = ""
            ' Parts are zero-padded, so day 5, month 3 and year 1901 give 05.03.1901. A zero part
            ' is padded too, as in 00.03.1901, which does not parse.
            str_Dat = int_Tag.ToString("00") & "."
            str_Dat = str_Dat & int_Mon.ToString("00") & "."
            str_Dat = str_Dat & int_Jahr.ToString("0000")
            Try
                datevalue = CDate(str_Dat)
                ' The dddd format gives the full weekday name in the current culture.
                str_WeekDay = datevalue.ToString("dddd")
            Catch myerror As Exception
                str_WeekDay = "ungültig"
            End Try
        End If

    End Sub

End Class
