' Handles the main form's startup and draws the plan view of the abutment block, its dimension
' lines and the pile marks. Load resets the state flags and makes the program folder the current
' directory. It then checks the licence by the mode GetNetMode sets, reads the data files, deletes
' leftover print files, builds the controls and opens a new project. DrawBlock computes the scale
' Scl and the corner fields P1, Q1, P2, Q2, Pw2 and Qw2, which DrawBlockSunpo, DrawKuiPos and
' DrawKuiPos2 all reuse, so it must run first. DrawKuiPosAll marks every pile and keeps a copy of
' the positions in T_Prev and Y_Prev, with B_Prev set once that copy exists.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Formの起動時処理"
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the save, check and previous-drawing flags so that a new session starts as
        ' unmodified and with no pile layout stored yet.
        SAVEDATA = False
        CHKDATA = False
        B_Prev = False

        FILE_IO.FState.CAL = 0 '1:請求の取り消し可（請求後） c20011210-001
        FILE_IO.FState.Dirty = 0

        ' *** 追加 (08/10/99) ***
        FILE_IO.Dirty_state = 0

        ' *** 追加  Windows95及びNT(XP含む）に
        '                  対応した処理       （03/04/09追加）***
        'PCKはカレントDir
        Include.PCJ_PATH = IO.Directory.GetCurrentDirectory
        ' Changing the drive and the folder to the program folder makes every relative path and
        ' wildcard later in this method, such as the Dir and Kill calls, resolve against the
        ' program folder.
        VB.ChDrive(Include.PCJ_PATH)
        VB.ChDir(Include.PCJ_PATH)

        '*** 計算書PC用TKDATAパスを設定
        Include.PCJ_TKDT = Include.PCJ_PATH & "\TKDATA"

        ''バージョンの参照
        SysVer.Get_SystemVer()
        SysVer.Get_SysVerNum()

        '####PCCAL(VER4)により追加#### 20050221
        'ﾌﾟﾛｸﾞﾗﾑのｽﾀｰﾄアップで一括設定されます
        g_WebLicense = New AECLicense.Class1
        oSuperPro = New Superpro

        ' Reads the licence registration values from the current user's registry. All four are
        ' needed before the licence check below, and mode 2 sends them straight to the web login.
        g_UserName = GetRegValue("Software\DorlaNor\AECLicense", "NAME") '*** ﾕｰｻﾞｰの名前を取得
        g_UserID = GetRegValue("Software\DorlaNor\AECLicense", "UID")    '*** 登録地域(都道府県)を取得
        g_PDC = GetRegWORD("Software\DorlaNor\AECLicense", "PDC")        '*** PDCを取得
        g_UserPass = GetRegValue("Software\DorlaNor\AECLicense", "PKEY") '*** プロダクトキーを取得
        GetNetMode()

        ' g_NetMode chooses the licence check. Mode 0 runs Sp_Pro_Env, mode 1 stores funLogin's
        ' result in SP_MODE, and mode 2 stores the web login result. Any other value sets SP_MODE
        ' to -1.
        Select Case g_NetMode
            Case 0
                '''SuperProのライセンス検証
                Sp_Pro_Env()
            Case 1
                '''HASPのライセンス検証
                SP_MODE = funLogin()
            Case 2
                SP_MODE = g_WebLicense.login(ProgramNum, "WPRPC", Srial_No, g_UserID, g_UserPass, g_UserName, 1)
                ' The date query runs only after a positive login result. It passes LMDate, TDDate
                ' and g_ModeFlag to ymd.
                If SP_MODE > 0 Then
                    Dim ymdOk As Boolean = g_WebLicense.ymd(ProgramNum, "WPRPC", Srial_No, g_UserID, g_UserPass, g_UserName, LMDate, TDDate, g_ModeFlag)
                End If
            Case Else
                SP_MODE = -1
        End Select

        '------------------------------------'
        '***  製品版の使用期限有効チェック  '
        '------------------------------------'
        Expiry_Msg(Me)

        Sp_Pro_Menu_Check()

        '''サンプルﾊﾟﾀｰﾝの設定
        Set_Sanbashi_Array()

        '''変換情報データファイルの読み込み・編集
        Read_KokanKui_Data(Include.PCJ_PATH & "\Kt_s_jpn.kui")

        '''ＰＣＫ・スパンの関係式のデータ設定
        Read_PCKozai_Data(Include.PCJ_PATH & "\PCK_z_jpn.pcz")

        '''ＰＣＫ・000.hro3の関係式のデータ設定
        Read_Horo_Data_PCK(Include.PCJ_PATH & "\HoroData.hro3")

        '前回の作業の印刷用csvファイルを削除
        If Dir("*.csv") <> "" Then Kill("*.csv")
        ' CEK_FLG and CAL_FLG are deleted only if Dir finds them, so a missing file never reaches
        ' Kill. These deletes, like the csv wildcard delete, act on the current folder set above.
        If Dir("CEK_FLG") <> "" Then Kill("CEK_FLG")
        If Dir("CAL_FLG") <> "" Then Kill("CAL_FLG")

        ' Set_Control runs after the licence checks and after the data files are read, so the
        ' controls it sets up can use those results.
        Set_Control()   '*** コントロールの設定

        ' The menu check mark shows the stored flag. When the flag is set, the update handler is
        ' called directly, as if the user had chosen it from the menu.
        MenuItem_NewVer.Checked = g_VerCheckFlag
        '起動時の最新バージョンチェック（ヘルプ→最新ﾊﾞｰｼﾞｮﾝの確認と同じ）
        If g_VerCheckFlag Then MenuItem_Update_Click(MenuItem_Update, EventArgs.Empty)

        ' The recent-file list is loaded before File_Open_New, so it exists before the first
        ' project opens.
        GetRecentFile()

        File_Open_New() '*** Gid(0) = Topic=新規作成プロジェクト.JPC

        ' -1 means nothing is selected yet: no image pattern for SelPtnB, and the mouse is
        ' inactive for Mouse_sw and Mse_sw.
        SelPtnB = -1   ''まだイメージファイルは選択されていない
        Mouse_sw = -1  'ﾏｳｽ無効
        Mse_sw = -1    'ﾏｳｽ無効
        prvLft = 0     '左位置
        prvTop = 0     '上位置
        'WindowYatPick帳票ウィンドウ初期化
        pYatLft = Me.Left
        ' The pick and list windows start at the main form's own top-left position.
        pYatTop = Me.Top

        ''----------------------- WindowKTLst ''KT-LISTボックスウィンドウ初期化
        TKLsLft = Me.Left
        TKLsTop = Me.Top
        ''---------------------

        ''----------------------- WindowRT   入力ウィンドウ初期化
        RTLst_X = Me.Left
        ' The input window opens 333 pixels above the form and is clamped to 0. For example, Top =
        ' 200 gives -133, which becomes 0, so the window never starts off the top of the screen.
        RTLst_Y = Me.Top - 333
        If RTLst_Y < 0 Then RTLst_Y = 0
        ''----------------------- End WindowRT

        For i = 1 To 10
            ' Tool buttons and tool items 1 to 10 start disabled. Only index 0 is checked, as is
            ' option 0 of Op_gm70.
            ToolBt(i).Enabled = False
            ToolSt(i).Enabled = False
        Next
        ToolBt(0).Checked = True
        Op_gm70(0).Checked = True
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub
#End Region

