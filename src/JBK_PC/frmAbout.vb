Namespace JBK_PC
''' <summary>
''' The version dialog (ヘルプ > ﾊﾞｰｼﾞｮﾝ情報): the product name and the version that SysVer gives.
''' </summary>
Public Class frmAbout

    '-------------------------------------------------------------------------------
    '　機能　： 初期処理
    '　機能説明　： バージョンを表示する
    '   備考　：
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' SYS_VER_NUM is major * 10000 + minor * 100 + build, so 30000 is shown as "3.0.0". It is set
    ''' by frmMain_Load (Get_SystemVer, Get_SysVerNum).
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lbl_gm01.Text = "バージョン " & CStr(SYS_VER_NUM \ 10000) & "." & CStr((SYS_VER_NUM \ 100) Mod 100) & "." & CStr(SYS_VER_NUM Mod 100)
    End Sub

    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK.Click
        Me.Close()
    End Sub
End Class
End Namespace
