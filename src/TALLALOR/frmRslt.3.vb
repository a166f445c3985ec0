' Builds one of sixteen fixed read-only result tables for structural check output, chosen by an
' index, on an existing grid control. The method writes the row and column captions for the chosen
' layout. It then picks the row-header and column widths and sizes the grid to the sum of its
' header and cell extents. Finally it locks and centres every cell and clears an edit flag on the
' matching entry of GridofGenk. The order matters: the rows must exist before captions are
' written, and the widths must be set before the size is computed.
Namespace JBK_PC
    Partial Public Class frmRslt
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Grid is the control to lay out and Index selects the layout; indices 0–3 are
        ''' reinforced-concrete tables and 4–15 prestressed-concrete tables. The grid's size is
        ''' derived from its own contents, so callers only need to position it.
        ''' </summary>
        Private Sub Set_Grid_Genk_SY(ByVal Grid As AEC_GRID, ByVal Index As Integer)

            ' The user may not add, delete or resize rows and columns, so the size computed
            ' further down stays correct after display.
            With Grid
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .AllowUserToResizeColumns = False
                ' Header height is fixed at the value set later, and the height sum depends on
                ' that value.
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing '列ヘッダーの固定
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '行ヘッダー中央揃え
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '列ヘッダー中央揃え

                ' An index with no matching Case writes no captions or counts. The grid keeps its
                ' existing rows and columns but still receives the default widths, sizing and
                ' locking below.
                Select Case Index
                    Case 0 '_付属資料- 鉄筋コンクリート部材　曲げ耐力の照査結果
                        ' In every case the argument equals the number of column captions written
                        ' afterwards: 2 here, 1 in cases 7 and 9, and 4 in cases 14 and 15.
                        ' RowCount is assigned after this call, so the case's own row count is the
                        ' one that remains.
                        .Set_GridofRowCount_TxtAll(2)
                        ' RowCount must be set before captions are written, because Rows(n) only
                        ' exists for n from 0 to RowCount−1. Adding a caption means raising this
                        ' count to match.
                        .RowCount = 16
                        .Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                        .Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                        .Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                        .Rows(3).HeaderCell.Value = "鉄筋径１ (mm)"
                        .Rows(4).HeaderCell.Value = "使用本数１(本)"
                        .Rows(5).HeaderCell.Value = "鉄筋径２ (mm)"
                        .Rows(6).HeaderCell.Value = "使用本数２(本)"
                        .Rows(7).HeaderCell.Value = "鉄筋径３ (mm)"
                        .Rows(8).HeaderCell.Value = "使用本数３(本)"
                        .Rows(9).HeaderCell.Value = "使用鉄筋量 As"
                        .Rows(10).HeaderCell.Value = "f'cd"
                        .Rows(11).HeaderCell.Value = "x (mm)"
                        .Rows(12).HeaderCell.Value = "鉄筋の合力Ts (kN)"
                        .Rows(13).HeaderCell.Value = "曲げ耐力 Mu (kN・m)"
                        .Rows(14).HeaderCell.Value = "γi・Md/Mu"
                        .Rows(15).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Rows 0–9 repeat the first ten labels of case 0, and rows 10–19 hold the
                    ' crack-width quantities, giving 20 rows.
                    Case 1 '_付属資料- 鉄筋コンクリート部材    ひび割れ幅の照査結果 
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 20
                        .Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                        .Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                        .Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                        .Rows(3).HeaderCell.Value = "鉄筋径１ (mm)"
                        .Rows(4).HeaderCell.Value = "使用本数１(本)"
                        .Rows(5).HeaderCell.Value = "鉄筋径２ (mm)"
                        .Rows(6).HeaderCell.Value = "使用本数２(本)"
                        .Rows(7).HeaderCell.Value = "鉄筋径３ (mm)"
                        .Rows(8).HeaderCell.Value = "使用本数３(本)"
                        .Rows(9).HeaderCell.Value = "使用鉄筋量 As"
                        .Rows(10).HeaderCell.Value = "k1"
                        .Rows(11).HeaderCell.Value = "k2"
                        .Rows(12).HeaderCell.Value = "k3"
                        .Rows(13).HeaderCell.Value = "鉄筋比 pw"
                        .Rows(14).HeaderCell.Value = "中立軸位置 x"
                        .Rows(15).HeaderCell.Value = "σc"
                        .Rows(16).HeaderCell.Value = "増加応力度"
                        .Rows(17).HeaderCell.Value = "ひび割れ幅 W"
                        .Rows(18).HeaderCell.Value = "許容ひび割れ幅"
                        .Rows(19).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Two checks share one table: rows 11–15 end in the first judgement row, and
                    ' rows 16–19 add a second quantity set ending in another judgement row.
                    Case 2 '_付属資料- 鉄筋コンクリート部材    斜め引張鉄筋の照査結果
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 20
                        .Rows(0).HeaderCell.Value = "設計用値 Vd (kN)"
                        .Rows(1).HeaderCell.Value = "鉄筋比 pw"
                        .Rows(2).HeaderCell.Value = "βd"
                        .Rows(3).HeaderCell.Value = "βp"
                        .Rows(4).HeaderCell.Value = "βn"
                        .Rows(5).HeaderCell.Value = "f'vcd"
                        .Rows(6).HeaderCell.Value = "f'wyd"
                        .Rows(7).HeaderCell.Value = "補強鉄筋径"
                        .Rows(8).HeaderCell.Value = "配置間隔"
                        .Rows(9).HeaderCell.Value = "Aw"
                        .Rows(10).HeaderCell.Value = "Z"
                        .Rows(11).HeaderCell.Value = "Vcd (kN)"
                        .Rows(12).HeaderCell.Value = "Vsd (kN)"
                        .Rows(13).HeaderCell.Value = "Vyd (kN)"
                        .Rows(14).HeaderCell.Value = "γi・Vd/Vyd"
                        .Rows(15).HeaderCell.Value = "検討結果の照査"
                        .Rows(16).HeaderCell.Value = "f'wcd"
                        .Rows(17).HeaderCell.Value = "Vwd (kN)"
                        .Rows(18).HeaderCell.Value = "γi・Vd/Vwd"
                        .Rows(19).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Fifteen rows; this layout has no f'wyd row, so the Aw and Z captions sit two
                    ' rows higher than in case 2.
                    Case 3 '_付属資料- 鉄筋コンクリート部材    角落し部の照査結果
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 15
                        .Rows(0).HeaderCell.Value = "設計用値 Vd (kN)"
                        .Rows(1).HeaderCell.Value = "βd"
                        .Rows(2).HeaderCell.Value = "βp"
                        .Rows(3).HeaderCell.Value = "βn"
                        .Rows(4).HeaderCell.Value = "f'vcd"
                        .Rows(5).HeaderCell.Value = "補強鉄筋径"
                        .Rows(6).HeaderCell.Value = "配置間隔"
                        .Rows(7).HeaderCell.Value = "Aw"
                        .Rows(8).HeaderCell.Value = "Z"
                        .Rows(9).HeaderCell.Value = "Vcd"
                        .Rows(10).HeaderCell.Value = "Vcd×0.7"
                        .Rows(11).HeaderCell.Value = "Vpd (kN)"
                        .Rows(12).HeaderCell.Value = "σwd"
                        .Rows(13).HeaderCell.Value = "σwdの制限値"
                        .Rows(14).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Same 13-row layout as cases 10 and 11 but without a top-left caption.
                    Case 4 '_付属資料- プレストレストコンクリート部材  曲げ耐力の照査結果
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 13

                        .Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                        .Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                        .Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                        .Rows(3).HeaderCell.Value = "PC鋼材 (mm)"
                        .Rows(4).HeaderCell.Value = "使用本数(本)"
                        .Rows(5).HeaderCell.Value = "使用鉄筋量 As"
                        .Rows(6).HeaderCell.Value = "f'cd"
                        .Rows(7).HeaderCell.Value = "x (mm)"
                        .Rows(8).HeaderCell.Value = "PC鋼材の有効応力度"
                        .Rows(9).HeaderCell.Value = "鉄筋の合力Ts (kN)"
                        .Rows(10).HeaderCell.Value = "曲げ耐力 Mu (kN・m)"
                        .Rows(11).HeaderCell.Value = "γi・Md/Mu"
                        .Rows(12).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Columns here are upper and lower edges instead of upper and lower sides.
                    ' This index also gets a 170-pixel row header and 60-pixel columns further
                    ' down.
                    Case 5 '_付属資料- プレストレストコンクリート部材　応力度の照査結果(永久荷重時)コンクリート
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 9

                        .Rows(0).HeaderCell.Value = "主桁自重"
                        .Rows(1).HeaderCell.Value = "桁間自重"
                        .Rows(2).HeaderCell.Value = "地覆自重"
                        .Rows(3).HeaderCell.Value = "舗装自重"
                        .Rows(4).HeaderCell.Value = "二次力　"
                        .Rows(5).HeaderCell.Value = "プレストレス"
                        .Rows(6).HeaderCell.Value = "合計"
                        .Rows(7).HeaderCell.Value = "0.40・f'ck/γc"
                        .Rows(8).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上縁"
                        .Columns(1).HeaderCell.Value = "下縁"

                        ' The top-left header cell carries the table title because this layout has
                        ' no separate title row.
                        .TopLeftHeaderCell.Value = "永久荷重作用時(コンクリート)"

                    ' Row labels and count are identical to case 2, so a change to one layout
                    ' normally needs the same change here.
                    Case 6 '_付属資料- プレストレストコンクリート部材    斜め引張鉄筋の照査結果
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 20
                        .Rows(0).HeaderCell.Value = "設計用値 Vd (kN)"
                        .Rows(1).HeaderCell.Value = "鉄筋比 pw"
                        .Rows(2).HeaderCell.Value = "βd"
                        .Rows(3).HeaderCell.Value = "βp"
                        .Rows(4).HeaderCell.Value = "βn"
                        .Rows(5).HeaderCell.Value = "f'vcd"
                        .Rows(6).HeaderCell.Value = "f'wyd"
                        .Rows(7).HeaderCell.Value = "補強鉄筋径"
                        .Rows(8).HeaderCell.Value = "配置間隔"
                        .Rows(9).HeaderCell.Value = "Aw"
                        .Rows(10).HeaderCell.Value = "Z"
                        .Rows(11).HeaderCell.Value = "Vcd (kN)"
                        .Rows(12).HeaderCell.Value = "Vsd (kN)"
                        .Rows(13).HeaderCell.Value = "Vyd (kN)"
                        .Rows(14).HeaderCell.Value = "γi・Vd/Vyd"
                        .Rows(15).HeaderCell.Value = "検討結果の照査"
                        .Rows(16).HeaderCell.Value = "f'wcd"
                        .Rows(17).HeaderCell.Value = "Vwd (kN)"
                        .Rows(18).HeaderCell.Value = "γi・Vd/Vwd"
                        .Rows(19).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                    ' Single unlabeled column; because column headers are hidden, the height
                    ' calculation below treats index 7 separately.
                    Case 7 '_付属資料- プレストレストコンクリート部材　主桁部のせん断力に対する応力度の照査
                        .Set_GridofRowCount_TxtAll(1)
                        .RowCount = 12

                        .Rows(0).HeaderCell.Value = "主桁有効高さ"
                        .Rows(1).HeaderCell.Value = "主桁腹部幅"
                        .Rows(2).HeaderCell.Value = "断面積"
                        .Rows(3).HeaderCell.Value = "断面一次モーメント"
                        .Rows(4).HeaderCell.Value = "断面二次モーメント"
                        .Rows(5).HeaderCell.Value = "有効プレストレス力"
                        .Rows(6).HeaderCell.Value = "垂直応力度"
                        .Rows(7).HeaderCell.Value = "せん断力"
                        .Rows(8).HeaderCell.Value = "せん断応力度"
                        .Rows(9).HeaderCell.Value = "斜め引張応力度"
                        .Rows(10).HeaderCell.Value = "斜め引張応力度の限界値"
                        .Rows(11).HeaderCell.Value = "検討結果の照査"

                        ' Once the column header is hidden, its 20-pixel height no longer takes up
                        ' space, which is why the later height sum does not start from it.
                        .ColumnHeadersVisible = False

                    Case 8 '_付属資料- プレストレストコンクリート部材　応力度の照査結果（変動荷重時）コンクリート
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 4

                        .Rows(0).HeaderCell.Value = "変動荷重　の合計"
                        .Rows(1).HeaderCell.Value = "永久荷重　の合計"
                        .Rows(2).HeaderCell.Value = "曲げ応力度の合計"
                        .Rows(3).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上縁"
                        .Columns(1).HeaderCell.Value = "下縁"

                        .TopLeftHeaderCell.Value = "変動荷重作用時(コンクリート)"

                    ' One column of stresses with a 210-pixel row header, the widest, to fit the
                    ' longest captions.
                    Case 9 '_付属資料- プレストレストコンクリート部材　　応力度の照査結果（永久＋変動荷重時）PC鋼材 
                        .Set_GridofRowCount_TxtAll(1)
                        .RowCount = 10

                        .Rows(0).HeaderCell.Value = "桁間自重による増分"
                        .Rows(1).HeaderCell.Value = "地覆荷重による増分"
                        .Rows(2).HeaderCell.Value = "舗装荷重による増分"
                        .Rows(3).HeaderCell.Value = "二次力　による増分"
                        .Rows(4).HeaderCell.Value = "変動荷重による増分"
                        .Rows(5).HeaderCell.Value = "合計"
                        .Rows(6).HeaderCell.Value = "PC鋼材の有効応力度"
                        .Rows(7).HeaderCell.Value = "PC鋼材の最大引張応力度"
                        .Rows(8).HeaderCell.Value = "PC鋼材の引張応力度の限界値"
                        .Rows(9).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "応力度"

                        .TopLeftHeaderCell.Value = "永久荷重作用時(PC鋼材)"

                    ' Indices 10 and 11 share this layout and differ only in the top-left caption
                    ' chosen below.
                    Case 10, 11  '_付属資料- プレストレストコンクリート部材　曲げ耐力の照査結果 
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 13

                        .Rows(0).HeaderCell.Value = "部 材 幅 b  (mm)"
                        .Rows(1).HeaderCell.Value = "有効高さ d  (mm)"
                        .Rows(2).HeaderCell.Value = "設計用値 Md (kN・m)"
                        .Rows(3).HeaderCell.Value = "PC鋼材 (mm)"
                        .Rows(4).HeaderCell.Value = "使用本数(本)"
                        .Rows(5).HeaderCell.Value = "使用鉄筋量 As"
                        .Rows(6).HeaderCell.Value = "f'cd"
                        .Rows(7).HeaderCell.Value = "x (mm)"
                        .Rows(8).HeaderCell.Value = "PC鋼材の有効応力度"
                        .Rows(9).HeaderCell.Value = "鉄筋の合力Ts (kN)"
                        .Rows(10).HeaderCell.Value = "曲げ耐力 Mu (kN・m)"
                        .Rows(11).HeaderCell.Value = "γi・Md/Mu"
                        .Rows(12).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上側"
                        .Columns(1).HeaderCell.Value = "下側"

                        ' Inside this Case the index can only be 10 or 11, so Else always means
                        ' 11.
                        If Index = 10 Then
                            .TopLeftHeaderCell.Value = "主桁部"
                        Else
                            .TopLeftHeaderCell.Value = "桁間部"
                        End If


                    ' Indices 12 and 13 share this layout; the test below picks the caption, with
                    ' 13 falling to Else.
                    Case 12, 13 ' _付属資料- プレストレストコンクリート部材　　応力度の照査結果（永久＋プレストレス時）
                        .Set_GridofRowCount_TxtAll(2)
                        .RowCount = 6

                        .Rows(0).HeaderCell.Value = "曲げモーメント"
                        .Rows(1).HeaderCell.Value = "永久荷重での応力度"
                        .Rows(2).HeaderCell.Value = "プレストレスでの応力度"
                        .Rows(3).HeaderCell.Value = "応力度の合計"
                        .Rows(4).HeaderCell.Value = "圧縮応力度の制限値"
                        .Rows(5).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上縁"
                        .Columns(1).HeaderCell.Value = "下縁"

                        If Index = 12 Then
                            .TopLeftHeaderCell.Value = "主桁部"
                        Else
                            .TopLeftHeaderCell.Value = "桁間部"
                        End If


                    ' Four columns form two upper/lower edge pairs, so the width example below
                    ' gives 150 + 4×60 = 390 plus 2, which is 392.
                    Case 14, 15 ' _付属資料- プレストレストコンクリート部材　　応力度の照査結果（永久＋プレストレス＋変動荷重）
                        .Set_GridofRowCount_TxtAll(4)
                        .RowCount = 6

                        .Rows(0).HeaderCell.Value = "曲げモーメント"
                        .Rows(1).HeaderCell.Value = "変動荷重での応力度"
                        .Rows(2).HeaderCell.Value = "プレストレスでの応力度"
                        .Rows(3).HeaderCell.Value = "応力度の合計"
                        .Rows(4).HeaderCell.Value = "圧縮応力度の制限値"
                        .Rows(5).HeaderCell.Value = "検討結果の照査"

                        .Columns(0).HeaderCell.Value = "上縁"
                        .Columns(1).HeaderCell.Value = "下縁"
                        .Columns(2).HeaderCell.Value = "上縁"
                        .Columns(3).HeaderCell.Value = "下縁"

                        ' Within this Case, 14 gets the first caption and 15 the second.
                        If Index = 14 Then
                            .TopLeftHeaderCell.Value = "主桁部"
                        Else
                            .TopLeftHeaderCell.Value = "桁間部"
                        End If

                End Select

                ' Row-header width: 210 for indices 7 and 9, 170 for 5 and 8, and 150 for all
                ' others, including indices with no Case.
                If Index = 7 Or Index = 9 Then
                    .RowHeadersWidth = 210
                ElseIf Index = 5 Or Index = 8 Then
                    .RowHeadersWidth = 170
                Else
                    .RowHeadersWidth = 150
                End If

                ' A fixed 20-pixel header height, which the height sum below adds in for every
                ' index except 7.
                .ColumnHeadersHeight = 20

                Dim i As Integer
                ' Columns are 60 pixels wide for indices 5, 8 and 12–15, and 80 pixels otherwise.
                ' ColumnCount is whatever the grid holds after the Case ran.
                For i = 0 To .ColumnCount - 1

                    If Index = 5 Or Index = 8 Or Index = 12 Or Index = 13 Or Index = 14 Or Index = 15 Then
                        .Columns(i).Width = 60
                    Else
                        .Columns(i).Width = 80
                    End If

                Next i

                '測定する幅を取得
                Dim sumW As Single = .RowHeadersWidth
                ' Example for index 0 with two columns: 150 + 80 + 80 gives sumW = 310.
                For i = 0 To .ColumnCount - 1
                    sumW += .Columns(i).Width
                Next
                '測定する高さを取得
                Dim sumH As Single = .ColumnHeadersHeight
                ' Index 7 hides its column headers, so the 20-pixel header height is replaced by
                ' 1. The sum then starts from 1 instead of 20.
                If Index = 7 Then sumH = 1.0
                ' Row heights are read from the grid as it stands, so the total follows whatever
                ' height each row currently has. For example, 16 rows of 22 pixels plus the
                ' 20-pixel header gives 372.
                For i = 0 To .Rows.Count - 1
                    sumH += .Rows(i).Height
                Next

                ' Two extra pixels are added to each dimension over the summed extents, so index 0
                ' with two columns becomes 312 wide. Any change to widths or counts above changes
                ' the control's size automatically.
                .Width = CInt(sumW + 2)
                .Height = CInt(sumH + 2)


                Dim j As Integer
                ' Every cell is made read-only and centred one at a time, after sizing. This
                ' covers at most 20 rows by 2 columns, or 6 rows by 4 columns.
                For i = 0 To .Rows.Count - 1
                    For j = 0 To .Columns.Count - 1
                        .Rows(i).Cells(j).ReadOnly = True
                        .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Next j
                Next i
                ' The flag is cleared on the GridofGenk entry at the same Index. That entry is not
                ' necessarily the object passed in as Grid.
                GridofGenk(Index).AEC_Cell_EditFlg = False

            End With


        End Sub
    End Class

End Namespace
