Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32.Registry
Imports VB = Microsoft.VisualBasic
Imports JBKLIB
Imports JBK_PC_SRCH
Imports JBKCD
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "関数　チェック用データ解析"
    ''' <summary>
    ''' Compares the entries on the input tab numbered Index with the stored design data in Blgdata.
    ''' When anything differs, FState.Dirty and FState.CAL are set to -1 and Dirty_state is set to
    ''' chkstate. When nothing differs, no flag is written. So this routine can raise those flags
    ''' but never clears them. Index values with no Case here (7, and anything above 10) are a
    ''' no-op.
    ''' </summary>
    Private Sub ChkTabData(ByVal Index As Integer)
        '入力されたデータとその配列を比較する
        Dim chk, i As Integer
        ' tchk and ychk walk the pile grid in the T and Y directions. chkloop ends each
        ' single-pass block. chkstate is kept apart from chk because a few checks raise chk alone,
        ' and only chkstate is copied into Dirty_state at the end.
        Dim tchk, ychk, chkloop, chkstate As Integer
        ' j is the inner index for combo searches, tier lists, opening vertices and table cells.
        ' np is the point index for soil layers and TK point lists.
        Dim j, np As Integer

        ' All three counters start at 0 so that each Do While below is entered exactly once. If
        ' chk or chkloop started nonzero, the chosen Case would compare nothing and no flag could
        ' be set.
        chk = 0 : chkloop = 0 : chkstate = 0
        ' A negative Index returns before any comparison, so no flag changes. Select Case has no
        ' branch for negatives, so the outcome would be the same without the guard, but it makes
        ' the early exit explicit.
        If Index < 0 Then
            Exit Sub
        End If

        ' Only the branch for Index runs. Each branch compares the controls of one tab with the
        ' matching part of Blgdata, or with the Chk copies that the Get_ and Set_ helpers fill
        ' from the grids.
        Select Case Index
            Case 0 '梁全体
                ' Each Do While block runs exactly once. chk and chkloop both start at 0, and
                ' chkloop = 1 at the end stops it. The condition is tested only on entry, so
                ' setting chk = -1 part way does not skip the remaining checks in the block. Every
                ' comparison below still runs.
                Do While chk = 0 And chkloop = 0
                    ' The name is compared as text, not through Val. Leading or trailing spaces,
                    ' or a change of case, count as a difference.
                    If Txt_gm01(0).Text <> Blgdata.G_Name Then '符号
                        ' A name difference raises both chk and chkstate. Most checks in this
                        ' routine do the same. The exceptions are noted where they occur.
                        chk = -1 : chkstate = -1
                    End If
                    '方向
                    If Op_gm0(1).Checked = True Then
                        ' When Op_gm0(1) is checked, only KODA counts as a match. In every other
                        ' state of the pair, only SHTA does.
                        If Blgdata.Kihon.S_Hoko <> enmHoko.KODA Then
                            ' Direction sets Dirty_sw_PS straight away, but leaves chkstate at 0.
                            chk = -1 : Dirty_sw_PS = True
                        End If
                    Else
                        ' Any stored S_Hoko that is neither KODA nor SHTA is flagged whichever
                        ' direction option is checked. Dirty_sw_PS is only ever set True here and
                        ' is never cleared by this routine.
                        If Blgdata.Kihon.S_Hoko <> enmHoko.SHTA Then
                            chk = -1 : Dirty_sw_PS = True
                        End If
                    End If
                    '節点記号
                    If Op_gm1(2).Checked = True Then
                        ' Option 2 of Op_gm1 expects UkehariPos 0. When it is not checked, the
                        ' code expects 1. Any other stored value is flagged in both cases.
                        If Blgdata.Kihon.UkehariPos <> 0 Then
                            ' Set_Knt_Pos runs here, inside the check, whenever the stored
                            ' UkehariPos disagrees with the option button. Leaving this tab
                            ' therefore recalculates the node positions as a side effect. Option 2
                            ' maps to 0 and the other option maps to 1.
                            Set_Knt_Pos() : chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.UkehariPos <> 1 Then
                            ' This routine never writes UkehariPos itself. The comparison is
                            ' against the value stored when the routine is entered, so calling
                            ' Set_Knt_Pos here does not affect the flag decision.
                            Set_Knt_Pos() : chk = -1 : chkstate = -1
                        End If
                    End If
                    ' Val reads only the leading number and ignores anything after it. An empty
                    ' box reads as 0, so a blank field matches a stored 0, and "12abc" matches 12.
                    ' Val always uses "." as the decimal separator, whatever the regional
                    ' settings. The result is a Double compared exactly, so "1.0" equals a stored
                    ' 1.
                    If Val(Txt_gm01(1).Text) <> Blgdata.Kihon.B_Length Then '梁の長さ（スパン）
                        ' Val also drops blanks inside the text, so a box reading "2 50" is taken
                        ' as 250 and matches a stored 250.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(2).Text) <> Blgdata.Kihon.B_Width Then '梁幅
                        ' Each field is compared on its own, and a difference in one does not stop
                        ' the rest. Every Txt_gm01 box from 1 to 9 is therefore always read while
                        ' this tab is checked.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(3).Text) <> Blgdata.Kihon.Jobu_Up Then '上部図心
                        ' Jobu_Up and Jobu_Dw come from separate boxes, 3 and 4. Swapping the two
                        ' entries is caught unless both values are equal.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(4).Text) <> Blgdata.Kihon.Jobu_Dw Then '下部図心
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(5).Text) <> Blgdata.Kihon.W_Width Then 'ウェブ幅
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(6).Text) <> Blgdata.Kihon.F_Suishin Then 'フランジ水勾配
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(7).Text) <> Blgdata.Kihon.B_Suishin Then 'ウェブ水勾配
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(8).Text) <> Blgdata.Kihon.KobaiPos(0) Then '継位置
                        ' KobaiPos has two entries read from boxes 8 and 9. Each is compared with
                        ' its own index, so entering the same two values in reverse order counts
                        ' as a change.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm01(9).Text) <> Blgdata.Kihon.KobaiPos(1) Then '継位置
                        chk = -1 : chkstate = -1
                    End If

                    '杭数
                    If Val(Txt_gm02(0).Text) <> ChkKuiCount(0) Then
                        ' The comparison is against ChkKuiCount(0), not against the stored
                        ' KuiCount(0). A box that differs from ChkKuiCount(0) is flagged and the
                        ' pile data is rebuilt even if it equals the stored count.
                        chk = -1 : chkstate = -1
                        ' A changed pile count calls Set_KuiCount_Data right away. The position
                        ' comparison is skipped, since the arrays no longer line up.
                        Call Set_KuiCount_Data(0)
                    ElseIf ChkKuiCount(0) = Blgdata.Kihon.KuiCount(0) Then
                        ' ReDim Preserve resizes the stored T_Kui so that index KuiCount(0)
                        ' exists, keeping its current contents. For example, KuiCount(0) = 3 gives
                        ' bounds 0..4. This changes Blgdata even when no difference is found.
                        ReDim Preserve Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                        ' With a count of 0 the loop does not run, and no position difference can
                        ' be found.
                        For i = 1 To Blgdata.Kihon.KuiCount(0)
                            ' Reached only when ChkKuiCount(0) equals the stored KuiCount(0). If
                            ' the box matches ChkKuiCount(0) but ChkKuiCount(0) differs from the
                            ' stored count, neither branch runs and this direction flags nothing.
                            ' With a count of 3, T_Kui(1..3) is compared with T_Pos(1..3).
                            If Blgdata.Kihon.T_Kui(i) <> T_Pos(i) Then
                                ' Exit For stops at the first pile position that differs. For
                                ' example, if T_Kui(2) differs, T_Kui(3) is never read. The
                                ' outcome is the same because chk is already set.
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If
                    ' The Y direction is handled after the T direction. When both counts have
                    ' changed, Set_KuiCount_Data(0) runs before Set_KuiCount_Data(1).
                    If Val(Txt_gm02(1).Text) <> ChkKuiCount(1) Then
                        chk = -1 : chkstate = -1
                        Call Set_KuiCount_Data(1)
                    ElseIf ChkKuiCount(1) = Blgdata.Kihon.KuiCount(1) Then
                        ' Same resize and comparison as T_Kui, applied to Y_Kui and Y_Pos.
                        ReDim Preserve Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)
                        For i = 1 To Blgdata.Kihon.KuiCount(1)
                            ' As in the T direction, this loop runs only when ChkKuiCount(1)
                            ' equals the stored KuiCount(1). Positions 1..KuiCount(1) are compared
                            ' and the first difference ends the loop.
                            If Blgdata.Kihon.Y_Kui(i) <> Y_Pos(i) Then
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If
                    ' The HoH choice is checked only when there is at least one pile in the T
                    ' direction.
                    If Blgdata.Kihon.KuiCount(0) > 0 Then
                        ' If no item matches the text, the For loop leaves i at Items.Count, one
                        ' past the last index. That never equals a valid stored HoH, so the
                        ' mismatch is flagged. If the list is empty, i stays 0 and is compared
                        ' with HoH as 0.
                        For i = 0 To Cmb_gm010(0).Items.Count - 1
                            ' Matching uses the displayed Text, not SelectedIndex. Text typed into
                            ' the combo that equals an item is treated as choosing that item.
                            If Cmb_gm010(0).Items(i) = Cmb_gm010(0).Text Then
                                Exit For
                            End If
                        Next
                        ' HoH is stored as a list position. With items "A", "B" and "C" and text
                        ' "B", i ends at 1 and a stored HoH of 1 matches. With text "X", i ends at
                        ' 3 and any stored 0–2 is flagged.
                        If Blgdata.Kihon.HoH <> i Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    ' The HoT choice is checked only when there is at least one pile in the Y
                    ' direction. An unmatched text leaves i at Items.Count, as above.
                    If Blgdata.Kihon.KuiCount(1) > 0 Then
                        For i = 0 To Cmb_gm010(1).Items.Count - 1
                            ' Same search as for HoH, on the second combo.
                            If Cmb_gm010(1).Items(i) = Cmb_gm010(1).Text Then
                                Exit For
                            End If
                        Next
                        ' With items "A" and "B" and text "B", i is 1, so a stored HoT of 1
                        ' matches. An unknown text gives i = 2.
                        If Blgdata.Kihon.HoT <> i Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '強度制約
                    If Op_gm1(0).Checked = True Then
                        ' The strength-constraint option sets chk only, not chkstate. Option 0
                        ' maps to Wcon and the other option to Wfrp.
                        If Blgdata.Kihon.W_Cnd <> enmWhg.Wcon Then
                            chk = -1
                        End If
                    Else
                        ' Any W_Cnd other than Wcon or Wfrp is flagged whichever option is
                        ' checked. Like the direction check, this marks the project for
                        ' recalculation but leaves Dirty_state at 0.
                        If Blgdata.Kihon.W_Cnd <> enmWhg.Wfrp Then
                            chk = -1
                        End If
                    End If
                    For i = 0 To 1
                        ' Same search as above. An unmatched text leaves j at Items.Count. Combo 0
                        ' is compared with W_JA(0) and combo 1 with W_JA(1).
                        For j = 0 To Cmb_gm001(i).Items.Count - 1
                            ' Here the order of the equality is reversed, text first and then
                            ' item, but the effect is the same as the HoH search. The first
                            ' matching position wins when two items have the same text.
                            If Cmb_gm001(i).Text = Cmb_gm001(i).Items(j) Then
                                Exit For
                            End If
                        Next
                        ' Example: if Cmb_gm001(1) holds three items and shows the third, j is 2,
                        ' so W_JA(1) must be 2.
                        If Blgdata.Kihon.W_JA(i) <> j Then
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    ' The box numbers in Txt_gm03 are not in order. Upper Fc uses box 4 and lower
                    ' Fc uses box 12. Boxes 0–2 are checked on the pile tab and boxes 3, 10 and 11
                    ' on the reinforcement-position tab.
                    If Val(Txt_gm03(4).Text) <> Blgdata.Kihon.Fck_u Then 'Fc上部
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(12).Text) <> Blgdata.Kihon.Fck_s Then 'Fc下部
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(5).Text) <> Blgdata.Kihon.Eck Then 'Ec
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(6).Text) <> Blgdata.Kihon.Ess Then 'Es
                        ' The moduli Eck and Ess, and the strengths Fyk and Fuk below, are
                        ' compared as exact Doubles. Entering 2.05E5 matches a stored 205000,
                        ' because Val accepts exponent notation.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(7).Text) <> Blgdata.Kihon.Fyk Then 'Fy
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(8).Text) <> Blgdata.Kihon.Fuk Then 'Fu
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm0025.Text) <> Blgdata.Kihon.Ddmax Then 'dmax
                        ' Ddmax comes from the single box Txt_gm0025, not from one of the control
                        ' arrays.
                        chk = -1 : chkstate = -1
                    End If

                    ' The pass ends by setting chkloop, not chk. Every Case below repeats this
                    ' pattern, so each block's condition fails on the second test whatever chk
                    ' holds.
                    chkloop = 1
                Loop
            ' The pile tab compares the embedment option, the per-pile data, three scalar values
            ' and the per-member data kept in row 0 of the T index.
            Case 1 '杭データ

                Do While chk = 0 And chkloop = 0
                    '形状データ
                    If Op_gm40(7).Checked = True Then
                        ' Op_gm40(7) checked expects KuiUme 0. Any other state expects 1, so a
                        ' stored value outside 0 and 1 is always flagged.
                        If Blgdata.KuiSun.KuiUme <> 0 Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.KuiSun.KuiUme <> 1 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    ' CHKDATA is set True here and again before the grid read below. This routine
                    ' never sets it back to False.
                    CHKDATA = True      '2018/3/22追加
                    ' Per-pile data is compared only when both pile counts equal ChkTPos and
                    ' ChkYPos. If the grid dimensions differ, this section flags nothing. The
                    ' count change itself is caught on tab 0.
                    If Blgdata.Kihon.KuiCount(0) = ChkTPos And Blgdata.Kihon.KuiCount(1) = ChkYPos Then
                        ' The loops visit the piles row by row. With KuiCount(0) = 2 and
                        ' KuiCount(1) = 3, the order is (1,1), (1,2), (1,3), (2,1), (2,2), (2,3),
                        ' until the first pile that differs.
                        For tchk = 1 To Blgdata.Kihon.KuiCount(0)
                            For ychk = 1 To Blgdata.Kihon.KuiCount(1)
                                '杭符号
                                For i = 0 To 1
                                    ' PKuiData and KuiData2 are both indexed from 1 in each
                                    ' direction. Row 0 is reserved for the per-member data
                                    ' compared further down.
                                    If PKuiData(tchk).KRow(ychk).Kui.kui(i) <> KuiData2(tchk).KRow(ychk).Kui.kui(i) Then
                                        ' All fields of one pile are compared, both kui and Atsusa
                                        ' entries included, before the exit test runs. A
                                        ' difference in kui(0) therefore does not skip Atsusa(1)
                                        ' of the same pile.
                                        chk = -1 : chkstate = -1
                                    End If
                                    '　厚さ
                                    If PKuiData(tchk).KRow(ychk).Kui.Atsusa(i) <> KuiData2(tchk).KRow(ychk).Kui.Atsusa(i) Then
                                        chk = -1 : chkstate = -1
                                    End If
                                Next i
                                '　杭長
                                If PKuiData(tchk).KRow(ychk).Kui.length <> KuiData2(tchk).KRow(ychk).Kui.length Then
                                    ' Length, incline, Ktlog, Kuikei and HenkaPos are each
                                    ' compared once per pile, with no index of their own.
                                    chk = -1 : chkstate = -1

                                End If
                                '　傾斜
                                If PKuiData(tchk).KRow(ychk).Kui.Keisya <> KuiData2(tchk).KRow(ychk).Kui.Keisya Then
                                    chk = -1 : chkstate = -1
                                End If
                                '　高力とチームログ
                                If PKuiData(tchk).KRow(ychk).Kui.Ktlog <> KuiData2(tchk).KRow(ychk).Kui.Ktlog Then
                                    chk = -1 : chkstate = -1
                                End If
                                '　杭結合形式
                                If PKuiData(tchk).KRow(ychk).Kui.Kuikei <> KuiData2(tchk).KRow(ychk).Kui.Kuikei Then
                                    chk = -1 : chkstate = -1
                                End If
                                '　変更
                                If PKuiData(tchk).KRow(ychk).Kui.HenkaPos <> KuiData2(tchk).KRow(ychk).Kui.HenkaPos Then
                                    chk = -1 : chkstate = -1
                                End If
                                ' A difference in one pile stops both nested loops. chk is already
                                ' -1, so the remaining piles cannot change the outcome.
                                If chk = -1 Then
                                    ' This leaves only the Y loop. The matching test after Next
                                    ' then leaves the T loop.
                                    Exit For
                                End If
                            Next
                            If chk = -1 Then
                                Exit For
                            End If
                        Next
                    End If

                    ' These three values are checked whether or not the pile counts allowed the
                    ' per-pile comparison above.
                    If Val(Txt_gm03(0).Text) <> Blgdata.Kihon.Denki_Ritsu Then '電気接合率
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(1).Text) <> Blgdata.Kihon.Denki_Nensu Then '電気接合年数
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm03(2).Text) <> Blgdata.Kihon.Taiyo_Nensu Then '耐用年数
                        chk = -1 : chkstate = -1
                    End If
                    '各杭の条件として
                    CHKDATA = True      '2018/3/22追加
                    ' The grid is read here, ahead of the row-0 comparison that follows, so this
                    ' call must stay before the loop.
                    Call Get_Grid_Fsk_Data(GridofFsk)
                    ' Only ChkYPos is tested here, not ChkTPos, because this data lives in row 0
                    ' of the T index.
                    If ChkYPos = Blgdata.Kihon.KuiCount(1) Then
                        '１つの部材の許容力等はすべてのデーターが一致するとき
                        For ychk = 1 To Blgdata.Kihon.KuiCount(1)
                            ' When the point counts differ, the points are not compared one by
                            ' one. When the counts match, entries 1..Np are compared.
                            If PKuiData(0).KRow(ychk).Fsk.Np <> KuiData2(0).KRow(ychk).Fsk.Np Then
                                ' Example: with stored Np = 4 and entered Np = 3, the member is
                                ' flagged and none of its points are compared.
                                chk = -1 : chkstate = -1
                            Else
                                ' Points run from 1 to Np. When both counts are 0, nothing is
                                ' compared and the member counts as unchanged.
                                For i = 1 To PKuiData(0).KRow(ychk).Fsk.Np
                                    If (PKuiData(0).KRow(ychk).Fsk.Bosk(i) <> KuiData2(0).KRow(ychk).Fsk.Bosk(i)) Then
                                        ' Bosk, LvHe, DVal and LvSW are tested in that order. The
                                        ' first difference leaves the point loop, so later fields
                                        ' of the same point are not read.
                                        chk = -1 : chkstate = -1 : Exit For
                                    End If
                                    If (PKuiData(0).KRow(ychk).Fsk.LvHe(i) <> KuiData2(0).KRow(ychk).Fsk.LvHe(i)) Then
                                        chk = -1 : chkstate = -1 : Exit For
                                    End If
                                    If (PKuiData(0).KRow(ychk).Fsk.DVal(i) <> KuiData2(0).KRow(ychk).Fsk.DVal(i)) Then
                                        chk = -1 : chkstate = -1 : Exit For
                                    End If
                                    If (PKuiData(0).KRow(ychk).Fsk.LvSW(i) <> KuiData2(0).KRow(ychk).Fsk.LvSW(i)) Then
                                        chk = -1 : chkstate = -1 : Exit For
                                    End If
                                Next i
                            End If
                            If chk = -1 Then
                                ' A difference in one member ends the member loop. Members with a
                                ' higher ychk are not compared.
                                Exit For
                            End If
                        Next
                    End If
                    chkloop = 1
                Loop
            ' The receiving-beam tab compares Jobuko.PC fields and Bm(0). The cross-beam tab
            ' reuses the same structures with Bm(1) and HTK entries 2 and 3.
            Case 2 '受梁タブ
                Do While chk = 0 And chkloop = 0
                    '継ぎ鉄筋のチェック
                    For i = 0 To 6
                        ' The seven values a(0..6) pair with Txt_gm10(0..6). Txt_gm10(7) is
                        ' checked separately against U_Gnma.
                        If Blgdata.Jobuko.PC.Ukehari.a(i) <> Val(Txt_gm10(i).Text) Then
                            ' Only the first a(i) that differs is found. The remaining a entries
                            ' are skipped, but every later check in this block still runs.
                            chk = -1 : chkstate = -1 : Exit For
                        End If
                    Next i

                    ' Stored item i (1-based) is paired with grid row i-1. This requires the grid
                    ' to have at least Np rows.
                    For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                        ' Example: Np = 3 compares Dn(1..3).a with cell 0 of grid rows 0 to 2. Np
                        ' = 0 compares nothing.
                        If Blgdata.Jobuko.PC.Ukehari.Dn(i).a <> Val(GridofGLength.Rows(i - 1).Cells(0).Value) Then
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    ' U_Gnma is read from box 7, the box that falls between the a(0..6) boxes and
                    ' the eccentricity boxes that start at 8.
                    If Blgdata.Jobuko.PC.U_Gnma <> Val(Txt_gm10(7).Text) Then
                        chk = -1 : chkstate = -1
                    End If

                    '梁端での段落し方
                    If Op_gm10(0).Checked Then
                        ' The three UkeDan options map to 0, 1 and 2. There is no Else branch, so
                        ' if none of the three is checked, UkeDan is not compared at all.
                        If Blgdata.Jobuko.PC.UkeDan <> 0 Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm10(1).Checked Then
                        If Blgdata.Jobuko.PC.UkeDan <> 1 Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm10(2).Checked Then
                        If Blgdata.Jobuko.PC.UkeDan <> 2 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '上部=下部偏心傾斜
                    If Blgdata.Jobuko.PC.Bm(0).ykTK(0) <> Val(Txt_gm10(8).Text) Then
                        ' Boxes 8–13 fill Bm(0), the receiving beam. The cross-beam tab compares
                        ' the same ykTK, ykBh and jkBh fields of Bm(1) against Txt_gm20 boxes
                        ' 6–11.
                        chk = -1 : chkstate = -1
                    End If
                    If Blgdata.Jobuko.PC.Bm(0).ykTK(1) <> Val(Txt_gm10(9).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    '上部=下部偏心傾斜
                    If Blgdata.Jobuko.PC.Bm(0).ykBh(0) <> Val(Txt_gm10(10).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Blgdata.Jobuko.PC.Bm(0).ykBh(1) <> Val(Txt_gm10(11).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    '試設計用余裕代
                    If Blgdata.Jobuko.PC.Bm(0).jkBh(0) <> Val(Txt_gm10(12).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Blgdata.Jobuko.PC.Bm(0).jkBh(1) <> Val(Txt_gm10(13).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    '鉄筋腹筋数（上部、下部側）
                    For i = 0 To 1
                        ' The text box index depends on i. For i = 0, Cple uses box 14 and Pich
                        ' uses 15. For i = 1, they use 16 and 17.
                        If Blgdata.Jobuko.PC.HTK(i).Cple <> Val(Txt_gm10(i * 2 + 14).Text) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.HTK(i).Pich <> Val(Txt_gm10(i * 2 + 15).Text) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.HTK(i).TKei <> Cmb_gm10(i).SelectedIndex Then
                            ' SelectedIndex is -1 when the combo has no selection. A stored TKei
                            ' of 0 or more is then flagged.
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    For i = 0 To 1
                        ' This call must come before the comparison, since ChkBm(0) is read right
                        ' after it. Tier values are compared only when the tier counts agree. A
                        ' different count is flagged on its own.
                        Call Get_GridofTKNum_Data(i, 0, GridofTKN_uk(i))  '梁段毎に最大鉄筋段数を計算する
                        If Blgdata.Jobuko.PC.Bm(0).TKDan(i) = ChkBm(0).TKDan(i) Then   '鉄筋が同じ数の時
                            ' Example: TKDan(i) = 2 compares TKDN(i, 0) and TKDN(i, 1). A count of
                            ' 0 compares no tiers and is not flagged.
                            For j = 0 To Blgdata.Jobuko.PC.Bm(0).TKDan(i) - 1
                                If Blgdata.Jobuko.PC.Bm(0).TKDN(i, j) <> ChkBm(0).TKDN(i, j) Then
                                    chk = -1 : chkstate = -1
                                End If
                            Next
                        Else
                            ' Only the tier count is compared in this branch. The individual tiers
                            ' of two lists with different counts are never compared with each
                            ' other.
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    For i = 0 To 1
                        '鉄筋間隔（上部、下部側）
                        If Blgdata.Jobuko.PC.Tifuku(i).Haba <> Val(Txt_gm10(i + 18).Text) Then
                            ' Haba uses box 18 for the upper side and 19 for the lower side.
                            chk = -1 : chkstate = -1
                        End If
                        '鉄筋段組
                        If Op_gm10(i * 2 + 3).Checked Then
                            ' Op_gm10(3) governs the upper side and Op_gm10(5) the lower side. The
                            ' checked option means Pattern 0, and anything else means 1.
                            If Blgdata.Jobuko.PC.Tifuku(i).Pattern <> 0 Then
                                chk = -1 : chkstate = -1
                            End If
                        Else
                            If Blgdata.Jobuko.PC.Tifuku(i).Pattern <> 1 Then
                                chk = -1 : chkstate = -1
                            End If
                        End If
                    Next i
                    '腹鉄筋上下対象条件
                    '鉄骨の板厚のチェック
                    If Blgdata.Jobuko.PC.HosoAtsu <> Val(Txt_gm10(20).Text) Then
                        ' Boxes 20, 21 and 22 hold single values that are not split by side. They
                        ' end the Txt_gm10 numbering used on this tab.
                        chk = -1 : chkstate = -1
                    End If
                    '上下部の鉄筋と下部の腹筋の間隔
                    If Blgdata.Jobuko.PC.T_Gnma <> Val(Txt_gm10(21).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    '腹鉄筋と上下鉄筋の間隔
                    If Blgdata.Jobuko.PC.Hoso_Gnma <> Val(Txt_gm10(22).Text) Then
                        chk = -1 : chkstate = -1
                    End If
                    chkloop = 1
                Loop
            ' The cross-beam tab compares the opening list, the opening-length grid, the ChkRin
            ' and ChkBm copies, and the prestress data of Jobuko.PC.PStress.
            Case 3 '横梁タブ
                Do While chk = 0 And chkloop = 0
                    '梁成
                    If Cmb_gm0200.SelectedIndex <> Blgdata.HoroNum Then
                        ' The opening count shown in Cmb_gm0200 is compared with Blgdata.HoroNum
                        ' at the top level of Blgdata, not with a Jobuko.PC field.
                        chk = -1 : chkstate = -1
                    End If
                    '横梁幅
                    If Val(Txt_gm20(0).Text) <> Blgdata.Jobuko.PC.HoroCnt Then
                        ' HoroCnt is read with Val, so an empty box matches a stored 0.
                        chk = -1 : chkstate = -1
                    End If
                    '小口幅
                    If Val(Txt_gm20(1).Text) <> Blgdata.Jobuko.PC.H_Gnma Then
                        chk = -1 : chkstate = -1
                    End If
                    '梁内面と開口間
                    If Val(Txt_gm20(2).Text) <> Blgdata.Jobuko.PC.K_Gnma Then
                        chk = -1 : chkstate = -1
                    End If
                    '壁端部離れ
                    If Val(Txt_gm20(3).Text) <> Blgdata.Jobuko.PC.HDanse Then
                        chk = -1 : chkstate = -1
                    End If
                    '横梁間開口離れ
                    If Val(Txt_gm20(4).Text) <> Blgdata.Jobuko.PC.KDanse Then
                        chk = -1 : chkstate = -1
                    End If


                    '横梁継ぎ目幅
                    If Val(Txt_gm20(5).Text) <> Blgdata.Jobuko.PC.WM_Hba Then
                        chk = -1 : chkstate = -1
                    End If
                    '上部側偏心量
                    If Val(Txt_gm20(59).Text) <> Blgdata.Jobuko.PC.dw_yk(0) Then
                        ' dw_yk(0) and dw_yk(1) come from boxes 59 and 60, the same boxes compared
                        ' again near the end of this block.
                        chk = -1 : chkstate = -1
                    End If
                    '下部側偏心量
                    If Val(Txt_gm20(60).Text) <> Blgdata.Jobuko.PC.dw_yk(1) Then
                        chk = -1 : chkstate = -1
                    End If

                    'alphap欠損係数
                    If Val(Txt_gm20(61).Text) <> Blgdata.Jobuko.PC.Alph_p Then
                        chk = -1 : chkstate = -1
                    End If
                    'beta係数
                    If Val(Txt_gm20(62).Text) <> Blgdata.Jobuko.PC.Beta_p Then
                        chk = -1 : chkstate = -1
                    End If

                    '開口鉄筋
                    If Op_gm20(0).Checked Then
                        ' Op_gm20(0) checked expects KAITBR, and any other state expects YAERI.
                        If Blgdata.Jobuko.PC.C_KTKn <> CTKn.KAITBR Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Jobuko.PC.C_KTKn <> CTKn.YAERI Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    ' The check count must equal the standard openings plus the custom ones before
                    ' the openings are compared one by one.
                    If ChkHoroNumber <> HoroNumber + HoroCstmNm Then
                        ' Example: 3 standard openings plus 2 custom ones require ChkHoroNumber =
                        ' 5. A mismatch flags the tab and skips the per-opening comparison.
                        chk = -1 : chkstate = -1
                    Else
                        ' ChkHoro and Jobuko.PC.Horo are indexed from 0 here. The Blgdata.Horo
                        ' entries in the grid loop below are indexed from 1.
                        For i = 0 To ChkHoroNumber - 1
                            If ChkHoro(i).Name <> Blgdata.Jobuko.PC.Horo(i).Name Then   '開口名称
                                ' Names are compared as raw text, so a change in case or spacing
                                ' counts as a rename.
                                chk = -1 : chkstate = -1
                                ' A name mismatch leaves the opening loop at once. Other
                                ' mismatches let the loop run on to the remaining openings.
                                Exit For
                            End If
                            If ChkHoro(i).Np <> Blgdata.Jobuko.PC.Horo(i).Np Then   '開口多角形頂点数
                                ' A vertex-count difference skips that opening's vertex
                                ' comparison. The PC entries below are still compared.
                                chk = -1 : chkstate = -1
                            Else
                                ' Vertices run from 0 to Np-1, unlike the Fsk points on the pile
                                ' tab, which run from 1 to Np. Every vertex is compared, with no
                                ' early exit.
                                For j = 0 To ChkHoro(i).Np - 1
                                    If ChkHoro(i).PCK(j).X <> Blgdata.Jobuko.PC.Horo(i).PCK(j).X Then   '開口多角形X
                                        chk = -1 : chkstate = -1
                                    End If
                                    If ChkHoro(i).PCK(j).Y <> Blgdata.Jobuko.PC.Horo(i).PCK(j).Y Then   '開口多角形Y
                                        chk = -1 : chkstate = -1
                                    End If
                                    If ChkHoro(i).PCK(j).Kei <> Blgdata.Jobuko.PC.Horo(i).PCK(j).Kei Then   '開口多角形Y
                                        chk = -1 : chkstate = -1
                                    End If
                                Next
                            End If
                            ' Every opening carries exactly 32 PC entries, 0..31. The first
                            ' difference ends this inner loop only.
                            For j = 0 To 31
                                ' Example: if PC(5) differs, PC(6..31) of the same opening are
                                ' skipped, and the loop moves on to the next opening.
                                If ChkHoro(i).PC(j) <> Blgdata.Jobuko.PC.Horo(i).PC(j) Then
                                    chk = -1 : chkstate = -1 : Exit For
                                End If
                            Next
                        Next i
                    End If

                    With GridofHoroLen
                        ' Example: RowCount = 4 compares Blgdata.Horo(1..4) with grid rows 0 to 3.
                        ' If the grid shows its new-row line, RowCount counts that row too.
                        For i = 1 To .RowCount
                            ' A grid cell reading "剛結" maps to p1 = 0. Any other text, including
                            ' an empty cell, must match 1. Stored Horo is 1-based against grid row
                            ' i-1.
                            If GridofHoroLen.Rows(i - 1).Cells(3).Value = "剛結" Then
                                If Blgdata.Horo(i).p1 <> 0 Then
                                    chk = -1 : chkstate = -1
                                End If
                            Else
                                If Blgdata.Horo(i).p1 <> 1 Then
                                    chk = -1 : chkstate = -1
                                End If
                            End If
                            ' p2 follows the same rule as p1, using cell 4.
                            If GridofHoroLen.Rows(i - 1).Cells(4).Value = "剛結" Then
                                If Blgdata.Horo(i).p2 <> 0 Then
                                    chk = -1 : chkstate = -1
                                End If
                            Else
                                If Blgdata.Horo(i).p2 <> 1 Then
                                    chk = -1 : chkstate = -1
                                End If
                            End If
                            ' Cells 5 to 11 are read with Val. Cells 0–2 are not compared in this
                            ' loop.
                            If Blgdata.Horo(i).Ny <> Val(GridofHoroLen.Rows(i - 1).Cells(5).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).L(0) <> Val(GridofHoroLen.Rows(i - 1).Cells(6).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).L(1) <> Val(GridofHoroLen.Rows(i - 1).Cells(7).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).P(0) <> Val(GridofHoroLen.Rows(i - 1).Cells(8).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).P(1) <> Val(GridofHoroLen.Rows(i - 1).Cells(9).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).Q(0) <> Val(GridofHoroLen.Rows(i - 1).Cells(10).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.Horo(i).Q(1) <> Val(GridofHoroLen.Rows(i - 1).Cells(11).Value) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    End With
                    ' This runs after the grid loop and before the ChkRin comparison, which relies
                    ' on what this call produces.
                    Call Set_Grid_HoroLen_Chk_Data(GridofHoroLen)
                    ' Sides 0 and 1 are compared field by field with ChkRin. Every field is
                    ' checked, with no early exit.
                    For i = 0 To 1
                        If Blgdata.Jobuko.PC.Rin(i).Sykt <> ChkRin(i).Sykt Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.Rin(i).KTkn <> ChkRin(i).KTkn Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.Rin(i).Tfk1 <> ChkRin(i).Tfk1 Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.Rin(i).Tfk2 <> ChkRin(i).Tfk2 Then
                            chk = -1 : chkstate = -1
                        End If
                        If Blgdata.Jobuko.PC.Rin(i).Hoso <> ChkRin(i).Hoso Then
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    If Val(Txt_gm20(6).Text) <> Blgdata.Jobuko.PC.Bm(1).ykTK(0) Then
                        ' Boxes 6–11 on this tab fill Bm(1). The eccentricities and margins of the
                        ' receiving beam use Bm(0), checked against Txt_gm10.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(7).Text) <> Blgdata.Jobuko.PC.Bm(1).ykTK(1) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(8).Text) <> Blgdata.Jobuko.PC.Bm(1).ykBh(0) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(9).Text) <> Blgdata.Jobuko.PC.Bm(1).ykBh(1) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(10).Text) <> Blgdata.Jobuko.PC.Bm(1).jkBh(0) Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(11).Text) <> Blgdata.Jobuko.PC.Bm(1).jkBh(1) Then
                        chk = -1 : chkstate = -1
                    End If
                    For i = 0 To 1
                        ' Box pairs per i are B0 at 12–13, B1 at 14–15, H1 at 18–19, H2 at 20–21
                        ' and H3 at 22–23. Boxes 16–17 are not read here.
                        If Val(Txt_gm20(i + 12).Text) <> Blgdata.Jobuko.PC.YkoKeta.B0(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 14).Text) <> Blgdata.Jobuko.PC.YkoKeta.B1(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 18).Text) <> Blgdata.Jobuko.PC.YkoKeta.H1(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 20).Text) <> Blgdata.Jobuko.PC.YkoKeta.H2(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 22).Text) <> Blgdata.Jobuko.PC.YkoKeta.H3(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        '鉄筋 腹筋数
                        If Val(Txt_gm20(i * 2 + 24).Text) <> Blgdata.Jobuko.PC.HTK(i + 2).Cple Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i * 2 + 25).Text) <> Blgdata.Jobuko.PC.HTK(i + 2).Pich Then
                            chk = -1 : chkstate = -1
                        End If
                        If Cmb_gm20(i).SelectedIndex <> Blgdata.Jobuko.PC.HTK(i + 2).TKei Then
                            ' As with Cmb_gm10, an empty selection gives SelectedIndex -1, which
                            ' fails against any stored TKei of 0 or more.
                            chk = -1 : chkstate = -1
                        End If
                    Next
                    For i = 0 To 1
                        ' As on the receiving-beam tab, ChkBm(1) is filled by this call before it
                        ' is compared.
                        Call Get_GridofTKNum_Data(i, 1, GridofTKN_hr(i))  '梁段毎に最大鉄筋段数を計算する
                        ' Bm(1) follows the same rule as Bm(0). Tier values are compared only when
                        ' the counts agree, and an empty list of tiers is not flagged.
                        If Blgdata.Jobuko.PC.Bm(1).TKDan(i) = ChkBm(1).TKDan(i) Then '鉄筋が同じ数の時
                            For j = 0 To Blgdata.Jobuko.PC.Bm(1).TKDan(i) - 1
                                If Blgdata.Jobuko.PC.Bm(1).TKDN(i, j) <> ChkBm(1).TKDN(i, j) Then
                                    chk = -1 : chkstate = -1
                                End If
                            Next
                        Else
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    For i = 0 To 1
                        '小幅弾性限界
                        If Cmb_gm21(i).SelectedIndex <> Blgdata.Jobuko.PC.PStress.T_Kei(i) Then
                            ' Both combos are compared by SelectedIndex, so the stored T_Kei and
                            ' K_Kei are list positions.
                            chk = -1 : chkstate = -1
                        End If
                        If Cmb_gm22(i).SelectedIndex <> Blgdata.Jobuko.PC.PStress.K_Kei(i) Then
                            chk = -1 : chkstate = -1
                        End If

                        ' Paired boxes 28–39 and 48–55 are read per i. The single values use boxes
                        ' 40–47 and 56–62.
                        If Val(Txt_gm20(i + 28).Text) <> Blgdata.Jobuko.PC.PStress.HHons(i) Then
                            ' Example for i = 1: HHons uses box 29, KOryk 31, InKyd 33, SKOyk 35,
                            ' S_Oyk 37 and S_Kyd 39.
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 30).Text) <> Blgdata.Jobuko.PC.PStress.KOryk(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 32).Text) <> Blgdata.Jobuko.PC.PStress.InKyd(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 34).Text) <> Blgdata.Jobuko.PC.PStress.SKOyk(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 36).Text) <> Blgdata.Jobuko.PC.PStress.S_Oyk(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 38).Text) <> Blgdata.Jobuko.PC.PStress.S_Kyd(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        'RCのふるまい
                        If Val(Txt_gm20(i + 48).Text) <> Blgdata.Jobuko.PC.PStress.R_Rls(i) Then
                            ' Example for i = 0: R_Rls uses box 48, R_KEc 50, R_Crp 52 and R_Eps
                            ' 54.
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 50).Text) <> Blgdata.Jobuko.PC.PStress.R_KEc(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 52).Text) <> Blgdata.Jobuko.PC.PStress.R_Crp(i) Then
                            chk = -1 : chkstate = -1
                        End If
                        If Val(Txt_gm20(i + 54).Text) <> Blgdata.Jobuko.PC.PStress.R_Eps(i) Then
                            chk = -1 : chkstate = -1
                        End If
                    Next i
                    '偏心による偏心応力度の低減
                    If Val(Txt_gm20(40).Text) <> Blgdata.Jobuko.PC.PStress.Hensn Then
                        ' Boxes 40 to 47 are single values, one per PStress field.
                        chk = -1 : chkstate = -1
                    End If
                    '偏心ねじりの低減
                    If Val(Txt_gm20(41).Text) <> Blgdata.Jobuko.PC.PStress.D_Nsu Then
                        chk = -1 : chkstate = -1
                    End If
                    'プレストレストのふるまい
                    If Val(Txt_gm20(42).Text) <> Blgdata.Jobuko.PC.PStress.P_Rls Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(43).Text) <> Blgdata.Jobuko.PC.PStress.P_KEc Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(44).Text) <> Blgdata.Jobuko.PC.PStress.T_Mss Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(45).Text) <> Blgdata.Jobuko.PC.PStress.PC_Mk Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(46).Text) <> Blgdata.Jobuko.PC.PStress.PC_IK Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(47).Text) <> Blgdata.Jobuko.PC.PStress.T_SET Then
                        chk = -1 : chkstate = -1
                    End If
                    '若材令
                    If Val(Txt_gm20(56).Text) <> Blgdata.Jobuko.PC.PStress.Z_Crp Then
                        ' Z_Crp and Z_Eps use boxes 56 and 57, which sit between the R_ pairs and
                        ' YDanse at 58.
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm20(57).Text) <> Blgdata.Jobuko.PC.PStress.Z_Eps Then
                        chk = -1 : chkstate = -1
                    End If

                    If Val(Txt_gm20(58).Text) <> Blgdata.Jobuko.PC.YDanse Then
                        ' YDanse is the last value unique to this tab. The checks that follow
                        ' repeat the box 59–62 comparisons made earlier in this block.
                        chk = -1 : chkstate = -1
                    End If
                    '上部側偏心量
                    If Val(Txt_gm20(59).Text) <> Blgdata.Jobuko.PC.dw_yk(0) Then
                        chk = -1 : chkstate = -1
                    End If
                    '下部側偏心量
                    If Val(Txt_gm20(60).Text) <> Blgdata.Jobuko.PC.dw_yk(1) Then
                        chk = -1 : chkstate = -1
                    End If

                    'alphap欠損係数
                    If Val(Txt_gm20(61).Text) <> Blgdata.Jobuko.PC.Alph_p Then
                        chk = -1 : chkstate = -1
                    End If
                    'beta係数
                    If Val(Txt_gm20(62).Text) <> Blgdata.Jobuko.PC.Beta_p Then
                        chk = -1 : chkstate = -1
                    End If
                    chkloop = 1
                Loop
            ' This tab has no comparisons, so leaving it never marks the project as changed.
            Case 4 '横梁設計タブ
                ' The block does nothing but set chkloop, so chk stays 0 and the flag write at the
                ' end is skipped.
                Do While chk = 0 And chkloop = 0


                    chkloop = 1
                Loop
            ' This tab compares the Bunbo and alf values and the per-pile soil layers.
            Case 5 '鉄筋の位置データー
                Do While chk = 0 And chkloop = 0
                    '鉄筋の位置
                    '杭芯から鉄筋芯までの距離
                    '1 分母
                    If Val(Txt_gm03(3).Text) <> Blgdata.Kihon.Bunbo Then
                        ' Bunbo is read from Txt_gm03(3). alf(0) and alf(1) use boxes 10 and 11.
                        chk = -1 : chkstate = -1
                    End If
                    '2 上端筋  c1
                    If Val(Txt_gm03(10).Text) <> Blgdata.alf(0) Then
                        chk = -1 : chkstate = -1
                    End If
                    '3 下端筋  c2'4 腹筋  c3
                    If Val(Txt_gm03(11).Text) <> Blgdata.alf(1) Then
                        chk = -1 : chkstate = -1
                    End If
                    ' The grid is read before the layer comparison. The comparison itself uses
                    ' only the Doso data of KuiData2 and PKuiData.
                    Call Get_Grid_Doso_Data(GridofDoso)
                    ' Soil-layer rows are compared only when both pile counts match. A difference
                    ' in the number of layers is flagged without comparing the layer values.
                    If ChkTPos = Blgdata.Kihon.KuiCount(0) And ChkYPos = Blgdata.Kihon.KuiCount(1) Then
                        ' The piles are walked in the same order as on the pile tab. Here the
                        ' check requires both counts to match.
                        For tchk = 1 To Blgdata.Kihon.KuiCount(0)
                            For ychk = 1 To Blgdata.Kihon.KuiCount(1)
                                If KuiData2(tchk).KRow(ychk).Doso.Np <> PKuiData(tchk).KRow(ychk).Doso.Np Then
                                    chk = -1 : chkstate = -1
                                Else
                                    ' Example: Np = 3 compares layers 1 to 3, with eight values
                                    ' each. When both counts are 0, the pile is not compared and
                                    ' is not flagged.
                                    For np = 1 To KuiData2(tchk).KRow(ychk).Doso.Np

                                        If KuiData2(tchk).KRow(ychk).Doso.Hyoko(np) <> PKuiData(tchk).KRow(ychk).Doso.Hyoko(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.C0(np) <> PKuiData(tchk).KRow(ychk).Doso.C0(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.CKjun(np) <> PKuiData(tchk).KRow(ychk).Doso.CKjun(np) Then
                                            chk = -1 : chkstate = -1
                                        End If

                                        If KuiData2(tchk).KRow(ychk).Doso.kz(np) <> PKuiData(tchk).KRow(ychk).Doso.kz(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.khCal(np) <> PKuiData(tchk).KRow(ychk).Doso.khCal(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.N0(np) <> PKuiData(tchk).KRow(ychk).Doso.N0(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.KH(np) <> PKuiData(tchk).KRow(ychk).Doso.KH(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If KuiData2(tchk).KRow(ychk).Doso.E0(np) <> PKuiData(tchk).KRow(ychk).Doso.E0(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If chk = -1 Then
                                            ' All eight values of a layer are compared before this
                                            ' test. A difference then ends the layer loop, and the
                                            ' tests after it end the Y and T loops.
                                            Exit For
                                        End If
                                    Next
                                End If
                                If chk = -1 Then
                                    Exit For
                                End If
                            Next
                            If chk = -1 Then
                                Exit For
                            End If
                        Next
                    End If

                    chkloop = 1
                Loop
            ' This tab compares scalar GPow values, the four names, the option pairs, the two PY
            ' point lists and the TK list that Get_TKList_Data reads.
            Case 6 'TK定義
                Do While chk = 0 And chkloop = 0
                    '上部側偏心量
                    If Val(Txt_gm60(0).Text) <> Blgdata.GPow.Jo_Kju(0) Then
                        ' Jo_Kju(0) and Jo_Kju(1) come from boxes 0 and 1. Wm, Hm, Setgn, Kenin
                        ' and FKaju follow in boxes 2 to 6.
                        chk = -1 : chkstate = -1
                    End If
                    '下部側偏心量
                    If Val(Txt_gm60(1).Text) <> Blgdata.GPow.Jo_Kju(1) Then
                        chk = -1 : chkstate = -1
                    End If
                    '梁削り幅
                    If Val(Txt_gm60(2).Text) <> Blgdata.GPow.Wm Then
                        chk = -1 : chkstate = -1
                    End If
                    If Val(Txt_gm60(3).Text) <> Blgdata.GPow.Hm Then
                        chk = -1 : chkstate = -1
                    End If
                    '切断余裕代
                    If Val(Txt_gm60(4).Text) <> Blgdata.GPow.Setgn Then
                        chk = -1 : chkstate = -1
                    End If
                    '根入れ位置
                    If Val(Txt_gm60(5).Text) <> Blgdata.GPow.Kenin Then
                        chk = -1 : chkstate = -1
                    End If
                    '柱対応　不静定系取り扱い
                    If Val(Txt_gm60(6).Text) <> Blgdata.GPow.FKaju Then
                        chk = -1 : chkstate = -1
                    End If

                    ' The four TK names are compared as raw text from boxes 7 to 10.
                    For i = 0 To 3
                        If Txt_gm60(i + 7).Text <> Blgdata.GPow.KT_Name(i) Then
                            chk = -1 : chkstate = -1
                        End If
                    Next

                    '梁端フレーム検討
                    If Op_gm60(1).Checked Then
                        ' Op_gm60(1) checked expects HYAKU, and any other state expects TEKKO.
                        If Blgdata.GPow.sw_yat <> enmT_Heng.HYAKU Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.GPow.sw_yat <> enmT_Heng.TEKKO Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '梁端固定条件
                    If Op_gm60(2).Checked Then
                        If Blgdata.GPow.sw_ycl <> enmJO_U.FIXCL Then
                            ' Three options map to FIXCL, FinCL and FRE. The Else branch covers
                            ' both option 4 and the case where neither 2 nor 3 is checked.
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm60(3).Checked Then
                        If Blgdata.GPow.sw_ycl <> enmJO_U.FinCL Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.GPow.sw_ycl <> enmJO_U.FRE Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    '上部側
                    If Blgdata.GPow.yHH <> ChkyHH Then
                        ' Example: stored yHH = 2 and ChkyHH = 3 is flagged without comparing
                        ' PYhh.
                        chk = -1 : chkstate = -1
                    Else
                        ' PYhh is indexed from 1 to ChkyHH. Only the first difference is found,
                        ' then the loop ends.
                        For i = 1 To ChkyHH
                            If Blgdata.GPow.PYhh(i) <> ChkPYhh(i) Then
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If
                    '下部側
                    If Blgdata.GPow.yHT <> ChkyHT Then
                        ' The lower side follows the same rule as the upper side, with yHT, PYht
                        ' and ChkPYht.
                        chk = -1 : chkstate = -1
                    Else
                        For i = 1 To ChkyHT
                            If Blgdata.GPow.PYht(i) <> ChkPYht(i) Then
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If

                    ' CTKNm and CHKTK are compared immediately afterwards, so this call must come
                    ' first.
                    Call Get_TKList_Data(List_gm0600)
                    ' A difference in the TK count skips the per-TK comparison, in the same way as
                    ' the opening count on the cross-beam tab.
                    If Blgdata.TKNum <> CTKNm Then
                        chk = -1 : chkstate = -1
                    Else
                        ' TK entries run from 1 to TKNum. With TKNum = 0, the counts match and
                        ' nothing more is compared.
                        For i = 1 To Blgdata.TKNum
                            If Blgdata.TK(i).Name <> CHKTK(i).Name Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).sww <> CHKTK(i).sww Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).TK_leng(0) <> CHKTK(i).TK_leng(0) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).TK_leng(1) <> CHKTK(i).TK_leng(1) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).Sk_Ds_Et(0) <> CHKTK(i).Sk_Ds_Et(0) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).Sk_Ds_Et(1) <> CHKTK(i).Sk_Ds_Et(1) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).Sk_Ds_Ek(0) <> CHKTK(i).Sk_Ds_Ek(0) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).Sk_Ds_Ek(1) <> CHKTK(i).Sk_Ds_Ek(1) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).sw_CalB <> CHKTK(i).sw_CalB Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).sw_EKptnB <> CHKTK(i).sw_EKptnB Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.TK(i).sw_TKptnB <> CHKTK(i).sw_TKptnB Then
                                chk = -1 : chkstate = -1
                            End If
                            ' For each of the two sides, the TKh and TKp point lists are compared
                            ' only when their Ns counts agree. Points run from 1 to Ns.
                            For j = 0 To 1
                                If Blgdata.TK(i).TKh(j).Ns <> CHKTK(i).TKh(j).Ns Then
                                    chk = -1 : chkstate = -1
                                Else
                                    ' The loop bound is taken from CHKTK. It equals the stored Ns
                                    ' here, because this branch runs only when the two Ns agree.
                                    For np = 1 To CHKTK(i).TKh(j).Ns
                                        If Blgdata.TK(i).TKh(j).DDx(np) <> CHKTK(i).TKh(j).DDx(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If Blgdata.TK(i).TKh(j).Dpp(np) <> CHKTK(i).TKh(j).Dpp(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                    Next
                                End If
                                If Blgdata.TK(i).TKp(j).Ns <> CHKTK(i).TKp(j).Ns Then
                                    chk = -1 : chkstate = -1
                                Else
                                    For np = 1 To CHKTK(i).TKp(j).Ns
                                        If Blgdata.TK(i).TKp(j).DDx(np) <> CHKTK(i).TKp(j).DDx(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                        If Blgdata.TK(i).TKp(j).Dpp(np) <> CHKTK(i).TKp(j).Dpp(np) Then
                                            chk = -1 : chkstate = -1
                                        End If
                                    Next
                                End If
                            Next j
                        Next i
                    End If

                    chkloop = 1
                Loop

            ' This tab compares the pile options, the PJ lists, the calculation switches and the
            ' combination tables read from the grids.
            Case 8 '組み合わせ

                Do While chk = 0 And chkloop = 0

                    '杭の分岐点検討
                    If Op_gm40(0).Checked Then
                        ' Op_gm40(0) checked expects ryoutan, and any other state expects ittan.
                        If Blgdata.KuiSun.KuiBne <> enmBnkiu.ryoutan Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.KuiSun.KuiBne <> enmBnkiu.ittan Then
                            chk = -1 : chkstate = -1
                        End If
                    End If


                    '接合方法法法則
                    If Op_gm40(2).Checked Then
                        ' There is no Else branch. If none of Op_gm40(2), (3) or (4) is checked,
                        ' SekoHoHo is not compared.
                        If Blgdata.SekoHoHo <> enmSekoH.HYOUJUN Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm40(3).Checked = True Then
                        If Blgdata.SekoHoHo <> enmSekoH.HAISO Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm40(4).Checked = True Then
                        If Blgdata.SekoHoHo <> enmSekoH.NAKANI Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    If Op_gm40(5).Checked = True Then
                        ' Op_gm40(5) checked expects Jiju 0, and any other state expects 1.
                        If Blgdata.KuiSun.Jiju <> 0 Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.KuiSun.Jiju <> 1 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '仮定方法（上下杭）
                    If Op_gm40(9).Checked = True Then
                        ' As with SekoHoHo, KuiTop is compared only when one of Op_gm40(9), (10)
                        ' or (11) is checked.
                        If Blgdata.KuiSun.KuiTop <> enmKtp.KuiJiku Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm40(10).Checked = True Then
                        If Blgdata.KuiSun.KuiTop <> enmKtp.JikUpDwB Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm40(11).Checked = True Then
                        If Blgdata.KuiSun.KuiTop <> enmKtp.UeDwB2c Then
                            chk = -1 : chkstate = -1
                        End If
                    End If


                    ' PJhh and PJht are indexed from 0 to count-1, unlike PYhh on the TK tab,
                    ' which starts at 1.
                    If Blgdata.Jobuko.pHH <> ChkpHH Then
                        chk = -1 : chkstate = -1
                    Else
                        ' Example: ChkpHH = 3 compares PJhh(0..2). A count of 0 compares nothing.
                        For i = 0 To ChkpHH - 1
                            If Blgdata.Jobuko.PJhh(i) <> ChkPJhh(i) Then
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If

                    '下部側
                    If Blgdata.Jobuko.pHT <> ChkpHT Then
                        chk = -1 : chkstate = -1
                    Else
                        ' The lower list uses the same 0-based range, with pHT and PJht.
                        For i = 0 To ChkpHT - 1
                            If Blgdata.Jobuko.PJht(i) <> ChkPJht(i) Then
                                chk = -1 : chkstate = -1 : Exit For
                            End If
                        Next i
                    End If


                    '応力計算
                    '☆梁全体入力画面
                    '仮定応力度計算
                    If Op_gm0(9).Checked Then
                        ' Op_gm0(9) checked expects ryokei, and any other state expects jiban.
                        If Blgdata.Kihon.sw_jKptn <> enmFAKarI.ryokei Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_jKptn <> enmFAKarI.jiban Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '1.4
                    If Op_gm0(11).Checked Then
                        ' Op_gm0(11) checked expects motoD, and any other state expects sokot.
                        If Blgdata.Kihon.sw_GShgn <> enmKMO.motoD Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_GShgn <> enmKMO.sokot Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '1.5
                    If Op_gm0(13).Checked = True Then
                        If Blgdata.Kihon.sw_GRptn <> Sen_KEY.Keiji Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        ' The alternative to Keiji is compared against the literal value 1.
                        If Blgdata.Kihon.sw_GRptn <> 1 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    'ピッチからの算定
                    If Op_gm0800.Checked = True Then
                        ' Op_gm0800 checked expects Kikan, and any other state expects sitei.
                        If Blgdata.Kihon.sw_CAL_TKK <> enmKUI.Kikan Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_CAL_TKK <> enmKUI.sitei Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    If Op_gm0802.Checked = True Then
                        ' Op_gm0802 expects Big_Sml and Op_gm0803 expects Sml_Big. Every other
                        ' state expects NKK4.
                        If Blgdata.Kihon.sw_EDIT_HR <> Hr_type.Big_Sml Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm0803.Checked = True Then
                        If Blgdata.Kihon.sw_EDIT_HR <> Hr_type.Sml_Big Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_EDIT_HR <> Hr_type.NKK4 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '最少段数データとしての判断
                    If Cmb_gm0800.SelectedIndex <> Blgdata.Kihon.sw_min_TKK Then
                        ' An empty selection gives -1, which does not match a stored sw_min_TKK of
                        ' 0 or more.
                        chk = -1 : chkstate = -1
                    End If

                    ' Both combination grids are read before the tables are compared. chkHH,
                    ' chkHT, chkKYT and the tables are fixed sizes: 7×16 for Kke and 4×16 for Kss,
                    ' then 3×3 for the beam-calculation tables.
                    Call Get_Grid_Combi_Data(GridofCombi(0), 0)   '上部

                    ' The lower grid is read after the upper one. The chkHT comparisons below use
                    ' what this call supplies.
                    Call Get_Grid_Combi_Data(GridofCombi(1), 1)   '下部

                    For i = 0 To 6
                        For j = 0 To 15
                            ' Every cell is compared, with no early exit. The two 7×16 Kke tables
                            ' and the two 4×16 Kss tables come to 112 + 64 + 112 + 64 = 352
                            ' comparisons.
                            If Blgdata.KpHH.Kke(i, j) <> chkHH.Kke(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next
                    For i = 0 To 3
                        For j = 0 To 15
                            If Blgdata.KpHH.Kss(i, j) <> chkHH.Kss(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next
                    For i = 0 To 6
                        For j = 0 To 15
                            If Blgdata.KpHT.Kke(i, j) <> chkHT.Kke(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next
                    For i = 0 To 3
                        For j = 0 To 15
                            If Blgdata.KpHT.Kss(i, j) <> chkHT.Kss(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next
                    Call Get_Grid_CmbYK_Data(GridofCmbYK(0), 0)   '横梁計算上部
                    Call Get_Grid_CmbYK_Data(GridofCmbYK(1), 1)   '横梁計算下部
                    ' Kke and Kss of KYT are compared cell by cell in the same pass, 9 cells each,
                    ' 18 comparisons in total.
                    For i = 0 To 2
                        For j = 0 To 2
                            If Blgdata.KYT.Kke(i, j) <> chkKYT.Kke(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                            If Blgdata.KYT.Kss(i, j) <> chkKYT.Kss(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next
                    '継ぎ鉄筋のずらし方の判定
                    If Op_gm0(3).Checked = True Then
                        ' Op_gm0(3) checked expects TIDORI, and any other state expects KABEAT.
                        If Blgdata.Kihon.Keta <> enmKeta.TIDORI Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.Keta <> enmKeta.KABEAT Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    chkloop = 1
                Loop
            ' This tab compares only the two calculation-pattern switches, sw_EKptn and sw_TKptn.
            Case 9 'PC関数タブ

                Do While chk = 0 And chkloop = 0
                    '上部側
                    If Op_gm0(6).Checked = True Then
                        ' Op_gm0(6) expects NARI and Op_gm0(7) expects BLEND_ONE. Every other
                        ' state expects BLEND_TWO.
                        If Blgdata.Kihon.sw_EKptn <> enmEKH.NARI Then
                            chk = -1 : chkstate = -1
                        End If
                    ElseIf Op_gm0(7).Checked Then
                        If Blgdata.Kihon.sw_EKptn <> enmEKH.BLEND_ONE Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_EKptn <> enmEKH.BLEND_TWO Then
                            chk = -1 : chkstate = -1
                        End If
                    End If
                    '同じ方法での鉄筋腹筋方法数の算定
                    If Op_gm0(4).Checked = True Then
                        ' Op_gm0(4) checked expects KAZU, and any other state expects BAIRITU.
                        If Blgdata.Kihon.sw_TKptn <> enmTkp.KAZU Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_TKptn <> enmTkp.BAIRITU Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    chkloop = 1
                Loop
            ' This tab reads most of the Txt_gm04 array. The box number of each factor is computed
            ' from its row and column, not stored.
            Case 10 '施方タブ

                Do While chk = 0 And chkloop = 0
                    'シアー
                    For i = 0 To 4
                        For j = 0 To 2
                            ' The factor rows share one text box array. Rows 0–4 use boxes 0–14
                            ' (for example i = 4, j = 2 gives box 14). Rows 5–9 use boxes 37–51 (i
                            ' = 5, j = 0 gives 15 + 22 = 37).
                            If Val(Txt_gm04(i * 3 + j).Text) <> Blgdata.Kihon.GanmaF(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next

                    For i = 5 To 9
                        For j = 0 To 2
                            ' The offset 22 moves rows 5–9 past the base and bolt boxes. Example:
                            ' i = 9, j = 2 gives 27 + 2 + 22 = 51, the last factor box.
                            If Val(Txt_gm04(i * 3 + j + 22).Text) <> Blgdata.Kihon.GanmaF(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next

                    'ベース

                    For i = 0 To 1
                        For j = 0 To 2
                            ' Base rows 0 and 1 use boxes 15–20. Row 2 uses boxes 52–54 (6 + j +
                            ' 46).
                            If Val(Txt_gm04(i * 3 + j + 15).Text) <> Blgdata.Kihon.GanmaB(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next

                    ' i is set directly, not looped, because only row 2 is left. The offset 46
                    ' places it at boxes 52–54, just after the last factor box, 51.
                    i = 2
                    For j = 0 To 2
                        If Val(Txt_gm04(i * 3 + j + 46).Text) <> Blgdata.Kihon.GanmaB(i, j) Then
                            chk = -1 : chkstate = -1
                        End If
                    Next


                    '高力ボルト

                    For i = 0 To 1
                        For j = 0 To 1
                            ' GanmaM uses boxes 21–24 and GanmaI uses boxes 25–29.
                            If Val(Txt_gm04(i * 2 + j + 21).Text) <> Blgdata.Kihon.GanmaM(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                        Next
                    Next

                    For i = 0 To 4
                        ' GanmaI(0..4) uses boxes 25 to 29, directly after the GanmaM boxes.
                        If Val(Txt_gm04(i + 25).Text) <> Blgdata.Kihon.GanmaI(i) Then
                            chk = -1 : chkstate = -1
                        End If
                    Next

                    If Op_gm4(0).Checked Then
                        ' Op_gm4(0) checked expects P1, and any other state expects P2.
                        If Blgdata.Kihon.sw_Wlim <> enmQcras.P1 Then
                            chk = -1 : chkstate = -1
                        End If
                    Else
                        If Blgdata.Kihon.sw_Wlim <> enmQcras.P2 Then
                            chk = -1 : chkstate = -1
                        End If
                    End If

                    For i = 0 To 1
                        For j = 0 To 1
                            '位置
                            If Val(Txt_gm04(i * 2 + j + 30).Text) <> Blgdata.Kihon.Wlim(i, j) Then
                                chk = -1 : chkstate = -1
                            End If
                            '梁せキー
                            If Val(Txt_gm04(i + 34).Text) <> Blgdata.Kihon.EpF(i) Then
                                chk = -1 : chkstate = -1
                            End If

                        Next
                    Next

                    '2012.5.10追加　多軸プレストレスの検討

                    If Val(Txt_gm04(36).Text) <> Blgdata.Kihon.TKsg Then
                        ' TKsg is read from box 36, which falls between the Wlim/EpF boxes ending
                        ' at 35 and the factor boxes from 37.
                        chk = -1 : chkstate = -1
                    End If

                    ' Boxes 55–57 are the highest in the array. Boxes 36 and 55–57 are single
                    ' values.
                    If Val(Txt_gm04(55).Text) <> Blgdata.Kihon.Ks_PC Then
                        chk = -1 : chkstate = -1
                    End If

                    If Val(Txt_gm04(56).Text) <> Blgdata.Kihon.Ks_NC Then
                        chk = -1 : chkstate = -1
                    End If

                    If Val(Txt_gm04(57).Text) <> Blgdata.Kihon.Ks_MC Then
                        chk = -1 : chkstate = -1
                    End If


                    ' When this pass ends, chk alone decides whether the flags below are written.
                    chkloop = 1
                Loop
        End Select
        ' Only a detected difference writes the flags, so a clean pass never resets a project that
        ' is already dirty. Dirty_state gets chkstate. It can be 0 even when chk is -1, because a
        ' few checks (direction, 強度制約) set chk only. Those checks mark the project dirty and due
        ' for calculation, while Dirty_state stays 0.
        If chk = -1 Then
            ' Here chk is -1, so Dirty and CAL both get -1, the integer form of True in VB.
            ' Dirty_state gets either -1 or 0, depending on which checks found the difference.
            FState.Dirty = chk : FState.CAL = chk : Dirty_state = chkstate
        End If
    End Sub


#End Region


End Class
End Namespace
