' Checks the design input in a fixed order before it is used, and stops at the first problem it
' finds. Data_Check reads text boxes on frmMain, the shared Blgdata record, the pile position
' arrays Y_Pos and T_Pos, and the pile data KuiData2. On the first failure it fills the shared
' error fields ErrIndex, ErNumber, ErMsgMoji and ErMsgTitl, shows frmError modally and returns 1.
' It also writes the derived span values Horo(i).GL and KS back into Blgdata while checking. If
' every check passes, the result of Data_Check_TK decides between 0 and 1.
Namespace JBK_PC
Partial Module FILE_IO
    Public RecentFile As ToolStripMenuItem()
    Public FState As FormState
    Public Dirty_sw_PS As Integer
    Public Dirty_state As Integer

    Public Const ThisApp As String = "PCJ_SI2"
    Public Const ThisKey As String = "Recent Files"

    ''' <summary>
    ''' Returns 0 when all input is accepted and 1 on the first failed check. Every failure sets
    ''' ErrIndex to 0 before showing frmError. Several ErNumber values are shared by different
    ''' messages (7, 8, 10 and 16), so the number alone does not identify the check. The checks
    ''' depend on their order: HoroCnt is tested as positive before it is used as a divisor further
    ''' down.
    ''' </summary>
    Public Function Data_Check() As Integer
        Dim MojiCnt As Integer
        Dim i As Integer

        Dim Length As Double

        Data_Check = 0

        '上部工の外観の入力チェック
        If Val(frmMain.Txt_gm01(1).Text) = 0 Or Val(frmMain.Txt_gm01(2).Text) = 0 Then
            ' Val gives 0 for a blank or non-numeric box, so an empty size field fails here.
            Data_Check = 1
            ErrIndex = 0
            ErNumber = 0
            ErMsgMoji = "横桟橋の上部工の寸法が入力されていません"
            ErMsgTitl = "入力値エラー"
            frmError.ShowDialog()
            Exit Function
        End If
        ' The top level must be strictly above the bottom level; equal values are rejected too.
        If Val(frmMain.Txt_gm01(3).Text) <= Val(frmMain.Txt_gm01(4).Text) Then
            Data_Check = 1
            ErrIndex = 0
            ErNumber = 1
            ErMsgMoji = "横桟橋の上部工天端高・上部工下端高の入力が正しくありません"
            ErMsgTitl = "入力値エラー"
            frmError.ShowDialog()
            Exit Function
        End If

        '上部工の桁配置の入力チェック
        If Val(frmMain.Txt_gm02(0).Text) = 0 Or Val(frmMain.Txt_gm02(1).Text) = 0 Then
            ' Either pile count left blank or zero fails.
            Data_Check = 1
            ErrIndex = 0
            ErNumber = 2
            ErMsgMoji = "杭の本数が入力されていません"
            ErMsgTitl = "入力値エラー"
            frmError.ShowDialog()
            Exit Function
        End If

        '桁杭の位置チェック
        If Blgdata.Kihon.UkehariPos = 1 Then
            ' When UkehariPos is 1, the Y_Pos positions must start at exactly 0 and the last one,
            ' at index KuiCount(1), must equal B_Width. Otherwise T_Pos is checked against
            ' B_Length using KuiCount(0). These are exact equality tests with no tolerance.
            If Y_Pos(1) <> 0 Or Y_Pos(Blgdata.Kihon.KuiCount(1)) <> Blgdata.Kihon.B_Width Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 3
                ErMsgMoji = "杭設置位置が正しくありません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If
        Else
            If T_Pos(1) <> 0 Or T_Pos(Blgdata.Kihon.KuiCount(0)) <> Blgdata.Kihon.B_Length Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 3
                ErMsgMoji = "杭設置位置が正しくありません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If
        End If

        '材料強度入力チェック
        If Blgdata.Kihon.Fck_u = 0 Or Blgdata.Kihon.Fck_s = 0 Or _
        Blgdata.Kihon.Eck = 0 Or Blgdata.Kihon.Ess = 0 Or _
        Blgdata.Kihon.Fyk = 0 Or Blgdata.Kihon.Fuk = 0 Then
            Data_Check = 1
            ErrIndex = 0
            ErNumber = 4
            ErMsgMoji = "上部工コンクリートの諸元が入力されていません"
            ErMsgTitl = "入力値エラー"
            frmError.ShowDialog()
            Exit Function
        End If

        ' From here on every check reads Blgdata through the With block.
        With Blgdata


            '腐食位置チェック
            For i = 1 To .Kihon.KuiCount(1)
                '上限位置チェック
                If KuiData2(0).KRow(i).Fsk.Np > 0 Then
                    ' Only piles in row KuiData2(0) are checked. A pile counts only if it has
                    ' corrosion points (Np > 0) and its first level switch is 0. Its first level
                    ' must then not be above Jobu_Dw.
                    If KuiData2(0).KRow(i).Fsk.LvSW(1) = 0 Then        '杭頭位置
                        If KuiData2(0).KRow(i).Fsk.LvHe(1) > .Kihon.Jobu_Dw Then
                            Data_Check = 1
                            ErrIndex = 0
                            ErNumber = 5
                            ErMsgMoji = "腐食上限位置が上部工下端高よりも高い位置で入力されている箇所があります" & vbCr & _
                                "　　杭  " & CStr(i) & "列目"
                            ErMsgTitl = "入力値エラー"
                            frmError.ShowDialog()
                            Exit Function
                        End If
                    End If
                End If
            Next

            '受梁の断面
            If .Jobuko.PC.Ukehari.a(1) <= 0 Or .Jobuko.PC.Ukehari.a(2) <= 0 Or _
            .Jobuko.PC.Ukehari.a(3) <= 0 Or .Jobuko.PC.Ukehari.a(4) <= 0 Or _
            .Jobuko.PC.Ukehari.a(5) <= 0 Or .Jobuko.PC.Ukehari.a(6) <= 0 Or _
            .Jobuko.PC.U_Gnma < 0 Then               '版厚=0を許容＝縦桁のウェバのある場合
                ' The six beam dimensions a(1) to a(6) must all be positive. U_Gnma only has to be
                ' non-negative, so zero passes.
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 6
                ErMsgMoji = "受梁に関する諸元が入力されていません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            ' ZZZ is filled from index 1; index 0 is not set.
            Dim ZZZ(6) As Double
            Dim TotalL As Double

            ' When UkehariPos is 0 the beam length is B_Width, otherwise it is B_Length. The same
            ' choice is made again further down.
            If .Kihon.UkehariPos = 0 Then
                Length = .Kihon.B_Width           'B_Width : 受梁方向長(法線直角方向長)
            Else
                Length = .Kihon.B_Length          'B_Length : 受梁と直角方向長
            End If

            TotalL = 0
            For i = 1 To 6
                ZZZ(i) = .Jobuko.PC.Ukehari.a(i)
            Next

            ' MojiCnt holds the number of piles along the beam here: Num(1) when UkehariPos is 0,
            ' otherwise Num(0).
            If .Kihon.UkehariPos = 0 Then
                MojiCnt = .Num(1)            'Blgdata.Num(1) : 受梁方向杭本数(法線直角方向杭本数)
            Else
                MojiCnt = .Num(0)            'Blgdata.Num(0) : 受梁と直角方向杭本数
            End If

            ' Example with ZZZ(1)=0.5, ZZZ(2)=0.3, ZZZ(3)=4.0, ZZZ(4)=0.2 and 3 piles: 1.0 + 1.2 +
            ' 8.0 + 0.2 = 10.4. The chosen Length must then be 10.4 within 0.001.
            TotalL = ZZZ(1) * 2 + (MojiCnt - 1) * ZZZ(2) * 2 + (MojiCnt - 1) * ZZZ(3) + (MojiCnt - 2) * ZZZ(4)
            ' Rounding to three decimals before the tolerance test keeps small floating-point
            ' residue in the sum from causing a rejection.
            TotalL = System.Math.Round(TotalL, 3)
            If System.Math.Abs(TotalL - Length) > 0.001 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 7
                ErMsgMoji = "受梁諸元により算定された受梁長が正しくありません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            ' When S_Hoko equals UkehariPos, stirrup sets HTK(0) and HTK(1) are checked, otherwise
            ' HTK(2) and HTK(3). A set with no bar size (TKei not above 0) is skipped. A set that
            ' has one needs a positive pitch and a positive Cple.
            If .Kihon.S_Hoko = .Kihon.UkehariPos Then
                For i = 0 To 1
                    If .Jobuko.PC.HTK(i).TKei > 0 Then
                        If .Jobuko.PC.HTK(i).Pich <= 0 Or .Jobuko.PC.HTK(i).Cple <= 0 Then
                            Data_Check = 1
                            ErrIndex = 0
                            ErNumber = 7
                            ErMsgMoji = "せん断補強筋に関する諸元が入力されていません"
                            ErMsgTitl = "入力値エラー"
                            frmError.ShowDialog()
                            Exit Function
                        End If
                    End If
                Next
            Else
                For i = 0 To 1
                    If .Jobuko.PC.HTK(i + 2).TKei > 0 Then
                        If .Jobuko.PC.HTK(i + 2).Pich <= 0 Or .Jobuko.PC.HTK(i + 2).Cple <= 0 Then
                            Data_Check = 1
                            ErrIndex = 0
                            ErNumber = 7
                            ErMsgMoji = "せん断補強筋に関する諸元が入力されていません"
                            ErMsgTitl = "入力値エラー"
                            frmError.ShowDialog()
                            Exit Function
                        End If
                    End If
                Next
            End If

            ' The cross-girder heights H0 to H3 (both entries of each) and YDanse are required
            ' only when S_Hoko differs from UkehariPos.
            If .Kihon.S_Hoko <> .Kihon.UkehariPos Then
                If .Jobuko.PC.YkoKeta.H0(0) <= 0 Or .Jobuko.PC.YkoKeta.H0(1) <= 0 Or _
                   .Jobuko.PC.YkoKeta.H1(0) <= 0 Or .Jobuko.PC.YkoKeta.H1(1) <= 0 Or _
                   .Jobuko.PC.YkoKeta.H2(0) <= 0 Or .Jobuko.PC.YkoKeta.H2(1) <= 0 Or _
                   .Jobuko.PC.YkoKeta.H3(0) <= 0 Or .Jobuko.PC.YkoKeta.H3(1) <= 0 Or _
                   .Jobuko.PC.YDanse <= 0 Then
                    Data_Check = 1
                    ErrIndex = 0
                    ErNumber = 8
                    ErMsgMoji = "横桁に関する諸元が入力されていません"
                    ErMsgTitl = "入力値エラー"
                    frmError.ShowDialog()
                    Exit Function
                End If
            End If

            ' Only zero is rejected here, so negative pavement thickness or curb widths pass this
            ' test.
            If .Jobuko.PC.HosoAtsu = 0 Or .Jobuko.PC.Tifuku(0).Haba = 0 Or .Jobuko.PC.Tifuku(1).Haba = 0 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 8
                ErMsgMoji = "舗装厚または地覆幅が入力されていません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            'ホロー桁
            If .Jobuko.PC.HoroCnt <= 0 Then
                ' HoroCnt must be positive because it multiplies the girder width below and
                ' divides the remaining width further down.
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 9
                ErMsgMoji = "ホロー桁本数が入力されていません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            If .Jobuko.PC.H_Gnma < 0 Or .Jobuko.PC.K_Gnma < 0 Or _
            .Jobuko.PC.HDanse <= 0 Or .Jobuko.PC.KDanse <= 0 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 10
                ErMsgMoji = "ホロー桁に関する諸元が入力されていません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            If .Kihon.UkehariPos = 0 Then
                Length = .Kihon.B_Width
            Else
                Length = .Kihon.B_Length
            End If

            ' Example with Length 10, both curbs 0.5, PC(0)=700, PC(4)=100 and 8 girders: (700 +
            ' 200) / 1000 × 8 = 7.2, so 10 − 1 − 7.2 = 1.8. Because 1.8 is not negative, the check
            ' passes.
            Length = Length - .Jobuko.PC.Tifuku(0).Haba - .Jobuko.PC.Tifuku(1).Haba
            Length = Length - (.Jobuko.PC.Horo(.HoroNum).PC(0) + .Jobuko.PC.Horo(.HoroNum).PC(4) * 2) / 1000 * .Jobuko.PC.HoroCnt
            If Length < 0 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 10
                ErMsgMoji = "ホロー桁の桁幅と地覆幅との合計が受梁長を超えています"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            ' The same remaining width is recomputed, because Length was overwritten with the
            ' clear width above.
            If .Kihon.UkehariPos = 0 Then
                Length = .Kihon.B_Width
            Else
                Length = .Kihon.B_Length
            End If

            Length = Length - .Jobuko.PC.Tifuku(0).Haba - .Jobuko.PC.Tifuku(1).Haba
            Length = Length - (.Jobuko.PC.Horo(.HoroNum).PC(0) + .Jobuko.PC.Horo(.HoroNum).PC(4) * 2) / 1000 * .Jobuko.PC.HoroCnt
            ' The remaining width is split evenly over HoroCnt girders and passed to KetaMarume
            ' with 3. In the example, 1.8 / 8 = 0.225 passes. Girders that exactly fill the width
            ' leave 0 and fail.
            If KetaMarume(Length / .Jobuko.PC.HoroCnt, 3) = 0 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 10
                ErMsgMoji = "ホロー桁－桁間部の下幅がありません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            ' For each of the HNum spans, GL is SL minus the mean of the b values of beams i and
            ' i+1, and KS is GL minus the mean of their a values. Dn is therefore read up to index
            ' HNum+1. These results stay stored in Blgdata even if a later check fails.
            For i = 1 To .HNum
                .Horo(i).GL = .Horo(i).SL - (.Jobuko.PC.Ukehari.Dn(i).b + _
                                            .Jobuko.PC.Ukehari.Dn(i + 1).b) / 2
                .Horo(i).KS = .Horo(i).GL - (.Jobuko.PC.Ukehari.Dn(i).a + _
                                            .Jobuko.PC.Ukehari.Dn(i + 1).a) / 2
                ' Example with L(0)=1, L(1)=2, Ny=3, P(0)=0.5 and P(1)=0.25: 2 + 4 + 1.5 + 0.5 =
                ' 8.0. GL must therefore be 8.0 within 0.001.
                Length = Val(.Horo(i).L(0)) * 2 + (Val(.Horo(i).Ny) - 1) * Val(.Horo(i).L(1)) + _
                         (Val(.Horo(i).Ny)) * Val(.Horo(i).P(0)) + Val(.Horo(i).P(1)) * 2
                If System.Math.Abs(.Horo(i).GL - Length) > 0.001 Then
                    Data_Check = 1
                    ErrIndex = 0
                    ErNumber = 10
                    ErMsgMoji = "ホロー桁(桁長)に関する諸元が正しく入力されていません" & vbCr & _
                                "　　区間" & CStr(i)
                    ErMsgTitl = "入力値エラー"
                    frmError.ShowDialog()
                    Exit Function
                End If

                ' Zero in either Q value fails on its own, before the KS comparison below.
                If .Horo(i).Q(0) = 0 Or .Horo(i).Q(1) = 0 Then
                    Data_Check = 1
                    ErrIndex = 0
                    ErNumber = 10
                    ErMsgMoji = "ホロー桁(桁長)に関する諸元が正しく入力されていません" & vbCr & _
                                "　　区間" & CStr(i)
                    ErMsgTitl = "入力値エラー"
                    frmError.ShowDialog()
                    Exit Function
                End If

                ' KS must be at least 2*(Q(0)+Q(1)), and KS must not equal that value to within
                ' 0.001.
                If .Horo(i).KS - 2 * (.Horo(i).Q(0) + .Horo(i).Q(1)) < 0 Or _
                   System.Math.Abs(.Horo(i).KS - 2 * (.Horo(i).Q(0) + .Horo(i).Q(1))) < 0.001 Then
                    ' Example with Q(0)=0.3 and Q(1)=0.2: the limit is 1.0, so a KS of 1.0 or
                    ' 1.0005 fails and a KS of 1.002 passes.
                    Data_Check = 1
                    ErrIndex = 0
                    ErNumber = 10
                    ErMsgMoji = "ホロー桁(桁長)に関する諸元が正しく入力されていません" & vbCr & _
                                "　　区間" & CStr(i)
                    ErMsgTitl = "入力値エラー"
                    frmError.ShowDialog()
                    Exit Function
                End If
            Next

            ' ci steps through the pile rows, starting at 1. Row 0 was used only for the corrosion
            ' check above.
            Dim ci As Integer
            '土質条件
            For ci = 1 To .Kihon.KuiCount(0)
                ' Every pile position in rows 1 to KuiCount(0), columns 1 to KuiCount(1), needs at
                ' least one soil point. The message reports both indices so the missing cell can
                ' be located.
                For i = 1 To .Kihon.KuiCount(1)
                    If KuiData2(ci).KRow(i).Doso.Np = 0 Then
                        Data_Check = 1
                        ErrIndex = 0
                        ErNumber = 11
                        ErMsgMoji = "土質条件が設定されていない箇所があります" & vbCr & _
                                    "　　法線平行方向" & CStr(ci) & "列目" & vbCr & _
                                    "　　法線直角方向" & CStr(i) & "列目"
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                Next
            Next

            '荷重ケース
            For ci = 0 To 9
                ' All 10 × 3 load factors must be positive; zero or negative entries fail.
                For i = 0 To 2
                    If .Kihon.GanmaF(ci, i) <= 0 Then
                        Data_Check = 1
                        ErrIndex = 0
                        ErNumber = 12
                        ErMsgMoji = "荷重係数が入力されていません"
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                Next i
            Next ci

            '部材係数
            For ci = 0 To 2
                ' All 3 × 3 member factors must be positive.
                For i = 0 To 2
                    If .Kihon.GanmaB(ci, i) <= 0 Then
                        Data_Check = 1
                        ErrIndex = 0
                        ErNumber = 13
                        ErMsgMoji = "部材係数が入力されていません"
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                Next i
            Next ci

            '材料係数
            For ci = 0 To 1
                ' All 2 × 2 material factors must be positive.
                For i = 0 To 1
                    If .Kihon.GanmaM(ci, i) <= 0 Then
                        Data_Check = 1
                        ErrIndex = 0
                        ErNumber = 14
                        ErMsgMoji = "材料係数が入力されていません"
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                Next i
            Next ci

            '構造物係数
            For i = 0 To 4
                ' All five structure factors at indices 0 to 4 must be positive.
                If .Kihon.GanmaI(i) <= 0 Then
                    Data_Check = 1
                    ErrIndex = 0
                    ErNumber = 15
                    ErMsgMoji = "構造物係数が入力されていません"
                    ErMsgTitl = "入力値エラー"
                    frmError.ShowDialog()
                    Exit Function
                End If
            Next i

            '使用限界に関する諸元
            For ci = 0 To 1
                ' All 2 × 2 limit values must be positive. This check shares ErNumber 16 and its
                ' message with the next one.
                For i = 0 To 1
                    If .Kihon.Wlim(ci, i) <= 0 Then
                        Data_Check = 1
                        ErrIndex = 0
                        ErNumber = 16
                        ErMsgMoji = "使用限界に関する諸元が入力されていません"
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                Next i
            Next ci

            ' Each of the four values TKsg, Ks_PC, Ks_NC and Ks_MC must be positive.
            If .Kihon.TKsg <= 0 Or .Kihon.Ks_PC <= 0 Or .Kihon.Ks_NC <= 0 Or .Kihon.Ks_MC <= 0 Then
                Data_Check = 1
                ErrIndex = 0
                ErNumber = 16
                ErMsgMoji = "使用限界に関する諸元が入力されていません"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If

            ' Data_Check_TK runs only after every check above has passed. On its nonzero result
            ' this function returns 1 without setting the error fields or showing frmError itself.
            If Data_Check_TK() <> 0 Then
                Data_Check = 1
                Exit Function
            End If
        End With



    End Function

End Module
End Namespace
