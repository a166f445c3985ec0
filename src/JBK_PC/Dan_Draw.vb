' Builds a side view of beam outlines, ground and base lines and inclined piles as shared point
' and segment tables, fits a world window to a PictureBox, and paints it with GDI+. Draw_Moshiki
' clears the tables and has MK_Pir_xy fill Kzh and Kln, along with the per-pile tip index kzh_np
' and KePos. MK_PCJ_MIN_MAX and Mk_Pir_Scl then derive the padded bounds and the pixel scale
' z_scl. Mk_Pir_Disp paints from that state later and calls Draw_Doso_Line for the dotted
' soil-layer boundaries, so it must not run before MK_Pir_xy has filled kzh_np for the current
' view. Big_Disp, Small_Disp and Move_Disp only change x_min..y_max (and z_scl through Mk_Pir_Scl)
' and then refresh, while GzToKz and KzToGz convert between pixel and world coordinates with the
' same mapping the painting uses.
Namespace JBK_PC
Module Dan_Draw
    ''' <summary>
    ''' Point table: X(k) and Y(k) are the world coordinates of point k, and np is how many leading
    ''' slots are in use. Kln refers to points only by these indexes, so moving a point moves every
    ''' segment that uses it.
    ''' </summary>
    Public Structure Pir_zahyo
        Dim np As Integer           ' Total point for total structure
        Dim X() As Double           ' X data array
        Dim Y() As Double           ' Y data array

        ''' <summary>
        ''' ReDim without Preserve discards the old contents and leaves PMAX+1 zeroed slots (indexes
        ''' 0..PMAX). MK_Pir_xy writes points by index from its own cursor, so all points of one
        ''' drawing must fit in that range.
        ''' </summary>
        Sub Initialize(ByVal PMAX As Integer)
            ReDim X(PMAX)
            ReDim Y(PMAX)
        End Sub
    End Structure

    ''' <summary>
    ''' Segment table: entry k joins point ps(k) to point pe(k) of Kzh, and nl entries are live. tp
    ''' picks the pen in Mk_Pir_Disp (0 solid, 2 dotted, 3 dash-dot; any other value draws nothing),
    ''' and SW is a category used for filtering and labels.
    ''' </summary>
    Public Structure Pir_line
        Dim nl As Integer           ' Total line for total structure
        Dim tp() As Integer         ' Line type
        ''' <summary>
        ''' SW category: 1 is skipped when Mk_Pir_Disp or MK_PCJ_MIN_MAX get SW = 1, and 2 is
        ''' skipped when Mk_Pir_Disp gets SW = 0. 3 is always left out of the bounds and makes
        ''' Mk_Pir_Disp print the elevation of the point just before its start point.
        ''' </summary>
        Dim SW() As Integer
        Dim ps() As Integer         ' Line Start point
        Dim pe() As Integer         ' Line End point

        ''' <summary>
        ''' Sized like Pir_zahyo, so segment index k and point index k share the same 0..PMAX range.
        ''' </summary>
        Sub Initialize(ByVal PMAX As Integer)
            ReDim tp(PMAX)
            ReDim SW(PMAX)
            ReDim ps(PMAX)
            ReDim pe(PMAX)
        End Sub
    End Structure

    ''' <summary>
    ''' Per-column copy of soil-layer data that Draw_Doso_Line edits while matching layers between
    ''' neighbouring pile columns. Layers use indexes 1..np, and hk(k) is the elevation where layer
    ''' k starts, so hk(hx) divides layer hx-1 from layer hx. X holds each boundary's world x on its
    ''' pile, SW records which boundary of the left column it was joined to, and slot np + 2 serves
    ''' as a spare boundary.
    ''' </summary>
    Public Structure Dos_Data
        Dim np As Integer           ' データ／数
        Dim hk() As Double
        Dim X() As Double
        Dim n() As Double
        Dim C0() As Double
        Dim kz() As Double
        Dim KH() As Double
        Dim E0() As Double
        Dim kj() As Double
        Dim KC() As Integer
        Dim SW() As Integer
        ''' <summary>
        ''' Fixed 31 slots (0..30). The closing loops of Draw_Doso_Line read up to index 30, and
        ''' slot np + 2 is used as a spare. hk is padded only through index 20, so slot np + 2 has a
        ''' padded elevation only while np is 18 or less.
        ''' </summary>
        Sub Initialize()
            ReDim hk(30)
            ReDim X(30)
            ReDim n(30)
            ReDim C0(30)
            ReDim kz(30)
            ReDim KH(30)
            ReDim E0(30)
            ReDim kj(30)
            ReDim KC(30)
            ReDim SW(30)
        End Sub
    End Structure

    ''' <summary>
    ''' Shared point table, rebuilt by MK_Pir_xy and read by every bounds and drawing routine.
    ''' </summary>
    Public Kzh As Pir_zahyo
    ''' <summary>
    ''' Shared segment table over Kzh; Kln.nl doubles as the emptiness test in Mk_Pir_Disp.
    ''' </summary>
    Public Kln As Pir_line
    ''' <summary>
    ''' Per-column layer data for columns 1..Nk, with slot 0 unused, rebuilt on every Draw_Doso_Line
    ''' call.
    ''' </summary>
    Public Dsl() As Dan_Draw.Dos_Data

    ''' <summary>
    ''' Highest index in Kzh and Kln. A drawing needs 8 points per member outline or 4 per kui_teten
    ''' for the beam outline, plus 6 per support gap and 12 or 15 per pile, and all of them must
    ''' stay within 0..PLMAX.
    ''' </summary>
    Public Const PLMAX As Integer = 1024
    ''' <summary>
    ''' Used only for degree-to-radian conversion, as Keisya * PI / 180.
    ''' </summary>
    Public Const PI As Double = 3.14159265358979

    Public dmyLen As Double
    ''' <summary>
    ''' kzh_np(k) is the Kzh index of pile k's tip point, and kzh_np(k) - 1 is the axis point at
    ''' elevation Jobu_Dw. Mk_Pir_Disp and Draw_Doso_Line pass that pair to funCal_ktn to place soil
    ''' boundaries on the pile.
    ''' </summary>
    Public kzh_np() As Integer

    ''' <summary>
    ''' World window currently shown. Pixel x is (x - x_min) * z_scl and pixel y is (y_max - y) *
    ''' z_scl, with y flipped so that higher elevations are drawn higher on screen.
    ''' </summary>
    Public x_min, x_max, y_min, y_max, z_scl As Double
    ''' <summary>
    ''' Pixel extent of the PictureBox client area. A ClientRectangle has Left and Top of 0, so
    ''' zx_max and zy_max are its width and height.
    ''' </summary>
    Public zx_min, zx_max, zy_min, zy_max As Integer

    ''' <summary>
    ''' Rebuilds the geometry and view window only; painting happens in Mk_Pir_Disp. It returns
    ''' early, leaving the old tables untouched, when either plan dimension is zero or
    ''' File_Moshiki_Flg is False.
    ''' </summary>
    Public Sub Draw_Moshiki(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As System.Windows.Forms.PictureBox)

        If blgdata.Kihon.B_Length = 0.0 Then Exit Sub
        If blgdata.Kihon.B_Width = 0.0 Then Exit Sub

        If File_Moshiki_Flg = False Then Exit Sub

        ' Reallocating clears every old point and segment before MK_Pir_xy refills them from index
        ' 0.
        Kzh.Initialize(PLMAX)
        Kln.Initialize(PLMAX)

        ' The client rectangle fixes the pixel range that Mk_Pir_Scl fits the drawing into.
        zx_min = Pic_gm.ClientRectangle.Left
        zx_max = Pic_gm.ClientRectangle.Width
        zy_min = Pic_gm.ClientRectangle.Top
        zy_max = Pic_gm.ClientRectangle.Height

        ' Order matters: MK_PCJ_MIN_MAX needs the filled tables, and Mk_Pir_Scl needs the padded
        ' bounds. Passing 0 keeps SW 1 segments inside the bounds.
        MK_Pir_xy()
        MK_PCJ_MIN_MAX(0)
        Mk_Pir_Scl()
    End Sub

    ''' <summary>
    ''' Fills Kzh and Kln for the view chosen by Op_gm0700. It first builds either a closed beam
    ''' outline with ground and base lines, or one closed outline per member with a ground line and
    ''' the supports between members. It then adds each pile's axis, outline, level cuts and marks,
    ''' and sets KePos and kzh_np, which Mk_Pir_Disp and Draw_Doso_Line later read.
    ''' </summary>
    Public Sub MK_Pir_xy()

        Dim dmy As Double, Bk1() As Integer
        Dim i As Integer

        Dim kui_ytp, kui_teten As Integer
        Dim wd1 As Double
        Dim kui_kk() As Double                    ' 杭太さのベクトル（X軸）

        Dim deg1() As Double                      ' 角度
        Dim Khyou_len() As Double                 ' 計画地盤から杭の長さ（計画地盤の時は頭露出 (Ｍ)
        Dim kui_len() As Double                   ' 杭の長さ
        Dim kui_tten() As Double                  ' 杭の長さ

        Dim kui_x_line() As Double                ' 杭の X位置

        Dim Pmax, N, Sup_np As Integer
        Dim bLen As Double

        Dim Pir_XP(1) As Integer

        Dim Gr_hori As Integer  '' 0:横 1:縦

        ' Gr_hori 0 takes the KuiCount(1), B_Width and zkHoHP branch below, and 1 takes the
        ' KuiCount(0), B_Length and zkHoTP branch. The two branches also index KuiData2 in swapped
        ' order.
        If My.Forms.frmMain.Op_gm0700.Checked = True Then     ''' 横
            Gr_hori = 0
        Else
            Gr_hori = 1
        End If

        Dim Koshu_NO As Integer

        ' The combo index only selects KePos. Koshu_NO is reset to 0 afterwards and reused as the
        ' point cursor.
        Koshu_NO = My.Forms.frmMain.Cmb_gm0700.SelectedIndex

        i = 0

        If Gr_hori = 0 Then
            KePos = zkHoHP(Koshu_NO + 1).Num
            kui_ytp = blgdata.Kihon.KuiCount(1)
            kui_teten = blgdata.Num(1)
            bLen = blgdata.Kihon.B_Width
            ' Per-pile arrays are used from index 1 to kui_ytp; slot 0 is never filled.
            ReDim kui_x_line(kui_ytp)
            ReDim kui_len(kui_ytp)
            ReDim kui_tten(kui_ytp)
            ReDim kui_kk(kui_ytp)
            ReDim Khyou_len(kui_ytp)
            ReDim deg1(kui_ytp)
            ReDim Bk1(kui_ytp)
        Else
            KePos = zkHoTP(Koshu_NO + 1).Num
            kui_ytp = blgdata.Kihon.KuiCount(0)
            kui_teten = blgdata.Num(0)
            bLen = blgdata.Kihon.B_Length
            ReDim kui_x_line(kui_ytp)
            ReDim kui_len(kui_ytp)
            ReDim kui_tten(kui_ytp)
            ReDim kui_kk(kui_ytp)
            ReDim Khyou_len(kui_ytp)
            ReDim deg1(kui_ytp)
            ReDim Bk1(kui_ytp)
        End If
        ' kzh_np is module-level so the display routines can find each pile's tip after this
        ' method returns.
        ReDim kzh_np(kui_ytp)

        '/' 形状配列初期化
        Kzh.np = 0
        Kln.nl = 0

        Koshu_NO = 0

        Dim kzh_x1, kzh_y1 As Double
        Dim x3, y3, x4, y4 As Double

        '梁材を書く場合
        If blgdata.Kihon.UkehariPos = Gr_hori Then

            '梁材を書く
            Kzh.X(Koshu_NO) = 0
            Kzh.Y(Koshu_NO) = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.Ukehari.a(6) - blgdata.Jobuko.PC.HosoAtsu
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = bLen
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(5)
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(1)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)
            Koshu_NO = Koshu_NO + 1
            ' Each pass adds four points: left a(2) and up a(0), left a(3), left a(2) and down
            ' a(0), then left a(4). The notch after the loop omits the a(4) step, and the outline
            ' ends with a left step of a(1) matching the right end.
            For i = 0 To kui_teten - 3
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(2)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) + blgdata.Jobuko.PC.Ukehari.a(0)
                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(3)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)
                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(2)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(0)
                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(4)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)
                Koshu_NO = Koshu_NO + 1
            Next
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(2)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) + blgdata.Jobuko.PC.Ukehari.a(0)
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(3)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(2)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(0)

            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(1)
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)

            Koshu_NO = Koshu_NO + 1

            Kzh.np = Koshu_NO

            ' Segments 0..np-1 join each point to the next and the last point back to point 0,
            ' which closes the outline.
            For Koshu_NO = 0 To Kzh.np - 1
                Kln.ps(Koshu_NO) = Koshu_NO
                If Koshu_NO = Kzh.np - 1 Then
                    Kln.pe(Koshu_NO) = 0
                Else
                    Kln.pe(Koshu_NO) = Koshu_NO + 1
                End If
                Kln.tp(Koshu_NO) = 0
                Kln.SW(Koshu_NO) = 0
            Next
            Kln.nl = Kzh.np

            '/' 地表面
            '/' データ追加
            Koshu_NO = Kzh.np
            ' Ground line at Jobu_Up: its two points go to slots np and np+1. Three segments
            ' follow: point 0 up to the left ground point, the ground line itself, and the right
            ' ground point down to point 1, which closes both sides.
            Kzh.X(Koshu_NO) = 0
            Kzh.Y(Koshu_NO) = blgdata.Kihon.Jobu_Up
            Koshu_NO = Koshu_NO + 1
            Kzh.X(Koshu_NO) = bLen
            Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)

            Kln.ps(Koshu_NO - 1) = 0
            Kln.pe(Koshu_NO - 1) = Koshu_NO - 1
            Kln.ps(Koshu_NO) = Koshu_NO - 1
            Kln.pe(Koshu_NO) = Koshu_NO
            Kln.ps(Koshu_NO + 1) = Koshu_NO
            Kln.pe(Koshu_NO + 1) = 1
            For i = Koshu_NO - 1 To Koshu_NO + 1
                Kln.tp(i) = 0
                Kln.SW(i) = 0
            Next
            ' Koshu_NO now equals old np + 2, the first free point slot.
            Koshu_NO = Koshu_NO + 1

            '/' ベース上面
            '/' データ追加
            Kzh.X(Koshu_NO) = 0
            Kzh.Y(Koshu_NO) = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.HosoAtsu

            Kzh.X(Koshu_NO + 1) = bLen
            Kzh.Y(Koshu_NO + 1) = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.HosoAtsu
            Kzh.np = Koshu_NO + 2

            '/' データ追加
            Kln.ps(Koshu_NO + 1) = Koshu_NO
            Kln.pe(Koshu_NO + 1) = Koshu_NO + 1
            Kln.tp(Koshu_NO + 1) = 0
            Kln.SW(Koshu_NO + 1) = 0

            ' Segment and point counts coincide here: np outline segments plus four lines, against
            ' np plus four points. That is why nl = Kzh.np holds.
            Kln.nl = Kzh.np

        Else
            '/' 形状（杭）の図形を作成する
            For i = 0 To blgdata.HNum
                Pir_XP(0) = Koshu_NO

                Kzh.X(Koshu_NO) = dmy - blgdata.Jobuko.PC.Ukehari.Dn(i + 1).b / 2
                Kzh.Y(Koshu_NO) = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.HosoAtsu

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(6)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.Dn(i + 1).a
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.a(5)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) + blgdata.Jobuko.PC.Ukehari.Dn(i + 1).b + 2 * blgdata.Jobuko.PC.Ukehari.Dn(i + 1).a
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) + blgdata.Jobuko.PC.Ukehari.a(5)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1) - blgdata.Jobuko.PC.Ukehari.Dn(i + 1).a
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1)

                Koshu_NO = Koshu_NO + 1
                Kzh.X(Koshu_NO) = Kzh.X(Koshu_NO - 1)
                Kzh.Y(Koshu_NO) = Kzh.Y(Koshu_NO - 1) + blgdata.Jobuko.PC.Ukehari.a(6)
                Koshu_NO = Koshu_NO + 1
                ' Pir_XP(1) is one past this outline's last point; the loop below closes the
                ' outline by pointing its last segment back to Pir_XP(0).
                Pir_XP(1) = Koshu_NO

                For Pmax = Pir_XP(0) To Pir_XP(1) - 1
                    Kln.ps(Pmax) = Pmax
                    If Pmax = Pir_XP(1) - 1 Then
                        Kln.pe(Pmax) = Pir_XP(0)
                    Else
                        Kln.pe(Pmax) = Pmax + 1
                    End If
                    Kln.tp(Pmax) = 0
                    Kln.SW(Pmax) = 0
                Next

                If i < blgdata.HNum Then dmy = dmy + blgdata.Horo(i + 1).SL
            Next

            Kzh.np = Koshu_NO
            Kln.nl = Kzh.np

            ' Ground line from above the first member's first point to above the last member's
            ' last point (Pir_XP(1) - 1). Three segments are added but only two points, so nl ends
            ' one beyond Kzh.np.
            Kzh.X(Koshu_NO) = Kzh.X(0)
            Kzh.Y(Koshu_NO) = blgdata.Kihon.Jobu_Up
            Kzh.X(Koshu_NO + 1) = Kzh.X(Pir_XP(1) - 1)
            Kzh.Y(Koshu_NO + 1) = blgdata.Kihon.Jobu_Up

            Kzh.np = Koshu_NO + 2

            Kln.ps(Koshu_NO) = 0
            Kln.pe(Koshu_NO) = Koshu_NO

            Kln.ps(Koshu_NO + 1) = Koshu_NO
            Kln.pe(Koshu_NO + 1) = Koshu_NO + 1

            Kln.ps(Koshu_NO + 2) = Koshu_NO + 1
            Kln.pe(Koshu_NO + 2) = Pir_XP(1) - 1

            Kln.tp(Koshu_NO) = 0
            Kln.SW(Koshu_NO) = 0

            Kln.tp(Koshu_NO + 1) = 0
            Kln.SW(Koshu_NO + 1) = 0

            Kln.tp(Koshu_NO + 2) = 0
            Kln.SW(Koshu_NO + 2) = 0

            Kln.nl = Koshu_NO + 3

            ''''' 中間の支持グリッドを書く
            Sup_np = Kzh.np

            ' Supports between members k and k+1 take six points per gap, starting under point 7 +
            ' 8k (the last point of member k), lowered by PC(7)/1000 + WM_Hba. The profile runs
            ' Q(0) flat, then Q(1) while rising WM_Hba, across to Q(0)+Q(1) short of member k+1's
            ' first point 8(k+1), then falls and runs flat symmetrically. The fixed 8 points per
            ' member are what make 7 + 8k and 8(k+1) valid indexes.
            For Koshu_NO = 0 To blgdata.HNum - 1
                '/' データ追加
                Kzh.X(Kzh.np) = Kzh.X(7 + 8 * Koshu_NO)
                ' Kzh.np is the write cursor here, so Sup_np + 6k is the first support point of
                ' gap k.
                Kzh.Y(Kzh.np) = Kzh.Y(7 + 8 * Koshu_NO) - blgdata.Jobuko.PC.Horo(blgdata.HoroNum).PC(7) / 1000 - blgdata.Jobuko.PC.WM_Hba
                Kzh.np = Kzh.np + 1
                Kzh.X(Kzh.np) = Kzh.X(Kzh.np - 1) + blgdata.Horo(Koshu_NO + 1).Q(0)
                Kzh.Y(Kzh.np) = Kzh.Y(Kzh.np - 1)
                Kzh.np = Kzh.np + 1
                Kzh.X(Kzh.np) = Kzh.X(Kzh.np - 1) + blgdata.Horo(Koshu_NO + 1).Q(1)
                Kzh.Y(Kzh.np) = Kzh.Y(Kzh.np - 1) + blgdata.Jobuko.PC.WM_Hba
                Kzh.np = Kzh.np + 1
                Kzh.X(Kzh.np) = Kzh.X(0 + 8 * (Koshu_NO + 1)) - blgdata.Horo(Koshu_NO + 1).Q(0) - blgdata.Horo(Koshu_NO + 1).Q(1)
                Kzh.Y(Kzh.np) = Kzh.Y(Kzh.np - 1)
                Kzh.np = Kzh.np + 1
                Kzh.X(Kzh.np) = Kzh.X(Kzh.np - 1) + blgdata.Horo(Koshu_NO + 1).Q(1)
                Kzh.Y(Kzh.np) = Kzh.Y(Kzh.np - 1) - blgdata.Jobuko.PC.WM_Hba
                Kzh.np = Kzh.np + 1
                Kzh.X(Kzh.np) = Kzh.X(Kzh.np - 1) + blgdata.Horo(Koshu_NO + 1).Q(0)
                Kzh.Y(Kzh.np) = Kzh.Y(Kzh.np - 1)
                Kzh.np = Kzh.np + 1
            Next

            '' 支えグリッドの幅
            i = 0
            ' N is kept one ahead of the slot being written (N - 1). After HNum gaps of six
            ' segments each, nl becomes old nl + 6 * HNum.
            N = Kln.nl
            N = N + 1

            For Koshu_NO = 0 To blgdata.HNum - 1

                ' The first segment of each gap links the top corners of the neighbouring members;
                ' the other five follow the six support points.
                Kln.ps(N - 1) = 7 + 8 * Koshu_NO
                Kln.pe(N - 1) = 8 * (Koshu_NO + 1)
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1
                Kln.ps(N - 1) = Sup_np + 6 * Koshu_NO
                Kln.pe(N - 1) = Sup_np + 1 + 6 * Koshu_NO
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1
                Kln.ps(N - 1) = Sup_np + 1 + 6 * Koshu_NO
                Kln.pe(N - 1) = Sup_np + 2 + 6 * Koshu_NO
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1
                Kln.ps(N - 1) = Sup_np + 2 + 6 * Koshu_NO
                Kln.pe(N - 1) = Sup_np + 3 + 6 * Koshu_NO
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1
                Kln.ps(N - 1) = Sup_np + 3 + 6 * Koshu_NO
                Kln.pe(N - 1) = Sup_np + 4 + 6 * Koshu_NO
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1
                Kln.ps(N - 1) = Sup_np + 4 + 6 * Koshu_NO
                Kln.pe(N - 1) = Sup_np + 5 + 6 * Koshu_NO
                Kln.tp(N - 1) = 0
                Kln.SW(N - 1) = 0

                N = N + 1

            Next

            Kln.nl = N - 1

        End If

        ' Pile segments are appended after everything above, with N as their write cursor.
        N = Kln.nl

        ' dmy held the member offset above; from here it is reused for the height of the pile head
        ' above Jobu_Dw.
        dmy = 0
        If Gr_hori = 0 Then
            For Koshu_NO = 1 To kui_ytp
                '/' 杭の上端部のＹ座標
                If blgdata.Kihon.S_Syurui = 1 Then
                    ' Head height above Jobu_Dw: with S_Syurui = 1 it is half of Jobu_Up - Jobu_Dw
                    ' (Jobu_Up 2.0 and Jobu_Dw 0.5 give 0.75). Otherwise the head sits below
                    ' ground by HosoAtsu plus a(6) plus half of a(5) - a(0).
                    dmy = (blgdata.Kihon.Jobu_Up + blgdata.Kihon.Jobu_Dw) / 2
                    dmy = dmy - blgdata.Kihon.Jobu_Dw
                Else
                    dmy = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.HosoAtsu - (blgdata.Jobuko.PC.Ukehari.a(6) + (blgdata.Jobuko.PC.Ukehari.a(5) - blgdata.Jobuko.PC.Ukehari.a(0)) / 2)
                    dmy = dmy - blgdata.Kihon.Jobu_Dw
                End If

                ' Y_Pos gives the pile's x position in this view; the head point built later lands
                ' exactly on it.
                kui_x_line(Koshu_NO) = Y_Pos(Koshu_NO)
                ' With KuiUme = 0 the given length runs from the head, so the part below Jobu_Dw
                ' is the length minus the slanted head height dmy / cos(Keisya). For example,
                ' length 10, dmy 0.75 and Keisya 0 give kui_len 9.25. Otherwise the whole length
                ' hangs below Jobu_Dw, and a nonzero HenkaPos is raised by the same slanted height
                ' so it stays measured from the Jobu_Dw point.
                If blgdata.KuiSun.KuiUme = 0 Then
                    kui_len(Koshu_NO) = KuiData2(KePos).KRow(Koshu_NO).Kui.length - dmy / Math.Cos(KuiData2(KePos).KRow(Koshu_NO).Kui.Keisya * PI / 180)
                    Khyou_len(Koshu_NO) = KuiData2(KePos).KRow(Koshu_NO).Kui.HenkaPos
                Else
                    kui_len(Koshu_NO) = KuiData2(KePos).KRow(Koshu_NO).Kui.length
                    Khyou_len(Koshu_NO) = KuiData2(KePos).KRow(Koshu_NO).Kui.HenkaPos
                    If Khyou_len(Koshu_NO) <> 0 Then
                        Khyou_len(Koshu_NO) = Khyou_len(Koshu_NO) + dmy / Math.Cos(KuiData2(KePos).KRow(Koshu_NO).Kui.Keisya * PI / 180)
                    End If
                End If
                ' kui_tten is the slanted distance from the Jobu_Dw point up to the head.
                kui_tten(Koshu_NO) = dmy / Math.Cos(KuiData2(KePos).KRow(Koshu_NO).Kui.Keisya * PI / 180)
                ' Half-width of the pile outline, Kuikei / 1000 / 2; for example, 600 gives 0.3.
                kui_kk(Koshu_NO) = KuiData2(KePos).KRow(Koshu_NO).Kui.Kuikei / 1000 / 2
                '/' 杭の傾き
                deg1(Koshu_NO) = 270 + KuiData2(KePos).KRow(Koshu_NO).Kui.Keisya
                ' 270 degrees points straight down (cos 0, sin -1), so Keisya tilts the pile away
                ' from vertical. The angle is kept in radians.
                deg1(Koshu_NO) = deg1(Koshu_NO) * PI / 180
                ' Bk1 picks which tip-end corner the KuiCut step levels to. In this view a
                ' negative Keisya gives 0; the other view reverses the mapping.
                If KuiData2(KePos).KRow(Koshu_NO).Kui.Keisya < 0.0 Then
                    Bk1(Koshu_NO) = 0
                Else
                    Bk1(Koshu_NO) = 1
                End If
            Next

        Else

            For Koshu_NO = 1 To kui_ytp
                '/' 杭の上端部のＹ座標
                If blgdata.Kihon.S_Syurui = 1 Then
                    dmy = (blgdata.Kihon.Jobu_Up + blgdata.Kihon.Jobu_Dw) / 2
                    dmy = dmy - blgdata.Kihon.Jobu_Dw
                Else
                    dmy = blgdata.Kihon.Jobu_Up - blgdata.Jobuko.PC.HosoAtsu - (blgdata.Jobuko.PC.Ukehari.a(6) + (blgdata.Jobuko.PC.Ukehari.a(5) - blgdata.Jobuko.PC.Ukehari.a(0)) / 2)
                    dmy = dmy - blgdata.Kihon.Jobu_Dw
                End If

                kui_x_line(Koshu_NO) = T_Pos(Koshu_NO)
                If blgdata.KuiSun.KuiUme = 0 Then
                    kui_len(Koshu_NO) = KuiData2(Koshu_NO).KRow(KePos).Kui.length - dmy / Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                    Khyou_len(Koshu_NO) = KuiData2(Koshu_NO).KRow(KePos).Kui.HenkaPos
                Else
                    kui_len(Koshu_NO) = KuiData2(Koshu_NO).KRow(KePos).Kui.length
                    Khyou_len(Koshu_NO) = KuiData2(Koshu_NO).KRow(KePos).Kui.HenkaPos
                    If Khyou_len(Koshu_NO) <> 0 Then
                        Khyou_len(Koshu_NO) = Khyou_len(Koshu_NO) + dmy / Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                    End If
                End If
                kui_tten(Koshu_NO) = dmy / Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                kui_kk(Koshu_NO) = KuiData2(Koshu_NO).KRow(KePos).Kui.Kuikei / 1000 / 2
                '/' 杭の傾き

                deg1(Koshu_NO) = 270 + KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya
                deg1(Koshu_NO) = deg1(Koshu_NO) * PI / 180

                ' In this branch Gr_hori is always 1, so every pile is drawn vertical here.
                ' Lengths are scaled by cos(Keisya) to their vertical projections and the angle is
                ' fixed at 270 degrees, while Bk1 below still follows the sign of Keisya.
                If Gr_hori = 1 Then
                    '横から見た場合（杭傾斜を補正する）()
                    Khyou_len(Koshu_NO) = Khyou_len(Koshu_NO) * Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                    kui_len(Koshu_NO) = kui_len(Koshu_NO) * Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                    kui_tten(Koshu_NO) = kui_tten(Koshu_NO) * Math.Cos(KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya * PI / 180)
                    deg1(Koshu_NO) = 270
                    deg1(Koshu_NO) = deg1(Koshu_NO) * PI / 180
                End If

                If KuiData2(Koshu_NO).KRow(KePos).Kui.Keisya < 0.0 Then
                    Bk1(Koshu_NO) = 1
                Else
                    Bk1(Koshu_NO) = 0
                End If
            Next
        End If

        ' Horizontal reference line from x = -100 to x = 100 at the member bottom level, Jobu_Up -
        ' a(5) - a(6) - HosoAtsu. funCal_ktn receives these endpoints when cutting the pile
        ' outline at that level.
        x3 = -100
        x4 = 100
        y3 = blgdata.Kihon.Jobu_Up _
             - blgdata.Jobuko.PC.Ukehari.a(5) _
             - blgdata.Jobuko.PC.Ukehari.a(6) _
             - blgdata.Jobuko.PC.HosoAtsu
        y4 = blgdata.Kihon.Jobu_Up _
             - blgdata.Jobuko.PC.Ukehari.a(5) _
             - blgdata.Jobuko.PC.Ukehari.a(6) _
             - blgdata.Jobuko.PC.HosoAtsu
        ' Second cutting level, F_Suishin, used for the lower ends of the SW 2 lines.
        wd1 = blgdata.Kihon.F_Suishin
        dmy = 0

        ' Each pile reserves 12 points from Kzh.np, or 15 with a HenkaPos mark. +0 is the axis
        ' point at Jobu_Dw, +1 the tip and +2 the head. +3/+4 and +5/+6 are the ±kui_kk points
        ' from funCal_vrt at the tip and head ends. +7/+8 are the edges at level y3, and
        ' +9/+10/+11 are the axis and edges at level wd1.
        For Koshu_NO = 1 To kui_ytp

            ' X is shifted back along the axis so the head (+2) lands on kui_x_line. The head
            ' height works out to Jobu_Dw + kui_tten * sin(deg1 - PI), which equals Jobu_Dw + dmy
            ' because sin(90 + Keisya) = cos(Keisya).
            Kzh.X(Kzh.np) = kui_x_line(Koshu_NO) - kui_tten(Koshu_NO) * Math.Cos(deg1(Koshu_NO) - PI)
            Kzh.Y(Kzh.np) = blgdata.Kihon.Jobu_Dw

            Kzh.X(Kzh.np + 1) = Kzh.X(Kzh.np) + kui_len(Koshu_NO) * Math.Cos(deg1(Koshu_NO))
            Kzh.Y(Kzh.np + 1) = Kzh.Y(Kzh.np) + kui_len(Koshu_NO) * Math.Sin(deg1(Koshu_NO))
            Kzh.X(Kzh.np + 2) = Kzh.X(Kzh.np) + kui_tten(Koshu_NO) * Math.Cos(deg1(Koshu_NO) - PI)
            Kzh.Y(Kzh.np + 2) = Kzh.Y(Kzh.np) + kui_tten(Koshu_NO) * Math.Sin(deg1(Koshu_NO) - PI)

            ' Axis from head to tip, dash-dot, in SW 1 so it disappears when Mk_Pir_Disp is asked
            ' for SW = 1.
            Kln.ps(N) = Kzh.np + 2
            Kln.pe(N) = Kzh.np + 1
            Kln.tp(N) = 3
            Kln.SW(N) = 1
            N = N + 1

            ' Tip index saved for the soil routines; kzh_np(k) - 1 is this pile's Jobu_Dw axis
            ' point.
            kzh_np(Koshu_NO) = Kzh.np + 1

            dmy = funCal_vrt(Kzh.X(Kzh.np + 1), Kzh.Y(Kzh.np + 1), Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), kui_kk(Koshu_NO), Kzh.X(Kzh.np + 3), Kzh.Y(Kzh.np + 3))
            dmy = funCal_vrt(Kzh.X(Kzh.np + 1), Kzh.Y(Kzh.np + 1), Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), -kui_kk(Koshu_NO), Kzh.X(Kzh.np + 4), Kzh.Y(Kzh.np + 4))
            dmy = funCal_vrt(Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), Kzh.X(Kzh.np + 1), Kzh.Y(Kzh.np + 1), -kui_kk(Koshu_NO), Kzh.X(Kzh.np + 5), Kzh.Y(Kzh.np + 5))
            dmy = funCal_vrt(Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), Kzh.X(Kzh.np + 1), Kzh.Y(Kzh.np + 1), kui_kk(Koshu_NO), Kzh.X(Kzh.np + 6), Kzh.Y(Kzh.np + 6))

            dmy = funCal_ktn(x3, y3, x4, y4, Kzh.X(Kzh.np + 3), Kzh.Y(Kzh.np + 3), Kzh.X(Kzh.np + 5), Kzh.Y(Kzh.np + 5), Kzh.X(Kzh.np + 7), Kzh.Y(Kzh.np + 7))
            dmy = funCal_ktn(x3, y3, x4, y4, Kzh.X(Kzh.np + 4), Kzh.Y(Kzh.np + 4), Kzh.X(Kzh.np + 6), Kzh.Y(Kzh.np + 6), Kzh.X(Kzh.np + 8), Kzh.Y(Kzh.np + 8))

            ' The axis and both cut edges are cut again at F_Suishin, giving +9, +10 and +11 as
            ' the lower ends of the SW 2 lines from +2, +7 and +8.
            dmy = funCal_ktn(x3, wd1, x4, wd1, Kzh.X(Kzh.np), Kzh.Y(Kzh.np), Kzh.X(Kzh.np + 1), Kzh.Y(Kzh.np + 1), Kzh.X(Kzh.np + 9), Kzh.Y(Kzh.np + 9))
            dmy = funCal_ktn(x3, wd1, x4, wd1, Kzh.X(Kzh.np + 7), Kzh.Y(Kzh.np + 7), Kzh.X(Kzh.np + 5), Kzh.Y(Kzh.np + 5), Kzh.X(Kzh.np + 10), Kzh.Y(Kzh.np + 10))
            dmy = funCal_ktn(x3, wd1, x4, wd1, Kzh.X(Kzh.np + 8), Kzh.Y(Kzh.np + 8), Kzh.X(Kzh.np + 6), Kzh.Y(Kzh.np + 6), Kzh.X(Kzh.np + 11), Kzh.Y(Kzh.np + 11))

            Kln.ps(N) = Kzh.np + 7
            Kln.pe(N) = Kzh.np + 3
            Kln.tp(N) = 2
            Kln.SW(N) = 0
            N = N + 1
            Kln.ps(N) = Kzh.np + 3
            Kln.pe(N) = Kzh.np + 4
            Kln.tp(N) = 2
            Kln.SW(N) = 0
            N = N + 1
            Kln.ps(N) = Kzh.np + 4
            Kln.pe(N) = Kzh.np + 8
            Kln.tp(N) = 2
            Kln.SW(N) = 0
            N = N + 1

            '' 梁下で短くカットする場合
            If blgdata.KuiSun.KuiCut = 1 Then

                ' With KuiCut = 1, the head (+2) and one tip-end corner are moved onto the
                ' horizontal through the other tip-end corner, with Bk1 choosing which. Because
                ' Kln holds indexes, the dotted segments already added through +3 or +4 follow the
                ' moved point.
                If Bk1(Koshu_NO) = 0 Then

                    ' 最後のＸ座標を求める(X軸成分の杭の長さ）
                    dmy = funCal_ktn(-100.0#, Kzh.Y(Kzh.np + 4), 100.0#, Kzh.Y(Kzh.np + 4), Kzh.X(Kzh.np + 0), Kzh.Y(Kzh.np + 0), Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), kzh_x1, kzh_y1)
                    Kzh.X(Kzh.np + 2) = kzh_x1
                    Kzh.Y(Kzh.np + 2) = kzh_y1
                    ' 杭のX座標を求める(X軸成分の杭の長さ）
                    dmy = funCal_ktn(-100.0#, Kzh.Y(Kzh.np + 4), 100.0#, Kzh.Y(Kzh.np + 4), Kzh.X(Kzh.np + 3), Kzh.Y(Kzh.np + 3), Kzh.X(Kzh.np + 7), Kzh.Y(Kzh.np + 7), kzh_x1, kzh_y1)
                    Kzh.X(Kzh.np + 3) = kzh_x1
                    Kzh.Y(Kzh.np + 3) = kzh_y1
                Else
                    ' 最後のＸ座標を求める(X軸成分の杭の長さ）
                    dmy = funCal_ktn(-100.0#, Kzh.Y(Kzh.np + 3), 100.0#, Kzh.Y(Kzh.np + 3), Kzh.X(Kzh.np + 0), Kzh.Y(Kzh.np + 0), Kzh.X(Kzh.np + 2), Kzh.Y(Kzh.np + 2), kzh_x1, kzh_y1)
                    Kzh.X(Kzh.np + 2) = kzh_x1
                    Kzh.Y(Kzh.np + 2) = kzh_y1
                    ' 杭のX座標を求める(X軸成分の杭の長さ）
                    dmy = funCal_ktn(-100.0#, Kzh.Y(Kzh.np + 3), 100.0#, Kzh.Y(Kzh.np + 3), Kzh.X(Kzh.np + 4), Kzh.Y(Kzh.np + 4), Kzh.X(Kzh.np + 8), Kzh.Y(Kzh.np + 8), kzh_x1, kzh_y1)
                    Kzh.X(Kzh.np + 4) = kzh_x1
                    Kzh.Y(Kzh.np + 4) = kzh_y1
                End If
            End If

            ' Outline from the member-bottom cut to the head end, drawn solid but tagged SW 1, so
            ' the SW = 1 view hides it.
            Kln.ps(N) = Kzh.np + 7
            Kln.pe(N) = Kzh.np + 5
            Kln.tp(N) = 0
            Kln.SW(N) = 1
            N = N + 1
            Kln.ps(N) = Kzh.np + 5
            Kln.pe(N) = Kzh.np + 6
            Kln.tp(N) = 0
            Kln.SW(N) = 1
            N = N + 1
            Kln.ps(N) = Kzh.np + 6
            Kln.pe(N) = Kzh.np + 8
            Kln.tp(N) = 0
            Kln.SW(N) = 1
            N = N + 1

            ' SW 2 lines reaching down to the F_Suishin level; Mk_Pir_Disp hides them when called
            ' with SW = 0.
            Kln.ps(N) = Kzh.np + 2
            Kln.pe(N) = Kzh.np + 9
            Kln.tp(N) = 3
            Kln.SW(N) = 2
            N = N + 1
            Kln.ps(N) = Kzh.np + 7
            Kln.pe(N) = Kzh.np + 10
            Kln.tp(N) = 0
            Kln.SW(N) = 2
            N = N + 1
            Kln.ps(N) = Kzh.np + 8
            Kln.pe(N) = Kzh.np + 11
            Kln.tp(N) = 0
            Kln.SW(N) = 2
            N = N + 1

            ' A positive HenkaPos adds a cross mark on the axis at distance Khyou_len - kui_tten
            ' from the Jobu_Dw point. Its segment has SW 3, so it stays out of the bounds, and
            ' Mk_Pir_Disp labels it with the Y of +12, the point just before its start +13.
            If Khyou_len(Koshu_NO) > 0 Then
                Kzh.X(Kzh.np + 12) = Kzh.X(Kzh.np) + (Khyou_len(Koshu_NO) - kui_tten(Koshu_NO)) * Math.Cos(deg1(Koshu_NO))
                Kzh.Y(Kzh.np + 12) = Kzh.Y(Kzh.np) + (Khyou_len(Koshu_NO) - kui_tten(Koshu_NO)) * Math.Sin(deg1(Koshu_NO))

                dmy = funCal_vrt(Kzh.X(Kzh.np), Kzh.Y(Kzh.np), Kzh.X(Kzh.np + 12), Kzh.Y(Kzh.np + 12), -kui_kk(Koshu_NO), Kzh.X(Kzh.np + 13), Kzh.Y(Kzh.np + 13))
                dmy = funCal_vrt(Kzh.X(Kzh.np), Kzh.Y(Kzh.np), Kzh.X(Kzh.np + 12), Kzh.Y(Kzh.np + 12), kui_kk(Koshu_NO), Kzh.X(Kzh.np + 14), Kzh.Y(Kzh.np + 14))

                Kln.ps(N) = Kzh.np + 13
                Kln.pe(N) = Kzh.np + 14
                Kln.tp(N) = 0
                Kln.SW(N) = 3
                N = N + 1

                ' Advance the cursor past the points this pile used so the next pile starts at a
                ' free slot.
                Kzh.np = Kzh.np + 15
            Else
                Kzh.np = Kzh.np + 12
            End If

        Next

        ' N already points one past the last pile segment written, so it is the segment count.
        Kln.nl = N

    End Sub

    ''' <summary>
    ''' Scans both end points of every live segment for the world bounding box, always skipping SW 3
    ''' marks and skipping SW 1 segments when SW = 1. It then pads each axis by 1 unit per side when
    ''' the range is under 10, or by 10 percent otherwise. For example, x from 0 to 20 becomes -2 to
    ''' 22, and x from 3 to 5 becomes 2 to 6.
    ''' </summary>
    Public Sub MK_PCJ_MIN_MAX(ByVal SW As Integer)

        Dim i As Integer
        Dim i_x, i_y, a_x, a_y As Double

        '計算に必要な X,Y軸の最小値、最大値を算出する
        x_min = 999.9
        ' ±999.9 act as markers for "nothing seen". Coordinates beyond that range never become
        ' bounds, and an axis with no accepted point falls back to defaults.
        x_max = -999.9
        y_min = 999.9
        y_max = -999.9

        '最小値、最大値を求める
        For i = 0 To Kln.nl - 1
            If Kln.SW(i) <> 3 Then
                If SW = 1 And Kln.SW(i) = 1 Then

                Else
                    If Kzh.X(Kln.ps(i)) < x_min Then x_min = Kzh.X(Kln.ps(i))
                    If Kzh.X(Kln.ps(i)) > x_max Then x_max = Kzh.X(Kln.ps(i))
                    If Kzh.Y(Kln.ps(i)) < y_min Then y_min = Kzh.Y(Kln.ps(i))
                    If Kzh.Y(Kln.ps(i)) > y_max Then y_max = Kzh.Y(Kln.ps(i))

                    If Kzh.X(Kln.pe(i)) < x_min Then x_min = Kzh.X(Kln.pe(i))
                    If Kzh.X(Kln.pe(i)) > x_max Then x_max = Kzh.X(Kln.pe(i))
                    If Kzh.Y(Kln.pe(i)) < y_min Then y_min = Kzh.Y(Kln.pe(i))
                    If Kzh.Y(Kln.pe(i)) > y_max Then y_max = Kzh.Y(Kln.pe(i))
                End If

            End If
        Next

        '------------------------
        If x_min = 999.9 Then x_min = 0
        ' An empty axis gets 0..10. That range is not under 10 wide, so the padding below turns it
        ' into -1..11.
        If x_max = -999.9 Then x_max = 10
        If y_min = 999.9 Then y_min = 0
        If y_max = -999.9 Then y_max = 10

        If x_max - x_min < 10.0 Then
            i_x = x_max + (1.0)
            a_x = x_min - (1.0)
        Else
            i_x = x_max + (x_max - x_min) * 0.1
            a_x = x_min - (x_max - x_min) * 0.1
        End If

        If y_max - y_min < 10.0 Then
            i_y = y_max + (1.0)
            a_y = y_min - (1.0)
        Else
            i_y = y_max + (y_max - y_min) * 0.1
            a_y = y_min - (y_max - y_min) * 0.1
        End If

        x_min = a_x
        y_min = a_y
        x_max = i_x
        y_max = i_y

    End Sub

    ''' <summary>
    ''' Picks the pixels-per-unit that fits both ranges, the smaller of width/xx and height/yy. It
    ''' then widens the other range about its centre so the window matches the picture's aspect. For
    ''' example, 400 by 200 pixels with a 20 by 20 window give ratios 20 and 10, so z_scl = 10, x
    ''' becomes centre ± 20 and y stays centre ± 10.
    ''' </summary>
    Public Sub Mk_Pir_Scl()

        Dim xx, yy As Double
        Dim xc As Integer = CInt(zx_max - zx_min)
        Dim yc As Integer = CInt(zy_max - zy_min)

        xx = CDbl(x_max - x_min)
        yy = CDbl(y_max - y_min)

        ' Both ranges must be nonzero; the padding in MK_PCJ_MIN_MAX and Big_Disp, and the
        ' enlargement in Small_Disp, keep them positive.
        If xc / xx < yc / yy Then
            z_scl = xc / xx
        Else
            z_scl = yc / yy
        End If

        Dim x_center, y_center As Double

        x_center = (x_min + x_max) / 2
        y_center = (y_min + y_max) / 2

        x_min = x_center - (xc / z_scl) / 2
        y_min = y_center - (yc / z_scl) / 2
        x_max = x_center + (xc / z_scl) / 2
        y_max = y_center + (yc / z_scl) / 2

    End Sub

    ''' <summary>
    ''' Paints the Kln segments through the current window onto Pic_bm, then the water line, the
    ''' soil-layer boundaries with their labels, the ground reference mark and the pile tip
    ''' elevations. SW = 0 hides SW 2 segments and SW = 1 hides SW 1 segments. It relies on KePos
    ''' and kzh_np from the last MK_Pir_xy call.
    ''' </summary>
    Public Sub Mk_Pir_Disp(ByVal SW As Integer, ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As System.Windows.Forms.PictureBox)

        ' With no segments the picture is left untouched, including its background.
        If Kln.nl <= 0 Then Exit Sub

        Dim jx, jy, ix, iy As Double
        Dim wk As Integer
        Dim i_x, i_y, i_x2, i_y2 As Integer
        Dim Sta, i, WA As Integer
        Dim Pir_XP() As Double
        Dim Pir_YP() As Double
        Dim Gr_hori As Integer  '' 0:横 1:縦
        Dim Str_Dm, Str_Gij As String
        Dim zs As Single
        Dim FontJ As Object
        Dim Pen1, Pen2 As System.Drawing.Pen
        Dim hosoax, dmY As Integer

        ReDim Pir_XP(2)
        ReDim Pir_YP(2)

        ''-------------------
        ' ペンの生成
        Pen1 = New System.Drawing.Pen(System.Drawing.Color.White, 1)   '' 白ペン
        Pen2 = New System.Drawing.Pen(System.Drawing.Color.White, 1)   '' 白ペン
        Pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Pen2.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot

        ' zs is the pixel offset used for every label placed next to a point.
        zs = 12

        If My.Forms.frmMain.Op_gm0700.Checked = True Then     ''' 横
            Gr_hori = 0
        Else
            Gr_hori = 1
        End If

        FontJ = New System.Drawing.Font("ＭＳ ゴシック", 9)

        ' Clearing first means each call repaints the whole picture from the tables.
        Pic_bm.Clear(System.Drawing.Color.Black)

        For Sta = 0 To Kln.nl - 1
            If SW = 0 And Kln.SW(Sta) = 2 Then
            Else
                If SW = 1 And Kln.SW(Sta) = 1 Then
                Else

                    jx = Kzh.X(Kln.ps(Sta))
                    jy = Kzh.Y(Kln.ps(Sta))
                    ix = Kzh.X(Kln.pe(Sta))
                    iy = Kzh.Y(Kln.pe(Sta))

                    ' Only segments for which funCal_lsoto returns 0 against the current window
                    ' are drawn.
                    hosoax = funCal_lsoto(jx, jy, ix, iy, x_min, y_min, x_max, y_max)

                    If hosoax = 0 Then
                        ' World to pixel: x measured from x_min and y flipped from y_max, both
                        ' times z_scl. Int rounds down before the Integer assignment.
                        i_x = (Int((jx - x_min) * z_scl))
                        i_y = (Int((y_max - jy) * z_scl))
                        i_x2 = (Int((ix - x_min) * z_scl))
                        i_y2 = (Int((y_max - iy) * z_scl))

                        If Kln.tp(Sta) = 0 Then
                            Pic_bm.DrawLine(System.Drawing.Pens.White, i_x, i_y, i_x2, i_y2)
                        ElseIf Kln.tp(Sta) = 2 Then
                            ' 点線用のPen.を設定
                            Pic_bm.DrawLine(Pen1, i_x, i_y, i_x2, i_y2)
                        ElseIf Kln.tp(Sta) = 3 Then
                            ' 点線用のPen.を設定
                            Pic_bm.DrawLine(Pen2, i_x, i_y, i_x2, i_y2)
                        End If

                        ' SW 3 segments are the HenkaPos marks. Their start is pile point +13, so
                        ' ps - 1 is axis point +12, whose elevation is printed.
                        If Kln.SW(Sta) = 3 Then
                            Str_Gij = Format(Kzh.Y(Kln.ps(Sta) - 1), "0.000")
                            Pic_bm.DrawString(Str_Gij, FontJ, System.Drawing.Brushes.White, i_x2 + zs / 2, i_y2 - zs / 2)
                        End If
                    End If

                End If
            End If
        Next

        '水勾配線を書く
        If Gr_hori = 0 Then
            ' In view 0 the line runs from the left edge at F_Suishin to KobaiPos(0), slopes to
            ' KobaiPos(1) at the mean of F_Suishin and B_Suishin, and continues to the right edge.
            ' View 1 draws one full-width line at the first layer elevation of column 1.
            jx = blgdata.Kihon.KobaiPos(0)
            jy = blgdata.Kihon.F_Suishin

            ix = blgdata.Kihon.KobaiPos(1)
            iy = (blgdata.Kihon.F_Suishin + blgdata.Kihon.B_Suishin) / 2
            i_x = (Int((jx - x_min) * z_scl))
            i_y = (Int((y_max - jy) * z_scl))
            i_x2 = (Int((ix - x_min) * z_scl))
            i_y2 = (Int((y_max - iy) * z_scl))

            Pic_bm.DrawLine(System.Drawing.Pens.White, 2, i_y, i_x, i_y)
            Pic_bm.DrawLine(System.Drawing.Pens.White, i_x, i_y, i_x2, i_y2)
            Pic_bm.DrawLine(System.Drawing.Pens.White, i_x2, i_y2, zx_max - 2, i_y2)
        Else
            jy = KuiData2(1).KRow(KePos).Doso.Hyoko(1)
            i_y = (Int((y_max - jy) * z_scl))
            Pic_bm.DrawLine(System.Drawing.Pens.White, 2, i_y, zx_max - 2, i_y)
        End If

        i = 1

        ' For each pile column and layer i, Pir_XP(0..2) hold the x where elevation jy (or iy for
        ' the next column) meets the previous, current and next pile axis. A Pir_YP of -999 marks
        ' a value that is already in pixels (8 at the left, zx_max - 8 at the right) rather than
        ' world x.
        If Gr_hori = 0 Then
            Call Draw_Doso_Line(blgdata.Kihon.KuiCount(1), KePos, Gr_hori, Pic_bm)

            For Sta = 1 To blgdata.Kihon.KuiCount(1)
                For i = 1 To KuiData2(KePos).KRow(Sta).Doso.Np
                    jy = KuiData2(KePos).KRow(Sta).Doso.Hyoko(i)
                    If Sta < blgdata.Kihon.KuiCount(1) Then
                        iy = KuiData2(KePos).KRow(Sta + 1).Doso.Hyoko(i)
                    Else
                        iy = jy
                    End If

                    If Sta = 1 Then
                        Pir_XP(0) = 8
                        Pir_YP(0) = -999
                    Else
                        ' When funCal_ktn reports -1, 2 or 3, the axis point at Jobu_Dw is used
                        ' instead of its result. The other view's loop accepts only -1 and 3 at
                        ' this step.
                        wk = funCal_ktn(-100.0#, jy, 100.0#, jy, Kzh.X(kzh_np(Sta - 1) - 1), Kzh.Y(kzh_np(Sta - 1) - 1), Kzh.X(kzh_np(Sta - 1)), Kzh.Y(kzh_np(Sta - 1)), Pir_XP(0), Pir_YP(0))
                        If wk = -1 Or wk = 2 Or wk = 3 Then
                            Pir_XP(0) = Kzh.X(kzh_np(Sta - 1) - 1)
                            Pir_YP(0) = jy
                        End If
                    End If

                    wk = funCal_ktn(-100.0#, jy, 100.0#, jy, Kzh.X(kzh_np(Sta) - 1), Kzh.Y(kzh_np(Sta) - 1), Kzh.X(kzh_np(Sta)), Kzh.Y(kzh_np(Sta)), Pir_XP(1), Pir_YP(1))
                    If wk = -1 Or wk = 2 Or wk = 3 Then
                        Pir_XP(1) = Kzh.X(kzh_np(Sta) - 1)
                    End If

                    If Sta = blgdata.Kihon.KuiCount(1) Then
                        Pir_XP(2) = zx_max - 8
                        Pir_YP(2) = -999
                    Else
                        wk = funCal_ktn(-100.0#, iy, 100.0#, iy, Kzh.X(kzh_np(Sta + 1) - 1), Kzh.Y(kzh_np(Sta + 1) - 1), Kzh.X(kzh_np(Sta + 1)), Kzh.Y(kzh_np(Sta + 1)), Pir_XP(2), Pir_YP(2))
                        If wk = -1 Or wk = 3 Then
                            Pir_XP(2) = Kzh.X(kzh_np(Sta + 1) - 1)
                            Pir_YP(2) = iy
                        End If
                    End If

                    jx = Pir_XP(1)
                    ix = Pir_XP(2)
                    i_x = (Int((jx - x_min) * z_scl))
                    i_y = (Int((y_max - jy) * z_scl))
                    If Pir_YP(2) = -999 Then
                        i_x2 = CInt(Pir_XP(2))
                    Else
                        i_x2 = (Int((ix - x_min) * z_scl))
                    End If
                    i_y2 = (Int((y_max - iy) * z_scl))

                    ' i_x2 becomes where the strength text starts: the midpoint between this
                    ' column and the next, or the right-edge pixel for the last column.
                    jx = (Pir_XP(0) + Pir_XP(1)) / 2
                    ix = (Pir_XP(1) + Pir_XP(2)) / 2
                    If Pir_YP(0) = -999 Then
                        i_x = CInt(Pir_XP(0))
                    Else
                        i_x = (Int((jx - x_min) * z_scl))
                    End If
                    i_y = (Int((y_max - jy) * z_scl))
                    If Pir_YP(2) = -999 Then
                        i_x2 = CInt(Pir_XP(2))
                    Else
                        i_x2 = (Int((ix - x_min) * z_scl))
                    End If
                    i_y2 = (Int((y_max - iy) * z_scl))

                    ' Non-negative elevations are formatted with "+0.000" rather than "0.000".
                    If jy < 0.0 Then
                        Str_Dm = CStr(StrTool.ValToStr(jy, "0.000", 7))
                    Else
                        Str_Dm = CStr(StrTool.ValToStr(jy, "+0.000", 7))
                    End If

                    i_x = (Int((Pir_XP(1) - x_min) * z_scl))
                    Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, i_x + zs, i_y - zs)

                    ' Strength text goes halfway, in pixels, between this layer's boundary and the
                    ' next one, or 10 pixels below the boundary for the last layer.
                    If i < KuiData2(KePos).KRow(Sta).Doso.Np Then
                        i_y2 = (Int((y_max - KuiData2(KePos).KRow(Sta).Doso.Hyoko(i + 1)) * z_scl))
                        dmY = CInt(i_y / 2 + i_y2 / 2)
                    Else
                        dmY = i_y + 10
                    End If

                    ' Text choice: C0 near zero gives only N; SekoHoHo = 2 with a nonzero N0 gives
                    ' both C and N; otherwise only C is shown. A nonzero kz appends "+kzZ"; for
                    ' example, C0 12.5 and kz 1.2 give C=12.50+1.20Z.
                    If Math.Abs(KuiData2(KePos).KRow(Sta).Doso.C0(i)) < 0.0001 Then
                        Str_Dm = "N=" & Format(KuiData2(KePos).KRow(Sta).Doso.N0(i), "0")
                    ElseIf blgdata.SekoHoHo = 2 And KuiData2(KePos).KRow(Sta).Doso.N0(i) <> 0.0 Then
                        If Math.Abs(KuiData2(KePos).KRow(Sta).Doso.kz(i)) < 0.0001 Then
                            Str_Dm = "C=" & Format(KuiData2(KePos).KRow(Sta).Doso.C0(i), "0.00") & " , N=" & Format(KuiData2(KePos).KRow(Sta).Doso.N0(i), "0")
                        Else
                            Str_Dm = "C=" & Format(KuiData2(KePos).KRow(Sta).Doso.C0(i), "0.00") & "+" & Format(KuiData2(KePos).KRow(Sta).Doso.kz(i), "0.00") & "Z , N=" & Format(KuiData2(KePos).KRow(Sta).Doso.N0(i), "0")
                        End If
                    ElseIf Math.Abs(KuiData2(KePos).KRow(Sta).Doso.kz(i)) < 0.0001 Then
                        Str_Dm = "C=" & Format(KuiData2(KePos).KRow(Sta).Doso.C0(i), "0.00")
                    Else
                        Str_Dm = "C=" & Format(KuiData2(KePos).KRow(Sta).Doso.C0(i), "0.00") & "+" & Format(KuiData2(KePos).KRow(Sta).Doso.kz(i), "0.00") & "Z"
                    End If

                    ' For the last column the text is centred between the pile tip pixel and the
                    ' right edge.
                    If Pir_YP(2) = -999 Then
                        Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.LightGreen, CSng(Int((Kzh.X(kzh_np(Sta)) - x_min) * z_scl) / 2 + (zx_max - 2) / 2), dmY - zs / 2)
                    Else
                        Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.LightGreen, CSng(i_x2), dmY - zs / 2)
                    End If
                Next
            Next
        Else
            Call Draw_Doso_Line(blgdata.Kihon.KuiCount(0), KePos, Gr_hori, Pic_bm)

            For Sta = 1 To blgdata.Kihon.KuiCount(0)
                For i = 1 To KuiData2(Sta).KRow(KePos).Doso.Np
                    jy = KuiData2(Sta).KRow(KePos).Doso.Hyoko(i)
                    If Sta < blgdata.Kihon.KuiCount(0) Then
                        iy = KuiData2(Sta + 1).KRow(KePos).Doso.Hyoko(i)
                    Else
                        iy = jy
                    End If

                    If Sta = 1 Then
                        Pir_XP(0) = 8
                        Pir_YP(0) = -999
                    Else
                        wk = funCal_ktn(-100.0#, jy, 100.0#, jy, Kzh.X(kzh_np(Sta - 1) - 1), Kzh.Y(kzh_np(Sta - 1) - 1), Kzh.X(kzh_np(Sta - 1)), Kzh.Y(kzh_np(Sta - 1)), Pir_XP(0), Pir_YP(0))
                        If wk = -1 Or wk = 3 Then
                            Pir_XP(0) = Kzh.X(kzh_np(Sta - 1) - 1)
                            Pir_YP(0) = jy
                        End If
                    End If

                    wk = funCal_ktn(-100.0#, jy, 100.0#, jy, Kzh.X(kzh_np(Sta) - 1), Kzh.Y(kzh_np(Sta) - 1), Kzh.X(kzh_np(Sta)), Kzh.Y(kzh_np(Sta)), Pir_XP(1), Pir_YP(1))
                    If wk = -1 Or wk = 3 Then
                        Pir_XP(1) = Kzh.X(kzh_np(Sta) - 1)
                    End If

                    If Sta = blgdata.Kihon.KuiCount(0) Then
                        Pir_XP(2) = zx_max - 8
                        Pir_YP(2) = -999
                    Else
                        wk = funCal_ktn(-100.0#, iy, 100.0#, iy, Kzh.X(kzh_np(Sta + 1) - 1), Kzh.Y(kzh_np(Sta + 1) - 1), Kzh.X(kzh_np(Sta + 1)), Kzh.Y(kzh_np(Sta + 1)), Pir_XP(2), Pir_YP(2))
                        If wk = -1 Or wk = 3 Then
                            Pir_XP(2) = Kzh.X(kzh_np(Sta + 1) - 1)
                            Pir_YP(2) = iy
                        End If
                    End If

                    jx = Pir_XP(1)
                    ix = Pir_XP(2)
                    i_x = (Int((jx - x_min) * z_scl))
                    i_y = (Int((y_max - jy) * z_scl))
                    If Pir_YP(2) = -999 Then
                        i_x2 = CInt(Pir_XP(2))
                    Else
                        i_x2 = (Int((ix - x_min) * z_scl))
                    End If
                    i_y2 = (Int((y_max - iy) * z_scl))

                    jx = (Pir_XP(0) + Pir_XP(1)) / 2
                    ix = (Pir_XP(1) + Pir_XP(2)) / 2
                    If Pir_YP(0) = -999 Then
                        i_x = CInt(Pir_XP(0))
                    Else
                        i_x = (Int((jx - x_min) * z_scl))
                    End If
                    i_y = (Int((y_max - jy) * z_scl))
                    If Pir_YP(2) = -999 Then
                        i_x2 = CInt(Pir_XP(2))
                    Else
                        i_x2 = (Int((ix - x_min) * z_scl))
                    End If
                    i_y2 = (Int((y_max - iy) * z_scl))

                    If jy < 0.0 Then
                        Str_Dm = CStr(StrTool.ValToStr(jy, "0.000", 7))
                    Else
                        Str_Dm = CStr(StrTool.ValToStr(jy, "+0.000", 7))
                    End If

                    i_x = (Int((Pir_XP(1) - x_min) * z_scl))
                    Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, i_x + zs, i_y - zs)

                    If i < KuiData2(Sta).KRow(KePos).Doso.Np Then
                        i_y2 = (Int((y_max - KuiData2(Sta).KRow(KePos).Doso.Hyoko(i + 1)) * z_scl))
                        dmY = CInt(i_y / 2 + i_y2 / 2)
                    Else
                        dmY = i_y + 10
                    End If

                    If Math.Abs(KuiData2(Sta).KRow(KePos).Doso.C0(i)) < 0.0001 Then
                        Str_Dm = "N=" & Format(KuiData2(Sta).KRow(KePos).Doso.N0(i), "0")
                    ElseIf blgdata.SekoHoHo = 2 And KuiData2(Sta).KRow(KePos).Doso.N0(i) <> 0.0 Then
                        If Math.Abs(KuiData2(Sta).KRow(KePos).Doso.kz(i)) < 0.0001 Then
                            Str_Dm = "C=" & Format(KuiData2(Sta).KRow(KePos).Doso.C0(i), "0.00") & " , N=" & Format(KuiData2(Sta).KRow(KePos).Doso.N0(i), "0")
                        Else
                            Str_Dm = "C=" & Format(KuiData2(Sta).KRow(KePos).Doso.C0(i), "0.00") & "+" & Format(KuiData2(Sta).KRow(KePos).Doso.kz(i), "0.00") & "Z , N=" & Format(KuiData2(Sta).KRow(KePos).Doso.N0(i), "0")
                        End If
                    ElseIf Math.Abs(KuiData2(Sta).KRow(KePos).Doso.kz(i)) < 0.0001 Then
                        Str_Dm = "C=" & Format(KuiData2(Sta).KRow(KePos).Doso.C0(i), "0.00")
                    Else
                        Str_Dm = "C=" & Format(KuiData2(Sta).KRow(KePos).Doso.C0(i), "0.00") & "+" & Format(KuiData2(Sta).KRow(KePos).Doso.kz(i), "0.00") & "Z"
                    End If

                    If Pir_YP(2) = -999 Then
                        Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.LightGreen, CSng(Int((Kzh.X(kzh_np(Sta)) - x_min) * z_scl) / 2 + (zx_max - 8) / 2), dmY - zs / 2)
                    Else
                        Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.LightGreen, CSng(i_x2), dmY - zs / 2)
                    End If
                Next
            Next
        End If

        '------------ 地表面の基準ライン

        i_y = (Int((y_max - (blgdata.Kihon.Jobu_Up)) * z_scl))
        ' Ground tick at Jobu_Up: a line from x = 2 that is 9 * zs / 2 = 54 pixels long, with the
        ' elevation printed above it.
        Pic_bm.DrawLine(System.Drawing.Pens.White, CSng(2), CSng(i_y), CSng(2 + 9 * zs / 2), CSng(i_y))

        If blgdata.Kihon.Jobu_Up < 0.0 Then
            Str_Dm = CStr(StrTool.ValToStr(blgdata.Kihon.Jobu_Up, "0.000", 7))
        Else
            Str_Dm = CStr(StrTool.ValToStr(blgdata.Kihon.Jobu_Up, "+0.000", 7))
        End If

        Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, CSng(2 + zs / 2), CSng(i_y - zs))

        ' The water-line levels are printed only in view 0: F_Suishin at the left edge, and the
        ' mean level ending near zx_max - 8 by allowing zs / 2 pixels per character.
        If My.Forms.frmMain.Op_gm0700.Checked = True Then

            Str_Dm = CStr(StrTool.ValToStr(blgdata.Kihon.F_Suishin, "0.000", 7))
            jy = blgdata.Kihon.F_Suishin
            i_y = (Int((y_max - (jy)) * z_scl))
            Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, CSng(2 + zs / 2), CSng(i_y - zs))

            Str_Dm = CStr(StrTool.ValToStr((blgdata.Kihon.F_Suishin + blgdata.Kihon.B_Suishin) / 2, "0.000", 7))
            jy = (blgdata.Kihon.F_Suishin + blgdata.Kihon.B_Suishin) / 2
            i_y = (Int((y_max - (jy)) * z_scl))
            Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, CSng((zx_max - 8) - zs / 2 * Len(Str_Dm)), CSng(i_y - zs))

        End If

        '' 杭の標高座標値

        If Gr_hori = 0 Then
            WA = blgdata.Kihon.KuiCount(1)
        Else
            WA = blgdata.Kihon.KuiCount(0)
        End If

        ' Each pile's tip elevation is printed beside its tip point, using the kzh_np index saved
        ' by MK_Pir_xy.
        For Sta = 1 To WA

            jx = Kzh.X(kzh_np(Sta))
            jy = Kzh.Y(kzh_np(Sta))
            i_x = (Int((jx - x_min) * z_scl))
            i_y = (Int((y_max - (jy)) * z_scl))

            Str_Dm = Format(jy, "0.000")
            Pic_bm.DrawString(Str_Dm, FontJ, System.Drawing.Brushes.White, CSng(i_x + zs), CSng(i_y - zs / 2))

        Next

        ' The pens and font are created on every call, so they are released here.
        Pen1.Dispose()
        Pen2.Dispose()
        FontJ.Dispose()

    End Sub

    ''' <summary>
    ''' Draws dotted red lines joining the soil-layer boundaries of neighbouring pile columns 1..Nk,
    ''' treating layers with equal n, C0 and kz as the same layer. Pos picks the KuiData2 row (ho =
    ''' 0) or column (ho = 1). Each boundary is placed on its pile by funCal_ktn against the axis
    ''' kzh_np - 1 to kzh_np, so kzh_np must be current. Finally the boundaries of the outermost
    ''' columns are extended as horizontal lines off the right and left edges.
    ''' </summary>
    Public Sub Draw_Doso_Line(ByVal Nk As Integer, ByVal Pos As Integer, ByVal ho As Integer, ByVal Pic_bm As System.Drawing.Graphics)

        Dim ckx, cky, ckx1, cky1 As Double
        Dim wk As Integer
        Dim X_Pos, Y_Pos, ix, iy As Integer
        Dim Pen1 As System.Drawing.Pen
        Dim hx, hx1, bkx1 As Integer
        Dim np_max, np_NO_W As Integer
        Dim nWN1, i, nddd As Integer
        Dim kxd, kxd2, kxsaman, dum As Double
        Dim x1, x2 As Double
        Dim ktpi, ktpc As Integer

        Pen1 = New System.Drawing.Pen(System.Drawing.Color.Red)
        Pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot

        ' ReDim plus Initialize clears all matching state from the previous call.
        ReDim Dsl(Nk)

        For ktpi = 0 To Nk
            Dsl(ktpi).Initialize()
        Next

        np_max = 0
        np_NO_W = 0

        If ho = 0 Then   '' 横
            For ktpi = 1 To Nk
                Dsl(ktpi).np = KuiData2(Pos).KRow(ktpi).Doso.Np

                If np_max < Dsl(ktpi).np Then
                    np_max = Dsl(ktpi).np
                    np_NO_W = ktpi
                End If

                For ktpc = 1 To KuiData2(Pos).KRow(ktpi).Doso.Np

                    Dsl(ktpi).hk(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.Hyoko(ktpc)
                    Dsl(ktpi).n(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.N0(ktpc)
                    Dsl(ktpi).C0(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.C0(ktpc)
                    Dsl(ktpi).kz(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.kz(ktpc)
                    Dsl(ktpi).KH(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.KH(ktpc)
                    Dsl(ktpi).E0(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.E0(ktpc)
                    Dsl(ktpi).KC(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.khCal(ktpc)
                    Dsl(ktpi).kj(ktpc) = KuiData2(Pos).KRow(ktpi).Doso.CKjun(ktpc)
                    Dsl(ktpi).SW(ktpc) = 0
                Next ktpc

                ' Unused boundary slots up to 20 get an elevation 2 below the pile tip, so a join
                ' to such a slot runs below the tip.
                For ktpc = Dsl(ktpi).np + 1 To 20
                    Dsl(ktpi).hk(ktpc) = Kzh.Y(kzh_np(ktpi)) - 2
                Next ktpc

            Next ktpi
        Else
            For ktpi = 1 To Nk
                Dsl(ktpi).np = KuiData2(ktpi).KRow(Pos).Doso.Np
                If np_max < Dsl(ktpi).np Then
                    np_max = Dsl(ktpi).np
                    np_NO_W = ktpi
                End If

                For ktpc = 1 To KuiData2(ktpi).KRow(Pos).Doso.Np

                    Dsl(ktpi).hk(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.Hyoko(ktpc)
                    Dsl(ktpi).n(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.N0(ktpc)
                    Dsl(ktpi).C0(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.C0(ktpc)
                    Dsl(ktpi).kz(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.kz(ktpc)
                    Dsl(ktpi).KH(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.KH(ktpc)
                    Dsl(ktpi).E0(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.E0(ktpc)
                    Dsl(ktpi).KC(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.khCal(ktpc)
                    Dsl(ktpi).kj(ktpc) = KuiData2(ktpi).KRow(Pos).Doso.CKjun(ktpc)
                    Dsl(ktpi).SW(ktpc) = 0

                Next ktpc

                For ktpc = Dsl(ktpi).np + 1 To 20
                    Dsl(ktpi).hk(ktpc) = Kzh.Y(kzh_np(ktpi)) - 2
                Next ktpc

            Next ktpi
        End If

        ' A single column has no pair loop, so its boundary x positions are computed here for the
        ' final extension step. Every loop starts at hx = 2, so boundary 1 is never placed or
        ' drawn.
        If Nk = 1 Then
            For hx = 2 To Dsl(Nk).np
                kxd = Dsl(Nk).hk(hx)
                wk = funCal_ktn(-100.0#, kxd, 100.0#, kxd, Kzh.X(kzh_np(Nk) - 1), Kzh.Y(kzh_np(Nk) - 1), Kzh.X(kzh_np(Nk)), Kzh.Y(kzh_np(Nk)), kxsaman, dum)
                ' Return codes -1, 2 and 3 fall back to the axis point at Jobu_Dw (kzh_np - 1).
                If wk = -1 Or wk = 2 Or wk = 3 Then
                    x1 = Kzh.X(kzh_np(Nk) - 1)
                Else
                    x1 = kxsaman
                End If

                Dsl(Nk).X(hx) = x1
            Next hx

        End If

        ' Pass 1 walks the boundaries of column i from the top and joins each to a boundary of
        ' column i+1. hx1 is the next candidate there, and SW(hx1) records which hx it was joined
        ' to.
        For i = 1 To Nk - 1

            hx1 = 2

            ' Clearing the marks of column i+1 lets pass 2 find the boundaries that no join
            ' reached.
            For hx = 2 To Dsl(i + 1).np
                Dsl(i + 1).SW(hx) = 0
            Next hx

            For hx = 2 To Dsl(i).np
                kxd = Dsl(i).hk(hx)

                wk = funCal_ktn(-100.0#, kxd, 100.0#, kxd, Kzh.X(kzh_np(i) - 1), Kzh.Y(kzh_np(i) - 1), Kzh.X(kzh_np(i)), Kzh.Y(kzh_np(i)), kxsaman, dum)
                If wk = -1 Or wk = 2 Or wk = 3 Then
                    x1 = Kzh.X(kzh_np(i) - 1)
                Else
                    x1 = kxsaman
                End If

                Dsl(i).X(hx) = x1

                X_Pos = (Int((x1 - x_min) * z_scl))
                Y_Pos = (Int((y_max - kxd) * z_scl))

                ' When the layer above boundary hx here matches the layer above hx1 there, the two
                ' are joined directly and hx1 moves on. Once hx1 passes the last boundary it parks
                ' at np + 2.
                If Dsl(i).n(hx - 1) = Dsl(i + 1).n(hx1 - 1) And _
                   Dsl(i).C0(hx - 1) = Dsl(i + 1).C0(hx1 - 1) And _
                   Dsl(i).kz(hx - 1) = Dsl(i + 1).kz(hx1 - 1) Then

                    kxd2 = Dsl(i + 1).hk(hx1)

                    wk = funCal_ktn(-100.0#, kxd2, 100.0#, kxd2, Kzh.X(kzh_np(i + 1) - 1), Kzh.Y(kzh_np(i + 1) - 1), Kzh.X(kzh_np(i + 1)), Kzh.Y(kzh_np(i + 1)), kxsaman, dum)
                    If wk = -1 Or wk = 2 Or wk = 3 Then
                        x2 = Kzh.X(kzh_np(i + 1) - 1)
                    Else
                        x2 = kxsaman
                    End If

                    Dsl(i + 1).X(hx1) = x2
                    Dsl(i + 1).SW(hx1) = hx

                    ix = (Int((x2 - x_min) * z_scl))
                    iy = (Int((y_max - kxd2) * z_scl))

                    ' 点線用のPen.を設定
                    Pic_bm.DrawLine(Pen1, X_Pos, Y_Pos, ix, iy)

                    hx1 = hx1 + 1
                    If hx1 > Dsl(i + 1).np Then
                        hx1 = Dsl(i + 1).np + 2
                    End If
                Else
                    ' Otherwise column i+1 is searched from hx1 for a layer matching the one above
                    ' hx; nWN1 ends at np + 1 when none matches.
                    For nWN1 = hx1 To Dsl(i + 1).np
                        If Dsl(i).n(hx - 1) = Dsl(i + 1).n(nWN1 - 1) And _
                        Dsl(i).C0(hx - 1) = Dsl(i + 1).C0(nWN1 - 1) And _
                        Dsl(i).kz(hx - 1) = Dsl(i + 1).kz(nWN1 - 1) Then
                            Exit For
                        End If
                    Next nWN1

                    ' A single-layer neighbour is compared with all layers of column i, and any
                    ' match forces nWN1 = 1, so the join goes to boundary 1.
                    If Dsl(i + 1).np = 1 Then
                        nddd = Dsl(i).np + 1
                        For nWN1 = 1 To Dsl(i).np
                            If Dsl(i).n(nWN1) = Dsl(i + 1).n(1) And _
                            Dsl(i).C0(nWN1) = Dsl(i + 1).C0(1) And _
                            Dsl(i).kz(nWN1) = Dsl(i + 1).kz(1) Then
                                nddd = nWN1
                                Exit For
                            End If
                        Next nWN1

                        If nddd <= Dsl(i).np Then
                            nWN1 = 1
                        End If
                    End If

                    ' With no match and no candidates left, the spare slot np + 2 is used, and
                    ' layer hx's properties are copied into it so pass 2 and the next pair can
                    ' match against it. With candidates left, hx1 steps back one.
                    If nWN1 <= Dsl(i + 1).np Then
                        hx1 = nWN1
                    ElseIf hx1 > Dsl(i + 1).np Then
                        hx1 = Dsl(i + 1).np + 2

                        Dsl(i + 1).n(hx1) = Dsl(i).n(hx)
                        Dsl(i + 1).C0(hx1) = Dsl(i).C0(hx)
                        Dsl(i + 1).kz(hx1) = Dsl(i).kz(hx)
                        Dsl(i + 1).KH(hx1) = Dsl(i).KH(hx)
                        Dsl(i + 1).E0(hx1) = Dsl(i).E0(hx)
                        Dsl(i + 1).kj(hx1) = Dsl(i).kj(hx)
                    Else
                        hx1 = hx1 - 1
                    End If

                    kxd2 = Dsl(i + 1).hk(hx1)
                    Dsl(i + 1).SW(hx1) = hx

                    wk = funCal_ktn(-100.0#, kxd2, 100.0#, kxd2, Kzh.X(kzh_np(i + 1) - 1), Kzh.Y(kzh_np(i + 1) - 1), Kzh.X(kzh_np(i + 1)), Kzh.Y(kzh_np(i + 1)), kxsaman, dum)
                    If wk = -1 Or wk = 2 Or wk = 3 Then
                        x2 = Kzh.X(kzh_np(i + 1) - 1)
                    Else
                        x2 = kxsaman
                    End If

                    Dsl(i + 1).X(hx1) = x2
                    ix = (Int((x2 - x_min) * z_scl))
                    iy = (Int((y_max - kxd2) * z_scl))

                    ' 点線用のPen.を設定
                    Pic_bm.DrawLine(Pen1, X_Pos, Y_Pos, ix, iy)

                    hx1 = hx1 + 1
                    If hx1 > Dsl(i + 1).np Then
                        hx1 = Dsl(i + 1).np + 2
                    End If

                End If

            Next hx

            ' Pass 2 keeps the last join of pass 1 (ckx, cky to ckx1, cky1) to test its new lines
            ' against.
            ckx = x1
            cky = kxd
            ckx1 = x2
            cky1 = kxd2
            hx1 = 2

            ' Pass 2 joins every boundary of column i+1 that pass 1 left unmarked back to a
            ' boundary of column i found by the same property search. The search runs up to index
            ' np + 2 so the spare slot can match.
            For hx = 2 To Dsl(i + 1).np
                If Dsl(i + 1).SW(hx) = 0 Then

                    kxd2 = Dsl(i + 1).hk(hx)

                    wk = funCal_ktn(-100.0#, kxd2, 100.0#, kxd2, Kzh.X(kzh_np(i + 1) - 1), Kzh.Y(kzh_np(i + 1) - 1), Kzh.X(kzh_np(i + 1)), Kzh.Y(kzh_np(i + 1)), kxsaman, dum)
                    If wk = -1 Or wk = 2 Or wk = 3 Then
                        x2 = Kzh.X(kzh_np(i + 1) - 1)
                    Else
                        x2 = kxsaman
                    End If

                    Dsl(i + 1).X(hx) = x2

                    ix = (Int((x2 - x_min) * z_scl))
                    iy = (Int((y_max - kxd2) * z_scl))

                    bkx1 = 0
                    For nWN1 = hx1 To Dsl(i).np + 2
                        If Dsl(i).n(nWN1) = Dsl(i + 1).n(hx) And _
                        Dsl(i).C0(nWN1) = Dsl(i + 1).C0(hx) And _
                        Dsl(i).kz(nWN1) = Dsl(i + 1).kz(hx) Then
                            bkx1 = 1
                            Exit For
                        End If
                    Next nWN1

                    If Dsl(i).np = 1 Then
                        For nWN1 = 1 To Dsl(i + 1).np
                            If Dsl(i).n(1) = Dsl(i + 1).n(nWN1) And _
                            Dsl(i).C0(1) = Dsl(i + 1).C0(nWN1) And _
                            Dsl(i).kz(1) = Dsl(i + 1).kz(nWN1) Then
                                nddd = nWN1
                                Exit For
                            End If
                        Next nWN1

                        If nddd <= Dsl(i + 1).np Then
                            nWN1 = 1
                        End If
                    End If

                    If nWN1 <= Dsl(i).np Then
                        hx1 = nWN1
                    ElseIf nWN1 > Dsl(i).np And bkx1 = 1 Then
                        hx1 = nWN1
                    ElseIf hx1 > Dsl(i).np Then
                        hx1 = Dsl(i).np + 2
                    Else
                        hx1 = hx1 - 1
                    End If

                    kxd = Dsl(i).hk(hx1)

                    wk = funCal_ktn(-100.0#, kxd, 100.0#, kxd, Kzh.X(kzh_np(i) - 1), Kzh.Y(kzh_np(i) - 1), Kzh.X(kzh_np(i)), Kzh.Y(kzh_np(i)), kxsaman, dum)
                    If wk = -1 Or wk = 2 Or wk = 3 Then
                        x1 = Kzh.X(kzh_np(i) - 1)
                    Else
                        x1 = kxsaman
                    End If

                    ' If funCal_ktn, given the new line and the kept pass-1 join, returns anything
                    ' other than 3 or -1, the start moves to column i's spare slot np + 2.
                    wk = funCal_ktn(x1, kxd, x2, kxd2, ckx, cky, ckx1, cky1, kxsaman, dum)
                    If wk <> 3 And wk <> -1 Then
                        hx1 = Dsl(i).np + 2
                        kxd = Dsl(i).hk(hx1)
                        wk = funCal_ktn(-100.0#, kxd, 100.0#, kxd, Kzh.X(kzh_np(i) - 1), Kzh.Y(kzh_np(i) - 1), Kzh.X(kzh_np(i)), Kzh.Y(kzh_np(i)), kxsaman, dum)
                        If wk = -1 Or wk = 2 Or wk = 3 Then
                            x1 = Kzh.X(kzh_np(i) - 1)
                        Else
                            x1 = kxsaman
                        End If

                    End If

                    X_Pos = (Int((x1 - x_min) * z_scl))
                    Y_Pos = (Int((y_max - kxd) * z_scl))

                    ' 点線用のPen.を設定
                    Pic_bm.DrawLine(Pen1, X_Pos, Y_Pos, ix, iy)

                Else
                    x1 = CDbl(Dsl(i + 1).X(hx))
                    kxd = Dsl(i + 1).hk(hx)
                End If
            Next hx

        Next i

        ' Right extension: each boundary of the last column from hx 2 to 30 with a nonzero x is
        ' drawn as a horizontal line to pixel x 999. An x of exactly 0 counts as not placed, and
        ' the spare slot's x then stands in when it is nonzero.
        hx = 2

        While hx <= 30

            kxd = Dsl(Nk).hk(hx)

            If Dsl(Nk).X(hx) <> 0 Or Dsl(Nk).X(Dsl(Nk).np + 2) <> 0 Then

                If Dsl(Nk).X(hx) <> 0 Then
                    x1 = CDbl(Dsl(Nk).X(hx))
                Else
                    x1 = CDbl(Dsl(Nk).X(Dsl(Nk).np + 2))
                End If

                X_Pos = (Int((x1 - x_min) * z_scl))
                Y_Pos = (Int((y_max - kxd) * z_scl))

                ix = 999
                iy = Y_Pos
                Pic_bm.DrawLine(Pen1, X_Pos, Y_Pos, ix, iy)

            End If

            hx = hx + 1

        End While

        hx = 2

        ' The same for column 1, extended to pixel x -999 on the left.
        While hx <= 30

            kxd = CDbl(Dsl(1).hk(hx))

            If Dsl(1).X(hx) <> 0 Or Dsl(1).X(Dsl(1).np + 2) <> 0 Then

                If Dsl(1).X(hx) <> 0 Then
                    x1 = CDbl(Dsl(1).X(hx))
                Else
                    x1 = CDbl(Dsl(1).X(Dsl(1).np + 2))
                End If
                X_Pos = (Int((x1 - x_min) * z_scl))
                Y_Pos = (Int((y_max - kxd) * z_scl))
                ix = -999
                iy = Y_Pos

                Pic_bm.DrawLine(Pen1, X_Pos, Y_Pos, ix, iy)

            End If

            hx = hx + 1

        End While

        Pen1.Dispose()

    End Sub

    ''' <summary>
    ''' Zooms in to the dragged pixel rectangle: both corners are mapped back to world coordinates,
    ''' the box becomes the new window with a small pad, and Mk_Pir_Scl refits it to the picture
    ''' aspect. For example, x_min 0, z_scl 10 and a drag from pixel 100 to 300 give world 10 to 30,
    ''' which is 20 wide and padded by 1 percent to 9.8 to 30.2.
    ''' </summary>
    Public Sub Big_Disp(ByVal gxa As Integer, _
                        ByVal gya As Integer, _
                        ByVal gxb As Integer, _
                        ByVal gyb As Integer, _
                        ByVal Pic_gm As System.Windows.Forms.PictureBox)

        Dim jx, jy, ix, iy As Double

        ' Without a positive scale, the pixel corners cannot be mapped back.
        If z_scl <= 0 Then
            Exit Sub
        End If

        jx = (gxa - zx_min) / z_scl + x_min
        jy = -(gya - zy_min) / z_scl + y_max
        ix = (gxb - zx_min) / z_scl + x_min
        iy = -(gyb - zy_min) / z_scl + y_max

        ' A box under 0.3 world units on either side is taken as a click and only repaints.
        If Math.Abs(jx - ix) < 0.3 Or _
           Math.Abs(jy - iy) < 0.3 Then
            Pic_gm.Refresh()
            Exit Sub
        End If

        If jx < ix Then
            x_max = ix
            x_min = jx
        Else
            x_max = jx
            x_min = ix
        End If

        If jy < iy Then
            y_max = iy
            y_min = jy
        Else
            y_max = jy
            y_min = iy
        End If

        Dim i_x, i_y, a_x, a_y As Double

        ' Boxes narrower than 10 are padded by a fixed 0.1 per side, wider ones by 1 percent per
        ' side.
        If x_max - x_min < 10.0 Then
            i_x = x_max + 0.1
            a_x = x_min - 0.1
        Else
            i_x = x_max + (x_max - x_min) * 0.01
            a_x = x_min - (x_max - x_min) * 0.01
        End If

        If y_max - y_min < 10.0 Then
            i_y = y_max + 0.1
            a_y = y_min - 0.1
        Else
            i_y = y_max + (y_max - y_min) * 0.01
            a_y = y_min - (y_max - y_min) * 0.01
        End If

        x_min = a_x
        y_min = a_y
        x_max = i_x
        y_max = i_y

        Call Mk_Pir_Scl()

        Pic_gm.Refresh()

    End Sub
    ''' <summary>
    ''' Zooms out: scl is the smaller per-axis ratio of dragged size to current window size, and the
    ''' window is enlarged by 1 / scl about its current centre. The dragged centre's distances to
    ''' each edge are scaled the same way. For example, a window of 0..100 with a drag of 40..60
    ''' gives scl 0.2 and a = b = 50, so the new x window is -200..300.
    ''' </summary>
    Public Sub Small_Disp(ByVal gxa As Integer, _
                          ByVal gya As Integer, _
                          ByVal gxb As Integer, _
                          ByVal gyb As Integer, _
                          ByVal Pic_gm As System.Windows.Forms.PictureBox)

        Dim jx, jy, ix, iy As Double

        If z_scl <= 0 Then
            Exit Sub
        End If

        jx = (gxa - zx_min) / z_scl + x_min
        jy = -(gya - zy_min) / z_scl + y_max
        ix = (gxb - zx_min) / z_scl + x_min
        iy = -(gyb - zy_min) / z_scl + y_max

        ' Drags under 0.01 world units are ignored without repainting, which also keeps scl above
        ' zero.
        If Math.Abs(jx - ix) < 0.01 Or _
           Math.Abs(jy - iy) < 0.01 Then
            Exit Sub
        End If

        Dim xc, yc As Double

        xc = (jx + ix) / 2
        yc = (jy + iy) / 2

        Dim o_xc, o_yc As Double
        o_xc = (x_min + x_max) / 2
        o_yc = (y_min + y_max) / 2

        Dim a, b, c, d As Double
        Dim px, py, scl As Double

        a = x_max - xc
        b = xc - x_min
        c = y_max - yc
        d = yc - y_min

        px = Math.Abs(jx - ix) / (x_max - x_min)
        py = Math.Abs(jy - iy) / (y_max - y_min)

        If px < py Then
            scl = px
        Else
            scl = py
        End If

        If jx < ix Then
            x_max = o_xc + a / scl
            x_min = o_xc - b / scl
        Else
            x_max = o_xc + a / scl
            x_min = o_xc - b / scl
        End If

        If jy < iy Then
            y_max = o_yc + c / scl
            y_min = o_yc - d / scl
        Else
            y_max = o_yc + c / scl
            y_min = o_yc - d / scl
        End If

        Call Mk_Pir_Scl()

        Pic_gm.Refresh()

    End Sub
    ''' <summary>
    ''' Pans by 10 pixels' worth of world units, 10 / z_scl (0.5 when z_scl is 20). dsw 0 lowers the
    ''' y window, 1 raises it, 2 moves the x window right and any other value moves it left. z_scl
    ''' is unchanged, so no refit is needed.
    ''' </summary>
    Public Sub Move_Disp(ByVal dsw As Integer, ByVal Pic_gm As System.Windows.Forms.PictureBox)

        If dsw = 0 Then
            y_min = y_min - 10 / z_scl
            y_max = y_max - 10 / z_scl
        ElseIf dsw = 1 Then
            y_min = y_min + 10 / z_scl
            y_max = y_max + 10 / z_scl
        ElseIf dsw = 2 Then
            x_min = x_min + 10 / z_scl
            x_max = x_max + 10 / z_scl
        Else
            x_min = x_min - 10 / z_scl
            x_max = x_max - 10 / z_scl
        End If

        Pic_gm.Refresh()

    End Sub

    ''' <summary>
    ''' Pixel to world, the inverse of the mapping used for drawing. zx_min and zy_min come from a
    ''' client rectangle and are 0, so subtracting them has no effect.
    ''' </summary>
    Public Sub GzToKz(ByVal Gx As Integer, ByVal Gy As Integer, ByRef kx As Double, ByRef ky As Double)

        kx = (Gx - zx_min) / z_scl + x_min
        ky = -(Gy - zy_min) / z_scl + y_max

    End Sub
    ''' <summary>
    ''' World to pixel, as used by every drawing routine; Int rounds down, so -0.5 becomes -1.
    ''' </summary>
    Public Sub KzToGz(ByVal kx As Double, ByVal ky As Double, ByRef Gx As Integer, ByRef Gy As Integer)

        Gx = (Int((kx - x_min) * z_scl))
        Gy = (Int((y_max - ky) * z_scl))

    End Sub

End Module
End Namespace
