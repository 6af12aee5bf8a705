' Adds, changes and deletes Bestand records from the FormTZ input boxes, passing data to the
' Cls_02_DB_Bestand routines through shared variables imported from Cls_00_Def. The typed code
' goes into str_NN for the duplicate check. The insert text goes into str_DBB42, the update column
' list into str_UString, and the target record id into int_BKZ_ID. Adding takes the highest id
' plus one and inserts. Updating writes only when the form differs from vgl_Kurz or vgl_Lang. Each
' path then reloads or restarts the view and re-enables the navigation buttons.
Imports QUABERA.Cls_00_Def
Public Class Cls_30_Daten_Bestand

    Public Shared Sub DatensatzBestand_New()

        ' The code typed in the form goes into str_NN before the lookup, whose result is then read
        ' from int_Find_Dup.
        str_NN = FormTZ.tx_2_Kurz.Text

        Call Cls_02_DB_Bestand.DB_Einzel_Bestand() 'Prüfen, ob schon vorhanden

        ' Any count above zero stops here, before anything is written.
        If int_Find_Dup > 0 Then
            MessageBox.Show("Kennzeichen bereits vorhanden")
            Exit Sub
        End If

        ' The increment must come before DB_StrukturBS_Fuellen, which reads int_Max_ID; if the
        ' highest id left here is 17, the new record gets 18.
        Call Cls_02_DB_Bestand.DB_Bestand_High()
        int_Max_ID = int_Max_ID + 1
        Call DB_StrukturBS_Fuellen()
        Call Cls_02_DB_Bestand.DB_Bestand_Insert()
        Call Cls_02_DB.StatusAktuell_BS()

        Call Cls_02_DB_Bestand.Load_Bestand()

        int_Merk_First2 = 0
        Cls_02_DB_Bestand.DB_Tab2_First()
        Call Cls_02_DB_Bestand.DB_Grid2_View()

    End Sub


    Public Shared Sub DatensatzBestand_Update()

        str_NN = FormTZ.tx_2_Kurz.Text

        Call Cls_02_DB_Bestand.DB_Einzel_Bestand()

        ' A changed code must not be in use by another record yet, as in DatensatzBestand_New.
        If int_Find_Dup > 0 And str_NN <> vgl_Kurz Then
            MessageBox.Show("Kennzeichen bereits vorhanden")
            Exit Sub
        End If

        Dim i As Integer

        For i = 1 To int_AnzBest
            ' Only the first match counts, because setting i to the upper bound ends the loop.
            ' With no match, int_BKZ_ID keeps its earlier value. The code is looked up as it was loaded.
            If vgl_Kurz = tx_BKZ1(i) Then
                int_BKZ_ID = int_BKZ1(i)
                i = int_AnzBest
            End If
        Next

        Call UpdateBestand_Control()

        ' int_Merk_vgl is zero only when neither text box differs from the loaded values, so an
        ' unchanged form writes nothing.
        If int_Merk_vgl > 0 Then
            Call Cls_02_DB_Bestand.DB_Bestand_Update_Text()
        End If

        Call Cls_02_DB_Bestand.Load_Bestand()

        Call Cls_20_View_Bestand.Mask_Bestand_Out()
        Call Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
        Call Cls_05_Navigation.Butt_Bearb(b_Wahr)

        FormTZ.bt_12_Cancel.Visible = b_Falsch
        FormTZ.bt_12_OK.Visible = b_Falsch

        FormTZ.AcceptButton = FormTZ.bt_12_OK

    End Sub


    Public Shared Sub DatensatzBestand_Delete()

        Dim i As Integer

        ' Deletion is refused while the label shows a count above zero; the label text is compared
        ' as a number.
        If FormTZ.lbl_2_Anz2.Text > 0 Then
            MessageBox.Show("TZ vorhanden - kein Löschen erlaubt")
            Exit Sub
        End If

        str_NN = FormTZ.tx_2_Kurz.Text
        ' Unlike the update path, this looks up the code as it is currently typed, not vgl_Kurz.
        For i = 1 To int_AnzBest
            If str_NN = tx_BKZ1(i) Then
                int_BKZ_ID = int_BKZ1(i)
                i = int_AnzBest
            End If
        Next

        Call Cls_02_DB_Bestand.DB_Bestand_Delete()
        Call Cls_02_DB.StatusAktuell_BS()

        Call Cls_05_Navigation.Blaett_Aktiv(b_Wahr)
        Call Cls_05_Navigation.Butt_Bearb(b_Wahr)

        FormTZ.bt_12_Cancel.Visible = b_Falsch
        FormTZ.bt_12_OK.Visible = b_Falsch

        ' This path rebuilds the view with Start_Bestand, not Load_Bestand.
        FormTZ.Start_Bestand()

    End Sub


    Public Shared Sub TabPosMaskBestand()

        With FormTZ
            .tx_2_Kurz.TabIndex = 1
            .tx_2_Lang.TabIndex = 2
            .bt_0_Aend.TabIndex = 3
            .bt_0_Cancel.TabIndex = 4

            .tx_2_Kurz.Focus()

        End With

    End Sub


    ''' <summary>
    ''' Builds the values clause as id, code, text and a fixed '0', all quoted; single quotes are
    ''' doubled, so O'K is written as O''K.
    ''' </summary>
    Public Shared Sub DB_StrukturBS_Fuellen()

        With FormTZ
            str_DBB42 = ""
            str_DBB42 = str_DBB42 + "values ('"
            str_DBB42 = str_DBB42 + int_Max_ID.ToString + "', '"
            str_DBB42 = str_DBB42 + Replace(FormTZ.tx_2_Kurz.Text, "'", "''") + "', '"
            str_DBB42 = str_DBB42 + Replace(FormTZ.tx_2_Lang.Text, "'", "''") + "', '"

            str_DBB42 = str_DBB42 + "0')"

        End With

    End Sub


    ''' <summary>
    ''' int_Merk_vgl counts the changed fields, from 0 to 2, and the comma goes in only when both
    ''' changed: only the text changed gives "b4_Bezeichnung = 'Y' ", both give "b4_BestKZ = 'X' ,
    ''' b4_Bezeichnung = 'Y' ".
    ''' </summary>
    Public Shared Sub UpdateBestand_Control()

        int_Merk_vgl = 0
        str_UString = ""

        With FormTZ
            If vgl_Kurz <> .tx_2_Kurz.Text Then
                int_Merk_vgl = int_Merk_vgl + 1
                str_UString = "b4_BestKZ = '" + Replace(.tx_2_Kurz.Text, "'", "''") + "' "
            End If

            If vgl_Lang <> .tx_2_Lang.Text Then
                int_Merk_vgl = int_Merk_vgl + 1
                If int_Merk_vgl = 2 Then
                    str_UString = str_UString + ", b4_Bezeichnung = '" + Replace(.tx_2_Lang.Text, "'", "''") + "' "
                Else
                    str_UString = str_UString + "b4_Bezeichnung = '" + Replace(.tx_2_Lang.Text, "'", "''") + "' "
                End If
            End If

        End With

    End Sub


End Class
