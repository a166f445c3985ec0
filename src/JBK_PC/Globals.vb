Namespace JBK_PC
Module Globals

    ''' <summary>
    ''' 荷重図（frmTKList）の座標範囲と縮尺。xmin..ymax は実寸 (m)、zxmin..zymax は図のピクセル、
    ''' zscl は 1 m あたりのピクセル数。The Draw_*_Scl routines set them and the drawing
    ''' routines map x to Int((x - xmin) * zscl) and y to Int((ymax - y) * zscl).
    ''' </summary>
    Public xmin, xmax, ymin, ymax, zscl As Double
    Public zxmin, zxmax, zymin, zymax As Integer

    ''' <summary>
    ''' 起動時のバージョンアップ確認（ヘルプメニューの切り替え）。終了時に frmMain_FormClosed が
    ''' PCJ_SI2\Settings\VerCheckFlag に保存し、次の起動でここから読み戻す（無ければ False）。
    ''' </summary>
    Public g_VerCheckFlag As Boolean = CBool(GetSetting("PCJ_SI2", "Settings", "VerCheckFlag", "False"))

    ''' <summary>
    ''' Web ライセンスの使用期間の問い合わせ（AECLicense.Class1.ymd）の結果：LMDate 使用期限、
    ''' TDDate ライセンス側の今日の日付、g_ModeFlag モード。
    ''' </summary>
    Public LMDate As String
    Public TDDate As String
    Public g_ModeFlag As Integer

End Module
End Namespace
