' Lets the user pick one of three checking scopes and stores the choice as 0, 1 or 2 in
' khn.sw_EDIT_HR. On load, the sign of Dlg_Bm_Edt picks the option captions, and the option
' matching the current value is preselected. OK writes the checked option back, while Cancel
' closes without changing it.
Namespace JBK_PC
Public Class frmBmEdit

    Private Sub Bt_OK000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK000.Click
        ' If no option is checked, sw_EDIT_HR keeps its previous value.
        If Op_gm000.Checked Then

            khn.sw_EDIT_HR = 0

        ElseIf Op_gm001.Checked Then

            khn.sw_EDIT_HR = 1

        ElseIf Op_gm002.Checked Then

            khn.sw_EDIT_HR = 2

        End If
        Me.Close()
    End Sub

    Private Sub Bt_Cancel000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel000.Click
        Me.Close()
    End Sub

    Private Sub frmBmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Dlg_Bm_Edt < 0 Then
            'とび用
            Op_gm000.Text = "梁全体で照査"
            Op_gm001.Text = "支点部・支間部で照査"
            Op_gm002.Text = "各支点部・各支間部で照査"
        ElseIf Dlg_Bm_Edt = 0 Then
            Op_gm000.Text = "梁全体で照査"
            Op_gm001.Text = "各受梁で照査"
            Op_gm002.Text = "各連結部で照査"
        ElseIf Dlg_Bm_Edt > 0 Then
            'たわみ用
            Op_gm000.Text = "梁全体で照査"
            Op_gm001.Text = "連結部・支間部で照査"
            Op_gm002.Text = "各連結部・各支間部で照査"
        End If

        ' A value outside 0 to 2 leaves every option unchecked.
        If khn.sw_EDIT_HR = 0 Then
            Op_gm000.Checked = True
        ElseIf khn.sw_EDIT_HR = 1 Then
            Op_gm001.Checked = True
        ElseIf khn.sw_EDIT_HR = 2 Then
            Op_gm002.Checked = True
        End If

    End Sub
End Class
End Namespace
