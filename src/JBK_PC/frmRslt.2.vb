' Drives the result form's controls. The four toolbar buttons act as a mutually exclusive selector
' that shows one of the four Tab_gm pages, with ToolBL remembering which button is active. Combo
' boxes are filled in one of two ways. The first is numbered support-point and span entries, whose
' list positions are mapped to section indices in KHN.CmbNz and counted in KHN.CmbG1. The second
' is thirteen TKK values. Result tables get the row labels of one of four check layouts, are sized
' to fit their headers, rows and columns, and are locked read-only.
Namespace JBK_PC
Partial Class frmRslt
    Inherits System.Windows.Forms.Form


#Region "     工業具按扭"
    ''' <summary>
    ''' Acts on a newly checked button only while its ToolBL flag is still False; that page is then
    ''' shown and every other button and flag is cleared. Clicking the active button unchecks it,
    ''' which the ElseIf branch reverts, so the showing page cannot be switched off by its own
    ''' button.
    ''' </summary>
    Private Sub Set_Tool_Bt_Click(ByVal Index As Integer)
        Dim i As Integer
        If ToolBt(Index).Checked = True And ToolBt(Index).Checked = Not ToolBL(Index) Then
            ToolBL(Index) = True

            ' All four pages are hidden and disabled first, the target included, so only the one
            ' re-enabled after the loop stays visible.
            For i = 0 To 3
                Tab_gm(i).Enabled = False
                Tab_gm(i).Visible = False
                If Index <> i Then
                    ToolBL(i) = False
                    ToolBt(i).Checked = False
                End If
            Next
            Tab_gm(Index).Enabled = True
            Tab_gm(Index).Visible = True
            Tab_gm(Index).Focus()

        ElseIf ToolBt(Index).Checked = False And ToolBL(Index) = True Then
            ToolBt(Index).Checked = True
        End If
    End Sub

#End Region

#Region "    コンボボックスの変更Genk"

    ''' <summary>
    ''' Rebuilds combo Index as support-point entries numbered 1..m_in(0), followed by span entries
    ''' numbered 1..m_in(1). KHN.CmbNz(k) holds the combined section index for list position k, and
    ''' KHN.CmbG1(Index) ends as the item count. Example: m_in(0)=2 and m_in(1)=3 give five items,
    ''' CmbNz = 0,1,2,3,4 and CmbG1(Index)=5.
    ''' </summary>
    Private Sub Set_Cmb_Genk_Uk(ByVal Index As Integer)
        Dim i As Integer
        Cmb_Genk(Index).Items.Clear()
        KHN.CmbG1(Index) = 0
        For i = 0 To KHN.m_in(0) - 1
            Cmb_Genk(Index).Items.Add("支点部" & i + 1)
            ' ReDim Preserve grows CmbNz so its upper bound equals the position being written.
            ' CmbNz is one array shared by every combo and is rewritten from position 0 on each
            ' call.
            ReDim Preserve KHN.CmbNz(KHN.CmbG1(Index))
            KHN.CmbNz(KHN.CmbG1(Index)) = i
            KHN.CmbG1(Index) += 1
        Next

        For i = 0 To KHN.m_in(1) - 1
            Cmb_Genk(Index).Items.Add("支間部" & i + 1)

            ReDim Preserve KHN.CmbNz(KHN.CmbG1(Index))
            ' Span entries are offset by the support-point count so their indices continue after
            ' the supports.
            KHN.CmbNz(KHN.CmbG1(Index)) = i + KHN.m_in(0)
            KHN.CmbG1(Index) += 1
        Next
        ' Needs at least one support or span entry, since setting SelectedIndex to 0 on an empty
        ' list raises ArgumentOutOfRangeException.
        Cmb_Genk(Index).SelectedIndex = 0
    End Sub

#End Region

#Region "    コンボボックスの変更Glst"
    ''' <summary>
    ''' Fills combo Index with the thirteen values TKK(0) to TKK(12), formatted through ValToStr.
    ''' Combos 2, 3 and 6 also get a blank fourteenth entry after the values.
    ''' </summary>
    Private Sub Set_Cmb_Glst(ByVal Index As Integer)
        Dim i As Integer
        Cmb_Glst(Index).Items.Clear()

        For i = 0 To 12
            Cmb_Glst(Index).Items.Add(ValToStr(TKK(i), "#0", 4))
        Next

        If Index = 2 Or Index = 3 Or Index = 6 Then
            Cmb_Glst(Index).Items.Add("")
        End If
    End Sub
