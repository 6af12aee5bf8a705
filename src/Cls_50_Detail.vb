''' <summary>
''' Turns the from/to ("von"/"bis") pairs of text boxes on FormTZ into a SQL where clause and
''' publishes it through shared fields of Cls_00_Def. Filter_Field_Index numbers the tab order of
''' those boxes. Filter_Plausi checks that something was entered and that no pair is reversed, and
''' reports the result in int_Merk_Plausi. Filter_Where builds the clause from the same boxes into
''' str_Where1, and Filter_BKZ_Where builds a single-key clause there instead. Filter_Where never
''' reads int_Merk_Plausi, so a caller that wants checked input must run Filter_Plausi first and
''' test the flag. The two private helpers prepare values for the clause.
''' </summary>
Class Cls_50_Detail
#Region "Filterung und Aufbereitung Records"
    ''' <summary>
    ''' Gives the filter boxes consecutive TabIndex values so that Tab moves through each pair from
    ''' von to bis and then to the next pair. The R1 and R2 date blocks take part only when their
    ''' mask switch is on.
    ''' </summary>
    Public Shared Sub Filter_Field_Index()
        ' Each assignment increments first, so the first box gets 1 and no number is skipped.
        Dim ptr_int_Index As Integer = 0

        With FormTZ
            ' The 28 boxes up to tx_4_SOrt_bis always receive 1 through 28, in the same order that
            ' Filter_Plausi and Filter_Where use.
            ptr_int_Index += 1 : .tx_4_Name_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Name_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GebName_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GebName_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_NameZ_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_NameZ_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Vorname_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Vorname_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Titel_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Titel_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Beruf_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Beruf_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_TT_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_TT_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_MM_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_MM_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_JJ_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GDat_JJ_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GOrt_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_GOrt_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_TT_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_TT_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_MM_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_MM_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_JJ_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SDat_JJ_bis.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SOrt_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_SOrt_bis.TabIndex = ptr_int_Index
            ' The R1 boxes get 29 to 34 only when int_Msk_Merk(1) is 1. When the switch is off,
            ' they keep whatever TabIndex they had before, and the following boxes carry on
            ' without a gap.
            If Cls_00_Def.int_Msk_Merk(1) = 1 Then
                ptr_int_Index += 1 : .tx_4_R1Dat_TT_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R1Dat_TT_bis.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R1Dat_MM_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R1Dat_MM_bis.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R1Dat_JJ_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R1Dat_JJ_bis.TabIndex = ptr_int_Index
            End If
            ' The R2 boxes follow the same rule using int_Msk_Merk(2). With both switches on they
            ' get 35 to 40; with only R2 on they get 29 to 34.
            If Cls_00_Def.int_Msk_Merk(2) = 1 Then
                ptr_int_Index += 1 : .tx_4_R2Dat_TT_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R2Dat_TT_bis.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R2Dat_MM_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R2Dat_MM_bis.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R2Dat_JJ_von.TabIndex = ptr_int_Index
                ptr_int_Index += 1 : .tx_4_R2Dat_JJ_bis.TabIndex = ptr_int_Index
            End If
            ' The print range always comes last. It gets 29/30 with neither R block, 35/36 with
            ' one block, and 41/42 with both.
            ptr_int_Index += 1 : .tx_4_Druck_von.TabIndex = ptr_int_Index
            ptr_int_Index += 1 : .tx_4_Druck_bis.TabIndex = ptr_int_Index
        End With
    End Sub
    ''' <summary>
    ''' Checks the filter boxes before a search. When nothing is filled in, it shows a message box.
    ''' It stops at the first pair whose von is greater than its bis, writes that pair's message
    ''' into lbl_4_Plausi, moves focus to the pair's von box and sets int_Merk_Plausi to 1.
    ''' </summary>
    Public Shared Sub Filter_Plausi()
        ' Counts the non-empty boxes. Only whether the count is zero matters.
        Dim ptr_int_Eing As Integer = 0

        With FormTZ
            ' A string compared with "" using > is true for any non-empty text, so a single space
            ' counts as input here.
            If .tx_4_Name_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Name_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GebName_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GebName_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_NameZ_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_NameZ_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Vorname_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Vorname_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Titel_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Titel_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Beruf_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Beruf_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_TT_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_TT_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_MM_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_MM_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_JJ_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GDat_JJ_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GOrt_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_GOrt_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_TT_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_TT_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_MM_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_MM_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_JJ_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SDat_JJ_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SOrt_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_SOrt_bis.Text > "" Then ptr_int_Eing += 1
            ' The R1 and R2 boxes are counted whatever int_Msk_Merk holds, so text left in a
            ' hidden date box still counts as input.
            If .tx_4_R1Dat_TT_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R1Dat_TT_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R1Dat_MM_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R1Dat_MM_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R1Dat_JJ_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R1Dat_JJ_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_TT_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_TT_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_MM_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_MM_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_JJ_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_R2Dat_JJ_bis.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Druck_von.Text > "" Then ptr_int_Eing += 1
            If .tx_4_Druck_bis.Text > "" Then ptr_int_Eing += 1
        End With

        ' This return happens before int_Merk_Plausi is assigned, so a caller that reads the flag
        ' afterwards sees the value left over from earlier.
        If ptr_int_Eing = 0 Then
            MsgBox("Keine Eingaben erfolgt !", vbOKOnly + vbInformation)
            Exit Sub
        End If

        ' Starts at 0 and stays 0 only if every pair below passes.
        Cls_00_Def.int_Merk_Plausi = 0
        With FormTZ

            ' A pair is checked only when its bis box has text. An empty von compares as "" and is
            ' never greater, so "bis only" passes. Text pairs use Visual Basic string comparison,
            ' so the result depends on the project's Option Compare setting. For example, von
            ' "Meyer" with bis "Maier" fails.
            If .tx_4_Name_bis.Text <> "" Then
                If .tx_4_Name_von.Text > .tx_4_Name_bis.Text Then
                    .lbl_4_Plausi.Text = "Name-bis ist kleiner als Name-von"
                    ' The first failing pair wins. Its von box gets focus, and pairs further down
                    ' are not checked until this one is corrected.
                    .tx_4_Name_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_GebName_bis.Text <> "" Then
                If .tx_4_GebName_von.Text > .tx_4_GebName_bis.Text Then
                    .lbl_4_Plausi.Text = "GebName-bis ist kleiner als GebName-von"
                    .tx_4_GebName_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_NameZ_bis.Text <> "" Then
                If .tx_4_NameZ_von.Text > .tx_4_NameZ_bis.Text Then
                    .lbl_4_Plausi.Text = "Namenszusatz-bis ist kleiner als Namenszusatz-von"
                    .tx_4_NameZ_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_Vorname_bis.Text <> "" Then
                If .tx_4_Vorname_von.Text > .tx_4_Vorname_bis.Text Then
                    .lbl_4_Plausi.Text = "Vorname-bis ist kleiner als Vorname-von"
                    .tx_4_Vorname_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_Titel_bis.Text <> "" Then
                If .tx_4_Titel_von.Text > .tx_4_Titel_bis.Text Then
                    .lbl_4_Plausi.Text = "Titel-bis ist kleiner als Titel-von"
                    .tx_4_Titel_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_Beruf_bis.Text <> "" Then
                If .tx_4_Beruf_von.Text > .tx_4_Beruf_bis.Text Then
                    .lbl_4_Plausi.Text = "Beruf-bis ist kleiner als Beruf-von"
                    .tx_4_Beruf_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            ' Day, month and year parts are compared through Val, not as strings. With von "5" and
            ' bis "12", the string test would fail because "5" > "12", but Val gives 5 > 12 false
            ' and the pair passes. Text that does not start with a number counts as 0.
            If .tx_4_GDat_TT_bis.Text <> "" Then
                If Val(.tx_4_GDat_TT_von.Text) > Val(.tx_4_GDat_TT_bis.Text) Then
                    .lbl_4_Plausi.Text = "GDat_TT-bis ist kleiner als GDat_TT-von"
                    .tx_4_GDat_TT_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_GDat_MM_bis.Text <> "" Then
                If Val(.tx_4_GDat_MM_von.Text) > Val(.tx_4_GDat_MM_bis.Text) Then
                    .lbl_4_Plausi.Text = "GDat_MM-bis ist kleiner als GDat_MM-von"
                    .tx_4_GDat_MM_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            ' As an example, von "1950" with bis "1900" fails because 1950 > 1900, and focus goes
            ' to tx_4_GDat_JJ_von.
            If .tx_4_GDat_JJ_bis.Text <> "" Then
                If Val(.tx_4_GDat_JJ_von.Text) > Val(.tx_4_GDat_JJ_bis.Text) Then
                    .lbl_4_Plausi.Text = "GDat_JJ-bis ist kleiner als GDat_JJ-von"
                    .tx_4_GDat_JJ_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            ' Place names are compared as text. In Filter_Where, a von-only place becomes a LIKE
            ' search, so the order of the two values only matters for the range form.
            If .tx_4_GOrt_bis.Text <> "" Then
                If .tx_4_GOrt_von.Text > .tx_4_GOrt_bis.Text Then
                    .lbl_4_Plausi.Text = "GOrt-bis ist kleiner als GOrt-von"
                    .tx_4_GOrt_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_SDat_TT_bis.Text <> "" Then
                If Val(.tx_4_SDat_TT_von.Text) > Val(.tx_4_SDat_TT_bis.Text) Then
                    .lbl_4_Plausi.Text = "SDat_TT-bis ist kleiner als SDat_TT-von"
                    .tx_4_SDat_TT_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_SDat_MM_bis.Text <> "" Then
                If Val(.tx_4_SDat_MM_von.Text) > Val(.tx_4_SDat_MM_bis.Text) Then
                    .lbl_4_Plausi.Text = "SDat_MM-bis ist kleiner als SDat_MM-von"
                    .tx_4_SDat_MM_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_SDat_JJ_bis.Text <> "" Then
                If Val(.tx_4_SDat_JJ_von.Text) > Val(.tx_4_SDat_JJ_bis.Text) Then
                    .lbl_4_Plausi.Text = "SDat_JJ-bis ist kleiner als SDat_JJ-von"
                    .tx_4_SDat_JJ_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_SOrt_bis.Text <> "" Then
                If .tx_4_SOrt_von.Text > .tx_4_SOrt_bis.Text Then
                    .lbl_4_Plausi.Text = "SOrt-bis ist kleiner als SOrt-von"
                    .tx_4_SOrt_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            ' The R1 and R2 pairs are checked even when their block is switched off in the mask,
            ' so a reversed pair in a hidden box still fails the check.
            If .tx_4_R1Dat_TT_bis.Text <> "" Then
                If Val(.tx_4_R1Dat_TT_von.Text) > Val(.tx_4_R1Dat_TT_bis.Text) Then
                    .lbl_4_Plausi.Text = "R1Dat_TT-bis ist kleiner als R1Dat_TT-von"
                    .tx_4_R1Dat_TT_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_R1Dat_MM_bis.Text <> "" Then
                If Val(.tx_4_R1Dat_MM_von.Text) > Val(.tx_4_R1Dat_MM_bis.Text) Then
                    .lbl_4_Plausi.Text = "R1Dat_MM-bis ist kleiner als R1Dat_MM-von"
                    .tx_4_R1Dat_MM_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_R1Dat_JJ_bis.Text <> "" Then
                If Val(.tx_4_R1Dat_JJ_von.Text) > Val(.tx_4_R1Dat_JJ_bis.Text) Then
                    .lbl_4_Plausi.Text = "R1Dat_JJ-bis ist kleiner als R1Dat_JJ-von"
                    .tx_4_R1Dat_JJ_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_R2Dat_TT_bis.Text <> "" Then
                If Val(.tx_4_R2Dat_TT_von.Text) > Val(.tx_4_R2Dat_TT_bis.Text) Then
                    .lbl_4_Plausi.Text = "R2Dat_TT-bis ist kleiner als R2Dat_TT-von"
                    .tx_4_R2Dat_TT_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_R2Dat_MM_bis.Text <> "" Then
                If Val(.tx_4_R2Dat_MM_von.Text) > Val(.tx_4_R2Dat_MM_bis.Text) Then
                    .lbl_4_Plausi.Text = "R2Dat_MM-bis ist kleiner als R2Dat_MM-von"
                    .tx_4_R2Dat_MM_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            If .tx_4_R2Dat_JJ_bis.Text <> "" Then
                If Val(.tx_4_R2Dat_JJ_von.Text) > Val(.tx_4_R2Dat_JJ_bis.Text) Then
                    .lbl_4_Plausi.Text = "R2Dat_JJ-bis ist kleiner als R2Dat_JJ-von"
                    .tx_4_R2Dat_JJ_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

            ' The print range is compared as text, matching the quoted text range that
            ' Filter_Where builds for t4_Druckhaus.
            If .tx_4_Druck_bis.Text <> "" Then
                If .tx_4_Druck_von.Text > .tx_4_Druck_bis.Text Then
                    .lbl_4_Plausi.Text = "Druck-bis ist kleiner als Druck-von"
                    .tx_4_Druck_von.Focus()
                    Cls_00_Def.int_Merk_Plausi = 1
                    Exit Sub
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Builds the where clause from the filter boxes in a fixed order. A pair adds a condition only
    ''' when its von box has text: a &gt;= / &lt;= range if bis is also filled, otherwise an
    ''' equality (LIKE for the two place fields). A bis without a von is ignored. Conditions are
    ''' joined with " and ".
    ''' </summary>
    Public Shared Sub Filter_Where()
        ' The number of conditions added so far. A value above 0 decides whether " and " goes
        ' before the next condition, and whether the clause is kept at the end.
        Dim ptr_Filter_num As Integer = 0

        ' str_Filter is the work buffer. Its leading and trailing spaces let it be joined directly
        ' to the text before it and to the first condition.
        Cls_00_Def.str_Filter = " where "
        Cls_00_Def.int_Merk_Where = 0
        Cls_00_Def.str_Where1 = ""
        ' str_Search2 and str_Order are emptied here even though this method never fills them, so
        ' any code that sets them has to run after Filter_Where.
        Cls_00_Def.str_Search2 = ""
        Cls_00_Def.str_Order = ""

        Dim ptr_Anf As String = ""
        Dim ptr_Ende As String = ""

        With FormTZ
            ptr_Anf = "" : ptr_Ende = ""
            ' The name block is always the first possible condition and ptr_Filter_num is still 0
            ' here, so it needs no " and " in front of it.
            If .tx_4_Name_von.Text <> "" Then
                ' Both name bounds pass through Cls_09_Koeln.KoelnKonvert and are compared with
                ' the t4_Name_Search_1 column, not with the typed text. The range and equality
                ' tests therefore work on whatever form that conversion produces.
                ptr_Anf = Cls_09_Koeln.KoelnKonvert(.tx_4_Name_von.Text).ToString()
                If .tx_4_Name_bis.Text <> "" Then
                    ptr_Ende = Cls_09_Koeln.KoelnKonvert(.tx_4_Name_bis.Text).ToString()
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Name_Search_1 >= '" + ptr_Anf + "'" + " and " + "t4_Name_Search_1 <= '" + ptr_Ende + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Name_Search_1 = '" + ptr_Anf + "'"
                End If
                ptr_Filter_num += 1
            End If
            ptr_Anf = "" : ptr_Ende = ""

            ' Birth names go through the same conversion and are compared with
            ' t4_GebName_Search_3.
            If .tx_4_GebName_von.Text <> "" Then
                ptr_Anf = Cls_09_Koeln.KoelnKonvert(.tx_4_GebName_von.Text).ToString()
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_GebName_bis.Text <> "" Then
                    ptr_Ende = Cls_09_Koeln.KoelnKonvert(.tx_4_GebName_bis.Text).ToString()
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GebName_Search_3 >= '" + ptr_Anf + "'" + " and " + "t4_GebName_Search_3 <= '" + ptr_Ende + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GebName_Search_3 = '" + ptr_Anf + "'"
                End If
                ptr_Filter_num += 1
            End If

            ptr_Anf = "" : ptr_Ende = ""
            ' The name suffix also goes through KoelnKonvert and is compared with
            ' t4_NameZ_Search_2.
            If .tx_4_NameZ_von.Text <> "" Then
                ptr_Anf = Cls_09_Koeln.KoelnKonvert(.tx_4_NameZ_von.Text).ToString()
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_NameZ_bis.Text <> "" Then
                    ptr_Ende = Cls_09_Koeln.KoelnKonvert(.tx_4_NameZ_bis.Text).ToString()
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_NameZ_Search_2 >= '" + ptr_Anf + "'" + " and " + "t4_NameZ_Search_2 <= '" + ptr_Ende + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_NameZ_Search_2 = '" + ptr_Anf + "'"
                End If
                ptr_Filter_num += 1
            End If

            ' From here on, text values are compared as typed, after Filter_Sql_Text has doubled
            ' any single quote. Von "Anna" alone gives t4_Vorname = 'Anna'.
            If .tx_4_Vorname_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_Vorname_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Vorname >= '" + Filter_Sql_Text(.tx_4_Vorname_von.Text) + "'" + " and " + "t4_Vorname <= '" + Filter_Sql_Text(.tx_4_Vorname_bis.Text) + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Vorname = '" + Filter_Sql_Text(.tx_4_Vorname_von.Text) + "'"
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_Titel_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_Titel_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Titel >= '" + Filter_Sql_Text(.tx_4_Titel_von.Text) + "'" + " and " + "t4_Titel <= '" + Filter_Sql_Text(.tx_4_Titel_bis.Text) + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Titel = '" + Filter_Sql_Text(.tx_4_Titel_von.Text) + "'"
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_Beruf_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_Beruf_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Beruf >= '" + Filter_Sql_Text(.tx_4_Beruf_von.Text) + "'" + " and " + "t4_Beruf <= '" + Filter_Sql_Text(.tx_4_Beruf_bis.Text) + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Beruf = '" + Filter_Sql_Text(.tx_4_Beruf_von.Text) + "'"
                End If
                ptr_Filter_num += 1
            End If

            ' Date parts are inserted unquoted through Filter_Sql_Zahl. Von "1" with bis "15"
            ' gives t4_GDat_TT >= 1 and t4_GDat_TT <= 15. Text that is not a number becomes 0, so
            ' a day of "x" searches for t4_GDat_TT = 0.
            If .tx_4_GDat_TT_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_GDat_TT_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_TT >= " + Filter_Sql_Zahl(.tx_4_GDat_TT_von.Text) + " and " + "t4_GDat_TT <= " + Filter_Sql_Zahl(.tx_4_GDat_TT_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_TT = " + Filter_Sql_Zahl(.tx_4_GDat_TT_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_GDat_MM_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_GDat_MM_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_MM >= " + Filter_Sql_Zahl(.tx_4_GDat_MM_von.Text) + " and " + "t4_GDat_MM <= " + Filter_Sql_Zahl(.tx_4_GDat_MM_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_MM = " + Filter_Sql_Zahl(.tx_4_GDat_MM_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_GDat_JJ_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_GDat_JJ_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_JJ >= " + Filter_Sql_Zahl(.tx_4_GDat_JJ_von.Text) + " and " + "t4_GDat_JJ <= " + Filter_Sql_Zahl(.tx_4_GDat_JJ_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GDat_JJ = " + Filter_Sql_Zahl(.tx_4_GDat_JJ_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            ' A place range becomes two ranges joined by OR in one pair of brackets. The second
            ' range compares against the bounds wrapped in literal parentheses, so a stored value
            ' such as "(A)" also matches von "A". Because AND binds tighter than OR in SQL, this
            ' reads as (range 1) OR (range 2).
            If .tx_4_GOrt_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_GOrt_bis.Text <> "" Then
                    ' This opening bracket is closed only at the end of the next line, after the
                    ' second range.
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "(t4_GebOrt >= '" + Filter_Sql_Text(.tx_4_GOrt_von.Text) + "'" + " and " + "t4_GebOrt <= '" + Filter_Sql_Text(.tx_4_GOrt_bis.Text) + "'"
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " or t4_GebOrt >= '(" + Filter_Sql_Text(.tx_4_GOrt_von.Text) + ")'" + " and " + "t4_GebOrt <= '(" + Filter_Sql_Text(.tx_4_GOrt_bis.Text) + ")')"
                Else
                    ' A place without a bis is matched anywhere inside t4_GebOrt. For example, "
                    ' Ulm " is trimmed and becomes like '%Ulm%'. Only this single-value form
                    ' trims; the range form uses the text as typed.
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_GebOrt like '%" + Filter_Sql_Text(.tx_4_GOrt_von.Text.Trim()) + "%'"
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_SDat_TT_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_SDat_TT_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_TT >= " + Filter_Sql_Zahl(.tx_4_SDat_TT_von.Text) + " and " + "t4_SDat_TT <= " + Filter_Sql_Zahl(.tx_4_SDat_TT_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_TT = " + Filter_Sql_Zahl(.tx_4_SDat_TT_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_SDat_MM_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_SDat_MM_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_MM >= " + Filter_Sql_Zahl(.tx_4_SDat_MM_von.Text) + " and " + "t4_SDat_MM <= " + Filter_Sql_Zahl(.tx_4_SDat_MM_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_MM = " + Filter_Sql_Zahl(.tx_4_SDat_MM_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_SDat_JJ_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_SDat_JJ_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_JJ >= " + Filter_Sql_Zahl(.tx_4_SDat_JJ_von.Text) + " and " + "t4_SDat_JJ <= " + Filter_Sql_Zahl(.tx_4_SDat_JJ_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SDat_JJ = " + Filter_Sql_Zahl(.tx_4_SDat_JJ_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            ' The place of death follows exactly the same two-range and LIKE pattern as the
            ' birthplace, on t4_SterbOrt.
            If .tx_4_SOrt_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_SOrt_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "(t4_SterbOrt >= '" + Filter_Sql_Text(.tx_4_SOrt_von.Text) + "'" + " and " + "t4_SterbOrt <= '" + Filter_Sql_Text(.tx_4_SOrt_bis.Text) + "'"
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " or t4_SterbOrt >= '(" + Filter_Sql_Text(.tx_4_SOrt_von.Text) + ")'" + " and " + "t4_SterbOrt <= '(" + Filter_Sql_Text(.tx_4_SOrt_bis.Text) + ")')"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_SterbOrt like '%" + Filter_Sql_Text(.tx_4_SOrt_von.Text.Trim()) + "%'"
                End If
                ptr_Filter_num += 1
            End If

            ' Only the box text is tested here, not int_Msk_Merk, so the R1 and R2 conditions are
            ' added whenever those boxes contain text.
            If .tx_4_R1Dat_TT_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R1Dat_TT_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_TT >= " + Filter_Sql_Zahl(.tx_4_R1Dat_TT_von.Text) + " and " + "t4_R1Dat_TT <= " + Filter_Sql_Zahl(.tx_4_R1Dat_TT_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_TT = " + Filter_Sql_Zahl(.tx_4_R1Dat_TT_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_R1Dat_MM_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R1Dat_MM_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_MM >= " + Filter_Sql_Zahl(.tx_4_R1Dat_MM_von.Text) + " and " + "t4_R1Dat_MM <= " + Filter_Sql_Zahl(.tx_4_R1Dat_MM_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_MM = " + Filter_Sql_Zahl(.tx_4_R1Dat_MM_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_R1Dat_JJ_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R1Dat_JJ_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_JJ >= " + Filter_Sql_Zahl(.tx_4_R1Dat_JJ_von.Text) + " and " + "t4_R1Dat_JJ <= " + Filter_Sql_Zahl(.tx_4_R1Dat_JJ_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R1Dat_JJ = " + Filter_Sql_Zahl(.tx_4_R1Dat_JJ_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_R2Dat_TT_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R2Dat_TT_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_TT >= " + Filter_Sql_Zahl(.tx_4_R2Dat_TT_von.Text) + " and " + "t4_R2Dat_TT <= " + Filter_Sql_Zahl(.tx_4_R2Dat_TT_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_TT = " + Filter_Sql_Zahl(.tx_4_R2Dat_TT_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_R2Dat_MM_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R2Dat_MM_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_MM >= " + Filter_Sql_Zahl(.tx_4_R2Dat_MM_von.Text) + " and " + "t4_R2Dat_MM <= " + Filter_Sql_Zahl(.tx_4_R2Dat_MM_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_MM = " + Filter_Sql_Zahl(.tx_4_R2Dat_MM_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            If .tx_4_R2Dat_JJ_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_R2Dat_JJ_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_JJ >= " + Filter_Sql_Zahl(.tx_4_R2Dat_JJ_von.Text) + " and " + "t4_R2Dat_JJ <= " + Filter_Sql_Zahl(.tx_4_R2Dat_JJ_bis.Text)
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_R2Dat_JJ = " + Filter_Sql_Zahl(.tx_4_R2Dat_JJ_von.Text)
                End If
                ptr_Filter_num += 1
            End If

            ' The print range is the last condition and is quoted text, like the first-name, title
            ' and occupation fields.
            If .tx_4_Druck_von.Text <> "" Then
                If ptr_Filter_num > 0 Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + " and "
                End If
                If .tx_4_Druck_bis.Text <> "" Then
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Druckhaus >= '" + Filter_Sql_Text(.tx_4_Druck_von.Text) + "'" + " and " + "t4_Druckhaus <= '" + Filter_Sql_Text(.tx_4_Druck_bis.Text) + "'"
                Else
                    Cls_00_Def.str_Filter = Cls_00_Def.str_Filter + "t4_Druckhaus = '" + Filter_Sql_Text(.tx_4_Druck_von.Text) + "'"
                End If
                ptr_Filter_num += 1
            End If
        End With
        ' int_Merk_Where turns 1 only after str_Where1 holds the finished clause. It stays 0 while
        ' the clause is being built. Without a condition there is no where clause.
        If ptr_Filter_num = 0 Then Cls_00_Def.str_Filter = ""
        ' For example, von "Anna" in the first-name box plus a birth-year range from 1900 to 1950
        ' gives " where t4_Vorname = 'Anna' and t4_GDat_JJ >= 1900 and t4_GDat_JJ <= 1950".
        Cls_00_Def.str_Where1 = Cls_00_Def.str_Filter
        ' This is set to 1 even when the clause is empty, so the flag only shows that building has
        ' finished, not that a filter exists.
        Cls_00_Def.int_Merk_Where = 1
    End Sub
    ''' <summary>
    ''' Replaces any field filter with one condition on r4_FK_b4 equal to int_BKZ_ID. The value goes in
    ''' unquoted as its ToString text. str_Search2 and str_Order are left as they are.
    ''' </summary>
    Public Shared Sub Filter_BKZ_Where()
        Cls_00_Def.str_Filter = " where "
        Cls_00_Def.int_Merk_Where = 0
        Cls_00_Def.str_Where1 = ""

        ' The ampersand concatenation turns the value into text. For example, an ID of 42 gives "
        ' where r4_FK_b4 = 42".
        Cls_00_Def.str_Filter = Cls_00_Def.str_Filter & "r4_FK_b4 = " & Cls_00_Def.int_BKZ_ID.ToString()

        ' As in Filter_Where, the flag is set only after str_Where1 holds the finished text.
        Cls_00_Def.str_Where1 = Cls_00_Def.str_Filter
        Cls_00_Def.int_Merk_Where = 1
    End Sub
    ''' <summary>
    ''' Doubles every single quote so that the value stays inside its SQL string literal. For
    ''' example, O'Neil becomes O''Neil. No other character is changed, and the caller adds the
    ''' surrounding quotes.
    ''' </summary>
    Private Shared Function Filter_Sql_Text(ByVal ptr_Wert As String) As String
        Return ptr_Wert.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Val reads the leading number and ignores the rest, and gives 0 for empty or non-numeric
    ''' text. For example, "12abc" becomes 12 and "" becomes 0. InvariantCulture makes a fraction
    ''' print with a point, so "3.5" gives 3.5 even under a culture that uses a comma, which keeps
    ''' the SQL number readable.
    ''' </summary>
    Private Shared Function Filter_Sql_Zahl(ByVal ptr_Wert As String) As String
        Return Val(ptr_Wert).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region
End Class
