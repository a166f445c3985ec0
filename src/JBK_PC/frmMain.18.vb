Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '描画色用変数

#Region "コントロールグループプロシージャー"

#Region "移動荷重桁サイズ、支間長、杭一覧データGrid選択リスト(上部工の種類 連結桁)"
    ''' <summary>
    ''' Handles the four navigation buttons for the list in Cmb_gm90(4). Each press first works out
    ''' a new index in Cmb90(4), clamped to the list, and then pushes it into the combo box.
    ''' Cmb90(4) is the copy of the selection that Set_Grid_TKPos_Data passes through CmbNz to eTK.
    ''' Keeping it equal to SelectedIndex is the point of this handler, so any other code that sets
    ''' the combo box directly must update Cmb90(4) as well.
    ''' </summary>
    Private Sub Bt_gm0950_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0950.Click, _
                                                                                                Bt_gm0951.Click, _
                                                                                                Bt_gm0952.Click, _
                                                                                                Bt_gm0953.Click

        ' Mid from position 6 skips "Bt_gm", and subtracting 950 gives the step. Bt_gm0950 is
        ' first, 0951 back, 0952 forward and 0953 last.
        Dim sw As Integer = Val(Mid(sender.name, 6)) - 950
        ' Index 4 is the selection Set_Grid_TKPos_Data reads as CmbNz(Cmb90(4)).
        Dim Cmbidx As Integer = 4

        ' sw comes only from the four handled button names, so it is 0..3 here. A value outside
        ' that range would match no case: Cmb90(4) would stay unchanged, but SelectedIndex would
        ' still be reassigned below.
        Select Case sw
            ' First: the index goes straight to 0 whatever it was before. For example, from 7 it
            ' jumps to 0 in one press.
            Case 0  '先頭
                Cmb90(Cmbidx) = 0
            Case 1  '後退
                ' Worked example with five items: from index 2, back gives 1. From index 0, back
                ' gives -1, which the next line raises to 0, so repeated presses stay on the first
                ' item.
                Cmb90(Cmbidx) -= 1
                ' Back on the first item stays at 0.
                If Cmb90(Cmbidx) < 0 Then Cmb90(Cmbidx) = 0
            Case 2  '前進
                ' Worked example with five items: from index 3, forward gives 4, the last item.
                ' From index 4, forward gives 5, which equals Count, so the next line sets it to
                ' 4. With an empty list, 0 + 1 = 1 is at least Count (0), so the result is -1.
                Cmb90(Cmbidx) += 1
                ' Forward on the last item stays on the last item.
                If Cmb90(Cmbidx) >= Cmb_gm90(Cmbidx).Items.Count Then Cmb90(Cmbidx) = Cmb_gm90(Cmbidx).Items.Count - 1
            ' Last: Count - 1 is the final index. With five items this gives 4, whatever the
            ' current index is.
            Case 3  '最後
                ' For an empty list, Count - 1 is -1, and setting SelectedIndex to -1 clears the
                ' selection.
                Cmb90(Cmbidx) = Cmb_gm90(Cmbidx).Items.Count - 1
        End Select
        ' Cmb90 is updated before SelectedIndex is set. Any SelectedIndexChanged handler therefore
        ' already finds the new value. Setting the same index again raises no event.
        Cmb_gm90(Cmbidx).SelectedIndex = Cmb90(Cmbidx)
    End Sub
#End Region

#Region "移動荷重桁サイズ、支間長、杭一覧データGrid選択リスト(上部工の種類 橋台)"
    ''' <summary>
    ''' Handles the four navigation buttons for the list in Cmb_gm90(5). Set_Grid_TKPos_Data uses
    ''' Cmb90(5) directly as the index into eTK. Stepping here therefore changes which eTK element
    ''' the load-position grid reads the next time that method runs, while Cmb90(4) picks the item
    ''' inside it.
    ''' </summary>
    Private Sub Bt_gm0960_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0960.Click, _
                                                                                                Bt_gm0961.Click, _
                                                                                                Bt_gm0962.Click, _
                                                                                                Bt_gm0963.Click

        ' Same stepping as Bt_gm0950_Click, for buttons 0960..0963.
        Dim sw As Integer = Val(Mid(sender.name, 6)) - 960
        ' Index 5 picks the eTK element used by Set_Grid_TKPos_Data.
        Dim Cmbidx As Integer = 5

        ' sw is 0..3 for Bt_gm0960..0963. Each case writes only Cmb90(5), and the combo box is
        ' updated once after the Select.
        Select Case sw
            Case 0  '先頭
                ' First item, index 0, regardless of how long the list is.
                Cmb90(Cmbidx) = 0
            Case 1  '後退
                ' Back decrements by one. The line after it keeps the result at 0 or above.
                Cmb90(Cmbidx) -= 1
                ' Clamp at 0 so that back on the first item leaves the selection where it is. For
                ' example, from index 0 the value would be -1 and is put back to 0.
                If Cmb90(Cmbidx) < 0 Then Cmb90(Cmbidx) = 0
            Case 2  '前進
                ' Forward increments by one. The line after it keeps the result within the list.
                Cmb90(Cmbidx) += 1
                ' Clamp to Count - 1, so forward on the last item stays there. With eight items,
                ' index 7 becomes 8 and is set back to 7. An empty list gives -1.
                If Cmb90(Cmbidx) >= Cmb_gm90(Cmbidx).Items.Count Then Cmb90(Cmbidx) = Cmb_gm90(Cmbidx).Items.Count - 1
            Case 3  '最後
                ' Last item. For an empty list this is -1, and assigning -1 below clears the
                ' selection instead of picking an item.
                Cmb90(Cmbidx) = Cmb_gm90(Cmbidx).Items.Count - 1
        End Select
        ' As with index 4, the array slot is written before the combo box. After every press
        ' Cmb90(5) and Cmb_gm90(5).SelectedIndex hold the same number.
        Cmb_gm90(Cmbidx).SelectedIndex = Cmb90(Cmbidx)
    End Sub
#End Region

    '載荷位置グリッド設定、作成
    Private Sub Set_Grid_TKPos(ByVal Grid As AEC_GRID)

        ' Builds the empty load-position grid with 12 rows. Set_Grid_TKPos_Data repeats the same
        ' width and height sums, so the two must change together.
        Dim col As Integer
        ' Loop counter over the 12 rows for the height setting below.
        Dim row As Integer
        ' Single accumulator for the grid width. It is assigned to Width once the whole sum is
        ' built.
        Dim wit As Single


        ' Every property below is set on the grid passed in, so the same routine can lay out any
        ' AEC_GRID given to it, not just GridofTKPos.
        With Grid
            ' Runs with argument 1 before RowCount, the headers and the sizes are set. Anything it
            ' configures is in place before the 12 rows exist.
            Call .Set_GridofRowCount_TxtAll(1)

            ' 12 is the fixed visible row count. Set_Grid_TKPos_Data keeps at least this many rows
            ' and adds more only when get_tkpNp returns a count above 12.
            .RowCount = 12

            ' Labels the row-header column. Set_Grid_TKPos_Data fills that column with the 1-based
            ' position numbers, and leaves it blank on filler rows.
            .TopLeftHeaderCell.Value = "作用数"

            ' Column 0 is the cell that Set_Grid_TKPos_Data writes the formatted load positions
            ' into, and that the grid handlers compare with "".
            .Columns(0).HeaderCell.Value = "載荷位置(m)"

            ' The row-header width is part of the width sum below. Changing it changes the grid
            ' width here and in Set_Grid_TKPos_Data, since both add it in.
            .RowHeadersWidth = 56
            ' Column width 75 is the other term of the 133-pixel total. Widening it widens the
            ' grid by the same amount in both layout methods.
            .Columns(0).Width = 75

            ' Width is 2 plus the row-header width plus every column width. With one column this
            ' is 2 + 56 + 75 = 133.
            wit = 2
            ' Adds the row-header strip, 56 with the value above, on top of the 2 extra pixels.
            wit = wit + .RowHeadersWidth
            ' Loops over Columns.Count rather than adding only Columns(0), so the width stays
            ' right if more columns are added to the grid.
            For col = 0 To .Columns.Count - 1
                ' Each column adds its own current width to the running total.
                wit = wit + .Columns(col).Width
            Next col
            ' The grid is sized to exactly fit its columns, with no allowance for a scroll bar.
            ' Set_Grid_TKPos_Data adds that allowance only when rows exceed 12.
            .Width = wit

            ' Row heights are set before the height line because it reads Rows(0).Height.
            For row = 0 To .RowCount - 1
                ' Every row gets the same fixed 16-pixel height. The height formula below relies
                ' on this, because it reads only Rows(0) and multiplies by the row count.
                .Rows(row).Height = 16
            Next row
            ' The column-header height is the first term of the height sum. A change here moves
            ' the total height by the same number of pixels.
            .ColumnHeadersHeight = 47
            ' 47 + 16 × 12 + 2 = 241 pixels for 12 rows.
            .Height = (.ColumnHeadersHeight) + .Rows(0).Height * CInt(.RowCount) + 2

        End With

    End Sub

    ''' <summary>
    ''' Fills the load-position grid from eTK. The record is chosen by Cmb90(5) and CmbNz(Cmb90(4)),
    ''' the selections stepped by Bt_gm0960..0963 and Bt_gm0950..0953, with Cmb90(1) as a further
    ''' argument. Changing any of those indexes changes which data the grid shows.
    ''' </summary>
    Private Sub Set_Grid_TKPos_Data(ByVal Grid As AEC_GRID)

        ' Holds one load position per loop pass. It is read from get_TkpQp and written to the cell
        ' as text.
        Dim TKP As Double                       ' T荷重の軸間距離
        ' Receives the result of eTK(...).TKPos for the current record.
        Dim array As Double                     ' T荷重配列変化
        ' maxCnt is the number of positions from get_tkpNp. When it is 0, every row is filler with
        ' a blank header and value.
        Dim maxCnt As Integer
        ' Shared row counter for the resize, fill and filler loops below.
        Dim row As Integer
        ' Width accumulator. It is rebuilt from the grid's current widths on every call instead of
        ' being kept from Set_Grid_TKPos.
        Dim wit As Single
        ' カウントセット
        maxCnt = eTK(Cmb90(5)).get_tkpNp(HkNm, FgNm, CmbNz(Cmb90(4)), Cmb90(1))

        ' Same width sum as Set_Grid_TKPos: 2 plus the row-header width plus every column width.
        ' Both methods must add the same terms, or the grid changes width between layout and
        ' refill.
        wit = 2
        wit = wit + Grid.RowHeadersWidth
        ' The column loop sums the widths as they are now. A column resized after Set_Grid_TKPos
        ' is therefore counted at its new width.
        For col As Integer = 0 To Grid.Columns.Count - 1
            wit = wit + Grid.Columns(col).Width
        Next col

        ' With more positions than the 12 rows, the grid grows to maxCnt rows. Otherwise
        ' RowCount is set back to 12. The previous list is blanked first: a current row that
        ' RowCount removes moves the current cell to another row, which CurrentCellChanged would
        ' pick by what it held.
        For row = 0 To Grid.RowCount - 1 : Grid.Rows(row).Cells(0).Value = "" : Next row
        ' Exactly 12 positions take the Else branch, giving 12 data rows, no filler and no extra
        ' width. With 13 positions this branch runs, giving 13 rows and 151 pixels of width.
        If maxCnt > 12 Then
            ' Example: 20 positions give 20 rows. Only 12 fit in the fixed height set below, so
            ' the other 8 are reached by scrolling.
            Grid.RowCount = maxCnt
            ' The height below always shows 12 rows, so extra rows bring a vertical scroll bar.
            ' The extra 18 pixels of width go with that case. With the widths from Set_Grid_TKPos
            ' the grid is 2 + 56 + 75 = 133 wide, or 151 when it grows.
            Grid.Width = wit + 18
        Else
            ' Setting 12 here also shrinks a grid that grew on an earlier call. For example, a
            ' grid left with 20 rows goes back to 12 when the new record has 5 positions.
            Grid.RowCount = 12
            ' Width returns to the plain sum, dropping the 18 pixels added when the grid had more
            ' than 12 rows.
            Grid.Width = wit
        End If

        ' Heights are set after RowCount has changed, so rows added by the growth above also get
        ' 16 pixels.
        For row = 0 To Grid.RowCount - 1
            ' Same 16 pixels as in Set_Grid_TKPos, so the grid looks the same before and after a
            ' refill.
            Grid.Rows(row).Height = 16
        Next row
        ' Set to 47 again on each refill. Any change made to the header height since
        ' Set_Grid_TKPos is undone here.
        Grid.ColumnHeadersHeight = 47
        ' Height ignores RowCount and always fits 12 rows: 47 + 16 × 12 + 2 = 241 pixels.
        Grid.Height = (Grid.ColumnHeadersHeight) + Grid.Rows(0).Height * 12 + 2


        ' Runs once per position. With maxCnt = 0 it does not run at all, and the filler loop
        ' below covers every row.
        For row = 0 To maxCnt - 1
            ' get_TkpQp takes the same HkNm, FgNm, CmbNz(Cmb90(4)) and Cmb90(1) as get_tkpNp, plus
            ' the row. The values listed therefore belong to the record that produced maxCnt.
            TKP = eTK(Cmb90(5)).get_TkpQp(HkNm, FgNm, CmbNz(Cmb90(4)), row, Cmb90(1))
            ' The header shows the row number from 1, while get_TkpQp takes the 0-based row.
            Grid.Rows(row).HeaderCell.Value = CStr(row + 1)

            ' "##0.000" always gives three decimals and at least one integer digit. For example,
            ' 3.5 gives "3.500" and 0.25 gives "0.250". The cell stores this text, not the Double.
            Grid.Rows(row).Cells(0).Value = Format(TKP, "##0.000")

            ' Read-only cells mean a click on this grid can only pick a row. The listed value
            ' cannot be edited here.
            Grid.Rows(row).Cells(0).ReadOnly = True
        Next row

        ' Rows from maxCnt up to RowCount - 1 become filler. With 5 positions and 12 rows these
        ' are rows 5..11. When maxCnt is above 12, RowCount equals maxCnt and this loop does not
        ' run.
        For row = maxCnt To Grid.RowCount - 1
            ' A blank header marks the row as filler; data rows show 1, 2, 3 and so on.
            Grid.Rows(row).HeaderCell.Value = ""
            ' Filler rows get an empty string. The CellClick and CurrentCellChanged handlers treat
            ' "" as "no load position here", so picking a filler row sets TKGyo to -1 instead of
            ' opening the list.
            Grid.Rows(row).Cells(0).Value = ""
            ' Filler cells are read-only too, so no value can be typed into them.
            Grid.Rows(row).Cells(0).ReadOnly = True
        Next row

        ' TKPos is called with the same four record arguments used for the count and the values.
        ' Its result is stored in array.
        array = eTK(Cmb90(5)).TKPos(HkNm, FgNm, CmbNz(Cmb90(4)), Cmb90(1))

        ' Assigning CurrentCell can raise CurrentCellChanged. For GridofTKPos that handler then
        ' reads row 0, and if row 0 holds a position it sets TKGyo to 0 and opens the list.
        Grid.CurrentCell = Grid(0, 0)
        ' Clearing the selection straight after leaves row 0 current but not highlighted, so the
        ' grid shows no row as picked.
        Grid.CurrentCell.Selected = False
        ' Both the cell and the row selection flag are cleared. Depending on the grid's selection
        ' mode, either one can show row 0 as highlighted.
        Grid.CurrentRow.Selected = False

    End Sub

    ''' <summary>
    ''' Switching tabs drives two things. Tab 1 resets its display state, and any other tab closes
    ''' the load-position list.
    ''' </summary>
    Private Sub Tab_C009_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_C009.SelectedIndexChanged

        ' Tab index 1 is the only tab with its own reset branch. Selecting any other index runs
        ' the Else branch, which can close the load-position list.
        If Tab_C009.SelectedIndex = 1 Then
            ' Both are reset to -1 each time tab 1 is selected, before the repaint below.
            Mse_sw = -1
            ' Mse_sw and Dsp_md are both set to -1 before Pic_gm(11) is repainted, so the paint
            ' sees the reset values.
            Dsp_md = -1

            ' Refresh paints at once, and Invalidate then queues one more paint.
            Pic_gm(11).Refresh()                      '再描画
            ' Invalidate queues a further paint after the synchronous Refresh. That paint also
            ' runs with the reset Mse_sw and Dsp_md values.
            Pic_gm(11).Invalidate()                   '再描画

            ' Both options are cleared, so tab 1 always opens with neither Op_gm0900 nor Op_gm0901
            ' checked.
            Op_gm0900.Checked = False
            ' Unchecking both options leaves the pair with no choice made each time tab 1 opens,
            ' whatever was chosen before.
            Op_gm0901.Checked = False

        Else
            '載荷位置データ一覧表が起動していれば閉じる
            If Dlg_TKP_Flg <> 0 Then
                ' Every tab except 1 closes the list when Dlg_TKP_Flg is nonzero and drops the
                ' picked row.
                frmTKPosList.Close()
                ' The row is dropped only when the list was open. With Dlg_TKP_Flg = 0, TKGyo
                ' keeps its value across the tab change.
                TKGyo = -1
            End If
        End If

    End Sub

    '載荷位置一覧データGrid選択時
    Private Sub GridofTKPos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKPos.CellClick


        ' CellClick covers a click on the cell that is already current, which raises no
        ' CurrentCellChanged. This handler and GridofTKPos_CurrentCellChanged must do the same
        ' work. Value is an Object compared late-bound with "", so a cell holding Nothing also
        ' counts as empty.
        If GridofTKPos.CurrentCell.Value <> "" Then
            ' RowIndex is the 0-based row, which is the same index passed to get_TkpQp in
            ' Set_Grid_TKPos_Data. Row 2 is therefore the third load position, shown with header
            ' 3.
            TKGyo = GridofTKPos.CurrentCell.RowIndex
            ' Show runs only while Dlg_TKP_Flg is 0. Otherwise the list is not shown again, only
            ' refilled by the two calls below.
            If Dlg_TKP_Flg = 0 Then frmTKPosList.Show()

            ' These two calls run on every pick that has data, whether or not Show was called.
            frmTKPosList.Set_FormName()
            ' Set_FormName runs before Set_Grid_ETK_Data, and both run after TKGyo is set.
            ' Anything they read from TKGyo sees the newly picked row.
            frmTKPosList.Set_Grid_ETK_Data(frmTKPosList.GridofETK)

            ' TKGyo is set before this repaint, so Pic_gm(11) is drawn after the pick changes.
            Pic_gm(11).Refresh()                      '再描画
            ' Refresh paints Pic_gm(11) synchronously. The second call paints it once more before
            ' the handler returns.
            Pic_gm(11).Refresh()                      '再描画

        Else
            ' -1 is the "no row picked" value, also used by the tab handler and CellLeave.
            TKGyo = -1
        End If

    End Sub

    ''' <summary>
    ''' The pick is cleared only while Dlg_TKP_Flg is 0. While it is nonzero, leaving a cell keeps
    ''' TKGyo as it was.
    ''' </summary>
    Private Sub GridofTKPos_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKPos.CellLeave

        ' When Dlg_TKP_Flg is 0, leaving a cell clears the pick and repaints Pic_gm(11) straight
        ' away, with TKGyo = -1.
        If Dlg_TKP_Flg = 0 Then
            ' Same "no row picked" value as the Else branches of the click and current-cell
            ' handlers.
            TKGyo = -1
            ' One synchronous paint is enough here. The click handlers call Refresh twice.
            Pic_gm(11).Refresh()      '再描画
        End If

    End Sub
    ''' <summary>
    ''' Runs when Set_Grid_TKPos_Data assigns CurrentCell, on keyboard moves, and on a click that
    ''' lands on a different cell. Such a click runs this handler first and then CellClick, so the
    ''' list is refilled twice.
    ''' </summary>
    Private Sub GridofTKPos_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKPos.CurrentCellChanged

        ' Kept identical to GridofTKPos_CellClick. Keyboard moves and programmatic CurrentCell
        ' changes arrive here rather than at CellClick. The grid also drops its current cell
        ' (Nothing here, e.g. when Mono creates the grid's window again), which picks no row.
        If GridofTKPos.CurrentCell IsNot Nothing AndAlso GridofTKPos.CurrentCell.Value <> "" Then
            ' As in CellClick, the current row index becomes the picked load position, 0-based.
            TKGyo = GridofTKPos.CurrentCell.RowIndex
            ' Show runs only when Dlg_TKP_Flg is 0. Once the list is open, later picks only refill
            ' it.
            If Dlg_TKP_Flg = 0 Then frmTKPosList.Show()

            ' The form name is set before the list grid is filled, in the same order as in
            ' CellClick.
            frmTKPosList.Set_FormName()
            ' The list's own GridofETK is passed in, so the fill writes to the dialog's grid and
            ' not to this form.
            frmTKPosList.Set_Grid_ETK_Data(frmTKPosList.GridofETK)

            ' Repaints after TKGyo has changed, so Pic_gm(11) is drawn for the new row.
            Pic_gm(11).Refresh()                      '再描画
            Pic_gm(11).Refresh()                      '再描画

        Else
            ' Covers both a filler row ("") and a missing current cell.
            TKGyo = -1
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Handles Txt_gm0000..0025 except Txt_gm0005. Each box's number goes to gm_MSG01 with sw 0,
    ''' where it picks the status-bar text.
    ''' </summary>
    Private Sub Txt_gm0001_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0000.Enter, _
                                                                                                    Txt_gm0001.Enter, _
                                                                                                    Txt_gm0002.Enter, _
                                                                                                    Txt_gm0003.Enter, _
                                                                                                    Txt_gm0004.Enter, _
                                                                                                    Txt_gm0006.Enter, _
                                                                                                    Txt_gm0007.Enter, _
                                                                                                    Txt_gm0008.Enter, _
                                                                                                    Txt_gm0009.Enter, _
                                                                                                    Txt_gm0010.Enter, _
                                                                                                    Txt_gm0011.Enter, _
                                                                                                    Txt_gm0012.Enter, _
                                                                                                    Txt_gm0013.Enter, _
                                                                                                    Txt_gm0014.Enter, _
                                                                                                    Txt_gm0015.Enter, _
                                                                                                    Txt_gm0016.Enter, _
                                                                                                    Txt_gm0017.Enter, _
                                                                                                    Txt_gm0018.Enter, _
                                                                                                    Txt_gm0019.Enter, _
                                                                                                    Txt_gm0020.Enter, _
                                                                                                    Txt_gm0021.Enter, _
                                                                                                    Txt_gm0022.Enter, _
                                                                                                    Txt_gm0023.Enter, _
                                                                                                    Txt_gm0024.Enter, _
                                                                                                    Txt_gm0025.Enter

        ' Selecting all on entry lets typing replace the whole value. Resetting MD_TXT_SEL_FLG
        ' below makes the first mouse press in this box select all again.
        sender.SelectAll()
        ' Idx is the four digits after "Txt_gm", so Txt_gm0012 gives 12. CInt throws if a control
        ' is renamed with a non-numeric suffix. The Val calls used elsewhere give 0 instead.
        Dim Idx As Integer = CInt(Mid(sender.name, 7))
        ' The flag is reset before gm_MSG01, so the MouseDown that follows a click-to-focus flips
        ' it to True and keeps the select-all from above.
        MD_TXT_SEL_FLG = False
        ' Txt_gm0025 gives 25, which has no case in gm_MSG01. For that box the status bar keeps
        ' its previous text.
        Call gm_MSG01(0, Idx)

    End Sub

    ''' <summary>
    ''' Shares one MD_TXT_SEL_FLG with the Enter handler above. On a click that moves focus here,
    ''' Enter resets the flag and this handler then toggles it.
    ''' </summary>
    Private Sub Txt_gm0001_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                        Handles Txt_gm0000.MouseDown, _
                                                            Txt_gm0001.MouseDown, _
                                                            Txt_gm0002.MouseDown, _
                                                            Txt_gm0003.MouseDown, _
                                                            Txt_gm0004.MouseDown, _
                                                            Txt_gm0006.MouseDown, _
                                                            Txt_gm0007.MouseDown, _
                                                            Txt_gm0008.MouseDown, _
                                                            Txt_gm0009.MouseDown, _
                                                            Txt_gm0010.MouseDown, _
                                                            Txt_gm0011.MouseDown, _
                                                            Txt_gm0012.MouseDown, _
                                                            Txt_gm0013.MouseDown, _
                                                            Txt_gm0014.MouseDown, _
                                                            Txt_gm0015.MouseDown, _
                                                            Txt_gm0016.MouseDown, _
                                                            Txt_gm0017.MouseDown, _
                                                            Txt_gm0018.MouseDown, _
                                                            Txt_gm0019.MouseDown, _
                                                            Txt_gm0020.MouseDown, _
                                                            Txt_gm0021.MouseDown, _
                                                            Txt_gm0022.MouseDown, _
                                                            Txt_gm0023.MouseDown, _
                                                            Txt_gm0024.MouseDown, _
                                                            Txt_gm0025.MouseDown


        Dim Idx As Integer = CInt(Mid(sender.name, 7))

        ' MD_TXT_SEL_FLG is one flag shared by every text box on the form. Presses alternate: the
        ' first press after Enter selects all, the second leaves the caret where clicked, and the
        ' third selects all again. This continues until another box gets focus and its Enter
        ' resets the flag.
        If Not MD_TXT_SEL_FLG Then
            ' The If/Else is a plain toggle, the same as MD_TXT_SEL_FLG = Not MD_TXT_SEL_FLG.
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        ' SelectAll runs only on presses that leave the flag True, the 1st, 3rd, 5th and so on
        ' after the box was entered.
        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Handles Op_gm0001..0022 except Op_gm0007, so Idx takes every value 0..21 except 6. The
    ''' picture switching below depends on Idx, and gm_MSG01 gets the same Idx with sw 1.
    ''' </summary>
    Private Sub Op_gm0001_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                            Handles Op_gm0001.Enter, _
                                                                Op_gm0002.Enter, _
                                                                Op_gm0003.Enter, _
                                                                Op_gm0004.Enter, _
                                                                Op_gm0005.Enter, _
                                                                Op_gm0006.Enter, _
                                                                Op_gm0008.Enter, _
                                                                Op_gm0009.Enter, _
                                                                Op_gm0010.Enter, _
                                                                Op_gm0011.Enter, _
                                                                Op_gm0012.Enter, _
                                                                Op_gm0013.Enter, _
                                                                Op_gm0014.Enter, _
                                                                Op_gm0015.Enter, _
                                                                Op_gm0016.Enter, _
                                                                Op_gm0017.Enter, _
                                                                Op_gm0018.Enter, _
                                                                Op_gm0019.Enter, _
                                                                Op_gm0020.Enter, _
                                                                Op_gm0021.Enter, _
                                                                Op_gm0022.Enter

        '----------------------------------------------------------------------------------------------
        Dim i1_1 As Integer
        ' Option names parse from position 6 and subtract 1, so Op_gm0001 is Idx 0 and Op_gm0014
        ' is Idx 13. Text boxes instead use their number as is.
        Dim Idx As Integer = CInt(Mid(sender.name, 6)) - 1

        ' Each case first hides and disables all five pictures, so exactly one of Pic_gm90(0..2)
        ' and Pic_gm91(0..1) stays visible.
        Select Case Idx
            ' Example: Op_gm0006 gives Idx 5, which hides all five pictures and then shows and
            ' enables Pic_gm91(1).
            Case 4, 5
                ' Pic_gm90 has three slots, 0..2, all hidden and disabled here.
                For i1_1 = 0 To 2
                    Pic_gm90(i1_1).Visible = False
                    Pic_gm90(i1_1).Enabled = False
                Next

                ' Pic_gm91 has two slots, 0..1, hidden and disabled the same way.
                For i1_1 = 0 To 1
                    Pic_gm91(i1_1).Visible = False
                    Pic_gm91(i1_1).Enabled = False
                Next

                ' Idx 4 and 5 (Op_gm0005, Op_gm0006) map to Pic_gm91(0) and (1).
                Pic_gm91(Idx - 4).Visible = True
                Pic_gm91(Idx - 4).Enabled = True

            ' Example: Op_gm0015 gives Idx 14, which hides all five pictures and shows
            ' Pic_gm90(1).
            Case 13, 14, 15
                ' Same hide step as Case 4, 5, so the two cases never leave two pictures visible
                ' at once.
                For i1_1 = 0 To 2
                    Pic_gm90(i1_1).Visible = False
                    Pic_gm90(i1_1).Enabled = False
                Next

                ' Both Pic_gm91 slots are cleared here too, so switching from Op_gm0005 to
                ' Op_gm0014 hides Pic_gm91(0).
                For i1_1 = 0 To 1
                    Pic_gm91(i1_1).Visible = False
                    Pic_gm91(i1_1).Enabled = False
                Next

                ' Idx 13..15 (Op_gm0014..0016) map to Pic_gm90(0..2).
                Pic_gm90(Idx - 13).Visible = True
                Pic_gm90(Idx - 13).Enabled = True

            ' Other options leave the pictures as they were.
            Case Else

        End Select

        ' For this group gm_MSG01 leaves the bar unchanged at Idx 6 and blanks it at 7 and 8.
        Call gm_MSG01(1, Idx)

    End Sub


    ''' <summary>
    ''' Three combo boxes share this handler. Their number goes to gm_MSG01 with sw 2, which has
    ''' text for 1, 10 and 11.
    ''' </summary>
    Private Sub Cmb_gm0001_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                            Handles Cmb_gm0001.Enter, _
                                                                    Cmb_gm0010.Enter, _
                                                                    Cmb_gm0011.Enter

        ' Cmb_gm0001, 0010 and 0011 give Idx 1, 10 and 11.
        Dim Idx As Integer = CInt(Mid(sender.name, 7))
        Call gm_MSG01(2, Idx)

    End Sub


    ''' <summary>
    ''' Pile grids 0 and 1 both show the same pile-position message.
    ''' </summary>
    Private Sub GridofPile0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofPile0.Enter, GridofPile1.Enter

        ' Both pile grids share one message, and sw 3 ignores the index.
        Call gm_MSG01(3, 0)
    End Sub

    ''' <summary>
    ''' Val gives 0 for a name with no numeric suffix, so such a control would give Idx -400. CInt
    ''' in the text-box handlers would throw instead.
    ''' </summary>
    Private Sub Op_gm0400_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0400.Enter, _
                                                                                                Op_gm0401.Enter, _
                                                                                                Op_gm0402.Enter, _
                                                                                                Op_gm0403.Enter, _
                                                                                                Op_gm0404.Enter, _
                                                                                                Op_gm0405.Enter, _
                                                                                                Op_gm0406.Enter, _
                                                                                                Op_gm0407.Enter, _
                                                                                                Op_gm0408.Enter, _
                                                                                                Op_gm0409.Enter, _
                                                                                                Op_gm0410.Enter, _
                                                                                                Op_gm0411.Enter
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = Val(Mid(sender.name, 6)) - 400

        ' Op_gm0400..0411 give Idx 0..11.
        Call gm_MSG02(0, Idx)

    End Sub

    ''' <summary>
    ''' Focus on Bt_gm0400 sets the gm_MSG02 text for sw 2. No MouseMove handler is attached to it,
    ''' unlike Bt_gm0510..0512.
    ''' </summary>
    Private Sub Bt_gm0400_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0400.Enter

        ' The button uses sw 2 with index 0.
        Call gm_MSG02(2, 0)
    End Sub

    ''' <summary>
    ''' Entering a field in this group can redraw a picture before the guidance text is set. The
    ''' redraw is chosen by the field number in the Select below.
    ''' </summary>
    Private Sub Txt_gm0100_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0100.Enter, _
                                                                                                    Txt_gm0101.Enter, _
                                                                                                    Txt_gm0102.Enter, _
                                                                                                    Txt_gm0103.Enter, _
                                                                                                    Txt_gm0104.Enter, _
                                                                                                    Txt_gm0105.Enter, _
                                                                                                    Txt_gm0106.Enter, _
                                                                                                    Txt_gm0107.Enter, _
                                                                                                    Txt_gm0108.Enter, _
                                                                                                    Txt_gm0109.Enter, _
                                                                                                    Txt_gm0110.Enter, _
                                                                                                    Txt_gm0111.Enter, _
                                                                                                    Txt_gm0112.Enter, _
                                                                                                    Txt_gm0113.Enter, _
                                                                                                    Txt_gm0114.Enter, _
                                                                                                    Txt_gm0115.Enter, _
                                                                                                    Txt_gm0116.Enter, _
                                                                                                    Txt_gm0117.Enter, _
                                                                                                    Txt_gm0118.Enter, _
                                                                                                    Txt_gm0119.Enter, _
                                                                                                    Txt_gm0120.Enter, _
                                                                                                    Txt_gm0121.Enter, _
                                                                                                    Txt_gm0122.Enter
        '----------------------------------------------------------------------------------------------
        sender.SelectAll()

        ' Txt_gm0100..0122 give Idx 0..22.
        Dim Idx As Integer = CInt(Mid(sender.name, 7)) - 100

        ' Fields 0..4 redraw with DrawUkehari_T and 5 and 6 with DrawUkehari_D, both into
        ' Pic_bm(2)/Pic_gm(2). Other fields leave the pictures alone.
        Select Case Idx
            ' Example: Txt_gm0103 gives Idx 3, which redraws Pic_bm(2)/Pic_gm(2) with
            ' DrawUkehari_T.
            Case 0, 1, 2, 3, 4
                Call DrawUkehari_T(Pic_bm(2), Pic_gm(2))
            ' Txt_gm0105 and 0106 use DrawUkehari_D, the same routine GridofGLength_Enter calls.
            Case 5, 6
                Call DrawUkehari_D(Pic_bm(2), Pic_gm(2))
            ' Any Idx not listed, such as 7..17 or 21..22, draws nothing and only sets the
            ' message.
            Case 18, 19, 20
                ' For 18 and 19, cNum becomes 0 or 1. For 20 it keeps the value last set here or
                ' by Op_gm0100_Enter. For example, after Op_gm0105 sets cNum to 1, entering
                ' Txt_gm0120 draws with 1.
                If Idx = 18 Or Idx = 19 Then
                    cNum = Idx - 18
                End If
                ' The first argument is Idx - 18, so it is 0, 1 or 2. The option buttons pass -1
                ' instead.
                Call DrawTifuku(Idx - 18, cNum, Pic_bm(8), Pic_gm(8))

        End Select

        ' Resets the shared select-all flag, as in Txt_gm0001_Enter.
        MD_TXT_SEL_FLG = False
        ' sw 0 of gm_MSG03 receives the 0..22 field index.
        Call gm_MSG03(0, Idx)

    End Sub

    ''' <summary>
    ''' The same MD_TXT_SEL_FLG is toggled here as in the 0000..0025, 0200 and 0030 groups, so only
    ''' Enter events reset it.
    ''' </summary>
    Private Sub Txt_gm0100_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                            Handles Txt_gm0100.MouseDown, _
                                                    Txt_gm0101.MouseDown, _
                                                    Txt_gm0102.MouseDown, _
                                                    Txt_gm0103.MouseDown, _
                                                    Txt_gm0104.MouseDown, _
                                                    Txt_gm0105.MouseDown, _
                                                    Txt_gm0106.MouseDown, _
                                                    Txt_gm0107.MouseDown, _
                                                    Txt_gm0108.MouseDown, _
                                                    Txt_gm0109.MouseDown, _
                                                    Txt_gm0110.MouseDown, _
                                                    Txt_gm0111.MouseDown, _
                                                    Txt_gm0112.MouseDown, _
                                                    Txt_gm0113.MouseDown, _
                                                    Txt_gm0114.MouseDown, _
                                                    Txt_gm0115.MouseDown, _
                                                    Txt_gm0116.MouseDown, _
                                                    Txt_gm0117.MouseDown, _
                                                    Txt_gm0118.MouseDown, _
                                                    Txt_gm0119.MouseDown, _
                                                    Txt_gm0120.MouseDown, _
                                                    Txt_gm0121.MouseDown, _
                                                    Txt_gm0122.MouseDown


        ' Same alternating select-all rule as Txt_gm0001_MouseDown. The flag is shared with every
        ' other text-box group.
        If Not MD_TXT_SEL_FLG Then
            ' The flag becomes True on the first press after an Enter.
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        ' SelectAll runs only on the presses that leave the flag True.
        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Handles Op_gm0100 and Op_gm0102..0106, so Idx is 0 or 2..6. Idx 1 does not arrive here.
    ''' </summary>
    Private Sub Op_gm0100_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                        Handles Op_gm0100.Enter, _
                                                                Op_gm0102.Enter, _
                                                                Op_gm0103.Enter, _
                                                                Op_gm0104.Enter, _
                                                                Op_gm0105.Enter, _
                                                                Op_gm0106.Enter
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = Val(Mid(sender.name, 6)) - 100

        ' The message is set first and the picture is drawn after it, the opposite order to
        ' Txt_gm0100_Enter.
        Call gm_MSG03(1, Idx)

        ' Idx 3..6 map pairwise to cNum by integer division: 3 and 4 give 0, and 5 and 6 give 1.
        ' cNum is a form field, so this also decides what a later Txt_gm0120 entry draws.
        If Idx = 3 Or Idx = 4 Or Idx = 5 Or Idx = 6 Then
            ' Worked values: Op_gm0104 gives Idx 4, and (4 - 3) \ 2 = 0. Op_gm0106 gives Idx 6,
            ' and (6 - 3) \ 2 = 1. Idx 0 and 2 change neither cNum nor the picture.
            cNum = (Idx - 3) \ 2
            ' The -1 first argument marks a call from an option button, apart from the 0..2 passed
            ' by Txt_gm0118..0120.
            Call DrawTifuku(-1, cNum, Pic_bm(8), Pic_gm(8))
        End If

    End Sub

    ''' <summary>
    ''' Redraws Pic_gm(2) with DrawUkehari_D, as entering Txt_gm0105 or 0106 does, and then sets the
    ''' gm_MSG03 sw 2 message.
    ''' </summary>
    Private Sub GridofGLength_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Call DrawUkehari_D(Pic_bm(2), Pic_gm(2))

        Call gm_MSG03(2, 0)

    End Sub

    ''' <summary>
    ''' GridofTKNum0 and 1 share gm_MSG03 sw 3, with a fixed index of 0.
    ''' </summary>
    Private Sub GridofTKNum0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKNum0.Enter, _
                                                                                                 GridofTKNum1.Enter

        Call gm_MSG03(3, 0)

    End Sub


    ''' <summary>
    ''' The single Cmb_gm0100 uses gm_MSG03 sw 4.
    ''' </summary>
    Private Sub Cmb_gm0100_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0100.Enter

        Call gm_MSG03(4, 0)

    End Sub
    ''' <summary>
    ''' Besides select-all and guidance, some fields swap which of Pic_gm(6) and Pic_gm(7) is on
    ''' view, chosen by Idx in the Select below.
    ''' </summary>
    Private Sub Txt_gm0200_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0200.Enter, _
                                                                                                    Txt_gm0201.Enter, _
                                                                                                    Txt_gm0202.Enter, _
                                                                                                    Txt_gm0203.Enter, _
                                                                                                    Txt_gm0204.Enter, _
                                                                                                    Txt_gm0205.Enter, _
                                                                                                    Txt_gm0206.Enter, _
                                                                                                    Txt_gm0207.Enter, _
                                                                                                    Txt_gm0208.Enter, _
                                                                                                    Txt_gm0209.Enter, _
                                                                                                    Txt_gm0210.Enter, _
                                                                                                    Txt_gm0211.Enter, _
                                                                                                    Txt_gm0212.Enter, _
                                                                                                    Txt_gm0213.Enter, _
                                                                                                    Txt_gm0214.Enter, _
                                                                                                    Txt_gm0215.Enter, _
                                                                                                    Txt_gm0216.Enter, _
                                                                                                    Txt_gm0217.Enter, _
                                                                                                    Txt_gm0218.Enter, _
                                                                                                    Txt_gm0219.Enter, _
                                                                                                    Txt_gm0220.Enter, _
                                                                                                    Txt_gm0221.Enter, _
                                                                                                    Txt_gm0222.Enter, _
                                                                                                    Txt_gm0223.Enter, _
                                                                                                    Txt_gm0224.Enter, _
                                                                                                    Txt_gm0225.Enter, _
                                                                                                    Txt_gm0226.Enter, _
                                                                                                    Txt_gm0227.Enter, _
                                                                                                    Txt_gm0228.Enter, _
                                                                                                    Txt_gm0229.Enter, _
                                                                                                    Txt_gm0230.Enter, _
                                                                                                    Txt_gm0231.Enter, _
                                                                                                    Txt_gm0232.Enter, _
                                                                                                    Txt_gm0233.Enter, _
                                                                                                    Txt_gm0234.Enter, _
                                                                                                    Txt_gm0235.Enter, _
                                                                                                    Txt_gm0236.Enter, _
                                                                                                    Txt_gm0237.Enter, _
                                                                                                    Txt_gm0238.Enter, _
                                                                                                    Txt_gm0239.Enter, _
                                                                                                    Txt_gm0240.Enter, _
                                                                                                    Txt_gm0241.Enter, _
                                                                                                    Txt_gm0242.Enter, _
                                                                                                    Txt_gm0243.Enter, _
                                                                                                    Txt_gm0244.Enter, _
                                                                                                    Txt_gm0245.Enter, _
                                                                                                    Txt_gm0246.Enter, _
                                                                                                    Txt_gm0247.Enter, _
                                                                                                    Txt_gm0248.Enter, _
                                                                                                    Txt_gm0249.Enter, _
                                                                                                    Txt_gm0250.Enter, _
                                                                                                    Txt_gm0251.Enter, _
                                                                                                    Txt_gm0252.Enter, _
                                                                                                    Txt_gm0253.Enter, _
                                                                                                    Txt_gm0254.Enter, _
                                                                                                    Txt_gm0255.Enter, _
                                                                                                    Txt_gm0256.Enter, _
                                                                                                    Txt_gm0257.Enter, _
                                                                                                    Txt_gm0258.Enter, _
                                                                                                    Txt_gm0259.Enter, _
                                                                                                    Txt_gm0260.Enter, _
                                                                                                    Txt_gm0261.Enter, _
                                                                                                    Txt_gm0262.Enter

        '----------------------------------------------------------------------------------------------
        sender.SelectAll()

        ' Txt_gm0200..0262 give Idx 0..62.
        Dim Idx As Integer = CInt(Mid(sender.name, 7)) - 200

        ' Example: Txt_gm0210 gives Idx 10, so Pic_gm(7) is shown. Txt_gm0258 gives 58, so
        ' Pic_gm(6) comes back.
        Select Case Idx

            ' Idx 8..11 hide and disable Pic_gm(6) and show Pic_gm(7).
            Case 8 To 11
                ' Pic_gm(6) is both hidden and disabled, so it takes no mouse input while
                ' Pic_gm(7) is on view.
                Pic_gm(6).Visible = False
                Pic_gm(6).Enabled = False
                Pic_gm(7).Visible = True


            ' Idx 12..23 and 58 swap back to Pic_gm(6). Other fields leave both pictures as they
            ' are.
            Case 12 To 23, 58
                ' Pic_gm(6) is made visible here, and Pic_gm(7) is hidden and disabled.
                Pic_gm(6).Visible = True
                Pic_gm(7).Visible = False
                Pic_gm(7).Enabled = False

        End Select

        ' Shared select-all flag reset, so the next press in this box selects all.
        MD_TXT_SEL_FLG = False
        ' gm_MSG04 sw 0 receives the 0..62 field index.
        Call gm_MSG04(0, Idx)

    End Sub

    ''' <summary>
    ''' Shares MD_TXT_SEL_FLG with every other text-box group on the form.
    ''' </summary>
    Private Sub Txt_gm0200_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                    Handles Txt_gm0200.MouseDown, _
                                                            Txt_gm0201.MouseDown, _
                                                            Txt_gm0202.MouseDown, _
                                                            Txt_gm0203.MouseDown, _
                                                            Txt_gm0204.MouseDown, _
                                                            Txt_gm0205.MouseDown, _
                                                            Txt_gm0206.MouseDown, _
                                                            Txt_gm0207.MouseDown, _
                                                            Txt_gm0208.MouseDown, _
                                                            Txt_gm0209.MouseDown, _
                                                            Txt_gm0210.MouseDown, _
                                                            Txt_gm0211.MouseDown, _
                                                            Txt_gm0212.MouseDown, _
                                                            Txt_gm0213.MouseDown, _
                                                            Txt_gm0214.MouseDown, _
                                                            Txt_gm0215.MouseDown, _
                                                            Txt_gm0216.MouseDown, _
                                                            Txt_gm0217.MouseDown, _
                                                            Txt_gm0218.MouseDown, _
                                                            Txt_gm0219.MouseDown, _
                                                            Txt_gm0220.MouseDown, _
                                                            Txt_gm0221.MouseDown, _
                                                            Txt_gm0222.MouseDown, _
                                                            Txt_gm0223.MouseDown, _
                                                            Txt_gm0224.MouseDown, _
                                                            Txt_gm0225.MouseDown, _
                                                            Txt_gm0226.MouseDown, _
                                                            Txt_gm0227.MouseDown, _
                                                            Txt_gm0228.MouseDown, _
                                                            Txt_gm0229.MouseDown, _
                                                            Txt_gm0230.MouseDown, _
                                                            Txt_gm0231.MouseDown, _
                                                            Txt_gm0232.MouseDown, _
                                                            Txt_gm0233.MouseDown, _
                                                            Txt_gm0234.MouseDown, _
                                                            Txt_gm0235.MouseDown, _
                                                            Txt_gm0236.MouseDown, _
                                                            Txt_gm0237.MouseDown, _
                                                            Txt_gm0238.MouseDown, _
                                                            Txt_gm0239.MouseDown, _
                                                            Txt_gm0240.MouseDown, _
                                                            Txt_gm0241.MouseDown, _
                                                            Txt_gm0242.MouseDown, _
                                                            Txt_gm0243.MouseDown, _
                                                            Txt_gm0244.MouseDown, _
                                                            Txt_gm0245.MouseDown, _
                                                            Txt_gm0246.MouseDown, _
                                                            Txt_gm0247.MouseDown, _
                                                            Txt_gm0248.MouseDown, _
                                                            Txt_gm0249.MouseDown, _
                                                            Txt_gm0250.MouseDown, _
                                                            Txt_gm0251.MouseDown, _
                                                            Txt_gm0252.MouseDown, _
                                                            Txt_gm0253.MouseDown, _
                                                            Txt_gm0254.MouseDown, _
                                                            Txt_gm0255.MouseDown, _
                                                            Txt_gm0256.MouseDown, _
                                                            Txt_gm0257.MouseDown, _
                                                            Txt_gm0258.MouseDown, _
                                                            Txt_gm0259.MouseDown, _
                                                            Txt_gm0260.MouseDown, _
                                                            Txt_gm0261.MouseDown, _
                                                            Txt_gm0262.MouseDown


        ' Same alternating select-all rule. An Enter in any group resets the shared flag.
        If Not MD_TXT_SEL_FLG Then
            ' The toggle and the SelectAll below work the same way as in the other MouseDown
            ' handlers.
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If

    End Sub


    ''' <summary>
    ''' Val from position 7, minus 200. Cmb_gm0203 gives 3, one of the panel-switching cases, while
    ''' Cmb_gm0200..0202 give 0..2 and switch nothing.
    ''' </summary>
    Private Sub Cmb_gm0200_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0200.Enter, Cmb_gm0201.Enter, Cmb_gm0202.Enter, Cmb_gm0203.Enter, Cmb_gm0204.Enter, Cmb_gm0205.Enter, Cmb_gm0206.Enter
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = Val(Mid(sender.name, 7)) - 200

        ' Guidance is set for every Cmb_gm0200..0206, but only Idx 3..6 also switch panels.
        ' Nothing here hides GroupBox30 and GroupBox23 again.
        Call gm_MSG04(1, Idx)

        ' Idx 0..2 match no case, so those combo boxes leave the group boxes and Pic_gm0008 as
        ' they are.
        Select Case Idx
            Case 3, 4, 5, 6
                ' 主桁構造作業用コントロール表示

                GroupBox30.Visible = True
                ' Visible and Enabled are both set, so the controls inside GroupBox30 can take
                ' input.
                GroupBox30.Enabled = True
                GroupBox23.Visible = True
                GroupBox23.Enabled = True

                ' Pic_gm0008 is hidden while the two group boxes are shown.
                Pic_gm0008.Visible = False
                ' Disabled along with hidden, so Pic_gm0008 takes no mouse input while the group
                ' boxes are shown.
                Pic_gm0008.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Op_gm0200 and 0201 share gm_MSG04 sw 2, with a fixed index of 0.
    ''' </summary>
    Private Sub Op_gm0200_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0200.Enter, _
                                                                                                    Op_gm0201.Enter

        Call gm_MSG04(2, 0)

    End Sub
    Private Sub GridofTKNum2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKNum2.Enter, _
                                                                                                GridofTKNum3.Enter

        ' Same swap as for Txt_gm0208..0211, so these grids also show Pic_gm(7).
        Pic_gm(6).Visible = False
        Pic_gm(6).Enabled = False
        Pic_gm(7).Visible = True


        ' gm_MSG04 sw 3 for GridofTKNum2 and 3, after the picture swap above.
        Call gm_MSG04(3, 0)

    End Sub




    ''' <summary>
    ''' Bt_gm0510..0512 pass 0..2 to gm_MSG06 with sw 0. The MouseMove handler below sends the same
    ''' pair.
    ''' </summary>
    Private Sub Bt_gm0510_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0510.Enter, _
                                                                                                Bt_gm0511.Enter, _
                                                                                                Bt_gm0512.Enter

        ' Bt_gm0510..0512 give Idx 0..2.
        Dim Idx As Integer = Val(Mid(sender.name, 6)) - 510

        Call gm_MSG06(0, Idx)

    End Sub

    ''' <summary>
    ''' Uses the same Idx parsing as the Enter handler, so hovering and focusing show the same text
    ''' for each button.
    ''' </summary>
    Private Sub Bt_gm0510_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                                Handles Bt_gm0510.MouseMove, _
                                                                        Bt_gm0511.MouseMove, _
                                                                        Bt_gm0512.MouseMove
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = Val(Mid(sender.name, 6)) - 510

        ' MouseMove repeats the Enter message, so guidance appears on hover without focus. The
        ' label is rewritten on every pointer move.
        Call gm_MSG06(0, Idx)

    End Sub

    ''' <summary>
    ''' Text boxes Txt_gm0600..0610 use gm_MSG07 with sw 0. Select-all and the shared flag work as
    ''' in the other groups.
    ''' </summary>
    Private Sub Txt_gm0600_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                Handles Txt_gm0600.Enter, _
                                                                                        Txt_gm0601.Enter, _
                                                                                        Txt_gm0602.Enter, _
                                                                                        Txt_gm0603.Enter, _
                                                                                        Txt_gm0604.Enter, _
                                                                                        Txt_gm0605.Enter, _
                                                                                        Txt_gm0606.Enter, _
                                                                                        Txt_gm0607.Enter, _
                                                                                        Txt_gm0608.Enter, _
                                                                                        Txt_gm0609.Enter, _
                                                                                        Txt_gm0610.Enter

        '----------------------------------------------------------------------------------------------
        sender.SelectAll()
        ' Txt_gm0600..0610 give Idx 0..10.
        Dim Idx As Integer = CInt(Mid(sender.name, 7)) - 600
        ' The flag is reset after SelectAll and before the message, in the same order as the other
        ' text-box Enter handlers.
        MD_TXT_SEL_FLG = False
        Call gm_MSG07(0, Idx)

    End Sub

    ''' <summary>
    ''' Same toggle of the shared MD_TXT_SEL_FLG as in the other text-box MouseDown handlers.
    ''' </summary>
    Private Sub Txt_gm0600_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                            Handles Txt_gm0600.MouseDown, _
                                                                    Txt_gm0601.MouseDown, _
                                                                    Txt_gm0602.MouseDown, _
                                                                    Txt_gm0603.MouseDown, _
                                                                    Txt_gm0604.MouseDown, _
                                                                    Txt_gm0605.MouseDown, _
                                                                    Txt_gm0606.MouseDown, _
                                                                    Txt_gm0607.MouseDown, _
                                                                    Txt_gm0608.MouseDown, _
                                                                    Txt_gm0609.MouseDown, _
                                                                    Txt_gm0610.MouseDown

        ' Same alternating select-all rule as the other text-box groups.
        If Not MD_TXT_SEL_FLG Then
            ' The first press after Enter sets True, so the whole text is selected.
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If

    End Sub


    ''' <summary>
    ''' CInt from position 6, minus 600: Op_gm0600 gives 0 and Op_gm0604 gives 4, passed to gm_MSG07
    ''' with sw 1.
    ''' </summary>
    Private Sub Op_gm0600_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0600.Enter, _
                                                                                                    Op_gm0601.Enter, _
                                                                                                    Op_gm0602.Enter, _
                                                                                                    Op_gm0603.Enter, _
                                                                                                    Op_gm0604.Enter
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = CInt(Mid(sender.name, 6)) - 600

        ' Op_gm0600..0604 give Idx 0..4.
        Call gm_MSG07(1, Idx)

    End Sub


    ''' <summary>
    ''' The single list box uses gm_MSG07 sw 2, with a fixed index of 0.
    ''' </summary>
    Private Sub List_gm0600_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_gm0600.Enter

        Call gm_MSG07(2, 0)

    End Sub

    ''' <summary>
    ''' Op_gm0800..0804 feed gm_MSG09 with sw 0.
    ''' </summary>
    Private Sub Op_gm0800_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0800.Enter, _
                                                                                                    Op_gm0801.Enter, _
                                                                                                    Op_gm0802.Enter, _
                                                                                                    Op_gm0803.Enter, _
                                                                                                    Op_gm0804.Enter

        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = CInt(Mid(sender.name, 6)) - 800

        ' Op_gm0800..0804 give Idx 0..4.
        Call gm_MSG09(0, Idx)

    End Sub


    ''' <summary>
    ''' Cmb_gm0800 uses gm_MSG09 sw 1.
    ''' </summary>
    Private Sub Cmb_gm0800_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0800.Enter

        Call gm_MSG09(1, 0)

    End Sub


    ''' <summary>
    ''' Val from position 7, minus 900: Cmb_gm0904 gives 4. Indexes 4 and 5 correspond to the
    ''' Cmb_gm90 slots that the navigation buttons at the top of this file step through.
    ''' </summary>
    Private Sub Cmb_gm0900_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0900.Enter, _
                                                                                                    Cmb_gm0901.Enter, _
                                                                                                    Cmb_gm0902.Enter, _
                                                                                                    Cmb_gm0903.Enter, _
                                                                                                    Cmb_gm0904.Enter, _
                                                                                                    Cmb_gm0905.Enter
        '----------------------------------------------------------------------------------------------
        Dim Idx As Integer = Val(Mid(sender.name, 7)) - 900

        ' Cmb_gm0900..0905 give Idx 0..5.
        Call gm_MSG10(0, Idx)

    End Sub


    ''' <summary>
    ''' Focus on Bt_gm0900 shows gm_MSG10 sw 1. The MouseMove handler below shows the same text on
    ''' hover.
    ''' </summary>
    Private Sub Bt_gm0900_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0900.Enter

        Call gm_MSG10(1, 0)

    End Sub

    ''' <summary>
    ''' Rewrites the status label on every pointer move over the button. The text does not change
    ''' between moves.
    ''' </summary>
    Private Sub Bt_gm0900_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_gm0900.MouseMove

        ' As with Bt_gm0510, hovering shows the same text as focus.
        Call gm_MSG10(1, 0)

    End Sub

    ''' <summary>
    ''' Focus on GridofTKPos sets gm_MSG10 sw 2. Picking rows in the grid is handled by its
    ''' CellClick and CurrentCellChanged handlers above.
    ''' </summary>
    Private Sub GridofTKPos_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofTKPos.Enter

        Call gm_MSG10(2, 0)

    End Sub

    ''' <summary>
    ''' Txt_gm0030..0087 subtract 30, so Txt_gm0030 gives 0 and Txt_gm0087 gives 57, passed to
    ''' gm_MSG11 with sw 0.
    ''' </summary>
    Private Sub Txt_gm0030_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0030.Enter, _
                                                                                                     Txt_gm0031.Enter, _
                                                                                                     Txt_gm0032.Enter, _
                                                                                                     Txt_gm0033.Enter, _
                                                                                                     Txt_gm0034.Enter, _
                                                                                                     Txt_gm0035.Enter, _
                                                                                                     Txt_gm0036.Enter, _
                                                                                                     Txt_gm0037.Enter, _
                                                                                                     Txt_gm0038.Enter, _
                                                                                                     Txt_gm0039.Enter, _
                                                                                                     Txt_gm0040.Enter, _
                                                                                                     Txt_gm0041.Enter, _
                                                                                                     Txt_gm0042.Enter, _
                                                                                                     Txt_gm0043.Enter, _
                                                                                                     Txt_gm0044.Enter, _
                                                                                                     Txt_gm0045.Enter, _
                                                                                                     Txt_gm0046.Enter, _
                                                                                                     Txt_gm0047.Enter, _
                                                                                                     Txt_gm0048.Enter, _
                                                                                                     Txt_gm0049.Enter, _
                                                                                                     Txt_gm0050.Enter, _
                                                                                                     Txt_gm0051.Enter, _
                                                                                                     Txt_gm0052.Enter, _
                                                                                                     Txt_gm0053.Enter, _
                                                                                                     Txt_gm0054.Enter, _
                                                                                                     Txt_gm0055.Enter, _
                                                                                                     Txt_gm0056.Enter, _
                                                                                                     Txt_gm0057.Enter, _
                                                                                                     Txt_gm0058.Enter, _
                                                                                                     Txt_gm0059.Enter, _
                                                                                                     Txt_gm0060.Enter, _
                                                                                                     Txt_gm0061.Enter, _
                                                                                                     Txt_gm0062.Enter, _
                                                                                                     Txt_gm0063.Enter, _
                                                                                                     Txt_gm0064.Enter, _
                                                                                                     Txt_gm0065.Enter, _
                                                                                                     Txt_gm0066.Enter, _
                                                                                                     Txt_gm0067.Enter, _
                                                                                                     Txt_gm0068.Enter, _
                                                                                                     Txt_gm0069.Enter, _
                                                                                                     Txt_gm0070.Enter, _
                                                                                                     Txt_gm0071.Enter, _
                                                                                                     Txt_gm0072.Enter, _
                                                                                                     Txt_gm0073.Enter, _
                                                                                                     Txt_gm0074.Enter, _
                                                                                                     Txt_gm0075.Enter, _
                                                                                                     Txt_gm0076.Enter, _
                                                                                                     Txt_gm0077.Enter, _
                                                                                                     Txt_gm0078.Enter, _
                                                                                                     Txt_gm0079.Enter, _
                                                                                                     Txt_gm0080.Enter, _
                                                                                                     Txt_gm0081.Enter, _
                                                                                                     Txt_gm0082.Enter, _
                                                                                                     Txt_gm0083.Enter, _
                                                                                                     Txt_gm0084.Enter, _
                                                                                                     Txt_gm0085.Enter, _
                                                                                                     Txt_gm0086.Enter, _
                                                                                                     Txt_gm0087.Enter

        '----------------------------------------------------------------------------------------------
        sender.selectAll()
        ' Txt_gm0030..0087 give Idx 0..57. These are separate from Txt_gm0000..0025, which use
        ' gm_MSG01.
        Dim Idx As Integer = CInt(Mid(sender.name, 7)) - 30

        ' Shared flag reset, as in the other Enter handlers, so the next mouse press in this box
        ' selects all.
        MD_TXT_SEL_FLG = False
        ' gm_MSG11 sw 0 receives the 0..57 index.
        Call gm_MSG11(0, Idx)

    End Sub


    ''' <summary>
    ''' Same toggle of MD_TXT_SEL_FLG. The Enter handler just above resets it for this group.
    ''' </summary>
    Private Sub Txt_gm0030_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                        Handles Txt_gm0030.MouseDown, _
                                                                Txt_gm0031.MouseDown, _
                                                                Txt_gm0032.MouseDown, _
                                                                Txt_gm0033.MouseDown, _
                                                                Txt_gm0034.MouseDown, _
                                                                Txt_gm0035.MouseDown, _
                                                                Txt_gm0036.MouseDown, _
                                                                Txt_gm0037.MouseDown, _
                                                                Txt_gm0038.MouseDown, _
                                                                Txt_gm0039.MouseDown, _
                                                                Txt_gm0040.MouseDown, _
                                                                Txt_gm0041.MouseDown, _
                                                                Txt_gm0042.MouseDown, _
                                                                Txt_gm0043.MouseDown, _
                                                                Txt_gm0044.MouseDown, _
                                                                Txt_gm0045.MouseDown, _
                                                                Txt_gm0046.MouseDown, _
                                                                Txt_gm0047.MouseDown, _
                                                                Txt_gm0048.MouseDown, _
                                                                Txt_gm0049.MouseDown, _
                                                                Txt_gm0050.MouseDown, _
                                                                Txt_gm0051.MouseDown, _
                                                                Txt_gm0052.MouseDown, _
                                                                Txt_gm0053.MouseDown, _
                                                                Txt_gm0054.MouseDown, _
                                                                Txt_gm0055.MouseDown, _
                                                                Txt_gm0056.MouseDown, _
                                                                Txt_gm0057.MouseDown, _
                                                                Txt_gm0058.MouseDown, _
                                                                Txt_gm0059.MouseDown, _
                                                                Txt_gm0060.MouseDown, _
                                                                Txt_gm0061.MouseDown, _
                                                                Txt_gm0062.MouseDown, _
                                                                Txt_gm0063.MouseDown, _
                                                                Txt_gm0064.MouseDown, _
                                                                Txt_gm0065.MouseDown, _
                                                                Txt_gm0066.MouseDown, _
                                                                Txt_gm0067.MouseDown, _
                                                                Txt_gm0068.MouseDown, _
                                                                Txt_gm0069.MouseDown, _
                                                                Txt_gm0070.MouseDown, _
                                                                Txt_gm0071.MouseDown, _
                                                                Txt_gm0072.MouseDown, _
                                                                Txt_gm0073.MouseDown, _
                                                                Txt_gm0074.MouseDown, _
                                                                Txt_gm0075.MouseDown, _
                                                                Txt_gm0076.MouseDown, _
                                                                Txt_gm0077.MouseDown, _
                                                                Txt_gm0078.MouseDown, _
                                                                Txt_gm0079.MouseDown, _
                                                                Txt_gm0080.MouseDown, _
                                                                Txt_gm0081.MouseDown, _
                                                                Txt_gm0082.MouseDown, _
                                                                Txt_gm0083.MouseDown, _
                                                                Txt_gm0084.MouseDown, _
                                                                Txt_gm0085.MouseDown, _
                                                                Txt_gm0086.MouseDown, _
                                                                Txt_gm0087.MouseDown


        ' Same alternating select-all rule as the other text-box groups.
        If Not MD_TXT_SEL_FLG Then
            ' The first press after Enter sets True, the next sets False, and so on.
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        If MD_TXT_SEL_FLG Then
            sender.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' sw selects the kind of control. 0 is text boxes (Idx is the name number), 1 is option
    ''' buttons (name number minus 1), 2 is combo boxes, and 3 is the pile grids. An index with no
    ''' case leaves the status bar text as it was.
    ''' </summary>
    Private Sub gm_MSG01(sw As Integer, Index As Integer) 'コントロールガイダンスメッセージ
        ' Each sw branch has its own Index numbering, so the same Index can show different text
        ' under different sw values.
        Select Case sw
            ' Text boxes: Index equals the name number. For example, Txt_gm0012 shows the
            ' cathodic-protection effectiveness message at Case 12.
            Case 0
                Select Case Index
                    Case 0
                        ' The 60-character limit appears only in this message text. Nothing in
                        ' this method checks the length.
                        ToolStripStatusLabel1.Text = "業務名称を入力します(半角60文字まで)"
                    Case 1
                        ToolStripStatusLabel1.Text = "上部工の長さを入力します"
                    Case 2
                        ToolStripStatusLabel1.Text = "上部工の幅を入力します"
                    Case 3
                        ToolStripStatusLabel1.Text = "上部工天端高を入力します"
                    Case 4
                        ToolStripStatusLabel1.Text = "上部工下端高を入力します"
                    ' Case 5 has text, but Txt_gm0005 is not in the handler lists of
                    ' Txt_gm0001_Enter, so this case is not reached from there.
                    Case 5
                        ToolStripStatusLabel1.Text = "渡版幅を入力します（0.0 の場合、渡版はありません）"
                    ' Four boxes, Txt_gm0006..0009, share one ground-surface message.
                    Case 6 To 9
                        ToolStripStatusLabel1.Text = "地表面の各諸元を入力します"
                    ' Txt_gm0010 and 0011 both show the pile-count message.
                    Case 10 To 11
                        ToolStripStatusLabel1.Text = "杭の本数を入力します"
                    Case 12
                        ToolStripStatusLabel1.Text = "電気防食有効率を入力します"
                    Case 13
                        ToolStripStatusLabel1.Text = "電気防食有効年数を入力します"
                    Case 14
                        ToolStripStatusLabel1.Text = "耐用年数を入力します"
                    ' Case 15 shows a typical value range, 40.0 to 80.0, rather than a field name.
                    Case 15
                        ToolStripStatusLabel1.Text = "通常 40.0 ～ 80.0 の値を入力します"
                    Case 16
                        ToolStripStatusLabel1.Text = "コンクリート（受梁）の設計基準強度を入力します"
                    Case 17
                        ToolStripStatusLabel1.Text = "コンクリート－ヤング係数を入力します"
                    Case 18
                        ToolStripStatusLabel1.Text = "鉄筋－ヤング係数を入力します"
                    Case 19
                        ToolStripStatusLabel1.Text = "鉄筋－引張降伏強度を入力します"
                    Case 20
                        ToolStripStatusLabel1.Text = "鉄筋－引張強度を入力します"
                    Case 21
                        ToolStripStatusLabel1.Text = "設計震度を入力します"
                    ' The message says that 0.0 means the road bridge specification is followed.
                    ' Cases 22 and 23 differ only in the source value, N or E0.
                    Case 22
                        ToolStripStatusLabel1.Text = "地盤反力係数の推定に用いる係数α（N値→kh値）を入力します（0.0 の場合は道路橋示方書に従う）"
                    Case 23
                        ToolStripStatusLabel1.Text = "地盤反力係数の推定に用いる係数α（E0値→kh値）を入力します（0.0 の場合は道路橋示方書に従う）"
                    Case 24
                        ToolStripStatusLabel1.Text = "コンクリート（主桁）の設計基準強度を入力します"
                End Select
            ' Option buttons: Index is the name number minus 1, and most texts are shared by
            ' pairs. For example, Op_gm0001 and 0002 give Index 0 and 1 and one message.
            Case 1
                Select Case Index
                    Case 0, 1
                        ToolStripStatusLabel1.Text = "計算する検討方向を指定します"
                    Case 2, 3
                        ToolStripStatusLabel1.Text = "桁丸めの計算方法を指定します"
                    ' Indexes 4 and 5 come from Op_gm0005 and 0006, the same buttons that show
                    ' Pic_gm91 in Op_gm0001_Enter.
                    Case 4, 5
                        ToolStripStatusLabel1.Text = "梁に移動荷重を作用させる場合での設置方向を指定します"
                    ' Index 6 sets nothing, so the previous text stays.
                    Case 6
                    ' Indexes 7 and 8 blank the bar instead of keeping old text.
                    Case 7, 8
                        ToolStripStatusLabel1.Text = ""
                    Case 9, 10
                        ToolStripStatusLabel1.Text = "受梁の設置方向を指定します"
                    Case 11, 12
                        ToolStripStatusLabel1.Text = "かぶりの設定方法を指定します"
                    ' Indexes 13..15 come from Op_gm0014..0016, the same buttons that show
                    ' Pic_gm90(0..2) in Op_gm0001_Enter.
                    Case 13, 14, 15
                        ToolStripStatusLabel1.Text = "影響線に作用する移動荷重の設置方法を指定します"
                    Case 16, 17
                        ToolStripStatusLabel1.Text = "梁－上載荷重の計算方法を指定します"
                    Case 18, 19
                        ToolStripStatusLabel1.Text = "剛性係数の修正での計算方法を指定します"
                    ' Index 20 and 21 come from Op_gm0021 and 0022, the last two buttons handled
                    ' by Op_gm0001_Enter.
                    Case 20, 21
                        ToolStripStatusLabel1.Text = "連結桁の結合条件を指定します"
                End Select
            ' Combo boxes: Cmb_gm0001 gives Index 1, and Cmb_gm0010 and 0011 give 10 and 11.
            Case 2
                Select Case Index
                    Case 1
                        ToolStripStatusLabel1.Text = "上部工と陸地部との結合条件を指定します"
                    ' Indexes 2..9 set nothing, so the previous text stays.
                    Case 2 To 9
                    ' Both Cmb_gm0010 and Cmb_gm0011 show the same message about which part to
                    ' calculate.
                    Case 10, 11
                        ToolStripStatusLabel1.Text = "横桟橋の計算検討箇所を指定します"
                End Select
            ' One message for both pile grids, whatever Index is passed.
            Case 3
                ToolStripStatusLabel1.Text = "杭の設置位置を入力します"
        End Select

    End Sub

End Class
End Namespace
