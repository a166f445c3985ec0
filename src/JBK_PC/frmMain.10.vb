' Moves data between the shared Blgdata model and this form's controls, and switches which of the
' eleven tab pages is shown. The Set_ methods fill grids and combo boxes from Blgdata, and the
' matching Get_ methods write the edited values back using the same row and cell layout.
' Blgdata.Kihon.S_Hoko picks one of two parallel data sets throughout: with 0 it uses DHT, HoT,
' PJht, pHT, Num(1) and KuiCount(1), otherwise DHH, HoH, PJhh, pHH, Num(0) and KuiCount(0). When a
' tool button is pressed, ChkPCJData first checks and saves the tab recorded in SelPtnB.
' Set_Tool_Bt_Click then shows and loads the new tab and stores its index in SelPtnB for the next
' switch.
Option Explicit On 

Imports System.Math
Imports Microsoft.VisualBasic

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '　各１２項目のツールメニューのツールボタン，ツールバーポタン，画画面tabControl(i)の関連付け

    Private Sub Get_TKList_Data(ByVal Lst As CheckedListBox)
        ' Indx advances on every list item, matched or not, so item i is always compared with TK(i
        ' + 1). An item whose text differs from that name leaves sww unchanged. Items beyond TKNum
        ' are ignored: with 3 items and TKNum = 2, the third item is never read.
        Dim Indx As Integer = 1
        For i As Integer = 0 To Lst.Items.Count - 1
            If (Indx > Blgdata.TKNum) Then Exit For
            If Lst.Items(i) = Blgdata.TK(Indx).Name Then
                If (Lst.GetItemChecked(i) = True) Then
                    Blgdata.TK(Indx).sww = 1
                Else
                    Blgdata.TK(Indx).sww = 0
                End If
            End If
            Indx += 1
        Next i
    End Sub

    Private Sub Set_Grid_DMN_Data(ByVal Hnt As Integer, ByVal Grid As AEC_GRID)
        Dim i, Ds_Height, Ds_Width, j, k As Integer
        '線形のグリッドの大きさの設定
        Grid.RowCount = 20
        ' The grid keeps at least 20 rows and grows only when the pile count exceeds 10. Each pile
        ' takes two rows, plus two more: KuiCount 12 gives 12 * 2 + 2 = 26 rows.
        If Blgdata.Kihon.S_Hoko = 0 Then
            If (Blgdata.Kihon.KuiCount(1) > 10) Then
                Grid.RowCount = Blgdata.Kihon.KuiCount(1) * 2 + 2
            End If
        Else
            If (Blgdata.Kihon.KuiCount(0) > 10) Then
                Grid.RowCount = Blgdata.Kihon.KuiCount(0) * 2 + 2
            End If
        End If

        For k = 0 To Grid.ColumnCount - 1
            '幅の設定
            Grid.Columns(k).Width = 62
            Grid.Columns(k).DefaultCellStyle.Alignment = _
            DataGridViewContentAlignment.MiddleCenter
            Grid.Set_KetaMoji(k, "#0.000", True)
        Next k
        ' The height covers the header plus only the first 20 rows (20 * 15 = 300 pixels). Those
        ' rows always exist because RowCount was set to at least 20 above.
        Ds_Height = Grid.ColumnHeadersHeight
        For i = 0 To Grid.RowCount - 1
            Grid.Rows(i).Height = 15
        Next i
        For i = 0 To 19
            Ds_Height = Ds_Height + Grid.Rows(i).Height
        Next i
        Ds_Width = Grid.RowHeadersWidth
        For k = 0 To Grid.ColumnCount - 1
            Ds_Width = Ds_Width + Grid.Columns(k).Width
        Next k
        ' When there are more rows than the 20 that fit in the computed height, 18 extra pixels of
        ' width are added.
        If Grid.RowCount > 20 Then
            Ds_Width = Ds_Width + 18
        End If
        Grid.Width = Ds_Width + 2
        Grid.Height = Ds_Height + 2
        '杭配置の値をコピー
        Dim End_Row As Integer
        Call Redim_KTDMN_Data_SSKT(0)
        ' Hnt = 0 shows one section per Num entry, while any other Hnt shows one fewer. With Num =
        ' 5, Hnt 0 fills rows 0 to 9 and Hnt 1 fills rows 0 to 7. Get_Grid_DMN_Data uses the same
        ' rule, so both read and write the same rows.
        If Hnt = 0 Then
            If Blgdata.Kihon.S_Hoko = 0 Then
                End_Row = Blgdata.Num(1)
            Else
                End_Row = Blgdata.Num(0)
            End If
        Else
            If Blgdata.Kihon.S_Hoko = 0 Then
                End_Row = Blgdata.Num(1) - 1
            Else
                End_Row = Blgdata.Num(0) - 1
            End If
        End If
        ' Section i uses row 2(i-1) for the "+" side (j = 0) and the next row for the "-" side (j
        ' = 1). Column 2k holds M(k, j) and column 2k + 1 holds S(k, j) for k = 0 to 3, eight
        ' columns in all. For example, i = 3, j = 1, k = 2 writes row 5, cells 4 and 5.
        For i = 1 To End_Row
            Grid.Rows(2 * (i - 1) + 0).HeaderCell.Value = CStr(i) & "+"
            Grid.Rows(2 * (i - 1) + 1).HeaderCell.Value = CStr(i) & "-"
            If Blgdata.Kihon.S_Hoko = 0 Then
                For j = 0 To 1
                    For k = 0 To 3
                        Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 0).Value = _
                            Format((Blgdata.DHT(Blgdata.Kihon.HoT).KPHK(Hnt).Dmn(i).M(k, j)), "##0.000")
                        Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 1).Value = _
                            Format((Blgdata.DHT(Blgdata.Kihon.HoT).KPHK(Hnt).Dmn(i).S(k, j)), "##0.000")
                    Next k
                Next j
            Else
                For j = 0 To 1
                    For k = 0 To 3
                        Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 0).Value = _
                            Format((Blgdata.DHH(Blgdata.Kihon.HoH).KPHK(Hnt).Dmn(i).M(k, j)), "##0.000")
                        Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 1).Value = _
                            Format((Blgdata.DHH(Blgdata.Kihon.HoH).KPHK(Hnt).Dmn(i).S(k, j)), "##0.000")
                    Next k
                Next j
            End If
        Next i
        ' Rows after the last section are blanked so that values left from an earlier fill with
        ' more sections do not remain. For example, End_Row 4 clears rows 8 to 19.
        For i = 2 * End_Row To Grid.RowCount - 1
            Grid.Rows(i).HeaderCell.Value = ""
            For j = 0 To Grid.ColumnCount - 1
                Grid.Rows(i).Cells(j).Value = ""
            Next j
        Next i
        ' Making the top-left cell current and then removing its selection leaves the grid with no
        ' highlighted row or cell.
        If Grid.Rows.Count > 0 And Grid.Columns.Count > 0 Then
            Grid.CurrentCell = Grid(0, 0)
            Grid.CurrentRow.Selected = False
            Grid.CurrentCell.Selected = False
        End If
    End Sub

    Private Sub Get_Grid_DMN_Data(ByVal Hnt As Integer, ByVal Grid As AEC_GRID)
        '杭配置の値をコピー
        Dim End_Row As Integer
        ' EndEdit commits a cell still being edited, so its typed value is read below rather than
        ' the value before editing.
        Grid.EndEdit()
        If Hnt = 0 Then
            If Blgdata.Kihon.S_Hoko = 0 Then
                End_Row = Blgdata.Num(1)
            Else
                End_Row = Blgdata.Num(0)
            End If
        Else
            If Blgdata.Kihon.S_Hoko = 0 Then
                End_Row = Blgdata.Num(1) - 1
            Else
                End_Row = Blgdata.Num(0) - 1
            End If
        End If
        ' Val turns the cell text into a number, giving 0 for empty or non-numeric text. Rows
        ' blanked by Set_Grid_DMN_Data lie past End_Row and are never read back.
        For i As Integer = 1 To End_Row
            If Blgdata.Kihon.S_Hoko = 0 Then
                For j As Integer = 0 To 1
                    For k As Integer = 0 To 3
                        Blgdata.DHT(Blgdata.Kihon.HoT).KPHK(Hnt).Dmn(i).M(k, j) = _
                            Val(Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 0).Value)
                        Blgdata.DHT(Blgdata.Kihon.HoT).KPHK(Hnt).Dmn(i).S(k, j) = _
                            Val(Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 1).Value)
                    Next k
                Next j
            Else
                For j As Integer = 0 To 1
                    For k As Integer = 0 To 3
                        Blgdata.DHH(Blgdata.Kihon.HoH).KPHK(Hnt).Dmn(i).M(k, j) = _
                            Val(Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 0).Value)
                        Blgdata.DHH(Blgdata.Kihon.HoH).KPHK(Hnt).Dmn(i).S(k, j) = _
                            Val(Grid.Rows(2 * (i - 1) + j).Cells(2 * k + 1).Value)
                    Next k
                Next j
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Row i shows the mode of entry i of PJht or PJhh. Code 1 is shown as the pile member label
    ''' and code 2 as the spring label.
    ''' </summary>
    Private Sub Set_Grid_PileMode_Data(ByVal Grid As AEC_GRID)
        If Blgdata.Kihon.S_Hoko = 0 Then
            '線形のグリッドの大きさの設定
            Grid.RowCount = Blgdata.Jobuko.pHT
        Else
            Grid.RowCount = Blgdata.Jobuko.pHH
        End If
        Grid.RowHeadersWidth = 40
        Grid.Columns(0).Width = 100
        For i As Integer = 0 To Grid.RowCount - 1
            Grid.Rows(i).Height = 19
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
            If Blgdata.Kihon.S_Hoko = 0 Then
                ' A mode of 0 is written back to Blgdata as 1, so unset entries default to the
                ' pile member. Codes other than 1 and 2 leave the cell text as it was.
                If Blgdata.Jobuko.PJht(i) = 0 Then Blgdata.Jobuko.PJht(i) = 1
                If Blgdata.Jobuko.PJht(i) = 1 Then
                    Grid.Rows(i).Cells(0).Value = "杭部材"
                ElseIf Blgdata.Jobuko.PJht(i) = 2 Then
                    Grid.Rows(i).Cells(0).Value = "バネ(水平ローラー)"
                End If
            Else
                If Blgdata.Jobuko.PJhh(i) = 0 Then Blgdata.Jobuko.PJhh(i) = 1
                If Blgdata.Jobuko.PJhh(i) = 1 Then
                    Grid.Rows(i).Cells(0).Value = "杭部材"
                ElseIf Blgdata.Jobuko.PJhh(i) = 2 Then
                    Grid.Rows(i).Cells(0).Value = "バネ(水平ローラー)"
                End If
            End If
        Next i
        ' The height is fixed at 192 pixels. Only the width depends on the rows: 18 pixels are
        ' added once there are more than 12 rows.
        Dim Ds_Height As Integer = 2
        Ds_Height = Ds_Height + 190
        Dim Ds_Width As Integer = 2
        If Grid.RowCount <= 12 Then
            Ds_Width = Ds_Width + Grid.RowHeadersWidth + Grid.Columns(0).Width
        Else
            Ds_Width = Ds_Width + Grid.RowHeadersWidth + Grid.Columns(0).Width + 18
        End If
        Grid.Width = Ds_Width
        Grid.Height = Ds_Height
    End Sub

    Private Sub Get_Grid_PileMode_Data(ByVal Grid As AEC_GRID)
        Grid.EndEdit()
        ' The mode is restored by matching each row's text against the two labels
        ' Set_Grid_PileMode_Data writes. Row i goes back to entry i, and a row with any other text
        ' leaves its entry unchanged.
        For i As Integer = 0 To Grid.Rows.Count - 1
            If Grid.Rows(i).Cells(0).Value = "杭部材" Then
                If Blgdata.Kihon.S_Hoko = 0 Then
                    Blgdata.Jobuko.PJht(i) = 1
                Else
                    Blgdata.Jobuko.PJhh(i) = 1
                End If
            ElseIf Grid.Rows(i).Cells(0).Value = "バネ(水平ローラー)" Then
                If Blgdata.Kihon.S_Hoko = 0 Then
                    Blgdata.Jobuko.PJht(i) = 2
                Else
                    Blgdata.Jobuko.PJhh(i) = 2
                End If
            End If
        Next i
    End Sub

    Private Sub Set_Cmb_gm1()
        Dim i As Integer
        Cmb_gm0012.DropDownStyle = ComboBoxStyle.DropDownList
        Cmb_gm0012.Items.Clear()
        ' Reading Items.Item(0) requires Kui_P(1) to be at least 1.
        For i = 1 To Kui_P(1)
            Cmb_gm0012.Items.Add(" 杭" & ValToStr(i, "#0", 4) & "列目")
        Next i
        Cmb_gm0012.Text = Cmb_gm0012.Items.Item(0)
    End Sub

    Private Sub Set_Cmb_gm3()
        Dim i As Integer
        Cmb_gm0300.Items.Clear()
        For i = 1 To 6
            Cmb_gm0300.Items.Add("断面" & CStr(i))
        Next i
        Cmb_gm0300.Text = Cmb_gm0300.Items.Item(0)
    End Sub

    Private Sub Set_Cmb_gm4()
        Dim i, j As Integer
        ' The loop runs only for i = 0, so only Cmb_gm40(0) is filled. K_Moji(0) keeps its initial
        ' selection text.
        Call Set_Grid_KuiSun(GridofKuiSun)
        For i = 0 To 0
            Cmb_gm40(i).Items.Clear()
            For j = 1 To Kui_P(i)
                If (i = 0) Then
                    Cmb_gm40(i).Items.Add("法線平行方向 杭" & ValToStr(j, "#0", 4) & "列目")
                End If
            Next j
            Cmb_gm40(i).SelectedIndex = 0
            K_Moji(i) = Cmb_gm40(i).Text
        Next
    End Sub

    Private Sub Set_Cmb_gm5()
        Dim i, j As Integer
        ' Combo 0 lists pile rows for the parallel direction (Kui_P(0)) and combo 1 for the
        ' perpendicular direction (Kui_P(1)). K_Moji(i) stores each initial selection, and
        ' SelectedIndex = 0 requires at least one row.
        For i = 0 To 1
            Cmb_gm50(i).Items.Clear()
            For j = 1 To Kui_P(i)
                If (i = 0) Then
                    Cmb_gm50(i).Items.Add("法線平行方向 杭" & ValToStr(j, "#0", 4) & "列目")
                Else
                    Cmb_gm50(i).Items.Add("法線直角方向 杭" & ValToStr(j, "#0", 4) & "列目")
                End If
            Next j
            Cmb_gm50(i).SelectedIndex = 0
            K_Moji(i) = Cmb_gm50(i).Text
        Next
    End Sub

    Private Sub Set_Cmb_gm12_HTK()
        Dim i As Integer
        ' Both Cmb_gm10(i) and Cmb_gm20(i) get the same thirteen entries, "なし" followed by twelve
        ' bar sizes, and start on "なし".
        For i = 0 To 1
            Cmb_gm10(i).Items.Clear()
            Cmb_gm10(i).Items.Add("なし")
            Cmb_gm10(i).Items.Add("D 6")
            Cmb_gm10(i).Items.Add("D10")
            Cmb_gm10(i).Items.Add("D13")
            Cmb_gm10(i).Items.Add("D16")
            Cmb_gm10(i).Items.Add("D19")
            Cmb_gm10(i).Items.Add("D22")
            Cmb_gm10(i).Items.Add("D25")
            Cmb_gm10(i).Items.Add("D29")
            Cmb_gm10(i).Items.Add("D32")
            Cmb_gm10(i).Items.Add("D35")
            Cmb_gm10(i).Items.Add("D38")
            Cmb_gm10(i).Items.Add("D41")
            Cmb_gm10(i).Text = Cmb_gm10(i).Items.Item(0)
            Cmb_gm20(i).Items.Clear()
            Cmb_gm20(i).Items.Add("なし")
            Cmb_gm20(i).Items.Add("D 6")
            Cmb_gm20(i).Items.Add("D10")
            Cmb_gm20(i).Items.Add("D13")
            Cmb_gm20(i).Items.Add("D16")
            Cmb_gm20(i).Items.Add("D19")
            Cmb_gm20(i).Items.Add("D22")
            Cmb_gm20(i).Items.Add("D25")
            Cmb_gm20(i).Items.Add("D29")
            Cmb_gm20(i).Items.Add("D32")
            Cmb_gm20(i).Items.Add("D35")
            Cmb_gm20(i).Items.Add("D38")
            Cmb_gm20(i).Items.Add("D41")
            Cmb_gm20(i).Text = Cmb_gm20(i).Items.Item(0)
        Next
    End Sub

    Public Sub Set_Cmb_gm2_Horo(ByVal n As Integer)
        Dim i As Integer
        Cmb_gm0200.Items.Clear()
        ' The list holds the HoroNumber built-in entries followed by the HoroCstmNm custom ones. n
        ' must fall inside that count, and H_Moji records the selected name.
        For i = 0 To HoroNumber + HoroCstmNm - 1
            Cmb_gm0200.Items.Add(Blgdata.Jobuko.PC.Horo(i).Name)
        Next i
        Cmb_gm0200.SelectedIndex = n
        H_Moji = Cmb_gm0200.Text
    End Sub

    Private Sub Set_Cmb_gm2_PCkzi()
        Dim i, t As Integer
        For i = 0 To 1
            Cmb_gm21(i).Items.Clear()
            For t = 0 To Blgdata.PC_Num - 1
                Cmb_gm21(i).Items.Add(Blgdata.PC_Kzi(t).Name)
            Next t
            Cmb_gm21(i).SelectedIndex = 0
        Next
    End Sub

    Private Sub Set_Cmb_gm2_PCkei(ByVal Index As Integer)
        Dim i, T As Integer
        ' A linear search finds the PC_Kzi entry whose name matches the current text of
        ' Cmb_gm21(Index). When no name matches, the loop ends with T equal to PC_Num.
        For T = 0 To Blgdata.PC_Num - 1
            If Cmb_gm21(Index).Text = Blgdata.PC_Kzi(T).Name Then
                Exit For
            End If
        Next T
        Cmb_gm22(Index).Items.Clear()
        ' Each of the Ns values in Kei is listed with one decimal place, so 600 appears as
        ' "600.0".
        For i = 0 To Blgdata.PC_Kzi(T).Ns - 1
            Cmb_gm22(Index).Items.Add(Format((Blgdata.PC_Kzi(T).Kei(i)), "##0.0"))
        Next i
        Cmb_gm22(Index).SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm6()
        Cmb_gm0600.Items.Clear()
        Cmb_gm0600.Items.Add("支点部")
        Cmb_gm0600.Items.Add("支間部")
        Cmb_gm0600.SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm8()
        Cmb_gm0800.Items.Clear()
        Cmb_gm0800.Items.Add("D 6")
        Cmb_gm0800.Items.Add("D10")
        Cmb_gm0800.Items.Add("D13")
        Cmb_gm0800.Items.Add("D16")
        Cmb_gm0800.Items.Add("D19")
        Cmb_gm0800.Items.Add("D22")
        Cmb_gm0800.Items.Add("D25")
        Cmb_gm0800.Items.Add("D29")
        Cmb_gm0800.Items.Add("D32")
        Cmb_gm0800.Items.Add("D35")
        Cmb_gm0800.Items.Add("D38")
        Cmb_gm0800.Items.Add("D41")
        Cmb_gm0800.Text = Cmb_gm0800.Items.Item(0)
    End Sub

    Private Sub Set_Cmb_gm9_KSyu()
        '種類
        Cmb_gm90(0).Items.Clear()
        ' The single type entry depends on ek_Ps: 0 gives "受梁", and any other value gives "受梁+主桁".
        If (ek_Ps = 0) Then
            Cmb_gm90(0).Items.Add("受梁")
        Else
            Cmb_gm90(0).Items.Add("受梁+主桁")
        End If
        Cmb_gm90(0).SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm9_Dmn()
        Cmb_gm90(1).Items.Clear()
        Cmb_gm90(1).Items.Add("モーメント")
        Cmb_gm90(1).Items.Add("せん断力")
        Cmb_gm90(1).SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm9_Fgo()
        Cmb_gm90(2).Items.Clear()
        Cmb_gm90(2).Items.Add("正")
        Cmb_gm90(2).Items.Add("負")
        Cmb_gm90(2).SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm9_Hko()
        Dim i As Integer
        Dim j As Integer

        ' The current text is saved before the list is rebuilt. Each entry appears only if the eTK
        ' item indexed by Cmb90(5) reports a positive count for that side.
        Moji = Cmb_gm90(3).Text
        Cmb_gm90(3).Items.Clear()

        j = eTK(Cmb90(5)).get_thNs(0)
        If j > 0 Then Cmb_gm90(3).Items.Add("全幅")
        j = eTK(Cmb90(5)).get_thNs(1)
        If j > 0 Then Cmb_gm90(3).Items.Add("全長")


        For i = 0 To Cmb_gm90(3).Items.Count - 1
            If CStr(Moji) = CStr(Cmb_gm90(3).Items.Item(i)) Then Exit For
        Next i
        ' If the previous text is not found, the loop ends with i equal to Count. In that case the
        ' first entry is chosen, and an empty list leaves no selection.
        If i < Cmb_gm90(3).Items.Count Then
            Cmb_gm90(3).SelectedIndex = i
        ElseIf Cmb_gm90(3).Items.Count > 0 Then
            Cmb_gm90(3).SelectedIndex = 0
        End If
    End Sub

    Private Sub Set_Cmb_gm9_Ckp(ByVal n As Integer)
        Dim i As Integer
        Dim j As Integer

        Cmb_gm90(4).Items.Clear()
        ' With ek_Ps = 0, each support gets left and right entries, and a span entry follows every
        ' support but the last. For example, Nzp 4 gives 支点部1左, 支点部1右, 支間部1, 支点部2左, 支点部2右.
        If (ek_Ps = 0) Then
            For i = 1 To Jzh(n).Nzp / 2
                Cmb_gm90(4).Items.Add("支点部 " & CStr(i) & "  左")
                Cmb_gm90(4).Items.Add("支点部 " & CStr(i) & "  右")
                If i < Jzh(n).Nzp / 2 Then
                    Cmb_gm90(4).Items.Add("支間部 " & CStr(i))
                End If
            Next i
        Else
            ' Otherwise each point i becomes joint Int(i/2)+1, marked right for odd i and left for
            ' even i, and each odd point adds the next span. For example, Nzp 4 gives 連結部1右, 支間部1,
            ' 連結部2左, 連結部2右, 支間部2, 連結部3左.
            j = 1
            For i = 1 To Jzh(n).Nzp
                If i Mod 2 = 1 Then
                    Cmb_gm90(4).Items.Add("連結部 " & CStr(Int(i / 2) + 1) & "  右")
                Else
                    Cmb_gm90(4).Items.Add("連結部 " & CStr(Int(i / 2) + 1) & "  左")
                End If
                If i Mod 2 = 1 Then
                    Cmb_gm90(4).Items.Add("支間部 " & CStr(j))
                    j = j + 1
                End If
            Next i
        End If
        If Jzh(n).Nzp > 0 Then Cmb_gm90(4).SelectedIndex = 0
    End Sub

    Private Sub Set_Cmb_gm9_TKj()
        Dim k As Integer
        Dim temp As String

        Cmb_gm90(5).Items.Clear()
        For k = 0 To etkNm - 1
            temp = eTK(k).tkpNm
            Cmb_gm90(5).Items.Add(temp)
        Next k
        ' When there are no eTK entries, the combo is disabled instead of being left enabled with
        ' nothing to select.
        If Cmb_gm90(5).Items.Count > 0 Then
            Cmb_gm90(5).SelectedIndex = 0
            Cmb_gm90(5).Enabled = True
        Else
            Cmb_gm90(5).Enabled = False
        End If
    End Sub

    Private Sub Tool_Bt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Bt1.CheckedChanged, Tool_Bt2.CheckedChanged, Tool_Bt3.CheckedChanged, Tool_Bt4.CheckedChanged, Tool_Bt5.CheckedChanged, Tool_Bt6.CheckedChanged, Tool_Bt7.CheckedChanged, Tool_Bt8.CheckedChanged, Tool_Bt9.CheckedChanged, Tool_Bt10.CheckedChanged, Tool_Bt11.CheckedChanged
        Dim Index As Integer
        ' "Tool_Bt" is seven characters, so Mid from position 8 gives the trailing number. For
        ' example, "Tool_Bt3" gives Index 2 and "Tool_Bt11" gives 10.
        Index = CInt(Val(Mid(sender.name, 8)) - 1)
        ToolStripStatusLabel1.Text = ""
        Disp_mode = -1
        Mouse_sw = -1
        Mse_sw = -1
        '杭打設定で，鋼管杭の継杭がある場合の処理
        If Chk_Sanbashi_Tab_Data() <> 0 And Index <> 0 Then
            ToolBt(Index).Enabled = False
            ToolSt(Index).Enabled = False
            ToolBt(Index).Checked = False
            ToolBt(0).Enabled = True
            ToolSt(0).Enabled = True
            ToolBt(0).Checked = True
            Exit Sub
        End If
        ' The data of the tab being left is checked and saved before any switch happens.
        Call ChkPCJData()
        '全くの条件付けされていない場合にも抜ける
        If ToolBt(Index).Checked = True OrElse ToolBL(Index) = True Then
            If Dlg_TKP_Flg <> 0 Then
                frmTKPosList.Close()
                TKGyo = -1
            End If
            '藩図の要素が無ので，初期設定のみ
            If (Index = 7) Then
                File_Moshiki_Flg = True
                Op_gm71(0).Checked = False
                Op_gm71(1).Checked = False
            Else
                File_Moshiki_Flg = False
            End If
            Call Set_Tool_Bt_Click(Index)
        End If
    End Sub

    Private Sub Set_Tool_Bt_Click(ByVal Index As Integer)
        Dim i As Integer
        ' This branch runs only when the button is checked and was not already the active one
        ' (ToolBL False). All eleven tabs are hidden, every other button and flag is cleared, and
        ' only the chosen tab is shown and loaded.
        If ToolBt(Index).Checked() = True And (ToolBt(Index).Checked = Not ToolBL(Index)) Then
            ToolBL(Index) = True
            For i = 0 To 10
                Tab_gm(i).Enabled = False
                Tab_gm(i).Visible = False
                If Index <> i Then
                    ToolBL(i) = False
                    ToolBt(i).Checked = False
                End If
            Next i
            Tab_gm(Index).Enabled = True
            Tab_gm(Index).Visible = True
            Tab_gm(Index).Focus()
            Call SetTabData(Index)
            Tab_gm(Index).Enabled = True
            Tab_gm(Index).Visible = True
            ' SelPtnB records the shown tab, so the next ChkPCJData checks and saves this tab.
            SelPtnB = Index
        ElseIf ToolBt(Index).Checked() = False And ToolBL(Index) = True Then
            ToolBt(Index).Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Both calls act on the tab in SelPtnB: it is checked first and its data is then read back.
    ''' </summary>
    Public Sub ChkPCJData()
        Call ChkTabData(SelPtnB)
        Call GetTabData(SelPtnB)
    End Sub

End Class
End Namespace
