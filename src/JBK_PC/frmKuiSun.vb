' Edits one pile column, Pil_Ret, of frmMain.GridofKuiSun in a dialog. On load it maps the
' designer controls into index arrays, fills the material, diameter and thickness lists, and
' copies the column's nine grid rows into those controls. When Chk_gm03 is checked, the diameter
' and both thicknesses come from combo lists built from Blgdata.Kt_Kui; otherwise they come from
' free text boxes, and the check box swaps which set is shown. OK writes the controls back to the
' same column, while the two copy buttons write them to one chosen column or to every column.
' Focus handlers share the arrays with gm_MSG to show a matching picture and status-bar hint, so
' Set_Control must run before any other routine.
Namespace JBK_PC
Public Class frmKuiSun
    ''' <summary>
    ''' Five pictures, of which at most one is shown at a time; the index order differs from the
    ''' designer names, e.g. index 0 is Pic_gm003 and index 2 is Pic_gm001.
    ''' </summary>
    Public Pic_gm() As PictureBox
    Public Cmb_gm40() As ComboBox
    Public Bt_gm40() As Button
    Public Bt_gm41() As Button
    Public Cmb_gm41() As ComboBox
    Public Cmb_gm42() As ComboBox
    ''' <summary>
    ''' Six text boxes; indexes 0, 1, 2 and 3 map to grid rows 1 to 4, but index 4 maps to row 6 and
    ''' index 5 to row 5.
    ''' </summary>
    Public Txt_gm40() As TextBox
    '編集画面に関する初期設定
    Private Sub Set_Control()

        Dim n As Integer
        Dim g_font As Object = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        ' ReDim takes upper bounds, so ReDim Txt_gm40(5) gives six slots, indexes 0 to 5.
        ReDim Cmb_gm40(1)
        ReDim Bt_gm40(1)
        ReDim Bt_gm41(7)
        ReDim Cmb_gm41(1)
        ReDim Cmb_gm42(2)
        ReDim Txt_gm40(5)
        ReDim Pic_gm(4)

        Cmb_gm40(0) = Cmb_gm0400
        Bt_gm40(0) = Bt_gm0410
        Bt_gm40(1) = Bt_gm0411
        Bt_gm41(0) = Bt_gm0400
        Bt_gm41(1) = Bt_gm0401
        Bt_gm41(2) = Bt_gm0402
        Bt_gm41(3) = Bt_gm0403
        Cmb_gm41(0) = Cmb_gm0410
        Cmb_gm41(1) = Cmb_gm0411
        Cmb_gm42(0) = Cmb_gm0420
        Cmb_gm42(1) = Cmb_gm0421
        Cmb_gm42(2) = Cmb_gm0422
        Txt_gm40(0) = Txt_gm0400
        Txt_gm40(1) = Txt_gm0401
        Txt_gm40(2) = Txt_gm0402
        Txt_gm40(3) = Txt_gm0403
        Txt_gm40(4) = Txt_gm0404
        Txt_gm40(5) = Txt_gm0405
        Pic_gm(0) = Pic_gm003
        Pic_gm(1) = Pic_gm004
        Pic_gm(2) = Pic_gm001
        Pic_gm(3) = Pic_gm002
        Pic_gm(4) = Pic_gm005

        For n = 0 To 2
            Cmb_gm42(n).Font = g_font
        Next

        For n = 0 To 5
            Txt_gm40(n).Font = g_font
            Txt_gm40(n).TextAlign = HorizontalAlignment.Left
        Next

        ' Order matters: Set_Cmb_gm4_Ats reads the diameter in Cmb_gm42(0), so Set_Cmb_gm4_Kei
        ' must fill and select it first.
        Call Set_Cmb_gm4_SKK()   '杭の材質
        Call Set_Cmb_gm4_Kei()
        Call Set_Cmb_gm4_Ats()

        '杭断面記号
        Dim n1 As Integer
        ' With Op_gm0407 checked the first picture is index 0 (Pic_gm003), otherwise index 2
        ' (Pic_gm001); the focus handlers use the same pairing.
        If frmMain.Op_gm0407.Checked Then n1 = 0 Else n1 = 2
        For n = 0 To 4
            If n = n1 Then
                Pic_gm(n).Visible = True
                Pic_gm(n).Enabled = True
            Else
                Pic_gm(n).Visible = False
                Pic_gm(n).Enabled = False
            End If
        Next n

    End Sub
    '編集画面-フォームロード
    Private Sub frmKuiSun_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Pil_Ret is a zero-based grid column, so column 0 is titled as the first row of piles.
        Me.Text = "杭寸法 - 法線直角方向" & Pil_Ret + 1 & "列目"
        '初期データ設定
        Call Set_Control()
        ' Runs after Set_Control because it selects items in the lists Set_Control has just
        ' filled.
        Call Set_KuiSun_Data()
        ' A return of 1 means there is no other column to copy to, so Panel1 is hidden and
        ' disabled.
        If Set_Cmb_gm400() = 0 Then
            Panel1.Visible = True
            Panel1.Enabled = True
        Else
            Panel1.Visible = False
            Panel1.Enabled = False
        End If

    End Sub
    '編集画面-表示データ設定
    Private Sub Set_KuiSun_Data()

        ' Only the exact text "SKK400" selects index 0; any other value, including an empty cell,
        ' selects index 1.
        If frmMain.GridofKuiSun.Rows(0).Cells(Pil_Ret).Value = "SKK400" Then
            Cmb_gm41(0).SelectedIndex = 0
        Else
            Cmb_gm41(0).SelectedIndex = 1
        End If
        Txt_gm40(0).Text = frmMain.GridofKuiSun.Rows(1).Cells(Pil_Ret).Value
        Txt_gm40(1).Text = frmMain.GridofKuiSun.Rows(2).Cells(Pil_Ret).Value
        Txt_gm40(2).Text = frmMain.GridofKuiSun.Rows(3).Cells(Pil_Ret).Value
        Txt_gm40(3).Text = frmMain.GridofKuiSun.Rows(4).Cells(Pil_Ret).Value
        ' Note the crossover: text box 4 reads row 6 and text box 5 reads row 5, matching
        ' Get_KuiSun_Data.
        Txt_gm40(4).Text = frmMain.GridofKuiSun.Rows(6).Cells(Pil_Ret).Value
        Txt_gm40(5).Text = frmMain.GridofKuiSun.Rows(5).Cells(Pil_Ret).Value
        If frmMain.GridofKuiSun.Rows(7).Cells(Pil_Ret).Value = "SKK400" Then
            Cmb_gm41(1).SelectedIndex = 0
        Else
            Cmb_gm41(1).SelectedIndex = 1
        End If
        ' Row 8 holds "────" when catalog values are off; any other text turns the check box on.
        If frmMain.GridofKuiSun.Rows(8).Cells(Pil_Ret).Value = "────" Then
            Chk_gm03.Checked = False
        Else
            Chk_gm03.Checked = True
        End If

        Call Call_Chk_gm03_Click()
        ' The text boxes already hold the grid values; in catalog mode each combo also picks its
        ' first item whose numeric value equals the grid value, so "318.50" in the grid matches a
        ' "318.5" item.
        If Chk_gm03.Checked = True Then
            Dim n As Integer
            For n = 0 To Cmb_gm42(0).Items.Count - 1
                If Val(Cmb_gm42(0).Items(n)) = Val(frmMain.GridofKuiSun.Rows(3).Cells(Pil_Ret).Value) Then Exit For
            Next
            Cmb_gm42(0).Text = Cmb_gm42(0).Items(n)
            ' The thickness lists depend on the diameter, so they are rebuilt for the chosen
            ' diameter before rows 4 and 6 are searched in them.
            Call Set_Cmb_gm4_Ats()
            For n = 0 To Cmb_gm42(1).Items.Count - 1
                If Val(Cmb_gm42(1).Items(n)) = Val(frmMain.GridofKuiSun.Rows(4).Cells(Pil_Ret).Value) Then Exit For
            Next
            Cmb_gm42(1).Text = Cmb_gm42(1).Items(n)
            For n = 0 To Cmb_gm42(2).Items.Count - 1
                If Val(Cmb_gm42(2).Items(n)) = Val(frmMain.GridofKuiSun.Rows(6).Cells(Pil_Ret).Value) Then Exit For
            Next
            Cmb_gm42(2).Text = Cmb_gm42(2).Items(n)
        End If

    End Sub
    '編集画面-編集データ取得
    Private Sub Get_KuiSun_Data()

        ' Mirrors Set_KuiSun_Data: material index 0 is stored as "SKK400" and any other index as
        ' "SKK490".
        If Cmb_gm41(0).SelectedIndex = 0 Then
            frmMain.GridofKuiSun.Rows(0).Cells(Pil_Ret).Value = "SKK400"
        Else
            frmMain.GridofKuiSun.Rows(0).Cells(Pil_Ret).Value = "SKK490"
        End If
        frmMain.GridofKuiSun.Rows(1).Cells(Pil_Ret).Value = Txt_gm40(0).Text
        frmMain.GridofKuiSun.Rows(2).Cells(Pil_Ret).Value = Txt_gm40(1).Text
        frmMain.GridofKuiSun.Rows(5).Cells(Pil_Ret).Value = Txt_gm40(5).Text
        ' Rows 3, 4 and 6 take either the catalog combos or the text boxes, never both, and row 8
        ' records which one was used.
        If Chk_gm03.Checked = True Then
            frmMain.GridofKuiSun.Rows(3).Cells(Pil_Ret).Value = Cmb_gm42(0).Text
            frmMain.GridofKuiSun.Rows(4).Cells(Pil_Ret).Value = Cmb_gm42(1).Text
            frmMain.GridofKuiSun.Rows(6).Cells(Pil_Ret).Value = Cmb_gm42(2).Text
            frmMain.GridofKuiSun.Rows(8).Cells(Pil_Ret).Value = "使用"
        Else
            frmMain.GridofKuiSun.Rows(3).Cells(Pil_Ret).Value = Txt_gm40(2).Text
            frmMain.GridofKuiSun.Rows(4).Cells(Pil_Ret).Value = Txt_gm40(3).Text
            frmMain.GridofKuiSun.Rows(6).Cells(Pil_Ret).Value = Txt_gm40(4).Text
            frmMain.GridofKuiSun.Rows(8).Cells(Pil_Ret).Value = "────"
        End If
        If Cmb_gm41(1).SelectedIndex = 0 Then
            frmMain.GridofKuiSun.Rows(7).Cells(Pil_Ret).Value = "SKK400"
        Else
            frmMain.GridofKuiSun.Rows(7).Cells(Pil_Ret).Value = "SKK490"
        End If
    End Sub
    '鋼管杭 編集画面 Combo設定
    Private Function Set_Cmb_gm400()
        ' Builds the copy-target list from every column except Pil_Ret; CpLst maps a list position
        ' to its grid column. With KuiCount(1) = 3 and Pil_Ret = 1, the list shows columns 1 and 3
        ' and CpLst holds 0 and 2. Returns 1 when the list is empty (a single column) and 0
        ' otherwise.
        Dim n As Integer
        Dim m As Integer
        Set_Cmb_gm400 = 0
        Cmb_gm40(0).Items.Clear()
        ' CpLst is sized for every column although one fewer is stored; only positions 0 to
        ' Items.Count - 1 are read.
        ReDim CpLst(Blgdata.Kihon.KuiCount(1) - 1)
        m = 0
        For n = 0 To Blgdata.Kihon.KuiCount(1) - 1
            If n <> Pil_Ret Then
                Cmb_gm40(0).Items.Add("法線直角方向　杭  " & n + 1 & "列目")
                CpLst(m) = n
                m = m + 1
            End If
        Next n
        If Cmb_gm40(0).Items.Count = 0 Then
            Set_Cmb_gm400 = 1
        Else
            Cmb_gm40(0).SelectedIndex = 0
            ' Cmb_gmk tracks the selected copy target for the navigation buttons and the copy
            ' button.
            Cmb_gmk = 0
        End If
    End Function
    '鋼管杭 編集画面 Combo設定
    Private Sub Set_Cmb_gm4_SKK()
        Dim n As Integer
        For n = 0 To 1
            Cmb_gm41(n).Items.Clear()
            Cmb_gm41(n).Items.Add("SKK400")
            Cmb_gm41(n).Items.Add("SKK490")
            Cmb_gm41(n).SelectedIndex = 0
        Next n
    End Sub
    '鋼管杭 編集画面 Combo設定
    Private Sub Set_Cmb_gm4_Kei()
        Dim n As Integer
        Cmb_gm42(0).Items.Clear()
        ' The loop bound is inclusive, so Kt_Num + 1 diameters are listed; "##0.0" shows 500 as
        ' "500.0".
        For n = 0 To Blgdata.Kt_Num
            Cmb_gm42(0).Items.Add(Format(Blgdata.Kt_Kui(n).Kuikei, "##0.0"))
        Next n
        Cmb_gm42(0).SelectedIndex = 0
    End Sub
    Private Sub Set_Cmb_gm4_Ats()
        Dim n As Integer
        Dim m As Integer
        Dim k As Integer
        Dim p As Double
        ' Finds the catalog entry whose Kuikei equals the displayed diameter, then lists its Ns
        ' thicknesses into both thickness combos and selects the first of each.
        p = Val(Cmb_gm42(0).Text)
        For n = 0 To Blgdata.Kt_Num
            If p = Blgdata.Kt_Kui(n).Kuikei Then Exit For
        Next n
        k = n
        For n = 1 To 2
            Cmb_gm42(n).Items.Clear()
            For m = 0 To Blgdata.Kt_Kui(k).Ns - 1
                Cmb_gm42(n).Items.Add(Format(Blgdata.Kt_Kui(k).Atsu(m), "#0.0"))
            Next m
            Cmb_gm42(n).SelectedIndex = 0
        Next n
    End Sub
    ''' <summary>
    ''' Writes the controls back, has frmMain process the grid, then colours this column white on
    ''' navy to mark it as edited.
    ''' </summary>
    Private Sub Bt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_OK.Click

        'データの更新
        '脚柱編集データ取得
        Call Get_KuiSun_Data()
        '杭長関連 表示データ設定
        Call frmMain.Get_Grid_KuiSun_Data(frmMain.GridofKuiSun)
        '編集データが取り込まれたことの印として、パイル列番号の前景及び背景色を反転させる
        Dim n As Integer
        ' Every row of the column is recoloured, not just the changed cells.
        For n = 0 To frmMain.GridofKuiSun.Rows.Count - 1
            frmMain.GridofKuiSun.Rows(n).Cells(Pil_Ret).Style.ForeColor = Drawing.Color.White
            frmMain.GridofKuiSun.Rows(n).Cells(Pil_Ret).Style.BackColor = Drawing.Color.Navy
        Next
        Call Me.Close()

    End Sub
    '編集画面-Cancelボタン処理
    Private Sub Bt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Cancel.Click

        '杭長関連 表示データを復元
        Call frmMain.Set_Grid_KuiSun_Data(frmMain.GridofKuiSun)
        ' The copy buttons write into the grid directly, so their changes are already in
        ' frmMain.GridofKuiSun before this Cancel path runs.
        Call Me.Close()

    End Sub
    '編集画面-テキストフォーカス処理
    Private Sub Txt_gm0400_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_gm0400.Enter, Txt_gm0401.Enter, Txt_gm0402.Enter, Txt_gm0403.Enter, Txt_gm0404.Enter, Txt_gm0405.Enter

        ' The number after position 6 of the control name gives the field index: "Txt_gm0403"
        ' yields "0403", 403 - 400 = 3.
        Dim pw As Integer = Val(Mid(sender.name, 7)) - 400
        Dim picsw As Integer
        Dim n As Integer
        ' Fields 0 to 2 show the first picture of the pair chosen by Op_gm0407, fields 3 and 4 the
        ' shared index-4 picture, and field 5 the second picture of the pair.
        Select Case pw
            Case 0, 1, 2
                If frmMain.Op_gm0407.Checked Then
                    picsw = 0
                Else
                    picsw = 2
                End If
            Case 3, 4
                picsw = 4
            Case 5
                If frmMain.Op_gm0407.Checked Then
                    picsw = 1
                Else
                    picsw = 3
                End If
        End Select
        For n = 0 To 4
            If n = picsw Then
                Pic_gm(n).Visible = True
                Pic_gm(n).Enabled = True
            Else
                Pic_gm(n).Visible = False
                Pic_gm(n).Enabled = False
            End If
        Next n

        ' Reset on every focus entry so that the next mouse click selects the whole text.
        MD_TXT_SEL_FLG = False
        Call gm_MSG(0, pw)
    End Sub
    '編集画面-テキストマウスダウン処理
    Private Sub Txt_gm0400_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Txt_gm0400.MouseDown, Txt_gm0401.MouseDown, Txt_gm0402.MouseDown, Txt_gm0403.MouseDown, Txt_gm0404.MouseDown, Txt_gm0405.MouseDown

        Dim pw As Integer = Val(Mid(sender.name, 7)) - 400

        ' Toggles on each click: the first click after entering selects all the text, and a second
        ' click clears the flag and leaves the caret where clicked.
        If MD_TXT_SEL_FLG = False Then
            MD_TXT_SEL_FLG = True
        Else
            MD_TXT_SEL_FLG = False
        End If

        If MD_TXT_SEL_FLG = True Then sender.SelectAll()

    End Sub
    '編集画面-テキストリーブ処理
    Private Sub Txt_gm0400_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_gm0400.Leave, Txt_gm0401.Leave, Txt_gm0402.Leave, Txt_gm0403.Leave, Txt_gm0404.Leave, Txt_gm0405.Leave

        Dim pw As Integer = Val(Mid(sender.name, 7)) - 400

        ' A non-numeric entry, including an empty box, is reported and replaced with "0" before
        ' formatting.
        If IsNumeric(Txt_gm40(pw).Text) = False Then
            MsgBox("適切な値を入力して下さい", vbExclamation, "注意")
            Txt_gm40(pw).Text = "0"
        End If
        ' Negative values are refused for every field except index 1, which the status text
        ' describes as a signed angle.
        If pw <> 1 And Val(Txt_gm40(pw).Text) < 0 Then
            MsgBox("適切な値を入力して下さい", vbExclamation, "注意")
            Txt_gm40(pw).Text = "0"
        End If
        ' Fields 0, 1 and 5 keep three decimals and fields 2 to 4 one decimal, so "12.3456" in
        ' field 0 becomes "12.346" and "-5" there becomes "0.000" after the warning.
        Select Case pw
            Case 0, 1, 5
                Txt_gm40(pw).Text = Format(Val(Txt_gm40(pw).Text), "#0.000")
            Case 2, 3, 4
                Txt_gm40(pw).Text = Format(Val(Txt_gm40(pw).Text), "#0.0")
        End Select

    End Sub
    '編集画面-コピーボタン１クリック処理
    Private Sub Bt_gm0410_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0410.Click

        Dim pw As Integer

        '警告メッセージ
        Msg = "入力画面に表示されている杭の形状寸法データを" & Chr(13) & _
              "コピー先で設定している杭の形状寸法データにコピーします。" & Chr(13) & _
              "よろしいですか？"
        If MsgBox(Msg, vbQuestion + vbYesNo, Title) <> vbYes Then Exit Sub

        ' Takes the current list choice rather than Cmb_gmk, since the user may have changed the
        ' list directly.
        Cmb_gmk = Cmb_gm40(0).SelectedIndex
        ' Converts the list position to a grid column through CpLst; with Pil_Ret = 1, position 1
        ' writes to column 2.
        pw = CpLst(Cmb_gmk)
        '脚柱編集データ取得
        If Cmb_gm41(0).SelectedIndex = 0 Then
            frmMain.GridofKuiSun.Rows(0).Cells(pw).Value = "SKK400"
        Else
            frmMain.GridofKuiSun.Rows(0).Cells(pw).Value = "SKK490"
        End If
        frmMain.GridofKuiSun.Rows(1).Cells(pw).Value = Txt_gm40(0).Text
        frmMain.GridofKuiSun.Rows(2).Cells(pw).Value = Txt_gm40(1).Text
        frmMain.GridofKuiSun.Rows(5).Cells(pw).Value = Txt_gm40(5).Text
        If Chk_gm03.Checked = True Then
            frmMain.GridofKuiSun.Rows(3).Cells(pw).Value = Cmb_gm42(0).Text
            frmMain.GridofKuiSun.Rows(4).Cells(pw).Value = Cmb_gm42(1).Text
            frmMain.GridofKuiSun.Rows(6).Cells(pw).Value = Cmb_gm42(2).Text
            frmMain.GridofKuiSun.Rows(8).Cells(pw).Value = "使用"
        Else
            frmMain.GridofKuiSun.Rows(3).Cells(pw).Value = Txt_gm40(2).Text
            frmMain.GridofKuiSun.Rows(4).Cells(pw).Value = Txt_gm40(3).Text
            frmMain.GridofKuiSun.Rows(6).Cells(pw).Value = Txt_gm40(4).Text
            frmMain.GridofKuiSun.Rows(8).Cells(pw).Value = "────"
        End If
        If Cmb_gm41(1).SelectedIndex = 0 Then
            frmMain.GridofKuiSun.Rows(7).Cells(pw).Value = "SKK400"
        Else
            frmMain.GridofKuiSun.Rows(7).Cells(pw).Value = "SKK490"
        End If

    End Sub
    '編集画面-一括コピーボタン１クリック処理
    Private Sub Bt_gm0411_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0411.Click

        Dim pw As Integer

        '警告メッセージ
        Msg = "入力画面に表示されている杭の形状寸法データを" & Chr(13) & _
              "各杭列の形状寸法データへコピーします。" & Chr(13) & _
              "よろしいですか？"
        If MsgBox(Msg, vbQuestion + vbYesNo, Title) <> vbYes Then Exit Sub

        ' Includes column Pil_Ret itself; unlike OK, no column is recoloured and frmMain is not
        ' asked to process the grid.
        For pw = 0 To Blgdata.Kihon.KuiCount(1) - 1
            '脚柱編集データ取得
            If Cmb_gm41(0).SelectedIndex = 0 Then
                frmMain.GridofKuiSun.Rows(0).Cells(pw).Value = "SKK400"
            Else
                frmMain.GridofKuiSun.Rows(0).Cells(pw).Value = "SKK490"
            End If
            frmMain.GridofKuiSun.Rows(1).Cells(pw).Value = Txt_gm40(0).Text
            frmMain.GridofKuiSun.Rows(2).Cells(pw).Value = Txt_gm40(1).Text
            frmMain.GridofKuiSun.Rows(5).Cells(pw).Value = Txt_gm40(5).Text
            If Chk_gm03.Checked = True Then
                frmMain.GridofKuiSun.Rows(3).Cells(pw).Value = Cmb_gm42(0).Text
                frmMain.GridofKuiSun.Rows(4).Cells(pw).Value = Cmb_gm42(1).Text
                frmMain.GridofKuiSun.Rows(6).Cells(pw).Value = Cmb_gm42(2).Text
                frmMain.GridofKuiSun.Rows(8).Cells(pw).Value = "使用"
            Else
                frmMain.GridofKuiSun.Rows(3).Cells(pw).Value = Txt_gm40(2).Text
                frmMain.GridofKuiSun.Rows(4).Cells(pw).Value = Txt_gm40(3).Text
                frmMain.GridofKuiSun.Rows(6).Cells(pw).Value = Txt_gm40(4).Text
                frmMain.GridofKuiSun.Rows(8).Cells(pw).Value = "────"
            End If
            If Cmb_gm41(1).SelectedIndex = 0 Then
                frmMain.GridofKuiSun.Rows(7).Cells(pw).Value = "SKK400"
            Else
                frmMain.GridofKuiSun.Rows(7).Cells(pw).Value = "SKK490"
            End If
        Next

    End Sub
    '編集画面-ボタン処理
    Private Sub Bt_gm0400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0400.Click, Bt_gm0401.Click, Bt_gm0402.Click, Bt_gm0403.Click

        ' "Bt_gm0402" from position 7 yields "402", giving 2. Cases 0 to 3 go to the first,
        ' previous, next and last target, clamped to the list; with three items and Cmb_gmk = 2,
        ' "next" stays at 2.
        Select Case CInt(Val(Mid(sender.name, 7)) - 400)
            Case 0
                Cmb_gmk = 0
            Case 1
                Cmb_gmk = Cmb_gmk - 1
                If Cmb_gmk < 0 Then Cmb_gmk = 0
            Case 2
                Cmb_gmk = Cmb_gmk + 1
                If Cmb_gmk > Cmb_gm40(0).Items.Count - 1 Then Cmb_gmk = Cmb_gm40(0).Items.Count - 1
            Case 3
                Cmb_gmk = Cmb_gm40(0).Items.Count - 1
        End Select
        ' Selects the target by setting the combo text to the item at Cmb_gmk.
        Cmb_gm40(0).Text = Cmb_gm40(0).Items(Cmb_gmk)

    End Sub
    '編集画面-コンボ選択時処理
    Private Sub Cmb_gm0420_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_gm0420.SelectedIndexChanged
        ' Changing the diameter rebuilds both thickness lists, which resets each to its first
        ' thickness.
        Call Set_Cmb_gm4_Ats()
    End Sub
    '編集画面-コンボフォーカス処理
    Private Sub Cmb_gm0420_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm0420.Enter, Cmb_gm0421.Enter, Cmb_gm0422.Enter

        ' "Cmb_gm0421" yields 421 - 420 = 1. The diameter combo shows the same picture as diameter
        ' text field 0, and both thickness combos show the index-4 picture.
        Dim pw As Integer = Val(Mid(sender.name, 7)) - 420
        Dim picsw As Integer
        Dim n As Integer
        Select Case pw
            Case 0
                If frmMain.Op_gm0407.Checked Then
                    picsw = 0
                Else
                    picsw = 2
                End If
            Case 1, 2
                picsw = 4
        End Select
        For n = 0 To 4
            If n = picsw Then
                Pic_gm(n).Visible = True
                Pic_gm(n).Enabled = True
            Else
                Pic_gm(n).Visible = False
                Pic_gm(n).Enabled = False
            End If
        Next n
        '説明文表示
        Call gm_MSG(1, pw)

    End Sub
    '編集画面-コンボフォーカス処理
    Private Sub Cmb_gm0410_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_gm0410.Enter, Cmb_gm0411.Enter

        ' Only the hint changes here; the picture stays as it was.
        Dim pw As Integer = Val(Mid(sender.name, 7)) - 410
        '説明文表示
        Call gm_MSG(2, pw)

    End Sub
    '編集画面-チェックボックスフォーカス処理
    Private Sub Chk_gm03_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_gm03.Enter

        '説明文表示
        Call gm_MSG(3, 0)

    End Sub
    '編集画面-ボタンフォーカス処理
    Private Sub Bt_gm0410_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_gm0410.Enter, Bt_gm0411.Enter

        ' These button names are one character shorter, so reading starts at position 6:
        ' "Bt_gm0411" yields "0411", giving 1.
        Dim pw As Integer = Val(Mid(sender.name, 6)) - 410
        '説明文表示
        Call gm_MSG(4, pw)

    End Sub
    '編集画面-説明文表示
    Private Sub gm_MSG(ByVal sw As Integer, ByVal Index As Integer)

        ' sw picks the control group (0 text boxes, 1 catalog combos, 2 material combos, 3 check
        ' box, 4 copy buttons) and Index the member within it; an unmatched pair leaves the status
        ' text unchanged.
        If sw = 0 Then
            Select Case Index
                Case 0
                    If frmMain.Op_gm0407.Checked Then
                        ToolStripStatusLabel1.Text = "杭頭位置を基準にした杭長を入力します"
                    Else
                        ToolStripStatusLabel1.Text = "上部工下端位置を基準にした杭長を入力します"
                    End If
                Case 1
                    ToolStripStatusLabel1.Text = "鉛直下方より左回りを（+）、右回りを（-）とする傾斜角を入力します"
                Case 2
                    ToolStripStatusLabel1.Text = "杭径を入力します"
                Case 3
                    ToolStripStatusLabel1.Text = "杭厚さを入力します"
                Case 4
                    ToolStripStatusLabel1.Text = "継手位置以降の杭厚さを入力します"
                Case 5
                    If frmMain.Op_gm0407.Checked Then
                        ToolStripStatusLabel1.Text = "杭頭から継手位置までの長さを入力します（継手がなければ 0.0を入力します）"
                    Else
                        ToolStripStatusLabel1.Text = "上部工下端から継手位置までの長さを入力します（継手がなければ 0.0を入力します）"
                    End If
            End Select
        ElseIf sw = 1 Then
            Select Case Index
                Case 0
                    ToolStripStatusLabel1.Text = "杭径を設定します"
                Case 1
                    ToolStripStatusLabel1.Text = "杭厚さを設定します"
                Case 2
                    ToolStripStatusLabel1.Text = "継手位置以降の杭厚さを設定します"
            End Select
        ElseIf sw = 2 Then
            Select Case Index
                Case 0
                    ToolStripStatusLabel1.Text = "杭の材質を指定します"
                Case 1
                    ToolStripStatusLabel1.Text = "継手位置以降の杭の材質を指定します"
            End Select
        ElseIf sw = 3 Then
            ToolStripStatusLabel1.Text = "鋼管杭の杭径・杭厚さの入力でカタログ値を使用するかどうか選択します"
        ElseIf sw = 4 Then
            Select Case Index
                Case 0
                    ToolStripStatusLabel1.Text = "編集画面内の杭の各項目の値をコピー先で設定した杭の各項目にコピーします"
                Case 1
                    ToolStripStatusLabel1.Text = "編集画面内の杭の各項目の値を各杭列の各項目にコピーします"
            End Select

        End If

    End Sub
    '編集画面-カタログ数値チェックボックス処理
    Private Sub Chk_gm03_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_gm03.CheckedChanged

        ' Swaps the three manual text boxes (fields 2 to 4) for the three catalog combos; hidden
        ' controls are also disabled so they cannot take focus.
        If Chk_gm03.Checked Then
            Txt_gm40(2).Visible = False
            Txt_gm40(2).Enabled = False
            Txt_gm40(3).Visible = False
            Txt_gm40(3).Enabled = False
            Txt_gm40(4).Visible = False
            Txt_gm40(4).Enabled = False
            Cmb_gm42(0).Visible = True
            Cmb_gm42(0).Enabled = True
            Cmb_gm42(1).Visible = True
            Cmb_gm42(1).Enabled = True
            Cmb_gm42(2).Visible = True
            Cmb_gm42(2).Enabled = True
        Else
            Txt_gm40(2).Visible = True
            Txt_gm40(2).Enabled = True
            Txt_gm40(3).Visible = True
            Txt_gm40(3).Enabled = True
            Txt_gm40(4).Visible = True
            Txt_gm40(4).Enabled = True
            Cmb_gm42(0).Visible = False
            Cmb_gm42(0).Enabled = False
            Cmb_gm42(1).Visible = False
            Cmb_gm42(1).Enabled = False
            Cmb_gm42(2).Visible = False
            Cmb_gm42(2).Enabled = False
        End If

    End Sub
    '編集画面-カタログ数値チェックボックスの状態を表示に反映
    Private Sub Call_Chk_gm03_Click()

        ' Setting Checked to the value it already has raises no CheckedChanged, so the data set-up
        ' calls this to show the catalog combos or the text boxes for the state just read.
        Call Chk_gm03_CheckedChanged(Chk_gm03, New System.EventArgs())

    End Sub
End Class
End Namespace
