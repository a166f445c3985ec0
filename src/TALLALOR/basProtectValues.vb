' Holds the shared protection state and reads the key file. GetNetMode loads AECPRO.KEY, fills in
' missing lines, sets g_NetMode and g_VerUpValue, picks ProgramNum and decodes the serial into
' Srial_No. funChkSrial validates a decoded serial for funLogin and Sp_Pro_Env. GetAppPath gives
' the folder that Sp_Pro_Env switches to.
Imports System.IO

Namespace JBK_PC
Module basProtectValues

	'--- [KEY = PROTECT CONSTANTS Define [ Public ]]-------------------------------------

	Public Const Protect_Sw As Integer = 1

	Public Const gPassName As String = "WPRPC"					' WIN-NT
	Public Const gPassName2 As String = "WPPC2"					' WIN-NT
	''' <summary>
	''' Each of the 36 positions pairs with one key-file character: positions 0 to 9 go with the
	''' digits and 10 to 35 go with A to Z.
	''' </summary>
	Public Const Cheng_Code As String = "TFJEAYN1DIGL65WVPXU70KO3CHRMQZSB8492"	' Code 変換table
	''' <summary>
	''' funChkSrial compares the first Sdim_No + 4 = 5 characters of a serial.
	''' </summary>
	Public Const Sdim_No As Integer = 1				' Serial NO dim No.
	Public Const Scode As Integer = 8					' check code
	Public Const ModeNotNet As Boolean = False			' 1996/11/18 Add

	Public Srial_No As String
	''' <summary>
	''' -1 means evaluation mode, the only value for which Sp_Pro_Menu_Check disables editing
	''' commands.
	''' </summary>
	Public SP_MODE As Object									' SP_MODE : Option Disable flag
	Public key_tbl(36) As String

	'******************************************* 20170216 ADD
	Public g_WebLicense As AECLicense.Class1
	Public g_UserID As String
	Public g_UserPass As String
	Public g_UserName As String
	Public g_PDC As Integer
	'************************************************************************************

	'--- [ SP MODE] -----------------------------------------------------
	'----- AEC PRO KEY CHECK for WinNt 5/10/2000 -----------------
	'   機能：ﾌﾟﾛﾃｸﾄｷｰ環境を設定するかﾁｪｯｸする。
	' 引数：なし
	' 返り：なし
	'--------------------------------------------------
	Public Sub GetNetMode()
		Dim Dsn(12) As String, Code(12) As String	' key敷変換 
		Dim Drv, line, una, frw As String
		Dim i As Integer

		g_NetMode = -1							' 処理が終わったら０に戻すこと
		' Both start at -1, so an early exit such as a missing key file leaves no check path
		' chosen and evaluation mode set.
		SP_MODE = -1

		' Search AEC PRO KEY file for HASP or Sentinel Check
		Drv = Dir("AECPRO.KEY")
		If Len(Drv) = 0 Then
			Exit Sub
		Else
			'   Sentinel or HASP or New Version HardLock
			'-u- Start 2005.01.15（水）
			' フォルダの使用をやめ、Ver.1.4.4.7以前と同じ方法にすることにした。
			Using SR As New StreamReader("AECPRO.KEY")
				line = SR.ReadLine()
				If (SR.Peek() = -1) Then
					' The reader is closed before the writer reopens the same file; a one-line
					' file is rewritten with 0 for the mode and version lines.
					SR.Close()
					una = 0
					frw = 0
					Using SW As New StreamWriter("AECPRO.KEY")
						SW.WriteLine(line)
						SW.WriteLine(una)
						SW.WriteLine(frw)
						SW.Close()
					End Using
				Else
					una = SR.ReadLine()
					If (SR.Peek() = -1) Then
						SR.Close()
						frw = 0
						Using SW As New StreamWriter("AECPRO.KEY")
							SW.WriteLine(line)
							SW.WriteLine(una)
							SW.WriteLine(frw)
							SW.Close()
						End Using
					Else
						frw = SR.ReadLine()
					End If
				End If
				SR.Close()
			End Using
			' Line two becomes the check path and line three becomes the version flag.
			g_NetMode = Str(una)
			g_VerUpValue = Str(frw)
		End If

		'   プログラムナンバーの設定（HASP用）
		SetProgramNumber()

		' 暗号DATA set
		For i = 0 To 35
			key_tbl(i) = Mid$(Cheng_Code, i + 1, 1)
		Next

		' プロキー番号取得
		For i = 0 To 11
			Dsn(i) = ""
		Next
		Srial_No = ""

		' Read DATA
		For i = 0 To 11
			Dsn(i) = Mid$(line, i + 1, 1)
		Next
		' An empty first line leaves Srial_No empty, and no serial check runs here.
		If line = "" Then
			Exit Sub
		Else
			'   ｼﾘｱﾙNO decode
			'   プロキーテーブルから実際のコードを求める
			For i = 0 To 11
				If Asc(Dsn(i)) >= 48 And Asc(Dsn(i)) <= 57 Then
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
		End If

	End Sub

	Function funChkSrial(ByVal sno As String) As Object

		funChkSrial = True
		' Both tests can fail and each shows its own message; the prefix test runs only when
		' g_NetMode is 0. For example, a serial starting with gPassName2 passes only when
		' g_VerUpValue is not 0.
		If Len(sno) < 12 Then
			MsgBox("ｼﾘｱﾙﾅﾝﾊﾞｰは12桁です", MsgBoxStyle.OkOnly, "ｼﾘｱﾙﾅﾝﾊﾞｰｴﾗｰ")
			funChkSrial = False
		End If
		If g_NetMode = 0 Then
			'   VER.確認
			Select Case g_VerUpValue
				Case 0										' 旧プロテクトキー
					If Mid(sno, 1, Sdim_No + 4) <> "PPPPS" And Mid(sno, 1, Sdim_No + 4) <> gPassName Then
						'・・実行プログラムシリアルチェック
						MsgBox("ｼﾘｱﾙﾅﾝﾊﾞｰｴﾗｰ", MsgBoxStyle.OkOnly, "ｴﾗｰ")
						funChkSrial = False
					End If
				Case Else									' 新プロテクトキー
					If Mid(sno, 1, Sdim_No + 4) <> "PPPPS" And Mid(sno, 1, Sdim_No + 4) <> gPassName And
													Mid(sno, 1, Sdim_No + 4) <> gPassName2 Then
						'・・実行プログラムシリアルチェック
						MsgBox("ｼﾘｱﾙﾅﾝﾊﾞｰｴﾗｰ", MsgBoxStyle.OkOnly, "ｴﾗｰ")
						funChkSrial = False
					End If
			End Select
		End If
	End Function

	Function GetAppPath() As String
		Return (System.IO.Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly().Location))
	End Function

End Module
End Namespace
