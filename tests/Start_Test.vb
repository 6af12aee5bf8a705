''' <summary>
''' Checks a first start on three cards and one b4_Basis row: the counters, the tab opened first,
''' and that unticking chb_I_01 before bt_I_OK is stored in a0_MerkInfo and leads on to
''' int_Reg_Titel.
''' </summary>
Public Class Start_Test

    <Fact>
    Public Sub Start_zeigt_Zaehler_und_Info_und_merkt_sich_das_Abwaehlen()
        Auf_UI(Sub()
                   Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Name, t4_Geschlecht) VALUES (1, 'Meier', 'M'), (2, 'Schulz', 'W'), (3, 'Kunz', 'W')",
                                   "INSERT INTO b4_Basis VALUES (1, 'B1', 'Buch 1', 0)")
                   Assert.Equal("Anzahl TZ: 3", f.Stat_AnzBel.Text)
                   Assert.Equal("M: 1", f.Stat_Mann.Text)
                   Assert.Equal("W: 2", f.Stat_Frau.Text)
                   Assert.Equal("Anzahl Best: 1", f.Stat_AnzBest.Text)
                   Assert.Equal(int_Reg_Info, f.Tab1.SelectedIndex)
                   f.chb_I_01.Checked = False
                   f.bt_I_OK.PerformClick()
                   ' Wert returns SQLite integers as Long, hence 1L.
                   Assert.Equal(1L, Wert("select a0_MerkInfo from a0_System"))
                   Assert.Equal(int_Reg_Titel, f.Tab1.SelectedIndex)
               End Sub)
    End Sub

End Class
