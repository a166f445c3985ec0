' Draws two fixed explanatory diagrams onto a Graphics that the caller supplies for a PictureBox:
' a side view of a beam with two raised humps, and a cross-section of a body with a raised block
' on top. Each diagram carries lettered cyan dimension lines. Both methods clear the surface to
' black and place everything relative to the PictureBox client centre. They use hard-coded pixel
' sizes kept in a local array S, whose slots are reused as running x and y cursors, and finish by
' invalidating the control. Arrowheads take their size from the class fields ax and ay, and labels
' pass through the class field Moji, so arrows collapse to nothing while ax and ay are zero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace JBK_PC
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	'受梁・根太判定(受梁天端)
	Private Sub DrawUkehari_T(ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
		'＜部材用の変数宣言＞
		Dim S(5) As Single
		'＜中間用の変数宣言＞
		Dim cenx, ceny As Single
		Dim i As Integer
		Dim FNT As New Font("ＭＳ Ｐゴシック", 14)
		Dim FNT2 As New Font("ＭＳ Ｐゴシック", 11)
		
		
		' Clearing first means each call redraws the diagram from scratch instead of layering over
		' earlier output.
		Pic_bm.Clear(Color.Black)
		
		' Every x position hangs off cenx - 150, and the segments below add up to 300 px, so the
		' profile runs from cenx - 150 to cenx + 150 and stays centred for any control width. The
		' baseline sits at ceny + 33.
		cenx = Pic_gm.ClientRectangle.Width / 2
		ceny = Pic_gm.ClientRectangle.Height / 2 + 14
		
		'部材の幅の指定(○，□)
        S(5) = 10 'MJハンチ
		S(1) = 84 'T1
		S(2) = 102 'L1
		S(3) = 42 'T2
		S(4) = 72 '受梁幅
		' Dividing by fixed factors gives the pixel widths S(1) = 21, S(2) = 51, S(3) = 42 and
		' S(4) = 36. S(5) = 10 is the rise of each hump and is not scaled.
		S(1) = S(1) / 4
		S(2) = S(2) / 2
		S(3) = S(3) / 1
		S(4) = S(4) / 2
		'部材の描画
		'１段目
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny + 33, cenx - 150 + S(4), ceny + 33)
		' S(0) becomes the running x cursor. It starts 36 px in, at the end of the first flat
		' segment, and each drawn member advances it.
		S(0) = cenx - 150 + S(4)
        ' The body runs exactly once, drawing one hump (slope 21, top 51, slope 21) and a 42 px
        ' gap, which moves the cursor 135 px. A larger upper bound would repeat that unit and
        ' widen the profile past the 300 px that the dimension positions below assume.
        For i = 1 To 1
            '○型
            Pic_bm.DrawLine(Pens.White, cenx - 150 + S(4), ceny + 33, S(0) + S(1), ceny + 33 - S(5))
            Pic_bm.DrawLine(Pens.White, S(0) + S(1), ceny + 33 - S(5), S(0) + S(1) + S(2), ceny + 33 - S(5))
            Pic_bm.DrawLine(Pens.White, S(0) + S(1) + S(2), ceny + 33 - S(5), S(0) + 2 * S(1) + S(2), ceny + 33)
            '□型
            Pic_bm.DrawLine(Pens.White, S(0) + 2 * S(1) + S(2), ceny + 33, S(0) + 2 * S(1) + S(2) + S(3), ceny + 33)
            S(0) = S(0) + 2 * S(1) + S(2) + S(3)
        Next
        '最後の部材
        '○型
        Pic_bm.DrawLine(Pens.White, S(0), ceny + 33, S(0) + S(1), ceny + 33 - S(5))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1), ceny + 33 - S(5), S(0) + S(1) + S(2), ceny + 33 - S(5))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1) + S(2), ceny + 33 - S(5), S(0) + 2 * S(1) + S(2), ceny + 33)
		'□型
        Pic_bm.DrawLine(Pens.White, S(0) + 2 * S(1) + S(2), ceny + 33, S(0) + 2 * S(1) + S(2) + S(4), ceny + 33)
		' After the second hump and the 36 px end segment, S(0) = cenx - 150 + 36 + 135 + 129 =
		' cenx + 150, the right end of the profile.
		S(0) = S(0) + 2 * S(1) + S(2) + S(4) '全体幅
		
		'ロックボルト
        Pic_bm.DrawLine(Pens.White, S(0), ceny + 33, S(0), ceny - 14)
        Pic_bm.DrawLine(Pens.White, S(0), ceny - 14, cenx - 150, ceny - 14)
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny - 14, cenx - 150, ceny + 33)
		
		'受梁－桁長の指示線
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny - 20, cenx - 150, ceny - 53)
        Pic_bm.DrawLine(Pens.White, S(0), ceny - 20, S(0), ceny - 53)
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny - 47, S(0), ceny - 47)
        ' Each arrowhead is two strokes. The tip is on the end of the line, and the strokes go ay
        ' along the line and ax to either side, so ax and ay set the arrow size.
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny - 47, cenx - 150 + ay, ceny - 47 - ax)
        Pic_bm.DrawLine(Pens.White, cenx - 150, ceny - 47, cenx - 150 + ay, ceny - 47 + ax)
        Pic_bm.DrawLine(Pens.White, S(0), ceny - 47, S(0) - ay, ceny - 47 - ax)
        Pic_bm.DrawLine(Pens.White, S(0), ceny - 47, S(0) - ay, ceny - 47 + ax)
		'タイトル
        Pic_bm.DrawString("受梁－桁長", FNT, Brushes.White, 3, 3)
		'寸法文字
        Pic_bm.DrawString("受梁長", FNT2, Brushes.White, cenx - 22, ceny - 50 - 15)
		
		'寸法線
		'１＊方向
		'部材の幅の指定(○，□)
        S(5) = 10 'MJハンチ
        S(1) = 84 'T1
        S(2) = 102 'L1
        S(3) = 42 'T2
        S(4) = 72 '受梁幅
        S(1) = S(1) / 4
        S(2) = S(2) / 2
        S(3) = S(3) / 1
        S(4) = S(4) / 2
        '開始位置の指定
        S(0) = S(1) + S(2) + S(3) + S(1)
        Moji = "a"
        'a長の寸法線
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + 7, ceny + 33, cenx - 150 + S(0) + S(4) + S(1) + S(2) - 7, ceny + 33)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33 - S(5), cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 14 - S(5))
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 53)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33 - S(5), cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2 + ax, ceny + 33 - S(5) - ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33 - S(5), cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2 - ax, ceny + 33 - S(5) - ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2 + ax, ceny + 33 + ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2, ceny + 33, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2 - ax, ceny + 33 + ay)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, cenx - 150 + S(0) + S(4) + S(1) + S(2) / 2 + 3, ceny + 39)
        'b長の寸法線
        Moji = "b"
        ' b spans the first flat segment, from cenx - 150 to cenx - 114 (36 px).
        S(0) = cenx - 150
        ' This pattern is shared by b, c, d and e: extension lines from ceny + 40 to ceny + 60, a
        ' dimension line at ceny + 53, and arrows pointing inward.
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 40, S(0), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(4), ceny + 40, S(0) + S(4), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + S(4), ceny + 53)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(4), ceny + 53, S(0) + S(4) - ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(4), ceny + 53, S(0) + S(4) - ay, ceny + 53 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(4) / 2 - 4, ceny + 55)
        'c長の寸法線
        Moji = "c"
        ' c measures the falling slope of the second hump. The cursor adds 36, then 21 + 51, 21 +
        ' 42 and 21 + 51, reaching cenx + 93, and the dimension spans S(1) = 21 px.
        S(0) = cenx - 150 + S(4)
        S(0) = S(0) + S(1) + S(2)
        S(0) = S(0) + S(1) + S(3)
        S(0) = S(0) + S(1) + S(2)
        ' The left extension line starts S(5) higher so that it meets the raised top edge.
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 40 - S(5), S(0), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(1), ceny + 40, S(0) + S(1), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + S(1), ceny + 53)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(1), ceny + 53, S(0) + S(1) - ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(1), ceny + 53, S(0) + S(1) - ay, ceny + 53 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(1) / 2 - 4, ceny + 55)
        'd長の寸法線
        Moji = "d"
        ' d spans the top of the first hump, 51 px starting at cenx - 93. Both extension lines
        ' start 10 px higher to meet the raised edge.
        S(0) = cenx - 150 + S(4) + S(1)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 40 - S(5), S(0), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(2), ceny + 40 - S(5), S(0) + S(2), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + S(2), ceny + 53)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(2), ceny + 53, S(0) + S(2) - ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(2), ceny + 53, S(0) + S(2) - ay, ceny + 53 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(2) / 2 + 4, ceny + 53)
        'e長の寸法線
        Moji = "e"
        ' e spans the 42 px gap between the humps, starting at cenx - 150 + 36 + 42 + 51 = cenx -
        ' 21.
        S(0) = cenx - 150 + S(4) + 2 * S(1) + S(2)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 40, S(0), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), ceny + 40, S(0) + S(3), ceny + 60)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + S(3), ceny + 53)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), ceny + 53, S(0) + ay, ceny + 53 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), ceny + 53, S(0) + S(3) - ay, ceny + 53 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), ceny + 53, S(0) + S(3) - ay, ceny + 53 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(3) / 2 - 4, ceny + 53)
        'f長の寸法線
        Moji = "f"
        ' f is vertical, drawn at x = cenx - 132 in the middle of the first flat segment. It runs
        ' from the baseline up to the rectangle top, with arrow tips pointing outward at both
        ' ends.
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(4) / 2, ceny + 33, cenx - 150 + S(4) / 2, ceny - 14)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(4) / 2, ceny - 14, cenx - 150 + S(4) / 2 + ax, ceny - 14 + ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(4) / 2, ceny - 14, cenx - 150 + S(4) / 2 - ax, ceny - 14 + ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(4) / 2, ceny + 33, cenx - 150 + S(4) / 2 + ax, ceny + 33 - ay)
        Pic_bm.DrawLine(Pens.Cyan, cenx - 150 + S(4) / 2, ceny + 33, cenx - 150 + S(4) / 2 - ax, ceny + 33 - ay)
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, cenx - 150 + S(4) / 2 + 3, ceny + 10 - 8)
        ' The fonts are created on each call, so they are released here once all text is drawn.
        FNT.Dispose()
        FNT2.Dispose()
		
		' Invalidate queues a repaint of the PictureBox so that the control shows the new drawing.
		Pic_gm.Invalidate()
    End Sub
	
	'受梁・根太判定(受梁断面)
	Private Sub DrawUkehari_D(ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
		' S(1) to S(5) hold fixed pixel sizes, while S(0) and S(6) are reused as the x and y
		' cursors for each part.
		Dim S(6) As Single
		Dim cenx, ceny As Single
		Dim FNT As New Font("ＭＳ Ｐゴシック", 14)
		Dim FNT2 As New Font("ＭＳ Ｐゴシック", 11)
		
		
		Pic_bm.Clear(Color.Black)
		
		cenx = Pic_gm.ClientRectangle.Width / 2
		ceny = Pic_gm.ClientRectangle.Height / 2 + 20
		
		'部材の幅の指定
		S(1) = 133
		' The sizes are overall width S(1) = 133, body height S(2) = 107, side ledge S(3) = 33,
		' block height S(4) = 40 and block width S(5) = 67.
		S(2) = 107
		S(3) = 33
		S(4) = 40
		S(5) = 67
		
		' The left edge is at cenx - 66.5 and the bottom at ceny + 73.5, so the total height of
		' 107 + 40 = 147 is centred on ceny.
		S(0) = cenx - S(1) / 2
		S(6) = ceny + (S(2) + S(4)) / 2
		'最後の部材
		'□型
        Pic_bm.DrawLine(Pens.White, S(0), S(6), S(0) + S(1), S(6))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1), S(6), S(0) + S(1), S(6) - S(2))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1), S(6) - S(2), S(0) + S(1) - S(3), S(6) - S(2))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1) - S(3), S(6) - S(2), S(0) + S(1) - S(3), S(6) - S(2) - S(4))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1) - S(3), S(6) - S(2) - S(4), S(0) + S(1) - S(3) - S(5), S(6) - S(2) - S(4))
        Pic_bm.DrawLine(Pens.White, S(0) + S(1) - S(3) - S(5), S(6) - S(2) - S(4), S(0) + S(1) - S(3) - S(5), S(6) - S(2))
        ' The outline closes only while 2 * S(3) + S(5) = S(1). With 33 + 67 + 33 = 133 this
        ' segment has zero length and the block sits centred.
        Pic_bm.DrawLine(Pens.White, S(0) + S(1) - S(3) - S(5), S(6) - S(2), S(0) + S(3), S(6) - S(2))
        Pic_bm.DrawLine(Pens.White, S(0) + S(3), S(6) - S(2), S(0), S(6) - S(2))
        Pic_bm.DrawLine(Pens.White, S(0), S(6) - S(2), S(0), S(6))
		'タイトル
		Moji = "受梁－断面"
        Pic_bm.DrawString(Moji, FNT, Brushes.White, 3, 3)
		
		'左上寸法線
		Moji = "h"
		S(0) = cenx - S(1) / 2
		' S(6) moves to the body top at ceny - 33.5. Extension lines reach 7 to 27 px down into
		' the body, and the dimension line lies 20 px below the top, spanning the 33 px ledge.
		S(6) = S(6) - S(2)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 7, S(0), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 7, S(0) + S(3), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + S(3), S(6) + 20)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 20, S(0) + S(3) - ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 20, S(0) + S(3) - ay, S(6) + 20 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(3) / 2 - 4, S(6) + 4)
		' The same h dimension is repeated for the right ledge, which starts at S(0) + 100.
		S(0) = S(0) + S(1) - S(3)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 7, S(0), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 7, S(0) + S(3), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + S(3), S(6) + 20)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 20, S(0) + S(3) - ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(3), S(6) + 20, S(0) + S(3) - ay, S(6) + 20 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(3) / 2 - 4, S(6) + 4)
		'右上の寸法線
		Moji = "i"
		' Longes is 1 for "i", so the label below shifts 8 px left for each character.
		Longes = Len(Moji)
		' cenx - 67 lies half a pixel left of the drawn edge at cenx - 66.5. Adding S(3) puts the
		' cursor at the block's left side, and i spans the block width S(5).
		S(0) = cenx - 67
		S(6) = ceny + (S(2) + S(4)) / 2
		S(0) = S(0) + S(3)
		S(6) = S(6) - S(2)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 7, S(0), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(5), S(6) + 7, S(0) + S(5), S(6) + 27)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + S(5), S(6) + 20)
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0), S(6) + 20)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0), S(6) + 20, S(0) + ay, S(6) + 20 - ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(5), S(6) + 20, S(0) + S(5) - ay, S(6) + 20 + ax)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + S(5), S(6) + 20, S(0) + S(5) - ay, S(6) + 20 - ax)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + S(5) / 2 - 8 * Longes, S(6) + 4)
		'右下の寸法線
		Moji = "f"
		S(0) = cenx - 67
		S(6) = ceny + (S(2) + S(4)) / 2
		S(0) = S(0) + S(1)
		S(6) = S(6) - S(2)
        ' f is a vertical dimension beside the right edge. Extension lines sit 7 to 27 px out at
        ' the body top and bottom, and the line at 20 px spans the 107 px body height with arrow
        ' tips pointing outward.
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 7, S(6), S(0) + 27, S(6))
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 7, S(6) + S(2), S(0) + 27, S(6) + S(2))
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20, S(6) + S(2))
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20 + ax, S(6) + ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20 - ax, S(6) + ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6) + S(2), S(0) + 20 + ax, S(6) + S(2) - ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6) + S(2), S(0) + 20 - ax, S(6) + S(2) - ay)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + 22, S(6) + S(2) / 2 - 8)
		'左下の寸法線
		Moji = "g"
		S(0) = cenx - 67
		S(6) = ceny + (S(2) + S(4)) / 2
		S(0) = S(0) + S(1)
		' g measures the block height S(4) = 40, so S(6) moves up to the block top.
		S(6) = S(6) - S(2) - S(4)
        ' The top extension line starts at S(0) - S(3) + 7, about 7 px right of the block's right
        ' side, so it reaches across the right ledge.
        Pic_bm.DrawLine(Pens.Cyan, S(0) - S(3) + 7, S(6), S(0) + 27, S(6))
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 7, S(6) + S(4), S(0) + 27, S(6) + S(4))
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20, S(6) + S(4))
        '指示線
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20 + ax, S(6) + ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6), S(0) + 20 - ax, S(6) + ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6) + S(4), S(0) + 20 + ax, S(6) + S(4) - ay)
        Pic_bm.DrawLine(Pens.Cyan, S(0) + 20, S(6) + S(4), S(0) + 20 - ax, S(6) + S(4) - ay)
        '文字
        Pic_bm.DrawString(Moji, FNT2, Brushes.Cyan, S(0) + 22, S(6) + S(4) / 2 - 8)
        ' The fonts are created on each call and released once the last label is drawn.
        FNT.Dispose()
        FNT2.Dispose()
		
		
		Pic_gm.Invalidate()
    End Sub
	
End Class
End Namespace
