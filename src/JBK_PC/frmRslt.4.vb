' Event handlers for the result form's rebar-diameter controls, which keep the khn.CmbG1/CmbG2
' selection indices, the drop-down lists and the result grids in step. Each handler gets a
' control's index from the numeric tail of its Name, so one routine serves a whole row of buttons,
' combos or grids. Double-clicking an editable grid cell (Aquamarine) stores the cell's row and
' column in TGyo/TRet and shows a Cmb_Glst list over the cell. When that list loses focus, the
' chosen value goes into jbp for one, two or all members, Cal_HR recalculates them, and grids 0 to
' 9 are redrawn. Further handlers show status-bar hints and read or save the receiving-beam bar
' data file, then recalculate and redraw.
Namespace JBK_PC
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form

    Private Sub Bt_gm100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm100.Click, Bt_gm101.Click, _
    Bt_gm102.Click, Bt_gm103.Click, Bt_gm104.Click, Bt_gm105.Click, Bt_gm106.Click, Bt_gm107.Click, Bt_gm108.Click, Bt_gm109.Click, Bt_gm110.Click, _
    Bt_gm111.Click, Bt_gm112.Click, Bt_gm113.Click, Bt_gm114.Click, Bt_gm115.Click, Bt_gm116.Click, Bt_gm117.Click, Bt_gm118.Click, Bt_gm119.Click, _
    Bt_gm120.Click, Bt_gm121.Click, Bt_gm122.Click, Bt_gm123.Click
        ' Characters from position 6 of the Name give the button number: "Bt_gm106" gives 106, so
        ' ai = 6. Four buttons make one group: ti = Int(6/4) = 1 picks the combo, and 6 Mod 4 = 2
        ' picks the action.
        Dim ai As Integer = Val(Mid(sender.name, 6)) - 100
        Dim ti As Integer = Int(ai / 4)
        ' The four actions, in order, are first item, step back, step forward and last item. Steps
        ' are clamped to the range 0 to Items.Count - 1, so repeated clicks stop at either end.
        If ai Mod 4 = 0 Then
            khn.CmbG1(ti) = 0
        ElseIf ai Mod 4 = 1 Then
            khn.CmbG1(ti) -= 1
            If khn.CmbG1(ti) <= 0 Then khn.CmbG1(ti) = 0
        ElseIf ai Mod 4 = 2 Then
            khn.CmbG1(ti) += 1
            If khn.CmbG1(ti) >= Cmb_Genk(ti).Items.Count - 1 Then khn.CmbG1(ti) = Cmb_Genk(ti).Items.Count - 1
        ElseIf ai Mod 4 = 3 Then
            khn.CmbG1(ti) = Cmb_Genk(ti).Items.Count - 1
        End If
        ' Setting Text to the chosen item makes the combo show the stored index. The combo's
        ' SelectedIndexChanged handler does the grid redraw.
        Cmb_Genk(ti).Text = Cmb_Genk(ti).Items(khn.CmbG1(ti))
    End Sub
    Private Sub Bt_gm200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm200.Click, Bt_gm201.Click, _
    Bt_gm202.Click, Bt_gm203.Click, Bt_gm204.Click, Bt_gm205.Click, Bt_gm206.Click, Bt_gm207.Click
        ' Two buttons per group: "Bt_gm205" gives ai = 5, ti = Int(5/2) = 2, and odd ai jumps to
        ' the last item of Cmb_GnkP(2).
        Dim ai As Integer = Val(Mid(sender.name, 6)) - 200
        Dim ti As Integer = Int(ai / 2)
        If ai Mod 2 = 0 Then
            khn.CmbG2(ti) = 0
        ElseIf ai Mod 2 = 1 Then
            khn.CmbG2(ti) = Cmb_GnkP(ti).Items.Count - 1
        End If
        Cmb_GnkP(ti).Text = Cmb_GnkP(ti).Items(khn.CmbG2(ti))
    End Sub

    Private Sub Cmb_gm100_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm100.SelectedIndexChanged, _
        Cmb_gm101.SelectedIndexChanged, Cmb_gm102.SelectedIndexChanged, Cmb_gm103.SelectedIndexChanged, Cmb_gm104.SelectedIndexChanged, Cmb_gm105.SelectedIndexChanged
        ' "Cmb_gm" is six characters, so the number starts at position 7: "Cmb_gm103" gives ti =
        ' 3.
        Dim ti As Integer = Val(Mid(sender.name, 7)) - 100
        ' The new index is stored in khn.CmbG1 before any redraw, because the calls below read the
        ' member number through khn.CmbNz(khn.CmbG1(ti)).
        khn.CmbG1(ti) = Cmb_Genk(ti).SelectedIndex
        '数値を変えたグリッドがあれば再描画する
        Select Case ti
            ' Each combo maps to a fixed set of grids. 0 and 1 redraw grids ti and ti+2, 2 redraws
            ' 4 and 6, 3 redraws 5, 7, 8 and 9. Combos 4 and 5 pass 0 instead of CmbG2 and take
            ' the member from khn.CmbNs rather than khn.CmbNz.
            Case 0, 1
                Call Set_Grid_Genk_Data_SY(ti + 0, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
            Case 2
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 4, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
            Case 3
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 4, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 5, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 6, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
            Case 4
                Call Set_Grid_Genk_Data_SY(ti + 6, 0, khn.CmbNs(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 7, 0, khn.CmbNs(khn.CmbG1(ti)))
            Case 5
                Call Set_Grid_Genk_Data_SY(ti + 7, 0, khn.CmbNs(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 8, 0, khn.CmbNs(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 9, 0, khn.CmbNs(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 10, 0, khn.CmbNs(khn.CmbG1(ti)))
        End Select
    End Sub
    Private Sub Cmb_gm200_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm200.SelectedIndexChanged, _
        Cmb_gm201.SelectedIndexChanged, Cmb_gm202.SelectedIndexChanged, Cmb_gm203.SelectedIndexChanged
        ' Only four of these combos exist, so ti is 0 to 3. The cases below repeat those of the
        ' Cmb_Genk handler for the same ti, now taking the new CmbG2 value.
        Dim ti As Integer = Val(Mid(sender.name, 7)) - 200
        khn.CmbG2(ti) = Cmb_GnkP(ti).SelectedIndex
        '数値を変えたグリッドがあれば再描画する
        Select Case ti
            Case 0, 1
                Call Set_Grid_Genk_Data_SY(ti + 0, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
            Case 2
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 4, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
            Case 3
                Call Set_Grid_Genk_Data_SY(ti + 2, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 4, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 5, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
                Call Set_Grid_Genk_Data_SY(ti + 6, khn.CmbG2(ti), khn.CmbNz(khn.CmbG1(ti)))
        End Select
    End Sub

    Private Sub GridofRslt100_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt100.CellClick
        ' "GridofRslt" is ten characters, so the number starts at position 11. This handler is
        ' wired only to GridofRslt100, so the index is 0.
        Dim Tmp_Num As Integer = Val(Mid(sender.name, 11)) - 100
        ' The selection colours are set to the clicked cell's own colours, so selecting a cell
        ' does not hide its colour-coding.
        GridofGenk(Tmp_Num).DefaultCellStyle.SelectionBackColor = GridofGenk(Tmp_Num).CurrentCell.Style.BackColor
        GridofGenk(Tmp_Num).DefaultCellStyle.SelectionForeColor = GridofGenk(Tmp_Num).CurrentCell.Style.ForeColor
    End Sub
    Private Sub GridofRslt100_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt100.CellContentClick
        Dim Tmp_Num As Integer = Val(Mid(sender.name, 11)) - 100
        GridofGenk(Tmp_Num).DefaultCellStyle.SelectionBackColor = GridofGenk(Tmp_Num).CurrentCell.Style.BackColor
        GridofGenk(Tmp_Num).DefaultCellStyle.SelectionForeColor = GridofGenk(Tmp_Num).CurrentCell.Style.ForeColor
    End Sub
    Private Sub GridofRslt100_CellDoubleClick(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofRslt100.CellDoubleClick, _
        GridofRslt101.CellDoubleClick, GridofRslt102.CellDoubleClick, GridofRslt103.CellDoubleClick, _
        GridofRslt106.CellDoubleClick
        ' This handler serves grids 100 to 103 and 106, so Tmp_Num is 0 to 3 or 6. Only cells
        ' coloured Aquamarine can be edited.
        Dim Tmp_Num As Integer = Val(Mid(sender.name, 11)) - 100
        If GridofGenk(Tmp_Num).CurrentCell.Style.BackColor = Color.Aquamarine Then
            Dim Xpos, Ypos As Single, AA As Double
            Dim i, ti As Integer
            AA = Val(GridofGenk(Tmp_Num).CurrentCell.Value)
            ' The loop stops at the first list item whose numeric value equals the cell value, so
            ' the list opens with the current value selected.
            For i = 0 To Cmb_Glst(Tmp_Num).Items.Count - 1
                If AA = Val(Cmb_Glst(Tmp_Num).Items.Item(i)) Then Exit For
            Next
            Cmb_Glst(Tmp_Num).Text = Cmb_Glst(Tmp_Num).Items.Item(i)
            ' TGyo and TRet are fields shared with the Leave handler, which uses them to find
            ' where in jbp the new value is written.
            TGyo = GridofGenk(Tmp_Num).CurrentCell.RowIndex
            TRet = GridofGenk(Tmp_Num).CurrentCell.ColumnIndex
            Xpos = GridofGenk(Tmp_Num).Left
            Xpos += GridofGenk(Tmp_Num).RowHeadersWidth
            Ypos = GridofGenk(Tmp_Num).Top
            Ypos += GridofGenk(Tmp_Num).ColumnHeadersHeight
            ' The list is placed over the cell by adding up the widths of earlier columns and
            ' heights of earlier rows. For column 2 with columns 0 and 1 being 60 and 70 wide,
            ' Xpos = grid Left + RowHeadersWidth + 130.
            For i = 0 To TRet - 1 Step 1
                Xpos += GridofGenk(Tmp_Num).Columns.Item(i).Width
            Next
            For i = 0 To TGyo - 1 Step 1
                Ypos += GridofGenk(Tmp_Num).Rows.Item(i).Height
            Next
            Cmb_Glst(Tmp_Num).Left = Xpos
            Cmb_Glst(Tmp_Num).Top = Ypos
            Cmb_Glst(Tmp_Num).Width = GridofGenk(Tmp_Num).Columns.Item(TRet).Width
            Cmb_Glst(Tmp_Num).Visible = True
            Cmb_Glst(Tmp_Num).Enabled = True
            Cmb_Glst(Tmp_Num).Focus()
        End If
    End Sub

    Private Sub Cmb_Edt100_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cmb_Edt102.KeyPress, _
        Cmb_Edt103.KeyPress, Cmb_Edt101.KeyPress, Cmb_Edt104.KeyPress, Cmb_Edt100.KeyPress
        ' "Cmb_Edt" is seven characters, so the index starts at position 8. "Cmb_Edt102" gives ti
        ' = 2.
        Dim ti As Integer = Val(Mid(sender.name, 8)) - 100
        ' Enter (character 13) only hides the list and moves focus back to the grid. The value is
        ' stored and recalculated in the Leave handler.
        If e.KeyChar = ChrW(13) Then
            Cmb_Glst(ti).Visible = False
            Cmb_Glst(ti).Enabled = False
            GridofGenk(ti).Focus()
        End If
    End Sub
    Private Sub Cmb_Edt100_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Edt102.Leave, _
        Cmb_Edt103.Leave, Cmb_Edt101.Leave, Cmb_Edt104.Leave, Cmb_Edt100.Leave
        Dim ai, ti, i, ki, ku As Integer
        Dim AA As Double
        Dim take(1) As Integer

        ' The list is hidden first. Its Text still holds the chosen value, which is read into AA
        ' just below.
        ti = Val(Mid(sender.name, 8)) - 100
        Cmb_Glst(ti).Visible = False
        Cmb_Glst(ti).Enabled = False

        '選択されたデータを変数に取得

        AA = Val(Cmb_Glst(ti).Text)
        ' ti picks the quantity: 0 and 1 write m_dkei for one column, while 2 and up write HTK_Kei
        ' and take the member from khn.CmbG1(ti - 2).
        Select Case ti
            Case 0, 1
                ' The column gives the first index of m_dkei. Grid rows come in pairs from row 3:
                ' rows 3 and 4 give take(0) = 0, and row 6 gives Int(3/2) = 1.
                ai = Int(TRet)
                take(0) = Int((TGyo - 3) / 2)
                ' take(1) is 1 when the selected member number is m_in(0) or more. In this case it
                ' is set but not read again.
                If khn.CmbNz(khn.CmbG1(ti)) >= khn.m_in(0) Then
                    take(1) = 1
                Else
                    take(1) = 0
                End If
                '場所の特定
                jbp(khn.CmbNz(khn.CmbG1(ti))).m_dkei(ai, take(0)) = AA
                jbp(khn.CmbNz(khn.CmbG1(ti))).Cal_RT_FLG(ai) = 1
                jbp(khn.CmbNz(khn.CmbG1(ti))).Cal_RTKFLG(ai, take(0)) = 1
                ' Mode 0 writes the value to members 0 to m_in(2) - 1 and recalculates each one,
                ' with Cal_Genk_SY given this column.
                If khn.sw_EDIT_HR = 0 Then
                    ku = 0
                    ki = khn.m_in(2)
                    For i = ku To ki - 1 Step 1
                        jbp(i).m_dkei(ai, take(0)) = AA
                        jbp(i).Cal_RT_FLG(ai) = 1
                        jbp(i).Cal_RTKFLG(ai, take(0)) = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(ai, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 1 Then
                    ' Mode 1 pairs members as (0), (1,2), (3,4) and so on. Member 3 gives i =
                    ' Int(4/2) = 2, so members 3 and 4 change. Member 0 gives ku = -1, clamped to
                    ' 0. ki is kept below m_in(0).
                    i = Int((khn.CmbNz(khn.CmbG1(ti)) + 1) / 2)
                    ku = i * 2 - 1
                    ki = i * 2 + 0
                    If ku < 0 Then ku = 0
                    If ki >= khn.m_in(0) Then ki = khn.m_in(0) - 1
                    For i = ku To ki Step 1
                        jbp(i).m_dkei(ai, take(0)) = AA
                        jbp(i).Cal_RT_FLG(ai) = 1
                        jbp(i).Cal_RTKFLG(ai, take(0)) = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(ai, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 2 Then
                    '計算
                    Call Cal_HR.Cal_Genk_SY(ai, khn.CmbNz(khn.CmbG1(ti)))
                End If
            ' Cases 2 and 3 store one HTK_Kei per member, with no column or row index. Each member
            ' is then recalculated with Cal_Genk_SY for both 0 and 1.
            Case 2, 3
                ai = Int(TRet)
                take(0) = Int((TGyo - 3) / 2)
                If khn.CmbNz(khn.CmbG1(ti - 2)) >= khn.m_in(0) Then
                    take(1) = 1
                Else
                    take(1) = 0
                End If
                '場所の特定
                jbp(khn.CmbNz(khn.CmbG1(ti - 2))).HTK_Kei = AA
                jbp(khn.CmbNz(khn.CmbG1(ti - 2))).Cal_HT_FLG = 1
                If khn.sw_EDIT_HR = 0 Then
                    ku = 0
                    ki = khn.m_in(2)
                    For i = ku To ki - 1 Step 1
                        jbp(i).HTK_Kei = AA
                        jbp(i).Cal_HT_FLG = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(0, i)
                        Call Cal_HR.Cal_Genk_SY(1, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 1 Then
                    ' This uses the same member pairing as in cases 0 and 1, with the member
                    ' number taken from khn.CmbG1(ti - 2).
                    i = Int((khn.CmbNz(khn.CmbG1(ti - 2)) + 1) / 2)
                    ku = i * 2 - 1
                    ki = i * 2 + 0
                    If ku < 0 Then ku = 0
                    If ki >= khn.m_in(0) Then ki = khn.m_in(0) - 1
                    For i = ku To ki Step 1
                        jbp(i).HTK_Kei = AA
                        jbp(i).Cal_HT_FLG = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(0, i)
                        Call Cal_HR.Cal_Genk_SY(1, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 2 Then
                    '計算
                    Call Cal_HR.Cal_Genk_SY(0, khn.CmbNz(khn.CmbG1(ti - 2)))
                    Call Cal_HR.Cal_Genk_SY(1, khn.CmbNz(khn.CmbG1(ti - 2)))
                End If
            Case 4, 5, 6
                ai = Int(TRet)
                take(0) = Int((TGyo - 3) / 2)
                If khn.CmbNz(khn.CmbG1(ti - 2)) >= khn.m_in(0) Then
                    take(1) = 1
                Else
                    take(1) = 0
                End If
                '場所の特定
                jbp(khn.CmbNz(khn.CmbG1(ti - 2))).HTK_Kei = AA
                jbp(khn.CmbNz(khn.CmbG1(ti - 2))).Cal_HT_FLG = 1
                If khn.sw_EDIT_HR = 0 Then
                    ku = 0
                    ki = khn.m_in(2)
                    For i = ku To ki - 1 Step 1
                        jbp(i).HTK_Kei = AA
                        jbp(i).Cal_HT_FLG = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(0, i)
                        Call Cal_HR.Cal_Genk_SY(1, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 1 Then
                    ' Members below m_in(0) use the pairing. Otherwise the whole block m_in(0) to
                    ' m_in(0) + m_in(1) - 1 gets the value. With m_in(0) = 4 and m_in(1) = 3 that
                    ' is members 4 to 6.
                    If take(1) = 0 Then
                        i = Int((khn.CmbNz(khn.CmbG1(ti - 2)) + 1) / 2)
                        ku = i * 2 - 1
                        ki = i * 2 + 0
                        If ku < 0 Then ku = 0
                        If ki >= khn.m_in(0) Then ki = khn.m_in(0) - 1
                    Else
                        ku = khn.m_in(0)
                        ki = khn.m_in(0) + khn.m_in(1) - 1
                    End If
                    For i = ku To ki Step 1
                        jbp(i).HTK_Kei = AA
                        jbp(i).Cal_HT_FLG = 1
                        '計算
                        Call Cal_HR.Cal_Genk_SY(0, i)
                        Call Cal_HR.Cal_Genk_SY(1, i)
                    Next
                ElseIf khn.sw_EDIT_HR = 2 Then
                    '計算
                    Call Cal_HR.Cal_Genk_SY(0, khn.CmbNz(khn.CmbG1(ti - 2)))
                    Call Cal_HR.Cal_Genk_SY(1, khn.CmbNz(khn.CmbG1(ti - 2)))
                End If
        End Select

        '１－２グリッドＦ（腹鉄筋）
        Call Set_Grid_Genk_Data_SY(0, khn.CmbG2(0), khn.CmbNz(khn.CmbG1(0)))
        Call Set_Grid_Genk_Data_SY(2, khn.CmbG2(0), khn.CmbNz(khn.CmbG1(0)))

        '１－２グリッドＲ（腹鉄筋）
        Call Set_Grid_Genk_Data_SY(1, khn.CmbG2(1), khn.CmbNz(khn.CmbG1(1)))
        Call Set_Grid_Genk_Data_SY(3, khn.CmbG2(1), khn.CmbNz(khn.CmbG1(1)))

        '３－２グリッドＦ（主鉄筋）
        Call Set_Grid_Genk_Data_SY(4, khn.CmbG2(2), khn.CmbNz(khn.CmbG1(2)))
        Call Set_Grid_Genk_Data_SY(6, khn.CmbG2(2), khn.CmbNz(khn.CmbG1(2)))

        '３－２グリッドＲ（主鉄筋）
        Call Set_Grid_Genk_Data_SY(5, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
        Call Set_Grid_Genk_Data_SY(7, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
        Call Set_Grid_Genk_Data_SY(8, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
        Call Set_Grid_Genk_Data_SY(9, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))

        '図面オプションなら
        If Dlg_RT_Flg Then
            ' When Dlg_RT_Flg is set, the other list form's result grids 1 to 3 are refreshed as
            ' well.
            For i = 1 To 3
                frmRTList.Set_Grid_Rslt(i)
            Next
        End If
    End Sub

    '**************************************
    '  プロシージャ名  ： gm_MSG
    '  機能            ： ボタン上でのマウスのポインタの位置によって、フォームの下部にメッセージ
    '                      を表示
    '**************************************
    Private Sub gm_MSG(ByVal sw As Integer, ByVal Index As Integer)
        ' sw picks the button group and Index the button. Any pair not listed below leaves the
        ' status text as it is.
        If sw = 0 Then
            Select Case Index
                Case 0
                    ToolStripStatusLabel1.Text() = "終局限界状態での受梁の照査結果を表示します"
                Case 1
                    ToolStripStatusLabel1.Text() = "使用限界状態での受梁の照査結果を表示します"
            End Select
        ElseIf sw = 1 Then
            Select Case Index
                Case 0
                    ToolStripStatusLabel1.Text() = "終局限界状態での連結部の照査結果を表示します"
                Case 1
                    ToolStripStatusLabel1.Text() = "使用限界状態での連結部の照査結果を表示します"
                Case 2
                    ToolStripStatusLabel1.Text() = "終局限界状態での主桁部の照査結果を表示します"
                Case 3
                    ToolStripStatusLabel1.Text() = "使用限界状態での主桁部の照査結果を表示します"
                Case 4
                    ToolStripStatusLabel1.Text() = "終局限界状態での横桁の照査結果を表示します"
                Case 5
                    ToolStripStatusLabel1.Text() = "使用限界状態での横桁の照査結果を表示します"
            End Select
        End If
    End Sub

    Private Sub Bt_Rd000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Rd000.Click, Bt_Rd001.Click
        Dim ret As Integer
        Dim i, j As Integer

        ' A True result from Chk_ReadData_Rslt leads to the missing-file message, so reading is
        ' only attempted after the user confirms.
        If Chk_ReadData_Rslt(PCJ_PATH & "\Uke_tkn_data.csB") Then
            MsgBox("受梁の配筋データの読込を行うファイルが見つかりません" & vbCr & _
                   "「計算結果読込」をする前に" & vbCr & _
                   "「計算結果保存」を行って下さい", _
                   MsgBoxStyle.Critical, "注意")
            Exit Sub
        End If
        ret = MsgBox("以前保存した受梁の鉄筋径に関するデータを読み込みます" & vbCr & _
                                   "よろしいですか", _
                                   MsgBoxStyle.YesNo, _
                                   "確認")
        If ret = MsgBoxResult.No Then
            Exit Sub
        End If
        ' After the read, the receiving-beam results are recalculated with Cal_Genk_Uk for both
        ' cases 0 and 1 and for every member 0 to m_in(2) - 1. The form's grids and the grid on
        ' the other list form are then redrawn from them.
        Call ReadData_Rslt_Uk_Bp()

        '受梁のグリッドデータを再計算

        For i = 0 To 1
            For j = 0 To khn.m_in(2) - 1
                Call Cal_HR.Cal_Genk_Uk(i, j)
            Next
        Next

        'フォームにある受梁グリッドを再描画

        Call Set_Grid_Genk_Data_Uk(0, khn.CmbNz(khn.CmbG1(0)))
        Call Set_Grid_Genk_Data_Uk(2, khn.CmbNz(khn.CmbG1(0)))

        Call Set_Grid_Genk_Data_Uk(1, khn.CmbNz(khn.CmbG1(1)))
        Call Set_Grid_Genk_Data_Uk(3, khn.CmbNz(khn.CmbG1(1)))

        '図面オプションなら
        If Dlg_RT_Flg Then
            Call frmRTList.Set_Grid_Rslt(0)
        End If

    End Sub

    Private Sub Bt_Sv000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Sv000.Click, Bt_Sv001.Click
        Dim ret As Integer

        ' The same check picks the prompt: a True result gives a plain prompt, and otherwise the
        ' user is warned that the earlier saved data will be replaced.
        If Chk_ReadData_Rslt(PCJ_PATH & "\Uke_tkn_data.csB") Then
            ret = MsgBox("現在の受梁の鉄筋径に関するデータを保存します" & vbCr & _
                                       "よろしいですか", _
                                       MsgBoxStyle.YesNo, _
                                       "確認")
        Else
            ret = MsgBox("現在の受梁の鉄筋径に関するデータを保存します" & vbCr & _
                                       "以前保存したデータはなくなります" & vbCr & _
                                       "よろしいですか", _
                                       MsgBoxStyle.YesNo, _
                                       "確認")

        End If

        If ret = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Saving does not recalculate or redraw anything, and a No answer leaves the file
        ' untouched.
        Call SaveData_Rslt_Uk_Bp()
    End Sub

End Class
End Namespace
