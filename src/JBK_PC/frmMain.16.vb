' Event handlers for the main form's pile-data pages. Combo boxes pick a pile row or pile number.
' Step buttons move those combos. Copy buttons spread the displayed data across KuiData2. Text-box
' Leave handlers check and format numeric input. Each combo handler calls a grid-read routine
' while its stored number still names the old selection, parses the new number out of fixed
' characters of the combo text, reloads the grid, and records the text so the same entry is not
' handled twice. Shared handlers take their index from the digits after the sixth character of the
' sender's name, so the control names must keep that pattern.
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'テキストボックス
    'コンボボックス

    Private Sub Cmb_gm0400_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0400.SelectedIndexChanged
        '杭番号はコンボボックスNo.
        CmbNum4(0) = Cmb_gm0400.SelectedIndex
        ' Moji is scratch text reused by the other combo handlers, so its value only matters
        ' within this call.
        Moji = Cmb_gm0400.Text

        ' And binds before Or, so this reads (text differs from K_Moji(0) And K_Moji(0) is not
        ' blank) Or KuHNum(1) = 0, with every part evaluated; the last test forces a load while no
        ' pile count has been parsed yet.
        If Moji <> K_Moji(0) And K_Moji(0) <> "" Or KuHNum(1) = 0 Then
            ' Only when the stored number does not exceed Kui_P(0) is the grid read back and a new
            ' number parsed; otherwise the number resets to 1 without reading the grid.
            If Kui_P(0) >= KuHNum(1) Then
                'テキストボックスの読込み
                Call Get_Grid_KuiSun_Data(GridofKuiSun)

                '杭本数読込み
                Moji = Mid(Moji, 9, 4)                      '杭本数抜き出し
                ' Characters 9 to 12 of the combo text hold the number; for example "  12" in that
                ' span trims to "12" and is stored as 12.
                Moji = Trim(Moji)                           'ｽﾍﾟｰｽを除く
                ' Set only after the grid read above, so that read runs while KuHNum(1) still
                ' names the previous selection, and Set_Grid_KuiSun_Data runs with the new one.
                ' CInt raises an exception if the trimmed text is not numeric.
                KuHNum(1) = CInt(Moji)                      '杭本数格納
            Else
                KuHNum(1) = 1
            End If
            'テキスト表示項目設定
            Call Set_Grid_KuiSun_Data(GridofKuiSun)
            ' Recording the text makes a repeated event for the same entry skip the reload, unless
            ' KuHNum(1) is zero.
            K_Moji(0) = Cmb_gm0400.Text
        End If

    End Sub

    ''' <summary>
    ''' Four buttons only move Cmb_gm0400; the combo's own handler saves and reloads GridofKuiSun.
    ''' </summary>
    Private Sub Bt_gm0401_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0401.Click, Bt_gm0402.Click, Bt_gm0403.Click, Bt_gm0404.Click
        Dim idx As Integer
        ' Bt_gm0401 gives 401 - 401 = 0 (first) and Bt_gm0404 gives 3 (last). Bt_gm0400 is the
        ' copy button, not a step.
        idx = Val(Mid(sender.name, 7)) - 401
        Select Case idx
            Case 0  '最初
                CmbNum4(0) = 0                                '杭列最初
            Case 1  '前へ
                CmbNum4(0) = CmbNum4(0) - 1
                ' Stepping back from the first entry stays at 0 instead of reaching -1.
                If CmbNum4(0) <= 0 Then
                    CmbNum4(0) = 0
                End If
            Case 2  '次へ
                CmbNum4(0) = CmbNum4(0) + 1
                ' Stepping forward stops at the last index, Count - 1.
                If CmbNum4(0) >= Cmb_gm0400.Items.Count - 1 Then
                    CmbNum4(0) = Cmb_gm0400.Items.Count - 1
                End If
            Case 3  '最後
                ' With an empty list this is -1, which leaves the combo with no selection.
                CmbNum4(0) = Cmb_gm0400.Items.Count - 1       '杭列最後
        End Select
        ' Assigning a different SelectedIndex raises SelectedIndexChanged, which runs
        ' Cmb_gm0400_SelectedIndexChanged.
        Cmb_gm0400.SelectedIndex = CmbNum4(0)
    End Sub

    ''' <summary>
    ''' Writes the pile-shape values shown in GridofKuiSun into the Kui part of every pile, after
    ''' the user confirms.
    ''' </summary>
    Private Sub Bt_gm0400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0400.Click
        Dim i, j As Integer
        Dim ans As Integer
        Const IDX_CMB4 As Integer = 0
        Dim idx As Integer = IDX_CMB4

        Title = "データのコピー"
        ' Uses the same characters 9 to 12 as the combo handler to get the displayed pile count.
        K_Moji(idx) = Cmb_gm40(idx).Text                 '杭本数抜き出し
        K_Moji(idx) = Mid(K_Moji(idx), 9, 4)             '杭本数抜き出し
        K_Moji(idx) = Trim(K_Moji(idx))                  'ｽﾍﾟｰｽを除く
        ' Parsed before the prompt, so KuHNum(1) changes even when the user answers No.
        KuHNum(1) = CInt(K_Moji(idx))                    '杭本数格納

        Msg = "各法線平行にある杭の形状寸法を" & "現在表示している杭の形状寸法データでコピーします。" & vbCr & "よろしいですか？"
        ans = MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title)

        '「いいえ」が選択された時は、処理を中止する
        If ans <> vbYes Then
            Exit Sub
        End If
        '-------------------------------------------------------------
        If Kui_P(0) > 0 And Kui_P(1) > 0 Then
            ' KuiData2 is 1-based and the grid columns are 0-based, so pile i takes grid column i
            ' - 1. Each row j receives the same column values, so piles at the same position end
            ' up alike in all rows.
            For j = 1 To Kui_P(0)
                For i = 1 To Kui_P(1)
                    '杭工法
                    Select Case GridofKuiSun.Rows(0).Cells(i - 1).Value
                        ' Grid row 0 text "SKK400" maps to code 0 and any other text to 1; grid
                        ' row 7 is mapped the same way into kui(1).
                        Case "SKK400"
                            KuiData2(j).KRow(i).Kui.kui(0) = 0      'SKK400
                        Case Else
                            ' Val gives 0 for non-numeric cell text in the numeric grid rows 1 to
                            ' 6 instead of raising an error.
                            KuiData2(j).KRow(i).Kui.kui(0) = 1      '大口径PHC
                    End Select

                    '長さ
                    KuiData2(j).KRow(i).Kui.length = Val(GridofKuiSun.Rows(1).Cells(i - 1).Value)
                    '勾配
                    KuiData2(j).KRow(i).Kui.Keisya = Val(GridofKuiSun.Rows(2).Cells(i - 1).Value)
                    '傾斜の起点
                    KuiData2(j).KRow(i).Kui.Kuikei = Val(GridofKuiSun.Rows(3).Cells(i - 1).Value)
                    '上杭厚さ
                    KuiData2(j).KRow(i).Kui.Atsusa(0) = Val(GridofKuiSun.Rows(4).Cells(i - 1).Value)
                    '設置位置
                    KuiData2(j).KRow(i).Kui.HenkaPos = Val(GridofKuiSun.Rows(5).Cells(i - 1).Value)
                    '杭厚さ
                    KuiData2(j).KRow(i).Kui.Atsusa(1) = Val(GridofKuiSun.Rows(6).Cells(i - 1).Value)

                    '継手材質
                    Select Case GridofKuiSun.Rows(7).Cells(i - 1).Value
                        Case "SKK400"
                            KuiData2(j).KRow(i).Kui.kui(1) = 0      'SKK400
                        Case Else
                            KuiData2(j).KRow(i).Kui.kui(1) = 1      '大口径PHC
                    End Select
                    '中杭_長さ入力有無
                    Select Case GridofKuiSun.Rows(8).Cells(i - 1).Value
                        ' Row 8 showing the dash marker sets Ktlog to 0; any other text sets it to
                        ' 1.
                        Case "────"
                            KuiData2(j).KRow(i).Kui.Ktlog = 0       'なし
                        Case Else
                            KuiData2(j).KRow(i).Kui.Ktlog = 1
                    End Select
                Next i
            Next j
        End If 'Kui_P(0) > 0 Then
    End Sub
    ''' <summary>
    ''' Same save, parse and reload pattern as Cmb_gm0400, for GridofFsk and kuiNum(0).
    ''' </summary>
    Private Sub Cmb_gm0012_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0012.SelectedIndexChanged
        '杭番号はコンボボックスNo.(0=1)
        CmbNum1 = Cmb_gm0012.SelectedIndex
        Moji = Cmb_gm0012.Text  '杭No格納


        ' This condition has no blank check: it reloads whenever the text differs from F_Moji or
        ' kuiNum(0) is still zero.
        If Moji <> F_Moji Or kuiNum(0) = 0 Then

            ' The bound here is Kui_P(1), not Kui_P(0).
            If Kui_P(1) >= kuiNum(0) Then
                'テキストボックスの読込み
                Call Get_Grid_Fsk_Data(GridofFsk)

                '杭No読込み
                Moji = Mid(Moji, 3, 4)                      '杭No抜き出し
                ' This number sits in characters 3 to 6 of the combo text rather than 9 to 12.
                Moji = Trim(Moji)                           'ｽﾍﾟｰｽを除く
                kuiNum(0) = CInt(Moji)                      '杭No格納
            Else
                kuiNum(0) = 1
            End If
            'テキスト表示項目設定
            Call Set_Grid_Fsk_Data(GridofFsk)
            F_Moji = Cmb_gm0012.Text
        End If
    End Sub

    Private Sub Bt_gm0011_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0011.Click, Bt_gm0012.Click, Bt_gm0013.Click, Bt_gm0014.Click
        Dim idx As Integer
        ' "Bt_gm0011" gives Mid text "011", which is 11, so Bt_gm0011 to Bt_gm0014 give idx 0 to
        ' 3.
        idx = Val(Mid(sender.name, 7)) - 11
        Select Case idx
            Case 0  '最初
                CmbNum1 = 0                                   '杭番号最初
            Case 1  '前へ
                CmbNum1 = CmbNum1 - 1
                If CmbNum1 <= 0 Then
                    CmbNum1 = 0
                End If
            Case 2  '次へ
                CmbNum1 = CmbNum1 + 1
                If CmbNum1 >= Cmb_gm0012.Items.Count - 1 Then
                    CmbNum1 = Cmb_gm0012.Items.Count - 1
                End If
            Case 3  '最後
                CmbNum1 = Cmb_gm0012.Items.Count - 1      '杭番号最後
        End Select
        ' Setting the index runs Cmb_gm0012_SelectedIndexChanged, which does the grid save and
        ' reload.
        Cmb_gm0012.SelectedIndex = CmbNum1
    End Sub
    ''' <summary>
    ''' One handler for two combos, using SelectedIndexChanged on Cmb_gm0500 and
    ''' SelectedValueChanged on Cmb_gm0501; the name gives idx 0 or 1 into Cmb_gm50, CmbNum5 and
    ''' D_Moji.
    ''' </summary>
    Private Sub Cmb_gm0500_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0501.SelectedValueChanged, Cmb_gm0500.SelectedIndexChanged
        Dim idx As Integer = Val(Mid(sender.name, 7)) - 500
        CmbNum5(idx) = Cmb_gm50(idx).SelectedIndex
        Moji = Cmb_gm50(idx).Text

        ' Reloads when the text changed or either number is still zero. The two numbers together
        ' pick the pile shown in GridofDoso, as KuiData2(KuHNum(0)).KRow(kuiNum(3)) in
        ' Bt_gm0512_Click shows.
        If Moji <> D_Moji(idx) Or kuiNum(3) = 0 Or KuHNum(0) = 0 Then
            ' idx 1 updates the pile number kuiNum(3), bounded by Kui_P(1); idx 0 updates the
            ' count KuHNum(0), bounded by Kui_P(0).
            If idx = 1 Then
                ' The "= 0" test lets the first load through even when the bound check fails.
                If Kui_P(1) >= kuiNum(3) Or kuiNum(3) = 0 Then
                    'テキストボックスの読込み
                    Call Get_Grid_Doso_Data(GridofDoso)

                    '杭番号読込み
                    Moji = Mid(Moji, 9, 4)                      '杭番号抜き出し
                    Moji = Trim(Moji)                           'ｽﾍﾟｰｽを除く
                    kuiNum(3) = CInt(Moji)                      '杭番号格納
                Else
                    kuiNum(3) = 1
                End If
            Else
                ' As with idx 1, a zero KuHNum(0) always takes the read-and-parse path.
                If Kui_P(0) >= KuHNum(0) Or KuHNum(0) = 0 Then
                    '-------------------------------------------------------------------------------
                    'テキストボックスの読込み
                    Call Get_Grid_Doso_Data(GridofDoso)
                    '-------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------
                    '杭本数
                    Moji = Mid(Moji, 9, 4)                      '杭本数抜き出し
                    Moji = Trim(Moji)                           'ｽﾍﾟｰｽを除く
                    KuHNum(0) = CInt(Moji)                      '杭本数格納
                    '-------------------------------------------------------------------------------
                Else
                    KuHNum(0) = 1
                End If
            End If
            'テキスト表示項目設定
            Call Set_Grid_Doso_Data(GridofDoso)
            ' Only this combo's entry in D_Moji is recorded; the other combo's last text is kept.
            D_Moji(idx) = Cmb_gm50(idx).Text
        End If
    End Sub

    Private Sub Bt_gm0500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0500.Click, Bt_gm0501.Click, Bt_gm0502.Click, Bt_gm0503.Click, _
                                                                                                Bt_gm0504.Click, Bt_gm0505.Click, Bt_gm0506.Click, Bt_gm0507.Click
        ' Bt_gm0500..0503 step Cmb_gm0500 (ti 0) and Bt_gm0504..0507 step Cmb_gm0501 (ti 1). For
        ' example, Bt_gm0505 gives ai 5, combo 1, and 5 Mod 4 = 1 means step back one.
        Dim ai As Integer = Val(Mid(sender.name, 7)) - 500
        ' Integer division picks the combo (0 or 1) and the remainder below picks the action.
        Dim ti As Integer = ai \ 4
        Select Case ai Mod 4
            Case 0  '最初
                CmbNum5(ti) = 0
            Case 1  '前へ
                CmbNum5(ti) = CmbNum5(ti) - 1
                If CmbNum5(ti) <= 0 Then
                    CmbNum5(ti) = 0
                End If
            Case 2  '次へ
                CmbNum5(ti) = CmbNum5(ti) + 1
                If CmbNum5(ti) >= Cmb_gm50(ti).Items.Count - 1 Then
                    CmbNum5(ti) = Cmb_gm50(ti).Items.Count - 1
                End If
            Case 3  '最後
                CmbNum5(ti) = Cmb_gm50(ti).Items.Count - 1
        End Select
        ' The combo's own handler (Cmb_gm0500_SelectedIndexChanged) saves and reloads GridofDoso.
        Cmb_gm50(ti).SelectedIndex = CmbNum5(ti)
    End Sub
    ''' <summary>
    ''' Recomputes the base crossing for every pile, copies its height into Doso.Hyoko(1), then
    ''' refreshes the shown cell.
    ''' </summary>
    Private Sub Bt_gm0512_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0512.Click
        Dim j As Integer
        Dim i As Integer

        For j = 1 To Kui_P(0)
            For i = 1 To Kui_P(1)
                '線の位置決定
                Call CalculateKuiPos(j, i)
                ' In the slanted case CalculateKuiPos can leave Fsk.Y(8) unchanged, and then
                ' Hyoko(1) takes whatever Y(8) held before.
                KuiData2(j).KRow(i).Doso.Hyoko(1) = KuiData2(j).KRow(i).Fsk.Y(8)

                '最後に行の要素数を最低"1"にする
                If KuiData2(j).KRow(i).Doso.Np = 0 Then
                    ' Np is raised to at least 1 so the element whose Hyoko(1) was just set is
                    ' counted.
                    KuiData2(j).KRow(i).Doso.Np = 1
                End If
            Next i
        Next j
        ' Shows the value for the selected pile, row KuHNum(0) and pile kuiNum(3), in the first
        ' cell with three decimals; for example 125 shows as "125.000".
        GridofDoso.Rows(0).Cells(0).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Hyoko(1), "##0.000")
    End Sub
    ''' <summary>
    ''' Finds where pile n of row m meets the base line and stores that point in Fsk.X(8) and
    ''' Fsk.Y(8). The pile head is at X = Y_Pos(n), half-way between Jobu_Up and Jobu_Dw. The base
    ''' line is flat at F_stH up to KobaiPos(0), rises linearly to (F_stH + B_stH) / 2 at
    ''' KobaiPos(1), and is flat beyond that.
    ''' </summary>
    Private Sub CalculateKuiPos(ByVal m As Integer, ByVal n As Integer)
        Dim YMax#, YMin#, dX#, ang#
        Dim F_stH#, B_stH#
        Dim KobaiPos(1) As Double
        Dim PI As Double = Math.PI
        Dim hantei As Integer           ' 直線と曲線が交差するか


        '縦断図の天端高さ
        YMax = Blgdata.Kihon.Jobu_Up
        YMin = Blgdata.Kihon.Jobu_Dw
        '杭天端の起点の高さ
        F_stH = Blgdata.Kihon.F_Suishin
        '杭根入れ水平距離
        B_stH = Blgdata.Kihon.B_Suishin

        KobaiPos(0) = Blgdata.Kihon.KobaiPos(0)
        KobaiPos(1) = Blgdata.Kihon.KobaiPos(1)

        '傾斜面１cmあたりの水平長さ（mm）dX
        If KobaiPos(1) - KobaiPos(0) <> 0 Then
            ' Example: KobaiPos 1000 and 2000, F_stH 0 and B_stH 500 give 0.5 here.
            dX = (B_stH - F_stH) / (KobaiPos(1) - KobaiPos(0))
        Else
            ' Equal KobaiPos values give 0, and the branches below then fall back to flat heights.
            dX = 0.0#
        End If

        '傾斜面１mmあたりの水平長さ（mm）
        If dX <> 0.0# Then
            ' After inversion dX is the horizontal run per unit of height, 2 in the example; it
            ' stays 0 when B_stH equals F_stH.
            dX = 1 / dX
        End If

        '杭傾斜角
        ang = KuiData2(m).KRow(n).Kui.Keisya

        Dim a#, b#, c#, d# '交点計算用の定数
        Dim kui_x0#, kui_y0#
        '-------------------------------------------------------------------------------
        '直線　Y = a*X + b
        '曲線　n_Y = c*X + d
        a = Math.Tan(-ang * PI / 180)                 '杭の傾きのタンジェント算出

        'ROUND1スタート
        KuiData2(m).KRow(n).Fsk.X(0) = Y_Pos(n)
        ' The head starts at mid-height; the slanted case draws the pile line through this point.
        KuiData2(m).KRow(n).Fsk.Y(0) = (YMax + YMin) / 2

        ' This is an exact zero test. A vertical pile needs only the base height at its own X, so
        ' X(8) is not written in this branch.
        If ang = 0.0 Then       ' 杭傾斜がゼロの場合

            KuiData2(m).KRow(n).Fsk.X(0) = Y_Pos(n)
            ' 基礎下がり範囲の設置なし
            If KobaiPos(0) >= Y_Pos(n) Then
                ' At or left of the slope start the base is at F_stH.
                KuiData2(m).KRow(n).Fsk.Y(8) = F_stH

                ' 基礎下がり範囲の設置あり
            Else
                ' Between the two points the height rises linearly. With the example numbers and
                ' Y_Pos(n) = 1500: (500 / 2) / 2 + 0 = 125. At 2000 it reaches 250, which equals
                ' the (F_stH + B_stH) / 2 used past the slope end.
                If KobaiPos(1) <= Y_Pos(n) Then     ' 基礎勾配終点より後
                    KuiData2(m).KRow(n).Fsk.Y(8) = (F_stH + B_stH) / 2

                ElseIf dX <> 0 Then
                    ' 杭設置位置（高さ）の計算
                    KuiData2(m).KRow(n).Fsk.Y(8) = ((Y_Pos(n) - KobaiPos(0)) / dX) / 2 + F_stH

                Else
                    ' A zero dX inside the slope span falls back to F_stH.
                    KuiData2(m).KRow(n).Fsk.Y(8) = F_stH
                End If
            End If  ' KobaiPos(0) >= Y_Pos(n) Then
        Else        '================ 杭傾斜がゼロでない場合 BEGIN =================

            If dX <> 0.0# Then
                ' b is the base line's slope, 1 / (2 * 2) = 0.25 in the example. The c on the next
                ' line makes the line pass through (KobaiPos(0), F_stH): c = 0 - 1000 * 0.25 =
                ' -250, and X = 2000 gives 250. This is the same line as the vertical case.
                b = 1 / (2 * dX)
            Else
                b = 0.0#
            End If

            ' 基礎傾斜直線Y0 = b*X + c;
            ' 杭直線　n_Y = a*(X-kui_x0)+kui_y0
            ' a : 杭傾き(Tan(-ang))
            ' b : 基礎傾き(1/(2dX))
            ' ***  取り合う位置での座標が交点位置となる。  ***
            ' ***  平行な場合、交点位置はない。            ***

            c = F_stH - KobaiPos(0) * b
            ' a = Tan(-ang) is the horizontal shift per unit of height, so d = 1 / a is the pile
            ' line's dY/dX; ang = 0 has already been handled above.
            d = 1 / a
            kui_x0 = KuiData2(m).KRow(n).Fsk.X(0)
            ' This intercept makes Y = d * X + kui_y0 pass through the pile head (X(0), Y(0)).
            kui_y0 = KuiData2(m).KRow(n).Fsk.Y(0) - kui_x0 * d


            ' 直線と曲線が交差する座標を求める
            If dX <> 0.0# Then
                ' The search runs from the slope start to KobaiPos(0) + (B_stH - F_stH) * dX,
                ' which is KobaiPos(1) (1000 + 500 * 2 = 2000). A result of 1 is taken as a
                ' crossing at CalTool.NodeX/NodeY.
                hantei = CalTool.CalNode(b, c, d, kui_y0, KobaiPos(0), KobaiPos(0) + (B_stH - F_stH) * dX)
            Else
                ' With no slope width b is 0, so the base is flat at c, and the search range is
                ' fixed to -100 to 100.
                hantei = CalTool.CalNode(b, c, d, kui_y0, -100.0#, 100.0#)
            End If

            If hantei = 1 Then          ' 直線、曲線が交差した場合
                KuiData2(m).KRow(n).Fsk.X(8) = CalTool.NodeX
                KuiData2(m).KRow(n).Fsk.Y(8) = CalTool.NodeY

                ' 一番左の線上にある。（始点も既定点の左にあり）
            ElseIf (F_stH * a - (KuiData2(m).KRow(n).Fsk.Y(0) * a) + KuiData2(m).KRow(n).Fsk.X(0)) <= KobaiPos(0) Then
                ' Without a crossing, X(0) + a * (F_stH - Y(0)) is where the pile reaches height
                ' F_stH. If that point is at or left of KobaiPos(0), the pile meets the flat left
                ' part. For example, X(0) = 500, Y(0) = 3000, F_stH = 0 and a = -0.2 give 1100,
                ' which is past 1000, so this branch is not taken.
                KuiData2(m).KRow(n).Fsk.X(8) = (F_stH * a) - (KuiData2(m).KRow(n).Fsk.Y(0) * a) + KuiData2(m).KRow(n).Fsk.X(0)
                KuiData2(m).KRow(n).Fsk.Y(8) = F_stH

                ' 一番右の線上にある。（終点も既定点の右にあり）
            ElseIf ((B_stH + ((F_stH - B_stH) / 2)) * a - (KuiData2(m).KRow(n).Fsk.Y(0) * a) + KuiData2(m).KRow(n).Fsk.X(0)) _
                >= (KobaiPos(0) + (B_stH - F_stH) * dX) Then
                ' Same test at height (F_stH + B_stH) / 2 against the slope end: at or beyond it
                ' the pile meets the flat right part. If neither test holds, X(8) and Y(8) keep
                ' their earlier values.
                KuiData2(m).KRow(n).Fsk.X(8) = (B_stH + ((F_stH - B_stH) / 2)) * a _
                                    - (KuiData2(m).KRow(n).Fsk.Y(0) * a) + KuiData2(m).KRow(n).Fsk.X(0)
                KuiData2(m).KRow(n).Fsk.Y(8) = B_stH + ((F_stH - B_stH) / 2)

            End If
        End If  '================ 杭傾斜がゼロでない場合 END ===================

    End Sub
    Private Sub Bt_gm0510_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0510.Click
        ' Case 1 copies each pile of the selected row to the same position in every other row.
        Cpy_KuiDos_Data(1)
    End Sub

    Private Sub Bt_gm0511_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0511.Click
        ' Case 0 copies the selected pile to the other piles of its row.
        Cpy_KuiDos_Data(0)
    End Sub

    Private Sub Cpy_KuiDos_Data(ByVal Index As Integer)
        Dim i, j, k As Integer
        Dim ans As Integer
        Const IDX_CMB6 As Integer = 0
        Const IDX_CMB7 As Integer = 1
        '-------------------------------------------------------------
        For j = 0 To 1
            'コンボボックスから取得
            D_Moji(j) = Cmb_gm50(j).Text
            ' Both combos use characters 9 to 12; Cmb_gm50(0) gives the row and Cmb_gm50(1) gives
            ' the pile.
            D_Moji(j) = Mid(D_Moji(j), 9, 4)              '杭番号抜き出し
            D_Moji(j) = Trim(D_Moji(j))                   'ｽﾍﾟｰｽを除く
        Next j
        ' Both numbers are set before the prompt, so they change even when the user answers No.
        KuHNum(0) = CInt(D_Moji(IDX_CMB6))                  '杭本数格納
        kuiNum(3) = CInt(D_Moji(IDX_CMB7))                  '杭番号格納

        Select Case Index
            Case 0
                ans = MsgBox("法線直角方向の杭の土層データを" & "現在表示している土層データでコピーします。" & vbCr & "よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認")
                '「いいえ」が選択された時は、処理を中止する
                If ans <> vbYes Then
                    Exit Sub
                End If

                'テキストボックスの読込み
                Call Get_Grid_Doso_Data(GridofDoso)

                ' The within-row copy needs at least two piles and a source with at least one
                ' element.
                If Kui_P(1) > 1 Then
                    If KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np > 0 Then
                        For i = 1 To Kui_P(1)
                            ' The source pile itself is skipped.
                            If i <> kuiNum(3) Then
                                KuiData2(KuHNum(0)).KRow(i).Doso.Np = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np
                                ' j is reused here; the combo loop above has finished with it.
                                For j = 1 To KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np
                                    ' Hyoko(1) is not copied, so each target keeps its own first
                                    ' value, which Bt_gm0512_Click computes per pile. Later
                                    ' elements and all other per-element values come from the
                                    ' source.
                                    If j <> 1 Then
                                        KuiData2(KuHNum(0)).KRow(i).Doso.Hyoko(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Hyoko(j)
                                    End If
                                    KuiData2(KuHNum(0)).KRow(i).Doso.C0(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.C0(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.kz(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.kz(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.CKjun(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.CKjun(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.khCal(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.khCal(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.N0(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.N0(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.KH(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.KH(j)
                                    KuiData2(KuHNum(0)).KRow(i).Doso.E0(j) = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.E0(j)
                                Next j
                            End If
                        Next i
                    End If
                End If
            Case 1
                ans = MsgBox("法線平行方向の杭の列毎の土層データを" & "現在表示している杭の列毎の土層データでコピーします。" & vbCr & "よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認")
                '「いいえ」が選択された時は、処理を中止する
                If ans <> vbYes Then
                    Exit Sub
                End If

                'テキストボックスの読込み
                Call Get_Grid_Doso_Data(GridofDoso)

                ' The row-to-row copy needs at least two rows.
                If Kui_P(0) > 1 And Kui_P(1) >= 1 Then
                    For j = 1 To Kui_P(0)
                        ' Unlike case 0, k starts at 1 and Hyoko(1) is copied as well, so target
                        ' rows also take the source row's first values.
                        If j <> KuHNum(0) Then
                            For i = 1 To Kui_P(1)
                                KuiData2(j).KRow(i).Doso.Np = KuiData2(KuHNum(0)).KRow(i).Doso.Np
                                For k = 1 To KuiData2(KuHNum(0)).KRow(i).Doso.Np
                                    KuiData2(j).KRow(i).Doso.Hyoko(k) = KuiData2(KuHNum(0)).KRow(i).Doso.Hyoko(k)
                                    KuiData2(j).KRow(i).Doso.C0(k) = KuiData2(KuHNum(0)).KRow(i).Doso.C0(k)
                                    KuiData2(j).KRow(i).Doso.kz(k) = KuiData2(KuHNum(0)).KRow(i).Doso.kz(k)
                                    KuiData2(j).KRow(i).Doso.CKjun(k) = KuiData2(KuHNum(0)).KRow(i).Doso.CKjun(k)
                                    KuiData2(j).KRow(i).Doso.khCal(k) = KuiData2(KuHNum(0)).KRow(i).Doso.khCal(k)
                                    KuiData2(j).KRow(i).Doso.N0(k) = KuiData2(KuHNum(0)).KRow(i).Doso.N0(k)
                                    KuiData2(j).KRow(i).Doso.KH(k) = KuiData2(KuHNum(0)).KRow(i).Doso.KH(k)
                                    KuiData2(j).KRow(i).Doso.E0(k) = KuiData2(KuHNum(0)).KRow(i).Doso.E0(k)
                                Next k
                            Next i
                        End If
                    Next j
                End If
        End Select

    End Sub

    Private Sub Txt_gm0100_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0107.Leave, Txt_gm0106.Leave, Txt_gm0105.Leave, Txt_gm0104.Leave, Txt_gm0103.Leave, Txt_gm0102.Leave, Txt_gm0101.Leave, Txt_gm0100.Leave, Txt_gm0117.Leave, Txt_gm0116.Leave, Txt_gm0115.Leave, Txt_gm0114.Leave, Txt_gm0113.Leave, Txt_gm0112.Leave, Txt_gm0111.Leave, Txt_gm0110.Leave, Txt_gm0109.Leave, Txt_gm0108.Leave, Txt_gm0120.Leave, Txt_gm0119.Leave, Txt_gm0122.Leave, Txt_gm0121.Leave, Txt_gm0118.Leave

        Dim idx As Integer
        ' Names Txt_gm0100 to Txt_gm0122 give idx 0 to 22 into Txt_gm10. CInt raises an exception
        ' if the name suffix is not numeric.
        idx = CInt(Mid(sender.name, 7)) - 100

        ' Non-numeric or negative text is replaced by "0" with a warning; Or evaluates both parts,
        ' and Val of non-numeric text is 0.
        If Not IsNumeric(Txt_gm10(idx).Text) Or Val(Txt_gm10(idx).Text) < 0 Then
            Txt_gm10(idx).Text = "0"
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
        End If

        Select Case idx
            ' Whole numbers for boxes 8 to 17, one decimal for 7, 21 and 22, and three decimals
            ' for the rest; for example "12.3456" in box 0 becomes "12.346".
            Case 8, 9, 10, 11, 12, 13, 14, 15, 16, 17
                Txt_gm10(idx).Text = Format(Val(Txt_gm10(idx).Text), "#0")
            Case 7, 21, 22
                Txt_gm10(idx).Text = Format(Val(Txt_gm10(idx).Text), "#0.0")
            Case 0, 1, 2, 3, 4, 5, 6, 18, 19, 20
                Txt_gm10(idx).Text = Format(Val(Txt_gm10(idx).Text), "#0.000")
        End Select


        Select Case idx
            Case 1 To 6
                ' Boxes 1 to 6 are the inputs Chk_Ukehari_Length reads, so any edit to them
                ' refreshes the total.
                Call Chk_Ukehari_Length()
            Case 20
                ' A zero in box 20 disables Gpb_gm222 and Gpb_gm223; any other value enables them.
                If Val(Txt_gm10(idx).Text) = 0 Then
                    Gpb_gm222.Enabled = False
                    Gpb_gm223.Enabled = False
                Else
                    Gpb_gm222.Enabled = True
                    Gpb_gm223.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Adds up the member lengths from boxes 1 to 4 into box 24 and colours it by whether it
    ''' matches box 23.
    ''' </summary>
    Private Sub Chk_Ukehari_Length()
        Dim Total As Double
        Dim idx1 As Integer
        Dim KNum As Integer
        Dim kLng(6) As Double

        Const IDX_HABA As Integer = 1
        Const IDX_LENG As Integer = 2
        Const IDX_TENS As Integer = 3
        Const IDX_ZURE As Integer = 4
        Const IDX_UKE As Integer = 6

        Total = 0
        ' Boxes 1 to 6 are read into kLng, but the total uses only indices 1 to 4.
        For idx1 = IDX_HABA To IDX_UKE
            kLng(idx1) = Val(Txt_gm10(idx1).Text)
        Next idx1

        ' UkehariPos = 0 takes the count from Num(1); any other value takes it from Num(0).
        ' Box 23 shows the 受梁長 the total must match, the deck extent Data_Check takes.
        If Blgdata.Kihon.UkehariPos = 0 Then
            KNum = Blgdata.Num(1)
            Txt_gm10(23).Text = Format(Blgdata.Kihon.B_Width, "#0.000")
        Else
            KNum = Blgdata.Num(0)
            Txt_gm10(23).Text = Format(Blgdata.Kihon.B_Length, "#0.000")
        End If

        ' Example: KNum 3, HABA 1, LENG 2, TENS 0.5 and ZURE 0.2 give 2 + 8 + 1 + 0.2 = 11.2. A
        ' KNum of 1 makes the ZURE term negative.
        Total = kLng(IDX_HABA) * 2 + (KNum - 1) * kLng(IDX_LENG) * 2 + (KNum - 1) * kLng(IDX_TENS) + (KNum - 2) * kLng(IDX_ZURE)

        Txt_gm10(24).Text = Format(Total, "#0.000")

        ' The boxes are compared as formatted text, so values equal to three decimals count as a
        ' match (blue) and others do not (red).
        If Txt_gm10(23).Text = Txt_gm10(24).Text Then
            Txt_gm10(24).ForeColor = Color.Blue
        Else
            Txt_gm10(24).ForeColor = Color.Red
        End If
    End Sub

    Private Sub Op_gm0103_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0106.CheckedChanged, Op_gm0105.CheckedChanged, Op_gm0104.CheckedChanged, Op_gm0103.CheckedChanged
        Dim idx As Integer
        'menu=8
        idx = Val(Mid(CType(sender, Object).name, 7)) - 103
        ' Integer division pairs the buttons: Op_gm0103 and Op_gm0104 give cNum 0, and Op_gm0105
        ' and Op_gm0106 give 1. CheckedChanged fires for the button being cleared as well as the
        ' one being set.
        cNum = idx \ 2
        Call DrawTifuku(-1, cNum, Pic_bm(8), Pic_gm(8))
    End Sub

    Private Sub Gpb_gm220_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gpb_gm221.MouseEnter, Gpb_gm223.MouseEnter, Gpb_gm220.MouseEnter, Gpb_gm222.MouseEnter
        Dim i As Integer

        'menu=8
        i = Val(Mid(CType(sender, Object).name, 7)) - 220

        ' Gpb_gm220 and Gpb_gm222 give cNum 0, and Gpb_gm221 and Gpb_gm223 give 1.
        cNum = i Mod 2
        Call DrawTifuku(-1, cNum, Pic_bm(8), Pic_gm(8))
    End Sub

    Private Sub Txt_gm0200_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0204.Leave, Txt_gm0203.Leave, Txt_gm0202.Leave, Txt_gm0201.Leave, Txt_gm0205.Leave, Txt_gm0200.Leave, Txt_gm0227.Leave, Txt_gm0226.Leave, Txt_gm0225.Leave, Txt_gm0224.Leave, Txt_gm0211.Leave, Txt_gm0210.Leave, Txt_gm0209.Leave, Txt_gm0208.Leave, Txt_gm0207.Leave, Txt_gm0206.Leave, Txt_gm0258.Leave, Txt_gm0222.Leave, Txt_gm0223.Leave, Txt_gm0221.Leave, Txt_gm0220.Leave, Txt_gm0219.Leave, Txt_gm0218.Leave, Txt_gm0217.Leave, Txt_gm0216.Leave, Txt_gm0215.Leave, Txt_gm0214.Leave, Txt_gm0213.Leave, Txt_gm0212.Leave, Txt_gm0243.Leave, Txt_gm0242.Leave, Txt_gm0247.Leave, Txt_gm0246.Leave, Txt_gm0245.Leave, Txt_gm0244.Leave, Txt_gm0257.Leave, Txt_gm0256.Leave, Txt_gm0240.Leave, Txt_gm0238.Leave, Txt_gm0239.Leave, Txt_gm0237.Leave, Txt_gm0235.Leave, Txt_gm0233.Leave, Txt_gm0231.Leave, Txt_gm0229.Leave, Txt_gm0236.Leave, Txt_gm0234.Leave, Txt_gm0232.Leave, Txt_gm0230.Leave, Txt_gm0228.Leave, Txt_gm0241.Leave, Txt_gm0255.Leave, Txt_gm0253.Leave, Txt_gm0251.Leave, Txt_gm0249.Leave, Txt_gm0250.Leave, Txt_gm0254.Leave, Txt_gm0252.Leave, Txt_gm0248.Leave, Txt_gm0259.Leave, Txt_gm0261.Leave, Txt_gm0262.Leave, Txt_gm0260.Leave
        Dim idx As Integer

        ' The text is selected on leaving, so returning to the box lets the user overwrite it.
        CType(sender, Object).SelectAll()


        ' Names Txt_gm0200 to Txt_gm0262 give idx 0 to 62 into Txt_gm20.
        idx = CInt(Mid(sender.name, 7)) - 200

        If Not IsNumeric(Txt_gm20(idx).Text) Then
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
            Txt_gm20(idx).Text = "0"
        End If

        Select Case idx
            ' Box 40 is left out of the negative check, so it may keep a negative value.
            Case 0 To 39, 41 To 62
                If Val(Txt_gm20(idx).Text) < 0 Then
                    MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
                    Txt_gm20(idx).Text = "0"
                End If
        End Select

        Select Case idx
            ' Formatting is chosen per box; for example 0.1234567 in box 54 becomes "0.12346", and
            ' box 0 shows whole numbers.
            Case 0, 6 To 11, 24 To 29, 40, 41, 47, 59, 60
                Txt_gm20(idx).Text = Format(Val(Txt_gm20(idx).Text), "##0")
            Case 1, 2, 30 To 35, 52, 53, 56
                Txt_gm20(idx).Text = Format(Val(Txt_gm20(idx).Text), "##0.0")
            Case 36 To 39, 61, 62
                Txt_gm20(idx).Text = Format(Val(Txt_gm20(idx).Text), "##0.00")
            Case 3 To 5, 12 To 23, 42 To 46, 48 To 51, 58
                Txt_gm20(idx).Text = Format(Val(Txt_gm20(idx).Text), "##0.000")
            Case 54, 55, 57
                Txt_gm20(idx).Text = Format(Val(Txt_gm20(idx).Text), "##0.00000")
        End Select

    End Sub

    Private Sub Txt_gm0600_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_gm0603.Leave, Txt_gm0602.Leave, Txt_gm0601.Leave, Txt_gm0600.Leave, Txt_gm0610.Leave, Txt_gm0609.Leave, Txt_gm0608.Leave, Txt_gm0607.Leave, Txt_gm0606.Leave, Txt_gm0605.Leave, Txt_gm0604.Leave
        ' TextBox
        Dim idx As Integer
        Const IDX_D2 As Integer = 2

        CType(sender, Object).SelectAll()

        ' Names Txt_gm0600 to Txt_gm0610 give idx 0 to 10. Boxes 7 to 10 match no case below, so
        ' leaving them only runs SelectAll. This handler has no negative check.
        idx = CInt(Mid(sender.name, 7)) - 600
        Select Case idx
            Case IDX_D2 ' D2を小数第１位までにする
                If Not IsNumeric(Txt_gm60(idx).Text) Then
                    MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
                    Txt_gm60(idx).Text = "0"
                End If
                Txt_gm60(idx).Text = Format(Val(Txt_gm60(idx).Text), "##0.0")

            ' Non-numeric text becomes "0" with a warning, then three decimals are shown.
            Case 0, 1, 3, 4, 5, 6
                If Not IsNumeric(Txt_gm60(idx).Text) Then
                    MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
                    Txt_gm60(idx).Text = "0"
                End If
                Txt_gm60(idx).Text = Format(Val(Txt_gm60(idx).Text), "##0.000")


        End Select

    End Sub
End Class
End Namespace
