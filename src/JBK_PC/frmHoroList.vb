' Edits one hollow girder section, the entry Blgdata.Jobuko.PC.Horo(FHN), through two grids:
' eleven cross-section dimensions and a list of prestressing tendons. On load, both grids are
' formatted and filled from Horo(FHN), and a scaled sketch of the section is drawn into a bitmap.
' Entering or clicking a cell redraws the sketch with that dimension or tendon picked out. OK
' checks the dimensions, then copies both grids back into Horo(FHN), computes the gross and
' transformed section properties, and refreshes the main form. Cancel closes without writing
' anything back.
Namespace JBK_PC
Public Class frmHoroList
    ''' <summary>
    ''' Drawing surface over the bitmap that frmHoroList_Load assigns to Pic_gm.Image. Every
    ''' DrawHoro call paints into it through its own Pic_bm parameter, which receives this field.
    ''' </summary>
    Dim Pic_bm As Graphics

    ''' <summary>
    ''' 構成寸法グリッド(入力テーブル)の書式設定。1列 11行で、行の並びは Set_Grid_HoroList_Data、
    ''' Get_Grid_HoroList_Data、DrawHoro と同じ（上幅, 下幅, 桁高, 頂板部高さ, 頂板部ハンチ高さ,
    ''' 中空部寸法1～6）。
    ''' </summary>
    Private Sub Set_Grid_HoroList(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim Tate As Integer, Yoko As Integer

        Grid.Set_GridofRowCount_TxtAll(1)
        ' Get_Grid_HoroList_Data, Set_Grid_HoroList_Data and DrawHoro address rows 0 to 10
        ' directly, so this row count and the row order below must stay as they are.
        Grid.RowCount = 11
        ' 確定した値は整数(mm)に整える
        Grid.Set_KetaMoji(0, "##0", True)

        Grid.Columns(0).HeaderText = "寸法(mm)"
        Grid.Rows(0).HeaderCell.Value = "上幅"
        Grid.Rows(1).HeaderCell.Value = "下幅"
        Grid.Rows(2).HeaderCell.Value = "桁高"
        Grid.Rows(3).HeaderCell.Value = "頂板部高さ"
        Grid.Rows(4).HeaderCell.Value = "頂板部ハンチ高さ"
        ' Rows 5 to 10 get the labels 中空部寸法1 to 中空部寸法6, because i − 4 runs from 1 to 6.
        For i = 5 To 10
            Grid.Rows(i).HeaderCell.Value = "中空部寸法" & CStr(i - 4)
        Next i

        Grid.RowHeadersWidth = 110
        Grid.Columns(0).Width = 60
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.ColumnHeadersHeight = 33

        ' 110 + 60 + 2 = 172, the designer width. The height fits the 11 rows: 33 + 2 + 11 × 18 = 233.
        Tate = Grid.ColumnHeadersHeight + 2
        ' A fixed 18-pixel row height keeps the computed height equal to the designer size given
        ' in the comment above.
        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).Height = 18
            Tate = Tate + Grid.Rows(i).Height
        Next i
        Yoko = Grid.RowHeadersWidth + 2
        For i = 0 To Grid.Columns.Count - 1
            Yoko = Yoko + Grid.Columns(i).Width
        Next i
        Grid.Width = Yoko
        Grid.Height = Tate

    End Sub

    ''' <summary>
    ''' PC鋼材グリッド(入力テーブル)の書式設定。列は X座標, Y座標, 鋼材径 で、Set_Grid_PCKList_Data
    ''' と Get_Grid_PCKList_Data が同じ列順で読み書きする。鋼材は空の行に書き足すので、行は 30 行
    ''' 用意し、登録済みの本数 Np がそれより多ければ Np 行にする。
    ''' </summary>
    Private Sub Set_Grid_PCKList(ByVal Grid As AEC_GRID)
        Dim i As Integer
        Dim Tate As Integer, Yoko As Integer

        Grid.Set_GridofRowCount_TxtAll(3)
        Grid.RowCount = 30
        ' Starts with 30 rows, or Np rows when more tendons are stored, so Set_Grid_PCKList_Data
        ' can write rows 0 to Np − 1 without going past the end. With Np = 34 the grid gets 34
        ' rows; with Np = 5 it keeps 30 and leaves 25 blank rows for new entries.
        If Blgdata.Jobuko.PC.Horo(FHN).Np > Grid.RowCount Then Grid.RowCount = Blgdata.Jobuko.PC.Horo(FHN).Np
        ' 確定した値は Set_Grid_PCKList_Data と同じ書式に整える
        Grid.Set_KetaMoji(0, "##0.00", True)
        Grid.Set_KetaMoji(1, "##0.00", True)
        Grid.Set_KetaMoji(2, "#0.0", True)

        Grid.Columns(0).HeaderText = "X座標(mm)"
        Grid.Columns(1).HeaderText = "Y座標(mm)"
        Grid.Columns(2).HeaderText = "鋼材径(mm)"
        ' These 1-based headers match the n that the tendon-grid handlers pass to DrawHoro as row
        ' index + 1.
        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
        Next i

        Grid.RowHeadersWidth = 40
        Grid.Columns(0).Width = 68
        Grid.Columns(1).Width = 68
        Grid.Columns(2).Width = 68
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.ColumnHeadersHeight = 33

        For i = 0 To Grid.Rows.Count - 1
            Grid.Rows(i).Height = 18
        Next i
        ' 16 rows show at a time and the rest scroll, so the width keeps 18 pixels for the
        ' vertical scroll bar: 40 + 2 + 3 × 68 + 18 = 264 wide and 33 + 2 + 16 × 18 = 323 high, the
        ' designer size.
        Tate = Grid.ColumnHeadersHeight + 2 + 16 * 18
        Yoko = Grid.RowHeadersWidth + 2
        For i = 0 To Grid.Columns.Count - 1
            Yoko = Yoko + Grid.Columns(i).Width
        Next i
        Grid.Width = Yoko + 18
        Grid.Height = Tate

    End Sub

    ''' <summary>
    ''' Grid rows map to PC indices as 0→0, 1→10, 2→7, 3→5, 4→4, 5→11, 6→12, 7→14, 8→15, 9→16 and
    ''' 10→17. Get_Grid_HoroList_Data reverses the same table, and DrawHoro uses the same indices
    ''' for its local copy, so all three must change together.
    ''' </summary>
    Private Sub Set_Grid_HoroList_Data(ByVal Grid As AEC_GRID)
        'ここでは 入力のテーブルに沿って 初期のデータをセット
        '        データセットの 行－列の順番で

        Grid.Rows(0).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(0), "##0")
        Grid.Rows(1).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(10), "##0")
        Grid.Rows(2).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(7), "##0")
        Grid.Rows(3).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(5), "##0")
        Grid.Rows(4).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(4), "##0")
        Grid.Rows(5).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(11), "##0")
        Grid.Rows(6).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(12), "##0")
        Grid.Rows(7).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(14), "##0")
        Grid.Rows(8).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(15), "##0")
        Grid.Rows(9).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(16), "##0")
        Grid.Rows(10).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PC(17), "##0")

        ' Moving the current cell to the top-left and clearing its selection leaves the grid
        ' showing no highlighted cell when it opens.
        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub

    ''' <summary>
    ''' Val turns a blank or non-numeric cell into 0, so an empty dimension is stored as 0 rather
    ''' than raising an error.
    ''' </summary>
    Private Sub Get_Grid_HoroList_Data(ByVal Grid As AEC_GRID)

        Blgdata.Jobuko.PC.Horo(FHN).PC(0) = Val(Grid.Rows(0).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(10) = Val(Grid.Rows(1).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(7) = Val(Grid.Rows(2).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(5) = Val(Grid.Rows(3).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(4) = Val(Grid.Rows(4).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(11) = Val(Grid.Rows(5).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(12) = Val(Grid.Rows(6).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(14) = Val(Grid.Rows(7).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(15) = Val(Grid.Rows(8).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(16) = Val(Grid.Rows(9).Cells(0).Value)
        Blgdata.Jobuko.PC.Horo(FHN).PC(17) = Val(Grid.Rows(10).Cells(0).Value)

        ' Two values have no grid row and are derived here. PC(3) is the girder height less rows 4
        ' and 3, and PC(13) is half of top width minus hollow dimension 6. Example: height 600,
        ' haunch 100 and top plate 150 give PC(3) = 350; top width 700 and hollow dimension 6 of
        ' 400 give PC(13) = 150.
        Blgdata.Jobuko.PC.Horo(FHN).PC(3) = Blgdata.Jobuko.PC.Horo(FHN).PC(7) - Blgdata.Jobuko.PC.Horo(FHN).PC(4) - Blgdata.Jobuko.PC.Horo(FHN).PC(5)
        Blgdata.Jobuko.PC.Horo(FHN).PC(13) = (Blgdata.Jobuko.PC.Horo(FHN).PC(0) - Blgdata.Jobuko.PC.Horo(FHN).PC(17)) / 2

    End Sub

    Private Sub Set_Grid_PCKList_Data(ByVal Grid As AEC_GRID)
        Dim i As Integer

        ' When FHN is below HoroNumber + HoroCstmNm, the name comes from the main form's combo
        ' text; otherwise the entry's stored Name is shown.
        If HoroNumber + HoroCstmNm > FHN Then
            TextBox1.Text = frmMain.Cmb_gm0200.Text
        ElseIf HoroNumber + HoroCstmNm <= FHN Then
            TextBox1.Text = Blgdata.Jobuko.PC.Horo(FHN).Name
        End If

        ' Only rows 0 to Np − 1 are filled. The remaining rows stay blank, which is what
        ' Get_Grid_PCKList_Data and DrawHoro use to find the end of the list.
        For i = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            Grid.Rows(i).HeaderCell.Value = CStr(i + 1)
            Grid.Rows(i).Cells(0).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PCK(i).X, "##0.00")
            Grid.Rows(i).Cells(1).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PCK(i).Y, "##0.00")
            Grid.Rows(i).Cells(2).Value = Format(Blgdata.Jobuko.PC.Horo(FHN).PCK(i).Kei, "#0.0")
        Next i

        Grid.CurrentCell = Grid(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False

    End Sub

    Private Sub Get_Grid_PCKList_Data(ByVal Grid As AEC_GRID)
        'グリッドから データを取得

        Dim icount As Integer
        Dim i As Integer
        icount = 0

        ' Counts rows from the top until the first row whose three cells are all blank. Rows below
        ' that blank row are ignored even if they hold data. A row with only some cells filled
        ' still counts, and its blank cells become 0 through Val.
        For i = 0 To Grid.Rows.Count - 1
            If (Grid.Rows(i).Cells(0).Value = "") And _
            (Grid.Rows(i).Cells(1).Value = "") And _
            (Grid.Rows(i).Cells(2).Value = "") Then
                Exit For
            End If
            icount = icount + 1
        Next
        ' Np and the name are stored, and Set_PCK is called with the new count, before the
        ' coordinate loop below, because that loop writes PCK(0) to PCK(Np − 1).
        Blgdata.Jobuko.PC.Horo(FHN).Np = icount
        Blgdata.Jobuko.PC.Horo(FHN).Name = TextBox1.Text
        Blgdata.Jobuko.PC.Horo(FHN).Set_PCK(icount)

        For i = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            Blgdata.Jobuko.PC.Horo(FHN).PCK(i).X = Val(Grid.Rows(i).Cells(0).Value)
            Blgdata.Jobuko.PC.Horo(FHN).PCK(i).Y = Val(Grid.Rows(i).Cells(1).Value)
            Blgdata.Jobuko.PC.Horo(FHN).PCK(i).Kei = Val(Grid.Rows(i).Cells(2).Value)
        Next i

    End Sub

    'フォーム Load処理
    '-----------------------------------------------------------------------------

    Private Sub frmHoroList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A blank or zero Young's modulus field falls back to 33. Cal_HoroShgn applies the same
        ' fallback, so the label here shows the value the calculation will use.
        Dim YOUNGS As Double
        YOUNGS = Val(frmMain.Txt_gm0203.Text)
        If YOUNGS = 0 Then
            YOUNGS = 33
        End If
        Me.Label3.Text = Format(YOUNGS, "#0.000")

        'ここで ステータスバーのテキストをクリア
        ToolStripStatusLabel1.Text = ""

        'Picture Box を設定
        Pic_gm.Image = New System.Drawing.Bitmap(Pic_gm.ClientRectangle.Width, Pic_gm.ClientRectangle.Height)

        'グラフィック表示域を作成
        Pic_bm = System.Drawing.Graphics.FromImage(Pic_gm.Image)


        'Grid(入力テーブル)の設定  
        Set_Grid_HoroList(GridofHoroSunpo)

        'データのセット
        Set_Grid_HoroList_Data(GridofHoroSunpo)


        'Grid(入力テーブル)の設定  
        Set_Grid_PCKList(GridofPCKList)

        'データのセット
        Set_Grid_PCKList_Data(GridofPCKList)


        ' Passing −1 for m, n and p draws the plain outline, hollow and tendons with nothing
        ' highlighted.
        DrawHoro(-1, -1, -1, Pic_bm, Pic_gm)
    End Sub

    'OKボタン押
    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK.Click

        '構成寸法入力データチェック
        Dim i As Integer
        ' Here GDhsn is indexed by grid row (0 to 10), not by PC index as in DrawHoro. For
        ' example, GDhsn(1) is the bottom width and GDhsn(4) is the haunch height.
        Dim GDhsn(10) As Double
        For i = 0 To GridofHoroSunpo.Rows.Count - 1
            GDhsn(i) = Val(GridofHoroSunpo.Rows(i).Cells(0).Value)
        Next
        '------------上幅=下幅+両ハンチ 
        If GDhsn(0) + GDhsn(4) * 2 <> GDhsn(1) Then
            MsgBox("上幅と両側のハンチを足し合わせた値が下幅と一致するように入力して下さい", , "入力値エラー")
            Exit Sub
        End If
        '------------桁高=中空部寸法1～5の和
        If ((GDhsn(5) <> 0) And (GDhsn(6) <> 0) And (GDhsn(7) <> 0) And (GDhsn(8) <> 0) And (GDhsn(9) <> 0) And (GDhsn(10) <> 0)) Or _
           ((GDhsn(5) = 0) And (GDhsn(6) = 0) And (GDhsn(7) = 0) And (GDhsn(8) = 0) And (GDhsn(9) = 0) And (GDhsn(10) = 0)) Then
            '全てが0またはすべてに入力
        Else
            MsgBox("中空部寸法の値が適切に入力されていません", , "入力値エラー")
            Exit Sub
        End If
        If (((GDhsn(5) <> 0) And (GDhsn(6) <> 0) And (GDhsn(7) <> 0) And (GDhsn(8) <> 0) And (GDhsn(9) <> 0)) And GDhsn(10)) Then
            ' When the hollow is entered, hollow dimensions 1 to 5 must add up to the girder
            ' height. Example: 100 + 150 + 200 + 100 + 50 = 600 passes for a height of 600.
            If GDhsn(5) + GDhsn(6) + GDhsn(7) + GDhsn(8) + GDhsn(9) <> GDhsn(2) Then
                MsgBox("中空部寸法1～5を足し合わせた値が桁高と一致するように入力して下さい", , "入力値エラー")
                Exit Sub
            End If
        End If

        '断面処理
        Get_Grid_PCKList_Data(GridofPCKList)

        Get_Grid_HoroList_Data(GridofHoroSunpo)

        '計算処理
        Cal_HoroShgn()


        '最初に、どのグリッドからコマンドボタンが押されたかを、確認する。
        If HoroNumber + HoroCstmNm > FHN Then
            frmMain.Set_Cmb_gm2_Horo(FHN)
            'ホロー桁のデータを、各グリッドにセットする。
            For i = 0 To 1
                frmMain.Set_Grid_Horo_Data(frmMain.GridofHoro(i), FHN, i)
            Next
        ElseIf HoroNumber + HoroCstmNm <= FHN Then
            HoroCstmNm = HoroCstmNm + 1
            frmMain.Set_Cmb_gm2_Horo(FHN)
        End If
        Me.Close()

    End Sub

    'キャンセルボタン押
    Private Sub Bt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel.Click
        ' Only the OK path calls the Get_ methods, so closing here leaves Horo(FHN) as it was.
        Me.Close()
    End Sub


    '縦横比1:1になるように描画
    Private Sub DrawHoro(ByVal m As Integer, ByVal n As Integer, ByVal p As Integer, ByVal Pic_bm As Graphics, ByVal Pic_gm As PictureBox)
        Dim i, j, sz As Integer
        Dim BspCx, BspCy As Single
        Dim SCAL As Single
        Dim GDhsn(32) As Double
        Dim GLhsn(32) As Single
        Dim FontSiz, FontSiz2, FontSiz3 As Font

        Dim cnt As Single
        Dim PCR As Single

        'フォント設定
        FontSiz = New System.Drawing.Font("ＭＳ Ｐゴシック", 14)
        FontSiz2 = New System.Drawing.Font("ＭＳ Ｐゴシック", 11)
        FontSiz3 = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)


        ' The whole bitmap is cleared on every call, so earlier highlights never remain.
        Pic_bm.Clear(Color.Black)


        'Pic_gmのクライアント領域の中心を取得
        BspCx = Pic_gm.ClientRectangle.Width / 2
        BspCy = Pic_gm.ClientRectangle.Height / 2

        Pic_bm.DrawString("ホロー桁", FontSiz, Brushes.White, 3, 3)

        ' The local array uses the same PC indices as Set_Grid_HoroList_Data, so the derived
        ' entries 3 and 13 below match Get_Grid_HoroList_Data.
        GDhsn(0) = Val(GridofHoroSunpo.Rows(0).Cells(0).Value)  '上幅 

        GDhsn(10) = Val(GridofHoroSunpo.Rows(1).Cells(0).Value) '下幅

        GDhsn(7) = Val(GridofHoroSunpo.Rows(2).Cells(0).Value)  '桁高

        GDhsn(5) = Val(GridofHoroSunpo.Rows(3).Cells(0).Value) '頂板部高さ
        GDhsn(4) = Val(GridofHoroSunpo.Rows(4).Cells(0).Value) '頂板部ハンチ高さ

        GDhsn(11) = Val(GridofHoroSunpo.Rows(5).Cells(0).Value)  '中空部寸法1 
        GDhsn(12) = Val(GridofHoroSunpo.Rows(6).Cells(0).Value)  '中空部寸法2 

        GDhsn(14) = Val(GridofHoroSunpo.Rows(7).Cells(0).Value)  '中空部寸法3  
        GDhsn(15) = Val(GridofHoroSunpo.Rows(8).Cells(0).Value)  '中空部寸法4  
        GDhsn(16) = Val(GridofHoroSunpo.Rows(9).Cells(0).Value)  '中空部寸法5  
        GDhsn(17) = Val(GridofHoroSunpo.Rows(10).Cells(0).Value) '中空部寸法6  

        GDhsn(3) = GDhsn(7) - GDhsn(4) - GDhsn(5)                '底板部高さ
        GDhsn(13) = (GDhsn(0) - GDhsn(17)) / 2                   '中空幅

        ' Each millimetre value is divided by 15 here and later multiplied by dx = 4.5, so one
        ' millimetre becomes 0.3 pixel on both axes. Example: a 700 mm top width is 46.67 units,
        ' or 210 pixels.
        For j = 0 To 31
            GLhsn(j) = CSng(GDhsn(j) / 15)
        Next j


        '断面外形
        Dim dx As Single = 9 / 2
        ' Traces the outline clockwise on screen. The bottom width (index 10) is the lower edge.
        ' The right side rises by index 5, slants in to the top width over index 4, runs up to the
        ' upper edge, and the left side mirrors this using index 3.
        Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2)
        Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5))

        Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx + dx * GLhsn(0) / 2, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(5) + GLhsn(4)))

        Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(0) / 2, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(5) + GLhsn(4)), BspCx + dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2)
        Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2)

        Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3))

        Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3), BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5))
        Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2)

        '中空部
        If GLhsn(11) > 0 And GLhsn(12) > 0 Then
            Pic_bm.DrawLine(Pens.White, BspCx, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
            Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(16) + GLhsn(15)))

            Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(16) + GLhsn(15)), BspCx - dx * GLhsn(0) / 2 + dx * (GLhsn(13) + GLhsn(15)), BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16))
            Pic_bm.DrawLine(Pens.White, BspCx - dx * GLhsn(0) / 2 + dx * (GLhsn(13) + GLhsn(15)), BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx + dx * GLhsn(0) / 2 - dx * (GLhsn(13) + GLhsn(15)), BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16))
            Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(0) / 2 - dx * (GLhsn(13) + GLhsn(15)), BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(16) + GLhsn(15)))
            Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(16) + GLhsn(15)), BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
            Pic_bm.DrawLine(Pens.White, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11))
        End If

        'PC鋼材
        cnt = 0
        Dim Nh As Single
        Dim Nv As Single
        ' Counts tendons the same way as Get_Grid_PCKList_Data, stopping at the first row whose
        ' three cells are all blank.
        For i = 0 To GridofPCKList.Rows.Count - 1
            If (GridofPCKList.Rows(i).Cells(0).Value = "") And _
            (GridofPCKList.Rows(i).Cells(1).Value = "") And _
            (GridofPCKList.Rows(i).Cells(2).Value = "") Then
                Exit For
            End If
            cnt = cnt + 1
        Next

        ' Tendon dots have radius 2.5 pixels, so each is 5 pixels wide. A highlighted tendon later
        ' uses radius 3.
        PCR = 2.5
        For j = 0 To CSng((cnt - 1))
            Nh = CSng(Val(GridofPCKList.Rows(j).Cells(0).Value))
            Nv = CSng(Val(GridofPCKList.Rows(j).Cells(1).Value))
            Nh = CSng(Nh / 15)
            Nv = CSng(Nv / 15)
            ' Each tendon is drawn at +X and −X, mirrored about the centre line. A tendon with X =
            ' 0 is drawn twice in the same place. Y is measured upward from the lower edge of the
            ' sketch.
            For sz = 0 To 1
                Pic_bm.FillEllipse(Brushes.White, CSng(BspCx + dx * Nh * (-1) ^ sz) - PCR, BspCy + dx * GLhsn(7) / 2 - dx * Nv - PCR, PCR * 2, PCR * 2)
            Next
        Next


        ' SCAL sets label offsets. For a two-character label, Longes / 2 × 0.8 × 20 = 16 pixels,
        ' which shifts the label left to centre it above or below the section.
        SCAL = 0.8
        If m > 0 Then
            Select Case m
                Case 1
                    ' Top width: extension lines run from 7 to 47 pixels above the upper edge, the
                    ' dimension line sits at 40, and each end gets two arrowhead strokes offset by
                    ' ax and ay.
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 7, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 47)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx + dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 7, BspCx + dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 47)
                    Moji = "上幅"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - (Longes / 2) * SCAL * 20, BspCy - dx * GLhsn(7) / 2 - 40 - SCAL * 20)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 40, BspCx + dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 40)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 40, (BspCx - dx * GLhsn(0) / 2 + ay), BspCy - dx * GLhsn(7) / 2 - 40 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy - dx * GLhsn(7) / 2 - 40, (BspCx - dx * GLhsn(0) / 2 + ay), BspCy - dx * GLhsn(7) / 2 - 40 - ax)
                    Pic_bm.DrawLine(Pens.Yellow, (BspCx + dx * GLhsn(0) / 2), BspCy - dx * GLhsn(7) / 2 - 40, (BspCx + dx * GLhsn(0) / 2 - ay), BspCy - dx * GLhsn(7) / 2 - 40 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, (BspCx + dx * GLhsn(0) / 2), BspCy - dx * GLhsn(7) / 2 - 40, (BspCx + dx * GLhsn(0) / 2 - ay), BspCy - dx * GLhsn(7) / 2 - 40 - ax)

                ' Bottom width: the same layout as case 1, mirrored below the lower edge, with
                ' extensions 7 to 47 pixels down and the dimension line at 40.
                Case 2
                    Moji = "下幅"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - (Longes / 2) * SCAL * 20, BspCy + dx * GLhsn(7) / 2 + 40 - SCAL * 20)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 7, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 47)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 7, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 47)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 40, BspCx + dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 40)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 40, (BspCx - dx * GLhsn(10) / 2 + ay), BspCy + dx * GLhsn(7) / 2 + 40 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 + 40, (BspCx - dx * GLhsn(10) / 2 + ay), BspCy + dx * GLhsn(7) / 2 + 40 - ax)
                    Pic_bm.DrawLine(Pens.Yellow, (BspCx + dx * GLhsn(10) / 2), BspCy + dx * GLhsn(7) / 2 + 40, (BspCx + dx * GLhsn(10) / 2 - ay), BspCy + dx * GLhsn(7) / 2 + 40 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, (BspCx + dx * GLhsn(10) / 2), BspCy + dx * GLhsn(7) / 2 + 40, (BspCx + dx * GLhsn(10) / 2 - ay), BspCy + dx * GLhsn(7) / 2 + 40 - ax)

                Case 3
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 7, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 47, BspCy + dx * GLhsn(7) / 2)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 - 7, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 47, BspCy - dx * GLhsn(7) / 2)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 40, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 40, BspCy + dx * GLhsn(7) / 2)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 40, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 40 + ax, BspCy - dx * GLhsn(7) / 2 + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 40, BspCy - dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 40 - ax, BspCy - dx * GLhsn(7) / 2 + ay)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 40, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 40 + ax, BspCy + dx * GLhsn(7) / 2 - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 40, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 40 - ax, BspCy + dx * GLhsn(7) / 2 - ay)

                    Moji = "桁高"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - dx * GLhsn(10) / 2 - 40 - (Longes * SCAL * 10) - 2, BspCy - SCAL * 10)

                ' Row 3 height: a vertical dimension 20 pixels left of the section, from the lower
                ' edge up by index 5, which is the straight part of the wide slab in the sketch.
                Case 4
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 20 + ax, BspCy + dx * GLhsn(7) / 2 - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 20 - ax, BspCy + dx * GLhsn(7) / 2 - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 20 + ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 20 - ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) + ay)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 7, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 7, BspCy + dx * GLhsn(7) / 2, BspCx - dx * GLhsn(10) / 2 - 27, BspCy + dx * GLhsn(7) / 2)

                    Moji = "高さ"
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - dx * GLhsn(10) / 2 - 20 + 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) / 2 - SCAL * 10)
                ' Haunch height: the vertical dimension covers the slanted segment between index 5
                ' and index 3. A horizontal dimension 30 pixels above the slab shows the haunch's
                ' horizontal extent between the two widths.
                Case 5
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 7, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 - 7, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3), BspCx - dx * GLhsn(10) / 2 - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3))

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 20, BspCx - dx * GLhsn(10) / 2 - 20, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3) + 20)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 20 + ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5), BspCx - dx * GLhsn(10) / 2 - 20 - ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3), BspCx - dx * GLhsn(10) / 2 - 20 + ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 20, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3), BspCx - dx * GLhsn(10) / 2 - 20 - ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3) - ay)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 7, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 37)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2 - 10, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30, BspCx - dx * GLhsn(0) / 2 + 10, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30, BspCx - dx * GLhsn(10) / 2 - ay, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(10) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30, BspCx - dx * GLhsn(10) / 2 - ay, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30 - ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30, BspCx - dx * GLhsn(0) / 2 + ay, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30, BspCx - dx * GLhsn(0) / 2 + ay, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(5) - 30 - ax)

                    Moji = "ハンチ"
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - dx * GLhsn(10) / 2 - 20 + 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(3) + dx * GLhsn(4) / 2 - SCAL * 10)

                ' Hollow dimension 1: a vertical dimension 27 pixels left of the centre line, from
                ' the lower edge up by index 11, which is where the hollow's lowest point sits.
                Case 6
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27, BspCy + dx * GLhsn(7) / 2)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 7, BspCy + dx * GLhsn(7) / 2, BspCx - 33, BspCy + dx * GLhsn(7) / 2)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 7, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 33, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2, BspCx - 27 + ax, BspCy + dx * GLhsn(7) / 2 - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2, BspCx - 27 - ax, BspCy + dx * GLhsn(7) / 2 - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27 + ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27 - ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) + ay)

                    Moji = "中空部寸法1"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - 27 - (Longes * SCAL * 10) - 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) / 2 - SCAL * 10)

                ' Hollow dimension 2: stacked directly on dimension 1, from index 11 up to index
                ' 11 + 12.
                Case 7
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 7, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 33, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 7, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 33, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27 + ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11), BspCx - 27 - ax, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 27 + ax, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 27 - ax, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) + ay)

                    Moji = "中空部寸法2"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - 27 - (Longes * SCAL * 10) - 2, BspCy + dx * GLhsn(7) / 2 - dx * GLhsn(11) - dx * GLhsn(12) / 2 - SCAL * 10)

                ' Hollow dimension 3: the straight side of the hollow, between the top of
                ' dimension 2 and the point indices 15 + 16 below the upper edge. The label is
                ' centred using index 14.
                Case 8
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 20, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 20, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)))

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 27 + ax, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)), BspCx - 27 - ax, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27 + ax, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27 - ax, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)) + ay)

                    Moji = "中空部寸法3"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - 27 - (Longes * SCAL * 10) - 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) + dx * GLhsn(15) + dx * GLhsn(14) / 2 - SCAL * 10)

                ' Hollow dimension 4: the upper slanted part of the hollow, from indices 15 + 16
                ' up to index 16 below the upper edge.
                Case 9
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 20, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 20, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)))

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27 + ax, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)), BspCx - 27 - ax, BspCy - dx * GLhsn(7) / 2 + dx * (GLhsn(15) + GLhsn(16)) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 27 + ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 27 - ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) + ay)

                    Moji = "中空部寸法4"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - 27 - (Longes * SCAL * 10) - 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) + dx * GLhsn(15) / 2 - SCAL * 10)

                ' Hollow dimension 5: from the hollow's top line, index 16 below the upper edge,
                ' up to the upper edge itself.
                Case 10
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 27, BspCy - dx * GLhsn(7) / 2)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 20, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16))
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + 7, BspCy - dx * GLhsn(7) / 2, BspCx - 20, BspCy - dx * GLhsn(7) / 2)

                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 27 + ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16), BspCx - 27 - ax, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) - ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2, BspCx - 27 + ax, BspCy - dx * GLhsn(7) / 2 + ay)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - 27, BspCy - dx * GLhsn(7) / 2, BspCx - 27 - ax, BspCy - dx * GLhsn(7) / 2 + ay)

                    Moji = "中空部寸法5"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - 27 - (Longes * SCAL * 10) - 2, BspCy - dx * GLhsn(7) / 2 + dx * GLhsn(16) / 2 - SCAL * 10)

                ' Hollow dimension 6: a horizontal dimension across the hollow's full width, 7
                ' pixels above its lower corners. The width is top width minus twice index 13,
                ' which is dimension 6 itself.
                Case 11
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + ay, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7, BspCx - dx * GLhsn(0) / 2 + dx * GLhsn(13) + ay, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7 - ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13) - ay, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7 + ax)
                    Pic_bm.DrawLine(Pens.Yellow, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13), BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7, BspCx + dx * GLhsn(0) / 2 - dx * GLhsn(13) - ay, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7 - ax)

                    Moji = "中空部寸法6"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - (Longes / 2) * SCAL * 10, BspCy + dx * GLhsn(7) / 2 - dx * (GLhsn(11) + GLhsn(12)) - 7 - SCAL * 20)

            End Select
        End If


        ' Redraws tendon row n in cyan over its white dots, after a vertical centre line that
        ' reaches 10 pixels beyond both edges. This needs n to be at most the grid's row count.
        If n > 0 Then
            Nh = CSng(Val(GridofPCKList.Rows(n - 1).Cells(0).Value))
            Nv = CSng(Val(GridofPCKList.Rows(n - 1).Cells(1).Value))
            Nh = CSng(Nh / 15)
            Nv = CSng(Nv / 15)
            Pic_bm.DrawLine(Pens.Yellow, BspCx, BspCy - dx * GLhsn(7) / 2 - 10, BspCx, BspCy + dx * GLhsn(7) / 2 + 10)

            PCR = 3
            For sz = 0 To 1
                Pic_bm.FillEllipse(Brushes.Cyan, CSng(BspCx + dx * Nh * (-1) ^ sz) - PCR, BspCy + dx * GLhsn(7) / 2 - dx * Nv - PCR, PCR * 2, PCR * 2)
            Next

            ' p chooses the annotation. Case 1 dimensions X from the centre line to each mirrored
            ' dot, case 2 dimensions Y from the lower edge beside each dot, and case 3 only labels
            ' the diameter under each dot.
            Select Case p
                Case 1
                    Moji = "X座標"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - (Longes / 2) * SCAL * 15, BspCy - dx * GLhsn(7) / 2 - SCAL * 21)

                    ' Case 1 puts a horizontal dimension 15 pixels below the tendon on each side.
                    ' Each has arrowheads at the centre and at the dot, and their direction flips
                    ' with (−1)^sz.
                    For sz = 0 To 1
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 30)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx, BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15)

                        Pic_bm.DrawLine(Pens.Yellow, BspCx, BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15, BspCx - ay * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15 + ax)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx, BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15, BspCx - ay * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15 - ax)

                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15, BspCx - dx * Nh * CSng((-1) ^ sz) + ay * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15 + ax)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15, BspCx - dx * Nh * CSng((-1) ^ sz) + ay * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv + 15 - ax)
                    Next

                Case 2
                    Moji = "Y座標"
                    Longes = Len(Moji)
                    Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, BspCx - (Longes / 2) * SCAL * 15, BspCy - dx * GLhsn(7) / 2 - SCAL * 21)

                    For sz = 0 To 1
                        ' Case 2 puts a vertical dimension 5 scaled units outside each dot, from
                        ' the lower edge up to the tendon height.
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * Nh * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv, BspCx - dx * (Nh + 10) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv)

                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz) + ax, BspCy + dx * GLhsn(7) / 2 - ay)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz) - ax, BspCy + dx * GLhsn(7) / 2 - ay)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz) + ax, BspCy + dx * GLhsn(7) / 2 - dx * Nv + ay)
                        Pic_bm.DrawLine(Pens.Yellow, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz), BspCy + dx * GLhsn(7) / 2 - dx * Nv, BspCx - dx * (Nh + 5) * CSng((-1) ^ sz) - ax, BspCy + dx * GLhsn(7) / 2 - dx * Nv + ay)
                    Next

                Case 3
                    Moji = "鋼材径"
                    Longes = Len(Moji)
                    For sz = 0 To 1
                        Pic_bm.DrawString(Moji, FontSiz3, Brushes.Cyan, CSng(BspCx - dx * Nh * (-1) ^ sz) - (Longes / 2) * SCAL * 15, BspCy + dx * GLhsn(7) / 2 - dx * Nv + 7 + SCAL * 20)
                    Next

            End Select

        End If

        ' The fonts are created on every call, so they are disposed here. DrawHoro runs on each
        ' cell enter and click.
        FontSiz.Dispose()
        FontSiz2.Dispose()
        FontSiz3.Dispose()

        '再描画
        Pic_gm.Invalidate()

    End Sub

    Private Sub GridofHoroSunpo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroSunpo.CellClick
        Dim m As Integer

        ' Row index + 1 gives m = 1 to 11, matching DrawHoro's cases 1 to 11 in grid-row order.
        m = GridofHoroSunpo.CurrentCell.RowIndex + 1
        DrawHoro(m, -1, -1, Pic_bm, Pic_gm)
    End Sub

    Private Sub GridofHoroSunpo_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofHoroSunpo.CellEnter
        Dim m As Integer

        m = GridofHoroSunpo.CurrentCell.RowIndex + 1
        DrawHoro(m, -1, -1, Pic_bm, Pic_gm)
    End Sub

    ''' <summary>
    ''' Leaving either grid redraws the sketch with nothing highlighted.
    ''' </summary>
    Private Sub GridofHoroSunpo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofHoroSunpo.Leave
        DrawHoro(-1, -1, -1, Pic_bm, Pic_gm)
    End Sub

    Private Sub GridofPCKList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPCKList.CellClick
        Dim m, n As Integer

        ' Row + 1 and column + 1 become n and p. For example, the Y cell of the third tendon gives
        ' n = 3 and p = 2.
        m = GridofPCKList.CurrentCell.RowIndex + 1
        n = GridofPCKList.CurrentCell.ColumnIndex + 1
        DrawHoro(-1, m, n, Pic_bm, Pic_gm)
    End Sub

    Private Sub GridofPCKList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofPCKList.CellEnter
        Dim m, n As Integer

        m = GridofPCKList.CurrentCell.RowIndex + 1
        n = GridofPCKList.CurrentCell.ColumnIndex + 1
        DrawHoro(-1, m, n, Pic_bm, Pic_gm)
    End Sub


    Private Sub GridofPCKList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridofPCKList.Leave
        DrawHoro(-1, -1, -1, Pic_bm, Pic_gm)
    End Sub

    'ホロー桁算定処理(PC鋼材換算断面)
    Private Sub Cal_HoroShgn()
        '断面積 ag、下縁よりの距離 kk、自己モーメント RR
        '断面一次モーメント ksai、断面二次モーメント Ksai2
        Dim Sunpo(32) As Double
        Dim ag(8), kk(8), RR(8) As Double
        Dim ksai(8), Ksai2(8) As Double
        Dim PC_Aa, PC_Aa2, kei As Double
        Dim yU, yL, Ep, Ann As Double
        Dim Wu, Wl, Wp, CP_yg As Double
        Dim YOUNGS As Double  '鋼材のヤング係数
        Dim w As Double
        Dim ZCP, PC_A, HapEp, HapAa As Double
        Dim HapWu, HapWl, HapWp, CP_yg3 As Double
        Dim ij As Integer

        'ホロー桁の共通寸法をSetする
        Call Blgdata.Jobuko.PC.Horo(FHN).Set_Horo_PCK_Sunpo_Data()

        For ij = 0 To 31
            Sunpo(ij) = Blgdata.Jobuko.PC.Horo(FHN).PC(ij)
        Next

        'PC鋼材の断面積をセット
        For ij = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps = Gaibu_Input.Set_Horo_PCK_Aps_Data(Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Kei)
        Next


        ' Sunpo(23) is the sum of hollow dimensions 2, 3 and 4. When it is positive, Sunpo(24) is
        ' the height left after indices 16, 4, 5 and 23 are taken from the girder height;
        ' otherwise Sunpo(24) is 0.
        Sunpo(23) = Sunpo(12) + Sunpo(14) + Sunpo(15)                                   'l  有効幅内部分の中空部幅 
        If Sunpo(23) > 0 Then
            Sunpo(24) = Sunpo(7) - Sunpo(16) - Sunpo(4) - Sunpo(5) - Sunpo(23)          'm   有効幅外部分のウェブ高さ 
        Else
            Sunpo(24) = 0
        End If

        ' With no hollow, index 16 is 0, so it is replaced by height − index 4 − index 5 and the
        ' part-1 rectangle becomes the solid body. Example: 600 − 100 − 150 = 350.
        If Sunpo(16) = 0 Then
            Sunpo(16) = Sunpo(7) - Sunpo(4) - Sunpo(5)  '底版部高さ
        End If

        ' Each part stores its area ag, its centroid distance kk from the lower edge, and its own
        ' second moment RR. Rectangles use b·h³/12 and triangles use b·h³/36.
        ag(1) = Sunpo(0) * Sunpo(16)                              '(3) 下縁寸法の断面積
        kk(1) = Sunpo(16) / 2                                    '(4) 下縁寸法断面の下縁よりの距離
        RR(1) = Sunpo(0) * Sunpo(16) ^ 3 / 12                 '(5) 下縁寸法断面の自己モーメント 

        '----------------(2)底板ハンチ部
        ag(2) = Sunpo(15) * Sunpo(15)                           '(6) 底版ハンチ断面積 
        kk(2) = Sunpo(16) + Sunpo(15) / 3                        '(7) 底版ハンチ断面の下縁よりの距離 
        RR(2) = 2 * Sunpo(15) * Sunpo(15) ^ 3 / 36             '(8) 底版ハンチ断面の自己モーメント 

        '----------------(3)有効幅内部分のウェブ高さ 
        ag(3) = (Sunpo(0) - Sunpo(17)) * Sunpo(23)                      '(9) 有効幅内部分のウェブ高さ断面積 
        kk(3) = Sunpo(16) + Sunpo(23) / 2                                '(10) 有効幅内部分のウェブ高さ断面の下縁よりの距離 
        RR(3) = (Sunpo(0) - Sunpo(17)) * Sunpo(23) ^ 3 / 12           '(11) 有効幅内部分のウェブ高さ断面の自己モーメント 

        '----------------(4)有効幅外部分のウェブ高さ 
        ag(4) = Sunpo(12) * Sunpo(17) / 2                      '(12) 有効幅外部分のウェブ高さ断面積 
        kk(4) = Sunpo(23) + Sunpo(16) - Sunpo(12) / 3             '(13) 有効幅外部分のウェブ高さ断面の下縁よりの距離 
        RR(4) = Sunpo(17) * Sunpo(12) ^ 3 / 36             '(14) 有効幅外部分のウェブ高さ断面の自己モーメント 

        '----------------(5)頂版部（下縁寸法）
        ag(5) = Sunpo(0) * Sunpo(4)                             '(15) 頂版部および張出し部（下縁寸法）断面積  
        kk(5) = Sunpo(23) + Sunpo(16) + Sunpo(24) + Sunpo(4) / 2      '(16) 頂版部および張出し部（下縁寸法）断面の下縁よりの距離 
        RR(5) = Sunpo(0) * Sunpo(4) ^ 3 / 12                       '(17) 頂版部および張出し部（下縁寸法）断面の自己モーメント 
        '----------------(6)頂版ハンチ部（上縁寸法）
        ag(6) = Sunpo(4) * Sunpo(4)                             '(18) 頂版部および張出し部（上縁寸法）断面積  
        kk(6) = Sunpo(23) + Sunpo(16) + Sunpo(24) + Sunpo(4) * 2 / 3  '(19) 頂版部および張出し部（上縁寸法）断面の下縁よりの距離 
        RR(6) = 2 * Sunpo(4) * Sunpo(4) ^ 3 / 36             '(20) 頂版部および張出し部（上縁寸法）断面の自己モーメント 

        '----------------(7)頂版部厚さ断面
        ag(7) = Sunpo(5) * (Sunpo(0) + 2 * Sunpo(4))             '(21) 頂版部厚さ断面積  
        kk(7) = Sunpo(7) - Sunpo(5) / 2                          '(22) 頂版部厚さ断面の下縁よりの距離 
        RR(7) = (Sunpo(0) + 2 * Sunpo(4)) * Sunpo(5) ^ 3 / 12 '(23) 頂版部厚さ断面の自己モーメント 

        '----------------(8)有効幅外部分ウェブ高さ
        ag(8) = Sunpo(0) * Sunpo(24)                             '(24)  有効幅外部分ｗｅｂ高さ断面積  
        kk(8) = Sunpo(16) + Sunpo(23) + Sunpo(24) / 2                      '(25) 有効幅外部分ｗｅｂ高さ断面の下縁よりの距離 
        RR(8) = Sunpo(0) * Sunpo(24) ^ 3 / 12                               '(26) 有効幅外部分ｗｅｂ高さ断面の自己モーメント 

        'ＰＣ鋼材なし
        ag(0) = 0
        kk(0) = 0
        RR(0) = 0
        ksai(0) = 0
        Ksai2(0) = 0
        ' Millimetre values become centimetres: areas are divided by 100, distances by 10, and
        ' second moments by 10000. ksai is the first moment A·y, and Ksai2 is A·y².
        For ij = 1 To 8
            'ｃｍ単位に変換
            ag(ij) = ag(ij) / 100
            kk(ij) = kk(ij) / 10
            RR(ij) = RR(ij) / 10000
            ksai(ij) = ag(ij) * kk(ij)
            Ksai2(ij) = ksai(ij) * kk(ij)

            ag(0) = ag(0) + ag(ij)
            RR(0) = RR(0) + RR(ij)
            ksai(0) = ksai(0) + ksai(ij)
            Ksai2(0) = Ksai2(0) + Ksai2(ij)
        Next

        '図心位置（下縁よりの距離）
        kk(0) = ksai(0) / ag(0)
        '図心まわりの断面二次モーメント
        CP_yg = Ksai2(0) + RR(0) - ag(0) * kk(0) ^ 2

        ' The centroid is Σ(A·y) / ΣA, and the second moment about it is ΣA·y² + ΣI − A·ȳ²
        ' (parallel axis). yU is that centroid distance, and yL is yU minus the height in cm, so
        ' yL is negative. Example: yU = 28 cm and height 600 mm give yL = −32.
        yU = kk(0)
        yL = yU - Sunpo(7) / 10

        ' kei is yU minus (height − Y) / 10. Tendons with X = 0 count once and all others count
        ' twice, for the mirrored pair that DrawHoro shows. Ep is the area-weighted mean of kei.
        PC_Aa = 0
        PC_Aa2 = 0
        For ij = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            kei = Sunpo(7) - Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Y
            kei = yU - kei / 10
            If Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).X = 0 Then
                PC_Aa = PC_Aa + Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                PC_Aa2 = PC_Aa2 + Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
            Else
                PC_Aa = PC_Aa + 2 * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                PC_Aa2 = PC_Aa2 + 2 * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
            End If
        Next

        Ep = PC_Aa2 / PC_Aa
        Ann = CalTool.KetaMarume(ag(0), 0)
        Wu = CalTool.KetaMarume(CP_yg / yU, 0)
        Wl = CalTool.KetaMarume(CP_yg / yL, 0)
        Wp = CalTool.KetaMarume(CP_yg / Ep, 0)
        CP_yg = CalTool.KetaMarume(CP_yg, 0)
        yU = CalTool.KetaMarume(yU, 1)
        yL = CalTool.KetaMarume(yL, 1)
        Ep = CalTool.KetaMarume(Ep, 1)

        '----------------
        'PC鋼材換算断面
        YOUNGS = Val(frmMain.Txt_gm0203.Text)
        If YOUNGS = 0 Then
            YOUNGS = 33
        End If

        ' The steel ratio is 200 / modulus − 1, so each steel area adds w areas of concrete.
        ' Example: modulus 33 gives 200 / 33 − 1 = 5.0606, passed to KetaMarume with 3.
        w = 200 / YOUNGS - 1
        w = CalTool.KetaMarume(w, 3)
        '------------
        For ij = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            kei = Sunpo(7) - Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Y
            kei = kei / 10
            If Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).X = 0 Then
                ag(0) = ag(0) + w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                ksai(0) = ksai(0) + w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
                Ksai2(0) = Ksai2(0) + w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei * kei
            Else
                ag(0) = ag(0) + 2 * w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                ksai(0) = ksai(0) + 2 * w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
                Ksai2(0) = Ksai2(0) + 2 * w * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei * kei
            End If
        Next

        ' Repeats the centroid and parallel-axis steps for the transformed totals. RR(0) is reused
        ' as is, since the steel adds no second moment of its own. The centroid is passed through
        ' KetaMarume with 3 before it is squared.
        kk(0) = ksai(0) / ag(0)
        CP_yg3 = Ksai2(0) + RR(0) - ag(0) * CalTool.KetaMarume(kk(0), 3) ^ 2

        ' ZCP and PC_A play the roles of yU and yL for the transformed section. PC_A is the
        ' centroid distance minus the girder height in cm.
        ZCP = kk(0)
        PC_A = ZCP - Sunpo(7) / 10

        ' Eccentricity is computed as in the gross pass, but measured from ZCP. HapEp is again the
        ' area-weighted mean over the mirrored tendon areas.
        PC_Aa = 0
        PC_Aa2 = 0
        For ij = 0 To Blgdata.Jobuko.PC.Horo(FHN).Np - 1
            kei = Sunpo(7) - Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Y
            kei = ZCP - kei / 10
            If Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).X = 0 Then
                PC_Aa = PC_Aa + Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                PC_Aa2 = PC_Aa2 + Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
            Else
                PC_Aa = PC_Aa + 2 * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100
                PC_Aa2 = PC_Aa2 + 2 * Blgdata.Jobuko.PC.Horo(FHN).PCK(ij).Aps / 100 * kei
            End If
        Next

        HapEp = PC_Aa2 / PC_Aa
        HapAa = CalTool.KetaMarume(ag(0), 0)
        HapWu = CalTool.KetaMarume(CP_yg3 / ZCP, 0)
        HapWl = CalTool.KetaMarume(CP_yg3 / PC_A, 0)
        HapWp = CalTool.KetaMarume(CP_yg3 / HapEp, 0)
        CP_yg3 = CalTool.KetaMarume(CP_yg3, 0)
        ZCP = CalTool.KetaMarume(ZCP, 1)
        PC_A = CalTool.KetaMarume(PC_A, 1)
        HapEp = CalTool.KetaMarume(HapEp, 1)

        ' Gross results go to index 0 and transformed results to index 1. The main form reads both
        ' after Bt_OK_Click returns.
        Blgdata.Jobuko.PC.Horo(FHN).Aa(0) = Ann
        Blgdata.Jobuko.PC.Horo(FHN).yu(0) = yU
        Blgdata.Jobuko.PC.Horo(FHN).yl(0) = yL
        Blgdata.Jobuko.PC.Horo(FHN).ep(0) = Ep
        Blgdata.Jobuko.PC.Horo(FHN).Ii(0) = CP_yg
        Blgdata.Jobuko.PC.Horo(FHN).wu(0) = Wu
        Blgdata.Jobuko.PC.Horo(FHN).wl(0) = Wl
        Blgdata.Jobuko.PC.Horo(FHN).wp(0) = Wp
        Blgdata.Jobuko.PC.Horo(FHN).Aa(1) = HapAa
        Blgdata.Jobuko.PC.Horo(FHN).yu(1) = ZCP
        Blgdata.Jobuko.PC.Horo(FHN).yl(1) = PC_A
        Blgdata.Jobuko.PC.Horo(FHN).ep(1) = HapEp
        Blgdata.Jobuko.PC.Horo(FHN).Ii(1) = CP_yg3
        Blgdata.Jobuko.PC.Horo(FHN).wu(1) = HapWu
        Blgdata.Jobuko.PC.Horo(FHN).wl(1) = HapWl
        Blgdata.Jobuko.PC.Horo(FHN).wp(1) = HapWp

    End Sub
End Class
End Namespace
