''' <summary>
''' Switches the form FormTZ between menu screens and keeps its buttons and group boxes in line with
''' shared values in Cls_00_Def. Navigation splits a four-character menu code and first resets every
''' menu button colour, group box and detail control to a neutral state. It then either restores the
''' full main menu for "0000" or shows the controls of one screen, chosen by characters two and
''' three of the code. Butt_Bearb and Blaett_Aktiv later toggle the edit buttons and the paging
''' buttons, and Blaett_Aktiv also redraws the current record through the view class picked by
''' Cls_00_Def.int_MenNr, using int_Pos and int_MaxPos. Clear_TZD_Out blanks the labels on the
''' "Beleg" tab page.
''' </summary>
Class Cls_05_Navigation
    Public Shared Sub Navigation(str_Menue As String)

        ' The code is cut by position with 1-based Mid into character 1, characters 2–3 and
        ' character 4. For "0121" this stores "0", "12" and "2", and the middle part drives the
        ' Select Case below.
        Cls_00_Def.int_Men1 = Mid(str_Menue, 1, 1)
        Cls_00_Def.int_Men2 = Mid(str_Menue, 2, 2)
        Cls_00_Def.int_Men3 = Mid(str_Menue, 4, 1)


        With FormTZ
            .Cursor = Cursors.Default
            .lbl_Programm.Visible = Cls_00_Def.b_Wahr

            ' Resets the colour of every button reached as top-level Panel, then SplitContainer,
            ' then its SplitterPanels, then Button. Only the button a case later paints with
            ' col_Menue_Aktiv stays highlighted. Without this reset the previous screen's
            ' highlight would remain, and buttons nested any other way are not touched.
            For Each f1 As Panel In FormTZ.Controls.OfType(Of Panel)()
                For Each f2 As SplitContainer In f1.Controls.OfType(Of SplitContainer)()
                    For Each f3 As Panel In f2.Controls.OfType(Of Panel)()
                        For Each f4 As Button In f3.Controls.OfType(Of Button)()
                            f4.BackColor = Cls_00_Def.col_Button
                        Next
                    Next
                Next
            Next

            ' Sets the main-menu default for the return and end buttons. Most cases swap them, but
            ' cases 10 and 11 leave bt_M_Ende as set here, and case 10 also leaves bt_M_Return as
            ' set here.
            .bt_M_Return.Visible = Cls_00_Def.b_Falsch
            .bt_M_Ende.Visible = Cls_00_Def.b_Wahr

            ' Every top-level group box is hidden while its direct buttons are set visible with
            ' b_Wahr. A case then only has to show the group box for its buttons to appear, and
            ' groups the chosen case does not name stay hidden.
            For Each f1 As GroupBox In FormTZ.Controls.OfType(Of GroupBox)()
                f1.Visible = False
                For Each f4 As Button In f1.Controls.OfType(Of Button)()
                    f4.Visible = Cls_00_Def.b_Wahr
                Next
            Next

            .tx_0_SName.Visible = Cls_00_Def.b_Falsch
            .lbl_0_BestKZ.Visible = Cls_00_Def.b_Falsch
            .lbl_0_New.Visible = Cls_00_Def.b_Falsch
            .lbl_0_Aend.Visible = Cls_00_Def.b_Falsch
            .lbl_0_Cancel.Visible = Cls_00_Def.b_Falsch
            .bt_11_OK.Visible = Cls_00_Def.b_Falsch
            .bt_11_Cancel.Visible = Cls_00_Def.b_Falsch
            .bt_12_OK.Visible = Cls_00_Def.b_Falsch
            .bt_12_Cancel.Visible = Cls_00_Def.b_Falsch
            .tx_0_SName.Visible = Cls_00_Def.b_Falsch
            .rtx_I_01.Visible = Cls_00_Def.b_Falsch
            .bt_I_OK.Visible = Cls_00_Def.b_Falsch
            .chb_I_01.Visible = Cls_00_Def.b_Falsch

            ' The info text box is always disabled here, so even when it is shown it can only
            ' display text. It, its check box and its OK button reappear only while int_Merk_Info
            ' is 0.
            .rtx_I_01.Enabled = False
            If Cls_00_Def.int_Merk_Info = 0 Then
                .rtx_I_01.Visible = Cls_00_Def.b_Wahr
                .chb_I_01.Visible = Cls_00_Def.b_Wahr
                .bt_I_OK.Visible = Cls_00_Def.b_Wahr
            End If

            ' "0000" skips the Select entirely. Every button in the split-container panels is
            ' enabled and shown again, undoing Enabled or Visible changes made elsewhere, and the
            ' end and return buttons get the main-menu state. For any other code, the reset above
            ' restores only the colour of those buttons.
            If str_Menue = "0000" Then
                For Each f1 As Panel In FormTZ.Controls.OfType(Of Panel)()
                    For Each f2 As SplitContainer In f1.Controls.OfType(Of SplitContainer)()
                        For Each f3 As Panel In f2.Controls.OfType(Of Panel)()
                            For Each f4 As Button In f3.Controls.OfType(Of Button)()
                                f4.Enabled = True
                                f4.Visible = True
                            Next
                        Next
                    Next
                Next
                FormTZ.bt_M_Return.Visible = Cls_00_Def.b_Falsch
                FormTZ.bt_M_Ende.Visible = Cls_00_Def.b_Wahr

                Exit Sub
            End If

            ' A middle value that matches no Case leaves only the reset state above on screen.
            Select Case Cls_00_Def.int_Men2

                'Beleg
                Case 1
                    ' Turns on the full record toolset: paging, OK, ident, short-name search,
                    ' filter, table, Excel and print groups, plus the new, change and cancel
                    ' buttons with their labels. The BestKZ label is shown only when it already
                    ' holds text, so an empty value does not leave a blank label visible.
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Beleg.BackColor = Cls_00_Def.col_Menue_Aktiv
                    .gbx_0_Blaettern.Visible = Cls_00_Def.b_Wahr
                    .gbx_OK.Visible = Cls_00_Def.b_Wahr
                    .gbx_Ident.Visible = Cls_00_Def.b_Wahr
                    .gbx_SName.Visible = Cls_00_Def.b_Wahr
                    .tx_0_SName.Visible = Cls_00_Def.b_Wahr
                    .gbx_Filter.Visible = Cls_00_Def.b_Wahr
                    .gbx_Tab.Visible = Cls_00_Def.b_Wahr
                    .gbx_Excel.Visible = Cls_00_Def.b_Wahr
                    .gbx_Print.Visible = Cls_00_Def.b_Wahr
                    .gbx_BestKZ.Visible = Cls_00_Def.b_Wahr
                    If Not .lbl_0_BestKZ.Text = "" Then .lbl_0_BestKZ.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Enabled = Cls_00_Def.b_Wahr
                    .lbl_0_New.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Filter.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Search2.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Tabelle.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Excel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Print.Visible = Cls_00_Def.b_Wahr

                'Bestand
                Case 2
                    ' Offers paging, OK, the edit buttons and print, but leaves the filter,
                    ' search, table and Excel groups hidden from the reset.
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Bestand.BackColor = Cls_00_Def.col_Menue_Aktiv
                    .gbx_0_Blaettern.Visible = Cls_00_Def.b_Wahr
                    .gbx_OK.Visible = Cls_00_Def.b_Wahr
                    .gbx_BestKZ.Visible = Cls_00_Def.b_Wahr
                    If Not .lbl_0_BestKZ.Text = "" Then .lbl_0_BestKZ.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Enabled = Cls_00_Def.b_Wahr
                    .lbl_0_New.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .gbx_Print.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Print.Visible = Cls_00_Def.b_Wahr

                'Tabelle
                Case 4
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Work.BackColor = Cls_00_Def.col_Menue_Aktiv
                    ' Paging and OK groups are set hidden explicitly here, and only the BestKZ
                    ' group is shown.
                    .gbx_0_Blaettern.Visible = Cls_00_Def.b_Falsch
                    .gbx_OK.Visible = Cls_00_Def.b_Falsch
                    .gbx_BestKZ.Visible = Cls_00_Def.b_Wahr
                    If Not .lbl_0_BestKZ.Text = "" Then .lbl_0_BestKZ.Visible = Cls_00_Def.b_Wahr

                'Index
                Case 5
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Index.BackColor = Cls_00_Def.col_Menue_Aktiv
                    ' lbl_6_1X and lbl_6_2X are hidden only in this case, and no other branch of
                    ' Navigation changes them.
                    .lbl_6_1X.Visible = Cls_00_Def.b_Falsch
                    .lbl_6_2X.Visible = Cls_00_Def.b_Falsch

                'Kontrolle
                Case 6
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Control.BackColor = Cls_00_Def.col_Menue_Aktiv

                'Statistik
                Case 7
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Statistik.BackColor = Cls_00_Def.col_Menue_Aktiv

                'Plausi
                Case 8
                    ' Mirrors case 1 except that the Excel group and its button stay hidden.
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Plausi.BackColor = Cls_00_Def.col_Menue_Aktiv
                    .gbx_0_Blaettern.Visible = Cls_00_Def.b_Wahr
                    .gbx_OK.Visible = Cls_00_Def.b_Wahr
                    .gbx_Ident.Visible = Cls_00_Def.b_Wahr
                    .gbx_SName.Visible = Cls_00_Def.b_Wahr
                    .gbx_Filter.Visible = Cls_00_Def.b_Wahr
                    .gbx_Tab.Visible = Cls_00_Def.b_Wahr
                    .gbx_Print.Visible = Cls_00_Def.b_Wahr
                    .gbx_BestKZ.Visible = Cls_00_Def.b_Wahr
                    If Not .lbl_0_BestKZ.Text = "" Then .lbl_0_BestKZ.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Enabled = Cls_00_Def.b_Wahr
                    .lbl_0_New.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Filter.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Search2.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Tabelle.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Print.Visible = Cls_00_Def.b_Wahr
                    .tx_0_SName.Visible = Cls_00_Def.b_Wahr

                'Admin
                Case 9
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Admin.BackColor = Cls_00_Def.col_Menue_Aktiv

                'DB
                Case 10
                    ' The net effect is that bt_M_DB ends visible, disabled and highlighted, while
                    ' the end and return buttons keep the reset state.
                    .bt_M_DB.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_DB.Visible = Cls_00_Def.b_Falsch
                    .bt_M_DB.Visible = Cls_00_Def.b_Wahr
                    .bt_M_DB.BackColor = Cls_00_Def.col_Menue_Aktiv

                'Monitor
                Case 11
                    ' Shows the monitor group and its three radio buttons. bt_M_Mon stays visible
                    ' but disabled, and bt_M_Ende is not hidden, so both end and return are shown.
                    .gbx_monitor.Visible = Cls_00_Def.b_Wahr
                    .rb_M1.Visible = Cls_00_Def.b_Wahr
                    .rb_M2.Visible = Cls_00_Def.b_Wahr
                    .rb_M3.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Mon.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Mon.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr
                    .bt_M_Mon.BackColor = Cls_00_Def.col_Menue_Aktiv

                'Start
                Case 12
                    ' Highlights bt_M_Beleg and shows the same controls as case 1, so this screen
                    ' matches the Beleg screen apart from the case value.
                    .bt_M_Beleg.BackColor = Cls_00_Def.col_Menue_Aktiv
                    .bt_M_Ende.Enabled = Cls_00_Def.b_Falsch
                    .bt_M_Ende.Visible = Cls_00_Def.b_Falsch
                    .bt_M_Return.Visible = Cls_00_Def.b_Wahr

                    .gbx_0_Blaettern.Visible = Cls_00_Def.b_Wahr
                    .gbx_OK.Visible = Cls_00_Def.b_Wahr
                    .gbx_Ident.Visible = Cls_00_Def.b_Wahr
                    .gbx_SName.Visible = Cls_00_Def.b_Wahr
                    .tx_0_SName.Visible = Cls_00_Def.b_Wahr
                    .gbx_Filter.Visible = Cls_00_Def.b_Wahr
                    .gbx_Tab.Visible = Cls_00_Def.b_Wahr
                    .gbx_Excel.Visible = Cls_00_Def.b_Wahr
                    .gbx_Print.Visible = Cls_00_Def.b_Wahr
                    .gbx_BestKZ.Visible = Cls_00_Def.b_Wahr
                    If Not .lbl_0_BestKZ.Text = "" Then .lbl_0_BestKZ.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Enabled = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Enabled = Cls_00_Def.b_Wahr
                    .lbl_0_New.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .lbl_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_New.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Aend.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Cancel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Filter.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Search2.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Tabelle.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Excel.Visible = Cls_00_Def.b_Wahr
                    .bt_0_Print.Visible = Cls_00_Def.b_Wahr

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Enables or disables the three edit buttons together without changing their visibility, which
    ''' Navigation decides.
    ''' </summary>
    Public Shared Sub Butt_Bearb(b_Funk As Boolean)

        With FormTZ
            .bt_0_New.Enabled = b_Funk
            .bt_0_Aend.Enabled = b_Funk
            .bt_0_Cancel.Enabled = b_Funk
        End With

    End Sub

    ''' <summary>
    ''' Walks top-level Panel, SplitContainer, SplitterPanel, TabControl and TabPage, and on the
    ''' page named "Beleg" empties every label that sits directly in one of its group boxes.
    ''' str_EName is overwritten with each group box and label name visited, so afterwards it holds
    ''' the name of the last one reached.
    ''' </summary>
    Public Shared Sub Clear_TZD_Out()

        For Each f2 As Panel In FormTZ.Controls.OfType(Of Panel)()
            For Each f3 As SplitContainer In f2.Controls.OfType(Of SplitContainer)()
                For Each f4 As Panel In f3.Controls.OfType(Of Panel)()
                    For Each f5 As TabControl In f4.Controls.OfType(Of TabControl)()
                        For Each f6 As TabPage In f5.Controls.OfType(Of TabPage)()
                            If f6.Name = "Beleg" Then
                                For Each f7 As GroupBox In f6.Controls.OfType(Of GroupBox)()
                                    Cls_00_Def.str_EName = f7.Name
                                    For Each f8 As Label In f7.Controls.OfType(Of Label)()
                                        Cls_00_Def.str_EName = f8.Name
                                        f8.Text = ""
                                    Next
                                Next
                            End If
                        Next
                    Next
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Sets the paging group and its four buttons to b_Funk, then disables the directions that have
    ''' nowhere to go. int_Pos counts from zero against int_MaxPos. With int_MaxPos 5, position 0
    ''' turns off First and Prev, and position 4 turns off Next and Last. With int_MaxPos 1 and
    ''' position 0, all four end disabled even when b_Funk is True.
    ''' </summary>
    Public Shared Sub Blaett_Aktiv(b_Funk As Boolean)

        With FormTZ
            .gbx_0_Blaettern.Enabled = b_Funk
            .bt_BL_First.Enabled = b_Funk
            .bt_BL_Prev.Enabled = b_Funk
            .bt_BL_Next.Enabled = b_Funk
            .bt_BL_Last.Enabled = b_Funk
            If Cls_00_Def.int_Pos = 0 Then
                .bt_BL_First.Enabled = False
                .bt_BL_Prev.Enabled = False
            End If
            If Cls_00_Def.int_Pos = Cls_00_Def.int_MaxPos - 1 Then
                .bt_BL_Next.Enabled = False
                .bt_BL_Last.Enabled = False
            End If
        End With

        ' After the buttons are set, the current record is redrawn by the view matching int_MenNr:
        ' 1 or 8 use the Beleg mask, 2 the Bestand mask, and any other value redraws nothing.
        ' int_MenNr is read here and is not set by Navigation.
        If Cls_00_Def.int_MenNr = 1 Or Cls_00_Def.int_MenNr = 8 Then Cls_20_View_Beleg.Mask_Beleg_Out()
        If Cls_00_Def.int_MenNr = 2 Then Cls_20_View_Bestand.Mask_Bestand_Out()

    End Sub

End Class
