Namespace JBK_PC
Module SysVer

    ''' <summary>
    ''' 本システムのバージョン（アセンブリのバージョン、My Project\AssemblyInfo.vb）。
    ''' </summary>
    Private SYS_VER As Version

    ''' <summary>
    ''' バージョン番号：主 * 10000 + 副 * 100 + ビルド（3.0.0 → 30000）。SaveFileAs がプロジェクト
    ''' ファイルの1行目に書き、OpenFileAs / OpenFileAs_pr3 はこれより大きい番号（新しいバージョン）の
    ''' ファイルを開かない。Readers take the line with Val into an Integer (CHK_SYS_VER), so the
    ''' number has no decimals. It stays 0 until frmMain_Load calls Get_SystemVer and Get_SysVerNum.
    ''' </summary>
    Public SYS_VER_NUM As Integer

    ''' <summary>
    ''' バージョンの取得（実行中のアセンブリの AssemblyVersion）。
    ''' </summary>
    Public Sub Get_SystemVer()
        SYS_VER = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
    End Sub

    ''' <summary>
    ''' バージョン番号の作成。Get_SystemVer の後に呼ぶ。
    ''' </summary>
    Public Sub Get_SysVerNum()
        SYS_VER_NUM = SYS_VER.Major * 10000 + SYS_VER.Minor * 100 + SYS_VER.Build
    End Sub

End Module
End Namespace
