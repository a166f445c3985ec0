' Supplies shared plane-geometry helpers for points given as separate x and y values. They cover
' rounding, crossings of lines and segments, projections and offsets along a segment, dot and
' cross products, a rotate-scale-shift transform, and clipping a segment to a rectangle. Most
' helpers return an Integer status, with -1 for a degenerate input, and hand points back through
' ByRef arguments. CalNode instead writes its crossing into the shared fields NodeX and NodeY. The
' clipper calls the segment intersector once per rectangle edge, and that intersector is built on
' the cross product.
Imports System.Math

Namespace JBK_PC
Module CalTool
    ''' <summary>
    ''' Written only by CalNode when it returns 1, so callers read them right after such a call; a
    ''' later call overwrites them.
    ''' </summary>
    Public NodeX, NodeY As Double

    Public Function KetaMarume(ByVal a As Double, ByVal i As Integer) As Double
        Dim n As Double


        ' Rounds half away from zero at i decimal places. For example, a = 1.25 and i = 1 give
        ' 12.5 + 0.5 floored to 13, so 1.3, and a = -1.25 gives -1.3 through the Ceiling branch. A
        ' negative i rounds to tens, hundreds and so on.
        n = Pow(10.0#, i)
        If (a > 0) Then
            KetaMarume = Math.Floor(a * n + 0.5) / n
        Else
            KetaMarume = Math.Ceiling(a * n - 0.5) / n
        End If
    End Function


    ''' <summary>
    ''' Bisects the difference of lines y = K1·x + s1 and y = k2·x + s2 over [X1, X2]. It returns -1
    ''' when the difference has the same nonzero sign at both ends, and 1 otherwise.
    ''' </summary>
    Public Function CalNode(ByVal K1 As Double, ByVal s1 As Double, ByVal k2 As Double, ByVal s2 As Double, ByVal X1 As Double, ByVal X2 As Double) As Integer
        Dim Xm As Double
        Dim ym As Double
        Dim i As Integer
        Dim f, g, h As Double


        Xm = X1
        ym = X2


        f = K1 * Xm + s1 - (k2 * Xm + s2)
        g = K1 * ym + s1 - (k2 * ym + s2)

        ' Example: K1 = 1, s1 = 0, k2 = -1, s2 = 2 on [0, 4] give f = -2 and g = 6, so a crossing
        ' exists. The midpoint 2 has h = 2, so X2 moves to 2, and the next midpoint 1 has h = 0.
        If (f * g > 0) Then
            CalNode = -1
        Else
            If (f = 0) Then
                Xm = X1
                GoTo eee
            End If
            If (g = 0) Then
                Xm = X2
                GoTo eee
            End If
            ' This halves the range at most 500 times. It stops early when the midpoint gap |h| is
            ' below 1e-7. If the midpoint gap is exactly zero, neither bound moves, so Xm stays on
            ' the crossing.
            For i = 1 To 500
                Xm = (X1 + X2) / 2
                f = K1 * X1 + s1 - (k2 * X1 + s2)
                g = K1 * X2 + s1 - (k2 * X2 + s2)
                h = K1 * Xm + s1 - (k2 * Xm + s2)

                If (f * h < 0) Then
                    If (Math.Abs(h) < 0.0000001) Then GoTo eee
                    X2 = Xm
                ElseIf (g * h < 0) Then
                    If (Math.Abs(h) < 0.0000001) Then GoTo eee
                    X1 = Xm
                End If
            Next

eee:
            ' NodeY is evaluated on the first line at the chosen x.
            NodeX = Xm
            NodeY = K1 * Xm + s1
            CalNode = 1
        End If

    End Function


    ''' <summary>
    ''' Intersects line AB with line CD. tm is the position along AB (0 at A, 1 at B) and tn2 the
    ''' position along CD, each a ratio of cross products. The result is -1 for parallel lines,
    ''' otherwise 0, plus 1 when the crossing lies outside AB and plus 2 when it lies outside CD.
    ''' </summary>
    Public Function funCal_ktn(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal xc As Double, ByVal yc As Double, ByVal xd As Double, ByVal yd As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim t, t2 As Double
        Dim tm, tn As Double


        t = funCal_vec2(xa, ya, xb, yb, xc, yc, xd, yd)
        t2 = funCal_vec2(xc, yc, xd, yd, xa, ya, xb, yb)
        tn = funCal_vec2(xa, ya, xc, yc, xc, yc, xd, yd)
        Dim tn2 As Double = funCal_vec2(xc, yc, xa, ya, xa, ya, xb, yb)


        If (Math.Abs(t) < 1.0E-10) Then
            funCal_ktn = -1
        Else
            tm = tn / t
            tn2 = tn2 / t2

            ' The point is interpolated along whichever line has the smaller parameter magnitude.
            ' Example: A(0,0), B(2,0), C(1,-1), D(1,1) give tm = tn2 = 0.5, the crossing (1,0) and
            ' a return of 0.
            If (Math.Abs(tm) <= Math.Abs(tn2)) Then
                xk = xa * (1.0# - tm) + tm * xb
                yk = ya * (1.0# - tm) + tm * yb
            Else
                xk = xc * (1 - tn2) + tn2 * xd
                yk = yc * (1 - tn2) + tn2 * yd
            End If

            funCal_ktn = 0
            If (tm < 0.0# Or tm > 1.0#) Then
                funCal_ktn = funCal_ktn + 1
            End If
            If (tn2 < 0.0# Or tn2 > 1.0#) Then
                funCal_ktn = funCal_ktn + 2
            End If
        End If

    End Function


    Public Function funCal_asi(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal xc As Double, ByVal yc As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim ang As Double
        Dim r, t As Double

        ' t = AB·AC / |AB|² locates the foot of the perpendicular from C on line AB. Example:
        ' A(0,0), B(4,0), C(1,3) give t = 0.25 and foot (1,0), with return 0 because t lies in [0,
        ' 1].
        ang = funCal_vec1(xa, ya, xb, yb, xa, ya, xc, yc)
        r = (xa - xb) * (xa - xb) + (ya - yb) * (ya - yb)

        If (Math.Abs(r) < 1.0E-10) Then
            funCal_asi = -1
        Else
            t = ang / r
            xk = xa * (1.0# - t) + t * xb
            yk = ya * (1.0# - t) + t * yb

            If (t <= 1.0# And t >= 0.0#) Then
                funCal_asi = 0
            Else
                funCal_asi = 1
            End If
        End If

    End Function

    Public Function funCal_hrz(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal rl As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim e As Double
        Dim k As Double

        ' k = (e + rl) / e puts the point on line AB at distance e + rl from A, so rl beyond B.
        ' Example: A(0,0), B(3,4), rl = 5 give e = 5, k = 2 and the point (6,8).
        e = Math.Sqrt((xa - xb) * (xa - xb) + (ya - yb) * (ya - yb))
        If (Math.Abs(e) < 1.0E-10) Then
            funCal_hrz = -1
        Else
            k = (e + rl) / e
            xk = xa * (1.0# - k) + k * xb
            yk = ya * (1.0# - k) + k * yb

            funCal_hrz = 0
        End If

    End Function
    Public Function funCal_vrt(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal rl As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim e As Double
        Dim k As Double

        ' Offsets from B by rl along (ya - yb, xb - xa), which is AB turned a quarter turn
        ' counterclockwise, so a positive rl lands left of A to B. Example: A(0,0), B(3,4), rl = 5
        ' give k = 1 and the point (-1,7).
        e = Math.Sqrt((xa - xb) * (xa - xb) + (ya - yb) * (ya - yb))
        If (Math.Abs(e) < 1.0E-10) Then
            funCal_vrt = -1
        Else
            k = rl / e
            xk = xb * (1.0# - k) + k * (xb - yb + ya)
            yk = yb * (1.0# - k) + k * (yb - xa + xb)
            funCal_vrt = 0
        End If

    End Function

    '＊＊＊＊＊＊＊＊＊  内積の計算  （ベクトル１＊ベクトル２）　＊＊＊＊＊＊＊＊＊
    Public Function funCal_vec1(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal xc As Double, ByVal yc As Double, ByVal xd As Double, ByVal yd As Double) As Double
        funCal_vec1 = (xb - xa) * (xd - xc) + (yb - ya) * (yd - yc)
    End Function

    '＊＊＊＊＊＊＊＊＊  外積の計算  （ベクトル１Ｘベクトル２）　＊＊＊＊＊＊＊＊＊
    Public Function funCal_vec2(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal xc As Double, ByVal yc As Double, ByVal xd As Double, ByVal yd As Double) As Double
        ' Zero when the two vectors are parallel, positive when CD turns counterclockwise from AB.
        funCal_vec2 = (xb - xa) * (yd - yc) - (yb - ya) * (xd - xc)
    End Function

    '＊＊＊＊＊＊＊＊＊  ベクトル１に対してベクトル２の大きさ  （＊＊＊＊＊＊＊＊）
    Public Function funCal_vec3(ByVal xa As Double, ByVal ya As Double, ByVal xb As Double, ByVal yb As Double, ByVal xc As Double, ByVal yc As Double) As Double
        Dim k As Double

        ' Gives the signed distance of C from line AB, positive to the left of A to B. Example:
        ' A(0,0), B(2,0), C(5,3) give 6 / 2 = 3. When A and B coincide it falls back to the plain
        ' distance from A to C.
        k = Math.Sqrt((xb - xa) * (xb - xa) + (yb - ya) * (yb - ya))

        If (k < 0.0000000001) Then                       '■2000/08/10  追加
            funCal_vec3 = Math.Sqrt((xc - xa) * (xc - xa) + (yc - ya) * (yc - ya))
        Else
            funCal_vec3 = funCal_vec2(xa, ya, xb, yb, xa, ya, xc, yc) / k
        End If

    End Function

    '＊＊＊＊＊＊＊＊＊  座標座標変換  （＊＊＊＊＊＊＊＊）
    Public Function funCal_cvt(ByVal mx As Double, ByVal my As Double, _
                               ByVal zx As Double, ByVal zy As Double, _
                               ByVal cs As Double, ByVal sn As Double, _
                               ByVal scl As Double, ByVal kx As Double, _
                               ByVal ky As Double, ByRef ax As Double, _
                               ByRef ay As Double) As Integer
        Dim x, y As Double
        Dim a, b As Double

        ' Moves (zx, zy) to the origin, rotates by the angle whose cosine and sine are cs and sn,
        ' scales by scl and shifts to (kx, ky). Example: point (2,1), origin (1,1), cs = 0, sn =
        ' 1, scl = 2 and (kx, ky) = (10,10) give (10,12).
        x = mx - zx
        y = my - zy

        a = x * cs - y * sn
        b = x * sn + y * cs

        ax = kx + a * scl
        ay = ky + b * scl

        funCal_cvt = 0
    End Function

    '＊＊＊＊＊＊＊＊＊  ライン消しトゥ処理　＊＊＊＊＊＊＊＊＊
    Public Function funCal_lsoto(ByRef sx As Double, ByRef sy As Double, _
                                 ByRef ex As Double, ByRef ey As Double, _
                                 ByVal xmin As Double, ByVal ymin As Double, _
                                 ByVal xmax As Double, ByVal ymax As Double) As Integer
        ' Clips segment S–E to the rectangle in place. kg1 and kg2 flag an endpoint outside, and
        ' when both ends are inside nothing changes. Each edge that funCal_ktn reports as crossed
        ' within both segments stores its point at index kostp.
        Dim cro(4), cry(4) As Double
        Dim kg1, kg2, kostp As Integer

        kg1 = 0
        kg2 = 0

        kostp = 0

        '－－－ 始点が処理範囲内にあるか ?
        If (sx > xmax) Then kg1 = 1
        If (sx < xmin) Then kg1 = 1
        If (sy > ymax) Then kg1 = 1
        If (sy < ymin) Then kg1 = 1

        '－－－ 終点が処理範囲内にあるか ?
        If (ex > xmax) Then kg2 = 1
        If (ex < xmin) Then kg2 = 1
        If (ey > ymax) Then kg2 = 1
        If (ey < ymin) Then kg2 = 1


        If (kg1 <> 0) Or (kg2 <> 0) Then

            '－－－ 処理範囲と交わるか ?
            If (funCal_ktn(sx, sy, ex, ey, xmin, ymin, xmin, ymax, cro(kostp), cry(kostp)) = 0) Then
                kostp = kostp + 1
            End If
            If (funCal_ktn(sx, sy, ex, ey, xmin, ymax, xmax, ymax, cro(kostp), cry(kostp)) = 0) Then
                kostp = kostp + 1
            End If
            If (funCal_ktn(sx, sy, ex, ey, xmax, ymax, xmax, ymin, cro(kostp), cry(kostp)) = 0) Then
                kostp = kostp + 1
            End If
            If (funCal_ktn(sx, sy, ex, ey, xmax, ymin, xmin, ymin, cro(kostp), cry(kostp)) = 0) Then
                kostp = kostp + 1
            End If

            '－－－ 処理範囲と交わらない場合 !
            If (kostp = 0) Then
                funCal_lsoto = 1
                Exit Function

                '－－－ 処理範囲と２点で交わる場合 !
            ElseIf (kostp = 2) Then
                sx = cro(0)
                ex = cro(1)
                sy = cry(0)
                ey = cry(1)

                '－－－ 処理範囲と１点で交わる場合 !
            ElseIf (kostp = 1) And (kg1 = 1) Then
                sx = cro(0)
                sy = cry(0)


            ElseIf (kostp = 1) And (kg2 = 1) Then
                ex = cro(0)
                ey = cry(0)

            End If

        End If
        ' 0 means S–E, possibly shortened, is to be kept; 1 is returned only when the segment
        ' misses the rectangle.
        funCal_lsoto = 0

    End Function

End Module
End Namespace
