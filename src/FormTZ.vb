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

End Class
