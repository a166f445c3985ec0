' Shared reading code of the stand-ins for the maker's separate programs (PCCreateData, PCEffect,
' PCExamine, PCFileCreate, PCPrint_pcj). Linked into each of those projects; it is not part of
' App.exe. It reads the files the program writes before it starts them: the project file
' PCJ_WIN.CAL (layout of SaveFileAs, src/JBK_PC/FILE_IO.4.vb) and CAL_DATA / CAL_FILE (layout of
' Save_CAL_DATA / Save_CAL_FILE, src/JBK_PC/FILE_IO.8.vb). All files are bare names in the current
' folder, which the program has set to PCJ_PATH.
Namespace JBK_PC
Module PCJ_File

    Public SJIS As Text.Encoding = Text.Encoding.GetEncoding("Shift-JIS")

    '----- CAL_DATA / CAL_FILE（6行：タイトル、フォルダ、方向、検討位置、種類、n） -----
    Public VB_Hk As Integer     '検討方向 0:法線直角方向 1:法線平行方向
    Public VB_Po As Integer     '検討位置（HoT / HoH）
    Public VB_Ps As Integer     '0:受梁（受梁の方向） 1:主桁（ホロー桁）
    Public VB_N As Integer      'CAL_FILE の6行目（0:計算・結果画面の後、1:開く・結果表示）

    ''' <summary>
    ''' 杭1本分の寸法と土層（杭寸法・土質条件）
    ''' </summary>
    Public Class KuiDat
        Public length As Double
        Public Kuikei As Double
        Public Atsusa(1) As Double
        Public DosoNp As Integer
        Public Hyoko() As Double
        Public C0() As Double
        Public N0() As Double
        Public KH() As Double
        Public E0() As Double
    End Class

    ''' <summary>
    ''' 鉄筋（受梁 Bm(0)、横桁 Bm(1)）
    ''' </summary>
    Public Class BmDat
        Public TKDan(1) As Integer
        Public TKDN(1, 9) As Integer
        Public ykTK(1) As Double
        Public ykBh(1) As Double
        Public jkBh(1) As Double
    End Class

    '----- プロジェクトファイル（必要な項目だけ） -----
    Public SYS_VER As String
    Public G_Name As String
    Public S_Hoko As Integer
    Public Fck_u, Fck_s, Ddmax, Eck, Ess, Fyk, Fuk As Double
    Public GanmaM(1, 2) As Double
    Public GanmaF(9, 3) As Double
    Public GanmaI(5) As Double
    Public GanmaB(2, 3) As Double
    Public B_Length, B_Width, Jobu_Up, Jobu_Dw As Double
    Public KuiCount(1) As Integer
    Public T_Pos() As Double
    Public Y_Pos() As Double
    Public UkehariPos As Integer
    Public HoH, HoT As Integer
    Public Denki_Ritsu, Taiyo_Nensu, Denki_Nensu As Double
    Public FskNp() As Integer           '腐食（法線直角方向の列ごと）
    Public FskDVal(,) As Double
    Public FskBosk(,) As Integer
    Public Kui(,) As KuiDat             '(法線平行 1..KuiCount(0), 法線直角 1..KuiCount(1))
    Public Uke_a(6) As Double
    Public U_Gnma As Double
    Public Bm(1) As BmDat
    Public HTK_TKei(3) As Integer
    Public HTK_Pich(3) As Double
    Public HTK_Angl(3) As Double
    Public HTK_Cple(3) As Integer
    Public Horo_Aa(1), Horo_yu(1), Horo_yl(1), Horo_ep(1), Horo_Ii(1), Horo_wu(1), Horo_wl(1), Horo_wp(1) As Double
    Public H_Gnma, HDanse, YDanse As Double
    Public HoroCnt As Integer
    Public dw_yk(1) As Double
    Public bw_yk As Double
    Public HNum As Integer
    Public Horo_SL() As Double
    Public Horo_KS() As Double
    Public K_Gnma As Double
    Public Yko_B0(1), Yko_H0(1) As Double
    Public T_Kei(1), K_Kei(1) As Integer
    Public HHons(1), InKyd(1), R_Crp(1) As Double
    Public Alph_p, Beta_p As Double
    Public sw_jKptn As Integer
    Public Jo_Kju(1) As Double
    Public TKNum As Integer
    Public TK_Name() As String
    Public sw_CAL_TKK, sw_min_TKK, sw_EDIT_HR As Integer
    Public sw_Wlim As Integer
    Public Wlim(1, 1) As Double
    Public EpF(1) As Double
    Public TKsg, Ks_PC, Ks_NC, Ks_MC As Double

    Private Lines() As String
    Private LP As Integer

    '----- 1行ずつ読む -----
    Private Function NextLine() As String
        If LP < Lines.Length Then
            NextLine = Lines(LP)
        Else
            NextLine = ""
        End If
        LP = LP + 1
    End Function

    ''' <summary>
    ''' 11桁の欄 k（0から）の数値。ValToStr で書かれた欄を Mid と Val で読む。
    ''' </summary>
    Public Function Fld(ByVal s As String, ByVal k As Integer) As Double
        Fld = Val(Mid(s, 1 + 11 * k, 11))
    End Function

    Private Function NextVal() As Double
        NextVal = Fld(NextLine(), 0)
    End Function

    ''' <summary>
    ''' 今の位置から見出し行（"$..." だけの行）を探し、その次の行へ進む。無ければ False。
    ''' </summary>
    Private Function SeekHead(ByVal Head As String) As Boolean
        Dim i As Integer
        For i = LP To Lines.Length - 1
            If Trim(Lines(i)) = Head Then
                LP = i + 1
                Return True
            End If
        Next i
        Return False
    End Function

    Private Sub Skip(ByVal n As Integer)
        LP = LP + n
    End Sub

    ''' <summary>
    ''' CAL_DATA または CAL_FILE を読む。読めなければ 1。
    ''' </summary>
    Public Function Read_CAL(ByVal FileName As String) As Integer
        Dim s() As String
        Try
            s = IO.File.ReadAllLines(FileName, SJIS)
            If s.Length < 5 Then Return 1
            VB_Hk = Val(s(2))
            VB_Po = Val(s(3))
            VB_Ps = Val(s(4))
            If s.Length > 5 Then VB_N = Val(s(5)) Else VB_N = 0
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' プロジェクトファイル（PCJ_WIN.CAL など）を読む。読めなければ 1。
    ''' </summary>
    Public Function Read_PCJ(ByVal FileName As String) As Integer
        Dim s As String
        Dim i, j, k, us, np As Integer

        Try
            Lines = IO.File.ReadAllLines(FileName, SJIS)
        Catch ex As Exception
            Return 1
        End Try
        If Lines.Length < 30 Then Return 1
        LP = 0

        SYS_VER = Trim(NextLine())
        G_Name = NextLine()
        Skip(1)                                 '桟橋の種類
        S_Hoko = NextVal()
        s = NextLine()
        Fck_u = Fld(s, 0) : Fck_s = Fld(s, 1) : Ddmax = Fld(s, 2)
        Eck = NextVal()
        Ess = NextVal()
        Fyk = NextVal()
        Fuk = NextVal()
        For i = 0 To 1
            s = NextLine()
            For j = 0 To 2 : GanmaM(i, j) = Fld(s, j) : Next j
        Next i
        For i = 0 To 9
            s = NextLine()
            For j = 0 To 3 : GanmaF(i, j) = Fld(s, j) : Next j
        Next i
        For i = 0 To 1
            s = NextLine()
            For j = 0 To 2 : GanmaI(i * 3 + j) = Fld(s, j) : Next j
        Next i
        For i = 0 To 2
            s = NextLine()
            For j = 0 To 3 : GanmaB(i, j) = Fld(s, j) : Next j
        Next i

        '----- 桟橋諸元 -----
        SeekHead("$桟橋諸元")
        B_Length = NextVal()
        B_Width = NextVal()
        Jobu_Up = NextVal()
        Jobu_Dw = NextVal()
        Skip(8)                                 '渡版～法勾配終点位置
        KuiCount(0) = NextVal()
        KuiCount(1) = NextVal()
        If KuiCount(0) < 0 Or KuiCount(0) > 99 Or KuiCount(1) < 0 Or KuiCount(1) > 99 Then Return 1
        ReDim T_Pos(KuiCount(0) + 1)
        ReDim Y_Pos(KuiCount(1) + 1)
        SeekHead("$法線平行方向の杭間隔")
        For i = 1 To KuiCount(0) + 1 : T_Pos(i) = NextVal() : Next i
        SeekHead("$法線直角方向の杭間隔")
        For i = 1 To KuiCount(1) + 1 : Y_Pos(i) = NextVal() : Next i
        UkehariPos = NextVal()
        Skip(1)                                 '桁丸めの方法
        HoH = NextVal()
        Skip(1)
        HoT = NextVal()
        Skip(1)
        Denki_Ritsu = NextVal()
        Taiyo_Nensu = NextVal()
        Denki_Nensu = NextVal()

        '----- 腐食（法線直角方向の列ごと） -----
        ReDim FskNp(KuiCount(1))
        ReDim FskDVal(KuiCount(1), 9)
        ReDim FskBosk(KuiCount(1), 9)
        SeekHead("$腐食")
        For us = 1 To KuiCount(1)
            Skip(1)
            np = NextVal()
            For i = 1 To np
                s = NextLine()
                If i <= 9 Then
                    FskDVal(us, i) = Fld(s, 1)
                    FskBosk(us, i) = Fld(s, 2)
                End If
            Next i
            FskNp(us) = Math.Min(Math.Max(np, 0), 9)
        Next us

        '----- 杭寸法 -----
        ReDim Kui(KuiCount(0), KuiCount(1))
        SeekHead("$杭寸法")
        Skip(3)
        For i = 1 To KuiCount(0)
            For us = 1 To KuiCount(1)
                Kui(i, us) = New KuiDat
                Skip(3)                         '杭の名称、杭種類×2
                Kui(i, us).length = NextVal()
                Skip(1)                         '傾斜角
                Kui(i, us).Kuikei = NextVal()
                Kui(i, us).Atsusa(0) = NextVal()
                Kui(i, us).Atsusa(1) = NextVal()
                Skip(1)                         '断面変化位置
                If NextVal() > 0 Then Skip(3) 'カタログ値：見出しと2行
            Next us
        Next i

        '----- 受梁 -----
        SeekHead("$受梁")
        For i = 0 To 6 : Uke_a(i) = NextVal() : Next i
        np = NextVal()
        Skip(np)
        U_Gnma = NextVal()
        Bm(0) = Read_Bm()
        For i = 0 To 1 : Read_HTK(i) : Next i

        '----- ホロー桁 -----
        SeekHead("$ホロー桁")
        Skip(2)                                 '使用断面形状、断面寸法
        s = NextLine() : Horo_Aa(0) = Fld(s, 0) : Horo_yu(0) = Fld(s, 1) : Horo_yl(0) = Fld(s, 2) : Horo_ep(0) = Fld(s, 3) : Horo_Ii(0) = Fld(s, 4) : Horo_wu(0) = Fld(s, 5) : Horo_wl(0) = Fld(s, 6) : Horo_wp(0) = Fld(s, 7)
        s = NextLine() : Horo_Aa(1) = Fld(s, 0) : Horo_yu(1) = Fld(s, 1) : Horo_yl(1) = Fld(s, 2) : Horo_ep(1) = Fld(s, 3) : Horo_Ii(1) = Fld(s, 4) : Horo_wu(1) = Fld(s, 5) : Horo_wl(1) = Fld(s, 6) : Horo_wp(1) = Fld(s, 7)
        H_Gnma = NextVal()
        s = NextLine() : HDanse = Fld(s, 0) : YDanse = Fld(s, 1)
        s = NextLine() : HoroCnt = Fld(s, 0) : dw_yk(0) = Fld(s, 1) : dw_yk(1) = Fld(s, 2) : bw_yk = Fld(s, 3)
        Skip(1)
        HNum = Math.Min(Math.Max(CInt(NextVal()), 0), 99)
        ReDim Horo_SL(HNum)
        ReDim Horo_KS(HNum)
        For us = 1 To HNum
            Skip(2)
            Horo_SL(us) = NextVal()
            Horo_KS(us) = NextVal()
            Skip(6)
        Next us
        K_Gnma = NextVal()
        Skip(1)
        Bm(1) = Read_Bm()
        For i = 2 To 3 : Read_HTK(i) : Next i

        '----- 横桁 -----
        SeekHead("$横桁")
        For us = 0 To 1
            Skip(1)
            Yko_B0(us) = NextVal()
            Skip(1)
            Yko_H0(us) = NextVal()
            Skip(3)
        Next us

        '----- プレストレス -----
        SeekHead("$プレストレス")
        For us = 0 To 1
            Skip(1)
            s = NextLine() : T_Kei(us) = Fld(s, 0) : K_Kei(us) = Fld(s, 1)
            HHons(us) = NextVal()
            Skip(1)
            InKyd(us) = NextVal()
            Skip(5)
            R_Crp(us) = NextVal()
            Skip(1)
        Next us
        Skip(10)
        s = NextLine() : Alph_p = Fld(s, 0) : Beta_p = Fld(s, 1)

        '----- その他設定 -----
        SeekHead("$その他設定")
        Skip(2)
        sw_jKptn = NextVal()

        '----- 土質条件 -----
        SeekHead("$土質条件")
        For i = 1 To KuiCount(0)
            For us = 1 To KuiCount(1)
                Skip(1)
                np = Math.Min(Math.Max(CInt(NextVal()), 0), 99)
                With Kui(i, us)
                    .DosoNp = np
                    ReDim .Hyoko(np), .C0(np), .N0(np), .KH(np), .E0(np)
                    For k = 1 To np
                        .Hyoko(k) = NextVal()
                        .C0(k) = NextVal()
                        Skip(3)
                        .N0(k) = NextVal()
                        .KH(k) = Val(Mid(NextLine(), 1, 21))
                        .E0(k) = Val(Mid(NextLine(), 1, 21))
                    Next k
                End With
            Next us
        Next i

        '----- 影響線（上載荷重） -----
        SeekHead("$影響線")
        s = NextLine() : Jo_Kju(0) = Fld(s, 0) : Jo_Kju(1) = Fld(s, 1)

        '----- 移動荷重（名称だけ） -----
        SeekHead("$移動荷重")
        TKNum = Math.Min(Math.Max(CInt(NextVal()), 0), 99)
        ReDim TK_Name(TKNum)
        For k = 1 To TKNum
            TK_Name(k) = NextLine()
            Skip(3)
            For j = 0 To 3                      '後輪2組、前輪2組：荷重数と行
                Skip(NextVal())
            Next j
        Next k

        '----- 荷重の組み合わせの後の設定（組み合わせは28行） -----
        SeekHead("$荷重の組み合わせ")
        Skip(28)
        Skip(2)                                 '係数α
        s = NextLine() : sw_CAL_TKK = Fld(s, 0) : sw_min_TKK = Fld(s, 1) : sw_EDIT_HR = Fld(s, 2)
        sw_Wlim = NextVal()
        s = NextLine() : Wlim(0, 0) = Fld(s, 0) : Wlim(0, 1) = Fld(s, 1) : Wlim(1, 0) = Fld(s, 2) : Wlim(1, 1) = Fld(s, 3)
        s = NextLine() : EpF(0) = Fld(s, 0) : EpF(1) = Fld(s, 1)
        s = NextLine() : TKsg = Fld(s, 0) : Ks_PC = Fld(s, 1) : Ks_NC = Fld(s, 2) : Ks_MC = Fld(s, 3)

        Return 0
    End Function

    '鉄筋の段数と本数、有効高さ、かぶり
    Private Function Read_Bm() As BmDat
        Dim b As New BmDat
        Dim s As String
        Dim us, i As Integer
        s = NextLine()
        b.TKDan(0) = Math.Min(Math.Max(CInt(Fld(s, 0)), 0), 9)
        b.TKDan(1) = Math.Min(Math.Max(CInt(Fld(s, 1)), 0), 9)
        For us = 0 To 1
            For i = 0 To b.TKDan(us) - 1
                b.TKDN(us, i) = NextVal()
            Next i
        Next us
        s = NextLine() : b.ykTK(0) = Fld(s, 0) : b.ykTK(1) = Fld(s, 1)
        s = NextLine() : b.ykBh(0) = Fld(s, 0) : b.ykBh(1) = Fld(s, 1)
        s = NextLine() : b.jkBh(0) = Fld(s, 0) : b.jkBh(1) = Fld(s, 1)
        Return b
    End Function

    'せん断補強筋
    Private Sub Read_HTK(ByVal i As Integer)
        Dim s As String = NextLine()
        HTK_TKei(i) = Fld(s, 0)
        HTK_Pich(i) = Fld(s, 1)
        HTK_Angl(i) = Fld(s, 2)
        HTK_Cple(i) = Fld(s, 3)
    End Sub

    ''' <summary>
    ''' 検討方向 Hk の支点（杭列）の座標。0:法線直角方向（Y_Pos）、1:法線平行方向（T_Pos）。
    ''' 同じ座標の杭は1つの支点にまとめ、小さい順に並べる。
    ''' </summary>
    Public Function Sup_Pos(ByVal Hk As Integer) As Double()
        Dim p As New List(Of Double)
        Dim i, n As Integer
        Dim src() As Double
        If Hk = 0 Then
            src = Y_Pos : n = KuiCount(1)
        Else
            src = T_Pos : n = KuiCount(0)
        End If
        For i = 1 To n
            If Not p.Exists(Function(x) Math.Abs(x - src(i)) < 0.0000001) Then p.Add(src(i))
        Next i
        p.Sort()
        Return p.ToArray()
    End Function

    ''' <summary>
    ''' 右詰め width 桁の Format(value, fmt)。プログラムの ValToStr と同じ書き方（小数点は "."）。
    ''' </summary>
    Public Function ValToStr(ByVal Value As Object, ByVal Fmt As String, ByVal Width As Integer) As String
        Dim s As String
        s = CDbl(Value).ToString(Fmt, Globalization.CultureInfo.InvariantCulture)
        If Len(s) > Width Then Return Left(s, Width)
        Return Space(Width - Len(s)) & s
    End Function

    ''' <summary>
    ''' csv の1欄（小数点は "."）
    ''' </summary>
    Public Function NumStr(ByVal Value As Double) As String
        NumStr = Value.ToString("0.0#####", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Shift-JIS のテキストファイルを書く
    ''' </summary>
    Public Sub Write_Lines(ByVal FileName As String, ByVal Text As IEnumerable(Of String))
        Using sw As New IO.StreamWriter(FileName, False, SJIS)
            For Each s As String In Text
                sw.WriteLine(s)
            Next
        End Using
    End Sub

End Module
End Namespace
