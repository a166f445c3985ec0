Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Makes the default instance of frmMain the application's startup form.
            Me.MainForm = Global.JBK_PC.frmMain
        End Sub
    End Class
End Namespace
