' Buttons on this result form save and reload the main girder's rebar diameter data through the
' file Syk_tkn_data.csB under PCJ_PATH. A reload reads the saved data, recalculates the values
' that depend on it, refreshes the grids, and then refreshes the open list dialog.
Option Strict Off
Option Explicit On
Namespace JBK_PC
Partial Public Class frmRslt
	Inherits System.Windows.Forms.Form

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub Bt_Rd002_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_Rd002.Click, Bt_Rd003.Click, Bt_Rd004.Click, Bt_Rd005.Click
		Dim i, j As Integer
		' Chk_ReadData_Rslt returns True when the saved file is missing, so loading stops before
		' anything is read.
		If Chk_ReadData_Rslt(PCJ_PATH & "\Syk_tkn_data.csB") Then
			MsgBox("主桁の配筋データの読込を行うファイルが見つかりません" & vbCr & "「計算結果読込」をする前に" & vbCr & "「計算結果保存」を行って下さい", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "注意")
			Exit Sub
		End If

		If MsgBox("以前保存した主桁の鉄筋径に関するデータを読み込みます" & vbCr & "よろしいですか", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then Exit Sub

		Call ReadData_Rslt_Sk_Bp()

		' Recalculation runs for both i values and for every entry counted by khn.m_in(2), before
		' the grids show the results.
		For i = 0 To 1
			For j = 0 To khn.m_in(2) - 1
				Cal_Genk_SY(i, j)
			Next
		Next i


		' Grids are paired with combo slots: grids 0 and 2 use slot 0, grids 1 and 3 use slot 1,
		' grids 4 and 6 use slot 2, and grids 5, 7, 8 and 9 use slot 3.
		Set_Grid_Genk_Data_SY(0, khn.CmbG2(0), khn.CmbNz(khn.CmbG1(0)))
		Set_Grid_Genk_Data_SY(2, khn.CmbG2(0), khn.CmbNz(khn.CmbG1(0)))
		Set_Grid_Genk_Data_SY(1, khn.CmbG2(1), khn.CmbNz(khn.CmbG1(1)))
		Set_Grid_Genk_Data_SY(3, khn.CmbG2(1), khn.CmbNz(khn.CmbG1(1)))
		Set_Grid_Genk_Data_SY(4, khn.CmbG2(2), khn.CmbNz(khn.CmbG1(2)))
		Set_Grid_Genk_Data_SY(6, khn.CmbG2(2), khn.CmbNz(khn.CmbG1(2)))
		Set_Grid_Genk_Data_SY(5, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
		Set_Grid_Genk_Data_SY(7, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
		Set_Grid_Genk_Data_SY(8, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))
		Set_Grid_Genk_Data_SY(9, khn.CmbG2(3), khn.CmbNz(khn.CmbG1(3)))

		If Dlg_RT_Flg Then
			For i = 1 To 3
				frmRTList.Set_Grid_Rslt(i)
			Next
		End If
	End Sub

	Private Sub Bt_Sv002_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bt_Sv002.Click, Bt_Sv003.Click, Bt_Sv004.Click, Bt_Sv005.Click
		' True here means no earlier save exists, so the warning about overwriting is only shown
		' when a file will be replaced.
		If Chk_ReadData_Rslt(PCJ_PATH & "\Syk_tkn_data.csB") Then
			If MsgBox("現在の主桁の鉄筋径に関するデータを保存します" & vbCr & "よろしいですか", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then Exit Sub
		Else
			If MsgBox("現在の主桁の鉄筋径に関するデータを保存します" & vbCr & "以前保存したデータはなくなります" & vbCr & "よろしいですか", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then Exit Sub
		End If
		Call SaveData_Rslt_Sk_Bp()
	End Sub

	Private Sub Cmb_Edt003_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Edt003.SelectedIndexChanged

	End Sub

	Private Sub Tool_Bt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Bt1.Click

	End Sub
End Class
End Namespace
