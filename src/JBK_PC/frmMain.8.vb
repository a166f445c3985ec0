' Moves pile, count and support data between the form's AEC_GRID controls and the shared KuiData2
' and Blgdata structures. Each Set_* routine lays out a grid or fills it from the data, and the
' matching Get_* routine reads the edited cells back into the same fields. Coded values are shown
' as fixed labels such as SKK400/SKK490 or 上部工下端, and the Get_* side compares the cell text
' exactly against those labels, so each pair must use the same strings. Where a Get_* routine
' writes back a count (Fsk.Np, TKDan), the count is the number of leading filled rows, so anything
' after the first gap is dropped. Chk_Grid_UkeDan_Data scans input for zero values, then rebuilds
' and redraws the second grid through the HoroLen routines in a fixed order.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fills the five-row grid from the Fsk record of KRow(kuiNum(0)) in KuiData2(0), one row per
    ''' point up to Np, then blanks the unused rows.
    ''' </summary>
    Private Sub Set_Grid_Fsk_Data(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim j As Integer
        Dim chk As Boolean

        ' When Np is zero or negative, all five rows are blanked.
        If KuiData2(0).KRow(kuiNum(0)).Fsk.Np > 0 Then
            For i = 1 To KuiData2(0).KRow(kuiNum(0)).Fsk.Np
                Grid.Rows(i - 1).HeaderCell.Value = CStr(i)
                ' LvSW 2 is 上部工下端, 1 仮想地表面 and 0 直接入力, as Get_Grid_Fsk_Data reads them back.
                If KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 2 Then
                    Grid.Rows(i - 1).Cells(0).Value = "上部工下端"
                ElseIf KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 1 Then
                    Grid.Rows(i - 1).Cells(0).Value = "仮想地表面"
                Else
                    Grid.Rows(i - 1).Cells(0).Value = "直接入力"
                End If
                ' Column 1 is written only for direct input (LvSW 0); for the other two kinds this
                ' routine leaves column 1 as it was.
                If KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 0 Then
                    Grid.Rows(i - 1).Cells(1).Value = Format(KuiData2(0).KRow(kuiNum(0)).Fsk.LvHe(i), "#0.000")
                End If
                Grid.Rows(i - 1).Cells(2).Value = Format(KuiData2(0).KRow(kuiNum(0)).Fsk.DVal(i), "#0.000")
                If KuiData2(0).KRow(kuiNum(0)).Fsk.Bosk(i) = 0 Then
                    Grid.Rows(i - 1).Cells(3).Value = "防食なし"
                Else
                    Grid.Rows(i - 1).Cells(3).Value = "電気防食"
                End If
            Next i
            ' After the loop i is Np+1, so clearing continues from the first unused row; with Np =
            ' 3, rows 4 and 5 are blanked.
            For i = i To 5
                Grid.Rows(i - 1).HeaderCell.Value = ""
                For j = 0 To 3
                    Grid.Rows(i - 1).Cells(j).Value = ""
                Next j
            Next i
        Else
            For i = 1 To 5
                Grid.Rows(i - 1).HeaderCell.Value = ""
                For j = 0 To 3
                    Grid.Rows(i - 1).Cells(j).Value = ""
                Next j
            Next i
        End If
        Grid.Set_GridofCellEditData()
        Grid.ClearSelection()
        chk = Grid.AEC_LineNoFlag
        ' Making (0,0) current and then deselecting it and its row leaves a current cell with
        ' nothing highlighted.
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub
    '
    'グリッドデータをソースデータへセットする
    Private Sub Get_Grid_Fsk_Data(ByVal Grid As AEC_GRID)

        Dim np As Integer
        Dim i As Integer

        ' EndEdit commits the cell being edited so its text is in Value before the rows are read.
        Grid.EndEdit()
        np = 0
        ' np counts the leading rows that have both a level kind (column 0) and a value (column
        ' 2), and the first incomplete row ends the count; with rows 1-2 full, row 3 missing
        ' column 2 and row 4 full, np is 2 and row 4 is ignored.
        For i = 0 To 5 - 1
            If Grid.Rows(i).Cells(0).Value <> "" And Grid.Rows(i).Cells(2).Value <> "" Then
                np = np + 1
            Else
                Exit For
            End If
        Next i
        ' Nothing is stored when kuiNum(0) is zero or negative.
        If kuiNum(0) > 0 Then
            If np <> KuiData2(0).KRow(kuiNum(0)).Fsk.Np Then
                KuiData2(0).KRow(kuiNum(0)).Fsk.Np = np
            End If
            For i = 1 To KuiData2(0).KRow(kuiNum(0)).Fsk.Np
                KuiData2(0).KRow(kuiNum(0)).Fsk.LvMj(i) = Grid.Rows(i - 1).Cells(0).Value
                ' Any column 0 text other than the two labels counts as direct input, and only
                ' then is the column 1 height read; Val gives 0 for an empty or non-numeric cell.
                If KuiData2(0).KRow(kuiNum(0)).Fsk.LvMj(i) = "上部工下端" Then
                    KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 2
                ElseIf KuiData2(0).KRow(kuiNum(0)).Fsk.LvMj(i) = "仮想地表面" Then
                    KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 1
                Else
                    KuiData2(0).KRow(kuiNum(0)).Fsk.LvSW(i) = 0
                    KuiData2(0).KRow(kuiNum(0)).Fsk.LvHe(i) = Val(Grid.Rows(i - 1).Cells(1).Value)
                End If
                KuiData2(0).KRow(kuiNum(0)).Fsk.DVal(i) = Val(Grid.Rows(i - 1).Cells(2).Value)
                ' Any text other than "防食なし" stores Bosk = 1.
                If Grid.Rows(i - 1).Cells(3).Value = "防食なし" Then
                    KuiData2(0).KRow(kuiNum(0)).Fsk.Bosk(i) = 0
                Else
                    KuiData2(0).KRow(kuiNum(0)).Fsk.Bosk(i) = 1
                End If
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Lays out the pile-section grid with nine fixed attribute rows and one column per pile
    ''' column, taking the column count from the number typed in Txt_gm02(1).
    ''' </summary>
    Private Sub Set_Grid_KuiSun(ByVal Grid As AEC_GRID)

        Dim Wdth As Single
        Dim Hght As Single
        Dim i As Integer

        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.ColumnHeadersHeight = 20
        Grid.RowHeadersWidth = 160
        Wdth = Grid.RowHeadersWidth + 2
        Hght = Grid.ColumnHeadersHeight + 2
        Grid.SelectionMode = DataGridViewSelectionMode.CellSelect
        Grid.Set_GridofRowCount_TxtAll(CInt(Val(Txt_gm02(1).Text)))
        Grid.RowCount = 9
        For i = 0 To CInt(Val(Txt_gm02(1).Text) - 1)
            Grid.Columns(i).HeaderText = CStr(i + 1) & "列目"
        Next i
        For i = 0 To Grid.RowCount - 1
            Grid.Rows(i).Height = 16
        Next i
        For i = 0 To Grid.Columns.Count - 1
            Grid.Columns(i).Width = 60
        Next i
        ' The width is always sized for eight 60-pixel columns, whatever the column count: 160 + 2
        ' + 8 × 60 = 642. The height is 20 + 2 + 9 × 16 = 166, plus 18 gives 184.
        Wdth = Wdth + Grid.Columns(0).Width * 8
        Hght = Hght + Grid.Rows(0).Height * Grid.RowCount
        Grid.Width = CInt(Wdth)
        Grid.Height = CInt(Hght + 18)

        Grid.TopLeftHeaderCell.Value = "法線直角方向　"
        Grid.Rows(0).HeaderCell.Value = "杭種　"
        Grid.Rows(1).HeaderCell.Value = "杭長(m)　"
        Grid.Rows(2).HeaderCell.Value = "傾斜角　"
        Grid.Rows(3).HeaderCell.Value = "杭径(mm)　"
        Grid.Rows(4).HeaderCell.Value = "杭厚さ１(mm)　"
        Grid.Rows(5).HeaderCell.Value = "断面変化長さ(m)　"
        Grid.Rows(6).HeaderCell.Value = "杭厚さ２(mm)　"
        Grid.Rows(7).HeaderCell.Value = "杭種２　"
        Grid.Rows(8).HeaderCell.Value = "カタログ値　"

        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        Grid.Set_CellColorSelected(System.Drawing.Color.White, System.Drawing.Color.Navy)

    End Sub
    ''' <summary>
    ''' Fills column i-1 from KRow(i) of KuiData2(KuHNum(1)) for i = 1 to the count in Txt_gm02(1).
    ''' kui code 0 is shown as SKK400 and any other code as SKK490; Ktlog 0 is shown as "────" and
    ''' any other value as 使用.
    ''' </summary>
    Public Sub Set_Grid_KuiSun_Data(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim j As Integer

        For i = 1 To CInt(Val(Txt_gm02(1).Text))
            If KuiData2(KuHNum(1)).KRow(i).Kui.kui(0) = 0 Then
                Grid.Rows(0).Cells(i - 1).Value = "SKK400"
            Else
                Grid.Rows(0).Cells(i - 1).Value = "SKK490"
            End If
            Grid.Rows(1).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.length, "#0.000")
            Grid.Rows(2).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.Keisya, "#0.000")
            Grid.Rows(3).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.Kuikei, "#0.0")
            Grid.Rows(4).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.Atsusa(0), "#0.0")
            Grid.Rows(5).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.HenkaPos, "#0.000")
            Grid.Rows(6).Cells(i - 1).Value = Format(KuiData2(KuHNum(1)).KRow(i).Kui.Atsusa(1), "#0.0")
            If KuiData2(KuHNum(1)).KRow(i).Kui.kui(1) = 0 Then
                Grid.Rows(7).Cells(i - 1).Value = "SKK400"
            Else
                Grid.Rows(7).Cells(i - 1).Value = "SKK490"
            End If
            If KuiData2(KuHNum(1)).KRow(i).Kui.Ktlog = 0 Then
                Grid.Rows(8).Cells(i - 1).Value = "────"
            Else
                Grid.Rows(8).Cells(i - 1).Value = "使用"
            End If
        Next i
        ' Every cell is then made read-only, so this grid only displays the values.
        For i = 0 To Grid.Columns.Count - 1
            For j = 0 To Grid.Rows.Count - 1
                Grid.Rows(j).Cells(i).ReadOnly = True
            Next j
        Next i
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
        ' Selection switches from the per-cell mode set in Set_Grid_KuiSun to selecting whole
        ' columns by their headers.
        Grid.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect

    End Sub
    ''' <summary>
    ''' Reverses Set_Grid_KuiSun_Data by turning the labels back into codes and the text back into
    ''' numbers.
    ''' </summary>
    Public Sub Get_Grid_KuiSun_Data(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim j As Integer

        ' When KuHNum(1) is 0, nothing is stored, so KuiData2(0) is never written from this grid.
        If KuHNum(1) = 0 Then Exit Sub
        For i = 1 To CInt(Val(Txt_gm02(1).Text))
            ' Labels are compared exactly: any text other than "SKK400" stores code 1, any text
            ' other than "────" stores Ktlog 1, and Val turns an empty numeric cell into 0.
            If Grid.Rows(0).Cells(i - 1).Value = "SKK400" Then
                KuiData2(KuHNum(1)).KRow(i).Kui.kui(0) = 0
            Else
                KuiData2(KuHNum(1)).KRow(i).Kui.kui(0) = 1
            End If
            KuiData2(KuHNum(1)).KRow(i).Kui.length = Val(Grid.Rows(1).Cells(i - 1).Value)
            KuiData2(KuHNum(1)).KRow(i).Kui.Keisya = Val(Grid.Rows(2).Cells(i - 1).Value)
            KuiData2(KuHNum(1)).KRow(i).Kui.Kuikei = Val(Grid.Rows(3).Cells(i - 1).Value)
            KuiData2(KuHNum(1)).KRow(i).Kui.Atsusa(0) = Val(Grid.Rows(4).Cells(i - 1).Value)
            KuiData2(KuHNum(1)).KRow(i).Kui.HenkaPos = Val(Grid.Rows(5).Cells(i - 1).Value)
            KuiData2(KuHNum(1)).KRow(i).Kui.Atsusa(1) = Val(Grid.Rows(6).Cells(i - 1).Value)
            If Grid.Rows(7).Cells(i - 1).Value = "SKK400" Then
                KuiData2(KuHNum(1)).KRow(i).Kui.kui(1) = 0
            Else
                KuiData2(KuHNum(1)).KRow(i).Kui.kui(1) = 1
            End If
            If Grid.Rows(8).Cells(i - 1).Value = "────" Then
                KuiData2(KuHNum(1)).KRow(i).Kui.Ktlog = 0
            Else
                KuiData2(KuHNum(1)).KRow(i).Kui.Ktlog = 1
            End If
        Next i
        For i = 0 To Grid.Columns.Count - 1
            For j = 0 To Grid.Rows.Count - 1
                Grid.Rows(j).Cells(i).ReadOnly = True
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' Builds an unbound one-column grid (本数) with three rows; the user cannot add, delete or
    ''' resize rows or columns.
    ''' </summary>
    Private Sub Set_GridofTKNum(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim wdth As Integer
        Dim hght As Integer
        Dim colms(0) As DataGridViewTextBoxColumn

        colms(0) = New DataGridViewTextBoxColumn
        Grid.Columns.Add(colms(0))
        Grid.Columns(0).DataPropertyName = "I_TKDN"
        Grid.Columns(0).Name = "I_TKDN"
        Grid.AllowUserToAddRows = False 'マウスによる行追加不可
        Grid.AllowUserToDeleteRows = False 'マウスによる行削除不可
        Grid.AllowUserToResizeRows = False   'マウスによる行サイズ
        Grid.AllowUserToResizeColumns = False

        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.RowHeadersWidth = 27
        Grid.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        Grid.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Grid.Columns(0).HeaderText = "本数"

        Grid.Columns(0).DefaultCellStyle.BackColor = System.Drawing.Color.White
        Grid.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Grid.Columns(0).DefaultCellStyle.SelectionBackColor = Color.Cyan
        Grid.Columns(0).DefaultCellStyle.SelectionForeColor = Color.Black

        ' These assignments override the same properties set just above, so a selected cell is
        ' drawn white on black, the same as an unselected one.
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns(0).DefaultCellStyle.BackColor = System.Drawing.Color.White
        Grid.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Grid.Columns(0).DefaultCellStyle.SelectionBackColor = Color.White
        Grid.Columns(0).DefaultCellStyle.SelectionForeColor = Color.Black
        Grid.Columns(0).Width = 40
        Grid.RowCount = 3
        ' Width is 27 + 40 + 2 = 69; height is the header height plus 3 × 15, plus 2.
        wdth = Grid.RowHeadersWidth + Grid.Columns(0).Width
        hght = Grid.ColumnHeadersHeight
        For i = 0 To 2
            Grid.Rows(i).Height = 15
            hght = hght + Grid.Rows(i).Height
        Next i
        Grid.Height = hght + 2
        Grid.Width = wdth + 2
        Grid.Set_KetaMoji(0, "##0", True)
        Grid.AEC_LineNoFlag = True
        Grid.AEC_EnterFlg = True

    End Sub
    ''' <summary>
    ''' Shows the first TKDan(Index) values of TKDN(Index, ·) for Bm(n), numbered from 1, and blanks
    ''' the remaining rows.
    ''' </summary>
    Private Sub Set_GridofTKNum_Data(ByVal Index As Integer, ByVal n As Integer, ByVal Grid As AEC_GRID)

        Dim i As Integer

        For i = 0 To Blgdata.Jobuko.PC.Bm(n).TKDan(Index) - 1
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
            Grid.Rows(i).Cells(0).Value = Format(Blgdata.Jobuko.PC.Bm(n).TKDN(Index, i), "#0")
        Next i
        For i = Blgdata.Jobuko.PC.Bm(n).TKDan(Index) To Grid.RowCount - 1
            Grid.Rows(i).HeaderCell.Value = ""
            Grid.Rows(i).Cells(0).Value = ""
        Next i
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub
    '
    'グリッドデータをソースデータへセットする
    Private Sub Get_GridofTKNum_Data(ByVal Index As Integer, ByVal n As Integer, ByVal Grid As AEC_GRID)

        Dim np As Integer
        Dim i As Integer

        ' EndEdit commits any pending edit before the cells are read.
        Grid.EndEdit()
        np = 0
        ' TKDan becomes the number of leading non-empty rows, and the first empty row ends the
        ' count.
        For i = 0 To Grid.RowCount - 1
            If Grid.Rows(i).Cells(0).Value <> "" Then
                np = np + 1
            Else
                Exit For
            End If
        Next i
        If Blgdata.Jobuko.PC.Bm(n).TKDan(Index) <> np Then Blgdata.Jobuko.PC.Bm(n).TKDan(Index) = np
        For i = 0 To Blgdata.Jobuko.PC.Bm(n).TKDan(Index) - 1
            ' CInt rounds the Val result to the nearest integer, with halves going to even: "2.5"
            ' gives 2, "3.5" gives 4, and non-numeric text gives 0.
            Blgdata.Jobuko.PC.Bm(n).TKDN(Index, i) = CInt(Val(Grid.Rows(i).Cells(0).Value))
        Next i

    End Sub
    ''' <summary>
    ''' Resizes the support array, then fills a two-column grid with one row per position holding
    ''' the a and b values.
    ''' </summary>
    Private Sub Set_Grid_UkeDan_Data(ByVal Grid As AEC_GRID)

        Dim i As Integer
        Dim wdth As Integer
        Dim hght As Integer

        wdth = 180
        ' Get_UkeDan_Dn_AB resizes Dn to the row count with ReDim Preserve, and Init(1) keeps SKj,
        ' so the rows show the values entered earlier.
        Get_UkeDan_Dn_AB()
        ' The row count comes from Blgdata.Num at the index UkehariPos.
        i = Blgdata.Num(Blgdata.Kihon.UkehariPos)
        ' The height set below is the header height plus 75, which is five 15-pixel rows, so from
        ' six rows on the rows no longer fit and the grid is made 18 pixels wider.
        If i >= 6 Then
            Grid.Width = wdth + 18
        Else
            Grid.Width = wdth
        End If

        ' Np and RowCount are given the same count, and Get_Grid_UkeDan_Data later reads back
        ' exactly Np rows.
        Blgdata.Jobuko.PC.Ukehari.Np = i
        Grid.RowCount = i
        For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
            Grid.Rows(i - 1).HeaderCell.Value = CStr(i) & "列目"
            Grid.Rows(i - 1).Cells(0).Value = Format(Blgdata.Jobuko.PC.Ukehari.Dn(i).a, "0.000")
            Grid.Rows(i - 1).Cells(1).Value = Format(Blgdata.Jobuko.PC.Ukehari.Dn(i).b, "0.000")
            Grid.Rows(i - 1).Height = 15
        Next i
        hght = Grid.ColumnHeadersHeight + 75
        Grid.Height = hght + 2
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub
    ''' <summary>
    ''' Sets Np and the upper bound of Dn from Num(0) when UkehariPos is 0, and from Num(1)
    ''' otherwise. With upper bound n, Dn holds n+1 elements; the grids use indices 1 to Np, and
    ''' element 0 is never shown.
    ''' </summary>
    Private Sub Get_UkeDan_Dn_AB()

        Dim i As Integer
        Dim d(1) As Double

        If Blgdata.Kihon.UkehariPos = 0 Then
            i = Blgdata.Num(0)
            Blgdata.Jobuko.PC.Ukehari.Np = i
            ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(i)
        Else
            i = Blgdata.Num(1)
            Blgdata.Jobuko.PC.Ukehari.Np = i
            ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(i)
        End If
        ' Init(1) is called on every element, including element 0.
        For i = 0 To Blgdata.Jobuko.PC.Ukehari.Dn.Length - 1
            Blgdata.Jobuko.PC.Ukehari.Dn(i).Init(1)
        Next i

    End Sub
    ''' <summary>
    ''' Chk becomes 1 when any Grid1 column 0 value is 0 (an empty cell also reads as 0). It also
    ''' becomes 1 when any pile KRow(1..KuiCount(1)) of KuiData2(1..KuiCount(0)) has Kuikei 0. Grid2
    ''' is then refilled and redrawn.
    ''' </summary>
    Private Sub Chk_Grid_UkeDan_Data(ByVal Grid1 As AEC_GRID, ByVal Grid2 As AEC_GRID)

        Dim Chk As Integer
        Dim i, j As Integer

        Chk = 0
        For j = 0 To Grid1.RowCount - 1
            If Val(Grid1.Rows(j).Cells(0).Value) = 0 Then
                Chk = 1
                Exit For
            End If
        Next j
        For i = 1 To Blgdata.Kihon.KuiCount(0)
            For j = 1 To Blgdata.Kihon.KuiCount(1)
                If KuiData2(i).KRow(j).Kui.Kuikei = 0 Then Chk = 1
            Next j
        Next i
        ' Checking Op_gm1(2) selects mode 0, and any other choice selects mode 1. The check, width
        ' and drawing steps follow in that order, after the data is set.
        If Op_gm1(2).Checked = True Then
            Set_Grid_HoroLen_Data(Grid2, 0)
        Else
            Set_Grid_HoroLen_Data(Grid2, 1)
        End If
        Set_Grid_HoroLen_Chk_Data(Grid2)
        Set_Grid_HoroLen_Width(Grid2)
        DrawHoroLength(1, 1, Grid2, Pic_bm(5), Pic_gm(5))

    End Sub
    '
    'グリッドデータをソースデータへセットする
    Private Sub Get_Grid_UkeDan_Data(ByVal Grid As AEC_GRID)

        Dim i As Integer

        Grid.EndEdit()
        ' Writes the a and b columns into Dn(1..Np), so Dn must already be sized for Np by
        ' Get_UkeDan_Dn_AB. Empty cells store 0.
        For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
            Blgdata.Jobuko.PC.Ukehari.Dn(i).a = Val(Grid.Rows(i - 1).Cells(0).Value)
            Blgdata.Jobuko.PC.Ukehari.Dn(i).b = Val(Grid.Rows(i - 1).Cells(1).Value)
        Next i

    End Sub
    ''' <summary>
    ''' Builds a read-only one-column grid of eight section values in the ＭＳ ゴシック font, each row
    ''' labelled in its header.
    ''' </summary>
    Private Sub Set_Grid_Horo(ByVal Grid As AEC_GRID, ByVal Index As Integer)

        Dim i As Integer
        Dim wdth As Integer
        Dim hght As Integer
        Dim fnt As Object
        Dim dgcolums As DataGridViewTextBoxColumn

        fnt = New System.Drawing.Font("ＭＳ ゴシック", 9)
        dgcolums = New DataGridViewTextBoxColumn
        dgcolums.ReadOnly = True
        Grid.Columns.Add(dgcolums)
        Grid.Columns(0).DataPropertyName = "I_HORO"
        Grid.Columns(0).Name = "I_HORO"
        Grid.AllowUserToAddRows = False 'マウスによる行追加不可
        Grid.AllowUserToDeleteRows = False 'マウスによる行削除不可
        Grid.AllowUserToResizeRows = False   'マウスによる行サイズ
        Grid.AllowUserToResizeColumns = False

        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' With the column headers hidden, the height starts from 1 rather than
        ' ColumnHeadersHeight: 1 + 8 × 15 + 2 = 123. The width is 68 + 65 + 2 = 135.
        Grid.ColumnHeadersVisible = False
        Grid.RowCount = 8
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.RowHeadersDefaultCellStyle.Font = fnt
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns(0).DefaultCellStyle.Font = fnt
        Grid.Columns(0).ReadOnly = True
        'セル内の背景色
        Grid.Columns(0).DefaultCellStyle.BackColor = System.Drawing.Color.White
        Grid.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Grid.Columns(0).DefaultCellStyle.SelectionBackColor = Color.White
        Grid.Columns(0).DefaultCellStyle.SelectionForeColor = Color.Black
        Grid.Rows(0).HeaderCell.Value = "Ae (cm2)"
        Grid.Rows(1).HeaderCell.Value = "yue(cm )"
        Grid.Rows(2).HeaderCell.Value = "yle(cm )"
        Grid.Rows(3).HeaderCell.Value = "epe(cm )"
        Grid.Rows(4).HeaderCell.Value = "Ie (cm4)"
        Grid.Rows(5).HeaderCell.Value = "wue(cm3)"
        Grid.Rows(6).HeaderCell.Value = "wle(cm3)"
        Grid.Rows(7).HeaderCell.Value = "wpe(cm3)"
        Grid.RowHeadersWidth = 68
        Grid.Columns(0).Width = 65
        wdth = Grid.RowHeadersWidth + Grid.Columns(0).Width
        hght = 1
        For i = 0 To 7
            Grid.Rows(i).Height = 15
            hght = hght + Grid.Rows(i).Height
        Next i
        Grid.Width = wdth + 2
        Grid.Height = hght + 2

    End Sub
End Class
End Namespace
