Namespace JBK_PC
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form

    ' 梁端の列番号：R = 0（Cells(0)）、L = 1（Cells(1)）
    Private Const R As Integer = 0
    ''' <summary>
    ''' Both constants also index per-end arrays such as m_ddy, TKDan, egMdMu and Cal_RT_FLG, so
    ''' each such array read here needs elements 0 and 1.
    ''' </summary>
    Private Const L As Integer = 1
    ' 鉄筋の段数の上限（TKDN(1, 2) の 3 段、Rows(3) から Rows(8)）
    Private Const TANMAX As Integer = 3

    ''' <summary>
    ''' Fills result grid GridofGenk(Index) for beam n, one column per beam end. Index 0 shows
    ''' bending, 1 crack width, 2 and 3 shear; any other Index fills nothing, but the cells are
    ''' still locked below.
    ''' </summary>
    Private Sub Set_Grid_Genk_Data_Uk(ByVal Index As Integer, ByVal n As Integer)

        ' i walks either the two ends or the grid rows, and j walks either bar layers or grid
        ' columns. In each pair of layer loops, the value j has after the first loop becomes the
        ' start of the second loop.
        Dim i As Integer, j As Integer
        ' WorkTKSG can only be 0 or 1, so khn.HTK needs an entry at index 1 whenever some beam n
        ' reaches khn.m_in(0).
        Dim WorkTKSG As Integer
        ' Picks which khn.HTK entry's Pich the shear layouts show. For example, with khn.m_in(0) =
        ' 5, beams 0 to 4 use HTK(0) and beams 5 and up use HTK(1).
        If n >= khn.m_in(0) Then
            WorkTKSG = 1
        Else
            WorkTKSG = 0
        End If

        ' Index picks the layout here and also selects GridofGenk(Index) for the locking loop
        ' after End Select. An Index outside the bounds of GridofGenk raises an exception at the
        ' first grid access, whether or not a case matched.
        Select Case Index
            ' Bending layout: rows 0 to 2 hold m_db, m_ddy and m_dMdeg, rows 3 to 8 the bar
            ' layers, rows 9 to 14 the derived values, and row 15 the check.
            Case 0
                ' m_db is read from khn.Bm and has no end index, so both columns get the same
                ' text. "###0" rounds to a whole number, so 400.6 shows 401.
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(khn.Bm.m_db, "###0")
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(khn.Bm.m_db, "###0")
                ' m_ddy is per end. Column 0 reads index R and column 1 reads index L, the pattern
                ' most rows below follow.
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(jbp(n).m_ddy(R), "###0")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(jbp(n).m_ddy(L), "###0")
                ' "###0.000" keeps three decimals and at least one integer digit, so 0.12345 shows
                ' 0.123 and 1234.5 shows 1234.500.
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(jbp(n).m_dMdeg(R), "###0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(jbp(n).m_dMdeg(L), "###0.000")
                ' The loops use R and L directly as column indexes, matching the explicit Cells(0)
                ' = R and Cells(1) = L writes above, so R and L must stay 0 and 1.
                For i = R To L
                    ' Each bar layer j takes two rows: 3 + 2j holds m_dkei and 4 + 2j holds TKDN.
                    ' Layer 0 goes to rows 3 and 4, layer 2 to rows 7 and 8, and row 9 follows the
                    ' layer rows.
                    For j = 0 To jbp(n).TKDan(i) - 1
                        ' Layer rows stay within rows 3 to 8 only while TKDan(i) is at most
                        ' TANMAX. Rows 9 and later are written after these loops finish.
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Value = Format(jbp(n).m_dkei(i, j), "#0")
                        ' "#0" prints a whole number, and the TKDN values land on the even rows 4,
                        ' 6 and 8.
                        GridofGenk(Index).Rows(4 + (j * 2)).Cells(i).Value = Format(jbp(n).TKDN(i, j), "#0")
                    Next
                    ' This loop starts from the j left by the loop above, which is TKDan(i). It
                    ' blanks every unused layer, so a beam with fewer layers shows no values from
                    ' an earlier call. With TKDan(i) = 0, every layer row is blanked.
                    For j = j To TANMAX - 1
                        ' Blanking writes an empty string rather than Nothing, so these cells
                        ' still hold text.
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Value = ""
                        GridofGenk(Index).Rows(4 + (j * 2)).Cells(i).Value = ""
                    Next
                Next
                ' Used layers get Aquamarine and unused ones are set back to White. A colour set
                ' by an earlier call would otherwise stay on rows that are now empty.
                For i = R To L
                    ' Only the m_dkei rows 3, 5 and 7 get a back colour. The TKDN rows 4, 6 and 8
                    ' are never recoloured by this method.
                    For j = 0 To jbp(n).TKDan(i) - 1
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.BackColor = System.Drawing.Color.Aquamarine
                    Next
                    For j = j To TANMAX - 1
                        ' For example, TKDan(i) = 1 tints row 3 Aquamarine and sets rows 5 and 7
                        ' of that column to White.
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.BackColor = System.Drawing.Color.White
                    Next
                Next

                ' "###0.0" keeps one decimal, so 1234.56 shows 1234.6.
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(jbp(n).m_dAs(R), "###0.0")
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(jbp(n).m_dAs(L), "###0.0")

                GridofGenk(Index).Rows(10).Cells(0).Value = Format(khn.m_dFcd(0, R), "###0.0")
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(khn.m_dFcd(0, R), "###0.0")
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(jbp(n).m_dxeg(R), "###0.000")
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(jbp(n).m_dxeg(L), "###0.000")
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(jbp(n).m_dTeg(R), "###0.000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(jbp(n).m_dTeg(L), "###0.000")
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(jbp(n).m_dMueg(R), "###0.000")
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(jbp(n).m_dMueg(L), "###0.000")
                ' "0.000" prints a leading digit and three decimals, so a ratio of 0.5 shows
                ' 0.500.
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(jbp(n).egMdMu(R), "0.000")
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(jbp(n).egMdMu(L), "0.000")
                ' The check passes only when the ratio is strictly below 1.0. A ratio of exactly
                ' 1.000 shows N.G.
                For i = R To L
                    ' The test reads the unrounded Double, not the text in row 14. A ratio of
                    ' 0.9996 shows 1.000 in row 14, yet row 15 shows O.K.
                    If jbp(n).egMdMu(i) < 1.0# Then
                        GridofGenk(Index).Rows(15).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Value = "N.G."
                    End If
                Next i
                ' This loop repeats the test of the loop above. If one test changes, the other
                ' must change too, or the text and colour of row 15 disagree. The fore colour is
                ' White in both branches, so only the back colour carries the result.
                For i = R To L
                    If jbp(n).egMdMu(i) < 1.0# Then
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                    End If
                Next i
                ' When Cal_RT_FLG is 0 these rows are set to black. Otherwise they take this end's
                ' bending result, blue for pass and orange-red for fail. Black is set explicitly
                ' because cell styles keep the colour from earlier calls.
                For i = R To L
                    ' Row 10 (m_dFcd) is not part of this tinting, so its fore colour is whatever
                    ' it had before the call.
                    If jbp(n).Cal_RT_FLG(i) = 0 Then

                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        ' For example, Cal_RT_FLG(i) = 1 with egMdMu(i) = 1.2 turns rows 9 and 11
                        ' to 14 of that column OrangeRed, matching the N.G. in row 15.
                        If jbp(n).egMdMu(i) < 1.0# Then

                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                Next i
                ' Only used layers are tinted. Rows of unused layers keep their old fore colour,
                ' but they show empty text.
                For i = R To L
                    For j = 0 To jbp(n).TKDan(i) - 1
                        ' Cal_RTKFLG is indexed by end and layer, so each layer's m_dkei row is
                        ' tinted on its own. The TKDN rows get no fore colour from this method.
                        If jbp(n).Cal_RTKFLG(i, j) = 0 Then
                            GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        Else
                            ' A flagged layer's tint follows the end's bending ratio, which is the
                            ' same test that decides row 15.
                            If jbp(n).egMdMu(i) < 1.0# Then
                                GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            Else
                                GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            End If
                        End If
                    Next
                Next i


            ' Same layout as bending for rows 0 to 9. Rows 10 onward show the crack-width terms,
            ' and the pass test compares m_dwsg with m_dwlim.
            Case 1
                ' Only row 2 differs from the bending layout here: it shows m_dMdsg where the
                ' bending layout shows m_dMdeg.
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(khn.Bm.m_db, "###0")
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(khn.Bm.m_db, "###0")
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(jbp(n).m_ddy(R), "###0")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(jbp(n).m_ddy(L), "###0")
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(jbp(n).m_dMdsg(R), "###0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(jbp(n).m_dMdsg(L), "###0.000")
                ' The layer fill, blanking and back colours repeat the bending layout and keep its
                ' bound of at most TANMAX layers per end.
                For i = R To L
                    For j = 0 To jbp(n).TKDan(i) - 1
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Value = Format(jbp(n).m_dkei(i, j), "#0")
                        GridofGenk(Index).Rows(4 + (j * 2)).Cells(i).Value = Format(jbp(n).TKDN(i, j), "#0")
                    Next
                    For j = j To TANMAX - 1
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Value = ""
                        GridofGenk(Index).Rows(4 + (j * 2)).Cells(i).Value = ""
                    Next
                Next
                For i = R To L
                    For j = 0 To jbp(n).TKDan(i) - 1
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.BackColor = System.Drawing.Color.Aquamarine
                    Next
                    For j = j To TANMAX - 1
                        GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.BackColor = System.Drawing.Color.White
                    Next
                Next

                GridofGenk(Index).Rows(9).Cells(0).Value = Format(jbp(n).m_dAs(R), "###0.0")
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(jbp(n).m_dAs(L), "###0.0")

                ' k1, k2 and k3 use "###0.000000", which prints six decimals, so 1.25 shows
                ' 1.250000.
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(jbp(n).k1(R), "###0.000000")
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(jbp(n).k1(L), "###0.000000")
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(jbp(n).k2(R), "###0.000000")
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(jbp(n).k2(L), "###0.000000")
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(jbp(n).k3(R), "###0.000000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(jbp(n).k3(L), "###0.000000")

                GridofGenk(Index).Rows(13).Cells(0).Value = Format(jbp(n).m_dpw(R), "0.000000")
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(jbp(n).m_dpw(L), "0.000000")
                ' m_dxs, m_dSgc and m_dSgs are only shown. The row 19 test reads just m_dwsg and
                ' m_dwlim.
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(jbp(n).m_dxs(R), "###0.000")
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(jbp(n).m_dxs(L), "###0.000")
                GridofGenk(Index).Rows(15).Cells(0).Value = Format(jbp(n).m_dSgc(R), "###0.000")
                GridofGenk(Index).Rows(15).Cells(1).Value = Format(jbp(n).m_dSgc(L), "###0.000")
                GridofGenk(Index).Rows(16).Cells(0).Value = Format(jbp(n).m_dSgs(R), "###0.000")
                GridofGenk(Index).Rows(16).Cells(1).Value = Format(jbp(n).m_dSgs(L), "###0.000")
                ' Both rows round to three decimals, but the test uses the raw values. With m_dwsg
                ' = 0.1999 and m_dwlim = 0.2, both rows show 0.200 and row 19 still shows O.K.
                GridofGenk(Index).Rows(17).Cells(0).Value = Format(jbp(n).m_dwsg(R), "###0.000")
                GridofGenk(Index).Rows(17).Cells(1).Value = Format(jbp(n).m_dwsg(L), "###0.000")
                GridofGenk(Index).Rows(18).Cells(0).Value = Format(jbp(n).m_dwlim(R), "###0.000")
                GridofGenk(Index).Rows(18).Cells(1).Value = Format(jbp(n).m_dwlim(L), "###0.000")

                ' Strict comparison, so a crack width equal to its limit shows N.G.
                For i = R To L
                    If jbp(n).m_dwsg(i) < jbp(n).m_dwlim(i) Then
                        GridofGenk(Index).Rows(19).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Value = "N.G."
                    End If
                Next i
                For i = R To L
                    ' This loop repeats the row 19 test so that the back colour agrees with the
                    ' O.K./N.G. text.
                    If jbp(n).m_dwsg(i) < jbp(n).m_dwlim(i) Then
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                    End If
                Next i
                ' Rows 10 to 12 (k1 to k3) are outside this tinting and keep whatever fore colour
                ' they already had.
                For i = R To L
                    ' Rows 9 and 13 to 18 are tinted here. For example, Cal_RT_FLG(L) = 1 with
                    ' m_dwsg(L) = 0.25 and m_dwlim(L) = 0.2 turns those rows OrangeRed in column
                    ' 1.
                    If jbp(n).Cal_RT_FLG(i) = 0 Then


                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        ' The tint follows the crack-width test that decides row 19, so these rows
                        ' match their O.K./N.G. cell.
                        If jbp(n).m_dwsg(i) < jbp(n).m_dwlim(i) Then
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(16).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(17).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(18).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                Next i

                ' Layer rows are tinted by the crack-width result here, not by the bending ratio.
                For i = R To L
                    For j = 0 To jbp(n).TKDan(i) - 1
                        If jbp(n).Cal_RTKFLG(i, j) = 0 Then
                            GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        Else
                            If jbp(n).m_dwsg(i) < jbp(n).m_dwlim(i) Then
                                GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            Else
                                GridofGenk(Index).Rows(3 + (j * 2)).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            End If
                        End If
                    Next
                Next i
            ' Shear layout. All flag tinting in this case follows the egVdVyd result in row 15,
            ' never the egVdVwd result in row 19.
            Case 2
                ' Row 0 shows m_dSdeg per end. This layout has no bar layer rows, so nothing here
                ' is blanked or reset to White.
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(jbp(n).m_dSdeg(R), "###0.000")
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(jbp(n).m_dSdeg(L), "###0.000")

                ' m_dpw uses "0.000000", so 0.0123 shows 0.012300.
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(jbp(n).m_dpw(R), "0.000000")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(jbp(n).m_dpw(L), "0.000000")

                ' Bd, Bp and Bn are per end, each with three decimals.
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(jbp(n).Bd(R), "###0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(jbp(n).Bd(L), "###0.000")

                GridofGenk(Index).Rows(3).Cells(0).Value = Format(jbp(n).Bp(R), "###0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(jbp(n).Bp(L), "###0.000")
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(jbp(n).Bn(R), "###0.000")
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(jbp(n).Bn(L), "###0.000")
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(khn.m_dFvcd(0, R), "###0.000")
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(khn.m_dFvcd(0, R), "###0.000")

                ' m_dFwyd has no end index, so both columns of row 6 show the same value.
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(khn.m_dFwyd, "###0.000")
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(khn.m_dFwyd, "###0.000")

                ' HTK_Kei, HTK_Aws and Pich are one value per beam, so both columns show the same
                ' number.
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(jbp(n).HTK_Kei, "###0")
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(jbp(n).HTK_Kei, "###0")

                ' Row 7's back colour is set on every pass through this case, whatever HTK_Kei
                ' holds.
                GridofGenk(Index).Rows(7).Cells(0).Style.BackColor = System.Drawing.Color.Aquamarine

                GridofGenk(Index).Rows(7).Cells(1).Style.BackColor = System.Drawing.Color.Aquamarine
                ' WorkTKSG was chosen from n at the top of the method.
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(khn.HTK(WorkTKSG).Pich, "###0")
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(khn.HTK(WorkTKSG).Pich, "###0")

                ' HTK_Aws is shown with one decimal, so 12.34 shows 12.3.
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(jbp(n).HTK_Aws, "###0.0")
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(jbp(n).HTK_Aws, "###0.0")
                ' Shown value is m_ddy divided by 1.15. For example, m_ddy = 600 shows 521.7.
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(jbp(n).m_ddy(R) / 1.15, "###0.0")
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(jbp(n).m_ddy(L) / 1.15, "###0.0")

                ' Row 11 is tinted under Cal_RT_FLG, row 12 under Cal_HT_FLG, and row 13 when
                ' either flag is set.
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(jbp(n).m_dVcdeg(R), "###0.000")
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(jbp(n).m_dVcdeg(L), "###0.000")
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(jbp(n).m_dVsdeg(R), "###0.000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(jbp(n).m_dVsdeg(L), "###0.000")
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(jbp(n).m_dVydeg(R), "###0.000")
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(jbp(n).m_dVydeg(L), "###0.000")
                ' Row 14 holds the ratio whose raw value decides row 15. Like row 13, it is tinted
                ' when either flag is set.
                GridofGenk(Index).Rows(14).Cells(0).Value = Format(jbp(n).egVdVyd(R), "0.000")
                GridofGenk(Index).Rows(14).Cells(1).Value = Format(jbp(n).egVdVyd(L), "0.000")
                ' Pass only when egVdVyd is strictly below 1.0.
                For i = R To L
                    ' For example, egVdVyd = 0.95 shows O.K. and egVdVyd = 1.0 shows N.G.
                    If jbp(n).egVdVyd(i) < 1.0# Then
                        GridofGenk(Index).Rows(15).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Value = "N.G."
                    End If
                Next i
                For i = R To L
                    ' This loop repeats the row 15 test, so the back colour agrees with the text.
                    If jbp(n).egVdVyd(i) < 1.0# Then
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(15).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(15).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                    End If
                Next i

                ' Rows 16 to 19 form a second check on egVdVwd. Its result is shown in row 19 but
                ' tints none of rows 0 to 14.
                GridofGenk(Index).Rows(16).Cells(0).Value = Format(khn.m_dFwcd(0, R), "###0.000")
                GridofGenk(Index).Rows(16).Cells(1).Value = Format(khn.m_dFwcd(0, R), "###0.000")
                GridofGenk(Index).Rows(17).Cells(0).Value = Format(jbp(n).m_dVwdeg(R), "0.000")
                GridofGenk(Index).Rows(17).Cells(1).Value = Format(jbp(n).m_dVwdeg(L), "0.000")
                ' The raw ratio decides row 19, so 0.9996 shows 1.000 here and O.K. below.
                GridofGenk(Index).Rows(18).Cells(0).Value = Format(jbp(n).egVdVwd(R), "0.000")
                GridofGenk(Index).Rows(18).Cells(1).Value = Format(jbp(n).egVdVwd(L), "0.000")
                ' Pass only when egVdVwd is strictly below 1.0. Rows 16 to 19 are never tinted by
                ' the flags.
                For i = R To L
                    If jbp(n).egVdVwd(i) < 1.0# Then
                        GridofGenk(Index).Rows(19).Cells(i).Value = "O.K."
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Value = "N.G."
                    End If
                Next i
                For i = R To L
                    ' This loop repeats the row 19 test, so the back colour agrees with the text.
                    If jbp(n).egVdVwd(i) < 1.0# Then
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                    Else
                        GridofGenk(Index).Rows(19).Cells(i).Style.ForeColor = System.Drawing.Color.White
                        GridofGenk(Index).Rows(19).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                    End If
                Next i
                ' Rows 1, 3 and 11 follow Cal_RT_FLG for this end.
                For i = R To L
                    ' For example, with Cal_RT_FLG(R) = 0 and Cal_RT_FLG(L) = 1, rows 1, 3 and 11
                    ' stay black in column 0 and are tinted in column 1 by egVdVyd(L).
                    If jbp(n).Cal_RT_FLG(i) = 0 Then
                        GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        If jbp(n).egVdVyd(i) < 1.0# Then
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(3).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(11).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                    ' Cal_HT_FLG is a single flag for the beam, so both columns of rows 7, 9 and
                    ' 12 follow the same flag value.
                    If jbp(n).Cal_HT_FLG = 0 Then
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        ' The flag is shared by both ends, but the tint uses this end's
                        ' egVdVyd(i), so the two columns can differ in colour.
                        If jbp(n).egVdVyd(i) < 1.0# Then
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                    ' Rows 13 and 14 stay black only when both flags are 0. If either flag is set,
                    ' they are tinted by the shear result.
                    If jbp(n).Cal_RT_FLG(i) = 0 And jbp(n).Cal_HT_FLG = 0 Then
                        GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        If jbp(n).egVdVyd(i) < 1.0# Then

                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(13).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                Next i
            ' Second shear layout. The pass test in row 14 depends on whether the beam has
            ' HTK_Kei.
            Case 3

                ' Row 0 shows m_dSdsg, the value the HTK_Kei = 0 test below compares with 0.7 *
                ' m_dVcdsg.
                GridofGenk(Index).Rows(0).Cells(0).Value = Format(jbp(n).m_dSdsg(R), "###0.000")
                GridofGenk(Index).Rows(0).Cells(1).Value = Format(jbp(n).m_dSdsg(L), "###0.000")
                ' Bd, Bp and Bn use "0.000" here, three decimals with at least one integer digit.
                GridofGenk(Index).Rows(1).Cells(0).Value = Format(jbp(n).Bd(R), "0.000")
                GridofGenk(Index).Rows(1).Cells(1).Value = Format(jbp(n).Bd(L), "0.000")
                GridofGenk(Index).Rows(2).Cells(0).Value = Format(jbp(n).Bp(R), "0.000")
                GridofGenk(Index).Rows(2).Cells(1).Value = Format(jbp(n).Bp(L), "0.000")
                GridofGenk(Index).Rows(3).Cells(0).Value = Format(jbp(n).Bn(R), "0.000")
                GridofGenk(Index).Rows(3).Cells(1).Value = Format(jbp(n).Bn(L), "0.000")
                GridofGenk(Index).Rows(4).Cells(0).Value = Format(khn.m_dFvcd(0, L), "###0.000")
                GridofGenk(Index).Rows(4).Cells(1).Value = Format(khn.m_dFvcd(0, L), "###0.000")
                ' HTK_Kei is shown here and also chooses the row 14 test, so a value of 0 changes
                ' which values decide the result.
                GridofGenk(Index).Rows(5).Cells(0).Value = Format(jbp(n).HTK_Kei, "###0")
                GridofGenk(Index).Rows(5).Cells(1).Value = Format(jbp(n).HTK_Kei, "###0")

                ' Row 5's back colour is set on every pass through this case, whatever HTK_Kei
                ' holds.
                GridofGenk(Index).Rows(5).Cells(0).Style.BackColor = System.Drawing.Color.Aquamarine

                GridofGenk(Index).Rows(5).Cells(1).Style.BackColor = System.Drawing.Color.Aquamarine

                ' Pich again comes from khn.HTK(WorkTKSG), chosen from n at the top of the method.
                GridofGenk(Index).Rows(6).Cells(0).Value = Format(khn.HTK(WorkTKSG).Pich, "###0")
                GridofGenk(Index).Rows(6).Cells(1).Value = Format(khn.HTK(WorkTKSG).Pich, "###0")
                ' HTK_Aws and m_ddy / 1.15 repeat the second shear layout's rows 9 and 10, two
                ' rows higher here.
                GridofGenk(Index).Rows(7).Cells(0).Value = Format(jbp(n).HTK_Aws, "###0.0")
                GridofGenk(Index).Rows(7).Cells(1).Value = Format(jbp(n).HTK_Aws, "###0.0")
                GridofGenk(Index).Rows(8).Cells(0).Value = Format(jbp(n).m_ddy(R) / 1.15, "###0.0")
                GridofGenk(Index).Rows(8).Cells(1).Value = Format(jbp(n).m_ddy(L) / 1.15, "###0.0")

                ' Row 9 holds m_dVcdsg and row 10 shows 0.7 times it. The HTK_Kei = 0 test
                ' compares m_dSdsg with that product.
                GridofGenk(Index).Rows(9).Cells(0).Value = Format(jbp(n).m_dVcdsg(R), "###0.000")
                GridofGenk(Index).Rows(9).Cells(1).Value = Format(jbp(n).m_dVcdsg(L), "###0.000")
                ' Limit used by the HTK_Kei = 0 test below, 70 % of m_dVcdsg. For example, 100.000
                ' shows 70.000.
                GridofGenk(Index).Rows(10).Cells(0).Value = Format(jbp(n).m_dVcdsg(R) * 0.7, "###0.000")
                GridofGenk(Index).Rows(10).Cells(1).Value = Format(jbp(n).m_dVcdsg(L) * 0.7, "###0.000")
                ' Absolute value, so a negative m_dS shows as its magnitude.
                GridofGenk(Index).Rows(11).Cells(0).Value = Format(Math.Abs(jbp(n).m_dS(R, L)), "###0.000")
                GridofGenk(Index).Rows(11).Cells(1).Value = Format(Math.Abs(jbp(n).m_dS(R, R)), "###0.000")
                ' m_dSgwds is per end, while the limit in row 13 is one value for the beam.
                GridofGenk(Index).Rows(12).Cells(0).Value = Format(jbp(n).m_dSgwds(R), "###0.000")
                GridofGenk(Index).Rows(12).Cells(1).Value = Format(jbp(n).m_dSgwds(L), "###0.000")
                ' m_dTKsg has no end index, so both columns show one limit. It is the bound for
                ' the HTK_Kei <> 0 test.
                GridofGenk(Index).Rows(13).Cells(0).Value = Format(khn.m_dTKsg, "###0.000")
                GridofGenk(Index).Rows(13).Cells(1).Value = Format(khn.m_dTKsg, "###0.000")

                ' With HTK_Kei = 0, row 14 compares m_dSdsg with 0.7 * m_dVcdsg. Otherwise it
                ' compares m_dSgwds with khn.m_dTKsg. Both comparisons are strict, so equality
                ' shows N.G.
                If jbp(n).HTK_Kei = 0 Then

                    ' Each end is tested with its own m_dSdsg and m_dVcdsg, so one column can show
                    ' O.K. while the other shows N.G.
                    For i = R To L
                        ' For example, m_dSdsg = 69.9 with m_dVcdsg = 100 gives a limit of 70, so
                        ' the cell shows O.K.
                        If jbp(n).m_dSdsg(i) < jbp(n).m_dVcdsg(i) * 0.7 Then
                            GridofGenk(Index).Rows(14).Cells(i).Value = "O.K."
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Value = "N.G."
                        End If
                    Next i
                Else
                    For i = R To L
                        ' For example, m_dSgwds = 120 with m_dTKsg = 120 is not strictly below the
                        ' limit, so the cell shows N.G.
                        If jbp(n).m_dSgwds(i) < khn.m_dTKsg Then
                            GridofGenk(Index).Rows(14).Cells(i).Value = "O.K."
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Value = "N.G."
                        End If
                    Next i
                End If

                ' The colour branch must repeat the test used for the text above. Otherwise an
                ' O.K. cell could be drawn in Tomato.
                If jbp(n).HTK_Kei = 0 Then

                    For i = R To L
                        If jbp(n).m_dSdsg(i) < jbp(n).m_dVcdsg(i) * 0.7 Then
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                        End If
                    Next i
                Else
                    For i = R To L
                        If jbp(n).m_dSgwds(i) < khn.m_dTKsg Then
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = System.Drawing.Color.DeepSkyBlue
                        Else
                            GridofGenk(Index).Rows(14).Cells(i).Style.ForeColor = System.Drawing.Color.White
                            GridofGenk(Index).Rows(14).Cells(i).Style.BackColor = System.Drawing.Color.Tomato
                        End If
                    Next i
                End If

                ' Rows 1, 9 and 10 follow Cal_RT_FLG for this end and use the same HTK_Kei branch
                ' as row 14, so their tint matches the O.K./N.G. cell.
                For i = R To L
                    ' When HTK_Kei is nonzero, rows 1, 9 and 10 still take the row 14 result,
                    ' which then comes from m_dSgwds and m_dTKsg rather than m_dVcdsg.
                    If jbp(n).Cal_RT_FLG(i) = 0 Then

                        GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        ' HTK_Kei = 0 and HTK_Kei <> 0 cannot both hold, so exactly one side of
                        ' OrElse can be true, and this condition is the same test as row 14.
                        If (jbp(n).HTK_Kei = 0 AndAlso jbp(n).m_dSdsg(i) < jbp(n).m_dVcdsg(i) * 0.7) OrElse (jbp(n).HTK_Kei <> 0 AndAlso jbp(n).m_dSgwds(i) < khn.m_dTKsg) Then
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                        Else
                            GridofGenk(Index).Rows(1).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(9).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            GridofGenk(Index).Rows(10).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                        End If
                    End If
                    ' Rows 5, 7 and 12 follow Cal_HT_FLG and use the same HTK_Kei branch as row
                    ' 14, so their tint matches the O.K./N.G. cell.
                    If jbp(n).Cal_HT_FLG = 0 Then
                        GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                        GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.Black
                    Else
                        ' This nested form is the same test as the single condition used for rows
                        ' 1, 9 and 10, written branch by branch. The two must change together.
                        If jbp(n).HTK_Kei = 0 Then
                            If jbp(n).m_dSdsg(i) < jbp(n).m_dVcdsg(i) * 0.7 Then
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            Else
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            End If
                        Else
                            If jbp(n).m_dSgwds(i) < khn.m_dTKsg Then
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.MediumBlue
                            Else
                                GridofGenk(Index).Rows(5).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                                GridofGenk(Index).Rows(7).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                                GridofGenk(Index).Rows(12).Cells(i).Style.ForeColor = System.Drawing.Color.OrangeRed
                            End If
                        End If
                    End If
                Next i
        End Select

        ' Every cell is locked, including the check cells, so shown results cannot be edited in
        ' the grid. This also runs when Index matched no case.
        For i = 0 To GridofGenk(Index).Rows.Count - 1
            ' The loops run over every row and column the grid holds, so cells this layout leaves
            ' unwritten are locked too.
            For j = 0 To GridofGenk(Index).Columns.Count - 1
                GridofGenk(Index).Rows(i).Cells(j).ReadOnly = True
            Next j
        Next i
        ' The DataGridView indexer takes column first, then row. This puts the current cell at the
        ' first column of the first row.
        GridofGenk(Index).CurrentCell = GridofGenk(Index)(0, 0)
        ' The selection is cleared so the selection highlight does not cover the colours set
        ' above. Any exception here is ignored, and the grid keeps its filled values.
        Try
            ' CurrentCell was just set to cell (0, 0), so that cell and its row are the ones
            ' cleared here.
            GridofGenk(Index).CurrentCell.Selected = False
            GridofGenk(Index).CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub
End Class
End Namespace
