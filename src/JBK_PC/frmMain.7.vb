' Draws a dimensioned cross-section of one Blgdata.Jobuko.PC.Horo entry onto a Graphics surface,
' centred on a PictureBox's client area. DrawHoro copies the entry's 32 section values and its Np
' point offsets, scales them to pixels at value / 15 * 4.5 (0.3 px per unit), and draws in a fixed
' order: outline, optional inner void, mirrored point dots, then dimension lines with arrowheads
' and cyan labels below, above, left, right and across the void. It also writes the Cmb_gm0200
' text into the entry's Name. ax, ay, Moji and Longes are not declared in DrawHoro but are shared
' with the rest of the form; ax and ay must hold the arrowhead sizes before a call.
Imports AECLicense

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' i selects the Horo entry, Pic_bm receives every stroke, and Pic_gm only supplies the centre
    ''' point and is invalidated at the end. GDI+ y grows downward, so B = y0 + 4.5 * Hosuu_s(7) / 2
    ''' is the section's lower edge and T = y0 - 4.5 * Hosuu_s(7) / 2 its upper edge: heights
    ''' measured up from the bottom are subtracted from B, and depths from the top are added to T.
    ''' In these comments Hk means Hosuu(k). Widths such as Hosuu_s(10) are halved so the shape is
    ''' symmetric about x0.
    ''' </summary>
    Private Sub DrawHoro(ByVal i As Integer, ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
        Dim x0, y0 As Single
        Dim I1, I2 As Integer
        Dim Np As Single
        ' Hosuu keeps the raw values for labels and for the exact-sum tests, and Hosuu_s holds the
        ' same values divided by 15 for geometry. Both arrays are declared 0 to 32, but only 0 to
        ' 31 are filled, so index 32 stays zero.
        Dim Hosuu(32) As Double
        Dim Hosuu_s(32) As Single
        ' Because these are declared As Object, the DrawString and Dispose calls on them bind
        ' late. New fonts are built on every call and released at the end; F18tg draws the title
        ' and F14tg draws every numeric label.
        Dim F18tg, F16tg, F14tg, F16tk As Object
        F18tg = New System.Drawing.Font("ＭＳ Ｐゴシック", 14)
        F16tg = New System.Drawing.Font("ＭＳ Ｐゴシック", 11)
        F14tg = New System.Drawing.Font("ＭＳ Ｐゴシック", 8)
        Dim LY1_s, LY2_s, LY3_s As Single
        Dim LX1_s, LX2_s, LX3_s As Single
        LY1_s = 3.6666667# '各厚さ
        LY2_s = 8.166667#
        LY3_s = 4.0833335#
        LX1_s = 8.166667#
        LX2_s = 4.133333#
        ' The surface is cleared to black first, so each call redraws everything and no dimensions
        ' from a previously drawn entry remain. The white lines and cyan text are drawn against
        ' this background.
        Pic_bm.Clear(Color.Black)
        ' All geometry is laid out about this centre point. Nothing scales the section to fit the
        ' box, so the size of the picture depends only on the data values and the fixed 0.3
        ' px-per-unit factor.
        x0 = Pic_gm.ClientRectangle.Width / 2
        y0 = Pic_gm.ClientRectangle.Height / 2
        Pic_bm.DrawString("ホロー桁", F18tg, Brushes.White, 3, 3)
        ' Each time the section is drawn, the combo box text becomes the entry's Name, before any
        ' values are read.
        Blgdata.Jobuko.PC.Horo(i).Name = Cmb_gm0200.Text
        ' Dividing by 15 here, combined with the multiplier Snake = 4.5 below, gives 0.3 px per
        ' unit. For example, H10 = 1000 gives Hosuu_s(10) = 66.67 and a drawn bottom width of 4.5
        ' * 66.67 = 300 px. Horo(i).PC must expose at least indices 0 to 31.
        For I1 = 0 To 31
            Hosuu(I1) = Blgdata.Jobuko.PC.Horo(i).PC(I1)
            Hosuu_s(I1) = Hosuu(I1) / 15
        Next
        Dim Snake As Single
        ' Every data-driven coordinate is Snake * Hosuu_s(k). Changing Snake rescales the outline,
        ' the void and the dots, but not the fixed pixel offsets (7, 13, 17, 20, 27, 33, 40, 47)
        ' used to place dimension lines, leaders and labels.
        Snake = 4.5!
        ' The outline is eight connected segments starting at the bottom-left corner: the bottom
        ' edge of width H10, the right wall up H5, a slope up H4 to the top-width edge at H0/2,
        ' straight up to T, the top edge of width H0, the left wall down H3, a slope out to H10/2
        ' at height H5, and down to B. Example: H0 = 800, H10 = 1000, H7 = 600, H3 = 200, H4 = 100
        ' and H5 = 300 give widths of 240 and 300 px and a height of 180 px, with the right slope
        ' rising from y0 to y0 - 30 px.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5))
        ' The right slope is positioned from the bottom (H5, then H4), while the left slope is
        ' positioned from the top (H3) and the bottom (H5). The two sides match only when H3 + H4
        ' + H5 = H7; otherwise the outline still closes but is not symmetric.
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 + Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(5) + Hosuu_s(4)))
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(5) + Hosuu_s(4)), x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3))
        ' The left slope runs from depth H3 below T at the top-width edge out to the bottom-width
        ' edge at height H5 above B, where it joins the final left wall segment.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5))
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2)
        ' The inner void is drawn only when H11 and H12 are both positive. Testing Hosuu_s(k) > 0
        ' is equivalent to testing Hosuu(k) > 0, because Hosuu_s is only divided by 15.
        If Hosuu_s(11) > 0 And Hosuu_s(12) > 0 Then
            ' The void path starts at a bottom apex on the centreline, H11 above B. It runs to the
            ' lower-left corner, set H13 in from the top-width edge at height H11 + H12, then up
            ' the wall to depth H16 + H15 below T. After a chamfer it crosses the top at depth
            ' H16, and the mirror image of the path returns to the apex.
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)))
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(16) + Hosuu_s(15)))
            ' The chamfer moves H15 across and H15 down, so it is always at 45 degrees. For
            ' example, H15 = 50 gives 15 px each way.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(16) + Hosuu_s(15)), x0 - Snake * Hosuu_s(0) / 2 + Snake * (Hosuu_s(13) + Hosuu_s(15)), y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16))
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * (Hosuu_s(13) + Hosuu_s(15)), y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 + Snake * Hosuu_s(0) / 2 - Snake * (Hosuu_s(13) + Hosuu_s(15)), y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16))
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * (Hosuu_s(13) + Hosuu_s(15)), y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(16) + Hosuu_s(15)))
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(16) + Hosuu_s(15)), x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)))
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11))
        End If

        ' Np is read as a Single and used as the loop bound, so a count of 0 draws no dots. Each
        ' PCK entry supplies X as an offset from the centreline and Y as a height above the bottom
        ' edge, scaled by the same / 15 * 4.5 as the outline.
        Np = Blgdata.Jobuko.PC.Horo(i).Np
        ' LY1_s is reused here as the dot radius, so each point is a filled circle 5 px across.
        LY1_s = 2.5!
        Dim PX_s, PY_s As Single
        Dim THitoh_s As Single

        For I1 = 0 To Np - 1
            PX_s = Blgdata.Jobuko.PC.Horo(i).PCK(I1).X
            PY_s = Blgdata.Jobuko.PC.Horo(i).PCK(I1).Y

            PX_s = PX_s / 15
            PY_s = PY_s / 15
            ' I2 = 0 and I2 = 1 place the dot at +X and at -X, so every point is mirrored about
            ' the centreline; (-1) ^ I2 yields a Double, hence the CSng. FillEllipse takes the
            ' top-left corner, so the radius is subtracted from both coordinates. Example: X = 300
            ' and Y = 150 give PX_s = 20 and PY_s = 10, with centres at x0 ± 90 and B - 45. A
            ' point with X = 0 draws the same dot twice.
            For I2 = 0 To 1
                Pic_bm.FillEllipse(Brushes.White, CSng(x0 + Snake * PX_s * (-1) ^ I2 - LY1_s), y0 + Snake * Hosuu_s(7) / 2 - Snake * PY_s - LY1_s, LY1_s * 2, LY1_s * 2)
            Next I2
        Next I1

        ' THitoh_s is an estimated character size used to position labels. A label of Longes
        ' characters is shifted left by Longes * 2.67 px (Longes / 2 * THitoh_s * 10) to centre
        ' it. It is raised 10.67 px (THitoh_s * 20) to sit above a horizontal dimension line, or
        ' 5.33 px (THitoh_s * 10) to centre it beside a vertical one.
        THitoh_s = 1.6 / 3 'データ質記入位置指定（文字）

        ' Format "##0" rounds to a whole number and always shows at least one digit, so 0 prints
        ' as "0". Longes is taken from the formatted string, so centring follows the printed
        ' width. Example: "1000" has 4 characters and is shifted 10.67 px left of x0.
        Moji = Format(Hosuu(10), "##0")
        Longes = Len(Moji)
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 40 - THitoh_s * 20)
        ' The extension lines at the bottom corners run from 7 to 47 px below B. The 7 px gap
        ' keeps them off the outline, and 47 px carries them past both the 20 px and the 40 px
        ' dimension lines.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 7, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 47)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 7, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 47)
        ' The middle tier, 20 px below B, is drawn only when H6, H8 and H9 are all positive. Its
        ' interior division marks come from the branches further down.
        If Hosuu(6) > 0 And Hosuu(8) > 0 And Hosuu(9) > 0 Then
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20)
            ' On a horizontal line each arrowhead leg runs ay along the line toward the inside and
            ' ax across it, so ay is the head length and ax is its half-spread. If both are zero,
            ' the heads disappear.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
        End If

        ' The overall bottom dimension, 40 px below B, is drawn for every entry. Its H10 label has
        ' already been placed above it.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40, x0 - Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 + 40 + ax)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40, x0 - Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 + 40 - ax)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40, x0 + Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 + 40 + ax)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 + 40, x0 + Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 + 40 - ax)

        ' Exact Double equality selects the symmetric layout. Segments H6, H8 and H9 run from the
        ' left edge to the centreline and are mirrored on the right, with a mark at x0 and two H9
        ' labels. Example: H10 = 1000 with H6 = 100, H8 = 200 and H9 = 200 satisfies 2 * 500 =
        ' 1000, giving marks at x0 - 120, -60, 0, +60 and +120 px. A sum that differs by any
        ' amount falls through to the ElseIf, which omits the centre mark. This branch does not
        ' itself require the three values to be positive.
        If 2 * (Hosuu(6) + Hosuu(8) + Hosuu(9)) = Hosuu(10) Then
            ' Each interior division is a 20 px tick from 7 to 27 px below B plus four legs (±ay
            ' along the line, ±ax across it) meeting on the 20 px line. It therefore reads as an
            ' arrow tip for the segments on both sides.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Moji = Format(Hosuu(6), "##0")
            Longes = Len(Moji)
            ' The H6 labels are centred in the outer segments, at -H10/2 + H6/2 on the left and
            ' mirrored at +H10/2 - H6/2 on the right, then shifted left by half their estimated
            ' width.
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            ' The second left mark sits at H6 + H8 in from the bottom-left corner and closes the
            ' H8 segment.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            ' The H8 labels are centred at H6 + H8/2 in from each bottom corner. Unlike most
            ' labels, H8 and H9 are assigned without the "##0" format.
            Moji = Hosuu(8)
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + Snake * Hosuu_s(8) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - Snake * Hosuu_s(8) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            ' The centre mark at x0 exists only in this branch and splits the middle span into two
            ' H9 halves.
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 + 7, x0, y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0, y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Moji = Hosuu(9)
            Longes = Len(Moji)
            ' Each H9 label sits at ±H9/2 from x0, which is the middle of each half.
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(9) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(9) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            ' The right-hand marks mirror the left ones at H6 and at H6 + H8 in from the
            ' bottom-right corner.
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
        ElseIf Hosuu(6) > 0 And Hosuu(8) > 0 And Hosuu(9) > 0 Then
            ' This branch runs when the sum test fails but all three values are positive. The same
            ' outer marks are drawn, but none at x0, so the middle span is whatever lies between
            ' the two H6 + H8 marks; it is labelled once with H9 at the centre. If the sum test
            ' fails and any of H6, H8 or H9 is not positive, only the extension lines and the
            ' overall dimension remain.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Moji = Format(Hosuu(6), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 - Snake * Hosuu_s(10) / 2 + Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Moji = Hosuu(8)
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(6) + Snake * Hosuu_s(8) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - Snake * Hosuu_s(8) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(6) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)

            Moji = Hosuu(9)
            Longes = Len(Moji)
            ' A single H9 label is centred on x0 because this layout has no centre mark.
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 + 20 - THitoh_s * 20)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 7, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 27)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) + ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)), y0 + Snake * Hosuu_s(7) / 2 + 20, x0 + Snake * Hosuu_s(10) / 2 - Snake * (Hosuu_s(6) + Hosuu_s(8)) - ay, y0 + Snake * Hosuu_s(7) / 2 + 20 - ax)
        End If

        'Unten
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 7, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 47)
        ' The top-side extension lines rise from 7 to 47 px above T at both top-width corners
        ' (±H0/2), mirroring the bottom layout.
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 7, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 47)

        ' The top middle tier, 20 px above T, is drawn when H1 and H2 are positive. Marks at ±H1/2
        ' make H1 the centred segment, and the H2 labels are centred H2/2 in from each top corner,
        ' so H2 reads as each outer segment; nothing checks that H1 + 2 * H2 = H0. Example: H0 =
        ' 800, H1 = 400 and H2 = 200 put marks at x0 ± 60 px and H2 labels around x0 ± 90 px.
        If Hosuu(1) > 0 And Hosuu(2) > 0 Then
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20)

            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)

            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 7, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 27)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(1) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(1) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(1) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 - Snake * Hosuu_s(1) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 7, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 27)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(1) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(1) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(1) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(1) / 2, y0 - Snake * Hosuu_s(7) / 2 - 20, x0 + Snake * Hosuu_s(1) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 20 - ax)

            Moji = Format(Hosuu(1), "##0")
            Longes = Len(Moji)
            ' Top-side labels are raised THitoh_s * 20 above their line, as on the bottom side.
            ' They therefore sit between the 20 px and 40 px lines, and the H0 label sits above
            ' the 40 px line.
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Longes / 2 * THitoh_s * 10, y0 - Snake * Hosuu_s(7) / 2 - 20 - THitoh_s * 20)
            Moji = Format(Hosuu(2), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(2) / 2 - Longes / 2 * THitoh_s * 10, y0 - Snake * Hosuu_s(7) / 2 - 20 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(2) / 2 - Longes / 2 * THitoh_s * 10, y0 - Snake * Hosuu_s(7) / 2 - 20 - THitoh_s * 20)
        End If

        ' The H0 label and the 40 px overall top dimension are drawn for every entry.
        Moji = Format(Hosuu(0), "##0")
        Longes = Len(Moji)
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Longes / 2 * THitoh_s * 10, y0 - Snake * Hosuu_s(7) / 2 - 40 - THitoh_s * 20)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 40 + ax)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 - Snake * Hosuu_s(7) / 2 - 40 - ax)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 40 + ax)
        Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 - Snake * Hosuu_s(7) / 2 - 40, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 - Snake * Hosuu_s(7) / 2 - 40 - ax)
        'L
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 7, y0 + Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 47, y0 + Snake * Hosuu_s(7) / 2)
        'F
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 - 7, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 47, y0 - Snake * Hosuu_s(7) / 2)
        'Nagasa
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 - Snake * Hosuu_s(7) / 2 + ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 - Snake * Hosuu_s(7) / 2 + ay)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 + Snake * Hosuu_s(7) / 2 - ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 + Snake * Hosuu_s(7) / 2 - ay)

        ' A second full-height line, 40 px out, carries the overall height H7, which is labelled
        ' further down.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 + Snake * Hosuu_s(7) / 2)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 - Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + ay)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 + Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 40, y0 + Snake * Hosuu_s(7) / 2, x0 - Snake * Hosuu_s(10) / 2 - 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - ay)

        '左側
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 7, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5))
        'Nagasa
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) + ay)
        ' This division mark on the 20 px line sits at height H5 above B and is fed by a leader
        ' from 7 to 27 px left of the bottom-width edge. Its four legs form a double head, as on
        ' the bottom side.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) + ay)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) - ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5), x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) - ay)

        ' The second mark sits at depth H3 below T, and its leader starts at the top-width corner
        ' so it clears the outline. The 20 px line therefore reads H3, H4 and H5 from top to
        ' bottom.
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 - 7, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3))
        'Nagasa
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) + ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) + ay)

        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2 - 20 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) - ay)
        Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2 - 20, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3), x0 - Snake * Hosuu_s(10) / 2 - 20 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) - ay)

        Moji = Format(Hosuu(7), "##0")
        Longes = Len(Moji)
        ' H7 is right-aligned just left of the 40 px line, at x = line - Longes * 5.33 - 2 and y =
        ' y0 - 5.33. Example: "600" has 3 characters, so its left edge sits 18 px left of the
        ' line, at mid-height.
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 - 40 - Longes * THitoh_s * 10 - 2, y0 - THitoh_s * 10)

        ' H3, H4 and H5 are left-aligned 2 px right of the 20 px line, so Longes is not recomputed
        ' for them. Each label is centred vertically on its segment, with H4 at T + H3 + H4/2,
        ' which assumes the segments stack from the top.
        Moji = Format(Hosuu(3), "##0")
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 - 20 + 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) / 2 - THitoh_s * 10)
        Moji = Format(Hosuu(4), "##0")
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 - 20 + 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(3) + Snake * Hosuu_s(4) / 2 - THitoh_s * 10)
        Moji = Format(Hosuu(5), "##0")
        Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 - 20 + 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) / 2 - THitoh_s * 10)

        '右側
        If Hosuu(18) > 0 And Hosuu(19) > 0 And Hosuu(20) > 0 Then
            ' The whole right-hand height dimension depends on H18, H19 and H20 being positive. It
            ' consists of leaders at B and T reaching 47 px beyond the bottom-width edge and a
            ' full-height line at 40 px with heads at both ends.
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 7, y0 + Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 47, y0 + Snake * Hosuu_s(7) / 2)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 + 7, y0 - Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 47, y0 - Snake * Hosuu_s(7) / 2)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + ay)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + ay)

            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - ay)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2, x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - ay)

            ' When H18 + H19 + H20 = H7 exactly, the height splits into three segments, with marks
            ' at depth H18 below T and at height H20 above B. Labels start 42 px right of the
            ' bottom-width edge, 2 px past the line. Example: H7 = 600 with 200, 250 and 150 gives
            ' marks at T + 60 px and B - 45 px, and the H19 label centred around T + 97.5 px.
            If Hosuu(18) + Hosuu(19) + Hosuu(20) = Hosuu(7) Then
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 + 7, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 47, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18))
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) - ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) - ay)

                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 7, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 47, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20))
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) - ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) - ay)

                Moji = Format(Hosuu(18), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) / 2 - THitoh_s * 10)

                Moji = Format(Hosuu(19), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + Snake * Hosuu_s(19) / 2 - THitoh_s * 10)

                Moji = Format(Hosuu(20), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) / 2 - THitoh_s * 10)

            Else
                ' Otherwise a third mark is added at depth H18 + H19, and H21 is labelled centred
                ' H21/2 above the H20 mark, giving four labels. No mark bounds the top of the H21
                ' span, and H21 is not tested for being positive.
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 + 7, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 47, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18))
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) - ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) - ay)

                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 7, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 47, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20))
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) - ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) - ay)

                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 + 7, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)), x0 + Snake * Hosuu_s(10) / 2 + 47, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)))
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)) + ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)), x0 + Snake * Hosuu_s(10) / 2 + 40 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)) - ay)
                Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2 + 40, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)), x0 + Snake * Hosuu_s(10) / 2 + 40 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(18) + Hosuu_s(19)) - ay)

                Moji = Format(Hosuu(18), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) / 2 - THitoh_s * 10)

                Moji = Format(Hosuu(19), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(18) + Snake * Hosuu_s(19) / 2 - THitoh_s * 10)

                Moji = Format(Hosuu(20), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) / 2 - THitoh_s * 10)

                Moji = Format(Hosuu(21), "##0")
                Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 + 42, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(20) - Snake * Hosuu_s(21) / 2 - THitoh_s * 10)

            End If
        End If

        ' These void dimensions are drawn when H11 and H12 are positive. The horizontal line sits
        ' 7 px above the void's lower corners (height H11 + H12) and extends 17 px past the
        ' top-width edges on each side.
        If Hosuu(11) > 0 And Hosuu(12) > 0 Then
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 - 17, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 + 17, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7)
            ' At ±H10/2 the legs point outward (-ay on the left, +ay on the right), so these heads
            ' point inward and mark the step between the bottom-width and top-width edges from
            ' outside. The extension lines at ±H10/2 run from 7 px above the H5 break to 6 px
            ' beyond this line.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(10) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(10) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) - 7, x0 - Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 13)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(5) - 7, x0 + Snake * Hosuu_s(10) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 13)
            ' Next come ordinary heads at the top-width edges ±H0/2, with legs pointing inward,
            ' followed by double marks at the void walls, H13 in from those edges.
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13) + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13) + ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13) - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 + ax)
            Pic_bm.DrawLine(Pens.White, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13), y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13) - ay, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - ax)

            ' On this line, H17 labels the span between the void walls at x0, and H13 is centred
            ' in each gap between a wall and the edge. H4 is centred H4/2 inside each bottom-width
            ' edge, so it lines up with the width step only when (H10 - H0) / 2 = H4. For example,
            ' H10 = 1000, H0 = 800 and H4 = 100 place it 15 px inside the edge, midway along the
            ' 30 px step. Nothing checks that H17 = H0 - 2 * H13.
            Moji = Format(Hosuu(17), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - THitoh_s * 20)
            Moji = Format(Hosuu(13), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(0) / 2 - Snake * Hosuu_s(13) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - THitoh_s * 20)

            Moji = Format(Hosuu(4), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - Snake * Hosuu_s(10) / 2 + Snake * Hosuu_s(4) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - THitoh_s * 20)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 + Snake * Hosuu_s(10) / 2 - Snake * Hosuu_s(4) / 2 - Longes / 2 * THitoh_s * 10, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - 7 - THitoh_s * 20)

            ' The vertical void dimension sits 27 px left of the centreline and spans the full
            ' height, with heads at T and B. Double marks sit at depth H16 (void top), height H11
            ' (apex), height H11 + H12 (lower corners) and depth H15 + H16 (top of the wall).
            ' Leaders tie the apex (7 to 33 px left of x0) and both wall ends (from 7 px inside
            ' the left wall to x0 - 20) to this line. The void top has a mark but no leader.
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2, x0 - 27, y0 + Snake * Hosuu_s(7) / 2)

            Pic_bm.DrawLine(Pens.White, x0 - 7, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - 33, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11))

            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) + 7, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - 20, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)))

            Pic_bm.DrawLine(Pens.White, x0 - Snake * Hosuu_s(0) / 2 + Snake * Hosuu_s(13) + 7, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)), x0 - 20, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)))

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2, x0 - 27 + ax, y0 - Snake * Hosuu_s(7) / 2 + ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2, x0 - 27 - ax, y0 - Snake * Hosuu_s(7) / 2 + ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2, x0 - 27 + ax, y0 + Snake * Hosuu_s(7) / 2 - ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2, x0 - 27 - ax, y0 + Snake * Hosuu_s(7) / 2 - ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 - 27 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) + ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 - 27 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) + ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 - 27 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) - ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16), x0 - 27 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) - ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - 27 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) + ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - 27 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) + ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - 27 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) - ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11), x0 - 27 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) - ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - 27 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) + ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - 27 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) + ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - 27 + ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)), x0 - 27 - ax, y0 + Snake * Hosuu_s(7) / 2 - Snake * (Hosuu_s(11) + Hosuu_s(12)) - ay)


            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)), x0 - 27 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)) + ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)), x0 - 27 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)) + ay)

            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)), x0 - 27 + ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)) - ay)
            Pic_bm.DrawLine(Pens.White, x0 - 27, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)), x0 - 27 - ax, y0 - Snake * Hosuu_s(7) / 2 + Snake * (Hosuu_s(15) + Hosuu_s(16)) - ay)

            ' These labels are right-aligned 2 px left of the x0 - 27 line, using Longes * 5.33 px
            ' as the width. H11 and H12 stack up from B, and H16 and H15 stack down from T. H14 is
            ' centred just below H16 + H15, but it does not position any drawn line, so its label
            ' follows the other values rather than the actual end of the wall.
            Moji = Format(Hosuu(11), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - 27 - Longes * THitoh_s * 10 - 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) / 2 - THitoh_s * 10)

            Moji = Format(Hosuu(12), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - 27 - Longes * THitoh_s * 10 - 2, y0 + Snake * Hosuu_s(7) / 2 - Snake * Hosuu_s(11) - Snake * Hosuu_s(12) / 2 - THitoh_s * 10)

            Moji = Format(Hosuu(14), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - 27 - Longes * THitoh_s * 10 - 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) + Snake * Hosuu_s(15) + Snake * Hosuu_s(14) / 2 - THitoh_s * 10)

            Moji = Format(Hosuu(15), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - 27 - Longes * THitoh_s * 10 - 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) + Snake * Hosuu_s(15) / 2 - THitoh_s * 10)

            Moji = Format(Hosuu(16), "##0")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, F14tg, Brushes.Cyan, x0 - 27 - Longes * THitoh_s * 10 - 2, y0 - Snake * Hosuu_s(7) / 2 + Snake * Hosuu_s(16) / 2 - THitoh_s * 10)
        End If
        ' Invalidate asks the picture box to repaint so the new drawing appears. The fonts are
        ' disposed only after the last DrawString, since every label in this method depends on
        ' them.
        Pic_gm.Invalidate()
        F18tg.Dispose()
        F16tg.Dispose()
        F14tg.Dispose()
    End Sub

End Class
End Namespace
