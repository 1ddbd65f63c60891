' Checks whether a sales slip's stored tax rate, tax method and rounding rule still match the
' system's current settings, and then either keeps the slip as it is or reprices its taxable lines
' to the system settings and re-totals the slip onto the form's summary labels. The slip settings
' and their system counterparts (the fields ending in S) are shared MjMyPrj fields. The line data
' sit in parallel MjMyPrj arrays, each walked from index 1 to the upper bound of
' PubIntMfShohinIdKey. ObjIntJobMode decides whether the user is asked, only told, or not involved
' at all. The repricing loops read the slip's own settings, so those are overwritten with the
' system values only after the loops. The slip-level tax that follows is then worked out with the
' system values. S_SetInfoLabel shows the closing status line.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 売上　税処理チェックルーチン
    ''' </summary>
    ''' <returns>True:OK　False:NG</returns>
    Private Function P_TaxCheckRule() As Boolean

        ' Holds the message text, which is built up line by line, for whichever dialog the job
        ' mode calls for.
        Dim strWork001 As String
        Dim intLoopCnt As Integer

        ' Slip subtotal; whether tax is added to it or taken out of it depends on the tax method.
        Dim dblTmpTotalV1 As Double

        ' Running sums over non-discount lines, split into taxable and non-taxable selling amounts
        ' and their costs; the taxable sum later becomes the tax base.
        Dim dblTmpGakuGenka As Double
        Dim dblTmpGakuTaikei As Double
        Dim dblTmpGakuTaikeiGenka As Double
        Dim dblTmpGakuHikazei As Double
        Dim dblTmpGakuHikazeiGenka As Double
        ' Grand total shown to the user; the tax amount is kept separately so both can be put on
        ' labels.
        Dim dblTmpGaku As Double
        Dim dblTmpZeiGaku As Double

        ' Per-category selling and cost sums, keyed on the line's group text in the aggregation
        ' loop below.
        Dim dblTmpGijutsuGaku As Double
        Dim dblTmpGijutsuGenka As Double
        Dim dblTmpBuhinGaku As Double
        Dim dblTmpBuhinGenka As Double
        Dim dblTmpSonotaGaku As Double
        Dim dblTmpSonotaGenka As Double

        Dim dblTmpZeiHokenGaku As Double
        Dim dblTmpZeiHokenGenka As Double

        ' Sum of the discount lines, which are kept out of every other total and are added only
        ' into the taxable base.
        Dim dblTmpNebikiGaku As Double

        ' Every branch below sets True before it reaches GotPEnd, so this False is only the
        ' starting value.
        P_TaxCheckRule = False

        'システム設定の税金情報を取得
        MjMyPrj.PubMyPrjDblZeiritsuS = MjComTranslator.P_GetZeiritu(1, MjMyPrj.PubMyPrjIntZeishoriS, MjMyPrj.PubMyPrjIntHasuShoriS)

        ' A difference in any one of the three settings is enough to enter this branch; when all
        ' three match, nothing is repriced and the labels are left as they are.
        If MjMyPrj.PubMyPrjDblZeiritsu <> MjMyPrj.PubMyPrjDblZeiritsuS Or _
           MjMyPrj.PubMyPrjIntZeishori <> MjMyPrj.PubMyPrjIntZeishoriS Or _
           MjMyPrj.PubMyPrjIntHasuShori <> MjMyPrj.PubMyPrjIntHasuShoriS Then  'データの税処理方法と現在の税処理方法が異なる場合

            ' Modes 1 to 4 let the user choose between keeping the slip's settings and repricing
            ' to the system settings.
            If ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 _
            Or ObjIntJobMode = 4 Then

                strWork001 = "データの税処理方法と、現在システムに設定している税処理方法が異なります。" & vbCrLf & vbCrLf
                strWork001 = strWork001 & "<データの税処理方法>" & vbCrLf
                strWork001 = strWork001 & "　税率：" & MjMyPrj.PubMyPrjDblZeiritsu & "%　税方式：" _
                                        & ComMjComboBox.P_TransComboConst_TaxHoho(MjMyPrj.PubMyPrjIntZeishori) _
                                        & "　端数処理：" & ComMjComboBox.P_TransComboConst_TaxHasuShori(MjMyPrj.PubMyPrjIntHasuShori) _
                                        & vbCrLf & vbCrLf
                strWork001 = strWork001 & "<システムで設定している税処理方法>" & vbCrLf
                strWork001 = strWork001 & "　税率：" & MjMyPrj.PubMyPrjDblZeiritsuS & "%　税方式：" _
                                        & ComMjComboBox.P_TransComboConst_TaxHoho(MjMyPrj.PubMyPrjIntZeishoriS) _
                                        & "　端数処理：" & ComMjComboBox.P_TransComboConst_TaxHasuShori(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                        & vbCrLf & vbCrLf
                strWork001 = strWork001 & "このままの税処理方法で処理を継続して宜しいですか？" & vbCrLf & vbCrLf
                strWork001 = strWork001 & "[はい]　データの税処理方法で継続します。" & vbCrLf & vbCrLf
                strWork001 = strWork001 & "[いいえ]　システムで設定している税処理方法で再計算します。"

                ' A No answer (False) drops through to GotPAndNo and reprices every taxable line.
                ' A Yes answer returns True at once and leaves the amounts, the slip settings and
                ' the labels unchanged.
                If ComMjMsgBox.P_MsgYorN(strWork001, 0, 1) = False Then
                    GoTo GotPAndNo
                Else
                    P_TaxCheckRule = True
                    GoTo GotPEnd
                End If

            ElseIf ObjIntJobMode = 5 Or ObjIntJobMode = 6 Then

                strWork001 = "データの税処理方法と、現在システムに設定している税処理方法が異なります。" & vbCrLf & vbCrLf
                strWork001 = strWork001 & "<データの税処理方法>" & vbCrLf
                strWork001 = strWork001 & "　税率：" & MjMyPrj.PubMyPrjDblZeiritsu & "%　税方式：" _
                                        & ComMjComboBox.P_TransComboConst_TaxHoho(MjMyPrj.PubMyPrjIntZeishori) _
                                        & "　端数処理：" & ComMjComboBox.P_TransComboConst_TaxHasuShori(MjMyPrj.PubMyPrjIntHasuShori) _
                                        & vbCrLf & vbCrLf
                strWork001 = strWork001 & "<システムで設定している税処理方法>" & vbCrLf
                strWork001 = strWork001 & "　税率：" & MjMyPrj.PubMyPrjDblZeiritsuS & "%　税方式：" _
                                        & ComMjComboBox.P_TransComboConst_TaxHoho(MjMyPrj.PubMyPrjIntZeishoriS) _
                                        & "　端数処理：" & ComMjComboBox.P_TransComboConst_TaxHasuShori(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                        & vbCrLf & vbCrLf

                ' Only the last instruction lines differ between mode 5 and mode 6; both modes
                ' just inform the user.
                If ObjIntJobMode = 5 Then
                    strWork001 = strWork001 & "システムで設定している税処理方法に変更する場合は売上入力を中止し、" & vbCrLf
                    strWork001 = strWork001 & "受注変更でシステムで設定している税処理方法での再計算を行って下さい。"
                Else
                    strWork001 = strWork001 & "システムで設定している税処理方法に変更する場合は売上日付を削除して売上取消し" & vbCrLf
                    strWork001 = strWork001 & "受注変更でシステムで設定している税処理方法での再計算を行って下さい。"
                End If

                ' Modes 5 and 6 never reprice here; the user is told how to change the settings
                ' elsewhere, and the slip keeps its own settings.
                Call ComMjMsgBox.S_MsgBox(strWork001, "C", 1)

                P_TaxCheckRule = True
                GoTo GotPEnd

            Else
                ' Any other job mode keeps the slip's settings silently, with no message and no
                ' repricing.
                P_TaxCheckRule = True
                GoTo GotPEnd

            End If
        Else
            P_TaxCheckRule = True
            GoTo GotPEnd
        End If
' Reached only after a No answer in modes 1 to 4.
GotPAndNo:
        '******************************************************************************
        '******************************************************************************
        ' 消費税計算
        '******************************************************************************
        '******************************************************************************

        ' 伝票毎の消費税率/金額
        If MjMyPrj.PubMyPrjIntZeishori <> MjMyPrj.PubMyPrjIntZeishoriS Then
            'データの税処理方法の内容を現在システムに設定している税処理方法に再計算する(税率は除く)

            '税方式が"内税(1)から外税(0)に変更された場合
            If MjMyPrj.PubMyPrjIntZeishori = 0 Then

                ' Branch for a slip whose method is 0. For each line whose tax class is 1, each
                ' unit amount is increased by what P_GetShohizeigaku returns for it at the system
                ' rate and rounding, with the slip's method 0 passed in. Lines of any other tax
                ' class are not changed. Index 0 is never visited, and an upper bound of 0 means
                ' the loop does not run at all.
                For intLoopCnt = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)
                    '内税商品のみ再計算する
                    If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 1 Then
                        '金額の再計算
                        '   内税(1)⇒外税(0)に変更する場合、見積り単位の各金額を外税に変換した金額を求める
                        MjMyPrj.PubDblPRICE(intLoopCnt) = MjMyPrj.PubDblPRICE(intLoopCnt) _
                                                        + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblPRICE(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblSP_PRICE1(intLoopCnt) = MjMyPrj.PubDblSP_PRICE1(intLoopCnt) _
                                                            + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE1(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntZeishori))

                        MjMyPrj.PubDblSP_PRICE2(intLoopCnt) = MjMyPrj.PubDblSP_PRICE2(intLoopCnt) _
                                                        + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE2(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))

                        ' Cost is adjusted in the same way as the three selling prices, so the
                        ' margins shown later stay consistent with the repriced amounts.
                        MjMyPrj.PubDblGENKA(intLoopCnt) = MjMyPrj.PubDblGENKA(intLoopCnt) _
                                                        + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblGENKA(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))

                        '小計の再計算
                        MjMyPrj.PubDblTotalPRICE(intLoopCnt) = Int(MjMyPrj.PubDblPRICE(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        ' The line totals (this one and the three beside it) are unit amount times
                        ' quantity passed through Int, which rounds down. For example, 1,080.5 × 3
                        ' = 3,241.5 becomes 3,241, and a negative -2.5 becomes -3.
                        MjMyPrj.PubDblTotalSP_PRICE1(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE1(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalSP_PRICE2(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE2(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalGENKA(intLoopCnt) = Int(MjMyPrj.PubDblGENKA(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        '消費税率、消費税計算方式の再編集
                        MjMyPrj.PubMyPrjDblTaxRitsu(intLoopCnt) = MjMyPrj.PubMyPrjDblZeiritsuS
                        ' After this step, the line's own rate and method match the system
                        ' settings, so anything that later reads the line sees the new settings.
                        MjMyPrj.PubMyPrjIntTaxHoho(intLoopCnt) = MjMyPrj.PubMyPrjIntZeishoriS
                    End If
                Next intLoopCnt

            Else

                ' Branch for a slip whose method is not 0. For each line of tax class 1, the
                ' amount that P_GetShohizeigaku returns is subtracted from each unit amount. That
                ' amount is worked out with the slip's own rate, rounding and method, which is why
                ' these loops must run before the slip settings are overwritten.
                For intLoopCnt = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)
                    '内税商品のみ再計算する
                    If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 1 Then
                        '金額の再計算
                        '   外税(0)⇒内税(1)に変更する場合、見積り単位の各金額を内税に変換した金額を求める
                        MjMyPrj.PubDblPRICE(intLoopCnt) = MjMyPrj.PubDblPRICE(intLoopCnt) _
                                                        - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblPRICE(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblSP_PRICE1(intLoopCnt) = MjMyPrj.PubDblSP_PRICE1(intLoopCnt) _
                                                            - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE1(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblSP_PRICE2(intLoopCnt) = MjMyPrj.PubDblSP_PRICE2(intLoopCnt) _
                                                            - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE2(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblGENKA(intLoopCnt) = MjMyPrj.PubDblGENKA(intLoopCnt) _
                                                        - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblGENKA(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        '小計の再計算
                        MjMyPrj.PubDblTotalPRICE(intLoopCnt) = Int(MjMyPrj.PubDblPRICE(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalSP_PRICE1(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE1(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalSP_PRICE2(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE2(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalGENKA(intLoopCnt) = Int(MjMyPrj.PubDblGENKA(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        '消費税率、消費税計算方式の再編集
                        MjMyPrj.PubMyPrjDblTaxRitsu(intLoopCnt) = MjMyPrj.PubMyPrjDblZeiritsuS
                        MjMyPrj.PubMyPrjIntTaxHoho(intLoopCnt) = MjMyPrj.PubMyPrjIntZeishoriS
                    End If
                Next intLoopCnt

            End If
        Else   '税方式が変更されていない場合

            '税方式が"外税(0)"のまま変更されていない場合
            If MjMyPrj.PubMyPrjIntZeishori = 0 Then

                '金額の再計算は不要 税率は伝票単位で保持しているため明細の再編集はなし
                For intLoopCnt = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)
                    If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 1 Then
                    End If
                Next intLoopCnt

            Else   '税方式が"内税(1)"のまま変更されていない場合

                ' The method is unchanged and not 0, so the difference is in the rate or the
                ' rounding. Each amount first has the tax subtracted at the slip's old settings,
                ' and then has tax added at the system rate and rounding. This reprices the line
                ' without changing its method.
                For intLoopCnt = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)
                    '内税商品のみ再計算する
                    If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 1 Then
                        '金額の再計算
                        '   消費税額の再抽出
                        MjMyPrj.PubDblPRICE(intLoopCnt) = MjMyPrj.PubDblPRICE(intLoopCnt) _
                                                        - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblPRICE(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblSP_PRICE1(intLoopCnt) = MjMyPrj.PubDblSP_PRICE1(intLoopCnt) _
                                                            - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE1(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblSP_PRICE2(intLoopCnt) = MjMyPrj.PubDblSP_PRICE2(intLoopCnt) _
                                                            - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE2(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        MjMyPrj.PubDblGENKA(intLoopCnt) = MjMyPrj.PubDblGENKA(intLoopCnt) _
                                                        - MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblGENKA(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShori) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntZeishori))
                        '   消費税込みの金額を再計算
                        MjMyPrj.PubDblPRICE(intLoopCnt) = MjMyPrj.PubDblPRICE(intLoopCnt) _
                                                        + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblPRICE(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                   , CStr(0))
                        ' Method 0 is passed as a fixed value in this add-back step, whatever the
                        ' slip's method is, so the add-back is worked out on the amount left after
                        ' the subtraction above.
                        MjMyPrj.PubDblSP_PRICE1(intLoopCnt) = MjMyPrj.PubDblSP_PRICE1(intLoopCnt) _
                                                            + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE1(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                       , CStr(0))
                        MjMyPrj.PubDblSP_PRICE2(intLoopCnt) = MjMyPrj.PubDblSP_PRICE2(intLoopCnt) _
                                                            + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblSP_PRICE2(intLoopCnt)) _
                                                                                       , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                       , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                       , CStr(0))
                        MjMyPrj.PubDblGENKA(intLoopCnt) = MjMyPrj.PubDblGENKA(intLoopCnt) _
                                                        + MjComFunc.P_GetShohizeigaku(CStr(MjMyPrj.PubDblGENKA(intLoopCnt)) _
                                                                                   , CStr(MjMyPrj.PubMyPrjDblZeiritsuS) _
                                                                                   , CStr(MjMyPrj.PubMyPrjIntHasuShoriS) _
                                                                                   , CStr(0))
                        '小計の再計算
                        MjMyPrj.PubDblTotalPRICE(intLoopCnt) = Int(MjMyPrj.PubDblPRICE(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalSP_PRICE1(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE1(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalSP_PRICE2(intLoopCnt) = Int(MjMyPrj.PubDblSP_PRICE2(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))
                        MjMyPrj.PubDblTotalGENKA(intLoopCnt) = Int(MjMyPrj.PubDblGENKA(intLoopCnt) * MjMyPrj.PubDblSuryo(intLoopCnt))

                        '消費税率及び消費税計算方式の再編集
                        MjMyPrj.PubMyPrjDblTaxRitsu(intLoopCnt) = MjMyPrj.PubMyPrjDblZeiritsuS
                        MjMyPrj.PubMyPrjIntTaxHoho(intLoopCnt) = MjMyPrj.PubMyPrjIntZeishoriS
                    End If
                Next intLoopCnt

            End If
        End If

        '消費税率、計算方式、端数処理方法については伝票単位で保持している
        '内容が異なる場合は上記処理と共に再編集する（明細については上記処理で再編集済み）
        MjMyPrj.PubMyPrjDblZeiritsu = MjMyPrj.PubMyPrjDblZeiritsuS
        ' The slip-level settings are replaced only now because the loops above still needed the
        ' old values. From here on, the tax total and S_FormSetInfoTax see the system settings.
        MjMyPrj.PubMyPrjIntZeishori = MjMyPrj.PubMyPrjIntZeishoriS
        MjMyPrj.PubMyPrjIntHasuShori = MjMyPrj.PubMyPrjIntHasuShoriS

        '伝票小計
        dblTmpTotalV1 = 0

        '売上金額
        dblTmpGakuGenka = 0         '売上金額/原価計　合計
        dblTmpGakuTaikei = 0        '売上金額/対象額ー計
        dblTmpGakuTaikeiGenka = 0   '売上金額/対象額ー計/原価額
        dblTmpGakuHikazei = 0       '売上金額/非課税額計
        dblTmpGakuHikazeiGenka = 0  '売上金額/非課税額計/原価額

        ' The totals are reset on every call, because the slip is always re-totalled from the line
        ' arrays rather than patched.
        dblTmpZeiGaku = 0           '消費税額計
        ' Discount total, kept apart from every category so that it only lowers the taxable base.
        dblTmpNebikiGaku = 0

        '集計(課税分)
        '   金額
        dblTmpGaku = 0
        ' Per-category sums are rebuilt from the repriced line totals.
        dblTmpGijutsuGaku = 0
        dblTmpGijutsuGenka = 0
        dblTmpBuhinGaku = 0
        dblTmpBuhinGenka = 0
        dblTmpSonotaGaku = 0
        dblTmpSonotaGenka = 0
        dblTmpZeiHokenGaku = 0
        dblTmpZeiHokenGenka = 0

        '******************************************************************************
        '******************************************************************************
        ' 各行単位のTBL内容から明細（行）の合計を算出する
        '******************************************************************************
        '******************************************************************************
        For intLoopCnt = 1 To UBound(MjMyPrj.PubIntMfShohinIdKey)

            ' A product ID of 2000000000 marks a discount line. Its total goes only into the
            ' discount sum and is left out of the category, taxable, non-taxable and overall cost
            ' sums.
            If MjMyPrj.PubIntMfShohinIdKey(intLoopCnt) = 2000000000 Then
                dblTmpNebikiGaku = dblTmpNebikiGaku + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
            Else
                '分類別
                Select Case MjMyPrj.PubStrGrp1(intLoopCnt)
                    ' The group text is matched exactly. Any other text, including an empty
                    ' string, falls to Case Else and is counted as other.
                    Case "技術料"
                        dblTmpGijutsuGaku = dblTmpGijutsuGaku + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                        dblTmpGijutsuGenka = dblTmpGijutsuGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                    Case "部品"
                        dblTmpBuhinGaku = dblTmpBuhinGaku + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                        dblTmpBuhinGenka = dblTmpBuhinGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                    Case "税金・保険"
                        dblTmpZeiHokenGaku = dblTmpZeiHokenGaku + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                        dblTmpZeiHokenGenka = dblTmpZeiHokenGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                    Case Else
                        dblTmpSonotaGaku = dblTmpSonotaGaku + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                        dblTmpSonotaGenka = dblTmpSonotaGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                End Select

                '   課税区分別
                If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 0 Then                'i.e.非課税
                    ' Only tax class 0 counts as non-taxable.
                    dblTmpGakuHikazei = dblTmpGakuHikazei + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                    dblTmpGakuHikazeiGenka = dblTmpGakuHikazeiGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                Else
                    ' Any tax class other than 0 is counted as taxable here, even though the
                    ' repricing above changed only lines of class 1.
                    dblTmpGakuTaikei = dblTmpGakuTaikei + MjMyPrj.PubDblTotalPRICE(intLoopCnt)
                    dblTmpGakuTaikeiGenka = dblTmpGakuTaikeiGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
                End If
                '   全金額計
                dblTmpGakuGenka = dblTmpGakuGenka + MjMyPrj.PubDblTotalGENKA(intLoopCnt)
            End If

            If MjMyPrj.PubMyPrjIntKazeiKbn(intLoopCnt) = 1 Then                    'i.e.課税
            End If
        Next intLoopCnt

        '課税対象金額に値引きを加味した金額を、課税対象の額として設定
        dblTmpGakuTaikei = dblTmpGakuTaikei + dblTmpNebikiGaku

        '消費税額
        dblTmpZeiGaku = MjComFunc.P_GetShohizeigaku(CStr(dblTmpGakuTaikei), CStr(MjMyPrj.PubMyPrjDblZeiritsu) _
                                                  , CStr(MjMyPrj.PubMyPrjIntHasuShori), CStr(MjMyPrj.PubMyPrjIntZeishori))

        ' The discount sum was added as it is to the taxable sum just above, so a discount stored
        ' as a negative amount lowers the tax base before the tax is worked out with the system
        ' settings.
        If MjMyPrj.PubMyPrjIntZeishori = 0 Then    'i.e.外税

            ' With method 0, tax comes on top of the amounts. For example, taxable 10,000 plus a
            ' discount of -1,000 gives a base of 9,000; with non-taxable 2,000 and a returned tax
            ' of 900, the total is 9,000 + 2,000 + 900 = 11,900.
            dblTmpTotalV1 = dblTmpGakuTaikei + dblTmpGakuHikazei
            dblTmpGaku = dblTmpTotalV1 + dblTmpZeiGaku

        Else

            ' With any other method, the amounts already include tax, so the total is the base
            ' plus the non-taxable part. With the same figures and a returned tax of 818, the
            ' subtotal is 11,000 - 818 = 10,182 and the total is 11,000.
            dblTmpTotalV1 = dblTmpGakuTaikei + dblTmpGakuHikazei - dblTmpZeiGaku
            dblTmpGaku = dblTmpGakuTaikei + dblTmpGakuHikazei

        End If

        ' Every amount label is filled through P_NumFormatVB with the pattern #,##0, which gives
        ' whole numbers with thousands separators.
        lblTotalGijutsu.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGijutsuGaku), "#,##0")        'i.e.技術料
        lblTotalGijutsu.Text = lblTotalGijutsu.Text
        lblTotalGijutsuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGijutsuGenka), "#,##0")

        lblTotalBuhin.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpBuhinGaku), "#,##0")            'i.e.部品
        lblTotalBuhin.Text = lblTotalBuhin.Text
        lblTotalBuhinGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpBuhinGenka), "#,##0")

        lblTotalSonota.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpSonotaGaku), "#,##0")          'i.e.その他
        lblTotalSonota.Text = lblTotalSonota.Text
        lblTotalSonotaGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpSonotaGenka), "#,##0")

        lblTotalNebiki.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpNebikiGaku), "#,##0")        'i.e.値引
        lblTotalNebiki.Text = lblTotalNebiki.Text
        lblTotalZeiHoken.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiHokenGaku), "#,##0")        'i.e.税金・保険
        lblTotalZeiHoken.Text = lblTotalZeiHoken.Text
        lblTotalZeiHokenGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiHokenGenka), "#,##0")
        ' The tax label shows the slip-level tax worked out on the combined taxable base, not a
        ' sum of tax per line.
        lblTotalTaxGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpZeiGaku), "#,##0")      'i.e.消費税額
        lblTotalTaxGaku.Text = lblTotalTaxGaku.Text
        ' The grand total comes from whichever method branch ran above.
        lblTotalGokeiGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGaku), "#,##0")     'i.e.合計
        lblTotalGokeiGaku.Text = lblTotalGokeiGaku.Text
        ' The taxable amount shown already includes the discount sum.
        lblTotalKazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuTaikei), "#,##0")
        lblTotalHikazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuHikazei), "#,##0")

        lblTotalKazeiTaishoGakuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuTaikeiGenka), "#,##0")
        lblTotalHikazeiTaishoGakuGenka.Text = MjComStringProc.P_NumFormatVB(CStr(dblTmpGakuHikazeiGenka), "#,##0")

        ' Called only after the labels are refreshed and the slip settings have been replaced with
        ' the system values.
        Call S_FormSetInfoTax()

        ' The user is told that rounding may make the repriced amounts differ from the amounts
        ' they expected.
        Call ComMjMsgBox.S_MsgBox("再計算しました。" & vbCrLf & _
                                  "端数等の関係で想定されていた金額通りになっていない場合がありますので、" & vbCrLf & _
                                  "計算結果をよく確認して下さい。", "I", 1)
        ' The same warning stays on the info label in red, with a beep, after the dialog is
        ' closed.
        S_SetInfoLabel("再計算しました 計算結果をよく確認して下さい", Color.Red, True)

        ' The normal end of the repricing path; the method returns True here as it does on every
        ' other path.
        P_TaxCheckRule = True
GotPEnd:
    End Function

    ''' <summary>
    ''' Writes a status message to the form's info label in the given colour, and beeps only when
    ''' the flag is True.
    ''' </summary>
    Private Sub S_SetInfoLabel(ByVal InStrMsg As String, ByVal InColor As Color, ByVal InBlnBeep As Boolean)
        Me.lblInfo.Text = InStrMsg
        Me.lblInfo.ForeColor = InColor
        If InBlnBeep = True Then
            Call Beep()
        End If
    End Sub

End Class
