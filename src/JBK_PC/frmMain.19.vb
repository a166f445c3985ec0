' Handles part of the main form: buttons that add, edit, delete and load hollow girder entries in
' Blgdata.Jobuko.PC.Horo, and routines that lay out, fill and read back a grid of self-weight,
' permanent and variable values for each row of Blgdata.Jobuko.PC.Ukehari.Dn. The Horo array holds
' HoroNumber + HoroCstmNm used entries from index 0. The delete and import handlers clamp the
' Cmb_gm0200 selection to the last used index before the combo is refilled. The add and edit
' handlers set FHN to the target entry index before frmHoroList is shown. For the load grid,
' Set_Grid_UkeGPow lays out the columns, Set_Grid_UkeGPow_Data stores the row count in Ukehari.Np
' and fills the cells, and Get_Grid_UkeGPow_Data uses that same Np to copy edits back.
Imports GARDENIA2010
Imports GARDENIA2010.aduCommon
Imports GARDENIA2010.aduDialog

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "変合わせ作成処理"
    '------------------------------------------------------------------------------------
    '	機能	: 
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub GridofKuiSun_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofKuiSun.CellContentClick

    End Sub

    ''' <summary>
    ''' A right click hides the grid's Grid_Data_Del, Grid_Data_Ins and Grid_Data_CIs items, so
    ''' those row actions are not offered for this grid; other mouse buttons leave them as they are.
    ''' </summary>
    Private Sub GridofHoroLen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridofHoroLen.MouseDown
        If e.Button = MouseButtons.Right Then
            GridofHoroLen.Grid_Data_Del.Visible = False
            GridofHoroLen.Grid_Data_Ins.Visible = False
            GridofHoroLen.Grid_Data_CIs.Visible = False
        End If
    End Sub

   
    '------------------------------------------------------------------------------------
    '	機能	: 
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Tab_P050_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_P050.Click
    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: ﾎﾛｰ長参照
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0210_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0210.Click
        'ﾎﾛｰ長入力
        frmKTkju.ShowDialog()
    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: ﾎﾛｰ作成
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0220_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0220.Click
        '-- 初期値設定された空き領域にコピーする番地設定 --
        'ホロー桁の番号
        FHN = HoroNumber + HoroCstmNm - 1 '「0」から始まってるから０調整
        '初期化したところにコピーするから１増やし
        FHN = FHN + 1
        ' Grows the array by one slot at index FHN and keeps the existing entries. Example:
        ' HoroNumber 5 and HoroCstmNm 2 mean entries 0 to 6, so FHN becomes 6 and then 7, and the
        ' upper bound becomes 7; Init resets that new slot before anything is copied into it.
        ReDim Preserve Blgdata.Jobuko.PC.Horo(FHN)
        '初期値設定
        Blgdata.Jobuko.PC.Horo(FHN).Init()
        ' Copy_HoroData takes the source index first and the target second, so the entry picked in
        ' Cmb_gm0200 is duplicated into the new slot and then named, and frmHoroList opens with
        ' FHN pointing at the copy.
        Call Blgdata.Jobuko.PC.Copy_HoroData(Cmb_gm0200.SelectedIndex, FHN)
        '名前セット
        Call Blgdata.Jobuko.PC.Set_Horo_Name(Cmb_gm0200.SelectedIndex, FHN)
        'ここで操作
        'ﾎﾛｰ入力
        frmHoroList.ShowDialog()


    End Sub
    '------------------------------------------------------------------------------------
    '	機能	: ﾎﾛｰ入力
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0221_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0221.Click
        ' Editing works in place: FHN is the selected combo index, so frmHoroList acts on the
        ' existing entry rather than on a copy.
        FHN = Cmb_gm0200.SelectedIndex
        'ﾎﾛｰ入力
        frmHoroList.ShowDialog()

    End Sub
    '------------------------------------------------------------------------------------
    '	機能	: ﾎﾛｰ削除
    '	返送値	:
    '	機能説明: 選択されている内容を初期値でクリア
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0222_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0222.Click
        Dim Msg As MsgBoxResult
        Dim LP As Integer
        Dim Slc, K As Integer
        ' Nothing changes unless the user confirms with OK; Cancel or closing the box exits.
        Msg = MsgBox("現在表示しているホロー桁のデータを削除します" & Chr(13) & "よろしいですか", MsgBoxStyle.OkCancel, "確認")
        If Msg <> MsgBoxResult.Ok Then Exit Sub
        Slc = Cmb_gm0200.SelectedIndex
        ' Shifts each later entry down one place over the selected one, closing the gap. Example:
        ' HoroNumber 5, HoroCstmNm 2 and selection 3 copy 4 to 3, 5 to 4 and 6 to 5; when the
        ' selection is the last index the loop body does not run.
        For LP = Slc To (HoroNumber + HoroCstmNm) - 2
            Blgdata.Jobuko.PC.Copy_HoroData(LP + 1, LP)
        Next LP
        ' Only the custom count is reduced, floored at zero, and the array's upper bound is reset
        ' to the new total, one past the last used index, e.g. 6 after the example above.
        HoroCstmNm = HoroCstmNm - 1
        If HoroCstmNm < 0 Then HoroCstmNm = 0
        ReDim Preserve Blgdata.Jobuko.PC.Horo(HoroNumber + HoroCstmNm)

        ' The old selection may now lie past the end, so it is clamped to the last used index
        ' before the combo is rebuilt; deleting index 6 out of 7 entries leaves a selection of 5.
        K = Cmb_gm0200.SelectedIndex
        If K > (HoroNumber + HoroCstmNm - 1) Then K = HoroNumber + HoroCstmNm - 1
        Call Set_Cmb_gm2_Horo(K)

    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: ﾎﾛｰ取込
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0223_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0223.Click
        Dim K As Integer
        Dim outFN As String    'ファイル名格納変数
        '-----------------------------------------------------------
        'ホロー取込を行う

        With OpenFileDialog1
            ' The dialog lists only .hor files and starts in PCJ_FPath; clearing FileName keeps an
            ' earlier choice from being offered.
            .FileName = ""              '現在のファイル名
            .Filter = "ホロー桁(*.hor)|*.hor"      'ファイルの種類
            .InitialDirectory = PCJ_FPath       'はじめのファイルを開くディレクトリ
        End With
        'ファイルの選択
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            'OKボタンをクリック
            outFN = OpenFileDialog1.FileName
        Else
            'キャンセルボタンがクリック
            outFN = ""
            ' Cancel leaves all girder data untouched.
            Exit Sub
        End If
        '外部入力（新規）
        Call Gaibu_Input.Read_Horo_Data_PCK(PCJ_PATH & "\HoroData.hro3")
        '外部入力（新規）
        Call Gaibu_Input.Read_Horo_Data_PCK_Cstm(outFN)

        ' After the fixed HoroData.hro3 under PCJ_PATH and then the chosen file have been read,
        ' the entry counts may have changed, so the selection is clamped to the last used index
        ' before Set_Cmb_gm2_Horo refills the combo.
        K = Cmb_gm0200.SelectedIndex
        If K > (HoroNumber + HoroCstmNm - 1) Then K = HoroNumber + HoroCstmNm - 1
        Call Set_Cmb_gm2_Horo(K)

    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: 変長の参照
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.16
    '------------------------------------------------------------------------------------
    Private Sub Bt_gm0210_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0210.MouseEnter
        gm_MSG04(4, 0)
    End Sub

