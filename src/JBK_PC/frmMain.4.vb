' Saves the version-check flag and logs out according to g_NetMode once the form has closed; while
' it is closing, it closes the list dialog and may cancel the close depending on SaveCheck.
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SaveSetting("PCJ_SI2", "Settings", "VerCheckFlag", CStr(g_VerCheckFlag))

        'ÇoÇbÉçÉOÉIÉt
        Call GetRecentFile()
        If g_NetMode = 1 Then
            SP_MODE = funLogout() '***H1.01 £
        ElseIf g_NetMode = 2 Then
            ' The web logout runs only when SP_MODE is positive, and its result replaces SP_MODE.
            If SP_MODE > 0 Then
                SP_MODE = g_WebLicense.logout(ProgramNum, "WPRPC", Srial_No, g_UserID, g_UserPass, g_UserName) '***H1.01
            End If
        End If

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim rc As Integer

        'H2.80 ïÑâ◊éÆÇ™ï`âÊÇ≥ÇÍÇƒÇ¢Ç»Ç¢èÍçáÇÕï`âÊÇ≥ÇπÇÈÅi10-05-12)
        If GridofHoroLen.RowCount = 0 Then
            FLG_DrawHoroLngth = 1
            GridofHoroLen.RowCount = 1
        End If

        If Dlg_TKP_Flg <> 0 Then
            frmTKPosList.Close()
        End If

        ' SP_MODE of -1 skips ChkPCJData and SaveCheck, so the close proceeds unchecked.
        If SP_MODE = -1 Then 'H4.16 èIóπÇµÇÒÇæéûÇ…Ç≥ÇÁÇ…É`ÉFÉbÉNÇ™Ç©Ç©ÇÁÇÒÇ®ÅI
            Exit Sub
        End If

        ChkPCJData()

        rc = SaveCheck()
        ' Only a SaveCheck result of 2 cancels the close and keeps the form open.
        If rc = 2 Then
            'Êª≠ΩÃ ¸Ø∏
            e.Cancel = True
            Exit Sub
        Else
            e.Cancel = False
        End If

    End Sub

End Class
End Namespace
