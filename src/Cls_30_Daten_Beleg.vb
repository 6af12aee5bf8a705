' Saves the card record typed into FormTZ: it checks the input, inserts new cards, writes changed
' fields of existing cards, deletes cards, and keeps search rows and scan files in step.
' Plausi_Daten runs first in both save paths and reports through int_Merk_Plausi; on 0,
' DatensatzBeleg_New builds a value list in DB_Struktur_Fuellen, and DatensatzBeleg_Update builds
' a SET list in UpdateBeleg_Control. Both call BuildSearchString, which fills the nine str_Search
' values. The methods share state only through module variables such as str_ID, int_Max_ID,
' str_DBTZ42, str_UString and the str_Search and vgl_ values. Call order matters, because each
' step reads what the step before it left there.
Imports System.IO

''' <summary>
''' All members are Shared and work on the one FormTZ instance and on module variables, so the class
''' holds no state of its own.
''' </summary>
Public Class Cls_30_Daten_Beleg

  ''' <summary>
  ''' Saves the mask as a new card. After validation, the name and date parts go into shared
  ''' variables before the duplicate lookup runs. When int_Men2 is 1, a duplicate the user turns
  ''' down stops the save. Otherwise the card gets ID highest + 1 and is inserted, followed by its
  ''' search rows, its default stock relation and, when int_Men2 is 4, its picture.
  ''' </summary>
  Public Shared Sub DatensatzBeleg_New()

    Plausi_Daten()
    ' Plausi_Daten has already focused the bad field and shown its message, so nothing more is
    ' done here.
    If int_Merk_Plausi > 0 Then Exit Sub       ' nur bei Fehler in Eingabe Felder

    With FormTZ
      str_NN = .tx_1_Name.Text
      str_GN = .tx_1_GebName.Text
      str_VN = .tx_1_Vorname.Text
      str_SDT = .tx_1_SDat_TT.Text
      str_SDM = .tx_1_SDat_MM.Text
      str_SDJ = .tx_1_SDat_JJ.Text
      str_GDT = .tx_1_GDat_TT.Text
      str_GDM = .tx_1_GDat_MM.Text
      str_GDJ = .tx_1_GDat_JJ.Text
    End With

    ' Setting -1 tells DatensatzBeleg_BestKZ that a new card has no stock codes yet, so its lookup
    ' loop over tx_BKZ2 is skipped and the default code is always attached.
    int_Max_BKZ2 = -1

    ' Duplicate checking only runs in menu mode 1; other modes insert straight away.
    If int_Men2 = 1 Then
      Cls_02_DB_Beleg.DB_Einzel()
      ' A hit from DB_Einzel is passed to Dublette twice, first with True and then with False. If
      ' int_Merk_Dup is still 0 afterwards, nothing is inserted: the processing type goes back to
      ' 0, browsing and edit buttons come back, OK and Cancel are hidden, and the mask is drawn
      ' again.
      If int_Find_Dup > 0 Then
        Cls_04_Util.Dublette(b_Wahr)
        Cls_04_Util.Dublette(b_Falsch)

        If int_Merk_Dup = 0 Then
          int_VerarbTyp = 0
          Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
          Cls_05_Navigation.Butt_Bearb(b_Wahr)
          FormTZ.bt_11_Cancel.Visible = b_Falsch
          FormTZ.bt_11_OK.Visible = b_Falsch
          Cls_20_View_Beleg.Mask_Beleg_Out()
          Exit Sub
        End If
      End If
    End If

    ' The new ID is the highest stored ID plus one. For example, with 417 as the highest, the card
    ' gets 418, and str_ID holds it as text for the calls that follow.
    Cls_02_DB_Beleg.DB_Beleg_High()
    int_Max_ID += 1
    str_ID = int_Max_ID
    ' Must come after the increment, because DB_Struktur_Fuellen writes int_Max_ID as the first
    ' value of the insert list.
    DB_Struktur_Fuellen()
    Cls_02_DB_Beleg.DB_Beleg_Insert()
    ' Each follow-up write only runs while no database error has been flagged, so a failed insert
    ' leaves no search, relation or picture rows behind.
    If int_DB_Fehler = 0 Then Cls_30_Daten_Relation.DB_Search_Insert()
    If int_DB_Fehler = 0 Then DatensatzBeleg_BestKZ()
    If int_DB_Fehler = 0 And int_Men2 = 4 Then Cls_40_Picture_Beleg.PictureBeleg_New()
    ' The status refresh and the hiding of OK and Cancel happen even after a database error.
    Cls_02_DB.StatusAktuell_TZ()

    FormTZ.bt_11_Cancel.Visible = b_Falsch
    FormTZ.bt_11_OK.Visible = b_Falsch

    ' Inside a collection (int_SammelNR > 0), the method returns here without reloading the set or
    ' redrawing the mask.
    If int_SammelNR > 0 Then Exit Sub
    ' The set shown is read again, so that it holds the new card.
    int_Merk_First = 0
    Cls_02_DB_Beleg.DB_Tab_All()
    Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
    Cls_05_Navigation.Butt_Bearb(b_Wahr)

    Cls_20_View_Beleg.Mask_Beleg_Out()

  End Sub

  ''' <summary>
  ''' Attaches the default stock code tx_Def_BKZ to the current card, unless the code is empty or
  ''' already in the card's tx_BKZ2 list. The code's ID is looked up in tx_BKZ1 / int_BKZ1. A
  ''' relation row is then inserted with ID highest + 1, and the stock is updated with mode 1.
  ''' DatensatzBeleg_Delete uses mode 2 for the same call.
  ''' </summary>
  Public Shared Sub DatensatzBeleg_BestKZ()

    If tx_Def_BKZ <> "" Then
      ' versuchen tx_Def_BKZ zu finden
      If int_Max_BKZ2 > -1 Then
        For k = 0 To int_Max_BKZ2
          If tx_Def_BKZ = tx_BKZ2(k) Then Exit Sub
        Next
      End If
      For i = 0 To int_AnzBest
        If tx_BKZ1(i) = tx_Def_BKZ Then
          int_BKZ_ID = int_BKZ1(i)
          ' Setting the loop variable to its upper bound ends the For loop after this pass, so the
          ' first matching entry wins.
          i = int_AnzBest
        End If
      Next

      ' DB_StrukturRS_Fuellen runs only after the ID is raised, so that it picks up the new
      ' relation ID in int_MaxBS_ID.
      Cls_02_DB_Relation.DB_Relation_High()
      int_MaxBS_ID += 1
      Cls_30_Daten_Relation.DB_StrukturRS_Fuellen()
      Cls_02_DB_Relation.DB_Relation_Insert()
      Cls_02_DB_Bestand.DB_Bestand_Update(1, int_BKZ_ID)
    End If

  End Sub

  ''' <summary>
  ''' Saves edits to the card shown. After validation it writes only the fields that differ from the
  ''' vgl_ snapshot. It then replaces the search rows whose keys changed and renames the scan files
  ''' to match the new name and death date.
  ''' </summary>
  Public Shared Sub DatensatzBeleg_Update()

    ' ***** Einzelsatz Update je Aktual - Query T1 (Beleg-Daten)  

    Plausi_Daten()
    If int_Merk_Plausi > 0 Then Exit Sub       ' nur bei Fehler in Eingabe Felder

    With FormTZ
      str_NN = .tx_1_Name.Text
      str_GN = .tx_1_GebName.Text
      str_VN = .tx_1_Vorname.Text
      str_SDT = .tx_1_SDat_TT.Text
      str_SDM = .tx_1_SDat_MM.Text
      str_SDJ = .tx_1_SDat_JJ.Text
      str_GDT = .tx_1_GDat_TT.Text
      str_GDM = .tx_1_GDat_MM.Text
      str_GDJ = .tx_1_GDat_JJ.Text
    End With

    ' Must run before UpdateBeleg_Control, which compares the freshly built str_Search values
    ' against their _Old copies.
    BuildSearchString()
    UpdateBeleg_Control()
    ' When no form field differs from the snapshot, the method returns before any database or file
    ' work.
    If int_Merk_vgl = 0 Then Exit Sub
    ' DB_Einzel sets int_Samm_Pic anew, so the collection of the card shown is kept here.
    Dim int_Samm As Integer = int_Samm_Pic
    Cls_02_DB_Beleg.DB_Einzel()
    ' A duplicate hit carrying the card's own ID (vgl_ID) is the card being edited, so it falls
    ' through to the update. Only a hit on another card goes to the Dublette dialog, and if that
    ' dialog leaves int_Merk_Dup at 0, the edit is dropped.
    If int_Find_Dup > 0 Then
      If str_ID = vgl_ID Then
      Else
        Cls_10_Mask.MaskPos_TZD()
        Cls_04_Util.Dublette(b_Wahr)
        Cls_04_Util.Dublette(b_Falsch)
        If int_Merk_Dup = 0 Then
          Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
          Cls_05_Navigation.Butt_Bearb(b_Wahr)
          FormTZ.bt_11_Cancel.Visible = b_Falsch
          FormTZ.bt_11_OK.Visible = b_Falsch
          int_VerarbTyp = 0
          Cls_20_View_Beleg.Mask_Beleg_Out()
          Exit Sub
        End If
      End If
    End If

    ' The card row is written first. The separate search rows are synced after it, using the old
    ' and new keys still held in memory.
    Cls_02_DB_Beleg.DB_Beleg_Update()

    ' Only keys that changed are passed on. The third argument gives the source field: 1 for the
    ' Name keys, 2 for NameZ and 3 for GebName, matching the t4_Name_Search, t4_NameZ_Search and
    ' t4_GebName_Search columns set in UpdateBeleg_Control.
    If str_Search1 <> str_Search1_Old Then Call Update_Search_Einzel(str_Search1_Old, str_Search1, 1)
    If str_Search12 <> str_Search12_Old Then Call Update_Search_Einzel(str_Search12_Old, str_Search12, 1)
    If str_Search13 <> str_Search13_Old Then Call Update_Search_Einzel(str_Search13_Old, str_Search13, 1)

    If str_Search2 <> str_Search2_Old Then Call Update_Search_Einzel(str_Search2_Old, str_Search2, 2)
    If str_Search22 <> str_Search22_Old Then Call Update_Search_Einzel(str_Search22_Old, str_Search22, 2)
    If str_Search23 <> str_Search23_Old Then Call Update_Search_Einzel(str_Search23_Old, str_Search23, 2)

    If str_Search3 <> str_Search3_Old Then Call Update_Search_Einzel(str_Search3_Old, str_Search3, 3)
    If str_Search32 <> str_Search32_Old Then Call Update_Search_Einzel(str_Search32_Old, str_Search32, 3)
    If str_Search33 <> str_Search33_Old Then Call Update_Search_Einzel(str_Search33_Old, str_Search33, 3)

    ' -------- Bilder umbennenen
    str_Dat1_T = FormTZ.tx_1_SDat_TT.Text
    str_Dat1_M = FormTZ.tx_1_SDat_MM.Text
    str_Dat1_J = FormTZ.tx_1_SDat_JJ.Text
    ' The date is built as year, month, day. For example, 07 / 04 / 1923 gives "19230407".
    str_Dat1 = str_Dat1_J + str_Dat1_M + str_Dat1_T

    ' The file name base is Name_[GebName_]Vorname_date, and the GebName part is left out when
    ' that field is empty. For example, X / (empty) / Y / 19230407 gives "X_Y_19230407".
    str_PicName = FormTZ.tx_1_Name.Text + "_"
    If FormTZ.tx_1_GebName.Text <> "" Then str_PicName += FormTZ.tx_1_GebName.Text + "_"
    str_PicName += FormTZ.tx_1_Vorname.Text + "_"
    str_PicName += str_Dat1
    ' A collection card's scans keep the collection's name, as in Picture_TZ.
    If int_Samm > 0 Then str_PicName = int_Samm.ToString("000000")

    ' Scans are kept in the TZ_Scans folder under str_KB01, and str_img_End supplies the suffix
    ' for each slot.
    str_ViewPath = ""
    str_ViewPath = str_KB01 + "\TZ_Scans\"

    ' Slots 1 to 4 are handled one by one. Only slots flagged in int_Pic are touched, and only
    ' when the target path differs from the current path in str_ViewP, so an edit that keeps the
    ' name and date moves no files.
    For int_i5 = 1 To 4

      str_ViewW(int_i5) = str_ViewPath + str_PicName + str_img_End(int_i5)

      If int_Pic(int_i5) = 1 Then

        If str_ViewP(int_i5) <> str_ViewW(int_i5) Then

          ' File.Move throws when the target already exists, so any file already at the new name
          ' is deleted first and then replaced by this card's scan.
          If File.Exists(str_ViewW(int_i5)) Then
            File.Delete(str_ViewW(int_i5))
          End If
          File.Move(str_ViewP(int_i5), str_ViewW(int_i5))

        End If

      End If

    Next

    ' After a successful save, browsing and edit buttons are enabled again and OK and Cancel are
    ' hidden.
    Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
    Cls_05_Navigation.Butt_Bearb(b_Wahr)

    FormTZ.bt_11_Cancel.Visible = b_Falsch
    FormTZ.bt_11_OK.Visible = b_Falsch

  End Sub

  ''' <summary>
  ''' Brings one search row in line with a changed key for card str_ID. An empty old key means a new
  ''' row is inserted with ID highest + 1. An empty new key means the old row is deleted. Two
  ''' non-empty keys mean the old row is deleted and a new one inserted. Callers only call this when
  ''' the keys differ, so both are never empty at once. dbl_Ind is the field index 1 to 3, passed on
  ''' through CInt.
  ''' </summary>
  Public Shared Sub Update_Search_Einzel(ByVal str_S1 As String, ByVal str_S2 As String, ByVal dbl_Ind As Double)

    If str_S1 = "" Then
      Cls_02_DB_Search.DB_Search_High()
      int_MaxSearch_ID += 1
      Cls_30_Daten_Relation.DB_StrukturSearch_Fuellen(str_S2, CInt(str_ID), CInt(dbl_Ind))
      Cls_02_DB_Search.DB_Search_InsertX()
    Else
      If str_S2 = "" Then
        Cls_02_DB_Search.DB_Search_Delete(CInt(dbl_Ind), CInt(str_ID), str_S1)
      Else
        Cls_02_DB_Search.DB_Search_Delete(CInt(dbl_Ind), CInt(str_ID), str_S1)
        Cls_02_DB_Search.DB_Search_High()
        int_MaxSearch_ID += 1
        Cls_30_Daten_Relation.DB_StrukturSearch_Fuellen(str_S2, CInt(str_ID), CInt(dbl_Ind))
        Cls_02_DB_Search.DB_Search_InsertX()
      End If
    End If

  End Sub

  ''' <summary>
  ''' Deletes the card shown. The rows in tx_Tab(1, 2) for this card go first, then each stock
  ''' relation with its stock update in mode 2, then the card row itself. The scan files follow, and
  ''' finally the status values are refreshed and the mask is started afresh.
  ''' </summary>
  Public Shared Sub DatensatzBeleg_Delete()

    ' Removes every row of tx_Tab(1, 2) whose s1_F_ID equals this card's ID.
    mySelect.CommandText = "delete * from " + tx_Tab(1, 2) + " where s1_F_ID = " + str_ID  'analog Query _T2
    Cls_02_DB.DB_Execute()


    ' Runs over the relation entries 0..int_AnzBestPos. For each one, the relation row is removed
    ' and the stock is updated with mode 2, the counterpart of the mode 1 used in
    ' DatensatzBeleg_BestKZ.
    For int_i5 = 0 To int_AnzBestPos
      int_BKZ_ID = int_BKZ2(int_i5)
      Cls_02_DB_Relation.DB_Relation_Delete()
      Cls_02_DB_Bestand.DB_Bestand_Update(2, int_BKZ_ID)
    Next
    Cls_02_DB_Beleg.DB_Beleg_Delete()

    ' Image slots 1 to 4; File.Delete raises no error when a file is already gone. A collection's
    ' scans stay while another card of the collection remains.
    Dim cmd As New OleDb.OleDbCommand("select count(*) from " & tx_Tab(1, 1) & " where t4_Sammel = @p0", Con)
    ' OleDb binds parameters by position, so the @p0 name is just a label for the one placeholder.
    cmd.Parameters.AddWithValue("@p0", int_Samm_Pic)
    ' OrElse skips the count query for cards outside a collection, and their files are always
    ' deleted. For a collection card, a count of 0 in tx_Tab(1, 1) for t4_Sammel means no card of
    ' that collection is left.
    If int_Samm_Pic = 0 OrElse CInt(cmd.ExecuteScalar()) = 0 Then
      For i = 1 To 4
        File.Delete(str_ViewP(i))
      Next
    End If

    Cls_02_DB.StatusAktuell_TZ()
    Cls_02_DB.StatusAktuell_Geschlecht()
    ' Resetting int_Merk_First before Start_Beleg makes the mask start from the beginning of the
    ' set, as after a new save.
    int_Merk_First = 0
    FormTZ.Start_Beleg()

  End Sub

  ''' <summary>
  ''' Checks and tidies the mask before a save, and stops at the first problem: it focuses the
  ''' field, shows a message and leaves int_Merk_Plausi at 1. Along the way it changes the form
  ''' itself. It cuts text to length, replaces ' and ; characters, pads date parts, fills in weekday
  ''' fields, and can set "o.O." or "k.A." defaults after asking. Both save paths read
  ''' int_Merk_Plausi after calling it.
  ''' </summary>
  Public Shared Sub Plausi_Daten()

    Dim int_YY As Integer
    Dim int_MM As Integer
    Dim int_TT As Integer
    Dim int_Feb As Integer = 28

    int_YY = 0
    int_MM = 0
    int_TT = 0
    int_Merk_Plausi = 0     ' 0 = ok, 1 = Fehler bei Eingabe Feld -> neues Wahleingabefeld
    int_FGdat = 0      ' Logikelement zum Berechnen des Datum der KW oder Wochentagsbezeichnung
    int_FSdat = 0      ' Logikelement zum Berechnen des Datum der KW oder Wochentagsbezeichnung

    With FormTZ

      ' Text fields are cut to 50 characters and Sonstiges to 255. This happens before the
      ' character replacement, which swaps one character for one, so the limits still hold
      ' afterwards.
      If Len(.tx_1_Name.Text) > 50 Then .tx_1_Name.Text = Mid(.tx_1_Name.Text, 1, 50)
      If Len(.tx_1_NameZ.Text) > 50 Then .tx_1_NameZ.Text = Mid(.tx_1_NameZ.Text, 1, 50)
      If Len(.tx_1_GebName.Text) > 50 Then .tx_1_GebName.Text = Mid(.tx_1_GebName.Text, 1, 50)
      If Len(.tx_1_Vorname.Text) > 50 Then .tx_1_Vorname.Text = Mid(.tx_1_Vorname.Text, 1, 50)
      If Len(.tx_1_Beruf.Text) > 50 Then .tx_1_Beruf.Text = Mid(.tx_1_Beruf.Text, 1, 50)
      If Len(.tx_1_Titel.Text) > 50 Then .tx_1_Titel.Text = Mid(.tx_1_Titel.Text, 1, 50)
      If Len(.tx_1_Druck.Text) > 50 Then .tx_1_Druck.Text = Mid(.tx_1_Druck.Text, 1, 50)
      If Len(.tx_1_GOrt.Text) > 50 Then .tx_1_GOrt.Text = Mid(.tx_1_GOrt.Text, 1, 50)
      If Len(.tx_1_SOrt.Text) > 50 Then .tx_1_SOrt.Text = Mid(.tx_1_SOrt.Text, 1, 50)
      If Len(.tx_1_R1Text.Text) > 50 Then .tx_1_R1Text.Text = Mid(.tx_1_R1Text.Text, 1, 50)
      If Len(.tx_1_R2Text.Text) > 50 Then .tx_1_R2Text.Text = Mid(.tx_1_R2Text.Text, 1, 50)
      If Len(.rtx_1_Sonstiges.Text) > 255 Then .rtx_1_Sonstiges.Text = Mid(.rtx_1_Sonstiges.Text, 1, 255)

      ' *****  Sonderfälle * - ' - Zeichen

      If Len(.tx_1_Name.Text) > 0 Then .tx_1_Name.Text = DB_ZeichenString(.tx_1_Name.Text)
      If Len(.tx_1_NameZ.Text) > 0 Then .tx_1_NameZ.Text = DB_ZeichenString(.tx_1_NameZ.Text)
      If Len(.tx_1_GebName.Text) > 0 Then .tx_1_GebName.Text = DB_ZeichenString(.tx_1_GebName.Text)
      If Len(.tx_1_Vorname.Text) > 0 Then .tx_1_Vorname.Text = DB_ZeichenString(.tx_1_Vorname.Text)
      If Len(.tx_1_Beruf.Text) > 0 Then .tx_1_Beruf.Text = DB_ZeichenString(.tx_1_Beruf.Text)
      If Len(.tx_1_Titel.Text) > 0 Then .tx_1_Titel.Text = DB_ZeichenString(.tx_1_Titel.Text)
      If Len(.tx_1_Druck.Text) > 0 Then .tx_1_Druck.Text = DB_ZeichenString(.tx_1_Druck.Text)
      If Len(.tx_1_GOrt.Text) > 0 Then .tx_1_GOrt.Text = DB_ZeichenString(.tx_1_GOrt.Text)
      If Len(.tx_1_SOrt.Text) > 0 Then .tx_1_SOrt.Text = DB_ZeichenString(.tx_1_SOrt.Text)
      If Len(.tx_1_R1Text.Text) > 0 Then .tx_1_R1Text.Text = DB_ZeichenString(.tx_1_R1Text.Text)
      If Len(.tx_1_R2Text.Text) > 0 Then .tx_1_R2Text.Text = DB_ZeichenString(.tx_1_R2Text.Text)
      If Len(.rtx_1_Sonstiges.Text) > 0 Then .rtx_1_Sonstiges.Text = DB_ZeichenString(.rtx_1_Sonstiges.Text)

      '   ************ Eingabe Geburtsdatum ****************

      If .tx_1_GDat_JJ.Text <> "" And .tx_1_GDat_JJ.Text > "0000" Then
        ' Only reached for a non-empty year above "0000", so the "0000" placeholder from
        ' DB_Struktur_Fuellen passes unchecked. The year is stored back with four digits. For
        ' example, "812" becomes "0812" and is then rejected because it is below 1700, while years
        ' after str_AktJahr are rejected too.
        int_YY = Val(.tx_1_GDat_JJ.Text)
        .tx_1_GDat_JJ.Text = int_YY.ToString("0000")
        If int_YY < 1700 Or int_YY > Val(str_AktJahr) Then
          .tx_1_GDat_JJ.Focus()
          int_Merk_Plausi = 1
          MessageBox.Show("Geburtsdatum (Jahr) ungültig !")
          Exit Sub
        End If
      End If
      ' An empty month or "00" counts as not given. A given month is stored back with two digits,
      ' so "7" becomes "07", which the text comparisons further down rely on.
      If .tx_1_GDat_MM.Text <> "" And .tx_1_GDat_MM.Text > "00" Then
        int_MM = Val(.tx_1_GDat_MM.Text)
        .tx_1_GDat_MM.Text = int_MM.ToString("00")
        If int_MM < 1 Or int_MM > 12 Then
          .tx_1_GDat_MM.Focus()
          int_Merk_Plausi = 1
          MessageBox.Show("Geburtsdatum (Monat) ungültig !")
          Exit Sub
        End If
      End If
      ' Gregorian leap rule: 1900 keeps 28 February days, while 1904 and 2000 get 29. When no year
      ' is given, int_YY is 0, which counts as a leap year, so 29.02. is accepted.
      If int_YY Mod 4 = 0 And (int_YY Mod 100 <> 0 Or int_YY Mod 400 = 0) Then int_Feb = 29
      If .tx_1_GDat_TT.Text <> "" And .tx_1_GDat_TT.Text > "00" Then
        int_TT = Val(.tx_1_GDat_TT.Text)
        .tx_1_GDat_TT.Text = int_TT.ToString("00")
        ' The day limit depends on the month: 28 or 29 for February, 30 for April, June, September
        ' and November, and 31 otherwise. That includes the case where no month is given and
        ' int_MM stays 0.
        If int_MM = 2 Then
          If int_TT < 1 Or int_TT > int_Feb Then
            .tx_1_GDat_TT.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show("Geburtsdatum - Tageswert ungültig !")
            Exit Sub
          End If
        Else
          If int_MM = 4 Or int_MM = 6 Or int_MM = 9 Or int_MM = 11 Then
            If int_TT < 1 Or int_TT > 30 Then
              .tx_1_GDat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show("Geburtsdatum - Tageswert ungültig !")
              Exit Sub
            End If
          Else
            If int_TT < 1 Or int_TT > 31 Then
              .tx_1_GDat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show("Geburtsdatum - Tageswert ungültig !")
              Exit Sub
            End If
          End If
        End If
      End If
      ' The "00" and "0000" placeholders count as filled here, so Ermitteln_GDay also runs for a
      ' stored date that has no real value.
      If .tx_1_GDat_TT.Text <> "" And .tx_1_GDat_MM.Text <> "" And .tx_1_GDat_JJ.Text <> "" Then Cls_80_Datum.Ermitteln_GDay()

      ' The working values are reset so that the birth year and month cannot affect the death-date
      ' checks.
      int_YY = 0
      int_MM = 0
      int_TT = 0
      int_Feb = 28

      '   ************ Eingabe Sterbedatum ****************

      If .tx_1_SDat_JJ.Text <> "" And .tx_1_SDat_JJ.Text > "0000" Then
        ' The death date goes through the same year, month and day checks as the birth date above.
        int_YY = Val(.tx_1_SDat_JJ.Text)
        .tx_1_SDat_JJ.Text = int_YY.ToString("0000")
        If int_YY < 1700 Or int_YY > Val(str_AktJahr) Then
          .tx_1_SDat_JJ.Focus()
          int_Merk_Plausi = 1
          MessageBox.Show("Sterbedatum (Jahr) ungültig !")
          Exit Sub
        End If
      End If
      If .tx_1_SDat_MM.Text <> "" And .tx_1_SDat_MM.Text > "00" Then
        int_MM = Val(.tx_1_SDat_MM.Text)
        .tx_1_SDat_MM.Text = int_MM.ToString("00")
        If int_MM < 1 Or int_MM > 12 Then
          .tx_1_SDat_MM.Focus()
          int_Merk_Plausi = 1
          MessageBox.Show("Sterbedatum (Monat) ungültig !")
          Exit Sub
        End If
      End If
      If int_YY Mod 4 = 0 And (int_YY Mod 100 <> 0 Or int_YY Mod 400 = 0) Then int_Feb = 29
      If .tx_1_SDat_TT.Text <> "" And .tx_1_SDat_TT.Text > "00" Then
        int_TT = Val(.tx_1_SDat_TT.Text)
        .tx_1_SDat_TT.Text = int_TT.ToString("00")
        If int_MM = 2 Then
          If int_TT < 1 Or int_TT > int_Feb Then
            .tx_1_SDat_TT.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show("Sterbedatum - Tageswert ungültig !")
            Exit Sub
          End If
        Else
          If int_MM = 4 Or int_MM = 6 Or int_MM = 9 Or int_MM = 11 Then
            If int_TT < 1 Or int_TT > 30 Then
              .tx_1_SDat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show("Sterbedatum - Tageswert ungültig !")
              Exit Sub
            End If
          Else
            If int_TT < 1 Or int_TT > 31 Then
              .tx_1_SDat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show("Sterbedatum - Tageswert ungültig !")
              Exit Sub
            End If
          End If
        End If
      End If

      ' The years are compared as text. This works because both were just padded to four digits,
      ' so for example "1899" < "1923" holds as it would for numbers.
      If .tx_1_SDat_JJ.Text <> "" And .tx_1_SDat_JJ.Text > "0000" Then
        If .tx_1_GDat_JJ.Text <> "" And .tx_1_GDat_JJ.Text > "0000" Then
          If .tx_1_SDat_JJ.Text < .tx_1_GDat_JJ.Text Then
            .tx_1_GDat_TT.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show("Sterbejahr kleiner Geburtsjahr !!")
            Exit Sub
          End If
        End If
      End If

      ' Within the same year, months are compared as two-digit text. All three order checks put
      ' the focus on the birth day field.
      If .tx_1_SDat_JJ.Text = .tx_1_GDat_JJ.Text Then
        If .tx_1_SDat_MM.Text < .tx_1_GDat_MM.Text Then
          .tx_1_GDat_TT.Focus()
          int_Merk_Plausi = 1
          MessageBox.Show("Sterbemonat kleiner Geburtsmonat !!")
          Exit Sub
        End If
      End If

      If .tx_1_SDat_JJ.Text = .tx_1_GDat_JJ.Text Then
        If .tx_1_SDat_MM.Text = .tx_1_GDat_MM.Text Then
          If .tx_1_SDat_TT.Text < .tx_1_GDat_TT.Text Then
            .tx_1_GDat_TT.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show("Sterbetag kleiner Geburtstag !!")
            Exit Sub
          End If
        End If
      End If

      ' As with the birth date, Ermitteln_SDay runs whenever all three death date fields hold
      ' text.
      If .tx_1_SDat_TT.Text <> "" And .tx_1_SDat_MM.Text <> "" And .tx_1_SDat_JJ.Text <> "" Then Cls_80_Datum.Ermitteln_SDay()

      ' hier wird das Alter ermittelt - für Relation

      Call Cls_04_Util.Altersermittlung()

      ' The working values are reset again before the optional date fields further down reuse
      ' them.
      int_YY = 0
      int_MM = 0
      int_TT = 0
      int_Feb = 28

      ' ******** Eingabe Geschlecht ********************

      .tx_1_Geschlecht.Text = .tx_1_Geschlecht.Text.ToUpper
      ' The value is upper-cased first, so "m" is accepted as "M". Only M, W and U pass, and an
      ' empty field is rejected.
      If .tx_1_Geschlecht.Text <> "M" And .tx_1_Geschlecht.Text <> "W" And .tx_1_Geschlecht.Text <> "U" Then
        .tx_1_Geschlecht.Focus()
        int_Merk_Plausi = 1
        MessageBox.Show("Geschlechtsangabe nicht M oder W oder U !!")
        Exit Sub
      End If

      '   ************ Eingabe Ort Geburtsort + Sterbeort ****************

      If .tx_1_GOrt.Text = "" Then
        ' The dialog defaults to No. Answering Yes writes "o.O." and clears the error flag, while
        ' No keeps the flag at 1 and leaves the method.
        .tx_1_GOrt.Focus()
        int_Merk_Plausi = 1
        If MsgBox("Eingabe Geburtsort fehlt - soll Standard (o.O.) übernommen werden", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Plausibilität Geburtsort") = MsgBoxResult.Yes Then
          .tx_1_GOrt.Text = "o.O."
          int_Merk_Plausi = 0
        Else : Exit Sub
        End If
      End If

      If .tx_1_SOrt.Text = "" Then
        ' The same default handling applies to the death place.
        .tx_1_SOrt.Focus()
        int_Merk_Plausi = 1
        If MsgBox("Eingabe Sterbeort fehlt - soll Standard (o.O.) übernommen werden", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Plausibilität Sterbeort") = MsgBoxResult.Yes Then
          .tx_1_SOrt.Text = "o.O."
          int_Merk_Plausi = 0
        Else : Exit Sub
        End If
      End If

      '   ************ Eingabe Info 1 - 3 ****************

      '       int_Msk_Merk =          Array            = Eingabe Feld gegeben ja=1 nein=0
      '       str_msk_Feld = Hilf01   Array 20         = AV-Bezeichnung Eingabefeld
      '       tx_Msk_Text =  Hilf02   Array 20         = Display-Bezeichnung Eingabefeld
      '       str_msk_Maske1= Hilf03  Array 20         = Abfrage sichtbar Eingabefeld je Zeile 1 von 3

      If int_Msk_Merk(1) = 1 Then

        ' Reference date 1 is only checked when int_Msk_Merk(1) marks that field as active in the
        ' mask. The messages use the field's display label from tx_Msk_Text.
        If .tx_1_R1Dat_JJ.Text <> "" And .tx_1_R1Dat_JJ.Text > "0000" Then
          int_YY = Val(.tx_1_R1Dat_JJ.Text)
          .tx_1_R1Dat_JJ.Text = int_YY.ToString("0000")
          If int_YY < 1700 Or int_YY > Val(str_AktJahr) Then
            .tx_1_R1Dat_JJ.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show(tx_Msk_Text(1) + "(Jahr) ungültig !")
            Exit Sub
          End If
        End If
        If .tx_1_R1Dat_MM.Text <> "" And .tx_1_R1Dat_MM.Text > "00" Then
          int_MM = Val(.tx_1_R1Dat_MM.Text)
          .tx_1_R1Dat_MM.Text = int_MM.ToString("00")
          If int_MM < 1 Or int_MM > 12 Then
            .tx_1_R1Dat_MM.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show(tx_Msk_Text(1) + "(Monat) ungültig !")
            Exit Sub
          End If
        End If
        If int_YY Mod 4 = 0 And (int_YY Mod 100 <> 0 Or int_YY Mod 400 = 0) Then int_Feb = 29
        If .tx_1_R1Dat_TT.Text <> "" And .tx_1_R1Dat_TT.Text > "00" Then
          int_TT = Val(.tx_1_R1Dat_TT.Text)
          .tx_1_R1Dat_TT.Text = int_TT.ToString("00")
          If int_MM = 2 Then
            If int_TT < 1 Or int_TT > int_Feb Then
              .tx_1_R1Dat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show(tx_Msk_Text(1) + "(Tageswert) ungültig !")
              Exit Sub
            End If
          Else
            If int_MM = 4 Or int_MM = 6 Or int_MM = 9 Or int_MM = 11 Then
              If int_TT < 1 Or int_TT > 30 Then
                .tx_1_R1Dat_TT.Focus()
                int_Merk_Plausi = 1
                MessageBox.Show(tx_Msk_Text(1) + "(Tageswert) ungültig !")
                Exit Sub
              End If
            Else
              If int_TT < 1 Or int_TT > 31 Then
                .tx_1_R1Dat_TT.Focus()
                int_Merk_Plausi = 1
                MessageBox.Show(tx_Msk_Text(1) + "(Tageswert) ungültig !")
                Exit Sub
              End If
            End If
          End If
        End If

        ' For a complete date, the parts and their _Old copies are handed to
        ' Cls_80_Datum.Datum_String with int_FGdat set to 1, and the weekday it leaves in
        ' str_WeekDay is shown next to the date.
        If .tx_1_R1Dat_TT.Text <> "" And .tx_1_R1Dat_MM.Text <> "" And .tx_1_R1Dat_JJ.Text <> "" Then

          str_Tag = .tx_1_R1Dat_TT.Text
          str_OldD1 = str_Tag
          str_Mon = .tx_1_R1Dat_MM.Text
          str_OldM1 = str_Mon
          str_Jahr = .tx_1_R1Dat_JJ.Text
          str_OldY1 = str_Jahr
          int_FGdat = 1        ' Logikelement zum Berechnen des Datum der KW oder Wochentagsbezeichnung
          Cls_80_Datum.Datum_String()
          .tx_1_R1Dat_Day.Text = str_WeekDay

        End If

        ' Reset so that reference date 2 starts with its own February limit.
        int_YY = 0
        int_MM = 0
        int_TT = 0
        int_Feb = 28

      End If

      ' Reference date 2 goes through the same checks, controlled by int_Msk_Merk(2) and labelled
      ' with tx_Msk_Text(2).
      If int_Msk_Merk(2) = 1 Then

        If .tx_1_R2Dat_JJ.Text <> "" And .tx_1_R2Dat_JJ.Text > "0000" Then
          int_YY = Val(.tx_1_R2Dat_JJ.Text)
          .tx_1_R2Dat_JJ.Text = int_YY.ToString("0000")
          If int_YY < 1700 Or int_YY > Val(str_AktJahr) Then
            .tx_1_R2Dat_JJ.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show(tx_Msk_Text(2) + "(Jahr) ungültig !")
            Exit Sub
          End If
        End If
        If .tx_1_R2Dat_MM.Text <> "" And .tx_1_R2Dat_MM.Text > "00" Then
          int_MM = Val(.tx_1_R2Dat_MM.Text)
          .tx_1_R2Dat_MM.Text = int_MM.ToString("00")
          If int_MM < 1 Or int_MM > 12 Then
            .tx_1_R2Dat_MM.Focus()
            int_Merk_Plausi = 1
            MessageBox.Show(tx_Msk_Text(2) + "(Monat) ungültig !")
            Exit Sub
          End If
        End If
        If int_YY Mod 4 = 0 And (int_YY Mod 100 <> 0 Or int_YY Mod 400 = 0) Then int_Feb = 29
        If .tx_1_R2Dat_TT.Text <> "" And .tx_1_R2Dat_TT.Text > "00" Then
          int_TT = Val(.tx_1_R2Dat_TT.Text)
          .tx_1_R2Dat_TT.Text = int_TT.ToString("00")
          If int_MM = 2 Then
            If int_TT < 1 Or int_TT > int_Feb Then
              .tx_1_R2Dat_TT.Focus()
              int_Merk_Plausi = 1
              MessageBox.Show(tx_Msk_Text(2) + "(Tageswert) ungültig !")
              Exit Sub
            End If
          Else
            If int_MM = 4 Or int_MM = 6 Or int_MM = 9 Or int_MM = 11 Then
              If int_TT < 1 Or int_TT > 30 Then
                .tx_1_R2Dat_TT.Focus()
                int_Merk_Plausi = 1
                MessageBox.Show(tx_Msk_Text(2) + "(Tageswert) ungültig !")
                Exit Sub
              End If
            Else
              If int_TT < 1 Or int_TT > 31 Then
                .tx_1_R2Dat_TT.Focus()
                int_Merk_Plausi = 1
                MessageBox.Show(tx_Msk_Text(2) + "(Tageswert) ungültig !")
                Exit Sub
              End If
            End If
          End If
        End If

        If .tx_1_R2Dat_TT.Text <> "" And .tx_1_R2Dat_MM.Text <> "" And .tx_1_R2Dat_JJ.Text <> "" Then

          str_Tag = .tx_1_R2Dat_TT.Text
          str_OldD1 = str_Tag
          str_Mon = .tx_1_R2Dat_MM.Text
          str_OldM1 = str_Mon
          str_Jahr = .tx_1_R2Dat_JJ.Text
          str_OldY1 = str_Jahr
          int_FGdat = 1        ' Logikelement zum Berechnen des Datum der KW oder Wochentagsbezeichnung
          Cls_80_Datum.Datum_String()
          .tx_1_R2Dat_Day.Text = str_WeekDay

        End If

        int_YY = 0
        int_MM = 0
        int_TT = 0
        int_Feb = 28

      End If

      '   ************ Druckerei ****************

      If .tx_1_Druck.Text = "" Then
        ' A missing printer can be replaced by "k.A.", the same marker that BuildSearchString
        ' skips when it builds search keys.
        .tx_1_Druck.Focus()
        int_Merk_Plausi = 1
        If MsgBox("Eingabe Druckerei fehlt - soll Standard (k.A.) übernommen werden", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Plausibilität Druckerei") = MsgBoxResult.Yes Then
          .tx_1_Druck.Text = "k.A."
          int_Merk_Plausi = 0
        Else : Exit Sub
        End If
      End If

    End With

  End Sub

  ''' <summary>
  ''' Returns the text with every ' replaced by ´ and every ; replaced by a comma. For example,
  ''' "O'Neil;X" becomes "O´Neil,X". Each change swaps one character for one, so the length stays
  ''' the same. The Mid statement changes only the local ByVal copy, so callers must use the return
  ''' value. The function is declared without a return type, so it returns Object.
  ''' </summary>
  Public Shared Function DB_ZeichenString(ByVal str_File As String)

    ' Eingabestring prüfen auf ' Zeichen und ; Zeichen  -- wenn yes die Zeichen mit ´ oder , ersetzen

    Const Div = "'"
    Const Dig = ";"

    Dim int_Dim As Integer
    Dim int_Dig11 As Integer
    Dim str_File1 As String
    Dim i As Integer

    int_Dim = Len(str_File)
    int_Dig11 = 0
    str_File1 = str_File                      ' für Raussuchen von ' Zeichen

    ' Mid positions start at 1, so the loop runs from 1 to the length, and an empty string skips
    ' the loop.
    For i = 1 To int_Dim

      If Mid(str_File, i, 1) = Div Then           ' Speziellen Operator ersetzen
        Mid(str_File, i, 1) = "´"
        int_Dig11 += 1
      End If

      ' Semikolonzeichen ersetzen

      If Mid(str_File, i, 1) = Dig Then           ' Speziellen Operator ersetzen
        Mid(str_File, i, 1) = ","
        int_Dig11 += 1
      End If

    Next

    Return str_File

  End Function

  ''' <summary>
  ''' Formats a date part for SQL and leaves an empty part empty. For example, ("7", "00") gives
  ''' "07" and ("812", "0000") gives "0812". Text that is not a number becomes 0 through Val, so
  ''' ("ab", "00") gives "00".
  ''' </summary>
  Private Shared Function DB_Zahl(ByVal str_Wert As String, ByVal str_Format As String) As String

    ' Datumsteil als Zahl im angegebenen Format, leere Felder bleiben leer

    If str_Wert = "" Then Return str_Wert
    Return Val(str_Wert).ToString(str_Format)

  End Function

  ''' <summary>
  ''' Builds the VALUES clause for a new card in str_DBTZ42, using the column order of the insert.
  ''' Empty date parts are first set to "00" or "0000" on the form itself, so the stored card and
  ''' the later vgl_ comparison see the padded values. Texts are quoted, while date parts go in
  ''' unquoted as formatted numbers.
  ''' </summary>
  Public Shared Sub DB_Struktur_Fuellen()

    With FormTZ

      ' Datum aufbauen und leere Felder mit 00 füllen

      If .tx_1_GDat_TT.Text = "" Then .tx_1_GDat_TT.Text = "00"
      If .tx_1_GDat_MM.Text = "" Then .tx_1_GDat_MM.Text = "00"
      If .tx_1_GDat_JJ.Text = "" Then .tx_1_GDat_JJ.Text = "0000"

      If .tx_1_SDat_TT.Text = "" Then .tx_1_SDat_TT.Text = "00"
      If .tx_1_SDat_MM.Text = "" Then .tx_1_SDat_MM.Text = "00"
      If .tx_1_SDat_JJ.Text = "" Then .tx_1_SDat_JJ.Text = "0000"

      If .tx_1_R1Dat_TT.Text = "" Then .tx_1_R1Dat_TT.Text = "00"
      If .tx_1_R1Dat_MM.Text = "" Then .tx_1_R1Dat_MM.Text = "00"
      If .tx_1_R1Dat_JJ.Text = "" Then .tx_1_R1Dat_JJ.Text = "0000"

      If .tx_1_R2Dat_TT.Text = "" Then .tx_1_R2Dat_TT.Text = "00"
      If .tx_1_R2Dat_MM.Text = "" Then .tx_1_R2Dat_MM.Text = "00"
      If .tx_1_R2Dat_JJ.Text = "" Then .tx_1_R2Dat_JJ.Text = "0000"

      ' Run here so that the nine str_Search values written at the end of the list belong to the
      ' current names.
      BuildSearchString()

      str_DBTZ42 = ""
      str_DBTZ42 += "values ('"
      ' int_Max_ID must already hold the new ID raised in DatensatzBeleg_New.
      str_DBTZ42 += int_Max_ID.ToString + "', '"                'ID_Feld
      str_DBTZ42 += int_MdNr.ToString + "', '"                'MA-ID
      str_DBTZ42 += Trim(.tx_1_Name.Text) + "', '"
      str_DBTZ42 += Trim(.tx_1_NameZ.Text) + "', '"
      str_DBTZ42 += Trim(.tx_1_Vorname.Text) + "', '"
      str_DBTZ42 += Trim(.tx_1_GebName.Text) + "', '"
      str_DBTZ42 += Trim(.tx_1_Titel.Text) + "', '"
      str_DBTZ42 += Trim(.tx_1_Beruf.Text) + "', '"

      str_DBTZ42 += .tx_1_Geschlecht.Text + "', "
      ' For example, a birth date of 7 / 4 / 1923 is written as "07, 04, 1923".
      str_DBTZ42 += DB_Zahl(.tx_1_GDat_TT.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_GDat_MM.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_GDat_JJ.Text, "0000") + ", '"
      str_DBTZ42 += .tx_1_GOrt.Text + "', '"

      ' The empty strings keep their column positions filled, so the values that follow still line
      ' up with the insert's column list.
      str_DBTZ42 += "', '"               ' z1_GDOW bleibt noch Leer
      str_DBTZ42 += "', "                 ' z1_GVerm bleibt noch Leer

      str_DBTZ42 += DB_Zahl(.tx_1_SDat_TT.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_SDat_MM.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_SDat_JJ.Text, "0000") + ", '"
      str_DBTZ42 += .tx_1_SOrt.Text + "', '"

      str_DBTZ42 += "', '"      ' Text bleibt noch Leer
      str_DBTZ42 += "', "     'Kriterium Ist Leer
      str_DBTZ42 += DB_Zahl(.tx_1_R1Dat_TT.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_R1Dat_MM.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_R1Dat_JJ.Text, "0000") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_R2Dat_TT.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_R2Dat_MM.Text, "00") + ", "
      str_DBTZ42 += DB_Zahl(.tx_1_R2Dat_JJ.Text, "0000") + ", '"      ' Datum R1 + R2
      str_DBTZ42 += .tx_1_R1Text.Text + "', '"
      str_DBTZ42 += .tx_1_R2Text.Text + "', '"
      str_DBTZ42 += .rtx_1_Sonstiges.Text + "', '"
      str_DBTZ42 += Trim(.tx_1_Druck.Text) + "', '"
      ' str_SysDat1 goes in as the change date, and the empty value after it fills the next
      ' column.
      str_DBTZ42 += str_SysDat1 + "', '"           '  z1_Aendat
      str_DBTZ42 += "', '"

      str_DBTZ42 += str_Search1 + "', '"
      str_DBTZ42 += str_Search12 + "', '"
      str_DBTZ42 += str_Search13 + "', '"
      str_DBTZ42 += str_Search2 + "', '"
      str_DBTZ42 += str_Search22 + "', '"
      str_DBTZ42 += str_Search23 + "', '"
      str_DBTZ42 += str_Search3 + "', '"
      str_DBTZ42 += str_Search32 + "', '"
      str_DBTZ42 += str_Search33 + "', '"
      ' The collection number is the last value and closes the parenthesis.
      str_DBTZ42 += int_SammelNR.ToString + "')"

    End With

  End Sub

  ''' <summary>
  ''' Compares each mask field with its vgl_ snapshot. For every difference it adds one "column =
  ''' 'value', " part to str_UString and counts it in int_Merk_vgl. Date parts are formatted through
  ''' DB_Zahl. Changed search keys are added too but are not counted, so they alone never trigger a
  ''' save in DatensatzBeleg_Update.
  ''' </summary>
  Public Shared Sub UpdateBeleg_Control()

    int_Merk_vgl = 0
    str_UString = ""

    With FormTZ

      If vgl_Name <> .tx_1_Name.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Name = '" + .tx_1_Name.Text + "', "
      End If

      If vgl_NameZusatz <> .tx_1_NameZ.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_NameZusatz = '" + .tx_1_NameZ.Text + "', "
      End If

      If vgl_GebName <> .tx_1_GebName.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_GebName = '" + .tx_1_GebName.Text + "', "
      End If

      If vgl_Vorname <> .tx_1_Vorname.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Vorname = '" + .tx_1_Vorname.Text + "', "
      End If

      If vgl_Beruf <> .tx_1_Beruf.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Beruf = '" + .tx_1_Beruf.Text + "', "
      End If

      If vgl_Titel <> .tx_1_Titel.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Titel = '" + .tx_1_Titel.Text + "', "
      End If

      If vgl_Geschlecht <> .tx_1_Geschlecht.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Geschlecht = '" + .tx_1_Geschlecht.Text + "', "
      End If

      If vgl_GebOrt <> .tx_1_GOrt.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_GebOrt = '" + .tx_1_GOrt.Text + "', "
      End If

      If vgl_SterbOrt <> .tx_1_SOrt.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_SterbOrt = '" + .tx_1_SOrt.Text + "', "
      End If

      If vgl_GDat_TT <> .tx_1_GDat_TT.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_GDat_TT = '" + DB_Zahl(.tx_1_GDat_TT.Text, "00") + "', "
      End If

      If vgl_GDat_MM <> .tx_1_GDat_MM.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_GDat_MM = '" + DB_Zahl(.tx_1_GDat_MM.Text, "00") + "', "
      End If

      If vgl_GDat_JJ <> .tx_1_GDat_JJ.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_GDat_JJ = '" + DB_Zahl(.tx_1_GDat_JJ.Text, "0000") + "', "
      End If

      If vgl_SDat_TT <> .tx_1_SDat_TT.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_SDat_TT = '" + DB_Zahl(.tx_1_SDat_TT.Text, "00") + "', "
      End If

      If vgl_SDat_MM <> .tx_1_SDat_MM.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_SDat_MM = '" + DB_Zahl(.tx_1_SDat_MM.Text, "00") + "', "
      End If

      If vgl_SDat_JJ <> .tx_1_SDat_JJ.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_SDat_JJ = '" + DB_Zahl(.tx_1_SDat_JJ.Text, "0000") + "', "
      End If

      If vgl_R1Dat_TT <> .tx_1_R1Dat_TT.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R1Dat_TT = '" + DB_Zahl(.tx_1_R1Dat_TT.Text, "00") + "', "
      End If

      If vgl_R1Dat_MM <> .tx_1_R1Dat_MM.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R1Dat_MM = '" + DB_Zahl(.tx_1_R1Dat_MM.Text, "00") + "', "
      End If

      If vgl_R1Dat_JJ <> .tx_1_R1Dat_JJ.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R1Dat_JJ = '" + DB_Zahl(.tx_1_R1Dat_JJ.Text, "0000") + "', "
      End If

      If vgl_R2Dat_TT <> .tx_1_R2Dat_TT.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R2Dat_TT = '" + DB_Zahl(.tx_1_R2Dat_TT.Text, "00") + "', "
      End If

      If vgl_R2Dat_MM <> .tx_1_R2Dat_MM.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R2Dat_MM = '" + DB_Zahl(.tx_1_R2Dat_MM.Text, "00") + "', "
      End If

      If vgl_R2Dat_JJ <> .tx_1_R2Dat_JJ.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R2Dat_JJ = '" + DB_Zahl(.tx_1_R2Dat_JJ.Text, "0000") + "', "
      End If

      If vgl_R1_Text <> .tx_1_R1Text.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R1_Text = '" + .tx_1_R1Text.Text + "', "
      End If

      If vgl_R2_Text <> .tx_1_R2Text.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_R2_Text = '" + .tx_1_R2Text.Text + "', "
      End If

      If vgl_Druckhaus <> .tx_1_Druck.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Druckhaus = '" + .tx_1_Druck.Text + "', "
      End If

      If vgl_Sonstiges <> .rtx_1_Sonstiges.Text Then
        int_Merk_vgl += 1
        str_UString += "t4_Sonstiges = '" + .rtx_1_Sonstiges.Text + "', "
      End If

      ' These compare the keys just rebuilt by BuildSearchString with the _Old values, which
      ' DatensatzBeleg_Update also uses to decide which search rows to replace.
      If str_Search1_Old <> str_Search1 Then str_UString += "t4_Name_Search_1 = '" + str_Search1 + "', "
      If str_Search12_Old <> str_Search12 Then str_UString += "t4_Name_Search_12 = '" + str_Search12 + "', "
      If str_Search13_Old <> str_Search13 Then str_UString += "t4_Name_Search_13 = '" + str_Search13 + "', "

      If str_Search2_Old <> str_Search2 Then str_UString += "t4_NameZ_Search_2 = '" + str_Search2 + "', "
      If str_Search22_Old <> str_Search22 Then str_UString += "t4_NameZ_Search_22 = '" + str_Search22 + "', "
      If str_Search23_Old <> str_Search23 Then str_UString += "t4_NameZ_Search_23 = '" + str_Search23 + "', "

      If str_Search3_Old <> str_Search3 Then str_UString += "t4_GebName_Search_3 = '" + str_Search3 + "', "
      If str_Search32_Old <> str_Search32 Then str_UString += "t4_GebName_Search_32 = '" + str_Search32 + "', "
      If str_Search33_Old <> str_Search33 Then str_UString += "t4_GebName_Search_33 = '" + str_Search33 + "', "

    End With

    ' The change date is added last and without a trailing comma, closing the list. For example,
    ' if Name and GDat_JJ changed, the result is "t4_Name = 'X', t4_GDat_JJ = '1923', t4_AendDat =
    ' '…' ". When nothing is counted, the list keeps a trailing comma, but the caller returns
    ' before using it.
    If int_Merk_vgl > 0 Then str_UString += "t4_AendDat = '" + str_SysDat1 + "' "

  End Sub

  ''' <summary>
  ''' Sets the tab order of the 25 card fields to 1..25 in the order they are entered: names,
  ''' gender, birth, death, reference dates, texts, printer and Sonstiges. Birth name comes before
  ''' the name suffix. Focus then goes to the name, and Enter triggers OK.
  ''' </summary>
  Public Shared Sub TabPosMaskBeleg()

    Dim int_PosMask As Integer
    int_PosMask = 0

    With FormTZ

      int_PosMask += 1
      .tx_1_Name.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_GebName.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_NameZ.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_Vorname.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_Titel.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_Beruf.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_Geschlecht.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_GDat_TT.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_GDat_MM.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_GDat_JJ.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_GOrt.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_SDat_TT.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_SDat_MM.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_SDat_JJ.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_SOrt.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R1Dat_TT.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R1Dat_MM.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R1Dat_JJ.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R2Dat_TT.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R2Dat_MM.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R2Dat_JJ.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R1Text.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_R2Text.TabIndex = int_PosMask

      int_PosMask += 1
      .tx_1_Druck.TabIndex = int_PosMask

      int_PosMask += 1
      .rtx_1_Sonstiges.TabIndex = int_PosMask

      .tx_1_Name.Focus()
      .AcceptButton = .bt_11_OK

    End With

  End Sub

  ''' <summary>
  ''' Rebuilds the nine search keys from scratch. Name fills 1, 12 and 13, NameZ fills 2, 22 and 23,
  ''' and GebName fills 3, 32 and 33. Fields that are empty or hold "k.A." keep the values that
  ''' LoeschSearch left.
  ''' </summary>
  Public Shared Sub BuildSearchString()

    Call Cls_04_Util.LoeschSearch()

    With FormTZ

      If .tx_1_Name.Text <> "" And .tx_1_Name.Text <> "k.A." Then
        ' SearchTeilen overwrites the shared str_Searchx1..3 on every call, so each field's parts
        ' are converted straight away, before the next field is split. Only non-empty parts are
        ' converted.
        Cls_09_Koeln.SearchTeilen(.tx_1_Name.Text)
        If str_Searchx1 <> "" Then str_Search1 = Cls_09_Koeln.KoelnKonvert(str_Searchx1)
        If str_Searchx2 <> "" Then str_Search12 = Cls_09_Koeln.KoelnKonvert(str_Searchx2)
        If str_Searchx3 <> "" Then str_Search13 = Cls_09_Koeln.KoelnKonvert(str_Searchx3)
      End If
      If .tx_1_NameZ.Text <> "" And .tx_1_NameZ.Text <> "k.A." Then
        Cls_09_Koeln.SearchTeilen(.tx_1_NameZ.Text)
        If str_Searchx1 <> "" Then str_Search2 = Cls_09_Koeln.KoelnKonvert(str_Searchx1)
        If str_Searchx2 <> "" Then str_Search22 = Cls_09_Koeln.KoelnKonvert(str_Searchx2)
        If str_Searchx3 <> "" Then str_Search23 = Cls_09_Koeln.KoelnKonvert(str_Searchx3)
      End If
      If .tx_1_GebName.Text <> "" And .tx_1_GebName.Text <> "k.A." Then
        Cls_09_Koeln.SearchTeilen(.tx_1_GebName.Text)
        If str_Searchx1 <> "" Then str_Search3 = Cls_09_Koeln.KoelnKonvert(str_Searchx1)
        If str_Searchx2 <> "" Then str_Search32 = Cls_09_Koeln.KoelnKonvert(str_Searchx2)
        If str_Searchx3 <> "" Then str_Search33 = Cls_09_Koeln.KoelnKonvert(str_Searchx3)
      End If

    End With

  End Sub

End Class
