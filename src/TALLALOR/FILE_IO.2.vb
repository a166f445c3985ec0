' Loads a line-oriented Shift-JIS text file into the shared Blgdata structure, the KuiData2 pile
' grid, the T_Pos/Y_Pos position arrays and the ChkKuiCount/ChkBm check copies. The file has no
' field labels, so each value is found only by its place in the sequence of lines, and every
' ReadLine, including the many whose result is thrown away, keeps the reader aligned with the
' layout. Counts read early in the file, chiefly the two pile counts, the layer counts and the
' construction method, decide how many lines later blocks take. After a full read, the method sets
' the window title, clears the dirty flags and then calls Copy_KuiData and Reset_PIR_Data, which
' work on the data just loaded.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace JBK_PC
Partial Module FILE_IO
	
    ''' <summary>
    ''' Reads FileName from top to bottom and stores values as soon as they are parsed, so work on
    ''' the global data starts before the file is known to be complete. Because reading stops at the
    ''' first exception, a file that ends early or has a wrong count leaves the data partly
    ''' replaced. The caller must set PCJ_FTitle and PCJ_FPath first, because only those two values
    ''' are used for the title and folder at the end.
    ''' </summary>
    Public Sub OpenFileAs_pr2(ByVal FileName As String)
        Dim FileID As Integer
        Dim Version As Single
        Dim KengName As String
        Dim I, J, k As Integer
        Dim iPile_Temp As String
        Dim reader As System.IO.StreamReader
        ' Any exception, including a missing file or a bad array bound, is caught and shown in a message.
        ' Fields already read keep their new values, and the title and dirty flags are left
        ' unchanged.
        Try
            ' Shift-JIS is used so the Japanese subject line decodes correctly. If this
            ' constructor throws, control never enters the inner Try, so its Finally does not run
            ' and the outer Catch reports the failure.
            reader = New System.IO.StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Try

                'タイトルの数値表記を取得

                iPile_Temp = reader.ReadLine
                ' Val parses the leading number on the first line and ignores any trailing text.
                ' This version number controls two optional blocks later on. For example, 12500
                ' passes both the 12400 and the 11000 checks, while 11500 passes only the 11000
                ' one.
                Version = Val(iPile_Temp)

                ' 件名
                iPile_Temp = reader.ReadLine
                ' The subject is kept in a local variable and copied to G_Name only after the type
                ' check below succeeds, so a rejected file does not rename the data already
                ' loaded.
                KengName = iPile_Temp
                'タイトル
                iPile_Temp = reader.ReadLine
                ' The title line is followed by seven lines that this reader skips.
                For I = 0 To 6
                    iPile_Temp = reader.ReadLine
                Next I
                '----- ver2.7.0 -----
                If Version >= 12400 Then
                    'Ver0409追加
                    ' フーチング寸法
                    For I = 0 To 2
                        ' These three footing lines exist only when the version is 12400 or
                        ' higher, and none of them is stored. Reading them for older files would
                        ' shift every later field by three lines.
                        iPile_Temp = reader.ReadLine
                    Next I
                End If
                '----------------------
                'フーチング種類・方向・材料選択・鉄筋swの読込
                iPile_Temp = reader.ReadLine
                ' Numeric fields use fixed 11-character columns: Mid(s,1,11) is the first field,
                ' and positions 12, 23 and 34 start the second, third and fourth. Val reads digits
                ' until it meets a character it cannot parse and returns 0 for a blank field.
                Blgdata.Kihon.S_Syurui = Val(Mid(iPile_Temp, 1, 11))
                ' Only a type of 0 is accepted. S_Syurui has already been overwritten at this
                ' point, but the subject and all later fields are not yet touched.
                If Not (Blgdata.Kihon.S_Syurui = 0) Then
                    MsgBox("RC桟橋には対応しておりません", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "データエラー")
                    reader.Close()
                    ' Exit Sub inside the Try still runs the Finally below, so the reader is
                    ' disposed there after this Close.
                    Exit Sub
                End If
                Blgdata.G_Name = KengName

                ' A loop whose body only reads lines keeps just the last line it read, so S_Hoko
                ' comes from the fourth of these lines. The same pattern is used throughout this
                ' method.
                For I = 0 To 3
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.S_Hoko = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Fck_u = Val(Mid(iPile_Temp, 1, 11))
                ' The file holds a single strength value, so both Fck fields get it, and Ddmax is
                ' reset to zero regardless of what the file contains.
                Blgdata.Kihon.Fck_s = Blgdata.Kihon.Fck_u
                Blgdata.Kihon.Ddmax = 0#
                ' These blocks of lines hold nothing this reader stores, and they are consumed
                ' only to reach the length field.
                For I = 0 To 1
                    iPile_Temp = reader.ReadLine
                Next I
                For I = 0 To 8
                    iPile_Temp = reader.ReadLine
                Next I
                iPile_Temp = reader.ReadLine
                For I = 0 To 3
                    iPile_Temp = reader.ReadLine
                Next I
                iPile_Temp = reader.ReadLine
                For I = 0 To 6
                    iPile_Temp = reader.ReadLine
                Next I
                For I = 0 To 1
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.B_Length = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.B_Width = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Jobu_Up = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Jobu_Dw = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                ' W_Width is always zeroed here, because the file provides no value for it.
                Blgdata.Kihon.W_Width = 0#
                For I = 0 To 1
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.W_JA(0) = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.W_JA(1) = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.F_Suishin = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.B_Suishin = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.KobaiPos(0) = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.KobaiPos(1) = Val(Mid(iPile_Temp, 1, 11))
                '----- ver2.7.0 -----
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                ' The two pile counts set the size of every pile-related array and the number of
                ' lines in several later blocks, so they must match the file exactly.
                Blgdata.Kihon.KuiCount(0) = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.KuiCount(1) = Val(Mid(iPile_Temp, 1, 11))

                'ChkKuiCount変数の読み込み
                ChkKuiCount(0) = Blgdata.Kihon.KuiCount(0)
                ChkKuiCount(1) = Blgdata.Kihon.KuiCount(1)
                ' Each spacing array is sized count+1 so that indices 1 through count+1 can be
                ' filled below. For example, KuiCount(0)=3 gives indices 0 to 4.
                ReDim Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)
                ReDim T_Pos(Blgdata.Kihon.KuiCount(0) + 1)
                ReDim Y_Pos(Blgdata.Kihon.KuiCount(1) + 1)
                SAVEDATA = True

                ' The grid is resized to 0..KuiCount(0) by 0..KuiCount(1), and every cell,
                ' including row 0 and column 0, is passed to Set_Pile_Array before the file values
                ' below are written over parts of it.
                ReDim Preserve KuiData2(Blgdata.Kihon.KuiCount(0))
                For J = 0 To Blgdata.Kihon.KuiCount(0)
                    ReDim Preserve KuiData2(J).KRow(Blgdata.Kihon.KuiCount(1))
                    For k = 0 To Blgdata.Kihon.KuiCount(1)
                        Call Set_Pile_Array(KuiData2(J).KRow(k))
                    Next k
                Next J

                SAVEDATA = True

                'フーチング単位長当りの杭間隔の読込 追加 H13/4/25
                iPile_Temp = reader.ReadLine

                ' Spacing lines are read only when the count is positive, and then count+1 of them
                ' are read. A count of 0 means the file has no spacing lines, and T_Pos(0) or
                ' Y_Pos(0) stays at its default.
                If Blgdata.Kihon.KuiCount(0) > 0 Then
                    T_Pos(0) = 0
                    For J = 1 To Blgdata.Kihon.KuiCount(0) + 1
                        iPile_Temp = reader.ReadLine
                        Blgdata.Kihon.T_Kui(J) = Val(Mid(iPile_Temp, 1, 11))
                        T_Pos(J) = Blgdata.Kihon.T_Kui(J)
                    Next J
                End If
                iPile_Temp = reader.ReadLine
                If Blgdata.Kihon.KuiCount(1) > 0 Then
                    Y_Pos(0) = 0
                    For J = 1 To Blgdata.Kihon.KuiCount(1) + 1
                        iPile_Temp = reader.ReadLine
                        Blgdata.Kihon.Y_Kui(J) = Val(Mid(iPile_Temp, 1, 11))
                        Y_Pos(J) = Blgdata.Kihon.Y_Kui(J)
                    Next J
                End If
                '-----------------------------------------------------------

                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.UkehariPos = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Keta = Val(Mid(iPile_Temp, 1, 11))
                '--奥行き杭本数読込み
                iPile_Temp = reader.ReadLine
                ' Four fields share this line. HoH comes from columns 1 to 11 and Num(1) from
                ' columns 34 to 44.
                Blgdata.Kihon.HoH = Val(Mid(iPile_Temp, 1, 11))
                FileID = Val(Mid(iPile_Temp, 12, 11))
                FileID = Val(Mid(iPile_Temp, 23, 11))
                Blgdata.Num(1) = Val(Mid(iPile_Temp, 34, 11))

                iPile_Temp = reader.ReadLine
                For I = 0 To 0
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.HoT = Val(Mid(iPile_Temp, 1, 11))
                FileID = Val(Mid(iPile_Temp, 12, 11))
                FileID = Val(Mid(iPile_Temp, 23, 11))
                ' This line has the same four-field layout as the one above, and Num(0) is taken
                ' from its fourth field.
                Blgdata.Num(0) = Val(Mid(iPile_Temp, 34, 11))

                iPile_Temp = reader.ReadLine
                For I = 0 To 0
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.Denki_Ritsu = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Taiyo_Nensu = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Denki_Nensu = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                ' Each row in the second direction has a header line, then a line giving Np, then
                ' Np lines with four fields each, so Np=3 means five lines. The values are stored
                ' only in row 0 of KuiData2.
                For J = 1 To Blgdata.Kihon.KuiCount(1)
                    iPile_Temp = reader.ReadLine
                    For I = 0 To 0
                        iPile_Temp = reader.ReadLine
                    Next I
                    KuiData2(0).KRow(J).Fsk.Np = Val(Mid(iPile_Temp, 1, 11))
                    ' The Fsk arrays are not resized in this method, so Np must fit within their
                    ' current bounds. An Np that is too large raises an exception, which the outer
                    ' Catch reports.
                    For I = 1 To KuiData2(0).KRow(J).Fsk.Np
                        iPile_Temp = reader.ReadLine
                        KuiData2(0).KRow(J).Fsk.LvHe(I) = Val(Mid(iPile_Temp, 1, 11))
                        KuiData2(0).KRow(J).Fsk.DVal(I) = Val(Mid(iPile_Temp, 12, 11))
                        KuiData2(0).KRow(J).Fsk.Bosk(I) = Val(Mid(iPile_Temp, 23, 11))
                        KuiData2(0).KRow(J).Fsk.LvSW(I) = Val(Mid(iPile_Temp, 34, 11))
                        ' The value 99909 in the height column is replaced: the switch is set to 1
                        ' and the height to 0, and the other two fields on the line are kept as
                        ' read.
                        If KuiData2(0).KRow(J).Fsk.LvHe(I) = 99909 Then
                            KuiData2(0).KRow(J).Fsk.LvSW(I) = 1
                            KuiData2(0).KRow(J).Fsk.LvHe(I) = 0
                        End If
                    Next I
                Next J
                iPile_Temp = reader.ReadLine
                Blgdata.Kihon.Bunbo = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                For I = 0 To 0
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Kihon.Jishin = Val(Mid(iPile_Temp, 1, 11))

                '荷重設定
                ' 受梁集計
                iPile_Temp = reader.ReadLine
                ' After one header line, seven consecutive lines fill a(0) through a(6).
                For I = 0 To 6
                    iPile_Temp = reader.ReadLine
                    Blgdata.Jobuko.PC.Ukehari.a(I) = Val(Mid(iPile_Temp, 1, 11))
                Next I
                iPile_Temp = reader.ReadLine
                ' Np and UkeDan share one line. Dn is resized to 0..Np, and only entries 1..Np are
                ' initialised and filled from the next Np lines, each holding a and b.
                Blgdata.Jobuko.PC.Ukehari.Np = Val(Mid(iPile_Temp, 1, 11))
                Blgdata.Jobuko.PC.UkeDan = Val(Mid(iPile_Temp, 12, 11))
                ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(Blgdata.Jobuko.PC.Ukehari.Np)
                For J = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                    iPile_Temp = reader.ReadLine
                    Blgdata.Jobuko.PC.Ukehari.Dn(J).Init(0)
                    Blgdata.Jobuko.PC.Ukehari.Dn(J).a = Val(Mid(iPile_Temp, 1, 11))
                    Blgdata.Jobuko.PC.Ukehari.Dn(J).b = Val(Mid(iPile_Temp, 12, 11))
                Next J
                iPile_Temp = reader.ReadLine
                Blgdata.Jobuko.PC.U_Gnma = Val(Mid(iPile_Temp, 1, 11))
                ' The TKDan values are reset for both beam entries (Bm(0) here and Bm(1) further
                ' down) instead of being read from the file.
                Blgdata.Jobuko.PC.Bm(0).TKDan(0) = 0
                Blgdata.Jobuko.PC.Bm(0).TKDan(1) = 0

                '----- 09/20_桟橋位置関係修正 -----
                'フーチング内のH鋼検索用の桟橋データの位置とH鋼全数を読み込み
                iPile_Temp = reader.ReadLine
                For I = 0 To 0
                    iPile_Temp = reader.ReadLine
                Next I
                ' HoroNum is taken from the second of these two lines.
                Blgdata.HoroNum = Val(Mid(iPile_Temp, 1, 11))
                '-----------------------------------------

                For I = 0 To 3
                    iPile_Temp = reader.ReadLine
                Next I
                ' Two fields are read from the fourth skipped line. HDanse and HoroCnt then follow
                ' on the next two lines.
                Blgdata.Jobuko.PC.H_Gnma = Val(Mid(iPile_Temp, 1, 11))
                Blgdata.Jobuko.PC.WM_Hba = Val(Mid(iPile_Temp, 12, 11))
                iPile_Temp = reader.ReadLine

                Blgdata.Jobuko.PC.HDanse = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine

                Blgdata.Jobuko.PC.HoroCnt = Val(Mid(iPile_Temp, 1, 11))

                iPile_Temp = reader.ReadLine
                ' Horo is resized to 0..HNum, and each entry from 1 to HNum takes nine lines. A
                ' count of 0 reads no lines.
                Blgdata.HNum = Val(Mid(iPile_Temp, 1, 11))
                ReDim Preserve Blgdata.Horo(Blgdata.HNum)
                For J = 1 To Blgdata.HNum
                    Blgdata.Horo(J).Init(0)
                    For I = 0 To 1
                        iPile_Temp = reader.ReadLine
                    Next I
                    Blgdata.Horo(J).GL = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).SL = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).KS = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).L(0) = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).L(1) = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).P(0) = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).P(1) = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Horo(J).Q(0) = Val(Mid(iPile_Temp, 1, 11))
                    Blgdata.Horo(J).Q(1) = Val(Mid(iPile_Temp, 12, 11))
                    ' Ny is derived from SL instead of being read from the file. For example,
                    ' SL=12 gives Ny=3 and SL=9.5 gives Ny=2. The p1 and p2 values are also reset
                    ' to 0.
                    If Blgdata.Horo(J).SL >= 10 Then
                        '----- ver2.8.2 -----
                        Blgdata.Horo(J).Ny = 3
                        '--------------------
                    Else
                        '----- ver2.8.1 -----
                        Blgdata.Horo(J).Ny = 2
                        '--------------------
                    End If
                    Blgdata.Horo(J).p1 = 0
                    Blgdata.Horo(J).p2 = 0
                Next J

                iPile_Temp = reader.ReadLine
                Blgdata.Jobuko.PC.K_Gnma = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Jobuko.PC.KDanse = Val(Mid(iPile_Temp, 1, 11))
                Blgdata.Jobuko.PC.Bm(1).TKDan(0) = 0
                Blgdata.Jobuko.PC.Bm(1).TKDan(1) = 0

                'Add 2007/04/19
                For I = 0 To 1
                    ' Both check beams are re-initialised with zeroed TKDan values, the same reset
                    ' applied to Bm(0) and Bm(1) above.
                    ChkBm(I).Init()
                    ChkBm(I).TKDan(0) = 0
                    ChkBm(I).TKDan(1) = 0
                Next

                iPile_Temp = reader.ReadLine
                For I = 0 To 0
                    iPile_Temp = reader.ReadLine
                Next I
                Blgdata.Jobuko.PC.Pos = Val(Mid(iPile_Temp, 1, 11))
                ' There are two Tifuku entries, each taking three lines: one skipped line, then
                ' Haba, then Pattern.
                For I = 0 To 1
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    Blgdata.Jobuko.PC.Tifuku(I).Haba = Val(Mid(iPile_Temp, 1, 11))
                    iPile_Temp = reader.ReadLine
                    Blgdata.Jobuko.PC.Tifuku(I).Pattern = Val(Mid(iPile_Temp, 1, 11))
                Next I

                iPile_Temp = reader.ReadLine
                Blgdata.Jobuko.PC.HosoAtsu = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.Jobuko.PC.T_Gnma = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine

                Blgdata.Jobuko.PC.Hoso_Gnma = Val(Mid(iPile_Temp, 1, 11))

                'Get 杭仕様  RC杭仕様
                For I = 0 To 6
                    iPile_Temp = reader.ReadLine
                Next I

                ' KuiTop and KuiUme both come from the seventh line of the loop above.
                Blgdata.KuiSun.KuiTop = Val(Mid(iPile_Temp, 1, 11))
                Blgdata.KuiSun.KuiUme = Val(Mid(iPile_Temp, 12, 11))

                For I = 0 To 3
                    iPile_Temp = reader.ReadLine
                Next I
                '----- ver2.7.0 -----
                Blgdata.KuiSun.Jiju = Val(Mid(iPile_Temp, 1, 11))
                '--------------------
                '----- ver2.7.0 -----
                For J = 1 To Blgdata.Kihon.KuiCount(0)
                    For k = 1 To Blgdata.Kihon.KuiCount(1)
                        ' Each pile J=1..KuiCount(0), k=1..KuiCount(1) takes 20 lines, plus 3 more
                        ' when Ktlog is positive. Row 0 and column 0 get no values from this
                        ' block. For example, a 2×3 grid with no Ktlog makes 120 lines.
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.kui(0) = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.kui(1) = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.length = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.Keisya = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.Kuikei = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.Atsusa(0) = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.Atsusa(1) = Val(Mid(iPile_Temp, 1, 11))

                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Kui.HenkaPos = Val(Mid(iPile_Temp, 1, 11))
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine
                        iPile_Temp = reader.ReadLine


                        ' Ktlog is parsed from the twentieth line of the pile block. A positive
                        ' value means three extra lines follow, and they are skipped.
                        KuiData2(J).KRow(k).Kui.Ktlog = Val(Mid(iPile_Temp, 1, 11))
                        If KuiData2(J).KRow(k).Kui.Ktlog > 0 Then
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                        End If
                    Next k
                Next J


                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                ' SekoHoHo sets how many lines each pile takes in the next block, and KuiBne
                ' shares its line.
                Blgdata.SekoHoHo = Val(Mid(iPile_Temp, 1, 11))
                Blgdata.KuiSun.KuiBne = Val(Mid(iPile_Temp, 12, 11))

                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                'ver2.8.0 Fs区間数は桟橋区間数
                For J = 1 To Blgdata.Kihon.KuiCount(0)
                    For k = 1 To Blgdata.Kihon.KuiCount(1)
                        ' Each pile has one line, then three more for method 0 or 3, five for
                        ' method 1, two for method 2, and none for any other value. All of these
                        ' lines are discarded. For example, method 1 with a 2×2 grid takes 24
                        ' lines.
                        iPile_Temp = reader.ReadLine
                        If Blgdata.SekoHoHo = 0 Or Blgdata.SekoHoHo = 3 Then
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                        ElseIf Blgdata.SekoHoHo = 1 Then
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                        ElseIf Blgdata.SekoHoHo = 2 Then
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                        End If
                    Next k
                Next J


                iPile_Temp = reader.ReadLine
                '----------------------
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                ' The two alf values are on consecutive lines after two skipped lines.
                Blgdata.alf(0) = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.alf(1) = Val(Mid(iPile_Temp, 1, 11))

                '負担面積計算入力データ読込(追加)
                '----- ver2.8.0 -----
                For J = 1 To Blgdata.Kihon.KuiCount(0)
                    For k = 1 To Blgdata.Kihon.KuiCount(1)
                        ' Each pile takes three lines, with Np on the second, followed by nine
                        ' lines per layer. For example, Np=4 takes 3+36=39 lines. As with Fsk, the
                        ' Doso arrays are not resized here.
                        iPile_Temp = reader.ReadLine
                        '----- ver2.7.0 -----
                        iPile_Temp = reader.ReadLine
                        KuiData2(J).KRow(k).Doso.Np = Val(Mid(iPile_Temp, 1, 11))
                        '--------------------
                        iPile_Temp = reader.ReadLine
                        '----------------------
                        '----- ver2.7.0 -----
                        For I = 1 To KuiData2(J).KRow(k).Doso.Np
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.Hyoko(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.C0(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.kz(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.CKjun(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.khCal(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.N0(I) = Val(Mid(iPile_Temp, 1, 11))
                            iPile_Temp = reader.ReadLine
                            ' KH and E0 are read with a 15-character width instead of the usual
                            ' 11, so these two fields have a wider column.
                            KuiData2(J).KRow(k).Doso.KH(I) = Val(Mid(iPile_Temp, 1, 15))
                            iPile_Temp = reader.ReadLine
                            KuiData2(J).KRow(k).Doso.E0(I) = Val(Mid(iPile_Temp, 1, 15))
                        Next I
                    Next k
                Next J
                '--------------------

                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                ' Wm, Hm, Kenin and Setgn are taken from fixed lines of this block, and the
                ' skipped lines between them are not stored.
                Blgdata.GPow.Wm = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.GPow.Hm = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                iPile_Temp = reader.ReadLine
                Blgdata.GPow.Kenin = Val(Mid(iPile_Temp, 1, 11))
                iPile_Temp = reader.ReadLine
                Blgdata.GPow.Setgn = Val(Mid(iPile_Temp, 1, 11))

                ''ＨＨ断面力の読込み
                For J = 0 To 5
                    ' Twelve section-force tables are skipped: six here, then four after one more
                    ' line, then two. Each table has five header lines, and the fifth gives the
                    ' row count k, followed by k rows. Val returns a Double that Option Strict Off
                    ' converts to Integer for k.
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    k = Val(Mid(iPile_Temp, 1, 11))
                    For I = 1 To k
                        iPile_Temp = reader.ReadLine
                    Next I
                Next J
                ''ＨＴ断面力の読込み
                iPile_Temp = reader.ReadLine
                For J = 6 To 9
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    k = Val(Mid(iPile_Temp, 1, 11))
                    For I = 1 To k
                        iPile_Temp = reader.ReadLine
                    Next I
                Next J
                ''ＨＱ断面力の読込み
                For J = 10 To 11
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    iPile_Temp = reader.ReadLine
                    k = Val(Mid(iPile_Temp, 1, 11))
                    For I = 1 To k
                        iPile_Temp = reader.ReadLine
                    Next I
                Next J
                ' Files at version 11000 or higher have one extra line plus one line per pile
                ' along a single direction. That is KuiCount(0) lines when S_Hoko is non-zero and
                ' KuiCount(1) lines when it is 0.
                If Version >= 11000 Then

                    iPile_Temp = reader.ReadLine

                    '----- ver2.8.0 -----
                    If Blgdata.Kihon.S_Hoko <> 0 Then
                        For J = 1 To Blgdata.Kihon.KuiCount(0)
                            iPile_Temp = reader.ReadLine
                        Next J
                    Else
                        For J = 1 To Blgdata.Kihon.KuiCount(1)
                            iPile_Temp = reader.ReadLine
                        Next J
                    End If
                    '--------------------
                End If
                ''水平荷重分布係数の読込み
                iPile_Temp = reader.ReadLine

                iPile_Temp = reader.ReadLine
                ' PYhh is resized to 0..yHH and filled for 1..yHH. A count of 0 reads no lines and
                ' leaves only index 0 in the array.
                Blgdata.GPow.yHH = Val(Mid(iPile_Temp, 1, 11))
                ReDim Preserve Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
                For J = 1 To Blgdata.GPow.yHH
                    iPile_Temp = reader.ReadLine
                    Blgdata.GPow.PYhh(J) = Val(Mid(iPile_Temp, 1, 11))
                Next J
                iPile_Temp = reader.ReadLine
                ' yHT and PYht follow the same count-then-values layout as yHH and PYhh.
                Blgdata.GPow.yHT = Val(Mid(iPile_Temp, 1, 11))
                ReDim Preserve Blgdata.GPow.PYht(Blgdata.GPow.yHT)
                For J = 1 To Blgdata.GPow.yHT
                    iPile_Temp = reader.ReadLine
                    Blgdata.GPow.PYht(J) = Val(Mid(iPile_Temp, 1, 11))
                Next J

                ' The reader is closed before the title, flags and derived data are updated. The
                ' Finally then disposes it again.
                reader.Close()

                'データ設定

                frmMain.Text = "PC横桟橋上部工 - " + Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                ' The title and folder come from PCJ_FTitle and PCJ_FPath, not from FileName, and
                ' the last four characters are dropped. For example, "pier.pr2" becomes "pier".
                PCJ_TKTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                PCJ_TKFD = PCJ_FPath

                ' Both dirty flags are cleared only here, after every field has been read without
                ' error.
                FState.Dirty = 0
                Dirty_state = 0
                ' These two calls run only after all pile and load data is in place, so each of
                ' them works on the newly loaded values.
                Call Copy_KuiData()

                Call Reset_PIR_Data()

            Finally
                ' The reader has always been assigned by this point, because the inner Try starts
                ' only after the constructor succeeds.
                If reader IsNot Nothing Then reader.Dispose()
            End Try
        Catch e As System.Exception
            ' The exception message is added after a line break, so the user sees the cause, for
            ' example a missing file or an index outside an array's bounds.
            MsgBox("ファイルの読み込みに失敗しました" & vbCrLf & e.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "データエラー")
        End Try

    End Sub
End Module
End Namespace
