' Shows an error dialog whose title, text and icon come from shared Include values, then sizes the
' label, form and buttons to fit the message. The longest line between carriage returns sets the
' width, and the line count sets the height. The message's first line is kept in ErMoji and names
' the page the Help button opens.
Namespace JBK_PC
Public Class frmError
    Private ErMoji As String
    Public Pic_gm() As PictureBox

    Private Sub frmError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short, j As Short, K As Short
        Dim w As Single, ErMsgX As Single, ErMsgY As Single, ErMsgH As Single

        Me.Text = Include.ErMsgTitl
        Me.Lbl_gm.Text = Include.ErMsgMoji

        Dim Posit() As Short : ReDim Posit(0)

        '--------------------------------------------------
        'ピクチャボックス
        '--------------------------------------------------
        Const Err_Count As Short = 1

        ReDim Pic_gm(Err_Count)
        Pic_gm(0) = Pic_gm00
        Pic_gm(1) = Pic_gm01

        ReDim Posit(0)

        For j = 0 To 1
            Pic_gm(j).Visible = False
            Pic_gm(j).Enabled = False
        Next

        ' Include.ErrIndex must be 0 or 1, because only two picture boxes exist; just that one is
        ' shown.
        Pic_gm(Include.ErrIndex).Visible = True
        Pic_gm(Include.ErrIndex).Enabled = True

        '--------------------------------------------------
        'メッセージボックス
        '--------------------------------------------------
        Posit(0) = 1
        K = Len(Include.ErMsgMoji)

        '単数改行
        i = 0
        For j = 1 To K
            If Mid(Include.ErMsgMoji, j, 1) = vbCr Then
                i = i + 1 : ReDim Preserve Posit(i) : Posit(i) = j
            End If
        Next j
        ' After the loop j is K + 1, so the last boundary sits one past the end; for "AB" & vbCr &
        ' "CDE", Posit becomes 1, 3, 7 and i becomes 2, the line count.
        i = i + 1 : ReDim Preserve Posit(i) : Posit(i) = j

        '１メッセージの表示幅の算定
        If i = 1 Then
            ErMoji = Include.ErMsgMoji
        Else
            ErMoji = Mid(Include.ErMsgMoji, 1, Posit(1) - 1)
        End If

        ErMsgX = 0

        ' Widths are boundary differences, 2 and 4 in that example, so ErMsgX ends as 4.
        For j = 0 To i - 1
            w = (Posit(j + 1) - Posit(j))
            If ErMsgX < w Then ErMsgX = w
        Next

        ' Character counts are scaled by the point size and 4/3, the point-to-pixel ratio at 96
        ' dpi.
        Lbl_gm.Width = Lbl_gm.Font.SizeInPoints * ErMsgX * 4 / 3
        If i = 1 Then
            Lbl_gm.Height = Lbl_gm.Font.SizeInPoints * (i + 2) * 4 / 3
        Else
            Lbl_gm.Height = Lbl_gm.Font.SizeInPoints * (i + 1) * 4 / 3
        End If

        Me.Width = Lbl_gm.Width + 80
        Me.Height = Lbl_gm.Height + 80

        CB_Exit.Left = Me.Width / 2 - CB_Exit.Width - 2
        CB_Exit.Top = Lbl_gm.Height + 20

        CB_Help.Left = Me.Width / 2 + 2
        CB_Help.Top = Lbl_gm.Height + 20

    End Sub

    Private Sub CB_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Exit.Click
        Me.Close()
    End Sub

    Private Sub CB_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Help.Click
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Const SW_DEFAULT As Long = 5
        ' The path is relative to PCJ_PATH, which the calls above make the current directory.
        Dim WF_DataTxt As String : WF_DataTxt = "help\" & ErMoji & ".htm"
        Dim lngRet As Long : lngRet = ShellExecute(GetDesktopWindow(), "open", WF_DataTxt, vbNullString, vbNullString, SW_DEFAULT)
    End Sub

End Class
End Namespace
