' Stand-in for PCFileCreate.exe, the maker's program that makes the result files the results screen
' (frmRslt, frmRTList) and the report read. It is not rebuilt and no structural analysis is done:
' each member gets plain values from the project's dimensions (self weight of the section, span
' lengths between the pile rows, bar counts of the project, one simple rectangular-section check),
' written in the layout ReadData_Rslt and what it calls read (src/JBK_PC/FILE_IO_RT.vb).
' Reads : CAL_FILE (6th line n: 0 after a calculation or the results screen, 1 after Open or when
'         the results are made again), CAL_DATA (type VB_Ps as Read_CAL_DATA reads it), and the
'         project: PCJ_WIN.CAL when n = 0 (the data just calculated), PCJ_WIN_SI.CAL when n = 1
'         (the data of the last calculation; none → no results).
' Writes: Cal_shgn.csv and, for VB_Ps = 0 (受梁), Uke_data.csv with one 支点部 per pile row and one
'         支間部 per span of the calculation direction; for VB_Ps <> 0 (主桁), Syk_data.csv with the
'         連結部 (1右,2左,...,n左) and 支間部, and Ykk_data.csv with one 横桁 section per span.
'         CAL_FLG (1 line, 0) and, when n = 1 and it is missing, CEK_FLG (0, VB_Hk, VB_Po, VB_Ps).
'         Result files that already exist are kept, so the bar diameters saved by frmRslt's OK stay.
'         The project's results are kept beside it, in <folder><title> of CAL_FILE's lines 2 and 1
'         with .Uke (受梁) or .Syk (主桁): written when n = 0; when n = 1 the result files
'         missing are read back from it, if it is there, instead of made from PCJ_WIN_SI.CAL.
Namespace JBK_PC
Module PCFileCreate

    ''' <summary>
    ''' 部材の片側（上側 0 / 下側 1）の照査値
    ''' </summary>
    Private Class SideRslt
        Public d, Md, Ms, Vd, Vs As Double
        Public Dan As Integer
        Public Hon(2) As Integer
        Public Kei As Double
        Public As_, pw, x, Ts, Mu, Ratio As Double
        Public k1, k2, k3, c, wlim, xe, Sgc, Sgs, wsg As Double
        Public Bd, Bp, Bn, Vcd, Vsd, Vyd, RatioV, Vwd, RatioW, Sgwd As Double
    End Class

    ''' <summary>
    ''' 1部材（支点部・連結部・支間部）
    ''' </summary>
    Private Class Member
        Public L As Double
        Public Sup As Boolean
        Public HKei, HAw As Double
        Public Sd(1) As SideRslt
    End Class

    Private ReadOnly TKK() As Double = {6, 10, 13, 16, 19, 22, 25, 29, 32, 35, 38, 41, 51}
    Private fck, fcd, fyd, fud, Es, Ec, Gi, Gf, Gb As Double
    Private bw, hh As Double        '部材幅・高さ (mm)
    Private w As Double             '単位長さ当たりの自重 (kN/m)
    Private Bmx As BmDat
    Private HTKb As Integer         '0:受梁の HTK(0..1)、2:横桁の HTK(2..3)
    Private XS() As Double
    Private NS As Integer
    Private Mb() As Member
    Private Nin(2) As Integer

    Function Main() As Integer
        Dim N As Integer
        Dim Src As String
        Dim Files() As String

        If Read_CAL("CAL_FILE") <> 0 Then
            Console.WriteLine("PCFileCreate: CAL_FILE を読めません")
            Return 1
        End If
        N = VB_N
        Dim Cf() As String = IO.File.ReadAllLines("CAL_FILE", SJIS)
        Dim Keep As String = Cf(1) & Cf(0) & If(VB_Ps = 0, ".Uke", ".Syk")
        Read_CAL("CAL_DATA")
        If N = 0 Then Src = "PCJ_WIN.CAL" Else Src = "PCJ_WIN_SI.CAL"
        If VB_Ps = 0 Then
            Files = New String() {"Cal_shgn.csv", "Uke_data.csv"}
        Else
            Files = New String() {"Cal_shgn.csv", "Syk_data.csv", "Ykk_data.csv"}
        End If

        If N = 1 And IO.File.Exists(Keep) And Not Array.TrueForAll(Files, Function(f) IO.File.Exists(f)) Then
            Load_Rslt(Keep)
        End If
        If Not Array.TrueForAll(Files, Function(f) IO.File.Exists(f)) Then
            If Not IO.File.Exists(Src) Then Return 0 '計算していない
            If Read_PCJ(Src) <> 0 Then
                Console.WriteLine("PCFileCreate: " & Src & " を読めません")
                Return 1
            End If
            XS = Sup_Pos(VB_Hk)
            NS = XS.Length
            If NS < 2 Then Return 0
            Set_Members()
            Write_Cal_shgn()
            If VB_Ps = 0 Then
                Write_Uke_data()
            Else
                Write_Syk_data()
                Write_Ykk_data()
            End If
        End If

        If N = 0 Then Save_Rslt(Keep, Files)
        Write_Lines("CAL_FLG", New String() {"0"})
        If N = 1 And Not IO.File.Exists("CEK_FLG") Then
            Write_Lines("CEK_FLG", New String() {"0", CStr(VB_Hk), CStr(VB_Po), CStr(VB_Ps)})
        End If
        Return 0
    End Function

    ''' <summary>
    ''' プロジェクトの計算結果（Keep）：結果ファイルごとに、その名前、行数、その行。
    ''' </summary>
    Private Sub Save_Rslt(ByVal Keep As String, ByVal Files() As String)
        Dim T As New List(Of String)
        Dim s() As String
        For Each f As String In Files
            s = IO.File.ReadAllLines(f, SJIS)
            T.Add(f) : T.Add(CStr(s.Length)) : T.AddRange(s)
        Next f
        Try
            Write_Lines(Keep, T)
        Catch ex As Exception
            Console.WriteLine("PCFileCreate: " & Keep & " に書けません")
        End Try
    End Sub

    Private Sub Load_Rslt(ByVal Keep As String)
        Dim s() As String = IO.File.ReadAllLines(Keep, SJIS)
        Dim i As Integer = 0
        Dim n As Integer
        Do While i + 1 < s.Length
            n = CInt(s(i + 1))
            Dim T(n - 1) As String
            Array.Copy(s, i + 2, T, 0, n)
            Write_Lines(s(i), T)
            i = i + 2 + n
        Loop
    End Sub

    '数値を "," でつないだ1行
    Private Function Ln(ByVal ParamArray v() As Double) As String
        Return String.Join(",", Array.ConvertAll(v, Function(x) NumStr(x)))
    End Function

    '長さ：10 未満は m とみて mm に直す
    Private Function MM(ByVal v As Double) As Double
        If v > 0 And v < 10 Then Return v * 1000
        Return v
    End Function

    Private Function Nz(ByVal v As Double, ByVal Def As Double) As Double
        If v > 0 Then Return v
        Return Def
    End Function

    ''' <summary>
    ''' 材料・断面・部材を決め、部材ごとに照査値を計算する。
    ''' </summary>
    Private Sub Set_Members()
        Dim i, s As Integer
        Dim gam, L As Double

        fck = Nz(Fck_u, 30)
        fcd = fck / Nz(GanmaM(0, 0), 1.3)
        fyd = Nz(Fyk, 345) / Nz(GanmaM(0, 1), 1)
        fud = Nz(Fuk, 490) / Nz(GanmaM(0, 1), 1)
        Es = Nz(Ess, 200) : If Es < 1000 Then Es = Es * 1000
        Ec = Nz(Eck, 28) : If Ec < 1000 Then Ec = Ec * 1000
        Gi = Nz(GanmaI(0), 1)
        Gf = Nz(GanmaF(0, 0), 1)
        Gb = Nz(GanmaB(0, 0), 1.1)

        If VB_Ps = 0 Then
            '受梁：高さ a(5)（m）。幅は入力に無いので高さと同じ正方形断面とする
            hh = Nz(MM(Uke_a(5)), 1000)
            bw = hh
            gam = Nz(U_Gnma, 24.5)
            Bmx = Bm(0) : HTKb = 0
            Nin(0) = NS : Nin(1) = NS - 1
        Else
            '主桁：腹部幅 bw_yk、有効高さ dw_yk（mm）
            bw = Nz(bw_yk, 400)
            hh = Nz(Math.Max(dw_yk(0), dw_yk(1)), 500) + 100
            gam = Nz(H_Gnma, 24.5)
            Bmx = Bm(1) : HTKb = 2
            Nin(0) = 2 * (NS - 1) : Nin(1) = NS - 1
        End If
        Nin(2) = Nin(0) + Nin(1)
        w = gam * bw / 1000 * hh / 1000 + Jo_Kju(0) * bw / 1000

        ReDim Mb(Nin(2) - 1)
        For i = 0 To Nin(0) - 1
            If VB_Ps = 0 Then
                '支点 i：隣の支間の長い方
                L = 0
                If i > 0 Then L = XS(i) - XS(i - 1)
                If i < NS - 1 Then L = Math.Max(L, XS(i + 1) - XS(i))
            Else
                '連結部 1右,2左,2右,3左,...：接する支間は i\2
                s = i \ 2
                L = XS(s + 1) - XS(s)
            End If
            Mb(i) = New_Member(L, True)
        Next i
        For s = 0 To Nin(1) - 1
            Mb(Nin(0) + s) = New_Member(XS(s + 1) - XS(s), False)
        Next s
    End Sub

    ''' <summary>
    ''' 支点部：上側 wL²/10、下側 wL²/40、せん断 wL/2。支間部：上側 wL²/40、下側 wL²/14、せん断 wL/4。
    ''' </summary>
    Private Function New_Member(ByVal L As Double, ByVal Sup As Boolean) As Member
        Dim m As New Member
        Dim j As Integer
        Dim k As Integer = HTKb + If(Sup, 0, 1)
        Dim Ms(1), Vs As Double

        m.L = L : m.Sup = Sup
        If Sup Then
            Ms(0) = w * L * L / 10 : Ms(1) = w * L * L / 40 : Vs = w * L / 2
        Else
            Ms(0) = w * L * L / 40 : Ms(1) = w * L * L / 14 : Vs = w * L / 4
        End If
        '径の番号は「なし」が 0、D6 が 1
        If HTK_TKei(k) > 0 Then m.HKei = TKK(Math.Min(HTK_TKei(k) - 1, 12))
        m.HAw = Math.PI * m.HKei ^ 2 / 4 * 2 * Math.Max(HTK_Cple(k), 1)
        For j = 0 To 1
            m.Sd(j) = Check_Side(j, Ms(j), Vs, m.HAw, Nz(MM(HTK_Pich(k)), 250))
        Next j
        Return m
    End Function

    ''' <summary>
    ''' 片側の照査：鉄筋径はプロジェクトの段ごとの本数で γi·Md/Mu &lt; 1 となる最小の径。
    ''' </summary>
    Private Function Check_Side(ByVal j As Integer, ByVal Ms As Double, ByVal Vs As Double, ByVal Aw As Double, ByVal Pich As Double) As SideRslt
        Dim r As New SideRslt
        Dim t, Nb As Integer
        Dim n, np, cs As Double

        r.d = Nz(MM(Bmx.ykTK(j)), hh - Nz(MM(Bmx.ykBh(j)), 100))
        r.d = Math.Max(Math.Min(r.d, hh - 30), 50)
        r.Ms = Ms : r.Md = Gf * Ms : r.Vs = Vs : r.Vd = Gf * Vs
        r.Dan = Math.Min(Bmx.TKDan(j), 3)
        For t = 0 To r.Dan - 1
            r.Hon(t) = Math.Max(Bmx.TKDN(j, t), 0)
            Nb = Nb + r.Hon(t)
        Next t
        If Nb = 0 Then r.Dan = 1 : r.Hon(0) = 4 : Nb = 4

        '曲げ耐力（等価応力ブロック 0.85×0.8）
        For t = 2 To 12
            r.Kei = TKK(t)
            r.As_ = Nb * Math.PI * r.Kei ^ 2 / 4
            r.x = r.As_ * fyd / (0.68 * fcd * bw)
            r.Ts = r.As_ * fyd / 1000
            r.Mu = r.Ts * (r.d - 0.4 * r.x) / 1000 / Gb
            r.Ratio = Gi * r.Md / r.Mu
            If r.Ratio < 1 Then Exit For
        Next t
        r.pw = r.As_ / (bw * r.d)

        'ひび割れ幅
        n = Es / Ec
        np = n * r.pw
        r.xe = r.d * (-np + Math.Sqrt(np * np + 2 * np))
        r.Sgc = 2 * r.Ms * 1000000.0 / (bw * r.xe * (r.d - r.xe / 3))
        r.Sgs = r.Ms * 1000000.0 / (r.As_ * (r.d - r.xe / 3))
        r.k1 = 1
        r.k2 = 15 / (fck + 20) + 0.7
        r.k3 = 5 * (r.Dan + 2) / (7 * r.Dan + 8)
        r.c = Nz(MM(Bmx.jkBh(j)), Math.Max(hh - r.d - r.Kei / 2, 20))
        cs = bw / Math.Max(r.Hon(0), 1)
        r.wsg = 1.1 * r.k1 * r.k2 * r.k3 * (4 * r.c + 0.7 * (cs - r.Kei)) * (r.Sgs / Es + Nz(EpF(0), 0.00015))
        r.wlim = Nz(Wlim(0, 0), 0.005) * r.c

        'せん断耐力
        r.Bd = Math.Min((1000 / r.d) ^ 0.25, 1.5)
        r.Bp = Math.Min((100 * r.pw) ^ (1 / 3), 1.5)
        r.Bn = 1
        r.Vcd = r.Bd * r.Bp * r.Bn * Math.Min(0.2 * fcd ^ (1 / 3), 0.72) * bw * r.d / 1000 / 1.3
        r.Vsd = Aw * fyd * (r.d / 1.15) / Pich / 1000 / 1.1
        r.Vyd = r.Vcd + r.Vsd
        r.RatioV = Gi * r.Vd / r.Vyd
        r.Vwd = Math.Min(1.25 * Math.Sqrt(fcd), 7.8) * bw * r.d / 1000 / 1.3
        r.RatioW = Gi * r.Vd / r.Vwd
        If Aw > 0 Then r.Sgwd = Math.Max(0, r.Vs - 0.7 * r.Vcd) * 1000 * Pich / (Aw * r.d / 1.15)
        Return r
    End Function

    ''' <summary>
    ''' Cal_shgn.csv（ReadData_CalShgn の並び）
    ''' </summary>
    Private Sub Write_Cal_shgn()
        Dim T As New List(Of String)
        Dim i, j As Integer
        Dim v As New List(Of Double)

        T.Add(Ln(VB_Ps, VB_Hk, sw_jKptn, HoroCnt))
        T.Add(Ln(KuiCount(0), KuiCount(1), HoH, HoT))
        T.Add(Ln(Fck_u, Fck_s, Eck, Ess, Ess, Fyk, Fuk, InKyd(0), InKyd(1)))
        T.Add(Ln(sw_CAL_TKK, sw_min_TKK, sw_EDIT_HR, 0))
        For i = 0 To 1 : T.Add(Ln(GanmaM(i, 0), GanmaM(i, 1), GanmaM(i, 2))) : Next i
        For i = 0 To 9 : T.Add(Ln(GanmaF(i, 0), GanmaF(i, 1), GanmaF(i, 2), GanmaF(i, 3))) : Next i
        For i = 0 To 1 : T.Add(Ln(GanmaI(i * 3), GanmaI(i * 3 + 1), GanmaI(i * 3 + 2))) : Next i
        For i = 0 To 2 : T.Add(Ln(GanmaB(i, 0), GanmaB(i, 1), GanmaB(i, 2), GanmaB(i, 3))) : Next i
        For i = 0 To 1
            T.Add(Ln(Math.Min(Bmx.TKDan(i), 3)))
            If Math.Min(Bmx.TKDan(i), 3) > 0 Then
                v.Clear()
                For j = 0 To Math.Min(Bmx.TKDan(i), 3) - 1 : v.Add(Bmx.TKDN(i, j)) : Next j
                T.Add(Ln(v.ToArray()))
            End If
        Next i
        T.Add(Ln(Bmx.ykBh(0), Bmx.ykBh(1)))
        T.Add(Ln(Bmx.jkBh(0), Bmx.jkBh(1)))
        For i = HTKb To HTKb + 1 : T.Add(Ln(HTK_TKei(i), HTK_Pich(i), HTK_Angl(i), HTK_Cple(i))) : Next i
        T.Add(Ln(bw, hh, hh))
        T.Add(Ln(sw_Wlim, TKsg, Ks_PC, Ks_NC, Ks_MC))
        T.Add(Ln(Wlim(0, 0), Wlim(0, 1)))
        T.Add(Ln(EpF(0), EpF(1)))
        T.Add(Ln(R_Crp(0), R_Crp(1)))
        T.Add(Ln(HDanse, YDanse))
        T.Add(Ln(Yko_H0(0), Yko_H0(1)))
        T.Add(Ln(dw_yk(0), dw_yk(1), bw_yk, bw_yk))
        T.Add(Ln(Horo_Aa(0), Horo_Aa(1), 0))
        T.Add(Ln(Horo_yu(0), Horo_yu(1), 0))
        T.Add(Ln(Horo_yl(0), Horo_yl(1), 0))
        T.Add(Ln(Horo_ep(0), Horo_ep(1), 0))
        T.Add(Ln(Horo_Ii(0), Horo_Ii(1), 0))
        T.Add(Ln(Horo_wu(0), Horo_wu(1), 0))
        T.Add(Ln(Horo_wl(0), Horo_wl(1), 0))
        T.Add(Ln(Horo_wp(0), Horo_wp(1), 0))
        For i = 0 To 1 : T.Add(Ln(T_Kei(i), K_Kei(i), 0, HHons(i))) : Next i
        T.Add(Ln(Alph_p, Beta_p, 0))
        Write_Lines("Cal_shgn.csv", T)
    End Sub

    '結果ファイルの1行目：版番号、方向、検討位置、種類
    Private Function Head() As String
        Return Val(SYS_VER) & "," & VB_Hk & "," & VB_Po & "," & VB_Ps
    End Function

    '材料の設計強度（降伏と破壊3行、f'cd・f'pcd・f'vcd・f'wcd を支点部と支間部で6行）
    Private Sub Add_Zairyo(ByVal T As List(Of String))
        Dim i As Integer
        For i = 0 To 2 : T.Add(Ln(fyd, fud)) : Next i
        For i = 0 To 5
            T.Add(Ln(fcd, 0, Math.Min(0.2 * fcd ^ (1 / 3), 0.72), Math.Min(1.25 * Math.Sqrt(fcd), 7.8)))
        Next i
    End Sub

    ''' <summary>
    ''' 断面力の並び：Se/Me 7行、S/M 16行、終局 7×(1+7×2)行、使用 4×(1+7×2)行（各行の最初の組だけ値）。
    ''' pre は Syk_data の先頭の5行（6欄）、Sg は Syk_data の Sgped 行を入れるかどうか。
    ''' </summary>
    Private Sub Add_Forces(ByVal T As List(Of String), ByVal m As Member, ByVal Pre As Boolean, ByVal Sg As Boolean)
        Dim i, l As Integer
        Dim S0 As SideRslt = m.Sd(0)
        Dim S1 As SideRslt = m.Sd(1)
        Dim Msg As Double = If(m.Sup, -S0.Ms, S1.Ms)
        If Pre Then
            T.Add(Ln(S0.Vs, S0.Vs, S1.Vs, Msg, S0.Ms, S1.Ms))
            For i = 1 To 4 : T.Add(Ln(0, 0, 0, 0, 0, 0)) : Next i
        End If
        T.Add(Ln(S0.Vs, Msg))
        For i = 1 To 6 : T.Add(Ln(0, 0)) : Next i
        T.Add(Ln(S0.Vs, S1.Vs, S0.Ms, S1.Ms))
        For i = 1 To 15 : T.Add(Ln(0, 0, 0, 0)) : Next i
        If Sg Then T.Add(Ln(S1.Sgc, 0, 0))
        For i = 0 To 6
            If i = 0 Then T.Add(Ln(S0.Vd, S1.Vd, S0.Md, S1.Md)) Else T.Add(Ln(0, 0, 0, 0))
            For l = 0 To 13 : T.Add(Ln(0, 0, 0, 0)) : Next l
        Next i
        For i = 0 To 3
            If i = 0 Then T.Add(Ln(S0.Vs, S1.Vs, S0.Ms, S1.Ms)) Else T.Add(Ln(0, 0, 0, 0))
            For l = 0 To 13 : T.Add(Ln(0, 0, 0, 0)) : Next l
        Next i
    End Sub

    '鉄筋：有効高さ・鉄筋量・鉄筋比、段数、段ごとの本数と径
    Private Sub Add_Bars(ByVal T As List(Of String), ByVal r As SideRslt)
        Dim t1 As Integer
        T.Add(Ln(r.d, r.As_, r.pw))
        T.Add(Ln(r.Dan))
        For t1 = 0 To r.Dan - 1 : T.Add(Ln(r.Hon(t1), r.Kei)) : Next t1
    End Sub

    ''' <summary>
    ''' Uke_data.csv（ReadData_Rslt_Uk の並び）
    ''' </summary>
    Private Sub Write_Uke_data()
        Dim T As New List(Of String)
        Dim i, j, k, m As Integer
        Dim r As SideRslt

        T.Add(Head())
        Add_Zairyo(T)
        T.Add(Ln(fyd))
        T.Add(Ln(fyd / Es, 0, 0))
        T.Add(Ln(Nin(2)))
        For i = 0 To 1
            T.Add(Nin(i) & "," & If(i = 0, "支点部数", "支間部数"))
            For j = 0 To Nin(i) - 1
                Add_Forces(T, Mb(If(i = 0, j, j + Nin(0))), False, False)
            Next j
        Next i
        For i = 0 To 1
            T.Add(Nin(i) & "," & If(i = 0, "支点部数", "支間部数"))
            For j = 0 To Nin(i) - 1
                k = If(i = 0, j, j + Nin(0))
                For m = 0 To 1
                    r = Mb(k).Sd(m)
                    Add_Bars(T, r)
                    T.Add(Ln(Mb(k).HKei, Mb(k).HAw))
                    T.Add(Ln(0, 0))
                    T.Add(Ln(r.Vd, r.Md))
                    T.Add(Ln(0.68 * fcd * bw, r.Ts))
                    T.Add(Ln(1, r.x, 0.0035 * (r.d - r.x) / r.x))
                    T.Add(Ln(r.Mu, r.Ratio))
                    T.Add(Ln(r.Bd, r.Bp, r.Bn))
                    T.Add(Ln(r.Vcd, r.Vsd, r.Vyd))
                    T.Add(Ln(r.RatioV, r.Vwd, r.RatioW))
                    T.Add(Ln(r.Vs, r.Ms))
                    T.Add(Ln(r.k1, r.k2, r.k3))
                    T.Add(Ln(0, 0, 0))
                    T.Add(Ln(r.c, r.wlim, r.xe))
                    T.Add(Ln(r.Sgc, r.Sgs, r.wsg))
                    T.Add(Ln(r.Vcd, r.Sgwd))
                Next m
            Next j
        Next i
        Write_Lines("Uke_data.csv", T)
    End Sub

    ''' <summary>
    ''' Syk_data.csv（ReadData_Rslt_Sk の並び）。Hr(0) 耳桁・Hr(1) 中桁は同じ値。
    ''' </summary>
    Private Sub Write_Syk_data()
        Dim T As New List(Of String)
        Dim i, j, k, l, m As Integer
        Dim r As SideRslt
        Dim Sgma As Double

        T.Add(Head())
        Add_Zairyo(T)
        T.Add(Ln(fyd, 0.4 * fck, 0.4 * fck, Nz(InKyd(0), 1810), 0.4 * fck, Ddmax, 0.23 * fck ^ (2 / 3), 0.23 * Nz(Fck_s, fck) ^ (2 / 3)))
        T.Add(Ln(fyd / Es, 0, 0, 0, 0, 0, 0, 0))
        T.Add(Ln(w, w))
        T.Add(Ln(0, 0, 0, 0, 0))
        T.Add(Ln(Nin(2)))
        For i = 0 To 1
            T.Add(Nin(i) & "," & If(i = 0, "連結部数", "支間部数"))
            For j = 0 To Nin(i) - 1
                k = If(i = 0, j, j + Nin(0))
                For l = 0 To 1
                    If i = 0 Then Add_Forces(T, Mb(k), True, False)
                    Add_Forces(T, Mb(k), True, True)
                Next l
            Next j
        Next i
        For i = 0 To 1
            T.Add(Nin(i) & "," & If(i = 0, "連結部数", "支間部数"))
            For j = 0 To Nin(i) - 1
                k = If(i = 0, j, j + Nin(0))
                If i = 0 Then
                    For l = 0 To 1
                        r = Mb(k).Sd(l)
                        Add_Bars(T, r)
                        T.Add(Ln(Mb(k).HKei, Mb(k).HAw))
                        T.Add(Ln(0.68 * fcd * bw, r.Ts))
                        T.Add(Ln(1, r.x, 0.0035 * (r.d - r.x) / r.x))
                        T.Add(Ln(r.Bd, r.Bp, r.Bn))
                        For m = 0 To 1
                            T.Add(Ln(0, 0))
                            T.Add(Ln(r.Vd, r.Md))
                            T.Add(Ln(r.Mu, r.Ratio))
                            T.Add(Ln(r.Vcd, r.Vsd, r.Vyd))
                            T.Add(Ln(r.RatioV, r.Vwd, r.RatioW))
                        Next m
                        T.Add(Ln(r.k1, r.k2, r.k3))
                        T.Add(Ln(0, 0, 0))
                        T.Add(Ln(r.c, r.wlim, r.xe))
                        T.Add(Ln(r.Vcd))
                        For m = 0 To 1
                            T.Add(Ln(r.Vs, r.Ms))
                            T.Add(Ln(r.Sgc, r.Sgs, r.wsg))
                            T.Add(Ln(r.Sgwd))
                        Next m
                    Next l
                End If
                T.Add(Ln(Mb(k).HKei, Mb(k).HAw, Mb(k).Sd(0).d, Mb(k).Sd(1).d))
                For l = 0 To 1
                    For m = 0 To 1
                        r = Mb(k).Sd(m)
                        T.Add(Ln(0, 0))
                        T.Add(Ln(r.Vd, r.Md))
                        T.Add(Ln(1, 0.68 * fcd * bw * r.x / 1000, 0, 0))
                        T.Add(Ln(r.x, r.x / r.d, 0.0035 * (r.d - r.x) / r.x))
                        T.Add(Ln(r.Ts, r.Mu, r.Ratio))
                        T.Add(Ln(0, r.Bd, r.Bp, r.Bn))
                        T.Add(Ln(r.Vcd, r.Vsd, r.Vyd, r.RatioV))
                        T.Add(Ln(r.Vwd, r.RatioW))
                    Next m
                    For m = 0 To 1
                        T.Add(Ln(0, 0))
                        T.Add(Ln(Mb(k).Sd(m).Vs, Mb(k).Sd(m).Ms))
                    Next m
                    '目違い部の応力度（σ = M/Z、Z = b·h²/6）
                    Sgma = Mb(k).Sd(1).Ms * 1000000.0 / (bw * hh * hh / 6)
                    For m = 0 To 6
                        For j2 As Integer = 0 To 1
                            T.Add(Ln(Sgma, Sgma))
                        Next j2
                        T.Add(Ln(0, 0, Mb(k).Sd(1).Ms, 0))
                    Next m
                    T.Add(Ln(1, 0, Sgma, Sgma))
                    T.Add(Ln(0, 0, 0))
                Next l
            Next j
        Next i
        Write_Lines("Syk_data.csv", T)
    End Sub

    ''' <summary>
    ''' Ykk_data.csv（ReadData_Rslt_Yk の並び）。支間ごとの横桁1断面、幅・高さは横桁の B・H。
    ''' </summary>
    Private Sub Write_Ykk_data()
        Dim T As New List(Of String)
        Dim i, j, k As Integer
        Dim b, h, d, L, Ms, Md, As_, x, Mu, Sgma As Double

        b = Nz(MM(Yko_B0(0)), 400)
        h = Nz(MM(Yko_H0(0)), 800)
        d = h - 100
        As_ = 4 * Math.PI * 22 ^ 2 / 4
        x = As_ * fyd / (0.68 * fcd * b)
        Mu = As_ * fyd * (d - 0.4 * x) / 1000000.0 / Gb

        T.Add(CStr(Val(SYS_VER)))
        T.Add(Ln(0, 0, 0, 0, 0))
        T.Add(Ln(Nin(1)))
        For i = 0 To Nin(1) - 1
            L = XS(i + 1) - XS(i)
            Ms = Nz(K_Gnma, 24.5) * b / 1000 * h / 1000 * L * L / 8
            Md = Gf * Ms
            T.Add(Ln(Md, Ms, Ms, Ms))
            T.Add(Ln(Md, Md))
            T.Add(Ln(0, 0)) : T.Add(Ln(0, 0))
            T.Add(Ln(0, 0, 0))
            For j = 0 To 5
                If j = 0 Or j = 3 Then T.Add(Ln(Md, Md)) Else T.Add(Ln(0, 0))
                For k = 0 To 13 : T.Add(Ln(0, 0)) : Next k
            Next j
        Next i
        T.Add("0")
        For i = 0 To Nin(1) - 1
            L = XS(i + 1) - XS(i)
            Ms = Nz(K_Gnma, 24.5) * b / 1000 * h / 1000 * L * L / 8
            Md = Gf * Ms
            Sgma = Ms * 1000000.0 / (b * h * h / 6)
            T.Add(Ln(0, Md)) : T.Add(Ln(0, Md))
            For j = 0 To 1
                For k = 0 To 1
                    T.Add(Ln(0.68 * fcd * b * x / 1000, 0, 0))
                    T.Add(Ln(0.0035 * (d - x) / x, 1))
                    T.Add(Ln(x, x / d, As_ * fyd / 1000))
                    T.Add(Ln(Mu, Gi * Md / Mu))
                Next k
            Next j
            T.Add(Ln(0, Ms)) : T.Add(Ln(0, Ms))
            T.Add(Ln(1))
            T.Add(Ln(Ms, Ms))
            For j = 0 To 1
                T.Add(Ln(Sgma, Sgma))
                T.Add(Ln(Sgma, Sgma))
                T.Add(Ln(Sgma, Sgma))
                For k = 0 To 1
                    T.Add(Ln(Sgma, Sgma))
                    T.Add(Ln(Sgma, Sgma))
                Next k
            Next j
        Next i
        T.Add(Ln(b, h, b, h))
        For i = 0 To Nin(1) - 1 : T.Add(Ln(b, b)) : Next i
        Write_Lines("Ykk_data.csv", T)
    End Sub

End Module
End Namespace
