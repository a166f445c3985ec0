' Stand-in for PCCreateData.exe, the maker's program that turns the project into the data of the
' calculation engine and checks the piles and soil first. It is not rebuilt: this stand-in only
' makes the simple checks that the program's messages name (Data_Check_Kui, Data_Check_Mtx in
' src/JBK_PC/FILE_IO.2.vb) on the project the program has just written.
' Reads : PCJ_WIN.CAL (project, SaveFileAs layout), CAL_DATA (検討方向).
' Writes: CHK_DATA   3 lines, each ValToStr(code,"0",11) & ValToStr(位置,"0",11), 位置 = 平行列×100+直角列
'                    line 1 腐食: 1 = 腐食後の肉厚が0以下
'                    line 2 杭長・土層: 1 杭長が最下層まで届かない, 2 土層の諸元, 3 Kh値, 4 E0値, 5 土層なし
'                    line 3 杭径・肉厚: 1 杭径, 2 肉厚
'         CAL_Mt_Flg 1 line: 0 = 検討方向に支点が2つ以上ある（剛性行列が組める）, 1 = 組めない
Namespace JBK_PC
Module PCCreateData

    Function Main() As Integer
        Dim Cd(2), Cp(2) As Integer
        Dim i, us, c As Integer
        Dim Loss As Double

        If Read_PCJ("PCJ_WIN.CAL") <> 0 Then
            Console.WriteLine("PCCreateData: PCJ_WIN.CAL を読めません")
            Return 1
        End If
        If Read_CAL("CAL_DATA") <> 0 Then VB_Hk = S_Hoko

        For i = 1 To KuiCount(0)
            For us = 1 To KuiCount(1)
                '腐食
                If Cd(0) = 0 Then
                    Loss = Fsk_Loss(us)
                    With Kui(i, us)
                        If (.Atsusa(0) > 0 And .Atsusa(0) - Loss <= 0) Or (.Atsusa(1) > 0 And .Atsusa(1) - Loss <= 0) Then
                            Cd(0) = 1 : Cp(0) = i * 100 + us
                        End If
                    End With
                End If
                '杭長・土層
                If Cd(1) = 0 Then
                    c = Chk_Doso(Kui(i, us))
                    If c <> 0 Then Cd(1) = c : Cp(1) = i * 100 + us
                End If
                '杭径・肉厚
                If Cd(2) = 0 Then
                    c = Chk_KuiSun(Kui(i, us))
                    If c <> 0 Then Cd(2) = c : Cp(2) = i * 100 + us
                End If
            Next us
        Next i

        Write_Lines("CHK_DATA", New String() {
            ValToStr(Cd(0), "0", 11) & ValToStr(Cp(0), "0", 11),
            ValToStr(Cd(1), "0", 11) & ValToStr(Cp(1), "0", 11),
            ValToStr(Cd(2), "0", 11) & ValToStr(Cp(2), "0", 11)})

        If Sup_Pos(VB_Hk).Length >= 2 Then c = 0 Else c = 1
        Write_Lines("CAL_Mt_Flg", New String() {ValToStr(c, "0", 11)})
        Return 0
    End Function

    ''' <summary>
    ''' 腐食量(mm) = 腐食速度 × 耐用年数。電気防食の行は防食率×有効年数の分だけ減らす。列 us の最大値。
    ''' </summary>
    Private Function Fsk_Loss(ByVal us As Integer) As Double
        Dim k As Integer
        Dim Nen, Rit, L As Double
        Rit = Denki_Ritsu
        If Rit > 1 Then Rit = Rit / 100
        For k = 1 To FskNp(us)
            Nen = Taiyo_Nensu
            If FskBosk(us, k) <> 0 Then Nen = Nen - Rit * Math.Min(Denki_Nensu, Taiyo_Nensu)
            L = Math.Max(L, FskDVal(us, k) * Nen)
        Next k
        Return L
    End Function

    ''' <summary>
    ''' 杭先端（上部工下端高 − 杭全長）が最下層の上面より下か、土層が上から順に並んでいるか、Kh・E0 が使えるか。
    ''' </summary>
    Private Function Chk_Doso(ByVal K As KuiDat) As Integer
        Dim j As Integer
        If K.DosoNp = 0 Then Return 5
        If K.length <= 0 Or Jobu_Dw - K.length > K.Hyoko(K.DosoNp) Then Return 1
        For j = 1 To K.DosoNp
            If K.C0(j) < 0 Or K.N0(j) < 0 Then Return 2
            If j > 1 Then
                If K.Hyoko(j) >= K.Hyoko(j - 1) Then Return 2
            End If
        Next j
        For j = 1 To K.DosoNp
            If K.KH(j) < 0 Or (K.KH(j) = 0 And K.N0(j) = 0 And K.E0(j) = 0 And K.C0(j) = 0) Then Return 3
        Next j
        For j = 1 To K.DosoNp
            If K.E0(j) < 0 Then Return 4
        Next j
        Return 0
    End Function

    ''' <summary>
    ''' 杭径が正か、肉厚が正で杭径の半分より薄いか（杭径が10未満なら m として mm に直す）。
    ''' </summary>
    Private Function Chk_KuiSun(ByVal K As KuiDat) As Integer
        Dim D As Double = K.Kuikei
        If D <= 0 Then Return 1
        If D < 10 Then D = D * 1000
        If K.Atsusa(0) <= 0 Or K.Atsusa(1) < 0 Then Return 2
        If 2 * K.Atsusa(0) >= D Or 2 * K.Atsusa(1) >= D Then Return 2
        Return 0
    End Function

End Module
End Namespace
