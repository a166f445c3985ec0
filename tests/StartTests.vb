''' <summary>The start: data files, evaluation mode and the licence checks.</summary>
Public Class StartTests
    <Fact>
    Public Sub StartsInEvaluationModeWithTheStartFilesRead()
        UI(Sub()
               Assert.Equal(-1, CInt(SP_MODE))
               Assert.False(Main.MenuItem_Save.Enabled)
               Assert.False(Main.MenuItem_SaveAs.Enabled)
               Assert.False(Main.MenuItem_Print.Enabled)
               Assert.False(Main.F_ToolStripMenuItem02.Enabled)
               Assert.False(Main.MenuItem_RecentFile02.Enabled)
               Assert.True(Main.Visible)
           End Sub)
        Assert.Contains(Msgs, Function(m) m.StartsWith("本システムは、評価版モードで動作します。"))
    End Sub
End Class
