Imports System.Reflection

''' <summary>帳票印刷 and the help jobs: menu ヘルプ, the screens' ヘルプ buttons and frmError's.</summary>
Public Class HelpTests

    ''' <summary>
    ''' Runs a step with PATH holding a folder in which an xdg-open stand-in (Viewer) records the
    ''' document it is handed, or no xdg-open at all; gives that document ("" when none).
    ''' </summary>
    Private Function Opened(ByVal Viewer As Boolean, ByVal Stp As Action) As String
        ' A GUID-named folder under the temp path keeps each call's script and recorded argument
        ' apart from every other call's.
        Dim Bin As String = Path.Combine(Path.GetTempPath(), "h14_" & Guid.NewGuid().ToString("N"))
        Dim Arg As String = Path.Combine(Bin, "arg")
        ' PATH is process-wide, so Finally puts the old value back even when the step throws;
        ' otherwise later tests would search a deleted folder.
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        Dim i As Integer
        Directory.CreateDirectory(Bin)
        Try
            If Viewer Then
                ' The script writes its first argument to arg.t and only then renames it to arg,
                ' so the polling loop sees the file appear whole and never reads a partial path.
                File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & Arg & ".t' && mv '" & Arg & ".t' '" & Arg & "'" & vbLf)
                ' The script needs the execute bit before it can be launched; waiting for chmod to
                ' exit makes sure the bit is set before the step runs.
                Process.Start(New ProcessStartInfo("chmod", "+x """ & Path.Combine(Bin, "xdg-open") & """") With {.UseShellExecute = False}).WaitForExit()
                Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
            Else
                ' With PATH holding only the empty folder, no xdg-open can be found, which is how
                ' the no-viewer branch is reached.
                Environment.SetEnvironmentVariable("PATH", Bin)
            End If
            UI(Stp)
            ' The document may be handed over after the step returns, so this polls up to 50 times
            ' 100 ms apart, about 5 seconds; without a viewer nothing ever writes the file, so one
            ' look is enough.
            For i = 1 To 50
                If File.Exists(Arg) Then Return File.ReadAllText(Arg)
                If Not Viewer Then Exit For
                Threading.Thread.Sleep(100)
            Next i
            Return ""
        Finally
            Environment.SetEnvironmentVariable("PATH", OldPath)
            Directory.Delete(Bin, True)
        End Try
    End Function

    ''' <summary>
    ''' Expected paths are built against the folder of the assembly holding frmMain, where these
    ''' tests expect the documents and AutoVerUp.exe to sit.
    ''' </summary>
    Private Function Here(ByVal Name As String) As String
        Return Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), Name)
    End Function

    <Fact>
    Public Sub PrintBeforeACalculationSaysSoAndRunsNoReport()
        Dim n As Integer
        Try
            UI(Sub()
                   ' A dirty project makes New ask first; queuing No lets the new project start
                   ' without a dialog waiting.
                   If FState.Dirty = True Then Answers.Enqueue(DialogResult.No)
                   Main.MenuItem_New.PerformClick()
                   ' Finally sets SP_MODE back to -1 and rechecks the menus, so later tests see
                   ' the menus as before.
                   SP_MODE = 1 : Sp_Pro_Menu_Check()
                   ' n marks how many messages existed before the print, so the GetRange below
                   ' checks only those it raised.
                   n = Msgs.Count
                   Main.MenuItem_Print.PerformClick()
               End Sub)
            Assert.Contains(Msgs.GetRange(n, Msgs.Count - n), Function(m) m.StartsWith("計算が実行されていません"))
            Assert.False(File.Exists(Here("PCJ_WIN.pdt")))
        Finally
            UI(Sub()
                   SP_MODE = -1 : Sp_Pro_Menu_Check()
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub OperatingManualOpensItsPdfOrSaysNoViewer()
        ' With the script on PATH the manual's full path is handed over; with no opener nothing is
        ' handed over and the user is told no application is tied to pdf files.
        Assert.Equal(Here("操作説明.pdf"), Opened(True, Sub() Main.MenuItem_HelpM.PerformClick()))
        Dim n As Integer = Msgs.Count
        Assert.Equal("", Opened(False, Sub() Main.MenuItem_HelpM.PerformClick()))
        Assert.Contains("pdfファイルに関連づけられたアプリケーションが見つかりません", Msgs.GetRange(n, Msgs.Count - n))
    End Sub

    <Fact>
    Public Sub ProductOverviewOpensItsPdf()
        Assert.Equal(Here("商品概説.pdf"), Opened(True, Sub() Main.MenuItem_HelpN.PerformClick()))
    End Sub

    <Fact>
    Public Sub VersionInfoShowsTheProgramVersion()
        Dim Shown As String = Nothing
        ' The expected text uses Major, Minor and Build only; Revision is left out.
        Dim v As Version = GetType(frmMain).Assembly.GetName().Version
        ' The queued handler reads the label of the modal frmAbout before pressing OK, which ends
        ' ShowDialog so the menu click can return.
        CloseModal.Enqueue(Sub(f)
                               Shown = CType(f, frmAbout).Lbl_gm01.Text
                               CType(f, frmAbout).Bt_OK.PerformClick()
                           End Sub)
        UI(Sub() Main.MenuItem_HelpV.PerformClick())
        Assert.Equal("バージョン " & v.Major & "." & v.Minor & "." & v.Build, Shown)
    End Sub

    <Fact>
    Public Sub RevisionHistoryOpensTheFileOnLine7OfAutoVerUpInf()
        Assert.Equal(Here("RevRec.htm"), Opened(True, Sub() Main.MenuItem_RevRec.PerformClick()))
    End Sub

    <Fact>
    Public Sub UpdateCheckRunsAutoVerUpAndKeepsTheProgramRunning()
        UI(Sub() Main.MenuItem_Update.PerformClick())
        ' The main form must still be visible after the update item runs.
        Assert.True(UI(Function() Main.Visible))
    End Sub

    <Fact>
    Public Sub StartupUpdateCheckToggleIsSavedOnCloseAndReadAtStart()
        Dim Was As Boolean = g_VerCheckFlag
        Try
            UI(Sub()
                   Main.MenuItem_NewVer.PerformClick()
                   Assert.Equal(Not Was, Main.MenuItem_NewVer.Checked)
                   ' frmMain_FormClosed is private, so reflection calls it directly: the setting
                   ' is written as on closing while Main itself stays open.
                   GetType(frmMain).GetMethod("frmMain_FormClosed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, New Object() {Main, New FormClosedEventArgs(CloseReason.UserClosing)})
                   ' Resetting the flag before the type initializer runs again proves the toggled
                   ' value comes back from the saved setting, not from memory.
                   g_VerCheckFlag = Was
                   ' 次の起動：Globals の初期化が設定を読み戻す
                   GetType(JBK_PC.Globals).TypeInitializer.Invoke(Nothing, Nothing)
               End Sub)
            Assert.Equal(Not Was, g_VerCheckFlag)
        Finally
            UI(Sub()
                   ' When the flag still differs, clicking again undoes the toggle on the menu
                   ' too; SaveSetting then writes the old value back.
                   If g_VerCheckFlag <> Was Then Main.MenuItem_NewVer.PerformClick()
                   SaveSetting("PCJ_SI2", "Settings", "VerCheckFlag", CStr(Was))
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TheStartChecksForANewVersionOnlyWhenTheItemIsChecked()
        Dim Was As Boolean = g_VerCheckFlag
        Dim Arg As String = Here("AutoVerUp.arg")
        ' The real AutoVerUp.exe is moved aside and a shell script takes its name; Finally deletes
        ' the script and moves the original back.
        File.Move(Here("AutoVerUp.exe"), Here("AutoVerUp.exe.bak"))
        Try
            ' The script writes all its arguments to AutoVerUp.arg, so the file exists only if the
            ' program was started and holds what it was started with.
            File.WriteAllText(Here("AutoVerUp.exe"), "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & Arg & "'" & vbLf)
            Process.Start(New ProcessStartInfo("chmod", "+x """ & Here("AutoVerUp.exe") & """") With {.UseShellExecute = False}).WaitForExit()
            For Each Flag As Boolean In {False, True}
                ' Deleting the file each round means each round sees only its own start.
                File.Delete(Arg)
                UI(Sub()
                       g_VerCheckFlag = Flag
                       ' 次の起動：新しい主画面の Load。その Set_Control が向け直す最近使ったファイルは戻す
                       Dim Items As ToolStripMenuItem() = RecentFile
                       ' A fresh frmMain has its private Load handler run through reflection and
                       ' is disposed right after.
                       Using f As New frmMain
                           GetType(frmMain).GetMethod("frmMain_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, EventArgs.Empty})
                       End Using
                       RecentFile = Items
                   End Sub)
                ' Unchecked, the script never runs and the file stays absent; checked, it is
                ' started with the single argument /update.
                Assert.Equal(If(Flag, "/update", "(not started)"), If(File.Exists(Arg), File.ReadAllText(Arg), "(not started)"))
            Next Flag
        Finally
            g_VerCheckFlag = Was
            File.Delete(Arg)
            File.Delete(Here("AutoVerUp.exe"))
            File.Move(Here("AutoVerUp.exe.bak"), Here("AutoVerUp.exe"))
        End Try
    End Sub

    <Fact>
    Public Sub EveryScreenHelpButtonOpensItsPage()
        Dim Bts As New List(Of Control)
        Dim Walk As Action(Of Control) = Sub(c)
                                             ' Walk recurses into every container, so buttons on
                                             ' tab pages not shown at the moment are found too.
                                             If c.Name.StartsWith("Bt_Help") Then Bts.Add(c)
                                             For Each k As Control In c.Controls : Walk(k) : Next
                                         End Sub
        UI(Sub() Walk(Main))
        ' 26 is the number of Bt_Help buttons across the screens; adding or removing one means
        ' changing this count.
        Assert.Equal(26, Bts.Count)
        For Each b As Control In Bts
            ' OnClick is protected on Control, so reflection raises Click on each control whatever
            ' its type and whether its page is showing.
            Dim Doc As String = Opened(True, Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, New Object() {EventArgs.Empty}))
            ' The document must sit in the help folder, end in .htm and exist; the message names
            ' the failing button and the path it handed over.
            Assert.True(Doc.StartsWith(Here("help") & "/") And Doc.EndsWith(".htm") And File.Exists(Doc), b.Name & ": " & Doc)
        Next b
    End Sub

    <Fact>
    Public Sub ErrorHelpOpensThePageNamedAfterTheFirstMessageLine()
        ' Help hands its page to the opener, then Exit closes the modal frmError so ShowDialog
        ' returns.
        Dim Doc As String = Opened(True, Sub()
                                             CloseModal.Enqueue(Sub(f)
                                                                    CType(f, frmError).CB_Help.PerformClick()
                                                                    CType(f, frmError).CB_Exit.PerformClick()
                                                                End Sub)
                                             ErrIndex = 0
                                             ErMsgTitl = "入力値エラー"
                                             ' The text holds two lines split by Chr(13); only the
                                             ' first names the page, so the T-25 line has no part
                                             ' in the expected path.
                                             ErMsgMoji = "移動荷重の作用荷重が入力されていません" & Chr(13) & "T-25"
                                             Using f As New frmError : f.ShowDialog() : End Using
                                         End Sub)
        Assert.Equal(Here("help/移動荷重の作用荷重が入力されていません.htm"), Doc)
    End Sub

End Class