#End Region


#Region "自重・永久・変動 設定"
    '------------------------------------------------------------------------------------
    '	機能	: 自重・永久・変動 設定
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.12
    '------------------------------------------------------------------------------------
    Private Sub Set_Grid_UkeGPow(ByVal Grid As AEC_GRID)
        ' Lays out the three value columns with fixed 60-pixel, unsortable, right-aligned cells,
        ' and locks rows and columns against user resizing, adding and deleting.
        Dim WGrid, HGrid As Integer
        Grid.Set_GridofRowCount_TxtAll(3)
        'ｶﾗﾑ設定
        For LC As Integer = 0 To Grid.ColumnCount - 1
            Grid.Columns(LC).Width = 60
            Grid.Columns(LC).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            Grid.Columns(LC).SortMode = DataGridViewColumnSortMode.NotSortable
            Grid.Columns(LC).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Grid.RowHeadersWidth = 30
        Grid.AllowUserToAddRows = False
        Grid.AllowUserToDeleteRows = False
        Grid.AllowUserToResizeRows = False
        Grid.AllowUserToResizeColumns = False
        Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns(0).HeaderText = "自重"
        Grid.Columns(1).HeaderText = "永続"
        Grid.Columns(2).HeaderText = "変動"
        ' Size is fixed, not derived from the row count: width is the 30-pixel row header plus one
        ' 60-pixel column, which fits column 0 as the only visible column, giving 92 with the
        ' 2-pixel border allowance; height leaves 75 pixels, five 15-pixel rows, below the header.
        WGrid = Grid.RowHeadersWidth + 60
        HGrid = Grid.ColumnHeadersHeight + 75
        Grid.Height = HGrid + 2
        Grid.Width = WGrid + 2
        ' Each column shows three decimals, matching the Format used when the cells are filled.
        Grid.Set_KetaMoji(0, "#0.000", True)
        Grid.Set_KetaMoji(1, "#0.000", True)
        Grid.Set_KetaMoji(2, "#0.000", True)
        '20110531 一旦見せない
        Grid.Columns(1).Visible = False
        Grid.Columns(2).Visible = False
    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: 自重・永久・変動 設定
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.12
    '------------------------------------------------------------------------------------
    Private Sub Set_Grid_UkeGPow_Data(ByVal Grid As AEC_GRID)
        Dim WGrid, HGrid, LC As Integer
        'ｶﾗﾑ幅
        WGrid = 90
        ' Get_UkeDan_Dn_AB runs first so the Ukehari.Dn values are ready before they are shown;
        ' the row count comes from Blgdata.Num for the UkehariPos setting.
        Call Get_UkeDan_Dn_AB()
        LC = Blgdata.Num(Blgdata.Kihon.UkehariPos)

        ' The visible area holds five 15-pixel rows, so from six rows on, when the rows no longer
        ' fit, the width grows by 18 pixels to leave room for scrolling; 4 rows give 90 and 8 rows
        ' give 108.
        If LC >= 6 Then
            Grid.Width = WGrid + 18
        Else
            Grid.Width = WGrid
        End If
        ' Np records how many rows were shown, so Get_Grid_UkeGPow_Data reads back exactly that
        ' many; Dn is indexed from 1, so grid row LR - 1 holds Dn(LR).
        Blgdata.Jobuko.PC.Ukehari.Np = LC
        Grid.RowCount = LC
        For LR As Integer = 1 To LC
            Grid.Rows(LR - 1).HeaderCell.Value = LR & "列"
            Grid.Rows(LR - 1).Cells(0).Value = Format(Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(0), "0.000")
            Grid.Rows(LR - 1).Cells(1).Value = Format(Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(1), "0.000")
            Grid.Rows(LR - 1).Cells(2).Value = Format(Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(2), "0.000")
            Grid.Rows(LR - 1).Height = 15
        Next LR
        HGrid = Grid.ColumnHeadersHeight + 75
        Grid.Height = HGrid + 2

        'ｶｰｿﾙ移動
        Grid.CurrentCell = Grid.Item(0, 0)
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
    End Sub

    '------------------------------------------------------------------------------------
    '	機能	: 自重・永久・変動 取得
    '	返送値	:
    '	機能説明: 
    '	備考	: 
    '	履歴	: 2011.08.12
    '------------------------------------------------------------------------------------
    Private Sub Get_Grid_UkeGPow_Data(ByVal Grid As AEC_GRID)
        Dim LR As Integer

        ' EndEdit commits a cell still being edited so its typed text is included. Val turns each
        ' cell into a number, so blank or non-numeric text becomes 0.
        Grid.EndEdit()
        For LR = 1 To Blgdata.Jobuko.PC.Ukehari.Np
            Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(0) = Val(Grid.Rows(LR - 1).Cells(0).Value)
            Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(1) = Val(Grid.Rows(LR - 1).Cells(1).Value)
            Blgdata.Jobuko.PC.Ukehari.Dn(LR).SKj(2) = Val(Grid.Rows(LR - 1).Cells(2).Value)
        Next LR
    End Sub
#End Region

End Class
End Namespace
