Namespace JBK_PC
''' <summary>
''' 入力・結果表の共通グリッド。DataGridView に、行数の管理（行番号・行メニュー）、
''' 編集不可セルの色、列ごとの数値書式、Enter・Delete キーの動作を加える。
''' </summary>
Public Class AEC_GRID
    Inherits System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Set by the CellLeave handlers of the form, which run before CellEndEdit because of
    ''' SetCurrentCellAddressCore; OnCellEndEdit clears it only after the form's CellEndEdit has
    ''' read it.
    ''' </summary>
    Public Err_Flg As Boolean                   '入力エラー（CellLeave で立て、CellEndEdit で参照）

    Public AEC_GridName As String = ""
    ''' <summary>
    ''' Rows 0 to AEC_RowCount - 1 are the entered rows. The row menu and OnCellEndEdit change this
    ''' count only through Set_RowCount, so the row numbers in the headers stay in step with it.
    ''' </summary>
    Public AEC_RowCount As Short                '入力済みの行数
    Public AEC_Gyo_Nmax As Short                '行挿入の上限（0:グリッドの行数）
    ''' <summary>
    ''' Only ever set to True here (Set_RowCount ORs it in), so it stays True until code outside the
    ''' grid clears it.
    ''' </summary>
    Public AEC_Gyo_CFlg As Boolean              '行数が変更された
    Public AEC_LineNoFlag As Boolean            '行ヘッダーに行番号を表示する
    Public AEC_LineMenuFlag As Boolean          '右クリックで行メニューを表示する
    Public AEC_EnterFlg As Boolean              'Enter キーで右のセルへ移動する
    Public AEC_KeyCmdDelFlg As Boolean          'Delete キーで選択セルを消去する
    Public AEC_SelectCellColor_Flg As Boolean   '選択セルの色を指定する
    Public AEC_CellPst_ReadOnlyFlg As Boolean   '編集不可セルにも貼り付ける
    Public AEC_CellColorCheckOn As Color = Color.LightGreen
    Public AEC_CellForeColorNotEdit As Color = Color.Black
    Public AEC_CellBackColorNotEdit As Color = Color.LightGray
    Public AEC_HelpMsgFlag As Boolean           'セル移動時に AEC_HelpMsgCtl へ列の説明を表示する
    Public AEC_HelpMsgCtl As Control

    Public WithEvents Grid_Data_Del As New ToolStripMenuItem("行削除")
    Public WithEvents Grid_Data_Ins As New ToolStripMenuItem("行挿入")
    Public WithEvents Grid_Data_CIs As New ToolStripMenuItem("行コピー挿入")
    Private WithEvents LineMenu As New ContextMenuStrip

    ''' <summary>
    ''' Column index to the Format pattern applied in OnCellEndEdit; a column with no entry is left
    ''' as typed.
    ''' </summary>
    Private KetaFmt As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' True between the early CellLeave raised in SetCurrentCellAddressCore and the base class's
    ''' own CellLeave, which OnCellLeave then drops.
    ''' </summary>
    Private LeaveDone As Boolean                'CellLeave を先に起こした（基底からの CellLeave は起こさない）

    Public Sub New()
        LineMenu.Items.AddRange(New ToolStripItem() {Grid_Data_Del, Grid_Data_Ins, Grid_Data_CIs})
        Me.ContextMenuStrip = LineMenu
    End Sub

    Public Property AEC_Cell_EditFlg() As Boolean
        Get
            ' Bound to the grid-wide ReadOnly, which Paste_Text also checks alongside each cell's
            ' own ReadOnly.
            Return Not Me.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            Me.ReadOnly = Not value
        End Set
    End Property

    '列数を n にし、すべて文字入力の列にする
    Public Sub Set_GridofRowCount_TxtAll(ByVal n As Integer)
        Dim i As Integer
        Me.Columns.Clear()
        ' Formats are keyed by column index, and the indexes restart at 0 with the new columns.
        KetaFmt.Clear()
        For i = 0 To n - 1
            Me.Columns.Add(New DataGridViewTextBoxColumn())
            ' Rows keep their entry order, which the positional row count and Move_Rows depend on.
            Me.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i
    End Sub

    '列 col の数値書式（確定時に Format(Val(値), Fmt) で整える）
    Public Sub Set_KetaMoji(ByVal col As Integer, ByVal Fmt As String, ByVal RightFlg As Boolean)
        KetaFmt(col) = Fmt
        ' A False argument leaves any earlier alignment as it was.
        If RightFlg Then Me.Columns(col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Public Sub Set_CellColorSelected(ByVal ForeCol As Color, ByVal BackCol As Color)
        Me.DefaultCellStyle.SelectionForeColor = ForeCol
        Me.DefaultCellStyle.SelectionBackColor = BackCol
        AEC_SelectCellColor_Flg = True
    End Sub

    '編集不可セルの色を設定し直す
    Public Sub Set_GridofCellEditData()
        Dim r As DataGridViewRow
        Dim c As DataGridViewCell
        For Each r In Me.Rows
            For Each c In r.Cells
                If c.ReadOnly Then
                    c.Style.BackColor = AEC_CellBackColorNotEdit
                    c.Style.ForeColor = AEC_CellForeColorNotEdit
                Else
                    ' Color.Empty lets the cell fall back to the column and grid styles, so a cell
                    ' that has become editable loses the gray.
                    c.Style.BackColor = Color.Empty
                    c.Style.ForeColor = Color.Empty
                End If
            Next c
        Next r
    End Sub

    '編集中のセルから移るときは、確定（CellEndEdit）より先に CellLeave を起こす。入力画面の CellLeave
    'は編集中の値を調べて Err_Flg を立て、CellEndEdit がそれを見て値を戻す（Mono は確定を先に行う）。
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, _
            ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        ' Only a real move out of a cell being edited counts; a call that targets the current cell
        ' again raises nothing early.
        If Me.IsCurrentCellInEditMode AndAlso (columnIndex <> Me.CurrentCellAddress.X Or rowIndex <> Me.CurrentCellAddress.Y) Then
            OnCellLeave(New DataGridViewCellEventArgs(Me.CurrentCellAddress.X, Me.CurrentCellAddress.Y))
            ' The early CellLeave has run, so when the base class raises its own CellLeave for the
            ' same move, that call is skipped.
            LeaveDone = True
        End If
        Try
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Finally
            ' Reset even when the base raises no CellLeave (for example, if the move is refused),
            ' so the next genuine leave is not swallowed.
            LeaveDone = False
        End Try
    End Function

    Protected Overrides Sub OnCellLeave(ByVal e As DataGridViewCellEventArgs)
        ' Skipping also keeps Err_Flg, so an error set during the early leave survives until
        ' CellEndEdit.
        If LeaveDone Then LeaveDone = False : Exit Sub
        ' Each leave starts with no error, and the form's handler sets the flag again if the value
        ' is bad.
        Err_Flg = False
        MyBase.OnCellLeave(e)
    End Sub

    '確定した値は、フォームの CellEndEdit が入力どおりの値を調べた後で（数値でなければその注意と
    'リセット値）、列の書式に整える
    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellEndEdit(e)
        Dim v As Object = Me.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        ' v was read after the form's handlers ran, so a value they reset is what gets formatted.
        ' Val takes the leading number: with Fmt "0.00", "1.5" becomes "1.50", "12abc" becomes
        ' "12.00".
        If KetaFmt.ContainsKey(e.ColumnIndex) AndAlso v IsNot Nothing AndAlso Trim(CStr(v)) <> "" Then
            Me.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(v), KetaFmt(e.ColumnIndex))
        End If
        ' Typing into a row at or past the count extends it. For example, with AEC_RowCount 3, an
        ' entry in row 5 gives 6, so rows 3 and 4 count as entered even if they are blank.
        If v IsNot Nothing AndAlso CStr(v) <> "" AndAlso e.RowIndex >= AEC_RowCount Then
            Set_RowCount(e.RowIndex + 1)
        End If
        Err_Flg = False
    End Sub

    Protected Overrides Sub OnCellEnter(ByVal e As DataGridViewCellEventArgs)
        If AEC_HelpMsgFlag AndAlso AEC_HelpMsgCtl IsNot Nothing Then
            ' The column's ToolTipText serves as the help line for each cell in it.
            AEC_HelpMsgCtl.Text = Me.Columns(e.ColumnIndex).ToolTipText
        End If
        MyBase.OnCellEnter(e)
    End Sub

    Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso TypeOf Me.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewCheckBoxCell Then
            ' A check box with no value, or a DBNull value, counts as unchecked; only checked
            ' cells are tinted.
            If CBool(IIf(e.Value Is Nothing OrElse IsDBNull(e.Value), False, e.Value)) Then e.CellStyle.BackColor = AEC_CellColorCheckOn
        End If
        MyBase.OnCellFormatting(e)
    End Sub

    '文字の描画：既定の描画は、行の高さに収まりきらない文字を描かない（Mono では 9pt の英数字が
    '高さ 15～16 の行に収まらず、"0.000" も "杭長(m)" も消える）。文字セルと行見出しの文字は、
    'セルの範囲に切り詰めて一行で描く。
    Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
        Dim Flg As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
        Dim Rct As Rectangle = Rectangle.Inflate(e.CellBounds, -2, 0)
        ' Calling the base first raises the CellPainting event, so a form handler can paint the
        ' cell itself and set Handled.
        MyBase.OnCellPainting(e)
        If e.Handled Or e.RowIndex < 0 Or TypeOf e.FormattedValue IsNot String Or (e.PaintParts And DataGridViewPaintParts.ContentForeground) = 0 Then Exit Sub
        ' Check box cells and the cell being edited keep the default painting.
        If e.ColumnIndex >= 0 AndAlso (TypeOf Me.Rows(e.RowIndex).Cells(e.ColumnIndex) IsNot DataGridViewTextBoxCell OrElse Me.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode) Then Exit Sub
        Select Case e.CellStyle.Alignment
            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                Flg = Flg Or TextFormatFlags.Right
            Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter
                Flg = Flg Or TextFormatFlags.HorizontalCenter
        End Select
        '行見出しは左端の行マーク（▶）の分をあける
        If e.ColumnIndex < 0 Then Rct = New Rectangle(Rct.X + 12, Rct.Y, Rct.Width - 12, Rct.Height)
        ' Paints the background, borders and selection, but not the text, which is drawn next.
        e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
        ' Rct is the cell narrowed by 2 pixels on each side. EndEllipsis cuts text that is too
        ' long to fit and shows "..." in its place.
        TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, Rct, _
            IIf((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), Flg)
        e.Handled = True
    End Sub

    '右クリック：行メニューの表示（フォームの MouseDown で個別に隠せる）
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            ' Set on each right click, so a change to AEC_LineMenuFlag takes effect at once. The
            ' base call below raises the form's MouseDown afterwards, which can still hide single
            ' items.
            Grid_Data_Del.Visible = AEC_LineMenuFlag
            Grid_Data_Ins.Visible = AEC_LineMenuFlag
            Grid_Data_CIs.Visible = AEC_LineMenuFlag
        End If
        MyBase.OnMouseDown(e)
    End Sub

    '右クリックしたセルをカレントにしてから、行メニューとフォームの CellMouseDown に渡す
    Protected Overrides Sub OnCellMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' Right-clicking would not otherwise move the current cell. The menu handlers read
            ' CurrentCell.RowIndex, so they act on the clicked row.
            Me.CurrentCell = Me.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
        MyBase.OnCellMouseDown(e)
    End Sub

    Private Sub LineMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LineMenu.Opening
        ' The menu does not open when every item is hidden or no cell is current.
        e.Cancel = Not (Grid_Data_Del.Available Or Grid_Data_Ins.Available Or Grid_Data_CIs.Available) Or Me.CurrentCell Is Nothing
    End Sub

    Private Sub Grid_Data_Del_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid_Data_Del.Click
        Dim r As Integer = Me.CurrentCell.RowIndex
        ' Rows past the entered ones hold nothing to delete.
        If r >= AEC_RowCount Then Exit Sub
        ' For example, with AEC_RowCount 5 and r = 2: rows 3 and 4 move up to 2 and 3, row 4 is
        ' cleared, and the count becomes 4.
        Move_Rows(r + 1, AEC_RowCount - 1, -1)
        Clear_Row(AEC_RowCount - 1)
        Set_RowCount(AEC_RowCount - 1)
    End Sub

    Private Sub Grid_Data_Ins_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid_Data_Ins.Click, Grid_Data_CIs.Click
        Dim r As Integer = Me.CurrentCell.RowIndex
        ' For example, with RowCount 20: AEC_Gyo_Nmax 10 gives 10, and 0 or 25 gives 20.
        Dim nmax As Integer = IIf(AEC_Gyo_Nmax > 0 And AEC_Gyo_Nmax < Me.RowCount, AEC_Gyo_Nmax, Me.RowCount)
        ' r = AEC_RowCount is allowed and appends at the end; a row further down would leave a
        ' gap.
        If AEC_RowCount >= nmax Or r > AEC_RowCount Then Exit Sub
        Move_Rows(AEC_RowCount - 1, r, 1)
        ' 行コピー挿入 leaves row r as it was, so it duplicates the row now at r + 1. For example, with
        ' AEC_RowCount 5 and r = 2, rows 4, 3 and 2 are copied to 5, 4 and 3.
        If sender Is Grid_Data_Ins Then Clear_Row(r)
        Set_RowCount(AEC_RowCount + 1)
    End Sub

    '行 r1 から r2 までを d 行ずらす。写し先を先に上書きしないよう r1 から -d の向きに順に写し、
    'r2 がその向きになければ何もしない（末尾への挿入、末尾の行の削除）
    Private Sub Move_Rows(ByVal r1 As Integer, ByVal r2 As Integer, ByVal d As Integer)
        Dim r, c As Integer
        For r = r1 To r2 Step -d
            For c = 0 To Me.ColumnCount - 1
                Me.Rows(r + d).Cells(c).Value = Me.Rows(r).Cells(c).Value
            Next c
        Next r
    End Sub

    Private Sub Clear_Row(ByVal r As Integer)
        Dim c As Integer
        For c = 0 To Me.ColumnCount - 1
            ' Read-only cells keep their values, so fixed labels survive deletes and inserts.
            If Not Me.Rows(r).Cells(c).ReadOnly Then Me.Rows(r).Cells(c).Value = ""
        Next c
    End Sub

    Private Sub Set_RowCount(ByVal n As Integer)
        Dim r As Integer
        If AEC_LineNoFlag Then
            For r = 0 To Math.Max(n, AEC_RowCount) - 1
                ' Header labels run up to the larger of the old and new counts, so when the count
                ' drops, the rows that are no longer entered get a blank header. For example,
                ' going from 5 to 4 blanks row 4.
                Me.Rows(r).HeaderCell.Value = IIf(r < n, CStr(r + 1), "")
            Next r
        End If
        AEC_Gyo_CFlg = AEC_Gyo_CFlg Or n <> AEC_RowCount
        AEC_RowCount = n
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter AndAlso AEC_EnterFlg AndAlso Me.CurrentCell IsNot Nothing Then
            ' Enter during editing arrives here; EndEdit commits the value, which runs
            ' OnCellEndEdit's formatting and row count, before the move.
            Me.EndEdit()
            Move_Right()
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        Dim c As DataGridViewCell
        Select Case e.KeyData
            Case Keys.Enter
                ' Enter when no cell is being edited.
                If AEC_EnterFlg Then Move_Right() : Return True
            Case Keys.Delete
                If AEC_KeyCmdDelFlg Then
                    For Each c In Me.SelectedCells
                        ' Values are set directly, so AEC_RowCount is not lowered and the column
                        ' formats are not applied.
                        If Not c.ReadOnly Then c.Value = ""
                    Next c
                    Return True
                End If
            Case Keys.Control Or Keys.V
                ' Paste is always taken over, whatever the flags.
                Paste_Text()
                Return True
        End Select
        Return MyBase.ProcessDataGridViewKey(e)
    End Function

    '次の表示列へ、行末では次の行の先頭へ
    Private Sub Move_Right()
        Dim r As Integer = Me.CurrentCell.RowIndex
        Dim c As Integer = Me.CurrentCell.ColumnIndex
        Do
            c = c + 1
            ' For example, with 4 columns, leaving column 3 of row 2 goes to column 0 of row 3, or
            ' to column 1 if column 0 is hidden.
            If c >= Me.ColumnCount Then c = 0 : r = r + 1
            ' Past the last row the current cell stays where it is.
            If r >= Me.RowCount Then Exit Sub
        Loop Until Me.Columns(c).Visible
        Me.CurrentCell = Me.Rows(r).Cells(c)
    End Sub

    'クリップボードのタブ区切りの文字を現在のセルから貼り付ける
    Private Sub Paste_Text()
        Dim Lines() As String
        Dim Flds() As String
        Dim i, j As Integer
        If Me.CurrentCell Is Nothing Or Not Clipboard.ContainsText() Then Exit Sub
        ' Removing CR first makes both CRLF and LF line ends split the same way.
        Lines = Split(Replace(Clipboard.GetText(), vbCr, ""), vbLf)
        For i = 0 To UBound(Lines)
            ' Text copied from a sheet usually ends with a line break, and the empty piece after
            ' it would otherwise be pasted as a row.
            If Lines(i) = "" And i = UBound(Lines) Then Exit For
            Flds = Split(Lines(i), vbTab)
            For j = 0 To UBound(Flds)
                ' Parts that fall outside the grid are dropped. For example, a 2 × 2 block pasted
                ' at the last row writes only that row. AEC_RowCount is not changed by pasting.
                If Me.CurrentCell.RowIndex + i < Me.RowCount And Me.CurrentCell.ColumnIndex + j < Me.ColumnCount Then
                    With Me.Rows(Me.CurrentCell.RowIndex + i).Cells(Me.CurrentCell.ColumnIndex + j)
                        If AEC_CellPst_ReadOnlyFlg Or Not (.ReadOnly Or Me.ReadOnly) Then .Value = Flds(j)
                    End With
                End If
            Next j
        Next i
    End Sub
End Class
End Namespace
