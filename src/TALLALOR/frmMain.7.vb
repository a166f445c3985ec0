' Provides status-bar hints, tab and option-button behaviour, help-page lookup and the
' run-calculation command for the main input form. The gm_MSG routines map a control group (sw)
' and a position within it (Index) to a hint in ToolStripStatusLabel1. The tab Enter handlers
' blank that label so a hint from the page just left does not stay on the new one. Option-button
' and mouse-enter handlers keep the Pic_gm90 and Pic_gm91 picture sets apart, showing only the set
' whose option is checked. The calculation button saves the input in PCJ_PATH and runs two
' external programs one after the other with the form disabled, then refreshes tab state; several
' handlers first make PCJ_PATH the current directory because the file names they use carry no
' folder.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System


Namespace JBK_PC
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "フォーム内のみ定数定義"
#End Region

#Region "定義関数群(Sub)"
    ''' <summary>
    ''' Writes the hint for the pile inputs. sw picks the control group, and only sw = 0 reads
    ''' Index; sw 1 to 3 each write one fixed text whatever Index is.
    ''' </summary>
    Private Sub gm_MSG02(ByVal sw As Integer, ByVal Index As Integer)

        ' For example, gm_MSG02(3, 0), called when Bt_gm0010 gains focus, takes the sw = 3 branch
        ' and shows the text about copying corrosion data to every pile.
        If sw = 0 Then
            ' An Index outside 0 to 11 matches no Case, and the label keeps whatever text it
            ' already holds.
            Select Case Index
                Case 0, 1 'コメント"軸方向バネ定数に作用する係数aの考え方を指定します"
                    ToolStripStatusLabel1.Text = "軸方向バネ定数に作用する係数aの考え方を指定します"
                Case 2, 3, 4 'コメント"鋼管杭の打設工法を指定します"
                    ToolStripStatusLabel1.Text = "鋼管杭の打設工法を指定します"
                Case 5, 6 'コメント"杭自重の考慮を指定します"
                    ToolStripStatusLabel1.Text = "杭自重の考慮を指定します"
                Case 7 'コメント"上部工厚の1/2の高さ～杭先端までの杭長を入力します"
                    ToolStripStatusLabel1.Text = "上部工厚の1/2の高さ～杭先端までの杭長を入力します"
                Case 8 'コメント"上部工下端～杭先端までの杭長を入力します（計算時に上部工厚の1/2の高さ～上部工下端までの長さを杭長に付加します）"
                    ToolStripStatusLabel1.Text = "上部工下端～杭先端までの杭長を入力します（計算時に上部工厚の1/2の高さ～上部工下端までの長さを杭長に付加します）"
                Case 9, 10, 11 'コメント"杭の先端条件を指定します"
                    ToolStripStatusLabel1.Text = "杭の先端条件を指定します"
            End Select

        ElseIf sw = 1 Then 'コメント"杭寸法に関する諸元を入力します（ダブルクリックで編集画面が表示されます）"
            ToolStripStatusLabel1.Text = "杭寸法に関する諸元を入力します（ダブルクリックで編集画面が表示されます）"

        ElseIf sw = 2 Then 'コメント"各杭の寸法データを現在表示している寸法データでコピーします"
            ToolStripStatusLabel1.Text = "各杭の寸法データを現在表示している寸法データでコピーします"

        ElseIf sw = 3 Then 'コメント"各杭の腐食データを現在表示しているデータに全てコピーします"
            ToolStripStatusLabel1.Text = "各杭の腐食データを現在表示しているデータに全てコピーします"

        End If

    End Sub

    ''' <summary>
    ''' Uses the same sw/Index scheme for the beam and curb inputs: sw = 0 and sw = 1 branch on
    ''' Index, while sw 2 to 4 ignore it.
    ''' </summary>
    Private Sub gm_MSG03(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0, 1, 2, 3, 4 'コメント"受梁の各諸元（梁長）を入力します"
                    ToolStripStatusLabel1.Text = "受梁の各諸元（梁長）を入力します"
                Case 5, 6 'コメント"受梁の各諸元（断面）を入力します"
                    ToolStripStatusLabel1.Text = "受梁の各諸元（断面）を入力します"
                Case 7 'コメント"受梁の単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "受梁の単位体積重量を入力します"
                ' Indices 8 and 9 set the label to an empty string rather than leaving the
                ' previous hint in place.
                Case 8, 9
                    ToolStripStatusLabel1.Text = ""
                Case 10, 11, 12, 13 'コメント"受梁の有効かぶりを入力します"
                    ToolStripStatusLabel1.Text = "受梁の有効かぶりを入力します"
                Case 14, 15, 16, 17 'コメント"受梁のせん断補強筋に関する諸元を入力します"
                    ToolStripStatusLabel1.Text = "受梁のせん断補強筋に関する諸元を入力します"

                Case 18, 19 'コメント"地覆の幅を入力します"
                    ToolStripStatusLabel1.Text = "地覆の幅を入力します"

                Case 20 'コメント"上部工の舗装厚を入力します"
                    ToolStripStatusLabel1.Text = "上部工の舗装厚を入力します"

                Case 21 'コメント"地覆の単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "地覆の単位体積重量を入力します"

                Case 22 'コメント"舗装の単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "舗装の単位体積重量を入力します"

            End Select

        ElseIf sw = 1 Then

            Select Case Index
                Case 0, 1, 2 'コメント"受梁(水平部)の断面性能の取り方を設定します"
                    ToolStripStatusLabel1.Text = "受梁(水平部)の断面性能の取り方を設定します"
                Case 3, 4, 5, 6 'コメント"地覆の形状を指定します"
                    ToolStripStatusLabel1.Text = "地覆の形状を指定します"
            End Select

        ElseIf sw = 2 Then 'コメント"受梁の各諸元（断面）を入力します"
            ToolStripStatusLabel1.Text = "受梁の各諸元（断面）を入力します"

        ElseIf sw = 3 Then 'コメント"受梁内部の鉄筋の本数を入力します"
            ToolStripStatusLabel1.Text = "受梁内部の鉄筋の本数を入力します"

        ElseIf sw = 4 Then 'コメント"梁のせん断補強筋に関する諸元を入力します"
            ToolStripStatusLabel1.Text = "梁のせん断補強筋に関する諸元を入力します"
        End If

    End Sub

    ''' <summary>
    ''' Holds the largest hint table, for hollow girder, cross beam, joint and prestressing steel
    ''' inputs. Under sw = 0, indices 6 and 7 have no Case, so those controls leave the earlier text
    ''' showing.
    ''' </summary>
    Private Sub gm_MSG04(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0 'コメント"ホロー桁の桁本数を入力します"
                    ToolStripStatusLabel1.Text = "ホロー桁の桁本数を入力します"
                Case 1 'コメント"ホロー桁の単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "ホロー桁の単位体積重量を入力します"
                Case 2 'コメント"桁間コンクリートの単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "桁間コンクリートの単位体積重量を入力します"
                Case 3 'コメント"ホロー桁のヤング係数を入力します"
                    ToolStripStatusLabel1.Text = "ホロー桁のヤング係数を入力します"
                Case 4 'コメント"桁間コンクリートのヤング係数を入力します"
                    ToolStripStatusLabel1.Text = "桁間コンクリートのヤング係数を入力します"
                Case 5 'コメント"連結部の割増厚を入力します"
                    ToolStripStatusLabel1.Text = "連結部の割増厚を入力します"
                Case 8, 9, 10, 11 'コメント"連結部の有効かぶりを入力します"
                    ToolStripStatusLabel1.Text = "連結部の有効かぶりを入力します"
                Case 12, 13, 14, 15 'コメント"横桁の各諸元を入力します（０の場合は内部で自動的に算定します）"
                    ToolStripStatusLabel1.Text = "横桁の各諸元を入力します（０の場合は内部で自動的に算定します）"
                Case 16, 17, 18, 19, 20, 21, 22, 23 'コメント"横桁の各諸元を入力します"
                    ToolStripStatusLabel1.Text = "横桁の各諸元を入力します"
                Case 24, 25 'コメント"連結部のせん断補強筋に関する諸元を入力します"
                    ToolStripStatusLabel1.Text = "連結部のせん断補強筋に関する諸元を入力します"
                Case 26, 27 'コメント"支間部のせん断補強筋に関する諸元を入力します"
                    ToolStripStatusLabel1.Text = "支間部のせん断補強筋に関する諸元を入力します"
                Case 28, 29 'コメント"桁1本当たりのPC鋼材の配置本数を入力します"
                    ToolStripStatusLabel1.Text = "桁1本当たりのPC鋼材の配置本数を入力します"
                Case 30, 31 'コメント"PC鋼材の降伏応力度を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の降伏応力度を入力します"
                Case 32, 33 'コメント"PC鋼材の引張強度を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の引張強度を入力します"
                Case 34, 35 'コメント"PC鋼材の初期緊張応力を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の初期緊張応力を入力します"
                Case 36, 37 'コメント"降伏応力度の制限係数を入力します"
                    ToolStripStatusLabel1.Text = "降伏応力度の制限係数を入力します"
                Case 38, 39 'コメント"引張強度の制限係数を入力します"
                    ToolStripStatusLabel1.Text = "引張強度の制限係数を入力します"
                Case 40 'コメント"PC鋼材の偏心距離を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の偏心距離を入力します"
                Case 41 'コメント"打設経過日数を入力します"
                    ToolStripStatusLabel1.Text = "打設経過日数を入力します"
                Case 42 'コメント"主桁のレラクセーション率を入力します"
                    ToolStripStatusLabel1.Text = "主桁のレラクセーション率を入力します"
                Case 43 'コメント"主桁－コンクリートのヤング係数を入力します"
                    ToolStripStatusLabel1.Text = "主桁－コンクリートのヤング係数を入力します"
                Case 44 'コメント"定着具による摩擦損失率を入力します"
                    ToolStripStatusLabel1.Text = "定着具による摩擦損失率を入力します"
                Case 45 'コメント"PC鋼材1本当たりの摩擦係数を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材1本当たりの摩擦係数を入力します"
                Case 46 'コメント"PC鋼材の引張端からの長さを入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の引張端からの長さを入力します"
                Case 47 'コメント"定着具の標準セット量を入力します"
                    ToolStripStatusLabel1.Text = "定着具の標準セット量を入力します"
                Case 48, 49 'コメント"主桁連結時でのレラクセーション率を入力します"
                    ToolStripStatusLabel1.Text = "主桁連結時でのレラクセーション率を入力します"
                Case 50, 51 'コメント"主桁連結時でのコンクリートのヤング係数を入力します"
                    ToolStripStatusLabel1.Text = "主桁連結時でのコンクリートのヤング係数を入力します"
                Case 52, 53 'コメント"主桁連結後のクリープ係数を入力します"
                    ToolStripStatusLabel1.Text = "主桁連結後のクリープ係数を入力します"
                Case 54, 55 'コメント"主桁連結後の乾燥収縮度を入力します"
                    ToolStripStatusLabel1.Text = "主桁連結後の乾燥収縮度を入力します"
                Case 56 'コメント"クリープ係数の最終値を入力します"
                    ToolStripStatusLabel1.Text = "クリープ係数の最終値を入力します"
                Case 57 'コメント"乾燥収縮度の最終値を入力します"
                    ToolStripStatusLabel1.Text = "乾燥収縮度の最終値を入力します"
                Case 58 'コメント"横桁のヤング係数を入力します"
                    ToolStripStatusLabel1.Text = "横桁のヤング係数を入力します"
                Case 59, 60 'コメント"主桁のせん断の検討で使用する有効高さを入力します"
                    ToolStripStatusLabel1.Text = "主桁のせん断の検討で使用する有効高さを入力します"
                Case 61 'コメント"PC鋼材の応力－ひずみ曲線で用いる係数αを入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の応力－ひずみ曲線で用いる係数αを入力します"
                Case 62 'コメント"PC鋼材の応力－ひずみ曲線で用いる係数βを入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の応力－ひずみ曲線で用いる係数βを入力します"
            End Select

        ElseIf sw = 1 Then
            Select Case Index
                Case 0 'コメント"ホロー桁の断面形状を指定します"
                    ToolStripStatusLabel1.Text = "ホロー桁の断面形状を指定します"
                Case 1 'コメント"連結部のせん断補強筋に関する諸元を入力します"
                    ToolStripStatusLabel1.Text = "連結部のせん断補強筋に関する諸元を入力します"
                Case 2 'コメント"支間部のせん断補強筋に関する諸元を入力します"
                    ToolStripStatusLabel1.Text = "支間部のせん断補強筋に関する諸元を入力します"
                Case 3, 4
                    ToolStripStatusLabel1.Text = "鋼材種類を指定します"
                Case 5, 6
                    ToolStripStatusLabel1.Text = "鋼材径を指定します"
            End Select

        ElseIf sw = 2 Then 'コメント"場所打ち換算断面での桁間部の計算方法を指定します"
            ToolStripStatusLabel1.Text = "場所打ち換算断面での桁間部の計算方法を指定します"

        ElseIf sw = 3 Then 'コメント"連結部内部の鉄筋の本数を入力します"
            ToolStripStatusLabel1.Text = "連結部内部の鉄筋の本数を入力します"
        ElseIf sw = 4 Then
            ToolStripStatusLabel1.Text = "隣径間反力を入力します"
        End If

    End Sub
    Private Sub gm_MSG05(ByVal sw As Integer, ByVal Index As Integer)
    End Sub
    ''' <summary>
    ''' Handles only sw = 0. Select Case matches by value, so listing Index 1 before 0 has no effect
    ''' on the result.
    ''' </summary>
    Private Sub gm_MSG06(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 1 'コメント"現在表示してある土層データを法線直角方向でコピーします"
                    ToolStripStatusLabel1.Text = "現在表示してある土層データを法線直角方向でコピーします"
                Case 0 'コメント"現在表示してある法線直角方向の各土層データを法線平行方向でコピーします"
                    ToolStripStatusLabel1.Text = "現在表示してある法線直角方向の各土層データを法線平行方向でコピーします"
                Case 2 'コメント"各杭の(仮想)地表面を自動的に計算します"
                    ToolStripStatusLabel1.Text = "各杭の(仮想)地表面を自動的に計算します"
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Covers the external-load page: sw = 0 covers the numeric fields, sw = 1 the uplift option
    ''' buttons, and sw = 2 the moving-load selector regardless of Index.
    ''' </summary>
    Private Sub gm_MSG07(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0, 1 'コメント"各条件での上載荷重を入力します"
                    ToolStripStatusLabel1.Text = "各条件での上載荷重を入力します"
                Case 2 'コメント"海水の単位体積重量を入力します"
                    ToolStripStatusLabel1.Text = "海水の単位体積重量を入力します"
                Case 3 'コメント"入射波高を入力します"
                    ToolStripStatusLabel1.Text = "入射波高を入力します"
                Case 4 'コメント"接岸力を入力します"
                    ToolStripStatusLabel1.Text = "接岸力を入力します"
                Case 5 'コメント"牽引力を入力します"
                    ToolStripStatusLabel1.Text = "牽引力を入力します"
                Case 6 'コメント"検討する梁に作用する風荷重を入力します"
                    ToolStripStatusLabel1.Text = "検討する梁に作用する風荷重を入力します"
                Case 7, 8, 9, 10 'コメント"杭頭断面力の名称を入力します"
                    ToolStripStatusLabel1.Text = "杭頭断面力の名称を入力します"
            End Select

        ElseIf sw = 1 Then
            Select Case Index
                Case 0, 1 'コメント"揚圧力の考慮を指定します"
                    ToolStripStatusLabel1.Text = "揚圧力の考慮を指定します"
                Case 2, 3, 4 'コメント"揚圧力の計算式を指定します"
                    ToolStripStatusLabel1.Text = "揚圧力の計算式を指定します"
            End Select

        ElseIf sw = 2 Then 'コメント"梁で使用する移動荷重を選択します"
            ToolStripStatusLabel1.Text = "梁で使用する移動荷重を選択します"

        End If

    End Sub
    ''' <summary>
    ''' Every handled sw value writes an empty string and Index is never read, so a call only clears
    ''' the label; an sw outside 0 to 4 leaves the label unchanged.
    ''' </summary>
    Private Sub gm_MSG08(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            ToolStripStatusLabel1.Text = ""

        ElseIf sw = 1 Then
            ToolStripStatusLabel1.Text = ""

        ElseIf sw = 2 Then
            ToolStripStatusLabel1.Text = ""

        ElseIf sw = 3 Then
            ToolStripStatusLabel1.Text = ""

        ElseIf sw = 4 Then
            ToolStripStatusLabel1.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' sw = 0 splits by Index between the rebar-combination options and the member-check options;
    ''' sw = 1 shows the lower-limit hint whatever Index is.
    ''' </summary>
    Private Sub gm_MSG09(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0, 1 'コメント"鉄筋の組合せ照査方法を指定します"
                    ToolStripStatusLabel1.Text = "鉄筋の組合せ照査方法を指定します"
                Case 2, 3, 4 'コメント"梁－部材の照査方法を指定します"
                    ToolStripStatusLabel1.Text = "梁－部材の照査方法を指定します"
            End Select

        ElseIf sw = 1 Then 'コメント"照査に用いる鉄筋径の下限値を指定します"
            ToolStripStatusLabel1.Text = "照査に用いる鉄筋径の下限値を指定します"

        End If

    End Sub

    ''' <summary>
    ''' Under sw = 0 each Index from 0 to 5 has its own hint. sw = 1 and sw = 2 show fixed texts for
    ''' the load-calculation button and the load-position display.
    ''' </summary>
    Private Sub gm_MSG10(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0 'コメント"梁種類を指定します"
                    ToolStripStatusLabel1.Text = "梁種類を指定します"
                Case 1 'コメント"断面力を指定します"
                    ToolStripStatusLabel1.Text = "断面力を指定します"
                Case 2 'コメント"符号を指定します"
                    ToolStripStatusLabel1.Text = "符号を指定します"
                Case 3 'コメント"方向を指定します"
                    ToolStripStatusLabel1.Text = "方向を指定します"
                Case 4 'コメント"着目点を指定します"
                    ToolStripStatusLabel1.Text = "着目点を指定します"
                Case 5 'コメント"移動荷重を指定します"
                    ToolStripStatusLabel1.Text = "移動荷重を指定します"
            End Select

        ElseIf sw = 1 Then 'コメント"影響線に作用する移動荷重の載荷を計算します"
            ToolStripStatusLabel1.Text = "影響線に作用する移動荷重の載荷を計算します"

        ElseIf sw = 2 Then 'コメント"影響線に載荷した移動荷重の設置位置を表示します（ダブルクリックすると移動荷重１台当たりの断面力が表示されます）"
            ToolStripStatusLabel1.Text = "影響線に載荷した移動荷重の設置位置を表示します（ダブルクリックすると移動荷重１台当たりの断面力が表示されます）"

        End If

    End Sub

    ''' <summary>
    ''' Index ranges group the partial-factor inputs; 37 to 54 and anything above 57 have no Case
    ''' and leave the label as it was.
    ''' </summary>
    Private Sub gm_MSG11(ByVal sw As Integer, ByVal Index As Integer)

        If sw = 0 Then
            Select Case Index
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14 'コメント"荷重係数を入力します"
                    ToolStripStatusLabel1.Text = "荷重係数を入力します"
                Case 15, 16, 17, 18, 19, 20 'コメント"部材係数を入力します"
                    ToolStripStatusLabel1.Text = "部材係数を入力します"
                Case 21, 22, 23, 24 'コメント"材料係数を入力します"
                    ToolStripStatusLabel1.Text = "材料係数を入力します"
                Case 25, 26, 27, 28, 29 'コメント"構造物係数を入力します"
                    ToolStripStatusLabel1.Text = "構造物係数を入力します"
                Case 30, 31, 32, 33 'コメント"許容ひび割れ幅の係数を入力します"
                    ToolStripStatusLabel1.Text = "許容ひび割れ幅の係数を入力します"
                Case 34, 35 'コメント"コンクリートの乾燥収縮及びクリープによるひび割れ幅を考慮するための係数εφを入力します"
                    ToolStripStatusLabel1.Text = "コンクリートの乾燥収縮及びクリープによるひび割れ幅を考慮するための係数εφを入力します"
                Case 36 'コメント"鉄筋応力度増加量の制限値を入力します"
                    ToolStripStatusLabel1.Text = "鉄筋応力度増加量の制限値を入力します"
                Case 55 'コメント"PC鋼材の引張応力度の制限係数を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の引張応力度の制限係数を入力します"
                Case 56 'コメント"PC鋼材の斜め引張応力度の制限係数を入力します"
                    ToolStripStatusLabel1.Text = "PC鋼材の斜め引張応力度の制限係数を入力します"
                Case 57 'コメント"コンクリートの曲げ応力度の制限係数を入力します"
                    ToolStripStatusLabel1.Text = "コンクリートの曲げ応力度の制限係数を入力します"
            End Select

        End If
    End Sub
#End Region

    Private Sub Tab_C007_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_C007.Click

    End Sub

    ''' <summary>
    ''' One Enter handler is shared by all eleven Tab_C pages. sender is late-bound, which Option
    ''' Strict Off permits. Entering Tab_C007 also makes Sb_V_gm and Sb_H_gm visible, and this
    ''' handler never hides them again.
    ''' </summary>
    Private Sub Tab_C000_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_C001.Enter, Tab_C002.Enter, Tab_C003.Enter, Tab_C004.Enter, Tab_C005.Enter, Tab_C006.Enter, Tab_C007.Enter, Tab_C008.Enter, Tab_C009.Enter, Tab_C010.Enter, Tab_C000.Enter
        ToolStripStatusLabel1.Text = ""
        If sender.name = "Tab_C007" Then
            Sb_V_gm.Visible = True
            Sb_H_gm.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Reacts only to Tab_C000, so the parsed Index is always 0 and the inner tab control examined
    ''' is Tab_gm(0).
    ''' </summary>
    Private Sub Tab_C000_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_C000.SelectedIndexChanged
        Dim J As Integer
        Dim Index As Integer
        ' Takes three characters from the sixth position of the control name: "Tab_C000" gives
        ' "000", which Val turns into 0.
        Index = Val(Mid(sender.name, 6, 3))

        ' Chk_PC_Data runs only when the inner tab control moves to its second page (SelectedIndex
        ' 1).
        J = Tab_gm(Index).SelectedIndex
        If J = 1 Then
            Chk_PC_Data()
        End If
    End Sub

    'コメント"H21.2.5追加"
    Private Sub Chk_PC_Data()
        Dim WW1 As String
        Dim WW2 As String

        ' Rebuilds only when the checked option differs from the last one recorded in UkeP_Flg.
        ' Op_gm1(2) corresponds to flag 0 and Op_gm1(3) to flag 1, so moving to the tab again with
        ' the same choice does nothing.
        If (Op_gm1(2).Checked = True And UkeP_Flg <> 0) Or (Op_gm1(3).Checked = True And UkeP_Flg <> 1) Then
            WW1 = Txt_gm01(1).Text
            WW2 = Txt_gm01(2).Text

            ' Both text boxes Txt_gm01(1) and Txt_gm01(2) must be non-empty before
            ' Set_KuiCount_Data is called; otherwise only the flag is updated.
            If WW1 <> "" And WW2 <> "" Then
                ' UKEPOS is set to the opposite of SAVEDATA before each call.
                If SAVEDATA = True Then
                    UKEPOS = False
                Else
                    UKEPOS = True
                End If

                Call Set_KuiCount_Data(0)

                ' UKEPOS is set again before the second call, so that call receives the same value
                ' whatever the first call leaves in it.
                If SAVEDATA = True Then
                    UKEPOS = False
                Else
                    UKEPOS = True
                End If
                Call Set_KuiCount_Data(1)

            End If

            'コメント"H21.3.23追加"
            If Op_gm1(2).Checked = True Then
                ' The flag is recorded even when the text boxes were empty, so the next visit
                ' compares against this choice.
                UkeP_Flg = 0
            Else
                UkeP_Flg = 1
            End If

        End If

    End Sub


    '<summary>
    'メニュー"計算"の"計算結果表示"がクリックされた時の処理
    '</summary>
    'メニュー/計算/計算結果表示
    Private Sub MenuItem_RunDsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_RunDsp.Click
        ' ChkPCJData runs first. The current drive and directory then move to PCJ_PATH, so the
        ' result display runs with that folder as the working directory.
        Call ChkPCJData()
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        FILE_IO_RT.Disp_Rslt()

    End Sub

    '<summary>
    'コマンドボタン"bt_gm0900"がクリックされた時の処理
    '</summary>
    Private Sub Bt_gm0900_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0900.Click

        ' Runs the full calculation. It checks the data, saves the input, runs two external
        ' programs in sequence and then updates the tab management data. Each early exit happens
        ' before any file is deleted.
        Dim PROG As System.Diagnostics.Process
        Dim PROG2 As System.Diagnostics.Process
        Dim J As Integer

        ' If Data_Check returns 1, the click ends before the directory changes or any file is
        ' touched.
        Call ChkPCJData()

        'コメント"H25.2.16追加　複数起動チェック"
        If Data_Check() = 1 Then
            Exit Sub
        End If

        ' The CSV pattern and the calculation file name below carry no folder, so this change
        ' decides where old CSV files are deleted and where the input is saved.
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)

        'コメント"H21.3.18追加----------------------------------------------"
        J = SaveCheck()
        ' If SaveCheck returns 2, the click ends with nothing deleted or run. Otherwise the CSV
        ' files in PCJ_PATH are removed next; the Dir test means Kill is called only when at least
        ' one file matches, because Kill raises an error when its pattern matches nothing.
        If J = 2 Then
            '変更なしは処理を抜ける
            Exit Sub
        End If
        '----------------------------------------------------------------------

        If Dir("*.csv") <> "" Then Kill("*.csv")

        ' Zeroes the numbering counters in FILE_IO_EK and the drawing values in Dan_Draw_EK, so
        ' this run starts from zero instead of continuing from an earlier one.
        FILE_IO_EK.FgNm = 0 'コメント"H23.03.31追加　一覧出力用にNoクリア"
        FILE_IO_EK.HkNm = 0 'コメント"H23.03.31追加　一覧出力用にNoクリア"
        Dan_Draw_EK.PO = 0   'コメント"H23.04.13追加　確認ボタンで作成する場合にクリア必要"
        Dan_Draw_EK.dp = 0   'コメント"H23.04.13追加　確認ボタンで作成する場合にクリア必要"

        'コメント"以下追加(H15.03.05)"
        Cmb90(0) = 0 : Cmb90(1) = 0 : Cmb90(2) = 0 : Cmb90(3) = 0 : Cmb90(4) = 0 : Cmb90(5) = 0
        ' The save to the fixed name PCJ_WIN.CAL, the time and file-name record, and the
        ' FState.CAL reset all happen before either external program is launched.
        Call SaveFileAs("PCJ_WIN.CAL", 1)
        Call Save_TIME_AND_FILEName(0) 'コメント"以下追加(H15.03.05)"
        FState.CAL = 0

        ' The form is disabled while the programs run. WaitForExit blocks this thread, so the
        ' second program starts only after the first exits, and the form cannot repaint or respond
        ' until both have finished.
        Me.Enabled = False

        PROG = System.Diagnostics.Process.Start("PCCreateData.exe")
        PROG.WaitForExit()
        PROG.Close()
        PROG.Dispose()

        PROG2 = System.Diagnostics.Process.Start("PCEffect.exe")
        PROG2.WaitForExit()
        PROG2.Close()
        PROG2.Dispose()

        Me.Enabled = True
        Me.Focus()


        '** 計算時チェックする項目ごとの管理データ変更
        SetTabData(9)

        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Entering any Tab_P page clears the status hint, as Tab_C000_Enter does for the Tab_C pages.
    ''' </summary>
    Private Sub Tab_P000_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_P070.Enter, _
                                                                                            Tab_P080.Enter, Tab_P081.Enter, Tab_P082.Enter, Tab_P090.Enter, Tab_P091.Enter, _
                                                                                            Tab_P100.Enter, Tab_P101.Enter, Tab_P102.Enter, Tab_P000.Enter, Tab_P001.Enter, _
                                                                                            Tab_P002.Enter, Tab_P010.Enter, Tab_P011.Enter, Tab_P020.Enter, Tab_P021.Enter, _
                                                                                            Tab_P022.Enter, Tab_P030.Enter, Tab_P031.Enter, Tab_P032.Enter, Tab_P033.Enter, _
                                                                                            Tab_P040.Enter, Tab_P050.Enter, Tab_P060.Enter, Tab_P061.Enter, Tab_P083.Enter
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub Bt_gm0010_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_gm0010.Enter
        Call gm_MSG02(3, 0)
    End Sub
    ''' <summary>
    ''' Turns the whole result-page control set on or off with one flag. Disabling also empties the
    ''' six Cmb_gm90 lists and blanks the row header and first cell of every GridofTKPos row.
    ''' Enabling restores no content, so a caller that re-enables must refill them itself.
    ''' </summary>
    Private Sub Set_gm9_Enabled(ByVal BOOL As Boolean)
        Dim K As Integer
        For K = 0 To 5
            Cmb_gm90(K).Enabled = BOOL
            If BOOL = False Then
                Cmb_gm90(K).Items.Clear()
            End If
        Next K
        Sb_H_gm10.Enabled = BOOL
        Sb_V_gm10.Enabled = BOOL
        Op_gm0900.Enabled = BOOL
        Op_gm0901.Enabled = BOOL
        Bt_gm0901.Enabled = BOOL
        Bt_gm0910.Enabled = BOOL
        Bt_gm0911.Enabled = BOOL
        Bt_gm0920.Enabled = BOOL
        Bt_gm0921.Enabled = BOOL
        Bt_gm0930.Enabled = BOOL
        Bt_gm0931.Enabled = BOOL
        Bt_gm0940.Enabled = BOOL
        Bt_gm0941.Enabled = BOOL
        Bt_gm0950.Enabled = BOOL
        Bt_gm0951.Enabled = BOOL
        Bt_gm0952.Enabled = BOOL
        Bt_gm0953.Enabled = BOOL
        Bt_gm0960.Enabled = BOOL
        Bt_gm0961.Enabled = BOOL
        Bt_gm0962.Enabled = BOOL
        Bt_gm0963.Enabled = BOOL
        GridofTKPos.Enabled = BOOL
        If BOOL = False Then
            For K = 0 To GridofTKPos.Rows.Count - 1
                GridofTKPos.Rows(K).HeaderCell.Value = ""
                GridofTKPos.Rows(K).Cells(0).Value = ""
            Next K
        End If
        Label135.Enabled = BOOL
        Label136.Enabled = BOOL
        Label137.Enabled = BOOL
        Label138.Enabled = BOOL
        Label139.Enabled = BOOL
        Label140.Enabled = BOOL

    End Sub
    Private Sub Op_gm0005_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0005.CheckedChanged, Op_gm0006.CheckedChanged
        Dim J As Integer
        Dim K As Integer
        ' Mid from the sixth character takes the numeric tail of the sender name: "Op_gm0005"
        ' gives "0005", so K = 0, and "Op_gm0006" gives K = 1.
        K = Val(Mid(sender.name, 6)) - 5
        ' Nothing changes unless Op_gm0(K + 4) is checked. CheckedChanged fires both when a button
        ' gains its check and when it loses it.
        If Op_gm0(K + 4).Checked = False Then Exit Sub
        ' All three Pic_gm90 pictures are hidden first, so that only the Pic_gm91 set stays on
        ' screen. Pic_gm91(K) is then shown and enabled, and the other one is hidden.
        For J = 0 To 2
            Pic_gm90(J).Visible = False
            Pic_gm90(J).Enabled = False
        Next J
        For J = 0 To 1
            If J = K Then
                Pic_gm91(J).Visible = True
                Pic_gm91(J).Enabled = True
            Else
                Pic_gm91(J).Visible = False
                Pic_gm91(J).Enabled = False
            End If
        Next J
    End Sub

    Private Sub Op_gm0014_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0014.CheckedChanged, Op_gm0015.CheckedChanged, Op_gm0016.CheckedChanged
        Dim J As Integer
        Dim K As Integer
        ' Parses the name the same way: Op_gm0014, Op_gm0015 and Op_gm0016 give K = 0, 1 and 2.
        ' The guard checks Op_gm0(K + 6).
        K = Val(Mid(sender.name, 6)) - 14
        If Op_gm0(K + 6).Checked = False Then Exit Sub

        ' Mirrors Op_gm0005_CheckedChanged with the roles swapped: Pic_gm91 is hidden, and only
        ' Pic_gm90(K) of the three is shown and enabled.
        For J = 0 To 1
            Pic_gm91(J).Visible = False
            Pic_gm91(J).Enabled = False
        Next J
        For J = 0 To 2
            If J = K Then
                Pic_gm90(J).Visible = True
                Pic_gm90(J).Enabled = True
            Else
                Pic_gm90(J).Visible = False
                Pic_gm90(J).Enabled = False
            End If
        Next J
    End Sub

    ''' <summary>
    ''' Hovering over the group rebuilds its picture set from the option states rather than from an
    ''' event. Pic_gm91 is hidden, and each Pic_gm90(J) follows Op_gm0(J + 6), the same pairing that
    ''' Op_gm0014_CheckedChanged uses.
    ''' </summary>
    Private Sub GroupBox21_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox21.MouseEnter
        Dim J As Integer
        For J = 0 To 1
            Pic_gm91(J).Visible = False
            Pic_gm91(J).Enabled = False
        Next J

        For J = 0 To 2
            Pic_gm90(J).Visible = Op_gm0(J + 6).Checked
            Pic_gm90(J).Enabled = Op_gm0(J + 6).Checked
        Next J
    End Sub

    ''' <summary>
    ''' The counterpart for the other group: Pic_gm90 is hidden, and each Pic_gm91(J) follows
    ''' Op_gm0(J + 4), the pairing used by Op_gm0005_CheckedChanged.
    ''' </summary>
    Private Sub GroupBox31_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox31.MouseEnter
        Dim J As Integer
        For J = 0 To 2
            Pic_gm90(J).Visible = False
            Pic_gm90(J).Enabled = False
        Next J

        For J = 0 To 1
            Pic_gm91(J).Visible = Op_gm0(J + 4).Checked
            Pic_gm91(J).Enabled = Op_gm0(J + 4).Checked
        Next J
    End Sub

    ''' <summary>
    ''' Cmb_gm0010 and Label25 follow Op_gm0001, and Cmb_gm0011 and Label26 follow Op_gm0002. Both
    ''' controls are updated on either event, so the pair always matches the current checks.
    ''' </summary>
    Private Sub Op_gm0001_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_gm0001.CheckedChanged, Op_gm0002.CheckedChanged
        Cmb_gm0010.Enabled = Op_gm0001.Checked
        Cmb_gm0011.Enabled = Op_gm0002.Checked
        Label25.Enabled = Op_gm0001.Checked
        Label26.Enabled = Op_gm0002.Checked

    End Sub


    'メニュー"終了"の"終了"がクリックされた時の処理
    'メニュー/終了/プログラムの終了
    Private Sub MenuItem_End_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_End.Click
        Me.Close()
    End Sub

    '<summary>
    'コマンドボタン"bt_Help????"がクリックされた時の処理
    '</summary>
    Private Sub Bt_Help0000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Help0000.Click, _
                                                                                                      Bt_Help0001.Click, Bt_Help0002.Click, Bt_Help0100.Click, Bt_Help0101.Click, _
                                                                                                      Bt_Help0200.Click, Bt_Help0201.Click, Bt_Help0202.Click, Bt_Help0300.Click, _
                                                                                                      Bt_Help0301.Click, Bt_Help0302.Click, Bt_Help0303.Click, Bt_Help0400.Click, _
                                                                                                      Bt_Help0500.Click, Bt_Help0600.Click, Bt_Help0601.Click, Bt_Help0700.Click, _
                                                                                                      Bt_Help0800.Click, Bt_Help0801.Click, Bt_Help0802.Click, Bt_Help0803.Click, _
                                                                                                      Bt_Help0900.Click, Bt_Help0901.Click, Bt_Help1000.Click, Bt_Help1001.Click, _
                                                                                                      Bt_Help1002.Click

        Dim lret As Integer
        Dim M As Integer
        Dim N As Integer
        Const SW_SHOW As Short = 5
        ' Help(10, 3) allows rows 0 to 10 and columns 0 to 3. Every button in the Handles list
        ' maps to a filled entry; a name that parsed outside these bounds would raise
        ' IndexOutOfRangeException.
        Dim Help(10, 3) As String
        Dim OpenMessage As String

        ' Characters 8–9 of the button name give the row and characters 10–11 give the column. For
        ' example, "Bt_Help0302" gives M = 3 and N = 2, which selects the cross beam and joint
        ' page.
        M = Val(Mid(sender.name, 8, 2))
        N = Val(Mid(sender.name, 10, 2))
        Help(0, 0) = "第１タブ（条件その１）.htm"
        Help(0, 1) = "第２タブ（条件その２）.htm"
        Help(0, 2) = "第３タブ（条件その３）.htm"
        Help(1, 0) = "第１タブ（杭寸法）.htm"
        Help(1, 1) = "第２タブ（腐食）.htm"
        Help(2, 0) = "第１タブ（形状）.htm"
        Help(2, 1) = "第２タブ（断面諸元）.htm"
        Help(2, 2) = "第３タブ（橋面工）.htm"
        Help(3, 0) = "第１タブ（ホロー桁_断面_）.htm"
        Help(3, 1) = "第２タブ（ホロー桁_桁長_）.htm"
        Help(3, 2) = "第３タブ（横桁・連結部）.htm"
        Help(3, 3) = "第４タブ（PC鋼材・プレストレス）.htm"
        Help(4, 0) = "主桁.htm"
        Help(5, 0) = "土質条件.htm"
        Help(6, 0) = "第１タブ（他外力１）.htm"
        Help(6, 1) = "第２タブ（他外力２）.htm"
        Help(7, 0) = "検討模式図.htm"
        Help(8, 0) = "第１タブ（計算条件１）.htm"
        Help(8, 1) = "第２タブ（計算条件２）.htm"
        Help(8, 2) = "第３タブ（荷重の組合せ－梁・桁）.htm"
        Help(8, 3) = "第４タブ（その他）.htm"
        Help(9, 0) = "第１タブ（計算条件）.htm"
        Help(9, 1) = "第２タブ（計算結果）.htm"
        Help(10, 0) = "第１タブ（部分係数）.htm"
        Help(10, 1) = "第２タブ（使用限界）.htm"
        Help(10, 2) = "第３タブ（疲労限界）.htm"

        ' The working directory moves to PCJ_PATH so that the relative "help\" path is taken from
        ' there. The page is opened with the "open" verb and SW_SHOW, which is 5.
        ChDrive(PCJ_PATH)
        ChDir(PCJ_PATH)
        OpenMessage = "help\" & Help(M, N)
        lret = Include.ShellExecute(Include.GetDesktopWindow(), "open", OpenMessage, Nothing, Nothing, SW_SHOW)

    End Sub

    ''' <summary>
    ''' Entering a cell in either grid hides and disables Pic_gm(6) and makes Pic_gm(7) visible; the
    ''' Enabled state of Pic_gm(7) is left as it was.
    ''' </summary>
    Private Sub GridofTKNum2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofTKNum2.CellEnter, GridofTKNum3.CellEnter
        Dim J As Integer
        J = Val(Mid(sender.name, 12))
        Pic_gm(6).Visible = False
        Pic_gm(6).Enabled = False
        Pic_gm(7).Visible = True
    End Sub

    Private Sub Gpb_gm200_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gpb_gm200.Enter

    End Sub

    ''' <summary>
    ''' Redraws on every cell entry by passing Pic_bm(2) and Pic_gm(2) to DrawUkehari_D.
    ''' </summary>
    Private Sub GridofGLength_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridofGLength.CellEnter
        DrawUkehari_D(Pic_bm(2), Pic_gm(2))
    End Sub

    Private Sub Pic_gm0023_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_gm0023.Paint

    End Sub

    Private Sub Pic_gm0022_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_gm0022.Paint

    End Sub

    Private Sub Pic_gm0010_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_gm0010.Paint

    End Sub

