' Runs the key login and logout for the protection check. funLogin decodes the 12-character serial
' in AECPRO.KEY in the current folder through key_tbl, validates it with funChkSrial and then
' calls HaspLogIn; funLogout calls HaspLogOut with the same constants. Both pass ProgramNum, which
' SetProgramNumber picks from g_VerUpValue, so SetProgramNumber has to run after g_VerUpValue is
' read and before either call. Callers store the result in SP_MODE.
Imports System.IO

Namespace JBK_PC
Module basHaspCheck

	'---------------------------------------------------------------------------------
	' HASPキーチェックモジュール
	'							変更　2019/04/01	Ver7.0.0.5	Source by Ver7.0.0.0
	'							Ver3.0.0.0対応にてプロダクトバージョンアップに伴うプロダクトキーの変更
	'---------------------------------------------------------------------------------

	' DLL for HASP

	'	Constant for HaspLogIn
	Private Const ProgramNumOld As Long = 77							' 旧ニフティプログラムナンバー
	Private Const ProgramNumNew As Long = 94							' 現ニフティプログラムナンバー
	''' <summary>
	''' Set only by SetProgramNumber; the web licence check in Chk_Protect_Attest also passes it.
	''' </summary>
	Public ProgramNum As Long											' ニフティプログラムナンバー

	Private Const pass1 As Integer = 4497
	Private Const pass2 As Integer = 2795
	Private Const SeedCode As Integer = 16220
	Private Const RetValue1 As Integer = 33517
	Private Const RetValue2 As Integer = 47607
	Private Const RetValue3 As Integer = 51736
	Private Const RetValue4 As Integer = 4100
	''' <summary>
	''' Chooses the check path in Chk_Protect_Attest (0, 1 or 2); GetNetMode leaves it at -1 when no
	''' key file exists.
	''' </summary>
	Public g_NetMode As Integer
	Public g_VerUpValue As Integer										' 0 = アップデートが行われていない。 1 = 新ver.へ


	'---------------------------------------------------------------------------------
	'   機能：ログインの実行
	' 引数：なし
	' 戻値：not 0 = failure
	'---------------------------------------------------------------------------------
	Public Function funLogin() As Object
		Dim Drv As String
		Dim Dsn(12) As String, Code(12) As String	' key敷変換 

		' 暗号DATA set
		For i As Integer = 0 To 35
			key_tbl(i) = Mid$(Cheng_Code, i + 1, 1)
		Next

		' ログアウトを検出したとき
		Dim LogoutFlag As Integer = 1
		If LogoutFlag = 0 Then
			funLogin = 1
		Else
			' LogoutFlag is always 1, so -1 (the evaluation-mode value) is returned when the key
			' file is missing or the serial check fails.
			funLogin = -1
		End If

		' プロキー番号取得
		For i As Integer = 0 To 11
			Dsn(i) = ""
		Next
		Srial_No = ""

		Drv = Dir("AECPRO.KEY")
		If Len(Drv) <> 0 Then
			' プロキーテーブルから実際のコードを求める
			Using sr As New StreamReader("AECPRO.KEY")
				For i As Integer = 0 To 11
					Dsn(i) = Convert.ToChar(sr.Read())
				Next
				sr.Close()
			End Using
			For i As Integer = 0 To 11

				If Asc(Dsn(i)) >= 48 And Asc(Dsn(i)) <= 57 Then
					' Digits map to key_tbl(0..9) and capitals to key_tbl(10..35); for example "C"
					' (code 67) gives index 67 - 55 = 12. Any other character leaves Code(i)
					' empty, which shortens Srial_No so funChkSrial rejects it.
					Code(i) = key_tbl(Asc(Dsn(i)) - 48)
				End If
				If Asc(Dsn(i)) >= 65 And Asc(Dsn(i)) <= 90 Then
					Code(i) = key_tbl(Asc(Dsn(i)) - 55)
				End If
				If i = 0 Then
					Srial_No = Code(i)
				Else
					Srial_No = Srial_No & Code(i)
				End If
			Next

			' Check Serial number
			If funChkSrial(Srial_No) = False Then Exit Function

			Return (HaspLogIn(SeedCode, CInt(ProgramNum), pass1, pass2, RetValue1, RetValue2, RetValue3, RetValue4))
		End If

	End Function
	'---------------------------------------------------------------------------------
	'   機能：ログアウトの実行
	' 引数：なし
	' 戻値：not 0 = failure
	'---------------------------------------------------------------------------------
	Public Function funLogout() As Object

		Dim LogoutFlag As Integer = 1

		If LogoutFlag = 0 Then
			funLogout = 1
		Else
			funLogout = -1
		End If

		' Only this call's value is returned, and the current SP_MODE is handed to HaspLogOut as
		' its last argument.
		funLogout = HaspLogOut(SeedCode, CInt(ProgramNum), pass1, pass2, RetValue1, RetValue2, RetValue3, RetValue4, SP_MODE)

	End Function

	'---------------------------------------------------------------------------------
	'   機能：プログラムナンバーの設定（HASP用）
	' 引数：無し
	' 戻値：無し
	'---------------------------------------------------------------------------------
	Public Sub SetProgramNumber()

		If g_VerUpValue = 0 Then
			'   Upgrade前
			ProgramNum = ProgramNumOld
		Else
			'   Upgrade後
			ProgramNum = ProgramNumNew
		End If

	End Sub

End Module
End Namespace
