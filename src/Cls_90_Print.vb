' Prints one record from FormTZ as a single page, as a PrintPage handler. Print_Dok_TZ measures
' the margins and derives the column and footer positions into shared pr_ fields. It then calls
' Print_Kopf, Print_Zeilen_Clear, Print_Daten_TZ and Print_Fuss to fill the shared texts
' tx_Kopf01, tx_Zeil1/tx_Zeil2, tx_Sig and tx_Fuss01. Only after that does it draw the grey header
' band, the label and value rows, up to two images side by side, an optional note about further
' scans, and the signature and footer lines. Clearing has to run before filling, because
' Print_Daten_TZ writes only the rows it uses.
Imports System.Drawing.Printing

Class Cls_90_Print

    ''' <summary>
    ''' e.HasMorePages is left at its default, so the document ends after this page.
    ''' </summary>
    Public Shared Sub Print_Dok_TZ(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim gr As Graphics = e.Graphics
        Dim i As Integer                                        ' Zähler für alle Anwendungen
        Dim font As New Font("Arial", 14)                       ' Überschrift 
        Dim normalfont As New Font("Arial", 8)
        Dim fetfont As New Font("Arial", 8, FontStyle.Bold)     ' Abschnitt 
        Dim myPen As New Pen(Color.FromArgb(255, 0, 0, 0), 2)

        ' LH0 is the line height of the 14-point font and LH1 that of the 8-point font, both in
        ' the page's graphics units. Every vertical step below is a multiple of these.
        LH0 = font.GetHeight(e.Graphics)
        LH1 = normalfont.GetHeight(e.Graphics)

        pr_LR = e.MarginBounds.Left         ' links   [LeftMargin]
        pr_RR = e.MarginBounds.Right        ' rechts  [RightMargin]
        pr_OR = e.MarginBounds.Top          ' oben    [TopMargin]
        pr_UR = e.MarginBounds.Bottom       ' unten   [BottomMargin]

        ' With a left margin at 100 and a right margin at 750, the usable width is 650. The halves
        ' then start at 100 and 425 with pr_HX 325, and the quarters are 162.5 wide.
        pr_NB = pr_RR - pr_LR               '   Nutzbreite

        '   Druckbereich in x Spalten unterteilen
        pr_H1 = pr_LR
        pr_H2 = pr_NB / 2 + pr_LR
        pr_HX = pr_NB / 2                   ' Halbe Breite

        pr_D1 = pr_LR
        pr_D2 = pr_NB / 3 + pr_LR
        pr_D3 = pr_NB / 3 * 2 + pr_LR
        pr_DX = pr_NB / 3                   ' Drittel breite

        pr_V1 = pr_LR
        pr_V2 = pr_NB / 4 + pr_LR
        pr_V3 = pr_NB / 4 * 2 + pr_LR
        pr_V4 = pr_NB / 4 * 3 + pr_LR
        pr_VX = pr_NB / 4                   ' Viertel breite

        pr_MP = pr_RR / 2
        pr_HP = pr_NB / 2
        pr_DP = pr_RR / 3
        ' The second assignment replaces the first. With pr_RR 750, pr_DP is 250 and pr_MP becomes
        ' 375 + 250 = 625. pr_DP is a third of the right edge, not of the usable width, and it
        ' sets the value column.
        pr_MP = pr_RR / 2 + pr_DP

        '   Position der Fusszeilen und Signatur, dem unteren Rand abzüglich
        '   LH, LH * 2, LH * 3 vom unteren Rand zuweisen.
        pr_FP = pr_UR - LH0                 ' Position der 1. Fusszeile
        pr_SP = pr_FP - LH0 * 2             ' Position der unteren Abschlusszeile
        pr_PP = pr_FP - LH0 * 3             ' Position Unterschrift und Bestand
        '
        Print_Kopf()                        ' Druckkopf einfügen
        Print_Zeilen_Clear()                ' Zeilen bereinigen
        Print_Daten_TZ()                    ' Inhalte der Datei
        Print_Fuss()                        ' Fusszeile einfügen

        '   Untersstrich für die Überschriftszeile
        Dim rectf3 As Rectangle             ' Unterstrich hinter Kopf
        ' The band is two LH0 high at the top margin. It is filled first so that the title is
        ' drawn over it.
        rectf3 = New Rectangle(pr_LR, pr_OR, pr_NB, LH0 * 2)
        gr.FillRectangle(Brushes.LightGray, rectf3)

        '   Druckkopf eintragen
        pr_OR = pr_OR + LH1 ' Abstand einfügen
        gr.DrawString(tx_Kopf01, font, Brushes.Black, pr_LR, pr_OR)
        pr_OR = pr_OR + LH0 ' Abstand einfügen
        '
        '   Inhaltzeilen eintragen
        pr_OR = pr_OR + LH0
        ' Rows 1 to 20 are drawn, the most that Print_Daten_TZ fills. An XX row becomes a rule with
        ' LH1 of space on each side.
        For i = 1 To 20
            If tx_Zeil1(i) = "XX" Then
                pr_OR = pr_OR + LH1
                gr.DrawLine(Pens.Black, pr_LR, pr_OR, pr_RR, pr_OR)
                pr_OR = pr_OR + LH1
            Else
                gr.DrawString(tx_Zeil1(i), normalfont, Brushes.Black, pr_LR, pr_OR)
                ' The bold value is drawn at pr_DP, level with its label.
                gr.DrawString(tx_Zeil2(i), fetfont, Brushes.Black, pr_DP, pr_OR)
                pr_OR = pr_OR + LH0
            End If
        Next

        '   Ausdruck der Bilder
        pr_B1 = pr_H1
        pr_B2 = pr_H2
        pr_B3 = 0
        pr_B4 = 0
        pr_BX = pr_HX

        Dim rectf1 As Rectangle                     ' Rechteck für Bild 1
        Dim rectf2 As Rectangle                     ' Rechteck für Bild 2

        ' Each image gets just under half the width, and the second starts 10 past the middle,
        ' which leaves a 15-unit gap. Both reach from the cursor below the rows down to 5 above
        ' pr_PP.
        rectf1 = New Rectangle(pr_B1, pr_OR, pr_BX - 5, pr_PP - pr_OR - 5)
        rectf2 = New Rectangle(pr_B2 + 10, pr_OR, pr_BX - 5, pr_PP - pr_OR - 5)

        ' When int_Pic(n) is 1, the image is stretched into its rectangle, and a border is drawn
        ' one unit outside its top and left edges.
        If int_Pic(1) = 1 Then
            gr.DrawImage(img_Help(1), rectf1)
            rectf1 = New Rectangle(rectf1.X - 1, rectf1.Y - 1, rectf1.Width + 1, rectf1.Height + 1)
            gr.DrawRectangle(Pens.Black, rectf1)
        End If

        If int_Pic(2) = 1 Then
            gr.DrawImage(img_Help(2), rectf2)
            rectf2 = New Rectangle(rectf2.X - 1, rectf2.Y - 1, rectf2.Width + 1, rectf2.Height + 1)
            gr.DrawRectangle(Pens.Black, rectf2)
        End If

        If int_Pic(3) = 1 Then
            ' pr_SP minus one LH0 equals pr_PP (920 in the example above), so this note sits on
            ' the level of the rule drawn next.
            pr_OR = pr_SP - LH0 * 1
            gr.DrawString("Weitere Scans vorhanden", normalfont, Brushes.Black, pr_LR, pr_OR)
        End If
        '
        pr_OR = pr_OR + LH1
        ' The rule is drawn at pr_PP, not at the cursor. The cursor and the pr_PP increments below
        ' do not affect any later drawing.
        gr.DrawLine(Pens.Black, pr_LR, pr_PP, pr_RR, pr_PP)
        pr_PP = pr_PP + LH1

        '   Unter der Linie Bestand und Unterschrift
        gr.DrawString(tx_Sig, normalfont, Brushes.Black, pr_LR, pr_SP)
        gr.DrawString(tx_Bestand, normalfont, Brushes.Black, pr_DP, pr_SP)

        ' Unterstrich
        gr.DrawLine(Pens.Black, pr_LR, pr_FP, pr_RR, pr_FP)
        pr_FP = pr_FP + LH1

        '   Fusszeilen eintragen
        gr.DrawString(tx_Fuss01, normalfont, Brushes.Black, pr_LR, pr_FP)
        ' The footer text starts at the left margin, and the system date and current time at
        ' pr_MP, one LH1 below the footer rule.
        gr.DrawString(str_SysDat & " " & TimeString, normalfont, Brushes.Black, pr_MP, pr_FP)
        font.Dispose() : normalfont.Dispose() : fetfont.Dispose() : myPen.Dispose()

    End Sub

    ''' <summary>
    ''' The subtitle replaces the program title only when int_Reg equals int_Reg_Bestand.
    ''' </summary>
    Public Shared Sub Print_Kopf()
        tx_Kopf01 = str_Prog_Titel
        If int_Reg = int_Reg_Bestand Then
            tx_Kopf01 = str_Prog_SubTitel
        End If

    End Sub

    Public Shared Sub Print_Fuss()
        tx_Fuss01 = str_Prog_Name & " " & str_Prog_Rel & " " & str_Copyright
    End Sub

    ''' <summary>
    ''' Fills label/value rows from 1 upward in a fixed order. There are 16 rows with short notes
    ''' and no extra dates, and at most 20 with both extra dates and a three-piece note, which
    ''' matches the 20 rows drawn. An XX row is a divider, and its value is not set.
    ''' </summary>
    Public Shared Sub Print_Daten_TZ()
        Dim tx As String
        Dim j, k, z As Integer
        Dim MaxLen As Integer = 85
        z = 0
        With FormTZ

            z = z + 1
            tx_Zeil1(z) = "Name"
            tx_Zeil2(z) = .tx_1_Name.Text
            z = z + 1
            tx_Zeil1(z) = "Vorname"
            tx_Zeil2(z) = .tx_1_Vorname.Text
            z = z + 1
            tx_Zeil1(z) = "Namenszusatz"
            tx_Zeil2(z) = .tx_1_NameZ.Text
            z = z + 1
            tx_Zeil1(z) = "Geburtsname"
            tx_Zeil2(z) = .tx_1_GebName.Text
            '
            z = z + 1
            tx_Zeil1(z) = "XX"
            '
            z = z + 1
            tx_Zeil1(z) = "Geburtsdatum"
            ' The raw box texts are joined with dots, so empty boxes print as "..".
            tx_Zeil2(z) = .tx_1_GDat_TT.Text & "." & .tx_1_GDat_MM.Text & "." & .tx_1_GDat_JJ.Text
            z = z + 1
            tx_Zeil1(z) = "Geburtsort"
            tx_Zeil2(z) = .tx_1_GOrt.Text
            z = z + 1
            tx_Zeil1(z) = "Sterbedatum"
            tx_Zeil2(z) = .tx_1_SDat_TT.Text & "." & .tx_1_SDat_MM.Text & "." & .tx_1_SDat_JJ.Text
            z = z + 1
            tx_Zeil1(z) = "Sterbeort"
            tx_Zeil2(z) = .tx_1_SOrt.Text
            z = z + 1
            tx_Zeil1(z) = "Alter"
            tx_Zeil2(z) = .tx_1_Alter.Text
            '
            z = z + 1
            tx_Zeil1(z) = "XX"
            '
            z = z + 1
            tx_Zeil1(z) = "Titel"
            tx_Zeil2(z) = .tx_1_Titel.Text
            z = z + 1
            tx_Zeil1(z) = "Beruf"
            tx_Zeil2(z) = .tx_1_Beruf.Text
            ' An extra date row is added only when its int_Msk_Merk flag is 1, and its label comes
            ' from tx_Msk_Text. Each flag shifts all later rows down by one.
            If int_Msk_Merk(1) = 1 Then
                z = z + 1
                tx_Zeil1(z) = tx_Msk_Text(1)
                tx_Zeil2(z) = .tx_1_R1Dat_TT.Text & "." & .tx_1_R1Dat_MM.Text & "." & .tx_1_R1Dat_JJ.Text
            End If
            If int_Msk_Merk(2) = 1 Then
                z = z + 1
                tx_Zeil1(z) = tx_Msk_Text(2)
                tx_Zeil2(z) = .tx_1_R2Dat_TT.Text & "." & .tx_1_R2Dat_MM.Text & "." & .tx_1_R2Dat_JJ.Text
            End If
            z = z + 1
            tx_Zeil1(z) = "Druckhaus"
            tx_Zeil2(z) = .tx_1_Druck.Text
            z = z + 1
            tx_Zeil1(z) = "Sonstiges"
            tx = .rtx_1_Sonstiges.Text
            k = Len(tx)
            ' Notes longer than 85 characters are cut at the last space within the first 85, at
            ' most three times, and text after the third piece is not printed. A rest of 85
            ' characters or less is printed whole. If no space is found, the row keeps its
            ' cleared value.
            If k > MaxLen Then
                ' For 200 characters with spaces at 80 and 164, the first row gets characters 1 to
                ' 80 and a rest of 120 remains. The second row gets 84 characters and leaves 36.
                ' In the third pass, j reaches Len(tx) = 36 first, so the whole rest becomes the
                ' third row.
                For j = MaxLen To 1 Step -1
                    If Mid(tx, j, 1) = " " Then
                        tx_Zeil2(z) = Mid(tx, 1, j)
                        tx = Mid(tx, j + 1, k - j)
                        Exit For
                    End If
                Next
                For j = MaxLen To 1 Step -1
                    ' The j = Len(tx) test lets a rest shorter than 85 end the search at its own
                    ' length instead of needing a space.
                    If Mid(tx, j, 1) = " " Or j = Len(tx) Then
                        z = z + 1
                        tx_Zeil2(z) = Mid(tx, 1, j)
                        tx = Mid(tx, j + 1, k - j)
                        Exit For
                    End If
                Next
                For j = MaxLen To 1 Step -1
                    If Mid(tx, j, 1) = " " Or j = Len(tx) Then
                        z = z + 1
                        tx_Zeil2(z) = Mid(tx, 1, j)
                        tx = Mid(tx, j + 1, k - j) & "..."
                        Exit For
                    End If
                Next
            Else
                tx_Zeil2(z) = .rtx_1_Sonstiges.Text
            End If
            z = z + 1
            tx_Zeil1(z) = "XX"

            ' The ID goes into tx_Sig, which Print_Dok_TZ prints on the signature row.
            tx_Sig = "  ID: " & str_ID

        End With
    End Sub

    ''' <summary>
    ''' Rows 0 to 40 are cleared, which covers all 20 rows that are drawn. Row positions shift with
    ''' the optional rows, so a value left from an earlier page could otherwise show up under a
    ''' divider or a shorter note.
    ''' </summary>
    Public Shared Sub Print_Zeilen_Clear()
        Dim i As Integer
        i = 0
        For i = 0 To 40
            tx_Zeil1(i) = ""
            tx_Zeil2(i) = ""
        Next
    End Sub

End Class
