Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Tests name search, stock selection, the detail filter, the sorted table, CSV export and printing
''' on the three cards in Karten. Each test starts on a fresh database through Starten and opens the
''' cards with bt_M_Beleg. It then reads the outcome from lbl_Zaehler, the status labels or the
''' files under Ordner. Questions are answered Yes by the harness.
''' </summary>
Public Class Suche_Test

    ''' <summary>
    ''' Meier and Maier share one search value, and Becker has his own. The filter test counts on
    ''' the days 10, 1 and 2 and on the places Köln, Bonn and Kölnberg. The single r4_Beleg_TZ row
    ''' names card 2, the card the stock test expects under B1.
    ''' </summary>
    Private Const Karten As String = "INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_GebOrt, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_Name_Search_1, t4_Sammel) VALUES " &
        "(1, 1, 'Meier', 'Anna', 'W', 'Köln', 10, 3, 1950, '67', 0), (2, 1, 'Maier', 'Berta', 'W', 'Bonn', 1, 1, 1960, '67', 0), (3, 1, 'Becker', 'Carl', 'M', 'Kölnberg', 2, 2, 1940, '147', 0); " &
        "INSERT INTO s4_Search VALUES (1, 1, '67', 1, 1), (2, 1, '67', 2, 1), (3, 1, '147', 3, 1); " &
        "INSERT INTO b4_Basis VALUES (1, 'B1', 'Buch 1', 1), (2, 'B2', 'Buch 2', 0); INSERT INTO r4_Beleg_TZ VALUES (1, 2, 1)"

    <Fact>
    Public Sub Namenssuche_findet_Gleichklingende_und_kehrt_zu_allen_zurueck()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.tx_0_SName.Text = "Mayer"
                   ' Mayer is expected to find the two cards that share a search value, Meier and
                   ' Maier, but not Becker.
                   f.bt_0_Search2.PerformClick()
                   Assert.Equal("Selektiert: 2", f.Stat_AnzSel.Text)
                   Assert.Contains("1 von 2", f.lbl_Zaehler.Text)
                   Assert.Same(img_reload, f.bt_0_Search2.Image)
                   ' While the reload image shows, the same button ends the search and brings all
                   ' three cards back.
                   f.bt_0_Search2.PerformClick()
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
                   ' A number in the search box is expected to go to the card with that t4_ID,
                   ' here 3, which is Becker.
                   f.tx_0_SName.Text = "3"
                   f.bt_0_Search2.PerformClick()
                   Assert.Equal("Becker", f.tx_1_Name.Text)
                   Assert.Contains("1 von 1", f.lbl_Zaehler.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Namenssuche_ohne_Treffer_meldet_es_und_zeigt_alle()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.tx_0_SName.Text = "Xylander"
                   f.bt_0_Search2.PerformClick()
                   ' The harness keeps the message box text, so the notice can be asserted.
                   Assert.Contains("Keine Treffer!", Meldungen)
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
                   Assert.Equal(0, int_Total_Error)
               End Sub)
    End Sub

    <Fact>
    Public Sub Bestandssuche_zeigt_die_Karten_des_Bestands()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.cbx_0_BKZ.SelectedIndex = 0
                   ' SelectionChangeCommitted fires only on user input, so setting SelectedIndex
                   ' is not enough; the handler is invoked directly.
                   GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cbx_0_BKZ, {EventArgs.Empty})
                   Assert.Equal("Maier", f.tx_1_Name.Text)
                   Assert.Contains("1 von 1", f.lbl_Zaehler.Text)
                   Assert.StartsWith("B1", f.lbl_0_BestKZ.Text)
                   ' Committing the same entry again is expected to show all three cards.
                   GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cbx_0_BKZ, {EventArgs.Empty})
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Filter_prueft_von_bis_und_zeigt_die_Treffer()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_Filter.PerformClick()
                   Assert.Equal(int_Reg_Detail, f.Tab1.SelectedIndex)
                   f.tx_4_Vorname_von.Text = "Carl"
                   f.tx_4_Vorname_bis.Text = "Anna"
                   ' Carl sorts after Anna, so the von/bis check rejects the pair and the detail
                   ' tab stays open.
                   f.bt_4_Starten.PerformClick()
                   Assert.Equal("Vorname-bis ist kleiner als Vorname-von", f.lbl_4_Plausi.Text)
                   Assert.Equal(int_Reg_Detail, f.Tab1.SelectedIndex)
                   f.tx_4_Vorname_von.Text = ""
                   f.bt_4_Starten.PerformClick()
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
                   f.bt_0_Filter.PerformClick()
                   f.bt_0_Filter.PerformClick()
                   f.tx_4_Vorname_bis.Text = ""
                   f.tx_4_GOrt_von.Text = "Köln"
                   ' Of Köln, Bonn and Kölnberg, the test expects two places to pass a von of
                   ' Köln, and the filter box to take col_Label_Aktiv.
                   f.bt_4_Starten.PerformClick()
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Contains("1 von 2", f.lbl_Zaehler.Text)
                   Assert.Equal(col_Label_Aktiv, f.gbx_Filter.BackColor)
                   f.bt_0_Filter.PerformClick()
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
                   f.bt_0_Filter.PerformClick()
                   f.tx_4_GOrt_von.Text = ""
                   f.tx_4_SDat_TT_von.Text = "2"
                   f.tx_4_SDat_TT_bis.Text = "10"
                   ' Days 2 to 10 take in Meier's 10 and Becker's 2 but not Maier's 1, hence 1 von
                   ' 2.
                   f.bt_4_Starten.PerformClick()
                   Assert.Contains("1 von 2", f.lbl_Zaehler.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Tabelle_sortiert_und_oeffnet_die_Karte_in_dieser_Reihenfolge()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_Tabelle.PerformClick()
                   Assert.Equal(int_Reg_Tabelle, f.Tab1.SelectedIndex)
                   Assert.Equal(3, f.dgv.Rows.Count)
                   Assert.Equal("Vorname", f.dgv.Columns("t4_Vorname").HeaderText)
                   ' A descending sort by first name gives Carl, Berta, Anna, and Stat_Sort shows
                   ' the column with the down sign.
                   f.dgv.Sort(f.dgv.Columns("t4_Vorname"), ComponentModel.ListSortDirection.Descending)
                   Assert.Equal("Sort: Vorname  " & str_PDown, f.Stat_Sort.Text)
                   ' OnCellClick is protected, so it is reached by reflection; after the sort, row
                   ' 0 is Carl.
                   GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dgv, {New DataGridViewCellEventArgs(1, 0)})
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("Carl", f.tx_1_Vorname.Text)
                   ' Next follows the grid's order, so Berta comes after Carl rather than the next
                   ' card in t4_ID order.
                   f.bt_BL_Next.PerformClick()
                   Assert.Equal("Berta", f.tx_1_Vorname.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Export_fragt_beim_Gesamtbestand_und_schreibt_eine_Zeile_je_Karte()
        Auf_UI(Sub()
                   ' The doubled quotes in the VB literal put Carl "Kalle" into the database with
                   ' real double quotes, so that CSV quoting gets tested.
                   Dim f = Starten(Karten & "; UPDATE t4_Beleg_TZ SET t4_Vorname = 'Carl ""Kalle""' WHERE t4_ID = 3")
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_Excel.PerformClick()
                   Assert.Contains("Soll wirklich der Gesamtbestand (3) exportiert werden?", Meldungen)
                   Dim str_Datei As String = Directory.GetFiles(Path.Combine(Ordner, "Export"), "Exp-*.csv").Single()
                   Dim str_Zeilen() As String = File.ReadAllLines(str_Datei)
                   Assert.Equal(4, str_Zeilen.Length)
                   Assert.StartsWith("""Name"";""Namenszusatz"";""Vorname"";", str_Zeilen(0))
                   Assert.Contains("""Becker"";", str_Zeilen(3))
                   ' Each field is wrapped in double quotes and ended by a semicolon, and quotes
                   ' inside a value are doubled.
                   Assert.Contains("""Carl """"Kalle"""""";", str_Zeilen(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub Karte_wird_mit_ihrem_Scan_gedruckt()
        Auf_UI(Sub()
                   ' Sonstiges gets 80 x's followed by " und Ende", a long text whose end the
                   ' printout is expected to still carry.
                   Dim f = Starten(Karten & "; UPDATE t4_Beleg_TZ SET t4_Sonstiges = '" & New String("x"c, 80) & " und Ende' WHERE t4_ID = 3")
                   Scan("TZ_Scans", "Becker_Carl_19400202_a.jpg")
                   f.bt_M_Beleg.PerformClick()
                   Dim vorschau As New PreviewPrintController
                   ' The preview controller renders pages in memory, so no printer is needed and
                   ' the pages can be counted.
                   myDoc.PrintController = vorschau
                   f.bt_0_Print.PerformClick()
                   Assert.Single(vorschau.GetPreviewPageInfo())
                   Assert.Equal("Becker", tx_Zeil2(1))
                   Assert.Contains("Ende", tx_Zeil2)
               End Sub)
    End Sub

End Class
