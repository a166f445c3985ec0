' Stand-in for PCExamine.exe, the maker's program that runs the member checks between PCEffect and
' PCFileCreate. It is not rebuilt. The program reads nothing right after it (MenuItem_RunCal_Click
' in src/TALLALOR/frmMain.5.vb writes CAL_FILE next and starts PCFileCreate), so this stand-in
' writes nothing: it only checks that its input is there.
' Reads : PCJ_WIN.CAL, CAL_DATA, CEK_FLG (must exist and be readable as a project).
' Writes: nothing. Exit code 0, or 1 when the input is missing.
Namespace JBK_PC
Module PCExamine

    Function Main() As Integer
        If Read_PCJ("PCJ_WIN.CAL") <> 0 Or Read_CAL("CAL_DATA") <> 0 Or Not IO.File.Exists("CEK_FLG") Then
            Console.WriteLine("PCExamine: PCJ_WIN.CAL, CAL_DATA, CEK_FLG がそろっていません")
            Return 1
        End If
        Return 0
    End Function

End Module
End Namespace
