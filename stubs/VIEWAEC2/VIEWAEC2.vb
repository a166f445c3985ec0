' Stand-in for VIEWAEC2.EXE, the maker's report viewer (帳票印刷 starts it as
' "VIEWAEC2.EXE /NotEdit /PDTOPEN" after PCPrint_pcj.exe and waits for it). It is not rebuilt:
' this console stand-in shows the report by printing it, so the print job can be checked without
' a window to close.
' Reads : the report *.pdt in the current folder (PCPrint_pcj.exe writes PCJ_WIN.pdt).
' Writes: nothing. Prints the report; exit code 0, or 1 when there is no report.
Namespace JBK_PC
Module VIEWAEC2

    Function Main(ByVal args() As String) As Integer
        Dim Pdt() As String = IO.Directory.GetFiles(".", "*.pdt")
        If Pdt.Length = 0 Then
            Console.WriteLine("VIEWAEC2: 帳票ファイル（*.pdt）がありません")
            Return 1
        End If
        Array.Sort(Pdt)
        For Each s As String In IO.File.ReadAllLines(Pdt(0), Text.Encoding.GetEncoding("Shift-JIS"))
            Console.WriteLine(s)
        Next
        Return 0
    End Function

End Module
End Namespace
