' Draws an equipment table figure, its work axis and its traffic marks onto a Graphics surface for
' a PictureBox. It also keeps the world-to-screen window that the drawing, zoom, pan and
' coordinate conversion routines all share. Draw_EK records the picture size, then EK_Min_Max fits
' a window around every line endpoint of figure MS, and EK_Scl turns that window into one scale,
' Ez_scl; each step reads what the one before wrote. The drawing routines map world X,Y to pixels
' as (X-Ex_min)*Ez_scl and (Ey_max-Y)*Ez_scl, and skip anything for which CalTool.funCal_lsoto
' does not return 0. Zoom and pan change the Ex/Ey fields and then ask the picture box to repaint.
Namespace JBK_PC
Module Dan_Draw_EK

    'EK設備表描画データ定義
    Structure Pjr_Zahyo
        Dim Nzp As Integer '物理座標点数
        Dim Nzi As Integer '論理座標点数
        ''' <summary>
        ''' Pzp and Pzi are X positions placed on the y=0 work axis by EK_WK_Disp. Nzp and Nzi bound
        ''' the loops over them.
        ''' </summary>
        Dim Pzp() As Double '物理座標点
        Dim Pzi() As Double '論理座標点
        ''' <summary>
        ''' zp(k) and zi(k) pair by index with lp(k) and li(k) in Pjr_line. A line's ps and pe
        ''' values are indices into the X and Y arrays of the point set with the same k.
        ''' </summary>
        Dim zp() As Pir_zahyo '物理座標点
        Dim zi() As Pir_zahyo '論理座標点
    End Structure

    ''' <summary>
    ''' Nlp and Nli bound the loops over lp and li in EK_Min_Max. Each line's nl counts its
    ''' segments, and ps(j) and pe(j) give the start and end point index of segment j.
    ''' </summary>
    Structure Pjr_line
        Dim Nlp As Integer '物理座標点数
        Dim Nli As Integer '論理座標点数
        Dim lp() As Pir_line '物理座標線
        Dim li() As Pir_line '論理座標線
    End Structure

    ''' <summary>
    ''' These two-element arrays (indices 0 and 1) are indexed by MS. EK_WK_Disp always reads
    ''' Jzh(0), whatever MS holds.
    ''' </summary>
    Public Jzh(1) As Pjr_Zahyo
    Public Fzh(1) As Pjr_Zahyo
    Public Jln(1) As Pjr_line
    Public MS As Integer
    ''' <summary>
    ''' Ex_min to Ey_max form the world window shown in the picture. EK_Min_Max sets it, EK_Scl
    ''' widens it to the picture's aspect, and the zoom and pan routines move it.
    ''' </summary>
    Public Ex_min As Double '外枠最小座標値
    Public Ex_max As Double '外枠最大座標値
    Public Ey_min As Double
    Public Ey_max As Double
    Public PO As Integer 'P:0 I:1
    ''' <summary>
    ''' This is the index of the point/line set that EK_Disp draws; a negative value makes it draw
    ''' nothing.
    ''' </summary>
    Public dp As Integer '描画
    ''' <summary>
    ''' Pixels per world unit, the same on both axes. It is zero when the picture has no width or
    ''' height, and the zoom routines stop in that case.
    ''' </summary>
    Public Ez_scl As Double '拡大率
    ''' <summary>
    ''' The client rectangle's Left and Top are always 0 in WinForms, so each max field minus its
    ''' min field equals the pixel width or height.
    ''' </summary>
    Public Ezx_min As Integer '描画エリア
    Public Ezx_max As Integer
    Public Ezy_min As Integer
    Public Ezy_max As Integer
    Public Kzh_EK As Pir_zahyo
    Public Kln_EK As Pir_line
    Public EK_FLG As Boolean
    Public etkSrs As Integer

    'EK設備表描画要求デバック

    'デバック004
    ''' <summary>
    ''' 描画要求
    '''  Draw_EK(Pic_bm, Frm_PC.Pic_gm)
    ''' </summary>
    ''' <param name="Pic_bm"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub Draw_EK(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        ' Nothing is painted here. Only the window and the scale that the drawing routines read
        ' are computed.
        Ezx_min = Pic_gm.ClientRectangle.Left
        Ezx_max = Pic_gm.ClientRectangle.Width
        Ezy_min = Pic_gm.ClientRectangle.Top
        Ezy_max = Pic_gm.ClientRectangle.Height
        EK_Min_Max()  '外枠最大最小算出
        EK_Scl()  '拡大率算出
    End Sub

    'デバック005
    ''' <summary>
    ''' 外枠最大最小算出
    '''  EK_Min_Max()
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EK_Min_Max()
        Dim k As Integer
        Dim j As Integer
        Dim Dxl As Double
        Dim Dxr As Double
        Dim Dxt As Double
        Dim Dxb As Double

        ' These sentinels are replaced by any real endpoint. A sentinel that survives both loops
        ' means no segment was found, and the 0..10 defaults below are used instead.
        Ex_min = 999.9
        Ex_max = -999.9
        Ey_min = 999.9
        Ey_max = -999.9

        'EK設備表描画外枠算出
        for k = 0 To Jln(MS).Nlp - 1
            ' Only points that a segment references through ps or pe widen the window. Y is
            ' negated here, the same way EK_Disp negates it, so the window matches the drawn
            ' points.
            for j = 0 To Jln(MS).lp(k).nl - 1
                If Jzh(MS).zp(k).X(Jln(MS).lp(k).ps(j)) < Ex_min Then Ex_min = Jzh(MS).zp(k).X(Jln(MS).lp(k).ps(j))
                If Jzh(MS).zp(k).X(Jln(MS).lp(k).ps(j)) > Ex_max Then Ex_max = Jzh(MS).zp(k).X(Jln(MS).lp(k).ps(j))
                If -Jzh(MS).zp(k).Y(Jln(MS).lp(k).ps(j)) < Ey_min Then Ey_min = -Jzh(MS).zp(k).Y(Jln(MS).lp(k).ps(j))
                If -Jzh(MS).zp(k).Y(Jln(MS).lp(k).ps(j)) > Ey_max Then Ey_max = -Jzh(MS).zp(k).Y(Jln(MS).lp(k).ps(j))
                If Jzh(MS).zp(k).X(Jln(MS).lp(k).pe(j)) < Ex_min Then Ex_min = Jzh(MS).zp(k).X(Jln(MS).lp(k).pe(j))
                If Jzh(MS).zp(k).X(Jln(MS).lp(k).pe(j)) > Ex_max Then Ex_max = Jzh(MS).zp(k).X(Jln(MS).lp(k).pe(j))
                If -Jzh(MS).zp(k).Y(Jln(MS).lp(k).pe(j)) < Ey_min Then Ey_min = -Jzh(MS).zp(k).Y(Jln(MS).lp(k).pe(j))
                If -Jzh(MS).zp(k).Y(Jln(MS).lp(k).pe(j)) > Ey_max Then Ey_max = -Jzh(MS).zp(k).Y(Jln(MS).lp(k).pe(j))
            Next
        Next
        ' Logical lines are included as well, so the same window fits the figure whichever set PO
        ' selects.
        for k = 0 To Jln(MS).Nli - 1
            for j = 0 To Jln(MS).li(k).nl - 1
                If Jzh(MS).zi(k).X(Jln(MS).li(k).ps(j)) < Ex_min Then Ex_min = Jzh(MS).zi(k).X(Jln(MS).li(k).ps(j))
                If Jzh(MS).zi(k).X(Jln(MS).li(k).ps(j)) > Ex_max Then Ex_max = Jzh(MS).zi(k).X(Jln(MS).li(k).ps(j))
                If -Jzh(MS).zi(k).Y(Jln(MS).li(k).ps(j)) < Ey_min Then Ey_min = -Jzh(MS).zi(k).Y(Jln(MS).li(k).ps(j))
                If -Jzh(MS).zi(k).Y(Jln(MS).li(k).ps(j)) > Ey_max Then Ey_max = -Jzh(MS).zi(k).Y(Jln(MS).li(k).ps(j))
                If Jzh(MS).zi(k).X(Jln(MS).li(k).pe(j)) < Ex_min Then Ex_min = Jzh(MS).zi(k).X(Jln(MS).li(k).pe(j))
                If Jzh(MS).zi(k).X(Jln(MS).li(k).pe(j)) > Ex_max Then Ex_max = Jzh(MS).zi(k).X(Jln(MS).li(k).pe(j))
                If -Jzh(MS).zi(k).Y(Jln(MS).li(k).pe(j)) < Ey_min Then Ey_min = -Jzh(MS).zi(k).Y(Jln(MS).li(k).pe(j))
                If -Jzh(MS).zi(k).Y(Jln(MS).li(k).pe(j)) > Ey_max Then Ey_max = -Jzh(MS).zi(k).Y(Jln(MS).li(k).pe(j))
            Next
        Next

        If Ex_min = 999.9 Then
            Ex_min = 0
        End If
        If Ex_max = -999.9 Then
            Ex_max = 10
        End If
        If Ey_min = 999.9 Then
            Ey_min = 0
        End If
        If Ey_max = -999.9 Then
            Ey_max = 10
        End If

        ' The margin is 1 unit per side when the span is under 10, otherwise 10% per side. For
        ' example, X 0..50 becomes -5..55, and X 2..5 becomes 1..6.
        If Ex_max - Ex_min < 10 Then
            Dxr = Ex_max + 1
            Dxl = Ex_min - 1
        Else
            Dxr = Ex_max + (Ex_max - Ex_min) * 0.10
            Dxl = Ex_min - (Ex_max - Ex_min) * 0.10
        End If

        If Ey_max - Ey_min < 10 Then
            Dxt = Ey_max + 1
            Dxb = Ey_min - 1
        Else
            Dxt = Ey_max + (Ey_max - Ey_min) * 0.10
            Dxb = Ey_min - (Ey_max - Ey_min) * 0.10
        End If

        ' Y is made symmetric about 0 so the work axis at y=0 sits in the vertical middle. Top 12
        ' with bottom -3 becomes ±12, and top 5 with bottom -20 becomes ±20.
        If Dxt > Math.Abs(Dxb) Then
            Dxb = -Dxt
        Else
            Dxt = Math.Abs(Dxb)
        End If

        Ex_min = Dxl
        Ey_min = Dxb
        Ex_max = Dxr
        Ey_max = Dxt

    End Sub

    'デバック006
    ''' <summary>
    ''' 拡大率算出
    '''  EK_Scl()
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EK_Scl()
        Dim Dpx As Integer
        Dim Dpy As Integer
        Dim Dxx As Double
        Dim Dxy As Double
        Dim Dscl1 As Double
        Dim Dscl2 As Double
        Dim Dxc As Double
        Dim Dyc As Double

        'EK設備表描画座標系に変換と拡大率

        Dpx = Ezx_max - Ezx_min
        Dpy = Ezy_max - Ezy_min
        Dxx = Ex_max - Ex_min
        Dxy = Ey_max - Ey_min

        ' After EK_Min_Max's margin, each span is at least 2 world units, so these divisions have
        ' nonzero divisors on that path.
        Dscl1 = Dpx / Dxx
        Dscl2 = Dpy / Dxy

        ' The smaller ratio is kept so the whole window fits on both axes.
        If Dscl1 < Dscl2 Then
            Ez_scl = Dscl1 '拡大率
        Else
            Ez_scl = Dscl2  '拡大率
        End If

        ' The window is rebuilt around its centre to fill the pixel area exactly, which widens the
        ' looser axis. For example, 800x400 px with X 0..100 and Y -50..50 gives ratios 8 and 4,
        ' so the scale is 4; X becomes -50..150 and Y stays -50..50.
        Dxc = (Ex_min + Ex_max) / 2
        Dyc = (Ey_min + Ey_max) / 2

        Ex_min = Dxc - Dpx / Ez_scl / 2
        Ey_min = Dyc - Dpy / Ez_scl / 2
        Ex_max = Dxc + Dpx / Ez_scl / 2
        Ey_max = Dyc + Dpy / Ez_scl / 2

    End Sub

    'デバック019
    ''' <summary>
    ''' 削除
    '''  EK_Clear(Pic_bm, Frm_PC.Pic_gm)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EK_Clear(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        ' Fills the whole surface with black, the same as EK_Disp does before it draws.
        Pic_bm.Clear(Color.Black)
    End Sub

    'デバック031
    ''' <summary>
    ''' EK設備表のデータを描画要求
    '''  dp    今選択している端末トラフィックの枝番
    '''  Nz    端末ごとのトラフィックの数
    ''' </summary>
    ''' <param name="Pic_bm"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub EK_Disp(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        'EK設備表描画データ定義のコピー
        Kzh_EK.Initialize(1024)
        Kln_EK.Initialize(1024)

        'なぜかdp=-1がはいる
        If dp < 0 Then Exit Sub

        '今選択中のEK設備表描画データの物理論理を選択
        If PO = 0 Then
            ' PO 0 takes the physical set and any other value takes the logical set, both at index
            ' dp of figure MS. dp must lie within that set's bounds.
            Kzh_EK = Jzh(MS).zp(dp)
            Kln_EK = Jln(MS).lp(dp)
        Else
            Kzh_EK = Jzh(MS).zi(dp)
            Kln_EK = Jln(MS).li(dp)
        End If

        ' グラフィックス表示部をクリア
        Pic_bm.Clear(Color.Black)
        EK_WK_Disp(Pic_bm, Pic_gm)
        EK_Title(Pic_bm, Pic_gm)

        Dim ls As Integer
        for ls = 0 To Kln_EK.nl - 1 '直線データ
            Dim Dxb As Double
            Dim Dxe As Double
            Dim Dyb As Double
            Dim Dye As Double
            ' Y is negated here, matching EK_Min_Max, so the window fitted there covers these
            ' points.
            Dxb = Kzh_EK.X(Kln_EK.ps(ls))
            Dyb = -Kzh_EK.Y(Kln_EK.ps(ls))
            Dxe = Kzh_EK.X(Kln_EK.pe(ls))
            Dye = -Kzh_EK.Y(Kln_EK.pe(ls))
            Dim Ecd As Integer
            ' The segment is drawn only when CalTool.funCal_lsoto returns 0 for it against the
            ' current window.
            Ecd = CalTool.funCal_lsoto(Dxb, Dyb, Dxe, Dye, Ex_min, Ey_min, Ex_max, Ey_max)
            If Ecd = 0 Then
                Dim Cxs As Integer
                Dim Cys As Integer
                Dim Cxe As Integer
                Dim Cye As Integer
                ' Pixel x is measured from the window's left edge, and pixel y downward from its
                ' top edge, both multiplied by Ez_scl; Int floors the result. For example, with
                ' Ex_min -50 and Ez_scl 4, x 0 maps to pixel 200.
                Cxs = Int((Dxb - Ex_min) * Ez_scl)
                Cys = Int((Ey_max - Dyb) * Ez_scl)
                Cxe = Int((Dxe - Ex_min) * Ez_scl)
                Cye = Int((Ey_max - Dye) * Ez_scl)
                Pic_bm.DrawLine(Pens.Cyan, Cxs, Cys, Cxe, Cye)
            End If
        Next ls
    End Sub

    'デバック032
    ''' <summary>
    ''' EK設備表のトラフィック描画要求
    '''    Sx, Sy  パレット　X, Y座標データ
    '''    Cxs, Cys変換後開始座標X, Yデータ
    '''    Cxe, Cye 変換後終了座標　X, Yデータ
    '''    eTK(Cmb90(5)). tkpNp   ペアー数データ
    '''    eTK(Cmb90(5)). TkpNt() 材質コードテーブルデータ
    '''    eTK(Cmb90(5)).TkpQp() スカラ値データ
    '''    eTK(Cmb90(5)). TkpRp() 方向データ
    '''    eTK(Cmb90(5)). TkpDxx() 移動量データ
    ''' </summary>
    ''' <param name="Pic_bm"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub ETK_Disp(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        Dim Dxa As Double 'パレット　X, Y座標データ
        Dim Dxb As Double '開始X, Yデータ
        Dim Dxe As Double '終了X, Yデータ
        Dim Cxa As Integer '変換後開始座標　X, Yデータ
        Dim Cxb As Integer '変換後開始座標　X, Yデータ
        Dim Cxe As Integer '変換後終了座標　X, Yデータ
        Dim Cye As Integer '変換後終了座標　X, Yデータ
        Dim kl As Integer  'トラフィックペアーの数
        Dim pr As Integer
        Dim ee As Integer
        Dim rr As Integer  'ロジックの結果が1なので0ではない
        Dim Dpl As Double  'トラフィックの長さ
        Dim Dnt As Integer '材質名コードテーブルデータ
        Dim Drp As Integer '方向データ

        ' 端末トラフィックの描画
        kl = eTK(Cmb90(5)).tkpNp(HkNm, FgNm, CmbNz(Cmb90(4)), Cmb90(1))
        Dpl = eTK(Cmb90(5)).tkpLng(HkNm)

        For ee = 0 To kl - 1
            Dnt = eTK(Cmb90(5)).TkpNt(HkNm, FgNm, CmbNz(Cmb90(4)), ee, Cmb90(1))

            Dxb = eTK(Cmb90(5)).TkpQp(HkNm, FgNm, CmbNz(Cmb90(4)), ee, Cmb90(1))
            Drp = eTK(Cmb90(5)).TkpRp(HkNm, FgNm, CmbNz(Cmb90(4)), ee, Cmb90(1))
            ' Each pair spans from its position to that position plus the shared length, lying on
            ' the y=0 axis.
            Dxe = Dxb + Dpl  'トラフィックの長さ
            Dxa = 0

            ' The bar is clip-tested as a horizontal segment at y=0, and drawn only when the
            ' result is 0.
            rr = CalTool.funCal_lsoto(Dxb, Dxa, Dxe, Dxa, Ex_min, Ey_min, Ex_max, Ey_max)
            If rr = 0 Then
                ' Cxb and Cxa are the pixel x values of the start and end. Cxe and Cye are the
                ' pixel y, 20 px above the axis, so the bar floats over it.
                Cxb = Int((Dxb - Ex_min) * Ez_scl)
                Cxa = Int((Dxe - Ex_min) * Ez_scl)
                Cxe = Int((Ey_max - Dxa) * Ez_scl) - 20
                Cye = Cxe
                Pic_bm.DrawLine(Pens.Orange, Cxb, Cxe, Cxa, Cye)
            End If

            ' One mark is drawn per entry, up to the pair's count, at the positions given by
            ' TkpDxx.
            for pr = 0 To Dnt - 1
                Dxb = eTK(Cmb90(5)).TkpDxx(HkNm, FgNm, CmbNz(Cmb90(4)), ee, pr, Cmb90(1))
                Dxa = 0
                ' The start and end are the same point, so this is a point test at (Dxb, 0).
                rr = CalTool.funCal_lsoto(Dxb, Dxa, Dxb, Dxa, Ex_min, Ey_min, Ex_max, Ey_max)
                If rr = 0 Then
                    Cxb = Int((Dxb - Ex_min) * Ez_scl)
                    Cxa = Cxb
                    ' A 20 px vertical stroke rises from the axis to the bar's height. The next
                    ' two strokes start at the same axis point and mirror each other left and
                    ' right.
                    Cxe = Int((Ey_max - Dxa) * Ez_scl)
                    Cye = Cxe - 20
                    Pic_bm.DrawLine(Pens.Orange, Cxb, Cxe, Cxa, Cye)
                    Pic_bm.DrawLine(Pens.Orange, Cxb, Cxe, Cxb + ax, Cxe - ay)
                    Pic_bm.DrawLine(Pens.Orange, Cxb, Cxe, Cxb - ax, Cxe - ay)
                End If
            Next pr
        Next ee
    End Sub

    '******************************************************************************
    'デバック073
    '選択した端末トラフィックのデータの表示
    '******************************************************************************
    Public Sub ETK_Select_Disp(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        Dim Dxa As Double 'パレット　X, Y座標データ
        Dim Dxb As Double 'トラフィック　X, Y座標データ
        Dim Dxe As Double 'トラフィック　X, Y座標データ
        Dim Cxa As Integer
        Dim Cxb As Integer
        Dim Cxe As Integer
        Dim Cye As Integer
        Dim Dnt As Integer
        Dim pr As Integer
        Dim rr As Integer
        Dim Fn14 As New Font("ＭＳ Ｐゴシック", 14)
        Dim Dpl As Double
        Dim kl As Integer

        Dim cns As Single = 0.93333334!
        '選択された端末トラフィックの表現
        If TKGyo < 0 Then Fn14.Dispose() : Exit Sub

        ' TKGyo is the selected pair index. Only that pair is drawn, in GreenYellow, with the same
        ' geometry as ETK_Disp. The font is created before the check above and is disposed on both
        ' exits.
        kl = TKGyo
        Dpl = eTK(Cmb90(5)).tkpLng(HkNm)
        Dnt = eTK(Cmb90(5)).TkpNt(HkNm, FgNm, CmbNz(Cmb90(4)), kl, Cmb90(1))
        Dxb = eTK(Cmb90(5)).TkpQp(HkNm, FgNm, CmbNz(Cmb90(4)), kl, Cmb90(1))
        Dxe = Dxb + Dpl  'トラフィックの長さ
        Dxa = 0

        '上結線表示
        rr = CalTool.funCal_lsoto(Dxb, Dxa, Dxe, Dxa, Ex_min, Ey_min, Ex_max, Ey_max)
        If rr = 0 Then
            Cxb = Int((Dxb - Ex_min) * Ez_scl)
            Cxa = Int((Dxe - Ex_min) * Ez_scl)
            Cxe = Int((Ey_max - Dxa) * Ez_scl) - 20
            Cye = Cxe
            Pic_bm.DrawLine(Pens.GreenYellow, Cxb, Cxe, Cxa, Cye)

            ' The label is the 1-based pair number, so TKGyo 2 gives "[3]". It is shifted left of
            ' the bar midpoint by 5*cns px per character and raised 20*cns px above the bar.
            Moji = "[" + CStr(TKGyo + 1) + "]"
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, Fn14, Brushes.GreenYellow, (Cxb + Cxa) / 2 - Longes * cns * 5, Cye - cns * 20)
        End If

        '既存の表示
        for pr = 0 To Dnt - 1

            Dxb = eTK(Cmb90(5)).TkpDxx(HkNm, FgNm, CmbNz(Cmb90(4)), kl, pr, Cmb90(1))
            Dxa = 0
            '既存表示
            rr = CalTool.funCal_lsoto(Dxb, Dxa, Dxb, Dxa, Ex_min, Ey_min, Ex_max, Ey_max)
            If rr = 0 Then
                Cxb = Int((Dxb - Ex_min) * Ez_scl)
                Cxa = Cxb
                Cxe = Int((Ey_max - Dxa) * Ez_scl)
                Cye = Cxe - 20
                Pic_bm.DrawLine(Pens.GreenYellow, Cxb, Cxe, Cxa, Cye)
                Pic_bm.DrawLine(Pens.GreenYellow, Cxb, Cxe, Cxb + ax, Cxe - ay)
                Pic_bm.DrawLine(Pens.GreenYellow, Cxb, Cxe, Cxb - ax, Cxe - ay)
            End If
        Next pr

        Fn14.Dispose()
    End Sub


    'デバック033
    ''' <summary>
    ''' EK設備表のワークテーブル描画要求
    ''' </summary>
    ''' <param name="Pic_bm"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub EK_WK_Disp(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        ' ワーク座標を描画
        Dim Dsxs As Double
        Dim Dsxe As Double
        Dim Dsys As Double
        Dim Dsye As Double
        Dim Csxs As Integer
        Dim Csys As Integer
        Dim Csxe As Integer
        Dim Csye As Integer
        Dim kk As Integer
        Dim ecd As Integer
        ' kk is still 0 here, so the first segment runs at y=0 from the first X of point set 0 of
        ' figure 0 to Pzp(0).
        Dsxs = Jzh(0).zp(0).X(0)
        Dsys = 0
        Dsxe = Jzh(0).Pzp(kk)
        Dsye = 0

        ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxe, Dsye, Ex_min, Ey_min, Ex_max, Ey_max)
        If ecd = 0 Then
            Csxs = Int((Dsxs - Ex_min) * Ez_scl)
            Csys = Int((Ey_max - Dsys) * Ez_scl)
            Csxe = Int((Dsxe - Ex_min) * Ez_scl)
            Csye = Int((Ey_max - Dsye) * Ez_scl)
            Pic_bm.DrawLine(Pens.White, Csxs, Csys, Csxe, Csye)
        End If
        ' The axis then chains through every Pzp in order, with each segment starting where the
        ' previous one ended.
        Dsxs = Jzh(0).Pzp(kk)
        Dsys = 0
        for kk = 1 To Jzh(0).Nzp - 1
            Dsxe = Jzh(0).Pzp(kk)
            Dsye = 0
            ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxe, Dsye, Ex_min, Ey_min, Ex_max, Ey_max)
            If ecd = 0 Then
                Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                Csys = Int((Ey_max - Dsys) * Ez_scl)
                Csxe = Int((Dsxe - Ex_min) * Ez_scl)
                Csye = Int((Ey_max - Dsye) * Ez_scl)
                Pic_bm.DrawLine(Pens.White, Csxs, Csys, Csxe, Csye)
            End If
            Dsxs = Dsxe
            Dsys = Dsye
        Next kk
        ' The closing segment runs from the last Pzp to the last X (index np-1) of that same point
        ' set.
        Dsxe = Jzh(0).zp(0).X(Jzh(0).zp(0).np - 1)
        Dsye = 0
        ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxe, Dsye, Ex_min, Ey_min, Ex_max, Ey_max)
        If ecd = 0 Then
            Csxs = Int((Dsxs - Ex_min) * Ez_scl)
            Csys = Int((Ey_max - Dsys) * Ez_scl)
            Csxe = Int((Dsxe - Ex_min) * Ez_scl)
            Csye = Int((Ey_max - Dsye) * Ez_scl)
            Pic_bm.DrawLine(Pens.White, Csxs, Csys, Csxe, Csye)
        End If
        ' Each Pzp gets a 2x2 dot. When ek_Ps is 0 it also gets a 13 px tick below the axis, since
        ' screen y grows downward.
        for kk = 0 To Jzh(0).Nzp - 1
            Dsxs = Jzh(0).Pzp(kk)
            Dsys = 0
            ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxs, Dsys, Ex_min, Ey_min, Ex_max, Ey_max)
            If ecd = 0 Then
                Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                Csys = Int((Ey_max - Dsys) * Ez_scl)
                Pic_bm.FillEllipse(Brushes.White, Csxs, Csys, 2, 2)
                If ek_Ps = 0 Then
                    Pic_bm.DrawLine(Pens.White, Csxs, Csys + 13, Csxs, Csys)
                End If
            End If
        Next kk
        '中間点目盛
        If ek_Ps <> 0 Then
            ' When ek_Ps is nonzero, ticks go at the two ends of the axis and at pair midpoints
            ' instead of at each Pzp.
            Dsxs = Jzh(0).zp(0).X(0)
            Dsys = 0
            ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxs, Dsys, Ex_min, Ey_min, Ex_max, Ey_max)
            If ecd = 0 Then
                Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                Csys = Int((Ey_max - Dsys) * Ez_scl)
                Pic_bm.DrawLine(Pens.White, Csxs, Csys + 13, Csxs, Csys)
            End If
            ' Midpoints are taken for Pzp(1)/Pzp(2), Pzp(3)/Pzp(4), and so on. With Nzp 6 that
            ' gives two midpoints, and Pzp(5) gets no tick of its own.
            for kk = 1 To Jzh(0).Nzp - 2 Step 2
                Dsxs = (Jzh(0).Pzp(kk) + Jzh(0).Pzp(kk + 1)) / 2
                Dsys = 0
                ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxs, Dsys, Ex_min, Ey_min, Ex_max, Ey_max)
                If ecd = 0 Then
                    Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                    Csys = Int((Ey_max - Dsys) * Ez_scl)
                    Pic_bm.DrawLine(Pens.White, Csxs, Csys + 13, Csxs, Csys)
                End If
            Next kk
            Dsxs = Jzh(0).zp(0).X(Jzh(0).zp(0).np - 1)
            Dsys = 0
            ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxs, Dsys, Ex_min, Ey_min, Ex_max, Ey_max)
            If ecd = 0 Then
                Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                Csys = Int((Ey_max - Dsys) * Ez_scl)
                Pic_bm.DrawLine(Pens.White, Csxs, Csys + 13, Csxs, Csys)
            End If
        End If

        ' Logical points Pzi get 1x1 dots on the same axis, with no ticks.
        for kk = 0 To Jzh(0).Nzi - 1
            Dsxs = Jzh(0).Pzi(kk)
            Dsys = 0
            ecd = CalTool.funCal_lsoto(Dsxs, Dsys, Dsxs, Dsys, Ex_min, Ey_min, Ex_max, Ey_max)
            If ecd = 0 Then
                Csxs = Int((Dsxs - Ex_min) * Ez_scl)
                Csys = Int((Ey_max - Dsys) * Ez_scl)
                Pic_bm.FillEllipse(Brushes.White, Csxs, Csys, 1, 1)
            End If
        Next kk

    End Sub

    'デバック035
    ''' <summary>
    ''' 選択した設備表の呼び名を表示
    '''   Frm_PC.Cmb_gm0901.Text  　　機種名
    '''   Frm_PC.Cmb_gm0904.Text  　　設備名(略)
    ''' </summary>
    ''' <param name="Pic_bm"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub EK_Title(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        Dim Fn14 As New Font("ＭＳ Ｐゴシック", 14)
        Dim Strx As String

        ' The title joins the two frmMain combo box texts with a full-width dash and is drawn in
        ' white at 7,7 px.
        Strx = frmMain.Cmb_gm0901.Text + "－" + frmMain.Cmb_gm0904.Text
        Pic_bm.DrawString(Strx, Fn14, Brushes.White, 7, 7)
        Fn14.Dispose()
    End Sub

    'デバック0036
    ''' <summary>
    ''' 選択範囲を拡大して表示
    ''' </summary>
    ''' <param name="gxa"></param>
    ''' <param name="gya"></param>
    ''' <param name="gxb"></param>
    ''' <param name="gyb"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub Big_Disp_EK(ByVal gxa As Integer, ByVal gya As Integer, ByVal gxb As Integer, ByVal gyb As Integer, ByVal Pic_gm As PictureBox)
        '拡大
        If Ez_scl <= 0 Then Exit Sub '110430ins
        Dim Dxa As Double
        Dim Dya As Double
        Dim Dxb As Double
        Dim Dyb As Double
        Dim Dxr As Double
        Dim Dxl As Double
        Dim Dxt As Double
        Dim Dxb1 As Double

        ' The drag corners are converted back to world units with the inverse of the drawing
        ' transform, the same formula GzToKz_EK uses.
        Dxa = (gxa - Ezx_min) / Ez_scl + Ex_min
        Dya = -(gya - Ezy_min) / Ez_scl + Ey_max
        Dxb = (gxb - Ezx_min) / Ez_scl + Ex_min
        Dyb = -(gyb - Ezy_min) / Ez_scl + Ey_max

        ' A box narrower than 0.3 world units on either side counts as no selection, and the view
        ' is repainted unchanged.
        If (Math.Abs(Dxa - Dxb) < 0.3) Or (Math.Abs(Dya - Dyb) < 0.3) Then
            Pic_gm.Refresh()
            Exit Sub
        End If
        ' The corners are ordered so the drag direction does not matter.
        If Dxa < Dxb Then
            Ex_max = Dxb
            Ex_min = Dxa
        Else
            Ex_max = Dxa
            Ex_min = Dxb
        End If
        If Dya < Dyb Then
            Ey_max = Dyb
            Ey_min = Dya
        Else
            Ey_max = Dya
            Ey_min = Dyb
        End If

        ' A small margin is added: 0.1 per side when the span is under 10, otherwise 1%. For
        ' example, X 2..5 becomes 1.9..5.1, and X 20..30 becomes 19.9..30.1.
        If Ex_max - Ex_min < 10 Then
            Dxr = Ex_max + 0.1  '2009.09.09
            Dxl = Ex_min - 0.1
        Else
            Dxr = Ex_max + (Ex_max - Ex_min) * 0.01
            Dxl = Ex_min - (Ex_max - Ex_min) * 0.01
        End If
        If Ey_max - Ey_min < 10 Then
            Dxt = Ey_max + 0.1
            Dxb1 = Ey_min - 0.1
        Else
            Dxt = Ey_max + (Ey_max - Ey_min) * 0.01
            Dxb1 = Ey_min - (Ey_max - Ey_min) * 0.01
        End If
        Ex_min = Dxl
        Ey_min = Dxb1
        Ex_max = Dxr
        Ey_max = Dxt
        ' EK_Scl then fits the box to the picture's aspect, so on one axis the shown area can be
        ' wider than the box.
        EK_Scl()  '拡大率算出
        Pic_gm.Refresh()
    End Sub

    'デバック0037
    ''' <summary>
    ''' 選択により縮小
    '''   EK_Scl()  　　EK設備表拡大率算出
    ''' </summary>
    ''' <param name="gxa"></param>
    ''' <param name="gya"></param>
    ''' <param name="gxb"></param>
    ''' <param name="gyb"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub Small_Disp_EK(ByVal gxa As Integer, ByVal gya As Integer, ByVal gxb As Integer, ByVal gyb As Integer, ByVal Pic_gm As PictureBox)
        '縮小
        If Ez_scl <= 0 Then Exit Sub '110430ins
        Dim Dxa As Double
        Dim Dya As Double
        Dim Dxb As Double
        Dim Dyb As Double
        Dim Dxc As Double '中心点
        Dim Dyc As Double
        Dim Dxce As Double
        Dim Dxcb As Double
        Dim Dyce As Double
        Dim Dycb As Double
        Dim Dytp As Double
        Dim Dybt As Double
        Dim Dscl As Double
        Dim xScl As Double
        Dim yScl As Double

        Dxa = (gxa - Ezx_min) / Ez_scl + Ex_min
        Dya = -(gya - Ezy_min) / Ez_scl + Ey_max
        Dxb = (gxb - Ezx_min) / Ez_scl + Ex_min
        Dyb = -(gyb - Ezy_min) / Ez_scl + Ey_max

        ' With a box under 0.01 world units on either side, this exits without repainting.
        If (Math.Abs(Dxa - Dxb) < 0.01) Or (Math.Abs(Dya - Dyb) < 0.01) Then
            Exit Sub
        End If

        '縮小最中点
        Dxc = (Dxa + Dxb) / 2
        Dyc = (Dya + Dyb) / 2
        '旧中心点
        Dxce = (Ex_min + Ex_max) / 2
        Dyce = (Ey_min + Ey_max) / 2
        '現内枠
        Dxcb = Ex_max - Dxc
        Dycb = Dxc - Ex_min
        Dytp = Ey_max - Dyc
        Dybt = Dyc - Ey_min

        ' Dscl is the box size as a fraction of the window on the axis where that fraction is
        ' smaller, so the stronger zoom-out wins.
        xScl = Math.Abs(Dxa - Dxb) / (Ex_max - Ex_min)
        yScl = Math.Abs(Dya - Dyb) / (Ey_max - Ey_min)

        If xScl < yScl Then
            Dscl = xScl
        Else
            Dscl = yScl
        End If
        ' Both branches compute the same values. The old centre is kept and each edge distance is
        ' divided by Dscl. For example, window X 0..100 with box 40..60 (fraction 0.2, the
        ' smaller) gives X -200..300.
        If Dxa < Dxb Then
            Ex_max = Dxce + Dxcb / Dscl
            Ex_min = Dxce - Dycb / Dscl
        Else
            Ex_max = Dxce + Dxcb / Dscl
            Ex_min = Dxce - Dycb / Dscl
        End If

        If Dya < Dyb Then
            Ey_max = Dyce + Dytp / Dscl
            Ey_min = Dyce - Dybt / Dscl
        Else
            Ey_max = Dyce + Dytp / Dscl
            Ey_min = Dyce - Dybt / Dscl
        End If

        '拡大率算出
        EK_Scl()

        Pic_gm.Refresh()   '描画画面クリア要求

    End Sub

    'デバック0038
    ''' <summary>
    ''' 移動
    ''' </summary>
    ''' <param name="dsw"></param>
    ''' <param name="Pic_gm"></param>
    ''' <remarks></remarks>
    Public Sub Move_Disp_EK(ByVal dsw As Integer, ByVal Pic_gm As PictureBox)
        ' 移動
        If dsw = 0 Then '上
            ' Each step shifts the window by 10 pixels' worth of world units, which is 2.5 at
            ' Ez_scl 4. dsw 0 lowers the window, 1 raises it, 2 moves it right, and any other
            ' value moves it left; Ez_scl is unchanged.
            Ey_min -= 10 / Ez_scl
            Ey_max -= 10 / Ez_scl
        ElseIf dsw = 1 Then
            Ey_min += 10 / Ez_scl
            Ey_max += 10 / Ez_scl
        ElseIf dsw = 2 Then
            Ex_min += 10 / Ez_scl
            Ex_max += 10 / Ez_scl
        Else
            Ex_min -= 10 / Ez_scl
            Ex_max -= 10 / Ez_scl
        End If
        Pic_gm.Refresh()
    End Sub

    'デバック0039
    ''' <summary>
    ''' 画面座標から実座標に変換
    ''' </summary>
    ''' <param name="Gx"></param>
    ''' <param name="Gy"></param>
    ''' <param name="kx"></param>
    ''' <param name="ky"></param>
    ''' <remarks></remarks>
    Public Sub GzToKz_EK(ByVal Gx As Integer, ByVal Gy As Integer, ByRef kx As Double, ByRef ky As Double)
        ' This is the inverse of KzToGz_EK, since Ezx_min and Ezy_min are 0. For example, pixel
        ' 200 at Ez_scl 4 with Ex_min -50 gives x 0. Screen y grows downward, so it is subtracted
        ' from the window top.
        kx = (Gx - Ezx_min) / Ez_scl + Ex_min
        ky = -(Gy - Ezy_min) / Ez_scl + Ey_max
    End Sub

    'デバック0040
    ''' <summary>
    ''' 実座標から画面座標に変換
    ''' </summary>
    ''' <param name="kx"></param>
    ''' <param name="ky"></param>
    ''' <param name="Gx"></param>
    ''' <param name="Gy"></param>
    ''' <remarks></remarks>
    Public Sub KzToGz_EK(ByVal kx As Double, ByVal ky As Double, ByRef Gx As Integer, ByRef Gy As Integer)
        ' Int floors, so a point just left of the window gives -1 rather than 0. Points outside
        ' the window give pixels outside the picture.
        Gx = Int((kx - Ex_min) * Ez_scl)
        Gy = Int((Ey_max - ky) * Ez_scl)
    End Sub
End Module
End Namespace
