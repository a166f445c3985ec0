' Draws two schematic diagrams onto a caller-supplied Graphics surface and sets up a one-column
' grid. DrawHoro_D draws a fixed cross-section outline and marks section i with a cyan cut line
' and label. DrawTifuku draws a curb outline on the left or right of the picture, depending on p.
' It picks one of two layouts from option buttons and the number in a text box, then highlights
' either the width or the pavement thickness, depending on k. Both drawing routines clear to black
' first, so every call redraws the whole picture, and both end by invalidating the PictureBox so
' the new content gets painted. Both also reuse the form-level string Moji as scratch text.
' Set_Grid_Pile locks the grid against user edits and sizes it to fit its row header plus one
' fixed-width column.
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    '----------------------------------------------------------------------------
    '機能：起点部断面図の上下線反転して表示する
    '
    '引数：i    :表示する箇所
    '      Pic_bm,Pic_gm:作画用GDIオブジェクト
    '    
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------------
    Private Sub DrawHoro_D(ByVal i As Integer, ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As System.Windows.Forms.PictureBox)

        Dim j As Integer
        Dim x() As Single
        Dim x0, y0 As Single
        Dim fnt As Object
        Dim fnt12 As Object
        ' x holds 12 slots: x(0) to x(9) are fixed pixel dimensions of the outline, and x(10) and
        ' x(11) become the top-left drawing origin computed from them.
        ReDim x(11)
        '文字設定 高さ   14
        '         長音  20/15
        fnt = New System.Drawing.Font("ＭＳ Ｐゴシック", 14)
        fnt12 = New System.Drawing.Font("ＭＳ Ｐゴシック", 12)

        ' Clearing to black wipes the previous section's marker, since every shape below is drawn
        ' in white, cyan or black on that background.
        Pic_bm.Clear(System.Drawing.Color.Black)

        ''作画基点
        x0 = Pic_gm.ClientRectangle.Width / 2
        ' The origin starts at the centre of the picture box and is pushed 30 px down, leaving
        ' room for the section label drawn above the outline.
        y0 = Pic_gm.ClientRectangle.Height / 2 + 30

        '寸法設定
        x(0) = 400
        x(1) = 80
        x(2) = 150
        x(3) = 100
        x(4) = 20
        x(5) = 150
        x(6) = 80
        x(7) = 85
        x(8) = 40
        x(9) = 30


        ' Centres the drawing on the origin. The total width is x(0)+x(6)=480 and the total height
        ' is x(7)+x(9)=115, so in a 600x400 box x0=300 and y0=230, giving x(10)=60 and
        ' x(11)=172.5.
        x(10) = x0 - (x(0) + x(6)) / 2
        x(11) = y0 - (x(7) + x(9)) / 2

        '線設定
        Pic_bm.DrawLine(Pens.White, x(10), x(11), x(10) + x(0), x(11))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11), x(10) + x(0), x(11) + x(1))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11) + x(1), x(10) + x(0) - x(2), x(11) + x(1))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0) - x(2), x(11) + x(1), x(10) + x(5), x(11) + x(1) - x(4))
        Pic_bm.DrawLine(Pens.White, x(10) + x(5), x(11) + x(1) - x(4), x(10), x(11) + x(1) - x(4))

        ' Extends the top edge x(6)=80 px further right, then steps down 85, left 40 and down 30,
        ' forming the outline that is later labelled 受梁.
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11), x(10) + x(0) + x(6), x(11))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11), x(10) + x(0), x(11) + x(7))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11) + x(7), x(10) + x(0) - x(8), x(11) + x(7))
        Pic_bm.DrawLine(Pens.White, x(10) + x(0) - x(8), x(11) + x(7), x(10) + x(0) - x(8), x(11) + x(7) + x(9))

        ' Two fixed boxes, 70x30 and 150x30, sit 15 px below the top edge, at offsets 0 and
        ' x(2)+20=170 from the left end.
        Pic_bm.DrawRectangle(Pens.White, x(10), x(11) + 15, 70, 30)
        Pic_bm.DrawRectangle(Pens.White, x(10) + x(2) + 20, x(11) + 15, 150, 30)


        ' This black line overpaints the first box's left side, leaving the outline open on the
        ' left. It has to come after DrawRectangle, or the box would simply redraw the edge.
        Pic_bm.DrawLine(Pens.Black, x(10), x(11), x(10), x(11) + x(1))
        ' Closes the bottom of the 80-px extension at depth x(7), so the 連結部 label sits inside a
        ' closed region.
        Pic_bm.DrawLine(Pens.White, x(10) + x(0), x(11) + x(7), x(10) + x(0) + x(6), x(11) + x(7))

        Moji = "連結部"
        ' The fixed -24 and -8 offsets pull the 12-point label left and up, towards the middle of
        ' the extension region.
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, x(10) + x(0) + x(6) / 2 - 24, x(11) + x(7) / 2 - 8)
        Moji = "受梁"
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, x(10) + x(0) - x(8) + (x(6) + x(8)) / 2 - 24, x(11) + x(7) + x(9) / 2 - 8)
        ' The label is one-based, so i=0 shows "断面 1".
        Moji = "断面 " & CStr(i + 1)
        ' Longes is a character count used to centre the label. The shift is Longes/2*14*20/15 =
        ' 1.5*18.67 = 28 px left of the cut line, and the label's baseline offset above the
        ' outline is 22+18.67 px.
        Longes = 3

        ' i picks where the cut line falls, measured from the left end: 0 at 400, 1 at 320, 2 at
        ' 250, 3 at 170, 4 at 150, 5 at 70. Each line runs from 20 px above the top to 10 px below
        ' depth x(1). Any other i still redraws the outline but marks nothing.
        If i = 0 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + x(0), x(11) - 20, x(10) + x(0), x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + x(0) - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)
        ElseIf i = 1 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + x(0) - 80, x(11) - 20, x(10) + x(0) - 80, x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + x(0) - 80 - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)
        ElseIf i = 2 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + x(0) - x(2), x(11) - 20, x(10) + x(0) - x(2), x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + x(0) - x(2) - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)

        ElseIf i = 3 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + 170, x(11) - 20, x(10) + 170, x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + 170 - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)

        ElseIf i = 4 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + x(5), x(11) - 20, x(10) + x(5), x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + x(5) - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)
        ElseIf i = 5 Then
            Pic_bm.DrawLine(Pens.Cyan, x(10) + 70, x(11) - 20, x(10) + 70, x(11) + x(1) + 10)
            Pic_bm.DrawString(Moji, fnt, Brushes.Cyan, x(10) + 70 - Longes / 2 * 14 * 20 / 15, x(11) - 22 - 14 * 20 / 15)
        End If

        ' Both fonts are created anew on every call and released here. Invalidate then makes the
        ' PictureBox repaint with the freshly drawn content.
        fnt.Dispose()
        fnt12.Dispose()
        Pic_gm.Invalidate()
    End Sub
    '----------------------------------------------------------------------------
    '機能：地覆図の海側を右側に描く
    '
    '引数：kなし 幅,陸海,右左
    '      Pic_bm,Pic_gm:作画用GDIオブジェクト
    '    
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------------
    Private Sub DrawTifuku(ByVal k As Integer, ByVal p As Integer, ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As System.Windows.Forms.PictureBox)

        Dim i As Integer
        Dim j As Integer
        Dim x() As Single
        Dim y() As Single
        Dim x0, y0 As Single
        Dim sHatch1, sHatch11 As System.Drawing.Drawing2D.HatchBrush
        Dim fnt As Object
        Dim fnt10 As Object
        Dim fanjoint As Double
        Dim k1, k2 As Integer
        Dim mojiS As String
        ' x(1) is the curb width, x(2) the lower face height, x(3) the chamfer, x(4) the upper
        ' face height and x(5) their sum. x(0) is the curb's outer edge and x(6) the baseline y.
        ' y(0) and y(1) hold positions for labels and markers.
        ReDim x(6)
        ReDim y(1)
        '文字設定 高さ   14
        '         長音  20/15
        fnt = New System.Drawing.Font("ＭＳ Ｐゴシック", 14)
        fnt10 = New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
        '図形設定
        'ハッチングスタイル:ForwardDiagonal
        'ハッチングカラー:White

        sHatch1 = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.ForwardDiagonal, _
                                         System.Drawing.Color.White)
        'ハッチングスタイル:ForwardDiagonal
        'ハッチングカラー:Cyan
        sHatch11 = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.ForwardDiagonal, _
                                         System.Drawing.Color.Cyan)

        '画面クリア
        Pic_bm.Clear(System.Drawing.Color.Black)

        '海=0 陸=1
        k1 = p


        ' k2 picks between two outlines. It reads Op_gm10(4) when k1=0 and Op_gm10(6) otherwise; a
        ' checked button gives k2=0, the taller curb with the slab beside its top, and an
        ' unchecked one gives k2=1, the shorter curb with the slab above it.
        If k1 = 0 Then
            If Op_gm10(4).Checked Then
                k2 = 0
            Else
                k2 = 1
            End If
        Else
            If Op_gm10(6).Checked Then
                k2 = 0
            Else
                k2 = 1
            End If
        End If
        'ホロスパン
        fanjoint = Val(Txt_gm10(20).Text)

        '海側地覆 海が右 陸が左
        If k1 = 0 Then

            '表で海が右 陸が左
            If Op_gm0010.Checked Then
                mojiS = "海側地覆"
                '裏返しして陸が右 海が左
            Else
                mojiS = "左側地覆"
            End If


            '作画基点
            x0 = Pic_gm.ClientRectangle.Width / 2 - 400 / 6
            ' For k1=0 the drawing centre sits 400/6, about 66.7 px, left of the box centre.
            y0 = Pic_gm.ClientRectangle.Height / 2

            ''ホロすぱん
            If fanjoint > 0 Then
                If k2 = 0 Then

                    '寸法設定
                    x(1) = 280 / 3
                    x(2) = 400 / 15
                    x(3) = 10
                    x(4) = 490 / 3

                    x(5) = x(2) + x(3) + x(4)

                    ' x(0) places the curb body centred on x0. The total height x(5) =
                    ' 26.67+10+163.33 = 200, so the baseline x(6) is y0+100 and the curb top is
                    ' y0-100.
                    x(0) = x0 - x(1) / 2
                    x(6) = y0 + (x(2) + x(3) + x(4)) / 2

                    '線設定

                    Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) + x(1), x(6))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1), x(6) - x(2))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6) - x(2), x(0) + x(1) + x(3), x(6) - x(2) - x(3))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(2) - x(3), x(0) + x(1) + x(3), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(5), x(0), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                    '地覆(左)
                    For i = 1 To Len(mojiS)
                        Moji = Mid(mojiS, i, 1)

                        Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 9, y0 - 56 + (i - 1) * 28)
                    Next

                    ' The base line is extended 140 px away from the curb, and the slab that
                    ' follows spans the same 140 px reach.
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1) + 140, x(6))

                    ' The slab starts at the chamfer face and is 140-x(3) wide, so its far end
                    ' lands exactly at x(0)+x(1)+140. It is 20 px thick, hanging down from the
                    ' curb-top level.
                    Pic_bm.FillRectangle(sHatch1, x(0) + x(1) + x(3), x(6) - x(5), 140 - x(3), 20)
                    Pic_bm.DrawRectangle(Pens.White, x(0) + x(1) + x(3), x(6) - x(5), 140 - x(3), 20)

                    y(0) = x(0) + x(1) + 140

                    ' The black line erases the slab's far-end edge, leaving it drawn open; it
                    ' must follow DrawRectangle.
                    Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) + 20)

                Else

                    '寸法設定
                    x(1) = 280 / 3
                    x(2) = 400 / 15
                    x(3) = 10
                    ' The k2=1 outline uses the shorter 430/3 upper face and drops the baseline 10
                    ' px, keeping the overall figure roughly centred.
                    x(4) = 430 / 3

                    x(5) = x(2) + x(3) + x(4)

                    x(0) = x0 - x(1) / 2
                    x(6) = y0 + (x(2) + x(3) + x(4)) / 2 + 10

                    '線設定

                    Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) + x(1), x(6))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1), x(6) - x(2))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6) - x(2), x(0) + x(1) + x(3), x(6) - x(2) - x(3))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(2) - x(3), x(0) + x(1) + x(3), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(5), x(0), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                    '地覆(左)
                    For i = 1 To Len(mojiS)
                        Moji = Mid(mojiS, i, 1)
                        Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 9, y0 - 56 + (i - 1) * 28)
                    Next
                    Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1) + 140, x(6))
                    ' Here the slab sits on top of the curb, spanning from the outer edge across
                    ' the curb width and 140 px beyond.
                    Pic_bm.FillRectangle(sHatch1, x(0), x(6) - x(5) - 20, x(1) + 140, 20)
                    Pic_bm.DrawRectangle(Pens.White, x(0), x(6) - x(5) - 20, x(1) + 140, 20)

                    y(0) = x(0) + x(1) + 140

                    ' Erases the far-end edge upward, because this slab lies above the curb-top
                    ' line.
                    Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) - 20)
                End If
            Else
                '寸法設定
                x(1) = 280 / 3
                x(2) = 400 / 15
                x(3) = 10
                x(4) = 430 / 3

                x(5) = x(2) + x(3) + x(4)

                x(0) = x0 - x(1) / 2
                x(6) = y0 + (x(2) + x(3) + x(4)) / 2 + 10

                '線設定

                Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) + x(1), x(6))
                Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1), x(6) - x(2))
                Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6) - x(2), x(0) + x(1) + x(3), x(6) - x(2) - x(3))
                Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(2) - x(3), x(0) + x(1) + x(3), x(6) - x(5))
                Pic_bm.DrawLine(Pens.White, x(0) + x(1) + x(3), x(6) - x(5), x(0), x(6) - x(5))
                Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                '地覆(左)
                For i = 1 To Len(mojiS)
                    Moji = Mid(mojiS, i, 1)
                    Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 9, y0 - 56 + (i - 1) * 28)
                Next
                Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6), x(0) + x(1) + 140, x(6))
                Pic_bm.DrawLine(Pens.White, x(0) + x(1), x(6) - x(5), x(0) + x(1) + 140, x(6) - x(5))

            End If

            ' y(0) is the midpoint between the chamfer face and the girder's far end,
            ' x(0)+x(1)+75. The 143.33 literal equals 430/3, so y(1) = x(6)-90 in every branch,
            ' whichever x(4) was used.
            y(0) = (x(0) + x(1) + x(3) + x(0) + x(1) + 140) / 2
            y(1) = (x(6) + x(6) - x(2) - x(3) - 143.33333333333334) / 2

            ' These four characters are stacked 23 px apart, centred on y(0) with a -9 px shift.
            mojiS = "ホロ｜桁"
            '地覆(左)
            For i = 1 To Len(mojiS)
                Moji = Mid(mojiS, i, 1)

                Pic_bm.DrawString(Moji, fnt, Brushes.White, y(0) - 9, y(1) - 56 + (i - 1) * 23)

            Next
        Else
            '表で海が右 陸が左
            If Op_gm0010.Checked Then
                ' Op_gm0010 again only chooses the text for this side.
                mojiS = "陸側地覆"
                '裏返しして陸が右 海が左

            Else
                mojiS = "右側地覆"


            End If
            '作画基点
            x0 = Pic_gm.ClientRectangle.Width / 2 + 400 / 6
            y0 = Pic_gm.ClientRectangle.Height / 2


            ''ホロすぱん
            If fanjoint > 0 Then
                If k2 = 0 Then

                    '寸法設定
                    x(1) = 280 / 3
                    x(2) = 400 / 15
                    x(3) = 10
                    x(4) = 490 / 3

                    x(5) = x(2) + x(3) + x(4)

                    ' Here x(0) is the curb's right, outer edge, and every horizontal offset is
                    ' subtracted so the girder extends to the left.
                    x(0) = x0 + x(1) / 2
                    x(6) = y0 + (x(2) + x(3) + x(4)) / 2
                    '線設定
                    Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) - x(1), x(6))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1), x(6) - x(2))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6) - x(2), x(0) - x(1) - x(3), x(6) - x(2) - x(3))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(2) - x(3), x(0) - x(1) - x(3), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(5), x(0), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                    '地覆(左)
                    For i = 1 To Len(mojiS)
                        Moji = Mid(mojiS, i, 1)
                        ' The vertical label uses x0-15, not the x0-9 used on the left side.
                        Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 15, y0 - 56 + (i - 1) * 28)
                    Next

                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1) - 140, x(6))

                    ' The mirrored slab starts 140 px left of the curb face and is 140-x(3) wide,
                    ' so its near end meets the chamfer face.
                    Pic_bm.FillRectangle(sHatch1, x(0) - x(1) - 140, x(6) - x(5), 140 - x(3), 20)
                    Pic_bm.DrawRectangle(Pens.White, x(0) - x(1) - 140, x(6) - x(5), 140 - x(3), 20)

                    y(0) = x(0) - x(1) - 140

                    ' Erases the slab's far-end edge, which on this side is its left edge.
                    Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) + 20)
                Else

                    '寸法設定
                    x(1) = 280 / 3
                    x(2) = 400 / 15
                    x(3) = 10
                    x(4) = 430 / 3

                    x(5) = x(2) + x(3) + x(4)

                    x(0) = x0 + x(1) / 2
                    x(6) = y0 + (x(2) + x(3) + x(4)) / 2 + 10

                    '線設定
                    Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) - x(1), x(6))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1), x(6) - x(2))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6) - x(2), x(0) - x(1) - x(3), x(6) - x(2) - x(3))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(2) - x(3), x(0) - x(1) - x(3), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(5), x(0), x(6) - x(5))
                    Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                    '地覆(左)
                    For i = 1 To Len(mojiS)
                        Moji = Mid(mojiS, i, 1)
                        Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 15, y0 - 56 + (i - 1) * 28)
                    Next

                    Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1) - 140, x(6))
                    ' The slab sits above the curb, spanning the girder reach plus the curb width,
                    ' 140+x(1).
                    Pic_bm.FillRectangle(sHatch1, x(0) - x(1) - 140, x(6) - x(5) - 20, 140 + x(1), 20)
                    Pic_bm.DrawRectangle(Pens.White, x(0) - x(1) - 140, x(6) - x(5) - 20, 140 + x(1), 20)

                    y(0) = x(0) - x(1) - 140

                    ' Erases the far-end edge upward, matching the raised slab.
                    Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) - 20)
                End If
            Else
                '寸法設定
                x(1) = 280 / 3
                x(2) = 400 / 15
                x(3) = 10
                x(4) = 430 / 3

                x(5) = x(2) + x(3) + x(4)

                x(0) = x0 + x(1) / 2
                x(6) = y0 + (x(2) + x(3) + x(4)) / 2 + 10

                '線設定
                Pic_bm.DrawLine(Pens.White, x(0), x(6), x(0) - x(1), x(6))
                Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1), x(6) - x(2))
                Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6) - x(2), x(0) - x(1) - x(3), x(6) - x(2) - x(3))
                Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(2) - x(3), x(0) - x(1) - x(3), x(6) - x(5))
                Pic_bm.DrawLine(Pens.White, x(0) - x(1) - x(3), x(6) - x(5), x(0), x(6) - x(5))
                Pic_bm.DrawLine(Pens.White, x(0), x(6) - x(5), x(0), x(6))
                '地覆(左)
                For i = 1 To Len(mojiS)
                    Moji = Mid(mojiS, i, 1)
                    Pic_bm.DrawString(Moji, fnt, Brushes.White, x0 - 15, y0 - 56 + (i - 1) * 28)
                Next

                Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6), x(0) - x(1) - 140, x(6))
                ' The plain-girder case draws only the top and bottom lines, 140 px to the left.
                Pic_bm.DrawLine(Pens.White, x(0) - x(1), x(6) - x(5), x(0) - x(1) - 140, x(6) - x(5))
            End If

            ' This is the horizontal midpoint between the chamfer face and the girder's left end;
            ' y(1) uses the same fixed 430/3 height as the left side.
            y(0) = (x(0) - x(1) - x(3) + x(0) - x(1) - 140) / 2

            y(1) = (x(6) + x(6) - x(2) - x(3) - 143.33333333333334) / 2

            mojiS = "ホロ｜桁"
            '地覆(左)
            For i = 1 To Len(mojiS)
                Moji = Mid(mojiS, i, 1)
                Pic_bm.DrawString(Moji, fnt, Brushes.White, y(0) - 9, y(1) - 56 + (i - 1) * 23)
            Next
        End If


        ''幅(左)
        If k = 0 Or k = 1 Then

            ' Extension lines run from 7 to 27 px below the baseline, the dimension line is at
            ' +20, and arrowheads at each end are offset by ax and ay.
            Pic_bm.DrawLine(Pens.Cyan, x0 - x(1) / 2, x(6) + 7, x0 - x(1) / 2, x(6) + 27)
            Pic_bm.DrawLine(Pens.Cyan, x0 + x(1) / 2, x(6) + 7, x0 + x(1) / 2, x(6) + 27)
            Pic_bm.DrawLine(Pens.Cyan, x0 - x(1) / 2, x(6) + 20, x0 + x(1) / 2, x(6) + 20)
            Pic_bm.DrawLine(Pens.Cyan, x0 - x(1) / 2, x(6) + 20, x0 - x(1) / 2 + ay, x(6) + 20 + ax)
            Pic_bm.DrawLine(Pens.Cyan, x0 - x(1) / 2, x(6) + 20, x0 - x(1) / 2 + ay, x(6) + 20 - ax)
            Pic_bm.DrawLine(Pens.Cyan, x0 + x(1) / 2, x(6) + 20, x0 + x(1) / 2 - ay, x(6) + 20 + ax)
            Pic_bm.DrawLine(Pens.Cyan, x0 + x(1) / 2, x(6) + 20, x0 + x(1) / 2 - ay, x(6) + 20 - ax)


            Moji = "幅"
            Pic_bm.DrawString(Moji, fnt10, Brushes.Cyan, x0 - 14 / 2, x(6) + 21)
            '舗装厚内部
        ElseIf k = 2 Then

            ' k=2 repaints the slab over the white one with the cyan hatch. j records the
            ' direction of the erased end: 1 when the slab hangs below the curb top, -1 when it
            ' sits above. y(1) is the slab's upper edge.
            If k1 = 0 Then
                If k2 = 0 Then

                    Pic_bm.FillRectangle(sHatch11, x(0) + x(1) + x(3), x(6) - x(5), 140 - x(3), 20)
                    Pic_bm.DrawRectangle(Pens.Cyan, x(0) + x(1) + x(3), x(6) - x(5), 140 - x(3), 20)
                    y(1) = x(6) - x(5)

                    j = 1
                Else

                    Pic_bm.FillRectangle(sHatch11, x(0), x(6) - x(5) - 20, x(1) + 140, 20)
                    Pic_bm.DrawRectangle(Pens.Cyan, x(0), x(6) - x(5) - 20, x(1) + 140, 20)
                    y(1) = x(6) - x(5) - 20
                    j = -1

                End If

                ' y(0) is the slab's far end, whose edge the cyan rectangle has just redrawn, so
                ' the black line erases it again.
                y(0) = x(0) + x(1) + 140

                Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) + j * 20)

                ' Two short extension lines, at y(1) and y(1)+20, mark the slab's 20-px thickness
                ' to the left of y(0).
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 14 / 2), y(1), CSng(y(0) - 40 / 2), y(1))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 40 / 2), CSng(y(1) + 40 / 2))

                ' Arrows placed 13 px left of y(0) point inward from outside the thickness. One
                ' comes down from 20 px above y(1), and one comes up from 40 px below y(1) to the
                ' lower extension line.
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) - 40 / 2))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2 + ax), y(1) - ay)
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2 - ax), y(1) - ay)

                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2), y(1) + 40)
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2 + ax), CSng(y(1) + 40 / 2 + ay))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2 - ax), CSng(y(1) + 40 / 2 + ay))

            Else
                ' Same thickness marking for the mirrored side. y(0) is the left end here, yet the
                ' ticks and arrows still use leftward offsets from it.
                If k2 = 0 Then
                    Pic_bm.FillRectangle(sHatch11, x(0) - x(1) - 140, x(6) - x(5), 140 - x(3), 20)
                    Pic_bm.DrawRectangle(Pens.Cyan, x(0) - x(1) - 140, x(6) - x(5), 140 - x(3), 20)
                    y(1) = x(6) - x(5)

                    j = 1
                Else
                    Pic_bm.FillRectangle(sHatch11, x(0) - x(1) - 140, x(6) - x(5) - 20, 140 + x(1), 20)
                    Pic_bm.DrawRectangle(Pens.Cyan, x(0) - x(1) - 140, x(6) - x(5) - 20, 140 + x(1), 20)
                    y(1) = x(6) - x(5) - 20
                    j = -1

                End If

                ' Recomputed because the slab's far end on this side is x(0)-x(1)-140.
                y(0) = x(0) - x(1) - 140

                Pic_bm.DrawLine(Pens.Black, y(0), x(6) - x(5), y(0), x(6) - x(5) + j * 20)

                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 14 / 2), y(1), CSng(y(0) - 40 / 2), y(1))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 40 / 2), CSng(y(1) + 40 / 2))

                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) - 40 / 2))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2 + ax), y(1) - ay)
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), y(1), CSng(y(0) - 12 / 2 - 14 / 2 - ax), y(1) - ay)

                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2), y(1) + 40)
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2 + ax), CSng(y(1) + 40 / 2 + ay))
                Pic_bm.DrawLine(Pens.Cyan, CSng(y(0) - 12 / 2 - 14 / 2), CSng(y(1) + 40 / 2), CSng(y(0) - 12 / 2 - 14 / 2 - ax), CSng(y(1) + 40 / 2 + ay))

            End If
            ' The label sits just below the lower arrow's tail, at y(1)+41, shifted 40 px left of
            ' y(0).
            Moji = "舗装厚"
            Pic_bm.DrawString(Moji, fnt10, Brushes.Cyan, y(0) - 40, y(1) + 40 + 1)

        End If

        ' All fonts and brushes created in this call are released here before the repaint is
        ' requested.
        fnt.Dispose()
        fnt10.Dispose()
        sHatch1.Dispose()
        sHatch11.Dispose()
        Pic_gm.Invalidate()
    End Sub
    '
    '   機能：グリッドの各プロパティをセットする
    '   引数：Grid  被設定グリッド
    '
    '   戻値：なし
    '
    '   備考：グリッドコントロールの使用中は、此の関数を通らないと表示が変になることがある
    '         デザイナで設定できる物は出来ればデザイナで設定すること
    '
    Private Sub Set_Grid_Pile(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim hht As Integer
        Dim hhy As Integer

        '行を追加禁止
        Grid.AllowUserToAddRows = False

        '行を削除禁止
        Grid.AllowUserToDeleteRows = False

        '行の高さを変えられなくする
        Grid.AllowUserToResizeRows = False

        '列幅が変えられなく・・・・・と思ったが出来ない
        Grid.AllowUserToResizeColumns = False

        'サイズ固定
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        ' Row headers and column headers both centre their text; the data cells are right-aligned
        ' further down.
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Only column 0 is configured, so the grid is expected to have exactly this one column
        ' when it is called.
        Grid.Columns(0).HeaderText = "杭間隔"
        Grid.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet

        '此のプロパティをセットすると幅が手動で変えられない
        '誤操作が多ければセットと思ったが・・・・・
        Grid.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        ' These fixed widths feed the size calculation below, so changing either one resizes the
        ' whole control.
        Grid.RowHeadersWidth = 60

        Grid.Columns(0).Width = 77


        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' The control is sized to fit exactly its headers, one column and 90 px of rows. With the
        ' widths above, Width = 60+77+2 = 139 and Height = ColumnHeadersHeight+92.
        hht = Grid.ColumnHeadersHeight
        hhy = Grid.RowHeadersWidth
        hht = hht + 90
        hhy = hhy + Grid.Columns(0).Width

        Grid.Width = hhy + 2
        Grid.Height = hht + 2


        ' Called last, after the column's width and alignment are fixed. In .NET notation,
        ' "#0.000" means at least one integer digit and three decimals.
        Grid.Set_KetaMoji(0, "#0.000", True)
    End Sub
End Class
End Namespace