#Region "解析介在杭Grid"
    ''' <summary>
    ''' Toggling the check re-runs the width calculation for GridofHoroLen, so the two optional
    ''' columns and the grid width change together.
    ''' </summary>
    Private Sub Chk_gm0200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_gm0200.CheckedChanged
        Set_Grid_HoroLen_Width(GridofHoroLen)
    End Sub

    ''' <summary>
    ''' Shows or hides columns 12 and 13 according to Chk_gm0200 and sizes the grid to fit its
    ''' visible columns. The width is computed as if every visible column were as wide as column 0.
    ''' </summary>
    Private Sub Set_Grid_HoroLen_Width(ByVal Grid As AEC_GRID)
        Dim iWidth As Integer

        ' Moves the current cell to column 0 of row HGyo - 1 first. HGyo must be between 1 and the
        ' row count, or Item raises an out-of-range error.
        Grid.CurrentCell = Grid.Item(0, HGyo - 1)
        Grid.Columns.Item(12).Visible = Chk_gm0200.Checked
        Grid.Columns.Item(13).Visible = Chk_gm0200.Checked

        ' iWidth counts the columns to fit: a base of 10 when PC_SW_SPn is 0 and 12 otherwise,
        ' plus 2 when columns 12 and 13 are shown.
        If PC_SW_SPn = 0 Then
            If Chk_gm0200.Checked = False Then
                iWidth = 10
            Else
                iWidth = 12
            End If
        Else
            If Chk_gm0200.Checked = False Then
                iWidth = 12
            Else
                iWidth = 14
            End If
        End If
        ' Example: RowHeadersWidth 41, a column 0 width of 60, PC_SW_SPn = 0 and the box checked
        ' give 41 + 60 × 12 + 2 = 763. With six or more rows, 17 is added, giving 780.
        If Grid.RowCount > 5 Then
            Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width * iWidth + 2 + 17
        Else
            Grid.Width = Grid.RowHeadersWidth + Grid.Columns(0).Width * iWidth + 2
        End If
    End Sub
#End Region

End Class
End Namespace
