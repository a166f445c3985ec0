' Handles the unsaved-changes prompt and a four-entry recent-file list kept with SaveSetting under
' ThisApp/ThisKey. In UpdateFileMenu, OnRecentFileList finds where the file already sits,
' WriteRecentFile shifts the stored entries and puts the file first, and GetRecentFile loads the
' stored entries into the RecentFile menu items. The menu itself is not shifted, so it must be
' reloaded after writing.
Option Strict Off
Option Explicit On
Namespace JBK_PC
Partial Module FILE_IO

    '-------------------------------------------------------------------------------
    Function SaveCheck() As Object
        Dim Msg As Integer
        ' Returns 0 when nothing is unsaved or File_Save returns nonzero, 1 when File_Save returns
        ' 0 or the user answers No, and 2 for any other answer.
        If FState.Dirty = True Then
            Msg = MsgBox("データは更新されています。保存しますか？", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "保存確認")
            If Msg = MsgBoxResult.Yes Then
                Select Case File_Save()
                    Case 0 : SaveCheck = 1
                    Case Else : SaveCheck = 0
                End Select
            ElseIf Msg = MsgBoxResult.No Then
                SaveCheck = 1
            Else
                SaveCheck = 2
            End If
        Else
            SaveCheck = 0
        End If
    End Function

    Sub UpdateFileMenu(ByVal FileName As String)
        Dim nPos As Integer
        Dim Msg As Integer
        Msg = OnRecentFileList(FileName, nPos)
        Call WriteRecentFile(FileName, nPos)
        Call GetRecentFile()
    End Sub

    Function OnRecentFileList(ByVal FileName As String, ByRef nPos As Integer) As Integer
        Dim i As Integer

        For i = 1 To 4 '「ファイル」下の項目数
            If RecentFile(i).Text = FileName Then
                OnRecentFileList = True
                nPos = i
                Exit Function
            End If
        Next i

        ' A missing file gives False (0) and position 4, so WriteRecentFile's shift pushes the
        ' fourth entry out; a found file gives True (-1).
        OnRecentFileList = False
        nPos = 4
    End Function

    Sub WriteRecentFile(ByVal FileName As String, ByVal nPos As Integer)
        Dim i As Integer
        Dim retstring As String
        Dim key As String

        ' Runs bottom up so each entry is copied before it is overwritten; for nPos 3 it copies 2
        ' to 3, then 1 to 2. Empty entries are not copied.
        For i = (nPos - 1) To 1 Step -1
            key = "RecentFile" & i
            retstring = GetSetting(ThisApp, ThisKey, key)

            If retstring <> "" Then
                key = "RecentFile" & i + 1
                SaveSetting(ThisApp, ThisKey, key, retstring)
            End If

        Next i
        SaveSetting(ThisApp, ThisKey, "RecentFile1", FileName)
    End Sub

    Sub GetRecentFile() 'ファイルメニューに項目を追加
        Dim lc As Integer
        Dim AppSets As Object
        If GetSetting(ThisApp, ThisKey, "RecentFile1", "") = vbNullString Then
            Exit Sub
        Else '過去に「ファイル」サブメニュー下に追加している
            AppSets = GetAllSettings(ThisApp, ThisKey)
            For lc = 0 To UBound(AppSets)
                ' Column 0 of each GetAllSettings row holds the key "RecentFileN" and column 1 its
                ' value, which goes to menu item N (items start at index 1). N is taken from the key
                ' because the rows need not come in key order (under Mono they do not).
                RecentFile(Val(Mid(AppSets(lc, 0), 11))).Text = AppSets(lc, 1)
                RecentFile(Val(Mid(AppSets(lc, 0), 11))).Visible = True
            Next
        End If
    End Sub
End Module
End Namespace
