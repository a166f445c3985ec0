' Checks the dongle reached through oSuperPro against the serial in AECPRO.KEY and sets SP_MODE to
' 1 only when every step succeeds. Sp_Pro_Env initialises the driver, decodes and validates the
' serial, searches the attached units for a matching stored code, and checks an optional end date
' and an optional last-use date. It then writes today's date back. Each failure jumps to a
' labelled message at the end.
Imports System.IO
Namespace JBK_PC
Module basSentinelCheck

	''' <summary>
	''' Sp_Pro_Env calls methods on this object, so it has to hold an instance first.
	''' </summary>
	Public oSuperPro As Superpro

	'-----------------------------------------------------------------------------------
	'    機能    :   センチネルプロテクトのチェクを行う (新ｼｽﾃﾑ用ｻﾌﾞﾙｰﾁﾝ)
	'               シリアルチェック
	'-----------------------------------------------------------------------------------
	Sub Sp_Pro_Env()
		Dim Mdate As Integer, dd_ken As Integer, mm_ken As Integer, yy_ken As Integer
		Dim Esign As Integer, cnt As Integer
		Dim i As Integer, ii As Integer
		Dim Dsn(12) As String, code(12) As String
		Dim Gfounc As Integer, Ssno As String
		Dim RPacket As Integer, INPUT_DATA_SIZE As Integer
		Dim RData(16) As String
		Dim Rdate As String, Chk_dm As String, mds As String, Rdat As Integer
		Dim ret_DATA As Integer, CVal As Integer
		Dim ken_date, sdate_ken As Integer
		Dim Sdsd As String
		Dim Ssad_e As Integer, mod_date As String
		Dim Msgs As String
		Dim Drv As String
		Dim SP_SUCCESS As Integer = 0
		Dim RDate_Month As Integer, Rdate_Day As Integer, Rdate_Year As Integer

		' AECPRO.KEY is opened by its relative name, so the current drive and folder move to the
		' program folder first, which also affects later relative file access.
		ChDrive(GetAppPath())
		ChDir(GetAppPath())

		For i = 0 To 35
			key_tbl(i) = Mid$(Cheng_Code, i + 1, 1)
		Next

		SP_MODE = -1

		INPUT_DATA_SIZE = &H1000
		RPacket = oSuperPro.RNBOsproFormatPacket(&H404)
		RPacket = oSuperPro.RNBOsproInitialize()
		' A positive status skips the whole block and falls through to the driver-initialisation
		' message.
		If RPacket <= 0 Then
			RPacket = oSuperPro.RNBOsproSetContactServer("no-net")
			If RPacket > 0 Then
				Msgs = "SetContactServer Error" & "  " & "SP_STATUS=" & RPacket
				MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
				SP_MODE = -1
				Exit Sub
			End If
			Esign = &H6DC6				 '  検索コード
			Ssad_e = &HF2F8			 '  書き込みアドレス
			' プロキー番号取得
			For i = 0 To 11
				Dsn(i) = ""
			Next
			Ssno = ""
			'   ドングル情報取得
			Drv = Dir("AECPRO.KEY")
			If Len(Drv) = 0 Then
				Exit Sub
			End If
			' プロキーテーブルから実際のコードを求める
			' Read DATA
			Using SR As New StreamReader("AECPRO.KEY")

				For i = 0 To 11
					Dsn(i) = Convert.ToChar(SR.Read())
				Next
				SR.Close()
			End Using

			For i = 0 To 11

				If Asc(Dsn(i)) >= 48 And Asc(Dsn(i)) <= 57 Then
					code(i) = key_tbl(Asc(Dsn(i)) - 48)
				End If
				If Asc(Dsn(i)) >= 65 And Asc(Dsn(i)) <= 90 Then
					code(i) = key_tbl(Asc(Dsn(i)) - 55)
				End If

				If i = 0 Then
					Ssno = code(i)
				Else
					Ssno = Ssno & code(i)
				End If
			Next

			'   シリアルチェック
			If funChkSrial(Ssno) = False Then Exit Sub
			'   ドングル検索
			RPacket = oSuperPro.RNBOsproFindFirstUnit(Esign)
			' Status 12 and 59 get driver messages, 0 moves on to the code comparison, and any
			' other value reports the unit as not connected.
			Select Case RPacket
				Case 12
					GoTo SP_drv_err
				Case 59
					Msgs = "SP_FAIL_ON_DRIVER_COMM SP_STATUS=" & RPacket & vbCrLf & vbCrLf & "Sentinel System Driver が古い可能性があります。" &
						vbCrLf & "最新のドライバーをインストールして下さい。"
					MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
					Exit Sub
				Case SP_SUCCESS
					'   プロテクトキーチェック
					CVal = 0
					Gfounc = 0
					i = 0
					' Up to 11 units are tried. Each pass reads 16 cells from &H30 and compares
					' the first 12 with the decoded serial. On a mismatch the next unit is found
					' and the pass repeats; if there is no further unit, the serial error is
					' shown.
					Do While i <= 10
						cnt = 0
						For ii = &H30 To &H3F
							RPacket = oSuperPro.RNBOsproRead(ii, ret_DATA)
							If RPacket = SP_SUCCESS Then
								RData(cnt) = Chr(ret_DATA)
								cnt = cnt + 1
							Else
								GoTo SP_rd_err
							End If
						Next
						cnt = 0
						For ii = 0 To 11
							If code(ii) = RData(ii) Then
								cnt = cnt + 1
							Else
								RPacket = oSuperPro.RNBOsproFindNextUnit()
								If RPacket = SP_SUCCESS Then
									Exit For
								Else
									GoTo SP_find
								End If
							End If
						Next
						If cnt = 12 Then
							Gfounc = 1
							Exit Do
						End If
						i = i + 1
					Loop
					If Gfounc = 1 Then GoTo SP_Ken
					If CVal = 1 Then GoTo SP_err
					GoTo SP_find
SP_Ken:
					'   日付チェック

					Rdate = ""
					Rdat = 0
					' A failed read of the eight cells from 8 is reported as an unset registration
					' date.
					For ii = &H8 To &HF
						RPacket = oSuperPro.RNBOsproRead(ii, Rdat)
						If RPacket = SP_SUCCESS Then
							Rdate = Rdate & Chr(Rdat)
						Else
							GoTo SP_ken_end
						End If
					Next
					Rdat = 0
					Chk_dm = ""
					mds = ""
					RPacket = oSuperPro.RNBOsproRead(25, Rdat)
					If RPacket = SP_SUCCESS Then
						' A 1 in cell 25 turns on the end-date check. The end date is held in
						' cells &H10 to &H17, with the two-digit year, month and day at positions
						' 1, 4 and 7.
						If Rdat = 1 Then
							For ii = &H10 To &H17
								RPacket = oSuperPro.RNBOsproRead(ii, Rdat)
								If RPacket = SP_SUCCESS Then

									Chk_dm = Chk_dm & Chr(Rdat)
								Else
									GoTo SP_rd_err
								End If
							Next
							Rdate_Year = Val(Mid((Chk_dm), 1, 2))
							Rdate_Month = Val(Mid((Chk_dm), 4, 2))
							Rdate_Day = Val(Mid((Chk_dm), 7, 2))
							' Years from 90 are read as 19xx and the rest as 20xx, then month ×
							' 100 + day is added; for example year 95 gives 19950000 and year 05
							' gives 20050000.
							If Rdate_Year >= 90 Then
								ken_date = (1900 + Rdate_Year) * 10000
							Else
								ken_date = (2000 + Rdate_Year) * 10000
							End If
							sdate_ken = ken_date + Rdate_Month * 100 + Rdate_Day
							Sdsd = Format(Now, "yyyy/MM/dd")
							' Dropping the first two characters of today's yyyy/MM/dd leaves
							' yy/MM/dd. dd_ken then holds the year, mm_ken the month and yy_ken
							' the day, and Mdate packs today the same way.
							mod_date = Mid(Sdsd, 3)
							dd_ken = Val(Mid((mod_date), 1, 2))
							mm_ken = Val(Mid((mod_date), 4, 2))
							yy_ken = Val(Mid((mod_date), 7, 2))
							If dd_ken >= 90 Then
								Mdate = (1900 + dd_ken) * 10000
							Else
								Mdate = (2000 + dd_ken) * 10000
							End If
							Mdate = Mdate + mm_ken * 100 + yy_ken
							' Use stops once today is past the end date; the end date itself still
							' passes.
							If sdate_ken < Mdate Then
								GoTo SP_rd_end
							End If
						End If
					Else
						GoTo SP_rd_err
					End If
					Rdat = 0
					Chk_dm = ""
					mds = ""
					RPacket = oSuperPro.RNBOsproRead(26, Rdat)
					If RPacket = SP_SUCCESS Then
						' A 1 in cell 26 turns on the last-use check against the date stored in
						' cells &H20 to &H27.
						If Rdat = 1 Then
							For ii = &H20 To &H27
								RPacket = oSuperPro.RNBOsproRead(ii, Rdat)
								If RPacket = SP_SUCCESS Then

									Chk_dm = Chk_dm & Chr(Rdat)
								Else
									GoTo SP_rd_err
								End If
							Next

							Rdate_Year = Val(Mid((Chk_dm), 1, 2))
							Rdate_Month = Val(Mid((Chk_dm), 4, 2))
							Rdate_Day = Val(Mid((Chk_dm), 7, 2))
							If Rdate_Year >= 90 Then
								ken_date = (1900 + Rdate_Year) * 10000
							Else
								ken_date = (2000 + Rdate_Year) * 10000
							End If
							sdate_ken = ken_date + Rdate_Month * 100 + Rdate_Day
							Sdsd = Format(Now, "yyyy/MM/dd")
							mod_date = Mid(Sdsd, 3)
							dd_ken = Val(Mid((mod_date), 1, 2))
							mm_ken = Val(Mid((mod_date), 4, 2))
							yy_ken = Val(Mid((mod_date), 7, 2))
							If dd_ken >= 90 Then
								Mdate = (1900 + dd_ken) * 10000
							Else
								Mdate = (2000 + dd_ken) * 10000
							End If

							Mdate = Mdate + mm_ken * 100 + yy_ken
							' On the first run of a later day, one count is taken with 24 as the
							' cell, and a failed decrement is reported as used-up uses. A stored
							' date later than today is reported as a wrong system date.
							If Mdate > sdate_ken Then
								RPacket = oSuperPro.RNBOsproDecrement(Ssad_e, 24)
								If RPacket <> SP_SUCCESS Then
									GoTo SP_ken_end1
								End If
							End If
							If Mdate < sdate_ken Then
								GoTo SP_nen_end
							End If
						End If
					Else
						GoTo SP_rd_err
					End If

					ii = 1
					Rdate = Format(Now, "yyyy/MM/dd")
					Rdate = Mid(Rdate, 3)
					' Today's yy/MM/dd is written one character per cell into &H20 to &H27 even
					' when the cell 26 flag is off, so the next run compares against it.
					For i = &H20 To &H27
						ret_DATA = Asc(Mid((Rdate), (ii), 1))
						RPacket = oSuperPro.RNBOsproWrite(Ssad_e, i, ret_DATA, 0)
						If RPacket = SP_SUCCESS Then
						Else
							GoTo SP_wrt_err
						End If
						ii = ii + 1
					Next
					SP_MODE = 1			' プロテクト  Ok
					Exit Sub
				Case Else
					Msgs = "SuperProが未接続です。 SP_STATUS=" & RPacket
					MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
					Exit Sub
			End Select
		End If

' These messages are reached by GoTo, or here by falling through after a positive Initialize
' status; each one leaves SP_MODE at -1.
SP_drv_err:
		Msgs = "Driver Initialization Error  SP_STATUS=" & RPacket & vbCrLf & "Sentinel System Driver が正しくインストールされているか確認して下さい。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_rd_err:
		Msgs = "読み込みエラー。 SP_STATUS=" & RPacket
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_rd_end:
		Msgs = "使用期限が過ぎています。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_ken_end:
		Msgs = "登録日付が未設定です。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_ken_end1:
		Msgs = "使用回数が過ぎています。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_nen_end:
		Msgs = "ｼｽﾃﾑ日付が正しくありません。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_wrt_err:
		Msgs = "書き込みエラー。 SP_STATUS=" & RPacket
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_find:
		Msgs = "ｼﾘｱﾙﾅﾝﾊﾞｰｴﾗｰ：SuperProを確認して下さい。"
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
SP_err:
		Msgs = "ｼﾘｱﾙﾅﾝﾊﾞｰｴﾗｰ：ご使用のﾌﾟﾛﾃｸﾄｷｰでは、本ｼｽﾃﾑは動作しません."
		MsgBox(Msgs, MsgBoxStyle.OkOnly, "ﾌﾟﾛﾃｸﾄｴﾗｰ")
		Exit Sub
	End Sub
End Module
End Namespace
