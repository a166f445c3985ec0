Namespace JBK_PC
Module StrTool

    ''' <summary>
    ''' 固定長フィールドの作成：Format(Value, Fmt) を Width 文字の右詰めにして返す。
    ''' The project and data files are written with these fields and read back with
    ''' Mid(line, 1 + Width * k, Width) and Val, so the field is always exactly Width characters:
    ''' shorter text is padded with spaces on the left, and longer text keeps only its first Width
    ''' characters (the trailing decimals are dropped), so the fields after it stay in their
    ''' columns. Example: ValToStr(1.5, "#0.000", 11) gives "      1.500".
    ''' </summary>
    Public Function ValToStr(ByVal Value As Object, ByVal Fmt As String, ByVal Width As Integer) As String
        Dim s As String
        ' Val は小数点に "." しか読まないので、地域の設定によらず "." で書く
        s = CDbl(Value).ToString(Fmt, Globalization.CultureInfo.InvariantCulture)
        If Len(s) > Width Then
            Return Left(s, Width)
        End If
        Return Space(Width - Len(s)) & s
    End Function

End Module
End Namespace
