Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports AEC_ERR
Imports AEC_DEBUG

Namespace JBK_PC
    Partial Public Class frmRTList
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Index 0 holds Tab_C000 and index 1 holds Tab_C001.
        ''' </summary>
        Private Tab_gmR() As TabControl
        ''' <summary>
        ''' Slot order matches the Index argument of Set_Grid_Rslt: 0 受梁, 1 連結部, 2 主桁部, 3 横桁.
        ''' </summary>
        Private GridofRslt() As AEC_GRID

#Region "///// ﾌｫｰﾑ起動時の処理 \\\\\"

        ''' <summary>
        ''' One handler serves the OK button on each of the four tab pages.
        ''' </summary>
        Private Sub Bt_OK000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_OK000.Click, Bt_OK001.Click, Bt_OK002.Click, Bt_OK003.Click        'OKボタン
            ' Closing the form raises FormClosing, which saves the form position into FILE_IO_RT
            ' and resets Dlg_RT_Flg to 0, so the OK buttons rely on that handler and need no
            ' cleanup of their own.
            Me.Close()
        End Sub

        ''' <summary>
        ''' Closes the form the same way as the OK buttons, so FormClosing again stores the position
        ''' and resets the dialog flag.
        ''' </summary>
        Private Sub Bt_Cancel000_Click(ByVal sender As Object, ByVal e As System.EventArgs)       'キャンセルボタン
            Me.Close()
        End Sub

        ''' <summary>
        ''' Called once from Load. It fills the two arrays, lays out all four grids, writes
        ''' pass/fail marks only into the grids of the tab control being shown, and recolours the
        ''' tab pages. It must run before any call to Set_Grid_Rslt(Index) or the data fillers,
        ''' because they read the GridofRslt slots that are only assigned here.
        ''' </summary>
        Private Sub Set_Control()
            ' The widest grid is the seven-column one at 482 pixels, so the 520-pixel form width
            ' leaves room for it plus the form frame.
            Me.Width = 520
            Me.Height = 333

            ' The bound in New TabControl(1) {} is the upper index, so this gives two slots, 0 and
            ' 1, not one.
            Tab_gmR = New TabControl(1) {}          'ファイル入出力タブ
            Tab_gmR(0) = Tab_C000
            Tab_gmR(1) = Tab_C001

            ' The upper bound of 3 gives four slots, one for each layout case in Set_Grid_Rslt.
            GridofRslt = New AEC_GRID(3) {}          'ファイル入出力グリッド
            GridofRslt(0) = GridofRTList000
            GridofRslt(1) = GridofRTList001
            GridofRslt(2) = GridofRTList002
            GridofRslt(3) = GridofRTList003

            ' All four grids get their layout and row counts from khn.m_in whichever tab control
            ' is shown, so m_in must suit every layout.
            For idx As Integer = 0 To GridofRslt.Length - 1
                ' The two-argument overload only sets up rows, columns, sizes and read-only state.
                ' It writes no pass/fail marks, so at this point every grid is laid out but empty.
                Call Set_Grid_Rslt(GridofRslt(idx), idx)
            Next
            '計算結果タブコントロール表示位置
            If FILE_IO_RT.VB_Ps = 0 Then
                Tab_C000.Visible = True
                Tab_C000.Enabled = True
                ' Both tab controls are moved to the form's top-left corner, so whichever one is
                ' shown takes the same place. The hidden one is also disabled, so it cannot take
                ' focus.
                Tab_C000.Left = 0
                Tab_C000.Top = 0
                Tab_C001.Visible = False
                Tab_C001.Enabled = False
                ' The one-argument overload sends index 0 to Set_Grid_Rslt_Data_Uk.
                Call Set_Grid_Rslt(0)
            Else
                Tab_C001.Visible = True
                Tab_C001.Enabled = True
                Tab_C001.Left = 0
                Tab_C001.Top = 0
                Tab_C000.Visible = False
                Tab_C000.Enabled = False
                ' Indexes 1 to 3 all go to Set_Grid_Rslt_Data_SY, which picks the data source by
                ' index.
                Call Set_Grid_Rslt(1)
                Call Set_Grid_Rslt(2)
                Call Set_Grid_Rslt(3)
            End If

            ' The designer sets UseVisualStyleBackColor to True, which paints the themed
            ' background over BackColor. Turning it off lets the pages take the form's colour.
            For I As Integer = 0 To Tab_gmR.Length - 1
                ' TabCount is read per control, so a page added to either tab control in the
                ' designer is recoloured without changing this loop.
                For J As Integer = 0 To Tab_gmR(I).TabCount - 1
                    Tab_gmR(I).TabPages(J).UseVisualStyleBackColor = False
                    Tab_gmR(I).TabPages(J).BackColor = Me.BackColor
                Next
            Next
        End Sub

        ''' <summary>
        ''' Lays out one grid: column count, row count and row labels, all taken from khn.m_in. It
        ''' then fixes the header sizes, sets every column to 51 pixels, sizes the grid to show ten
        ''' rows, makes all cells read-only and centred, and clears the selection. It writes no
        ''' result values; the data fillers later write into the cells set up here.
        ''' </summary>
        Private Sub Set_Grid_Rslt(ByVal Grid As AEC_GRID, ByVal Index As Integer)
            Dim wdSize As Single
            Dim hgSize As Single
            ' rn(0) is left and rn(1) is right, picked by (idx + 1) Mod 2.
            Dim rn() As String = {"  左", "  右"}
            ' ix0 and ix1 are used only for the 連結部 labels in cases 1 and 2.
            Dim ix0 As Integer
            Dim ix1 As Integer

            Select Case Index
                Case 0
                    ' The headers below use columns 0 to 4, so keep this count in step with them.
                    Grid.Set_GridofRowCount_TxtAll(5)
                    ' The first m_in(0) rows are labelled 支点部 and the next m_in(1) rows 支間部.
                    ' m_in(2) must therefore be at least m_in(0) + m_in(1), or Rows(idx) throws.
                    Grid.RowCount = khn.m_in(2)
                    ' Example with m_in = {2, 3, 5}: rows 0 and 1 become 支点部1 and 支点部2, then rows
                    ' 2 to 4 become 支間部1 to 支間部3. The second loop adds the m_in(0) offset so it
                    ' starts right after the first block.
                    For idx As Integer = 0 To khn.m_in(0) - 1         '支点部
                        ' In VB, + binds tighter than &, so idx + 1 is added before it is joined
                        ' to the text. Row 0 shows 支点部1, not 支点部01.
                        Grid.Rows(idx).HeaderCell.Value = "支点部" & idx + 1
                    Next
                    For idx As Integer = 0 To khn.m_in(1) - 1         '支間部
                        ' Any rows past m_in(0) + m_in(1) keep an empty header, because m_in(2)
                        ' alone sets the row count.
                        Grid.Rows(idx + khn.m_in(0)).HeaderCell.Value = "支間部" & idx + 1
                    Next
                    ' Set_Grid_Rslt_Data_Uk writes each check by fixed cell index, 0 to 4. These
                    ' header positions must stay in the same order as those checks.
                    Grid.Columns(0).HeaderCell.Value = "終局－曲げ"
                    Grid.Columns(1).HeaderCell.Value = "終局－せん断"
                    ' The double spaces give the header text, which wraps (WrapMode True in the
                    ' designer), a break point inside the 51-pixel column.
                    Grid.Columns(2).HeaderCell.Value = "終局－腹部  せん断"
                    Grid.Columns(3).HeaderCell.Value = "使用－曲げひび割れ"
                    Grid.Columns(4).HeaderCell.Value = "使用－せん断"
                ' The joint grid has one row per m_in(0) entry and only joint labels. Its five
                ' columns use the same headers as grid 0.
                Case 1
                    Grid.Set_GridofRowCount_TxtAll(5)
                    ' Set_Grid_Rslt_Data_SY case 1 loops over the same m_in(0), so the row count
                    ' here and the loop bound there must stay equal.
                    Grid.RowCount = khn.m_in(0)
                    For idx As Integer = 0 To khn.m_in(0) - 1         '連結部
                        ' Joint rows start with the right side of joint 1. idx 0 gives ix0 0 and
                        ' ix1 1, so "連結部1  右". idx 1 gives 1 and 0, so "連結部2  左". idx 2 gives 1
                        ' and 1, so "連結部2  右". Int floors the Double that "/" returns, so (1 + 1)
                        ' / 2 = 1 and (2 + 1) / 2 = 1.5 becomes 1.
                        ix0 = CInt(Int((idx + 1) / 2))
                        ' The Mod result is either 0 or 1, so it always indexes inside rn.
                        ix1 = (idx + 1) Mod 2
                        ' Because + is evaluated before &, the text is "連結部" & (ix0 + 1) &
                        ' rn(ix1). For example, idx 3 gives ix0 2 and ix1 0, so the label is "連結部3
                        ' 左".
                        Grid.Rows(idx).HeaderCell.Value = "連結部" & ix0 + 1 & rn(ix1)
                    Next
                    ' Set_Grid_Rslt_Data_SY case 1 writes cells 0 to 4 in this same order.
                    Grid.Columns(0).HeaderCell.Value = "終局－曲げ"
                    Grid.Columns(1).HeaderCell.Value = "終局－せん断"
                    Grid.Columns(2).HeaderCell.Value = "終局－腹部  せん断"
                    Grid.Columns(3).HeaderCell.Value = "使用－曲げひび割れ"
                    Grid.Columns(4).HeaderCell.Value = "使用－せん断"
                ' The main-girder grid combines the joint labels of case 1 with the span labels of
                ' case 0. It has seven columns for the extra stress checks.
                Case 2
                    ' The headers below use columns 0 to 6, so keep this count in step with them.
                    Grid.Set_GridofRowCount_TxtAll(7)
                    ' The same rule applies here: m_in(2) must cover m_in(0) joint rows plus
                    ' m_in(1) span rows.
                    Grid.RowCount = khn.m_in(2)
                    ' The joint rows are labelled with the same floor and Mod scheme as case 1, so
                    ' grid 1 and grid 2 name their joint rows alike.
                    For idx As Integer = 0 To khn.m_in(0) - 1         '連結部
                        ix0 = CInt(Int((idx + 1) / 2))
                        ix1 = (idx + 1) Mod 2
                        Grid.Rows(idx).HeaderCell.Value = "連結部" & ix0 + 1 & rn(ix1)
                    Next
                    For idx As Integer = 0 To khn.m_in(1) - 1         '支間部
                        ' The span rows are offset by m_in(0) and are numbered from 1 again.
                        Grid.Rows(idx + khn.m_in(0)).HeaderCell.Value = "支間部" & idx + 1
                    Next
                    Grid.Columns(0).HeaderCell.Value = "終局－曲げ"
                    Grid.Columns(1).HeaderCell.Value = "終局－せん断"
                    Grid.Columns(2).HeaderCell.Value = "終局－腹部  せん断"
                    ' The run of spaces before the bracket gives the wrapping header a break
                    ' point, so the bracketed part drops to a second line in the narrow column.
                    Grid.Columns(3).HeaderCell.Value = "使用－応力    (永続)"
                    Grid.Columns(4).HeaderCell.Value = "使用－応力    (変動)"
                    Grid.Columns(5).HeaderCell.Value = "使用－応力    (鋼材)"
                    Grid.Columns(6).HeaderCell.Value = "使用－せん断"
                ' The cross-beam grid has only span rows and three columns. Set_Grid_Rslt_Data_SY
                ' case 3 writes cells 0 to 2 in this header order.
                Case 3
                    ' The headers below use columns 0 to 2, so keep this count in step with them.
                    Grid.Set_GridofRowCount_TxtAll(3)
                    ' Set_Grid_Rslt_Data_SY case 3 loops over this same m_in(1).
                    Grid.RowCount = khn.m_in(1)
                    For idx As Integer = 0 To khn.m_in(1) - 1         '支間部
                        Grid.Rows(idx).HeaderCell.Value = "支間部" & idx + 1
                    Next
                    Grid.Columns(0).HeaderCell.Value = "終局－曲げ"
                    Grid.Columns(1).HeaderCell.Value = "使用－応力    (永続)"
                    Grid.Columns(2).HeaderCell.Value = "使用－応力    (変動)"
            End Select

            ' The designer leaves header height at AutoSize, under which the fixed 50-pixel height
            ' set below would not hold.
            Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' Header alignment is set after the case block, so every layout gets it.
            Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The row header width is 105 pixels for every layout. It is the starting point of the
            ' width sum below.
            Grid.RowHeadersWidth = 7 * 15
            Grid.ColumnHeadersHeight = 50
            ' The header width and height seed the running totals, so the grid size includes them.
            wdSize = Grid.RowHeadersWidth           'ヘッダー行分
            hgSize = Grid.ColumnHeadersHeight       'ヘッダー列分

            ' For five columns the width is 105 + 5 × 51 = 360, then 378 with the scroll bar and
            ' 380 after the 2-pixel border. Seven columns give 105 + 357 + 18 + 2 = 482.
            For idx As Integer = 0 To Grid.Columns.Count - 1
                ' Fixing every column at 51 pixels is what makes the width example above exact.
                ' Set_GridofRowCount_TxtAll decides how many columns this loop sees.
                Grid.Columns(idx).Width = (51)
                wdSize = wdSize + Grid.Columns(idx).Width
            Next

            ' The height always allows for exactly ten rows, whatever the row count. With 18-pixel
            ' rows this gives 50 + 10 × 18 = 230, then 232 after the border. Rows(0) must exist,
            ' so a grid with no rows throws here.
            For idx As Integer = 0 To 9
                ' Only Rows(0).Height is read, ten times over. The result holds only while all
                ' rows share that height.
                hgSize = hgSize + Grid.Rows(0).Height
            Next

            ' This matches the fixed ten-row height: only a grid with more than ten rows scrolls
            ' vertically and needs the extra 18 pixels.
            If Grid.Rows.Count > 10 Then                            '縦スクロールバー分
                ' The 18 pixels are added to the width, because the vertical scroll bar sits
                ' beside the columns.
                wdSize = wdSize + 18
            End If


            ' The 2 extra pixels cover the grid border on each axis, as in the 380 and 232
            ' examples above.
            Grid.Width = wdSize + 2       'ヘッダー行分
            Grid.Height = hgSize + 2       'ヘッダー列分

            ' This loop uses the row and column counts set above, so it covers exactly the cells
            ' the layout created.
            For IY As Integer = 0 To Grid.Rows.Count - 1
                For IX As Integer = 0 To Grid.Columns.Count - 1
                    ' The data fillers set ReadOnly again after writing, so both places must keep
                    ' it for the grid to stay read-only.
                    Grid.Rows(IY).Cells(IX).ReadOnly = True
                    Grid.Rows(IY).Cells(IX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Next
            Next

            ' DataGridView selects the current cell, so the cell and its row are unselected
            ' straight away and nothing shows as highlighted. This line needs at least one row and
            ' one column.
            Grid.CurrentCell = Grid(0, 0)                                               'CurrentCellをセルに設定
            ' Setting CurrentCell selects it, so this line and the next undo that selection on
            ' both the cell and its row.
            Grid.CurrentCell.Selected = False
            Grid.CurrentRow.Selected = False
            ' The flag is cleared after the grid has been laid out.
            Grid.AEC_Cell_EditFlg = False
        End Sub


        '計算結果のグリッドの値設定（Pubプロシージャ）
        '引数説明　Index : 計算結果タブインデックス(0:受梁の検討,1:主桁連結部の検討,2:主桁主桁部の検討,3:横桁の検討)
        Public Sub Set_Grid_Rslt(ByVal Index As Integer)
            ' Index is the GridofRslt slot. Values outside 0 to 3 do nothing.
            Select Case Index
                Case 0
                    ' A separate filler handles index 0 because grid 0 reads jbp directly, not
                    ' through Hr or skn, and uses a different pass rule.
                    Call Set_Grid_Rslt_Data_Uk(Index)
                Case 1, 2, 3
                    ' All three indexes share one method, which picks its data source and columns
                    ' with its own Select Case.
                    Call Set_Grid_Rslt_Data_SY(Index)
            End Select
        End Sub

        '計算結果のグリッドの値設定(受梁) Set_Grid_Rslt_Data_Uk
        Public Sub Set_Grid_Rslt_Data_Uk(ByVal Index As Integer)
            ' jbp must hold at least m_in(2) entries, the row count that grid 0 was given.
            For IY As Integer = 0 To khn.m_in(2) - 1
                '終局曲げ
                If jbp(IY).egMdMu(0) <= 1 And jbp(IY).egMdMu(1) <= 1 Then
                    ' A ratio passes at or below 1, so 1.00 shows ○ and 1.01 shows ×. VB's And
                    ' evaluates both sides, and both entries must pass. ○ is drawn white on
                    ' DeepSkyBlue and × white on Tomato. Each cell is rewritten on every call, so
                    ' calling again refreshes both the marks and the colours.
                    GridofRslt(Index).Rows(IY).Cells(0).Value = "○"
                    GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofRslt(Index).Rows(IY).Cells(0).Value = "×"
                    GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.Tomato
                End If

                '終局せん断
                If jbp(IY).egVdVyd(0) <= 1 And jbp(IY).egVdVyd(1) <= 1 Then
                    ' This uses the same inclusive rule as the bending check, so both egVdVyd
                    ' entries must be 1 or less.
                    GridofRslt(Index).Rows(IY).Cells(1).Value = "○"
                    GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofRslt(Index).Rows(IY).Cells(1).Value = "×"
                    GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.Tomato
                End If

                '終局腹部せん断
                If jbp(IY).egVdVwd(0) <= 1 And jbp(IY).egVdVwd(1) <= 1 Then
                    ' Both egVdVwd entries must be 1 or less for cell 2 to show ○.
                    GridofRslt(Index).Rows(IY).Cells(2).Value = "○"
                    GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofRslt(Index).Rows(IY).Cells(2).Value = "×"
                    GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.Tomato
                End If

                '使用ひび割れ
                If jbp(IY).m_dwsg(0) <= jbp(IY).m_dwlim(0) And jbp(IY).m_dwsg(1) <= jbp(IY).m_dwlim(1) Then
                    ' Each m_dwsg entry is compared with the m_dwlim entry of the same index, not
                    ' one shared limit. Equal values pass.
                    GridofRslt(Index).Rows(IY).Cells(3).Value = "○"
                    GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofRslt(Index).Rows(IY).Cells(3).Value = "×"
                    GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                    GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.Tomato
                End If

                '使用せん断
                If jbp(IY).HTK_Kei = 0 Then
                    ' When HTK_Kei is 0, each m_dSdsg entry is held to 0.7 times the matching
                    ' m_dVcdsg. With m_dVcdsg 100 the limit is 70, so 70 passes and 70.1 fails.
                    If jbp(IY).m_dSdsg(0) <= jbp(IY).m_dVcdsg(0) * 0.7 And jbp(IY).m_dSdsg(1) <= jbp(IY).m_dVcdsg(1) * 0.7 Then
                        GridofRslt(Index).Rows(IY).Cells(4).Value = "○"
                        GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                        GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofRslt(Index).Rows(IY).Cells(4).Value = "×"
                        GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                        GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.Tomato
                    End If
                Else
                    ' For any nonzero HTK_Kei, both m_dSgwds entries are compared with the single
                    ' khn.m_dTKsg value, and equal values pass.
                    If jbp(IY).m_dSgwds(0) <= khn.m_dTKsg And jbp(IY).m_dSgwds(1) <= khn.m_dTKsg Then
                        GridofRslt(Index).Rows(IY).Cells(4).Value = "○"
                        GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                        GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofRslt(Index).Rows(IY).Cells(4).Value = "×"
                        GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                        GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.Tomato
                    End If
                End If
            Next

            ' Cells are made read-only again after their values are written.
            For IY As Integer = 0 To GridofRslt(Index).Rows.Count - 1
                ' The loop runs over the grid's actual row count, not m_in(2), so it also covers
                ' any rows the data loop did not touch.
                For IX As Integer = 0 To GridofRslt(Index).Columns.Count - 1
                    GridofRslt(Index).Rows(IY).Cells(IX).ReadOnly = True
                Next
            Next
        End Sub

        '計算結果のグリッドの値設定(主桁・横桁) Set_Grid_Rslt_Data_SY
        Public Sub Set_Grid_Rslt_Data_SY(ByVal Index As Integer)
            ' IY and IX are declared once, at method level, and are reused by every case and by
            ' the closing read-only loop.
            Dim IY As Integer, IX As Integer

            Select Case Index
                Case 1 '主桁連結部
                    ' The loop runs over m_in(0), the row count that grid 1 was given.
                    For IY = 0 To khn.m_in(0) - 1
                        '終局曲げ
                        If jbp(IY).Hr(0).Rn.egMdMu(0) < 1 And jbp(IY).Hr(0).Rn.egMdMu(1) < 1 And _
                           jbp(IY).Hr(1).Rn.egMdMu(0) < 1 And jbp(IY).Hr(1).Rn.egMdMu(1) < 1 Then
                            ' Joint rows read Hr(0).Rn and Hr(1).Rn, two entries each, and all
                            ' four must pass. The bound here is strict, so a ratio of exactly 1
                            ' shows ×, unlike the at-or-below-1 rule in Set_Grid_Rslt_Data_Uk.
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.Tomato
                        End If

                        '終局せん断
                        If jbp(IY).Hr(0).Rn.egVdVyd(0) < 1 And jbp(IY).Hr(0).Rn.egVdVyd(1) < 1 And _
                           jbp(IY).Hr(1).Rn.egVdVyd(0) < 1 And jbp(IY).Hr(1).Rn.egVdVyd(1) < 1 Then
                            ' This uses the same strict below-1 rule across the four egVdVyd
                            ' values.
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.Tomato
                        End If

                        '終局腹部せん断
                        If jbp(IY).Hr(0).Rn.egVdVwd(0) < 1 And jbp(IY).Hr(0).Rn.egVdVwd(1) < 1 And _
                           jbp(IY).Hr(1).Rn.egVdVwd(0) < 1 And jbp(IY).Hr(1).Rn.egVdVwd(1) < 1 Then
                            ' All four egVdVwd values must be below 1.
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.Tomato
                        End If

                        '使用ひび割れ
                        If jbp(IY).Hr(0).Rn.m_dwsg(0) < jbp(IY).m_dwlim(0) And jbp(IY).Hr(0).Rn.m_dwsg(1) < jbp(IY).m_dwlim(1) And _
                           jbp(IY).Hr(1).Rn.m_dwsg(0) < jbp(IY).m_dwlim(0) And jbp(IY).Hr(1).Rn.m_dwsg(1) < jbp(IY).m_dwlim(1) Then
                            ' Both Hr sides are compared with the m_dwlim of the jbp entry, not
                            ' with a limit of their own. The comparison is strict, so a width
                            ' equal to the limit fails.
                            GridofRslt(Index).Rows(IY).Cells(3).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(3).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.Tomato
                        End If

                        '使用せん断
                        If jbp(IY).HTK_Kei = 0 Then
                            ' This uses the same 0.7 × m_dVcdsg limit as grid 0, at or below, but
                            ' it must hold for both Hr sides. That makes four comparisons against
                            ' the two m_dVcdsg entries.
                            If jbp(IY).Hr(0).Rn.m_dSdsg(0) <= jbp(IY).m_dVcdsg(0) * 0.7 And jbp(IY).Hr(0).Rn.m_dSdsg(1) <= jbp(IY).m_dVcdsg(1) * 0.7 And _
                               jbp(IY).Hr(1).Rn.m_dSdsg(0) <= jbp(IY).m_dVcdsg(0) * 0.7 And jbp(IY).Hr(1).Rn.m_dSdsg(1) <= jbp(IY).m_dVcdsg(1) * 0.7 Then
                                GridofRslt(Index).Rows(IY).Cells(4).Value = "○"
                                GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                                GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.DeepSkyBlue
                            Else
                                GridofRslt(Index).Rows(IY).Cells(4).Value = "×"
                                GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                                GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.Tomato
                            End If
                        Else
                            ' The nonzero HTK_Kei branch holds all four m_dSgwds values to the one
                            ' khn.m_dTKsg, and equal values pass.
                            If jbp(IY).Hr(0).Rn.m_dSgwds(0) <= khn.m_dTKsg And jbp(IY).Hr(0).Rn.m_dSgwds(1) <= khn.m_dTKsg And _
                               jbp(IY).Hr(1).Rn.m_dSgwds(0) <= khn.m_dTKsg And jbp(IY).Hr(1).Rn.m_dSgwds(1) <= khn.m_dTKsg Then
                                GridofRslt(Index).Rows(IY).Cells(4).Value = "○"
                                GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                                GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.DeepSkyBlue
                            Else
                                GridofRslt(Index).Rows(IY).Cells(4).Value = "×"
                                GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                                GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.Tomato
                            End If
                        End If
                    Next
                ' The main-girder checks read Hr(n).Sk, where grid 1 read Hr(n).Rn. The first
                ' three checks keep the strict below-1 rule.
                Case 2 '主桁主桁部
                    ' The loop runs over m_in(2), the row count that grid 2 was given.
                    For IY = 0 To khn.m_in(2) - 1
                        '終局曲げ
                        If jbp(IY).Hr(0).Sk.egMdMu(0) < 1 And jbp(IY).Hr(0).Sk.egMdMu(1) < 1 And _
                           jbp(IY).Hr(1).Sk.egMdMu(0) < 1 And jbp(IY).Hr(1).Sk.egMdMu(1) < 1 Then
                            ' The bending ratios of both Hr sides must all be below 1.
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.Tomato
                        End If

                        '終局せん断
                        If jbp(IY).Hr(0).Sk.egVdVyd(0) < 1 And jbp(IY).Hr(0).Sk.egVdVyd(1) < 1 And _
                           jbp(IY).Hr(1).Sk.egVdVyd(0) < 1 And jbp(IY).Hr(1).Sk.egVdVyd(1) < 1 Then
                            ' All four shear ratios must be below 1.
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.Tomato
                        End If

                        '終局腹部せん断
                        If jbp(IY).Hr(0).Sk.egVdVwd(0) < 1 And jbp(IY).Hr(0).Sk.egVdVwd(1) < 1 And _
                           jbp(IY).Hr(1).Sk.egVdVwd(0) < 1 And jbp(IY).Hr(1).Sk.egVdVwd(1) < 1 Then
                            ' All four web shear ratios must be below 1.
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.Tomato
                        End If

                        '応力(永続)
                        If jbp(IY).Hr(0).Sk.m_dSg_ej(0, 0) >= 0 And jbp(IY).Hr(0).Sk.m_dSg_ej(0, 0) <= khn.m_dFcd_sg And _
                           jbp(IY).Hr(0).Sk.m_dSg_ej(0, 1) >= 0 And jbp(IY).Hr(0).Sk.m_dSg_ej(0, 1) <= khn.m_dFcd_sg And _
                           jbp(IY).Hr(1).Sk.m_dSg_ej(0, 0) >= 0 And jbp(IY).Hr(1).Sk.m_dSg_ej(0, 0) <= khn.m_dFcd_sg And _
                           jbp(IY).Hr(1).Sk.m_dSg_ej(0, 1) >= 0 And jbp(IY).Hr(1).Sk.m_dSg_ej(0, 1) <= khn.m_dFcd_sg Then
                            ' Only the first-dimension index 0 of m_dSg_ej is checked. Each value
                            ' must lie in the closed range 0 to m_dFcd_sg. With a limit of 10,
                            ' both 0 and 10 pass, while -0.1 and 10.1 fail.
                            GridofRslt(Index).Rows(IY).Cells(3).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(3).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(3).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(3).Style.BackColor = Color.Tomato
                        End If

                        '応力(変動)
                        If jbp(IY).Hr(0).Sk.m_dSg_c(0) >= 0 And jbp(IY).Hr(0).Sk.m_dSg_c(0) < khn.m_dFcd_sg And _
                           jbp(IY).Hr(0).Sk.m_dSg_c(1) >= 0 And jbp(IY).Hr(0).Sk.m_dSg_c(1) < khn.m_dFcd_sg And _
                           jbp(IY).Hr(1).Sk.m_dSg_c(0) >= 0 And jbp(IY).Hr(1).Sk.m_dSg_c(0) < khn.m_dFcd_sg And _
                           jbp(IY).Hr(1).Sk.m_dSg_c(1) >= 0 And jbp(IY).Hr(1).Sk.m_dSg_c(1) < khn.m_dFcd_sg Then
                            ' Here the upper bound is strict, so a value equal to m_dFcd_sg fails,
                            ' and a negative value fails too.
                            GridofRslt(Index).Rows(IY).Cells(4).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(4).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(4).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(4).Style.BackColor = Color.Tomato
                        End If

                        '応力(鋼材)
                        If jbp(IY).Hr(0).Sk.m_dDSgmax <= khn.m_dFpud_s And jbp(IY).Hr(1).Sk.m_dDSgmax <= khn.m_dFpud_s Then
                            ' m_dDSgmax is a single value per Hr side, and each must be at or
                            ' below m_dFpud_s.
                            GridofRslt(Index).Rows(IY).Cells(5).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(5).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(5).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(5).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(5).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(5).Style.BackColor = Color.Tomato
                        End If

                        '使用せん断
                        If jbp(IY).Hr(0).Sk.m_dSg_I >= khn.m_dFcd_In And jbp(IY).Hr(1).Sk.m_dSg_I >= khn.m_dFcd_In Then
                            ' This check passes when m_dSg_I reaches or exceeds m_dFcd_In on both
                            ' sides, the reverse direction of the other checks. With a limit of
                            ' -1, both -1 and 0 pass, and -1.5 fails.
                            GridofRslt(Index).Rows(IY).Cells(6).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(6).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(6).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(6).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(6).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(6).Style.BackColor = Color.Tomato
                        End If
                    Next
                ' The cross-beam rows read skn(IY).Yk(0) and Yk(1), not jbp.
                Case 3 '横桁
                    ' Grid 3 was given m_in(1) rows, so skn must hold at least that many entries.
                    For IY = 0 To khn.m_in(1) - 1
                        '終局曲げ
                        If skn(IY).Yk(0).egMdMu(0) < 1 And skn(IY).Yk(0).egMdMu(1) < 1 And _
                           skn(IY).Yk(1).egMdMu(0) < 1 And skn(IY).Yk(1).egMdMu(1) < 1 Then
                            ' All four bending ratios must be below 1.
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(0).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(0).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(0).Style.BackColor = Color.Tomato
                        End If

                        '応力(永続)
                        If skn(IY).Yk(0).m_dSGgej(0) >= 0 And skn(IY).Yk(0).m_dSGgej(0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(0).m_dSGgej(1) >= 0 And skn(IY).Yk(0).m_dSGgej(1) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGgej(0) >= 0 And skn(IY).Yk(1).m_dSGgej(0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGgej(1) >= 0 And skn(IY).Yk(1).m_dSGgej(1) <= khn.m_dFcd_sy Then
                            ' Each m_dSGgej value must lie in the closed range 0 to m_dFcd_sy.
                            ' This limit is separate from the m_dFcd_sg used for the main girder.
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(1).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(1).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(1).Style.BackColor = Color.Tomato
                        End If

                        '応力(変動)
                        If skn(IY).Yk(0).m_dSGghk(0, 0) >= 0 And skn(IY).Yk(0).m_dSGghk(0, 0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(0).m_dSGghk(0, 1) >= 0 And skn(IY).Yk(0).m_dSGghk(0, 1) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(0).m_dSGghk(1, 0) >= 0 And skn(IY).Yk(0).m_dSGghk(1, 0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(0).m_dSGghk(1, 1) >= 0 And skn(IY).Yk(0).m_dSGghk(1, 1) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGghk(0, 0) >= 0 And skn(IY).Yk(1).m_dSGghk(0, 0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGghk(0, 1) >= 0 And skn(IY).Yk(1).m_dSGghk(0, 1) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGghk(1, 0) >= 0 And skn(IY).Yk(1).m_dSGghk(1, 0) <= khn.m_dFcd_sy And _
                           skn(IY).Yk(1).m_dSGghk(1, 1) >= 0 And skn(IY).Yk(1).m_dSGghk(1, 1) <= khn.m_dFcd_sy Then
                            ' Every index pair of m_dSGghk is checked on both Yk sides, eight
                            ' values in all. Each must lie between 0 and m_dFcd_sy inclusive.
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "○"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofRslt(Index).Rows(IY).Cells(2).Value = "×"
                            GridofRslt(Index).Rows(IY).Cells(2).Style.ForeColor = Color.White
                            GridofRslt(Index).Rows(IY).Cells(2).Style.BackColor = Color.Tomato
                        End If
                    Next
            End Select

            ' This runs after the Select block for every Index, so the grid at that slot ends up
            ' read-only even when no case matched.
            For IY = 0 To GridofRslt(Index).Rows.Count - 1
                For IX = 0 To GridofRslt(Index).Columns.Count - 1
                    GridofRslt(Index).Rows(IY).Cells(IX).ReadOnly = True
                Next
            Next
        End Sub

#End Region

        Private Sub frmRTList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
            ' The form's edges are stored in FILE_IO_RT so that Load can put the next instance in
            ' the same place.
            FILE_IO_RT.RTLst_X = Me.Left                                    '計算結果一覧位置Ｘ
            FILE_IO_RT.RTLst_Y = Me.Top                                     '計算結果一覧位置Ｙ
            ' This pairs with the 1 set in Load, so the flag is 1 only between Load and
            ' FormClosing.
            FILE_IO_RT.Dlg_RT_Flg = 0
        End Sub

        Private Sub frmRTList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
            ' The flag is raised before Set_Control runs, so it is already 1 while the grids are
            ' being built and filled.
            FILE_IO_RT.Dlg_RT_Flg = 1
            ' Set_Control changes Width and Height, so the saved Left and Top are applied after
            ' it. The restored position therefore refers to the final size of the form.
            Call Set_Control()
            ' The position saved at the last close is applied after Set_Control has resized the
            ' form.
            Me.Left = FILE_IO_RT.RTLst_X
            Me.Top = FILE_IO_RT.RTLst_Y
        End Sub

    End Class
End Namespace
