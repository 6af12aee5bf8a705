Imports System.IO

''' <summary>
''' Tests reading scans from the Work folder: new cards, wrong file names, picture duplicates,
''' collections, and the two checks between the database and TZ_Scans. Einlesen cancels the file
''' dialog, then puts the chosen paths into FileList and calls Cls_03_Work.Work_Beleg. Scan files
''' are named after a card's name, first name and eight-digit date with a letter suffix, or after a
''' number; Datei builds their paths under Ordner. Doppelt_Einlesen prepares a card whose scan
''' already exists, and both duplicate tests start from it.
''' </summary>
Public Class Workspace_Test

    Private Shared Function Datei(str_Ordner As String, str_Name As String) As String
        Return Path.Combine(Ordner, str_Ordner, str_Name)
    End Function

    ''' <summary>
    ''' Workspace with the scans str_Name of Work. Mono's file dialog cannot be worked from the
    ''' test's thread, so it is left with Cancel and the files are handed on as it would. It sees
    ''' an empty Work: closed while it draws thumbnails of the scans, Mono's dialog can hang.
    ''' </summary>
    Private Shared Sub Einlesen(f As FormTZ, ParamArray str_Name() As String)
        Dim str_Work As String = Path.Combine(Ordner, "Work")
        Directory.Move(str_Work, str_Work & "_")
        Directory.CreateDirectory(str_Work)
        ' The flag is set only around the click, so dialogs raised later by Work_Beleg get OK
        ' again.
        Dialog_Abbrechen = True
        f.bt_M_Work.PerformClick()
        Dialog_Abbrechen = False
        ' Directory.Delete without recursion throws if anything was written into the empty Work.
        Directory.Delete(str_Work)
        Directory.Move(str_Work & "_", str_Work)
        ' Path.Combine gives '/' separators on Mono; they are turned into '\' before the names go
        ' into FileList.
        FileList = str_Name.Select(Function(d) Datei("Work", d).Replace("/", "\")).ToArray()
        Cls_03_Work.Work_Beleg()
    End Sub

    <Fact>
    Public Sub Scans_werden_als_neue_Karte_uebernommen_und_abgelegt()
        Auf_UI(Sub()
                   Dim f = Starten()
                   ' Two files, _a and _b, of one card that is not yet in the database.
                   Scan("Work", "Krause_Emil_19300415_a.jpg")
                   Scan("Work", "Krause_Emil_19300415_b.jpg")
                   Einlesen(f, "Krause_Emil_19300415_a.jpg", "Krause_Emil_19300415_b.jpg")
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("Krause", f.tx_1_Name.Text)
                   Assert.Equal("Emil", f.tx_1_Vorname.Text)
                   ' Name, first name and date are read from the file name: 19300415 gives the
                   ' month 04.
                   Assert.Equal("04", f.tx_1_SDat_MM.Text)
                   Assert.Contains("1  von  2", f.lbl_1_PicZaehler.Text)
                   f.tx_1_Geschlecht.Text = "M"
                   ' Saving stores the card, moves both files to TZ_Scans and leaves no JPEGs in
                   ' Work; the card stays shown and bt_11_OK is hidden.
                   f.bt_11_OK.PerformClick()
                   Assert.Equal(1L, Wert("select count(*) from t4_Beleg_TZ where t4_Name = 'Krause' and t4_SDat_JJ = 1930"))
                   Assert.True(File.Exists(Datei("TZ_Scans", "Krause_Emil_19300415_a.jpg")))
                   Assert.True(File.Exists(Datei("TZ_Scans", "Krause_Emil_19300415_b.jpg")))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Ordner, "Work"), "*.jpg"))
                   Assert.Equal("Krause", f.tx_1_Name.Text)
                   Assert.False(f.bt_11_OK.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Workspace_meldet_keine_Auswahl_und_eine_falsche_Endung()
        Auf_UI(Sub()
                   Dim f = Starten()
                   Scan("Work", "Krause_Emil_19300415.jpg")
                   ' A name without the _a or _b suffix is expected to raise both the no-selection
                   ' message and the ending message.
                   Einlesen(f, "Krause_Emil_19300415.jpg")
                   Assert.Contains("Keine Auswahl erfolgt !", Meldungen)
                   Assert.Contains(Meldungen, Function(m) m.StartsWith("Auswahldatei - ungültige Endung!"))
                   Scan("Work", "Krause_Emil_19300415_a.jpg")
                   Scan("Work", "Lang_Otto_19310101_b.jpg")
                   ' Meldungen is not cleared between the two readings, so the check looks through
                   ' all messages; files of two different people are expected to be refused.
                   Einlesen(f, "Krause_Emil_19300415_a.jpg", "Lang_Otto_19310101_b.jpg")
                   Assert.Contains(Meldungen, Function(m) m.StartsWith("Auswahldateien passen nicht zusammen!"))
               End Sub)
    End Sub

    Private Shared Function Doppelt_Einlesen() As FormTZ
        ' Card 1 matches the scan names below by name, first name and the date 15.4.1930.
        Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_Sammel) VALUES (1, 1, 'Krause', 'Emil', 'M', 15, 4, 1930, 0)")
        ' Widths 10 and 20 make the old and new JPEGs differ in bytes, so the tests can tell which
        ' file ends up in TZ_Scans.
        Scan("TZ_Scans", "Krause_Emil_19300415_a.jpg", 10)
        Scan("Work", "Krause_Emil_19300415_a.jpg", 20)
        Scan("Work", "Krause_Emil_19300415_b.jpg", 20)
        f.bt_M_Beleg.PerformClick()
        ' Antwort stays No for the rest of the caller's action, since Auf_UI resets it only before
        ' the action starts.
        Antwort = DialogResult.No
        Einlesen(f, "Krause_Emil_19300415_a.jpg", "Krause_Emil_19300415_b.jpg")
        ' The existing _a scan sends the reading to int_Reg_PicDouble instead of creating a new
        ' card.
        Assert.Equal(int_Reg_PicDouble, f.Tab1.SelectedIndex)
        Assert.NotNull(f.pbx_TZP_PA1.Image)
        Assert.NotNull(f.pbx_TZP_PN2.Image)
        Return f
    End Function

    <Fact>
    Public Sub Bilddublette_uebernimmt_die_gewaehlten_Seiten()
        Auf_UI(Sub()
                   Dim f = Doppelt_Einlesen()
                   Dim neu() As Byte = File.ReadAllBytes(Datei("Work", "Krause_Emil_19300415_a.jpg"))
                   ' After choosing PN1, OK is expected to replace the old first file with the new
                   ' one, add the second file and write no second card.
                   f.bt_TZP_PN1.PerformClick()
                   Assert.Equal("Aktiv", f.bt_TZP_PN1.Text)
                   Assert.Equal("Inaktiv", f.bt_TZP_PA1.Text)
                   f.bt_TZP_OK.PerformClick()
                   Assert.Equal(neu, File.ReadAllBytes(Datei("TZ_Scans", "Krause_Emil_19300415_a.jpg")))
                   Assert.True(File.Exists(Datei("TZ_Scans", "Krause_Emil_19300415_b.jpg")))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Ordner, "Work"), "*.jpg"))
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal("Krause", f.tx_1_Name.Text)
                   Assert.Equal(1L, Wert("select count(*) from t4_Beleg_TZ"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bilddublette_zeigt_den_Vergleich_und_Nein_laesst_die_Dateien()
        Auf_UI(Sub()
                   Dim f = Doppelt_Einlesen()
                   Dim alt() As Byte = File.ReadAllBytes(Datei("TZ_Scans", "Krause_Emil_19300415_a.jpg"))
                   Meldungen.Clear()
                   ' The question is answered No through the Antwort left by Doppelt_Einlesen, so
                   ' the page stays open and shows the existing card.
                   f.bt_TZP_Dub.PerformClick()
                   Assert.Contains("Datensatz bereits vorhanden - soll trotzdem Übernahme erfolgen?", Meldungen)
                   Assert.Equal("Krause", f.lbl_TZD_4_Name.Text)
                   Assert.Equal(int_Reg_PicDouble, f.Tab1.SelectedIndex)
                   ' Cancel is expected to leave both Work scans, and the old TZ_Scans file, byte
                   ' for byte as they were.
                   f.bt_TZP_Cancel.PerformClick()
                   Assert.Equal(2, Directory.GetFiles(Path.Combine(Ordner, "Work"), "*.jpg").Length)
                   Assert.Equal(alt, File.ReadAllBytes(Datei("TZ_Scans", "Krause_Emil_19300415_a.jpg")))
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub Sammlung_wird_angelegt_erfasst_und_abgelegt()
        Auf_UI(Sub()
                   Dim f = Starten()
                   Scan("Work", "123456_a.jpg")
                   ' A file name made of digits is expected to open the collection page with
                   ' number 301.
                   Einlesen(f, "123456_a.jpg")
                   Assert.Equal(int_Reg_Sammel, f.Tab1.SelectedIndex)
                   Assert.Equal("301", f.lbl_12_SNr.Text)
                   f.tx_12_Bez.Text = "Familie Kunz"
                   f.tx_12_Druck.Text = "D"
                   f.tx_12_GOrt.Text = "Köln"
                   ' The first IO saves the collection itself as d4_Sammel row 301; each later Add
                   ' and IO stores one member card with t4_Sammel 301.
                   f.Bt_12_IO.PerformClick()
                   Assert.Equal("Familie Kunz", Wert("select d4_Bez from d4_Sammel where d4_ID = 301"))
                   For Each str_Vorname As String In {"Karl", "Rosa"}
                       f.Bt_12_Add.PerformClick()
                       f.tx_12_Name.Text = "Kunz"
                       f.tx_12_VName.Text = str_Vorname
                       f.tx_12_Geschlecht.Text = "U"
                       f.tx_12_SDat_TT.Text = "1" : f.tx_12_SDat_MM.Text = "2" : f.tx_12_SDat_JJ.Text = "1950"
                       f.tx_12_SOrt.Text = "Bonn"
                       f.Bt_12_IO.PerformClick()
                   Next
                   Assert.Equal(2L, Wert("select count(*) from t4_Beleg_TZ where t4_Sammel = 301"))
                   Assert.Equal(2, f.dgv_Sammel.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   ' Ready files the scan under the collection number padded to six digits,
                   ' 000301_a.jpg.
                   f.Bt_12_Ready.PerformClick()
                   Assert.True(File.Exists(Datei("TZ_Scans", "000301_a.jpg")))
                   Assert.Equal(int_Reg_Beleg, f.Tab1.SelectedIndex)
                   Assert.Equal(1, int_PicG)
               End Sub)
    End Sub

    <Fact>
    Public Sub Scan_einer_Sammlung_bleibt_in_Work_wenn_sein_Name_belegt_ist()
        Auf_UI(Sub()
                   Dim f = Starten()
                   Scan("TZ_Scans", "000301_a.jpg")
                   Scan("Work", "123456_a.jpg")
                   Einlesen(f, "123456_a.jpg")
                   ' Cleared so that only the messages from Ready are counted.
                   Meldungen.Clear()
                   f.Bt_12_Ready.PerformClick()
                   ' 000301_a.jpg is already taken, so the scan stays in Work and exactly one
                   ' message appears.
                   Assert.True(File.Exists(Datei("Work", "123456_a.jpg")))
                   Assert.Single(Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub Pruefung_DB_Scan_listet_die_Karten_ohne_Scan()
        Auf_UI(Sub()
                   ' Meier has a named scan, and Kunz belongs to collection 301, whose scan
                   ' exists. Only Ohne, with t4_Sammel NULL and no file, is expected in the list.
                   Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_Sammel) VALUES " &
                                   "(1, 1, 'Meier', 'Anna', 'W', 10, 3, 1950, 0), (2, 1, 'Kunz', 'Karl', 'M', 1, 2, 1950, 301), (3, 1, 'Ohne', 'Scan', 'M', 1, 1, 1900, NULL)")
                   Scan("TZ_Scans", "Meier_Anna_19500310_a.jpg")
                   Scan("TZ_Scans", "000301_a.jpg")
                   f.bt_M_DB.PerformClick()
                   Dim str_Zeilen() As String = File.ReadAllLines(Directory.GetFiles(Path.Combine(Ordner, "Export"), "PrfScan-*.csv").Single())
                   Assert.Equal(2, str_Zeilen.Length)
                   Assert.Contains("""Ohne"";", str_Zeilen(1))
                   File.Delete(Directory.GetFiles(Path.Combine(Ordner, "Export"), "PrfScan-*.csv").Single())
                   ' Answering No is expected to write no PrfScan file; the export afterwards
                   ' still lists all three cards.
                   Antwort = DialogResult.No
                   f.bt_M_DB.PerformClick()
                   Antwort = DialogResult.Yes
                   f.bt_M_Beleg.PerformClick()
                   f.bt_0_Excel.PerformClick()
                   Assert.Equal(4, File.ReadAllLines(Directory.GetFiles(Path.Combine(Ordner, "Export"), "Exp-*.csv").Single()).Length)
                   Assert.Empty(Directory.GetFiles(Path.Combine(Ordner, "Export"), "PrfScan-*.csv"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Pruefung_Scanbestand_verschiebt_Scans_ohne_Karte_nach_Work()
        Auf_UI(Sub()
                   Dim f = Starten("INSERT INTO t4_Beleg_TZ (t4_ID, t4_Mandant, t4_Name, t4_Vorname, t4_Geschlecht, t4_SDat_TT, t4_SDat_MM, t4_SDat_JJ, t4_Sammel) VALUES (1, 1, 'Meier', 'Anna', 'W', 10, 3, 1950, 0)")
                   ' Of the four scans, Meier matches a card, 000301_a carries a collection
                   ' number, Fremd has no card and Bild.jpg follows no naming pattern.
                   Scan("TZ_Scans", "Meier_Anna_19500310_a.jpg")
                   Scan("TZ_Scans", "Fremd_Otto_19000101_a.jpg")
                   Scan("TZ_Scans", "Bild.jpg")
                   Scan("TZ_Scans", "000301_a.jpg")
                   f.bt_M_Control.PerformClick()
                   ' Ordinal order puts the digit file before Meier regardless of culture; Fremd
                   ' is expected in Work.
                   Assert.Equal({"000301_a.jpg", "Meier_Anna_19500310_a.jpg"}, Directory.GetFiles(Path.Combine(Ordner, "TZ_Scans"), "*.jpg").Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d, StringComparer.Ordinal))
                   Assert.True(File.Exists(Datei("Work", "Fremd_Otto_19000101_a.jpg")))
                   Assert.Equal("Anz Korr: 4/2", f.Stat_AnzSel.Text)
               End Sub)
    End Sub

End Class
