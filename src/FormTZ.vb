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

    ''' <summary>
    ''' All controls below belong to the UI thread that created the form. Work started through the
    ''' imported threading or component model types must marshal any access back with Invoke or
    ''' BeginInvoke before touching one of them.
    ''' </summary>
    Friend WithEvents lbl_Programm As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents spc_1 As SplitContainer
    ''' <summary>
    ''' A tab page cannot be hidden through its Visible property, because the tab header stays on
    ''' screen. Pages are shown or hidden by adding them to or removing them from Tab1.TabPages, and
    ''' a removed page keeps its controls and values.
    ''' </summary>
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

    ''' <summary>
    ''' Text change handlers on these boxes fire when code loads a record into them, not only when
    ''' the user types. Any handler that marks the card as edited must tell the two cases apart.
    ''' </summary>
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
    ''' <summary>
    ''' Reading Text from a rich text box returns plain text without formatting. Only the Rtf
    ''' property carries formatting through a save and reload.
    ''' </summary>
    Friend WithEvents rtx_1_Sonstiges As RichTextBox
    ''' <summary>
    ''' Assigning a new Image to a picture box does not dispose the previous one. The code that
    ''' loads each picture owns it and must release it, or memory and any file handle behind it stay
    ''' held.
    ''' </summary>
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
    ''' <summary>
    ''' These navigation items are Labels, not Buttons. They react to Click but take no keyboard
    ''' focus, so they cannot be reached with Tab, Enter or Space, nor set as a form's accept
    ''' button.
    ''' </summary>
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
    ''' <summary>
    ''' Declaring this WithEvents means handlers written with Handles MCM follow whatever manager is
    ''' assigned here. Assigning a new one moves them over, and none run while it is Nothing.
    ''' Position is -1 when the bound list is empty, so code reading the current row must check that
    ''' first.
    ''' </summary>
    Friend WithEvents MCM As CurrencyManager

    '--

    Private Sub FormTZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Ci = New CultureInfo("de-DE")
        Thread.CurrentThread.CurrentCulture = Ci
        Load_INI()
        str_SysDat = dt.ToString("dd.MM.yyyy")
        str_SysDat1 = dt.ToString("yyyyMMdd")
        str_AktJahr = dt.Year.ToString
        int_TabInd = 1
        Open_DB()
        If int_Total_Error = 1 Then
            Close()
            Exit Sub
        End If
        MaskPos()
        StartPosition = FormStartPosition.Manual
        Location = New Point(int_Mon_Pos_X, int_Mon_Pos_Y)
        StatusAktuell_Geschlecht()
        Stat_Datum.Text = str_SysDat
        Stat_Zeit.Text = TimeString
        Stat_Autor.Text = str_Copyright
        Stat_Release.Text = str_Prog_Rel
        Cls_02_DB_Bestand.Load_Bestand()
        Navigation("0000")
        If int_Merk_Info = 0 Then Grundmaske(int_Reg_Info) Else Grundmaske(int_Reg_Titel)
    End Sub

    Private Sub Hauptmenue()
        Navigation("0000")
        Grundmaske(int_Reg_Titel)
    End Sub

    ''' <summary>
    ''' The Beleg page on all cards, read afresh; an empty table shows an empty mask.
    ''' </summary>
    Friend Sub Start_Beleg()
        int_MenNr = 1
        str_Men = "0010"
        int_Merk_Sel = 0
        int_Merk_Where = 0
        int_Merk_First = 0
        Navigation(str_Men)
        DB_Tab_All()
        If int_MaxPos > 0 Then
            Blaett_Aktiv(b_Wahr)
        Else
            Mask_TZ_Clear()
            gbx_0_Blaettern.Enabled = False
        End If
        bt_0_Aend.Enabled = int_MaxPos > 0
        bt_0_Cancel.Enabled = int_MaxPos > 0
        Grundmaske(int_Reg_Beleg)
    End Sub

    ''' <summary>
    ''' The Bestand page on all holdings, read afresh; an empty table shows an empty mask.
    ''' </summary>
    Friend Sub Start_Bestand()
        int_MenNr = 2
        str_Men = "0020"
        Navigation(str_Men)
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
        Grundmaske(int_Reg_Bestand)
    End Sub

    Private Sub bt_I_OK_Click(sender As Object, e As EventArgs) Handles bt_I_OK.Click
        If Not chb_I_01.Checked Then
            int_Merk_Info = 1
            DB_A0_UpdateMerker(int_Merk_Info)
        End If
        Hauptmenue()
    End Sub

    Private Sub bt_M_Return_Click(sender As Object, e As EventArgs) Handles bt_M_Return.Click
        Hauptmenue()
    End Sub

    Private Sub bt_M_Ende_Click(sender As Object, e As EventArgs) Handles bt_M_Ende.Click
        Parameter_Save()
        Con.Close()
        Close()
    End Sub

End Class
