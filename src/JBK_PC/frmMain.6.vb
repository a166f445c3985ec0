' Draws a dimensioned schematic for one grid row and column onto the Graphics surface Pic_bm,
' centered in the PictureBox Pic_gm. It first draws a fixed white closed outline, then a row of
' white rectangles whose count comes from the sixth cell of row m. It adds white dimension lines
' labelled SL, GL and KS, with numbers taken from Include.Blgdata.Jobuko.PC.Ukehari.Dn(m) and
' Dn(m+1), and a cyan highlight chosen by column n. The jx array is shared scratch: the rectangle
' step must run before the cyan spans for n = 7 to 9, because those spans reuse its widths.
' Include.Moji and Include.Longes hold each label in turn, and Include.ax and Include.ay set the
' size of every arrowhead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AECLicense
Namespace JBK_PC
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
#Region "KEKKA GAZOU"
	''' <summary>
	''' m is the 1-based grid row number: the method reads Grid.Rows(m - 1) and the Dn entries m and
	''' m + 1, so all three must exist whenever the grid has rows. n is the 1-based column number,
	''' read through Grid.Columns(n - 1), and it picks the highlight: 4 and 5 draw a corner marker,
	''' 7 to 12 draw cyan dimension spans, and any other value draws none. Pic_gm supplies only the
	''' centre point and the final repaint request.
	''' </summary>
	Private Sub DrawHoroLength(ByVal m As Integer, ByVal n As Integer, ByVal Grid As AEC_GRID, _
	ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As System.Windows.Forms.PictureBox)
		Dim xcp As Single
		Dim ycp As Single
		' Scratch coordinates in slots 0 to 16 (21 slots exist). Slots 0 to 9 are the fixed
		' outline geometry, slots 10 to 12 are the rectangle gap and widths, and 13 to 16 are
		' running positions. Slot 8 is reassigned further down, so its value depends on which
		' section is running.
		Dim jx(20) As Single
		Dim i As Single
		' A new font is created on every call and disposed at both exits. It is held as Object, so
		' each use casts it back to Font.
		Dim FontBohuChu As System.Object = New System.Drawing.Font("ＭＳ ゴシック", 10)
		
		' The surface is cleared before the flag test, so it is left black even when drawing is
		' suppressed.
		Pic_bm.Clear(System.Drawing.Color.Black)
		
		' Centre of the PictureBox client area. For example, a 600 × 400 client area gives xcp =
		' 300 and ycp = 200.
		xcp = Pic_gm.ClientRectangle.Width / 2
		ycp = Pic_gm.ClientRectangle.Height / 2
		
		
		' A nonzero flag suppresses all drawing. The font is already allocated at this point, so
		' it must be disposed before the early exit.
		If (Include.FLG_DrawHoroLngth <> 0) Then CType(FontBohuChu, System.Drawing.Font).Dispose() : Exit Sub
		
		' Fixed outline sizes in pixels: total width about 533.33, three vertical steps of 32, 16
		' and 8 (56 in all), a top notch inset of about 66.67, a bottom flat of 100, and a slanted
		' run of about 33.33.
		jx(0) = 533.3333
		jx(1) = 32
		jx(2) = 16
		jx(3) = 8
		jx(4) = 200 / 3
		jx(5) = 100
		jx(6) = 100 / 3
		
		' jx(7) is the left edge and jx(8) the bottom edge, so the 533.33 × 56 outline is centred
		' on (xcp, ycp). jx(9) = 48 is the height of the side walls. With a 600 × 400 area the
		' left edge is about 33.33, the bottom is 228 and the top is 172.
		jx(7) = xcp - jx(0) / 2
		jx(8) = ycp + (jx(1) + jx(2) + jx(3)) / 2
		jx(9) = jx(1) + jx(2)
		
		' The twelve lines trace one closed outline anticlockwise. The bottom runs 100 px flat
		' from the left edge, climbs 16 px over a 33.33 px slant, and runs flat to the mirrored
		' slant and flat on the right. The right wall rises 48 px, steps in 66.67 px, rises 8 px
		' to the top, runs across to the mirrored step, and comes back down the left wall.
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7), jx(8), jx(7) + jx(5), jx(8)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(5), jx(8), jx(7) + jx(5) + jx(6), jx(8) - jx(2)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(5) + jx(6), jx(8) - jx(2), jx(7) + jx(0) - jx(5) - jx(6), jx(8) - jx(2)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0) - jx(5) - jx(6), jx(8) - jx(2), jx(7) + jx(0) - jx(5), jx(8)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0) - jx(5), jx(8), jx(7) + jx(0), jx(8)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0), jx(8), jx(7) + jx(0), jx(8) - jx(9)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0), jx(8) - jx(9), jx(7) + jx(0) - jx(4), jx(8) - jx(9)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0) - jx(4), jx(8) - jx(9), jx(7) + jx(0) - jx(4), jx(8) - jx(9) - jx(3)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(0) - jx(4), jx(8) - jx(9) - jx(3), jx(7) + jx(4), jx(8) - jx(9) - jx(3)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(4), jx(8) - jx(9) - jx(3), jx(7) + jx(4), jx(8) - jx(9)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7) + jx(4), jx(8) - jx(9), jx(7), jx(8) - jx(9)) 'Å\????
		Pic_bm.DrawLine(System.Drawing.Pens.White, jx(7), jx(8) - jx(9), jx(7), jx(8)) 'Å\????
		
		'´åÉyìZæƒõK'
		If (Grid.RowCount > 0) Then
			' VB.Val reads the leading number of the cell text. A value k from 1 to 10 draws k + 1
			' rectangles: two end rectangles of width jx(11) and k − 1 inner ones of width jx(12),
			' separated by k gaps of width jx(10). Any other value draws no rectangles and leaves
			' jx(10) to jx(12) at their zero defaults.
			If (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 1) Then
				' k = 1 gives two 146.67 px rectangles with an 80 px gap: 146.67 + 80 + 146.67 =
				' 373.33. Every case sums to this same span, so the row always ends 80 px inside
				' the right edge.
				jx(10) = 80
				jx(11) = 440 / 3
				jx(12) = 440 / 3
				
				' Every rectangle has its top 48 px above the outline bottom (ycp − 20) and a
				' height of 25.33 px, so it lies inside the outline's lower part.
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				' The first rectangle starts at left edge + 66.67 + 13.33 = left edge + 80. Each
				' later step advances by one gap plus the width just drawn.
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 2) Then
				' For k = 2 the widths are 93.33 + 53.33 + 80 + 53.33 + 93.33 = 373.33.
				jx(10) = 160 / 3
				jx(11) = 280 / 3
				jx(12) = 80
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 3) Then
				jx(10) = 40
				jx(11) = 200 / 3
				jx(12) = 60
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 4) Then
				' For k = 4 the total is 2 × 50 + 4 × 33.33 + 3 × 46.67 = 373.33.
				jx(10) = 100 / 3
				jx(11) = 50
				jx(12) = 140 / 3
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 5) Then
				jx(10) = 80 / 3
				jx(11) = 160 / 3
				jx(12) = 100 / 3
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 6) Then
				jx(10) = 20
				jx(11) = 80 / 3
				jx(12) = 40
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 7) Then
				jx(10) = 40 / 3
				jx(11) = 40
				jx(12) = 100 / 3
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 8) Then
				jx(10) = 40 / 3
				jx(11) = 40
				jx(12) = 80 / 3
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 9) Then
				jx(10) = 40 / 3
				jx(11) = 76 / 3
				jx(12) = 76 / 3
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			ElseIf (VB.Val(Grid.Rows(m - 1).Cells(5).Value) = 10) Then
				' For k = 10, eleven rectangles give 2 × 30 + 10 × 13.33 + 9 × 20 = 373.33.
				jx(10) = 40 / 3
				jx(11) = 30
				jx(12) = 20
				
				jx(14) = jx(8)
				jx(15) = 48
				jx(16) = 76 / 3
				
				jx(13) = jx(7) + jx(4) + 40 / 3
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(11)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(12), jx(16)) 'Å\????
				jx(13) = jx(13) + jx(10) + jx(12)
				Pic_bm.DrawRectangle(System.Drawing.Pens.White, jx(13), jx(14) - jx(15), jx(11), jx(16)) 'Å\????
			End If
			
			' jx(13) and jx(14) are reused here as the left and right outline edges for the GL
			' dimension.
			jx(13) = xcp - jx(0) / 2
			jx(14) = xcp + jx(0) / 2
			
			' jx(8) now holds the outline top (ycp − 28) for the two dimension rows above the
			' figure.
			jx(8) = ycp - (jx(1) + jx(2) + jx(3)) / 2
			' The outer extension lines at xcp ± 300 run from the centre line up to about 82.67 px
			' above it.
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, ycp, xcp - 300, ycp - 82.666664F) 'Å\????
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 300, ycp, xcp + 300, ycp - 82.666664F) 'Å\????
			
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, ycp - 76, xcp + 300, ycp - 76) 'Å\????
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, ycp - 76, xcp - 300 + Include.ay, ycp - 76 + Include.ax) 'Å\????
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, ycp - 76, xcp - 300 + Include.ay, ycp - 76 - Include.ax) 'Å\????
			
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 300, ycp - 76, xcp + 300 - Include.ay, ycp - 76 + Include.ax) 'Å\????
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 300, ycp - 76, xcp + 300 - Include.ay, ycp - 76 - Include.ax) 'Å\????
			' Labels are centred by shifting x left by 4 px per character, which treats each
			' character as about 8 px wide. Include.Moji and Include.Longes are overwritten for
			' every label.
			Include.Moji = "SL"
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp - (Include.Longes * 4), ycp - 91) 'MOJI
			
			' The GL row sits 20 px above the top. The middle span between the outline edges has
			' outward-pointing arrows and the label GL centred over it.
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(13), jx(8) - 7, jx(13), jx(8) - 27) 'ç∂íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(14), jx(8) - 7, jx(14), jx(8) - 27) 'âEíÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, jx(8) - 20, xcp + 300, jx(8) - 20) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(13), jx(8) - 20, jx(13) + Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(13), jx(8) - 20, jx(13) + Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(14), jx(8) - 20, jx(14) - Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(14), jx(8) - 20, jx(14) - Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			Include.Moji = "GL"
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp - (Include.Longes * 4), jx(8) - 35) 'MOJI
			
			' The strokes at xcp ± 300 and the second pair at the outline edges close off the two
			' short side spans, each about 33.33 px wide, between the outer lines and the figure.
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, jx(8) - 20, xcp - 300 + Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 300, jx(8) - 20, xcp - 300 + Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 300, jx(8) - 20, xcp + 300 - Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 300, jx(8) - 20, xcp + 300 - Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(13), jx(8) - 20, jx(13) - Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(13), jx(8) - 20, jx(13) - Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(14), jx(8) - 20, jx(14) + Include.ay, jx(8) - 20 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, jx(14), jx(8) - 20, jx(14) + Include.ay, jx(8) - 20 - Include.ax) 'íÀà Çãîï
			' Each short side span is labelled with half of field b, three decimals. The left uses
			' entry m and the right entry m + 1; ±283 is roughly the midpoint of each 33.33 px
			' span.
			Include.Moji = VB.Format(Include.Blgdata.Jobuko.PC.Ukehari.Dn(m).b / 2, "0.000")
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp - 283 - (Include.Longes * 4), jx(8) - 35) 'MOJI
			Include.Moji = VB.Format(Include.Blgdata.Jobuko.PC.Ukehari.Dn(m + 1).b / 2, "0.000")
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp + 283 - (Include.Longes * 4), jx(8) - 35) 'MOJI
			
			
			
			' jx(8) returns to the outline bottom for the KS row and for the highlights below the
			' figure.
			jx(8) = ycp + (jx(1) + jx(2) + jx(3)) / 2
			' Extension lines at ±253 and ±267 mark a 14 px strip on each side, 33 px below the
			' bottom.
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 267, jx(8) + 7, xcp - 267, jx(8) + 40) 'ç∂íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 267, jx(8) + 7, xcp + 267, jx(8) + 40) 'âEíÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 253, jx(8) + 7, xcp - 253, jx(8) + 40) 'ç∂íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 253, jx(8) + 7, xcp + 253, jx(8) + 40) 'âEíÀà Çãîï
			
			' The 506 px KS line between ±253 has outward tips, and the short stubs out to ±287
			' carry inward tips at ±267. Together they dimension each 14 px strip from outside.
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 287, jx(8) + 33, xcp - 267, jx(8) + 33) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 287, jx(8) + 33, xcp + 267, jx(8) + 33) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 253, jx(8) + 33, xcp + 253, jx(8) + 33) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 253, jx(8) + 33, xcp - 253 + Include.ay, jx(8) + 33 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 253, jx(8) + 33, xcp - 253 + Include.ay, jx(8) + 33 - Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 253, jx(8) + 33, xcp + 253 - Include.ay, jx(8) + 33 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 253, jx(8) + 33, xcp + 253 - Include.ay, jx(8) + 33 - Include.ax) 'íÀà Çãîï
			
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 267, jx(8) + 33, xcp - 267 - Include.ay, jx(8) + 33 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp - 267, jx(8) + 33, xcp - 267 - Include.ay, jx(8) + 33 - Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 267, jx(8) + 33, xcp + 267 + Include.ay, jx(8) + 33 + Include.ax) 'íÀà Çãîï
			Pic_bm.DrawLine(System.Drawing.Pens.White, xcp + 267, jx(8) + 33, xcp + 267 + Include.ay, jx(8) + 33 - Include.ax) 'íÀà Çãîï
			Include.Moji = "KS"
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp - (Include.Longes * 4), jx(8) + 35) 'MOJI
			' Each 14 px strip is labelled with half of field a from entry m (left) and entry m +
			' 1 (right), centred at ±260.
			Include.Moji = VB.Format(Include.Blgdata.Jobuko.PC.Ukehari.Dn(m).a / 2, "0.000")
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp - 260 - (Include.Longes * 4), jx(8) + 41) 'MOJI
			Include.Moji = VB.Format(Include.Blgdata.Jobuko.PC.Ukehari.Dn(m + 1).a / 2, "0.000")
			Include.Longes = Len(Include.Moji)
			Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.White, xcp + 260 - (Include.Longes * 4), jx(8) + 41) 'MOJI
			' The header text of column n becomes the label for the cyan spans in the n = 7 to 12
			' branches; the n = 4 and 5 markers use fixed strings instead.
			Include.Moji = CStr(Grid.Columns(n - 1).HeaderCell.Value)
			Include.Longes = Len(Include.Moji)
			
			' n = 4 marks the bottom-left corner with a 10 px cyan dot and a 70 px leader line,
			' with its label to the left. n = 5 mirrors this at the bottom-right corner.
			If (n = 4) Then
				Pic_bm.FillEllipse(System.Drawing.Brushes.Cyan, jx(7) - 5, jx(8) - 5, 10, 10)
				Pic_bm.DrawString("結合条件1", CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(7) - 70, jx(8) - 12) 'MOJI
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(7) - 70, jx(8), jx(7), jx(8)) 'íÀà Çãîï
			ElseIf (n = 5) Then
				Pic_bm.FillEllipse(System.Drawing.Brushes.Cyan, jx(7) + jx(0) - 5, jx(8) - 5, 10, 10)
				Pic_bm.DrawString("結合条件2", CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(7) + jx(0) + 5, jx(8) - 12) 'MOJI
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(7) + jx(0) + 70, jx(8), jx(7) + jx(0), jx(8)) 'íÀà Çãîï
			End If
			' n = 7 dimensions each end rectangle: one span of width jx(11) starting about 79.67
			' px in from the left edge, labelled with the header text and placed 20 px below the
			' bottom.
			If (n = 7) Then
				jx(13) = xcp - jx(0) / 2 + jx(4) + 13
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 7, jx(13) + jx(11), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(11), jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 20, jx(13) + jx(11) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 20, jx(13) + jx(11) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + jx(11) / 2 - (Include.Longes * 4), jx(8) + 5) 'MOJI
				
				' This is the right-hand end span, mirrored so that it ends the same distance in
				' from the right edge.
				jx(13) = xcp + jx(0) / 2 - jx(4) - 13 - jx(11)
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 7, jx(13) + jx(11), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(11), jx(8) + 20) 'íÀà Çãîï
				
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 20, jx(13) + jx(11) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(11), jx(8) + 20, jx(13) + jx(11) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + jx(11) / 2 - (Include.Longes * 4), jx(8) + 5) 'MOJI
			ElseIf (n = 8) Then
				' n = 8 starts after the first end rectangle and its gap, that is, at the first
				' inner rectangle, and steps one inner width plus one gap per pass.
				jx(13) = xcp - jx(0) / 2 + jx(4) + 13 + jx(11) + jx(10)
				
				' The loop runs once per inner rectangle (k − 1 times), so for k = 1 it draws
				' nothing. For k = 3 it draws two spans of 93.33 px, the second starting 146.67 px
				' after the first.
				For i = 1 To VB.Val(Grid.Rows(m - 1).Cells(5).Value) - 1
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(12), jx(8) + 7, jx(13) + jx(12), jx(8) + 27) 'âEíÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(12), jx(8) + 20) 'íÀà Çãîï
					
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(12), jx(8) + 20, jx(13) + jx(12) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(12), jx(8) + 20, jx(13) + jx(12) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
					Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + jx(12) / 2 - (Include.Longes * 4), jx(8) + 5) 'MOJI
					
					jx(13) = jx(13) + jx(12) + jx(10)
				Next 
			ElseIf (n = 9) Then
				' n = 9 dimensions the k gaps. It starts right after the first end rectangle and
				' advances one gap plus one inner width per pass. The last pass advances too, but
				' that value is not used afterwards.
				jx(13) = xcp - jx(0) / 2 + jx(4) + jx(11) + 13
				
				For i = 1 To VB.Val(Grid.Rows(m - 1).Cells(5).Value)
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(10), jx(8) + 7, jx(13) + jx(10), jx(8) + 27) 'âEíÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(10), jx(8) + 20) 'íÀà Çãîï
					
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(10), jx(8) + 20, jx(13) + jx(10) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
					Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(10), jx(8) + 20, jx(13) + jx(10) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
					Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + jx(10) / 2 - (Include.Longes * 4), jx(8) + 5) 'MOJI
					
					jx(13) = jx(13) + jx(10) + jx(12)
				Next 
			ElseIf (n = 10) Then
				' n = 10 dimensions the strip from each outline edge to about 79.67 px inside it,
				' with the left and right spans mirrored.
				jx(13) = xcp - jx(0) / 2
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 7, jx(13) + jx(4) + 13, jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(4) + 13, jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 20, jx(13) + jx(4) + 13 - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 20, jx(13) + jx(4) + 13 - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + ((jx(4) + 13) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
				
				jx(13) = xcp + jx(0) / 2 - jx(4) - 13
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 7, jx(13) + jx(4) + 13, jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(4) + 13, jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 20, jx(13) + jx(4) + 13 - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(4) + 13, jx(8) + 20, jx(13) + jx(4) + 13 - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + ((jx(4) + 13) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
			ElseIf (n = 11) Then
				' n = 11 dimensions the 100 px flat bottom run at each end of the outline.
				jx(13) = xcp - jx(0) / 2
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 7, jx(13) + jx(5), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(5), jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 20, jx(13) + jx(5) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 20, jx(13) + jx(5) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + (jx(5) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
				
				jx(13) = xcp + jx(0) / 2 - jx(5)
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 7, jx(13) + jx(5), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(5), jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 20, jx(13) + jx(5) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(5), jx(8) + 20, jx(13) + jx(5) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + (jx(5) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
			ElseIf (n = 12) Then
				' n = 12 dimensions the 33.33 px slanted runs, which start 100 px in from each
				' edge.
				jx(13) = xcp - jx(0) / 2 + jx(5)
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 7, jx(13) + jx(6), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(6), jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 20, jx(13) + jx(6) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 20, jx(13) + jx(6) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + (jx(6) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
				
				jx(13) = xcp + jx(0) / 2 - jx(5) - jx(6)
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 7, jx(13), jx(8) + 27) 'ç∂íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 7, jx(13) + jx(6), jx(8) + 27) 'âEíÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + jx(6), jx(8) + 20) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13), jx(8) + 20, jx(13) + Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 20, jx(13) + jx(6) - Include.ay, jx(8) + 20 + Include.ax) 'íÀà Çãîï
				Pic_bm.DrawLine(System.Drawing.Pens.Cyan, jx(13) + jx(6), jx(8) + 20, jx(13) + jx(6) - Include.ay, jx(8) + 20 - Include.ax) 'íÀà Çãîï
				Pic_bm.DrawString(Include.Moji, CType(FontBohuChu, System.Drawing.Font), System.Drawing.Brushes.Cyan, jx(13) + (jx(6) / 2) - (Include.Longes * 4), jx(8) + 5) 'MOJI
			End If
		End If
		' Queues a repaint of the PictureBox once all drawing is finished.
		Pic_gm.Invalidate()
		' Releases the per-call font on the normal exit path, matching the early exit above.
		CType(FontBohuChu, System.Drawing.Font).Dispose()
		
	End Sub
#End Region

End Class
End Namespace
