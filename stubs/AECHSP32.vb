' Stand-in for AECHSP32.DLL, the HASP dongle library (HaspLogIn, HaspLogOut), which cannot be had
' here. No dongle is ever found: both calls refuse with -1, so the program stays in evaluation mode.
Namespace JBK_PC
    Module AECHSP32
        Private Const HASP_REFUSED As Integer = -1

        Public Function HaspLogIn(ByVal SeedCode As Integer, ByVal ProgramNum As Integer, ByVal pass1 As Integer, ByVal pass2 As Integer, ByVal RetValue1 As Integer, ByVal RetValue2 As Integer, ByVal RetValue3 As Integer, ByVal RetValue4 As Integer) As Integer
            Return HASP_REFUSED
        End Function

        Public Function HaspLogOut(ByVal SeedCode As Integer, ByVal ProgramNum As Integer, ByVal pass1 As Integer, ByVal pass2 As Integer, ByVal RetValue1 As Integer, ByVal RetValue2 As Integer, ByVal RetValue3 As Integer, ByVal RetValue4 As Integer, ByVal LoginMode As Integer) As Integer
            Return HASP_REFUSED
        End Function
    End Module
End Namespace
