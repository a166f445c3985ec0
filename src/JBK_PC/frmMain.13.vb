' Handlers on the main form for entering block dimensions, pile pitches in two directions and
' corrosion data. The dimension text boxes are checked and formatted when focus leaves them. They
' are then copied into the shared fields cLength, cWidth and W_Wide, the plan is redrawn, and
' Chk_Sanbashi_Tab_Data enables or disables the tool buttons. The two pitch grids share handlers
' that tell the direction from the digit after "GridofPile" in the control name. CellEnter records
' the current one-based row in T_RealP or Y_RealP, and CellLeave checks the pitch and commits it
' into the cumulative positions T_Pos or Y_Pos. CellEndEdit rewrites the cell when the last leave
' set Err_Flg.
Option Strict Off
Option Explicit On

Namespace JBK_PC
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the corrosion table of the pile shown in Cmb_gm0012 to every other pile in
    ''' KuiData2(0). Np is copied first, then entries 1 to Np of each array, so a target's entries
    ''' beyond Np keep their old values. Nothing is copied when Kui_P(1) is 1 or less or the source
    ''' Np is negative.
    ''' </summary>
    Private Sub Bt_gm0010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0010.Click
        '-----選択した腐食条件を、他の杭の腐食データに全てコピーする
        Dim I, J, Buf As Integer
        Dim Msg As String = "全部の杭の腐食データを現在表示している腐食データでコピーします。" + Chr(13) + "よろしいですか？"
        Dim Title As String = "データのコピー"
        Buf = MsgBox(Msg, vbQuestion + vbYesNo, Title)
        ' Any answer other than Yes leaves all data unchanged.
        If Buf <> vbYes Then Exit Sub
        '現在表示している杭番号を取得
        Moji = Mid(Cmb_gm0012.Text, 3, 4)
        kuiNum(0) = CInt(Moji)
        ' The grid is read back into the source pile before copying, so edits still in GridofFsk
        ' are included.
        Get_Grid_Fsk_Data(GridofFsk)
        If Kui_P(1) > 1 Then
            If KuiData2(0).KRow(kuiNum(0)).Fsk.Np >= 0 Then
                For I = 1 To Kui_P(1)
                    If I <> kuiNum(0) Then
                        KuiData2(0).KRow(I).Fsk.Np = KuiData2(0).KRow(kuiNum(0)).Fsk.Np
                        For J = 1 To KuiData2(0).KRow(kuiNum(0)).Fsk.Np
                            KuiData2(0).KRow(I).Fsk.LvHe(J) = KuiData2(0).KRow(kuiNum(0)).Fsk.LvHe(J)
                            KuiData2(0).KRow(I).Fsk.LvSW(J) = KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(J)
                            KuiData2(0).KRow(I).Fsk.LvMj(J) = KuiData2(0).KRow(kuiNum(0)).Fsk.LvMj(J)
                            KuiData2(0).KRow(I).Fsk.DVal(J) = KuiData2(0).KRow(kuiNum(0)).Fsk.DVal(J)
                            KuiData2(0).KRow(I).Fsk.Bosk(J) = KuiData2(0).KRow(kuiNum(0)).Fsk.Bosk(J)
                        Next
                    End If
                Next
            End If
        End If
    End Sub
    Private Sub Txt_gm0001_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_gm0001.Leave, Txt_gm0002.Leave, _
    Txt_gm0003.Leave, Txt_gm0004.Leave, Txt_gm0006.Leave, Txt_gm0007.Leave, Txt_gm0008.Leave, Txt_gm0009.Leave
        '-----枠の内外幅入力
        Dim idx As Integer
        ' The control name gives the index, for example "Txt_gm0004" from character 7 is "0004",
        ' so 4 selects Txt_gm01(4).
        idx = CInt(Mid(sender.name, 7))
        If IsNumeric(Txt_gm01(idx).Text) = False Then
            Txt_gm01(idx).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If
        ' Fields 1 and 2 also may not be negative.
        If idx = 1 Or idx = 2 Then
            If Val(Txt_gm01(idx).Text) < 0 Then
                Txt_gm01(idx).Text = "0"
                MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
            End If
        End If
        ' Normalizes to three decimals, for example "2.5" becomes "2.500".
        Txt_gm01(idx).Text = Format$(Val(Txt_gm01(idx).Text), "#0.000")
        ' Only these indices feed the plan size; the shared fields are refreshed before the redraw
        ' calls read them.
        If idx = 1 Or idx = 2 Or idx = 5 Then
            cLength = Val(Me.Txt_gm0001.Text)
            cWidth = Val(Me.Txt_gm0002.Text)
            W_Wide = Val(Me.Txt_gm0005.Text)
            DrawBlock(Pic_bm(1), Pic_gm(1))
            DrawGR_KuiPos(Pic_bm(1), Pic_gm(1))
            ' Pile counts for both directions are recomputed only when length and width are both
            ' positive.
            If Val(Me.Txt_gm0001.Text) > 0 And Val(Me.Txt_gm0002.Text) > 0 Then
                Set_KuiCount_Data(0)
                Set_KuiCount_Data(1)
            End If
            Chk_Sanbashi_Tab_Data()
        End If
    End Sub
    ''' <summary>
    ''' Keeps the second tab page disabled until both dimensions are positive. The shared fields
    ''' track each keystroke, so they are current even before Leave runs.
    ''' </summary>
    Private Sub Txt_gm0001_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0001.TextChanged, Txt_gm0002.TextChanged
        If Val(Me.Txt_gm0001.Text) > 0 And Val(Me.Txt_gm0002.Text) > 0 Then
            Tab_gm(0).TabPages(1).Enabled = True
        Else
            Tab_gm(0).TabPages(1).Enabled = False
        End If
        cLength = Val(Me.Txt_gm0001.Text)
        cWidth = Val(Me.Txt_gm0002.Text)
        W_Wide = Val(Me.Txt_gm0005.Text)
    End Sub
    ''' <summary>
    ''' Both radio buttons share this handler and exactly one picture is shown, the one that matches
    ''' Op_gm0010.
    ''' </summary>
    Private Sub Op_gm0010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0010.CheckedChanged, Op_gm0011.CheckedChanged
        If Op_gm0010.Checked = True Then
            Pic_gm0000.Visible = True
            Pic_gm0001.Visible = False
        Else
            Pic_gm0000.Visible = False
            Pic_gm0001.Visible = True
        End If
    End Sub
    Private Sub GridofPile0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPile0.CellClick, GridofPile1.CellClick
        '-----杭ピッチの入力
        Dim idx As Integer
        ' "GridofPile" is ten characters long, so character 11 is the direction digit: 0 uses
        ' T_RealP, 1 uses Y_RealP.
        idx = CInt(Val(Mid(sender.name, 11)))
        If idx = 0 Then
            T_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
        Else
            Y_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
        End If
    End Sub
    Private Sub GridofPile0_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPile0.CellContentClick

    End Sub

    Private Sub GridofPile0_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPile0.CellEndEdit, GridofPile1.CellEndEdit
        Dim idx As Integer
        idx = CInt(Val(Mid(sender.name, 11)))
        If idx = 0 Then
            ' After CellLeave has rejected a value, the cell is rebuilt from the stored positions.
            ' For example, T_Pos(2)=3.5 and T_Pos(3)=5.0 give "1.500" for row 3. Err_Flg is not
            ' cleared here.
            If GridofPile(idx).Err_Flg = True Then
                GridofPile(idx).Rows(T_RealP - 1).Cells(0).Value = Format$(T_Pos(T_RealP) - T_Pos(T_RealP - 1), "#0.000")
            End If
            T_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
        Else
            If GridofPile(idx).Err_Flg = True Then
                GridofPile(idx).Rows(Y_RealP - 1).Cells(0).Value = Format$(Y_Pos(Y_RealP) - Y_Pos(Y_RealP - 1), "#0.000")
            End If
            Y_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
        End If
    End Sub
    Private Sub GridofPile0_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPile0.CellEnter, GridofPile1.CellEnter
        Dim idx, r As Integer
        idx = CInt(Val(Mid(sender.name, 11)))
        If idx = 0 Then
            T_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
            r = T_RealP
            ' The zero passed for the other direction tells DrawKuiSunpo which axis to dimension.
            DrawKuiSunpo(r, 0, Pic_bm(1), Pic_gm(1))
        Else
            Y_RealP = GridofPile(idx).CurrentCell.RowIndex + 1
            r = Y_RealP
            DrawKuiSunpo(0, r, Pic_bm(1), Pic_gm(1))
        End If
        DrawC_KuiPos(idx, Pic_bm(1))
    End Sub
    ''' <summary>
    ''' Pitch r runs from T_Pos(r-1) to T_Pos(r), and the new end must stay between T_Pos(r-1) and
    ''' T_Pos(r+1). The check is skipped when that direction has no piles.
    ''' </summary>
    Private Sub GridofPile0_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPile0.CellLeave, GridofPile1.CellLeave
        '-----杭ピッチの入力
        Dim idx As Integer
        idx = CInt(Val(Mid(sender.name, 11)))
        If Kui_P(idx) = 0 Then Exit Sub
        If idx = 0 Then
            ' EditedFormattedValue is read because the edit is not yet committed to Value when the
            ' cell is left.
            Moji = Val(GridofPile(idx).Rows(T_RealP - 1).Cells(0).EditedFormattedValue)
            If Val(Moji) < 0 Or T_Pos(T_RealP - 1) > T_Pos(T_RealP - 1) + Val(Moji) Or T_Pos(T_RealP + 1) < T_Pos(T_RealP - 1) + Val(Moji) Then
                ' The message gives the allowed range relative to the start of the pitch, that is
                ' 0 up to the distance to the next position.
                Moji = T_Pos(T_RealP - 1) - T_Pos(T_RealP - 1) & "～" & T_Pos(T_RealP + 1) - T_Pos(T_RealP - 1) & "の範囲で入力して下さい"
                MsgBox(Moji)
                GridofPile(idx).Err_Flg = True
                GridofPile(idx).Focus()
                Exit Sub
            End If
            ' A position may not coincide with a neighbour. For example, T_Pos(0)=0 and T_Pos(2)=3
            ' with 3 entered in row 1 give T_Pos(0)+3 = T_Pos(2), so the value is rejected. The
            ' flag is reset after the message so the next attempt starts clean.
            If T_RealP = 1 Then
                If T_Pos(T_RealP + 1) = T_Pos(T_RealP - 1) + Val(Moji) Then Jufuku(0) = 1
            Else
                If T_RealP = Kui_P(0) Then
                    If T_Pos(T_RealP - 1) = T_Pos(T_RealP - 1) + Val(Moji) Then Jufuku(0) = 1
                Else
                    If T_Pos(T_RealP - 1) = T_Pos(T_RealP - 1) + Val(Moji) Or T_Pos(T_RealP + 1) = T_Pos(T_RealP - 1) + Val(Moji) Then Jufuku(0) = 1
                End If
            End If
            If Jufuku(0) = 1 Then
                Moji = "同じ位置に配置することはできません"
                MsgBox(Moji)
                GridofPile(idx).Err_Flg = True
                GridofPile(idx).Focus()
                Jufuku(0) = 0
                Exit Sub
            End If
            ' The commit also recomputes the next row's pitch so that T_Pos(r+1) stays fixed. For
            ' example, positions 0, 2, 5 with row 1 set to 1.5 make T_Pos(1)=1.5 and row 2 show
            ' "3.500".
            GridofPile(idx).Rows(T_RealP - 1).Cells(0).Value = Format$(Val(Moji), "#0.000")
            T_Pos(T_RealP) = T_Pos(T_RealP - 1) + Val(Moji)
            If T_RealP < GridofPile(idx).RowCount Then GridofPile(idx).Rows(T_RealP).Cells(0).Value = Format$(T_Pos(T_RealP + 1) - T_Pos(T_RealP), "#0.000")
        Else
            Moji = Val(GridofPile(idx).Rows(Y_RealP - 1).Cells(0).EditedFormattedValue)
            If Val(Moji) < 0 Or Y_Pos(Y_RealP - 1) > Y_Pos(Y_RealP - 1) + Val(Moji) Or Y_Pos(Y_RealP + 1) < Y_Pos(Y_RealP - 1) + Val(Moji) Then
                Moji = Y_Pos(Y_RealP - 1) - Y_Pos(Y_RealP - 1) & "～" & Y_Pos(Y_RealP + 1) - Y_Pos(Y_RealP - 1) & "の範囲で入力して下さい"
                MsgBox(Moji)
                GridofPile(idx).Err_Flg = True
                Exit Sub
            End If
            ' In this direction the coincidence check runs only when neither flag is already set.
            If Jufuku(0) = 0 And Jufuku(1) = 0 Then
                If Y_Pos(Y_RealP - 1) = Y_Pos(Y_RealP - 1) + Val(Moji) Or Y_Pos(Y_RealP + 1) = Y_Pos(Y_RealP - 1) + Val(Moji) Then Jufuku(1) = 1
            End If
            If Jufuku(1) = 1 Then
                Moji = "同じ位置に配置することはできません"
                MsgBox(Moji)
                GridofPile(idx).Err_Flg = True
                GridofPile(idx).Focus()
                Jufuku(1) = 0
                Exit Sub
            End If
            ' Same commit as above, applied to Y_Pos.
            GridofPile(idx).Rows(Y_RealP - 1).Cells(0).Value = Format$(Val(Moji), "#0.000")
            Y_Pos(Y_RealP) = Y_Pos(Y_RealP - 1) + Val(Moji)
            If Y_RealP < GridofPile(idx).RowCount Then GridofPile(idx).Rows(Y_RealP).Cells(0).Value = Format$(Y_Pos(Y_RealP + 1) - Y_Pos(Y_RealP), "#0.000")
        End If
        ' After a successful commit in either direction the plan is redrawn and Set_Knt_Pos is
        ' called on the new positions.
        DrawBlock(Pic_bm(1), Pic_gm(1))
        DrawGR_KuiPos(Pic_bm(1), Pic_gm(1))
        Set_Knt_Pos()
    End Sub
    Private Sub Txt_gm0010_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_gm0010.Leave, Txt_gm0011.Leave
        Dim idx As Integer
        ' Txt_gm0010 maps to direction 0 and Txt_gm0011 to direction 1.
        idx = CInt(Mid(sender.name, 7)) - 10
        Set_KuiCount_Data(idx)
    End Sub
    ''' <summary>
    ''' Returns 1 and disables tool entries 1 to 10 when any of the four inputs is zero. Returns 0
    ''' and enables them when all four are positive. Negative values are reset to "0" first, and Val
    ''' gives 0 for text that is not numeric.
    ''' </summary>
    Private Function Chk_Sanbashi_Tab_Data() As Integer
        '-----参考出力情報の入力有無を調査して、処理できる状態かを判断して、機能選択ボタンを設定する
        Dim I As Integer
        If Val(Txt_gm01(1).Text) < 0 Then
            Txt_gm01(1).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If
        If Val(Txt_gm01(2).Text) < 0 Then
            Txt_gm01(2).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If
        If Val(Txt_gm02(0).Text) < 0 Then
            Txt_gm02(0).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If
        If Val(Txt_gm02(1).Text) < 0 Then
            Txt_gm02(1).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If

        If Val(Txt_gm01(1).Text) = 0 Or Val(Txt_gm01(2).Text) = 0 Or Val(Txt_gm02(0).Text) = 0 Or Val(Txt_gm02(1).Text) = 0 Then
            Chk_Sanbashi_Tab_Data = 1
            For I = 1 To 10
                ToolBt(I).Enabled = False
                ToolSt(I).Enabled = False
            Next
        Else
            If Val(Txt_gm01(1).Text) > 0 And Val(Txt_gm01(2).Text) > 0 And Val(Txt_gm02(0).Text) > 0 And Val(Txt_gm02(1).Text) > 0 Then
                Chk_Sanbashi_Tab_Data = 0
                For I = 1 To 10
                    ToolBt(I).Enabled = True
                    ToolSt(I).Enabled = True
                Next
            End If
        End If
    End Function
End Class
End Namespace
