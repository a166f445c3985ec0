' Stand-in for PCEffect.exe, the maker's influence-line engine. It is not rebuilt: this stand-in
' treats the beam of the calculation direction as a continuous beam on rigid supports at the
' pile rows (three-moment equation) and writes its influence lines of bending moment and shear
' in the layout Read_EL_Data and Read_CEK_Flg (src/TALLALOR/Module1.vb) parse.
' Reads : PCJ_WIN.CAL (pile rows), CAL_DATA (検討方向 VB_Hk, 検討位置 VB_Po, 種類 VB_Ps).
' Writes: CEK_FLG    4 lines: 0 (1 when fewer than 2 supports), ek_Hk, ek_Po, ek_Ps (= VB_Hk, VB_Po, VB_Ps)
'         cj_mmm.csv moment lines: n支点, Nzp, {Pzp, np, 0, np×(x,y)}, Nzi, {Pzi, np, 0, np×(x,y)}
'         cj_sss.csv shear lines:  Nzp, {x, np, 0, np×(x,y)}, Nzi, {x, np, 0, np×(x,y)}
'           外周 (zp) = 支点の左右: ek_Ps = 0 は 1左,1右,2左,...,n右 (2n本)、
'                                   ek_Ps <> 0 は 1右,2左,2右,...,n左 (2n-2本)
'           内周 (zi) = 支間中央 1..n-1
'         PC_SW      2 lines (cols 1-11): PC_SW_UKj = 0, PC_SW_SPn = 0 (standard product)
Namespace JBK_PC
Module PCEffect

    Private XS() As Double          '支点座標
    Private NS As Integer           '支点数
    Private PX() As Double          '荷重位置（各支間を10等分）
    Private MS(,) As Double         '荷重位置ごとの支点曲げモーメント

    Function Main() As Integer
        Dim Ok As Integer

        If Read_PCJ("PCJ_WIN.CAL") <> 0 Then
            Console.WriteLine("PCEffect: PCJ_WIN.CAL を読めません")
            Return 1
        End If
        If Read_CAL("CAL_DATA") <> 0 Then
            VB_Hk = S_Hoko
            If S_Hoko = UkehariPos Then VB_Ps = 0 Else VB_Ps = 1
            If VB_Hk = 0 Then VB_Po = HoT Else VB_Po = HoH
        End If

        XS = Sup_Pos(VB_Hk)
        NS = XS.Length
        If NS >= 2 Then Ok = 0 Else Ok = 1

        If Ok = 0 Then
            Cal_Sup_Moment()
            Write_EL("cj_mmm.csv", True)
            Write_EL("cj_sss.csv", False)
        End If
        Write_Lines("PC_SW", New String() {ValToStr(0, "0", 11), ValToStr(0, "0", 11)})
        Write_Lines("CEK_FLG", New String() {CStr(Ok), CStr(VB_Hk), CStr(VB_Po), CStr(VB_Ps)})
        Return 0
    End Function

    ''' <summary>
    ''' 荷重位置ごとに三連モーメント式を解いて中間支点の曲げモーメントを求める（両端は0）。
    ''' </summary>
    Private Sub Cal_Sup_Moment()
        Dim P As New List(Of Double)
        Dim s, t, i, k As Integer
        Dim p0, Lm, Lp, a, w As Double
        Dim bb(), cc(), dd(), rr() As Double

        For s = 0 To NS - 2
            For t = 0 To 9
                P.Add(XS(s) + (XS(s + 1) - XS(s)) * t / 10)
            Next t
        Next s
        P.Add(XS(NS - 1))
        PX = P.ToArray()
        ReDim MS(PX.Length - 1, NS - 1)
        If NS < 3 Then Exit Sub

        ReDim bb(NS - 1), cc(NS - 1), dd(NS - 1), rr(NS - 1)
        For k = 0 To PX.Length - 1
            p0 = PX(k)
            For i = 1 To NS - 2
                Lm = XS(i) - XS(i - 1)
                Lp = XS(i + 1) - XS(i)
                bb(i) = 2 * (Lm + Lp)
                cc(i) = Lp
                rr(i) = 0
                If p0 >= XS(i - 1) And p0 <= XS(i) Then
                    a = p0 - XS(i - 1)
                    rr(i) = rr(i) - a * (Lm * Lm - a * a) / Lm
                End If
                If p0 >= XS(i) And p0 <= XS(i + 1) Then
                    a = XS(i + 1) - p0
                    rr(i) = rr(i) - a * (Lp * Lp - a * a) / Lp
                End If
            Next i
            '三重対角（左の係数は Lm）を前進消去と後退代入で解く
            For i = 2 To NS - 2
                w = (XS(i) - XS(i - 1)) / bb(i - 1)
                bb(i) = bb(i) - w * cc(i - 1)
                rr(i) = rr(i) - w * rr(i - 1)
            Next i
            For i = NS - 2 To 1 Step -1
                dd(i) = rr(i)
                If i < NS - 2 Then dd(i) = dd(i) - cc(i) * dd(i + 1)
                dd(i) = dd(i) / bb(i)
                MS(k, i) = dd(i)
            Next i
        Next k
    End Sub

    ''' <summary>
    ''' 支間 s（支点 s～s+1）の x0 の断面の影響値。荷重 k が断面の左にあるとして (Lft=True) か右にあるとして計算する。
    ''' </summary>
    Private Function IL_Val(ByVal Mom As Boolean, ByVal s As Integer, ByVal x0 As Double, ByVal k As Integer, ByVal Lft As Boolean) As Double
        Dim L, xi, p0, M0, V0 As Double
        If s < 0 Or s > NS - 2 Then Return 0
        L = XS(s + 1) - XS(s)
        xi = (x0 - XS(s)) / L
        p0 = PX(k)
        If p0 >= XS(s) And p0 <= XS(s + 1) Then
            If Lft Then
                M0 = (p0 - XS(s)) * (XS(s + 1) - x0) / L
                V0 = -(p0 - XS(s)) / L
            Else
                M0 = (x0 - XS(s)) * (XS(s + 1) - p0) / L
                V0 = (XS(s + 1) - p0) / L
            End If
        End If
        If Mom Then
            Return M0 + MS(k, s) * (1 - xi) + MS(k, s + 1) * xi
        Else
            Return V0 + (MS(k, s + 1) - MS(k, s)) / L
        End If
    End Function

    ''' <summary>
    ''' 1本の影響線（x, y の組）。断面位置では左右の値を2点で書く。
    ''' </summary>
    Private Function IL_Line(ByVal Mom As Boolean, ByVal s As Integer, ByVal x0 As Double) As List(Of String)
        Dim R As New List(Of String)
        Dim k As Integer
        For k = 0 To PX.Length - 1
            If Math.Abs(PX(k) - x0) < 0.0000001 Then
                R.Add(F4(PX(k)) & "," & F4(IL_Val(Mom, s, x0, k, True)))
                If Not Mom Then R.Add(F4(PX(k)) & "," & F4(IL_Val(Mom, s, x0, k, False)))
            Else
                R.Add(F4(PX(k)) & "," & F4(IL_Val(Mom, s, x0, k, PX(k) < x0)))
            End If
        Next k
        Return R
    End Function

    Private Function F4(ByVal v As Double) As String
        F4 = v.ToString("0.0000", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' cj_mmm.csv (Mom=True) / cj_sss.csv (Mom=False) を書く。
    ''' </summary>
    Private Sub Write_EL(ByVal FileName As String, ByVal Mom As Boolean)
        Dim T As New List(Of String)
        Dim K, side As Integer
        Dim Ln As List(Of String)

        If Mom Then T.Add(CStr(NS))
        '外周：支点の左右（左は支間 K-1 の右端、右は支間 K の左端）
        If VB_Ps = 0 Then T.Add(CStr(2 * NS)) Else T.Add(CStr(2 * NS - 2))
        For K = 0 To NS - 1
            For side = 0 To 1
                If VB_Ps <> 0 And ((K = 0 And side = 0) Or (K = NS - 1 And side = 1)) Then Continue For
                Ln = IL_Line(Mom, K - 1 + side, XS(K))
                T.Add(F4(XS(K)) & "," & Ln.Count & ",0")
                T.AddRange(Ln)
            Next side
        Next K
        '内周：支間中央
        T.Add(CStr(NS - 1))
        For K = 0 To NS - 2
            Ln = IL_Line(Mom, K, (XS(K) + XS(K + 1)) / 2)
            T.Add(F4((XS(K) + XS(K + 1)) / 2) & "," & Ln.Count & ",0")
            T.AddRange(Ln)
        Next K
        Write_Lines(FileName, T)
    End Sub

End Module
End Namespace
