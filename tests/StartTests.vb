''' <summary>The start: the start files, evaluation mode and the licence checks behind it.</summary>
Public Class StartTests
    <Fact>
    Public Sub StartsInEvaluationModeWithTheStartFilesRead()
        UI(Sub()
               Assert.True(Main.Visible)
               ' SP_MODE is converted with CInt because the test expects -1 in evaluation mode,
               ' and the same check recurs after the licence tests below.
               Assert.Equal(-1, CInt(SP_MODE))
               For Each Item As ToolStripItem In {Main.MenuItem_Save, Main.MenuItem_SaveAs, Main.MenuItem_Print, Main.F_ToolStripMenuItem02, Main.MenuItem_RecentFile02, Main.MenuItem_RecentFile05, Main.ToolStripButton4}
                   ' The item's name is passed as the failure message, so a failing run shows
                   ' which menu entry or button was left enabled.
                   Assert.False(Item.Enabled, Item.Name)
               Next
               ' Positive counts show the start files were read into Blgdata and HoroNumber before
               ' the window came up.
               Assert.True(Blgdata.Kt_Num > 0)
               Assert.True(Blgdata.PC_Num > 0)
               Assert.True(HoroNumber > 0)
           End Sub)
        Assert.Contains(Msgs, Function(m) m.StartsWith("本システムは、評価版モードで動作します。"))
    End Sub

    <Fact>
    Public Sub AKeyFileForTheWebLicenceIsRefused()
        ' The key file carries three lines, the second being 2; GetNetMode must turn that into
        ' g_NetMode 2, and Chk_Protect_Attest must still leave SP_MODE at -1 with saving disabled.
        File.WriteAllLines("AECPRO.KEY", {"ABCDEFGHIJKL", "2", "0"})
        Try
            UI(Sub()
                   GetNetMode()
                   Assert.Equal(2, g_NetMode)
                   Chk_Protect_Attest()
                   Assert.Equal(-1, CInt(SP_MODE))
                   Assert.False(Main.MenuItem_Save.Enabled)
               End Sub)
        Finally
            ' Removing the key file and calling GetNetMode again restores the mode that later
            ' tests start from.
            File.Delete("AECPRO.KEY")
            UI(Sub() GetNetMode())
        End Try
    End Sub

    <Fact>
    Public Sub APassedUsePeriodEndsInEvaluationMode()
        UI(Sub()
               Try
                   ' SP_MODE starts at 1 so the second Expiry_Msg call visibly changes it: with
                   ' LMDate tomorrow it stays 1, and with LMDate yesterday it drops to -1.
                   SP_MODE = 1
                   LMDate = Format(Now.AddDays(1), "yyyy/MM/dd")
                   Expiry_Msg(Main)
                   Assert.Equal(1, CInt(SP_MODE))
                   LMDate = Format(Now.AddDays(-1), "yyyy/MM/dd")
                   Expiry_Msg(Main)
                   Assert.Equal(-1, CInt(SP_MODE))
               Finally
                   ' The shared mode and date are reset even when an assertion fails, so other
                   ' tests still start in evaluation mode.
                   SP_MODE = -1
                   LMDate = Nothing
               End Try
           End Sub)
        Assert.Contains(Msgs, Function(m) m.Contains("使用期限"))
    End Sub
End Class
