Imports System.Drawing.Printing

''' <summary>
''' Drives the holdings page and checks paging, new, changed and deleted holdings, the default
''' holding for new cards, recounting and printing.
''' </summary>
Public Class Bestand_Test

    ''' <summary>
    ''' Holding 1 (B1) has two links and counts 2, and holding 2 (Z1) has none. Holding 3 (A1) has
    ''' one link but a stored count of 5, which the recount test corrects.
    ''' </summary>
    Private Const Bestaende As String = "INSERT INTO t4_Beleg_TZ (t4_ID, t4_Name, t4_Geschlecht) VALUES (1, 'Meier', 'W'), (2, 'Becker', 'M'); " &
        "INSERT INTO b4_Basis VALUES (1, 'B1', 'Buch 1', 2), (2, 'Z1', 'Zeitung 1', 0), (3, 'A1', 'Archiv 1', 5); " &
        "INSERT INTO r4_Beleg_TZ VALUES (1, 1, 1), (2, 2, 1), (3, 1, 3)"

    <Fact>
    Public Sub Bestand_zeigt_die_Liste_und_den_gewaehlten_Bestand()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   Assert.Equal(int_Reg_Bestand, f.Tab1.SelectedIndex)
                   Assert.Equal(3, f.dgv_2_Bestand.Rows.Count)
                   Assert.Equal("Best-KZ", f.dgv_2_Bestand.Columns("b4_BestKZ").HeaderText)
                   ' The page opens on A1, which comes ahead of B1 and Z1 in the list order.
                   Assert.Equal("A1", f.tx_2_Kurz.Text)
                   ' OnCellClick is protected, so it is invoked by reflection. Row 2 of the view
                   ' is Z1.
                   GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dgv_2_Bestand, {New DataGridViewCellEventArgs(1, 2)})
                   Assert.Equal("Zeitung 1", f.tx_2_Lang.Text)
                   ' Prev from Z1 goes back to B1, and its stored count of 2 is shown.
                   f.bt_BL_Prev.PerformClick()
                   Assert.Equal("B1", f.tx_2_Kurz.Text)
                   Assert.Equal("2", f.lbl_2_Anz2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Leere_Bestandstabelle_zeigt_eine_leere_Maske()
        Auf_UI(Sub()
                   ' Starten without statements leaves b4_Basis empty, so the mask stays blank and
                   ' paging is off.
                   Dim f = Starten()
                   f.bt_M_Bestand.PerformClick()
                   Assert.Equal("", f.tx_2_Kurz.Text)
                   Assert.False(f.gbx_0_Blaettern.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Neuer_Bestand_wird_gespeichert_und_ein_vorhandener_Code_abgewiesen()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   f.bt_0_New.PerformClick()
                   f.tx_2_Kurz.Text = "B1"
                   f.tx_2_Lang.Text = "Doppelt"
                   ' Code B1 already exists, so the save is refused and the table keeps three
                   ' rows. The same entry with code K1 then goes in.
                   f.bt_12_OK.PerformClick()
                   Assert.Contains("Kennzeichen bereits vorhanden", Meldungen)
                   Assert.Equal(3L, Wert("select count(*) from b4_Basis"))
                   f.tx_2_Kurz.Text = "K1"
                   f.bt_12_OK.PerformClick()
                   Assert.Equal("Doppelt", Wert("select b4_Bezeichnung from b4_Basis where b4_BestKZ = 'K1'"))
                   Assert.Equal("K1", f.tx_2_Kurz.Text)
                   Assert.Equal(4, f.dgv_2_Bestand.Rows.Count)
                   Assert.Contains("K1", f.cbx_11_Best.Items.Cast(Of String))
                   ' Both holding boxes of the card page hold the new code, since Load_Bestand
                   ' fills cbx_11_Best and cbx_0_BKZ together.
                   Assert.Contains("K1", f.cbx_0_BKZ.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub Geaenderter_Code_wird_beim_richtigen_Bestand_gespeichert()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   f.bt_BL_Next.PerformClick()
                   f.bt_0_Aend.PerformClick()
                   ' Next from A1 reaches B1, ID 1. Giving it A1, the code of ID 3, is refused,
                   ' and neither row changes.
                   f.tx_2_Kurz.Text = "A1"
                   f.bt_12_OK.PerformClick()
                   Assert.Contains("Kennzeichen bereits vorhanden", Meldungen)
                   Assert.Equal("B1", Wert("select b4_BestKZ from b4_Basis where b4_ID = 1"))
                   Assert.Equal("A1", Wert("select b4_BestKZ from b4_Basis where b4_ID = 3"))
                   f.tx_2_Kurz.Text = "B9"
                   f.bt_12_OK.PerformClick()
                   Assert.Equal("B9", Wert("select b4_BestKZ from b4_Basis where b4_ID = 1"))
                   ' Only the code changes: the name Buch 1 stays, and the mask leaves edit mode.
                   Assert.Equal("Buch 1", Wert("select b4_Bezeichnung from b4_Basis where b4_ID = 1"))
                   Assert.Equal("B9", f.tx_2_Kurz.Text)
                   Assert.False(f.bt_12_OK.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Bestand_mit_Karten_bleibt_ein_leerer_wird_geloescht()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   f.bt_BL_Next.PerformClick()
                   ' B1 still has linked cards, so its delete is refused. Z1, last in the list and
                   ' with no cards, is deleted, leaving two holdings.
                   f.bt_0_Cancel.PerformClick()
                   Assert.Contains("TZ vorhanden - kein Löschen erlaubt", Meldungen)
                   f.bt_BL_Last.PerformClick()
                   f.bt_0_Cancel.PerformClick()
                   Assert.Equal(0L, Wert("select count(*) from b4_Basis where b4_ID = 2"))
                   Assert.Equal(2L, Wert("select count(*) from b4_Basis"))
                   Assert.Equal("Anzahl Best: 2", f.Stat_AnzBest.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Vorauswahl_wird_der_Bestand_neuer_Karten()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   f.bt_BL_Last.PerformClick()
                   ' Z1 becomes tx_Def_BKZ and shows in lbl_0_BestKZ, and a new card on the card
                   ' page starts with Z1 in its holding list.
                   f.bt_12_Default.PerformClick()
                   Assert.Equal("Z1", tx_Def_BKZ)
                   Assert.Equal("Z1", f.lbl_0_BestKZ.Text)
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_New.PerformClick()
                   Assert.Contains("Z1", f.lbx_Bestand1.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub Aktualisieren_und_Pruefung_zaehlen_die_Karten_nach()
        Auf_UI(Sub()
                   Dim f = Starten(Bestaende)
                   f.bt_M_Bestand.PerformClick()
                   ' Aktuell recounts the holding shown, A1, and writes its one link in place of
                   ' the stored 5.
                   f.bt_12_Aktuell.PerformClick()
                   Assert.Equal(1L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 3"))
                   Assert.Equal("1", f.lbl_2_Anz2.Text)
                   ' A count of 7 is wrong for all three holdings, whose true counts are 2, 0 and
                   ' 1, so the check corrects all three.
                   Ausfuehren("update b4_Basis set b4_Anzahl = 7")
                   f.bt_12_Check.PerformClick()
                   Assert.Contains("3 Bestände geprüft, 3 Anzahl(en) korrigiert", Meldungen)
                   Assert.Equal(0L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 2"))
                   Assert.Equal(2L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bestandsliste_wird_auf_so_vielen_Seiten_gedruckt_wie_sie_braucht()
        Auf_UI(Sub()
                   Dim f = Starten(String.Join(";", Enumerable.Range(1, 90).Select(Function(i) "INSERT INTO b4_Basis VALUES (" & i & ", 'K" & i & "', 'Bestand', 0)")))
                   f.bt_M_Bestand.PerformClick()
                   ' PreviewPrintController keeps the printed pages instead of sending them to a
                   ' printer. Ninety holdings on three pages means one page takes between 30 and
                   ' 44 of them.
                   Dim vorschau As New PreviewPrintController
                   myDoc.PrintController = vorschau
                   f.bt_0_Print.PerformClick()
                   Assert.Equal(3, vorschau.GetPreviewPageInfo().Length)
               End Sub)
    End Sub

End Class
