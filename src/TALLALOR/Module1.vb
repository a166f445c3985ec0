' Reads and writes the small text files that set up calculation and electrode drawing, copies
' result files between folders, and compares two parameter files line by line. Most readers first
' switch drive and directory to PCJ_PATH and then open a bare file name, so they depend on that
' current directory. Values go straight into shared module fields such as FILE_IO_RT, Include,
' ek_Hk/ek_Po/ek_Ps and Dan_Draw_EK rather than being returned. Most readers catch any exception
' and return 1. ek_Ps, loaded by Read_CEK_Flg, picks the order that Read_EL_Data builds into
' CmbNz, so the flag file has to be read first for that choice to take effect.
Option Strict Off
Option Explicit On
Namespace JBK_PC
Partial Module FILE_IO
    Public Structure FormState
        Public CAL As Integer
        Public Dirty As Integer
    End Structure

    ''' <summary>
    ''' Returns 0 after storing the first line's numeric value in FILE_IO_RT.PCRT_FLG, or 1 if the
    ''' file cannot be opened or has no line; Val turns text that does not start with a number into
    ''' 0.
    ''' </summary>
    Public Function Read_CAL_FLG() As Object
        ' [機能]	上流側(0),下流側(1)を読み込む
        Dim s1 As String
        Dim n_Cal As Object
        Dim f_Open As Boolean
        n_Cal = 0
        '' CAL_FLGから流し方向情報を読み込む
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            ' File number 1 is fixed here and in the other flag readers; f_Open lets the Catch
            ' close only a file that actually opened.
            FileOpen(1, "CAL_FLG", OpenMode.Input)
            f_Open = True
            s1 = LineInput(1) : FILE_IO_RT.PCRT_FLG = Val(s1)
            FileClose(1)
        Catch ex As Exception
            If f_Open Then FileClose(1)
            n_Cal = 1
        End Try
        Read_CAL_FLG = n_Cal
    End Function
    ''' <summary>
    ''' Overwrites Pnt_FLG in PCJ_PATH with a single Shift-JIS line holding n formatted by ValToStr;
    ''' returns 0, or 1 if the file cannot be created or written.
    ''' </summary>
    Public Function Save_Pnt_FLG(ByVal n As Object) As Object
        Dim n_Save As Object
        n_Save = 0
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            Using instr As New System.IO.StreamWriter("Pnt_FLG", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                instr.WriteLine(ValToStr(n, "0", 11))
            End Using
        Catch ex As Exception
            n_Save = 1
        End Try
        Save_Pnt_FLG = n_Save
    End Function
    Public Function Read_CAL_DATA() As Object
        ' -------------------------------------------------------------------------
        ' [機能]	： CAL_DATAのデータを読込む
        ' [戻値]	： 0      ;読込み成功
        '           1       ;読込み失敗
        ' -------------------------------------------------------------------------
        Dim i_err As Object
        Dim s1 As String
        Dim f_Open As Boolean
        i_err = 0
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            FileOpen(1, "CAL_DATA", OpenMode.Input)
            f_Open = True
            ' Lines are read in a fixed order: two text values, then three numbers. A file with
            ' fewer than five lines makes LineInput fail and the function returns 1, but the
            ' fields read before that point keep their new values.
            s1 = LineInput(1) : FILE_IO_RT.PCJ_VBTL = s1
            s1 = LineInput(1) : FILE_IO_RT.PCJ_VBFD = s1
            s1 = LineInput(1) : FILE_IO_RT.VB_Hk = Val(s1)
            s1 = LineInput(1) : FILE_IO_RT.VB_Po = Val(s1)
            s1 = LineInput(1) : FILE_IO_RT.VB_Ps = Val(s1)
            FileClose(1)
        Catch ex As Exception
            If f_Open Then FileClose(1)
            i_err = 1
        End Try
        Read_CAL_DATA = i_err
    End Function
    ''' <summary>
    ''' Returns 0 whatever the data holds; no check is made.
    ''' </summary>
    Public Function Chk_Cal_DATA() As Integer
        ' 機能無し 2002/9
        Chk_Cal_DATA = 0
    End Function
    ''' <summary>
    ''' Copies each of the Uke and Syk files that exists for rFileName in rFldrName to wFileName in
    ''' wFldrName. The early exit compares the strings exactly, so only an identical name and folder
    ''' pair is skipped. An error during a copy is not caught here and reaches the caller.
    ''' </summary>
    Public Sub Chk_And_Save_Rslt_File(ByVal rFileName As String, ByVal rFldrName As String, ByVal wFileName As String, ByVal wFldrName As String)
        ' -------------------------------------------------------------------------
        ' [機能]	： "Uke","Syk"データを他のパスにコピーする。
        ' [備考]	： 2000/05/15
        '           2005 01/25 Sub
        ' -------------------------------------------------------------------------
        '' 同一パスにデータコピーはしない　2000/06/21

        If (rFileName = wFileName) And (rFldrName = wFldrName) Then Exit Sub

        ' A 0 means the source file opened, so a missing Uke file does not stop the Syk copy.
        If Chk_ReadData_Exist(rFileName, rFldrName, "Uke") = 0 Then
            Read_And_Save_RsltFile(rFileName, rFldrName, wFileName, wFldrName, "Uke")
        End If
        If Chk_ReadData_Exist(rFileName, rFldrName, "Syk") = 0 Then
            Read_And_Save_RsltFile(rFileName, rFldrName, wFileName, wFldrName, "Syk")
        End If
    End Sub
    ''' <summary>
    ''' Builds the path by plain concatenation, so FldrName must end with a separator: "dat\" with
    ''' "A1" and "Uke" gives "dat\A1.Uke". Returns 0 once the file opens and one line is read; an
    ''' empty file still returns 0 because ReadLine returns Nothing rather than failing.
    ''' </summary>
    Public Function Chk_ReadData_Exist(ByVal FileName As String, ByVal FldrName As String, ByVal KCS As String) As Integer
        ' [戻り値]	0:データあり,1:データなし
        ' [備考]	2004 Feb.27 パス対応
        Dim dl As Integer
        Dim Rstr, file As String
        file = FldrName & FileName & "." & KCS
        Try
            Using instr As New System.IO.StreamReader(file, System.Text.Encoding.GetEncoding("Shift-JIS"))
                Rstr = instr.ReadLine()
                instr.Close()
                dl = 0 '' file open  ときに初めてエラーがでる 1999/07/02
            End Using
        Catch ex As Exception
            dl = 1
        End Try
        Chk_ReadData_Exist = dl
    End Function
    ''' <summary>
    ''' Copies the source text line by line into the target, which OpenMode.Output creates or
    ''' truncates. Each line is written back with PrintLine, so every copied line ends with a line
    ''' break. Returns 0 whenever it returns normally and has no failure code.
    ''' </summary>
    Public Function Read_And_Save_RsltFile(ByVal rFileName As String, ByVal rFldrName As String, ByVal wFileNmae As String, ByVal wFldrName As String, ByVal KCS As String) As Object
        ' -------------------------------------------------------------------------
        ' [機能]	： KCSで指定したデータを、他のパスにコピーする。
        ' -------------------------------------------------------------------------
        ' [引数]	： KCS- "Uke"指定子
        ' [備考]	2000./06/08
        '           2005/01/25 
        ' -------------------------------------------------------------------------
        Dim rPath, sf, wPath As String

        Dim wi As Integer

        Dim ri As Integer
        Dim rOpen, wOpen As Boolean

        Dim i_err As Object
        ' Folder and file names are joined without a separator, as in Chk_ReadData_Exist, so both
        ' folder names must end with one.
        rPath = rFldrName & rFileName & "." & KCS
        wPath = wFldrName & wFileNmae & "." & KCS
        ri = 10
        wi = 20
        ' Open and read errors still reach the caller, after any file opened here is closed.
        ' File numbers 10 and 20 must not already be in use.
        Try
            FileOpen(ri, rPath, OpenMode.Input)
            rOpen = True
            FileOpen(wi, wPath, OpenMode.Output)
            wOpen = True
            '  読込み
            While Not EOF(ri)
                sf = LineInput(ri)
                PrintLine(wi, sf)
            End While
        Finally
            If rOpen Then FileClose(ri)
            If wOpen Then FileClose(wi)
        End Try
        i_err = 0
        Read_And_Save_RsltFile = i_err
    End Function
    ''' <summary>
    ''' Reads the first 11 characters of each of the first two lines of PC_SW as numbers into
    ''' Include.PC_SW_UKj and Include.PC_SW_SPn. On success the return value is never assigned, so
    ''' the function returns the Integer default 0; any exception returns 1.
    ''' </summary>
    Public Function Read_PC_SW() As Integer
        '  Read_PC_SW()   PC_SWより製品モードを読込む。(#4) Mar,20.01
        ' [備考]	int PC_Sw_UKj : PC_Sw=0のとき、中継(00) = Dn_Ck = 00
        '                       : PC_SW=1のとき、中継(01) = Dn_Ck = 00
        '           int PC_Sw_SPn : PC_Sw=0のとき、専用（70) = DN_Ck = 70
        '                       : PC_SW=1のとき、専用（00) = DN_Ck = 00
        Dim cCnt As Integer
        Dim [cStr] As String
        '' PC_SwのPC_Sw_UKj,PC_SW_SPnを読み込む  2000/07/03
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            Using instr As New System.IO.StreamReader("PC_SW", System.Text.Encoding.GetEncoding("Shift-JIS"))
                [cStr] = instr.ReadLine()
                ' Mid keeps at most the first 11 characters, so text past column 11 is ignored.
                Include.PC_SW_UKj = Val(Mid([cStr], 1, 11))   ' PC_SW_UKj
                [cStr] = instr.ReadLine()
                Include.PC_SW_SPn = Val(Mid([cStr], 1, 11))   ' PC_SW_SPn
                instr.Close()
            End Using
        Catch ex As Exception
            cCnt = 1
            Read_PC_SW = cCnt
        End Try
    End Function