#Region "Border最大の最小値の設定"
    ''' <summary>
    ''' Fills both boundary combo boxes with the same five options and selects index 3, the fourth
    ''' entry. Clearing first keeps a repeated call from adding the list twice.
    ''' </summary>
    Private Sub Set_WKetsugo()
        For i = 0 To 1
            Me.Cmb_gm001(i).Items.Clear()

            Me.Cmb_gm001(i).Items.Add("固定")
            Me.Cmb_gm001(i).Items.Add("ピン")
            Me.Cmb_gm001(i).Items.Add("水平ローラー")
            Me.Cmb_gm001(i).Items.Add("剛結(自由)")
            Me.Cmb_gm001(i).Items.Add("鉛直ローラー")

            Me.Cmb_gm001(i).SelectedIndex = 3
        Next

    End Sub
#End Region

#Region "橋台のＢｏｕｎｄａｒｙ描画            2001.06.20改訂"
    ''側面図を描画
    Private Sub DrawBlock(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        ''描画ＰＩＣ

        Csx = (Pic_gm.ClientRectangle.Width / 2 + 33) '最大描画範囲の中心点（X)
        ' The centre point is pushed 33 pixels right and 7 pixels down from the middle of the box.
        ' For a 400 x 300 client area this gives Csx = 233 and Csy = 157.
        Csy = (Pic_gm.ClientRectangle.Height / 2 + 7) '最大描画範囲の中心点（Y)

        '中心のブロック描画　配列は数字が大きい順に Ｘ(3) -> Ｘ(0)

        Pic_bm.Clear(Color.Black)

        ' With a zero or negative length or width, the method only clears the surface to black and
        ' skips both the dimension drawing and the repaint request.
        If (length > 0) And (BWidth > 0) Then
            If length > BWidth + W_Wide Then
                ' The larger of the length and the total width (BWidth + W_Wide) is mapped to 233
                ' pixels. For example, length = 10 and BWidth + W_Wide = 8 gives Scl = 23.3.
                Scl = 233 / length
            Else
                Scl = 233 / (BWidth + W_Wide)
            End If
            ' The corners are centred on (Csx, Csy). Continuing the example: P1 = 233 - 93.2 =
            ' 139.8, Q1 = 157 - 116.5 = 40.5, P2 = 139.8 + 6 x 23.3 = 279.6, Pw2 = 326.2 and Q2 =
            ' 273.5. DrawKuiPos offsets every pile from P1 and Q1.
            P1 = Csx - Scl * (BWidth + W_Wide) / 2
            Q1 = Csy - Scl * length / 2
            P2 = P1 + Scl * BWidth
            Q2 = Q1 + Scl * length
            Pw2 = Csx + Scl * (BWidth + W_Wide) / 2
            Qw2 = Csy + Scl * length / 2

            ' *** Bottom Slabの描画 ************************************************
            Pic_bm.DrawRectangle(Pens.White, P1, Q1, Abs(P1 - P2), Abs(Q1 - Q2))  'Bottom Slabの境界線

            'Top Slabの描画
            Pic_bm.DrawRectangle(Pens.White, P1, Q1, Abs(P1 - Pw2), Abs(Q1 - Qw2))  '天端（Top Slab)の境界線
            '****************************************************************************
            DrawBlockSunpo(Pic_bm, Pic_gm)
            ' Asks the PictureBox to repaint so that the graphics just drawn become visible.
            Pic_gm.Invalidate()
        End If

    End Sub
    ''寸法を描画
    Private Sub DrawBlockSunpo(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        ' The fonts are held as Object and used late-bound, which Option Strict Off allows. They
        ' are disposed at the end of the method.
        Dim fnt12 As Object
        Dim fnt10 As Object
        Dim Cal1 As Single

        fnt12 = New System.Drawing.Font("ＭＳ Ｐゴシック", 12)
        fnt10 = New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
        '台形の各寸法と法線方向を表示
        '方向判定
        If HJ_Hoko(0) = 0 Then
            Moji = "海←"
        Else
            Moji = "陸←"
        End If
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, 19, 3)
        If HJ_Hoko(0) = 0 Then
            Moji = "→陸"
        Else
            Moji = "→海"
        End If
        Longes = Len(Moji)
        ' The right-hand label is right-aligned by assuming about 16 pixels per character. For
        ' example, a two-character label starts at width - 37.
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, Pic_gm.ClientRectangle.Width - 5 - Longes * 16, 3)
        If HJ_Hoko(1) = 0 Then
            Moji = "左"
        Else
            Moji = "右"
        End If
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, 3, 23)
        Moji = "↑"
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, 3, 40)
        Moji = "↓"
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, 3, Pic_gm.ClientRectangle.Height - 37)
        If HJ_Hoko(1) = 0 Then
            Moji = "右"
        Else
            Moji = "左"
        End If
        Pic_bm.DrawString(Moji, fnt12, Brushes.White, 3, Pic_gm.ClientRectangle.Height - 19)

        '法線方向寸法
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 43, P1, Q1 - 7) '法線方向寸法線
        ' The width dimension is drawn as two rows above the block, at Q1 - 37 and Q1 - 51, with
        ' extension lines at P1 and Pw2. Its value is the total BWidth + W_Wide.
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 43, Pw2, Q1 - 7) '法線方向寸法線
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 48, P1, Q1 - 55) '法線方向寸法補助線
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 48, Pw2, Q1 - 55) '法線方向寸法補助線
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 37, Pw2, Q1 - 37) '法線方向寸法矢印線
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 51, Pw2, Q1 - 51) '法線方向寸法矢印線
        Moji = "法線直角方向"
        Longes = Len(Moji)
        ' Text is centred by shifting left by an estimated per-character width: 7 pixels for the
        ' heading and 3 for the number.
        Pic_bm.DrawString(Moji, fnt10, Brushes.White, (P1 + Pw2) / 2 - Longes * 7, Q1 - 51 - 13)
        Moji = Format(BWidth + W_Wide, "0.000")
        Longes = Len(Moji)
        Pic_bm.DrawString(Moji, fnt10, Brushes.Magenta, (P1 + Pw2) / 2 - Longes * 3, Q1 - 37 - 13)
        '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 37, P1 + ay, Q1 - 37 + ax) '法線方向寸法矢印
        ' The arrowheads are two short strokes offset by ay along the line and ax across it. ax
        ' and ay are shared fields that this method reads but does not set.
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 37, P1 + ay, Q1 - 37 - ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 37, Pw2 - ay, Q1 - 37 + ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 37, Pw2 - ay, Q1 - 37 - ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 51, P1 + ay, Q1 - 51 + ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 51, P1 + ay, Q1 - 51 - ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 51, Pw2 - ay, Q1 - 51 + ax) '法線方向寸法矢印
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 51, Pw2 - ay, Q1 - 51 - ax) '法線方向寸法矢印
        '橋台法線
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 51, P1 + ay, Q1 - 51 + ax)
        Pic_bm.DrawLine(Pens.White, P1, Q1 - 51, P1 + ay, Q1 - 51 - ax) '橋法線寸法
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 51, Pw2 - ay, Q1 - 51 + ax)
        Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 51, Pw2 - ay, Q1 - 51 - ax) '橋法線寸法
        '橋軸方向寸法
        Pic_bm.DrawLine(Pens.White, Pw2 + 15, Q1, Pw2 + 21, Q1) '橋軸方向補助線上
        Pic_bm.DrawLine(Pens.White, Pw2 + 15, Q2, Pw2 + 21, Q2) '橋軸方向補助線下
        ' The length dimension on the right runs from Q1 to Q2 at Pw2 + 18. Its caption is drawn
        ' one character at a time, 14 pixels apart, around Csy.
        Pic_bm.DrawLine(Pens.White, Pw2 + 18, Q1, Pw2 + 18, Q2) '橋軸方向寸法線
        Moji = "法"
        Pic_bm.DrawString(Moji, fnt10, Brushes.White, Pw2 + 18 - 15, Csy - 28)
        Moji = "線"
        Pic_bm.DrawString(Moji, fnt10, Brushes.White, Pw2 + 18 - 15, Csy - 14)
        Moji = "方"
        Pic_bm.DrawString(Moji, fnt10, Brushes.White, Pw2 + 18 - 15, Csy - 0)
        Moji = "向"
        Pic_bm.DrawString(Moji, fnt10, Brushes.White, Pw2 + 18 - 15, Csy + 14)
        '橋軸方向矢印
        Pic_bm.DrawLine(Pens.White, Pw2 + 18, Q1, Pw2 + 18 + ax, Q1 + ay) '橋軸方向矢印
        Pic_bm.DrawLine(Pens.White, Pw2 + 18, Q1, Pw2 + 18 - ax, Q1 + ay) '橋軸方向矢印
        Pic_bm.DrawLine(Pens.White, Pw2 + 18, Q2, Pw2 + 18 + ax, Q2 - ay) '橋軸方向矢印
        Pic_bm.DrawLine(Pens.White, Pw2 + 18, Q2, Pw2 + 18 - ax, Q2 - ay) '橋軸方向矢印
        '橋台長寸法
        Pic_bm.DrawLine(Pens.White, P1 - 73, Q1, P1 - 7, Q1) '橋台長補助線上
        Pic_bm.DrawLine(Pens.White, P1 - 73, Q2, P1 - 7, Q2) '橋台長補助線下
        ' A second length dimension sits 63 pixels left of the block. Its value is placed at the
        ' midpoint of Q1 and Q2.
        Pic_bm.DrawLine(Pens.White, P1 - 63, Q1, P1 - 63, Q2) '橋台長寸法線

        Moji = Format(length, "0.000")
        Longes = Len(Moji)
        Pic_bm.DrawString(Moji, fnt10, Brushes.Magenta, P1 - 63 - Longes * 4, (Q1 + Q2) / 2 - 7)
        '橋台長寸法矢印
        Pic_bm.DrawLine(Pens.White, P1 - 63, Q1, P1 - 63 + ax, Q1 + ay) '橋台長寸法矢印
        Pic_bm.DrawLine(Pens.White, P1 - 63, Q1, P1 - 63 - ax, Q1 + ay) '橋台長寸法矢印
        Pic_bm.DrawLine(Pens.White, P1 - 63, Q2, P1 - 63 + ax, Q2 - ay) '橋台長寸法矢印
        Pic_bm.DrawLine(Pens.White, P1 - 63, Q2, P1 - 63 - ax, Q2 - ay) '橋台長寸法矢印


        ' The joint slab's divider and its two partial widths (BWidth up to P2, W_Wide from P2 to
        ' Pw2) are drawn only when W_Wide is positive.
        If W_Wide > 0 Then
            '連結版と仕上寸法
            '連結版の立上り上部境界線
            Pic_bm.DrawLine(Pens.White, P2, Q1 - 30, P2, Q1 - 7) '連結版立上上部境界線
            '連結版の立上り下部境界線
            Pic_bm.DrawLine(Pens.White, P1, Q1 - 22, Pw2, Q1 - 22) '連結版立上下部境界線
            '上端寸法表示
            Moji = Format(BWidth, "0.000")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, fnt10, Brushes.Magenta, (P1 + P2) / 2 - Longes * 4, Q1 - 22 - 14)
            '下端寸法表示
            Moji = Format(W_Wide, "0.000")
            Longes = Len(Moji)
            Pic_bm.DrawString(Moji, fnt10, Brushes.Magenta, (P2 + Pw2) / 2 - Longes * 4, Q1 - 22 - 14)
            '連結版寸法1
            Pic_bm.DrawLine(Pens.White, P1, Q1 - 22, P1 + ay, Q1 - 22 + ax) '連結版寸法1
            Pic_bm.DrawLine(Pens.White, P1, Q1 - 22, P1 + ay, Q1 - 22 - ax) '連結版寸法1
            '連結版寸法矢印2
            Pic_bm.DrawLine(Pens.White, P2, Q1 - 22, P2 - ay, Q1 - 22 + ax) '連結版寸法矢印
            Pic_bm.DrawLine(Pens.White, P2, Q1 - 22, P2 - ay, Q1 - 22 - ax) '連結版寸法矢印
            '連結版寸法矢印3
            Pic_bm.DrawLine(Pens.White, P2, Q1 - 22, P2 + ay, Q1 - 22 + ax) '連結版寸法矢印
            Pic_bm.DrawLine(Pens.White, P2, Q1 - 22, P2 + ay, Q1 - 22 - ax) '連結版寸法矢印
            '連結版寸法4
            Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 22, Pw2 - ay, Q1 - 22 + ax) '連結版寸法4
            Pic_bm.DrawLine(Pens.White, Pw2, Q1 - 22, Pw2 - ay, Q1 - 22 - ax) '連結版寸法4
            '連結版連
            Moji = "連"
            Longes = Len(Moji)
            ' The one-character label is centred between P2 and Pw2 when the gap is more than one
            ' pixel. Otherwise it is placed just right of Pw2.
            If Longes < Pw2 - P2 Then
                Cal1 = (Pw2 + P2) / 2 - Longes * 14 / 2
            Else
                Cal1 = Pw2 + 1
            End If
            Pic_bm.DrawString(Moji, fnt10, Brushes.White, Cal1, Csy - 14)
            Moji = "接"
            Pic_bm.DrawString(Moji, fnt10, Brushes.White, Cal1, Csy - 0)
            Moji = "版"
            Pic_bm.DrawString(Moji, fnt10, Brushes.White, Cal1, Csy + 14)
        End If


        fnt12.Dispose()
        fnt10.Dispose()
    End Sub
    ''受働と水平力の位置を描画（x軸Pos,y軸Pos)
    Private Sub DrawKuiPos(ByVal Index As Integer, ByVal Col As Double, ByVal Row As Double, ByVal Pic_bm As System.Drawing.Graphics)
        'G_Max=2Index=0,G_Every=1Index=1,受働ならBlue,ＰＥならBlack
        Dim Central_X As Single  'Index=0:G_Max数値  Index=1:G_every数値  G_max数値ｰg_every数値（diff_Left_Right)
        Dim Central_Y As Single  'Index=0:G_Max数値  Index=1:G_every数値  G_max数値ｰg_every数値（diff_Top_Bottom)
        Dim Radius As Single     'Index=0:4（受働杭を示す大きさ)　　　　Index=1:4（PE杭を示す大きさ)
        ' Col and Row are in drawing units and are scaled by the Scl from DrawBlock, then offset
        ' from the block's top-left corner (P1, Q1).
        Central_X = Col * Scl
        Central_Y = Row * Scl
        Radius = 4

        ' Each mark is a circle of radius 4 with a cross through it. Index 0 draws it in white, 1
        ' in black and 2 in cyan; any other index draws nothing.
        Select Case Index
            '受働杭の位置Drawing
            Case 0
                Pic_bm.DrawEllipse(Pens.White, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                Pic_bm.DrawLine(Pens.White, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.White, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
            Case 1
                Pic_bm.DrawEllipse(Pens.Black, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                Pic_bm.DrawLine(Pens.Black, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.Black, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
            Case 2 'Index=2なら水平力の増分線を示す色
                Pic_bm.DrawEllipse(Pens.Cyan, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                Pic_bm.DrawLine(Pens.Cyan, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.Cyan, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
        End Select
    End Sub
    ''受働と水平力の位置を描画2（x軸Pos,y軸Pos)
    Private Sub DrawKuiPos2(ByVal Index As Integer, ByVal Col As Double, ByVal Row As Double, ByVal Pic_bm As System.Drawing.Graphics)
        'G_Max=2Index=0,G_Every=1Index=1,受働ならBlue,ＰＥならBlack
        Dim Central_X As Single
        'Index=0:G_Max数値  Index=1:G_every数値  G_max数値ｰg_every数値（diff_Left_Right)
        Dim Central_Y As Single
        'Index=0:G_Max数値     Index=1:G_every数値  G_max数値ｰg_every数値（diff_Top_Bottom)
        Dim Radius As Single
        'Index=0:4（受働杭を示す大きさ)　　　　Index=1:4（PE杭を示す大きさ)
        Central_X = Col * Scl
        Central_Y = Row * Scl
        Radius = 4

        Select Case Index
            '受働杭の位置Drawing
            Case 0
                Pic_bm.DrawEllipse(Pens.White, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                ' Adds a filled disc half the circle's diameter. DrawKuiPosAll uses this variant
                ' to highlight a position that repeats its neighbour.
                Pic_bm.FillEllipse(Brushes.White, P1 + Central_X - Radius / 2, Q1 + Central_Y - Radius / 2, Radius, Radius)
                Pic_bm.DrawLine(Pens.White, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.White, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
            Case 1

                'PE杭の位置を示す色
                Pic_bm.DrawEllipse(Pens.Black, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                Pic_bm.FillEllipse(Brushes.Black, P1 + Central_X - Radius / 2, Q1 + Central_Y - Radius / 2, Radius, Radius)
                Pic_bm.DrawLine(Pens.Black, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.Black, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
            Case 2 'Index=2なら水平力の増分線を示す色
                Pic_bm.DrawEllipse(Pens.Cyan, P1 + Central_X - Radius, Q1 + Central_Y - Radius, Radius * 2, Radius * 2)
                Pic_bm.FillEllipse(Brushes.Cyan, P1 + Central_X - Radius / 2, Q1 + Central_Y - Radius / 2, Radius, Radius)
                Pic_bm.DrawLine(Pens.Cyan, P1 + Central_X - Radius, Q1 + Central_Y, P1 + Central_X + Radius, Q1 + Central_Y)
                Pic_bm.DrawLine(Pens.Cyan, P1 + Central_X, Q1 + Central_Y - Radius, P1 + Central_X, Q1 + Central_Y + Radius)
        End Select
    End Sub
    ''水平力の位置を描画
    Private Sub DrawKuiPosAll(ByVal Pic_bm As System.Drawing.Graphics, ByVal Pic_gm As PictureBox)
        Dim yai As Integer, xai As Integer

        ' Runs only when Kui_P(0) is positive and Kui_P(1) is nonzero. Kui_P(0) is the count of
        ' T_Pos entries and Kui_P(1) the count of Y_Pos entries, each numbered from 1.
        If Kui_P(0) > 0 And Kui_P(1) Then
            If B_Prev = False Then
                For yai = 1 To Kui_P(1)
                    For xai = 1 To Kui_P(0)
                        ' Y_Pos is passed as the horizontal offset and T_Pos as the vertical one.
                        DrawKuiPos(0, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        ' A mark gets the filled highlight when its Y or T value equals the
                        ' previous entry's. The yai - 1 <> 0 test stops index 0 from counting as a
                        ' neighbour. For example, T_Pos(1) = T_Pos(2) = 1.0 highlights every mark
                        ' in column 2.
                        If (Y_Pos(yai - 1) = Y_Pos(yai) And yai - 1 <> 0) Or (T_Pos(xai - 1) = T_Pos(xai) And xai - 1 <> 0) Then
                            DrawKuiPos2(0, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        End If
                    Next xai
                Next yai
                DrawKuiSunpo(0, 0, Pic_bm, Pic_gm)

                ' Stores the counts and positions just drawn in PrevT, PrevY, T_Prev and Y_Prev.
                ' Setting B_Prev sends later calls to the other branch.
                ReDim T_Prev(Kui_P(0))
                ReDim Y_Prev(Kui_P(1))
                PrevT = Kui_P(0)
                PrevY = Kui_P(1)
                For xai = 1 To Kui_P(0)
                    T_Prev(xai) = T_Pos(xai)
                Next xai
                For yai = 1 To Kui_P(1)
                    Y_Prev(yai) = Y_Pos(yai)
                Next yai
                B_Prev = True
            Else
                For yai = 1 To Kui_P(1)
                    For xai = 1 To Kui_P(0)
                        ' Once B_Prev is set, each position is first marked in black and then
                        ' drawn again in white at the same current coordinates. The stored copies
                        ' are refreshed afterwards.
                        DrawKuiPos(1, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        If (Y_Pos(yai - 1) = Y_Pos(yai) And yai - 1 <> 0) Or (T_Pos(xai - 1) = T_Pos(xai) And xai - 1 <> 0) Then
                            DrawKuiPos2(1, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        End If
                    Next xai
                Next yai
                For yai = 1 To Kui_P(1)
                    For xai = 1 To Kui_P(0)
                        DrawKuiPos(0, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        If (Y_Pos(yai - 1) = Y_Pos(yai) And yai - 1 <> 0) Or (T_Pos(xai - 1) = T_Pos(xai) And xai - 1 <> 0) Then
                            DrawKuiPos2(0, Y_Pos(yai), T_Pos(xai), Pic_bm)
                        End If
                    Next xai
                Next yai
                DrawKuiSunpo(0, 0, Pic_bm, Pic_gm)
                ReDim T_Prev(Kui_P(0))
                ReDim Y_Prev(Kui_P(1))
                PrevT = Kui_P(0)
                PrevY = Kui_P(1)
                For xai = 1 To Kui_P(0)
                    T_Prev(xai) = T_Pos(xai)
                Next xai
                For yai = 1 To Kui_P(1)
                    Y_Prev(yai) = Y_Pos(yai)
                Next yai
            End If
            ' Option 2 of Op_gm1 chooses the direction of the DrawUkehariPos lines: one per T_Pos
            ' entry with BWidth and True, or else one per Y_Pos entry with length and False.
            If Op_gm1(2).Checked = True Then
                For xai = 1 To Kui_P(0)
                    DrawUkehariPos(BWidth, T_Pos(xai), True, Pic_bm)
                Next xai
            Else
                For yai = 1 To Kui_P(1)
                    DrawUkehariPos(Y_Pos(yai), length, False, Pic_bm)
                Next yai
            End If
        End If
        ' The repaint is requested even when there are no piles, so any earlier drawing on the
        ' surface still shows.
        Pic_gm.Invalidate()
    End Sub
#End Region

End Class
End Namespace
