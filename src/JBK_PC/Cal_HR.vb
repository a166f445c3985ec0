' Computes rounded capacity and ratio values for element m of member n, reading inputs from
' FILE_IO_RT.khn and FILE_IO_RT.jbp(n) and writing every result back into jbp(n) arrays at index
' m. Cal_Genk_Uk runs a single-case bending routine and then its span routine. Cal_Genk_SY runs
' two-case versions over Hr(0) and Hr(1), but only for n below khn.m_in(0), and then runs the Sk
' routine for every member. Each span routine reads the areas, diameter extremes, spacing, Bd, Bp
' and HTK_Aws that its bending routine has just stored, so that order must be kept. Values are
' rounded by Marume, whose handling of halves is set by the shared gMrm_Flag, and ratios are
' truncated by MrmDW; results are stored already rounded, and later steps use those rounded
' values.
Namespace JBK_PC
Module Cal_HR

    ''' <summary>
    ''' Selects Marume's rounding mode for every caller. With 1, a scaled fraction strictly between
    ''' 0.4999 and 0.5001 goes to the even integer. Any other value, including the default 0, rounds
    ''' halves away from zero.
    ''' </summary>
    Public gMrm_Flag As Integer

    '丸め
    Public Function Marume(ByVal Value As Double, ByVal kt As Double) As Double
        ' Rounds Value to kt decimal places: it scales by 10^kt, rounds the magnitude to an
        ' integer and scales back, and a negative kt rounds to tens, hundreds and so on. Example
        ' with gMrm_Flag 0: Marume(2.345, 2) scales to about 234.5, adds 0.5 plus a 1e-12 nudge,
        ' truncates to 235 and returns 2.35. Marume(-2.345, 2) returns -2.35 because the sign is
        ' handled separately.
        Dim F_Value As Double
        Dim Value_Plus As Integer

        ' Zero returns at once, so Log10 below is never evaluated at zero.
        If Value = 0 Then
            Marume = 0
            Exit Function
        End If

        Value_Plus = 0
        ' The sign is removed first so that Fix acts on the magnitude and Log10 gets a positive
        ' argument; the sign is restored after unscaling.
        If Value < 0 Then
            Value_Plus = 1
            Value = -Value
        End If

        F_Value = 10 ^ kt
        Value = Value * F_Value
        If gMrm_Flag = 1 Then
            Dim value_3 As Double
            value_3 = Value - Fix(Value)
            ' Banker's mode: a fraction within 0.0001 of one half goes to the even neighbour. So
            ' 234.5 becomes 234 and 235.5 becomes 236, which means 2.345 gives 2.34 and 2.355
            ' gives 2.36 at kt 2.
            If value_3 > 0.4999 And value_3 < 0.5001 Then
                If Fix(Value) Mod 2 = 0 Then
                    Value = Fix(Value)
                Else
                    Value = Fix(Value) + 1
                End If
            Else
                ' Half-up rounding: 0.5 is added and the sum truncated. The extra term is 10^-(14
                ' - floor(log10 Value)), about one part in 1e14 of the magnitude, and is 1e-12
                ' when Value is 234.5. It lets a value that binary storage holds just below .5
                ' still round up.
                Value = Value + 0.5 + 1 / 10 ^ (14 - Int(Log10(Value)))
                Value = Fix(Value)
            End If
        Else
            ' Same half-up rounding as the non-banker branch above, used whenever gMrm_Flag is not
            ' 1.
            Value = Value + 0.5 + 1 / 10 ^ (14 - Int(Log10(Value)))
            Value = Fix(Value)
        End If
        Value = Value / F_Value
        If Value_Plus = 1 Then Value = -Value
        Marume = Value

    End Function

    '常用対数
    Public Function Log10(ByVal x As Double)
        ' Base-10 logarithm taken as the ratio of natural logarithms. Math.Log gives -Infinity for
        ' 0 and NaN for negative input, so Marume only passes it a positive scaled value.
        Log10 = Math.Log(x) / Math.Log(10)
    End Function

    '切り捨て
    Public Function MrmDW(ByVal Value As Double, ByVal kt As Double) As Double
        ' Truncates Value toward zero at kt decimal places with the same scale, Fix and unscale
        ' steps as Marume but no rounding term. MrmDW(2.349, 2) gives 2.34 and MrmDW(-2.349, 2)
        ' gives -2.34. The ratio results below use it, so rounding never increases a positive
        ' ratio.
        Dim F_Value As Double
        Dim Value_Plus As Integer

        If Value = 0 Then
            MrmDW = 0
            Exit Function
        End If

        Value_Plus = 0
        If Value < 0 Then
            Value_Plus = 1
            Value = -Value
        End If

        F_Value = 10 ^ kt
        Value = Value * F_Value
        Value = Fix(Value)
        Value = Value / F_Value
        If Value_Plus = 1 Then Value = -Value
        MrmDW = Value

    End Function

    '鉄筋断面積
    Public Function Cal_As_HR(ByVal Kei1 As Double, ByVal Kei2 As Double, ByVal Kei3 As Double, _
                   ByVal N1 As Integer, ByVal N2 As Integer, ByVal N3 As Integer) As Double
        ' Sums three bar groups. Each diameter KeiN is matched by exact equality in
        ' FILE_IO_RT.TKK(0..12), and the KTK entry at the same index goes through πx²/4, rounded
        ' to three decimals, times the count NN. Example: a match with KTK 10 and count 3 gives
        ' 78.540 × 3 = 235.62. The total of the three groups is then rounded to one decimal, here
        ' 235.6.
        Dim i As Integer
        Dim j As Integer
        Dim KT_Kei(2) As Double
        Dim KT_S(2) As Double
        Dim KT_N(2) As Integer
        Dim KT_S_T As Double

        KT_Kei(0) = Kei1
        KT_N(0) = N1
        KT_Kei(1) = Kei2
        KT_N(1) = N2
        KT_Kei(2) = Kei3
        KT_N(2) = N3

        For i = 0 To 2
            For j = 0 To 12
                If KT_Kei(i) = FILE_IO_RT.TKK(j) Then
                    Exit For
                End If
            Next
            ' When nothing matches, the For loop leaves j at 13, so that group adds no area
            ' instead of indexing the table.
            If j > 12 Then
                KT_S(i) = 0
            Else
                KT_S(i) = Marume(3.14159265358979 * FILE_IO_RT.KTK(j) ^ 2 / 4, 3) * KT_N(i)
            End If
        Next
        KT_S_T = Marume(KT_S(0) + KT_S(1) + KT_S(2), 1)
        Cal_As_HR = KT_S_T
        Exit Function

    End Function

    '補強筋断面積 
    Public Function Cal_HTK_As(ByVal Kei1 As Integer, ByVal Cple As Integer) As Double
        ' Looks up Kei1 in TKK the same way as Cal_As_HR and returns πx²/4 of the matching KTK
        ' entry × Cple × 2, rounded once to one decimal. Unlike Cal_As_HR, the single-bar area is
        ' not rounded before the multiplication.
        Dim i As Integer
        Dim S As Double

        For i = 0 To 12
            If Kei1 = FILE_IO_RT.TKK(i) Then
                Exit For
            End If
        Next
        S = Marume(3.14159265358979 * FILE_IO_RT.KTK(i) ^ 2 / 4 * Cple * 2, 1)

        Cal_HTK_As = S
    End Function

    '終局設計用パラメータ
    Public Sub Cal_Genk_Uk(ByVal m As Integer, ByVal n As Integer)

        ' Bending must run first, because Cal_Genk_Uk_sg reads m_dAs, m_dkmx, m_dkmn, m_dcfi, Bd,
        ' Bp and HTK_Aws as Cal_Genk_Uk_eg stores them for the same m and n.
        Call Cal_Genk_Uk_eg(m, n)
        Call Cal_Genk_Uk_sg(m, n)

    End Sub

    '終局設計用パラメータ-曲げ
    Public Sub Cal_Genk_Uk_eg(ByVal m As Integer, ByVal n As Integer)
        ' Single-case bending pass. It derives the diameter extremes, minimum spacing, total area
        ' and ratio pw, then solves for the depth m_dxeg and strain m_dEps. From these it computes
        ' the tensile force, the moment capacity and three shear capacities (m_dVcdeg, m_dVsdeg,
        ' m_dVwdeg), each stored with its truncated factored ratio.
        Dim a As Double
        Dim d As Double
        Dim fg As Double
        Dim fy As Double
        Dim alfa As Double
        Dim beta As Double
        Dim gama As Double
        Dim sigma As Double
        Dim kt_Fwyd As Double
        Dim O_Fwyd As Double
        Dim Keisu As Double
        Dim jt_Kei As Double
        Dim Haba As Double
        Dim TK_min As Double
        Dim Cfi As Double
        Dim j As Integer
        Dim O_GM As Double
        Dim O_TEG As Double
        Dim O_TAN As Double
        Dim KeiSp As Double
        Dim Gm_IU(2) As Double
        Dim O_Vwy As Double
        Dim KeiV1 As Integer

        Dim Xeg_E(2) As Double

        '検定用形鋼数
        If n >= FILE_IO_RT.khn.m_in(0) Then
            ' KeiV1 picks the HTK record: members numbered m_in(0) or higher use HTK(1), and lower
            ' ones use HTK(0).
            KeiV1 = 1
        Else
            KeiV1 = 0
        End If

        ' 終局曲げモーメント算定用パラメータ
        Haba = FILE_IO_RT.khn.Bm.m_db - 2 * FILE_IO_RT.khn.Bm.JKBh(m)        ' 8.要素の݋y幅

        ' jt_Kei collects the largest m_dkei of the three groups. TK_min and Cfi start at 99999
        ' and take the smallest non-zero diameter and spacing, so both stay 99999 if every group
        ' is zero.
        jt_Kei = 0
        TK_min = 99999
        Cfi = 99999

        For j = 0 To 2

            If Not FILE_IO_RT.jbp(n).TKDN(m, j) = 0 Then
                ' Spacing is the width Haba split into TKDN-1 gaps and rounded to an integer; for
                ' example, Haba 900 with 4 bars gives 300. A zero count gives 0, which the minimum
                ' below skips.
                Gm_IU(j) = Marume(Haba / (FILE_IO_RT.jbp(n).TKDN(m, j) - 1), 0)
            Else
                Gm_IU(j) = 0
            End If


            If jt_Kei < FILE_IO_RT.jbp(n).m_dkei(m, j) Then jt_Kei = FILE_IO_RT.jbp(n).m_dkei(m, j)

            If TK_min > FILE_IO_RT.jbp(n).m_dkei(m, j) And Not FILE_IO_RT.jbp(n).m_dkei(m, j) = 0 Then
                TK_min = FILE_IO_RT.jbp(n).m_dkei(m, j)
            End If

            If Cfi > Gm_IU(j) And Not Gm_IU(j) = 0 Then
                Cfi = Gm_IU(j)
            End If

        Next j

        ' Cal_Genk_Uk_sg reads these three values back: m_dkmx for m_swo, and m_dkmn and m_dcfi in
        ' the m_dwsg formula.
        FILE_IO_RT.jbp(n).m_dkmx(m) = jt_Kei
        FILE_IO_RT.jbp(n).m_dkmn(m) = TK_min
        FILE_IO_RT.jbp(n).m_dcfi(m) = Cfi

        '補強材断面積

        FILE_IO_RT.jbp(n).m_dAs(m) = Cal_As_HR(FILE_IO_RT.jbp(n).m_dkei(m, 0), FILE_IO_RT.jbp(n).m_dkei(m, 1), FILE_IO_RT.jbp(n).m_dkei(m, 2), _
                                                               FILE_IO_RT.jbp(n).TKDN(m, 0), FILE_IO_RT.jbp(n).TKDN(m, 1), FILE_IO_RT.jbp(n).TKDN(m, 2))

        ' 梁全-ѝ（mm）
        a = FILE_IO_RT.jbp(n).m_dAs(m)
        ' dt（mm）
        d = FILE_IO_RT.jbp(n).m_ddy(m)
        ' pw
        FILE_IO_RT.jbp(n).m_dpw(m) = Marume(FILE_IO_RT.jbp(n).m_dAs(m) / FILE_IO_RT.jbp(n).m_ddy(m) / FILE_IO_RT.khn.Bm.m_db, 8)     ' 13.使用鉄筋比

        '*** 曲׍iҤ
        ' 材料基本強度(吹付コンクリート)   
        If FILE_IO_RT.jbp(n).m_iMeg(m) <= 4 Then
            ' m_iMeg up to 4 uses column 0 and above 4 column 1.
            KeiSp = FILE_IO_RT.khn.m_dGb(0, 0)
        Else
            KeiSp = FILE_IO_RT.khn.m_dGb(0, 1)
        End If

        ' 安全係数(吹付コンクリート)
        If FILE_IO_RT.jbp(n).m_iMeg(m) = 0 Then
            ' Codes 0, 1 and 4 take m_dGi(0), 5 and 6 take m_dGi(1), 3 takes m_dGi(2) and 2 takes
            ' m_dGi(3). Any other code leaves kt_Fwyd at its starting 0, which makes egMdMu 0.
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 1 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 2 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(3)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 3 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(2)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 4 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 5 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
        ElseIf FILE_IO_RT.jbp(n).m_iMeg(m) = 6 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
        End If

        ' λ
        sigma = FILE_IO_RT.jbp(n).m_dCeg(m)

        ' Xsの算定
        For j = 0 To 1
            ' Two-pass search for the depth. Pass 0 solves alfa·x² + beta·x + gama = 0, where gama
            ' = -beta·d, and stops if the resulting strain stays below m_dEsfy_0. Otherwise pass 1
            ' uses x = a·Fyd/alfa and records m_iEps = 1 if that strain reaches m_dEsfy_0. If
            ' neither test passes, m_iEps(m) keeps the value it already had.
            If j = 0 Then
                ' 2次方程式の解の公式による場合
                ' パラメータ
                ' alfa
                alfa = sigma
                ' beta
                beta = 1 * a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.khn.m_dEpsu
                ' gama
                gama = -1 * a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.khn.m_dEpsu * d

                ' The coefficients are rounded to one decimal before the discriminant is formed,
                ' so the roots come from the rounded values.
                alfa = Marume(alfa, 1) : beta = Marume(beta, 1) : gama = Marume(gama, 1)

                ' A negative discriminant stores -1, but the loop does not exit, so pass 1 always
                ' overwrites it.
                If (beta * beta - 4 * alfa * gama) < 0 Then
                    'ＳＷ＿ＫＬＥ＝０（デフォルト）の場合
                    FILE_IO_RT.jbp(n).m_dxeg(m) = -1
                Else
                    ' The + root is taken when it is positive, otherwise the - root. With alfa > 0
                    ' and gama < 0, the square root exceeds |beta|, so the + root is the positive
                    ' one.
                    Xeg_E(0) = (-beta + Math.Sqrt(beta * beta - 4 * alfa * gama)) / (2 * alfa)
                    Xeg_E(1) = (-beta - Math.Sqrt(beta * beta - 4 * alfa * gama)) / (2 * alfa)
                    If Xeg_E(0) > 0 Then
                        FILE_IO_RT.jbp(n).m_dxeg(m) = Xeg_E(0)
                    Else
                        FILE_IO_RT.jbp(n).m_dxeg(m) = Xeg_E(1)
                    End If
                    FILE_IO_RT.jbp(n).m_dxeg(m) = Marume(FILE_IO_RT.jbp(n).m_dxeg(m), 1)

                    ' The strain scales m_dEpsu by (d - x)/x. For example, d 250, x 50 and m_dEpsu
                    ' 0.0035 give 4 × 0.0035 = 0.014, kept to six decimals.
                    FILE_IO_RT.jbp(n).m_dEps(m) = (d - FILE_IO_RT.jbp(n).m_dxeg(m)) / FILE_IO_RT.jbp(n).m_dxeg(m) * FILE_IO_RT.khn.m_dEpsu
                    FILE_IO_RT.jbp(n).m_dEps(m) = Marume(FILE_IO_RT.jbp(n).m_dEps(m), 6)

                    ' The comparison is strict, so a strain exactly equal to m_dEsfy_0 falls
                    ' through to pass 1, whose test uses <=.
                    If FILE_IO_RT.khn.m_dEsfy_0 > FILE_IO_RT.jbp(n).m_dEps(m) Then
                        FILE_IO_RT.jbp(n).m_iEps(m) = j
                        Exit For
                    End If
                End If

            ElseIf j = 1 Then
                '   引金鋲に達している場合
                ' パラメータ
                ' alfa
                alfa = sigma
                ' beta
                beta = 0
                ' gama
                gama = 0

                ' dt（mm）
                FILE_IO_RT.jbp(n).m_dxeg(m) = a * FILE_IO_RT.khn.m_dFyd(0) / alfa
                ' Pass 1 divides by the unrounded sigma, whereas pass 0 used alfa rounded to one
                ' decimal.
                FILE_IO_RT.jbp(n).m_dxeg(m) = Marume(FILE_IO_RT.jbp(n).m_dxeg(m), 1)
                FILE_IO_RT.jbp(n).m_dEps(m) = (d - FILE_IO_RT.jbp(n).m_dxeg(m)) / FILE_IO_RT.jbp(n).m_dxeg(m) * FILE_IO_RT.khn.m_dEpsu
                FILE_IO_RT.jbp(n).m_dEps(m) = Marume(FILE_IO_RT.jbp(n).m_dEps(m), 6)

                If FILE_IO_RT.khn.m_dEsfy_0 <= FILE_IO_RT.jbp(n).m_dEps(m) Then
                    FILE_IO_RT.jbp(n).m_iEps(m) = j
                    Exit For
                End If
            End If
        Next j

        ' Teg
        '鉄筋応力度が引金鋲より小さい場合
        If FILE_IO_RT.jbp(n).m_iEps(m) = 0 Then
            ' Below the threshold, the force a·Fyd is scaled by m_dEps/m_dEsfy_0. At or past it,
            ' the full a·Fyd is used. Both are divided by 1000 and kept to three decimals, and the
            ' moment step multiplies the rounded force back by 1000.
            FILE_IO_RT.jbp(n).m_dTeg(m) = Marume(a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.jbp(n).m_dEps(m) / 1000.0, 3)
            '引金鋲に達している場合
        Else
            FILE_IO_RT.jbp(n).m_dTeg(m) = Marume(a * FILE_IO_RT.khn.m_dFyd(0) / 1000.0, 3)
        End If

        '　曲Ӓ引張鋲
        O_TEG = FILE_IO_RT.jbp(n).m_dTeg(m) * 1000
        ' NO＝０以外の時
        FILE_IO_RT.jbp(n).m_dMueg(m) = Marume(O_TEG * (d - 0.4 * FILE_IO_RT.jbp(n).m_dxeg(m)) / KeiSp / 1000000, 3)

        '耐力比の算定（曲げ）
        FILE_IO_RT.jbp(n).egMdMu(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).m_dMdeg(m) / FILE_IO_RT.jbp(n).m_dMueg(m), 3)

        '*** 終局限界時のせ断耐力（kN）
        ' ｂd
        FILE_IO_RT.jbp(n).Bd(m) = Marume((1000 / (FILE_IO_RT.jbp(n).m_ddy(m))) ^ 0.25, 3)
        ' Bp
        FILE_IO_RT.jbp(n).Bp(m) = Marume((100 * FILE_IO_RT.jbp(n).m_dpw(m)) ^ (1 / 3), 3)
        ' Vcｄ（kN）
        fg = FILE_IO_RT.jbp(n).Bd(m)
        ' fg and fy take the rounded values just stored: Bd = (1000/m_ddy)^0.25 and Bp =
        ' (100·pw)^(1/3). For example, m_ddy 250 gives 1.414 and pw 0.004 gives 0.737.
        fy = FILE_IO_RT.jbp(n).Bp(m)
        ' alfa is reset to 1 because it still holds sigma from the depth loop, and it now
        ' multiplies the m_dVcdeg term.
        alfa = 1

        ' 材料基本強度(吹付コンクリート)   
        If FILE_IO_RT.jbp(n).m_iSeg(m) <= 4 Then
            ' The shear path picks its KeiSp column and kt_Fwyd from m_iSeg instead of m_iMeg. An
            ' m_iSeg outside 0..6 keeps the kt_Fwyd chosen from m_iMeg.
            KeiSp = FILE_IO_RT.khn.m_dGb(1, 0)
        Else
            KeiSp = FILE_IO_RT.khn.m_dGb(1, 1)
        End If

        ' 安全係数
        If FILE_IO_RT.jbp(n).m_iSeg(m) = 0 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 1 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 2 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(3)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 3 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(2)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 4 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 5 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
        ElseIf FILE_IO_RT.jbp(n).m_iSeg(m) = 6 Then
            kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
        End If

        ' 許容せん断力（kN）
        FILE_IO_RT.jbp(n).m_dVcdeg(m) = fg * fy * alfa * FILE_IO_RT.khn.m_dFvcd(0, 0) * FILE_IO_RT.khn.Bm.m_db * d / KeiSp
        ' fg·fy·alfa·m_dFvcd(0,0)·m_db·d/KeiSp is divided by 1000 and rounded to three decimals
        ' before it is added to m_dVsdeg.
        FILE_IO_RT.jbp(n).m_dVcdeg(m) = Marume(FILE_IO_RT.jbp(n).m_dVcdeg(m) / 1000.0, 3)

        '*** 許容補強筋引張力Ｗｓ
        If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
            ' HTK_Aws is stored once per member rather than per element, and Cal_Genk_Uk_sg reuses
            ' it. When HTK_Kei is 0 it is not refreshed and m_dVsdeg becomes 0.
            FILE_IO_RT.jbp(n).HTK_Aws = Cal_HTK_As(FILE_IO_RT.jbp(n).HTK_Kei, FILE_IO_RT.khn.HTK(KeiV1).Cple)

            ' 材料基本強度 
            If FILE_IO_RT.jbp(n).m_iSeg(m) <= 4 Then
                KeiSp = FILE_IO_RT.khn.m_dGb(2, 0)
            Else
                KeiSp = FILE_IO_RT.khn.m_dGb(2, 1)
            End If

            O_Fwyd = FILE_IO_RT.khn.m_dFwyd
            O_Vwy = FILE_IO_RT.jbp(n).HTK_Aws
            O_GM = d / 1.15
            ' Angl is in degrees. The capacity uses sin θ + cos θ, which is 1 at 0° or 90° and
            ' about 1.414 at 45°.
            O_TAN = FILE_IO_RT.khn.HTK(KeiV1).Angl * Math.PI / 180

            ' 許容補強筋引張力Ｗｓ
            FILE_IO_RT.jbp(n).m_dVsdeg(m) = O_Vwy * O_Fwyd * (Math.Sin(O_TAN) + Math.Cos(O_TAN)) / FILE_IO_RT.khn.HTK(KeiV1).Pich * O_GM / KeiSp
            ' Divided by 1000 and rounded like m_dVcdeg, so m_dVydeg is the sum of two
            ' three-decimal values.
            FILE_IO_RT.jbp(n).m_dVsdeg(m) = Marume(FILE_IO_RT.jbp(n).m_dVsdeg(m) / 1000.0, 3)

        Else
            FILE_IO_RT.jbp(n).m_dVsdeg(m) = 0
        End If

        ' Total shear capacity and its demand ratio. The ratio uses the kt_Fwyd chosen from m_iSeg
        ' and is truncated to three decimals.
        FILE_IO_RT.jbp(n).m_dVydeg(m) = FILE_IO_RT.jbp(n).m_dVcdeg(m) + FILE_IO_RT.jbp(n).m_dVsdeg(m)
        FILE_IO_RT.jbp(n).egVdVyd(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).m_dSdeg(m) / FILE_IO_RT.jbp(n).m_dVydeg(m), 3)

        '壁付きせん断耐力(kN)
        ' 材料基本強度   
        If FILE_IO_RT.jbp(n).m_iSeg(m) <= 4 Then
            ' KeiSp is reset to the m_dGb(1, ·) column because the HTK block above may have
            ' replaced it with m_dGb(2, ·).
            KeiSp = FILE_IO_RT.khn.m_dGb(1, 0)
        Else
            KeiSp = FILE_IO_RT.khn.m_dGb(1, 1)
        End If

        Keisu = FILE_IO_RT.khn.m_dFwcd(0, 0)

        ' The wall term m_dFwcd(0,0)·m_db·d/KeiSp is divided by 1000 and rounded, then set against
        ' the same demand m_dSdeg that the shear ratio above uses.
        FILE_IO_RT.jbp(n).m_dVwdeg(m) = Keisu * FILE_IO_RT.khn.Bm.m_db * d / KeiSp
        FILE_IO_RT.jbp(n).m_dVwdeg(m) = Marume(FILE_IO_RT.jbp(n).m_dVwdeg(m) / 1000.0, 3)
        FILE_IO_RT.jbp(n).egVdVwd(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).m_dSdeg(m) / FILE_IO_RT.jbp(n).m_dVwdeg(m), 3)

    End Sub

    '終局設計用パラメータ-スパン
    Public Sub Cal_Genk_Uk_sg(ByVal m As Integer, ByVal n As Integer)
        ' Single-case span pass, using values Cal_Genk_Uk_eg stored for the same indices. It
        ' computes m_dCj and m_dwlim when SW_Wlim is set, then the depth m_dxs and the values
        ' m_dSgc, m_dSgs and m_dwsg from the moment m_dMdsg. Last come m_dVcdsg and, when demand
        ' exceeds 0.7 of it, m_dSgwds.
        Dim b As Double
        Dim d As Double
        Dim h As Double
        Dim dy As Double
        Dim i As Integer
        Dim k As Double
        Dim L As Double
        Dim Cfi As Double
        Dim KeiSp As Double
        Dim sg_m As Double
        Dim sg_xs As Double
        Dim m_iv As Integer
        Dim k1 As Double
        Dim k2 As Double
        Dim k3 As Double
        Dim KeiV1 As Integer
        Dim m_sw() As Double
        Dim m_swo As Double
        Dim m_wary() As Double
        Dim fg As Double
        Dim fy As Double
        Dim fz As Double
        Dim O_Vwy As Double
        Dim O_GM As Double
        Dim O_TAN As Double
        Dim O_Hba As Double
        ' New zero-filled arrays on each call: m_sw holds one value per bar group, and m_wary
        ' holds the two candidates for m_dCj.
        m_sw = New Double(2) {}
        m_wary = New Double(1) {}

        '検定用形鋼数
        If n >= FILE_IO_RT.khn.m_in(0) Then
            KeiV1 = 1
        Else
            KeiV1 = 0
        End If
        '検定用スパン
        If m = 0 Then
            ' m_iv selects the column of m_dS read in the m_dSgwds step: element 0 reads column 1
            ' and every other element reads column 0.
            m_iv = 1
        Else
            m_iv = 0
        End If

        '*** 終局設計用パラメータ（スパン）***************************************************
        ' 壁付きせん断耐力算定用パラメータ

        ' dt（mm）
        d = FILE_IO_RT.khn.Bm.m_db
        ' dtu t
        dy = FILE_IO_RT.jbp(n).m_ddy(m)
        ' d Ｎ（kN）
        L = FILE_IO_RT.khn.m_dNe
        ' a 補強材の全ѝ（mm2）
        b = FILE_IO_RT.jbp(n).m_dAs(m)

        ' Here d holds m_db and dy holds m_ddy, whereas the bending routine uses d for m_ddy.
        k1 = FILE_IO_RT.jbp(n).k1(m)
        k2 = FILE_IO_RT.jbp(n).k2(m)
        k3 = FILE_IO_RT.jbp(n).k3(m)

        '*** 終局設計用パラメータ（スパン）******************************************
        '**豸w限界変形及び限定用強度

        If FILE_IO_RT.khn.SW_Wlim <> 0 Then
            ' Each group's diameter is divided by 20, floored, times 10, plus 10, so 16 gives 10,
            ' 22 gives 20 and 41 gives 30. m_swo does the same for the largest diameter m_dkmx.
            For i = 0 To 2
                m_sw(i) = 10 + Int(FILE_IO_RT.jbp(n).m_dkei(m, i) / 20) * 10
            Next i
            m_swo = 10 + Int(FILE_IO_RT.jbp(n).m_dkmx(m) / 20) * 10

            ' TKDan 1, 2 and 3 subtract one m_sw(0), two m_sw(0), or two m_sw(0) plus one m_sw(1)
            ' from YKBh(m). Any other TKDan leaves m_wary(0) at 0, which then wins the minimum
            ' whenever m_wary(1) is positive.
            If FILE_IO_RT.jbp(n).TKDan(m) = 1 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0)
            ElseIf FILE_IO_RT.jbp(n).TKDan(m) = 2 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0) * 2
            ElseIf FILE_IO_RT.jbp(n).TKDan(m) = 3 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0) * 2 - m_sw(1)
            End If

            m_wary(1) = FILE_IO_RT.khn.Bm.JKBh(m) - m_swo

            ' m_dCj is the smaller candidate, and m_dwlim scales it by Wlim(m). When SW_Wlim is 0
            ' this block is skipped, and h below reads m_dCj as previously stored.
            If m_wary(0) < m_wary(1) Then
                FILE_IO_RT.jbp(n).m_dCj(m) = m_wary(0)
            Else
                FILE_IO_RT.jbp(n).m_dCj(m) = m_wary(1)
            End If

            FILE_IO_RT.jbp(n).m_dwlim(m) = FILE_IO_RT.jbp(n).m_dCj(m) * FILE_IO_RT.khn.Wlim(m)
        End If
        h = FILE_IO_RT.jbp(n).m_dCj(m)
        Cfi = FILE_IO_RT.jbp(n).m_dcfi(m)
        k = FILE_IO_RT.jbp(n).m_dkmn(m)


        'Xs
        FILE_IO_RT.jbp(n).m_dxs(m) = -Marume(L * b / d * (1 - Math.Sqrt(1 + 2 * d * dy / L / b)), 3)
        ' m_dxs is the positive root written as -(L·b/d)·(1 - √(1 + 2·d·dy/(L·b))). For example, L
        ' 15, b 1000, d 1000 and dy 250 give 15 × (√34.333 - 1) ≈ 72.892. Next, m_dMdsg × 1e6
        ' gives m_dSgc = 2M/(d·xs·(dy - xs/3)), and m_dSgs = L·m_dSgc·(dy - xs)/xs.
        sg_xs = FILE_IO_RT.jbp(n).m_dxs(m)

        'm
        sg_m = FILE_IO_RT.jbp(n).m_dMdsg(m) * 1000000
        '*** 正負で整理前の断面力（kN-m）
        FILE_IO_RT.jbp(n).m_dSgc(m) = Marume(2 * sg_m / (d * sg_xs * (dy - sg_xs / 3)), 3)
        ' dc N/mm2
        FILE_IO_RT.jbp(n).m_dSgs(m) = Marume(L * FILE_IO_RT.jbp(n).m_dSgc(m) * (dy - sg_xs) / sg_xs, 3)
        ' dv s

        '豸îQ用強度
        FILE_IO_RT.jbp(n).m_dwsg(m) = MrmDW(1.1 * k1 * k2 * k3 * (4 * h + 0.7 * (Cfi - k)) * (FILE_IO_RT.jbp(n).m_dSgs(m) / (FILE_IO_RT.khn.m_dEss * 1000) + FILE_IO_RT.khn.Epsf), 3)

        ' Vcｄ（kN）

        '*** 終局限界時のせ断耐力（kN）
        fg = FILE_IO_RT.jbp(n).Bd(m)
        ' fg and fy reuse the Bd and Bp stored by Cal_Genk_Uk_eg. Bn is read from jbp as already
        ' stored.
        fy = FILE_IO_RT.jbp(n).Bp(m)
        fz = FILE_IO_RT.jbp(n).Bn(m)

        ' 材料基本強度   
        KeiSp = FILE_IO_RT.khn.m_dGb(1, 2)

        ' 許容せん断力（kN）
        FILE_IO_RT.jbp(n).m_dVcdsg(m) = Marume(fg * fy * fz * FILE_IO_RT.khn.m_dFvcd(0, 1) * d * dy / KeiSp / 1000, 3)

        '*** 許容補強筋引張力Ｗｓ
        If 0.7 * FILE_IO_RT.jbp(n).m_dVcdsg(m) < FILE_IO_RT.jbp(n).m_dSdsg(m) Then
            ' m_dSgwds is written only when m_dSdsg exceeds 0.7·m_dVcdsg; otherwise it keeps its
            ' earlier value. With HTK_Kei 0 it is set to 0, and otherwise it uses the HTK_Aws
            ' stored by Cal_Genk_Uk_eg.
            If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
                ''配着パターンA タモ7(Ｍ22×２本／本)
                O_Vwy = FILE_IO_RT.jbp(n).HTK_Aws
                O_GM = dy / 1.15
                O_TAN = FILE_IO_RT.khn.HTK(KeiV1).Angl * Math.PI / 180
                O_Hba = FILE_IO_RT.khn.HTK(KeiV1).Pich
                ' The excess m_dSdsg - m_dk2·m_dVcdsg, times 1000 and the pitch, is divided by
                ' area·(dy/1.15)·(sin θ + cos θ). It is then scaled by (m_dGf(0,2)·|m_dS(0, m_iv)|
                ' + m_dVcdsg)/(m_dSdsg + m_dVcdsg) and truncated to three decimals.
                FILE_IO_RT.jbp(n).m_dSgwds(m) = (FILE_IO_RT.jbp(n).m_dSdsg(m) - FILE_IO_RT.khn.m_dk2 * FILE_IO_RT.jbp(n).m_dVcdsg(m)) * 1000 * O_Hba / (O_Vwy * O_GM * (Math.Sin(O_TAN) + Math.Cos(O_TAN)))
                FILE_IO_RT.jbp(n).m_dSgwds(m) = FILE_IO_RT.jbp(n).m_dSgwds(m) * (FILE_IO_RT.khn.m_dGf(0, 2) * Math.Abs(FILE_IO_RT.jbp(n).m_dS(0, m_iv)) + FILE_IO_RT.jbp(n).m_dVcdsg(m)) / (FILE_IO_RT.jbp(n).m_dSdsg(m) + FILE_IO_RT.jbp(n).m_dVcdsg(m))
                FILE_IO_RT.jbp(n).m_dSgwds(m) = MrmDW(FILE_IO_RT.jbp(n).m_dSgwds(m), 3)
            Else
                FILE_IO_RT.jbp(n).m_dSgwds(m) = 0
            End If
        End If
    End Sub

    '所要鉄筋量及び設計用パラメータ
    '-------------------------------------------------------------------------------
    ' 機能     : 設計用パラメータの算定
    ' 引数     : m       I   要素番号
    '          : n       I   形鋼番号
    '*******************************************************************************
    Public Sub Cal_Genk_SY(ByVal m As Integer, ByVal n As Integer)

        ' Members below m_in(0) get the two-case bending and span routines, in that order because
        ' the span routine reads what the bending routine stores. On this path their KeiV1 is
        ' therefore always 0. The Sk routine runs for every member.
        If n < FILE_IO_RT.khn.m_in(0) Then
            Call Cal_Genk_SY_Rnt_eg(m, n) '曲げ
            Call Cal_Genk_SY_Rnt_sg(m, n) 'スパン
        End If
        Call Cal_Genk_SY_skn_eg(m, n) '壁付き
    End Sub

    '所要鉄筋量及び設計用パラメータ -曲げ
    '-------------------------------------------------------------------------------
    ' 機能     : 設計用パラメータの算定
    ' 引数     : m       I   要素番号
    '          : n       I   形鋼番号
    '*******************************************************************************
    Public Sub Cal_Genk_SY_Rnt_eg(ByVal m As Integer, ByVal n As Integer)
        ' Two-case form of Cal_Genk_Uk_eg. The depth, strain and tensile force are computed once
        ' per element. Moment capacity, shear capacities and ratios are computed separately for
        ' Hr(0) and Hr(1), each from its own m_iMeg, m_iSeg, m_dMdeg and m_dSdeg.
        Dim a As Double
        Dim d As Double
        Dim fg As Double
        Dim fy As Double
        Dim alfa As Double
        Dim beta As Double
        Dim gama As Double
        Dim sigma As Double
        Dim kt_Fwyd As Double
        Dim O_Fwyd As Double
        Dim Keisu As Double
        Dim jt_Kei As Double
        Dim Haba As Double
        Dim TK_min As Double
        Dim Cfi As Double
        Dim j As Integer
        Dim O_GM As Double
        Dim O_TEG As Double
        Dim O_TAN As Double
        Dim KeiSp As Double
        Dim Gm_IU(2) As Double
        Dim O_Vwy As Double
        Dim KeiV1 As Integer

        Dim Xeg_E(2) As Double

        '検定用形鋼数
        If n >= FILE_IO_RT.khn.m_in(0) Then
            KeiV1 = 1
        Else
            KeiV1 = 0
        End If

        ' 終局曲げモーメント算定用パラメータ
        Haba = FILE_IO_RT.khn.Bm.m_db - 2 * FILE_IO_RT.khn.Bm.JKBh(m)        ' 8.要素の݋y幅

        ' Diameter extremes and minimum spacing are found as in Cal_Genk_Uk_eg and stored for
        ' Cal_Genk_SY_Rnt_sg; 99999 remains when every group is zero.
        jt_Kei = 0
        TK_min = 99999
        Cfi = 99999

        For j = 0 To 2

            If Not FILE_IO_RT.jbp(n).TKDN(m, j) = 0 Then
                Gm_IU(j) = Marume(Haba / (FILE_IO_RT.jbp(n).TKDN(m, j) - 1), 0)
            Else
                Gm_IU(j) = 0
            End If


            If jt_Kei < FILE_IO_RT.jbp(n).m_dkei(m, j) Then jt_Kei = FILE_IO_RT.jbp(n).m_dkei(m, j)

            If TK_min > FILE_IO_RT.jbp(n).m_dkei(m, j) And Not FILE_IO_RT.jbp(n).m_dkei(m, j) = 0 Then
                TK_min = FILE_IO_RT.jbp(n).m_dkei(m, j)
            End If

            If Cfi > Gm_IU(j) And Not Gm_IU(j) = 0 Then
                Cfi = Gm_IU(j)
            End If

        Next j

        FILE_IO_RT.jbp(n).m_dkmx(m) = jt_Kei
        FILE_IO_RT.jbp(n).m_dkmn(m) = TK_min
        FILE_IO_RT.jbp(n).m_dcfi(m) = Cfi

        '補強材断面積

        FILE_IO_RT.jbp(n).m_dAs(m) = Cal_As_HR(FILE_IO_RT.jbp(n).m_dkei(m, 0), FILE_IO_RT.jbp(n).m_dkei(m, 1), FILE_IO_RT.jbp(n).m_dkei(m, 2), _
                                                               FILE_IO_RT.jbp(n).TKDN(m, 0), FILE_IO_RT.jbp(n).TKDN(m, 1), FILE_IO_RT.jbp(n).TKDN(m, 2))

        ' 梁全-ѝ（mm）
        a = FILE_IO_RT.jbp(n).m_dAs(m)
        ' dt（mm）
        d = FILE_IO_RT.jbp(n).m_ddy(m)
        ' pw
        FILE_IO_RT.jbp(n).m_dpw(m) = Marume(FILE_IO_RT.jbp(n).m_dAs(m) / FILE_IO_RT.jbp(n).m_ddy(m) / FILE_IO_RT.khn.Bm.m_db, 8)     ' 13.使用鉄筋比

        ' λ
        '依存変数(defBb,m)の内容を取り込みます
        sigma = FILE_IO_RT.jbp(n).m_dCeg(m)

        ' Xsの算定
        For j = 0 To 1
            ' The depth search matches Cal_Genk_Uk_eg, with a quadratic pass on rounded
            ' coefficients and then a linear pass. m_dxeg and m_dEps are stored once per element
            ' and serve both Hr entries.
            If j = 0 Then
                ' 2次方程式の解の公式による場合
                ' パラメータ
                ' alfa
                alfa = sigma
                ' beta
                beta = 1 * a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.khn.m_dEpsu
                ' gama
                gama = -1 * a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.khn.m_dEpsu * d

                alfa = Marume(alfa, 1) : beta = Marume(beta, 1) : gama = Marume(gama, 1)

                If (beta * beta - 4 * alfa * gama) < 0 Then
                    'ＳＷ＿ＫＬＥ＝０（デフォルト）の場合
                    FILE_IO_RT.jbp(n).m_dxeg(m) = -1
                Else
                    Xeg_E(0) = (-beta + Math.Sqrt(beta * beta - 4 * alfa * gama)) / (2 * alfa)
                    Xeg_E(1) = (-beta - Math.Sqrt(beta * beta - 4 * alfa * gama)) / (2 * alfa)
                    If Xeg_E(0) > 0 Then
                        FILE_IO_RT.jbp(n).m_dxeg(m) = Xeg_E(0)
                    Else
                        FILE_IO_RT.jbp(n).m_dxeg(m) = Xeg_E(1)
                    End If
                    FILE_IO_RT.jbp(n).m_dxeg(m) = Marume(FILE_IO_RT.jbp(n).m_dxeg(m), 1)

                    FILE_IO_RT.jbp(n).m_dEps(m) = (d - FILE_IO_RT.jbp(n).m_dxeg(m)) / FILE_IO_RT.jbp(n).m_dxeg(m) * FILE_IO_RT.khn.m_dEpsu
                    FILE_IO_RT.jbp(n).m_dEps(m) = Marume(FILE_IO_RT.jbp(n).m_dEps(m), 6)

                    If FILE_IO_RT.khn.m_dEsfy_0 > FILE_IO_RT.jbp(n).m_dEps(m) Then
                        FILE_IO_RT.jbp(n).m_iEps(m) = j
                        Exit For
                    End If
                End If

            ElseIf j = 1 Then
                '   引金鋲に達している場合
                ' パラメータ
                ' alfa
                alfa = sigma
                ' beta
                beta = 0
                ' gama
                gama = 0

                ' dt（mm）
                FILE_IO_RT.jbp(n).m_dxeg(m) = a * FILE_IO_RT.khn.m_dFyd(0) / alfa
                FILE_IO_RT.jbp(n).m_dxeg(m) = Marume(FILE_IO_RT.jbp(n).m_dxeg(m), 1)
                FILE_IO_RT.jbp(n).m_dEps(m) = (d - FILE_IO_RT.jbp(n).m_dxeg(m)) / FILE_IO_RT.jbp(n).m_dxeg(m) * FILE_IO_RT.khn.m_dEpsu
                FILE_IO_RT.jbp(n).m_dEps(m) = Marume(FILE_IO_RT.jbp(n).m_dEps(m), 6)

                If FILE_IO_RT.khn.m_dEsfy_0 <= FILE_IO_RT.jbp(n).m_dEps(m) Then
                    FILE_IO_RT.jbp(n).m_iEps(m) = j
                    Exit For
                End If
            End If
        Next j

        ' Teg
        '鉄筋応力度が引金鋲より小さい場合
        If FILE_IO_RT.jbp(n).m_iEps(m) = 0 Then
            FILE_IO_RT.jbp(n).m_dTeg(m) = Marume(a * FILE_IO_RT.khn.m_dFyd(0) / FILE_IO_RT.khn.m_dEsfy_0 * FILE_IO_RT.jbp(n).m_dEps(m) / 1000.0, 3)
            '引金鋲に達している場合
        Else
            FILE_IO_RT.jbp(n).m_dTeg(m) = Marume(a * FILE_IO_RT.khn.m_dFyd(0) / 1000.0, 3)
        End If

        ' O_TEG is rebuilt from the rounded m_dTeg, so both entries' moments use the three-decimal
        ' force times 1000.
        O_TEG = FILE_IO_RT.jbp(n).m_dTeg(m) * 1000

        '　曲Ӓ引張鋲
        For j = 0 To 1
            ' 材料基本強度(吹付コンクリート)   
            If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) <= 4 Then
                ' Each Hr entry picks its own KeiSp column and kt_Fwyd from its m_iMeg. An
                ' out-of-range code keeps kt_Fwyd from the previous entry, or 0 for Hr(0).
                KeiSp = FILE_IO_RT.khn.m_dGb(0, 0)
            Else
                KeiSp = FILE_IO_RT.khn.m_dGb(0, 1)
            End If

            ' 安全係数(吹付コンクリート)
            If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 0 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 1 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 2 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(3)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 3 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(2)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 4 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 5 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iMeg(m) = 6 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
            End If

            ' NO＝０以外の時
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dMueg(m) = Marume(O_TEG * (d - 0.4 * FILE_IO_RT.jbp(n).m_dxeg(m)) / KeiSp / 1000000, 3)

            '耐力比の算定（曲げ）
            FILE_IO_RT.jbp(n).Hr(j).Rn.egMdMu(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).Hr(j).Rn.m_dMdeg(m) / FILE_IO_RT.jbp(n).Hr(j).Rn.m_dMueg(m), 3)
        Next j
        '*** 終局限界時のせ断耐力（kN）
        ' ｂd
        FILE_IO_RT.jbp(n).Bd(m) = Marume((1000 / (FILE_IO_RT.jbp(n).m_ddy(m))) ^ 0.25, 3)
        ' Bp
        FILE_IO_RT.jbp(n).Bp(m) = Marume((100 * FILE_IO_RT.jbp(n).m_dpw(m)) ^ (1 / 3), 3)
        ' Vcｄ（kN）
        fg = FILE_IO_RT.jbp(n).Bd(m)
        fy = FILE_IO_RT.jbp(n).Bp(m)
        ' alfa is reset to 1 after holding sigma in the depth loop.
        alfa = 1

        '*** 許容補強筋引張力Ｗｓ
        If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
            ' The HTK area is computed once before the loop because it depends only on HTK_Kei and
            ' HTK(KeiV1).Cple, not on the Hr entry.
            FILE_IO_RT.jbp(n).HTK_Aws = Cal_HTK_As(FILE_IO_RT.jbp(n).HTK_Kei, FILE_IO_RT.khn.HTK(KeiV1).Cple)
        End If

        For j = 0 To 1
            ' 材料基本強度(吹付コンクリート)   
            If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) <= 4 Then
                ' Shear KeiSp and kt_Fwyd come from the entry's m_iSeg. The HTK block then
                ' switches KeiSp to the m_dGb(2, ·) column, so the wall step restores it.
                KeiSp = FILE_IO_RT.khn.m_dGb(1, 0)
            Else
                KeiSp = FILE_IO_RT.khn.m_dGb(1, 1)
            End If

            ' 安全係数(吹付コンクリート)
            If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 0 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 1 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 2 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(3)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 3 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(2)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 4 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 5 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) = 6 Then
                kt_Fwyd = FILE_IO_RT.khn.m_dGi(1)
            End If

            ' 許容せん断力（kN）
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVcdeg(m) = fg * fy * alfa * FILE_IO_RT.khn.m_dFvcd(0, 0) * FILE_IO_RT.khn.Bm.m_db * d / KeiSp
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVcdeg(m) = Marume(FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVcdeg(m) / 1000.0, 3)

            '*** 許容補強筋引張力Ｗｓ
            If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
                ' 材料基本強度
                If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) <= 4 Then
                    KeiSp = FILE_IO_RT.khn.m_dGb(2, 0)
                Else
                    KeiSp = FILE_IO_RT.khn.m_dGb(2, 1)
                End If
                O_Fwyd = FILE_IO_RT.khn.m_dFwyd
                O_Vwy = FILE_IO_RT.jbp(n).HTK_Aws
                O_GM = d / 1.15
                O_TAN = FILE_IO_RT.khn.HTK(KeiV1).Angl * Math.PI / 180

                ' 許容補強筋引張力Ｗｓ
                FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVsdeg(m) = O_Vwy * O_Fwyd * (Math.Sin(O_TAN) + Math.Cos(O_TAN)) / FILE_IO_RT.khn.HTK(KeiV1).Pich * O_GM / KeiSp
                FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVsdeg(m) = Marume(FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVsdeg(m) / 1000.0, 3)
            Else
                FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVsdeg(m) = 0
            End If

            ' Per-entry total and ratio. Both entries share fg, fy and d but may differ in KeiSp,
            ' kt_Fwyd and demand.
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVydeg(m) = FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVcdeg(m) + FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVsdeg(m)
            FILE_IO_RT.jbp(n).Hr(j).Rn.egVdVyd(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSdeg(m) / FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVydeg(m), 3)

            '壁付きせん断耐力(kN)
            ' 材料基本強度   
            If FILE_IO_RT.jbp(n).Hr(j).Rn.m_iSeg(m) <= 4 Then
                ' Restores the m_dGb(1, ·) divisor for the wall term.
                KeiSp = FILE_IO_RT.khn.m_dGb(1, 0)
            Else
                KeiSp = FILE_IO_RT.khn.m_dGb(1, 1)
            End If

            Keisu = FILE_IO_RT.khn.m_dFwcd(0, 0)

            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVwdeg(m) = Keisu * FILE_IO_RT.khn.Bm.m_db * d / KeiSp
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVwdeg(m) = Marume(FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVwdeg(m) / 1000.0, 3)
            FILE_IO_RT.jbp(n).Hr(j).Rn.egVdVwd(m) = MrmDW(kt_Fwyd * FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSdeg(m) / FILE_IO_RT.jbp(n).Hr(j).Rn.m_dVwdeg(m), 3)
        Next j
    End Sub

    '所要鉄筋量及び設計用パラメータ -スパン
    '-------------------------------------------------------------------------------
    ' 機能     : 設計用パラメータの算定
    ' 引数     : m       I   要素番号
    '          : n       I   形鋼番号
    '*******************************************************************************
    Public Sub Cal_Genk_SY_Rnt_sg(ByVal m As Integer, ByVal n As Integer)
        ' Two-case form of Cal_Genk_Uk_sg. m_dCj, m_dwlim, m_dxs and m_dVcdsg are computed once
        ' per element. m_dSgc, m_dSgs, m_dwsg and m_dSgwds are computed for Hr(0) and Hr(1) from
        ' each entry's m_dMdsg, m_dSdsg and m_dS.
        Dim b As Double
        Dim d As Double
        Dim h As Double
        Dim dy As Double
        Dim i As Integer
        Dim j As Integer
        Dim k As Double
        Dim L As Double
        Dim Cfi As Double
        Dim KeiSp As Double
        Dim sg_m As Double
        Dim sg_xs As Double
        Dim m_iv As Integer
        Dim k1 As Double
        Dim k2 As Double
        Dim k3 As Double
        Dim KeiV1 As Integer
        Dim m_sw() As Double
        Dim m_swo As Double
        Dim m_wary() As Double
        Dim fg As Double
        Dim fy As Double
        Dim fz As Double
        Dim O_Vwy As Double
        Dim O_GM As Double
        Dim O_TAN As Double
        Dim O_Hba As Double
        m_sw = New Double(2) {}
        m_wary = New Double(1) {}

        '検定用形鋼数
        If n >= FILE_IO_RT.khn.m_in(0) Then
            KeiV1 = 1
        Else
            KeiV1 = 0
        End If
        '検定用スパン
        If m = 0 Then
            m_iv = 1
        Else
            m_iv = 0
        End If

        '*** 終局設計用パラメータ（スパン）***************************************************
        ' 壁付きせん断耐力算定用パラメータ
        ' dt（mm）
        d = FILE_IO_RT.khn.Bm.m_db
        ' dtu t
        dy = FILE_IO_RT.jbp(n).m_ddy(m)
        ' d Ｎ（kN）
        L = FILE_IO_RT.khn.m_dNe
        ' a 補強材の全ѝ（mm2）
        b = FILE_IO_RT.jbp(n).m_dAs(m)

        ' As in Cal_Genk_Uk_sg, d holds m_db and dy holds m_ddy here.
        k1 = FILE_IO_RT.jbp(n).k1(m)
        k2 = FILE_IO_RT.jbp(n).k2(m)
        k3 = FILE_IO_RT.jbp(n).k3(m)

        '*** 終局設計用パラメータ（スパン）******************************************
        '**豸w限界変形及び限定用強度

        If FILE_IO_RT.khn.SW_Wlim <> 0 Then
            ' The m_sw and m_wary geometry matches Cal_Genk_Uk_sg; for example, a diameter of 22
            ' gives m_sw 20. When SW_Wlim is 0 the block is skipped and m_dCj keeps its stored
            ' value.
            For i = 0 To 2
                m_sw(i) = 10 + Int(FILE_IO_RT.jbp(n).m_dkei(m, i) / 20) * 10
            Next i
            m_swo = 10 + Int(FILE_IO_RT.jbp(n).m_dkmx(m) / 20) * 10

            If FILE_IO_RT.jbp(n).TKDan(m) = 1 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0)
            ElseIf FILE_IO_RT.jbp(n).TKDan(m) = 2 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0) * 2
            ElseIf FILE_IO_RT.jbp(n).TKDan(m) = 3 Then
                m_wary(0) = FILE_IO_RT.khn.Bm.YKBh(m) - m_sw(0) * 2 - m_sw(1)
            End If

            m_wary(1) = FILE_IO_RT.khn.Bm.JKBh(m) - m_swo

            If m_wary(0) < m_wary(1) Then
                FILE_IO_RT.jbp(n).m_dCj(m) = m_wary(0)
            Else
                FILE_IO_RT.jbp(n).m_dCj(m) = m_wary(1)
            End If

            FILE_IO_RT.jbp(n).m_dwlim(m) = FILE_IO_RT.jbp(n).m_dCj(m) * FILE_IO_RT.khn.Wlim(m)
        End If
        h = FILE_IO_RT.jbp(n).m_dCj(m)
        Cfi = FILE_IO_RT.jbp(n).m_dcfi(m)
        k = FILE_IO_RT.jbp(n).m_dkmn(m)


        'Xs
        FILE_IO_RT.jbp(n).m_dxs(m) = -Marume(L * b / d * (1 - Math.Sqrt(1 + 2 * d * dy / L / b)), 3)
        ' xs does not depend on the Hr entry, so one depth feeds both entries' m_dSgc and m_dSgs.
        sg_xs = FILE_IO_RT.jbp(n).m_dxs(m)
        ' For each entry, m_dMdsg × 1e6 gives m_dSgc and then m_dSgs. m_dwsg multiplies
        ' 1.1·k1·k2·k3·(4h + 0.7(Cfi - k)) by m_dSgs/(m_dEss·1000) + Epsf and truncates to three
        ' decimals.
        For j = 0 To 1
            'm
            sg_m = FILE_IO_RT.jbp(n).Hr(j).Rn.m_dMdsg(m) * 1000000
            '*** 正負で整理前の断面力（kN-m）
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgc(m) = Marume(2 * sg_m / (d * sg_xs * (dy - sg_xs / 3)), 3)
            ' dc N/mm2
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgs(m) = Marume(L * FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgc(m) * (dy - sg_xs) / sg_xs, 3)
            ' dv s

            '豸îQ用強度
            FILE_IO_RT.jbp(n).Hr(j).Rn.m_dwsg(m) = MrmDW(1.1 * k1 * k2 * k3 * (4 * h + 0.7 * (Cfi - k)) * (FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgs(m) / (FILE_IO_RT.khn.m_dEss * 1000) + FILE_IO_RT.khn.Epsf), 3)
        Next j
        ' Vcｄ（kN）

        '*** 終局限界時のせ断耐力（kN）
        fg = FILE_IO_RT.jbp(n).Bd(m)
        ' m_dVcdsg is a single value per element, built from the Bd and Bp stored by
        ' Cal_Genk_SY_Rnt_eg.
        fy = FILE_IO_RT.jbp(n).Bp(m)
        fz = FILE_IO_RT.jbp(n).Bn(m)

        ' 材料基本強度   
        KeiSp = FILE_IO_RT.khn.m_dGb(1, 2)

        ' 許容せん断力（kN）
        FILE_IO_RT.jbp(n).m_dVcdsg(m) = Marume(fg * fy * fz * FILE_IO_RT.khn.m_dFvcd(0, 1) * d * dy / KeiSp / 1000, 3)

        ' Each entry is tested against its own m_dSdsg. An entry that does not exceed 0.7·m_dVcdsg
        ' keeps its earlier m_dSgwds.
        For j = 0 To 1
            '*** 許容補強筋引張力Ｗｓ
            If 0.7 * FILE_IO_RT.jbp(n).m_dVcdsg(m) < FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSdsg(m) Then
                If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
                    ''配着パターンA タモ7(Ｍ22×２本／本)
                    O_Vwy = FILE_IO_RT.jbp(n).HTK_Aws
                    O_GM = dy / 1.15
                    O_TAN = FILE_IO_RT.khn.HTK(KeiV1).Angl * Math.PI / 180
                    O_Hba = FILE_IO_RT.khn.HTK(KeiV1).Pich
                    ' Same formula as Cal_Genk_Uk_sg, but with this entry's demand and its m_dS
                    ' value in column m_iv.
                    FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m) = (FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSdsg(m) - FILE_IO_RT.khn.m_dk2 * FILE_IO_RT.jbp(n).m_dVcdsg(m)) * 1000 * O_Hba / (O_Vwy * O_GM * (Math.Sin(O_TAN) + Math.Cos(O_TAN)))
                    FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m) = FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m) * (FILE_IO_RT.khn.m_dGf(0, 2) * Math.Abs(FILE_IO_RT.jbp(n).Hr(j).Rn.m_dS(0, m_iv)) + FILE_IO_RT.jbp(n).m_dVcdsg(m)) / (FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSdsg(m) + FILE_IO_RT.jbp(n).m_dVcdsg(m))
                    FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m) = MrmDW(FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m), 3)
                Else
                    FILE_IO_RT.jbp(n).Hr(j).Rn.m_dSgwds(m) = 0
                End If
            End If
        Next j
    End Sub

    '所要鉄筋量及び設計用パラメータ -壁付き
    '-------------------------------------------------------------------------------
    ' 機能     : 設計用パラメータの算定
    ' 引数     : m       I   要素番号
    '          : n       I   形鋼番号
    '*******************************************************************************
    Public Sub Cal_Genk_SY_skn_eg(ByVal m As Integer, ByVal n As Integer)
        ' For each of Hr(0).Sk and Hr(1).Sk, picks bi from m_iSeg, recomputes the HTK term with
        ' m_ddy_hk as depth and adds it to the entry's m_dVcdeg. It then stores the truncated
        ' ratio bi·m_dSdeg/m_dVydeg. m_dVcdeg is read as already stored on the Sk entry.
        Dim bi As Double
        Dim tT_Angl As Double        ' 補強筋の取り付け角度
        Dim kt_Fwyd As Double
        Dim KeiSp As Double
        Dim O_GM As Double
        Dim O_Vwy As Double
        Dim j As Integer
        Dim KeiV1 As Integer

        '検定用形鋼数
        If n >= FILE_IO_RT.khn.m_in(0) Then
            KeiV1 = 1
        Else
            KeiV1 = 0
        End If

        'Ｋ型以外では、補強筋を配筋する。　Ｋ型では補強筋不要
        For j = 0 To 1

            If FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 0 Then
                ' Same code-to-m_dGi mapping as the other routines. An unlisted m_iSeg keeps bi
                ' from the previous entry, or 0 for the first.
                bi = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 1 Then
                bi = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 2 Then
                bi = FILE_IO_RT.khn.m_dGi(3)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 3 Then
                bi = FILE_IO_RT.khn.m_dGi(2)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 4 Then
                bi = FILE_IO_RT.khn.m_dGi(0)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 5 Then
                bi = FILE_IO_RT.khn.m_dGi(1)
            ElseIf FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) = 6 Then
                bi = FILE_IO_RT.khn.m_dGi(1)
            End If

            If FILE_IO_RT.jbp(n).HTK_Kei <> 0 Then
                ' Recomputed on each pass from the same inputs, so both entries get the same
                ' HTK_Aws.
                FILE_IO_RT.jbp(n).HTK_Aws = Cal_HTK_As(FILE_IO_RT.jbp(n).HTK_Kei, FILE_IO_RT.khn.HTK(KeiV1).Cple)

                If FILE_IO_RT.jbp(n).Hr(j).Sk.m_iSeg(m) <= 4 Then
                    KeiSp = FILE_IO_RT.khn.m_dGb(2, 0)
                Else
                    KeiSp = FILE_IO_RT.khn.m_dGb(2, 1)
                End If

                kt_Fwyd = FILE_IO_RT.khn.m_dFwyd
                ' The depth here is m_ddy_hk, not the m_ddy that the Rn entries use.
                O_GM = FILE_IO_RT.jbp(n).m_ddy_hk(m) / 1.15
                tT_Angl = FILE_IO_RT.khn.HTK(KeiV1).Angl * Math.PI / 180
                O_Vwy = FILE_IO_RT.jbp(n).HTK_Aws

                '*** 許容補強筋引張力Ｗｓ(Ｋ型以外)
                FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVsdeg(m) = O_Vwy * kt_Fwyd * (Math.Sin(tT_Angl) + Math.Cos(tT_Angl)) / FILE_IO_RT.khn.HTK(KeiV1).Pich * O_GM / KeiSp
                FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVsdeg(m) = Marume(FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVsdeg(m) / 1000.0, 3)
            Else
                ' Without an HTK diameter, the capacity is m_dVcdeg alone.
                FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVsdeg(m) = 0
            End If
            FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVydeg(m) = FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVcdeg(m) + FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVsdeg(m)
            FILE_IO_RT.jbp(n).Hr(j).Sk.egVdVyd(m) = MrmDW(bi * FILE_IO_RT.jbp(n).Hr(j).Sk.m_dSdeg(m) / FILE_IO_RT.jbp(n).Hr(j).Sk.m_dVydeg(m), 3)
        Next j
    End Sub

End Module
End Namespace
