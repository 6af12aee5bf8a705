' Fills the Beleg tab of FormTZ from the row at int_Pos in myDataView, then lists the holdings
' linked to that row and loads up to four scan images for it. Mask_Beleg_Out drives the whole
' path: it clears the tab and sets its boxes read-only, copies each column into its box and into a
' matching vgl_ variable, and pads date parts through Datum_Format. It then calls Bestand_TZ and
' Picture_TZ, and Picture_TZ ends by calling Mask_Pic_Blaettern. All state is shared module-level
' variables, so call order matters. str_ID must be set before Bestand_TZ runs, and the name and
' death-date boxes must be filled before Picture_TZ builds the image file name from them.
Imports System.IO

Class Cls_20_View_Beleg
#Region "Mask TZ"
    ''' <summary>
    ''' Fields whose column is null are never written here, so they keep whatever Mask_TZ_Clear left
    ''' in them. The vgl_ variables are reset first, so a null column leaves its vgl_ value as an
    ''' empty string.
    ''' </summary>
    Public Shared Sub Mask_Beleg_Out()
        ' Clearing must come first; otherwise a null or empty column would leave the previous
        ' record's text in its box.
        Mask_TZ_Clear()
        ' Passes b_Wahr as the ReadOnly value for every text box directly on the Beleg tab page,
        ' and its inverse as the Enabled value for the holdings list and combo box.
        Mask_TZ_Zeilen(b_Wahr)

        Dim f_M1 As FormTZ = FormTZ

        Zaehler()
        f_M1.txt_11_info.Visible = False
        f_M1.tx_0_SName.Text = "" 'Suchbegiff aktuelle Selektion leeren
        Call MaskPos_1()

        ' int_FGdat and int_FSdat only become 1 further down, when all three parts of the birth
        ' date or the death date are non-null. Resetting them here keeps a previous record's flag
        ' from carrying over.
        str_ID = "" : int_FGdat = 0 : int_FSdat = 0
        str_OldD1 = "" : str_OldM1 = "" : str_OldY1 = ""
        str_OldD2 = "" : str_OldM2 = "" : str_OldY2 = ""

        '____Beleg           
        myNull = IsDBNull(myDataView(int_Pos)("t4_Id"))
        ' If t4_Id is null, str_ID stays empty and the Stat_ID label is left unchanged. Bestand_TZ
        ' later uses str_ID in its where clause.
        If myNull = False Then
            str_ID = myDataView(int_Pos)("t4_Id")
            f_M1.Stat_ID.Text = "ID: " + str_ID
        End If
        '---Search-Texte
        myNull = IsDBNull(myDataView(int_Pos)("t4_Name_Search_1"))
        ' The str_Search variables are not reset in this method, so a null search column leaves
        ' the variable with whatever value it held before this call.
        If myNull = False Then
            str_Search1 = myDataView(int_Pos)("t4_Name_Search_1")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Name_Search_12"))
        If myNull = False Then
            str_Search12 = myDataView(int_Pos)("t4_Name_Search_12")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Name_Search_13"))
        If myNull = False Then
            str_Search13 = myDataView(int_Pos)("t4_Name_Search_13")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_NameZ_Search_2"))
        If myNull = False Then
            str_Search2 = myDataView(int_Pos)("t4_NameZ_Search_2")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_NameZ_Search_22"))
        If myNull = False Then
            str_Search22 = myDataView(int_Pos)("t4_NameZ_Search_22")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_NameZ_Search_23"))
        If myNull = False Then
            str_Search23 = myDataView(int_Pos)("t4_NameZ_Search_23")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GebName_Search_3"))
        If myNull = False Then
            str_Search3 = myDataView(int_Pos)("t4_GebName_Search_3")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GebName_Search_32"))
        If myNull = False Then
            str_Search32 = myDataView(int_Pos)("t4_GebName_Search_32")
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GebName_Search_33"))
        If myNull = False Then
            str_Search33 = myDataView(int_Pos)("t4_GebName_Search_33")
        End If

        vgl_Beruf = "" 'Vergleich des Ausgangstextes
        vgl_Druckhaus = ""
        vgl_GDat_JJ = "" : vgl_GDat_MM = "" : vgl_GDat_TT = "" : vgl_GebName = "" : vgl_GebOrt = "" : vgl_GebOrt2 = ""
        vgl_Geschlecht = "" : vgl_Kurz = "" : vgl_Lang = "" : vgl_Name = "" : vgl_NameZusatz = ""
        vgl_R1_Text = "" : vgl_R1Dat_JJ = "" : vgl_R1Dat_MM = "" : vgl_R1Dat_TT = ""
        vgl_R2_Text = "" : vgl_R2Dat_JJ = "" : vgl_R2Dat_MM = "" : vgl_R2Dat_TT = ""
        vgl_SDat_JJ = "" : vgl_SDat_MM = "" : vgl_SDat_TT = "" : vgl_Sonstiges = "" : vgl_SterbOrt = "" : vgl_SterbOrt2 = ""
        vgl_Titel = "" : vgl_Vorname = ""


        ' Name, NameZusatz and GebName are shown only when their text is non-empty. int_Text_Color
        ' is reset to 0 before Searchzeile runs and read after it, so the back colour uses
        ' whatever index is left in it.
        myNull = IsDBNull(myDataView(int_Pos)("t4_Name"))
        If myNull = False Then
            int_Text_Color = 0
            ' This is a string comparison: any non-empty text sorts after "" and passes, while an
            ' empty string from the database skips the box entirely.
            If myDataView(int_Pos)("t4_Name") > "" Then
                f_M1.tx_1_Name.Text = myDataView(int_Pos)("t4_Name")
                vgl_Name = f_M1.tx_1_Name.Text
                myNull = IsDBNull(myDataView(int_Pos)("t4_Name_Search_1"))
                If myNull = False Then
                    Searchzeile(myDataView(int_Pos)("t4_Name_Search_1"))
                End If
                f_M1.tx_1_Name.BackColor = col_Text(int_Text_Color)
            End If
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_NameZusatz"))
        If myNull = False Then
            int_Text_Color = 0
            If myDataView(int_Pos)("t4_NameZusatz") > "" Then
                f_M1.tx_1_NameZ.Text = myDataView(int_Pos)("t4_NameZusatz")
                vgl_NameZusatz = f_M1.tx_1_NameZ.Text
                myNull = IsDBNull(myDataView(int_Pos)("t4_NameZ_Search_2"))
                If myNull = False Then
                    Searchzeile(myDataView(int_Pos)("t4_NameZ_Search_2"))
                End If
                f_M1.tx_1_NameZ.BackColor = col_Text(int_Text_Color)
            End If
        End If

        myNull = IsDBNull(myDataView(int_Pos)("t4_GebName"))
        If myNull = False Then
            int_Text_Color = 0
            If myDataView(int_Pos)("t4_GebName") > "" Then
                f_M1.tx_1_GebName.Text = myDataView(int_Pos)("t4_GebName")
                vgl_GebName = f_M1.tx_1_GebName.Text
                myNull = IsDBNull(myDataView(int_Pos)("t4_GebName_Search_3"))
                If myNull = False Then
                    Searchzeile(myDataView(int_Pos)("t4_GebName_Search_3"))
                End If
                f_M1.tx_1_GebName.BackColor = col_Text(int_Text_Color)
            End If
        End If

        ' Unlike the name fields above, these columns are copied without an empty-text check, so
        ' an empty string from the database is written as is.
        myNull = IsDBNull(myDataView(int_Pos)("t4_Vorname"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_Vorname.Text = myDataView(int_Pos)("t4_Vorname")
            vgl_Vorname = f_M1.tx_1_Vorname.Text
            f_M1.tx_1_Vorname.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Titel"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_Titel.Text = myDataView(int_Pos)("t4_Titel")
            vgl_Titel = f_M1.tx_1_Titel.Text
            f_M1.tx_1_Titel.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Beruf"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_Beruf.Text = myDataView(int_Pos)("t4_Beruf")
            vgl_Beruf = f_M1.tx_1_Beruf.Text
            f_M1.tx_1_Beruf.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Geschlecht"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_Geschlecht.Text = myDataView(int_Pos)("t4_Geschlecht")
            vgl_Geschlecht = f_M1.tx_1_Geschlecht.Text
            f_M1.tx_1_Geschlecht.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GebOrt"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_GOrt.Text = myDataView(int_Pos)("t4_GebOrt")
            vgl_GebOrt = f_M1.tx_1_GOrt.Text
            f_M1.tx_1_GOrt.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_SterbOrt"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_SOrt.Text = myDataView(int_Pos)("t4_SterbOrt")
            vgl_SterbOrt = f_M1.tx_1_SOrt.Text
            f_M1.tx_1_SOrt.BackColor = col_Text(int_Text_Color)
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_Druckhaus"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_Druck.Text = myDataView(int_Pos)("t4_Druckhaus")
            vgl_Druckhaus = f_M1.tx_1_Druck.Text
            f_M1.tx_1_Druck.BackColor = col_Text(int_Text_Color)
        End If

        ' str_Tag, str_Mon and str_Jahr take the raw column values, not the padded box text,
        ' before Datum_String is called. Its str_WeekDay result then fills the Day box.
        str_Tag = "" : str_Mon = "" : str_Jahr = ""

        myNull = IsDBNull(myDataView(int_Pos)("t4_GDat_TT"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_GDat_TT.Text = myDataView(int_Pos)("t4_GDat_TT")
            ' Pads the stored value in place. For example, "7" becomes "07", and a year of "812"
            ' becomes "0812".
            f_M1.tx_1_GDat_TT.Text = Datum_Format(f_M1.tx_1_GDat_TT.Text, 1)
            vgl_GDat_TT = f_M1.tx_1_GDat_TT.Text
            str_Tag = myDataView(int_Pos)("t4_GDat_TT")
            str_OldD1 = str_Tag
        Else
            int_Text_Color = 0
            ' A null day still shows as "00" in the box, while str_Tag and str_OldD1 stay empty,
            ' so the date is not treated as complete.
            f_M1.tx_1_GDat_TT.Text = "0"
            f_M1.tx_1_GDat_TT.Text = Datum_Format(f_M1.tx_1_GDat_TT.Text, 1)
            vgl_GDat_TT = f_M1.tx_1_GDat_TT.Text
            str_Tag = "" : str_OldD1 = str_Tag
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GDat_MM"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_GDat_MM.Text = myDataView(int_Pos)("t4_GDat_MM")
            f_M1.tx_1_GDat_MM.Text = Datum_Format(f_M1.tx_1_GDat_MM.Text, 1)
            vgl_GDat_MM = f_M1.tx_1_GDat_MM.Text
            str_Mon = myDataView(int_Pos)("t4_GDat_MM")
            str_OldM1 = str_Mon
        Else
            int_Text_Color = 0
            f_M1.tx_1_GDat_MM.Text = "0"
            f_M1.tx_1_GDat_MM.Text = Datum_Format(f_M1.tx_1_GDat_MM.Text, 1)
            vgl_GDat_MM = f_M1.tx_1_GDat_MM.Text
            str_Mon = "" : str_OldM1 = str_Mon
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_GDat_JJ"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_GDat_JJ.Text = myDataView(int_Pos)("t4_GDat_JJ")
            f_M1.tx_1_GDat_JJ.Text = Datum_Format(f_M1.tx_1_GDat_JJ.Text, 2)
            vgl_GDat_JJ = f_M1.tx_1_GDat_JJ.Text
            str_Jahr = myDataView(int_Pos)("t4_GDat_JJ")
            str_OldY1 = str_Jahr
        Else
            int_Text_Color = 0
            f_M1.tx_1_GDat_JJ.Text = "0"
            f_M1.tx_1_GDat_JJ.Text = Datum_Format(f_M1.tx_1_GDat_JJ.Text, 2)
            vgl_GDat_JJ = f_M1.tx_1_GDat_JJ.Text
            str_Jahr = "" : str_OldY1 = str_Jahr
        End If
        ' Only null gives an empty part here. A stored "0" still counts as present, so a day,
        ' month and year of 0, 5 and 1900 set int_FGdat to 1.
        If str_OldD1 <> "" And str_OldM1 <> "" And str_OldY1 <> "" Then
            int_FGdat = 1
        End If
        Datum_String()
        f_M1.tx_1_GDat_Day.Text = str_WeekDay
        ' All three boxes take the colour of the last int_Text_Color assignment, which in this
        ' block is always 0.
        f_M1.tx_1_GDat_TT.BackColor = col_Text(int_Text_Color)
        f_M1.tx_1_GDat_MM.BackColor = col_Text(int_Text_Color)
        f_M1.tx_1_GDat_JJ.BackColor = col_Text(int_Text_Color)

        ' The death date uses the same pattern, with str_OldD2, str_OldM2 and str_OldY2 deciding
        ' int_FSdat.
        str_Tag = "" : str_Mon = "" : str_Jahr = ""

        myNull = IsDBNull(myDataView(int_Pos)("t4_SDat_TT"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_SDat_TT.Text = myDataView(int_Pos)("t4_SDat_TT")
            f_M1.tx_1_SDat_TT.Text = Datum_Format(f_M1.tx_1_SDat_TT.Text, 1)
            vgl_SDat_TT = f_M1.tx_1_SDat_TT.Text
            str_Tag = myDataView(int_Pos)("t4_SDat_TT")
            str_OldD2 = str_Tag
        Else
            int_Text_Color = 0
            f_M1.tx_1_SDat_TT.Text = "0"
            f_M1.tx_1_SDat_TT.Text = Datum_Format(f_M1.tx_1_SDat_TT.Text, 1)
            vgl_SDat_TT = f_M1.tx_1_SDat_TT.Text
            str_Tag = "" : str_OldD2 = str_Tag
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_SDat_MM"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_SDat_MM.Text = myDataView(int_Pos)("t4_SDat_MM")
            f_M1.tx_1_SDat_MM.Text = Datum_Format(f_M1.tx_1_SDat_MM.Text, 1)
            vgl_SDat_MM = f_M1.tx_1_SDat_MM.Text
            str_Mon = myDataView(int_Pos)("t4_SDat_MM")
            str_OldM2 = str_Mon
        Else
            int_Text_Color = 0
            f_M1.tx_1_SDat_MM.Text = "0"
            f_M1.tx_1_SDat_MM.Text = Datum_Format(f_M1.tx_1_SDat_MM.Text, 1)
            vgl_SDat_MM = f_M1.tx_1_SDat_MM.Text
            str_Mon = "" : str_OldM2 = str_Mon
        End If
        myNull = IsDBNull(myDataView(int_Pos)("t4_SDat_JJ"))
        If (myNull = False) Then
            int_Text_Color = 0
            f_M1.tx_1_SDat_JJ.Text = myDataView(int_Pos)("t4_SDat_JJ")
            f_M1.tx_1_SDat_JJ.Text = Datum_Format(f_M1.tx_1_SDat_JJ.Text, 2)
            vgl_SDat_JJ = f_M1.tx_1_SDat_JJ.Text
            str_Jahr = myDataView(int_Pos)("t4_SDat_JJ")
            str_OldY2 = str_Jahr
        Else
            int_Text_Color = 0
            f_M1.tx_1_SDat_JJ.Text = "0"
            f_M1.tx_1_SDat_JJ.Text = Datum_Format(f_M1.tx_1_SDat_JJ.Text, 2)
            vgl_SDat_JJ = f_M1.tx_1_SDat_JJ.Text
            str_Jahr = "" : str_OldY2 = str_Jahr
        End If
        If str_OldD2 <> "" And str_OldM2 <> "" And str_OldY2 <> "" Then
            int_FSdat = 1
        End If
        Datum_String()
        f_M1.tx_1_SDat_Day.Text = str_WeekDay
        f_M1.tx_1_SDat_TT.BackColor = col_Text(int_Text_Color)
        f_M1.tx_1_SDat_MM.BackColor = col_Text(int_Text_Color)
        f_M1.tx_1_SDat_JJ.BackColor = col_Text(int_Text_Color)

        ' Runs once both dates are in their boxes and int_FGdat and int_FSdat are final. The R1
        ' and R2 blocks below overwrite str_OldD2, str_OldM2 and str_OldY2.
        Call Altersermittlung()

        '----R1-Daten
        If int_Msk_Merk(1) = 1 Then
            ' This block runs only when int_Msk_Merk(1) is 1. It reuses str_OldD2, str_OldM2 and
            ' str_OldY2, so afterwards they hold the R1 date parts instead of the death date
            ' parts. int_FSdat was already computed above and is not touched.
            str_Tag = "" : str_Mon = "" : str_Jahr = ""
            myNull = IsDBNull(myDataView(int_Pos)("t4_R1Dat_TT"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_TT.Text = myDataView(int_Pos)("t4_R1Dat_TT")
                f_M1.tx_1_R1Dat_TT.Text = Datum_Format(f_M1.tx_1_R1Dat_TT.Text, 1)
                vgl_R1Dat_TT = f_M1.tx_1_R1Dat_TT.Text
                str_Tag = myDataView(int_Pos)("t4_R1Dat_TT")
                str_OldD2 = str_Tag
            Else
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_TT.Text = "0"
                f_M1.tx_1_R1Dat_TT.Text = Datum_Format(f_M1.tx_1_R1Dat_TT.Text, 1)
                vgl_R1Dat_TT = f_M1.tx_1_R1Dat_TT.Text
                str_Tag = "" : str_OldD2 = str_Tag
            End If
            myNull = IsDBNull(myDataView(int_Pos)("t4_R1Dat_MM"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_MM.Text = myDataView(int_Pos)("t4_R1Dat_MM")
                f_M1.tx_1_R1Dat_MM.Text = Datum_Format(f_M1.tx_1_R1Dat_MM.Text, 1)
                vgl_R1Dat_MM = f_M1.tx_1_R1Dat_MM.Text
                str_Mon = myDataView(int_Pos)("t4_R1Dat_MM")
                str_OldM2 = str_Mon
            Else
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_MM.Text = "0"
                f_M1.tx_1_R1Dat_MM.Text = Datum_Format(f_M1.tx_1_R1Dat_MM.Text, 1)
                vgl_R1Dat_MM = f_M1.tx_1_R1Dat_MM.Text
                str_Mon = "" : str_OldM2 = str_Mon
            End If
            myNull = IsDBNull(myDataView(int_Pos)("t4_R1Dat_JJ"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_JJ.Text = myDataView(int_Pos)("t4_R1Dat_JJ")
                f_M1.tx_1_R1Dat_JJ.Text = Datum_Format(f_M1.tx_1_R1Dat_JJ.Text, 2)
                vgl_R1Dat_JJ = f_M1.tx_1_R1Dat_JJ.Text
                str_Jahr = myDataView(int_Pos)("t4_R1Dat_JJ")
                str_OldY2 = str_Jahr
            Else
                int_Text_Color = 0
                f_M1.tx_1_R1Dat_JJ.Text = "0"
                f_M1.tx_1_R1Dat_JJ.Text = Datum_Format(f_M1.tx_1_R1Dat_JJ.Text, 2)
                vgl_R1Dat_JJ = f_M1.tx_1_R1Dat_JJ.Text
                str_Jahr = "" : str_OldY2 = str_Jahr
            End If
            Datum_String()
            f_M1.tx_1_R1Dat_Day.Text = str_WeekDay
            f_M1.tx_1_R1Dat_TT.BackColor = col_Text(int_Text_Color)
            f_M1.tx_1_R1Dat_MM.BackColor = col_Text(int_Text_Color)
            f_M1.tx_1_R1Dat_JJ.BackColor = col_Text(int_Text_Color)
        End If
        '----R2-Daten
        If int_Msk_Merk(2) = 1 Then
            ' This block runs only when int_Msk_Merk(2) is 1. It overwrites str_OldD2, str_OldM2
            ' and str_OldY2 again, so when both blocks run they end up holding the R2 parts.
            str_Tag = "" : str_Mon = "" : str_Jahr = ""
            myNull = IsDBNull(myDataView(int_Pos)("t4_R2Dat_TT"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_TT.Text = myDataView(int_Pos)("t4_R2Dat_TT")
                f_M1.tx_1_R2Dat_TT.Text = Datum_Format(f_M1.tx_1_R2Dat_TT.Text, 1)
                vgl_R2Dat_TT = f_M1.tx_1_R2Dat_TT.Text
                str_Tag = myDataView(int_Pos)("t4_R2Dat_TT")
                str_OldD2 = str_Tag
            Else
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_TT.Text = "0"
                f_M1.tx_1_R2Dat_TT.Text = Datum_Format(f_M1.tx_1_R2Dat_TT.Text, 1)
                vgl_R2Dat_TT = f_M1.tx_1_R2Dat_TT.Text
                str_Tag = "" : str_OldD2 = str_Tag
            End If
            myNull = IsDBNull(myDataView(int_Pos)("t4_R2Dat_MM"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_MM.Text = myDataView(int_Pos)("t4_R2Dat_MM")
                f_M1.tx_1_R2Dat_MM.Text = Datum_Format(f_M1.tx_1_R2Dat_MM.Text, 1)
                vgl_R2Dat_MM = f_M1.tx_1_R2Dat_MM.Text
                str_Mon = myDataView(int_Pos)("t4_R2Dat_MM")
                str_OldM2 = str_Mon
            Else
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_MM.Text = "0"
                f_M1.tx_1_R2Dat_MM.Text = Datum_Format(f_M1.tx_1_R2Dat_MM.Text, 1)
                vgl_R2Dat_MM = f_M1.tx_1_R2Dat_MM.Text
                str_Mon = "" : str_OldM2 = str_Mon
            End If
            myNull = IsDBNull(myDataView(int_Pos)("t4_R2Dat_JJ"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_JJ.Text = myDataView(int_Pos)("t4_R2Dat_JJ")
                f_M1.tx_1_R2Dat_JJ.Text = Datum_Format(f_M1.tx_1_R2Dat_JJ.Text, 2)
                vgl_R2Dat_JJ = f_M1.tx_1_R2Dat_JJ.Text
                str_Jahr = myDataView(int_Pos)("t4_R2Dat_JJ")
                str_OldY2 = str_Jahr
            Else
                int_Text_Color = 0
                f_M1.tx_1_R2Dat_JJ.Text = "0"
                f_M1.tx_1_R2Dat_JJ.Text = Datum_Format(f_M1.tx_1_R2Dat_JJ.Text, 2)
                vgl_R2Dat_JJ = f_M1.tx_1_R2Dat_JJ.Text
                str_Jahr = "" : str_OldY2 = str_Jahr
            End If
            Datum_String()
            f_M1.tx_1_R2Dat_Day.Text = str_WeekDay
            f_M1.tx_1_R2Dat_TT.BackColor = col_Text(int_Text_Color)
            f_M1.tx_1_R2Dat_MM.BackColor = col_Text(int_Text_Color)
            f_M1.tx_1_R2Dat_JJ.BackColor = col_Text(int_Text_Color)
        End If

        '----R1/R2-Daten
        If int_Msk_Merk(3) = 1 Then
            ' A null text clears the box and leaves vgl_R1_Text at its reset value of "". This
            ' block runs only when int_Msk_Merk(3) is 1.
            myNull = IsDBNull(myDataView(int_Pos)("t4_R1_Text"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R1Text.Text = myDataView(int_Pos)("t4_R1_Text")
                vgl_R1_Text = f_M1.tx_1_R1Text.Text
                f_M1.tx_1_R1Text.BackColor = col_Text(int_Text_Color)
            Else
                f_M1.tx_1_R1Text.Text = ""
            End If
        End If
        If int_Msk_Merk(4) = 1 Then
            myNull = IsDBNull(myDataView(int_Pos)("t4_R2_Text"))
            If myNull = False Then
                int_Text_Color = 0
                f_M1.tx_1_R2Text.Text = myDataView(int_Pos)("t4_R2_Text")
                vgl_R2_Text = f_M1.tx_1_R2Text.Text
                f_M1.tx_1_R2Text.BackColor = col_Text(int_Text_Color)
            Else
                f_M1.tx_1_R2Text.Text = ""
            End If
        End If
        '---Sonstiges
        myNull = IsDBNull(myDataView(int_Pos)("t4_Sonstiges"))
        If myNull = False Then
            int_Text_Color = 0
            f_M1.rtx_1_Sonstiges.Text = myDataView(int_Pos)("t4_Sonstiges")
            vgl_Sonstiges = f_M1.rtx_1_Sonstiges.Text
            f_M1.rtx_1_Sonstiges.BackColor = col_Text(int_Text_Color)
        Else
            f_M1.rtx_1_Sonstiges.Text = ""
        End If

        ' Val reads leading digits only: "42" and "42x" both give 42, and non-numeric text gives
        ' 0. A value above 0 makes Picture_TZ look for a numbered file instead of a name-based
        ' one.
        int_Samm_Pic = 0
        myNull = IsDBNull(myDataView(int_Pos)("t4_Sammel"))
        If myNull = False Then
            int_Samm_Pic = Val(myDataView(int_Pos)("t4_Sammel"))
        End If
        '--Bestand (Bücher oder Zeitungen)
        Bestand_TZ()
        '--Open-Fotos
        Picture_TZ()
        ' Only the local reference is released; the form and its contents stay as they are.
        f_M1 = Nothing
    End Sub 'Mask_Beleg_Out

    ''' <summary>
    ''' Reads the link rows in tx_Tab(1, 5) that point at str_ID and takes each row's third column
    ''' as an ID. It then looks up each ID in tx_Tab(1, 4) and collects its b4_BestKZ into the list
    ''' box, into tx_BKZ2 and int_BKZ2, and into the summary string tx_Bestand.
    ''' </summary>
    Public Shared Sub Bestand_TZ()

        Dim myReader As OleDb.OleDbDataReader
        Dim int_z As Integer = 0

        '____Bestand
        FormTZ.lbx_Bestand1.Items.Clear()   'Bestand/Bestandskürzel
        ' str_ID is concatenated into the SQL as a bare numeric literal with no quotes.
        str_Where = " where r4_FK_t4 = " + str_ID
        mySelect.Connection = Con
        ' This CommandText has no where clause. It is replaced further down before any reader is
        ' opened, and the row count comes from GetNumberOfRecordsTyp using the same where clause.
        mySelect.CommandText = "select * from " + tx_Tab(1, 5) 'T5-Reader
        NumRecords = GetNumberOfRecordsTyp(Con, tx_Tab(1, 5), str_Where)
        ' int_Max_BKZ2 is the highest array index, not the count: -1 when there are no links, 2 for
        ' three links. With no links the arrays are still re-dimensioned to one element.
        ' int_AnzBestPos holds the same upper index.
        If NumRecords = 0 Then
            ' ReDim with 0 still creates one-element arrays, so the arrays are never left
            ' undimensioned.
            ReDim lg_ID(NumRecords)
            ReDim tx_BKZ2(NumRecords)
            ReDim int_BKZ2(NumRecords)
            int_Max_BKZ2 = -1 'innitialisieren
            int_AnzBestPos = -1
            tx_Bestand = ""
        Else
            int_Max_BKZ2 = NumRecords - 1
            int_AnzBestPos = int_Max_BKZ2
            ReDim lg_ID(int_Max_BKZ2)
            ReDim tx_BKZ2(int_Max_BKZ2)
            ReDim int_BKZ2(int_Max_BKZ2)

            str_Where = " where r4_FK_t4 = " + str_ID
            mySelect.CommandText = "select * from " + tx_Tab(1, 5) + str_Where 'T5-Reader - Parent/Kind
            myReader = mySelect.ExecuteReader 'Bestand

            ' Column index 2 is read as Int32. Rows are written from index 0 upward, in the order
            ' the reader returns them.
            Do While myReader.Read
                lg_ID(int_z) = myReader.GetInt32(2)
                int_z += 1
            Loop
            myReader.Close()
            '--t4-Reader (Bücher oder Zeitungen)
            tx_Bestand = "Bestand: "
            ' Issues one query per link, so three links mean three separate selects on tx_Tab(1,
            ' 4), each with its own reader that is closed before the next one opens.
            For i0 As Integer = 0 To int_Max_BKZ2
                str_Where = " where b4_ID = " + lg_ID(i0).ToString
                mySelect.CommandText = "select * from " + tx_Tab(1, 4) + str_Where ' T4-DS einlesen - Bestand / Parent
                myReader = mySelect.ExecuteReader
                myReader.Read()
                FormTZ.lbx_Bestand1.Items.Add(myReader("b4_BestKZ").ToString)    '1.Position 1.Eintrag
                tx_BKZ2(i0) = myReader("b4_BestKZ")
                int_BKZ2(i0) = myReader("b4_ID")
                ' Builds a running summary. With codes A and B the result is "Bestand: A / B / ",
                ' including the trailing separator.
                tx_Bestand += myReader("b4_BestKZ") + " / "
                myReader.Close()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Looks for scans in str_KB01\TZ_Scans\. The file name is built from the name fields and the
    ''' death date, or is a six-digit collection number, followed by each of the four endings in
    ''' str_img_End.
    ''' </summary>
    Public Shared Sub Picture_TZ()
        '--Ermittlung des Bildpfades
        str_Dat1_T = FormTZ.tx_1_SDat_TT.Text
        str_Dat1_M = FormTZ.tx_1_SDat_MM.Text
        str_Dat1_J = FormTZ.tx_1_SDat_JJ.Text
        ' Missing parts become placeholders, so the date part always has eight characters. A death
        ' date of 05.03.1901 gives "19010305", and no death date gives "00000000".
        If str_Dat1_T = "" Or str_Dat1_T = "0" Then
            str_Dat1_T = "00"
        End If
        If str_Dat1_M = "" Or str_Dat1_M = "0" Then
            str_Dat1_M = "00"
        End If
        If str_Dat1_J = "" Or str_Dat1_J = "0" Then
            str_Dat1_J = "0000"
        End If
        str_Dat1 = str_Dat1_J + str_Dat1_M + str_Dat1_T
        '--Anzeige des Bildes
        For i As Integer = 1 To 4
            int_Pic(i) = 0
        Next
        int_PicH = 1
        ' The pattern is Name_GebName_Vorname_date, with the birth-name segment left out when that
        ' box is empty. For example, with no birth name the result is Name_Vorname_19010305.
        str_PicName = Trim(FormTZ.tx_1_Name.Text) + "_"
        If FormTZ.tx_1_GebName.Text <> "" Then
            str_PicName += Trim(FormTZ.tx_1_GebName.Text) + "_"
        End If
        str_PicName += Trim(FormTZ.tx_1_Vorname.Text) + "_"
        str_PicName += str_Dat1
        If int_Samm_Pic > 0 Then
            ' The collection number replaces the whole name: 42 gives "000042".
            str_PicName = int_Samm_Pic.ToString("000000")
        End If

        str_ViewPath = ""
        str_ViewPath = str_KB01 + "\" + "TZ_Scans\"
        For i As Integer = 1 To 4
            str_ViewP(i) = str_ViewPath + str_PicName + str_img_End(i)
        Next
        int_PicG = 0
        int_Pic1 = 1
        With FormTZ
            For i As Integer = 1 To 4
                ' int_PicG counts the files found, and img_Vis is filled without gaps from index
                ' 1, while img_Help and int_Pic stay indexed by ending. If only endings 2 and 4
                ' exist, img_Vis(1) and img_Vis(2) hold them and int_PicG is 2. The image taken is
                ' whatever pbx_Help holds after BildInfo runs with str_ViewHelp set.
                If File.Exists(str_ViewP(i)) Then
                    str_ViewHelp = str_ViewP(i)
                    BildInfo()
                    img_Help(i) = .pbx_Help.Image
                    img_Vis(int_PicG + 1) = .pbx_Help.Image
                    img_Width(i) = img_Help(i).Width
                    img_Height(i) = img_Help(i).Height
                    ' The first file found becomes the main picture; later ones are only stored
                    ' for paging.
                    If int_PicG = 0 Then
                        .pBX_1_TZ.Image = img_Help(i)
                    End If
                    int_Pic(i) = 1
                    int_PicG += 1
                End If
            Next
            If int_PicG = 0 Then
                ' When none of the four files exists, the default image is shown.
                .pBX_1_TZ.Image = img_Def
            End If
            ' Must run after the loop, because it reads the final int_PicG and the int_Pic1 value
            ' of 1 set above.
            Mask_Pic_Blaettern()    'Picture-Blättern
        End With
    End Sub

    ''' <summary>
    ''' With fewer than two images, both navigation group boxes are hidden. Otherwise both counters
    ''' read "   1  von  3" for three images, with Prev disabled and Next enabled, which assumes
    ''' int_Pic1 is 1.
    ''' </summary>
    Public Shared Sub Mask_Pic_Blaettern()
        Dim f_M1 As FormTZ = FormTZ

        If int_PicG < 2 Then
            f_M1.gbx_1_PicBlaett.Visible = False
            f_M1.gbx_12_PicBlaett.Visible = False
            Exit Sub
        End If
        ' "#####" gives the number without padding, so 3 becomes "3".
        str_Z1 = int_Pic1.ToString("#####")
        str_Z2 = int_PicG.ToString("#####")
        str_ZX = "   " + str_Z1 + "  von  " + str_Z2
        f_M1.gbx_1_PicBlaett.Font = font_Label
        f_M1.gbx_1_PicBlaett.BackColor = CType(col_grp_Box, Color)
        f_M1.gbx_1_PicBlaett.Visible = True

        f_M1.bt_1_BL_Prev.Location = New Point(10, 15)
        ' The Next button sits 40 pixels left of int_pc_w. With int_pc_w at 300 it lands at x 260,
        ' and its width of 30 leaves a 10-pixel margin.
        f_M1.bt_1_BL_Next.Location = New Point(int_pc_w - 40, 15)
        f_M1.lbl_1_PicZaehler.Text = str_ZX
        f_M1.lbl_1_PicZaehler.Visible = True
        f_M1.bt_1_BL_Prev.Enabled = False
        f_M1.bt_1_BL_Next.Enabled = True
        f_M1.bt_1_BL_Prev.Text = "<"
        f_M1.bt_1_BL_Next.Text = ">"
        f_M1.bt_1_BL_Prev.Size = New Size(30, 20)
        f_M1.bt_1_BL_Next.Size = New Size(30, 20)

        f_M1.gbx_12_PicBlaett.Font = font_Label
        f_M1.gbx_12_PicBlaett.BackColor = CType(col_grp_Box, Color)
        f_M1.gbx_12_PicBlaett.Visible = True
        f_M1.lbl_12_PicZaehler.Text = str_ZX
        f_M1.lbl_12_PicZaehler.Visible = True
        f_M1.bt_12_BL_Prev.Enabled = False
        f_M1.bt_12_BL_Next.Enabled = True
        f_M1 = Nothing
    End Sub 'Mask_Pic_Blaettern

    ''' <summary>
    ''' Walks Panel, then SplitContainer, then Panel, then TabControl, then TabPage, and on the page
    ''' named "Beleg" clears only the text boxes that are direct children of that page. Text boxes
    ''' nested inside other containers on the page are not reached.
    ''' </summary>
    Public Shared Sub Mask_TZ_Clear()

        str_FileName = ""

        LoeschWorkFelder()
        For Each c1 As Control In FormTZ.Controls.OfType(Of System.Windows.Forms.Panel)()                              'Panel in Tab
            For Each c2 As Control In c1.Controls.OfType(Of System.Windows.Forms.SplitContainer)()
                For Each c3 As Control In c2.Controls.OfType(Of System.Windows.Forms.Panel)()
                    For Each c4 As Control In c3.Controls.OfType(Of System.Windows.Forms.TabControl)()
                        For Each c5 As Control In c4.Controls.OfType(Of System.Windows.Forms.TabPage)()
                            If (c5.Name = "Beleg") Then
                                For Each c6 As Control In c5.Controls.OfType(Of System.Windows.Forms.TextBox)()
                                    c6.Text = "" : c6.BackColor = col_Text(0) 'Control-Farben setzen
                                Next
                            End If
                        Next
                    Next
                Next
            Next
        Next

        With FormTZ
            .rtx_1_Sonstiges.Text = ""
            .lbx_Bestand1.Items.Clear()
            'Weiter unten wird der Bestand gesetzt
            If tx_Def_BKZ > "" Then
                .lbx_Bestand1.Items.Add(tx_Def_BKZ)
            End If
        End With


        str_Tag = "" : str_Mon = "" : str_Jahr = ""
    End Sub 'Mask_TZ_Clear

    ''' <summary>
    ''' Uses the same control walk as Mask_TZ_Clear, so it also reaches only text boxes placed
    ''' directly on the Beleg page. The list and combo box get the inverse of b_Funk, so a read-only
    ''' view disables them.
    ''' </summary>
    Public Shared Sub Mask_TZ_Zeilen(ByVal b_Funk As Boolean)

        '  b_Funk = 1  ------------------------schreibgeschützt
        '  b_Funk = 0  ------------------------änderbar
        For Each c1 As Control In FormTZ.Controls.OfType(Of System.Windows.Forms.Panel)()                              'Panel in Tab
            For Each c2 As Control In c1.Controls.OfType(Of System.Windows.Forms.SplitContainer)()
                For Each c3 As Control In c2.Controls.OfType(Of System.Windows.Forms.Panel)()
                    For Each c4 As Control In c3.Controls.OfType(Of System.Windows.Forms.TabControl)()
                        For Each c5 As Control In c4.Controls.OfType(Of System.Windows.Forms.TabPage)()
                            If (c5.Name = "Beleg") Then
                                For Each c6 As System.Windows.Forms.TextBox In c5.Controls.OfType(Of System.Windows.Forms.TextBox)()
                                    c6.ReadOnly = b_Funk
                                Next
                            End If
                        Next
                    Next
                Next
            Next
        Next
        With FormTZ
            .rtx_1_Sonstiges.ReadOnly = b_Funk
            .lbx_Bestand1.Enabled = Not b_Funk
            .cbx_11_Best.Enabled = Not b_Funk
        End With
    End Sub 'Mask_TZ_Zeilen()

    ''' <summary>
    ''' Val stops at the first non-numeric character: "12a" gives 12 and "ab" gives 0. An i_Len of 1
    ''' pads to two digits and 2 pads to four; any other value returns Nothing. Longer numbers are
    ''' not cut, so 123 with i_Len 1 stays "123".
    ''' </summary>
    Public Shared Function Datum_Format(ByRef hx As String, ByRef i_Len As Integer) As Object
        Dim i_x As Integer

        If hx = "" Then
            ' Because hx is ByRef, an empty argument becomes "0" in the caller as well. When a
            ' TextBox.Text is passed, the copy-back writes "0" into the box, and the caller then
            ' overwrites it with the returned text.
            hx = 0
        End If
        i_x = Val(hx)
        Dim str_lx As String = Nothing
        If i_Len = 1 Then
            str_lx = i_x.ToString("00")
        End If
        If i_Len = 2 Then
            str_lx = i_x.ToString("0000")
        End If
        Return (str_lx)
    End Function

#End Region 'Mask TZ bearbeiten
End Class
