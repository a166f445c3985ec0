Namespace JBK_PC
''' <summary>
''' Dialog for the reactions from the adjacent spans, Blgdata.Jobuko.PC.Rin(0) and Rin(1). Column
''' i edits Rin(i); its five boxes, top to bottom, are Sykt (主桁), KTkn (桁間コンクリート), Tfk1 and
''' Tfk2 (地覆, in the order of Tifuku(0) and Tifuku(1)) and Hoso (舗装). Only OK writes them back.
''' </summary>
Public Class frmKTkju

    ''' <summary>
    ''' Txt_gm(i * 5 + j) is field j of Rin(i); the index equals the digits at the end of the box's
    ''' name, and Txt_gm000_Leave relies on this.
    ''' </summary>
    Private Txt_gm() As TextBox

#Region "隣径間反力"
    '-------------------------------------------------------------------------------
    '　機能　： 初期処理
    '　機能説明　： 隣径間反力をテキストボックスに表示する
    '   備考　：
    '-------------------------------------------------------------------------------
    Private Sub frmKTkju_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ReDim Txt_gm(9)
        Txt_gm(0) = Txt_gm000 : Txt_gm(1) = Txt_gm001 : Txt_gm(2) = Txt_gm002 : Txt_gm(3) = Txt_gm003 : Txt_gm(4) = Txt_gm004
        Txt_gm(5) = Txt_gm005 : Txt_gm(6) = Txt_gm006 : Txt_gm(7) = Txt_gm007 : Txt_gm(8) = Txt_gm008 : Txt_gm(9) = Txt_gm009

        For i = 0 To 1
            Txt_gm(i * 5 + 0).Text = Format(Blgdata.Jobuko.PC.Rin(i).Sykt, "##0.000")   '主桁
            Txt_gm(i * 5 + 1).Text = Format(Blgdata.Jobuko.PC.Rin(i).KTkn, "##0.000")   '桁間コンクリート
            Txt_gm(i * 5 + 2).Text = Format(Blgdata.Jobuko.PC.Rin(i).Tfk1, "##0.000")   '地覆
            Txt_gm(i * 5 + 3).Text = Format(Blgdata.Jobuko.PC.Rin(i).Tfk2, "##0.000")   '地覆
            Txt_gm(i * 5 + 4).Text = Format(Blgdata.Jobuko.PC.Rin(i).Hoso, "##0.000")   '舗装
        Next i
    End Sub

    '-------------------------------------------------------------------------------
    '   機能　： OK
    '   機能説明　： テキストボックスの値を隣径間反力に戻す
    '   備考　：
    '-------------------------------------------------------------------------------
    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK.Click
        Dim i As Integer
        For i = 0 To 1
            Blgdata.Jobuko.PC.Rin(i).Sykt = Val(Txt_gm(i * 5 + 0).Text)
            Blgdata.Jobuko.PC.Rin(i).KTkn = Val(Txt_gm(i * 5 + 1).Text)
            Blgdata.Jobuko.PC.Rin(i).Tfk1 = Val(Txt_gm(i * 5 + 2).Text)
            Blgdata.Jobuko.PC.Rin(i).Tfk2 = Val(Txt_gm(i * 5 + 3).Text)
            Blgdata.Jobuko.PC.Rin(i).Hoso = Val(Txt_gm(i * 5 + 4).Text)
        Next i
        Close()
    End Sub

    '-------------------------------------------------------------------------------
    '   機能　： キャンセル
    '   機能説明　： 隣径間反力は変えずに閉じる
    '   備考　：
    '-------------------------------------------------------------------------------
    Private Sub Bt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' A non-numeric or negative entry gets the program's message and is reset to 0; the value is
    ''' then shown with three decimals, the precision the project file keeps.
    ''' </summary>
    Private Sub Txt_gm000_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                    Txt_gm000.Leave, Txt_gm001.Leave, Txt_gm002.Leave, Txt_gm003.Leave, Txt_gm004.Leave, _
                    Txt_gm005.Leave, Txt_gm006.Leave, Txt_gm007.Leave, Txt_gm008.Leave, Txt_gm009.Leave
        Dim idx As Integer

        idx = Val(Mid(sender.Name, 7))

        If Not IsNumeric(Txt_gm(idx).Text) Then
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
            Txt_gm(idx).Text = "0"
        End If
        If Val(Txt_gm(idx).Text) < 0 Then
            MsgBox("適切な値を入力して下さい", MsgBoxStyle.Exclamation, "注意")
            Txt_gm(idx).Text = "0"
        End If
        Txt_gm(idx).Text = Format(Val(Txt_gm(idx).Text), "##0.000")
    End Sub
#End Region

End Class
End Namespace
