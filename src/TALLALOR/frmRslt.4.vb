Option Strict Off
Option Explicit On

Namespace JBK_PC
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form

#Region "地下タンクデータ処理"

    '地下タンクデータ処理
    Private Sub Set_Grid_Genk_Data_SY(ByVal Index As Integer, ByVal m As Integer, ByVal n As Integer)
        ' Fills GridofGenk(Index) for the check chosen by Index, reading jbp(n) or skn(n) from
        ' FILE_IO_RT. Cases 0 to 9 read sub-entry Hr(m). Columns 0 and 1 show elements 0 and 1 of
        ' each two-element array unless stated otherwise. The grids are reused across calls, so
        ' each case sets both the colours it needs and the ones it resets.
        Dim j As Integer, i As Integer, Kobe As Integer
        ' Kobe selects which HTK entry supplies the pitch shown in cases 2, 3 and 6. It is 1 once
        ' n reaches khn.m_in(0) and 0 below that. Example: with m_in(0) = 4, n = 3 uses HTK(0) and
        ' n = 4 uses HTK(1).
        If n >= FILE_IO_RT.khn.m_in(0) Then
            ' Kobe is used as an index into khn.HTK, so HTK must have an entry at index 1 whenever
            ' n has reached m_in(0). Cases other than 2, 3 and 6 compute Kobe but never read it.
            Kobe = 1
        Else
            ' A negative n cannot reach this branch by way of jbp(n) or skn(n) later. The
            ' comparison itself accepts any integer, so n = 0 lands here whenever m_in(0) is
            ' positive.
            Kobe = 0
        End If


        ' Each case writes fixed row numbers, up to row 19 in cases 1, 2 and 6. The grid at this
        ' Index must have at least that many rows.
        Select Case Index
            ' Rows 0 and 10 show values that are not per side (m_db, m_dFcd(0, 0)), so both
            ' columns hold the same number.
            Case 0 'PC胴
                '2008(H20)'v3用

                '大梁せい（胴）
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.khn.Bm.m_db, "###0")
                ' The "###0" pattern rounds to a whole number and prints at least one digit. For
                ' example, m_db = 812.6 shows as 813 and m_db = 0.4 shows as 0.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.khn.Bm.m_db, "###0")
                'スラブ厚
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy(0), "###0")
                ' Each column reads its own m_ddy element. The same array, divided by 1.15, feeds
                ' row 10 of case 2 and row 8 of case 3.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy(1), "###0")
                'タンク作用モーメント
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMdeg(0), "###0.000")
                ' The "###0.000" pattern keeps three decimals and the sign. For example, 12.34567
                ' shows as 12.346 and -0.5 shows as -0.500.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMdeg(1), "###0.000")

                '鉄筋
                '1段目
                For i = 0 To 1
                    ' Layer j takes two rows: row 3 + 2j holds m_dkei and row 4 + 2j holds TKDN.
                    ' The three layers the layout holds use rows 3 to 8, and row 9 onward belongs
                    ' to other values.
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' The first index of m_dkei and TKDN is the column and the second is the
                        ' layer. The "#0" pattern rounds, so a diameter of 22.4 shows as 22.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Value = Format(FILE_IO_RT.jbp(n).m_dkei(i, j), "#0")
                        ' TKDN(i, j) is written one row below the diameter of the same layer, so
                        ' layer 1 of column 0 puts its diameter in row 5 and its count in row 6.
                        GridofGenk(Index).Rows(4 + j * 2).Cells(i).Value = Format(FILE_IO_RT.jbp(n).TKDN(i, j), "#0")
                    Next j
                    ' After the loop above, j is left at TKDan(i), so this loop starts at the
                    ' first unused layer and blanks it and each later layer up to layer 2.
                    ' Example: TKDan(i) = 2 fills rows 3 to 6 and leaves j = 2, so only rows 7 and
                    ' 8 are cleared. TKDan(i) = 0 leaves j = 0 and clears all of rows 3 to 8.
                    For j = j To 2
                        ' Writing an empty string matters here. Without it, a grid that earlier
                        ' showed three layers would still show the old third layer after a call
                        ' with TKDan(i) = 2.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Value = ""
                        GridofGenk(Index).Rows(4 + j * 2).Cells(i).Value = ""
                    Next
                Next i
                '段数
                For i = 0 To 1
                    ' Only the diameter rows 3, 5 and 7 receive a background. The count rows 4, 6
                    ' and 8 are never painted in this routine.
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' Aquamarine marks the diameter row of each layer in use.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.BackColor = System.Drawing.Color.Aquamarine
                    Next j
                    ' This uses the same carry-over of j as the value loop. Unused layers get a
                    ' White background, which also removes Aquamarine left by an earlier call on
                    ' this grid.
                    For j = j To 2
                        ' White here is the normal background, so an unused layer row looks the
                        ' same as the plain rows of the grid.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.BackColor = System.Drawing.Color.White
                    Next
                Next i
                'pt  M+上段
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dAs(0), "###0.0")
                ' The "###0.0" pattern shows one decimal. For example, m_dAs(0) = 1548.37 shows as
                ' 1548.4.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dAs(1), "###0.0")

                'Fc
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd(0, 0), "###0.0")
                ' This case reads m_dFcd(0, 0), and so do cases 10 and 11 in row 6. Case 4 reads
                ' m_dFcd(1, 0) instead.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFcd(0, 0), "###0.0")

                'ｘｎ
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dxeg(0), "###0.000")
                ' Row 11 takes m_dxeg and row 12 takes m_dTeg straight from jbp(n). They do not
                ' vary with m, unlike rows 13 and 14.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dxeg(1), "###0.000")
                'Tc
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dTeg(0), "###0.000")
                ' The same m_dTeg value appears for every m, because it comes from jbp(n) and not
                ' from Hr(m).
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dTeg(1), "###0.000")
                'Mc
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMueg(0), "###0.000")
                ' Row 13 and the ratio in row 14 both come from Hr(m).Rn, so they change with the
                ' m argument.
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMueg(1), "###0.000")

                'M/Mc
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(0), "0.000")
                ' The "0.000" and "###0.000" patterns print the same result for these values. Each
                ' gives at least one integer digit, so 0.8 shows as 0.800 either way.
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(1), "0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' A ratio passes only when it is strictly below 1, so exactly 1 is N.G. The
                    ' row above rounds to three places, so 0.9996 shows as 1.000 yet passes.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(i) < 1 Then
                        ' Row 15 holds only the verdict text. The colour for the same cell is set
                        ' in the next loop.
                        GridofGenk(Index).Rows(15).Cells(i).Value = "O.K."
                    Else
                        ' N.G. covers any ratio of 1 or more. For example, egMdMu(1) = 1.000
                        ' exactly, or 1.2, both land here.
                        GridofGenk(Index).Rows(15).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    ' The colour test repeats the verdict test. Change both together, or the cell
                    ' colour and its text will disagree.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(i) < 1 Then
                        ' ForeColor is White in both branches. Only BackColor shows the verdict:
                        ' DeepSkyBlue on a pass and Tomato on a fail.
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        ' Tomato overwrites any DeepSkyBlue left on this cell by an earlier call,
                        ' so no reset is needed before this loop.
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
                '3-1
                For i = 0 To 1
                    ' Cal_RT_FLG(i) = 0 leaves these rows black. Any other value colours them by
                    ' the column's verdict: MediumBlue on pass, OrangeRed on fail. Row 10 (Fc) is
                    ' never recoloured.
                    If FILE_IO_RT.jbp(n).Cal_RT_FLG(i) = 0 Then
                        ' These cells may still carry MediumBlue or OrangeRed from an earlier call
                        ' on this grid. Writing Black is what clears that colour when the flag is
                        ' now zero.
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.Black

                    Else
                        ' The colour re-runs the egMdMu(i) < 1 test instead of reading back the
                        ' row 15 text. The two tests must match for the rows to agree with the
                        ' verdict.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(i) < 1 Then
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.MediumBlue
                        Else
                            ' OrangeRed marks every row in the check group for a failing column.
                            ' For example, egMdMu(0) = 1.05 with Cal_RT_FLG(0) set paints rows 9
                            ' and 11 to 14 of column 0.
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.OrangeRed

                        End If
                    End If

                    '鉄筋の段数
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' Each layer's diameter row follows its own flag Cal_RTKFLG(i, j) but the
                        ' column's shared verdict. Count rows (4 + 2j) are not recoloured.
                        If FILE_IO_RT.jbp(n).Cal_RTKFLG(i, j) = 0 Then
                            ' Black undoes an earlier MediumBlue or OrangeRed on this diameter
                            ' row. Layers at or beyond TKDan(i) are skipped, but their text was
                            ' blanked above.
                            GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.Black
                        Else
                            If FILE_IO_RT.jbp(n).Hr(m).Rn.egMdMu(i) < 1 Then
                                ' The diameter row turns MediumBlue only when both this layer's
                                ' flag is set and the column passes.
                                GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.MediumBlue
                            Else
                                ' A failing column paints each flagged layer's diameter row
                                ' OrangeRed, even when another layer's flag is zero and stays
                                ' Black.
                                GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.OrangeRed
                            End If
                        End If
                    Next j

                Next i


            ' Rows 0 to 9 follow the same layout as case 0, except that row 2 shows m_dMdsg. Rows
            ' 10 to 18 hold this check's values, and the verdict in row 19 compares m_dwsg with
            ' m_dwlim rather than a ratio with 1.
            Case 1 'PC蓋
                '2008(H20)'v3用
                '大梁せい（胴）
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.khn.Bm.m_db, "###0")
                ' Column 1 repeats the single m_db value, as in case 0.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.khn.Bm.m_db, "###0")
                'スラブ厚
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy(0), "###0")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy(1), "###0")
                'タンク作用応力度
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMdsg(0), "###0.000")
                ' Row 2 reads m_dMdsg here and m_dMdeg in case 0. Both come from Hr(m).Rn.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dMdsg(1), "###0.000")
                '鉄筋
                '1段目
                For i = 0 To 1
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' The layer rows follow the same rule as case 0. Layer j puts its diameter
                        ' in row 3 + 2j and its count in row 4 + 2j.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Value = Format(FILE_IO_RT.jbp(n).m_dkei(i, j), "#0")
                        GridofGenk(Index).Rows(4 + j * 2).Cells(i).Value = Format(FILE_IO_RT.jbp(n).TKDN(i, j), "#0")
                    Next j
                    ' Same carry-over of j as in case 0: blanking starts at layer TKDan(i) and
                    ' runs through layer 2, so TKDan(i) = 1 clears rows 5 to 8.
                    For j = j To 2
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Value = ""
                        GridofGenk(Index).Rows(4 + j * 2).Cells(i).Value = ""
                    Next
                Next i
                '段数
                For i = 0 To 1
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' The Aquamarine and White backgrounds on the diameter rows follow the
                        ' same two-loop pattern as case 0.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.BackColor = System.Drawing.Color.Aquamarine
                    Next j
                    For j = j To 2
                        ' j carries over from the loop above here as well, so only the unused
                        ' layers are reset to White.
                        GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.BackColor = System.Drawing.Color.White
                    Next
                Next i
                'pt  M+上段
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dAs(0), "###0.0")
                ' Row 9 shares its "###0.0" format and source array with case 0.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dAs(1), "###0.0")

                'K
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.jbp(n).k1(0), "###0.000000")
                ' The "###0.000000" pattern keeps six decimals. For example, k1(0) = 0.8765432
                ' shows as 0.876543.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.jbp(n).k1(1), "###0.000000")
                'J
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.jbp(n).k2(0), "###0.000000")
                ' k2 and k3 in the next rows use the same six-decimal pattern as k1.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.jbp(n).k2(1), "###0.000000")
                'Ｆ
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(FILE_IO_RT.jbp(n).k3(0), "###0.000000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(FILE_IO_RT.jbp(n).k3(1), "###0.000000")
                'Ｐｗ
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dpw(0), "0.000000")
                ' m_dpw also appears in row 1 of case 2 with the same "0.000000" pattern. A value
                ' below 1 keeps its leading zero, so 0.0052 shows as 0.005200.
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dpw(1), "0.000000")
                'Ｘｓ
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dxs(0), "###0.000")
                ' m_dxs comes from jbp(n), so it is the same for every m.
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dxs(1), "###0.000")
                'σｃ
                GridofGenk(Index).Rows(15).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgc(0), "###0.000")
                ' From this row to row 17, the values come from Hr(m).Rn and change with m.
                GridofGenk(Index).Rows(15).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgc(1), "###0.000")
                'σｓ
                GridofGenk(Index).Rows(16).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgs(0), "###0.000")
                ' Row 16 shows m_dSgs for each column, in the same "###0.000" format.
                GridofGenk(Index).Rows(16).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgs(1), "###0.000")
                'Ｗｓｇ
                GridofGenk(Index).Rows(17).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(0), "###0.000")
                ' m_dwsg is one of the two values in the row 19 verdict. Its limit is shown in the
                ' next row.
                GridofGenk(Index).Rows(17).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(1), "###0.000")
                'Ｗｌｉｍ
                GridofGenk(Index).Rows(18).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dwlim(0), "###0.000")
                ' m_dwlim comes from jbp(n), so the limit for a column does not change with m.
                GridofGenk(Index).Rows(18).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dwlim(1), "###0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing needs m_dwsg strictly below m_dwlim, so equal values are N.G.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(i) < FILE_IO_RT.jbp(n).m_dwlim(i) Then
                        ' For example, m_dwsg(0) = 0.180 with m_dwlim(0) = 0.200 gives O.K. here.
                        GridofGenk(Index).Rows(19).Cells(i).Value = "O.K."
                    Else
                        ' Equal values, such as 0.200 against 0.200, give N.G. because the test is
                        ' strict.
                        GridofGenk(Index).Rows(19).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    ' This repeats the verdict test above, so the colour stays in step with the
                    ' O.K./N.G. text.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(i) < FILE_IO_RT.jbp(n).m_dwlim(i) Then
                        ' As in case 0, the text stays White and only the background follows the
                        ' verdict.
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
                '3-1
                For i = 0 To 1
                    ' Rows 10 to 12 (K, J, F) are left out of this recolouring. The rebar rows
                    ' follow their own flag further down.
                    If FILE_IO_RT.jbp(n).Cal_RT_FLG(i) = 0 Then
                        ' Each of these rows is reset to Black so that an earlier call's verdict
                        ' colour does not carry over when the flag is zero.
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = Color.Black
                    Else
                        ' The colour of the check rows uses the same m_dwsg < m_dwlim test as the
                        ' row 19 verdict.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(i) < FILE_IO_RT.jbp(n).m_dwlim(i) Then
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = Color.OrangeRed
                        End If

                    End If

                    '鉄筋の段数
                    For j = 0 To FILE_IO_RT.jbp(n).TKDan(i) - 1
                        ' Each layer's diameter row follows Cal_RTKFLG(i, j) for its own layer.
                        ' The pass or fail colour comes from the column's m_dwsg test.
                        If FILE_IO_RT.jbp(n).Cal_RTKFLG(i, j) = 0 Then
                            GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.Black

                        Else
                            If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dwsg(i) < FILE_IO_RT.jbp(n).m_dwlim(i) Then
                                ' Rebar rows here turn MediumBlue on the same test that writes
                                ' O.K. in row 19.
                                GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.MediumBlue
                            Else
                                GridofGenk(Index).Rows(3 + j * 2).Cells(i).Style.ForeColor = Color.OrangeRed
                            End If

                        End If
                    Next j


                Next i

            ' Two checks share this grid. Rows 0 to 15 end in a verdict from egVdVyd in row 15,
            ' and rows 16 to 19 end in a verdict from egVdVwd in row 19. Each check has its own
            ' text and colour loops.
            Case 2 'HT支持
                '2008(H20)'v3用
                'ｓ
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdeg(0), "###0.000")
                ' m_dSdeg comes from Hr(m).Rn, so row 0 changes with m.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdeg(1), "###0.000")
                'ｐｗ
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dpw(0), "0.000000")
                ' m_dpw is shown with six decimals, the same as case 1 row 13.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dpw(1), "0.000000")
                'Ｂｄ
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bd(0), "###0.000")
                ' Bd, Bp and Bn come from jbp(n) and not from Hr(m), so rows 2 to 4 are the same
                ' for every m. Case 6 reads them from Hr(m).Sk instead.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bd(1), "###0.000")
                'ｂｐ
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bp(0), "###0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bp(1), "###0.000")
                'Ｂｎ
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bn(0), "###0.000")
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bn(1), "###0.000")
                'Frｃ
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFvcd(0, 0), "###0.000")
                ' This case reads m_dFvcd(0, 0). Case 3 reads (0, 1) and case 6 reads (1, 0).
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFvcd(0, 0), "###0.000")
                'Ｆｗ
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFwyd, "###0.000")
                ' m_dFwyd is a single value shared by both columns, and case 6 shows it in row 6
                ' as well.
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFwyd, "###0.000")
                'HT筋の本数n
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                ' HTK_Kei is one value for jbp(n), so both columns show the same count. Case 3
                ' uses HTK_Kei = 0 to choose its test.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                ' The HT bar count row gets an Aquamarine background like the rebar layer rows in
                ' cases 0 and 1.
                GridofGenk(Index).Rows(7).Cells(0).Style.BackColor = System.Drawing.Color.Aquamarine
                ' This Aquamarine is set on each call and is not reset to White anywhere in this
                ' routine.
                GridofGenk(Index).Rows(7).Cells(1).Style.BackColor = System.Drawing.Color.Aquamarine
                'HT筋のピッチ入力
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                ' The pitch comes from khn.HTK(Kobe), so two n values on opposite sides of m_in(0)
                ' show different pitches even when their other inputs match.
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                'Aw
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.0")
                ' This case shows HTK_Aws with one decimal, while case 6 row 9 shows it with
                ' three.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.0")
                'Ｊｂ/1.15
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy(0) / 1.15, "###0.0")
                ' The value is computed at display time and is not stored. For example, m_ddy(0) =
                ' 230 gives 230 / 1.15 = 200.0.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy(1) / 1.15, "###0.0")
                '外側引張り
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVcdeg(0), "###0.000")
                ' Rows 11 to 14 come from Hr(m).Rn and change with m.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVcdeg(1), "###0.000")
                '名称
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVsdeg(0), "###0.000")
                ' m_dVsdeg is shown for each column in "###0.000" format.
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVsdeg(1), "###0.000")
                'Ｖｙｔ＝Ａｗｔ×Ｆｗ/√３
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVydeg(0), "###0.000")
                ' m_dVydeg is shown for each column in the same three-decimal format.
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVydeg(1), "###0.000")
                'Ｑdg/Ｑａ
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(0), "0.000")
                ' Row 14 is the ratio that decides the first verdict in row 15.
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(1), "0.000")

                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing is strict. egVdVyd(i) = 1 exactly gives N.G.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(i) < 1 Then
                        GridofGenk(Index).Rows(15).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(i) < 1 Then
                        ' The colour repeats the test above, so row 15's text and background
                        ' agree.
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
                'ＦｒｗＣ
                GridofGenk(Index).Rows(16).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFwcd(0, 0), "###0.000")
                ' m_dFwcd(0, 0) is shared by both columns. Case 6 row 16 shows m_dFwcd(1, 0)
                ' instead.
                GridofGenk(Index).Rows(16).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFwcd(0, 0), "###0.000")

                'Ｑｗｃ
                GridofGenk(Index).Rows(17).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVwdeg(0), "0.000")
                ' The "0.000" pattern gives three decimals with a leading zero.
                GridofGenk(Index).Rows(17).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dVwdeg(1), "0.000")
                'ＱｗＣ/ＦｒｗＣ
                GridofGenk(Index).Rows(18).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVwd(0), "0.000")
                ' Row 18 is the ratio tested for the second verdict in row 19.
                GridofGenk(Index).Rows(18).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVwd(1), "0.000")

                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' The second verdict depends only on egVdVwd. It is independent of the row 15
                    ' result, so one column can pass one check and fail the other.
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVwd(i) < 1 Then
                        GridofGenk(Index).Rows(19).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVwd(i) < 1 Then
                        ' The colour for row 19 repeats the egVdVwd test used for its text.
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i

                '3-1
                For i = 0 To 1
                    ' Only rows from the first check are recoloured by the flags. Rows 16 to 18 of
                    ' the second check keep their default colour.
                    If FILE_IO_RT.jbp(n).Cal_RT_FLG(i) = 0 Then
                        ' These three rows go back to Black so that no earlier call's verdict
                        ' colour stays on them when Cal_RT_FLG(i) is zero.
                        GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.Black

                    Else
                        ' The colour depends only on the first check's ratio, egVdVyd. The second
                        ' check's result does not affect these rows.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(i) < 1 Then
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.MediumBlue

                        Else
                            ' For example, with Cal_RT_FLG(0) set and egVdVyd(0) = 1.10, rows 1, 3
                            ' and 11 of column 0 turn OrangeRed.
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = Color.OrangeRed

                        End If
                    End If

                    ' Cal_HT_FLG is a single value, not one per column, so both columns follow it.
                    ' Only the egVdVyd verdict used for the colour differs by column.
                    If FILE_IO_RT.jbp(n).Cal_HT_FLG = 0 Then
                        ' Rows 7, 9 and 12 are reset to Black in each column when Cal_HT_FLG is
                        ' zero.
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.Black
                    Else
                        ' The test is the same as for the Cal_RT_FLG rows. Only the set of rows
                        ' that is painted differs.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(i) < 1 Then
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.OrangeRed

                        End If

                    End If

                    ' Rows 13 and 14 stay black only when both flags are zero. If either flag is
                    ' set, they are coloured from egVdVyd.
                    If FILE_IO_RT.jbp(n).Cal_RT_FLG(i) = 0 And FILE_IO_RT.jbp(n).Cal_HT_FLG = 0 Then
                        ' And evaluates both comparisons here, which does not change the result
                        ' for these two integer-style flags.
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.Black
                    Else
                        ' For example, with Cal_RT_FLG(1) = 0, Cal_HT_FLG = 1 and egVdVyd(1) =
                        ' 0.8, rows 13 and 14 of column 1 turn MediumBlue.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.egVdVyd(i) < 1 Then
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.OrangeRed

                        End If

                    End If

                Next i


            ' The verdict in row 14 depends on HTK_Kei. With no HT bars, m_dSdsg is tested against
            ' 0.7 × m_dVcdsg. Otherwise m_dSgwds is tested against m_dTKsg. For example,
            ' m_dVcdsg(0) = 100 gives a limit of 70, so m_dSdsg(0) = 65 passes and 70 fails.
            Case 3 'HT斜め引張り
                '2008(H20)'v3用
                'ｓ
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(0), "###0.000")
                ' m_dSdsg is the value tested in the no-HT-bar branch of the row 14 verdict.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(1), "###0.000")
                'Ｂｄ
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bd(0), "0.000")
                ' "0.000" here and "###0.000" in case 2 print the same result for these Bd, Bp and
                ' Bn values.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bd(1), "0.000")
                'ｂｐ
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bp(0), "0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bp(1), "0.000")
                'Ｂｎ
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Bn(0), "0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Bn(1), "0.000")

                'Ｆｓｆc
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFvcd(0, 1), "###0.000")
                ' This case reads m_dFvcd(0, 1), which is a different entry from the (0, 0) used
                ' in case 2.
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFvcd(0, 1), "###0.000")
                'HT筋の本数n
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                ' The HT count row is highlighted in the same way as row 7 of case 2.
                GridofGenk(Index).Rows(5).Cells(0).Style.BackColor = System.Drawing.Color.Aquamarine
                GridofGenk(Index).Rows(5).Cells(1).Style.BackColor = System.Drawing.Color.Aquamarine
                'HT筋のピッチ入力
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                ' The pitch uses the same Kobe choice as cases 2 and 6.
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                'Aw
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.0")
                ' HTK_Aws is shown with one decimal, as in case 2.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.0")
                'Ｊｂ/1.15
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy(0) / 1.15, "###0.0")
                ' This is computed as in case 2: m_ddy divided by 1.15.
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy(1) / 1.15, "###0.0")
                'VscaのＶｃ
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dVcdsg(0), "###0.000")
                ' m_dVcdsg comes from jbp(n), so the threshold derived from it in row 10 does not
                ' change with m.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dVcdsg(1), "###0.000")
                'VscaのVc*0.7
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_dVcdsg(0) * 0.7, "###0.000")
                ' Row 10 is the limit used by the no-HT-bar verdict. For example, m_dVcdsg(1) =
                ' 120 shows 120.000 in row 9 and 84.000 here.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_dVcdsg(1) * 0.7, "###0.000")
                'VscaのＱdsa
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(Math.Abs(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dS(0, 1)), "###0.000")
                ' Column 0 takes m_dS(0, 1) and column 1 takes m_dS(0, 0), the reverse of the
                ' index order in the other rows. Math.Abs shows only the magnitude.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(Math.Abs(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dS(0, 0)), "###0.000")
                'VsgaのＱwdsa
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(0), "###0.000")
                ' m_dSgwds is the value tested when HTK_Kei is non-zero.
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(1), "###0.000")

                'VsgaのＶｃsa
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(FILE_IO_RT.khn.m_dTKsg, "###0.000")
                ' m_dTKsg is one khn value shared by both columns. It is the limit when HT bars
                ' are present.
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(FILE_IO_RT.khn.m_dTKsg, "###0.000")

                'Ｑsda / Ｖｃsa*0.7
                If FILE_IO_RT.jbp(n).HTK_Kei = 0 Then
                    ' With HTK_Kei = 0, rows 12 and 13 are still filled but play no part in the
                    ' verdict.
                    For i = 0 To 1
                        ' Passing is strict. m_dSdsg equal to 0.7 × m_dVcdsg gives N.G.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(i) < FILE_IO_RT.jbp(n).m_dVcdsg(i) * 0.7 Then
                            GridofGenk(Index).Rows(14).Cells(i).Value = "O.K."
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Value = "N.G."
                        End If
                    Next i
                Else
                    ' With HT bars present, the verdict ignores rows 9 and 10 and compares
                    ' m_dSgwds with m_dTKsg.
                    For i = 0 To 1
                        ' For example, m_dSgwds(0) = 0.9 with m_dTKsg = 1.0 passes, and
                        ' m_dSgwds(0) = 1.0 fails.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(i) < FILE_IO_RT.khn.m_dTKsg Then
                            GridofGenk(Index).Rows(14).Cells(i).Value = "O.K."
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Value = "N.G."
                        End If
                    Next i

                End If
                'Qsda / Ｖｃsa*0.7
                If FILE_IO_RT.jbp(n).HTK_Kei = 0 Then
                    ' The colour must take the same HTK_Kei branch and the same tests as the
                    ' verdict above, or the cell's text and colour will disagree.
                    For i = 0 To 1
                        ' This is the same strict test as the verdict's no-HT-bar branch.
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(i) < FILE_IO_RT.jbp(n).m_dVcdsg(i) * 0.7 Then
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = Color.Tomato
                        End If
                    Next i
                Else
                    ' The HT-bar branch of the colour mirrors the HT-bar branch of the verdict.
                    For i = 0 To 1
                        If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(i) < FILE_IO_RT.khn.m_dTKsg Then
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = Color.Tomato
                        End If
                    Next i
                End If

                '3-1
                For i = 0 To 1
                    ' Row 7 is also painted by the Cal_HT_FLG block below. That block runs later
                    ' in the same pass, so its colour is the one that stays on row 7.
                    If FILE_IO_RT.jbp(n).Cal_RT_FLG(i) = 0 Then
                        ' Rows 7, 9 and 10 are reset to Black here. Row 7 is then painted again by
                        ' the Cal_HT_FLG block.
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = Color.Black
                    Else
                        ' This test follows the same HTK_Kei branch as the verdict in row 14, so
                        ' the text colour here and that verdict come from the same test.
                        If (FILE_IO_RT.jbp(n).HTK_Kei = 0 AndAlso FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(i) < FILE_IO_RT.jbp(n).m_dVcdsg(i) * 0.7) OrElse (FILE_IO_RT.jbp(n).HTK_Kei <> 0 AndAlso FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(i) < FILE_IO_RT.khn.m_dTKsg) Then
                            ' MediumBlue on the rows tied to Cal_RT_FLG means the same column
                            ' passed row 14.
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = Color.MediumBlue

                        Else
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = Color.OrangeRed
                        End If
                    End If

                    ' Cal_HT_FLG is checked for each column i, but it has one value, so both
                    ' columns take the same Black or coloured path.
                    If FILE_IO_RT.jbp(n).Cal_HT_FLG = 0 Then
                        ' Rows 5, 7 and 12 go to Black. For row 7, this replaces any colour set by
                        ' the Cal_RT_FLG block just above.
                        GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.Black

                    Else
                        ' With Cal_HT_FLG set, the colour here follows the same HTK_Kei branch as
                        ' the verdict, like the Cal_RT_FLG block above.
                        If FILE_IO_RT.jbp(n).HTK_Kei = 0 Then
                            ' This nested test uses the same condition as the row 14 verdict when
                            ' HTK_Kei = 0.
                            If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSdsg(i) < FILE_IO_RT.jbp(n).m_dVcdsg(i) * 0.7 Then
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.MediumBlue
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.MediumBlue
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.MediumBlue

                            Else
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.OrangeRed
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.OrangeRed
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.OrangeRed
                            End If
                        Else
                            ' This nested test uses the same condition as the row 14 verdict when
                            ' HTK_Kei is non-zero.
                            If FILE_IO_RT.jbp(n).Hr(m).Rn.m_dSgwds(i) < FILE_IO_RT.khn.m_dTKsg Then
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.MediumBlue
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.MediumBlue
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.MediumBlue

                            Else
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.OrangeRed
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.OrangeRed
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.OrangeRed
                            End If

                        End If

                    End If

                Next i


            ' This case reads Hr(m).Sk rather than Hr(m).Rn. It has one verdict, in row 12, from
            ' Sk.egMdMu, and it does not recolour the input rows by any flag.
            Case 4 '梁・柱/山止め壁のせん断検討(PCa側柱)
                'bw
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.khn.bw_pk, "###0")
                ' bw_pk is one khn value, so both columns show the same number.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.khn.bw_pk, "###0")
                'Ｊートル
                'スラブ厚
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy_hk(0), "###0")
                ' m_ddy_hk is a separate array from the m_ddy used in cases 0 to 3. It also
                ' appears in row 1 and row 10 of case 6.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy_hk(1), "###0")

                'Ｍ
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dMdeg(0), "###0.000")
                ' The moment comes from Hr(m).Sk, so it changes with m.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dMdeg(1), "###0.000")

                'Ｋｉ
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(Include.Blgdata.PC_Kzi(FILE_IO_RT.khn.T_Kei(0)).Kei(FILE_IO_RT.khn.K_Kei(0)), "#0.0")
                ' This is a two-level lookup: T_Kei(0) picks the PC_Kzi entry and K_Kei(0) picks
                ' the element of that entry's Kei. Cases 10 and 11 use index 1 of both arrays.
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(Include.Blgdata.PC_Kzi(FILE_IO_RT.khn.T_Kei(0)).Kei(FILE_IO_RT.khn.K_Kei(0)), "#0.0")
                'n
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.khn.HHons(0), "##0")
                ' HHons(0) is shown as a whole number. Cases 10 and 11 show HHons(1).
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.khn.HHons(0), "##0")
                'aｐｔ・ｓ
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.khn.m_dAps_s, "###0.0")
                ' This case shows m_dAps_s, while cases 10 and 11 show m_dAps_y.
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.khn.m_dAps_s, "###0.0")
                'Ｆｃp
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd(1, 0), "##0.0")
                ' This case reads m_dFcd(1, 0), a different entry from the (0, 0) used in cases 0,
                ' 10 and 11.
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFcd(1, 0), "##0.0")

                'ｘ
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dx(0), "##0.000")
                ' m_dx is taken from Sk for each column.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dx(1), "##0.000")
                'Ｓｇｐｅｄ
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).m_dSgped, "##0.000")
                ' m_dSgped belongs to Hr(m) itself and not to Sk, and one value fills both
                ' columns.
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).m_dSgped, "##0.000")
                'Ｔｐｓ
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dTps(0), "##0.000")
                ' m_dTps comes from Sk for each column.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dTps(1), "##0.000")

                'Ｍｕｄ
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dMud(0), "###0.000")
                ' m_dMud comes from Sk for each column.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dMud(1), "###0.000")

                'Mue/M
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egMdMu(0), "#0.000")
                ' This ratio decides the row 12 verdict. "#0.000" prints it with three decimals.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egMdMu(1), "#0.000")

                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing is strict here as well, so egMdMu(i) = 1 gives N.G.
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egMdMu(i) < 1 Then
                        GridofGenk(Index).Rows(12).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(12).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egMdMu(i) < 1 Then
                        ' The text stays White, and the background shows the verdict, as in the
                        ' other cases.
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(12).Cells(i).Style.BackColor = Color.DeepSkyBlue

                    Else
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(12).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i

            ' Rows 0 to 5 read m_dSg_ej(r + 1, i) for row r, so row 3 shows m_dSg_ej(4, i). Row 6
            ' shows index 0, which is the only entry tested.
            Case 5 '梁・柱/目違い部の許容応力度(PCa側柱)
                'σｇ
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(1, 0), "##0.000")
                ' The second index of m_dSg_ej is the column.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(1, 1), "##0.000")
                'ＣASE-1
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(2, 0), "##0.000")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(2, 1), "##0.000")
                'ＣASE-2
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(3, 0), "##0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(3, 1), "##0.000")
                'ＣASE-3
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(4, 0), "##0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(4, 1), "##0.000")
                'ＣASE-4
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(5, 0), "##0.000")
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(5, 1), "##0.000")
                'ＣASE-5
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(6, 0), "##0.000")
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(6, 1), "##0.000")

                '最終値
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, 0), "##0.000")
                ' Index 0 is the entry the verdict tests. Case 8 row 0 shows the same m_dSg_ej(0,
                ' i).
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, 1), "##0.000")
                'Ｆｃｄ＊
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd_sg, "##0.000")
                ' m_dFcd_sg is the limit for both columns and is also used by case 8.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFcd_sg, "##0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing needs 0 <= final value <= m_dFcd_sg. A negative result fails and a
                    ' value equal to the limit passes. Only the final value (row 6) is tested.
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, i) >= 0 And FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, i) <= FILE_IO_RT.khn.m_dFcd_sg Then
                        ' For example, with m_dFcd_sg = 15.000, a final value of 15.000 passes and
                        ' -0.001 fails.
                        GridofGenk(Index).Rows(8).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(8).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, i) >= 0 And FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, i) <= FILE_IO_RT.khn.m_dFcd_sg Then
                        ' The colour repeats the two-sided test from the verdict loop.
                        GridofGenk(Index).Rows(8).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(8).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(8).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(8).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
            ' The row layout follows case 2, but the values come from Hr(m).Sk and the m_ddy_hk
            ' array. The text colours depend only on Cal_HT_FLG. Rows 16 to 19 form a second check
            ' with its own verdict.
            Case 6 'HT＆鉄筋なし(CheckIndx=7)/PCa側柱
                'Ｑｇｄ
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSdeg(0), "###0.000")
                ' m_dSdeg is read from Sk here and from Rn in case 2.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSdeg(1), "###0.000")

                'ｐｗ
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.khn.m_dAps_s / FILE_IO_RT.khn.bw_yk / FILE_IO_RT.jbp(n).m_ddy_hk(0), "#0.000000")
                ' This is computed at display time as m_dAps_s / bw_yk / m_ddy_hk(i). For example,
                ' 400 / 500 / 200 = 0.004, which shows as 0.004000.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.khn.m_dAps_s / FILE_IO_RT.khn.bw_yk / FILE_IO_RT.jbp(n).m_ddy_hk(1), "#0.000000")
                'Ｂｄ
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBd(0), "#0.000")
                ' Bd, Bp and Bn come from Hr(m).Sk here, so unlike case 2 they change with m.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBd(1), "#0.000")
                'ｂｐ
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBp(0), "#0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBp(1), "#0.000")
                'Bn
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBn(0), "#0.000")
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dBn(1), "#0.000")

                'Ｆｃｄ＊
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFvcd(1, 0), "##0.000")
                ' This case reads m_dFvcd(1, 0).
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFvcd(1, 0), "##0.000")
                'Ｆｗｙｄ
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFwyd, "##0.000")
                ' This is the same m_dFwyd value that case 2 shows.
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFwyd, "##0.000")
                'HT筋の本数n
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                ' The HT count is shown in both columns, as in cases 2 and 3.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Kei, "###0")
                GridofGenk(Index).Rows(7).Cells(0).Style.BackColor = System.Drawing.Color.Aquamarine
                GridofGenk(Index).Rows(7).Cells(1).Style.BackColor = System.Drawing.Color.Aquamarine

                'HT筋のピッチ入力
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                ' The pitch uses Kobe, computed from n at the start of the routine.
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(FILE_IO_RT.khn.HTK(Kobe).Pich, "###0")
                'Aw
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.000")
                ' This case prints HTK_Aws with three decimals.
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.jbp(n).HTK_Aws, "###0.000")
                'Ｊｂ/1.15
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.jbp(n).m_ddy_hk(0) / 1.15, "###0.0")
                ' m_ddy_hk / 1.15 is computed at display time. For example, 345 gives 300.0.
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.jbp(n).m_ddy_hk(1) / 1.15, "###0.0")
                '外側引張り
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVcdeg(0), "###0.000")
                ' Rows 11 to 14 come from Sk and change with m.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVcdeg(1), "###0.000")
                '名称
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVsdeg(0), "###0.000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVsdeg(1), "###0.000")
                'Ｖｙｔ＝Ａｗｔ×Ｆｗ/√３
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVydeg(0), "###0.000")
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVydeg(1), "###0.000")
                'Ｑdg/Ｑａ
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVyd(0), "#0.000")
                ' This ratio decides the row 15 verdict.
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVyd(1), "#0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing is strict, so egVdVyd(i) = 1 gives N.G.
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVyd(i) < 1 Then
                        GridofGenk(Index).Rows(15).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVyd(i) < 1 Then
                        ' The colour repeats the verdict test for row 15.
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i

                '3-1
                For i = 0 To 1
                    ' In this case only Cal_HT_FLG governs the text colour. Cal_RT_FLG is not
                    ' consulted.
                    If FILE_IO_RT.jbp(n).Cal_HT_FLG = 0 Then
                        ' These rows go back to Black whenever Cal_HT_FLG is zero, which clears
                        ' any earlier verdict colour.
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.Black
                    Else
                        ' The colour follows the first check's ratio, egVdVyd. The second check in
                        ' rows 16 to 19 does not affect it.
                        If FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVyd(i) < 1 Then
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = Color.OrangeRed
                        End If
                    End If
                Next i

                'Ｑｗｃ
                GridofGenk(Index).Rows(16).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFwcd(1, 0), "##0.000")
                ' Rows 16 to 19 are written after the colour loop above. This routine never sets
                ' the text colour of rows 16 to 18.
                GridofGenk(Index).Rows(16).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFwcd(1, 0), "##0.000")
                'ＱｗＣ/ＦｒｗＣ
                GridofGenk(Index).Rows(17).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVwdeg(0), "###0.000")
                ' m_dVwdeg comes from Sk for each column.
                GridofGenk(Index).Rows(17).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dVwdeg(1), "###0.000")
                'ＱｗＣ/ＦｒｗＣ
                GridofGenk(Index).Rows(18).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVwd(0), "#0.000")
                ' This ratio decides the row 19 verdict.
                GridofGenk(Index).Rows(18).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVwd(1), "#0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' The second verdict tests only egVdVwd, with a strict bound at 1.
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVwd(i) < 1 Then
                        GridofGenk(Index).Rows(19).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Value = "N.G."
                    End If
                Next i

                ' This loop repeats the egVdVwd test so that the colour of row 19 matches its
                ' text.
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.egVdVwd(i) < 1 Then
                        ' The text stays White, and the background shows the result.
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i

            ' This case fills column 0 only. Acs(0) is multiplied by 1,000,000 and Ips(2) by 10^12
            ' before display, so Acs(0) = 0.25 shows as 250000. The "#########.0" pattern drops a
            ' leading zero, so m_dQds = 0.5 shows as .5.
            Case 7 'PC・柱/梁定着部材内の設計(PCa側柱)
                'Hｙ/kei　Hk側決定
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.khn.Hh_yk(1), "###0")
                'bw
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.khn.bw_yk, "###0")
                'Ａｃs
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.khn.Acs(0) * 1000000, "##########0")
                'Ｑds
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.khn.m_dQds, "#########.0")
                'Ｉｐｓ
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.khn.Ips(2) * 1000000000000.0#, "##########0")
                'Ｐped
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).m_dPpedd, "####0.000")
                'Ｓｇｘｐped
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSgxp, "##0.0")
                'σgd
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSdsg(1), "###0.000")
                'Ｔaud
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dTaud, "##0.0")
                'Ｓｇｃa１
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_I, "##0.0")
                'Ｆｃd
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd_In, "##0.0")
                'ＯＫ　ＮＧ判断
                If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_I >= FILE_IO_RT.khn.m_dFcd_In Then
                    ' Here O.K. means m_dSg_I is at or above m_dFcd_In, the reverse direction of
                    ' the other checks. Equal values pass.
                    GridofGenk(Index).Rows(11).Cells(0).Value = "O.K."
                Else
                    ' N.G. here means m_dSg_I is below m_dFcd_In. For example, 11.9 against 12.0
                    ' gives N.G.
                    GridofGenk(Index).Rows(11).Cells(0).Value = "N.G."
                End If
                'ＯＫ　ＮＧ判断

                If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_I >= FILE_IO_RT.khn.m_dFcd_In Then
                    ' This repeats the verdict test so colour and text agree.
                    GridofGenk(Index).Rows(11).Cells(0).Style.ForeColor = Color.White
                    ' DeepSkyBlue on a pass is shown on column 0 only, because this case fills no
                    ' other column.
                    GridofGenk(Index).Rows(11).Cells(0).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofGenk(Index).Rows(11).Cells(0).Style.ForeColor = Color.White
                    GridofGenk(Index).Rows(11).Cells(0).Style.BackColor = Color.Tomato
                End If


            ' Passing needs 0 <= m_dSg_c < m_dFcd_sg. Unlike cases 5, 12 and 13, the upper bound
            ' is strict, so a value equal to m_dFcd_sg fails.
            Case 8 '目違い部の許容応力度(PCa側梁)
                'σｇ
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, 0), "###0.000")
                ' Row 0 shows the same Sk.m_dSg_ej(0, i) that case 5 shows in row 6.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_ej(0, 1), "###0.000")

                'σｇ
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_hk(0, 0), "###0.000")
                ' m_dSg_hk(0, i) is shown for each column.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_hk(0, 1), "###0.000")

                'Ｆｃ＊
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(0), "###0.000")
                ' Row 2 holds m_dSg_c, which is the value tested in row 3.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(1), "###0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' For example, with m_dFcd_sg = 15.0, m_dSg_c(0) = 14.999 passes, while 15.0
                    ' and -0.1 both fail.
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(i) >= 0 And FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(i) < FILE_IO_RT.khn.m_dFcd_sg Then
                        ' O.K. is written in row 3, directly under the tested value.
                        GridofGenk(Index).Rows(3).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(3).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(i) >= 0 And FILE_IO_RT.jbp(n).Hr(m).Sk.m_dSg_c(i) < FILE_IO_RT.khn.m_dFcd_sg Then
                        ' The colour repeats the same two-sided test, so text and background
                        ' agree.
                        GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(3).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(3).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
            ' This case fills column 0 only. Row 5 is a sum of magnitudes: m_dDSgej(0) = -1.2 and
            ' m_dDSghk(0) = 0.8 show as 2.0.
            Case 9 '目違い部のせん断応力度（PCa側梁）
                'Ｑｇｃａe１
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(2), "##0.0")
                'Ｑｇｃａe2  
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(3), "##0.0")
                'Ｑｇｃａe3 
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(4), "##0.0")
                'Ｑｇｃａe4  
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(5), "##0.0")
                'Ｑｇｃａe5  
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSghk(0), "##0.0")
                'ΔＱｇh
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(Math.Abs(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(0)) + Math.Abs(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSghk(0)), "##0.0")
                'Ｑｇｃａe6  
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgej(1), "##0.0")
                '最大値
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgmax, "##0.0")
                'Ｆｐｕｄaｓ
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFpud_s, "##0.0")
                'ＯＫ　ＮＧ判断
                If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgmax <= FILE_IO_RT.khn.m_dFpud_s Then
                    ' O.K. when m_dDSgmax is at most m_dFpud_s, so equal values pass. The tested
                    ' maximum is the value shown in row 7.
                    GridofGenk(Index).Rows(9).Cells(0).Value = "O.K."
                Else
                    ' The verdict tests the unrounded value. For example, m_dDSgmax = 3.04 with
                    ' m_dFpud_s = 3.0 shows 3.0 in row 7 but gives N.G.
                    GridofGenk(Index).Rows(9).Cells(0).Value = "N.G."
                End If
                'ＯＫ　ＮＧ判断

                If FILE_IO_RT.jbp(n).Hr(m).Sk.m_dDSgmax <= FILE_IO_RT.khn.m_dFpud_s Then
                    ' This repeats the verdict test so colour and text agree.
                    GridofGenk(Index).Rows(9).Cells(0).Style.ForeColor = Color.White
                    ' The background shows the verdict in column 0, the only column this case
                    ' fills.
                    GridofGenk(Index).Rows(9).Cells(0).Style.BackColor = Color.DeepSkyBlue
                Else
                    GridofGenk(Index).Rows(9).Cells(0).Style.ForeColor = Color.White
                    GridofGenk(Index).Rows(9).Cells(0).Style.BackColor = Color.Tomato
                End If
            ' These grids read skn(n) instead of jbp(n). They share one layout, and the two Index
            ' values differ only in the row of khn.dp and the Yk entry that they read.
            Case 10, 11 '山止め壁/ PC母屋
                ' m is reassigned from Index, so these grids ignore the m argument. Index 10 reads
                ' Yk(0) and dp(0, ·), and Index 11 reads Yk(1) and dp(1, ·). Because m is ByVal,
                ' the caller's value is unchanged.
                m = Index - 10
                'B値
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.skn(n).B1(0), "###0")
                ' B1 comes from skn(n) for each column and does not depend on m.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.skn(n).B1(1), "###0")
                '柱のb*D値
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.khn.dp(m, 0), "###0")
                ' The first index of dp is m, which is derived from Index. The second index is the
                ' column.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.khn.dp(m, 1), "###0")


                'M8*(A-bD)
                'Ｍ
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.skn(n).m_dMdeg(0), "###0.000")
                ' m_dMdeg belongs to skn(n) itself and not to Yk(m), so both Index values show the
                ' same moment.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.skn(n).m_dMdeg(1), "###0.000")

                'Ｋｉ
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(Include.Blgdata.PC_Kzi(FILE_IO_RT.khn.T_Kei(1)).Kei(FILE_IO_RT.khn.K_Kei(1)), "#0.0")
                ' This is the same two-level lookup as case 4, using index 1 of T_Kei and K_Kei.
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(Include.Blgdata.PC_Kzi(FILE_IO_RT.khn.T_Kei(1)).Kei(FILE_IO_RT.khn.K_Kei(1)), "#0.0")
                'n
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.khn.HHons(1), "##0")
                ' HHons(1) is the counterpart of the HHons(0) shown by case 4.
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.khn.HHons(1), "##0")
                'aｐｔ・ｓ
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(FILE_IO_RT.khn.m_dAps_y, "###0.0")
                ' This case shows m_dAps_y, while case 4 shows m_dAps_s.
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(FILE_IO_RT.khn.m_dAps_y, "###0.0")

                'Ｆｃp
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd(0, 0), "##0.0")
                ' Row 6 reads the same m_dFcd(0, 0) entry as case 0.
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFcd(0, 0), "##0.0")
                'ｘ
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dx(0), "##0.000")
                ' From this row to row 11, the values come from Yk(m), so grids 10 and 11 differ
                ' here.
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dx(1), "##0.000")
                'Sgped
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(FILE_IO_RT.skn(n).Sgped, "##0.000")
                ' Sgped is one value for skn(n), so both columns and both Index values show the
                ' same number.
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(FILE_IO_RT.skn(n).Sgped, "##0.000")
                'Tps
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dTps(0), "##0.000")
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dTps(1), "##0.000")
                'Mud
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dMud(0), "###0.000")
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dMud(1), "###0.000")
                'Mue/M
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).egMdMu(0), "#0.000")
                ' This ratio decides the row 12 verdict.
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).egMdMu(1), "#0.000")

                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing is strict, so egMdMu(i) = 1 gives N.G.
                    If FILE_IO_RT.skn(n).Yk(m).egMdMu(i) < 1 Then
                        GridofGenk(Index).Rows(12).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(12).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.skn(n).Yk(m).egMdMu(i) < 1 Then
                        ' The colour repeats the verdict test so that it matches the text.
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(12).Cells(i).Style.BackColor = Color.DeepSkyBlue

                    Else
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(12).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i

            ' These grids read skn(n).Yk(m). Grids 12 and 13 differ only in which Yk entry they
            ' show. The verdict tests m_dSGgej against m_dFcd_sy.
            Case 12, 13 '目違い部の許容応力度(PC側梁)
                ' m is taken from Index, not from the argument: Index 12 reads Yk(0) and Index 13
                ' reads Yk(1).
                m = Index - 12
                'Me
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(FILE_IO_RT.skn(n).m_dMe, "###0.000")
                ' m_dMe is one skn(n) value repeated in both columns.
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(FILE_IO_RT.skn(n).m_dMe, "###0.000")

                'σｇ
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_ej(0), "###0.000")
                ' In Yk, m_dSg_ej is indexed by column alone, while the Sk version in cases 5 and
                ' 8 has two indices.
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_ej(1), "###0.000")
                'ＣASE-3
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_pt(0), "###0.000")
                ' m_dSg_pt also fills row 2 of cases 14 and 15.
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_pt(1), "###0.000")

                '引張り＋圧縮
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSGgej(0), "###0.000")
                ' m_dSGgej is the value the verdict tests.
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSGgej(1), "###0.000")
                'Ｆｃｄ＊
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(FILE_IO_RT.khn.m_dFcd_sy, "##0.000")
                ' m_dFcd_sy is the limit for cases 12 to 15.
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(FILE_IO_RT.khn.m_dFcd_sy, "##0.000")
                'ＯＫ　ＮＧ判断
                For i = 0 To 1
                    ' Passing needs 0 <= m_dSGgej <= m_dFcd_sy, so a negative value fails and a
                    ' value equal to the limit passes.
                    If FILE_IO_RT.skn(n).Yk(m).m_dSGgej(i) >= 0 And FILE_IO_RT.skn(n).Yk(m).m_dSGgej(i) <= FILE_IO_RT.khn.m_dFcd_sy Then
                        ' For example, with m_dFcd_sy = 12.000, m_dSGgej(1) = 12.000 passes and
                        ' -0.5 fails.
                        GridofGenk(Index).Rows(5).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(5).Cells(i).Value = "N.G."
                    End If
                Next i
                'ｶﾗ-
                For i = 0 To 1
                    If FILE_IO_RT.skn(n).Yk(m).m_dSGgej(i) >= 0 And FILE_IO_RT.skn(n).Yk(m).m_dSGgej(i) <= FILE_IO_RT.khn.m_dFcd_sy Then
                        ' The colour repeats the inclusive two-sided test.
                        GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(5).Cells(i).Style.BackColor = Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = Color.White
                        GridofGenk(Index).Rows(5).Cells(i).Style.BackColor = Color.Tomato
                    End If
                Next i
            ' Each of these grids shows two pairs of columns from the same Yk(m). Grid 14 reads
            ' Yk(0) and grid 15 reads Yk(1).
            Case 14, 15 '梁・柱/目違い部(複数鉄筋)の許容応力度(PC側梁)
                ' m is taken from Index, not from the argument: Index 14 reads Yk(0) and Index 15
                ' reads Yk(1).
                m = Index - 14

                ' These grids have four value columns. Pair i occupies columns 2i and 2i + 1, and
                ' j selects within the pair, so i = 1, j = 0 writes column 2. The grid needs at
                ' least four columns.
                For i = 0 To 1

                    ' Both columns of a pair show the same m_dMg_hk(0, i).
                    GridofGenk(Index).Rows(0).Cells(i * 2 + 0).Value = Format(FILE_IO_RT.skn(n).m_dMg_hk(0, i), "###0.000")
                    ' Row 0 holds one m_dMg_hk value per pair, repeated in both columns of the
                    ' pair.
                    GridofGenk(Index).Rows(0).Cells(i * 2 + 1).Value = Format(FILE_IO_RT.skn(n).m_dMg_hk(0, i), "###0.000")

                    'σｇ
                    GridofGenk(Index).Rows(1).Cells(i * 2 + 0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_hk(0, i, 0), "###0.000")
                    ' m_dSg_hk has three indices here. The first is fixed at 0, the second is the
                    ' pair i and the third is the column j within the pair.
                    GridofGenk(Index).Rows(1).Cells(i * 2 + 1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_hk(0, i, 1), "###0.000")
                    '引張り
                    GridofGenk(Index).Rows(2).Cells(i * 2 + 0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_pt(0), "###0.000")
                    ' m_dSg_pt does not depend on i, so columns 0 and 2 both show m_dSg_pt(0), and
                    ' columns 1 and 3 both show m_dSg_pt(1).
                    GridofGenk(Index).Rows(2).Cells(i * 2 + 1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSg_pt(1), "###0.000")
                    '圧縮
                    GridofGenk(Index).Rows(3).Cells(i * 2 + 0).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, 0), "###0.000")
                    ' m_dSGghk(i, j) is the value tested for column 2i + j.
                    GridofGenk(Index).Rows(3).Cells(i * 2 + 1).Value = Format(FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, 1), "###0.000")
                    'Ｆｃｄ＊
                    GridofGenk(Index).Rows(4).Cells(i * 2 + 0).Value = Format(FILE_IO_RT.khn.m_dFcd_sy, "###0.000")
                    ' The limit is repeated in all four columns.
                    GridofGenk(Index).Rows(4).Cells(i * 2 + 1).Value = Format(FILE_IO_RT.khn.m_dFcd_sy, "###0.000")

                    'ＯＫ　ＮＧ判断
                    For j = 0 To 1
                        ' The bounds are inclusive: a negative value fails and a value equal to
                        ' m_dFcd_sy passes.
                        If FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, j) >= 0 And FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, j) <= FILE_IO_RT.khn.m_dFcd_sy Then
                            ' For example, i = 1 and j = 1 write the verdict for m_dSGghk(1, 1)
                            ' into column 3.
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Value = "O.K."
                        Else
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Value = "N.G."
                        End If
                    Next j
                    'ｶﾗ-
                    For j = 0 To 1
                        If FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, j) >= 0 And FILE_IO_RT.skn(n).Yk(m).m_dSGghk(i, j) <= FILE_IO_RT.khn.m_dFcd_sy Then
                            ' The colour repeats the same inclusive test, so each of the four
                            ' verdict cells matches its text.
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Style.BackColor = Color.DeepSkyBlue
                        Else
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Style.ForeColor = Color.White
                            GridofGenk(Index).Rows(5).Cells(i * 2 + j).Style.BackColor = Color.Tomato
                        End If
                    Next j

                Next i

        End Select

        'コピーのためデフォルト値を設定
        For i = 0 To GridofGenk(Index).Rows.Count - 1
            ' Cells are locked only after every value has been written. ReadOnly blocks user
            ' edits, not Value assignments made in code.
            For j = 0 To GridofGenk(Index).Columns.Count - 1
                ' Every row and column of the grid is locked, including rows that this case does
                ' not fill, such as rows 16 to 19 of a grid that uses fewer rows.
                GridofGenk(Index).Rows(i).Cells(j).ReadOnly = True
            Next j
        Next i
        'ポインタを非表示へ
        GridofGenk(Index).CurrentCell = GridofGenk(Index).Item(0, 0)
        ' Clearing Selected on the cell and its row leaves no highlight on display. Any exception
        ' here is discarded, and the values already written stay in place.
        Try
            ' Item takes the column first and the row second, so the current cell was just set to
            ' column 0, row 0. Turning off its Selected flag stops that cell from showing as
            ' highlighted.
            GridofGenk(Index).CurrentCell.Selected = False
            ' CurrentRow follows the current cell, so this clears the selection on row 0.
            GridofGenk(Index).CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
End Namespace
