' Rebuilds the row lists of the two Cmb_gm010 combo boxes from the pile positions and derives the
' span and row-count data kept in Blgdata. Perpendicular piles (Y_Pos, count Kui_P(1)) are grouped
' by any equal position into Das and HoTP. Parallel piles (T_Pos, count Kui_P(0)) are merged only
' as adjacent pairs into HoHP, and each group becomes one combo entry. When both directions have
' piles, Blgdata.Horo gets the spans for the direction chosen by Op_gm1 and Cmb_gm0700 is
' refilled. The closing steps size the GPow and Jobuko arrays from the combo item counts, so the
' lists must be rebuilt first.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    '----- ƒRƒ“ƒ{ƒ{ƒbƒNƒXƒCƒxƒ“ƒg --------------------------------------------------


    Private Sub Set_Knt_Pos()

        '++++++++++ ‰”ŠÒ‚Ìì¬ (Œ´“_‚Æ2”Ô–Ú‚Ì“_‚Ì”ñٌ`“_‚Æٌ`“_‚ª‘¶‚·‚éꇂ›) ++++++++++++++

        Dim Num As Integer, Wk As Integer, i As Integer, J As Integer, v As Integer
        Dim JufT As Integer
        Dim K As Integer, Ret1 As Integer, Ret2 As Integer, pos As Integer

        ' Field width for right-aligning pile numbers in row labels; in the perpendicular list,
        ' Math.Max drops the padding when the joined numbers are longer than this.
        Const GridofHoroLen = 14

        Num = 0
        ' Selections are read before the lists are cleared so the same index can be reselected
        ' afterwards; -1 (nothing selected) becomes 0.
        Ret1 = Cmb_gm010(0).SelectedIndex
        Ret2 = Cmb_gm010(1).SelectedIndex

        If Ret1 < 0 Then Ret1 = 0
        If Ret2 < 0 Then Ret2 = 0

        Cmb_gm010(0).Items.Clear()
        Cmb_gm010(1).Items.Clear()

        '++++++++++++++ ‰”ŠÒ‚Ì‚ ‚––§•ÂŠÒ‚Ÿ‚Ý‚Ί‚‚«‚á‚ç ++++++++++++++++++

        If (Kui_P(1) > 0) Then

            '----- ğŒƒeƒuƒ‰ƒCƒY‘‚â‚·(DT-0›) ----
            '------------------------------

            ReDim Preserve Das(Kui_P(1))

            ' Each pile i gets a group that starts with itself and then holds every other pile at
            ' the same Y_Pos, so piles sharing a position hold the same members in a different
            ' order.
            For i = 1 To Kui_P(1)
                Das(i).Num = 1
                Das(i).Pos = Y_Pos(i)
                ReDim Preserve Das(i).PNr(Das(i).Num)
                Das(i).PNr(Das(i).Num) = i
                For J = 1 To Kui_P(1)
                    If i <> J And Y_Pos(i) = Y_Pos(J) Then
                        Das(i).Num = Das(i).Num + 1
                        ReDim Preserve Das(i).PNr(Das(i).Num)
                        Das(i).PNr(Das(i).Num) = J
                    End If
                Next J
            Next i

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '----- •÷ސû›”ŠÒ‚Ì‚ ‚––§•ÂŠÒ‚Ÿ‚Ý‚Ί‚‚«‚á‚ç ----
            '--- ğŒƒeƒuƒ‰ƒCƒYy‘‚â‚·(DT:0-¨2-›) -

            Num = Kui_P(1)

            ' Drops later groups whose position repeats an earlier one by shifting the tail down
            ' and shrinking Num. Example: Y_Pos 0,5,5,10 gives {1},{2,3},{3,2},{4}; at i=2 the
            ' entry for pile 3 is removed, leaving {1},{2,3},{4}.
            For i = 1 To Num
                K = 0
                For J = i + 1 To Num
                    ' After a shift, stepping J back undoes the loop increment, so the element
                    ' just moved into slot J is also compared.
                    If K <> 0 Then
                        K = 0
                        J = J - 1
                    End If
                    ' The For limit was fixed when the loop started, so this guard ends the scan
                    ' once Num has shrunk below J.
                    If J > Num Then Exit For
                    If Das(i).Pos = Das(J).Pos Then
                        For pos = J To Num - 1
                            Das(pos).Pos = Das(pos + 1).Pos
                            Das(pos).Num = Das(pos + 1).Num

                            ReDim Preserve Das(pos).PNr(Das(pos).Num)
                            For v = 1 To Das(pos).Num
                                Das(pos).PNr(v) = Das(pos + 1).PNr(v)
                            Next

                            K = 1
                        Next pos
                        Num = Num - 1
                    End If
                Next J
            Next i

            ' Das and HoTP now have one slot per distinct position, while zkHoTP has one slot per
            ' pile.
            ReDim Preserve Das(Num)
            ReDim Preserve HoTP(Num)
            ReDim Preserve zkHoTP(Kui_P(1))

            K = 1

            For i = 1 To Num

                ' HoTP keeps the first pile of each group and sets Jufuku when the position is
                ' shared. zkHoTP is indexed by pile number and stores each pile at its own index.
                ' For the example, HoTP holds (1,0),(2,1),(4,0).
                If Das(i).Num > 1 Then

                    HoTP(i).Num = Das(i).PNr(1)
                    HoTP(i).Jufuku = 1 'd”ނ·Cí‰æ

                    For v = 1 To Das(i).Num

                        zkHoTP(Das(i).PNr(v)).Num = Das(i).PNr(v)
                    Next
                Else
                    HoTP(i).Num = Das(i).PNr(1)
                    HoTP(i).Jufuku = 0
                    zkHoTP(Das(i).PNr(1)).Num = Das(i).PNr(1)
                End If
            Next

            For i = 1 To Num


                '1‚Â‚Ì “_‚É•Ð“_‚ª•ڂ‚Ä‚¢‚½‚çچ‡¬
                If Das(i).Num > 1 Then
                    ' Shared groups are labelled with their pile numbers joined by commas, e.g.
                    ' "2,3", and left-padded to GridofHoroLen. Single piles use ValToStr at the
                    ' same width.
                    Moji = ""
                    For J = 1 To Das(i).Num
                        Moji = Moji & Das(i).PNr(J)
                        If J <> Das(i).Num Then Moji = Moji & ","
                    Next J
                    Wk = Len(Moji)
                    Cmb_gm010(0).Items.Add(("法線直角方向　杭" & Space(Math.Max(0, GridofHoroLen - Wk)) & Moji & "  列目"))

                Else
                    Cmb_gm010(0).Items.Add("法線直角方向　杭" & ValToStr(Das(i).PNr(1), "#0", GridofHoroLen) & "  " & "列目")
                End If
            Next

            ' The saved index is clamped to the new last item. The first item whose text equals
            ' that item is then chosen, so with duplicate texts the earliest wins.
            If Ret1 > Cmb_gm010(0).Items.Count() - 1 Then Ret1 = Cmb_gm010(0).Items.Count() - 1
            For i = 0 To Cmb_gm010(0).Items.Count - 1
                If Cmb_gm010(0).Items(i) = Cmb_gm010(0).Items(Ret1) Then Exit For
            Next
            If i < Cmb_gm010(0).Items.Count() Then
                Cmb_gm010(0).Text = Cmb_gm010(0).Items(i)
            Else
                Cmb_gm010(0).Text = Cmb_gm010(0).Items(0)
            End If

            ' Receives the number of perpendicular rows, which is the number of distinct Y
            ' positions.
            Blgdata.Num(1) = Cmb_gm010(0).Items.Count()
        End If

        '+++++++++++++++++ ‰”ŠÒ‚Ì‚ ‚––§•ÂŠÒ‚Ÿ‚Ý‚Ί‚‚«‚á‚ç +++++++++++++++++++++++

        '----- ğŒƒeƒuƒ‰ƒCƒY‘‚â‚·(DT:1-¨2-›) ----

        Num = 0

        ' Collects one entry per parallel row from index 1. A pair of adjacent piles at the same
        ' position is stored as its first pile number plus 1000.
        Dim AryKin() As Integer = {0, 0}

        If (Kui_P(0) > 0) Then
            ' Example: T_Pos 0,3,3,6,9 with T_Pos(6)=12 gives AryKin 1, 1002, 4, 5.
            For i = 1 To Kui_P(0)
                ' Compares each pile with the next, so T_Pos must have an element at Kui_P(0)+1.
                If T_Pos(i) <> T_Pos(i + 1) Then
                    Num = Num + 1
                    ReDim Preserve AryKin(Num)
                    AryKin(Num) = i
                Else
                    If i <> Kui_P(0) Then
                        Num = Num + 1
                        ReDim Preserve AryKin(Num)
                        AryKin(Num) = i + 1000
                        ' Skips the second pile of the pair; with the For step, the next pass
                        ' starts at i+2.
                        i = i + 1
                    Else
                        ' On the last pile there is no partner, so it stays a single row.
                        Num = Num + 1
                        ReDim Preserve AryKin(Num)
                        AryKin(Num) = i
                    End If
                End If
            Next

            ReDim Preserve HoHP(Num)
            ReDim Preserve zkHoHP(Kui_P(0))

            K = 1

            ' HoHP gets one entry per row with its first pile and pair flag. zkHoHP is filled in
            ' order through K, one slot per pile; for the example it holds 1,2,3,4,5.
            For i = 1 To Num
                If AryKin(i) > 1000 Then
                    HoHP(i).Num = AryKin(i) - 1000
                    HoHP(i).Jufuku = 1

                    zkHoHP(K).Num = HoHP(i).Num
                    K = K + 1
                    zkHoHP(K).Num = HoHP(i).Num + 1
                Else
                    HoHP(i).Num = AryKin(i)
                    HoHP(i).Jufuku = 0
                    zkHoHP(K).Num = HoHP(i).Num
                End If
                K = K + 1
            Next

            For i = 1 To Num
                '1‚Â‚Ì “_‚É•Ð“_‚ª•ڂ‚Ä‚¢‚½‚çچ‡¬
                If (AryKin(i) > 1000) Then
                    ' Decodes the pair back to its first pile and labels it "n,n+1".
                    AryKin(i) = AryKin(i) - 1000
                    Moji = AryKin(i) & ","
                    Moji = Moji & AryKin(i) + 1
                    Wk = Len(Moji)
                    Cmb_gm010(1).Items.Add("法線平行方向　杭" & Space(GridofHoroLen - Wk) & Moji & "  列目")
                Else
                    Cmb_gm010(1).Items.Add("法線平行方向　杭" & ValToStr(AryKin(i), "#0", GridofHoroLen) & "  " & "列目")
                End If
            Next

            ' Restores the parallel selection the same way; Blgdata.Num(0) then receives the
            ' parallel row count.
            If (Ret2 > Cmb_gm010(1).Items.Count() - 1) Then Ret2 = Cmb_gm010(1).Items.Count() - 1
            For i = 0 To Cmb_gm010(1).Items.Count - 1
                If Cmb_gm010(1).Items(i) = Cmb_gm010(1).Items(Ret2) Then Exit For
            Next
            If i < Cmb_gm010(1).Items.Count() Then
                Cmb_gm010(1).Text = Cmb_gm010(1).Items(i)
            Else
                Cmb_gm010(1).Text = Cmb_gm010(1).Items(0)
            End If

            Blgdata.Num(0) = Cmb_gm010(1).Items.Count()

        End If

        '+++++++++ ‰”ŠÒ‚Ì’·‚³‚Ì“üٌ‚æ‚Ý‚Ο” +++++++++++

        '----- ğŒƒeƒuƒ‰ƒCƒY‘‚â‚· ----
        '------------------------------

        If Kui_P(0) > 0 And Kui_P(1) > 0 Then

            Dim JufY As Integer

            JufT = 0
            JufY = 0

            ' These flags record whether any neighbouring T_Pos or Y_Pos values are equal; JufT
            ' and JufY count such neighbour pairs.
            Jufuku(0) = 0 '“_ڈd•¡ƒtƒ‰ƒO
            Jufuku(1) = 0 'ڈd•¡“_‚ ‚èƒtƒ‰ƒO

            ' ‰”ŠÒˆعڈÕŒ‚ڈd•¡QŒج
            For i = 1 To Kui_P(0) - 1
                If T_Pos(i) = T_Pos(i + 1) Then
                    Jufuku(0) = 1 '‰”ŠÒˆعڈÕŒ‚ڈd•¡ƒtƒ‰ƒOON
                    JufT = JufT + 1
                End If
            Next
            ' ‰”ŠÒˆعڈÕŒ‚ڈd•¡QŒج
            For i = 1 To Kui_P(1) - 1
                If Y_Pos(i) = Y_Pos(i + 1) Then
                    Jufuku(1) = 1 '‰”ŠÒˆعڈÕŒ‚ڈd•¡ƒtƒ‰ƒOON
                    JufY = JufY + 1
                End If
            Next

            ' Span count is the pile count minus one minus the neighbour duplicates, which is the
            ' number of gaps between rows. Example: 5 parallel piles with one equal pair give 3
            ' spans.
            If (Op_gm1(2).Checked) Then
                ReDim Preserve Blgdata.Horo(Kui_P(0) - 1)
                Blgdata.HNum = Kui_P(0) - 1 - JufT
            Else
                ReDim Preserve Blgdata.Horo(Kui_P(1) - 1)
                Blgdata.HNum = Kui_P(1) - 1 - JufY
            End If

            For i = 0 To Blgdata.HNum
                Blgdata.Horo(i).Init(1)
            Next

            If Op_gm1(2).Checked Then

                For i = 1 To Blgdata.HNum
                    ' Each span is the position difference between the first piles of consecutive
                    ' parallel rows; positions 0,3,6,9 give 3,3,3.
                    Blgdata.Horo(i).SL = T_Pos(HoHP(i + 1).Num) - T_Pos(HoHP(i).Num)
                Next

            ElseIf Op_gm1(3).Checked Then

                ' When neither option is checked, the spans are initialised but their lengths stay
                ' unset.
                For i = 1 To Blgdata.HNum
                    Blgdata.Horo(i).SL = Y_Pos(HoTP(i + 1).Num) - Y_Pos(HoTP(i).Num)
                Next

            End If

            ' Both calls run only after Horo has been resized and filled.
            Call Get_UkeDan_Dn_AB()
            Call Redim_KTDMN_Data_SSKT(0)

        End If

        '++++++++++++++++ ‰‰‚ÌŒ”‚ث“V‘Œ@‰”ŠÒ”Ô†‚ًچXڈV +++++++++++++++++++++++
        '----- ğŒƒeƒuƒ‰ƒCƒY‘‚â‚· ----
        '------------------------------

        If Kui_P(0) > 0 And Kui_P(1) > 0 Then
            ' Unlike the row combos, this list has one entry per pile, in the direction chosen by
            ' Op_gm70(1), and its first entry is selected.
            Cmb_gm0700.Items.Clear()
            CmbNum7 = 0

            If Op_gm70(1).Checked Then
                For i = 1 To Kui_P(1)
                    Cmb_gm0700.Items.Add("法線直角方向　杭" & ValToStr(i, "#0", 8) & "  " & "列目")
                Next i
            Else
                For i = 1 To Kui_P(0)
                    Cmb_gm0700.Items.Add("法線平行方向　杭" & ValToStr(i, "#0", 8) & "  " & "列目")
                Next i
            End If

            Cmb_gm0700.SelectedIndex = 0
        End If

        ' Counts parallel gaps: one fewer than the rows, plus one for each end whose outer
        ' position differs. Example: 4 rows with both ends differing give 3+1+1=5.
        Blgdata.GPow.yHH = Cmb_gm010(1).Items.Count() - 1
        If T_Pos(0) <> T_Pos(1) Then Blgdata.GPow.yHH = Blgdata.GPow.yHH + 1
        If T_Pos(Blgdata.Kihon.KuiCount(0)) <> T_Pos(Blgdata.Kihon.KuiCount(0) + 1) Then Blgdata.GPow.yHH = Blgdata.GPow.yHH + 1

        ' Same count for the perpendicular direction, using Y_Pos and KuiCount(1).
        Blgdata.GPow.yHT = Cmb_gm010(0).Items.Count() - 1
        If Y_Pos(0) <> Y_Pos(1) Then Blgdata.GPow.yHT = Blgdata.GPow.yHT + 1
        If Y_Pos(Blgdata.Kihon.KuiCount(1)) <> Y_Pos(Blgdata.Kihon.KuiCount(1) + 1) Then Blgdata.GPow.yHT = Blgdata.GPow.yHT + 1

        If Blgdata.GPow.yHH < 0 Then Blgdata.GPow.yHH = 0
        If Blgdata.GPow.yHT < 0 Then Blgdata.GPow.yHT = 0

        ' ReDim Preserve keeps existing values. Only entries still 0 from index 1 upward default
        ' to 1, and index 0 is left as it was.
        ReDim Preserve Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
        ReDim Preserve Blgdata.GPow.PYht(Blgdata.GPow.yHT)

        For i = 1 To Blgdata.GPow.yHH
            If Blgdata.GPow.PYhh(i) = 0 Then Blgdata.GPow.PYhh(i) = 1
        Next
        For i = 1 To Blgdata.GPow.yHT
            If Blgdata.GPow.PYht(i) = 0 Then Blgdata.GPow.PYht(i) = 1
        Next

        ' Jobuko uses the row counts themselves. Defaults cover indexes 0 to count-1, so the top
        ' slot added by the resize keeps its value.
        Blgdata.Jobuko.pHH = Cmb_gm010(1).Items.Count()
        Blgdata.Jobuko.pHT = Cmb_gm010(0).Items.Count()
        If Blgdata.Jobuko.pHH < 0 Then Blgdata.Jobuko.pHH = 0
        If Blgdata.Jobuko.pHT < 0 Then Blgdata.Jobuko.pHT = 0

        ReDim Preserve Blgdata.Jobuko.PJhh(Blgdata.Jobuko.pHH)
        ReDim Preserve Blgdata.Jobuko.PJht(Blgdata.Jobuko.pHT)

        For i = 0 To Blgdata.Jobuko.pHH - 1
            If Blgdata.Jobuko.PJhh(i) = 0 Then Blgdata.Jobuko.PJhh(i) = 1
        Next
        For i = 0 To Blgdata.Jobuko.pHT - 1
            If Blgdata.Jobuko.PJht(i) = 0 Then Blgdata.Jobuko.PJht(i) = 1
        Next
    End Sub

End Class
End Namespace
