' Declares the program's shared data model and global state: value-type structures for pile, soil,
' section, prestress, load and check data, all rooted in the single Blgdata instance, plus
' module-level variables that other code reads and writes directly. Structure array fields start
' as Nothing, so Set_Sanbashi_Array must run before Blgdata's arrays are indexed, and
' Set_Horo_Array and Set_Pile_Array size the section and pile arrays the same way.
' Set_Horo_PCK_Sunpo_Data derives section dimensions from a vertex list, and Copy_HoroData and
' Set_Horo_Name duplicate and rename sections. ShellExecute opens a document with Process.Start.
' Set_Horo_Name uses the shared Moji string as scratch space and overwrites it.
Namespace JBK_PC
Module Include
    ''' <summary>
    ''' Win32 access right requested from OpenProcess so that the returned handle can be passed to
    ''' GetExitCodeProcess.
    ''' </summary>
    Public Const PROCESS_QUERY_INFORMATION = &H400

    ''' <summary>
    ''' Imported from kernel32; the exit code is written back through the ByRef argument, and the
    ''' return value reports whether the call succeeded.
    ''' </summary>
    Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Long, ByRef lpExitCode As Long) As Long

    Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Long, ByVal bInheritHandle As Long, ByVal dwProcessId As Long) As Long

    ''' <summary>
    ''' デスクトップのウィンドウハンドル。ShellExecute の hWnd に渡すだけのもので、ここでは 0 を返す。
    ''' </summary>
    Public Function GetDesktopWindow() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' 文書 lpFile を、デスクトップでその種類に関連づけられたアプリケーションで開く
    ''' （Process.Start の UseShellExecute。Unix（Mono）では文書を xdg-open に渡す）。
    ''' 戻り値は Windows の ShellExecute と同じく、成功で 32 を超える値、失敗で 31 以下
    ''' （2:ファイルが見つからない、31:関連づけられたアプリケーションがない）。
    ''' </summary>
    Public Function ShellExecute(ByVal hWnd As Integer, _
                                 ByVal lpOperation As String, _
                                 ByVal lpFile As String, _
                                 ByVal lpParameters As String, _
                                 ByVal lpDirectory As String, _
                                 ByVal nShowCmd As Integer) As Integer
        ' Appending "" turns a Nothing argument into an empty string before Combine is called.
        ' Backslashes become the platform separator, so Windows-style input also works on Unix:
        ' directory "data" and file "sub\a.txt" give "data/sub/a.txt". When lpFile is rooted,
        ' Combine returns lpFile and ignores the directory.
        Dim fPath As String = System.IO.Path.Combine(lpDirectory & "", lpFile & "").Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        Dim psi As ProcessStartInfo

        ' A directory is accepted as well as a file. Anything else returns 2 before any process is
        ' started. Both conditions are always evaluated because And does not short-circuit.
        If Not System.IO.File.Exists(fPath) And Not System.IO.Directory.Exists(fPath) Then Return 2
        Try
            ' GetFullPath resolves a relative path against the current directory, so the launched
            ' application receives an absolute path.
            psi = New ProcessStartInfo(System.IO.Path.GetFullPath(fPath), lpParameters & "")
            ' Mono 6.6 以降は UseShellExecute で文書を xdg-open に渡さない（mono/mono#17204）ため、直接起動する。
            If Environment.OSVersion.Platform = PlatformID.Unix Then psi = New ProcessStartInfo("xdg-open", """" & psi.FileName & """")
            psi.UseShellExecute = True
            ' lpOperation becomes the shell verb, for example "open"; a Nothing value becomes an
            ' empty verb.
            psi.Verb = lpOperation & ""
            Process.Start(psi)
            ' Any value above 32 signals success to callers written for the Windows API, and 33 is
            ' the smallest such value. The Process object is not kept, so the launched program's
            ' exit is not tracked here.
            Return 33
        Catch ex As Exception
            ' Every exception from building or starting the process is reported as 31, whatever
            ' its actual cause.
            Return 31
        End Try
    End Function

    ''' <summary>
    ''' Basic design input. Its array fields stay Nothing until Init sizes them.
    ''' </summary>
    Public Structure KihonData
        Public S_Syurui As Integer  '杭基礎形式
        Public S_Hoko As Integer   '杭打設方法

        Public Keta As Integer      '杭の列数

        Public B_Length As Double   '杭の長さ
        Public B_Width As Double    '杭径
        Public W_JA() As Integer '杭プレボーリング注入杭

        Public Jobu_Up As Double     '杭中埋め鉄筋コンクリート杭上部組込み長さ
        Public Jobu_Dw As Double     '杭中埋め鉄筋コンクリート杭下部組込み長さ
        Public W_Width As Double    'ウエルの外ぶち幅
        Public W_Cnd As Integer  'ウエルの支持条件

        Public sw_EKptn As Integer
        Public sw_TKptn As Integer
        Public sw_jKptn As Integer

        Public sw_GShgn As Integer
        Public sw_GRptn As Integer


        Public F_Suishin As Double 'Ｘ方向杭間隔
        Public B_Suishin As Double 'Ｙ方向杭間隔

        Public KobaiPos() As Double

        Public KuiCount() As Integer '杭列の本数

        Public T_Kui() As Double
        Public Y_Kui() As Double

        Public UkehariPos As Integer

        Public HoH As Integer
        Public HoH_Moji As String
        Public HoT As Integer
        Public HoT_Moji As String

        Public Taiyo_Nensu As Double
        Public Denki_Nensu As Double
        Public Denki_Ritsu As Double
        Public Bunbo As Double


        Public Jishin As Double

        Public Fck_u As Double
        Public Fck_s As Double
        Public Eck As Double

        Public Ess As Double

        Public Fyk As Double
        Public Fuk As Double
        Public Esk As Double

        Public GanmaF(,) As Double
        Public GanmaM(,) As Double
        Public GanmaI() As Double
        Public GanmaB(,) As Double

        Public sw_Wlim As Integer
        Public Wlim(,) As Double

        Public EpF() As Double
        Public TKsg As Double
        Public Ks_PC As Double
        Public Ks_NC As Double
        Public Ks_MC As Double

        Public sw_CAL_TKK As Integer
        Public sw_min_TKK As Integer
        Public sw_EDIT_HR As Integer

        Public Ddmax As Double

        ''' <summary>
        ''' Every ReDim here omits Preserve, so calling Init again discards earlier contents. Bounds
        ''' are upper indices: GanmaF(11, 3) gives 12 by 4 elements. Apart from Ddmax, the scalar
        ''' fields keep their values.
        ''' </summary>
        Public Sub Init()
            ReDim W_JA(1)
            ReDim KobaiPos(1)
            ReDim KuiCount(1)
            ReDim GanmaF(11, 3)
            ReDim GanmaM(1, 2)
            ReDim GanmaB(2, 3)
            ReDim GanmaI(5)

            ReDim Wlim(1, 1)
            ReDim EpF(1)

            Ddmax = 0.0
        End Sub

    End Structure

    Public ChkKuiCount() As Integer

    Structure HariData
        Public TKDan() As Integer
        Public TKDN(,) As Integer

        Public ykTK() As Double

        Public jkBh() As Double
        Public ykBh() As Double

        ''' <summary>
        ''' Creates two-element arrays, except TKDN, which is 2 by 3. Earlier values are discarded.
        ''' </summary>
        Public Sub Init()
            ReDim TKDan(1)
            ReDim TKDN(1, 2)
            ReDim ykTK(1)

            ReDim ykBh(1)
            ReDim jkBh(1)

        End Sub
    End Structure

    ''' <summary>
    ''' Fixed arrays declared by upper bound: KuHNum has two elements and kuiNum has five.
    ''' </summary>
    Public KuHNum(1) As Integer
    Public kuiNum(4) As Integer

    Structure PCKozai_Data
        Public Kei As Double
        Public Aps As Double
        Public X As Double
        Public Y As Double
    End Structure

    ''' <summary>
    ''' Section data. Every fixed-size array, PC included, is created on the first call to Init. PCK
    ''' holds the vertex list and is sized separately by Set_PCK.
    ''' </summary>
    Structure HoroData
        Public Name As String
        Public Aa() As Double   '鋼管の断面積
        Public yu() As Double   '上側水密面積
        Public yl() As Double   '下側水密面積
        Public ep() As Double   '水密面積比
        Public Ii() As Double   '断面二次モーメント
        Public wu() As Double   '上側断面係数
        Public wl() As Double   '下側断面係数
        Public wp() As Double   '見かけの断面係数
        Public PC() As Double
        Public Np As Integer    '頂点数
        Public PCK() As PCKozai_Data
        Public sw_Edt As Integer

        ''' <summary>
        ''' ReDim Preserve creates the arrays on the first call and keeps their values on later
        ''' calls. Set_Horo_Array relies on this to re-run Init over entries that already hold data.
        ''' PC gets 33 slots, indexed 0 to 32, which matches the range that Copy_HoroData copies.
        ''' </summary>
        Public Sub Init()
            ReDim Preserve Aa(1)
            ReDim Preserve yu(1)
            ReDim Preserve yl(1)
            ReDim Preserve ep(1)
            ReDim Preserve Ii(1)
            ReDim Preserve wu(1)
            ReDim Preserve wl(1)
            ReDim Preserve wp(1)
            ReDim Preserve PC(32)
        End Sub

        ''' <summary>
        ''' Gives n + 1 elements and keeps the existing vertices. Copy_HoroData passes Np, so one
        ''' slot beyond the copied vertices stays at its default values.
        ''' </summary>
        Public Sub Set_PCK(ByVal n As Integer)
            '次体幾何データ配列の設定
            ReDim Preserve PCK(n)
        End Sub

        ''' <summary>
        ''' Reads vertices 0 to Np - 1 of PCK together with the already stored PC(0), PC(4) and
        ''' PC(7), and writes PC slots 1, 2, 6, 8, 9 and 18 to 21. Np must be set and PCK must hold
        ''' at least Np entries before the call.
        ''' </summary>
        Public Sub Set_Horo_PCK_Sunpo_Data()
            'PC鋼管の最低限必要な寸法の計算
            Dim Xm, Ym, YXm, Ymax As Double
            Dim i As Integer

            Xm = 0.0 : Ym = 0.0

            ' Finds the highest Y. Xm is reset when a new highest Y is found and then takes the
            ' largest X at that Y, so it tracks the X of the top points. Because Ym starts at 0,
            ' vertices with Y <= 0 cannot be chosen here.
            For i = 0 To Np - 1
                If PCK(i).Y > Ym Then
                    Ym = PCK(i).Y
                    Xm = PCK(i).X
                ElseIf PCK(i).Y = Ym And Ym > 0.0 And PCK(i).X > Xm Then
                    Xm = PCK(i).X
                End If
            Next

            ' Worked example: top vertices at X = 30 give PC(1) = 60; with PC(0) = 100, PC(2) =
            ' (100 - 60) / 2 = 20.
            PC(1) = Xm * 2.0 '上部幅
            PC(2) = (PC(0) - PC(1)) / 2.0 '段数
            Ymax = Ym

            ' The second pass finds the lowest Y, starting from 1000, so vertices at Y of 1000 or
            ' more are never taken. Xm and YXm are updated here only when a new lower Y appears,
            ' and they are reset right after the loop, so only Ym carries forward.
            Xm = 0.0
            Ym = 1000.0
            YXm = 1000.0
            For i = 0 To Np - 1
                If PCK(i).Y < Ym Then
                    Ym = PCK(i).Y
                    If PCK(i).X > Xm Then
                        Xm = PCK(i).X
                    End If
                    If PCK(i).X < YXm And PCK(i).X <> 0.0 Then
                        YXm = PCK(i).X
                    End If
                End If
            Next
            Xm = 0.0
            YXm = 1000.0  '山形の場合は交点の算出が必要であるが
            ' The third pass looks only at the vertices lying at the lowest Y. Xm becomes their
            ' largest X and YXm their smallest non-zero X; the assignment to Ym inside the loop
            ' leaves it unchanged. If every such vertex has X = 0, YXm stays 1000.
            For i = 0 To Np - 1
                If PCK(i).Y = Ym Then
                    Ym = PCK(i).Y
                    If PCK(i).X > Xm Then
                        Xm = PCK(i).X
                    End If
                    If PCK(i).X < YXm And PCK(i).X <> 0.0 Then
                        YXm = PCK(i).X
                    End If
                End If
            Next
            ' Worked example: PC(0) = 100, Xm = 40 and PC(4) = 5 give (100 - 80) / 2 + 5 = 15.
            PC(6) = (PC(0) - Xm * 2.0) / 2.0 + PC(4)   '天端幅の計算
            ' With bottom vertices at X = 40 and X = 10, PC(8) = 30 and PC(9) = 20.
            PC(8) = Xm - YXm                           'Ｈ高
            PC(9) = YXm * 2.0

            ' The three slots split PC(7) so that PC(18) + PC(19) + PC(20) = PC(7). For example,
            ' PC(7) = 80, Ymax = 70 and Ym = 8 give 10, 62 and 8.
            PC(18) = PC(7) - Ymax  '上部水密面積
            PC(20) = Ym '下部水密面積
            PC(19) = PC(7) - PC(18) - PC(20)
            PC(21) = 0.0
        End Sub

    End Structure

    Structure GridofHoroLen
        Public SL As Double        '頂点数
        Public GL As Double
        Public KS As Double

        Public Ny As Integer
        Public p1 As Integer
        Public p2 As Integer
        Public L() As Double        '間隔長さ
        Public P() As Double        'ｗ1が０のときの係数
        Public Q() As Double        'ｗ0が１のときの係数
        Public R() As Double        'ｗ1が１のときの係数

        ''' <summary>
        ''' With sw = 0, p1 and p2 are cleared and fresh two-element arrays replace the old ones.
        ''' Any other value keeps the contents but trims or extends each array to two elements. SL,
        ''' GL, KS and Ny are never touched.
        ''' </summary>
        Public Sub Init(ByVal sw As Integer)
            If sw = 0 Then
                p1 = 0
                p2 = 0
                ReDim L(1)
                ReDim P(1)
                ReDim Q(1)
                ReDim R(1)
            Else
                ReDim Preserve L(1)
                ReDim Preserve P(1)
                ReDim Preserve Q(1)
                ReDim Preserve R(1)
            End If

        End Sub

    End Structure

    Structure UkeLenData

        Public a As Double
        Public b As Double
        Public SKj() As Double
        ''' <summary>
        ''' Same pattern as GridofHoroLen.Init: sw = 0 gives a fresh three-element SKj, and any
        ''' other value keeps its values.
        ''' </summary>
        Public Sub Init(ByVal sw As Integer)
            If sw = 0 Then
                ReDim SKj(2)
            Else
                ReDim Preserve SKj(2)
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' Neither array is sized here; Set_Sanbashi_Array gives a nine elements, and Dn is left to
    ''' other code.
    ''' </summary>
    Structure UkehariData
        Public Np As Integer
        Public Dn() As UkeLenData
        Public a() As Double
    End Structure

    Structure YokohariData
        Public B0() As Double
        Public B1() As Double

        Public H0() As Double
        Public H1() As Double
        Public H2() As Double
        Public H3() As Double
        ''' <summary>
        ''' Creates two-element arrays and discards earlier values.
        ''' </summary>
        Public Sub Init()

            ReDim B0(1)
            ReDim B1(1)

            ReDim H0(1)
            ReDim H1(1)
            ReDim H2(1)
            ReDim H3(1)

        End Sub
    End Structure

    Structure TifukuData
        Public Hantei As Integer
        Public Haba As Double
        Public HosoAtsu As Double
        Public Pattern As Integer
    End Structure

    Structure TKju_PC_Data
        Public Sykt As Double
        Public KTkn As Double
        Public Tfk1 As Double
        Public Tfk2 As Double
        Public Hoso As Double
    End Structure

    ''' <summary>
    ''' Set_Horo_Name scans Horo entries HoroNumber through HoroNumber + HoroCstmNm - 1, so these
    ''' two values mark the block of entries whose numbered names are checked.
    ''' </summary>
    Public HoroNumber As Integer
    Public HoroCstmNm As Integer


    Structure PreStressData
        Public T_Kei() As Integer
        Public K_Kei() As Integer
        Public HHons() As Integer
        Public KOryk() As Double
        Public InKyd() As Double
        Public SKOyk() As Double
        Public S_Oyk() As Double
        Public S_Kyd() As Double
        Public Hensn As Double
        Public R_Rls() As Double
        Public R_KEc() As Double
        Public R_Crp() As Double
        Public R_Eps() As Double
        Public D_Nsu As Integer
        Public P_Rls As Double
        Public P_KEc As Double
        Public T_Mss As Double
        Public PC_Mk As Double
        Public PC_IK As Double
        Public T_SET As Double
        Public Z_Crp As Double
        Public Z_Eps As Double

        ''' <summary>
        ''' Sizes all twelve arrays to two elements and discards earlier values; the scalar fields
        ''' keep theirs.
        ''' </summary>
        Public Sub Init()
            '配列数は、鋼管の段数に
            ReDim T_Kei(1)
            ReDim K_Kei(1)
            ReDim HHons(1)
            ReDim KOryk(1)
            ReDim InKyd(1)
            ReDim SKOyk(1)
            ReDim S_Oyk(1)
            ReDim S_Kyd(1)

            ReDim R_Rls(1)
            ReDim R_KEc(1)
            ReDim R_Crp(1)
            ReDim R_Eps(1)

        End Sub
    End Structure

    Structure KozaiData
        Public TDan(,) As Integer
        Public Hnsu(,,) As Integer
        Public Pich(,,) As Double

        ''' <summary>
        ''' TDan becomes 2 by 2, and Hnsu and Pich become 2 by 2 by 3, all reset.
        ''' </summary>
        Public Sub Init()
            ReDim TDan(1, 1)
            ReDim Hnsu(1, 1, 2)
            ReDim Pich(1, 1, 2)
        End Sub

    End Structure

    ''' <summary>
    ''' Horo is sized by Set_Horo_Array; Tifuku, dw_yk, Rin, Bm, HTK and TKz are sized by
    ''' Set_Sanbashi_Array.
    ''' </summary>
    Structure PCData
        Public HDanse As Double
        Public KDanse As Double
        Public YDanse As Double
        Public Horo() As HoroData
        Public Ukehari As UkehariData

        Public YkoKeta As YokohariData
        Public Tifuku() As TifukuData
        Public PStress As PreStressData
        Public HosoAtsu As Double

        Public HoroName As String
        Public HoroCnt As Integer
        Public UkeDan As Integer

        Public WM_Hba As Double

        Public C_KTKn As Integer

        Public U_Gnma As Double
        Public H_Gnma As Double
        Public K_Gnma As Double
        Public T_Gnma As Double
        Public Hoso_Gnma As Double
        Public Pos As Integer

        Public dw_yk() As Double
        Public bw_yk As Double
        Public Bm() As HariData
        Public HTK() As HokyoData
        Public TKz() As KozaiData
        Public Alph_p As Double
        Public Beta_p As Double

        Public Rin() As TKju_PC_Data

        ''' <summary>
        ''' Names Horo(n) after Horo(m) with a number one higher than any already used for the same
        ''' base name in the scanned block. When the source name ends in ")", the base is the text
        ''' before the last "(". Trace: "A(2)" gives zt = 1 and base "A"; block names "A(1)" and
        ''' "A(3)" yield Kn = 1 and Kn = 3, so Horo(n) becomes "A(4)". With no numbered match, Kk
        ''' stays 0 and the suffix is "(1)". Val turns non-numeric text into 0.
        ''' </summary>
        Public Sub Set_Horo_Name(ByVal m As Integer, ByVal n As Integer)
            Dim zt, j, Kk, zy, Kn As Integer
            Include.Moji = Horo(m).Name
            If Mid(Include.Moji, Len(Include.Moji), 1) = ")" Then
                zy = 0
                For j = Len(Include.Moji) - 1 To 1 Step -1
                    If Mid(Include.Moji, j, 1) = "(" Then
                        zt = j - 1
                        Exit For
                    Else
                        zy = zy + 1
                    End If
                Next
                Include.Moji = Mid(Include.Moji, 1, zt)
            Else
                zt = Len(Include.Moji)
            End If
            Kk = 0
            zy = zy + 1
            For j = HoroNumber To HoroNumber + HoroCstmNm - 1
                If Include.Moji = Mid(Horo(j).Name, 1, zt) Then
                    If Mid(Horo(j).Name, Len(Horo(j).Name), 1) = ")" Then
                        ' Takes the text between "(" and the closing ")" just after the
                        ' zt-character base: for "A(3)" this is Mid(name, 3, 1), which gives "3".
                        Kn = Val(Mid(Horo(j).Name, zt + 2, Len(Horo(j).Name) - 1 - (zt + 1)))
                        If Kn > Kk Then
                            Kk = Kn
                        End If
                    End If
                End If
            Next
            Horo(n).Name = Include.Moji & "(" & Kk + 1 & ")"
        End Sub

        ''' <summary>
        ''' Copies every field of Horo(m) into Horo(n). Horo(n) must already have been through Init,
        ''' because Aa to wp and PC are indexed without resizing. The name is copied unchanged, so
        ''' Set_Horo_Name can rename the copy afterwards. sw_Edt on the destination is set to 1
        ''' whatever the source holds.
        ''' </summary>
        Public Sub Copy_HoroData(ByVal m As Integer, ByVal n As Integer)
            Dim jj As Integer

            Horo(n).Name = Horo(m).Name
            Horo(n).sw_Edt = 1

            For jj = 0 To 1
                Horo(n).Aa(jj) = Horo(m).Aa(jj)
                Horo(n).yu(jj) = Horo(m).yu(jj)
                Horo(n).yl(jj) = Horo(m).yl(jj)
                Horo(n).ep(jj) = Horo(m).ep(jj)
                Horo(n).Ii(jj) = Horo(m).Ii(jj)
                Horo(n).wu(jj) = Horo(m).wu(jj)
                Horo(n).wl(jj) = Horo(m).wl(jj)
                Horo(n).wp(jj) = Horo(m).wp(jj)
            Next
            For jj = 0 To 32
                Horo(n).PC(jj) = Horo(m).PC(jj)
            Next
            Horo(n).Np = Horo(m).Np
            ' Calling through the array element acts on the stored structure itself, so the resize
            ' sticks; doing it on a local copy of Horo(n) would leave the array element unchanged.
            Horo(n).Set_PCK(Horo(m).Np)
            For jj = 0 To Horo(n).Np - 1
                Horo(n).PCK(jj).X = Horo(m).PCK(jj).X
                Horo(n).PCK(jj).Y = Horo(m).PCK(jj).Y
                Horo(n).PCK(jj).Kei = Horo(m).PCK(jj).Kei
                Horo(n).PCK(jj).Aps = Horo(m).PCK(jj).Aps
            Next

        End Sub

    End Structure

    Structure Fusyoku
        Public Np As Integer
        Public StLv() As Double
        Public LvMj() As String
        Public LvHe() As Double
        Public LvSW() As Integer


        Public DVal() As Double
        Public Bosk() As Integer

        Public FkSr() As Double
        Public X() As Double
        Public Y() As Double
        ''' <summary>
        ''' Keeps existing values and gives each array nine elements, indices 0 to 8.
        ''' </summary>
        Public Sub Init()
            ReDim Preserve StLv(8)
            ReDim Preserve LvMj(8)
            ReDim Preserve LvHe(8)
            ReDim Preserve LvSW(8)

            ReDim Preserve DVal(8)
            ReDim Preserve Bosk(8)

            ReDim Preserve FkSr(8)
            ReDim Preserve X(8)
            ReDim Preserve Y(8)

        End Sub

    End Structure

    Public PC_SW_UKj As Integer
    Public PC_SW_SPn As Integer

    Public ChkBm(1) As HariData

    Public ChkRin(1) As TKju_PC_Data

    Public CHKPHk(4) As KTDMN_Data_SSKT

    Structure KuiSun
        Public Kuisyu() As String
        Public kui() As Integer
        Public length As Double
        Public Ume_Len As Double
        Public Keisya As Double
        Public Kuikei As Double
        Public Atsusa() As Double
        Public HenkaPos As Double
        Public Teigen As Double
        Public Ktlog As Integer
        Public sw_JCl As Integer
        Public P_Jiju As Double

        ''' <summary>
        ''' Kuisyu, kui and Atsusa keep their values and get two elements each.
        ''' </summary>
        Public Sub Init()
            ReDim Preserve Kuisyu(1)
            ReDim Preserve kui(1)
            ReDim Preserve Atsusa(1)

        End Sub
    End Structure

    Public K_Moji(1) As String
    Public Atsusa_Moji(1) As String
    Public S_Moji(1) As String
    Public D_Moji(1) As String

    Structure KuiSeko
        Public NakaHoHo As Integer
        Public NakaCal As Integer
        Public p() As Double
        Public q() As Double
        Public r() As Double
        Public SekoHoHo As Integer

        ''' <summary>
        ''' p and r get three elements and q gets five; existing values are kept.
        ''' </summary>
        Public Sub Init()
            ReDim Preserve p(2)
            ReDim Preserve q(4)
            ReDim Preserve r(2)
        End Sub
    End Structure

    Structure Doshitsu

        Public Np As Integer
        Public Hyoko() As Double
        Public C0() As Double
        Public kz() As Double
        Public CKjun() As Double

        Public SijiSW() As Integer

        Public khCal() As Integer
        Public N0() As Double
        Public KH() As Double
        Public E0() As Double

        Public Syumen As Integer

        Public Gnm() As Double
        Public fai() As Double

        Public Dlt() As Double

        ''' <summary>
        ''' Each layer array gets 21 elements and keeps its values. Gnm, fai and Dlt are not sized
        ''' here.
        ''' </summary>
        Public Sub Init()
            ReDim Preserve Hyoko(20)
            ReDim Preserve C0(20)

            ReDim Preserve kz(20)
            ReDim Preserve CKjun(20)

            ReDim Preserve SijiSW(20)

            ReDim Preserve khCal(20)
            ReDim Preserve KH(20)
            ReDim Preserve N0(20)
            ReDim Preserve KH(20)
            ReDim Preserve E0(20)

        End Sub
    End Structure

    Structure TK_HariData
        Public Ns As Integer
        Public DDx() As Double
        Public Dpp() As Double

        ''' <summary>
        ''' Gives each array n + 1 elements. A fresh ReDim already holds zeros, and the loop sets
        ''' the same values explicitly.
        ''' </summary>
        Public Sub Init(ByVal n As Integer)
            Dim i As Integer
            ReDim DDx(n)
            ReDim Dpp(n)
            For i = 0 To n
                DDx(i) = 0.0
                Dpp(i) = 0.0
            Next
        End Sub

    End Structure

    Public TKN As Integer

    Structure TKData
        Public sww As Integer
        Public Sers As Integer
        Public KntJ As Integer

        Public sw_CalB As Integer
        Public sw_EKptnB As Integer
        Public sw_TKptnB As Integer

        Public Name As String
        Public TK_leng() As Double
        Public Sk_Ds_Et() As Integer
        Public Sk_Ds_Ek() As Integer
        Public TKh() As TK_HariData
        Public TKp() As TK_HariData
        ''' <summary>
        ''' Resets the arrays; each of the two TKh and TKp entries then gets 21 zeroed elements
        ''' through Init(20), called on the array element so the change is kept.
        ''' </summary>
        Public Sub Init()
            Dim k As Integer
            ReDim TK_leng(1)
            ReDim Sk_Ds_Ek(1)
            ReDim Sk_Ds_Et(1)
            ReDim TKh(1)
            ReDim TKp(1)

            For k = 0 To 1
                TKh(k).Init(20)
                TKp(k).Init(20)
            Next

        End Sub

    End Structure
    Public TKD As TKData
    Public TKC As TKData

    Public CTK As TKData
    Public CHKTK() As TKData

    Public CTKNm As Integer

    Structure KMAWS_Data
        Public Kke(,) As Integer
        Public Kss(,) As Integer
        Public Sub Init()
            ' Kke becomes 7 by 16 and Kss 4 by 16, both reset.
            ReDim Kke(6, 15)
            ReDim Kss(3, 15)
        End Sub
    End Structure

    Public chkHT As KMAWS_Data
    Public chkHH As KMAWS_Data

    Structure KMAWS_YKKT_Data
        Public Kke(,) As Integer
        Public Kss(,) As Integer
        Public Sub Init()
            ' Both tables become 3 by 3 and are reset.
            ReDim Kke(2, 2)
            ReDim Kss(2, 2)
        End Sub
    End Structure
    Public chkKYT As KMAWS_YKKT_Data

    Structure KTDMN_Data
        Public M(,) As Double
        Public S(,) As Double
    End Structure

    Structure KTDMN_Data_SS
        Public Dmn() As KTDMN_Data
    End Structure

    ''' <summary>
    ''' Nesting runs from KPHK to Dmn to the M and S tables; none of these levels is sized in this
    ''' module.
    ''' </summary>
    Structure KTDMN_Data_SSKT
        Public KPHK() As KTDMN_Data_SS
    End Structure

    Structure GairyokuData
        Public yHH As Integer
        Public yHT As Integer
        Public PYhh() As Double
        Public PYht() As Double
        Public Setgn As Double    '設計震度
        Public Kenin As Double
        Public FKaju As Double
        Public Wm As Double
        Public Hm As Double
        Public KT_Name() As String
        Public Qu As Double
        Public Jo_Kju() As Double
        Public sw_yat As Integer
        Public sw_ycl As Integer
    End Structure


    Public ChkyHH As Integer
    Public ChkyHT As Integer
    Public ChkPYhh() As Double
    Public ChkPYht() As Double
    Public ChkpHH As Integer
    Public ChkpHT As Integer
    Public ChkPJhh() As Integer
    Public ChkPJht() As Integer
    Public ChkHoroNumber As Integer
    Public ChkHoro() As HoroData
    Public TxtSW As Integer

    Structure HokyoData
        Public TKei As Integer
        Public Pich As Double
        Public Angl As Double
        Public Cple As Integer
        Public Ashk As Double
    End Structure

    Structure JobukoData
        Public PC As PCData
        Public W_Atsu As Double
        Public W_Jiju As Double

        Public WH_Atsu As Double
        Public WH_Jiju As Double

        Public W_Epron As Double

        Public Nuv As Integer

        Public Ukp() As Double
        Public pHH As Integer
        Public pHT As Integer
        Public PJhh() As Integer
        Public PJht() As Integer

    End Structure

    Structure KtlogPCkozaiData
        Public Ns As Integer
        Public Name As String
        Public Kei() As Double
        Public Aps() As Double
    End Structure

    Structure KtlogKuiSunData
        Public Ns As Integer
        Public Kuikei As Double
        Public Atsu() As Double
        Public a() As Double
        Public Im() As Double
        Public z() As Double
        Public r() As Double
    End Structure

    Structure KuiSunpo
        Public KuiTop As Integer
        Public KuiCut As Integer
        Public Jiju As Integer
        Public KuiUme As Integer
        Public KuiBne As Integer
    End Structure

    ''' <summary>
    ''' Root of the whole data set, combining basic data, the upper structure, section grids, pile
    ''' size catalogues, loads and check tables.
    ''' </summary>
    Structure Sanbashi
        Public G_Name As String
        Public Kihon As KihonData
        Public Jobuko As JobukoData
        Public Horo() As GridofHoroLen
        Public HoroNum As Integer
        Public HNum As Integer
        Public PC_Num As Integer
        Public PC_Kzi() As KtlogPCkozaiData

        Public KuiSun As KuiSunpo

        Public Model As Integer
        Public Kt_Num As Integer
        Public Kt_Kui() As KtlogKuiSunData

        Public NakaHoHo As Integer
        Public NakaCal As Integer
        Public SekoHoHo As Integer

        Public KuiBane As Integer
        Public alf() As Double
        Public Num() As Integer
        Public GPow As GairyokuData
        Public TK() As TKData
        Public TKNum As Integer
        Public KpHT As KMAWS_Data
        Public KpHH As KMAWS_Data
        Public KYT As KMAWS_YKKT_Data
        Public DHT() As KTDMN_Data_SSKT
        Public DHH() As KTDMN_Data_SSKT


    End Structure

    ''' <summary>
    ''' Only instance of Sanbashi. Members are changed in place through Blgdata. Assigning it to a
    ''' variable copies the scalar and structure fields, but the arrays stay shared references.
    ''' </summary>
    Public Blgdata As Sanbashi

    Public ChkTPos As Double
    Public ChkYPos As Double

    Public DmnNum As Integer

    Structure PileData
        Public KRow() As Pile '列データ
    End Structure

    Structure KPos_List
        ''' <summary>
        ''' A structure, so each row of KRow is stored by value and its own arrays are sized through
        ''' Set_Pile_Array.
        ''' </summary>
        Public Pos As Double
        Public Num As Integer
        Public PNr() As Integer
    End Structure

    Public KuiData2() As PileData
    Public PKuiData() As PileData '航路側の杭列
    Public HoHP() As KentoPos
    Public HoTP() As KentoPos
    Public zkHoHP() As KentoPos
    Public zkHoTP() As KentoPos
    Public Das() As KPos_List

    Structure KentoPos
        Public Num As Integer '列数
        Public Jufuku As Integer
    End Structure

    Public UKEPOS As Boolean
    Public SAVEDATA As Boolean '初期時
    Public SAVEDATA6 As Boolean
    Public CHKDATA As Boolean
    Public PreKuiNum As Integer
    Public length, BWidth, cLength, cWidth, W_Wide As Double
    Public PrevT, PrevY As Integer
    Public T_Pos() As Double
    Public Y_Pos() As Double
    Public T_Prev() As Double
    Public Y_Prev() As Double
    Public T_RealP, Y_RealP, T_PrevP, Y_PrevP As Integer
    Public B_Prev As Boolean

    Public FLG_DrawHoroLngth As Integer
    Public Scl As Single
    Public Csx As Single
    Public Csy As Single
    Public P1 As Single
    Public Q1 As Single
    Public P2 As Single
    Public Q2 As Single
    Public Pw2 As Single
    Public Qw2 As Single
    Public Scl2 As Single
    Public Moji As String
    Public Moj2 As String
    Public Longes As Integer
    Public ax As Integer
    Public ay As Integer

    Public Key As Integer
    Public BFGyo As Integer
    Public BFRet As Integer
    Public FGyo As Integer
    Public FRet As Integer
    Public F_Moji As String
    Public EscpFocus As Integer
    Public BGGyo As Integer
    Public BGRet As Integer
    Public GGyo As Integer
    Public GRet As Integer
    Public BDGyo As Integer
    Public BDRet As Integer
    Public DGyo As Integer
    Public DRet As Integer
    Public BHGyo As Integer
    Public BHRet As Integer
    Public HGyo As Integer
    Public HRet As Integer
    Public J_Moji As String
    Public H_Moji As String
    Public cNum As Integer
    Public Kuikei_Moji As String
    Public Pil_Ret As Integer
    Public CpLst() As Integer 'check field control
    Public Cmb_gmk As Integer
    Public BJGyo As Integer
    Public BJRet As Integer
    Public JGyo As Integer
    Public JRet As Integer

    Public MaxX As Single
    Public MinX As Single
    Public MaxY As Single
    Public MinY As Single

    Public P_Moji As String
    Public KePos As Integer
    Public CmbNum1 As Integer
    Public cmbNum2 As Integer
    Public CmbNum3 As Integer
    Public CmbNum4(1) As Integer

    Public CmbNum5(1) As Integer
    Public Cmb90(5) As Integer

    Public Kui_P(1) As Integer
    Public CmbNum7 As Integer
    Public Dsx(1) As Single
    Public Dsy(1) As Single

    Structure Pile
        Public Hnt As Integer
        Public X0 As Double
        Public Y0 As Double
        Public Z0 As Double
        Public Kui As KuiSun
        Public Seko As KuiSeko
        Public Fsk As Fusyoku
        Public Doso As Doshitsu
    End Structure

    Public Jufuku(1) As Integer
    Public pTkDan(1) As Integer
    Public qTkDan(1) As Integer
    Public HJ_Hoko(1) As Integer

    Public PCJ_PATH As String
    Public PCJ_FPath As String
    Public PCJ_FTitle As String
    Public PCJ_TKDT As String
    Public SelPtnB As Integer
    Public PCJ_TKTL As String
    Public PCJ_TKFD As String
    Public PCJ_PrvTL As String
    Public PCJ_PrvFD As String
    Public PCJ_KPTN As String
    Public PCEK_FLG As Integer
    Public TKGyo As Integer
    Public Dlg_TKP_Flg As Integer

    Public prvTop As Single
    Public prvLft As Single
    Public pYatTop As Single
    Public pYatLft As Single

    Public TKLsTop As Single
    Public TKLsLft As Single

    Public MD_TXT_SEL_FLG As Boolean
    Public File_Moshiki_Flg As Boolean

    ''' <summary>
    ''' Sizes the fixed arrays inside Blgdata. The calls use ReDim without Preserve and Kihon.Init,
    ''' so running this again clears their earlier contents. Section arrays and pile rows are not
    ''' handled here.
    ''' </summary>
    Public Sub Set_Sanbashi_Array()
        Dim ii As Integer
        Blgdata.Kihon.Init()

        ReDim ChkKuiCount(1)
        ReDim Blgdata.Num(1)

        ReDim Blgdata.Jobuko.PC.Tifuku(1)

        ReDim Blgdata.Jobuko.PC.dw_yk(1)
        ReDim Blgdata.Jobuko.Ukp(20)

        ReDim Blgdata.Jobuko.PC.Ukehari.a(8)
        ReDim Blgdata.Jobuko.PC.Rin(1)
        Blgdata.Jobuko.PC.YkoKeta.Init()
        Blgdata.Jobuko.PC.PStress.Init()

        ReDim Blgdata.PC_Kzi(10)

        ReDim Blgdata.Jobuko.PC.Bm(1)

        ' ReDim leaves each new HariData with Nothing arrays, so Init must run on each entry. The
        ' loop bounds must match the upper bound 1 of the ReDim above, and likewise 5 for TKz
        ' below.
        For ii = 0 To 1
            Blgdata.Jobuko.PC.Bm(ii).Init()
        Next

        ReDim Blgdata.Jobuko.PC.HTK(3)
        ReDim Blgdata.Jobuko.PC.TKz(5)

        For ii = 0 To 5
            Blgdata.Jobuko.PC.TKz(ii).Init()
        Next

        ' Creates 51 entries whose Atsu, a, Im, z and r arrays are still Nothing.
        ReDim Blgdata.Kt_Kui(50)

        ReDim Blgdata.alf(1)
        ReDim Blgdata.GPow.KT_Name(3)
        ReDim Blgdata.GPow.Jo_Kju(1)

    End Sub

    ''' <summary>
    ''' Keeps existing sections and then runs Init on all n + 1 entries. Because HoroData.Init
    ''' preserves values, old entries keep their data while new ones get their arrays: growing from
    ''' two to four entries (n = 3) leaves entries 0 and 1 intact and equips entries 2 and 3.
    ''' </summary>
    Public Sub Set_Horo_Array(ByVal n As Integer)
        Dim p As Integer

        ReDim Preserve Blgdata.Jobuko.PC.Horo(n)
        For p = 0 To n
            Blgdata.Jobuko.PC.Horo(p).Init()
        Next

    End Sub

    ''' <summary>
    ''' Pil is ByRef so the four Init calls change the caller's Pile; with ByVal, the new arrays
    ''' would land on a copy. Each Init preserves existing values, so calling this again on a filled
    ''' pile keeps its data.
    ''' </summary>
    Public Sub Set_Pile_Array(ByRef Pil As Pile)

        Pil.Fsk.Init()
        Pil.Kui.Init()
        Pil.Seko.Init()
        Pil.Doso.Init()

    End Sub


    Public Errs As Integer 'errorchk

    Public ErrIndex As Integer
    Public ErNumber As Integer
    Public ErMsgMoji As String
    Public ErMsgTitl As String
    Public Title As String
    Public Msg As String

    Public FHN As Integer
    Public SetIndex As Integer
End Module
End Namespace
