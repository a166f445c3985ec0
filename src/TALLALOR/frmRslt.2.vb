' Event handlers for a results form that shows result grids for one selected member at a time and
' lets highlighted cells be edited through a drop-down list placed over the cell. Two selector
' combos choose the member: khn.CmbG1 holds each combo's position, and khn.CmbNz maps that
' position to a member index in jbp. Combo 0 drives grids 0 and 2, and combo 1 drives grids 1 and
' 3. A double-click on an editable cell stores its row and column in TGyo and TRet; leaving the
' list then writes the value into jbp, recalculates through Cal_Genk_Uk and redraws all four
' grids. OK and Cancel save the calculation file and run PCFileCreate.exe before the form closes.
Namespace JBK_PC
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The grid index comes from the digits after the ten-character control-name prefix, so
    ''' GridofRslt002 gives 2. Setting the selection colors to the clicked cell's own colors keeps a
    ''' selected cell showing its color coding, such as the aquamarine that marks editable cells.
    ''' </summary>
    Private Sub GridofRslt000_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt000.CellClick, GridofRslt001.CellClick, GridofRslt002.CellClick, GridofRslt003.CellClick
        Dim i As Integer
        i = Val(Mid(sender.name, 11))
        GridofGenk(i).DefaultCellStyle.SelectionBackColor = GridofGenk(i).CurrentCell.Style.BackColor
        GridofGenk(i).DefaultCellStyle.SelectionForeColor = GridofGenk(i).CurrentCell.Style.ForeColor
    End Sub

    Private Sub GridofRslt000_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt000.CellContentClick, GridofRslt001.CellContentClick, GridofRslt002.CellContentClick, GridofRslt003.CellContentClick
        Dim i As Integer
        i = Val(Mid(sender.name, 11))
        GridofGenk(i).DefaultCellStyle.SelectionBackColor = GridofGenk(i).CurrentCell.Style.BackColor
        GridofGenk(i).DefaultCellStyle.SelectionForeColor = GridofGenk(i).CurrentCell.Style.ForeColor
    End Sub

    Private Sub Cmb_gm000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm001.Click, Cmb_gm000.Click

    End Sub

    ''' <summary>
    ''' The six-character prefix is dropped, so Cmb_gm001 gives combo 1.
    ''' </summary>
    Private Sub Cmb_gm000_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm001.SelectedIndexChanged, Cmb_gm000.SelectedIndexChanged
        Dim i As Integer
        i = Val(Mid(sender.name, 7))
        ' The new position is stored before the grids are redrawn, because the navigation buttons
        ' step from khn.CmbG1 and the edit handler reads it.
        khn.CmbG1(i) = Cmb_Genk(i).SelectedIndex
        ' Each combo feeds two grids, i and i + 2, with the same member, so combo 0 refreshes
        ' grids 0 and 2.
        Set_Grid_Genk_Data_Uk(i + 0, khn.CmbNz(khn.CmbG1(i)))
        Set_Grid_Genk_Data_Uk(i + 2, khn.CmbNz(khn.CmbG1(i)))
    End Sub
    ''' <summary>
    ''' The eight buttons form two groups of four. The digits after "Bt_gm" pick the combo through
    ''' Int(i / 4), and i Mod 4 picks the move: 0 is first, 1 is previous, 2 is next and 3 is last.
    ''' For example, Bt_gm006 gives i = 6, j = 1 and a remainder of 2, so it moves combo 1 forward
    ''' by one.
    ''' </summary>
    Private Sub Bt_gm000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm001.Click, Bt_gm000.Click, Bt_gm002.Click, Bt_gm003.Click, Bt_gm004.Click, Bt_gm005.Click, Bt_gm006.Click, Bt_gm007.Click
        Dim i As Integer, j As Integer
        i = Val(Mid(sender.name, 6))
        j = Int(i / 4)
        If i Mod 4 = 0 Then
            khn.CmbG1(j) = 0
        ElseIf i Mod 4 = 1 Then
            khn.CmbG1(j) = khn.CmbG1(j) - 1
            If khn.CmbG1(j) <= 0 Then khn.CmbG1(j) = 0
        ElseIf i Mod 4 = 2 Then
            khn.CmbG1(j) = khn.CmbG1(j) + 1
            ' The position is clamped to the last item, so pressing next on the final entry leaves
            ' it in place.
            If khn.CmbG1(j) >= Cmb_Genk(j).Items.Count - 1 Then khn.CmbG1(j) = Cmb_Genk(j).Items.Count - 1
        ElseIf i Mod 4 = 3 Then
            khn.CmbG1(j) = Cmb_Genk(j).Items.Count - 1
        End If
        ' The move is applied by setting the combo's text to the chosen item, not by setting
        ' SelectedIndex directly.
        Cmb_Genk(j).Text = Cmb_Genk(j).Items(khn.CmbG1(j))
    End Sub

    ''' <summary>
    ''' Only cells styled Aquamarine are editable. The list is opened at the cell's position and
    ''' focused, and the edit is committed later by the Leave handler.
    ''' </summary>
    Private Sub GridofRslt000_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt000.CellDoubleClick, GridofRslt001.CellDoubleClick, GridofRslt002.CellDoubleClick, GridofRslt003.CellDoubleClick
        Dim kk As Double
        Dim i As Integer, DX As Integer, y As Single
        Dim x As Single
        i = Val(Mid(sender.name, 11))
        If GridofGenk(i).CurrentCell.Style.BackColor = Color.Aquamarine Then
            kk = Val(GridofGenk(i).CurrentCell.Value)
            ' Values compare numerically through Val. If none matches, DX ends at Items.Count and
            ' the list shows the cell value as it is.
            For DX = 0 To Cmb_Glst(i).Items.Count - 1
                If kk = Val(Cmb_Glst(i).Items(DX)) Then Exit For
            Next DX
            If DX < Cmb_Glst(i).Items.Count Then
                Cmb_Glst(i).Text = Cmb_Glst(i).Items(DX)
            Else
                Cmb_Glst(i).Text = GridofGenk(i).CurrentCell.Value
            End If
            ' TGyo and TRet are shared with the Leave handler, which turns them into array
            ' indexes, so they must stay unchanged until the list loses focus.
            TGyo = GridofGenk(i).CurrentCell.RowIndex
            TRet = GridofGenk(i).CurrentCell.ColumnIndex
            ' The list's position is built up from the grid origin plus the header sizes, then
            ' every column width before TRet and every row height before TGyo. For example, with
            ' Left 10, RowHeadersWidth 40 and columns of 60 and 80 before column 2, x = 190.
            x = GridofGenk(i).Left
            x += GridofGenk(i).RowHeadersWidth
            y = GridofGenk(i).Top
            y += GridofGenk(i).ColumnHeadersHeight
            For DX = 0 To TRet - 1
                x = x + GridofGenk(i).Columns(DX).Width
            Next DX
            For DX = 0 To TGyo - 1
                y = y + GridofGenk(i).Rows(DX).Height
            Next DX
            Cmb_Glst(i).Left = x
            Cmb_Glst(i).Top = y
            Cmb_Glst(i).Width = GridofGenk(i).Columns(TRet).Width
            Cmb_Glst(i).Visible = True
            Cmb_Glst(i).Enabled = True
            Cmb_Glst(i).Focus()
        End If
    End Sub

    Private Sub Cmb_Edt000_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cmb_Edt002.KeyPress, Cmb_Edt003.KeyPress, Cmb_Edt001.KeyPress, Cmb_Edt000.KeyPress
        Dim i As Integer
        i = Val(Mid(sender.name, 8))
        ' Enter (character 13) hides the list and moves focus back to the grid. Losing focus
        ' raises the Leave event, which is where the value is actually saved.
        If e.KeyChar = Chr(13) Then
            Cmb_Glst(i).Visible = False
            Cmb_Glst(i).Enabled = False
            GridofGenk(i).Focus()
        End If
    End Sub

    ''' <summary>
    ''' The list index comes from the digits after the seven-character "Cmb_Edt" prefix. Lists 0 and
    ''' 1 edit the m_dkei table, and lists 2 and 3 edit HTK_Kei.
    ''' </summary>
    Private Sub Cmb_Edt000_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Edt002.Leave, Cmb_Edt003.Leave, Cmb_Edt001.Leave, Cmb_Edt000.Leave
        Dim hk As Double
        Dim j As Integer
        Dim bx As Integer, by As Integer, Jtk As Integer
        Dim i As Integer
        i = Val(Mid(sender.name, 8))
        Cmb_Glst(i).Visible = False
        Cmb_Glst(i).Enabled = False
        ' The text goes through Val, so text that is not numeric is saved as 0.
        hk = Val(Cmb_Glst(i).Text)
        Select Case i
            Case 0, 1
                bx = Int(TRet)
                ' Data rows begin at grid row 3 and take two rows per table entry. Rows 3 and 4
                ' give by = 0, rows 5 and 6 give by = 1, and so on.
                by = Int((TGyo - 3) / 2)
                ' Jtk is set when the selected member lies in the span range at or above m_in(0),
                ' and it is clear for joint members.
                If khn.CmbNz(khn.CmbG1(i)) >= khn.m_in(0) Then
                    Jtk = 1
                Else
                    Jtk = 0
                End If

                ' The selected member is always updated and flagged first, whatever the edit mode.
                jbp(khn.CmbNz(khn.CmbG1(i))).m_dkei(bx, by) = hk
                jbp(khn.CmbNz(khn.CmbG1(i))).Cal_RT_FLG(bx) = 1
                jbp(khn.CmbNz(khn.CmbG1(i))).Cal_RTKFLG(bx, by) = 1
                ' khn.sw_EDIT_HR decides how far the edit spreads. A value of 0 copies it to every
                ' member from 0 to m_in(2) - 1. A value of 1 copies it only to the group the
                ' selected member belongs to. Any other value recalculates only the selected
                ' member.
                If khn.sw_EDIT_HR = 0 Then
                    For j = 0 To khn.m_in(2) - 1
                        jbp(j).m_dkei(bx, by) = hk
                        jbp(j).Cal_RT_FLG(bx) = 1
                        jbp(j).Cal_RTKFLG(bx, by) = 1
                        Call Cal_Genk_Uk(bx, j)
                    Next
                ElseIf khn.sw_EDIT_HR = 1 Then
                    ' Joint members occupy indexes 0 to m_in(0) - 1, and span members follow from
                    ' m_in(0) for m_in(1) entries.
                    If Jtk = 0 Then
                        For j = 0 To khn.m_in(0) - 1
                            jbp(j).m_dkei(bx, by) = hk
                            jbp(j).Cal_RT_FLG(bx) = 1
                            jbp(j).Cal_RTKFLG(bx, by) = 1
                            Call Cal_Genk_Uk(bx, j)
                        Next
                    Else
                        For j = khn.m_in(0) To khn.m_in(0) + khn.m_in(1) - 1
                            jbp(j).m_dkei(bx, by) = hk
                            jbp(j).Cal_RT_FLG(bx) = 1
                            jbp(j).Cal_RTKFLG(bx, by) = 1
                            Call Cal_Genk_Uk(bx, j)
                        Next
                    End If
                Else
                    Call Cal_Genk_Uk(bx, khn.CmbNz(khn.CmbG1(i)))
                End If
            Case 2, 3
                bx = Int(TRet)
                by = Int((TGyo - 3) / 2)
                ' Lists 2 and 3 are paired with combos 0 and 1, so the member is looked up through
                ' i - 2.
                If khn.CmbNz(khn.CmbG1(i - 2)) >= khn.m_in(0) Then
                    Jtk = 1
                Else
                    Jtk = 0
                End If

                ' HTK_Kei is one value for the whole member, so each affected member is
                ' recalculated for both rows, 0 and 1, rather than for a single column.
                jbp(khn.CmbNz(khn.CmbG1(i - 2))).HTK_Kei = hk
                jbp(khn.CmbNz(khn.CmbG1(i - 2))).Cal_HT_FLG = 1
                If khn.sw_EDIT_HR = 0 Then
                    For j = 0 To khn.m_in(2) - 1
                        jbp(j).HTK_Kei = hk
                        jbp(j).Cal_HT_FLG = 1
                        Call Cal_Genk_Uk(0, j)
                        Call Cal_Genk_Uk(1, j)
                    Next
                ElseIf khn.sw_EDIT_HR = 1 Then
                    If Jtk = 0 Then
                        For j = 0 To khn.m_in(0) - 1
                            jbp(j).HTK_Kei = hk
                            jbp(j).Cal_HT_FLG = 1
                            Call Cal_Genk_Uk(0, j)
                            Call Cal_Genk_Uk(1, j)
                        Next
                    Else
                        For j = khn.m_in(0) To khn.m_in(0) + khn.m_in(1) - 1
                            jbp(j).HTK_Kei = hk
                            jbp(j).Cal_HT_FLG = 1
                            Call Cal_Genk_Uk(0, j)
                            Call Cal_Genk_Uk(1, j)
                        Next
                    End If
                Else
                    Call Cal_Genk_Uk(0, khn.CmbNz(khn.CmbG1(i - 2)))
                    Call Cal_Genk_Uk(1, khn.CmbNz(khn.CmbG1(i - 2)))
                End If
        End Select
        ' All four grids are redrawn, because an edit that spreads to other members can change
        ' what either combo is showing.
        Call Set_Grid_Genk_Data_Uk(0, khn.CmbNz(khn.CmbG1(0)))
        Call Set_Grid_Genk_Data_Uk(2, khn.CmbNz(khn.CmbG1(0)))
        Call Set_Grid_Genk_Data_Uk(1, khn.CmbNz(khn.CmbG1(1)))
        Call Set_Grid_Genk_Data_Uk(3, khn.CmbNz(khn.CmbG1(1)))
        ' The list form is refreshed only when Dlg_RT_Flg is set.
        If Dlg_RT_Flg Then
            frmRTList.Set_Grid_Rslt(0)
        End If
    End Sub

    ''' <summary>
    ''' All eight OK buttons save the results and the calculation file, then start PCFileCreate.exe.
    ''' WaitForExit blocks this form until that program ends, and the form closes only after that.
    ''' </summary>
    Private Sub Bt_OK000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_OK000.Click, Bt_OK010.Click, Bt_OK020.Click, Bt_OK030.Click, Bt_OK001.Click, Bt_OK011.Click, Bt_OK021.Click, Bt_OK031.Click
        Call SaveData_Rslt()
        Call Save_CAL_FILE(0)
        Dim p As System.Diagnostics.Process
        p = System.Diagnostics.Process.Start("PCFileCreate.exe")        'Form終了時に計算書が必要な場合
        p.WaitForExit()
        p.Close()
        p.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every list button opens the same modeless frmRTList.
    ''' </summary>
    Private Sub Bt_ShowList000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_ShowList000.Click, Bt_ShowList100.Click, Bt_ShowList101.Click, Bt_ShowList102.Click, Bt_ShowList103.Click, Bt_ShowList104.Click, Bt_ShowList105.Click, Bt_ShowList001.Click
        frmRTList.Show()
    End Sub

    ''' <summary>
    ''' The digits after "Bt_Edit" minus 100 are passed through Dlg_Bm_Edt to the modal editor.
    ''' Bt_Edit101 gives 1, and Bt_Edit000 gives -100.
    ''' </summary>
    Private Sub Bt_Edit000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_Edit000.Click, Bt_Edit100.Click, Bt_Edit101.Click, Bt_Edit102.Click, Bt_Edit001.Click
        Dim bx As Integer
        bx = Val(Mid(sender.name, 8)) - 100
        Dlg_Bm_Edt = bx
        frmBmEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cancel skips SaveData_Rslt but still writes the calculation file and runs PCFileCreate.exe
    ''' before closing.
    ''' </summary>
    Private Sub Bt_Cancel000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_Cancel000.Click, Bt_Cancel010.Click, Bt_Cancel020.Click, Bt_Cancel030.Click, Bt_Cancel001.Click, Bt_Cancel011.Click, Bt_Cancel021.Click, Bt_Cancel031.Click
        Call Save_CAL_FILE(0)
        Dim p As System.Diagnostics.Process
        p = System.Diagnostics.Process.Start("PCFileCreate.exe")        'Form終了時に計算書が必要な場合
        p.WaitForExit()
        p.Close()
        p.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' khn.CmbG1(Index) is used as a running counter while the combo is filled, so that CmbNz(k)
    ''' holds the member index for item k. CmbNz is shared by combos 0 to 3, so whichever of them is
    ''' filled last decides its contents. The final SelectedIndex = 0 needs at least one item to
    ''' have been added.
    ''' </summary>
    Private Sub Set_Cmb_Genk_SY(ByVal Index As Integer)
        Dim i As Integer, j As Integer, Flg As Integer
        Cmb_Genk(Index).Items.Clear()
        khn.CmbG1(Index) = 0
        Select Case Index
            Case 0, 1
                For i = 0 To khn.m_in(0) - 1
                    ' Members are labeled in pairs by Int((i + 1) / 2), with the side chosen by
                    ' parity. i = 0 gives 連結部1 右, i = 1 gives 連結部2 左, and i = 2 gives 連結部2 右.
                    j = Int((i + 1) / 2)
                    Flg = (i + 1) Mod 2
                    Moji = "連結部" & j + 1
                    If Flg = 0 Then Moji = Moji & "  左" Else Moji = Moji & "  右"
                    Cmb_Genk(Index).Items.Add(Moji)
                    ' ReDim Preserve grows the map by one slot for each item added and keeps the
                    ' earlier slots.
                    ReDim Preserve khn.CmbNz(khn.CmbG1(Index))
                    khn.CmbNz(khn.CmbG1(Index)) = i
                    khn.CmbG1(Index) = khn.CmbG1(Index) + 1
                Next i
            Case 2, 3
                For i = 0 To khn.m_in(0) - 1
                    j = Int((i + 1) / 2)
                    Flg = (i + 1) Mod 2
                    Moji = "連結部" & j + 1
                    If Flg = 0 Then Moji = Moji & "  左" Else Moji = Moji & "  右"
                    Cmb_Genk(Index).Items.Add(Moji)
                    ReDim Preserve khn.CmbNz(khn.CmbG1(Index))
                    khn.CmbNz(khn.CmbG1(Index)) = i
                    khn.CmbG1(Index) = khn.CmbG1(Index) + 1
                Next i
                ' Combos 2 and 3 also list span members after the joints, mapped to m_in(0) + i,
                ' which matches the span range that the Leave handler tests with Jtk.
                For i = 0 To khn.m_in(1) - 1
                    Cmb_Genk(Index).Items.Add("支間部" & i + 1)
                    ReDim Preserve khn.CmbNz(khn.CmbG1(Index))
                    khn.CmbNz(khn.CmbG1(Index)) = i + khn.m_in(0)
                    khn.CmbG1(Index) = khn.CmbG1(Index) + 1
                Next i
            Case 4, 5
                For i = 0 To khn.m_in(1) - 1
                    Cmb_Genk(Index).Items.Add("支間部" & i + 1)
                    ' Combos 4 and 5 fill a separate map, CmbNs, that holds span indexes starting
                    ' from 0.
                    ReDim Preserve khn.CmbNs(khn.CmbG1(Index))
                    khn.CmbNs(khn.CmbG1(Index)) = i
                    khn.CmbG1(Index) = khn.CmbG1(Index) + 1
                Next i
        End Select
        Cmb_Genk(Index).SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills the part selector with two fixed entries, resets its khn.CmbG2 position and selects
    ''' the first entry.
    ''' </summary>
    Private Sub Set_Cmb_GnkP_SY(ByVal Index As Integer)
        Cmb_GnkP(Index).Items.Clear()
        khn.CmbG2(Index) = 0
        Cmb_GnkP(Index).Items.Add("耳桁部")
        Cmb_GnkP(Index).Items.Add("中桁部")
        Cmb_GnkP(Index).SelectedIndex = 0
    End Sub

End Class
End Namespace
