' Builds the result window. On load it gathers the designer's tab controls, toolbar buttons, combo
' boxes, grids and buttons into indexed arrays, picks one of two layouts by VB_Ps, and then shows
' the frmRTList window. When VB_Ps is 0 the arrays hold 4 grids and 8 buttons; otherwise they hold
' 16 grids and two button arrays of 24 and 8. Each toolbar check change is turned into an index
' from 0 to 3 and passed to Set_Tool_Bt_Click. Closing this form also closes the list window when
' Dlg_RT_Flg is nonzero.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Namespace JBK_PC
Partial Public Class frmRslt
    Inherits System.Windows.Forms.Form


#Region "ターボ判定確認結果"

    ''' <summary>
    ''' Fills the shared control arrays with ReDim, so each call rebinds them to this form's
    ''' controls before the per-index setup routines configure each entry.
    ''' </summary>
    Private Sub Set_Control()

        Dim l_i As Integer
        Dim l_j As Integer
        Dim l_ptC As Object
        Dim l_sizW As System.Drawing.Size
        Dim l_ptW As System.Drawing.Point

        l_sizW = New Size(800, 600)         '計算結果入力ウインドウサイズ
        ' All four tab controls get the same origin, 4 pixels from the left edge and just under
        ' ToolStrip1, so they lie stacked in one spot.
        l_ptW = New Point(4, ToolStrip1.Bottom)   '机上配置座標
        l_ptC = New Font("ＭＳ Ｐゴシック", 9)

        '***** Form設定 *****
        Me.Size = l_sizW                            '計算結果入力ウインドウサイズ

        '***** TabControl設定 *****
        ReDim Tab_gm(3)
        ReDim ToolBt(3)
        ReDim ToolBL(3)
        Tab_gm(0) = Tab_C000
        Tab_gm(1) = Tab_C001
        Tab_gm(2) = Tab_C002
        Tab_gm(3) = Tab_C003
        ToolBt(0) = Tool_Bt1
        ToolBt(1) = Tool_Bt2
        ToolBt(2) = Tool_Bt3
        ToolBt(3) = Tool_Bt4
        For l_i = 0 To 3
            Tab_gm(l_i).Location = l_ptW
            ' Each tab control starts hidden and disabled, and each toolbar button starts
            ' unchecked with its ToolBL flag False. This makes the first Checked = True in
            ' frmRslt_Load a real change that raises CheckedChanged.
            Tab_gm(l_i).Enabled = False                 'Form初期表示はタブ使用不可
            Tab_gm(l_i).Visible = False
            ToolBt(l_i).CheckOnClick = True
            ToolBt(l_i).Checked = False
            ToolBL(l_i) = False
            For l_j = 0 To Tab_gm(l_i).TabCount - 1
                ' WinForms ignores a TabPage BackColor while UseVisualStyleBackColor is True, so
                ' that flag is cleared first to let the pages take the form's colour.
                Tab_gm(l_i).TabPages(l_j).UseVisualStyleBackColor = False
                Tab_gm(l_i).TabPages(l_j).BackColor = Me.BackColor
            Next
        Next

        ' Runs after the tab and toolbar arrays are bound and before the VB_Ps branch chooses
        ' which layout to build.
        Call FILE_IO_RT.Set_TKK()

        ' VB_Ps selects the layout. A value of 0 binds the smaller control set, whose names end in
        ' 000 to 007; any other value binds the larger set, named 100 to 123 and 200 to 207.
        If VB_Ps = 0 Then

            ReDim Cmb_Genk(1)                          '似たグループ名コントロール設定
            Cmb_Genk(0) = Cmb_gm000                    '似たグループ名1
            Cmb_Genk(1) = Cmb_gm001                    '似たグループ名2
            ReDim Cmb_Glst(3)                          '名称リストコントロール設定
            Cmb_Glst(0) = Cmb_Edt000                   '名称リスト1
            Cmb_Glst(1) = Cmb_Edt001                   '名称リスト2
            Cmb_Glst(2) = Cmb_Edt002                   '名称リスト3
            Cmb_Glst(3) = Cmb_Edt003                   '名称リスト4
            ' Each name-list combo is hidden and disabled before Set_Cmb_Glst receives its index.
            For l_i = 0 To 3
                Cmb_Glst(l_i).Visible = False
                Cmb_Glst(l_i).Enabled = False
                Call Set_Cmb_Glst(l_i)
            Next

            ReDim GridofGenk(3)                        '計算結果グリッド設定
            GridofGenk(0) = GridofRslt000              '計算結果グリッド1
            GridofGenk(1) = GridofRslt001              '計算結果グリッド2
            GridofGenk(2) = GridofRslt002              '計算結果グリッド3
            GridofGenk(3) = GridofRslt003              '計算結果グリッド4

            ReDim Bt_gm1(7)
            Bt_gm1(0) = Bt_gm000
            Bt_gm1(1) = Bt_gm001
            Bt_gm1(2) = Bt_gm002
            Bt_gm1(3) = Bt_gm003
            Bt_gm1(4) = Bt_gm004
            Bt_gm1(5) = Bt_gm005
            Bt_gm1(6) = Bt_gm006
            Bt_gm1(7) = Bt_gm007

            ' Each grid goes to Set_Grid_Genk_Uk together with its index from 0 to 3. Cmb_Genk
            ' holds only two entries in this layout, so its loop stops at 1.
            For l_i = 0 To 3                                 '計算結果グリッド属性設定
                Call Set_Grid_Genk_Uk(GridofGenk(l_i), l_i)
            Next
            For l_i = 0 To 1
                Call Set_Cmb_Genk_Uk(l_i)
            Next
        Else
            ReDim Cmb_Genk(5)                          '似たグループ名（生成順）コントロール設定
            Cmb_Genk(0) = Cmb_gm100                    '似たグループ名1
            Cmb_Genk(1) = Cmb_gm101                    '似たグループ名2
            Cmb_Genk(2) = Cmb_gm102                    '似たグループ名3
            Cmb_Genk(3) = Cmb_gm103                    '似たグループ名4
            Cmb_Genk(4) = Cmb_gm104                    '似たグループ名5
            Cmb_Genk(5) = Cmb_gm105                    '似たグループ名6
            ReDim Cmb_GnkP(5)                          '似たグループ名（生成順）コントロール設定
            Cmb_GnkP(0) = Cmb_gm200                    '似たグループ名1
            Cmb_GnkP(1) = Cmb_gm201                    '似たグループ名2
            Cmb_GnkP(2) = Cmb_gm202                    '似たグループ名3
            Cmb_GnkP(3) = Cmb_gm203                    '似たグループ名4
            ReDim Cmb_Glst(6)                          '名称リストコントロール設定
            Cmb_Glst(0) = Cmb_Edt100                   '名称リスト1
            Cmb_Glst(1) = Cmb_Edt101                   '名称リスト2
            Cmb_Glst(2) = Cmb_Edt102                   '名称リスト3
            Cmb_Glst(3) = Cmb_Edt103                   '名称リスト4
            Cmb_Glst(4) = Cmb_Edt104                   '名称リスト5
            Cmb_Glst(5) = Cmb_Edt104                   '名称リスト5
            Cmb_Glst(6) = Cmb_Edt104                   '名称リスト5
            For l_i = 0 To 6
                Cmb_Glst(l_i).Visible = False
                Cmb_Glst(l_i).Enabled = False
                Call Set_Cmb_Glst(l_i)
            Next

            ReDim GridofGenk(15)                        '計算結果グリッド設定
            GridofGenk(0) = GridofRslt100              '計算結果グリッド1
            GridofGenk(1) = GridofRslt101              '計算結果グリッド2
            GridofGenk(2) = GridofRslt102              '計算結果グリッド3
            GridofGenk(3) = GridofRslt103              '計算結果グリッド4
            GridofGenk(4) = GridofRslt104              '計算結果グリッド5
            GridofGenk(5) = GridofRslt105              '計算結果グリッド6
            GridofGenk(6) = GridofRslt106              '計算結果グリッド7
            GridofGenk(7) = GridofRslt107              '計算結果グリッド8
            GridofGenk(8) = GridofRslt108              '計算結果グリッド9
            GridofGenk(9) = GridofRslt109              '計算結果グリッド10
            GridofGenk(10) = GridofRslt110               '計算結果グリッド11
            GridofGenk(11) = GridofRslt111               '計算結果グリッド12
            GridofGenk(12) = GridofRslt112               '計算結果グリッド13
            GridofGenk(13) = GridofRslt113               '計算結果グリッド14
            GridofGenk(14) = GridofRslt114               '計算結果グリッド15
            GridofGenk(15) = GridofRslt115               '計算結果グリッド16

            ReDim Bt_gm1(23)      'ケース設定
            Bt_gm1(0) = Bt_gm100
            Bt_gm1(1) = Bt_gm101
            Bt_gm1(2) = Bt_gm102
            Bt_gm1(3) = Bt_gm103
            Bt_gm1(4) = Bt_gm104
            Bt_gm1(5) = Bt_gm105
            Bt_gm1(6) = Bt_gm106
            Bt_gm1(7) = Bt_gm107
            Bt_gm1(8) = Bt_gm108
            Bt_gm1(9) = Bt_gm109
            Bt_gm1(10) = Bt_gm110
            Bt_gm1(11) = Bt_gm111
            Bt_gm1(12) = Bt_gm112
            Bt_gm1(13) = Bt_gm113
            Bt_gm1(14) = Bt_gm114
            Bt_gm1(15) = Bt_gm115
            Bt_gm1(16) = Bt_gm116
            Bt_gm1(17) = Bt_gm117
            Bt_gm1(18) = Bt_gm118
            Bt_gm1(19) = Bt_gm119
            Bt_gm1(20) = Bt_gm120
            Bt_gm1(21) = Bt_gm121
            Bt_gm1(22) = Bt_gm122
            Bt_gm1(23) = Bt_gm123

            ReDim Bt_gm2(7)      'ケース設定
            Bt_gm2(0) = Bt_gm200
            Bt_gm2(1) = Bt_gm201
            Bt_gm2(2) = Bt_gm202
            Bt_gm2(3) = Bt_gm203
            Bt_gm2(4) = Bt_gm204
            Bt_gm2(5) = Bt_gm205
            Bt_gm2(6) = Bt_gm206
            Bt_gm2(7) = Bt_gm207

            ' Each loop's upper bound must stay within the ReDim bound above it: grids 0 to 15,
            ' Cmb_Genk 0 to 5 and Cmb_GnkP 0 to 3. Adding a control means raising both the ReDim
            ' bound and the matching loop bound.
            For l_i = 0 To 15       '計算結果グリッド属性設定
                Call Set_Grid_Genk_SY(GridofGenk(l_i), l_i)
            Next

            For l_i = 0 To 5
                Call Set_Cmb_Genk_SY(l_i)
            Next
            For l_i = 0 To 3
                Call Set_Cmb_GnkP_SY(l_i)
            Next

        End If
    End Sub

    ''' <summary>
    ''' When the form closes and Dlg_RT_Flg is nonzero, the frmRTList window shown in frmRslt_Load
    ''' is closed along with it.
    ''' </summary>
    Private Sub frmRslt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Dlg_RT_Flg <> 0 Then     '一覧表表示中

            frmRTList.Close()
        End If
    End Sub
    ''' <summary>
    ''' Set_Control is called first because the lines after it index ToolBt, which it creates.
    ''' </summary>
    Private Sub frmRslt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Set_Control()

        Me.Left = frmMain.Left    'メインフォーム左上に配置
        Me.Top = frmMain.Top      'メインフォーム左上に配置

        ' Only the toolbar buttons for the current layout stay visible and enabled: ToolBt(0) when
        ' VB_Ps is 0, and ToolBt(1) to ToolBt(3) otherwise.
        If VB_Ps = 0 Then
            ToolBt(0).Visible = True
            ToolBt(0).Enabled = True
            ToolBt(1).Visible = False
            ToolBt(1).Enabled = False
            ToolBt(2).Visible = False
            ToolBt(2).Enabled = False
            ToolBt(3).Visible = False
            ToolBt(3).Enabled = False
            ' The button was left unchecked by Set_Control, so this raises
            ' Tool_Bt1_CheckedChanged. That handler then calls Set_Tool_Bt_Click(0), as if the
            ' user had clicked the button.
            ToolBt(0).Checked = True
        Else
            ToolBt(0).Visible = False
            ToolBt(0).Enabled = False
            ToolBt(1).Visible = True
            ToolBt(1).Enabled = True
            ToolBt(2).Visible = True
            ToolBt(2).Enabled = True
            ToolBt(3).Visible = True
            ToolBt(3).Enabled = True
            ' In the larger layout this likewise sends index 1 to Set_Tool_Bt_Click.
            ToolBt(1).Checked = True
        End If

        frmRTList.Show()                                        '計算書一覧表表示
    End Sub
    ''' <summary>
    ''' One handler serves all four toolbar buttons. It fires on both checking and unchecking, and
    ''' Set_Tool_Bt_Click gets the index either way.
    ''' </summary>
    Private Sub Tool_Bt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Bt1.CheckedChanged, Tool_Bt2.CheckedChanged, Tool_Bt3.CheckedChanged, Tool_Bt4.CheckedChanged
        Dim l_i As Integer

        ' The index comes from the control name. For "Tool_Bt3", Mid from character 8 gives "3",
        ' Val gives 3, and subtracting 1 gives 2, the slot of Tool_Bt3 in ToolBt and Tab_gm.
        ' Renaming a button so its digit moves from character 8 breaks this mapping.
        l_i = Val(Mid(sender.name, 8)) - 1              'タブコントロール位置
        Call Set_Tool_Bt_Click(l_i)

    End Sub

#End Region

End Class
End Namespace