End Module
Module FILE_IO_CK
    ' Ver1.8 File IOの隠蔽 ChkFile関数  2006/05/20 ↓
    Public CAL_SYS_VER As Integer
    Public CHK_SYS_VER As Integer
    ' Ver1.8 File IOの隠蔽 ChkFile関数  2006/05/20 ↑
    ' ---------------------------------------------------------------------------------------------
    ' File IOの隠蔽	2008/04/16
    '	ChkFile関数
    ' [機能]     2ファイルのkeywordを順次比較し、一致/不一致を返す
    ' [戻り値]   0:一致
    '            1:異なるソフトウェアウェアのパラメータファイルある
    '            2:CAL_DATAのバージョンが古い（アップデートを行う必要あり）
    '            3:キーワードが異なる
    '            4:その他
    ' ---------------------------------------------------------------------------------------------
    Public Function OpenFileAs_CHK(ByVal Read_strFileName1 As String, ByVal Read_strFileName2 As String) As Object
        Dim i_err As Object
        Dim S1mei, S2mei As String
        Dim cnt0, cnt1 As Integer
        Dim f0_Open, f1_Open As Boolean
        i_err = 0
        Try
            ' File numbers 10 and 20 are the same ones used by Read_And_Save_RsltFile.
            cnt0 = 10
            cnt1 = 20
            FileOpen(cnt0, Read_strFileName1, OpenMode.Input)
            f0_Open = True
            FileOpen(cnt1, Read_strFileName2, OpenMode.Input)
            f1_Open = True

            ' 2006/05/22 	↓
            S1mei = LineInput(cnt0)
            CHK_SYS_VER = Val(S1mei)
            S2mei = LineInput(cnt1)
            CAL_SYS_VER = Val(S2mei)

            ' The first line of each file is a version number. File 1 newer than file 2 gives 1,
            ' older gives 2, and equal leaves 0. For example, 5 against 3 gives 1.
            If CHK_SYS_VER > CAL_SYS_VER Then
                i_err = 1
            ElseIf CHK_SYS_VER < CAL_SYS_VER Then
                i_err = 2
            End If

            ' The remaining lines are compared pairwise until the first file ends, and any
            ' mismatch returns 3 even after a version difference was found. If the second file
            ' runs out first, LineInput fails and the result is 4; extra lines in the second file
            ' are never read.
            While Not (EOF(cnt0))
                S1mei = LineInput(cnt0)
                S2mei = LineInput(cnt1)

                If S1mei <> S2mei Then
                    i_err = 3
                    ' The jump stays inside the Try, so both files are still closed on this path.
                    GoTo Func_Exit
                End If
            End While
