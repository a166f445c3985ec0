' Renders the pile layout plan and a beam bar sketch onto a Graphics surface backed by a
' PictureBox, using form state shared across these routines. That state is the pile counts in
' Kui_P (index 0 for T_Pos, index 1 for Y_Pos), the coordinate arrays Y_Pos and T_Pos, the scale
' Scl, the plan corners P1/Q1/P2/Q2 and the arrowhead sizes ax/ay. DrawGR_KuiPos draws the whole
' plan: each pile via DrawKuiPos, the dimension chains via DrawKuiSunpo and the receiving-beam
' strips via DrawUkehariPos. DrawC_KuiPos redraws the piles and emphasises one row or column after
' a table selection. DrawHari is separate: it clears the surface and sketches a beam section from
' two grids. Kui_P and the coordinate arrays must be filled before any plan routine runs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Namespace JBK_PC
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the pile dimension chains. A horizontal chain at Q2+47 runs from P1 to P2 and is split
    ''' at each Y_Pos. A vertical chain at P1-33 runs from Q1 to Q2 and is split at each T_Pos. Each
    ''' span is labelled to three decimals. Point2 and Point1 pick the Y and T labels drawn in cyan;
    ''' since labels are numbered from 1, passing 0 leaves every label magenta.
    ''' </summary>
    Private Sub DrawKuiSunpo(ByVal Point1 As Integer, ByVal Point2 As Integer, ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
        Dim i, j As Integer
        Dim FontSiz As SizeF
        Dim MojiX, MojiY As Single
        Dim Pt_Font As New Font("ＭＳ Ｐゴシック", 10)
        ' Right edge of the previous horizontal label. It starts at 0, so the first label stays
        ' above the line unless it begins at or left of x 0.
        Dim MojiXPrev As Single

        j = 0   '杭基礎梁かどうかの判定
        ' Nothing is drawn when either pile count is zero or below. The font is disposed on this
        ' path as well, because it is created on entry.
        If Kui_P(0) <= 0 Or Kui_P(1) <= 0 Then Pt_Font.Dispose() : Exit Sub
        ' Overall dimension line with extension lines at P1 and P2. In the arrowheads below, ay is
        ' the length along the line and ax the half-width.
        Pic_bm.DrawLine(Pens.White, P1, Q2 + 47, P2, Q2 + 47)
        Pic_bm.DrawLine(Pens.White, P1, Q2 + 7, P1, Q2 + 53)
        Pic_bm.DrawLine(Pens.White, P2, Q2 + 7, P2, Q2 + 53)
        Pic_bm.DrawLine(Pens.White, P1, Q2 + 47, P1 + ay, Q2 + 47 - ax)
        Pic_bm.DrawLine(Pens.White, P1, Q2 + 47, P1 + ay, Q2 + 47 + ax)
        Pic_bm.DrawLine(Pens.White, P2, Q2 + 47, P2 - ay, Q2 + 47 - ax)
        Pic_bm.DrawLine(Pens.White, P2, Q2 + 47, P2 - ay, Q2 + 47 + ax)
        ' A single Y pile gets no intermediate marks or labels. The loop reads Y_Pos(i+1) and the
        ' final label reads Y_Pos(Kui_P(1)+1), so Y_Pos must hold entries up to that index, with
        ' Y_Pos(0) as the start of the first span.
        If Kui_P(1) > 1 Then
            For i = 1 To Kui_P(1)
                Pic_bm.DrawLine(Pens.White, CSng(P1 + Y_Pos(i) * Scl), Q2 + 7, CSng(P1 + Y_Pos(i) * Scl), Q2 + 53)
                ' Arrowheads are drawn only toward neighbours at a different coordinate, so
                ' coincident piles share one mark and get no zero-length arrow.
                If Y_Pos(i - 1) <> Y_Pos(i) Then
                    Pic_bm.DrawLine(Pens.White, CSng(P1 + Y_Pos(i) * Scl), Q2 + 47, CSng(P1 + Y_Pos(i) * Scl - ay), Q2 + 47 + ax)
                    Pic_bm.DrawLine(Pens.White, CSng(P1 + Y_Pos(i) * Scl), Q2 + 47, CSng(P1 + Y_Pos(i) * Scl - ay), Q2 + 47 - ax)
                End If
                If Y_Pos(i) <> Y_Pos(i + 1) Then
                    Pic_bm.DrawLine(Pens.White, CSng(P1 + Y_Pos(i) * Scl), Q2 + 47, CSng(P1 + Y_Pos(i) * Scl + ay), Q2 + 47 + ax)
                    Pic_bm.DrawLine(Pens.White, CSng(P1 + Y_Pos(i) * Scl), Q2 + 47, CSng(P1 + Y_Pos(i) * Scl + ay), Q2 + 47 - ax)
                End If
                ' Longes is measured before a zero span is blanked, so centring still uses the
                ' width of "0.000".
                Moji = Format$(Y_Pos(i) - Y_Pos(i - 1), "0.000")
                Longes = Len(Moji)
                If Y_Pos(i) - Y_Pos(i - 1) = 0 Then Moji = ""
                ' Centres the label on the span midpoint at about 6 px per character. For example,
                ' Y_Pos 1.0 and 2.5 with Scl 40 put the midpoint at P1+70, so "1.500" starts at
                ' P1+70-15+1 = P1+56.
                MojiX = P1 + ((Y_Pos(i) + Y_Pos(i - 1)) / 2) * Scl - Longes * 3 + 1
                MojiY = Q2 + 47 - 14
                ' A label that would start at or before the previous label's right edge drops
                ' below the line. Only the immediately preceding label is checked, whichever side
                ' it landed on.
                If MojiX <= MojiXPrev Then
                    MojiY = Q2 + 49
                End If
                MojiXPrev = P1 + ((Y_Pos(i) + Y_Pos(i - 1)) / 2) * Scl + Longes * 3 + 2
                If i = Point2 Then
                    Pic_bm.DrawString(Moji, Pt_Font, Brushes.Cyan, MojiX, MojiY)
                Else
                    Pic_bm.DrawString(Moji, Pt_Font, Brushes.Magenta, MojiX, MojiY)
                End If
            Next i
            ' After the loop i equals Kui_P(1)+1, so this labels the span from the last listed
            ' pile to the next stored position. That span is never highlighted.
            Moji = Format$(Y_Pos(i) - Y_Pos(i - 1), "0.000")
            Longes = Len(Moji)
            If Y_Pos(i) - Y_Pos(i - 1) = 0 Then Moji = ""
            MojiX = P1 + ((Y_Pos(i) + Y_Pos(i - 1)) / 2) * Scl - Longes * 3
            MojiY = Q2 + 47 - 14
            ' With j at 0, the final label drops below the line on overlap and otherwise sits at
            ' Q2+34, one pixel lower than the labels drawn in the loop.
            If MojiX <= MojiXPrev And j = 0 Then
                MojiY = Q2 + 49
                j = 0
            ElseIf MojiX > MojiXPrev And j = 0 Then
                MojiY = Q2 + 47 - 13
            ElseIf MojiX <= MojiXPrev And j = 1 Then
                MojiY = Q2 + 47 - 13
            Else
                If Q2 = 49 Then
                    MojiY = -1
                Else
                    MojiY = 0
                End If
            End If
            Pic_bm.DrawString(Moji, Pt_Font, Brushes.Magenta, MojiX, MojiY)
        End If
        ' Vertical overall dimension line. The arrowheads are rotated from the horizontal case, so
        ' ax is now the half-width and ay the length.
        Pic_bm.DrawLine(Pens.White, P1 - 33, Q1, P1 - 33, Q2)
        Pic_bm.DrawLine(Pens.White, P1 - 33, Q1, P1 - 33 + ax, Q1 + ay)
        Pic_bm.DrawLine(Pens.White, P1 - 33, Q1, P1 - 33 - ax, Q1 + ay)
        Pic_bm.DrawLine(Pens.White, P1 - 33, Q2, P1 - 33 + ax, Q2 - ay)
        Pic_bm.DrawLine(Pens.White, P1 - 33, Q2, P1 - 33 - ax, Q2 - ay)
        ' Same scheme applied to T_Pos, which needs entries up to T_Pos(Kui_P(0)+1). Labels sit in
        ' a fixed column at P1-28, 7 px above each span midpoint, so no overlap staggering is
        ' done.
        If Kui_P(0) > 1 Then
            For i = 1 To Kui_P(0)
                ' The extension line spans P1-40 to P1-7, stopping short of the plan edge at P1.
                Pic_bm.DrawLine(Pens.White, P1 - 40, CSng(Q1 + T_Pos(i) * Scl), P1 - 7, CSng(Q1 + T_Pos(i) * Scl))
                If T_Pos(i - 1) <> T_Pos(i) Then
                    Pic_bm.DrawLine(Pens.White, P1 - 33, CSng(Q1 + T_Pos(i) * Scl), P1 - 33 + ax, CSng(Q1 + T_Pos(i) * Scl - ay))
                    Pic_bm.DrawLine(Pens.White, P1 - 33, CSng(Q1 + T_Pos(i) * Scl), P1 - 33 - ax, CSng(Q1 + T_Pos(i) * Scl - ay))
                End If
                If T_Pos(i) <> T_Pos(i + 1) Then
                    Pic_bm.DrawLine(Pens.White, P1 - 33, CSng(Q1 + T_Pos(i) * Scl), P1 - 33 + ax, CSng(Q1 + T_Pos(i) * Scl + ay))
                    Pic_bm.DrawLine(Pens.White, P1 - 33, CSng(Q1 + T_Pos(i) * Scl), P1 - 33 - ax, CSng(Q1 + T_Pos(i) * Scl + ay))
                End If
                Moji = Format$(T_Pos(i) - T_Pos(i - 1), "0.000")
                Longes = Len(Moji)
                If T_Pos(i) - T_Pos(i - 1) = 0 Then Moji = ""
                MojiX = P1 - 28
                MojiY = Q1 + (((T_Pos(i) + T_Pos(i - 1)) / 2) * Scl) - 7
                If i = Point1 Then
                    Pic_bm.DrawString(Moji, Pt_Font, Brushes.Cyan, MojiX, MojiY)
                Else
                    Pic_bm.DrawString(Moji, Pt_Font, Brushes.Magenta, MojiX, MojiY)
                End If
            Next i
            ' Labels the last T span after the loop, always in magenta whatever Point1 is.
            Moji = Format$(T_Pos(i) - T_Pos(i - 1), "0.000")
            Longes = Len(Moji)
            If T_Pos(i) - T_Pos(i - 1) = 0 Then Moji = ""
            MojiX = P1 - 28
            MojiY = Q1 + (((T_Pos(i) + T_Pos(i - 1)) / 2) * Scl) - 7
            Pic_bm.DrawString(Moji, Pt_Font, Brushes.Magenta, MojiX, MojiY)
        End If

        ' Invalidate only queues a repaint; DrawGR_KuiPos follows up with Refresh to show the
        ' result at once.
        Pt_Font.Dispose()
        Pic_gm.Invalidate()
    End Sub
    ''' <summary>
    ''' Draws the full plan without emphasis. It draws every pile at each (Y_Pos(j), T_Pos(i)) pair
    ''' in mode 0, then the dimension chains, then the beam strips in the direction set by
    ''' Op_gm0010.
    ''' </summary>
    Private Sub DrawGR_KuiPos(ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
        Dim i, j As Integer

        For j = 1 To Kui_P(1)
            For i = 1 To Kui_P(0)
                Call DrawKuiPos(0, Y_Pos(j), T_Pos(i), Pic_bm)

                '杭頭同士円・梁幅・フカシ・有効かぶり説明書き
                If (Y_Pos(j - 1) = Y_Pos(j) And j - 1 <> 0) Or (T_Pos(i - 1) = T_Pos(i) And i - 1 <> 0) Then
                    ' A pile whose coordinate repeats the previous one in either direction also
                    ' gets the DrawKuiPos2 overlay; index 1 is excluded. For example, T_Pos(1)=1.2
                    ' and T_Pos(2)=1.2 trigger it at i = 2.
                    Call DrawKuiPos2(0, Y_Pos(j), T_Pos(i), Pic_bm)
                End If
            Next i
        Next j
        ' Point indices 0 and 0 match no label, so all spans stay magenta.
        Call DrawKuiSunpo(0, 0, Pic_bm, Pic_gm)

        ' When checked, draws one horizontal strip of length BWidth per T row; otherwise one
        ' vertical strip of height length per Y column.
        If Op_gm0010.Checked = True Then
            For i = 1 To Kui_P(0)
                Call DrawUkehariPos(BWidth, T_Pos(i), True, Pic_bm)
            Next i
        Else
            For j = 1 To Kui_P(1)
                Call DrawUkehariPos(Y_Pos(j), length, False, Pic_bm)
            Next j
        End If

        ' Refresh repaints synchronously, so the finished plan is on screen before returning.
        Pic_gm.Refresh()
    End Sub
    '2008/10/27
    '配置表選択後の描画位置変更
    Private Sub DrawC_KuiPos(ByVal i As Integer, ByVal Pic_bm As Graphics)
        ' Redraws every pile in mode 0, then overdraws one line of piles in mode 2. When i is 0,
        ' that line is row T_RealP across all Y; otherwise it is column Y_RealP across all T.
        ' T_RealP or Y_RealP must be at least 1, because VB's And evaluates both sides and the
        ' array is read at index minus one.
        Dim j, k As Integer

        For j = 1 To Kui_P(1)
            For k = 1 To Kui_P(0)
                Call DrawKuiPos(0, Y_Pos(j), T_Pos(k), Pic_bm)
            Next k
        Next j

        If i = 0 Then
            For j = 1 To Kui_P(1)
                Call DrawKuiPos(2, Y_Pos(j), T_Pos(T_RealP), Pic_bm)
                If T_Pos(T_RealP - 1) = T_Pos(T_RealP) And T_RealP - 1 <> 0 Then Call DrawKuiPos2(2, Y_Pos(j), T_Pos(T_RealP), Pic_bm)
            Next j
            ' Stores the current row of GridofPile(i) in T_PrevP. No repaint is requested here, so
            ' the caller must invalidate the PictureBox.
            T_PrevP = GridofPile(i).CurrentCell.RowIndex
        Else
            For k = 1 To Kui_P(0)
                Call DrawKuiPos(2, Y_Pos(Y_RealP), T_Pos(k), Pic_bm)
                If Y_Pos(Y_RealP - 1) = Y_Pos(Y_RealP) And Y_RealP - 1 <> 0 Then Call DrawKuiPos2(2, Y_Pos(Y_RealP), T_Pos(k), Pic_bm)
            Next k
            Y_PrevP = GridofPile(i).CurrentCell.RowIndex
        End If

    End Sub
    ''' <summary>
    ''' Outlines one receiving-beam strip 16 px across, centred on a scaled coordinate. With PS
    ''' True, Y gives the centre and X the length from P1; otherwise X gives the centre and Y the
    ''' length from Q1. For example, Scl 20 and Y 2.5 give a band from Q1+42 to Q1+58.
    ''' </summary>
    Private Sub DrawUkehariPos(ByVal X As Double, ByVal Y As Double, ByVal PS As Boolean, ByVal Pic_bm As Graphics)
        Dim dblX, dblY As Single
        dblX = X * Scl
        dblY = Y * Scl

        If PS = True Then
            Pic_bm.DrawRectangle(Pens.Yellow, P1, Q1 + dblY - 8, dblX, 16)
        Else
            Pic_bm.DrawRectangle(Pens.Yellow, P1 + dblX - 8, Q1, 16, dblY)
        End If

    End Sub

    '梁主筋寸法概略図の描画
    Private Sub DrawHari(ByVal m As Integer, ByVal n As Integer, ByVal Index As Integer, ByVal Grid1 As AEC_GRID, ByVal Grid2 As AEC_GRID, ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
        ' Sketches a beam section with its main bars: m top rows from Grid1 and n bottom rows from
        ' Grid2, each row's bar count read from column 0. Cover dimensions are added for each side
        ' that has rows. Grid1 needs at least m rows and Grid2 at least n.
        Dim Pt_Font As New Font("ＭＳ Ｐゴシック", 14)
        Dim Pt_Font2 As New Font("ＭＳ Ｐゴシック", 9)
        Dim L, H As Single
        Dim Ud1, Ud2 As Single
        Dim dblGap, dblY As Single
        Dim i, j As Integer
        Dim dblPOS_C As Single
        Dim POS_C(2) As Single
        Dim dblSeihen As Single
        Dim dblBSeihen, dblBSeihenS As Single

        ' Clearing replaces anything already drawn on this Graphics, including a pile plan.
        Pic_bm.Clear(Color.Black)
        dblBSeihen = 4 'PictureBoxの2の上線
        dblBSeihenS = 2.5
        ' Centre of the client area. The section outline, 94 px wide and 133 tall, is placed
        ' around it and raised by dblBSeihen.
        L = Pic_gm.ClientRectangle.Width / 2
        H = Pic_gm.ClientRectangle.Height / 2

        If Index = 0 Then
            Moji = "受梁"
        Else
            Moji = "連結部"
        End If
        Pic_bm.DrawString(Moji, Pt_Font, Brushes.White, 4, 4)
        Pic_bm.DrawRectangle(Pens.White, L - 47, H - 67 - dblBSeihen, 47 * 2, 133)

        If m > 0 Then
            Ud1 = 20 'PictureBoxの上線
            For i = 1 To m
                dblSeihen = Val(Grid1.Rows(i - 1).Cells(0).Value) '2の数
                ' Spreads bars evenly over 80 px from L-40 to L+40; for example, 5 bars give a gap
                ' of 20. A single bar sits at L-40, and a count of 0 draws nothing.
                If dblSeihen > 1 Then
                    dblGap = 80 / (dblSeihen - 1)
                Else
                    dblGap = 40
                End If
                ' Top rows start 20 px below the outline's top and step 8 px down. Each bar is a 5
                ' px dot centred on its point.
                For j = 0 To dblSeihen - 1
                    Pic_bm.FillEllipse(Brushes.LightCyan, L - 40 + dblGap * j - dblBSeihenS, H - 67 - dblBSeihen + Ud1 + 8 * (i - 1) - dblBSeihenS, 2 * dblBSeihenS, 2 * dblBSeihenS)
                Next j
            Next i
            ' Cover depth to the bar group: 20 for one row, 24 for two (midway between rows at 20
            ' and 28) and 28 for three (the middle row). Any other m leaves it at 8.
            dblPOS_C = 8
            Select Case m
                Case 1
                    dblPOS_C = Ud1 + dblPOS_C * (m - 1)
                Case 2
                    dblPOS_C = Ud1 + dblPOS_C * (m / 2 - 0.5)
                Case 3
                    dblPOS_C = Ud1 + dblPOS_C * (m - 2)
            End Select
            ' Vertical cover dimension at L+80, running from the top face down dblPOS_C px, with
            ' arrowheads at both ends.
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 6, H - 67 - dblBSeihen, L + 47 + 40, H - 67 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 6, H - 67 - dblBSeihen + dblPOS_C, L + 47 + 40, H - 67 - dblBSeihen + dblPOS_C)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 33, H - 67 - dblBSeihen, L + 47 + 33, H - 67 - dblBSeihen + dblPOS_C)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 33, H - 67 - dblBSeihen, L + 47 + 33 + ax, H - 67 - dblBSeihen + ay)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 33, H - 67 - dblBSeihen, L + 47 + 33 - ax, H - 67 - dblBSeihen + ay)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 33, H - 67 - dblBSeihen + dblPOS_C, L + 47 + 33 + ax, H - 67 - dblBSeihen + dblPOS_C - ay)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 + 33, H - 67 - dblBSeihen + dblPOS_C, L + 47 + 33 - ax, H - 67 - dblBSeihen + dblPOS_C - ay)

            Moji = "有効かぶり(縦)"
            Pic_bm.DrawString(Moji, Pt_Font2, Brushes.Cyan, L + 47 + 40, H - 67 + (dblPOS_C / 2) - 7)

            ' Horizontal cover is a 7 px gap between the right face at L+47 and an extension line
            ' at L+40. Leaders come from outside, with arrowheads pointing into the gap.
            POS_C(1) = 7
            Pic_bm.DrawLine(Pens.Cyan, L + 47 - POS_C(1), H - 20 - dblBSeihen, L + 47 - POS_C(1), H - 7 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 - POS_C(1), H - 13 - dblBSeihen, L + 27 - POS_C(1), H - 13 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L + 47, H - 13 - dblBSeihen, L + 67, H - 13 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 - POS_C(1), H - 13 - dblBSeihen, L + 47 - POS_C(1) - ay, H - 13 - dblBSeihen + ax)
            Pic_bm.DrawLine(Pens.Cyan, L + 47 - POS_C(1), H - 13 - dblBSeihen, L + 47 - POS_C(1) - ay, H - 13 - dblBSeihen - ax)
            Pic_bm.DrawLine(Pens.Cyan, L + 47, H - 13 - dblBSeihen, L + 47 + ay, H - 13 - dblBSeihen + ax)
            Pic_bm.DrawLine(Pens.Cyan, L + 47, H - 13 - dblBSeihen, L + 47 + ay, H - 13 - dblBSeihen - ax)

            Moji = "有効かぶり(横)"
            Pic_bm.DrawString(Moji, Pt_Font2, Brushes.Cyan, L + 47 + 6, H - dblBSeihen - 13 + 1)
        End If

        ' Mirrors the top side: rows start 13 px above the bottom face and stack upward, and the
        ' dimensions and labels move to the left.
        If n > 0 Then
            Ud2 = 13 'PictureBoxの下線
            For i = 1 To n
                dblSeihen = Val(Grid2.Rows(i - 1).Cells(0).Value) '2の数
                If dblSeihen > 1 Then
                    dblGap = 80 / (dblSeihen - 1)
                Else
                    dblGap = 40
                End If
                For j = 0 To dblSeihen - 1
                    Pic_bm.FillEllipse(Brushes.LightCyan, L - 40 + dblGap * j - dblBSeihenS, H + 67 - dblBSeihen - Ud2 - 8 * (i - 1) - dblBSeihenS, 2 * dblBSeihenS, 2 * dblBSeihenS)
                Next j
            Next i
            dblPOS_C = 8
            Select Case n
                Case 1
                    dblPOS_C = Ud2 + dblPOS_C * (n - 1)
                Case 2
                    dblPOS_C = Ud2 + dblPOS_C * (n / 2 - 0.5)
                Case 3
                    dblPOS_C = Ud2 + dblPOS_C * (n - 2)
            End Select
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 6, H + 67 - dblBSeihen, L - 47 - 40, H + 67 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 6, H + 67 - dblBSeihen - dblPOS_C, L - 47 - 40, H + 67 - dblBSeihen - dblPOS_C)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 33, H + 67 - dblBSeihen, L - 47 - 33, H + 67 - dblBSeihen - dblPOS_C)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 33, H + 67 - dblBSeihen, L - 47 - 33 + ax, H + 67 - dblBSeihen - ay)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 33, H + 67 - dblBSeihen, L - 47 - 33 - ax, H + 67 - dblBSeihen - ay)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 33, H + 67 - dblBSeihen - dblPOS_C, L - 47 - 33 + ax, H + 67 - dblBSeihen - dblPOS_C + ay)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 - 33, H + 67 - dblBSeihen - dblPOS_C, L - 47 - 33 - ax, H + 67 - dblBSeihen - dblPOS_C + ay)

            Moji = "有効かぶり(縦)"
            ' Shifts the label left by 12 px per character after the first so it ends near the
            ' line; this 8-character text moves 84 px.
            Pic_bm.DrawString(Moji, Pt_Font2, Brushes.Cyan, L - 47 - 33 - 12 * (Len(Moji) - 1), H + 67 - dblBSeihen - dblPOS_C / 2 - 4)

            POS_C(1) = 7
            Pic_bm.DrawLine(Pens.Cyan, L - 47 + POS_C(1), H + 20 - dblBSeihen, L - 47 + POS_C(1), H + 7 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 + POS_C(1), H + 13 - dblBSeihen, L - 27 + POS_C(1), H + 13 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L - 47, H + 13 - dblBSeihen, L - 67, H + 13 - dblBSeihen)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 + POS_C(1), H + 13 - dblBSeihen, L - 47 + POS_C(1) + ay, H + 13 - dblBSeihen + ax)
            Pic_bm.DrawLine(Pens.Cyan, L - 47 + POS_C(1), H + 13 - dblBSeihen, L - 47 + POS_C(1) + ay, H + 13 - dblBSeihen - ax)
            Pic_bm.DrawLine(Pens.Cyan, L - 47, H + 13 - dblBSeihen, L - 47 - ay, H + 13 - dblBSeihen + ax)
            Pic_bm.DrawLine(Pens.Cyan, L - 47, H + 13 - dblBSeihen, L - 47 - ay, H + 13 - dblBSeihen - ax)

            Moji = "有効かぶり(横)"
            Pic_bm.DrawString(Moji, Pt_Font2, Brushes.Cyan, L - 47 - 12 * (Len(Moji) - 1), H - dblBSeihen + 15)
        End If
        ' Both fonts are created on every call and disposed here; Invalidate then queues the
        ' repaint.
        Pt_Font.Dispose()
        Pt_Font2.Dispose()
        Pic_gm.Invalidate()
    End Sub

End Class
End Namespace
