''' <summary>
''' Shows the row at Cls_00_Def.int_Pos of Cls_00_Def.bsDataView on FormTZ. Mask_Bestand_Out first
''' blanks the three fields through Mask_BS_Clear, sets their read-only state through
''' Mask_BS_Zeilen, then calls Cls_04_Util.Zaehler before reading columns. Each non-null column is
''' copied into its control, and the short and long texts are also kept in vgl_Kurz and vgl_Lang.
''' All state lives in shared fields of Cls_00_Def, so int_Pos must index a valid row before the
''' call.
''' </summary>
Class Cls_20_View_Bestand

    Public Shared Sub Mask_Bestand_Out()
        Call Mask_BS_Clear()
        Call Mask_BS_Zeilen(Cls_00_Def.b_Wahr)

        With FormTZ
            Call Cls_04_Util.Zaehler()
            ' myNull is reused for each column; a null column leaves its control blank from
            ' Mask_BS_Clear, while Stat_ID is never cleared here and keeps its earlier text.
            Cls_00_Def.myNull = IsDBNull(Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Id"))
            If Not Cls_00_Def.myNull Then
                Cls_00_Def.str_ID = Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Id")
                .Stat_ID.Text = "ID: " & Cls_00_Def.str_ID
            End If
            Cls_00_Def.myNull = IsDBNull(Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_BestKz"))
            If Not Cls_00_Def.myNull Then
                Cls_00_Def.int_Text_Color = 0
                .tx_2_Kurz.Text = Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_BestKZ")
                Cls_00_Def.vgl_Kurz = .tx_2_Kurz.Text
                .tx_2_Kurz.BackColor = Cls_00_Def.col_Text(Cls_00_Def.int_Text_Color)
            End If

            Cls_00_Def.myNull = IsDBNull(Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Bezeichnung"))
            If Not Cls_00_Def.myNull Then
                Cls_00_Def.int_Text_Color = 0
                .tx_2_Lang.Text = Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Bezeichnung")
                Cls_00_Def.vgl_Lang = .tx_2_Lang.Text
                .tx_2_Lang.BackColor = Cls_00_Def.col_Text(Cls_00_Def.int_Text_Color)
            End If
            Cls_00_Def.myNull = IsDBNull(Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Anzahl"))
            If Not Cls_00_Def.myNull Then
                Cls_00_Def.int_Text_Color = 0
                .lbl_2_Anz2.Text = Cls_00_Def.bsDataView(Cls_00_Def.int_Pos).Item("b4_Anzahl")
                .lbl_2_Anz2.BackColor = Cls_00_Def.col_Text(Cls_00_Def.int_Text_Color)
            End If
        End With
    End Sub


    Public Shared Sub Mask_BS_Clear()
        With FormTZ
            .tx_2_Kurz.Text = ""
            .tx_2_Lang.Text = ""
            .lbl_2_Anz2.Text = ""
        End With
    End Sub
    ''' <summary>
    ''' One flag sets read-only on both text boxes and the grid together.
    ''' </summary>
    Public Shared Sub Mask_BS_Zeilen(ByVal b_Funk As Boolean)
        With FormTZ
            .tx_2_Kurz.ReadOnly = b_Funk
            .tx_2_Lang.ReadOnly = b_Funk
            .dgv_2_Bestand.ReadOnly = b_Funk
        End With
    End Sub
End Class