#End Region

#Region "   I検討結果リストの表フォーマット設定"
    ''' <summary>
    ''' Lays out a result table with upper and lower columns for check type Index: 0 uses 16 rows, 1
    ''' and 2 use 20, and 3 uses 15. Any other Index leaves rows and headers as they were, and the
    ''' grid is only resized and locked.
    ''' </summary>
    Private Sub Set_Grid_Genk_Uk(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim i As Integer, j As Integer
        Dim Width_G As Single, Height_G As Single
        '列サイズの合計
        Select Case Index
            Case 0
                Grid.Set_GridofRowCount_TxtAll(2)
                Grid.RowCount = 16
                Grid.Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                Grid.Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                Grid.Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                Grid.Rows(3).HeaderCell.Value = "鉄筋径１ (mm)"
                Grid.Rows(4).HeaderCell.Value = "使用本数１(本)"
                Grid.Rows(5).HeaderCell.Value = "鉄筋径２ (mm)"
                Grid.Rows(6).HeaderCell.Value = "使用本数２(本)"
                Grid.Rows(7).HeaderCell.Value = "鉄筋径３ (mm)"
                Grid.Rows(8).HeaderCell.Value = "使用本数３(本)"
                Grid.Rows(9).HeaderCell.Value = "使用鉄筋量 As"
                Grid.Rows(10).HeaderCell.Value = "f'cd"
                Grid.Rows(11).HeaderCell.Value = "x (mm)"
                Grid.Rows(12).HeaderCell.Value = "鉄筋の合力Ts (kN)"
                Grid.Rows(13).HeaderCell.Value = "曲げ耐力 Mu (kN・m)"
                Grid.Rows(14).HeaderCell.Value = "γi・Md/Mu"
                Grid.Rows(15).HeaderCell.Value = "検討結果の照査"
                Grid.Columns(0).HeaderCell.Value = "上側"
                Grid.Columns(1).HeaderCell.Value = "下側"
            Case 1
                Grid.Set_GridofRowCount_TxtAll(2)
                Grid.RowCount = 20
                Grid.Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                Grid.Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                Grid.Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                Grid.Rows(3).HeaderCell.Value = "鉄筋径１ (mm)"
                Grid.Rows(4).HeaderCell.Value = "使用本数１(本)"
                Grid.Rows(5).HeaderCell.Value = "鉄筋径２ (mm)"
                Grid.Rows(6).HeaderCell.Value = "使用本数２(本)"
                Grid.Rows(7).HeaderCell.Value = "鉄筋径３ (mm)"
                Grid.Rows(8).HeaderCell.Value = "使用本数３(本)"
                Grid.Rows(9).HeaderCell.Value = "使用鉄筋量 As"
                Grid.Rows(10).HeaderCell.Value = "k1"
                Grid.Rows(11).HeaderCell.Value = "k2"
                Grid.Rows(12).HeaderCell.Value = "k3"
                Grid.Rows(13).HeaderCell.Value = "鉄筋比 pw"
                Grid.Rows(14).HeaderCell.Value = "中立軸位置 x"
                Grid.Rows(15).HeaderCell.Value = "σc"
                Grid.Rows(16).HeaderCell.Value = "増加応力度"
                Grid.Rows(17).HeaderCell.Value = "ひび割れ幅 W"
                Grid.Rows(18).HeaderCell.Value = "許容ひび割れ幅"
                Grid.Rows(19).HeaderCell.Value = "検討結果の照査"
                Grid.Columns(0).HeaderCell.Value = "上側"
                Grid.Columns(1).HeaderCell.Value = "下側"
            Case 2
                Grid.Set_GridofRowCount_TxtAll(2)
                Grid.RowCount = 20
                Grid.Rows(0).HeaderCell.Value = "設計用値 Vd (kN)"
                Grid.Rows(1).HeaderCell.Value = "鉄筋比 pw"
                Grid.Rows(2).HeaderCell.Value = "βd"
                Grid.Rows(3).HeaderCell.Value = "βp"
                Grid.Rows(4).HeaderCell.Value = "βn"
                Grid.Rows(5).HeaderCell.Value = "f'vcd"
                Grid.Rows(6).HeaderCell.Value = "f'wyd"
                Grid.Rows(7).HeaderCell.Value = "補強鉄筋径"
                Grid.Rows(8).HeaderCell.Value = "配置間隔"
                Grid.Rows(9).HeaderCell.Value = "Aw"
                Grid.Rows(10).HeaderCell.Value = "Z"
                Grid.Rows(11).HeaderCell.Value = "Vcd (kN)"
                Grid.Rows(12).HeaderCell.Value = "Vsd (kN)"
                Grid.Rows(13).HeaderCell.Value = "Vyd (kN)"
                Grid.Rows(14).HeaderCell.Value = "γi・Vd/Vyd"
                Grid.Rows(15).HeaderCell.Value = "検討結果の照査"
                ' Rows 16–19 form a second check in the same table, ending with its own verdict
                ' row, after the first check ends at row 15.
                Grid.Rows(16).HeaderCell.Value = "f'wcd"
                Grid.Rows(17).HeaderCell.Value = "Vwd (kN)"
                Grid.Rows(18).HeaderCell.Value = "γi・Vd/Vwd"
                Grid.Rows(19).HeaderCell.Value = "検討結果の照査"
                Grid.Columns(0).HeaderCell.Value = "上側"
                Grid.Columns(1).HeaderCell.Value = "下側"
            Case 3
                Grid.Set_GridofRowCount_TxtAll(2)
                Grid.RowCount = 15
                Grid.Rows(0).HeaderCell.Value = "設計用値 Vd (kN)"
                Grid.Rows(1).HeaderCell.Value = "βd"
                Grid.Rows(2).HeaderCell.Value = "βp"
                Grid.Rows(3).HeaderCell.Value = "βn"
                Grid.Rows(4).HeaderCell.Value = "f'vcd"
                Grid.Rows(5).HeaderCell.Value = "補強鉄筋径"
                Grid.Rows(6).HeaderCell.Value = "配置間隔"
                Grid.Rows(7).HeaderCell.Value = "Aw"
                Grid.Rows(8).HeaderCell.Value = "Z"
                Grid.Rows(9).HeaderCell.Value = "Vcd"
                Grid.Rows(10).HeaderCell.Value = "Vcd×0.7"
                Grid.Rows(11).HeaderCell.Value = "Vpd (kN)"
                Grid.Rows(12).HeaderCell.Value = "σwd"
                Grid.Rows(13).HeaderCell.Value = "σwdの制限値"
                Grid.Rows(14).HeaderCell.Value = "検討結果の照査"
                Grid.Columns(0).HeaderCell.Value = "上側"
                Grid.Columns(1).HeaderCell.Value = "下側"
        End Select

        Grid.RowHeadersWidth = 150
        Grid.ColumnHeadersHeight = 20

        Grid.Columns(0).Width = 80
        Grid.Columns(1).Width = 80

        ' Width is the row header width plus every column width, and height is the column header
        ' height plus every row height, each with 2 added. Example: with two columns, 150 + 80 +
        ' 80 + 2 = 312 wide.
        Width_G = Grid.RowHeadersWidth
        For j = 0 To Grid.ColumnCount - 1
            Width_G = Width_G + Grid.Columns(j).Width
        Next
        Height_G = Grid.ColumnHeadersHeight

        For i = 0 To Grid.Rows.Count - 1
            Height_G = Height_G + Grid.Rows(i).Height
        Next

        Grid.Width = CInt(Width_G + 2.0F)
        Grid.Height = CInt(Height_G + 2.0F)

        ' Every cell is made read-only and centred, so the table only displays values and cannot
        ' be edited.
        For i = 0 To Grid.Rows.Count - 1
            For j = 0 To Grid.Columns.Count - 1
                Grid.Rows(i).Cells(j).ReadOnly = True
                Grid.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
        Next
        ' Selecting cell (0,0) and then clearing both its cell and row selection leaves no cell
        ' highlighted. This needs at least one row and one column.
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub

#End Region

End Class
End Namespace
