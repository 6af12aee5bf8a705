''' <summary>
''' Lays out FormTZ: the window for the chosen monitor, and the reserve fields of a1_Mask on the
''' Beleg mask, the filter page and the duplicate comparison, and the sides of the picture
''' comparison.
''' </summary>
Friend Class Cls_10_Mask

    ''' <summary>
    ''' int_Merk_Monitor 2 gives 1280 x 720, 3 gives 1024 x 768, any other value 1920 x 1080. The
    ''' panel and the table follow the window, and int_Grid_W takes the table width.
    ''' </summary>
    Public Shared Sub MaskPos()
        With FormTZ
            .Size = New Size(1920, 1080)
            If int_Merk_Monitor = 2 Then .Size = New Size(1280, 720)
            If int_Merk_Monitor = 3 Then .Size = New Size(1024, 768)
            .Panel1.Size = New Size(.ClientSize.Width - .Panel1.Left * 2, .Statusleiste.Top - .Panel1.Top)
            .dgv.Size = New Size(.Tabelle.Width - .dgv.Left * 2, .Tabelle.Height - .dgv.Top * 2)
            int_Grid_W = .dgv.Width
        End With
    End Sub

    Public Shared Sub MaskPos_1()
        With FormTZ
            Reserve(1, "", .lbl_1_R1Dat, .tx_1_R1Dat_TT, .tx_1_R1Dat_MM, .tx_1_R1Dat_JJ, .tx_1_R1Dat_Day)
            Reserve(2, "", .lbl_1_R2Dat, .tx_1_R2Dat_TT, .tx_1_R2Dat_MM, .tx_1_R2Dat_JJ, .tx_1_R2Dat_Day)
            Reserve(3, "", .lbl_1_R1Text, .tx_1_R1Text)
            Reserve(4, "", .lbl_1_R2Text, .tx_1_R2Text)
            .tx_1_R1Text.MaxLength = int_Msk_Size(3)
            .tx_1_R2Text.MaxLength = int_Msk_Size(4)
        End With
    End Sub

    ''' <summary>
    ''' The filter page has von/bis boxes for the two reserve dates; the tab order follows them.
    ''' </summary>
    Public Shared Sub MaskPos_4()
        With FormTZ
            Reserve(1, " (TT)", .lbl_4_R1DatTT, .tx_4_R1Dat_TT_von, .tx_4_R1Dat_TT_bis)
            Reserve(1, " (MM)", .lbl_4_R1DatMM, .tx_4_R1Dat_MM_von, .tx_4_R1Dat_MM_bis)
            Reserve(1, " (JJ)", .lbl_4_R1DatJJ, .tx_4_R1Dat_JJ_von, .tx_4_R1Dat_JJ_bis)
            Reserve(2, " (TT)", .lbl_4_R2DatTT, .tx_4_R2Dat_TT_von, .tx_4_R2Dat_TT_bis)
            Reserve(2, " (MM)", .lbl_4_R2DatMM, .tx_4_R2Dat_MM_von, .tx_4_R2Dat_MM_bis)
            Reserve(2, " (JJ)", .lbl_4_R2DatJJ, .tx_4_R2Dat_JJ_von, .tx_4_R2Dat_JJ_bis)
        End With
        Cls_50_Detail.Filter_Field_Index()
    End Sub

    Public Shared Sub MaskPos_TZD()
        With FormTZ
            Reserve(1, "", .lbl_TZD_3_R1Dat, .lbl_TZD_4_R1Dat)
            Reserve(2, "", .lbl_TZD_3_R2Dat, .lbl_TZD_4_R2Dat)
            Reserve(3, "", .lbl_TZD_3_ResText1, .lbl_TZD_4_ResText1)
            Reserve(4, "", .lbl_TZD_3_ResText2, .lbl_TZD_4_ResText2)
        End With
    End Sub

    ''' <summary>
    ''' Sides 3 and 4 of the picture comparison show only when int_PicAnz reaches them.
    ''' </summary>
    Public Shared Sub MaskPosPic()
        With FormTZ
            For Each c As Control In New Control() {.pbx_TZP_PA3, .pbx_TZP_PN3, .bt_TZP_PA3, .bt_TZP_PN3, .bt_TZP_InfoA3, .bt_TZP_InfoN3}
                c.Visible = int_PicAnz >= 3
            Next
            For Each c As Control In New Control() {.pbx_TZP_PA4, .pbx_TZP_PN4, .bt_TZP_PA4, .bt_TZP_PN4, .bt_TZP_InfoA4, .bt_TZP_InfoN4}
                c.Visible = int_PicAnz >= 4
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reserve field int_Nr: its caption takes tx_Msk_Text plus str_Zusatz, and caption and fields
    ''' show only while int_Msk_Merk is 1.
    ''' </summary>
    Private Shared Sub Reserve(int_Nr As Integer, str_Zusatz As String, lbl_Text As Label, ParamArray ctl_Feld() As Control)
        Dim b_Sichtbar As Boolean = int_Msk_Merk(int_Nr) = 1
        lbl_Text.Text = tx_Msk_Text(int_Nr) & str_Zusatz
        lbl_Text.Visible = b_Sichtbar
        For Each c As Control In ctl_Feld
            c.Visible = b_Sichtbar
        Next
    End Sub

End Class
