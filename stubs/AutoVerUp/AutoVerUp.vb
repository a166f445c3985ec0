' Stand-in for AutoVerUp.exe, the maker's update checker (ヘルプ→最新ﾊﾞｰｼﾞｮﾝの確認 starts it with
' /update and quits on exit code 3). It is not rebuilt: there is no update server, so this
' stand-in always answers that the installed version is the newest.
' Reads : AutoVerUp.inf beside it (Product= and Version= lines), if present.
' Writes: nothing. Prints the answer and exits with code 0 (no newer version, keep running).
Namespace JBK_PC
Module AutoVerUp

    Function Main(ByVal args() As String) As Integer
        Dim Product As String = ""
        Dim Version As String = ""
        Try
            For Each s As String In IO.File.ReadAllLines("AutoVerUp.inf", Text.Encoding.GetEncoding("Shift-JIS"))
                If s.StartsWith("Product=") Then Product = s.Substring(8)
                If s.StartsWith("Version=") Then Version = s.Substring(8)
            Next
        Catch ex As Exception
        End Try
        Console.WriteLine(Trim(Product & " " & Version) & " 新しいバージョンはありません。お使いのバージョンが最新です。")
        Return 0
    End Function

End Module
End Namespace
