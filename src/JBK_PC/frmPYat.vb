' Shows a dialog for entering a coefficient k for each span, in one of two directions chosen by
' Blgdata.Kihon.S_Hoko: 0 uses the yHT count and the PYht array, and any other value uses the yHH
' count and the PYhh array. On load the form moves back to the position saved when it last closed,
' then lays out and fills the grid. OK copies the grid back into the same array before closing,
' while Cancel closes without copying. pYatLft and pYatTop hold the position between openings.
Imports GARDENIA2010
Imports GARDENIA2010.aduCommon
Imports GARDENIA2010.aduDialog

Namespace JBK_PC
Public Class frmPYat

#Region "変更箇所"
    '-------------------------------------------------------------------------------
    '　機能　： 終了
    '　機能説明　：
    '   備考　：
    '　履歴　：  2011/08/19
    '-------------------------------------------------------------------------------
    Private Sub frmPYat_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '起動場所の記憶
        pYatLft = Me.Left
        ' This runs on every close, whether by OK, Cancel or the window's own button, so the next
        ' opening restores this position.
        pYatTop = Me.Top
    End Sub

    '-------------------------------------------------------------------------------
    '　機能　： 初期処理
    '　機能説明　：
    '   備考　：
    '　履歴　：  2011/08/19
    '-------------------------------------------------------------------------------
    Private Sub frmPYat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '起動場所の復元
        Me.Left = pYatLft
        Me.Top = pYatTop

        ' The fill routine calls the layout routine itself, so this single call prepares the whole
        ' grid.
        Call Set_Grid_PYat_Data(Me.GridofPYat)
    End Sub

    '-------------------------------------------------------------------------------
    '   機能　：
    '   機能説明　：
    '   備考　：
    '   履歴　：  2011/08/19
    '------------------------------------------------------------------------------
    Private Sub Set_Grid_PYat(ByVal Grid As AEC_GRID)
        Dim WGrid, HGrid As Integer
        Grid.Set_GridofRowCount_TxtAll(1)
        'ｽﾊﾟﾝ設定
        If Blgdata.Kihon.S_Hoko = 0 Then
            ' The row count follows the same S_Hoko test used for filling and reading, so the grid
            ' has one row per span in the chosen direction.
            Grid.RowCount = Blgdata.GPow.yHT
        Else
            Grid.RowCount = Blgdata.GPow.yHH
        End If
        Grid.Set_KetaMoji(0, "#0.0", True)

        For LR As Integer = 0 To Grid.RowCount - 1
            ' Set_Grid_PYat_Data later rewrites these headers as "スパン" followed by the plain span
            ' number.
            Grid.Rows(LR).HeaderCell.Value = "スパン" & ValToStr(LR + 1, "#0", 2)
            Grid.Rows(LR).Height = 15
        Next LR
        Grid.RowHeadersWidth = 80
        Grid.Columns(0).Width = 80
        Grid.Columns(0).HeaderCell.Value = "係数 k"
        Grid.ColumnHeadersHeight = 15
        'ｸﾞﾘｯﾄﾞの幅
        WGrid = Grid.RowHeadersWidth
        HGrid = Grid.ColumnHeadersHeight
        WGrid = WGrid + Grid.Columns(0).Width
        For LR As Integer = 0 To 19
            HGrid = HGrid + 15
        Next LR
        Grid.Width = WGrid + 2
        Grid.Height = HGrid + 2
        'ｶｰｿﾙ移動
        Grid.CurrentCell = Grid.Item(0, 0)
        ' Cell (0,0) becomes current, then the selection of that cell and its row is cleared so
        ' nothing shows highlighted; at least one span row is needed here.
        Grid.CurrentCell.Selected = False
        Grid.CurrentRow.Selected = False
    End Sub
    '-------------------------------------------------------------------------------
    '   機能　：
    '   機能説明　：
    '   備考　：
    '   履歴　：  2011/08/19
    '------------------------------------------------------------------------------
    Private Sub Set_Grid_PYat_Data(ByVal Grid As AEC_GRID)
        Call Set_Grid_PYat(Grid)

        If Blgdata.Kihon.S_Hoko = 0 Then
            Me.Label1.Text = "法線直角方向"
            ' The arrays are indexed from 1 and the grid rows from 0, hence LR - 1.
            For LR As Integer = 1 To Blgdata.GPow.yHT
                Grid.Rows(LR - 1).HeaderCell.Value = "スパン" & LR
                ' A stored coefficient of 0 counts as unset and is replaced by 1 in the data
                ' itself, not only in the grid, so it stays 1 even if the dialog is cancelled.
                If Blgdata.GPow.PYht(LR) = 0 Then Blgdata.GPow.PYht(LR) = 1
                Grid.Rows(LR - 1).Cells(0).Value = Format(Blgdata.GPow.PYht(LR), "#0.0")
            Next LR
        Else
            Me.Label1.Text = "法線平行方向"
            For LR As Integer = 1 To Blgdata.GPow.yHH
                Grid.Rows(LR - 1).HeaderCell.Value = "スパン" & LR
                If Blgdata.GPow.PYhh(LR) = 0 Then Blgdata.GPow.PYhh(LR) = 1
                Grid.Rows(LR - 1).Cells(0).Value = Format(Blgdata.GPow.PYhh(LR), "#0.0")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies each row back into the array that S_Hoko selects; Val makes blank or non-numeric
    ''' cells 0, which the next load then shows as 1.
    ''' </summary>
    Private Sub Get_Grid_PYat_Data(ByVal Grid As AEC_GRID)
        If Blgdata.Kihon.S_Hoko = 0 Then
            For LR As Integer = 1 To Blgdata.GPow.yHT
                Blgdata.GPow.PYht(LR) = Val(Grid.Rows(LR - 1).Cells(0).Value)
            Next LR
        Else
            For LR As Integer = 1 To Blgdata.GPow.yHH
                Blgdata.GPow.PYhh(LR) = Val(Grid.Rows(LR - 1).Cells(0).Value)
            Next LR
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '   機能　：
    '   機能説明　：
    '   備考　：
    '   履歴　：  2011/08/19
    '------------------------------------------------------------------------------
    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK.Click

        ' Grid values reach Blgdata only through this handler.
        Call Get_Grid_PYat_Data(GridofPYat)
        Close()
    End Sub

    '-------------------------------------------------------------------------------
    '   機能　：
    '   機能説明　：
    '   備考　：
    '   履歴　：  2011/08/19
    '------------------------------------------------------------------------------
    Private Sub Bt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel.Click
        ' Closes without reading the grid, so edits are dropped; FormClosing still saves the
        ' window position.
        Close()
    End Sub
#End Region

End Class
End Namespace
