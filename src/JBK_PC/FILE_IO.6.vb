' Makes a backup of the pile data grid by copying KuiData2 into PKuiData, sized by the two counts
' in Blgdata.Kihon.KuiCount. Row 0 of the grid holds the per-column pile-head settings (Fsk) and
' steel pipe settings (Seko). Rows 1 and up hold the pile arrangement (Kui) and soil layer (Doso)
' data. The dimensions used are then stored in ChkTPos and ChkYPos.
Option Strict Off
Option Explicit On
Namespace JBK_PC
Partial Module FILE_IO

    '==========================================================
    '　杭データの二次元配列のバックアップをとる
    '==========================================================
    Private Sub Copy_KuiData()
        Dim ty, xx As Integer

        '配列サイズの拡張
        ReDim Preserve PKuiData(Blgdata.Kihon.KuiCount(0))
        For ty = 0 To Blgdata.Kihon.KuiCount(0)
            ReDim Preserve PKuiData(ty).KRow(Blgdata.Kihon.KuiCount(1))
        Next


        '
        ' 杭頭部の諸元データ
        '     杭頭部データ該当ページのデータを取得
        '
        For xx = 1 To Blgdata.Kihon.KuiCount(1)

            ' 杭頭部の基本設定条件データの配列

            PKuiData(0).KRow(xx).Fsk.Np = KuiData2(0).KRow(xx).Fsk.Np
            ' Cloning gives the backup its own element arrays, so later edits to KuiData2 do not
            ' show through. Any of these arrays left as Nothing throws a NullReferenceException
            ' here.
            PKuiData(0).KRow(xx).Fsk.Bosk = CType(KuiData2(0).KRow(xx).Fsk.Bosk.Clone(), Integer())
            PKuiData(0).KRow(xx).Fsk.DVal = CType(KuiData2(0).KRow(xx).Fsk.DVal.Clone(), Double())
            PKuiData(0).KRow(xx).Fsk.LvHe = CType(KuiData2(0).KRow(xx).Fsk.LvHe.Clone(), Double())
            PKuiData(0).KRow(xx).Fsk.LvSW = CType(KuiData2(0).KRow(xx).Fsk.LvSW.Clone(), Integer())
        Next

        ' 杭配列諸元データ
        For ty = 1 To Blgdata.Kihon.KuiCount(0)
            ' The loops start at 1, so row 0 and column 0 never receive Kui or Doso data. KuiData2
            ' must be at least as large as the counts, or the indexing throws.
            For xx = 1 To Blgdata.Kihon.KuiCount(1)
                ' Kui 杭配列条件データの配列
                PKuiData(ty).KRow(xx).Kui.kui = CType(KuiData2(ty).KRow(xx).Kui.kui.Clone(), Integer())
                PKuiData(ty).KRow(xx).Kui.Atsusa = CType(KuiData2(ty).KRow(xx).Kui.Atsusa.Clone(), Double())
                ' Single values are copied by plain assignment.
                PKuiData(ty).KRow(xx).Kui.length = KuiData2(ty).KRow(xx).Kui.length
                PKuiData(ty).KRow(xx).Kui.Keisya = KuiData2(ty).KRow(xx).Kui.Keisya
                PKuiData(ty).KRow(xx).Kui.Ktlog = KuiData2(ty).KRow(xx).Kui.Ktlog
                PKuiData(ty).KRow(xx).Kui.Kuikei = KuiData2(ty).KRow(xx).Kui.Kuikei
                PKuiData(ty).KRow(xx).Kui.HenkaPos = KuiData2(ty).KRow(xx).Kui.HenkaPos
            Next
        Next

        ' セット鋼管杭条件データの配列
        For xx = 1 To Blgdata.Kihon.KuiCount(1)
            PKuiData(0).KRow(xx).Seko.p = CType(KuiData2(0).KRow(xx).Seko.p.Clone(), Double())
            PKuiData(0).KRow(xx).Seko.q = CType(KuiData2(0).KRow(xx).Seko.q.Clone(), Double())
            PKuiData(0).KRow(xx).Seko.r = CType(KuiData2(0).KRow(xx).Seko.r.Clone(), Double())
        Next

        ' 杭配列 相互干渉諸元データ
        For ty = 1 To Blgdata.Kihon.KuiCount(0)
            For xx = 1 To Blgdata.Kihon.KuiCount(1)
                PKuiData(ty).KRow(xx).Doso.Np = KuiData2(ty).KRow(xx).Doso.Np
                PKuiData(ty).KRow(xx).Doso.Hyoko = CType(KuiData2(ty).KRow(xx).Doso.Hyoko.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.C0 = CType(KuiData2(ty).KRow(xx).Doso.C0.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.CKjun = CType(KuiData2(ty).KRow(xx).Doso.CKjun.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.kz = CType(KuiData2(ty).KRow(xx).Doso.kz.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.khCal = CType(KuiData2(ty).KRow(xx).Doso.khCal.Clone(), Integer())
                PKuiData(ty).KRow(xx).Doso.N0 = CType(KuiData2(ty).KRow(xx).Doso.N0.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.KH = CType(KuiData2(ty).KRow(xx).Doso.KH.Clone(), Double())
                PKuiData(ty).KRow(xx).Doso.E0 = CType(KuiData2(ty).KRow(xx).Doso.E0.Clone(), Double())
            Next
        Next

        ' These record the grid size that the backup was taken with.
        ChkTPos = Blgdata.Kihon.KuiCount(0)
        ChkYPos = Blgdata.Kihon.KuiCount(1)

    End Sub

End Module
End Namespace