Func_Exit:
            ' 2006/05/22 	↑

            FileClose(cnt0)
            FileClose(cnt1)
        Catch ex As Exception
            If f0_Open Then FileClose(cnt0)
            If f1_Open Then FileClose(cnt1)
            i_err = 4
        End Try
        OpenFileAs_CHK = i_err
    End Function
End Module
Module FILE_IO_EK
    ''' <summary>
    ''' Electrode settings filled from the second to fourth lines of CEK_FLG by Read_CEK_Flg; ek_Ps
    ''' selects the CmbNz ordering in Read_EL_Data.
    ''' </summary>
    Public ek_Hk As Integer
    Public ek_Po As Integer
    Public ek_Ps As Integer

    Public eTK() As CTKed
    ' 印刷フラグ(ek digi_EK.dimファイルに使用)
    Public etk_cal As Integer
    ' Ver1.30 修正点番号 2007/02/15	↓
    ' 印刷番号
    Public etkNm As Integer
    Public HkNm As Integer
    ' 図面記号表示回数
    Public FgNm As Integer
    ''' <summary>
    ''' Contour order for drawing 0, built by Read_EL_Data: outer contours are numbered 0 to Nzp-1
    ''' and inner contours from Nzp upward.
    ''' </summary>
    Public CmbNz() As Integer
    ' Ver1.30 修正点番号 2007/02/15	↑
    Public Function Read_EL_Data() As Integer
        ' [機能]    電極データを読込む
        ' [備考]	cj_mmm.csv/cj_sss.csv　にも対応した cj_EL_Data()  2005/07/26
        Dim i As Integer
        Dim ik, ix As Integer
        Dim dn As Single
        Dim FN As String
        Dim ii_error As Integer
        ' cj_mmm.csv fills drawing 0 and cj_sss.csv fills drawing 1 of Dan_Draw_EK; the file
        ' number from FreeFile is reused for the second file after the first is closed.
        FN = PCJ_PATH & "\cj_mmm.csv"
        Dim fileN As Integer
        fileN = FreeFile()
        ' With On Error Resume Next, a failing statement is skipped and reading continues, so a
        ' short or malformed file leaves partly filled arrays; the Err.Number checks turn such an
        ' error into a return of 1.
        On Error Resume Next
        ' cj_mmm.csvをもとに作る
        i = 0
        FileOpen(fileN, FN, OpenMode.Input)
        ' cj_mmm.csv starts with a value that is read and discarded, then the outer contour count
        ' Nzp; Jln(0) gets the same count so its line lists match the contours.
        Input(fileN, dn)


        Input(fileN, Dan_Draw_EK.Jzh(i).Nzp)
        Dan_Draw_EK.Jln(i).Nlp = Dan_Draw_EK.Jzh(i).Nzp
        ' ReDim to Nzp gives Nzp+1 slots, indices 0 to Nzp; Preserve keeps contents already held
        ' from an earlier call.
        ReDim Preserve Dan_Draw_EK.Jzh(i).zp(Dan_Draw_EK.Jzh(i).Nzp)
        ReDim Preserve Dan_Draw_EK.Jln(i).lp(Dan_Draw_EK.Jln(i).Nlp)
        ReDim Preserve Dan_Draw_EK.Jzh(i).Pzp(Dan_Draw_EK.Jzh(i).Nzp)
        For ik = 0 To Dan_Draw_EK.Jzh(i).Nzp - 1

            ' Each outer contour record is a value kept in Pzp, the point count np, one discarded
            ' value, then np X,Y pairs.
            Input(fileN, Dan_Draw_EK.Jzh(i).Pzp(ik))
            Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zp(ik).X(Dan_Draw_EK.Jzh(i).zp(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zp(ik).Y(Dan_Draw_EK.Jzh(i).zp(ik).np)
            Input(fileN, dn)
            Dan_Draw_EK.Jzh(i).zp(ik).Initialize(1024)
            For ix = 0 To Dan_Draw_EK.Jzh(i).zp(ik).np - 1
                ' Ver1.43 外周座標-20010320-START

                Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).X(ix))
                Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).Y(ix))
                ' Ver1.43 外周座標-20010320-END
            Next
        Next

        ' Inner contours follow in the same layout, counted by Nzi.
        Input(fileN, Dan_Draw_EK.Jzh(i).Nzi)
        Dan_Draw_EK.Jln(i).Nli = Dan_Draw_EK.Jzh(i).Nzi
        ReDim Preserve Dan_Draw_EK.Jzh(i).zi(Dan_Draw_EK.Jzh(i).Nzi)
        ReDim Preserve Dan_Draw_EK.Jln(i).li(Dan_Draw_EK.Jln(i).Nli)
        ReDim Preserve Dan_Draw_EK.Jzh(i).Pzi(Dan_Draw_EK.Jzh(i).Nzi)
        For ik = 0 To Dan_Draw_EK.Jzh(i).Nzi - 1
            ' Ver1.43 内周座標-000320-START

            Input(fileN, Dan_Draw_EK.Jzh(i).Pzi(ik))
            Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zi(ik).X(Dan_Draw_EK.Jzh(i).zi(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zi(ik).Y(Dan_Draw_EK.Jzh(i).zi(ik).np)
            Input(fileN, dn)
            Dan_Draw_EK.Jzh(i).zi(ik).Initialize(1024)
            For ix = 0 To Dan_Draw_EK.Jzh(i).zi(ik).np - 1

                Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).X(ix))
                Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).Y(ix))
                ' Ver1.43 内周座標-000320-END
            Next
        Next
        FileClose(fileN)

        ' CmbNz gets Nzp+Nzi+1 slots; the loops below fill some of them and leave the rest at 0.
        ReDim CmbNz(Dan_Draw_EK.Jzh(i).Nzp + Dan_Draw_EK.Jzh(i).Nzi)
        ' Ver 2:2 印刷位置の改善(塗りつぶし) 2017/08/30
        Dim j As Integer, k As Integer, kk As Integer
        j = 0
        k = 0
        kk = 0
        ' With ek_Ps = 0, outer contours go in pairs with one inner contour between pairs. For
        ' example, with Nzp = 4, ik 1 stores 0, 1 and then inner 4; ik 2 stores 2, 3 and no inner,
        ' because ik is not below 2. The result is 0,1,4,2,3.
        If ek_Ps = 0 Then   'ek_Ps ... 1:塗り部一括
            ' 外周、内周の順に設定
            For ik = 1 To Dan_Draw_EK.Jzh(i).Nzp / 2
                CmbNz(j) = kk : j += 1
                kk += 1
                CmbNz(j) = kk : j += 1
                kk += 1
                If ik < Dan_Draw_EK.Jzh(i).Nzp / 2 Then ' 偶数の内周対応 2004/01/19
                    CmbNz(j) = k + Dan_Draw_EK.Jzh(i).Nzp : j += 1
                    k += 1
                End If
            Next
        Else

            ' Otherwise every outer contour is stored, with the next inner contour after each
            ' even-numbered outer one; with Nzp = 4 this gives 0,4,1,2,5,3.
            For ik = 0 To Dan_Draw_EK.Jzh(i).Nzp - 1
                CmbNz(j) = kk : j += 1
                kk += 1
                If ik Mod 2 = 0 Then
                    CmbNz(j) = k + Dan_Draw_EK.Jzh(i).Nzp : j += 1
                    k += 1
                End If
            Next
        End If

        If Err.Number <> 0 Then
            ii_error = 1
        End If
        ' cj_sss.csvをもとにつくる-------- 
        FN = PCJ_PATH & "\cj_sss.csv"
        On Error Resume Next
        ' 図面
        i = 1
        FileOpen(fileN, FN, OpenMode.Input)
        Input(fileN, Dan_Draw_EK.Jzh(i).Nzp)
        Dan_Draw_EK.Jln(i).Nlp = Dan_Draw_EK.Jzh(i).Nzp
        ReDim Preserve Dan_Draw_EK.Jzh(i).zp(Dan_Draw_EK.Jzh(i).Nzp)
        ReDim Preserve Dan_Draw_EK.Jln(i).lp(Dan_Draw_EK.Jln(i).Nlp)
        For ik = 0 To Dan_Draw_EK.Jzh(i).Nzp - 1
            ' Ver1.43 外周座標-20010320-START

            Input(fileN, dn)
            Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).np)
            Input(fileN, dn)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zp(ik).X(Dan_Draw_EK.Jzh(i).zp(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zp(ik).Y(Dan_Draw_EK.Jzh(i).zp(ik).np)
            Dan_Draw_EK.Jzh(i).zp(ik).Initialize(1024)
            For ix = 0 To Dan_Draw_EK.Jzh(i).zp(ik).np - 1

                Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).X(ix))
                Input(fileN, Dan_Draw_EK.Jzh(i).zp(ik).Y(ix))
                ' Ver1.43 外周座標-20010320-END
            Next
        Next
        Input(fileN, Dan_Draw_EK.Jzh(i).Nzi)
        Dan_Draw_EK.Jln(i).Nli = Dan_Draw_EK.Jzh(i).Nzi
        ReDim Preserve Dan_Draw_EK.Jzh(i).zi(Dan_Draw_EK.Jzh(i).Nzi)
        ReDim Preserve Dan_Draw_EK.Jln(i).li(Dan_Draw_EK.Jln(i).Nli)
        For ik = 0 To Dan_Draw_EK.Jzh(i).Nzi - 1
            Input(fileN, dn)
            Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).np)
            Input(fileN, dn)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zi(ik).X(Dan_Draw_EK.Jzh(i).zi(ik).np)
            ReDim Preserve Dan_Draw_EK.Jzh(i).zi(ik).Y(Dan_Draw_EK.Jzh(i).zi(ik).np)
            Dan_Draw_EK.Jzh(i).zi(ik).Initialize(1024)
            For ix = 0 To Dan_Draw_EK.Jzh(i).zi(ik).np - 1
                ' Ver1.43 内周座標-000320-START

                Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).X(ix))
                Input(fileN, Dan_Draw_EK.Jzh(i).zi(ik).Y(ix))
                ' Ver1.43 内周座標-000320-END
            Next
        Next
        FileClose(fileN)
        If Err.Number <> 0 Then
            ii_error = 1
        End If

        ' データには、直線指示がない
        For i = 0 To 1
            '  接続データ作成
            ' 外周 Ver1.36 内周の終端をOとする 2000/Feb.11
            For ik = 0 To Dan_Draw_EK.Jzh(i).Nzp - 1

                ' The bound np-1 gives np slots, one more than the np-1 segments stored.
                ReDim Preserve Dan_Draw_EK.Jln(i).lp(ik).ps(Dan_Draw_EK.Jzh(i).zp(ik).np - 1)
                ReDim Preserve Dan_Draw_EK.Jln(i).lp(ik).pe(Dan_Draw_EK.Jzh(i).zp(ik).np - 1)
                For ix = 0 To Dan_Draw_EK.Jzh(i).zp(ik).np - 2

                    Dan_Draw_EK.Jln(i).lp(ik).ps(ix) = ix
                    Dan_Draw_EK.Jln(i).lp(ik).pe(ix) = ix + 1
                Next
                Dan_Draw_EK.Jln(i).lp(ik).nl = Dan_Draw_EK.Jzh(i).zp(ik).np - 1
            Next


            For ik = 0 To Dan_Draw_EK.Jzh(i).Nzi - 1

                ReDim Preserve Dan_Draw_EK.Jln(i).li(ik).ps(Dan_Draw_EK.Jzh(i).zi(ik).np - 1)
                ReDim Preserve Dan_Draw_EK.Jln(i).li(ik).pe(Dan_Draw_EK.Jzh(i).zi(ik).np - 1)
                For ix = 0 To Dan_Draw_EK.Jzh(i).zi(ik).np - 2

                    Dan_Draw_EK.Jln(i).li(ik).ps(ix) = ix
                    Dan_Draw_EK.Jln(i).li(ik).pe(ix) = ix + 1
                Next
                Dan_Draw_EK.Jln(i).li(ik).nl = Dan_Draw_EK.Jzh(i).zi(ik).np - 1
            Next
        Next
        If Err.Number <> 0 Then
            ii_error = 1
        End If
        Read_EL_Data = ii_error
    End Function
    ''' <summary>
    ''' Reads four numeric lines of CEK_FLG into PCEK_FLG, ek_Hk, ek_Po and ek_Ps and returns
    ''' PCEK_FLG, so a nonzero flag reads as failure to Chk_CEK_FILE. Any error sets PCEK_FLG to 1
    ''' and returns 1, and values read before the error keep their new values.
    ''' </summary>
    Public Function Read_CEK_Flg() As Integer
        ' ----------------------------------------
        ' [機能]	CEK_FLG.in  6 0 0 0\r\n(1:Win,2:dos)で格納の
        '           ekType,ek_Hk,ek_Po,ek_Ps　値を読み込む
        ' [備考]	Sub EK_CAL()のコードより作成
        ' ----------------------------------------
        Dim n_Cek As Integer
        Dim s1 As String
        Dim f_Open As Boolean
        n_Cek = 0
        '' CEK_FLGから電極設定情報を読み込む
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        Try
            FileOpen(1, "CEK_FLG", OpenMode.Input)
            f_Open = True
            s1 = LineInput(1) : PCEK_FLG = Val(s1)
            s1 = LineInput(1) : ek_Hk = Val(s1)
            s1 = LineInput(1) : ek_Po = Val(s1)
            s1 = LineInput(1) : ek_Ps = Val(s1)
            FileClose(1)
            Read_CEK_Flg = PCEK_FLG
        Catch ex As Exception
            If f_Open Then FileClose(1)
            PCEK_FLG = 1
            Read_CEK_Flg = 1
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 when Read_CEK_Flg fails or yields a nonzero flag, and 2 only if PCEK_FLG still
    ''' tests nonzero after the Integer result was 0; Moji receives the result text in both
    ''' branches.
    ''' </summary>
    Public Function Chk_CEK_FILE() As Integer
        '
        ' [戻り値]    0:OK,
        '             1:error.
        '             2:OK,error
        ' [機能]    CEK_FLGの電極設定情報をチェックする
        Dim itp As Integer
        Chk_CEK_FILE = 0
        itp = Read_CEK_Flg()
        If itp <> 0 Then
            '         電特ファイル作成を中止
            Chk_CEK_FILE = 1
            Moji = "Chk_CEK_FILE = " & Chk_CEK_FILE
        Else
            If PCEK_FLG Then
                Chk_CEK_FILE = 2
            End If
            Moji = "Chk_CEK_FILE = " & Chk_CEK_FILE
        End If
    End Function
End Module
End Namespace
