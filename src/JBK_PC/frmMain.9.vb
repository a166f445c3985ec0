' Moves data between the form's AEC_GRID controls and shared data: Blgdata, the KuiData2 record
' chosen by KuHNum(0) and kuiNum(3), and TKN. Each Set_ routine writes formatted values into fixed
' cell positions and then puts the current cell at (0,0) with nothing selected. Each matching Get_
' routine calls EndEdit and reads the same positions back with Val, so it relies on the row layout
' its Set_ routine built. Set_Grid_HoroLen_Data also computes and stores GL, KS and a default Ny,
' which Set_Grid_HoroLen_Chk_Data later compares against a sum of the row's other cells. Where a
' count is read back, it is the number of leading rows whose first cell is non-empty, so the first
' blank row ends the data.
Option Strict Off
Option Explicit On

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ' ========================================================================================
    '   ＰＣ鋼棒の諸元を入力する。
    '       Index   0:強軸,1:弱軸
    ' ========================================================================================
    Public Sub Set_Grid_Horo_Data(ByVal Grid As AEC_GRID, ByVal n As Integer, ByVal Index As Integer)
        Dim Ro, Co As Integer

        ' Fills one column of eight fixed rows. n picks the Horo entry and Index picks the element
        ' of each of its arrays. The grid needs at least eight rows, and Aa, yu/yl/ep and the
        ' remaining values each get their own number format.
        Grid.Rows(0).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).Aa(Index), "#,##0.0")
        Grid.Rows(1).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).yu(Index), "#,##0.00")
        Grid.Rows(2).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).yl(Index), "#,##0.00")
        Grid.Rows(3).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).ep(Index), "#,##0.00")
        Grid.Rows(4).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).Ii(Index), "#,###,##0")
        Grid.Rows(5).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).wu(Index), "#,###,##0")
        Grid.Rows(6).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).wl(Index), "#,###,##0")
        Grid.Rows(7).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(n).wp(Index), "#,###,##0")

        ' Every cell is locked after filling, so this grid can only display data.
        For Ro = 0 To Grid.Rows.Count - 1
            For Co = 0 To Grid.Columns.Count - 1
                Grid.Rows(Ro).Cells(Co).ReadOnly = True
            Next Co
        Next Ro
        ' Putting the current cell at (0,0) and then clearing its selection removes the highlight.
        ' This needs at least one row and one column, and nothing here checks that.
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
    End Sub
    ' ========================================================================================
    '   Ｈａｌｆスパン長さを設定する。
    ' ========================================================================================
    Private Sub Set_Grid_HoroLen_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim i, k As Integer

        ' k does not depend on the row count. The final height is k + 2, so the grid keeps the
        ' same height however many rows it has.
        k = Grid.ColumnHeadersHeight + 90           'ｶａｐｔめの高さ
        If Index = 0 Then
            ' There are Num(0) - 1 rows because row i - 1 uses both Dn(i) and Dn(i + 1). If Num(0)
            ' is 1, there are no rows.
            Grid.RowCount = Blgdata.Num(0) - 1      '行数設定
            ' The width counts 10 column widths when PC_SW_SPn is 0 and 12 otherwise, all taken
            ' from Columns(0).Width, plus 2. It adds another 17 when Num(0) > 6, which means 6 or
            ' more rows. Example: row headers 50, column width 60, PC_SW_SPn 0, Num(0) 8 gives 50
            ' + 600 + 2 + 17 = 669.
            If PC_SW_SPn = 0 Then
                If Blgdata.Num(0) > 6 Then
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                        * 10 + 2 + 17
                Else
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                                * 10 + 2
                End If
            Else
                If Blgdata.Num(0) > 6 Then
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                        * 12 + 2 + 17
                Else
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                                * 12 + 2
                End If
            End If
            For i = 1 To Blgdata.Num(0) - 1
                ' GL is SL minus half the summed b of the two neighbouring Dn entries, and KS is
                ' GL minus half their summed a. Example: SL 6.0, b values 0.4 and 0.6 give GL 5.5;
                ' a values 0.2 and 0.4 then give KS 5.2. Both results are stored in Blgdata as
                ' well as shown.
                Blgdata.Horo(i).GL = Blgdata.Horo(i).SL _
                            - (Blgdata.Jobuko.PC.Ukehari.Dn(i).b + Blgdata.Jobuko.PC.Ukehari.Dn(i + 1).b) _
                            / 2
                Blgdata.Horo(i).KS = Blgdata.Horo(i).GL _
                            - (Blgdata.Jobuko.PC.Ukehari.Dn(i).a + Blgdata.Jobuko.PC.Ukehari.Dn(i + 1).a) _
                            / 2
                With Blgdata
                    Grid.Rows(i - 1).HeaderCell.Value = "区間" & i
                    Grid.Rows(i - 1).Cells(0).Value = Format(.Horo(i).SL, "##0.000")
                    Grid.Rows(i - 1).Cells(1).Value = Format(.Horo(i).GL, "##0.000")
                    Grid.Rows(i - 1).Cells(2).Value = Format(.Horo(i).KS, "##0.000")
                    ' A value of 0 shows as 剛結 and any other value shows as ピン.
                    ' Get_Grid_HoroLen_Data maps 剛結 back to 0 and everything else to 1, so a
                    ' nonzero value other than 1 becomes 1 after one round trip.
                    If .Horo(i).p1 = 0 Then
                        Grid.Rows(i - 1).Cells(3).Value = "剛結"
                    Else
                        Grid.Rows(i - 1).Cells(3).Value = "ピン"
                    End If
                    If .Horo(i).p2 = 0 Then
                        Grid.Rows(i - 1).Cells(4).Value = "剛結"
                    Else
                        Grid.Rows(i - 1).Cells(4).Value = "ピン"
                    End If
                    ' When Ny is 0, a default is written into the data: 3 when SL is 10 or more,
                    ' otherwise 2. Example: SL 9.999 gives 2.
                    If .Horo(i).Ny = 0 Then
                        If .Horo(i).SL >= 10 Then
                            .Horo(i).Ny = 3
                        Else
                            .Horo(i).Ny = 2
                        End If
                    End If
                    Grid.Rows(i - 1).Cells(5).Value = CStr(.Horo(i).Ny)
                    Grid.Rows(i - 1).Cells(6).Value = Format(.Horo(i).L(0), "##0.000")
                    Grid.Rows(i - 1).Cells(7).Value = Format(.Horo(i).L(1), "##0.000")
                    Grid.Rows(i - 1).Cells(8).Value = Format(.Horo(i).P(0), "##0.000")
                    Grid.Rows(i - 1).Cells(9).Value = Format(.Horo(i).P(1), "##0.000")
                    Grid.Rows(i - 1).Cells(10).Value = Format(.Horo(i).Q(0), "##0.000")
                    Grid.Rows(i - 1).Cells(11).Value = Format(.Horo(i).Q(1), "##0.000")
                    Grid.Rows(i - 1).Height = 18
                End With
            Next i

        Else
            ' This branch runs for any Index other than 0. It takes its row count and the width
            ' test from Num(1) but writes the same Blgdata.Horo and Dn entries as the Index 0
            ' branch.
            Grid.RowCount = Blgdata.Num(1) - 1      '行数設定
            If PC_SW_SPn = 0 Then
                If Blgdata.Num(1) > 6 Then
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                        * 10 + 2 + 17
                Else
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                                * 10 + 2
                End If
            Else
                If Blgdata.Num(1) > 6 Then
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                        * 12 + 2 + 17
                Else
                    Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width _
                                * 12 + 2
                End If
            End If
            For i = 1 To Blgdata.Num(1) - 1
                Blgdata.Horo(i).GL = Blgdata.Horo(i).SL _
                            - (Blgdata.Jobuko.PC.Ukehari.Dn(i).b + Blgdata.Jobuko.PC.Ukehari.Dn(i + 1).b) _
                            / 2
                Blgdata.Horo(i).KS = Blgdata.Horo(i).GL _
                            - (Blgdata.Jobuko.PC.Ukehari.Dn(i).a + Blgdata.Jobuko.PC.Ukehari.Dn(i + 1).a) _
                            / 2
                With Blgdata
                    Grid.Rows(i - 1).HeaderCell.Value = "区間" & i
                    Grid.Rows(i - 1).Cells(0).Value = Format(.Horo(i).SL, "##0.000")
                    Grid.Rows(i - 1).Cells(1).Value = Format(.Horo(i).GL, "##0.000")
                    Grid.Rows(i - 1).Cells(2).Value = Format(.Horo(i).KS, "##0.000")
                    If .Horo(i).p1 = 0 Then
                        Grid.Rows(i - 1).Cells(3).Value = "剛結"
                    Else
                        Grid.Rows(i - 1).Cells(3).Value = "ピン"
                    End If
                    If .Horo(i).p2 = 0 Then
                        Grid.Rows(i - 1).Cells(4).Value = "剛結"
                    Else
                        Grid.Rows(i - 1).Cells(4).Value = "ピン"
                    End If
                    If .Horo(i).Ny = 0 Then
                        If .Horo(i).SL >= 10 Then
                            .Horo(i).Ny = 3
                        Else
                            .Horo(i).Ny = 2
                        End If
                    End If
                    Grid.Rows(i - 1).Cells(5).Value = CStr(Blgdata.Horo(i).Ny)
                    Grid.Rows(i - 1).Cells(6).Value = Format(Blgdata.Horo(i).L(0), "##0.000")
                    Grid.Rows(i - 1).Cells(7).Value = Format(Blgdata.Horo(i).L(1), "##0.000")
                    Grid.Rows(i - 1).Cells(8).Value = Format(Blgdata.Horo(i).P(0), "##0.000")
                    Grid.Rows(i - 1).Cells(9).Value = Format(Blgdata.Horo(i).P(1), "##0.000")
                    Grid.Rows(i - 1).Cells(10).Value = Format(Blgdata.Horo(i).Q(0), "##0.000")
                    Grid.Rows(i - 1).Cells(11).Value = Format(Blgdata.Horo(i).Q(1), "##0.000")
                    Grid.Rows(i - 1).Height = 18
                End With
            Next i

        End If
        Grid.AEC_RowCount = Grid.RowCount           'GridをSort後、RowCountを変更すると
        'Gridの高さをもとに戻す
        Grid.Height = k + 2

        ' This guard matters here because Num can produce zero rows. Without it, setting
        ' CurrentCell to (0,0) would fail.
        If Grid.Rows.Count > 0 And Grid.Columns.Count > 0 Then
            Grid.CurrentCell = Grid(0, 0)
            Grid.CurrentCell.Selected = False
            Grid.CurrentRow.Selected = False
        End If
    End Sub
    ' ========================================================================================
    '   Ｈａｌｆスパン長さをセーブする。
    ' ========================================================================================
    Private Sub Get_Grid_HoroLen_Data(ByVal Grid As AEC_GRID, ByVal Index As Integer)
        Dim i, j As Integer

        ' EndEdit commits the cell being edited so its text is included in the read. Row j = i - 1
        ' matches the layout from Set_Grid_HoroLen_Data, and the loop runs to HNum, so the grid
        ' must have at least HNum rows.
        Grid.EndEdit()
        For i = 1 To Blgdata.HNum
            j = i - 1
            ' Only columns 3 to 11 are read back. SL, GL and KS in columns 0 to 2 are not changed
            ' by edits made in the grid.
            If Grid.Rows(j).Cells(3).Value = "剛結" Then
                Blgdata.Horo(i).p1 = 0
            Else
                Blgdata.Horo(i).p1 = 1
            End If
            If Grid.Rows(j).Cells(4).Value = "剛結" Then
                Blgdata.Horo(i).p2 = 0
            Else
                Blgdata.Horo(i).p2 = 1
            End If
            ' Val returns 0 for blank or non-numeric text. A cleared Ny cell therefore stores 0,
            ' and the next Set_Grid_HoroLen_Data replaces it with the default of 2 or 3.
            Blgdata.Horo(i).Ny = CInt(Val(Grid.Rows(j).Cells(5).Value))
            Blgdata.Horo(i).L(0) = Val(Grid.Rows(j).Cells(6).Value)
            Blgdata.Horo(i).L(1) = Val(Grid.Rows(j).Cells(7).Value)
            Blgdata.Horo(i).P(0) = Val(Grid.Rows(j).Cells(8).Value)
            Blgdata.Horo(i).P(1) = Val(Grid.Rows(j).Cells(9).Value)
            Blgdata.Horo(i).Q(0) = Val(Grid.Rows(j).Cells(10).Value)
            Blgdata.Horo(i).Q(1) = Val(Grid.Rows(j).Cells(11).Value)
        Next i

    End Sub
    ' ========================================================================================
    '   Ｈａｌｆスパン長さのチェックを行う。（片側１本入力）
    ' ========================================================================================
    Private Sub Set_Grid_HoroLen_Chk_Data(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim Si, Saa, Sbb As Double

        ' Exits when the grid has fewer rows than HNum, so the row indexing below stays in range.
        If Grid.RowCount < Blgdata.HNum Then Exit Sub

        For i = 0 To Blgdata.HNum - 1
            ' When the Ny cell is 0, Si is simply the displayed GL text. Otherwise Si = 2·L(0) +
            ' (Ny − 1)·L(1) + Ny·P(0) + 2·P(1), and the Q columns are not used. Example: Ny 3, L
            ' 0.5 and 1.0, P 1.2 and 0.25 give 1.0 + 2.0 + 3.6 + 0.5 = 7.1.
            If Val(Grid.Rows(i).Cells(5).Value) = 0 Then
                Sbb = 0
                Saa = 0
                Si = Grid.Rows(i).Cells(1).Value
            Else
                Sbb = 2
                Saa = Val(Grid.Rows(i).Cells(5).Value) - 1
                Si = Sbb * Val(Grid.Rows(i).Cells(6).Value) _
                        + Saa * Val(Grid.Rows(i).Cells(7).Value) _
                        + Val(Grid.Rows(i).Cells(5).Value) * Val(Grid.Rows(i).Cells(8).Value) _
                        + 2 * Val(Grid.Rows(i).Cells(9).Value)
            End If
            ' Columns 12 and 13 must exist in the grid. Grid row i is compared with Horo(i + 1),
            ' matching the offset used when filling it.
            Grid.Rows(i).Cells(12).Value = Format(Si, "##0.000")
            Grid.Rows(i).Cells(12).ReadOnly = True
            ' A match within 0.0001 shows O.K. in blue, and any other difference shows N.G. in
            ' red. The comparison uses the stored GL, not the text shown in the cell.
            If Math.Abs(Blgdata.Horo(i + 1).GL - Si) < 0.0001 Then
                Grid.Rows(i).Cells(13).Value = "O.K."
                Grid.Rows(i).Cells(13).Style.ForeColor = System.Drawing.Color.Blue
            Else
                Grid.Rows(i).Cells(13).Value = "N.G."
                Grid.Rows(i).Cells(13).Style.ForeColor = System.Drawing.Color.Red
            End If
            Grid.Rows(i).Cells(13).ReadOnly = True
        Next i
    End Sub
    ' ========================================================================================
    '   Ｔ形断面詳細表示グリッダー作成
    ' ========================================================================================
    Private Sub Set_GridofT_Horo(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim w, h As Single
        Dim dbSrc As New BindingSource
        Dim DgvColmun(1) As DataGridViewTextBoxColumn

        ' Two text columns are added to whatever columns the grid already has, and the styling
        ' loop below covers all of them. Even-indexed columns become 40 wide and odd-indexed ones
        ' 60 wide.
        DgvColmun(0) = New DataGridViewTextBoxColumn
        DgvColmun(1) = New DataGridViewTextBoxColumn

        'グリッドにEdittextboxcolumnを追加？
        Grid.Columns.Add(DgvColmun(0)) ' 本数
        Grid.Columns.Add(DgvColmun(1)) ' 有効高さ

        'カラムのプロパティを設定
        For i = 0 To Grid.Columns.Count - 1
            Grid.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            Grid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Grid.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If (i Mod 2) = 0 Then
                Grid.Columns(i).Width = 40
            Else
                Grid.Columns(i).Width = 60
            End If
            Grid.Columns(i).DefaultCellStyle.BackColor = Color.White
            Grid.Columns(i).DefaultCellStyle.ForeColor = Color.Black
            ' The selection colours are set equal to the normal colours, so selected cells look
            ' the same as unselected ones.
            Grid.Columns(i).DefaultCellStyle.SelectionBackColor = Color.White
            Grid.Columns(i).DefaultCellStyle.SelectionForeColor = Color.Black
        Next i
        Grid.Columns(0).HeaderText = "本数"
        Grid.Columns(1).HeaderText = "有効高さ(mm)"

        Grid.ColumnHeadersHeight = 40           'ｶ％ｐｔめの高さ
        Grid.RowHeadersWidth = 27               'RowHeadersの幅

        Grid.AllowUserToAddRows = False         'ユーザーが行を追加できないようにする
        Grid.AllowUserToDeleteRows = False      '行を削除できないようにする
        Grid.AllowUserToResizeRows = False      'ユーザーによる行の高さ変更はできない
        Grid.AllowUserToResizeColumns = False   'ユーザーによる列幅変更はできない

        ' The grid has a fixed three rows of height 15. This caps how many entries
        ' Set_GridofT_Horo_Data can show.
        Grid.RowCount = 3
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i = 0 To Grid.RowCount - 1
            Grid.Rows(i).Height = 15
            Grid.Rows(i).HeaderCell.Value = " "
        Next i

        ' The size is computed from the parts. On an empty grid, width is 27 + 40 + 60 = 127, set
        ' as 129. Height is 40 + 3 × 15 = 85, set as 87.
        w = Grid.RowHeadersWidth
        For i = 0 To Grid.Columns.Count - 1
            w = w + Grid.Columns(i).Width
        Next i
        h = Grid.ColumnHeadersHeight
        For i = 0 To Grid.RowCount - 1
            h = h + Grid.Rows(i).Height
        Next i
        Grid.Width = w + 2
        Grid.Height = h + 2
        Grid.Set_KetaMoji(0, "##0", True)
        Grid.Set_KetaMoji(1, "##0", True)
        Grid.AEC_LineNoFlag = True
        Grid.AEC_EnterFlg = True

    End Sub
    ' ========================================================================================
    '   Ｔ形断面詳細データを設定する
    ' ========================================================================================
    Private Sub Set_GridofT_Horo_Data(ByVal Index As Integer, ByVal m As Integer, ByVal n As Integer, ByVal Grid As AEC_GRID)
        Dim i As Integer

        ' TDan(m, n) gives the number of rows filled from Hnsu and Pich at (m, n, i). It must not
        ' exceed the grid's row count. The remaining rows, headers included, are blanked so values
        ' from a previous (m, n) do not stay on screen.
        For i = 0 To Blgdata.Jobuko.PC.TKz(Index).TDan(m, n) - 1
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
            Grid.Rows(i).Cells(0).Value = Format(Blgdata.Jobuko.PC.TKz(Index).Hnsu(m, n, i), "##0")
            Grid.Rows(i).Cells(1).Value = Format(Blgdata.Jobuko.PC.TKz(Index).Pich(m, n, i), "##0")
        Next i
        For i = Blgdata.Jobuko.PC.TKz(Index).TDan(m, n) To Grid.RowCount - 1
            Grid.Rows(i).HeaderCell.Value = ""
            Grid.Rows(i).Cells(0).Value = ""
            Grid.Rows(i).Cells(1).Value = ""
        Next i

        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
    End Sub
    ' ========================================================================================
    '   Ｔ形断面詳細データをセーブする
    ' ========================================================================================
    Private Sub Get_GridofT_Horo_Data(ByVal Index As Integer, ByVal m As Integer, ByVal n As Integer, ByVal Grid As AEC_GRID)
        Dim i, n1 As Integer

        Grid.EndEdit()
        ' Counts leading rows whose first cell is non-empty. With Option Strict Off, a cell
        ' holding Nothing also equals "", so it ends the count. Example: first cells "2", "", "3"
        ' give n1 = 1, and the row after the blank is dropped.
        For i = 0 To Grid.RowCount - 1
            If Grid.Rows(i).Cells(0).Value = "" Then
                Exit For
            End If
            n1 = n1 + 1
        Next i

        If Blgdata.Jobuko.PC.TKz(Index).TDan(m, n) <> n1 Then
            Blgdata.Jobuko.PC.TKz(Index).TDan(m, n) = n1
        End If

        ' Only the counted rows are stored, and a blank second cell becomes 0 through Val. Entries
        ' past the new TDan keep their old values but fall outside the count.
        For i = 0 To Blgdata.Jobuko.PC.TKz(Index).TDan(m, n) - 1
            Blgdata.Jobuko.PC.TKz(Index).Hnsu(m, n, i) = Val(Grid.Rows(i).Cells(0).Value)
            Blgdata.Jobuko.PC.TKz(Index).Pich(m, n, i) = Val(Grid.Rows(i).Cells(1).Value)
        Next

    End Sub
    ' ========================================================================================
    '   同想定着応力度データを設定する（ＰＣ部材以外）
    ' ========================================================================================
    Private Sub Set_Grid_Doso_Data(ByVal Grid As AEC_GRID)
        Dim i, j As Integer

        '       全想定数分
        For i = 1 To KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np
            Grid.Rows(i - 1).HeaderCell.Value = Format(i, "")
            Grid.Rows(i - 1).Cells(0).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Hyoko(i), "#0.000")
            Grid.Rows(i - 1).Cells(1).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.C0(i), "#0.000")
            Grid.Rows(i - 1).Cells(2).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.kz(i), "#0.000")
            Grid.Rows(i - 1).Cells(3).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.CKjun(i), "#0.000")
            ' A khCal of 0 is replaced by 1 in the data itself before it is shown. A blank khCal
            ' cell read back by Get_Grid_Doso_Data therefore turns into 1 the next time this runs.
            If KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.khCal(i) = 0 Then
                KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.khCal(i) = 1
            End If
            Grid.Rows(i - 1).Cells(4).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.khCal(i), "0")
            Grid.Rows(i - 1).Cells(5).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.N0(i), "#0.0")
            Grid.Rows(i - 1).Cells(6).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.KH(i), "#0.0")
            Grid.Rows(i - 1).Cells(7).Value = Format(KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.E0(i), "#0.0")

        Next i
        ' Starting at Np as a 0-based row index clears exactly the rows after the data, including
        ' their headers.
        For i = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np To Grid.RowCount - 1
            Grid.Rows(i).HeaderCell.Value = " "
            For j = 0 To Grid.ColumnCount - 1
                Grid.Rows(i).Cells(j).Value = ""
            Next j
        Next i
        Grid.Set_GridofCellEditData()  'GridofCellのProperty再定義
        Grid.ClearSelection()
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
        '              セルの書式設定時はNPはRowsCount以下にすること！！！
        Grid.AEC_RowCount = KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np
    End Sub
    ' ========================================================================================
    '   同想定着応力度データを保存する（ＰＣ部材以外）
    ' ========================================================================================
    Private Sub Get_Grid_Doso_Data(ByVal Grid As AEC_GRID)
        Dim i, Np As Integer

        ' Index 0 means no pile is shown yet: the file jobs reset KuHNum and kuiNum to 0, and the
        ' grid still holds the previous project's layers, so nothing is written back (as in
        ' Get_Grid_KuiSun_Data).
        If KuHNum(0) = 0 Or kuiNum(3) = 0 Then Exit Sub
        Grid.EndEdit()
        '---------------- 行数をcheックする
        Np = 0
        ' Np counts leading rows with a non-empty first cell, as in Get_GridofT_Horo_Data. Rows
        ' after the first blank are not saved.
        For i = 0 To Grid.RowCount - 1
            If Grid.Rows(i).Cells(0).Value = "" Then
                Exit For
            Else
                Np = Np + 1
            End If
        Next i
        If Np <> KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np Then
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np = Np
        End If

        ' Values are parsed with Val, so non-numeric text is stored as 0. khCal is also cut to an
        ' integer with CInt.
        For i = 1 To KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Np
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.Hyoko(i) = Val(Grid.Rows(i - 1).Cells(0).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.C0(i) = Val(Grid.Rows(i - 1).Cells(1).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.kz(i) = Val(Grid.Rows(i - 1).Cells(2).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.CKjun(i) = Val(Grid.Rows(i - 1).Cells(3).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.khCal(i) = CInt(Val(Grid.Rows(i - 1).Cells(4).Value))
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.N0(i) = Val(Grid.Rows(i - 1).Cells(5).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.KH(i) = Val(Grid.Rows(i - 1).Cells(6).Value)
            KuiData2(KuHNum(0)).KRow(kuiNum(3)).Doso.E0(i) = Val(Grid.Rows(i - 1).Cells(7).Value)
        Next i

    End Sub
    ' =======================================================================================
    '   緊張材データをGridに書き込む(Ver3.0)
    ' =======================================================================================
    Public Sub Set_Grid_TKList_Data(ByVal Grid As AEC_GRID)
        ' TKNum is raised to TKN when TKN is larger and is never lowered here. The grid then shows
        ' names up to the larger count, and the grid must have at least TKNum rows.
        Dim i As Integer

        '-------------------新規追加？
        If TKN > Blgdata.TKNum Then Blgdata.TKNum = TKN
        '-------------------データセット
        For i = 1 To Blgdata.TKNum
            Grid.Rows(i - 1).Cells(0).Value = Blgdata.TK(i).Name
        Next i
        ' Blanks column 0 from the first row after the names to the end, so fewer names do not
        ' leave older ones visible.
        For i = Blgdata.TKNum To Grid.RowCount - 1
            Grid.Rows(i).Cells(0).Value = ""
        Next i

        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
    End Sub
    ' ========================================================================================
    '   中柱データ名リストを表示する
    ' ========================================================================================
    Public Sub Set_TKList_Data(ByVal Lst As System.Windows.Forms.CheckedListBox)
        Dim i, j As Integer

        ' The list is rebuilt from scratch. j is the index of the item just added, and an sww of 0
        ' leaves it unchecked while any other value checks it.
        Lst.Items.Clear()
        j = 0
        For i = 1 To Blgdata.TKNum
            Lst.Items.Add(Blgdata.TK(i).Name)
            j = j + 1
            If Blgdata.TK(i).sww = 0 Then
                Lst.SetItemChecked(j - 1, False)
            Else
                Lst.SetItemChecked(j - 1, True)
            End If
        Next i
    End Sub
End Class
End Namespace
