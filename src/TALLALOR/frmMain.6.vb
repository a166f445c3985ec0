' Places two rows of small panels (Pnl_Dmy80 and Pnl_Dmy81) for a horizontal or a sloped layout,
' and handles the help, revision and update menus and the zoomable drawing in Pic_gm(11).
' Set_KWAS_Point_Data fills the point tables, and Set_KWAS_Hoko then copies them onto the panels
' and sizes GroupBox73 and GroupBox74, so the calls must run in that order. The drawing handlers
' share a small state machine: Mse_sw is -1 when the mouse is blocked, 0 when idle and 1 while a
' rectangle is open. Mse_xa/Mse_ya and Mse_xb/Mse_yb hold the rectangle's corners, and Dsp_md
' chooses the zoom routine. The six Cmb_gm090x combos store their index in Cmb90 and set the
' selectors that the grid and drawing routines read.
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "宣言部"






#End Region

#Region "サブルーチン"

    ''' <summary>
    ''' Fills four point tables: _HT for the horizontal layout and _HH for the sloped one, each for
    ''' the Pnl_Dmy80 row and the Pnl_Dmy81 row. Slots are 44 px apart and sit either 19 px above Y1
    ''' or on Y1. Set_KWAS_Hoko reads these tables, so this must run first.
    ''' </summary>
    Private Sub Set_KWAS_Point_Data(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer)

        ' Indices 10 to 13 are not set here because Set_KWAS_Hoko hides Pnl_Dmy80(10) to (13).
        ' Index 14 follows index 9 at X1+396, and index 15 drops to the lower row at the same X.
        Pnt_Dmy80_HT(0).X = X1 + 0 : Pnt_Dmy80_HT(0).Y = Y1 - 19 '//０
        Pnt_Dmy80_HT(1).X = X1 + 44 : Pnt_Dmy80_HT(1).Y = Y1 - 19
        Pnt_Dmy80_HT(2).X = X1 + 44 : Pnt_Dmy80_HT(2).Y = Y1
        Pnt_Dmy80_HT(3).X = X1 + 88 : Pnt_Dmy80_HT(3).Y = Y1
        Pnt_Dmy80_HT(4).X = X1 + 132 : Pnt_Dmy80_HT(4).Y = Y1 - 19
        Pnt_Dmy80_HT(5).X = X1 + 176 : Pnt_Dmy80_HT(5).Y = Y1 - 19
        Pnt_Dmy80_HT(6).X = X1 + 220 : Pnt_Dmy80_HT(6).Y = Y1 - 19
        Pnt_Dmy80_HT(7).X = X1 + 264 : Pnt_Dmy80_HT(7).Y = Y1 - 19
        Pnt_Dmy80_HT(8).X = X1 + 308 : Pnt_Dmy80_HT(8).Y = Y1 - 19
        Pnt_Dmy80_HT(9).X = X1 + 352 : Pnt_Dmy80_HT(9).Y = Y1 - 19
        Pnt_Dmy80_HT(14).X = X1 + 396 : Pnt_Dmy80_HT(14).Y = Y1 - 19 '//最終の継足
        Pnt_Dmy80_HT(15).X = X1 + 396 : Pnt_Dmy80_HT(15).Y = Y1
        Pnt_Dmy80_HT(16).X = X1 + 440 : Pnt_Dmy80_HT(16).Y = Y1
        Pnt_Dmy80_HT(17).X = X1 + 484 : Pnt_Dmy80_HT(17).Y = Y1
        Pnt_Dmy80_HT(18).X = X1 + 528 : Pnt_Dmy80_HT(18).Y = Y1

        ' Index 9 of this row is not set here, and Set_KWAS_Hoko keeps panels 9 to 11 hidden.
        Pnt_Dmy81_HT(0).X = X1 + 0 : Pnt_Dmy81_HT(0).Y = Y1 - 19 '//０
        Pnt_Dmy81_HT(1).X = X1 + 44 : Pnt_Dmy81_HT(1).Y = Y1 - 19
        Pnt_Dmy81_HT(2).X = X1 + 44 : Pnt_Dmy81_HT(2).Y = Y1
        Pnt_Dmy81_HT(3).X = X1 + 88 : Pnt_Dmy81_HT(3).Y = Y1
        Pnt_Dmy81_HT(4).X = X1 + 132 : Pnt_Dmy81_HT(4).Y = Y1 - 19
        Pnt_Dmy81_HT(5).X = X1 + 176 : Pnt_Dmy81_HT(5).Y = Y1 - 19
        Pnt_Dmy81_HT(6).X = X1 + 220 : Pnt_Dmy81_HT(6).Y = Y1 - 19
        Pnt_Dmy81_HT(7).X = X1 + 264 : Pnt_Dmy81_HT(7).Y = Y1 - 19
        Pnt_Dmy81_HT(8).X = X1 + 308 : Pnt_Dmy81_HT(8).Y = Y1 - 19
        ' When S_Hoko equals UkehariPos, slots 12 and 13 share X1+352 and panel 12 is hidden. The
        ' row therefore ends one slot sooner, with index 17 at X1+484 instead of X1+528.
        If Blgdata.Kihon.S_Hoko = Blgdata.Kihon.UkehariPos Then
            Pnt_Dmy81_HT(12).X = X1 + 352 : Pnt_Dmy81_HT(12).Y = Y1 - 19
            Pnt_Dmy81_HT(13).X = X1 + 352 : Pnt_Dmy81_HT(13).Y = Y1 - 19 '//最終の継足
            Pnt_Dmy81_HT(14).X = X1 + 352 : Pnt_Dmy81_HT(14).Y = Y1
            Pnt_Dmy81_HT(15).X = X1 + 396 : Pnt_Dmy81_HT(15).Y = Y1
            Pnt_Dmy81_HT(16).X = X1 + 440 : Pnt_Dmy81_HT(16).Y = Y1
            Pnt_Dmy81_HT(17).X = X1 + 484 : Pnt_Dmy81_HT(17).Y = Y1
        Else
            Pnt_Dmy81_HT(12).X = X1 + 352 : Pnt_Dmy81_HT(12).Y = Y1 - 19
            Pnt_Dmy81_HT(13).X = X1 + 396 : Pnt_Dmy81_HT(13).Y = Y1 - 19 '//最終の継足
            Pnt_Dmy81_HT(14).X = X1 + 396 : Pnt_Dmy81_HT(14).Y = Y1
            Pnt_Dmy81_HT(15).X = X1 + 440 : Pnt_Dmy81_HT(15).Y = Y1
            Pnt_Dmy81_HT(16).X = X1 + 484 : Pnt_Dmy81_HT(16).Y = Y1
            Pnt_Dmy81_HT(17).X = X1 + 528 : Pnt_Dmy81_HT(17).Y = Y1
        End If

        ' In the sloped layout, indices 7 and 8 reuse the X of 5 and 6 (X1+176 and X1+220) because
        ' panels 5 and 6 are hidden there. Every later slot sits 88 px left of its _HT
        ' counterpart, for example index 18 at X1+440 against X1+528. This matches the 634 to 546
        ' change in group box width.
        Pnt_Dmy80_HH(0).X = X1 + 0 : Pnt_Dmy80_HH(0).Y = Y1 - 19 '//０
        Pnt_Dmy80_HH(1).X = X1 + 44 : Pnt_Dmy80_HH(1).Y = Y1 - 19
        Pnt_Dmy80_HH(2).X = X1 + 44 : Pnt_Dmy80_HH(2).Y = Y1
        Pnt_Dmy80_HH(3).X = X1 + 88 : Pnt_Dmy80_HH(3).Y = Y1
        Pnt_Dmy80_HH(4).X = X1 + 132 : Pnt_Dmy80_HH(4).Y = Y1 - 19
        Pnt_Dmy80_HH(5).X = X1 + 176 : Pnt_Dmy80_HH(5).Y = Y1 - 19
        Pnt_Dmy80_HH(6).X = X1 + 220 : Pnt_Dmy80_HH(6).Y = Y1 - 19
        Pnt_Dmy80_HH(7).X = X1 + 176 : Pnt_Dmy80_HH(7).Y = Y1 - 19
        Pnt_Dmy80_HH(8).X = X1 + 220 : Pnt_Dmy80_HH(8).Y = Y1 - 19
        Pnt_Dmy80_HH(9).X = X1 + 264 : Pnt_Dmy80_HH(9).Y = Y1 - 19
        Pnt_Dmy80_HH(14).X = X1 + 308 : Pnt_Dmy80_HH(14).Y = Y1 - 19 '//最終の継足
        Pnt_Dmy80_HH(15).X = X1 + 308 : Pnt_Dmy80_HH(15).Y = Y1
        Pnt_Dmy80_HH(16).X = X1 + 352 : Pnt_Dmy80_HH(16).Y = Y1
        Pnt_Dmy80_HH(17).X = X1 + 396 : Pnt_Dmy80_HH(17).Y = Y1
        Pnt_Dmy80_HH(18).X = X1 + 440 : Pnt_Dmy80_HH(18).Y = Y1

        ' The same shift applies to the Pnl_Dmy81 row: panels 4 and 5 are hidden when sloped, so
        ' panels 6 and 7 take X1+132 and X1+176, and the tail moves 88 px left of Pnt_Dmy81_HT.
        Pnt_Dmy81_HH(0).X = X1 + 0 : Pnt_Dmy81_HH(0).Y = Y1 - 19 '//０
        Pnt_Dmy81_HH(1).X = X1 + 44 : Pnt_Dmy81_HH(1).Y = Y1 - 19
        Pnt_Dmy81_HH(2).X = X1 + 44 : Pnt_Dmy81_HH(2).Y = Y1
        Pnt_Dmy81_HH(3).X = X1 + 88 : Pnt_Dmy81_HH(3).Y = Y1
        Pnt_Dmy81_HH(4).X = X1 + 132 : Pnt_Dmy81_HH(4).Y = Y1 - 19
        Pnt_Dmy81_HH(5).X = X1 + 176 : Pnt_Dmy81_HH(5).Y = Y1 - 19
        Pnt_Dmy81_HH(6).X = X1 + 132 : Pnt_Dmy81_HH(6).Y = Y1 - 19
        Pnt_Dmy81_HH(7).X = X1 + 176 : Pnt_Dmy81_HH(7).Y = Y1 - 19
        Pnt_Dmy81_HH(8).X = X1 + 220 : Pnt_Dmy81_HH(8).Y = Y1 - 19
        ' As in the horizontal table, a match with UkehariPos puts 12 and 13 on the same X, and
        ' panel 12 is then hidden.
        If Blgdata.Kihon.S_Hoko = Blgdata.Kihon.UkehariPos Then
            Pnt_Dmy81_HH(12).X = X1 + 264 : Pnt_Dmy81_HH(12).Y = Y1 - 19
            Pnt_Dmy81_HH(13).X = X1 + 264 : Pnt_Dmy81_HH(13).Y = Y1 - 19 '//最終の継足
            Pnt_Dmy81_HH(14).X = X1 + 264 : Pnt_Dmy81_HH(14).Y = Y1
            Pnt_Dmy81_HH(15).X = X1 + 308 : Pnt_Dmy81_HH(15).Y = Y1
            Pnt_Dmy81_HH(16).X = X1 + 352 : Pnt_Dmy81_HH(16).Y = Y1
            Pnt_Dmy81_HH(17).X = X1 + 396 : Pnt_Dmy81_HH(17).Y = Y1
        Else
            Pnt_Dmy81_HH(12).X = X1 + 264 : Pnt_Dmy81_HH(12).Y = Y1 - 19
            Pnt_Dmy81_HH(13).X = X1 + 308 : Pnt_Dmy81_HH(13).Y = Y1 - 19 '//最終の継足
            Pnt_Dmy81_HH(14).X = X1 + 308 : Pnt_Dmy81_HH(14).Y = Y1
            Pnt_Dmy81_HH(15).X = X1 + 352 : Pnt_Dmy81_HH(15).Y = Y1
            Pnt_Dmy81_HH(16).X = X1 + 396 : Pnt_Dmy81_HH(16).Y = Y1
            Pnt_Dmy81_HH(17).X = X1 + 440 : Pnt_Dmy81_HH(17).Y = Y1
        End If
    End Sub

    ''' <summary>
    ''' Applies the layout chosen by S_Hoko. A value of 0 uses the _HT tables and 634 px group
    ''' boxes; any other value uses the _HH tables and 546 px boxes.
    ''' </summary>
    Private Sub Set_KWAS_Hoko()

        Dim I As Integer

        ' Pnt_Grid must already hold the two grid positions, because this method only copies them.
        Me.GridofCombi(0).Location = Pnt_Grid(0)
        Me.GridofCombi(1).Location = Pnt_Grid(1)

        ' These panels get no point in either table and are hidden in both layouts.
        Me.Pnl_Dmy80(10).Visible = False
        Me.Pnl_Dmy80(11).Visible = False
        Me.Pnl_Dmy80(12).Visible = False
        Me.Pnl_Dmy80(13).Visible = False

        Me.Pnl_Dmy81(9).Visible = False
        Me.Pnl_Dmy81(10).Visible = False
        Me.Pnl_Dmy81(11).Visible = False
        ' Panel 12 is hidden exactly when Set_KWAS_Point_Data gives it the same point as panel 13.
        If Blgdata.Kihon.S_Hoko = Blgdata.Kihon.UkehariPos Then
            Me.Pnl_Dmy81(12).Visible = False
        Else
            Me.Pnl_Dmy81(12).Visible = True
        End If

        ' Panels 5 and 6 of the first row and 4 and 5 of the second row are shown only in the
        ' horizontal layout; the _HH tables give their slots to the next two panels.
        If Blgdata.Kihon.S_Hoko = 0 Then '//下片側が水平

            Me.GroupBox73.Width = 634
            Me.GroupBox74.Width = 634

            Me.Pnl_Dmy80(5).Visible = True
            Me.Pnl_Dmy80(6).Visible = True

            Me.Pnl_Dmy81(4).Visible = True
            Me.Pnl_Dmy81(5).Visible = True

            ' The loop bounds 0 to 18 and 0 to 17 must match the panel arrays and point tables.
            ' Hidden panels are also moved, but they do not show.
            For I = 0 To 18
                Me.Pnl_Dmy80(I).Location = Pnt_Dmy80_HT(I)
            Next I

            For I = 0 To 17
                Me.Pnl_Dmy81(I).Location = Pnt_Dmy81_HT(I)
            Next I
        Else '//下片側が傾斜
            Me.GroupBox73.Width = 546
            Me.GroupBox74.Width = 546
            Me.Pnl_Dmy80(5).Visible = False
            Me.Pnl_Dmy80(6).Visible = False
            Me.Pnl_Dmy81(4).Visible = False
            Me.Pnl_Dmy81(5).Visible = False

            For I = 0 To 18
                Me.Pnl_Dmy80(I).Location = Pnt_Dmy80_HH(I)
            Next I

            For I = 0 To 17
                Me.Pnl_Dmy81(I).Location = Pnt_Dmy81_HH(I)
            Next I
        End If
    End Sub

#End Region

#Region "メニュ−部"

    '/操作説明を開く
    Private Sub MenuItem_HelpM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_HelpM.Click, ToolStripButton6.Click
        'PDFを開く//その２
        Dim returnValue As Integer
        ' Changing the current drive and folder to PCJ_PATH lets the bare file name below resolve
        ' against that folder. The change stays in effect for the rest of the process.
        ChDrive(PCJ_PATH) : ChDir(PCJ_PATH)
        Dim aName As String = "操作説明.pdf"
        Dim resMSG As String
        Dim hWnd As Integer
        hWnd = GetDesktopWindow()
        ' ShellExecute opens the PDF with the program associated with it, and show command 5
        ' displays the window. A return value of 31 or less is an error, and it is reported with
        ' the message box.
        returnValue = ShellExecute(hWnd, "open", aName, vbNullString, vbNullString, 5)
        If returnValue <= 31 Then
            resMSG = "pdfファイルに関連づけられたアプリケーションが見つかりません"
            MsgBox(resMSG, vbExclamation + vbOKOnly, Nothing)
        End If
    End Sub

    '/商品説明を開く
    Private Sub MenuItem_HelpN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_HelpN.Click
        'PDFを開く//その２
        Dim returnValue As Integer
        ' These are the same steps as MenuItem_HelpM_Click with a different PDF name, so a change
        ' to one usually belongs in both.
        ChDrive(PCJ_PATH) : ChDir(PCJ_PATH)
        Dim aName As String = "商品概説.pdf"
        Dim resMSG As String
        Dim hWnd As Integer
        hWnd = GetDesktopWindow()
        returnValue = ShellExecute(hWnd, "open", aName, vbNullString, vbNullString, 5)
        If returnValue <= 31 Then
            resMSG = "pdfファイルに関連づけられたアプリケーションが見つかりません"
            MsgBox(resMSG, vbExclamation + vbOKOnly, Nothing)
        End If
    End Sub

    '/バージョン情報を開く
    Private Sub MenuItem_HelpV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_HelpV.Click
        'バージョン情報ダイヤログボックスオープン
        frmAbout.ShowDialog()
    End Sub

    '//改訂履歴を開く'13/06/18 Ok.
    Private Sub MenuItem_RevRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_RevRec.Click
        Dim returnValue As Integer
        ChDrive(PCJ_PATH) : ChDir(PCJ_PATH)
        ' AutoVerUp.inf is read from PCJ_PATH using fixed file number 1. The first six lines are
        ' discarded, and the seventh is the path that ShellExecute opens. A missing file, or one
        ' with fewer than seven lines, raises an exception in FileOpen or LineInput that is not
        ' caught here.
        FileOpen(1, "AutoVerUp.inf", OpenMode.Input)
        Dim buf As String = LineInput(1) : buf = LineInput(1) : buf = LineInput(1)
        buf = LineInput(1) : buf = LineInput(1) : buf = LineInput(1)
        Dim strRevRecFile As String = LineInput(1)
        FileClose(1)

        Dim hWnd As Integer = GetDesktopWindow()
        returnValue = ShellExecute(hWnd, "open", strRevRecFile, vbNullString, vbNullString, 5)

    End Sub

    '//バージョンアップチェック'13/06/18 Ok.
    Private Sub MenuItem_Update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Update.Click
        ChDrive(PCJ_PATH) : ChDir(PCJ_PATH)

        ' Runs AutoVerUp.exe with /update and blocks the UI thread until it exits. Exit code 3
        ' releases the process and then ends the whole application with End. Exit codes 0 and 259,
        ' and every other code, only release the process and return.
        Dim pro As Process = Process.Start("AutoVerUp.exe", "/update")
        pro.WaitForExit() '//終了を待つ
        Debug.Print(pro.ExitCode)
        If pro.ExitCode = 0 Then
            pro.Close()
            pro.Dispose()
        ElseIf pro.ExitCode = 259 Then
            pro.Close()
            pro.Dispose()
        ElseIf pro.ExitCode = 3 Then

            pro.Close()
            pro.Dispose()

            '//終了
            End
        Else
            pro.Close()
            pro.Dispose()
        End If
    End Sub

    '//バージョンアップの自動チェック
    Private Sub MenuItem_NewVer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_NewVer.Click

        ' The menu check mark always shows the flag's new value after a click.
        If g_VerCheckFlag Then
            g_VerCheckFlag = False
        Else
            g_VerCheckFlag = True
        End If
        Me.MenuItem_NewVer.Checked = g_VerCheckFlag

    End Sub

#End Region

#Region "コントロ−ル部"

    '/// <summary>
    '/// 手動横スクロ−ルバ−操作時処理
    '/// </summary>
    Private Sub Sb_H_gm10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sb_H_gm10.ValueChanged
        ' The scroll bar acts as a step button, so only the sign of Value matters. Resetting Value
        ' to 0 at the end raises this event again, and this guard returns at once. A positive
        ' value moves the view with direction 2 and a negative value with direction 3.
        If Sb_H_gm10.Value = 0 Then Exit Sub
        ' While a rectangle is open, its anchor corner is converted into Mse_kx/Mse_ky before the
        ' view moves and converted back afterwards. The anchor then stays on the same drawing
        ' point, and the rectangle is redrawn in white on Pic_bm(11).
        If Mse_sw > 0 Then Call GzToKz_EK(Mse_xa, Mse_ya, Mse_kx, Mse_ky)
        If Sb_H_gm10.Value > 0 Then
            Call Move_Disp_EK(2, Pic_gm(11))
        Else
            Call Move_Disp_EK(3, Pic_gm(11))
        End If
        If Mse_sw > 0 Then Call KzToGz_EK(Mse_kx, Mse_ky, Mse_xa, Mse_ya) : Pic_bm(11).DrawRectangle(Pens.White, Min(Mse_xa, Mse_xb), Min(Mse_ya, Mse_yb), Abs(Mse_xb - Mse_xa), Abs(Mse_yb - Mse_ya))
        Sb_H_gm10.Value = 0
    End Sub

    '/// <summary>
    '/// 手動縦スクロ−ルバ−操作時処理
    '/// </summary>
    Private Sub Sb_V_gm10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sb_V_gm10.ValueChanged
        ' This works like the horizontal handler but uses directions 0 (positive) and 1
        ' (negative).
        If Sb_V_gm10.Value = 0 Then Exit Sub
        If Mse_sw > 0 Then Call GzToKz_EK(Mse_xa, Mse_ya, Mse_kx, Mse_ky)
        If Sb_V_gm10.Value > 0 Then
            Call Move_Disp_EK(0, Pic_gm(11))
        Else
            Call Move_Disp_EK(1, Pic_gm(11))
        End If
        If Mse_sw > 0 Then Call KzToGz_EK(Mse_kx, Mse_ky, Mse_xa, Mse_ya) : Pic_bm(11).DrawRectangle(Pens.White, Min(Mse_xa, Mse_xb), Min(Mse_ya, Mse_yb), Abs(Mse_xb - Mse_xa), Abs(Mse_yb - Mse_ya))
        Sb_V_gm10.Value = 0
    End Sub

    '/// <summary>
    '/// グリッドセル選択時処理
    '/// </summary>
    Private Sub Cmb_gm0900_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Cmb_gm0902.SelectedIndexChanged, Cmb_gm0901.SelectedIndexChanged, Cmb_gm0900.SelectedIndexChanged, Cmb_gm0905.SelectedIndexChanged, Cmb_gm0904.SelectedIndexChanged, Cmb_gm0903.SelectedIndexChanged
        ' Only requests a repaint; the selection itself is applied in
        ' Cmb_gm0900_SelectedValueChanged, which handles the same six combos.
        Pic_gm(11).Invalidate()
    End Sub

    '/// <summary>
    '/// ＥＫ−Ｇマウス操作処理
    '/// </summary>
    Private Sub Pic_gm0100_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_gm0100.MouseDown
        ' When the mouse is idle, only the left button can start a rectangle.
        If Mse_sw = 0 And Not (e.Button = Windows.Forms.MouseButtons.Left) Then Exit Sub
        ' The Else belongs to the inner If. A blocked mouse is unblocked only once Dsp_md is 0 or
        ' 1, meaning a zoom option is checked; otherwise the click is ignored.
        If Mse_sw < 0 Then If Dsp_md >= 0 Then Mse_sw = 0 Else Exit Sub

        ' The first left click puts both corners at the click point and turns on the yellow rubber
        ' band. The second left click fixes the far corner and calls Big_Disp_EK when Dsp_md is 0,
        ' or Small_Disp_EK otherwise. A right click while the rectangle is open cancels it without
        ' zooming.
        If Mse_sw = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Mse_xa = e.X
                Mse_ya = e.Y

                Mse_xb = e.X
                Mse_yb = e.Y
                Mse_sw = 1
                Raver_DpEKSW = True
            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then

                Mse_xb = e.X
                Mse_yb = e.Y
                Mse_sw = 0
                If Dsp_md = 0 Then
                    Raver_DpEKSW = False
                    Call Big_Disp_EK(Mse_xa, Mse_ya, Mse_xb, Mse_yb, Pic_gm(11))
                    Pic_gm(11).Invalidate()
                Else
                    Raver_DpEKSW = False
                    Call Small_Disp_EK(Mse_xa, Mse_ya, Mse_xb, Mse_yb, Pic_gm(11))
                    Pic_gm(11).Invalidate()
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                Mse_sw = 0
                Raver_DpEKSW = False
            End If
        End If
    End Sub

    '/// <summary>
    '/// ＥＫ−Ｇマウス操作処理
    '/// </summary>
    Private Sub Pic_gm0100_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_gm0100.MouseMove
        ' Only acts while a rectangle is open. Repeated events at the same point are skipped, and
        ' each new point becomes the far corner for the Paint handler.
        If Mse_sw = 1 Then
            If Mse_xb = e.X And Mse_yb = e.Y Then Exit Sub
            Mse_xb = e.X
            Mse_yb = e.Y
            Pic_gm(11).Invalidate()
        End If
    End Sub

    '/// <summary>
    '/// ＥＫ−Ｇ再表示処理
    '/// </summary>
    Private Sub Pic_gm0100_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_gm0100.Paint
        ' Nothing is drawn until EK_FLG is set. The layers are drawn in order onto Pic_bm(11), and
        ' the rubber band comes last so it lies over them. Its four lines join (Mse_xa, Mse_ya)
        ' and (Mse_xb, Mse_yb), whichever way the drag went.
        If EK_FLG Then
            Call EK_Disp(Pic_bm(11), Pic_gm(11))
            Call ETK_Disp(Pic_bm(11), Pic_gm(11))

            Call ETK_Select_Disp(Pic_bm(11), Pic_gm(11))

            If Raver_DpEKSW Then
                Pic_bm(11).DrawLine(Pens.Yellow, Mse_xa, Mse_ya, Mse_xa, Mse_yb)
                Pic_bm(11).DrawLine(Pens.Yellow, Mse_xa, Mse_yb, Mse_xb, Mse_yb)
                Pic_bm(11).DrawLine(Pens.Yellow, Mse_xb, Mse_yb, Mse_xb, Mse_ya)
                Pic_bm(11).DrawLine(Pens.Yellow, Mse_xb, Mse_ya, Mse_xa, Mse_ya)
            End If
        End If
    End Sub

    '/// <summary>
    '/// グリッドセルタイト選択時処理
    '/// </summary>
    Private Sub Cmb_gm0900_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Cmb_gm0902.SelectedValueChanged, Cmb_gm0901.SelectedValueChanged, Cmb_gm0900.SelectedValueChanged, Cmb_gm0905.SelectedValueChanged, Cmb_gm0904.SelectedValueChanged, Cmb_gm0903.SelectedValueChanged
        Dim J, K, HaTt As Integer
        ' The combo number comes from its name. From character 7, "Cmb_gm0903" gives "0903", and
        ' 903 - 900 gives J = 3, so renaming a combo changes J.
        J = CInt(Val(Mid(sender.name, 7)) - 900)

        '//ダイアログは消去
        If Dlg_TKP_Flg <> 0 Then frmTKPosList.Close() : TKGyo = -1

        ' Cmb90 keeps each combo's selected index; the Bt_gm09x0/x1 buttons also write it.
        Cmb90(J) = Cmb_gm90(J).SelectedIndex
        Select Case J
            Case 0 '//表示断面
            Case 1 '//管理ＫＥ選択
                MS = Cmb_gm90(J).SelectedIndex
                Call Draw_EK(Pic_bm(11), Pic_gm(11))
                Call Set_Cmb_gm9_Ckp(MS)
            Case 2 '//鉄筋方向正負
                ' FgNm is 0 only for the exact text "正" and 1 for anything else, including an
                ' empty selection.
                If Me.Cmb_gm90(J).Text = "正" Then
                    FgNm = 0
                Else
                    FgNm = 1
                End If
                Call Set_Grid_TKPos_Data(Me.GridofTKPos)
            Case 3 '//鉄筋方向全幅有開口
                ' HkNm follows the same rule with the exact text "全幅".
                If Me.Cmb_gm90(J).Text = "全幅" Then
                    HkNm = 0
                Else
                    HkNm = 1
                End If
                Call Set_Grid_TKPos_Data(Me.GridofTKPos)
            Case 4 '//中間接合部位置
                ' The first three characters choose the case. For the two fixed prefixes, PO
                ' becomes 0 and the fifth character is read as a 1-based number K. The last two
                ' characters, trimmed, set HaTt to 0 if they equal "左" and to 1 otherwise. Then dp
                ' = 2K + HaTt, less 1 when ek_Ps is nonzero. Example: a fifth character of 2 with
                ' "左" gives K = 1, so dp = 2, or 1 when ek_Ps is nonzero.
                Moji = Mid(Cmb_gm90(J).Text, 1, 3)
                If Mid(Cmb_gm90(J).Text, 1, 3) = "支点部" Or Mid(Cmb_gm90(J).Text, 1, 3) = "連結部" Then
                    '//連結部・支点部
                    PO = 0
                    K = CInt(Val(Mid(Cmb_gm90(J).Text, 5, 1)) - 1)
                    If ek_Ps = 0 Then
                        '//版でなければ
                        If Trim(Mid(Cmb_gm90(J).Text, Len(Cmb_gm90(J).Text) - 1)) = "左" Then
                            HaTt = 0 : K = 2 * K + HaTt
                            dp = K
                        Else
                            HaTt = 1 : K = 2 * K + HaTt
                            dp = K
                        End If
                    Else
                        '//版なら
                        If Trim(Mid(Cmb_gm90(J).Text, Len(Cmb_gm90(J).Text) - 1)) = "左" Then
                            HaTt = 0 : K = 2 * K + HaTt - 1
                            dp = K
                        Else
                            HaTt = 1 : K = 2 * K + HaTt - 1
                            dp = K
                        End If
                    End If
                Else
                    ' Any other text gives PO = 1 and dp = the fifth character's number minus 1. A
                    ' non-digit there reads as 0 and gives -1.
                    PO = 1 : K = CInt(Val(Mid(Cmb_gm90(J).Text, 5, 1)) - 1)
                    '//中間継手
                    dp = K
                End If
                Call Set_Grid_TKPos_Data(Me.GridofTKPos)
            Case 5 '//鉄筋品種
                ' etkSrs is taken from the eTK entry at the selected index, so this combo's items
                ' must line up with eTK.
                etkSrs = eTK(Cmb90(J)).tkpSrs
                Call Set_Cmb_gm9_Hko()
        End Select
        ' Refresh paints at once, and Invalidate then queues one more paint.
        Pic_gm(11).Refresh()
        Pic_gm(11).Invalidate()
    End Sub

    '/// <summary>
    '/// 図面表示倍率
    '/// </summary>
    Private Sub Op_gm0900_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm0900.CheckedChanged
        ' With Dsp_md at 0, a finished rectangle goes to Big_Disp_EK. Unchecking does nothing, so
        ' Dsp_md keeps its value.
        If Op_gm0900.Checked = True Then Dsp_md = 0
    End Sub

    '/// <summary>
    '/// 図面表示倍率
    '/// </summary>
    Private Sub Op_gm0901_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Op_gm0901.CheckedChanged
        ' With Dsp_md at 1, a finished rectangle goes to Small_Disp_EK.
        If Op_gm0901.Checked = True Then Dsp_md = 1
    End Sub

    '/// <summary>
    '/// 図面全体表示ボタン
    '/// </summary>
    Private Sub Bt_gm0901_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0901.Click
        ' Setting both Mse_sw and Dsp_md to -1 blocks the mouse until a zoom option is checked
        ' again. EK_Min_Max and EK_Scl run before the repaint so that it uses the new scale.
        ' Unchecking both options raises their CheckedChanged events, but those act only when
        ' Checked is True, so Dsp_md stays at -1.
        Mse_sw = -1                             '//マウス動作に無効東を設定
        Dsp_md = -1
        Call EK_Min_Max()
        Call EK_Scl()
        Pic_gm(11).Refresh()
        Pic_gm(11).Invalidate()
        Op_gm0900.Checked = False
        Op_gm0901.Checked = False
    End Sub

    '/// <summary>
    '/// 各種Ｃｏｍｂｏ設定ボタン
    '/// </summary>
    Private Sub Bt_gm0910_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Bt_gm0911.Click, Bt_gm0910.Click
        Dim J, K As Integer
        ' J comes from the button name: from character 6, "Bt_gm0911" gives "0911", and 911 - 910
        ' gives 1. J = 0 picks the first item and J = 1 the last. On an empty list the last index
        ' is -1, which clears the selection.
        J = CInt(Val(Mid(sender.name, 6)) - 910)
        K = 0
        Select Case J
            Case 0
                Cmb90(K) = 0
            Case 1
                Cmb90(K) = Cmb_gm90(K).Items.Count - 1
        End Select
        ' Setting SelectedIndex raises the combo's change handlers, and they apply the choice.
        Cmb_gm90(K).SelectedIndex = Cmb90(K)
    End Sub

    '/// <summary>
    '/// 各種Ｃｏｍｂｏ設定ボタン
    '/// </summary>
    Private Sub Bt_gm0920_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Bt_gm0921.Click, Bt_gm0920.Click
        Dim J, K As Integer
        ' This works like Bt_gm0910_Click but for combo 1, so choosing it also redraws and resets
        ' the related combo through the selection handler.
        J = CInt(Val(Mid(sender.name, 6)) - 920)
        K = 1
        Select Case J
            Case 0
                Cmb90(K) = 0
            Case 1
                Cmb90(K) = Cmb_gm90(K).Items.Count - 1
        End Select
        Cmb_gm90(K).SelectedIndex = Cmb90(K)
    End Sub

    '/// <summary>
    '/// 各種Ｃｏｍｂｏ設定ボタン
    '/// </summary>
    Private Sub Bt_gm0930_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Bt_gm0931.Click, Bt_gm0930.Click
        Dim J, K As Integer
        ' This works like Bt_gm0910_Click but for combo 2, whose handler sets FgNm from the chosen
        ' text.
        J = CInt(Val(Mid(sender.name, 6)) - 930)
        K = 2
        Select Case J
            Case 0
                Cmb90(K) = 0
            Case 1
                Cmb90(K) = Cmb_gm90(K).Items.Count - 1
        End Select
        Cmb_gm90(K).SelectedIndex = Cmb90(K)
    End Sub

    '/// <summary>
    '/// 各種Ｃｏｍｂｏ設定ボタン
    '/// </summary>
    Private Sub Bt_gm0940_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles Bt_gm0941.Click, Bt_gm0940.Click
        Dim J, K As Integer
        ' This works like Bt_gm0910_Click but for combo 3, whose handler sets HkNm from the chosen
        ' text.
        J = CInt(Val(Mid(sender.name, 6)) - 940)
        K = 3
        Select Case J
            Case 0
                Cmb90(K) = 0
            Case 1
                Cmb90(K) = Cmb_gm90(K).Items.Count - 1
        End Select
        Cmb_gm90(K).SelectedIndex = Cmb90(K)
    End Sub

#End Region

End Class

End Namespace
