Imports System.IO

''' <summary>
''' Drives the card page of FormTZ: paging, scans, new, changed and deleted cards, duplicates and
''' holding links, checking both the controls and the tables behind them.
''' </summary>
Public Class Beleg_Test

    ''' <summary>
    ''' Three cards come up by name as Becker, Meier, Schulz, each with one s4_Search row holding
    ''' its stored key. Holding B1 counts one card, and r4_Beleg_TZ links card 1 (Meier) to it. B2
    ''' counts none.
    ''' </summary>
    Private Const Karten As String = "INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_GDat_TT, t4_GDat_MM, t4_GDat_JJ, t4_GebOrt, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_SterbOrt, t4_Druckhaus, t4_Name_Search_1, t4_Sammel) VALUES " &
        "(1, 1, 'Meier', 'Anna', 'W', 15, 6, 1900, 'Köln', 10, 3, 1950, 'Bonn', 'D', '67', 0), " &
        "(2, 1, 'Becker', 'Hans', 'M', 1, 1, 1880, 'Köln', 2, 2, 1940, 'Bonn', 'D', '147', 0), " &
        "(3, 1, 'Schulz', 'Eva', 'W', 1, 1, 1890, 'Köln', 2, 2, 1960, 'Bonn', 'D', '858', 0); " &
        "INSERT INTO s4_Search VALUES (1, 1, '67', 1, 1), (2, 1, '147', 2, 1), (3, 1, '858', 3, 1); " &
        "INSERT INTO b4_Basis VALUES (1, 'B1', 'Buch 1', 1), (2, 'B2', 'Buch 2', 0); INSERT INTO r4_Beleg_TZ VALUES (1, 1, 1)"

    <Fact>
    Public Sub Beleg_zeigt_die_Karten_und_blaettert_bis_an_die_Enden()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("Becker", f.tx_1_Name.Text)
                   ' The page opens on Becker, first by name, so Prev is disabled at 1 von 3.
                   Assert.Contains("1 von 3", f.lbl_Zaehler.Text)
                   Assert.False(f.bt_BL_Prev.Enabled)
                   f.bt_BL_Next.PerformClick()
                   Assert.Equal("Meier", f.tx_1_Name.Text)
                   ' The death on 10.3.1950 comes before the 15 June birthday, so the age is 1950
                   ' - 1900 - 1 = 49. The day shown for 15.6.1900 is Freitag.
                   Assert.Equal("49", f.tx_1_Alter.Text)
                   Assert.Equal("Freitag", f.tx_1_GDat_Day.Text)
                   ' B1 appears because the r4_Beleg_TZ row links card 1 to holding 1.
                   Assert.Contains("B1", f.lbx_Bestand1.Items.Cast(Of String))
                   f.bt_BL_Last.PerformClick()
                   Assert.Equal("Schulz", f.tx_1_Name.Text)
                   Assert.False(f.bt_BL_Next.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Leere_Tabelle_zeigt_eine_leere_Maske()
        Auf_UI(Sub()
                   ' Only a holding is seeded and no card, so the mask stays empty and paging is
                   ' off.
                   Dim f = Starten("INSERT INTO b4_Basis VALUES (1, 'B1', 'Buch 1', 0)")
                   f.bt_M_Beleg.PerformClick()
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("", f.tx_1_Name.Text)
                   Assert.False(f.gbx_0_Blaettern.Enabled)
                   f.cbx_11_Best.SelectedIndex = 0
                   ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
                   ' protected handler is invoked by reflection to act like a user's choice. With
                   ' no card shown, no link may be written.
                   GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cbx_11_Best, {EventArgs.Empty})
                   Assert.Equal(0L, Wert("select count(*) from r4_Beleg_TZ"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Scans_der_Karte_werden_geblaettert()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   ' Scan names are built from name, first name and the death date as yyyymmdd:
                   ' Becker Hans, died 2.2.1940, gives Becker_Hans_19400202. The suffixes a and c
                   ' give the card two scans.
                   Scan("TZ_Scans", "Becker_Hans_19400202_a.jpg")
                   Scan("TZ_Scans", "Becker_Hans_19400202_c.jpg")
                   f.bt_M_Beleg.PerformClick()
                   Assert.Contains("1  von  2", f.lbl_1_PicZaehler.Text)
                   ' Paging to the second scan shows img_Vis(2) and disables Next at the end of
                   ' the list.
                   Klicken(f.bt_1_BL_Next)
                   Assert.Contains("2  von  2", f.lbl_1_PicZaehler.Text)
                   Assert.Same(img_Vis(2), f.pBX_1_TZ.Image)
                   Assert.False(f.bt_1_BL_Next.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Fills a new card with the same values every time, so only the name, birth name and death
    ''' month vary between tests. The sex is typed in lower case.
    ''' </summary>
    Private Sub Eingeben(f As FormTZ, str_Name As String, str_GebName As String, str_SDat_MM As String)
        f.tx_1_Name.Text = str_Name
        f.tx_1_GebName.Text = str_GebName
        f.tx_1_Vorname.Text = "Karl"
        f.tx_1_Geschlecht.Text = "m"
        f.tx_1_GDat_TT.Text = "3" : f.tx_1_GDat_MM.Text = "7" : f.tx_1_GDat_JJ.Text = "1921"
        f.tx_1_SDat_TT.Text = "5" : f.tx_1_SDat_MM.Text = str_SDat_MM : f.tx_1_SDat_JJ.Text = "1990"
        f.tx_1_GOrt.Text = "Köln" : f.tx_1_SOrt.Text = "Bonn" : f.tx_1_Druck.Text = "D"
    End Sub

    <Fact>
    Public Sub Neue_Karte_wird_geprueft_gespeichert_gezeigt_und_verschlagwortet()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   ' With tx_Def_BKZ set to B1, the new card is linked to holding B1, whose count
                   ' then rises from 1 to 2.
                   tx_Def_BKZ = "B1"
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_New.PerformClick()
                   Eingeben(f, "Müller", "Schmitz", "13")
                   ' Death month 13 is refused with a message, and the mask stays in entry mode
                   ' with OK still visible.
                   f.bt_11_OK.PerformClick()
                   Assert.Contains("Sterbedatum (Monat) ungültig !", Meldungen)
                   Assert.True(f.bt_11_OK.Visible)
                   f.tx_1_SDat_MM.Text = "8"
                   f.bt_11_OK.PerformClick()
                   tx_Def_BKZ = ""
                   Assert.Equal("Anzahl TZ: 4", f.Stat_AnzBel.Text)
                   Assert.Equal("Müller", f.tx_1_Name.Text)
                   ' The lower-case m typed in Eingeben is stored in upper case.
                   Assert.Equal("M", Wert("select t4_Geschlecht from t4_Beleg_TZ where t4_ID = 4"))
                   Assert.Equal(Cls_09_Koeln.KoelnKonvert("Müller"), Wert("select t4_Name_Search_1 from t4_Beleg_TZ where t4_ID = 4"))
                   ' Müller fills name key column 1 while column 13 stays empty, and the key of
                   ' the birth name Schmitz lands in t4_GebName_Search_3.
                   Assert.Equal("", Wert("select t4_Name_Search_13 from t4_Beleg_TZ where t4_ID = 4"))
                   Assert.Equal(Cls_09_Koeln.KoelnKonvert("Schmitz"), Wert("select t4_GebName_Search_3 from t4_Beleg_TZ where t4_ID = 4"))
                   ' Card 4 gets two s4_Search rows, as many as the keys written above.
                   Assert.Equal(2L, Wert("select count(*) from s4_Search where s1_F_ID = 4"))
                   Assert.Equal(2L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 1"))
                   Assert.Equal(1L, Wert("select count(*) from r4_Beleg_TZ where r4_FK_t4 = 4 and r4_FK_b4 = 1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Neue_Karte_mit_gleichen_Daten_fragt_nach_der_Dublette()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_New.PerformClick()
                   Eingeben(f, "Müller", "", "8")
                   ' The first entry is saved as card 4. The same data entered again raises the
                   ' duplicate question, and with Antwort set to No the table keeps four cards.
                   f.bt_11_OK.PerformClick()
                   f.bt_0_New.PerformClick()
                   Eingeben(f, "Müller", "", "8")
                   Antwort = DialogResult.No
                   f.bt_11_OK.PerformClick()
                   Assert.Contains("Datensatz bereits vorhanden - soll trotzdem Übernahme erfolgen?", Meldungen)
                   Assert.Equal(4L, Wert("select count(*) from t4_Beleg_TZ"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Geaenderte_Karte_fuehrt_Suchschluessel_und_Scans_nach()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   ' A scan under the old name and a file under the new name both exist
                   ' beforehand. After the rename, the file under the new name must hold the bytes
                   ' of the old Meier scan.
                   Dim alt() As Byte = File.ReadAllBytes(Scan("TZ_Scans", "Meier_Anna_19500310_a.jpg"))
                   Scan("TZ_Scans", "Schneider_Anna_19500310_a.jpg", 10)
                   f.bt_M_Beleg.PerformClick()
                   f.bt_BL_Next.PerformClick()
                   f.bt_0_Aend.PerformClick()
                   f.tx_1_Name.Text = "Schneider"
                   f.bt_11_OK.PerformClick()
                   Assert.Equal("Schneider", Wert("select t4_Name from t4_Beleg_TZ where t4_ID = 1"))
                   ' Meier's stored key 67 leaves s4_Search, and the key of Schneider takes its
                   ' place for card 1.
                   Assert.Equal(0L, Wert("select count(*) from s4_Search where s1_Search = '67'"))
                   Assert.Equal(1L, Wert("select count(*) from s4_Search where s1_F_ID = 1 and s1_Search = '" & Cls_09_Koeln.KoelnKonvert("Schneider") & "'"))
                   Assert.Equal(alt, File.ReadAllBytes(Path.Combine(Ordner, "TZ_Scans", "Schneider_Anna_19500310_a.jpg")))
                   Assert.Equal("Schneider", f.tx_1_Name.Text)
                   ' After saving, the mask shows the changed card and leaves edit mode.
                   Assert.False(f.bt_11_OK.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Geloeschte_Karte_nimmt_Schluessel_Bestaende_und_Scans_mit()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   Scan("TZ_Scans", "Meier_Anna_19500310_a.jpg")
                   Scan("TZ_Scans", "Meier_Anna_19500310_c.jpg")
                   f.bt_M_Beleg.PerformClick()
                   f.bt_BL_Next.PerformClick()
                   ' Deleting Meier removes the card, its s4_Search row, its link to B1 (whose
                   ' count drops from 1 to 0) and both of its scans. The page stays on the card
                   ' tab with two cards left.
                   f.bt_0_Cancel.PerformClick()
                   Assert.Equal(0L, Wert("select count(*) from t4_Beleg_TZ where t4_ID = 1"))
                   Assert.Equal(0L, Wert("select count(*) from s4_Search where s1_F_ID = 1"))
                   Assert.Equal(0L, Wert("select count(*) from r4_Beleg_TZ"))
                   Assert.Equal(0L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 1"))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Ordner, "TZ_Scans")))
                   Assert.Equal("Anzahl TZ: 2", f.Stat_AnzBel.Text)
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub Karte_einer_Sammlung_laesst_deren_Scans_bis_zur_letzten_Karte()
        Auf_UI(Sub()
                   ' Both cards belong to collection 301. Its scan name 000301_a.jpg carries the
                   ' collection number in six digits instead of a person's name.
                   Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_Sammel) VALUES " &
                                   "(1, 1, 'Zeller', 'Heinrich', 'M', 1, 2, 1917, 301), (2, 1, 'Zeller', 'Josef', 'M', 9, 9, 1917, 301)")
                   Dim str_Scan As String = Scan("TZ_Scans", "000301_a.jpg")
                   f.bt_M_Beleg.PerformClick()
                   ' Both cards are named Zeller, and Next reaches Josef, ID 2, after Heinrich.
                   f.bt_BL_Next.PerformClick()
                   f.bt_0_Aend.PerformClick()
                   f.tx_1_Beruf.Text = "Bauer"
                   f.bt_11_OK.PerformClick()
                   Assert.Equal("Bauer", Wert("select t4_Beruf from t4_Beleg_TZ where t4_ID = 2"))
                   ' Changing a card of the collection leaves the shared scan where it is.
                   Assert.Equal({str_Scan}, Directory.GetFiles(Path.Combine(Ordner, "TZ_Scans")))
                   ' Deleting one of the two cards keeps the scan, which int_PicG still counts as
                   ' 1. Only deleting the last card of the collection removes the file.
                   f.bt_0_Cancel.PerformClick()
                   Assert.True(File.Exists(str_Scan))
                   Assert.Equal(1, int_PicG)
                   f.bt_0_Cancel.PerformClick()
                   Assert.False(File.Exists(str_Scan))
               End Sub)
    End Sub

    <Fact>
    Public Sub Gewaehlter_Bestand_wird_mit_der_Karte_verknuepft()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Beleg.PerformClick()
                   ' The holding box stays disabled until the card is opened for change.
                   Assert.False(f.cbx_11_Best.Enabled)
                   f.bt_0_Aend.PerformClick()
                   Assert.True(f.cbx_11_Best.Enabled)
                   f.cbx_11_Best.SelectedItem = "B2"
                   ' The event is raised by reflection as above. Choosing B2 for Becker (card 2)
                   ' writes the link, raises B2's count from 0 to 1 and lists B2 on the card.
                   GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cbx_11_Best, {EventArgs.Empty})
                   Assert.Equal(1L, Wert("select count(*) from r4_Beleg_TZ where r4_FK_t4 = 2 and r4_FK_b4 = 2"))
                   Assert.Equal(1L, Wert("select b4_Anzahl from b4_Basis where b4_ID = 2"))
                   Assert.Contains("B2", f.lbx_Bestand1.Items.Cast(Of String))
               End Sub)
    End Sub

End Class
