' Event handlers of the main form for a drawing view (drawn into Pic_bm(10) and shown in
' Pic_gm(10)), the calculation run, a pile grid (GridofKuiSun), and check-box grids that mirror
' flag arrays in Blgdata. The run command chains external programs one after another in the
' working folder PCJ_PATH, with the form disabled and checks between stages that can stop the
' chain. The Set_/Get_ grid methods come in pairs: Set copies stored 0/nonzero flags into Boolean
' cells, and Get writes 0/1 back after committing edits, using the same column map. Both pick KpHT
' or KpHH by Blgdata.Kihon.S_Hoko, so that value must not change between a Set and its Get.
Imports VB = Microsoft.VisualBasic

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form







    Private Sub Op_gm0700_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm0701.CheckedChanged, Op_gm0700.CheckedChanged


        Dim j As Integer
        Dim Idx As Integer

        Idx = Val(Mid(sender.Name, 7)) - 700

        ' Needs at least one pile in both directions, otherwise the combo is left as it was. This
        ' also means the list built below is never empty, so selecting index 0 is valid.
        If Kui_P(0) <= 0 Or Kui_P(1) <= 0 Then Exit Sub

        Cmb_gm0700.Items.Clear()
        ' Resets the stored combo position before the list is rebuilt and index 0 is selected.
        CmbNum7 = 0

        ' When Op_gm70(1) is checked, there is one entry per pile row in direction 1 (Kui_P(1));
        ' otherwise there is one per row in direction 0 (Kui_P(0)).
        If Op_gm70(1).Checked = True Then
            For j = 1 To Kui_P(1)
                Cmb_gm0700.Items.Add("法線直角方向　杭" & ValToStr(j, "#0", 8) & "  " & "列目")
            Next
        Else
            For j = 1 To Kui_P(0)
                Cmb_gm0700.Items.Add("法線平行方向　杭" & ValToStr(j, "#0", 8) & "  " & "列目")
            Next
        End If

        Cmb_gm0700.SelectedIndex = 0

        ' Redraws into the bitmap first, then Refresh repaints the picture box so the new drawing
        ' shows.
        Dan_Draw.Draw_Moshiki(Pic_bm(10), Pic_gm(10))

        Pic_gm(10).Refresh()

    End Sub
    Private Sub Op_gm0702_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm0702.CheckedChanged

        ' Only the button that becomes checked sets Disp_mode, so the event raised by the button
        ' being unchecked leaves it alone.
        If Op_gm0702.Checked = True Then
            Disp_mode = 0
        End If
    End Sub

    Private Sub Op_gm0703_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm0703.CheckedChanged

        If Op_gm0703.Checked = True Then
            Disp_mode = 1
        End If

    End Sub

    ''' <summary>
    ''' Resets the view: -1 clears the mouse selection and display modes, and the min/max and scale
    ''' are rebuilt from the data (argument 0). Both option buttons are then cleared before the
    ''' picture is repainted.
    ''' </summary>
    Private Sub Bt_gm0710_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0710.Click

        Mouse_sw = -1
        Disp_mode = -1

        Dan_Draw.MK_PCJ_MIN_MAX(0)
        Dan_Draw.Mk_Pir_Scl()

        Op_gm71(0).Checked = False
        Op_gm71(1).Checked = False

        Pic_gm(10).Refresh()
        Pic_gm(10).Refresh()

    End Sub
    Private Sub Sb_H_gm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sb_H_gm.ValueChanged

        ' The scroll bar works as a step button. A nonzero value moves the view one step by its
        ' sign, then the value is set back to 0. That reset raises this event again, and this line
        ' ends it.
        If Sb_H_gm.Value = 0 Then Exit Sub

        ' While a selection box is active (Mouse_sw > 0), its corner is turned into model
        ' coordinates before the move and back into screen coordinates after it. This keeps the
        ' box over the same model point when it is redrawn in white.
        If Mouse_sw > 0 Then
            Dan_Draw.GzToKz(Mouse_xa, Mouse_ya, Mouse_kx, Mouse_ky)
        End If

        ' Direction codes 2 and 3 move the view horizontally; the vertical handler below uses 0
        ' and 1.
        If Sb_H_gm.Value > 0 Then
            Dan_Draw.Move_Disp(2, Pic_gm(10))
        Else
            Dan_Draw.Move_Disp(3, Pic_gm(10))
        End If

        If Mouse_sw > 0 Then
            Dan_Draw.KzToGz(Mouse_kx, Mouse_ky, Mouse_xa, Mouse_ya)
            Pic_bm(10).DrawRectangle(Pens.White, Mouse_xa, Mouse_ya, Mouse_xb, Mouse_yb)
        End If

        Sb_H_gm.Value = 0
    End Sub

    Private Sub Sb_V_gm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sb_V_gm.ValueChanged
        ' Same step-and-reset scheme as the horizontal bar, using vertical move codes 0 and 1.
        If Sb_V_gm.Value = 0 Then Exit Sub

        If Mouse_sw > 0 Then
            Dan_Draw.GzToKz(Mouse_xa, Mouse_ya, Mouse_kx, Mouse_ky)
        End If

        If Sb_V_gm.Value > 0 Then
            Dan_Draw.Move_Disp(0, Pic_gm(10))
        Else
            Dan_Draw.Move_Disp(1, Pic_gm(10))
        End If

        If Mouse_sw > 0 Then
            Dan_Draw.KzToGz(Mouse_kx, Mouse_ky, Mouse_xa, Mouse_ya)
            Pic_bm(10).DrawRectangle(Pens.White, Mouse_xa, Mouse_ya, Mouse_xb, Mouse_yb)
        End If

        Sb_V_gm.Value = 0
    End Sub

    Private Sub MenuItem_RunCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_RunCal.Click, ToolStripButton4.Click

        Dim psi As System.Diagnostics.Process

        Dim Ret As Integer
        Dim Ans As Integer
        Dim epi As System.Diagnostics.Process
        Dim hpi As System.Diagnostics.Process


        ' Stops before anything is saved if the input check returns 1 or SP_MODE is negative after
        ' the protection check. It also stops if the user cancels the save prompt.
        ChkPCJData()

        Ret = Data_Check()

        If Ret = 1 Then Exit Sub

        ' Later steps use relative names (Dir, Kill, the saved files and the started programs), so
        ' the drive and folder must be PCJ_PATH first.
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        basMenuCheck.Chk_Protect_Attest()

        If SP_MODE < 0 Then
            Exit Sub
        End If

        Ans = SaveCheck()

        If Ans = vbCancel Then Exit Sub

        ' Removes csv output and the CEK_FLG/CAL_FLG files left in the working folder by an
        ' earlier run before the stages start.
        If Dir("*.csv") <> "" Then Kill("*.csv")
        If Dir("CEK_FLG") <> "" Then Kill("CEK_FLG")
        If Dir("CAL_FLG") <> "" Then Kill("CAL_FLG")

        ' Clears counters and the six Cmb90 selections so the result display starts from a fresh
        ' state.
        FgNm = 0
        HkNm = 0

        PO = 0
        dp = 0

        Cmb90(0) = 0
        Cmb90(1) = 0
        Cmb90(2) = 0
        Cmb90(3) = 0
        Cmb90(4) = 0
        Cmb90(5) = 0

        ' Writes the input files to the working folder before the external stages start.
        SaveFileAs("PCJ_WIN.CAL", 1)

        SaveFileAs("PCJ_WIN_SI.CAL", 1)

        Save_Horo_Data_PCK(PCJ_PATH & "\HoroDataPC.hro")

        Call Save_TIME_AND_FILEName(0)

        FState.CAL = 0

        ' The form stays disabled while the stages run. Every exit from here on sets Enabled back
        ' to True and focuses the form, and any new early exit must do the same or the window
        ' stays unusable.
        Me.Enabled = False

        ' Each stage is started and waited on before the next one. The order is PCCreateData, pile
        ' check, matrix check, PCEffect, flag check, PCExamine, result save, PCFileCreate.
        epi = Process.Start("PCCreateData.exe")
        epi.WaitForExit()

        epi.Close()
        epi.Dispose()

        '==============================
        If Data_Check_Kui() = 1 Then
            Me.Enabled = True
            Me.Focus()
            Exit Sub

        End If
        '============================

        '======================
        '　Check Data for Calculation of PCKalkuration Program
        '======================

        If Data_Check_Mtx() <> 0 Then
            Me.Enabled = True
            Me.Focus()
            Exit Sub
        End If

        ' Starts only when both checks on the created data have passed.
        psi = Process.Start("PCEffect.exe")
        psi.WaitForExit()

        psi.Close()
        psi.Dispose()
        '=================================
        '　データ整合チェック
        '=================================

        Ret = Read_CEK_Flg()

        If Ret <> 0 Then
            Me.Enabled = True
            Me.Focus()
            Exit Sub
        End If
        '=====================================================

        hpi = Process.Start("PCExamine.exe")
        hpi.WaitForExit()

        hpi.Close()
        hpi.Dispose()

        ' Saved after PCExamine and before PCFileCreate runs.
        Call Save_CAL_FILE(0)

        psi = Process.Start("PCFileCreate.exe")

        psi.WaitForExit()

        psi.Close()
        psi.Dispose()

        ' Loads tab 9 and then shows the results once the last stage has exited.
        SetTabData(9)

        Me.Enabled = True

        Me.Focus()

        Call Disp_Rslt()


        Me.Enabled = True
    End Sub
    Private Sub GridofKuiSun_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofKuiSun.Enter

        gm_MSG02(1, 0)

    End Sub

    Private Sub GridofKuiSun_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofKuiSun.CellClick

        Dim i, j As Integer

        ' First clears any earlier highlight on every cell. It then highlights the whole column of
        ' the current cell white on navy and keeps that column index in Pil_Ret.
        For i = 0 To GridofKuiSun.Rows.Count - 1
            For j = 0 To GridofKuiSun.Columns.Count - 1
                GridofKuiSun.Rows(i).Cells(j).Style.ForeColor = Color.Black         ' 文字色
                GridofKuiSun.Rows(i).Cells(j).Style.BackColor = Color.White         ' 背景色
            Next
        Next
        Pil_Ret = GridofKuiSun.CurrentCell.ColumnIndex

        For i = 0 To GridofKuiSun.Rows.Count - 1
            GridofKuiSun.Rows(i).Cells(Pil_Ret).Style.ForeColor = Color.White       ' 文字色
            GridofKuiSun.Rows(i).Cells(Pil_Ret).Style.BackColor = Color.Navy        ' 背景色
        Next

    End Sub

    Private Sub GridofKuiSun_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofKuiSun.CellDoubleClick

        ' Opens frmKuiSun as a modal dialog, so this handler returns only after it is closed.
        frmKuiSun.ShowDialog()

    End Sub

    Private Sub GridofKuiSun_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofKuiSun.Leave

        Dim i, j As Integer

        ' Removes the column highlight when focus leaves the grid. Pil_Ret keeps the last clicked
        ' column.
        For i = 0 To GridofKuiSun.Rows.Count - 1
            For j = 0 To GridofKuiSun.Columns.Count - 1
                GridofKuiSun.Rows(i).Cells(j).Style.ForeColor = Color.Black     ' 文字色
                GridofKuiSun.Rows(i).Cells(j).Style.BackColor = Color.White     ' 背景色
            Next
        Next

    End Sub

    Private Sub Bt_gm0610_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0610.Click

    End Sub

    Private Sub Chk_gm0800_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Idx As Integer

        ' The index comes from the control name: for "Chk_gm0801", Mid from position 7 gives
        ' "801", and 801 − 800 = 1, so panel 1 follows check box 1.
        Idx = Val(Mid(sender.Name, 7)) - 800

        If Chk_gm80(Idx).Checked = True Then
            Pnl_gm80(Idx).BackColor = Color.LightGreen
        Else
            Pnl_gm80(Idx).BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Loads combination flags into a check-box grid and then sizes the grid to its visible columns
    ''' and rows. Index 0 fills 7 rows × 16 cells from Kke, and Index 1 fills 4 rows × 15 cells from
    ''' Kss. Any other Index only resizes the grid.
    ''' </summary>
    Private Sub Set_Grid_Combi_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)

        Dim i, j As Integer

        Dim Gheight As Single       ' Grid_ Height
        Dim Gwidht As Single        ' Girid_ Width

        Dim MkInp(15) As Integer

        Select Case Index

            Case 0

                ' MkInp maps a grid column to a data column. For Index 0 it is one-to-one.
                MkInp(0) = 0
                MkInp(1) = 1
                MkInp(2) = 2
                MkInp(3) = 3
                MkInp(4) = 4
                MkInp(5) = 5
                MkInp(6) = 6
                MkInp(7) = 7
                MkInp(8) = 8
                MkInp(9) = 9
                MkInp(10) = 10
                MkInp(11) = 11
                MkInp(12) = 12
                MkInp(13) = 13
                MkInp(14) = 14
                MkInp(15) = 15


                ' Columns 9 to 11 are hidden, but their cells are still filled and later read back
                ' by Get_Grid_Combi_Data.
                Grid.Columns(9).Visible = False
                Grid.Columns(10).Visible = False
                Grid.Columns(11).Visible = False

                '２００９．５．２２追記
                If Blgdata.Kihon.S_Hoko = 0 Then
                    ' With S_Hoko = 0 the KpHT flags are shown with columns 4 and 5 visible.
                    ' Otherwise the KpHH flags are shown with those columns hidden.
                    Grid.Columns(4).Visible = True
                    Grid.Columns(5).Visible = True
                    For i = 0 To 6
                        For j = 0 To 15
                            If Blgdata.KpHT.Kke(i, MkInp(j)) = 0 Then
                                Grid.Rows(i).Cells(j).Value = False
                            Else
                                Grid.Rows(i).Cells(j).Value = True
                            End If
                        Next j
                    Next i
                Else
                    Grid.Columns(4).Visible = False
                    Grid.Columns(5).Visible = False
                    For i = 0 To 6
                        For j = 0 To 15
                            If Blgdata.KpHH.Kke(i, MkInp(j)) = 0 Then
                                Grid.Rows(i).Cells(j).Value = False
                            Else
                                Grid.Rows(i).Cells(j).Value = True
                            End If
                        Next j
                    Next i
                End If

            Case 1

                ' For Index 1 data column 3 is skipped: grid column j maps to data column j for j
                ' < 3 and to j + 1 from 3 on, so grid column 3 is Kss(i, 4) and column 14 is
                ' Kss(i, 15). Data column 3 is never shown or written.
                MkInp(0) = 0
                MkInp(1) = 1
                MkInp(2) = 2
                MkInp(3) = 4
                MkInp(4) = 5
                MkInp(5) = 6
                MkInp(6) = 7
                MkInp(7) = 8
                MkInp(8) = 9
                MkInp(9) = 10
                MkInp(10) = 11
                MkInp(11) = 12
                MkInp(12) = 13
                MkInp(13) = 14
                MkInp(14) = 15

                Grid.Columns(8).Visible = False
                Grid.Columns(9).Visible = False

                '２００９．５．２２追記
                If Blgdata.Kihon.S_Hoko = 0 Then
                    Grid.Columns(3).Visible = True
                    Grid.Columns(4).Visible = True
                    ' Column 10 visibility depends on UkehariPos, and the rule is reversed between
                    ' the two directions. With S_Hoko = 0 it is shown only when UkehariPos is
                    ' nonzero; otherwise it is shown only when UkehariPos is 0.
                    If Blgdata.Kihon.UkehariPos = 0 Then
                        Grid.Columns(10).Visible = False
                    Else
                        Grid.Columns(10).Visible = True
                    End If
                    For i = 0 To 3
                        For j = 0 To 14
                            If Blgdata.KpHT.Kss(i, MkInp(j)) = 0 Then
                                Grid.Rows(i).Cells(j).Value = False
                            Else
                                Grid.Rows(i).Cells(j).Value = True
                            End If
                        Next j
                    Next i
                Else
                    Grid.Columns(3).Visible = False
                    Grid.Columns(4).Visible = False
                    If Blgdata.Kihon.UkehariPos = 0 Then
                        Grid.Columns(10).Visible = True
                    Else
                        Grid.Columns(10).Visible = False
                    End If
                    For i = 0 To 3
                        For j = 0 To 14
                            If Blgdata.KpHH.Kss(i, MkInp(j)) = 0 Then
                                Grid.Rows(i).Cells(j).Value = False
                            Else
                                Grid.Rows(i).Cells(j).Value = True
                            End If
                        Next j
                    Next i
                End If

        End Select

        ' Width is 1 plus the widths of the visible columns. With two visible columns of 40 and 60
        ' the grid becomes 101 wide.
        Gwidht = 1

        For j = 0 To Grid.ColumnCount - 1
            If Grid.Columns(j).Visible = True Then
                Gwidht = Gwidht + Grid.Columns(j).Width     '積算
            End If
        Next j

        ' Every row is set to 19 high. The height is the header height plus 19 per row, so 4 rows
        ' under a 20-high header give 96.
        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).Height = 19
        Next i

        Gheight = Grid.ColumnHeadersHeight

        For i = 0 To Grid.Rows.Count - 1
            Gheight = Gheight + Grid.Rows(i).Height '積算
        Next i

        Grid.Width = Gwidht
        Grid.Height = Gheight

        ' A current cell must be set before CurrentRow can be used. Both are then deselected so no
        ' cell appears highlighted after loading.
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub
    '----------------------------------------------------------------------


    Private Sub Get_Grid_Combi_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)

        ' Writes the grid back into the same arrays, using the same row counts and column map as
        ' Set_Grid_Combi_Data, so a Set followed by a Get without edits leaves the flags
        ' unchanged.
        Dim i, j As Integer
        Dim MkInp(15) As Integer

        ' Commits a pending cell edit so a check box being changed is included in the values read
        ' below.
        Grid.EndEdit()

        Select Case Index

            Case 0

                MkInp(0) = 0
                MkInp(1) = 1
                MkInp(2) = 2
                MkInp(3) = 3
                MkInp(4) = 4
                MkInp(5) = 5
                MkInp(6) = 6
                MkInp(7) = 7
                MkInp(8) = 8
                MkInp(9) = 9
                MkInp(10) = 10
                MkInp(11) = 11
                MkInp(12) = 12
                MkInp(13) = 13
                MkInp(14) = 14
                MkInp(15) = 15

                '２００９．５．２２追記
                If Blgdata.Kihon.S_Hoko = 0 Then
                    For i = 0 To 6
                        For j = 0 To 15
                            ' A cell whose Val is 0 stores 0, and any other value stores 1, so the
                            ' arrays hold only 0 or 1 after this method.
                            If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                                Blgdata.KpHT.Kke(i, MkInp(j)) = 0
                            Else
                                Blgdata.KpHT.Kke(i, MkInp(j)) = 1
                            End If
                        Next j
                    Next i
                Else
                    For i = 0 To 6
                        For j = 0 To 15
                            If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                                Blgdata.KpHH.Kke(i, MkInp(j)) = 0
                            Else
                                Blgdata.KpHH.Kke(i, MkInp(j)) = 1
                            End If
                        Next j
                    Next i
                End If

            Case 1

                ' Same map as in Set_Grid_Combi_Data: grid column 3 onward writes to data column j
                ' + 1, and data column 3 keeps its value.
                MkInp(0) = 0
                MkInp(1) = 1
                MkInp(2) = 2
                MkInp(3) = 4
                MkInp(4) = 5
                MkInp(5) = 6
                MkInp(6) = 7
                MkInp(7) = 8
                MkInp(8) = 9
                MkInp(9) = 10
                MkInp(10) = 11
                MkInp(11) = 12
                MkInp(12) = 13
                MkInp(13) = 14
                MkInp(14) = 15

                '２００９．５．２２追記
                If Blgdata.Kihon.S_Hoko = 0 Then
                    For i = 0 To 3
                        For j = 0 To 14
                            If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                                Blgdata.KpHT.Kss(i, MkInp(j)) = 0
                            Else
                                Blgdata.KpHT.Kss(i, MkInp(j)) = 1
                            End If
                        Next j
                    Next i
                Else
                    For i = 0 To 3
                        For j = 0 To 14
                            If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                                Blgdata.KpHH.Kss(i, MkInp(j)) = 0
                            Else
                                Blgdata.KpHH.Kss(i, MkInp(j)) = 1
                            End If
                        Next j
                    Next i
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Loads the 3 × 3 KYT flags into a check-box grid: Kke for Index 0 and Kss for Index 1. Unlike
    ''' the combination grid, it does not change the grid's size.
    ''' </summary>
    Sub Set_Grid_CmbYK_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)

        Dim i, j As Integer

        Select Case Index

            Case 0
                For i = 0 To 2
                    For j = 0 To 2
                        If Blgdata.KYT.Kke(i, j) = 0 Then
                            Grid.Rows(i).Cells(j).Value = False
                        Else
                            Grid.Rows(i).Cells(j).Value = True
                        End If
                    Next j
                Next i

            Case 1
                For i = 0 To 2
                    For j = 0 To 2
                        If Blgdata.KYT.Kss(i, j) = 0 Then
                            Grid.Rows(i).Cells(j).Value = False
                        Else
                            Grid.Rows(i).Cells(j).Value = True
                        End If
                    Next j
                Next i
        End Select

        ' Sets a current cell so CurrentRow exists, then deselects both so nothing shows selected.
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub

    Sub Get_Grid_CmbYK_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)

        Dim i, j As Integer

        ' Commits the cell being edited before reading, then stores each cell as 0 or 1 back into
        ' the KYT array chosen by Index.
        Grid.EndEdit()

        Select Case Index

            Case 0

                For i = 0 To 2
                    For j = 0 To 2
                        If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                            Blgdata.KYT.Kke(i, j) = 0
                        Else
                            Blgdata.KYT.Kke(i, j) = 1
                        End If
                    Next j
                Next i

            Case 1
                For i = 0 To 2
                    For j = 0 To 2
                        If Val(Grid.Rows(i).Cells(j).Value) = 0 Then
                            Blgdata.KYT.Kss(i, j) = 0
                        Else
                            Blgdata.KYT.Kss(i, j) = 1
                        End If
                    Next j
                Next i

        End Select

    End Sub

End Class
End Namespace
