' Validates input before calculation and handles the project file cycle of the main form: save,
' save as, open, import and new. The check functions either read result files in the working
' folder PCJ_PATH or walk Blgdata. On a problem they fill the shared fields ErrIndex, ErNumber,
' ErMsgMoji and ErMsgTitl, show frmError modally and return 1. The file functions take a path from
' the dialogs or from the title text of frmMain and split it with GetFilePath into PCJ_FPath and
' PCJ_FTitle. They then write or read a .hor file named after the project beside it, and opening
' or importing also copies the reloaded Horo data into ChkHoro.
Option Strict Off
Option Explicit On

Imports AecLicense
Namespace JBK_PC
Partial Module FILE_IO
    ''' <summary>
    ''' Reads the three fixed-width lines of CHK_DATA and reports at most one problem. Each line
    ''' holds a code in columns 1-11 and a location text in columns 12-22. The third line is checked
    ''' first (codes 1 and 2), then any nonzero code on the first line, then codes 1 to 5 on the
    ''' second line; other codes pass silently. Returns 0 when nothing is reported, and 1 on a
    ''' reported problem or when the file cannot be read.
    ''' </summary>
    Public Function Data_Check_Kui()
        Dim ii As Integer
        Dim LineBuf As String
        Dim KUI_C(2) As Integer
        Dim KUI_Cord(2) As String
        Dim KUI_Num1 As Integer
        Dim KUI_Num2 As Integer

        ' CHK_DATA is opened by a bare name, so the current drive and directory must point at
        ' PCJ_PATH first; this changes the working directory for the whole process.
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        '2009.10.21.ここから（../PCJ/CHK_DATAのエラー項目を追加）
        Data_Check_Kui = 0
        ' If any of the three reads fails, the result is 1, but the checks below still run on the
        ' codes read so far, with unread entries left at 0.
        Try

            ' File number 1 is fixed, and the Catch closes it as well, so a failed read does not
            ' leave it open for the next check that uses number 1.
            FileOpen(1, "CHK_DATA", OpenMode.Input)

            LineBuf = LineInput(1)
            ' Val takes the leading number of the code field, so a blank or non-numeric field
            ' gives 0, which means no problem for that line.
            KUI_C(0) = Val(Mid(LineBuf, 1, 11))
            KUI_Cord(0) = Trim(Mid(LineBuf, 12, 11))

            LineBuf = LineInput(1)
            KUI_C(1) = Val(Mid(LineBuf, 1, 11))
            KUI_Cord(1) = Trim(Mid(LineBuf, 12, 11))

            LineBuf = LineInput(1)
            KUI_C(2) = Val(Mid(LineBuf, 1, 11))
            KUI_Cord(2) = Trim(Mid(LineBuf, 12, 11))

            FileClose(1)

        Catch ex As Exception
            FileClose(1)
            Data_Check_Kui = 1
        End Try

        If KUI_C(2) <> 0 Then
            ' The location packs two column numbers. With three characters, the first is the
            ' parallel column and characters 3-4 the perpendicular one, e.g. "102" gives 1 and 2.
            ' Otherwise the first two are the parallel column, e.g. "1203" gives 12 and 3.
            If Len(KUI_Cord(2)) = 3 Then
                KUI_Num1 = Val(Mid(KUI_Cord(2), 1, 1))
            Else
                KUI_Num1 = Val(Mid(KUI_Cord(2), 1, 2))
            End If

            KUI_Num2 = Val(Mid(KUI_Cord(2), 3, 2))

            ' Codes 1 and 2 become error numbers 17 and 18 and end the function; any other nonzero
            ' code on this line falls through to the checks of the first and second lines.
            If KUI_C(2) = 1 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 17
                ErMsgMoji = "杭径が正しく設定されていません" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            ElseIf KUI_C(2) = 2 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 18
                ErMsgMoji = "杭の肉厚が正しく設定されていません" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
                Exit Function
            End If
        End If

        ' Any nonzero code on the first line is reported as error 19 whatever its value, and the
        ' second line is only looked at when this code is 0.
        If KUI_C(0) <> 0 Then
            If Len(KUI_Cord(0)) = 3 Then
                KUI_Num1 = Val(Mid(KUI_Cord(0), 1, 1))
            Else
                KUI_Num1 = Val(Mid(KUI_Cord(0), 1, 2))
            End If

            KUI_Num2 = Val(Mid(KUI_Cord(0), 3, 2))

            Data_Check_Kui = 1
            ErrIndex = 0
            ErNumber = 19
            ErMsgMoji = "腐食後の杭の厚みが０以下になる箇所があります" & vbCr _
                        & "　　法線平行方向" & KUI_Num1 & "列目" _
                        & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
            ErMsgTitl = "入力値エラー"
            frmError.ShowDialog()
            Exit Function

        ElseIf KUI_C(1) <> 0 Then
            If Len(KUI_Cord(1)) = 3 Then
                KUI_Num1 = Val(Mid(KUI_Cord(1), 1, 1))
            Else
                KUI_Num1 = Val(Mid(KUI_Cord(1), 1, 2))
            End If
            KUI_Num2 = Val(Mid(KUI_Cord(1), 3, 2))

            ' Second-line codes 1 to 4 map to error numbers 20 to 23 and code 5 to 50; each branch
            ' is the last statement run, so no Exit is needed.
            If KUI_C(1) = 1 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 20
                ErMsgMoji = "杭長が土層の最下層まで貫入していません" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
            ElseIf KUI_C(1) = 2 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 21
                ErMsgMoji = "土層の諸元が正しく設定されていない箇所があります" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
            ElseIf KUI_C(1) = 3 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 22
                ErMsgMoji = "Kh値が正しく設定されていない箇所があります" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
            ElseIf KUI_C(1) = 4 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 23
                ErMsgMoji = "E0値が正しく設定されていない箇所があります" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
            ElseIf KUI_C(1) = 5 Then
                Data_Check_Kui = 1
                ErrIndex = 0
                ErNumber = 50
                ErMsgMoji = "杭に対する土層が設定されていません" & vbCr _
                            & "　　法線平行方向" & KUI_Num1 & "列目" _
                            & vbCr & "　　法線直角方向" & KUI_Num2 & "列目"
                ErMsgTitl = "入力値エラー"
                frmError.ShowDialog()
            End If
        End If
        '2009.10.21.ここまで（../PCJ/CHK_DATAのエラー項目を追加）

    End Function
    ''' <summary>
    ''' Checks each moving load in Blgdata.TK(1..TKNum) whose sww is nonzero, naming the load in the
    ''' message. It stops at the first one with no load entries (error 51) or whose entered loads
    ''' add up to zero (error 24). Returns 0 when every active entry passes and 1 otherwise.
    ''' </summary>
    Public Function Data_Check_TK()
        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer
        Dim Sum As Double

        Data_Check_TK = 0
        For ii = 1 To Blgdata.TKNum
            If Blgdata.TK(ii).sww <> 0 Then
                '2015.08.11 GEOSAFE統合
                If Blgdata.Kihon.S_Hoko = Blgdata.Kihon.UkehariPos Then
                    ' The TKh pair is used only when S_Hoko equals UkehariPos and sw_CalB is 0; in
                    ' every other case the TKp pair is checked instead.
                    If Blgdata.TK(ii).sw_CalB = 0 Then
                        ' For TKh it is enough that one of the two has entries; error 51 needs
                        ' both Ns to be 0.
                        If Blgdata.TK(ii).TKh(0).Ns = 0 And Blgdata.TK(ii).TKh(1).Ns = 0 Then
                            Data_Check_TK = 1
                            ErrIndex = 0
                            ErNumber = 51
                            ErMsgMoji = "移動荷重の作用荷重が入力されていません" & Chr(13) & Blgdata.TK(ii).Name
                            ErMsgTitl = "入力値エラー"
                            frmError.ShowDialog()
                            Exit Function
                        End If
                        ' Each of TKh(0) and TKh(1) with at least one entry must have a nonzero
                        ' sum of Dpp(1..Ns). For example, Ns 2 with Dpp 0 and 0 fails, while Ns 0
                        ' is skipped here because the check above already covers it.
                        For jj = 0 To 1
                            Sum = 0
                            For kk = 1 To Blgdata.TK(ii).TKh(jj).Ns
                                Sum = Sum + Blgdata.TK(ii).TKh(jj).Dpp(kk)
                            Next kk
                            If Blgdata.TK(ii).TKh(jj).Ns > 0 Then
                                If Sum = 0.0# Then
                                    Data_Check_TK = 1
                                    ErrIndex = 0
                                    ErNumber = 24
                                    ErMsgMoji = "移動荷重の作用荷重が設定されていません" & Chr(13) & Blgdata.TK(ii).Name
                                    ErMsgTitl = "入力値エラー"
                                    frmError.ShowDialog()
                                    Exit Function
                                End If
                            End If
                        Next jj
                    Else
                        ' For TKp both entries need at least one load, so Or is used and either Ns
                        ' being 0 gives error 51.
                        If Blgdata.TK(ii).TKp(0).Ns = 0 Or Blgdata.TK(ii).TKp(1).Ns = 0 Then
                            Data_Check_TK = 1
                            ErrIndex = 0
                            ErNumber = 51
                            ErMsgMoji = "移動荷重の作用荷重が入力されていません" & Chr(13) & Blgdata.TK(ii).Name
                            ErMsgTitl = "入力値エラー"
                            frmError.ShowDialog()
                            Exit Function
                        End If
                        ' Only TKp(1) has its Dpp sum checked; TKp(0) must have entries, but its
                        ' values are not summed.
                        For jj = 1 To 1
                            Sum = 0
                            For kk = 1 To Blgdata.TK(ii).TKp(jj).Ns
                                Sum = Sum + Blgdata.TK(ii).TKp(jj).Dpp(kk)
                            Next kk
                            If Blgdata.TK(ii).TKp(jj).Ns > 0 Then
                                If Sum = 0.0# Then
                                    Data_Check_TK = 1
                                    ErrIndex = 0
                                    ErNumber = 24
                                    ErMsgMoji = "移動荷重の作用荷重が設定されていません" & Chr(13) & Blgdata.TK(ii).Name
                                    ErMsgTitl = "入力値エラー"
                                    frmError.ShowDialog()
                                    Exit Function
                                End If
                            End If
                        Next jj
                    End If
                Else
                    ' The same TKp rules as in the sw_CalB branch apply whenever S_Hoko differs
                    ' from UkehariPos.
                    If Blgdata.TK(ii).TKp(0).Ns = 0 Or Blgdata.TK(ii).TKp(1).Ns = 0 Then
                        Data_Check_TK = 1
                        ErrIndex = 0
                        ErNumber = 51
                        ErMsgMoji = "移動荷重の作用荷重が入力されていません" & Chr(13) & Blgdata.TK(ii).Name
                        ErMsgTitl = "入力値エラー"
                        frmError.ShowDialog()
                        Exit Function
                    End If
                    For jj = 1 To 1
                        Sum = 0
                        For kk = 1 To Blgdata.TK(ii).TKp(jj).Ns
                            Sum = Sum + Blgdata.TK(ii).TKp(jj).Dpp(kk)
                        Next kk
                        If Blgdata.TK(ii).TKp(jj).Ns > 0 Then
                            If Sum = 0.0# Then
                                Data_Check_TK = 1
                                ErrIndex = 0
                                ErNumber = 24
                                ErMsgMoji = "移動荷重の作用荷重が設定されていません" & Chr(13) & Blgdata.TK(ii).Name
                                ErMsgTitl = "入力値エラー"
                                frmError.ShowDialog()
                                Exit Function
                            End If
                        End If
                    Next jj
                End If
            End If
        Next ii
    End Function
    ''' <summary>
    ''' Returns the number on the first line of CAL_Mt_Flg in PCJ_PATH. Text that Val cannot read,
    ''' or an empty line, gives 0, and a missing or unreadable file gives 1.
    ''' </summary>
    Public Function Data_Check_Mtx() As Integer
        Dim LineBuf As String
        Dim CalMTX_FLG As Integer

        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        Data_Check_Mtx = 0

        Try
            FileOpen(1, "CAL_Mt_Flg", OpenMode.Input)
            LineBuf = LineInput(1)
            CalMTX_FLG = Val(LineBuf)
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
            CalMTX_FLG = 1
        End Try

        Data_Check_Mtx = CalMTX_FLG

    End Function
    ''' <summary>
    ''' Shows the save dialog preset with FileName, the .pcj filter and PCJ_FPath, and returns the
    ''' chosen full path, or "" when the dialog is not confirmed. Because the dialog is set not to
    ''' warn about existing files, File_SaveAs asks that question itself.
    ''' </summary>
    Public Function GetFileName(ByVal FileName As String)
        With frmMain.SaveFileDialog1
            .AddExtension = True
            .FileName = FileName    'ChDir（）のファイル名
            .Filter = "PC横桟橋上部工(*.pcj)|*.pcj"
            .InitialDirectory = PCJ_FPath
            .OverwritePrompt = False 'FALSE:上書きメッセージを表示しない
        End With
        If frmMain.SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            GetFileName = frmMain.SaveFileDialog1.FileName  'ファイルのフルパス
        Else
            GetFileName = ""
        End If
    End Function
    ''' <summary>
    ''' Splits at the last backslash (or slash, as the file dialogs give paths under Mono), and FPath
    ''' keeps it, e.g. "c:\Data\FileName.PCJ" gives "c:\Data\" and "FileName.PCJ". With neither, i
    ''' ends at 0, FPath is "" and FName is the whole string.
    ''' </summary>
    Public Sub GetFilePath(ByVal Moji As String, ByRef FPath As String, ByRef FName As String)
        Dim i As Integer

        'Moji()='c:\Data\FileName.PCJ
        'FPath()='C:\Data\
        'FName()='FileName.PCJ

        If Len(Moji) <= 0 Then
            FPath = ""
            FName = ""
            Exit Sub
        End If

        ' Scans from the end so that the last separator wins, e.g. "a\b\c.pcj" stops at i = 4,
        ' giving "a\b\" and "c.pcj".
        For i = Len(Moji) To 1 Step -1
            If Mid(Moji, i, 1) = "\" Or Mid(Moji, i, 1) = "/" Then
                Exit For
            End If
        Next i
        FPath = Mid(Moji, 1, i)
        FName = Mid(Moji, i + 1)
    End Sub
    ''' <summary>
    ''' Saves to the file named in the title bar, or hands over to File_SaveAs while the title still
    ''' shows the untitled name. Returns True (-1 as an Integer) after saving and False (0) when the
    ''' title yields an empty name. The untitled path returns 0 whatever File_SaveAs does.
    ''' </summary>
    Public Function File_Save() As Integer
        Dim FILE_NAME As String
        Dim CAN_FLG As Integer

        If frmMain.Text = "PC横桟橋上部工 - " & "無題" Then
            '未定義
            Call File_SaveAs()
        Else
            ' The prefix "PC横桟橋上部工 - " is 11 characters long, so this keeps the text after it,
            ' e.g. a title ending in " - Pier1" gives "Pier1". The name is then joined to
            ' PCJ_FPath with ".pcj" appended.
            FILE_NAME = Microsoft.VisualBasic.Right(frmMain.Text, Len(frmMain.Text) - 11)
            CAN_FLG = 0
            If FILE_NAME <> "" Then
                If CAN_FLG = 0 Then
                    '2010.12.22
                    '.PCJがついているとエラーになる
                    FILE_NAME = PCJ_FPath & FILE_NAME & ".pcj"    'PCJ_FPath
                End If
                Call SaveFileAs(FILE_NAME, 0)

                File_Save = True
                ' Splitting the saved path refreshes PCJ_FPath and PCJ_FTitle, from which the .hor
                ' name is built by replacing the last four title characters: "Pier1.pcj" gives
                ' "Pier1.hor".
                Call GetFilePath(FILE_NAME, PCJ_FPath, PCJ_FTitle)

                Call Save_Horo_Data_PCK_Cstm(PCJ_FPath & "\" & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4) & ".hor")
            Else
                File_Save = False
            End If
        End If

    End Function
    ''' <summary>
    ''' Asks for a path until one is accepted, then saves the project, updates the title and menu
    ''' through UpdateFileMenu and writes the matching .hor file. Returns True after saving, and
    ''' False when the dialog or the overwrite question is cancelled.
    ''' </summary>
    Public Function File_SaveAs()
        Dim KAKUCHOU As String
        Dim FILE_NAME As String
        Dim CAN_FLG As Integer

        If frmMain.Text = "PC横桟橋上部工 - " & "無題" Then
            KAKUCHOU = "Untitled.pcj"
        Else
            KAKUCHOU = Microsoft.VisualBasic.Right(frmMain.Text, Len(frmMain.Text) - 11)
        End If

        ' CAN_FLG starts at 0 and serves as the loop flag: 1 ends the loop with an accepted path,
        ' and 0 shows the dialog again.
        Do While CAN_FLG = 0
            KAKUCHOU = GetFileName(KAKUCHOU)
            If KAKUCHOU = "" Then
                File_SaveAs = False
                Exit Function
            Else
                '2010.12.22
                If Dir(KAKUCHOU) <> "" Then
                    ' An existing file is asked about here. The MsgBox result is stored in CAN_FLG
                    ' and then mapped back to 1 or 0 so that the loop test still works.
                    CAN_FLG = MsgBox("既存の［" & Left(frmMain.SaveFileDialog1.FileName, Len(frmMain.SaveFileDialog1.FileName) - 4) & "］に上書きしますか？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "CHECK")
                    If CAN_FLG = MsgBoxResult.Yes Then   'Yes
                        CAN_FLG = 1
                    ElseIf CAN_FLG = MsgBoxResult.No Then   'No
                        ' On No, the dialog reopens with the chosen name minus its last four
                        ' characters, normally ".pcj".
                        KAKUCHOU = Left(frmMain.SaveFileDialog1.FileName, Len(frmMain.SaveFileDialog1.FileName) - 4)
                        CAN_FLG = 0
                    Else  'Cancel
                        File_SaveAs = False
                        Exit Function
                    End If
                Else
                    CAN_FLG = 1
                End If
            End If
        Loop

        If KAKUCHOU <> "" Then
            Call SaveFileAs(KAKUCHOU, 0)

            File_SaveAs = True
            'タイトルバー・メニュー変更
            Call UpdateFileMenu(KAKUCHOU)
            Call GetFilePath(KAKUCHOU, PCJ_FPath, PCJ_FTitle)
            Call Save_Horo_Data_PCK_Cstm(PCJ_FPath & "\" & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4) & ".hor")
            Exit Function
        Else
            File_SaveAs = False
        End If
    End Function
    ''' <summary>
    ''' Opens a .pcj project, from the open dialog when SW is 0 and otherwise from FileName. Returns
    ''' -1 when SaveCheck gives 2 or the dialog is not confirmed. Returns 1 when OpenFileAs reports
    ''' failure, with the old path and title put back, and 0 after a successful load.
    ''' </summary>
    Public Function File_Open(ByVal SW As Integer, ByVal FileName As String)
        '  0:通常
        '  1:新規作成時呼出
        Dim FILE_NAME As String
        Dim FILE_SAKI As String
        Dim File_Check As Integer
        Dim ii As Integer
        Dim Old_FPath As String
        Dim Old_FTitle As String

        File_Check = SaveCheck()

        If File_Check = 2 Then
            File_Open = -1
            Exit Function
        End If
        FILE_NAME = ""
        If SW = 0 Then
            With frmMain.OpenFileDialog1
                .FileName = "" 'ChDir（）のファイル名
                .Filter = "PC横桟橋上部工(*.pcj)|*.pcj"
                .InitialDirectory = PCJ_FPath
            End With

            If frmMain.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                FILE_NAME = frmMain.OpenFileDialog1.FileName
                File_Open = 0
            Else
                FILE_NAME = ""
                File_Open = -1
                Exit Function
            End If
        Else
            FILE_NAME = FileName
        End If

        '追加した
        Kui_P(0) = 0
        ' The pile counters Kui_P, kuiNum and KuHNum are zeroed before loading, so counts from the
        ' previous project are not mixed into the new one.
        Kui_P(1) = 0
        kuiNum(0) = 0
        kuiNum(1) = 0
        kuiNum(2) = 0
        kuiNum(3) = 0
        kuiNum(4) = 0
        KuHNum(0) = 0
        KuHNum(1) = 0

        ' PCJ_FPath and PCJ_FTitle change here and are put back if OpenFileAs then fails.
        Old_FPath = PCJ_FPath
        Old_FTitle = PCJ_FTitle
        Call GetFilePath(FILE_NAME, PCJ_FPath, PCJ_FTitle)
        If OpenFileAs(FILE_NAME) <> 0 Then
            PCJ_FPath = Old_FPath
            PCJ_FTitle = Old_FTitle
            File_Open = 1
        Else
            ' After a successful load, the shared Horo table in PCJ_PATH\HoroData.hro3 is read
            ' first and then the project's own .hor file beside the .pcj. ChkHoroNumber then
            ' counts both sets.
            Call Read_Horo_Data_PCK(PCJ_PATH + "\HoroData.hro3")
            Call Read_Horo_Data_PCK_Cstm(PCJ_FPath & "\" & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4) & ".hor")
            '2014.12.16/16.ここから

            ChkHoroNumber = HoroNumber + HoroCstmNm
            ' ReDim Preserve gives ChkHoroNumber + 1 slots, of which 0 to ChkHoroNumber - 1 are
            ' filled, so Blgdata.Jobuko.PC.Horo must hold at least that many entries.
            ReDim Preserve ChkHoro(ChkHoroNumber)
            For ii = 0 To ChkHoroNumber - 1
                ChkHoro(ii).Name = Blgdata.Jobuko.PC.Horo(ii).Name
                ' PC is cloned so that the ChkHoro snapshot keeps its own array of Double values
                ' instead of sharing the one held in Horo.
                ChkHoro(ii).PC = CType(Blgdata.Jobuko.PC.Horo(ii).PC.Clone, Double())
                ChkHoro(ii).Np = Blgdata.Jobuko.PC.Horo(ii).Np
                ChkHoro(ii).PCK = Blgdata.Jobuko.PC.Horo(ii).PCK
            Next ii

            '2014.12.16/16.ここまで
            Call Set_frmMain_Cmb_gm2_Horo()

            Call UpdateFileMenu(FILE_NAME)
            File_Open = 0
        End If
        Exit Function

    End Function
    ''' <summary>
    ''' Imports a project in one of the older formats offered in the dialog, choosing the reader by
    ''' the last three letters of the path in any case, e.g. "Old.PR2" goes to OpenFileAs_pr2. A
    ''' path with none of the three extensions reads no project but still reloads the Horo data.
    ''' Once a path is chosen the result is always 0, because the readers' results are not checked,
    ''' and PCJ_FPath and PCJ_FTitle keep the imported path.
    ''' </summary>
    Public Function File_OpenInport(ByVal SW As Integer, ByVal FileName As String)
        '  0:通常
        '  1:新規作成時呼出
        Dim FILE_NAME As String
        Dim FILE_SAKI As String
        Dim API_CHK As Integer
        Dim ii As Integer

        Dim sFileCheck As Integer
        File_OpenInport = 0
        sFileCheck = SaveCheck()
        If sFileCheck = 2 Then
            File_OpenInport = -1
            Exit Function
        End If


        FILE_NAME = ""
        If SW = 0 Then
            With frmMain.OpenFileDialog1
                .FileName = "" 'ChDir（）のファイル名
                .Filter = "横桟橋2007 Ver2(*.pr3)|*.pr3|横桟橋2007(*.pr2)|*.pr2|横桟橋設計計算(*.pir)|*.pir"
                .InitialDirectory = PCJ_FPath
            End With

            If frmMain.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                FILE_NAME = frmMain.OpenFileDialog1.FileName
                File_OpenInport = 0
            Else
                FILE_NAME = ""
                File_OpenInport = -1
                Exit Function
            End If
        Else
            FILE_NAME = FileName
        End If


        'ローカル変数用のＦ
        Kui_P(0) = 0
        Kui_P(1) = 0
        kuiNum(0) = 0
        kuiNum(1) = 0
        kuiNum(2) = 0
        kuiNum(3) = 0
        kuiNum(4) = 0
        KuHNum(0) = 0
        KuHNum(1) = 0

        Call GetFilePath(FILE_NAME, PCJ_FPath, PCJ_FTitle)

        If StrConv(Microsoft.VisualBasic.Right(FILE_NAME, 3), Microsoft.VisualBasic.VbStrConv.Lowercase) = "pr3" Then
            OpenFileAs_pr3(FILE_NAME)
        ElseIf StrConv(Microsoft.VisualBasic.Right(FILE_NAME, 3), Microsoft.VisualBasic.VbStrConv.Lowercase) = "pr2" Then
            OpenFileAs_pr2(FILE_NAME)
        ElseIf StrConv(Microsoft.VisualBasic.Right(FILE_NAME, 3), Microsoft.VisualBasic.VbStrConv.Lowercase) = "pir" Then
            OpenFileAs_pir(FILE_NAME)
        End If

        Call Read_Horo_Data_PCK(PCJ_PATH + "\HoroData.hro3")
        ' The .hor name drops the last four characters of the imported title, e.g. "Old.pr3" gives
        ' "Old.hor" in the same folder.
        Call Read_Horo_Data_PCK_Cstm(PCJ_FPath & "\" & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4) & ".hor")

        '2014.12.16/16.ここから

        ChkHoroNumber = HoroNumber + HoroCstmNm

        ReDim Preserve ChkHoro(ChkHoroNumber)

        For ii = 0 To ChkHoroNumber - 1
            ChkHoro(ii).Name = Blgdata.Jobuko.PC.Horo(ii).Name
            ChkHoro(ii).PC = CType(Blgdata.Jobuko.PC.Horo(ii).PC.Clone, Double())
            ChkHoro(ii).Np = Blgdata.Jobuko.PC.Horo(ii).Np
            ChkHoro(ii).PCK = Blgdata.Jobuko.PC.Horo(ii).PCK
        Next ii
        '2014.12.16/16.ここまで
        Call Set_frmMain_Cmb_gm2_Horo()

        File_OpenInport = 0
        Exit Function

    End Function

    ''' <summary>
    ''' Resets to a new untitled project by loading the template NewFile.pcj from PCJ_PATH. Returns
    ''' the SaveCheck result, so 2 means nothing was changed.
    ''' </summary>
    Public Function File_Open_New()
        File_Open_New = 0
        File_Open_New = SaveCheck()

        If File_Open_New = 2 Then
            Exit Function
        End If

        'ローカル変数用のＦ
        Kui_P(0) = 0
        Kui_P(1) = 0
        kuiNum(0) = 0
        kuiNum(1) = 0
        kuiNum(2) = 0
        kuiNum(3) = 0
        kuiNum(4) = 0
        KuHNum(0) = 0
        KuHNum(1) = 0


        ' This title is in effect only while the template loads; it is replaced below.
        PCJ_FTitle = "無題.pcj"

        '2013.04.02
        Dim FILE_SAKI As String = PCJ_PATH + "\NewFile.pcj"
        Call OpenFileAs(FILE_SAKI)

        ' File_Save and File_SaveAs compare the title against exactly this text to detect a
        ' project that has not yet been saved.
        frmMain.Text = "PC横桟橋上部工 - " & "無題"

        PCJ_FPath = PCJ_PATH & "\DATA"
        PCJ_FTitle = "UNTITLED.CDT"

        ' PCJ_TKTL gets the title without its four-character extension, here "UNTITLED", and
        ' PCJ_TKFD gets the DATA folder.
        PCJ_TKTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
        PCJ_TKFD = PCJ_FPath

    End Function


End Module
End Namespace
