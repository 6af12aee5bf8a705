''' <summary>
''' Checks three actions of the main menu against a few seeded cards: rebuilding the search keys,
''' the age statistics and the age plausibility check. Each test runs inside Auf_UI and passes
''' insert statements to Starten, which returns the form. It then clicks menu and page buttons and
''' reads the selected tab, the controls and, through Wert, the tables. The index test also searches
''' by a name spelt differently from the stored one and expects the rebuilt keys to find the card.
''' </summary>
Public Class Auswertung_Test

    ''' <summary>
    ''' Three cards: Meier, born 15.6.1900 and died 10.3.1950, is aged 49. Becker, born 1.1.1800 and
    ''' died 2.2.1905, is aged 105. Schulz has no birth date. So the statistics get one card each
    ''' for 49, 105 and unknown.
    ''' </summary>
    Private Const Karten As String = "INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_GDat_TT, t4_GDat_MM, t4_GDat_JJ, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ) VALUES " &
        "(1, 1, 'Meier', 'Anna', 'W', 15, 6, 1900, 10, 3, 1950), (2, 1, 'Becker', 'Hans', 'M', 1, 1, 1800, 2, 2, 1905), (3, 1, 'Schulz', 'Eva', 'W', NULL, NULL, NULL, 1, 1, 1960)"

    <Fact>
    Public Sub Indexaufbau_schreibt_die_Suchschluessel_neu_und_die_Suche_findet_sie()
        Auf_UI(Sub()
                   ' None of these cards has a search key stored yet, so every key checked below
                   ' comes from the rebuild started with bt_6_Start.
                   Dim f = Starten(Karten & "; INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Geschlecht) VALUES (4, 1, 'Hoffmann', 'M')")
                   f.bt_M_Index.PerformClick()
                   Assert.Equal(int_Reg_KIndex, f.Tab1.SelectedIndex)
                   f.bt_6_Start.PerformClick()
                   Assert.Equal("Ende", f.bt_6_Start.Text)
                   Assert.Equal(Cls_09_Koeln.KoelnKonvert("Becker"), Wert("select t4_Name_Search_1 from t4_Beleg_TZ where t4_ID = 2"))
                   ' Hoffmann and Hofmann give the same key, 0366, which is why the search for
                   ' Hofmann further down lands on this card.
                   Assert.Equal("0366", Wert("select t4_Name_Search_1 from t4_Beleg_TZ where t4_ID = 4"))
                   ' The rebuild writes one s4_Search row per card here: four cards, four rows.
                   Assert.Equal(4L, Wert("select count(*) from s4_Search"))
                   Assert.True(f.lbl_6_2X.Visible)
                   ' A second click on the button, now labelled Ende, leaves the page for the
                   ' title tab.
                   f.bt_6_Start.PerformClick()
                   Assert.Equal(int_Reg_Titel, f.Tab1.SelectedIndex)
                   f.bt_M_Beleg.PerformClick()
                   f.tx_0_SName.Text = "Hofmann"
                   f.bt_0_Search2.PerformClick()
                   Assert.Equal("Hoffmann", f.tx_1_Name.Text)
                   Assert.Equal("Selektiert: 1", f.Stat_AnzSel.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Altersstatistik_zaehlt_je_Alter_und_listet_die_Hundertjaehrigen()
        Auf_UI(Sub()
                   Dim f = Starten(Karten)
                   f.bt_M_Statistik.PerformClick()
                   Assert.Equal(int_Reg_Statistik, f.Tab1.SelectedIndex)
                   Dim str_Zeilen = f.lbx_Stat.Items.Cast(Of String).ToList()
                   ' Meier's age is 1950 - 1900 = 50, less one because 10 March comes before the
                   ' 15 June birthday, so 49. One card in three gives 33,33.
                   Assert.Contains(str_Zeilen, Function(z) z.StartsWith("49 ") And z.Contains("33,33"))
                   Assert.Contains(str_Zeilen, Function(z) z.StartsWith("105 "))
                   Assert.Contains(str_Zeilen, Function(z) z.StartsWith("unb."))
                   Assert.Contains(str_Zeilen, Function(z) z.StartsWith("Ges.") And z.Contains("3"))
                   ' Only Becker is over 100, so the centenarian grid holds one row, not counting
                   ' its new-row line.
                   Assert.Equal(1, f.dgv_100.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
               End Sub)
    End Sub

    <Fact>
    Public Sub Altersplausi_zeigt_unplausible_Karten_oder_meldet_keine()
        Auf_UI(Sub()
                   ' Kunz dies in 1940, ten years before his 1950 birth, and is the only card the
                   ' check shows.
                   Dim f = Starten(Karten & "; INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Geschlecht, t4_GDat_JJ, t4_SDat_JJ) VALUES (4, 1, 'Kunz', 'M', 1950, 1940)")
                   f.bt_M_Plausi.PerformClick()
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("Kunz", f.tx_1_Name.Text)
                   Assert.Contains("1 von 1", f.lbl_Zaehler.Text)
                   f.bt_M_Return.PerformClick()
                   ' With cards 2 and 4 gone, the same check finds nothing, reports Keine
                   ' Treffer!, returns to the title tab and leaves int_Total_Error at 0.
                   Ausfuehren("delete from t4_Beleg_TZ where t4_ID in (2, 4)")
                   f.bt_M_Plausi.PerformClick()
                   Assert.Contains("Keine Treffer!", Meldungen)
                   Assert.Equal(int_Reg_Titel, f.Tab1.SelectedIndex)
                   Assert.Equal(0, int_Total_Error)
               End Sub)
    End Sub

End Class
