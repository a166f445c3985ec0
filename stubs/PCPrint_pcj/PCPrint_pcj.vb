' Stand-in for PCPrint_pcj.exe, the maker's report printer (帳票印刷 starts it after deleting
' *.pfm, *.pdt and Z*.pzk and writing Pnt_FLG, then starts VIEWAEC2.EXE). It is not rebuilt:
' this stand-in writes a plain text report of the project's title and main values.
' Reads : Pnt_FLG (印刷区分, cols 1-11), PCJ_WIN.CAL (project), CAL_DATA (検討方向・種類),
'         TIMEDATE (計算日時, 2 lines).
' Writes: PCJ_WIN.pdt  the report (Shift-JIS text, one line per row)
'         PCJ_WIN.pfm  its page form: report file name, paper, lines per page, page count
Namespace JBK_PC
Module PCPrint_pcj

    Private Const GYO As Integer = 60   '1ページの行数

    Function Main() As Integer
        Dim T As New List(Of String)
        Dim Flg As String = "0"
        Dim Tm() As String = {"", ""}
        Dim i, us As Integer
        Dim X() As Double

        If Read_PCJ("PCJ_WIN.CAL") <> 0 Then
            Console.WriteLine("PCPrint_pcj: PCJ_WIN.CAL を読めません")
            Return 1
        End If
        If Read_CAL("CAL_DATA") <> 0 Then
            VB_Hk = S_Hoko
            If S_Hoko = UkehariPos Then VB_Ps = 0 Else VB_Ps = 1
        End If
        Try
            Flg = CStr(Fld(IO.File.ReadAllLines("Pnt_FLG")(0), 0))
        Catch ex As Exception
        End Try
        Try
            Tm = IO.File.ReadAllLines("TIMEDATE")
        Catch ex As Exception
        End Try

        T.Add("PC横桟橋上部工　計算書")
        T.Add("")
        T.Add("タイトル　　　　　：" & G_Name)
        T.Add("データバージョン　：" & SYS_VER)
        T.Add("計算日時　　　　　：" & String.Join(" ", Tm))
        T.Add("印刷区分　　　　　：" & Flg)
        T.Add("検討方向　　　　　：" & If(VB_Hk = 0, "法線直角方向", "法線平行方向"))
        T.Add("検討対象　　　　　：" & If(VB_Ps = 0, "受梁", "主桁（ホロー桁）"))
        T.Add("")
        T.Add("１．桟橋諸元")
        T.Add("　延長　　　　　　" & ValToStr(B_Length, "0.000", 11) & " m")
        T.Add("　幅　　　　　　　" & ValToStr(B_Width, "0.000", 11) & " m")
        T.Add("　上部工天端高　　" & ValToStr(Jobu_Up, "0.000", 11) & " m")
        T.Add("　上部工下端高　　" & ValToStr(Jobu_Dw, "0.000", 11) & " m")
        T.Add("　杭の列数　　　　法線平行方向 " & KuiCount(0) & " 列、法線直角方向 " & KuiCount(1) & " 列")
        T.Add("　杭位置（法線平行方向）" & Pos_Str(T_Pos, KuiCount(0)))
        T.Add("　杭位置（法線直角方向）" & Pos_Str(Y_Pos, KuiCount(1)))
        T.Add("")
        T.Add("２．材料")
        T.Add("　コンクリートの設計基準強度" & ValToStr(Fck_u, "0.0", 11) & " N/mm2")
        T.Add("　コンクリートのヤング係数　" & ValToStr(Eck, "0.000", 11) & " kN/mm2")
        T.Add("　鋼材のヤング係数　　　　　" & ValToStr(Ess, "0.000", 11) & " kN/mm2")
        T.Add("　鉄筋の降伏強度　　　　　　" & ValToStr(Fyk, "0.0", 11) & " N/mm2")
        T.Add("")
        T.Add("３．杭寸法")
        T.Add("　　位置　　　　　　 杭全長(m)   杭径(mm)  肉厚上(mm)  肉厚下(mm)")
        For i = 1 To KuiCount(0)
            For us = 1 To KuiCount(1)
                T.Add("　平" & ValToStr(i, "0", 3) & "　直" & ValToStr(us, "0", 3) & "　　" &
                      ValToStr(Kui(i, us).length, "0.000", 11) & ValToStr(Kui(i, us).Kuikei, "0.0", 11) &
                      ValToStr(Kui(i, us).Atsusa(0), "0.0", 11) & ValToStr(Kui(i, us).Atsusa(1), "0.0", 11))
            Next us
        Next i
        T.Add("")
        T.Add("４．検討方向の支点と支間")
        X = Sup_Pos(VB_Hk)
        For i = 0 To X.Length - 1
            T.Add("　支点" & ValToStr(i + 1, "0", 3) & "　位置" & ValToStr(X(i), "0.000", 11) & " m")
        Next i
        For i = 0 To X.Length - 2
            T.Add("　支間" & ValToStr(i + 1, "0", 3) & "　長さ" & ValToStr(X(i + 1) - X(i), "0.000", 11) & " m")
        Next i
        T.Add("")
        T.Add("５．ホロー桁")
        For i = 1 To HNum
            T.Add("　桁" & ValToStr(i, "0", 3) & "　桁長" & ValToStr(Horo_SL(i), "0.000", 11) & " m　計算支間長" & ValToStr(Horo_KS(i), "0.000", 11) & " m")
        Next i
        T.Add("")
        T.Add("６．移動荷重")
        For i = 1 To TKNum
            T.Add("　" & ValToStr(i, "0", 3) & "　" & TK_Name(i))
        Next i

        Write_Lines("PCJ_WIN.pdt", T)
        Write_Lines("PCJ_WIN.pfm", New String() {"PCJ_WIN.pdt", "A4", CStr(GYO), CStr((T.Count + GYO - 1) \ GYO)})
        Return 0
    End Function

    '杭位置の並び
    Private Function Pos_Str(ByVal P() As Double, ByVal n As Integer) As String
        Dim s As String = ""
        Dim i As Integer
        For i = 1 To n
            s = s & ValToStr(P(i), "0.000", 9)
        Next i
        Return s & " m"
    End Function

End Module
End Namespace
