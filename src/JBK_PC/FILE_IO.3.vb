' Loads a saved pier design from a Shift-JIS text file into the shared Blgdata model and into the
' module-level pile, check-copy and title state. OpenFileAs reads the file line by line in one
' fixed order: a version line, then scalar settings, then counted blocks whose sizes come from
' counts read earlier in the same file. Each read therefore depends on every earlier line having
' been consumed exactly. Most values sit in fixed-width columns parsed with Val(Mid(...)), and
' many lines are header lines read only to move the stream forward. After the body, the Chk*
' snapshots, the title globals and the dirty flags are set; these use PCJ_FTitle and PCJ_FPath,
' which must already hold the caller's values.
Option Strict Off
Option Explicit On
Namespace JBK_PC
    Partial Module FILE_IO

        ''' <summary>
        ''' Returns 1 when the file cannot be opened, is of a newer version, or when an exception
        ''' occurs while reading, and 0 on success. An exception while reading shows a message and
        ''' leaves whatever was assigned before it in place.
        ''' </summary>
        Public Function OpenFileAs(ByVal FileName As String) As Object
            ' i, J, k, m and n serve as loop counters that are reused from section to section; k
            ' also receives two field values in the girder section that are then discarded.
            Dim i, k As Integer
            Dim J, m, n As Integer
            ' Open_Flag tells the Catch block which stage failed: 0 means the reader was never
            ' created, and 1 means the failure came while reading or during the updates after
            ' reading.
            Dim Open_Flag As Integer
            ' Single is enough for a decimal version such as 2.3 read from the first line.
            Dim Sysverf As Single
            Dim OpenRec As String
            '読み込むファイルのシグナル設定（テキスト）
            Dim Reads As System.IO.StreamReader
            ' The return value starts at 0 and stays 0 unless the version check or the Catch block
            ' sets it to 1.
            Open_Flag = 0
            OpenFileAs = 0
            Try
                ' The reader is created before Open_Flag is set. Any exception from the
                ' constructor or the encoding lookup (missing file, bad path, no access) therefore
                ' lands in the "file not found" branch of the Catch.
                Reads = New System.IO.StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
                Using Reads
                    ' From here on, a failure is reported as a read error that includes the
                    ' exception text.
                    Open_Flag = 1
                    '0-1a バージョン情報の読み込み
                    OpenRec = Reads.ReadLine()
                    ' Val reads the leading numeric text, so "2.3" gives 2.3. A blank line gives
                    ' 0.
                    Sysverf = Val(OpenRec)
                    '0-1b システムのバージョンより新しいバージョンのファイルは開けない
                    If SYS_VER_NUM < Sysverf Then
                        MsgBox("開こうとしているファイルは" & Chr(13) & _
                               "現在使用しているシステムのバージョンよりも新しいバージョンで作成されたものです。" & Chr(13) & _
                               "本システムを最新版にしてから開いて下さい", MsgBoxStyle.Critical, "ファイルエラー")
                        ' Only Sysverf has been read at this point, so the project is unchanged.
                        OpenFileAs = 1
                        ' The reader is closed before the early exit. The enclosing Using also
                        ' disposes it as control leaves the block.
                        Reads.Close()
                        Exit Function
                    End If
                    '0-2 タイトルの読み込み Blgdata.G_Name
                    OpenRec = Reads.ReadLine()
                    ' The whole line becomes the name; no column parsing is applied.
                    Blgdata.G_Name = OpenRec
                    '0-3 構造型式構造形式（0:PC桁、1:RC桁) 
                    OpenRec = Reads.ReadLine()
                    ' Each field is 11 characters wide, so field n (counting from 1) starts at
                    ' column 11*(n-1)+1: that is, columns 1, 12, 23, 34 and so on. Val treats a
                    ' blank field as 0.
                    Blgdata.Kihon.S_Syurui = Val(Mid(OpenRec, 1, 11))
                    ' The value just parsed is replaced, so S_Syurui is 0 after every load,
                    ' whatever the file holds.
                    Blgdata.Kihon.S_Syurui = 0
                    '0-4 配置方向（0:横桟橋、1:縦桟橋）
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.S_Hoko = Val(Mid(OpenRec, 1, 11))
                    ''  2.基本設計  から
                    '2-1  床版   指定なし   指定なし  上部工             　　0-5 Fck（上部工、杭下部工）'kn/m2）
                    OpenRec = Reads.ReadLine()
                    ' Three fields on one line, taken from columns 1, 12 and 23.
                    Blgdata.Kihon.Fck_u = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.Fck_s = Val(Mid(OpenRec, 12, 11))
                    Blgdata.Kihon.Ddmax = Val(Mid(OpenRec, 23, 11))
                    '床版の弾性係数　 kn/m2　'2-2 弾性係数（OpenFileAs）
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Eck = Val(Mid(OpenRec, 1, 11))
                    '軌条の弾性係数　 kn/m2　'2-2 弾性係数（OpenFileAs）
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Ess = Val(Mid(OpenRec, 1, 11))
                    '横荷重  K/KAI 　 kN/m2 　'2-4 設計震度（OpenFileAs）
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Fyk = Val(Mid(OpenRec, 1, 11))
                    '水平震度
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Fuk = Val(Mid(OpenRec, 1, 11))
                    '2-5 主げた断面諸元
                    '2-5a 手摺り　Gh   Ed   Ha   ｈ(M)　'2-5b高欄　Gh　　　Ed　　Ha　　　h(M) （OpenFileAs）
                    For k = 0 To 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.GanmaM(k, 0) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Kihon.GanmaM(k, 1) = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Kihon.GanmaM(k, 2) = Val(Mid(OpenRec, 23, 11))
                    Next k
                    '2-5c床版ｈ
                    For k = 0 To 9 ' Gh,Ed,Ha,h1,h2,h3,h4,h5,h6,(m),
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.GanmaF(k, 0) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Kihon.GanmaF(k, 1) = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Kihon.GanmaF(k, 2) = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Kihon.GanmaF(k, 3) = Val(Mid(OpenRec, 34, 11))
                    Next k
                    '2-5d
                    For k = 0 To 1 ' Gh,Ed,Ha,h1,h2,...,I,(m)
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.GanmaI(k * 3 + 0) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Kihon.GanmaI(k * 3 + 1) = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Kihon.GanmaI(k * 3 + 2) = Val(Mid(OpenRec, 23, 11))
                    Next k
                    '2-5ｅ'2-5ｂ縁端拡張　Gh,Ed,Ha,　h1,h2,
                    For k = 0 To 2 ' 0:上　1;上部中h(m),2:下隅,3:下時(m)
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.GanmaB(k, 0) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Kihon.GanmaB(k, 1) = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Kihon.GanmaB(k, 2) = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Kihon.GanmaB(k, 3) = Val(Mid(OpenRec, 34, 11))
                    Next k
                    '2-6繋船具Ｌ（ｍ)
                    '0-8 床版幅８－６ 床版幅8-6
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.B_Length = Val(Mid(OpenRec, 1, 11))
                    '2-7.１列杭の断面積          ㎡
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.B_Width = Val(Mid(OpenRec, 1, 11))
                    '2-8  上段部　　上段部       上杭           上下長　横幅    縁端拡張長　m2
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Jobu_Up = Val(Mid(OpenRec, 1, 11))
                    '2-9  下段部　  下段部　　                                         m2
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Jobu_Dw = Val(Mid(OpenRec, 1, 11))
                    ''11-2 杭横幅？        杭の横幅　m
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.W_Width = Val(Mid(OpenRec, 1, 11))
                    '4-1 パイル                          0:杭頭固定(5,6列),1;杭頭ピン（4列）
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.W_Cnd = Val(Mid(OpenRec, 1, 11))
                    '4-2 パイル
                    OpenRec = Reads.ReadLine()
                    ' W_JA(0) and W_JA(1) come from two consecutive single-field lines.
                    Blgdata.Kihon.W_JA(0) = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.W_JA(1) = Val(Mid(OpenRec, 1, 11))
                    'ヤング係数 上部工用、杭下部用
                    '2-8～2-9　上段部部　下段部
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.F_Suishin = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.B_Suishin = Val(Mid(OpenRec, 1, 11))
                    '2-10            杭前面から上杭中心　　m　　                        杭後面から上杭中心　m
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.KobaiPos(0) = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.KobaiPos(1) = Val(Mid(OpenRec, 1, 11))
                    '2-11 杭本数           　先端間隔X　本,                     　先端間隔Y　本, 
                    OpenRec = Reads.ReadLine()
                    ' The two pile counts read here size the pile arrays and bound every pile loop
                    ' that follows, so a wrong count shifts all later reads.
                    Blgdata.Kihon.KuiCount(0) = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.KuiCount(1) = Val(Mid(OpenRec, 1, 11))
                    ' ChkKuiCount keeps the counts as loaded, separate from Blgdata.Kihon.
                    ChkKuiCount(0) = Blgdata.Kihon.KuiCount(0)
                    ChkKuiCount(1) = Blgdata.Kihon.KuiCount(1)
                    '杭の先端位置 新規ファイル読込
                    '   基本設計 杭の先端位置
                    ReDim Blgdata.Kihon.T_Kui(Blgdata.Kihon.KuiCount(0) + 1)
                    ReDim Blgdata.Kihon.Y_Kui(Blgdata.Kihon.KuiCount(1) + 1)
                    ReDim T_Pos(Blgdata.Kihon.KuiCount(0) + 1)
                    ReDim Y_Pos(Blgdata.Kihon.KuiCount(1) + 1)
                    ' SAVEDATA is set to True here and again after the pile slots are prepared.
                    SAVEDATA = True 'データなしの場合変化なし
                    '杭配置新規作成、読込み
                    '   杭のデータ設定
                    ReDim Preserve KuiData2(Blgdata.Kihon.KuiCount(0))
                    For i = 0 To Blgdata.Kihon.KuiCount(0)
                        ReDim Preserve KuiData2(i).KRow(Blgdata.Kihon.KuiCount(1))
                        For k = 0 To Blgdata.Kihon.KuiCount(1)
                            Set_Pile_Array(KuiData2(i).KRow(k))
                        Next k
                    Next i
                    '荷重計算データの初期化
                    SAVEDATA = True
                    '2-12                           　杭先端位置Ｘ
                    OpenRec = Reads.ReadLine()
                    ' T_Pos(0) is fixed at 0, and T_Kui(0) is not assigned. After one header line,
                    ' KuiCount(0)+1 position lines are read into indices 1 onward, with each value
                    ' copied into T_Pos.
                    T_Pos(0) = 0.0#
                    For i = 1 To Blgdata.Kihon.KuiCount(0) + 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.T_Kui(i) = Val(Mid(OpenRec, 1, 11))
                        T_Pos(i) = Blgdata.Kihon.T_Kui(i)
                    Next i
                    '2-13杭先端位置Y  m
                    OpenRec = Reads.ReadLine()
                    ' Same layout as the X positions: Y_Pos(0) is 0, then KuiCount(1)+1 lines
                    ' after a header fill indices 1 onward.
                    Y_Pos(0) = 0.0#
                    For i = 1 To Blgdata.Kihon.KuiCount(1) + 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Kihon.Y_Kui(i) = Val(Mid(OpenRec, 1, 11))
                        Y_Pos(i) = Blgdata.Kihon.Y_Kui(i)
                    Next i
                    '2-14                      　　 指定なし
                    '2-15 控え杭の位置（０:縦桟橋内側、１外側）
                    '   基本設計 　000  13　データありの場合、ここで初期化してはいけない。＊
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.UkehariPos = Val(Mid(OpenRec, 1, 11))
                    '2-16  桁　12           桁長（ｍ）。					桁数					断面積（Ｃ
                    '桁の断面積                 Ｌ　         kg　
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Keta = Val(Mid(OpenRec, 1, 11))
                    '2-17                       　　  　　　　　Ｈbot　  kg/m　　                             　Ｈtop 　kg/m　
                    OpenRec = Reads.ReadLine()
                    ' Four fields share this line. Only the first (HoH) and the fourth (Num(1))
                    ' are kept; the second and third go into k and are overwritten.
                    Blgdata.Kihon.HoH = Val(Mid(OpenRec, 1, 11))
                    k = Val(Mid(OpenRec, 12, 11))
                    k = Val(Mid(OpenRec, 23, 11))
                    Blgdata.Num(1) = Val(Mid(OpenRec, 34, 11))
                    '2-18                             　　 　　　kg/m  　                  　     　kg/m  　       
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ' Same four-field layout after one skipped line; Num(0) comes from column 34.
                    ' Num(0) and Num(1) later bound the DHH and DHT loops.
                    Blgdata.Kihon.HoT = Val(Mid(OpenRec, 1, 11))
                    k = Val(Mid(OpenRec, 12, 11))
                    k = Val(Mid(OpenRec, 23, 11))
                    Blgdata.Num(0) = Val(Mid(OpenRec, 34, 11))
                    '2-19   発電機容量KW,           台                                   作動時間Ｈ 
                    OpenRec = Reads.ReadLine()
                    ' One header line is skipped, then three single-value lines follow, then one
                    ' more header before the per-row Fsk blocks.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Denki_Ritsu = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Taiyo_Nensu = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Denki_Nensu = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    ' One Fsk block per row 1..KuiCount(1), stored only under KuiData2(0). Each
                    ' block is a header, a count line Np, then Np lines of four fields. The Fsk
                    ' arrays are not resized here, so Np must fit their existing bounds, or the
                    ' index error goes to the Catch.
                    For i = 1 To Blgdata.Kihon.KuiCount(1)
                        OpenRec = Reads.ReadLine()
                        OpenRec = Reads.ReadLine()
                        KuiData2(0).KRow(i).Fsk.Np = Val(Mid(OpenRec, 1, 11))
                        For J = 1 To KuiData2(0).KRow(i).Fsk.Np
                            OpenRec = Reads.ReadLine()
                            KuiData2(0).KRow(i).Fsk.LvHe(J) = Val(Mid(OpenRec, 1, 11))
                            KuiData2(0).KRow(i).Fsk.DVal(J) = Val(Mid(OpenRec, 12, 11))
                            KuiData2(0).KRow(i).Fsk.Bosk(J) = Val(Mid(OpenRec, 23, 11))
                            KuiData2(0).KRow(i).Fsk.LvSW(J) = Val(Mid(OpenRec, 34, 11))
                            ' 最終縁は必要なし,99909なら初期値を設定していないので、0:最終縁に設定する
                            If KuiData2(0).KRow(i).Fsk.LvHe(J) = 99909 Then
                                KuiData2(0).KRow(i).Fsk.LvSW(J) = 1
                                KuiData2(0).KRow(i).Fsk.LvHe(J) = 0.0#
                            End If
                        Next J
                    Next i
                    ' Bunbo and Jishin are single-field lines; a header line then comes before the
                    ' KuiSun values.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Bunbo = Val(Mid(OpenRec, 1, 11))
                    '地震
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.Jishin = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.KuiSun.KuiTop = Val(Mid(OpenRec, 1, 11))
                    Blgdata.KuiSun.KuiUme = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.KuiSun.Jiju = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    ' KuiBne and SekoHoHo share one line, at columns 1 and 12.
                    Blgdata.KuiSun.KuiBne = Val(Mid(OpenRec, 1, 11))
                    Blgdata.SekoHoHo = Val(Mid(OpenRec, 12, 11))
                    ' J runs over KuiCount(0) and i over KuiCount(1), so the file must list piles
                    ' in that nested order. Each pile is one header plus nine value lines; row 0
                    ' and column 0 are not read here.
                    For J = 1 To Blgdata.Kihon.KuiCount(0)
                        For i = 1 To Blgdata.Kihon.KuiCount(1)
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.kui(0) = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.kui(1) = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.length = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.Keisya = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.Kuikei = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.Atsusa(0) = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.Atsusa(1) = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.HenkaPos = Val(Mid(OpenRec, 1, 11))
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Kui.Ktlog = Val(Mid(OpenRec, 1, 11))
                            ' A positive Ktlog means three extra lines follow, which are skipped.
                            ' With Ktlog 0 they are absent, so the parsed Ktlog decides where the
                            ' next pile starts.
                            If KuiData2(J).KRow(i).Kui.Ktlog > 0 Then
                                OpenRec = Reads.ReadLine()
                                OpenRec = Reads.ReadLine()
                                OpenRec = Reads.ReadLine()
                            End If
                        Next i
                    Next J
                    '20001113適用分 ２－４２ 控え杭位置？
                    OpenRec = Reads.ReadLine()
                    ' After a header, seven single-value lines fill a(0) to a(6).
                    For k = 0 To 6
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.Ukehari.a(k) = Val(Mid(OpenRec, 1, 11))
                    Next k
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Ukehari.Np = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.UkeDan = Val(Mid(OpenRec, 12, 11))
                    ' Dn is kept with Preserve and sized 0..Np. Entries 1..Np each get Init(0) and
                    ' then a and b from columns 1 and 12; index 0 is not touched. With Np = 0 the
                    ' loop is skipped.
                    ReDim Preserve Blgdata.Jobuko.PC.Ukehari.Dn(Blgdata.Jobuko.PC.Ukehari.Np)
                    For k = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.Ukehari.Dn(k).Init(0)
                        Blgdata.Jobuko.PC.Ukehari.Dn(k).a = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.Ukehari.Dn(k).b = Val(Mid(OpenRec, 12, 11))
                    Next k
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.U_Gnma = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    ' TKDan holds two counts, and list k then has TKDan(k) single-value lines; for
                    ' example, TKDan = (2, 3) reads 2 lines and then 3 lines. TKDN is not resized
                    ' here, so the counts must fit its bounds.
                    Blgdata.Jobuko.PC.Bm(0).TKDan(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(0).TKDan(1) = Val(Mid(OpenRec, 12, 11))
                    For k = 0 To 1
                        For J = 0 To Blgdata.Jobuko.PC.Bm(0).TKDan(k) - 1
                            OpenRec = Reads.ReadLine()
                            Blgdata.Jobuko.PC.Bm(0).TKDN(k, J) = Val(Mid(OpenRec, 1, 11))
                        Next J
                    Next k
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(0).ykTK(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(0).ykTK(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(0).ykBh(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(0).ykBh(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(0).jkBh(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(0).jkBh(1) = Val(Mid(OpenRec, 12, 11))
                    ' HTK(0) and HTK(1) are filled here from four fields each; HTK(2) and HTK(3)
                    ' come from the second beam block further down.
                    For k = 0 To 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.HTK(k).TKei = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.HTK(k).Pich = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Jobuko.PC.HTK(k).Angl = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Jobuko.PC.HTK(k).Cple = Val(Mid(OpenRec, 34, 11))
                    Next k
                    ' A header, then HoroNum from its own line.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.HoroNum = Val(Mid(OpenRec, 1, 11))
                    '桁本数
                    OpenRec = Reads.ReadLine()
                    ' Three lines are skipped before H_Gnma.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.H_Gnma = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.HDanse = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.YDanse = Val(Mid(OpenRec, 12, 11))
                    ' HoroCnt, dw_yk(0), dw_yk(1) and bw_yk share one line at columns 1, 12, 23
                    ' and 34.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.HoroCnt = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.dw_yk(0) = Val(Mid(OpenRec, 12, 11))
                    Blgdata.Jobuko.PC.dw_yk(1) = Val(Mid(OpenRec, 23, 11))
                    Blgdata.Jobuko.PC.bw_yk = Val(Mid(OpenRec, 34, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.WM_Hba = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.C_KTKn = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    ' HNum sizes Horo with Preserve to 0..HNum. Entries 1..HNum each get Init(0),
                    ' then a header plus nine value lines; entry 0 is not touched.
                    Blgdata.HNum = Val(Mid(OpenRec, 1, 11))
                    ReDim Preserve Blgdata.Horo(Blgdata.HNum)
                    For N = 1 To Blgdata.HNum
                        Blgdata.Horo(N).Init(0)
                        OpenRec = Reads.ReadLine()
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).GL = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Horo(N).Ny = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Horo(N).p1 = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Horo(N).p2 = Val(Mid(OpenRec, 34, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).SL = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).KS = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).L(0) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).L(1) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).P(0) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).P(1) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).Q(0) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Horo(N).Q(1) = Val(Mid(OpenRec, 1, 11))
                        'データなしの場合（ＰＣ桁）
                        If Blgdata.Horo(N).Ny = 0 Then
                            If Blgdata.Horo(N).SL >= 10 Then
                                Blgdata.Horo(N).Ny = 3
                            Else
                                Blgdata.Horo(N).Ny = 2
                            End If
                        End If
                    Next N
                    ' This second beam block mirrors the Bm(0) block above but writes Bm(1), and
                    ' its HTK lines go to indices 2 and 3 (k + 2).
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.K_Gnma = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.KDanse = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(1).TKDan(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(1).TKDan(1) = Val(Mid(OpenRec, 12, 11))
                    For k = 0 To 1
                        ' As for Bm(0), each list k has TKDan(k) lines, which must fit TKDN's
                        ' existing bounds.
                        For J = 0 To Blgdata.Jobuko.PC.Bm(1).TKDan(k) - 1
                            OpenRec = Reads.ReadLine()
                            Blgdata.Jobuko.PC.Bm(1).TKDN(k, J) = Val(Mid(OpenRec, 1, 11))
                        Next J
                    Next k
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(1).ykTK(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(1).ykTK(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(1).ykBh(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(1).ykBh(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Bm(1).jkBh(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Bm(1).jkBh(1) = Val(Mid(OpenRec, 12, 11))
                    For k = 0 To 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.HTK(k + 2).TKei = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.HTK(k + 2).Pich = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Jobuko.PC.HTK(k + 2).Angl = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Jobuko.PC.HTK(k + 2).Cple = Val(Mid(OpenRec, 34, 11))
                    Next k
                    ' One header line, then two YkoKeta blocks (k = 0 and 1), each a header plus
                    ' six single-value lines for B0, B1 and H0 to H3.
                    OpenRec = Reads.ReadLine()
                    '//////////////////////////////////////////////////////////////////////
                    For k = 0 To 1 'HH/HT
                        OpenRec = Reads.ReadLine()
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.B0(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.B1(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.H0(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.H1(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.H2(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.YkoKeta.H3(k) = Val(Mid(OpenRec, 1, 11))
                    Next k
                    ' Two PStress blocks, each a header, one two-field line (T_Kei and K_Kei),
                    ' then ten single-value lines.
                    OpenRec = Reads.ReadLine()
                    For k = 0 To 1 'HH/HT
                        OpenRec = Reads.ReadLine()
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.T_Kei(k) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.PStress.K_Kei(k) = Val(Mid(OpenRec, 12, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.HHons(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.KOryk(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.InKyd(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.SKOyk(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.S_Oyk(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.S_Kyd(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.R_Rls(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.R_KEc(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.R_Crp(k) = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.PStress.R_Eps(k) = Val(Mid(OpenRec, 1, 11))
                    Next k
                    ' Ten single-value lines for the shared PStress settings, then one line with
                    ' Alph_p and Beta_p at columns 1 and 12.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.Hensn = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.D_Nsu = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.P_Rls = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.P_KEc = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.T_Mss = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.PC_Mk = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.PC_IK = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.T_SET = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.Z_Crp = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.PStress.Z_Eps = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Alph_p = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Jobuko.PC.Beta_p = Val(Mid(OpenRec, 12, 11))
                    ' ChkBm is taken only after both beam blocks are read. Clone copies the
                    ' integer elements, so later edits to Bm leave the snapshot unchanged.
                    For k = 0 To 1
                        ChkBm(k).Init()
                        ChkBm(k).TKDan = CType(Blgdata.Jobuko.PC.Bm(k).TKDan.Clone(), Integer())
                        ChkBm(k).TKDN = CType(Blgdata.Jobuko.PC.Bm(k).TKDN.Clone(), Integer(,))
                    Next k
                    ' One header is skipped; then Pos, then two Tifuku lines with Pattern and
                    ' Haba.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Pos = Val(Mid(OpenRec, 1, 11))
                    For k = 0 To 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.Tifuku(k).Pattern = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.Tifuku(k).Haba = Val(Mid(OpenRec, 12, 11))
                    Next k
                    ' T_Gnma, Hoso_Gnma and HosoAtsu each sit on their own line.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.T_Gnma = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.Hoso_Gnma = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.PC.HosoAtsu = Val(Mid(OpenRec, 1, 11))
                    ' One header is skipped before the five pattern switches; sw_GShgn and
                    ' sw_GRptn share a line.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_EKptn = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_TKptn = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_jKptn = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_GShgn = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.sw_GRptn = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    ' TKz has 6 × 2 × 2 = 24 counted blocks. Each n has one header and each J one
                    ' header; for each m there is a header, then a count line for TDan(J, m), then
                    ' that many lines with Hnsu and Pich. For example, TDan = 3 reads i = 0, 1 and
                    ' 2.
                    For n = 0 To 5
                        OpenRec = Reads.ReadLine()
                        For J = 0 To 1
                            OpenRec = Reads.ReadLine()
                            For m = 0 To 1
                                OpenRec = Reads.ReadLine()
                                OpenRec = Reads.ReadLine()
                                Blgdata.Jobuko.PC.TKz(n).TDan(J, m) = Val(Mid(OpenRec, 1, 11))
                                For i = 0 To Blgdata.Jobuko.PC.TKz(n).TDan(J, m) - 1
                                    OpenRec = Reads.ReadLine()
                                    Blgdata.Jobuko.PC.TKz(n).Hnsu(J, m, i) = Val(Mid(OpenRec, 1, 11))
                                    Blgdata.Jobuko.PC.TKz(n).Pich(J, m, i) = Val(Mid(OpenRec, 12, 11))
                                Next i
                            Next m
                        Next J
                    Next n
                    '杭応力
                    OpenRec = Reads.ReadLine()
                    ' Soil data follows the same pile order as the earlier pile loop: each pile
                    ' has two lines before its count Np, then eight lines per layer.
                    For J = 1 To Blgdata.Kihon.KuiCount(0)
                        For i = 1 To Blgdata.Kihon.KuiCount(1)
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            KuiData2(J).KRow(i).Doso.Np = Val(Mid(OpenRec, 1, 11))
                            For k = 1 To KuiData2(J).KRow(i).Doso.Np
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.Hyoko(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.C0(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                '横方向バネ定数
                                KuiData2(J).KRow(i).Doso.kz(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.CKjun(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.khCal(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.N0(k) = Val(Mid(OpenRec, 1, 11))
                                OpenRec = Reads.ReadLine()
                                ' KH and E0 are read from 21 characters starting at column 1, not
                                ' from the usual 11-character field.
                                KuiData2(J).KRow(i).Doso.KH(k) = Val(Mid(OpenRec, 1, 21))
                                OpenRec = Reads.ReadLine()
                                KuiData2(J).KRow(i).Doso.E0(k) = Val(Mid(OpenRec, 1, 21))
                            Next k
                        Next i
                    Next J
                    ' One header is skipped; then the GPow values follow, with Setgn and FKaju
                    ' sharing a line.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.Wm = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.Hm = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.Kenin = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.Setgn = Val(Mid(OpenRec, 1, 11))
                    Blgdata.GPow.FKaju = Val(Mid(OpenRec, 12, 11))
                    ' The four KT_Name lines are kept whole as text.
                    For i = 0 To 3
                        OpenRec = Reads.ReadLine()
                        Blgdata.GPow.KT_Name(i) = OpenRec
                    Next i
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.Jo_Kju(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.GPow.Jo_Kju(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.sw_yat = Val(Mid(OpenRec, 1, 11))
                    Blgdata.GPow.sw_ycl = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ' PYhh is sized with Preserve to 0..yHH and filled from index 1; PYht below
                    ' follows the same scheme with yHT.
                    Blgdata.GPow.yHH = Val(Mid(OpenRec, 1, 11))
                    ReDim Preserve Blgdata.GPow.PYhh(Blgdata.GPow.yHH)
                    For i = 1 To Blgdata.GPow.yHH
                        OpenRec = Reads.ReadLine()
                        Blgdata.GPow.PYhh(i) = Val(Mid(OpenRec, 1, 11))
                    Next i
                    OpenRec = Reads.ReadLine()
                    Blgdata.GPow.yHT = Val(Mid(OpenRec, 1, 11))
                    ReDim Preserve Blgdata.GPow.PYht(Blgdata.GPow.yHT)
                    For i = 1 To Blgdata.GPow.yHT
                        OpenRec = Reads.ReadLine()
                        Blgdata.GPow.PYht(i) = Val(Mid(OpenRec, 1, 11))
                    Next i
                    ' These snapshots are taken only after both lists are read; Clone copies the
                    ' Double values.
                    ChkyHH = Blgdata.GPow.yHH
                    ChkPYhh = CType(Blgdata.GPow.PYhh.Clone(), Double())
                    ChkyHT = Blgdata.GPow.yHT
                    ChkPYht = CType(Blgdata.GPow.PYht.Clone(), Double())
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ' Redim_TK_Data sizes TK for TKNum entries, filled from 1..TKNum. Each entry
                    ' has a name line, sww, Sers, a ten-field line, and then two TKh and two TKp
                    ' counted lists.
                    Blgdata.TKNum = Val(Mid(OpenRec, 1, 11))
                    Redim_TK_Data(Blgdata.TK, Blgdata.TKNum)
                    For i = 1 To Blgdata.TKNum
                        OpenRec = Reads.ReadLine()
                        Blgdata.TK(i).Name = OpenRec
                        OpenRec = Reads.ReadLine()
                        Blgdata.TK(i).sww = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        Blgdata.TK(i).Sers = Val(Mid(OpenRec, 1, 11))
                        OpenRec = Reads.ReadLine()
                        ' This line holds ten fields at columns 1 + 11n for n = 0..9, so the last
                        ' starts at column 100.
                        Blgdata.TK(i).TK_leng(0) = Val(Mid(OpenRec, 1, 11))
                        Blgdata.TK(i).TK_leng(1) = Val(Mid(OpenRec, 12, 11))
                        Blgdata.TK(i).KntJ = Val(Mid(OpenRec, 23, 11))
                        Blgdata.TK(i).sw_CalB = Val(Mid(OpenRec, 34, 11))
                        Blgdata.TK(i).sw_TKptnB = Val(Mid(OpenRec, 45, 11))
                        Blgdata.TK(i).sw_EKptnB = Val(Mid(OpenRec, 56, 11))
                        Blgdata.TK(i).Sk_Ds_Et(0) = Val(Mid(OpenRec, 67, 11))
                        Blgdata.TK(i).Sk_Ds_Et(1) = Val(Mid(OpenRec, 78, 11))
                        Blgdata.TK(i).Sk_Ds_Ek(0) = Val(Mid(OpenRec, 89, 11))
                        Blgdata.TK(i).Sk_Ds_Ek(1) = Val(Mid(OpenRec, 100, 11))
                        For k = 0 To 1
                            OpenRec = Reads.ReadLine()
                            Blgdata.TK(i).TKh(k).Ns = Val(Mid(OpenRec, 1, 11))
                            ' Each list starts with a count Ns, followed by Ns lines of DDx and
                            ' Dpp; the arrays are not resized here.
                            For J = 1 To Blgdata.TK(i).TKh(k).Ns
                                OpenRec = Reads.ReadLine()
                                Blgdata.TK(i).TKh(k).DDx(J) = Val(Mid(OpenRec, 1, 11))
                                Blgdata.TK(i).TKh(k).Dpp(J) = Val(Mid(OpenRec, 12, 11))
                            Next J
                        Next k
                        For k = 0 To 1
                            OpenRec = Reads.ReadLine()
                            Blgdata.TK(i).TKp(k).Ns = Val(Mid(OpenRec, 1, 11))
                            For J = 1 To Blgdata.TK(i).TKp(k).Ns
                                OpenRec = Reads.ReadLine()
                                Blgdata.TK(i).TKp(k).DDx(J) = Val(Mid(OpenRec, 1, 11))
                                Blgdata.TK(i).TKp(k).Dpp(J) = Val(Mid(OpenRec, 12, 11))
                            Next J
                        Next k
                    Next i
                    ' CHKTK is sized to the same count, and each entry is passed to Copy_to_TK
                    ' along with its Blgdata.TK counterpart.
                    CTKNm = Blgdata.TKNum
                    Redim_TK_Data(CHKTK, CTKNm)
                    For i = 1 To CTKNm
                        Copy_to_TK(CHKTK(i), Blgdata.TK(i))
                    Next i
                    ' This call comes before DHH and DHT are filled. Those arrays are indexed
                    ' below without a ReDim of their own, so they must already cover Num(0) and
                    ' Num(1).
                    Redim_KTDMN_Data_SSKT(0)
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ' DHH: i runs over Num(1). KPHK(0) has Num(0) entries and KPHK(1) has Num(0) -
                    ' 1 entries; for example, Num(0) = 4 gives 4 and 3. Each entry is a header
                    ' line, then an M line, then an S line.
                    For i = 0 To Blgdata.Num(1) - 1
                        OpenRec = Reads.ReadLine()
                        For k = 1 To Blgdata.Num(0)
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                ' Each M and S line holds four pairs. Pair J sits at columns 22J+1
                                ' and 22J+12; for example, J = 3 uses 67 and 78.
                                Blgdata.DHH(i).KPHK(0).Dmn(k).M(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHH(i).KPHK(0).Dmn(k).M(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHH(i).KPHK(0).Dmn(k).S(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHH(i).KPHK(0).Dmn(k).S(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                        Next k
                        For k = 1 To Blgdata.Num(0) - 1
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHH(i).KPHK(1).Dmn(k).M(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHH(i).KPHK(1).Dmn(k).M(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHH(i).KPHK(1).Dmn(k).S(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHH(i).KPHK(1).Dmn(k).S(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                        Next k
                    Next i
                    '2.19  上部工桁断面積  0(from(電橋) 1(holes)
                    OpenRec = Reads.ReadLine()
                    ' DHT swaps the roles of the counts: i runs over Num(0) and k over Num(1),
                    ' with one fewer KPHK(1) entry than KPHK(0).
                    For i = 0 To Blgdata.Num(0) - 1
                        OpenRec = Reads.ReadLine()
                        For k = 1 To Blgdata.Num(1)
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHT(i).KPHK(0).Dmn(k).M(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHT(i).KPHK(0).Dmn(k).M(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHT(i).KPHK(0).Dmn(k).S(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHT(i).KPHK(0).Dmn(k).S(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                        Next k
                        For k = 1 To Blgdata.Num(1) - 1
                            OpenRec = Reads.ReadLine()
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHT(i).KPHK(1).Dmn(k).M(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHT(i).KPHK(1).Dmn(k).M(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                            OpenRec = Reads.ReadLine()
                            For J = 0 To 3
                                Blgdata.DHT(i).KPHK(1).Dmn(k).S(J, 0) = Val(Mid(OpenRec, 22 * J + 1, 11))
                                Blgdata.DHT(i).KPHK(1).Dmn(k).S(J, 1) = Val(Mid(OpenRec, 22 * J + 12, 11))
                            Next J
                        Next k
                    Next i
                    '2-20 各鋼管杭の施工機訓
                    Redim_KMAWS_Data(0)
                    Redim_KMAWS_Data(1)
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ''20-1 地震区分,地盤分類の予備
                    OpenRec = Reads.ReadLine()
                    ' Kke has 7 rows of 16 fields, each 5 characters wide: field J covers columns
                    ' 5J+1 to 5J+5, so J = 15 reads columns 76 to 80. Kss below has 4 rows in the
                    ' same layout.
                    For m = 0 To 6
                        OpenRec = Reads.ReadLine()
                        For J = 0 To 15
                            Blgdata.KpHH.Kke(m, J) = Val(Mid(OpenRec, J * 5 + 1, 5))
                        Next J
                    Next m
                    OpenRec = Reads.ReadLine()
                    For m = 0 To 3
                        OpenRec = Reads.ReadLine()
                        For J = 0 To 15
                            Blgdata.KpHH.Kss(m, J) = Val(Mid(OpenRec, J * 5 + 1, 5))
                        Next J
                    Next m
                    ' Two lines separate the HH tables from the HT tables, which use the same
                    ' layout.
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    For m = 0 To 6
                        OpenRec = Reads.ReadLine()
                        For J = 0 To 15
                            Blgdata.KpHT.Kke(m, J) = Val(Mid(OpenRec, J * 5 + 1, 5))
                        Next J
                    Next m
                    OpenRec = Reads.ReadLine()
                    For m = 0 To 3
                        OpenRec = Reads.ReadLine()
                        For J = 0 To 15
                            Blgdata.KpHT.Kss(m, J) = Val(Mid(OpenRec, J * 5 + 1, 5))
                        Next J
                    Next m
                    ''kmawsが読み込み済みへ
                    Chk_Set_KMAWS_Data()
                    'chkHH,HT = KpHH,HTとする
                    chkHH.Init()
                    chkHH.Kke = CType(Blgdata.KpHH.Kke.Clone(), Integer(,))
                    chkHH.Kss = CType(Blgdata.KpHH.Kss.Clone(), Integer(,))
                    chkHT.Init()
                    chkHT.Kke = CType(Blgdata.KpHT.Kke.Clone(), Integer(,))
                    chkHT.Kss = CType(Blgdata.KpHT.Kss.Clone(), Integer(,))
                    OpenRec = Reads.ReadLine()
                    Blgdata.alf(0) = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.alf(1) = Val(Mid(OpenRec, 1, 11))
                    ' Three switches share this line at columns 1, 12 and 23.
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_CAL_TKK = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.sw_min_TKK = Val(Mid(OpenRec, 12, 11))
                    Blgdata.Kihon.sw_EDIT_HR = Val(Mid(OpenRec, 23, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.sw_Wlim = Val(Mid(OpenRec, 1, 11))
                    OpenRec = Reads.ReadLine()
                    ' Wlim is read row by row from four fields: (0,0), (0,1), (1,0), (1,1).
                    Blgdata.Kihon.Wlim(0, 0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.Wlim(0, 1) = Val(Mid(OpenRec, 12, 11))
                    Blgdata.Kihon.Wlim(1, 0) = Val(Mid(OpenRec, 23, 11))
                    Blgdata.Kihon.Wlim(1, 1) = Val(Mid(OpenRec, 34, 11))
                    OpenRec = Reads.ReadLine()
                    Blgdata.Kihon.EpF(0) = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.EpF(1) = Val(Mid(OpenRec, 12, 11))
                    OpenRec = Reads.ReadLine()
                    ' TKsg and three Ks values share one line at columns 1, 12, 23 and 34.
                    Blgdata.Kihon.TKsg = Val(Mid(OpenRec, 1, 11))
                    Blgdata.Kihon.Ks_PC = Val(Mid(OpenRec, 12, 11))
                    Blgdata.Kihon.Ks_NC = Val(Mid(OpenRec, 23, 11))
                    Blgdata.Kihon.Ks_MC = Val(Mid(OpenRec, 34, 11))
                    OpenRec = Reads.ReadLine()
                    '2-23 杭-桁連結部施工機訓
                    Blgdata.KYT.Init()
                    OpenRec = Reads.ReadLine()
                    For i = 0 To 2
                        OpenRec = Reads.ReadLine()
                        For m = 0 To 2
                            Blgdata.KYT.Kke(i, m) = Val(Mid(OpenRec, 1 + m * 11, 11))
                        Next m
                    Next i
                    OpenRec = Reads.ReadLine()
                    For i = 0 To 2
                        OpenRec = Reads.ReadLine()
                        For m = 0 To 2
                            Blgdata.KYT.Kss(i, m) = Val(Mid(OpenRec, 1 + m * 11, 11))
                        Next m
                    Next i
                    ' Same pattern as the KMAWS tables: the check routine runs first, and then
                    ' chkKYT gets cloned copies.
                    Chk_Set_KMAWS_YKKT_Data()
                    chkKYT.Init()
                    chkKYT.Kke = CType(Blgdata.KYT.Kke.Clone(), Integer(,))
                    chkKYT.Kss = CType(Blgdata.KYT.Kss.Clone(), Integer(,))
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.pHH = Val(Mid(OpenRec, 1, 11))
                    ' ReDim without Preserve gives PJhh indices 0..pHH, filled from 0 to pHH - 1,
                    ' so it is zero-based unlike PYhh. For example, pHH = 2 fills 0 and 1 and
                    ' leaves 2 at its default; pHH = 0 reads no lines.
                    ReDim Blgdata.Jobuko.PJhh(Blgdata.Jobuko.pHH)
                    For i = 0 To Blgdata.Jobuko.pHH - 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PJhh(i) = Val(Mid(OpenRec, 1, 11))
                    Next i
                    OpenRec = Reads.ReadLine()
                    Blgdata.Jobuko.pHT = Val(Mid(OpenRec, 1, 11))
                    ReDim Blgdata.Jobuko.PJht(Blgdata.Jobuko.pHT)
                    For i = 0 To Blgdata.Jobuko.pHT - 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PJht(i) = Val(Mid(OpenRec, 1, 11))
                    Next i
                    ' Counts and cloned integer arrays are kept as the loaded state.
                    ChkpHH = Blgdata.Jobuko.pHH
                    ChkpHT = Blgdata.Jobuko.pHT
                    ChkPJhh = CType(Blgdata.Jobuko.PJhh.Clone(), Integer())
                    ChkPJht = CType(Blgdata.Jobuko.PJht.Clone(), Integer())
                    OpenRec = Reads.ReadLine()
                    ' Two Rin lines, with five fields each at columns 1, 12, 23, 34 and 45; ChkRin
                    ' is then set from Rin.Clone().
                    For k = 0 To 1
                        OpenRec = Reads.ReadLine()
                        Blgdata.Jobuko.PC.Rin(k).Sykt = Val(Mid(OpenRec, 1, 11))
                        Blgdata.Jobuko.PC.Rin(k).KTkn = Val(Mid(OpenRec, 12, 11))
                        Blgdata.Jobuko.PC.Rin(k).Tfk1 = Val(Mid(OpenRec, 23, 11))
                        Blgdata.Jobuko.PC.Rin(k).Tfk2 = Val(Mid(OpenRec, 34, 11))
                        Blgdata.Jobuko.PC.Rin(k).Hoso = Val(Mid(OpenRec, 45, 11))
                    Next k
                    ChkRin = CType(Blgdata.Jobuko.PC.Rin.Clone(), TKju_PC_Data())
                    OpenRec = Reads.ReadLine()
                    OpenRec = Reads.ReadLine()
                    ' J is reused as a count of lines to skip; for example, 5 skips the next five
                    ' lines.
                    J = CInt(Val(Mid(OpenRec, 1, 11)))
                    For k = 0 To J - 1
                        OpenRec = Reads.ReadLine()
                    Next k
                    OpenRec = Reads.ReadLine()
                    ' Peek returns -1 at end of stream, so this trailing SKj section is optional.
                    ' A file that ends before it leaves SKj as it was after the Init(0) call on
                    ' each Dn entry.
                    If Reads.Peek > -1 Then
                        For i = 1 To Blgdata.Jobuko.PC.Ukehari.Np
                            OpenRec = Reads.ReadLine()
                            Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(0) = Val(Mid(OpenRec, 1, 11))
                            Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(1) = Val(Mid(OpenRec, 12, 11))
                            Blgdata.Jobuko.PC.Ukehari.Dn(i).SKj(2) = Val(Mid(OpenRec, 23, 11))
                        Next i
                    End If
                    ' Dispose, which Using calls next, is allowed after Close on a StreamReader.
                    Reads.Close() 'データファイルのクローズ
                    '同じタイトルを名前設定（テキストファイル）
                    frmMain.Text = "PC横桟橋上部工 - " & Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                    ' The current and previous title and folder are set to the same values.
                    PCJ_TKTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                    PCJ_TKFD = PCJ_FPath
                    PCJ_PrvTL = Left(PCJ_FTitle, Len(PCJ_FTitle) - 4)
                    PCJ_PrvFD = PCJ_FPath
                    ' Both dirty flags are cleared so that a freshly opened project counts as
                    ' unchanged.
                    FState.Dirty = 0
                    Dirty_state = 0
                    ' Copy_KuiData runs last, after every KuiData2 section has been read.
                    Copy_KuiData()
                End Using
            Catch ex As Exception
                ' An Open_Flag of 0 means the reader was never created, so any exception from that
                ' step is reported as a missing file.
                If Open_Flag = 0 Then
                    MsgBox("ファイルが見つかりません", MsgBoxStyle.OkOnly, "エラー")
                    OpenFileAs = 1
                Else
                    ' The exception text follows a carriage return in the message. Values assigned
                    ' before the failure, including globals such as the pile arrays, stay in
                    ' place.
                    MsgBox("ファイルの読み込み中にエラーが発生しました" & Chr(13) & ex.Message, MsgBoxStyle.Critical, "ファイルエラー")
                    OpenFileAs = 1
                End If
            End Try
        End Function

    End Module
End Namespace
