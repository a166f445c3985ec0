' Stand-in for the web licence service AECLicense.Class1 (login, logout, ymd, LCheck), which
' cannot be had here. It always refuses: no login is granted, so the program stays in
' evaluation mode (SP_MODE = -1).
Namespace AECLicense
    Public Class Class1
        Public Function login(ByVal ProgramNum As Integer, ByVal PassName As String, ByVal SerialNo As String, ByVal UserID As String, ByVal UserPass As String, ByVal UserName As String, ByVal Mode As Integer) As Integer
            Return -1
        End Function

        Public Function logout(ByVal ProgramNum As Integer, ByVal PassName As String, ByVal SerialNo As String, ByVal UserID As String, ByVal UserPass As String, ByVal UserName As String) As Integer
            Return -1
        End Function

        Public Function LCheck(ByVal ProgramNum As Integer, ByVal PassName As String, ByVal SerialNo As String, ByVal UserID As String, ByVal UserPass As String, ByVal UserName As String) As Integer
            Return -1
        End Function

        '使用期間の問い合わせ：ログインが無いので期間も返さない
        Public Function ymd(ByVal ProgramNum As Integer, ByVal PassName As String, ByVal SerialNo As String, ByVal UserID As String, ByVal UserPass As String, ByVal UserName As String, ByRef LMDate As String, ByRef TDDate As String, ByRef ModeFlag As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
