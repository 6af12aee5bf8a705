Imports System.IO

''' <summary>
''' Tests the admin page, the monitor choice and the path page. Each test edits a page, then
''' confirms or cancels it. It then checks the a0_System and a1_Mask rows through Wert, the shared
''' column tables and the form itself. Calling Starten again acts as the next program start, since
''' it rebuilds the database and resets the statics of Cls_00_Def.
''' </summary>
Public Class Verwaltung_Test

    <Fact>
    Public Sub Verwaltung_speichert_Mandant_und_Reservefelder_und_wendet_sie_an()
        Auf_UI(Sub()
                   ' One card with R1Dat 6.1.1900 gives the reserve date fields a value to show
                   ' once Var1 is switched on.
                   Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Geschlecht, t4_R1Dat_TT, t4_R1Dat_MM, t4_R1Dat_JJ) VALUES (1, 1, 'Meier', 'W', 6, 1, 1900)")
                   f.bt_M_Admin.PerformClick()
                   Assert.Equal(int_Reg_Admin, f.Tab1.SelectedIndex)
                   Assert.False(f.chk_9_Var1.Checked)
                   f.tx_9_Name.Text = "Pfarrei Sankt Anna"
                   f.chk_9_Var1.Checked = True
                   f.tx_9_Var1.Text = "Taufe"
                   f.chk_9_Var3.Checked = True
                   f.tx_9_Var3.Text = "Pate"
                   f.tx_9_Size3.Text = "80"
                   f.tx_9_Size4.Text = ""
                   f.bt_Ad_OK.PerformClick()
                   ' The test expects the emptied Size4 to be stored as 0, and the 80 typed for
                   ' Size3 to be stored as 50.
                   Assert.Equal(0L, Wert("select a1_Size from a1_Mask where a1_ID = 4"))
                   Assert.Equal(1L, Wert("select a1_Merk from a1_Mask where a1_ID = 1"))
                   Assert.Equal("Taufe", Wert("select a1_Text from a1_Mask where a1_ID = 1"))
                   Assert.Equal(50L, Wert("select a1_Size from a1_Mask where a1_ID = 3"))
                   Assert.Equal("Pfarrei Sankt Anna", Wert("select a0_MandName from a0_System"))
                   Assert.EndsWith("(1 / Pfarrei Sankt Anna)", f.Text)
                   ' Entry 21 of tx_t1_Col takes the new label with TT appended, and
                   ' int_ex_Col(21) becomes 1.
                   Assert.Equal("TaufeTT", tx_t1_Col(21))
                   Assert.Equal(1, int_ex_Col(21))
                   Assert.Equal("Taufe", f.lbl_TZD_3_R1Dat.Text)
                   f.bt_M_Beleg.PerformClick()
                   Assert.True(f.tx_1_R1Dat_TT.Visible)
                   ' The stored day 6 is shown with two digits.
                   Assert.Equal("06", f.tx_1_R1Dat_TT.Text)
                   Assert.Equal("Taufe", f.lbl_1_R1Dat.Text)
                   Assert.True(f.tx_1_R1Text.Visible)
                   ' Var2 was left unticked, so its text box stays hidden.
                   Assert.False(f.tx_1_R2Text.Visible)
                   f.bt_0_Filter.PerformClick()
                   Assert.True(f.tx_4_R1Dat_TT_von.Visible)
                   Assert.Equal("Taufe (TT)", f.lbl_4_R1DatTT.Text)
                   Assert.False(f.tx_4_R2Dat_TT_von.Visible)
                   f.bt_4_Cancel.PerformClick()
                   f.bt_M_Return.PerformClick()
                   f.bt_M_Admin.PerformClick()
                   f.chk_9_Var1.Checked = False
                   f.bt_Ad_Cancel.PerformClick()
                   ' Cancel discards the unticking, so a1_Merk is still 1.
                   Assert.Equal(1L, Wert("select a1_Merk from a1_Mask where a1_ID = 1"))
                   ' The restart builds a new database with a1_Mask row 3 switched on as Pfarrer,
                   ' and the admin edits made above are gone.
                   Starten("UPDATE a1_Mask SET a1_Merk = 1, a1_Text = 'Pfarrer' WHERE a1_ID = 3")
                   Assert.Equal("Pfarrer", tx_t1_Col(27))
                   Assert.Equal(1, int_ex_Col(27))
               End Sub)
    End Sub

    <Fact>
    Public Sub Monitorwahl_legt_die_Groesse_fest_und_gilt_beim_naechsten_Start()
        Auf_UI(Sub()
                   Dim f = Starten()
                   f.bt_M_Mon.PerformClick()
                   Assert.Equal(int_Reg_Mon, f.Tab1.SelectedIndex)
                   Assert.True(f.rb_M1.Checked)
                   f.rb_M3.PerformClick()
                   Assert.Equal(New Drawing.Size(1024, 768), f.Size)
                   Assert.Equal(3L, Wert("select a0_Monitor from a0_System"))
                   ' Monitor 2 with the stored position 30,40 gives 1280x720 at that point on the
                   ' next start.
                   f = Starten("UPDATE a0_System SET a0_Monitor = 2, a0_Mon_PX = 30, a0_Mon_PY = 40")
                   Assert.Equal(New Drawing.Size(1280, 720), f.Size)
                   Assert.Equal(New Drawing.Point(30, 40), f.Location)
               End Sub)
    End Sub

    <Fact>
    Public Sub Pfadseite_nimmt_nur_einen_vorhandenen_Ordner()
        Auf_UI(Sub()
                   Dim f = Starten()
                   Dim str_Alt As String = str_KB01
                   f.Tab1.SelectedIndex = 9
                   f.tx_Pfad2.Text = Path.Combine(Ordner, "fehlt")
                   f.rb_Pfad2.Checked = True
                   ' The folder does not exist, so OK leaves str_KB01 unchanged.
                   f.bt_9_OK.PerformClick()
                   Assert.Equal(str_Alt, str_KB01)
                   f.Tab1.SelectedIndex = 9
                   f.tx_Pfad2.Text = Path.Combine(Ordner, "Work")
                   f.bt_9_Cancel.PerformClick()
                   Assert.Equal(str_Alt, str_KB01)
                   f.Tab1.SelectedIndex = 9
                   ' Nothing is typed again: the Work path and rb_Pfad2 from before the Cancel are
                   ' expected to be taken now, and the page returns to int_Reg_Titel.
                   f.bt_9_OK.PerformClick()
                   Assert.Equal(Path.Combine(Ordner, "Work"), str_KB01)
                   Assert.Equal(int_Reg_Titel, f.Tab1.SelectedIndex)
               End Sub)
    End Sub

End Class
