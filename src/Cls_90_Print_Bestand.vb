''' <summary>
''' Prints a stock list page by page from a PrintPage handler. Print_Dok_BS derives the layout from
''' the page margins. It then fills the header and footer texts and the row arrays tx_Zeil1 to
''' tx_Zeil3 through the other methods. Finally it draws the 35-row slice that belongs to page
''' int_L1. The rows are cleared and refilled from the stock arrays on every page.
''' </summary>
Friend Class Cls_90_Print_Bestand


    Public Shared Sub Print_Dok_BS(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyPen As Drawing.Pen
        Dim pr_Graphic As System.Drawing.Graphics
        Dim int_L2 As Integer
        Dim int_L3 As Integer
        Dim pr_Rectangle As System.Drawing.Rectangle

        Dim font9 As New Font("Arial", 14)
        Dim font8 As New Font("Arial", 8)
        Dim font8b As New Font("Arial", 8, FontStyle.Bold)

        MyPen = New Drawing.Pen(Color.FromArgb(255, 0, 0, 0), 2)

        pr_Graphic = e.Graphics

        LH0 = font9.GetHeight(e.Graphics)
        LH1 = font8.GetHeight(e.Graphics)

        pr_LR = e.MarginBounds.Left
        pr_RR = e.MarginBounds.Right
        pr_OR = e.MarginBounds.Top
        pr_UR = e.MarginBounds.Bottom

        pr_NB = pr_RR - pr_LR

        ' Columns are placed at fractions of the right margin edge. With the right margin at 800,
        ' pr_DP is 200, pr_D2 is 600, and pr_MP becomes 400 + 200 = 600, so the page number lines
        ' up with the count column.
        pr_MP = pr_RR / 2
        pr_HP = pr_RR / 2 - 50
        pr_DP = pr_RR / 4
        pr_D2 = pr_DP * 3

        pr_MP = pr_MP + pr_DP

        ' The footer rule sits one large line height above the bottom margin.
        pr_FP = pr_UR - LH0

        pr_SP = pr_FP - LH0 * 2
        pr_PP = pr_FP - LH0 * 3

        Call Print_Bestand_Kopf()
        Call Print_Zeilen_BS_Clear()
        Call Print_Daten_BS()
        Call Print_Bestand_Fuss()

        ' A gray band two large lines high is drawn behind the header text.
        pr_Rectangle = New Rectangle(pr_LR, pr_OR, pr_NB, LH0 * 2)
        pr_Graphic.FillRectangle(Brushes.LightGray, pr_Rectangle)

        pr_OR = pr_OR + LH1

        pr_Graphic.DrawString(tx_Kopf01, font9, Brushes.Black, pr_LR, pr_OR)
        pr_Graphic.DrawString(tx_Kopf02, font9, Brushes.Black, pr_MP, pr_OR)
        pr_OR = pr_OR + LH0

        pr_OR = pr_OR + LH0

        int_L2 = 1

        pr_Graphic.DrawString("Best-KZ", font8b, Brushes.Black, pr_LR, pr_OR)
        pr_Graphic.DrawString("Bezeichnung", font8b, Brushes.Black, pr_DP, pr_OR)
        pr_Graphic.DrawString("Anzahl", font8b, Brushes.Black, pr_D2, pr_OR)
        pr_OR = pr_OR + LH0


        pr_Graphic.DrawLine(Pens.Black, pr_LR, pr_OR, pr_RR, pr_OR)
        pr_OR = pr_OR + LH1


        ' Page n shows rows 35n-34 to 35n; page 2, for example, shows rows 36 to 70.
        int_PRV = int_L1 * 35 - 34
        int_PRB = int_PRV + 34

        For int_L3 = int_PRV To int_PRB
            ' A first column of XX draws a separator rule instead of a row, using two small line
            ' heights instead of one large one.
            If tx_Zeil1(int_L3) = "XX" Then
                pr_OR = pr_OR + LH1
                pr_Graphic.DrawLine(Pens.Black, pr_LR, pr_OR, pr_RR, pr_OR)
                pr_OR = pr_OR + LH1
            Else
                pr_Graphic.DrawString(tx_Zeil1(int_L3), font8, Brushes.Black, pr_LR, pr_OR)
                pr_Graphic.DrawString(tx_Zeil2(int_L3), font8, Brushes.Black, pr_DP, pr_OR)
                pr_Graphic.DrawString(tx_Zeil3(int_L3), font8, Brushes.Black, pr_D2, pr_OR)
                pr_OR = pr_OR + LH0
            End If
            int_L2 = int_L2 + 1
        Next
        pr_OR = pr_OR + LH1

        pr_Graphic.DrawLine(Pens.Black, pr_LR, pr_FP, pr_RR, pr_FP)
        pr_FP = pr_FP + LH1

        pr_Graphic.DrawString(tx_Fuss01, font8, Brushes.Black, pr_LR, pr_FP)
        pr_Graphic.DrawString(str_SysDat & " " & TimeString, font8, Brushes.Black, pr_MP, pr_FP)
        font9.Dispose() : font8.Dispose() : font8b.Dispose() : MyPen.Dispose()


    End Sub


    Public Shared Sub Print_Bestand_Kopf()

        tx_Kopf01 = str_Prog_Name & "  " & str_Prog_Rel
        tx_Kopf02 = "Seite: " & int_L1.ToString & " / " & int_PR1.ToString

    End Sub

    Public Shared Sub Print_Bestand_Fuss()
        tx_Fuss01 = str_Copyright
    End Sub


    Public Shared Sub Print_Daten_BS()
        ' This local int_L1 hides the shared page number, which therefore stays unchanged here.
        ' Rows are filled from index 1, one per stock entry, so row 0 stays empty.
        Dim int_L1 As Integer

        For int_L1 = 1 To int_AnzBest
            tx_Zeil1(int_L1) = tx_BKZ1(int_L1)
            tx_Zeil2(int_L1) = tx_BKZ1_L(int_L1)
            tx_Zeil3(int_L1) = int_BKZ1_A(int_L1)
        Next

    End Sub

    ''' <summary>
    ''' Clears every row. The rows grow to hold all int_PR1 pages of 35 rows, at least 0 to 80.
    ''' </summary>
    Public Shared Sub Print_Zeilen_BS_Clear()
        Dim int_LL1 As Integer

        If int_PR1 * 35 > UBound(tx_Zeil1) Then ReDim tx_Zeil1(int_PR1 * 35), tx_Zeil2(int_PR1 * 35), tx_Zeil3(int_PR1 * 35)
        int_LL1 = 0
        ' The Do loop runs at least once, clearing index 0 through the upper bound.
        Do
            tx_Zeil1(int_LL1) = ""
            tx_Zeil2(int_LL1) = ""
            tx_Zeil3(int_LL1) = ""
            int_LL1 = int_LL1 + 1
        Loop While int_LL1 <= UBound(tx_Zeil1)

    End Sub


End Class
