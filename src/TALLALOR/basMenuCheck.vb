' Applies the protection result to the main window. Chk_Protect_Attest runs the check chosen by
' g_NetMode, stores the result in SP_MODE and then enables or disables the save, print and
' recent-file commands; Expiry_Msg can later put SP_MODE back to -1.
Namespace JBK_PC
Module basMenuCheck

	' Menu のチェック
	Public Sub Sp_Pro_Menu_Check()
		Dim SP_MODE_EDIT As Boolean

		' Only -1 means evaluation mode; any other value, including whatever HaspLogIn or LCheck
		' return, enables the commands, with 0 and 1 stored as False and True.
		If SP_MODE = -1 Then		' not Author
			SP_MODE_EDIT = 0
		Else
			SP_MODE_EDIT = 1
		End If


		If SP_MODE = -1 Then MsgBox("本システムは、評価版モードで動作します。" &
											vbCrLf &
											"モードを変更するには、『ヘルプ』－『バージョン情報』－『ユーザー登録』で設定を行ってください。",
											MsgBoxStyle.Information, "評価版")

		frmMain.F_ToolStripMenuItem02.Enabled = SP_MODE_EDIT				' Save Option
		frmMain.ToolStripButton3.Enabled = SP_MODE_EDIT
		frmMain.ToolStripButton4.Enabled = SP_MODE_EDIT
		frmMain.ToolStripButton5.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_Save.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_SaveAs.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_Print.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_RecentFile02.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_RecentFile03.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_RecentFile04.Enabled = SP_MODE_EDIT
		frmMain.MenuItem_RecentFile05.Enabled = SP_MODE_EDIT
	End Sub
	'-------------------------------------------------------------------------------
	'   機能    : ログインチェック
	' 引数：  なし
	' 戻値：  なし
	'---------------------------------------------------------------------------------
	Public Sub Chk_Protect_Attest()
		' Any other value, such as the -1 that GetNetMode sets when AECPRO.KEY is missing, runs no
		' check and leaves SP_MODE unchanged.
		Select Case g_NetMode
			Case 0
				Sp_Pro_Env()					' 環境設定 の Check MODEのみ対応
			Case 1
				' Logout runs first with the old SP_MODE as an argument; the login result then
				' replaces it.
				SP_MODE = funLogout()			' Logoutをして、
				SP_MODE = funLogin()			' Loginを実行する
			Case 2
				SP_MODE = g_WebLicense.LCheck(ProgramNum, gPassName, Srial_No, g_UserID, g_UserPass, g_UserName)
		End Select
		'----------------------------------------------------
		'---- Menu のチェックを行う
		'----------------------------------------------------
		Sp_Pro_Menu_Check()

	End Sub


	'-------------------------------------------------------------------------------
	'   機能    : 製品版の使用期限チェック
	'             使用期限(LMDate)を過ぎていれば、評価版モードで動作させる
	' 引数：  frm  メッセージの親フォーム
	'---------------------------------------------------------------------------------
	Public Sub Expiry_Msg(ByVal frm As Form)
		Dim ToDay_ As Date

		If SP_MODE = -1 Or Not IsDate(LMDate) Then Exit Sub
		' TDDate is the licence service's date; without one the system date is used.
		ToDay_ = If(IsDate(TDDate), CDate(TDDate), Now.Date)
		' This trips only after the expiry day, because on that day the dates are equal. It only
		' sets SP_MODE, so the menus change the next time Sp_Pro_Menu_Check runs.
		If ToDay_ > CDate(LMDate) Then
			MessageBox.Show(frm, "使用期限（" & Format(CDate(LMDate), "yyyy/MM/dd") & "）が過ぎています。", "ﾌﾟﾛﾃｸﾄｴﾗｰ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			SP_MODE = -1
		End If
	End Sub

End Module
End Namespace
