' Main window of the card archive. On load it sets the German culture, reads settings, opens the
' database and shows either the info page or the title page. After that, menu, paging, search and
' edit buttons work through shared module-level state: int_Pos and int_MaxPos for the current
' record, int_MenNr for the active menu, int_VerarbTyp for new or change, and the int_Merk_ flags.
' A menu button usually calls Menue with a four-character code, a Start_ routine reloads the data,
' Blaett_Aktiv shows the row at int_Pos, and Grundmaske switches the tab page. Search handlers set
' int_Merk_Sel before they query and read int_Total_Error afterwards. After a save, the data is
' reloaded and Zeigen looks up the saved record by its ID.
Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms.Form
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Threading
Imports System.ComponentModel

Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormTZ
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Programm As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents spc_1 As SplitContainer
    Friend WithEvents Tab1 As TabControl

    '=========

    Friend WithEvents Beleg As TabPage
    Friend WithEvents Bestand As TabPage
    Friend WithEvents lbl_1_Name As Label
    Friend WithEvents lbl_1_Geschlecht As Label
    Friend WithEvents lbl_1_Beruf As Label
    Friend WithEvents lbl_1_Titel As Label
    Friend WithEvents lbl_1_Vorname As Label
    Friend WithEvents lbl_1_NameZ As Label
    Friend WithEvents lbl_1_GebName As Label
    Friend WithEvents lbl_1_Sonstiges As Label
    Friend WithEvents lbl_1_Druck As Label
    Friend WithEvents lbl_1_SOrt As Label
    Friend WithEvents lbl_1_GOrt As Label
    Friend WithEvents lbl_1_SDat As Label
    Friend WithEvents lbl_1_GDat As Label

    Friend WithEvents tx_1_Name As TextBox
    Friend WithEvents tx_1_Druck As TextBox
    Friend WithEvents tx_1_SOrt As TextBox
    Friend WithEvents tx_1_SDat_TT As TextBox
    Friend WithEvents tx_1_GOrt As TextBox
    Friend WithEvents tx_1_GDat_TT As TextBox
    Friend WithEvents tx_1_Geschlecht As TextBox
    Friend WithEvents tx_1_Beruf As TextBox
    Friend WithEvents tx_1_Titel As TextBox
    Friend WithEvents tx_1_Vorname As TextBox
    Friend WithEvents tx_1_NameZ As TextBox
    Friend WithEvents tx_1_GebName As TextBox
    Friend WithEvents rtx_1_Sonstiges As RichTextBox
    Friend WithEvents pBX_1_TZ As PictureBox
    Friend WithEvents bt_M_Ende As Button
    Friend WithEvents bt_M_Bestand As Button
    Friend WithEvents bt_M_Beleg As Button
    Friend WithEvents gbx_0_Blaettern As GroupBox
    Friend WithEvents bt_BL_First As Button
    Friend WithEvents bt_BL_Last As Button
    Friend WithEvents bt_BL_Next As Button
    Friend WithEvents bt_BL_Prev As Button
    Friend WithEvents Titel As TabPage
    Friend WithEvents pbx_Titel As PictureBox
    Friend WithEvents Tabelle As TabPage
    Friend WithEvents Detail As TabPage
    Friend WithEvents dgv As DataGridView
    Friend WithEvents lbl_Zaehler As Label
    Friend WithEvents gbx_1_PicBlaett As GroupBox
    Friend WithEvents lbl_1_PicZaehler As Label
    Friend WithEvents bt_1_BL_Next As Label
    Friend WithEvents bt_1_BL_Prev As Label
    Friend WithEvents gbx_1_Bestand As GroupBox
    Friend WithEvents lbx_Bestand1 As ListBox
    Friend WithEvents tx_1_Alter As TextBox
    Friend WithEvents lbl_1_Alter As Label
    Friend WithEvents bt_M_Return As Button
    Friend WithEvents Statusleiste As StatusStrip
    Friend WithEvents Stat_Autor As ToolStripStatusLabel
    Friend WithEvents Stat_Release As ToolStripStatusLabel
    Friend WithEvents Stat_AnzBel As ToolStripStatusLabel
    Friend WithEvents Col1004 As DataGridViewTextBoxColumn
    Friend WithEvents col1005 As DataGridViewTextBoxColumn
    Friend WithEvents col1006 As DataGridViewTextBoxColumn

    '++ 30.10.2023
    Private Ci As CultureInfo
    Friend WithEvents MCM As CurrencyManager

    '--

    Private Sub FormTZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The culture is set on the thread before Load_INI and the date strings, so everything
        ' after it parses and formats under de-DE.
        Ci = New CultureInfo("de-DE")
        Thread.CurrentThread.CurrentCulture = Ci
        Load_INI()
        ' Two forms of the same date are kept: a dotted display form for the status bar and a
        ' compact form with no separators.
        str_SysDat = dt.ToString("dd.MM.yyyy")
        str_SysDat1 = dt.ToString("yyyyMMdd")
        str_AktJahr = dt.Year.ToString
        ' int_TabInd is later copied into i_Tab when the database transfer runs.
        int_TabInd = 1
        Open_DB()
        ' A flag of 1 from Open_DB closes the form at once, so none of the steps below run without
        ' a connection.
        If int_Total_Error = 1 Then
            Close()
            Exit Sub
        End If
        MaskPos()
        MaskPos_1()
        ' The Location assignment only takes effect with a Manual start position; otherwise
        ' Windows places the form itself.
        StartPosition = FormStartPosition.Manual
        Location = New Point(int_Mon_Pos_X, int_Mon_Pos_Y)
        StatusAktuell_Geschlecht()
        Stat_Datum.Text = str_SysDat
        Stat_Zeit.Text = TimeString
        Stat_Autor.Text = str_Copyright
        Stat_Release.Text = str_Prog_Rel
        ' The holdings lists are loaded before Dublette and Navigation run.
        Cls_02_DB_Bestand.Load_Bestand()
        Dublette(b_Falsch)
        Navigation("0000")
        ' While int_Merk_Info is 0 the info page opens at start; bt_I_OK_Click stores 1 when its
        ' checkbox is unchecked, and from then on the title page opens instead.
        If int_Merk_Info = 0 Then Grundmaske(int_Reg_Info) Else Grundmaske(int_Reg_Titel)
    End Sub

    Private Sub Hauptmenue()
        ' Code "0000" resets the navigation, and the title page is shown.
        Navigation("0000")
        Grundmaske(int_Reg_Titel)
    End Sub

    ''' <summary>
    ''' The Beleg page on all cards, read afresh; an empty table shows an empty mask.
    ''' </summary>
    Friend Sub Start_Beleg()
        ' Every selection, search and filter flag is cleared, so the toggle buttons below treat
        ' their next click as a new search rather than a reset.
        int_Merk_Sel = 0
        int_Merk_Where = 0
        int_Merk_First = 0
        int_Merk_bt_Search1 = 0
        int_Merk_bt_Search2 = 0
        int_Merk_Filter = 0
        str_Ifind = "0000000"
        bt_0_Search2.Image = img_search
        gbx_Filter.ResetBackColor()
        lbl_0_BestKZ.Text = tx_Def_BKZ
        Menue("0010")
        ' DB_Tab_All reads all cards and sets int_MaxPos, which the branch below and the button
        ' states depend on.
        DB_Tab_All()
        If int_MaxPos > 0 Then
            Blaett_Aktiv(b_Wahr)
        Else
            Mask_TZ_Clear()
            gbx_0_Blaettern.Enabled = False
        End If
        ' Change and delete are only possible when there is at least one record to act on.
        bt_0_Aend.Enabled = int_MaxPos > 0
        bt_0_Cancel.Enabled = int_MaxPos > 0
        Grundmaske(int_Reg_Beleg)
    End Sub

    ''' <summary>
    ''' The Bestand page on all holdings, read afresh; an empty table shows an empty mask.
    ''' </summary>
    Friend Sub Start_Bestand()
        ' Menue runs first, so int_MenNr is already 2 when the paging and edit handlers check it.
        Menue("0020")
        Grundmaske(int_Reg_Bestand)
        ' The holdings are reloaded, positioned on the first entry and bound to the grid, in that
        ' order, before int_MaxPos is tested.
        Cls_02_DB_Bestand.Load_Bestand()
        Cls_02_DB_Bestand.DB_Tab2_First()
        Cls_02_DB_Bestand.DB_Grid2_View()
        If int_MaxPos > 0 Then
            Blaett_Aktiv(b_Wahr)
        Else
            Cls_20_View_Bestand.Mask_BS_Clear()
            gbx_0_Blaettern.Enabled = False
        End If
        bt_0_Aend.Enabled = int_MaxPos > 0
        bt_0_Cancel.Enabled = int_MaxPos > 0
    End Sub

    Private Sub bt_I_OK_Click(sender As Object, e As EventArgs) Handles bt_I_OK.Click
        ' When the checkbox is left unchecked, the stored flag becomes 1 and the next start skips
        ' the info page.
        If Not chb_I_01.Checked Then
            int_Merk_Info = 1
            DB_A0_UpdateMerker(int_Merk_Info)
        End If
        Hauptmenue()
    End Sub

    Private Sub bt_M_Return_Click(sender As Object, e As EventArgs) Handles bt_M_Return.Click, bt_Ad_Cancel.Click
        Hauptmenue()
    End Sub

    Private Sub bt_M_Ende_Click(sender As Object, e As EventArgs) Handles bt_M_Ende.Click
        ' Parameters are saved while the connection is still open; then the connection and the
        ' form are closed.
        Parameter_Save()
        Con.Close()
        Close()
    End Sub

    Private Sub bt_M_Beleg_Click(sender As Object, e As EventArgs) Handles bt_M_Beleg.Click
        Start_Beleg()
    End Sub

    ''' <summary>
    ''' Shows the row of dv whose column str_Spalte holds str_Wert; the position stays when dv
    ''' lacks it.
    ''' </summary>
    Private Sub Zeigen(dv As DataView, str_Spalte As String, str_Wert As String)
        ' The search is a linear string comparison over the whole view. If several rows match, the
        ' last one wins. Example: IDs 7, 12, 30 and str_Wert "12" give int_Pos 1; "012" would
        ' match nothing and leave int_Pos unchanged.
        For i As Integer = 0 To dv.Count - 1
            If dv(i)(str_Spalte).ToString = str_Wert Then int_Pos = i
        Next
        Blaett_Aktiv(b_Wahr)
    End Sub

    Private Sub Blaettern(sender As Object, e As EventArgs) Handles bt_BL_First.Click, bt_BL_Prev.Click, bt_BL_Next.Click, bt_BL_Last.Click
        ' Positions are zero-based, so with 20 records Last sets int_Pos to 19. Prev and Next only
        ' step by one and leave the display to Blaett_Aktiv.
        If sender Is bt_BL_First Then int_Pos = 0
        If sender Is bt_BL_Prev Then int_Pos -= 1
        If sender Is bt_BL_Next Then int_Pos += 1
        If sender Is bt_BL_Last Then int_Pos = int_MaxPos - 1
        Blaett_Aktiv(b_Wahr)
    End Sub

    ''' <summary>
    ''' Pages through the scans of the card (img_Vis 1 to int_PicG) on the Beleg and Sammel pages.
    ''' </summary>
    Private Sub Bild_Blaettern(sender As Object, e As EventArgs) Handles bt_1_BL_Prev.Click, bt_1_BL_Next.Click, bt_12_BL_Prev.Click, bt_12_BL_Next.Click
        ' One handler serves the scan buttons of both the Beleg page and the collection page.
        ' int_Pic1 counts from 1.
        If sender Is bt_1_BL_Prev Or sender Is bt_12_BL_Prev Then int_Pic1 -= 1 Else int_Pic1 += 1
        Mask_Pic_Blaettern()
        pBX_1_TZ.Image = img_Vis(int_Pic1)
        PIC_12.Image = img_Vis(int_Pic1)
        ' With int_PicG 3 and int_Pic1 at 3, Next is disabled and Prev enabled; on scan 1 it is
        ' the other way round.
        bt_1_BL_Prev.Enabled = int_Pic1 > 1
        bt_1_BL_Next.Enabled = int_Pic1 < int_PicG
        ' The collection page buttons copy the state of the Beleg page buttons, so both pages stay
        ' in step.
        bt_12_BL_Prev.Enabled = bt_1_BL_Prev.Enabled
        bt_12_BL_Next.Enabled = bt_1_BL_Next.Enabled
    End Sub

    ''' <summary>
    ''' New (int_VerarbTyp 1) and change (2) open the mask of the page shown for input.
    ''' </summary>
    Private Sub Bearbeiten(sender As Object, e As EventArgs) Handles bt_0_New.Click, bt_0_Aend.Click
        ' New gives 1 and change gives 2; the OK handlers read this value to choose insert or
        ' update.
        int_VerarbTyp = If(sender Is bt_0_New, 1, 2)
        Butt_Bearb(b_Falsch)
        gbx_0_Blaettern.Enabled = False
        ' Menu number 2 comes from code "0020", the Bestand page; any other menu edits cards.
        If int_MenNr = 2 Then
            If int_VerarbTyp = 1 Then Cls_20_View_Bestand.Mask_BS_Clear()
            Cls_20_View_Bestand.Mask_BS_Zeilen(b_Falsch)
            bt_12_OK.Visible = True
            bt_12_Cancel.Visible = True
            Cls_30_Daten_Bestand.TabPosMaskBestand()
        Else
            ' The nine search keys are copied before the mask can change them.
            str_Search1_Old = str_Search1 : str_Search12_Old = str_Search12 : str_Search13_Old = str_Search13
            str_Search2_Old = str_Search2 : str_Search22_Old = str_Search22 : str_Search23_Old = str_Search23
            str_Search3_Old = str_Search3 : str_Search32_Old = str_Search32 : str_Search33_Old = str_Search33
            If int_VerarbTyp = 1 Then Mask_TZ_Clear()
            Mask_TZ_Zeilen(b_Falsch)
            bt_11_OK.Visible = True
            bt_11_Cancel.Visible = True
            TabPosMaskBeleg()
        End If
    End Sub

    Private Sub bt_11_OK_Click(sender As Object, e As EventArgs) Handles bt_11_OK.Click
        ' The save routine leaves bt_11_OK visible when the mask stays open, for example after a
        ' rejected input. During a collection (int_SammelNR above 0) the collection page stays
        ' instead of the reload below.
        If int_VerarbTyp = 1 Then DatensatzBeleg_New() Else DatensatzBeleg_Update()
        If bt_11_OK.Visible Or int_SammelNR > 0 Then Exit Sub
        ' A new card is not in the set shown yet, so it is found by the ID it was stored under.
        Dim str_Karte As String = If(int_VerarbTyp = 1, int_Max_ID.ToString, str_ID)
        ' Menu 1 is the card list and 8 is the error list. Both reload their current set, and an
        ' active selection is refreshed first. Any other menu, such as Work (4), falls back to
        ' Start_Beleg.
        If int_MenNr = 1 Or int_MenNr = 8 Then
            If int_Merk_Sel = 1 Then Auswahl_Erneuern(str_Karte)
            int_Merk_First = 0
            DB_Tab_All()
        Else
            Start_Beleg()
        End If
        ' The reload moves the position, so the saved card is found again by its ID.
        Zeigen(myDataView, "t4_ID", str_Karte)
    End Sub

    ''' <summary>
    ''' A selection is a copy in w4_Beleg_TZ, so a card saved while it is shown is copied again.
    ''' </summary>
    Private Sub Auswahl_Erneuern(str_Karte As String)
        ' Delete comes before insert, so the card appears exactly once in the selection copy,
        ' whether or not it was there before. CInt raises an error if str_Karte is not numeric.
        For Each str_Sql As String In {"delete from w4_Beleg_TZ where t4_ID = @p0", "insert into w4_Beleg_TZ select * from t4_Beleg_TZ where t4_ID = @p0"}
            Dim cmd As New OleDbCommand(str_Sql, Con)
            cmd.Parameters.AddWithValue("@p0", CInt(str_Karte))
            cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub Abbrechen(sender As Object, e As EventArgs) Handles bt_11_Cancel.Click, bt_12_Cancel.Click
        bt_11_OK.Visible = False
        bt_11_Cancel.Visible = False
        bt_12_OK.Visible = False
        bt_12_Cancel.Visible = False
        ' With records on the Beleg, Bestand or error menu, the previous record and buttons come
        ' back unchanged; otherwise the matching page is reloaded from the start.
        If int_MaxPos > 0 And (int_MenNr = 1 Or int_MenNr = 2 Or int_MenNr = 8) Then
            Blaett_Aktiv(b_Wahr)
            Butt_Bearb(b_Wahr)
        ElseIf int_MenNr = 2 Then
            Start_Bestand()
        Else
            Start_Beleg()
        End If
    End Sub

    Private Sub bt_0_Cancel_Click(sender As Object, e As EventArgs) Handles bt_0_Cancel.Click
        ' DefaultButton2 makes "No" the default, so pressing Enter does not delete.
        If MsgBox("Soll der Datensatz gelöscht werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Löschen") <> MsgBoxResult.Yes Then Exit Sub
        If int_MenNr = 2 Then Cls_30_Daten_Bestand.DatensatzBestand_Delete() Else DatensatzBeleg_Delete()
    End Sub

    ''' <summary>
    ''' Links the holding chosen in cbx_11_Best to the card being changed, the way
    ''' DatensatzBeleg_BestKZ links the default holding; a new card takes the default holding.
    ''' </summary>
    Private Sub cbx_11_Best_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbx_11_Best.SelectionChangeCommitted
        ' Nothing is linked while the table is empty or while a new card is being entered.
        If int_MaxPos = 0 Or int_VerarbTyp = 1 Then Exit Sub
        ' The default holding is swapped in only for the call and restored afterwards, so the
        ' user's chosen default is not changed.
        Dim str_Def As String = tx_Def_BKZ
        tx_Def_BKZ = cbx_11_Best.SelectedItem.ToString
        DatensatzBeleg_BestKZ()
        tx_Def_BKZ = str_Def
        Bestand_TZ()
    End Sub

    Private Sub bt_M_Bestand_Click(sender As Object, e As EventArgs) Handles bt_M_Bestand.Click
        Start_Bestand()
    End Sub

    Private Sub dgv_2_Bestand_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_2_Bestand.CellClick
        ' Header clicks (row index -1) are ignored, and while a holding is being edited a click
        ' does not move away from it.
        If e.RowIndex < 0 Or bt_12_OK.Visible Then Exit Sub
        int_Pos = e.RowIndex
        Blaett_Aktiv(b_Wahr)
    End Sub

    Private Sub bt_12_OK_Click(sender As Object, e As EventArgs) Handles bt_12_OK.Click
        If int_VerarbTyp = 1 Then
            Cls_30_Daten_Bestand.DatensatzBestand_New()
            ' A duplicate found by the insert leaves the input mask open without reloading.
            If int_Find_Dup > 0 Then Exit Sub
            Bestand_Zeigen(int_Max_ID.ToString)
        Else
            Cls_30_Daten_Bestand.DatensatzBestand_Update()
            ' The OK button still being visible means the update did not finish, so the page is
            ' not reloaded.
            If bt_12_OK.Visible Then Exit Sub
            Bestand_Zeigen(str_ID)
        End If
    End Sub

    ''' <summary>
    ''' The Bestand page read afresh, on the holding with the ID str_Best.
    ''' </summary>
    Private Sub Bestand_Zeigen(str_Best As String)
        Start_Bestand()
        ' Zeigen only runs when the reload returned holdings.
        If int_MaxPos > 0 Then Zeigen(bsDataView, "b4_ID", str_Best)
    End Sub

    Private Sub bt_12_Default_Click(sender As Object, e As EventArgs) Handles bt_12_Default.Click
        tx_Def_BKZ = tx_2_Kurz.Text
        ' Val turns a non-numeric or empty str_ID into 0.
        int_Def_BKZ = Val(str_ID)
        lbl_0_BestKZ.Text = tx_Def_BKZ
        ' The label is hidden when no default holding is set.
        lbl_0_BestKZ.Visible = tx_Def_BKZ <> ""
    End Sub

    ''' <summary>
    ''' Stores the number of cards linked to holding int_ID (r4_Beleg_TZ) in its b4_Anzahl and
    ''' returns it.
    ''' </summary>
    Private Function Bestand_Zaehlen(int_ID As Integer) As Integer
        ' The count is taken from the link table and written into the holding, so the returned
        ' number and the stored b4_Anzahl always agree after the call.
        Dim cmd As New OleDbCommand("select count(*) from r4_Beleg_TZ where r4_FK_b4 = @p0", Con)
        cmd.Parameters.AddWithValue("@p0", int_ID)
        Dim int_Anz As Integer = CInt(cmd.ExecuteScalar())
        cmd = New OleDbCommand("update b4_Basis set b4_Anzahl = @p0 where b4_ID = @p1", Con)
        cmd.Parameters.AddWithValue("@p0", int_Anz)
        cmd.Parameters.AddWithValue("@p1", int_ID)
        cmd.ExecuteNonQuery()
        Return int_Anz
    End Function

    Private Sub bt_12_Aktuell_Click(sender As Object, e As EventArgs) Handles bt_12_Aktuell.Click
        Bestand_Zaehlen(CInt(str_ID))
        Bestand_Zeigen(str_ID)
    End Sub

    Private Sub bt_12_Check_Click(sender As Object, e As EventArgs) Handles bt_12_Check.Click
        Dim int_Korr As Integer = 0
        Cls_02_DB_Bestand.Load_Bestand()
        ' The holding arrays count from 1 to int_AnzBest. Load_Bestand runs first, so int_BKZ1_A
        ' holds the stored counts from just before the check. Example: 3 holdings with one
        ' mismatch report "3 Bestände geprüft, 1 Anzahl(en) korrigiert".
        For i As Integer = 1 To int_AnzBest
            If Bestand_Zaehlen(int_BKZ1(i)) <> int_BKZ1_A(i) Then int_Korr += 1
        Next
        MsgBox(int_AnzBest.ToString & " Bestände geprüft, " & int_Korr.ToString & " Anzahl(en) korrigiert", MsgBoxStyle.Information, "Bestandsprüfung")
        ' The page is reloaded so the corrected counts are shown.
        Start_Bestand()
    End Sub

    ''' <summary>
    ''' Prints the card shown, or on the Bestand page the list of all holdings, on the printer
    ''' chosen in the print dialog.
    ''' </summary>
    Private Sub bt_0_Print_Click(sender As Object, e As EventArgs) Handles bt_0_Print.Click
        prSettings.Document = myDoc
        If prSettings.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' A card prints through Print_Dok_TZ; on the Bestand menu the paged holdings list replaces
        ' it.
        Dim seite As PrintPageEventHandler = AddressOf Cls_90_Print.Print_Dok_TZ
        If int_MenNr = 2 Then
            int_L1 = 1
            ' Rounded-up division gives the page count: 70 holdings need (70+34)\35 = 2 pages, and
            ' 71 need 105\35 = 3.
            int_PR1 = (int_AnzBest + 34) \ 35
            seite = AddressOf Seite_Bestand
        End If
        ' The handler is attached only for this print and removed afterwards; otherwise each click
        ' would add another handler and every page would print once per earlier click.
        AddHandler myDoc.PrintPage, seite
        myDoc.Print()
        RemoveHandler myDoc.PrintPage, seite
    End Sub

    ''' <summary>
    ''' One page of the holdings list, 35 rows a page; int_L1 is the page number.
    ''' </summary>
    Private Sub Seite_Bestand(sender As Object, e As PrintPageEventArgs)
        Cls_90_Print_Bestand.Print_Dok_BS(sender, e)
        ' With int_PR1 2, page 1 leaves int_L1 at 2 and asks for more, and page 2 leaves 3 and
        ' stops. With no holdings, int_PR1 is 0 and still exactly one page prints.
        int_L1 += 1
        e.HasMorePages = int_L1 <= int_PR1
    End Sub

    ''' <summary>
    ''' After a search: with no hits (int_Total_Error 1) all cards are shown again, else the first
    ''' hit.
    ''' </summary>
    Private Sub Treffer_Zeigen()
        If int_Total_Error = 1 Then
            ' The flag is cleared so later checks do not see an old failure.
            int_Total_Error = 0
            Start_Beleg()
        Else
            Blaett_Aktiv(b_Wahr)
            Grundmaske(int_Reg_Beleg)
        End If
    End Sub

    Private Sub bt_0_Search2_Click(sender As Object, e As EventArgs) Handles bt_0_Search2.Click
        ' The button toggles: a second click while a search is active, or a click with an empty
        ' box, shows all cards again.
        If int_Merk_bt_Search2 = 1 Or tx_0_SName.Text = "" Then
            Start_Beleg()
            Exit Sub
        End If
        ' Numeric input is searched as typed; any other text is first converted by KoelnKonvert.
        int_Merk_Num = If(IsNumeric(tx_0_SName.Text), 1, 0)
        str_Search1 = If(int_Merk_Num = 1, tx_0_SName.Text, Cls_09_Koeln.KoelnKonvert(tx_0_SName.Text))
        str_Ifind = str_Search1
        int_Merk_Sel = 1
        DB_Sel_All()
        ' The toggle is armed only if int_Merk_Sel is still 1 after the query, and the reload icon
        ' then marks the reset click.
        int_Merk_bt_Search2 = int_Merk_Sel
        If int_Merk_Sel = 1 Then bt_0_Search2.Image = img_reload
        Treffer_Zeigen()
    End Sub

    Private Sub cbx_0_BKZ_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbx_0_BKZ.SelectionChangeCommitted
        If int_Merk_bt_Search1 = 1 Then
            Start_Beleg()
            Exit Sub
        End If
        ' The combo box index starts at 0 and the arrays at 1, so the first entry maps to
        ' int_BKZ1(1).
        int_BKZ_ID = int_BKZ1(cbx_0_BKZ.SelectedIndex + 1)
        ' The condition is built before DB_Sel_BestKZ runs the query.
        Cls_50_Detail.Filter_BKZ_Where()
        str_Search1 = tx_BKZ1(cbx_0_BKZ.SelectedIndex + 1)
        int_Merk_Sel = 1
        DB_Sel_BestKZ()
        int_Merk_bt_Search1 = int_Merk_Sel
        ' On a hit, the label shows the short code and the long name joined by " - ".
        If int_Merk_Sel = 1 Then lbl_0_BestKZ.Text = str_Search1 & " - " & tx_BKZ1_L(cbx_0_BKZ.SelectedIndex + 1)
        lbl_0_BestKZ.Visible = lbl_0_BestKZ.Text <> ""
        Treffer_Zeigen()
    End Sub

    Private Sub bt_0_Filter_Click(sender As Object, e As EventArgs) Handles bt_0_Filter.Click
        ' A click with an active filter clears it; otherwise it opens the filter page with an
        ' empty check message.
        If int_Merk_Filter = 1 Then
            Start_Beleg()
        Else
            lbl_4_Plausi.Text = ""
            Grundmaske(int_Reg_Detail)
        End If
    End Sub

    Private Sub bt_4_Starten_Click(sender As Object, e As EventArgs) Handles bt_4_Starten.Click
        ' Filter_Plausi leaves the flag as it is when every box is empty, so the page stays then.
        int_Merk_Plausi = 1
        Cls_50_Detail.Filter_Plausi()
        If int_Merk_Plausi = 1 Then Exit Sub
        ' The condition is built from the filter page before DB_Sel_Filter runs, and the toggle
        ' flag follows the query result.
        Cls_50_Detail.Filter_Where()
        DB_Sel_Filter()
        int_Merk_Filter = int_Merk_Sel
        Treffer_Zeigen()
    End Sub

    Private Sub bt_4_Cancel_Click(sender As Object, e As EventArgs) Handles bt_4_Cancel.Click
        Grundmaske(int_Reg_Beleg)
    End Sub

    Private Sub bt_0_Tabelle_Click(sender As Object, e As EventArgs) Handles bt_0_Tabelle.Click
        ' The same button switches between the table and the single card; the table is read afresh
        ' each time it opens.
        If Tab1.SelectedIndex = int_Reg_Tabelle Then
            Grundmaske(int_Reg_Beleg)
        Else
            Grundmaske(int_Reg_Tabelle)
            DB_Tab_All()
        End If
    End Sub

    Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Grundmaske(int_Reg_Beleg)
        ' The card is taken from the ID in the clicked row, so the right card shows even if the
        ' grid and the view are ordered differently.
        Zeigen(myDataView, "t4_ID", dgv.Rows(e.RowIndex).Cells("t4_ID").Value.ToString)
    End Sub

    ''' <summary>
    ''' Paging follows the order of the column last sorted in the table.
    ''' </summary>
    Private Sub dgv_Sorted(sender As Object, e As EventArgs) Handles dgv.Sorted
        ' The grid's bound list is a DataView, and its sort string is copied so paging follows the
        ' grid order.
        myDataView.Sort = CType(CType(BindingContext(dgv.DataSource, dgv.DataMember), CurrencyManager).List, DataView).Sort
        ' Column 0 of tx_Sort holds grid column names and column 1 the status text. If no name
        ' matches, str_Sort keeps its previous value.
        For i As Integer = 1 To 13
            If tx_Sort(i, 0) = dgv.SortedColumn.Name Then str_Sort = tx_Sort(i, 1)
        Next
        ' A sort string ending in DESC selects the down marker, anything else the up marker.
        Stat_Sort.Text = "Sort: " + str_Sort + "  " + If(myDataView.Sort.EndsWith("DESC"), str_PDown, str_PUp)
    End Sub

    Private Sub bt_0_Excel_Click(sender As Object, e As EventArgs) Handles bt_0_Excel.Click
        Cls_60_Excel.Transfer_Excel()
    End Sub

    ''' <summary>
    ''' Switches to the menu with the four-character code str_Code; its middle two characters are
    ''' the menu number int_MenNr.
    ''' </summary>
    Private Sub Menue(str_Code As String)
        str_Men = str_Code
        ' Mid counts from 1, so characters 2 and 3 form the number: "0050" gives 5 and "0120"
        ' gives 12.
        int_MenNr = CInt(Mid(str_Code, 2, 2))
        Navigation(str_Men)
    End Sub

    Private Sub bt_M_Index_Click(sender As Object, e As EventArgs) Handles bt_M_Index.Click
        Menue("0050")
        bt_6_Start.Text = "Starten"
        Grundmaske(int_Reg_KIndex)
    End Sub

    Private Sub bt_6_Start_Click(sender As Object, e As EventArgs) Handles bt_6_Start.Click
        ' The button text decides its role: "Ende" returns to the main menu, anything else starts
        ' the update.
        If bt_6_Start.Text = "Ende" Then Hauptmenue() Else Cls_09_Koeln.Update_Search()
    End Sub

    Private Sub bt_M_Statistik_Click(sender As Object, e As EventArgs) Handles bt_M_Statistik.Click
        Menue("0070")
        Grundmaske(int_Reg_Statistik)
        Altersstatistik()
    End Sub

    Private Sub bt_M_Plausi_Click(sender As Object, e As EventArgs) Handles bt_M_Plausi.Click
        int_Merk_Sel = 0
        ' The error list is read as a full list (int_Merk_Sel 0). With no hits the flag is cleared
        ' and the current page stays.
        DB_Sel_Fehler()
        If int_Total_Error = 1 Then
            int_Total_Error = 0
            Exit Sub
        End If
        Menue("0080")
        Blaett_Aktiv(b_Wahr)
        Grundmaske(int_Reg_Beleg)
    End Sub

    Private Sub bt_M_Admin_Click(sender As Object, e As EventArgs) Handles bt_M_Admin.Click
        Menue("0090")
        ' The client number is shown with two digits, so 3 reads "03".
        lbl_9_MandNr2.Text = int_MdNr.ToString("00")
        Cls_02_DB_Mask.Load_Mask()
        Grundmaske(int_Reg_Admin)
    End Sub

    ''' <summary>
    ''' Stores client name and reserve fields and applies them to the Beleg mask, the filter page,
    ''' the export columns and the duplicate comparison.
    ''' </summary>
    Private Sub bt_Ad_OK_Click(sender As Object, e As EventArgs) Handles bt_Ad_OK.Click
        ' The settings are stored first; the mask layouts, filter page, comparison mask and export
        ' columns are rebuilt from them afterwards.
        Cls_02_DB_Mask.DB_Mask_Update()
        MaskPos_1()
        MaskPos_4()
        MaskPos_TZD()
        Fill_ColArray()
        Hauptmenue()
    End Sub

    Private Sub bt_M_Mon_Click(sender As Object, e As EventArgs) Handles bt_M_Mon.Click
        Menue("0110")
        ' Any value other than 2 or 3, including 0, checks monitor 1.
        rb_M1.Checked = int_Merk_Monitor <> 2 And int_Merk_Monitor <> 3
        rb_M2.Checked = int_Merk_Monitor = 2
        rb_M3.Checked = int_Merk_Monitor = 3
        Grundmaske(int_Reg_Mon)
    End Sub

    Private Sub Monitor_Waehlen(sender As Object, e As EventArgs) Handles rb_M1.Click, rb_M2.Click, rb_M3.Click
        ' The same mapping as in bt_M_Mon_Click. The window is repositioned and the choice saved
        ' at once.
        int_Merk_Monitor = If(sender Is rb_M2, 2, If(sender Is rb_M3, 3, 1))
        MaskPos()
        Parameter_Save()
    End Sub

    ''' <summary>
    ''' OK takes the folder of the checked path variant as data folder when it exists; both
    ''' buttons return to the main menu.
    ''' </summary>
    Private Sub Pfad_Waehlen(sender As Object, e As EventArgs) Handles bt_9_OK.Click, bt_9_Cancel.Click
        Dim rb_Pfad() As RadioButton = {rb_Pfad1, rb_Pfad2, rb_Pfad3, rb_Pfad4}
        Dim tx_Pfad() As TextBox = {tx_Pfad1, tx_Pfad2, tx_Pfad3, tx_Pfad4}
        For i As Integer = 0 To 3
            ' AndAlso makes Cancel skip every test. A checked folder that does not exist leaves
            ' str_KB01 unchanged.
            If sender Is bt_9_OK AndAlso rb_Pfad(i).Checked AndAlso IO.Directory.Exists(tx_Pfad(i).Text) Then str_KB01 = tx_Pfad(i).Text
        Next
        Hauptmenue()
    End Sub

    ''' <summary>
    ''' Imports the 1 to 4 scans of one card, or of a collection, chosen in Work.
    ''' </summary>
    Private Sub bt_M_Work_Click(sender As Object, e As EventArgs) Handles bt_M_Work.Click
        Menue("0040")
        int_VerarbTyp = 1
        str_ID = "0"
        ' The dialog opens in the Work subfolder of the data folder.
        dlgFileOpen.InitialDirectory = IO.Path.GetFullPath(str_KB01) & "\Work"
        dlgFileOpen.Filter = "Scans (*.jpg)|*.jpg"
        dlgFileOpen.Multiselect = True
        ' The list is emptied first, so a cancelled dialog passes an empty list to Work_Beleg
        ' rather than an earlier selection.
        FileList = New String() {}
        ' Forward slashes are turned into backslashes, so every path uses one separator.
        If dlgFileOpen.ShowDialog() = DialogResult.OK Then FileList = dlgFileOpen.FileNames.Select(Function(d) d.Replace("/", "\")).ToArray()
        Work_Beleg()
        ' A value of 12 in int_Men2 after the import switches to the collection menu code.
        If int_Men2 = 12 Then Menue("0120")
    End Sub

    ''' <summary>
    ''' Picture comparison: per side, the archived (PA) or the new copy (PN) is the one that stays.
    ''' </summary>
    Private Sub Seite_Waehlen(sender As Object, e As EventArgs) Handles bt_TZP_PA1.Click, bt_TZP_PA2.Click, bt_TZP_PA3.Click, bt_TZP_PA4.Click, bt_TZP_PN1.Click, bt_TZP_PN2.Click, bt_TZP_PN3.Click, bt_TZP_PN4.Click
        ' Index 0 is empty, so the array index matches the side number 1 to 4.
        Dim bt_A() As Button = {Nothing, bt_TZP_PA1, bt_TZP_PA2, bt_TZP_PA3, bt_TZP_PA4}
        Dim bt_N() As Button = {Nothing, bt_TZP_PN1, bt_TZP_PN2, bt_TZP_PN3, bt_TZP_PN4}
        For i As Integer = 1 To 4
            ' A click only counts for a side whose flag for that copy is 1.
            If (sender Is bt_A(i) And int_Merk_Pic1a(i) = 1) Or (sender Is bt_N(i) And int_Merk_Pic1n(i) = 1) Then
                ' Exactly one copy of each side ends up active. Example: PN2 clicked with
                ' int_Merk_Pic1n(2) 1 gives ax 0 and nx 1, so PA2 reads "Inaktiv" and PN2 "Aktiv".
                int_Merk_Pic1ax(i) = If(sender Is bt_A(i), 1, 0)
                int_Merk_Pic1nx(i) = 1 - int_Merk_Pic1ax(i)
                bt_A(i).Text = If(int_Merk_Pic1ax(i) = 1, "Aktiv", "Inaktiv")
                bt_A(i).BackColor = If(int_Merk_Pic1ax(i) = 1, col_Label_Aktiv, col_Label)
                bt_N(i).Text = If(int_Merk_Pic1nx(i) = 1, "Aktiv", "Inaktiv")
                bt_N(i).BackColor = If(int_Merk_Pic1nx(i) = 1, col_Label_Aktiv, col_Label)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ja carries out the choice of sides, Nein changes no file; both return to the card.
    ''' </summary>
    Private Sub bt_TZP_OK_Click(sender As Object, e As EventArgs) Handles bt_TZP_OK.Click, bt_TZP_Cancel.Click
        ' The card ID is taken before the pictures change and the list reloads, so the return
        ' target is the card that was compared.
        Dim str_Karte As String = str_ID
        If sender Is bt_TZP_OK Then Bildwechsel()
        Start_Beleg()
        Zeigen(myDataView, "t4_ID", str_Karte)
    End Sub

    ''' <summary>
    ''' Shows the stored card beside the imported one (gbx_Double) while Dublette asks.
    ''' </summary>
    Private Sub bt_TZP_Dub_Click(sender As Object, e As EventArgs) Handles bt_TZP_Dub.Click
        ' The comparison mask is laid out and the Beleg page is shown before Dublette runs in both
        ' modes, and then the comparison page is shown.
        MaskPos_TZD()
        Grundmaske(int_Reg_Beleg)
        Dublette(b_Wahr)
        Dublette(b_Falsch)
        Grundmaske(int_Reg_PicDouble)
    End Sub

    Private Sub Bt_12_IO_Click(sender As Object, e As EventArgs) Handles Bt_12_IO.Click
        ' The first click starts a collection; while int_Merk_Sammel is set, further clicks add
        ' single cards.
        If int_Merk_Sammel = 0 Then Sammel_Insert() Else Sammel_Einzel_Insert()
    End Sub

    Private Sub Bt_12_Add_Click(sender As Object, e As EventArgs) Handles Bt_12_Add.Click
        Sammel_Einzel_Add()
    End Sub

    ''' <summary>
    ''' Ends the collection: its scans go into TZ_Scans under the collection number.
    ''' </summary>
    Private Sub Bt_12_Ready_Click(sender As Object, e As EventArgs) Handles Bt_12_Ready.Click
        Cls_40_Picture_Beleg.PictureBeleg_New()
        ' Clearing int_SammelNR lets bt_11_OK_Click reload and return to the saved card again
        ' after each save.
        int_SammelNR = 0
        int_Merk_Sammel = 0
        Start_Beleg()
    End Sub

    Private Sub bt_M_DB_Click(sender As Object, e As EventArgs) Handles bt_M_DB.Click
        ' This uses the same Transfer_Excel as bt_0_Excel_Click, with i_Tab, i_Tab2 and
        ' int_Merk_DBScan set before the call.
        i_Tab = int_TabInd
        i_Tab2 = 1
        int_Merk_DBScan = 1
        Cls_60_Excel.Transfer_Excel()
    End Sub

    Private Sub bt_M_Control_Click(sender As Object, e As EventArgs) Handles bt_M_Control.Click
        ' DefaultButton2 makes "No" the default, so Enter does not start moving files.
        If MsgBox("Scans ohne passenden Totenzettel werden nach Work verschoben - fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Prüfen Scan-Bestand") <> MsgBoxResult.Yes Then Exit Sub
        Menue("0060")
        ' The counter is reset before ScanCheck, so it counts only this run.
        int_AnzI12 = 0
        ScanCheck()
    End Sub

End Class
