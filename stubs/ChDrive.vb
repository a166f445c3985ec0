' Stand-in for the runtime's Microsoft.VisualBasic.FileSystem.ChDrive(String), which under Mono
' throws ArgumentException for a path with no drive letter (every job calls ChDrive(PCJ_PATH) or
' VB.ChDrive(PCJ_PATH)). A path without a drive letter has no drive to change to, so nothing is
' done; a drive letter ("C" or "C:\...") is passed on to the runtime's ChDrive.
Namespace Global.Microsoft.VisualBasic
    Module ChDriveStandIn
        Public Sub ChDrive(ByVal Drive As String)
            If Drive Like "[A-Za-z]" OrElse Drive Like "[A-Za-z]:*" Then
                FileSystem.ChDrive(Drive)
            End If
        End Sub
    End Module
End Namespace
