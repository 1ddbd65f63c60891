' Sets which discount buttons and the trade-in amount box on faMain are enabled, and colours two
' result labels, using amounts already shown on that form. The first block reads the sign of
' lblPayOverOrMinus and slot 1 of the trade-in name, appraisal and tax category arrays. The second
' block compares the budget entry with lblYosanKafusoku. The form's labels must be filled before
' this runs, because it only reads them.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Module MjVariable
    '=======================================================================================
    '   名前    : S_faMain_NebikiBtnControl
    '   機能    : 値引き結果ボタン制御
    '   返り値  : なし
    '   機能説明: 見積もり処理画面の詳細ボタンを制御する。
    '   修正履歴:   2004/10/27 Create
    '               2005/08/30 Modify   車下取り車名文字数変更
    '=======================================================================================
    Public Sub S_faMain_NebikiBtnControl()
        '見積もり内訳と実際の見積もり額の比較
        If IsNumeric(faMain.lblPayOverOrMinus.Text) = True Then
            '見積もりと実際の支払額が一致＝0
            If CDbl(faMain.lblPayOverOrMinus.Text) = 0 Then
                ' A difference of exactly zero means a match, so both discount buttons are
                ' disabled whatever the trade-in data, but the trade-in amount box may still be
                ' enabled below.
                faMain.lblPayKafuzoku.Text = "一致"
                '値引きボタンのEnableの状態を変更
                faMain.CmdNebikiShiharaigaku.Enabled = False
                faMain.CmdNebikiShitadori.Enabled = False
                ' FromOle reads the value in BGR order, so &HFF0000 is blue, &H8000& green and
                ' &HFF red.
                faMain.lblPayKafuzoku.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)    '青
                '下取り情報の確認
                If Trim(PubStr下取車名(1) & Space(1)) <> "" Or PubDecW下取車査定額(1) <> 0 Then
                    '課税事業者区分０の時は金額欄をEnableに
                    If PubStr課税事業者区分(1) = "0" Then
                        ' Adding a space before Trim makes a Nothing name count as empty rather
                        ' than fail. A trade-in exists if slot 1 has a name or a non-zero
                        ' appraisal, and only tax category "0" allows its amount to be edited.
                        faMain.txtPayShitadoriCarKin.Enabled = True
                    Else
                        faMain.txtPayShitadoriCarKin.Enabled = False
                    End If
                Else
                    '下取車登録なしならば修正不可にしておく
                    faMain.txtPayShitadoriCarKin.Enabled = False
                End If

            ElseIf CDbl(faMain.lblPayOverOrMinus.Text) > 0 Then
                '超過の場合、値引きボタンを押してそちらの処理へ
                faMain.lblPayKafuzoku.Text = "超過"
                '値引き支払総額のボタンを使用可
                faMain.CmdNebikiShiharaigaku.Enabled = True
                '下取り情報の確認
                If Trim(PubStr下取車名(1) & Space(1)) <> "" Or PubDecW下取車査定額(1) <> 0 Then
                    '課税事業者区分０の時はボタンEnable
                    If PubStr課税事業者区分(1) = "0" Then
                        ' Whether over or short, the trade-in button and amount box share one
                        ' state: both on only for a registered trade-in with tax category "0",
                        ' both off otherwise.
                        faMain.CmdNebikiShitadori.Enabled = True
                        faMain.txtPayShitadoriCarKin.Enabled = True
                    Else
                        faMain.CmdNebikiShitadori.Enabled = False
                        faMain.txtPayShitadoriCarKin.Enabled = False
                    End If
                Else
                    '下取車登録なしならば修正不可にしておく
                    faMain.CmdNebikiShitadori.Enabled = False
                    faMain.txtPayShitadoriCarKin.Enabled = False
                End If
                faMain.lblPayKafuzoku.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000&)    '緑

            Else
                ' Any negative difference lands here; for example "-1500" gives 不足 in red with the
                ' total-payment discount button enabled.
                faMain.lblPayKafuzoku.Text = "不足"
                '値引き支払総額のボタンを使用可
                faMain.CmdNebikiShiharaigaku.Enabled = True
                '下取り情報の確認
                If Trim(PubStr下取車名(1) & Space(1)) <> "" Or PubDecW下取車査定額(1) <> 0 Then
                    '課税事業者区分０の時はボタンEnable
                    If PubStr課税事業者区分(1) = "0" Then
                        faMain.CmdNebikiShitadori.Enabled = True
                        faMain.txtPayShitadoriCarKin.Enabled = True
                    Else
                        faMain.CmdNebikiShitadori.Enabled = False
                        faMain.txtPayShitadoriCarKin.Enabled = False
                    End If
                Else
                    '下取車登録なしならば修正不可にしておく
                    faMain.CmdNebikiShitadori.Enabled = False
                    faMain.txtPayShitadoriCarKin.Enabled = False
                End If
                faMain.lblPayKafuzoku.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)      '赤
            End If
        End If


        '下取り車を差っ引いた金額と予算の比較
        faMain.lblKafusoku.Text = ""                    '比較結果ラベルクリア
        ' If the first block's text is not numeric, its controls keep their earlier state. This
        ' block resets first instead, so any failed check below leaves a blank white label and a
        ' disabled budget button.
        faMain.lblKafusoku.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF) '白
        faMain.CmdNebikiYosan.Enabled = False           '不足額0時には値引きボタンは使用不可

        If IsNumeric(faMain.txtGoyosanKin.Text) = True Then
            ' A zero budget such as "0" skips the comparison and keeps the reset state.
            If CDbl(faMain.txtGoyosanKin.Text) <> 0 Then
                If IsNumeric(faMain.lblYosanKafusoku.Text) = True Then
                    'ＯＫなら見積もり額と実際の金額を比較
                    '実際の支払額と見積もり額が一致＝0
                    If CDbl(faMain.lblYosanKafusoku.Text) = 0 Then
                        faMain.lblKafusoku.Text = "一致"
                        faMain.CmdNebikiYosan.Enabled = False           '不足額0時には値引きボタンは使用不可
                        faMain.lblKafusoku.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)   '青

                    ElseIf CDbl(faMain.lblYosanKafusoku.Text) > 0 Then
                        '超過
                        faMain.lblKafusoku.Text = "超過"
                        faMain.CmdNebikiYosan.Enabled = False           '不足額ボタンは使用不可
                        faMain.lblKafusoku.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000&)    '緑

                    Else
                        '不足
                        faMain.lblKafusoku.Text = "不足"
                        ' Only a negative shortfall, e.g. "-2000", enables the budget discount
                        ' button; zero or positive keeps it disabled.
                        faMain.CmdNebikiYosan.Enabled = True            '不足額ボタンは使用可
                        faMain.lblKafusoku.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)       '赤

                    End If
                End If
            End If
        End If
    End Sub
End Module
