' Stand-in for the Sentinel SuperPro dongle class (the RNBOspro* calls), which cannot be had
' here. The driver answers, but no dongle is ever found, so the licence check refuses.
Namespace JBK_PC
    Public Class Superpro
        Private Const SP_SUCCESS As Integer = 0
        Private Const SP_UNIT_NOT_FOUND As Integer = 3

        Public Function RNBOsproFormatPacket(ByVal Size As Integer) As Integer
            Return SP_SUCCESS
        End Function

        Public Function RNBOsproInitialize() As Integer
            Return SP_SUCCESS
        End Function

        Public Function RNBOsproSetContactServer(ByVal Server As String) As Integer
            Return SP_SUCCESS
        End Function

        Public Function RNBOsproFindFirstUnit(ByVal DeveloperID As Integer) As Integer
            Return SP_UNIT_NOT_FOUND
        End Function

        Public Function RNBOsproFindNextUnit() As Integer
            Return SP_UNIT_NOT_FOUND
        End Function

        Public Function RNBOsproRead(ByVal Address As Integer, ByRef Data As Integer) As Integer
            Return SP_UNIT_NOT_FOUND
        End Function

        Public Function RNBOsproDecrement(ByVal WritePassword As Integer, ByVal Address As Integer) As Integer
            Return SP_UNIT_NOT_FOUND
        End Function

        Public Function RNBOsproWrite(ByVal WritePassword As Integer, ByVal Address As Integer, ByVal Data As Integer, ByVal AccessCode As Integer) As Integer
            Return SP_UNIT_NOT_FOUND
        End Function
    End Class
End Namespace
