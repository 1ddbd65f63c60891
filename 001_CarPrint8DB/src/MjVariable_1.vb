' Recalculates the sale figures held in element 1 of the module's shared arrays after a new tax
' rate, rounding mode or tax category is applied. It reads the vehicle price, Yobi1 and Yobi2
' amounts from faMain text boxes and the accessory, cost and fee values from the shared arrays.
' The one function takes one of four paths: category changed from 0, category changed from another
' value, unchanged at 0, or unchanged at another value. When the category changes, each amount
' first has tax added (leaving 0) or removed (leaving another value), and then each section's tax
' is recomputed through MjComFunc.P_GetShohizeigaku. Every path ends by rebuilding the tax total,
' cash price total and grand total from the section values it has just written, so the sections
' must be filled before the totals.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module MjVariable
    '==========================================================================================
    '   機能      : 消費税対応・消費税処理区分不一致時に消費税計算を再計算する処理(fMain画面用)
    '   返り値    : TRUE  --- 正常終了
    '==========================================================================================
    Public Function P_ReCalc_fMain_TaxShoriChange(ByVal InDblOldTaxRitsu As Double, ByVal InIntOldTaxShori As Integer, ByVal InIntOldTaxHasuShori As Integer, ByVal InDblNewTaxRitsu As Double, ByVal InIntNewTaxShori As Integer, ByVal InIntNewTaxHasuShori As Integer) As Boolean
        ' Walks the 18 accessory rows (0 to 17) and the 9 paired cost rows (0 to 8).
        Dim wIntCnt As Integer              ''ワークカウンタ
        ' Holds each parsed amount before tax is added or removed. It also serves as the running
        ' sum for the accessory, discount and cost totals, which is why it is reset to 0 before
        ' each sum.
        Dim wKin1 As Double                 ''ワーク金額
        ' Second running sum, used only for the discount-side cost total, built in the same loop
        ' as the plain cost total in wKin1.
        Dim wKin2 As Double                 ''ワーク金額
        ' Every P_GetShohizeigaku result lands here before being copied into the shared arrays, so
        ' the stored tax amounts are whole numbers.
        Dim wIntTaxKin As Integer           ''消費税額ワーク
        Dim wOldTaxKin() As Double          ''消費税額ワーク(旧)
        Dim wNewTaxKin() As Double          ''消費税額ワーク(新)
        ' In the path that changes away from a non-zero category, keeps the vehicle rate, then the
        ' Yobi2 rate, then the fee rate in force before this call. Each shared rate is overwritten
        ' with the new rate while its old-rate tax still has to be removed.
        Dim wDblTaxRitsu As Double          ''消費税率ワーク
        ' Pre-call accessory rate. Rows 0 to 8 and the plain cost rows lose tax at this rate after
        ' PubDblFuzokuhinTaxRitsu(1) has already been set to the new rate.
        Dim wDblFuzokuTaxRitsu As Double    ''付属品消費税率ワーク(旧)
        ' Pre-call discount rate, used the same way for rows 9 to 17 and the T cost rows.
        Dim wDblTokuTaxRitsu As Double      ''特別仕入値引消費税率ワーク(旧)

        ' No path sets False again and there is no error handler. A failed conversion or tax call
        ' raises an exception to the caller, so a normal finish always returns True.
        P_ReCalc_fMain_TaxShoriChange = False           ' リターンコード初期化

        '消費税計算項目ワークエリア初期化
        ReDim wOldTaxKin(17)
        ReDim wNewTaxKin(17)

        ' ワークエリアセット
        S_WorkSetFrmMainForm()

        ' 消費税処理区分が変更されたかチェック
        If (InIntOldTaxShori <> InIntNewTaxShori) Then      ' 旧消費税処理区分と現在の消費税処理区分が異なると
            ' Category changed and the old one is 0. Each screen amount gets tax added at the new
            ' rate and rounding, with the category argument of the per-item call fixed to "0". The
            ' section taxes are then recomputed under the new category.
            If (InIntOldTaxShori = 0) Then                  ' 内税の再計算
                '------------------------
                ' 内税 ⇒ 外税の変更の場合
                '------------------------
                ' 車両本体代金,消費税額再計算
                If (IsNumeric(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))) Then
                    ' Appending a space before Trim keeps the argument a string even when Text is
                    ' empty. An empty or non-numeric box goes to the Else side and gives 0.
                    wKin1 = CDbl(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))
                    ' The fourth argument is the string "0" rather than the new category, so the
                    ' per-item adjustment always uses category 0; the section-total calls below
                    ' pass InIntNewTaxShori.
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, InDblNewTaxRitsu, InIntNewTaxHasuShori, "0")
                    ' Example: the box holds 1,000,000 and the call returns 100,000, so the stored
                    ' vehicle price becomes 1,100,000. The text box itself is not written by this
                    ' function.
                    PubDecSharyoHontaiKin(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecSharyoHontaiKin(1) = 0
                End If

                ' Yobi1 gets the same tax adjustment as the vehicle price, because the next step
                ' subtracts it from that price.
                If (IsNumeric(Trim(faMain.txtYobi1Money.Text + Space(1)))) Then
                    wKin1 = CDbl(Trim(faMain.txtYobi1Money.Text + Space(1)))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, InDblNewTaxRitsu, InIntNewTaxHasuShori, "0")
                    PubDecYobi1Kin(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecYobi1Kin(1) = 0
                End If

                ' Taxable vehicle base is the vehicle price minus Yobi1, e.g. 1,100,000 − 110,000
                ' = 990,000. This base, not the raw price, feeds the vehicle tax and the cash
                ' price total at the end.
                PubDecSahryoHontaiKazeiTaishoKin(1) = PubDecSharyoHontaiKin(1) - PubDecYobi1Kin(1)

                ' 車両本体消費税額再計算
                If (PubDblSharyoHontaiTaxRitsu(1) = 0 And InDblNewTaxRitsu <> 0) Then
                    ' The user is asked only when the vehicle rate is 0% and the new rate is not.
                    ' The text offers "yes" to keep 0% and "no" to switch to the new rate, shown
                    ' in full-width digits, and only a False return changes the rate. In every
                    ' other case the new rate is taken without asking.
                    If (ComMjMsgBox.P_MsgYorN("車両本体の消費税率が ０ ％ です。" + vbCrLf + " ０ ％ のままでよろしいですか？" + vbCrLf + "[は　い]：０ ％  のままにします。" + vbCrLf + "[いいえ]：" + StrConv(InDblNewTaxRitsu, VbStrConv.Wide) + "  ％  にします。", 0, 1) = False) Then
                        ' The user chose to switch, so the vehicle rate takes the new rate and the
                        ' vehicle tax below is no longer at 0%.
                        PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
                    End If
                Else
                    PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
                End If

                ' Vehicle tax is figured on the taxable base with the rate settled just above and
                ' the new rounding and category.
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecSahryoHontaiKazeiTaishoKin(1), PubDblSharyoHontaiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' The vehicle section tax is one of the five taxes summed into the tax total at
                ' the end of this path.
                PubDecSharyoHontaiTaxKin(1) = wIntTaxKin

                ' 付属品消費税率,特別仕入値引消費税率の設定
                PubDblFuzokuhinTaxRitsu(1) = InDblNewTaxRitsu
                ' Both the accessory rate and the discount rate move to the new rate before the
                ' row loop, which reads the first for rows 0 to 8 and the second for rows 9 to 17.
                PubDblTokubetsuTaxRitsu(1) = InDblNewTaxRitsu

                ' 付属品計の再計算
                For wIntCnt = 0 To 17
                    ' Rows 0 to 8 are ordinary accessories and rows 9 to 17 special purchase
                    ' discounts. Each numeric unit price is replaced in place by price plus tax,
                    ' and a blank or non-numeric one becomes 0.
                    If (IsNumeric(Trim(PubStrFusokuhinUnitPrice(1, wIntCnt) & Space(1)))) Then
                        ' Assigned without an explicit conversion, relying on Option Strict Off to
                        ' turn the stored price into a Double.
                        wKin1 = PubStrFusokuhinUnitPrice(1, wIntCnt)
                        If (wIntCnt <= 8) Then
                            wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, "0")        ' 通常付属品
                        Else
                            wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, "0")        ' 特別仕入値引
                        End If
                        ' Example: a unit price of 10,000 with a returned tax of 1,000 is stored
                        ' back as 11,000.
                        PubStrFusokuhinUnitPrice(1, wIntCnt) = CDec(wKin1 + wIntTaxKin)      ' 単価に消費税を加算
                    Else
                        PubStrFusokuhinUnitPrice(1, wIntCnt) = 0
                    End If

                    ' A blank or non-numeric quantity is set to 0 here. The cost loops further
                    ' down multiply by these same quantities, so this loop has to run before them.
                    If (IsNumeric(Trim(PubStrFusokuhinSU(1, wIntCnt) & Space(1))) = False) Then PubStrFusokuhinSU(1, wIntCnt) = 0
                    ' Line amount is the adjusted unit price times the quantity, e.g. 11,000 × 3 =
                    ' 33,000.
                    PubStrFusokuhinMeisaiKin(1, wIntCnt) = PubStrFusokuhinUnitPrice(1, wIntCnt) * CDec(PubStrFusokuhinSU(1, wIntCnt))
                Next

                '付属品消費税額の再計算
                wKin1 = 0
                ' Only rows 0 to 8 make up the accessory total; rows 9 to 17 are summed on their
                ' own below.
                For wIntCnt = 0 To 8
                    wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
                Next
                PubDecFuzokuhinKin(1) = CDec(wKin1)
                ' Accessory tax is one call on the summed total under the new category, not a sum
                ' of per-row taxes.
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecFuzokuhinKin(1), PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                PubDecFuzokuhinTaxKin(1) = wIntTaxKin

                ' 特別仕入値引計の再計算
                wKin1 = 0
                ' Discount rows 9 to 17 are added without CDbl, relying on implicit conversion
                ' under Option Strict Off.
                For wIntCnt = 9 To 17
                    wKin1 = wKin1 + PubStrFusokuhinMeisaiKin(1, wIntCnt)
                Next
                ' The discount total feeds both the discount tax just below and the cash price
                ' total at the end.
                PubDecTokubetsuKin(1) = wKin1

                ' 特別仕入値引消費税額の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecTokubetsuKin(1), PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                PubDecTokubetsuTaxKin(1) = wIntTaxKin

                ' 原価付属品計の再計算
                For wIntCnt = 0 To 8
                    ' The cost arrays have 9 rows. Plain cost row i pairs with accessory quantity
                    ' i, and T cost row i pairs with discount quantity i + 9.
                    If (IsNumeric(Trim(PubStrFusokuGenkaUnit(1, wIntCnt) + ""))) Then
                        wKin1 = CDbl(PubStrFusokuGenkaUnit(1, wIntCnt))
                        wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, "0")
                        ' The cost unit with tax added is written back through CStr, so later
                        ' reads convert it again with CDbl.
                        PubStrFusokuGenkaUnit(1, wIntCnt) = CStr(wKin1 + wIntTaxKin)
                    Else
                        PubStrFusokuGenkaUnit(1, wIntCnt) = CStr(0)
                    End If
                    ' Row cost is the cost unit times the quantity, which the first loop has
                    ' already made numeric.
                    PubStrFusokuGenkaKei(1, wIntCnt) = CStr(CDbl(PubStrFusokuGenkaUnit(1, wIntCnt)) * PubStrFusokuhinSU(1, wIntCnt))

                    ' The T cost unit for discount row i + 9 gets tax at the discount rate,
                    ' matching how rows 9 to 17 were priced above.
                    If (IsNumeric(Trim(PubStrFusokuGenkaUnitT(1, wIntCnt) + ""))) Then
                        wKin1 = CDbl(PubStrFusokuGenkaUnitT(1, wIntCnt))
                        wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, "0")
                        PubStrFusokuGenkaUnitT(1, wIntCnt) = CStr(wKin1 + wIntTaxKin)
                    Else
                        PubStrFusokuGenkaUnitT(1, wIntCnt) = CStr(0)
                    End If
                    ' Example: T row 2 takes its quantity from row 11, the matching discount row.
                    PubStrFusokuGenkaKeiT(1, wIntCnt) = CStr(CDbl(PubStrFusokuGenkaUnitT(1, wIntCnt)) * PubStrFusokuhinSU(1, wIntCnt + 9))

                Next

                ' Both cost totals are rebuilt from the row totals just written. In this path they
                ' get no further tax, unlike the cost totals in the opposite-direction path.
                wKin1 = 0
                wKin2 = 0
                For wIntCnt = 0 To 8
                    wKin1 = wKin1 + CDbl(PubStrFusokuGenkaKei(1, wIntCnt))
                    wKin2 = wKin2 + CDbl(PubStrFusokuGenkaKeiT(1, wIntCnt))
                Next
                ' Stored as text, like the cost rows it sums.
                PubStrFusokuGenkaTotal(1) = CStr(wKin1)
                PubStrFusokuGenkaTotalT(1) = CStr(wKin2)

                ' 予備2消費税率設定
                PubDblYobi2TaxRitsu(1) = InDblNewTaxRitsu

                ' 予備2消費税額再計算
                If (IsNumeric(Trim(faMain.txtYobi2Money.Text + Space(1)))) Then
                    ' Yobi2 is read from its text box and gains tax at the new rate, like the
                    ' vehicle price. Its section tax then follows from the adjusted amount.
                    wKin1 = CDbl(Trim(faMain.txtYobi2Money.Text + Space(1)))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblYobi2TaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecYobi2Money(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecYobi2Money(1) = 0
                End If

                ' さしひき消費税の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecYobi2Money(1), PubDblYobi2TaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' The Yobi2 section tax joins the tax total at the end of this path.
                PubDecYobi2TaxKin(1) = wIntTaxKin

                ' 消費税額計（課税）項目の再計算
                ' 諸費用消費税率設定
                PubDblShohiyouKazeiTaxRitsu(1) = InDblNewTaxRitsu

                ' 諸費用消費税額再計算
                '------------------------------
                ' 1)検査登録代行料（課税）
                ' 2)車庫証明代行料（課税）
                ' 3)納車費用
                ' 4)下取車代行料（課税）
                ' 5)下取車査定料（課税）
                '------------------------------
                If (IsNumeric(PubDecKensaTorokuDaikoHiyo(1))) Then
                    ' Each fee is first made numeric, or 0 when it is not. It then gains tax at
                    ' the fee rate with category "0" and replaces the stored fee.
                    wKin1 = CDbl(PubDecKensaTorokuDaikoHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecKensaTorokuDaikoHiyo(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecKensaTorokuDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShakoShomeiDaikoHiyo(1))) Then
                    ' Same adjustment as the fee above, applied to the next taxable fee.
                    wKin1 = CDbl(PubDecShakoShomeiDaikoHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShakoShomeiDaikoHiyo(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShakoShomeiDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecNoshaHiyo(1))) Then
                    wKin1 = CDbl(PubDecNoshaHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecNoshaHiyo(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecNoshaHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShitadorishaDaikoHiyo(1))) Then
                    wKin1 = CDbl(PubDecShitadorishaDaikoHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShitadorishaDaikoHiyo(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShitadorishaDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShitadoriSateiryo(1))) Then
                    wKin1 = CDbl(PubDecShitadoriSateiryo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShitadoriSateiryo(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShitadoriSateiryo(1) = 0
                End If

                ' The four taxable reserve fee slots follow the same rule as the named fees. All
                ' nine fees are summed into the taxable fee total below.
                If (IsNumeric(PubDecShokeihiKazeiYobiKin1(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin1(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShokeihiKazeiYobiKin1(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin1(1) = 0
                End If
                If (IsNumeric(PubDecShokeihiKazeiYobiKin2(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin2(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShokeihiKazeiYobiKin2(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin2(1) = 0
                End If
                If (IsNumeric(PubDecShokeihiKazeiYobiKin3(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin3(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShokeihiKazeiYobiKin3(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin3(1) = 0
                End If
                If (IsNumeric(PubDecShokeihiKazeiYobiKin4(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin4(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, "0")
                    PubDecShokeihiKazeiYobiKin4(1) = CDec(wKin1 + wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin4(1) = 0
                End If
                ' 消費税計（課税）の再計算
                PubDecShohiyoKazeiTotalKin(1) = PubDecKensaTorokuDaikoHiyo(1) + PubDecShakoShomeiDaikoHiyo(1) + PubDecNoshaHiyo(1) + PubDecShitadorishaDaikoHiyo(1) + PubDecShitadoriSateiryo(1) + PubDecShokeihiKazeiYobiKin1(1) + PubDecShokeihiKazeiYobiKin2(1) + PubDecShokeihiKazeiYobiKin3(1) + PubDecShokeihiKazeiYobiKin4(1)
                ' Fee tax is recomputed once on the nine-fee total with the new category, after
                ' each fee has already had its own tax added.
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecShohiyoKazeiTotalKin(1), PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' The total tax built below subtracts the trade-in tax. This branch sets the
                ' trade-in rate and recomputes that tax amount.
                PubDecShohiyoKazeiTaxKin(1) = wIntTaxKin

                ' 消費税額計（非課税）の再計算
                PubDecShohiyoAllTotalKin(1) = PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

                ' 下取車消費税率設定
                PubDblShitadoriTaxRitsu(1) = InDblNewTaxRitsu

                ' 下取車消費税額再計算
                If (PubDecW下取車査定額(1) <> 0 And PubStr課税事業者区分(1) <> "0") Then
                    ''表示の消費税金額にリサイクル預託金は反映させない
                    PubDecShitadorishaTaxKin(1) = MjComFunc.P_GetShohizeigaku(PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1), PubDblShitadoriTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                Else
                    '査定額が 0 の時は、消費税も 0 とする
                    PubDecShitadorishaTaxKin(1) = 0
                End If

                ' 消費税額計の再計算
                PubDecTaxAllTotalKin(1) = PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1) + PubDecShohiyoKazeiTaxKin(1) - PubDecShitadorishaTaxKin(1)

                ' 現金販売価格計の再計算
                PubDecGenkinHanbaiKakakuKin(1) = PubDecSahryoHontaiKazeiTaishoKin(1) + PubDecFuzokuhinKin(1) + PubDecTokubetsuKin(1) + PubDecYobi2Money(1)

                ' 総合計の再計算
                PubDecSogokeiKin(1) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1) - PubDecTaxAllTotalKin(1)

            Else                                                                ' 外税 ⇒ 内税の変更の場合

                ' Category changed from a non-zero value. Each amount has tax removed using the
                ' old rate, rounding and category, and then the section taxes are recomputed with
                ' the new ones. The vehicle rate is saved because the prompt below may overwrite
                ' it.
                wDblTaxRitsu = PubDblSharyoHontaiTaxRitsu(1)            ' 5 の時の保管
                ' 車両本体代金,消費税額再計算
                If (IsNumeric(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))) Then
                    wKin1 = CDbl(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))
                    ' Tax is removed using the rate, rounding and category from before the change.
                    ' Example: 1,100,000 with a returned tax of 100,000 becomes 1,000,000.
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecSharyoHontaiKin(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecSharyoHontaiKin(1) = 0
                End If

                If (IsNumeric(Trim(faMain.txtYobi1Money.Text + Space(1)))) Then
                    wKin1 = CDbl(Trim(faMain.txtYobi1Money.Text + Space(1)))
                    ' Yobi1 loses tax at the same saved rate, so the base below subtracts two
                    ' amounts handled alike.
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecYobi1Kin(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecYobi1Kin(1) = 0
                End If

                ' The taxable base is built from the reduced amounts, so it no longer holds the
                ' tax just taken out.
                PubDecSahryoHontaiKazeiTaishoKin(1) = PubDecSharyoHontaiKin(1) - PubDecYobi1Kin(1)

                ' 車両本体消費税額再計算
                If (PubDblSharyoHontaiTaxRitsu(1) = 0 And InDblNewTaxRitsu <> 0) Then
                    ' Same 0% prompt as in the other change path. It runs after the saved rate has
                    ' been used, so the choice affects only the new vehicle tax.
                    If (ComMjMsgBox.P_MsgYorN("車両本体の消費税率が ０ ％ です。" + vbCrLf + " ０ ％ のままでよろしいですか？" + vbCrLf + "[は　い]：０ ％  のままにします。" + vbCrLf + "[いいえ]：" + StrConv(InDblNewTaxRitsu, VbStrConv.Wide) + "  ％  にします。", 0, 1) = False) Then
                        PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
                    End If
                Else
                    PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
                End If

                ' Vehicle tax is recomputed on the reduced base with the settled rate and the new
                ' rounding and category.
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecSahryoHontaiKazeiTaishoKin(1), PubDblSharyoHontaiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                PubDecSharyoHontaiTaxKin(1) = wIntTaxKin

                ' 付属品消費税率,特別仕入値引消費税率の設定
                wDblFuzokuTaxRitsu = PubDblFuzokuhinTaxRitsu(1)               ' 5 の時の保管
                ' Both rates are captured before being set to the new rate, because the row loop
                ' below must remove tax at the pre-call rates.
                wDblTokuTaxRitsu = PubDblTokubetsuTaxRitsu(1)
                PubDblFuzokuhinTaxRitsu(1) = InDblNewTaxRitsu
                PubDblTokubetsuTaxRitsu(1) = InDblNewTaxRitsu

                ' 付属品計の再計算
                For wIntCnt = 0 To 17
                    ' Each numeric unit price becomes price minus old-rate tax. Rows 0 to 8 use
                    ' the saved accessory rate and rows 9 to 17 the saved discount rate.
                    If (IsNumeric(Trim(PubStrFusokuhinUnitPrice(1, wIntCnt) & Space(1)))) Then
                        wKin1 = CDbl(PubStrFusokuhinUnitPrice(1, wIntCnt))
                        If (wIntCnt <= 8) Then
                            wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblFuzokuTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)         ' 通常付属品
                        Else
                            wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTokuTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)           ' 特別仕入値引
                        End If
                        ' Example: 11,000 with a returned tax of 1,000 is stored back as 10,000.
                        PubStrFusokuhinUnitPrice(1, wIntCnt) = CDec(wKin1 - wIntTaxKin)      ' 単価から消費税を減算
                    Else
                        PubStrFusokuhinUnitPrice(1, wIntCnt) = 0
                    End If

                    ' Quantities are made numeric before both the line amounts and the cost loop
                    ' further down use them.
                    If (IsNumeric(Trim(PubStrFusokuhinSU(1, wIntCnt) & Space(1))) = False) Then PubStrFusokuhinSU(1, wIntCnt) = 0
                    ' Line amount is the reduced unit price times the quantity.
                    PubStrFusokuhinMeisaiKin(1, wIntCnt) = PubStrFusokuhinUnitPrice(1, wIntCnt) * CDec(PubStrFusokuhinSU(1, wIntCnt))
                Next

                '付属品消費税額の再計算
                wKin1 = 0
                For wIntCnt = 0 To 8
                    wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
                Next
                PubDecFuzokuhinKin(1) = CDec(wKin1)
                ' Accessory tax is taken on the reduced total with the new rate, which was already
                ' set above.
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecFuzokuhinKin(1), PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                PubDecFuzokuhinTaxKin(1) = wIntTaxKin

                ' 特別仕入値引計の再計算
                wKin1 = 0
                ' The discount total is taken here, but its tax is only computed after the cost
                ' totals, further down.
                For wIntCnt = 9 To 17
                    wKin1 = wKin1 + PubStrFusokuhinMeisaiKin(1, wIntCnt)
                Next
                PubDecTokubetsuKin(1) = wKin1

                ' 原価付属品計の再計算
                For wIntCnt = 0 To 8
                    ' Plain cost units lose tax at the saved accessory rate and old category,
                    ' mirroring the selling-price rows.
                    If (IsNumeric(Trim(PubStrFusokuGenkaUnit(1, wIntCnt) + Space(1)))) Then
                        wKin1 = CDbl(PubStrFusokuGenkaUnit(1, wIntCnt))
                        wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblFuzokuTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                        PubStrFusokuGenkaUnit(1, wIntCnt) = CStr(wKin1 - wIntTaxKin)
                    Else
                        PubStrFusokuGenkaUnit(1, wIntCnt) = CStr(0)
                    End If
                    PubStrFusokuGenkaKei(1, wIntCnt) = CStr(CDbl(PubStrFusokuGenkaUnit(1, wIntCnt)) * PubStrFusokuhinSU(1, wIntCnt))

                    If (IsNumeric(Trim(PubStrFusokuGenkaUnitT(1, wIntCnt) + Space(1)))) Then
                        wKin1 = CDbl(PubStrFusokuGenkaUnitT(1, wIntCnt))
                        ' T cost units lose tax at the saved discount rate.
                        wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTokuTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                        PubStrFusokuGenkaUnitT(1, wIntCnt) = CStr(wKin1 - wIntTaxKin)
                    Else
                        PubStrFusokuGenkaUnitT(1, wIntCnt) = CStr(0)
                    End If
                    ' T row i again uses discount quantity i + 9.
                    PubStrFusokuGenkaKeiT(1, wIntCnt) = CStr(CDbl(PubStrFusokuGenkaUnitT(1, wIntCnt)) * PubStrFusokuhinSU(1, wIntCnt + 9))
                Next

                ' Both sums start from 0 because wKin1 and wKin2 still hold values from the loops
                ' above.
                wKin1 = 0
                wKin2 = 0
                For wIntCnt = 0 To 8
                    wKin1 = wKin1 + CDbl(PubStrFusokuGenkaKei(1, wIntCnt))
                    wKin2 = wKin2 + CDbl(PubStrFusokuGenkaKeiT(1, wIntCnt))
                Next

                ' 原価付属品消費税額の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' Unlike the change-from-0 path, both cost totals here get tax added back on the
                ' summed total at the new rate and category. Example: a cost total of 50,000 with
                ' a returned tax of 5,000 is stored as "55000".
                PubStrFusokuGenkaTotal(1) = CStr(wKin1 + wIntTaxKin)

                ' 特別仕入値引き原価消費税額の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin2, PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' The T cost total gets the same treatment at the new discount rate.
                PubStrFusokuGenkaTotalT(1) = CStr(wKin2 + wIntTaxKin)

                ' 特別仕入値引消費税額の再計算（表示用)
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecTokubetsuKin(1), PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' Discount tax is computed on the reduced discount total under the new category.
                PubDecTokubetsuTaxKin(1) = wIntTaxKin

                ' 予備2消費税率設定
                wDblTaxRitsu = PubDblYobi2TaxRitsu(1)               ' 5 の時の保管
                ' The saved Yobi2 rate is used to strip tax from the text box amount before the
                ' new rate drives its section tax.
                PubDblYobi2TaxRitsu(1) = InDblNewTaxRitsu

                ' 予備2消費税額再計算
                If (IsNumeric(Trim(faMain.txtYobi2Money.Text + Space(1)))) Then
                    wKin1 = CDbl(Trim(faMain.txtYobi2Money.Text + Space(1)))
                    ' Tax is removed with the old rounding and category, as for the vehicle price.
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecYobi2Money(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecYobi2Money(1) = 0
                End If

                ' さしひき消費税額の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecYobi2Money(1), PubDblYobi2TaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' The Yobi2 section tax is computed on the reduced amount.
                PubDecYobi2TaxKin(1) = wIntTaxKin

                ' 消費税額計（課税）項目の再計算
                ' 諸費用消費税率設定
                wDblTaxRitsu = PubDblShohiyouKazeiTaxRitsu(1)       ' 5 の時の保管
                ' The fee rate is saved and then replaced. The nine fees below lose tax at the
                ' saved rate and old category.
                PubDblShohiyouKazeiTaxRitsu(1) = InDblNewTaxRitsu

                ' 諸費用消費税額再計算
                '------------------------------
                ' 1)検査登録代行料（課税）
                ' 2)車庫証明代行料（課税）
                ' 3)納車費用
                ' 4)下取車代行料（課税）
                ' 5)下取車査定料（課税）
                '------------------------------
                If (IsNumeric(PubDecKensaTorokuDaikoHiyo(1))) Then
                    wKin1 = CDbl(PubDecKensaTorokuDaikoHiyo(1))
                    ' Each stored fee is replaced by fee minus old-rate tax; a non-numeric fee
                    ' becomes 0.
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecKensaTorokuDaikoHiyo(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecKensaTorokuDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShakoShomeiDaikoHiyo(1))) Then
                    wKin1 = CDbl(PubDecShakoShomeiDaikoHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShakoShomeiDaikoHiyo(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShakoShomeiDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecNoshaHiyo(1))) Then
                    wKin1 = CDbl(PubDecNoshaHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecNoshaHiyo(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecNoshaHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShitadorishaDaikoHiyo(1))) Then
                    wKin1 = CDbl(PubDecShitadorishaDaikoHiyo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShitadorishaDaikoHiyo(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShitadorishaDaikoHiyo(1) = 0
                End If

                If (IsNumeric(PubDecShitadoriSateiryo(1))) Then
                    wKin1 = CDbl(PubDecShitadoriSateiryo(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShitadoriSateiryo(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShitadoriSateiryo(1) = 0
                End If

                ' The reserve fee slots are reduced like the named fees before all nine are
                ' summed.
                If (IsNumeric(PubDecShokeihiKazeiYobiKin1(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin1(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShokeihiKazeiYobiKin1(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin1(1) = 0
                End If

                If (IsNumeric(PubDecShokeihiKazeiYobiKin2(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin2(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShokeihiKazeiYobiKin2(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin2(1) = 0
                End If

                If (IsNumeric(PubDecShokeihiKazeiYobiKin3(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin3(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShokeihiKazeiYobiKin3(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin3(1) = 0
                End If

                If (IsNumeric(PubDecShokeihiKazeiYobiKin4(1))) Then
                    wKin1 = CDbl(PubDecShokeihiKazeiYobiKin4(1))
                    wIntTaxKin = MjComFunc.P_GetShohizeigaku(wKin1, wDblTaxRitsu, InIntOldTaxHasuShori, InIntOldTaxShori)
                    PubDecShokeihiKazeiYobiKin4(1) = CDec(wKin1 - wIntTaxKin)
                Else
                    PubDecShokeihiKazeiYobiKin4(1) = 0
                End If

                ' 消費税計（課税）の再計算
                PubDecShohiyoKazeiTotalKin(1) = PubDecKensaTorokuDaikoHiyo(1) + PubDecShakoShomeiDaikoHiyo(1) + PubDecNoshaHiyo(1) + PubDecShitadorishaDaikoHiyo(1) + PubDecShitadoriSateiryo(1) + PubDecShokeihiKazeiYobiKin1(1) + PubDecShokeihiKazeiYobiKin2(1) + PubDecShokeihiKazeiYobiKin3(1) + PubDecShokeihiKazeiYobiKin4(1)

                ' 消費税額計（課税）の再計算
                wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecShohiyoKazeiTotalKin(1), PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                ' Fee tax is recomputed on the reduced nine-fee total with the new rate and
                ' category.
                PubDecShohiyoKazeiTaxKin(1) = wIntTaxKin

                ' 消費税額計（非課税）の再計算
                PubDecShohiyoAllTotalKin(1) = PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

                ' 下取車消費税率設定
                PubDblShitadoriTaxRitsu(1) = InDblNewTaxRitsu

                ' 下取車消費税額再計算
                If (PubDecW下取車査定額(1) <> 0 And PubStr課税事業者区分(1) <> "0") Then
                    ''表示の消費税金額にリサイクル預託金は反映させない
                    PubDecShitadorishaTaxKin(1) = MjComFunc.P_GetShohizeigaku(PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1), PubDblShitadoriTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
                Else
                    '査定額が 0 の時は、消費税も 0 とする
                    PubDecShitadorishaTaxKin(1) = 0
                End If

                ' 消費税額計の再計算
                PubDecTaxAllTotalKin((1)) = PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1) + PubDecShohiyoKazeiTaxKin(1) - PubDecShitadorishaTaxKin(1)

                ' 現金販売価格計の再計算
                PubDecGenkinHanbaiKakakuKin((1)) = PubDecSahryoHontaiKazeiTaishoKin(1) + PubDecFuzokuhinKin(1) + PubDecTokubetsuKin(1) + PubDecYobi2Money(1)

                ' 総合計の再計算
                PubDecSogokeiKin((1)) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

            End If

            ' 内外税処理区分変更なし（内税）の場合の再計算
        ElseIf (InIntNewTaxShori = 0) Then

            ' 車両本体代金,消費税額再計算
            If (IsNumeric(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))) Then
                ' Category unchanged and the new one is 0. Amounts are taken as they stand with no
                ' tax added or removed; only the rates and section taxes are refreshed.
                PubDecSharyoHontaiKin(1) = CDbl(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))
            Else
                PubDecSharyoHontaiKin(1) = 0
            End If

            If (IsNumeric(Trim(faMain.txtYobi1Money.Text + Space(1)))) Then
                PubDecYobi1Kin(1) = CDbl(Trim(faMain.txtYobi1Money.Text + Space(1)))
            Else
                PubDecYobi1Kin(1) = 0
            End If

            ' Same taxable base as in the change paths, but built from the unadjusted amounts.
            PubDecSahryoHontaiKazeiTaishoKin(1) = PubDecSharyoHontaiKin(1) - PubDecYobi1Kin(1)

            ' 車両本体消費税額再計算
            PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
            ' Unlike the change paths, the vehicle rate is set without the 0% prompt, so a vehicle
            ' rate of 0% is replaced.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecSahryoHontaiKazeiTaishoKin(1), PubDblSharyoHontaiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecSharyoHontaiTaxKin(1) = wIntTaxKin

            '付属品計の再計算
            For wIntCnt = 0 To 17
                If (IsNumeric(Trim(PubStrFusokuhinUnitPrice(1, wIntCnt) & Space(1)))) Then
                    ' The unit price is converted to a number in place, with no tax adjustment
                    ' because the category did not change.
                    PubStrFusokuhinUnitPrice(1, wIntCnt) = CDbl(PubStrFusokuhinUnitPrice(1, wIntCnt))
                Else
                    PubStrFusokuhinUnitPrice(1, wIntCnt) = 0
                End If

                If (IsNumeric(Trim(PubStrFusokuhinSU(1, wIntCnt) & Space(1))) = False) Then PubStrFusokuhinSU(1, wIntCnt) = 0
                ' Line amount is the unit price times the quantity, which was made numeric just
                ' above.
                PubStrFusokuhinMeisaiKin(1, wIntCnt) = PubStrFusokuhinUnitPrice(1, wIntCnt) * CDec(PubStrFusokuhinSU(1, wIntCnt))
            Next

            ' 付属品消費税額の再計算
            wKin1 = 0
            ' Rows 0 to 8 only.
            For wIntCnt = 0 To 8
                wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
            Next
            PubDecFuzokuhinKin(1) = CDec(wKin1)

            ' 付属品消費税率設定
            PubDblFuzokuhinTaxRitsu(1) = InDblNewTaxRitsu
            ' The accessory rate is set only after the total is taken. The row loop above does not
            ' read the rate, so the order does not change the result.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecFuzokuhinKin(1), PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecFuzokuhinTaxKin(1) = wIntTaxKin


            ' 特別仕入値引消費税額の再計算
            wKin1 = 0
            ' Rows 9 to 17 form the discount total.
            For wIntCnt = 9 To 17
                wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
            Next
            PubDecTokubetsuKin(1) = CDec(wKin1)

            ' 特別仕入値引消費税率設定
            PubDblTokubetsuTaxRitsu(1) = InDblNewTaxRitsu
            ' Discount tax is on the summed total with the new rate and category.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecTokubetsuKin(1), PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecTokubetsuTaxKin(1) = wIntTaxKin

            ' 予備2消費税率設定
            PubDblYobi2TaxRitsu(1) = InDblNewTaxRitsu

            ' 予備2消費税額再計算
            If (IsNumeric(Trim(faMain.txtYobi2Money.Text + Space(1)))) Then
                ' Yobi2 is taken from its text box as is.
                PubDecYobi2Money(1) = CDbl(Trim(faMain.txtYobi2Money.Text + Space(1)))
            Else
                PubDecYobi2Money(1) = 0
            End If
            ' The Yobi2 section tax uses the new rate and category on the unadjusted amount.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecYobi2Money(1), PubDblYobi2TaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecYobi2TaxKin(1) = wIntTaxKin

            ' 消費税額計（課税）項目の再計算
            ' 諸費用消費税率設定
            PubDblShohiyouKazeiTaxRitsu(1) = InDblNewTaxRitsu

            ' 諸費用消費税額再計算
            '------------------------------
            ' 1)検査登録代行料（課税）
            ' 2)車庫証明代行料（課税）
            ' 3)納車費用
            ' 4)下取車代行料（課税）
            ' 5)下取車査定料（課税）
            '------------------------------
            If (IsNumeric(PubDecKensaTorokuDaikoHiyo(1))) Then
                ' Fees are only made numeric, or 0 when they are not, and keep their amounts.
                PubDecKensaTorokuDaikoHiyo(1) = CDbl(PubDecKensaTorokuDaikoHiyo(1))
            Else
                PubDecKensaTorokuDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShakoShomeiDaikoHiyo(1))) Then
                PubDecShakoShomeiDaikoHiyo(1) = CDbl(PubDecShakoShomeiDaikoHiyo(1))
            Else
                PubDecShakoShomeiDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecNoshaHiyo(1))) Then
                PubDecNoshaHiyo(1) = CDbl(PubDecNoshaHiyo(1))
            Else
                PubDecNoshaHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShitadorishaDaikoHiyo(1))) Then
                PubDecShitadorishaDaikoHiyo(1) = CDbl(PubDecShitadorishaDaikoHiyo(1))
            Else
                PubDecShitadorishaDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShitadoriSateiryo(1))) Then
                PubDecShitadoriSateiryo(1) = CDbl(PubDecShitadoriSateiryo(1))
            Else
                PubDecShitadoriSateiryo(1) = 0
            End If

            If (IsNumeric(PubDecShokeihiKazeiYobiKin1(1))) Then
                PubDecShokeihiKazeiYobiKin1(1) = CDbl(PubDecShokeihiKazeiYobiKin1(1))
            Else
                PubDecShokeihiKazeiYobiKin1(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin2(1))) Then
                PubDecShokeihiKazeiYobiKin2(1) = CDbl(PubDecShokeihiKazeiYobiKin2(1))
            Else
                PubDecShokeihiKazeiYobiKin2(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin3(1))) Then
                PubDecShokeihiKazeiYobiKin3(1) = CDbl(PubDecShokeihiKazeiYobiKin3(1))
            Else
                PubDecShokeihiKazeiYobiKin3(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin4(1))) Then
                PubDecShokeihiKazeiYobiKin4(1) = CDbl(PubDecShokeihiKazeiYobiKin4(1))
            Else
                PubDecShokeihiKazeiYobiKin4(1) = 0
            End If

            ' 消費税額計（課税）の再計算
            PubDecShohiyoKazeiTotalKin(1) = PubDecKensaTorokuDaikoHiyo(1) + PubDecShakoShomeiDaikoHiyo(1) + PubDecNoshaHiyo(1) + PubDecShitadorishaDaikoHiyo(1) + PubDecShitadoriSateiryo(1) + PubDecShokeihiKazeiYobiKin1(1) + PubDecShokeihiKazeiYobiKin2(1) + PubDecShokeihiKazeiYobiKin3(1) + PubDecShokeihiKazeiYobiKin4(1)

            ' Fee tax is figured on the nine-fee total with the new rate and category.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecShohiyoKazeiTotalKin(1), PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecShohiyoKazeiTaxKin(1) = wIntTaxKin

            ' 消費税額計（非課税）の再計算
            PubDecShohiyoAllTotalKin(1) = PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

            ' 下取車消費税額再計算
            If (PubDecW下取車査定額(1) <> 0 And PubStr課税事業者区分(1) <> "0") Then
                ''表示の消費税金額にリサイクル預託金は反映させない
                PubDecShitadorishaTaxKin(1) = MjComFunc.P_GetShohizeigaku(PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1), PubDblShitadoriTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            Else
                '査定額が 0 の時は、消費税も 0 とする
                PubDecShitadorishaTaxKin(1) = 0
            End If

            ' 消費税額計の再計算
            PubDecTaxAllTotalKin(1) = PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1) + PubDecShohiyoKazeiTaxKin(1) - PubDecShitadorishaTaxKin(1)

            ' 現金販売価格計の再計算
            PubDecGenkinHanbaiKakakuKin(1) = PubDecSahryoHontaiKazeiTaishoKin(1) + PubDecFuzokuhinKin(1) + PubDecTokubetsuKin(1) + PubDecYobi2Money(1)

            ' 総合計の再計算
            PubDecSogokeiKin(1) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

        Else            ' 内外税処理区分の変更なし（外税）

            ' 車両本体代金,消費税額再計算
            If (IsNumeric(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))) Then
                ' Category unchanged and not 0. The steps match the category-0 path; the
                ' difference comes at the end, where the grand total subtracts the tax total.
                PubDecSharyoHontaiKin(1) = CDbl(Trim(faMain.txtSharyoHontaiKakaku.Text + Space(1)))
            Else
                PubDecSharyoHontaiKin(1) = 0
            End If

            If (IsNumeric(Trim(faMain.txtYobi1Money.Text + Space(1)))) Then
                PubDecYobi1Kin(1) = CDbl(Trim(faMain.txtYobi1Money.Text + Space(1)))
            Else
                PubDecYobi1Kin(1) = 0
            End If

            ' The taxable base is built the same way as in the other paths.
            PubDecSahryoHontaiKazeiTaishoKin(1) = PubDecSharyoHontaiKin(1) - PubDecYobi1Kin(1)

            ' 車両本体消費税額再計算
            PubDblSharyoHontaiTaxRitsu(1) = InDblNewTaxRitsu
            ' The vehicle rate is replaced without a prompt, and the tax is figured on the
            ' unadjusted base.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecSahryoHontaiKazeiTaishoKin(1), PubDblSharyoHontaiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecSharyoHontaiTaxKin(1) = wIntTaxKin

            ' 付属品計の再計算
            For wIntCnt = 0 To 17
                ' The unit price is made numeric in place, or 0, with no tax change.
                If (IsNumeric(Trim(PubStrFusokuhinUnitPrice(1, wIntCnt) & Space(1)))) Then
                    PubStrFusokuhinUnitPrice(1, wIntCnt) = CDbl(PubStrFusokuhinUnitPrice(1, wIntCnt))
                Else
                    PubStrFusokuhinUnitPrice(1, wIntCnt) = 0
                End If

                If (IsNumeric(Trim(PubStrFusokuhinSU(1, wIntCnt) & Space(1))) = False) Then PubStrFusokuhinSU(1, wIntCnt) = 0
                ' Line amount is the unit price times the quantity, both numeric at this point.
                PubStrFusokuhinMeisaiKin(1, wIntCnt) = PubStrFusokuhinUnitPrice(1, wIntCnt) * CDec(PubStrFusokuhinSU(1, wIntCnt))
            Next

            ' 付属品消費税額の再計算
            wKin1 = 0
            ' Ordinary accessory rows 0 to 8 only.
            For wIntCnt = 0 To 8
                wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
            Next
            PubDecFuzokuhinKin(1) = CDec(wKin1)

            ' 付属品消費税率設定
            PubDblFuzokuhinTaxRitsu(1) = InDblNewTaxRitsu
            ' Accessory tax is figured on the total with the new rate and category.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecFuzokuhinKin(1), PubDblFuzokuhinTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecFuzokuhinTaxKin(1) = wIntTaxKin

            ' 特別仕入値引消費税額の再計算
            wKin1 = 0
            ' Discount rows 9 to 17.
            For wIntCnt = 9 To 17
                wKin1 = wKin1 + CDbl(PubStrFusokuhinMeisaiKin(1, wIntCnt))
            Next
            PubDecTokubetsuKin(1) = CDec(wKin1)

            ' 特別仕入値引消費税率設定
            PubDblTokubetsuTaxRitsu(1) = InDblNewTaxRitsu
            ' Discount tax is figured on the discount total.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecTokubetsuKin(1), PubDblTokubetsuTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecTokubetsuTaxKin(1) = wIntTaxKin

            ' 予備2消費税率設定
            PubDblYobi2TaxRitsu(1) = InDblNewTaxRitsu

            ' 予備2消費税額再計算
            If (IsNumeric(Trim(faMain.txtYobi2Money.Text + Space(1)))) Then
                ' Yobi2 is read unchanged from its text box.
                PubDecYobi2Money(1) = CDbl(Trim(faMain.txtYobi2Money.Text + Space(1)))
            Else
                PubDecYobi2Money(1) = 0
            End If
            ' The Yobi2 section tax uses the new rate and category.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecYobi2Money(1), PubDblYobi2TaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecYobi2TaxKin(1) = wIntTaxKin

            ' 消費税額計（課税）項目の再計算
            ' 諸費用消費税率設定
            PubDblShohiyouKazeiTaxRitsu(1) = InDblNewTaxRitsu

            ' 諸費用消費税額再計算
            '------------------------------
            ' 1)検査登録代行料（課税）
            ' 2)車庫証明代行料（課税）
            ' 3)納車費用
            ' 4)下取車代行料（課税）
            ' 5)下取車査定料（課税）
            '------------------------------
            If (IsNumeric(PubDecKensaTorokuDaikoHiyo(1))) Then
                ' Each fee is only made numeric, or 0, and keeps its amount.
                PubDecKensaTorokuDaikoHiyo(1) = CDbl(PubDecKensaTorokuDaikoHiyo(1))
            Else
                PubDecKensaTorokuDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShakoShomeiDaikoHiyo(1))) Then
                PubDecShakoShomeiDaikoHiyo(1) = CDbl(PubDecShakoShomeiDaikoHiyo(1))
            Else
                PubDecShakoShomeiDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecNoshaHiyo(1))) Then
                PubDecNoshaHiyo(1) = CDbl(PubDecNoshaHiyo(1))
            Else
                PubDecNoshaHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShitadorishaDaikoHiyo(1))) Then
                PubDecShitadorishaDaikoHiyo(1) = CDbl(PubDecShitadorishaDaikoHiyo(1))
            Else
                PubDecShitadorishaDaikoHiyo(1) = 0
            End If

            If (IsNumeric(PubDecShitadoriSateiryo(1))) Then
                PubDecShitadoriSateiryo(1) = CDbl(PubDecShitadoriSateiryo(1))
            Else
                PubDecShitadoriSateiryo(1) = 0
            End If

            ' The reserve fee slots are handled like the named fees.
            If (IsNumeric(PubDecShokeihiKazeiYobiKin1(1))) Then
                PubDecShokeihiKazeiYobiKin1(1) = CDbl(PubDecShokeihiKazeiYobiKin1(1))
            Else
                PubDecShokeihiKazeiYobiKin1(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin2(1))) Then
                PubDecShokeihiKazeiYobiKin2(1) = CDbl(PubDecShokeihiKazeiYobiKin2(1))
            Else
                PubDecShokeihiKazeiYobiKin2(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin3(1))) Then
                PubDecShokeihiKazeiYobiKin3(1) = CDbl(PubDecShokeihiKazeiYobiKin3(1))
            Else
                PubDecShokeihiKazeiYobiKin3(1) = 0
            End If
            If (IsNumeric(PubDecShokeihiKazeiYobiKin4(1))) Then
                PubDecShokeihiKazeiYobiKin4(1) = CDbl(PubDecShokeihiKazeiYobiKin4(1))
            Else
                PubDecShokeihiKazeiYobiKin4(1) = 0
            End If

            ' 消費税額計（課税）の再計算
            PubDecShohiyoKazeiTotalKin(1) = PubDecKensaTorokuDaikoHiyo(1) + PubDecShakoShomeiDaikoHiyo(1) + PubDecNoshaHiyo(1) + PubDecShitadorishaDaikoHiyo(1) + PubDecShitadoriSateiryo(1) + PubDecShokeihiKazeiYobiKin1(1) + PubDecShokeihiKazeiYobiKin2(1) + PubDecShokeihiKazeiYobiKin3(1) + PubDecShokeihiKazeiYobiKin4(1)

            ' Fee tax is figured on the nine-fee total.
            wIntTaxKin = MjComFunc.P_GetShohizeigaku(PubDecShohiyoKazeiTotalKin(1), PubDblShohiyouKazeiTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            PubDecShohiyoKazeiTaxKin(1) = wIntTaxKin

            ' 消費税額計（非課税）の再計算
            PubDecShohiyoAllTotalKin(1) = PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

            ' 下取車消費税額再計算
            If (PubDecW下取車査定額(1) <> 0 And PubStr課税事業者区分(1) <> "0") Then
                ' As in the other recalculating paths, the recycle deposit is subtracted first. A
                ' zero assessed value or a business flag of
                ' "0" gives 0 tax.
                PubDecShitadorishaTaxKin(1) = MjComFunc.P_GetShohizeigaku(PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1), PubDblShitadoriTaxRitsu(1), InIntNewTaxHasuShori, InIntNewTaxShori)
            Else
                '査定額が 0 の時は、消費税も 0 とする
                PubDecShitadorishaTaxKin(1) = 0
            End If

            ' 消費税額計の再計算
            PubDecTaxAllTotalKin(1) = PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1) + PubDecShohiyoKazeiTaxKin(1) - PubDecShitadorishaTaxKin(1)

            ' 現金販売価格計の再計算
            PubDecGenkinHanbaiKakakuKin(1) = PubDecSahryoHontaiKazeiTaishoKin(1) + PubDecFuzokuhinKin(1) + PubDecTokubetsuKin(1) + PubDecYobi2Money(1)

            ' 総合計の再計算
            PubDecSogokeiKin((1)) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1) - PubDecTaxAllTotalKin(1)
        End If

        ' Reached at the end of every path, since none of them exits early.
        P_ReCalc_fMain_TaxShoriChange = True            ' リターンコード設定
    End Function

End Module
