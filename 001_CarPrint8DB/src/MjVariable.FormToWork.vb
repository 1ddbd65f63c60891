' Moves the main estimate screen's values into slot 1 of the shared work arrays and then derives
' the totals from them. S_WorkSetFrmMainForm reads each faMain text box or label, turns any text
' that IsNumeric rejects into 0, and stores the rest as Decimal amounts or Double tax rates. Its
' last step is a call to S_WorkRecalcCommon, which uses only the work arrays. That method sums the
' taxable and non-taxable fees and works out consumption tax for the fees, the vehicle body and
' spare item 2, following PubInt税処理(1) and PubInt端数処理(1). It then builds the cash price, total
' tax, grand total and payment totals, overwriting several values just copied from the form.
' Option Compare Text makes the string comparisons here ignore case.
Option Compare Text

Partial Module MjVariable

    'メインフォーム用ワーク


    '基本情報（表紙）
    '車検有効期限
    '見積日付
    '注文日付
    '希望納期

    '車両情報
    '車両本体価格
    '予備１（金額)
    '車体入力設定（課税事業者　消費税率） * IntZeiShoriKubun
    '課税対象額
    '車両本体消費税 * IntZeiShoriKubun

    '付属品価格(記入欄2より)
    '付属品　消費税率
    '付属品金額 * IntZeiShoriKubun
    '付属品消費税

    '特別仕様価格(記入欄2より)
    '特別仕様　消費税率
    '特別仕様金額 * IntZeiShoriKubun
    '特別仕様品消費税

    '予備2　項目名　車体入力設定
    '予備2　金額　車体入力設定
    '予備2　消費税　車体入力設定
    '予備2　消費税率　車体入力設定（課税事業者　消費税率） * IntZeiShoriKubun

    '現金販売価格（小計① ＋ 小計②）(4/1)

    '諸費用（課税）
    '検査　登録　代行費用
    '車庫証明　代行費用
    '納車費用
    '下取車登録　代行費用
    '下取車査定料
    'その他1 * IntZeiShoriKubun
    'その他2 * IntZeiShoriKubun
    'その他3 * IntZeiShoriKubun
    'その他4 * IntZeiShoriKubun

    '諸費用（課税）
    '課税事業者（消費税率）
    '課税（消費税額）

    '諸費用（非課税）
    '任意保険金合計

    '諸費用（総合計）

    '税金（7/1）

    'お支払い　現金
    'お支払い　申込金
    '申込金日付

    ' 下取車
    '査定額
    '価格

    '課税事業者区分

    '下取消費税

    'メモ
    '備考記入欄


    ''' <summary>
    ''' S_WorkSetFrmMainForm画面の値をワークにセットする
    ''' </summary>
    Public Sub S_WorkSetFrmMainForm()
        '基本情報（表紙）
        '車検有効期限
        PubStr車検有効期限(1) = My.Forms.faMain.txtShakenLimitDate.Text
        '見積日付
        PubStr見積日付(1) = My.Forms.faMain.txtDateEsimate.Text
        '注文日付
        PubStr注文日付(1) = My.Forms.faMain.txtDateOrder.Text
        '希望納期
        PubStr希望納期(1) = My.Forms.faMain.txtDateDelivery.Text


        '車両情報
        '車検有効期限
        PubStr車検有効期限(1) = My.Forms.faMain.txtShakenLimitDate.Text
        '車両本体価格
        If IsNumeric(My.Forms.faMain.txtSharyoHontaiKakaku.Text) = False Then
            ' Any text IsNumeric rejects, including an empty box, becomes 0 instead of raising a
            ' conversion error; every amount and rate below uses the same guard.
            PubDecSharyoHontaiKin(1) = 0
        Else
            ' CDec keeps amounts as Decimal, while rates below use CDbl, so tax arithmetic that
            ' multiplies an amount by a rate is carried out in Double.
            PubDecSharyoHontaiKin(1) = CDec(My.Forms.faMain.txtSharyoHontaiKakaku.Text)
        End If

        '予備１（金額)
        If IsNumeric(My.Forms.faMain.txtYobi1Money.Text) = False Then
            PubDecYobi1Kin(1) = 0
        Else
            PubDecYobi1Kin(1) = CDec(My.Forms.faMain.txtYobi1Money.Text)
        End If
        '課税対象額
        If IsNumeric(My.Forms.faMain.lblSahryoHontaiKazeiTaishoGaku.Text) = False Then
            ' The taxable amount read from the label is kept only until S_WorkRecalcCommon
            ' replaces it with body price minus spare 1.
            PubDecSahryoHontaiKazeiTaishoKin(1) = 0
        Else
            PubDecSahryoHontaiKazeiTaishoKin(1) = CDec(My.Forms.faMain.lblSahryoHontaiKazeiTaishoGaku.Text)
        End If

        '車体入力設定（課税事業者　消費税率）
        If IsNumeric(My.Forms.faMain.txtSharyoHontaiTaxRitsu.Text) = False Then
            PubDblSharyoHontaiTaxRitsu(1) = 0
        Else
            ' Stored as a percentage, not a fraction: the recalculation divides by 100, so 10
            ' means 10%.
            PubDblSharyoHontaiTaxRitsu(1) = CDbl(My.Forms.faMain.txtSharyoHontaiTaxRitsu.Text)
        End If

        '付属品　消費税率
        If IsNumeric(My.Forms.faMain.lblFuzokuTaxRitsu.Text) = False Then
            PubDblFuzokuhinTaxRitsu(1) = 0
        Else
            PubDblFuzokuhinTaxRitsu(1) = CDbl(My.Forms.faMain.lblFuzokuTaxRitsu.Text)
        End If

        '付属品金額 * IntZeiShoriKubun
        If IsNumeric(My.Forms.faMain.lblFuzokuKin.Text) = False Then
            PubDecFuzokuhinKin(1) = 0
        Else
            ' Accessory amount and its tax come from labels and are not recomputed in
            ' S_WorkRecalcCommon; they go straight into the cash price and the total tax.
            PubDecFuzokuhinKin(1) = CDec(My.Forms.faMain.lblFuzokuKin.Text)
        End If

        '付属品消費税
        If IsNumeric(My.Forms.faMain.lblFuzokuTaxKin.Text) = False Then
            PubDecFuzokuhinTaxKin(1) = 0
        Else
            PubDecFuzokuhinTaxKin(1) = CDec(My.Forms.faMain.lblFuzokuTaxKin.Text)
        End If

        '特別仕様　消費税率
        If IsNumeric(My.Forms.faMain.lblFuzokuTokubetsuTaxRitsu.Text) = False Then
            PubDblTokubetsuTaxRitsu(1) = 0
        Else
            PubDblTokubetsuTaxRitsu(1) = CDbl(My.Forms.faMain.lblFuzokuTokubetsuTaxRitsu.Text)
        End If

        '特別仕様金額 * IntZeiShoriKubun
        If IsNumeric(My.Forms.faMain.lblFuzokuTokubetsuKin.Text) = False Then
            PubDecTokubetsuKin(1) = 0
        Else
            ' Like accessories, the special spec amount and its tax are used unchanged by the cash
            ' price and total tax sums.
            PubDecTokubetsuKin(1) = CDec(My.Forms.faMain.lblFuzokuTokubetsuKin.Text)
        End If

        '特別仕様　消費税率
        If IsNumeric(My.Forms.faMain.lblFuzokuTokubetsuTaxRitsu.Text) = False Then
            PubDblTokubetsuTaxRitsu(1) = 0
        Else
            PubDblTokubetsuTaxRitsu(1) = CDbl(My.Forms.faMain.lblFuzokuTokubetsuTaxRitsu.Text)
        End If

        '特別仕様品消費税
        If IsNumeric(My.Forms.faMain.lblFuzokuTokubetsuTaxKin.Text) = False Then
            PubDecTokubetsuTaxKin(1) = 0
        Else
            PubDecTokubetsuTaxKin(1) = CDec(My.Forms.faMain.lblFuzokuTokubetsuTaxKin.Text)
        End If

        '予備2　項目名　車体入力設定
        PubStr予備2(1) = My.Forms.faMain.txtYobi2Nm.Text

        '予備2　金額　車体入力設定
        If IsNumeric(My.Forms.faMain.txtYobi2Money.Text) = False Then
            PubDecYobi2Money(1) = 0
        Else
            ' Spare 2 amount is both part of the cash price and the base for its own tax in the
            ' recalculation.
            PubDecYobi2Money(1) = CDec(My.Forms.faMain.txtYobi2Money.Text)
        End If
        '予備2　消費税率　車体入力設定（課税事業者　消費税率）

        If IsNumeric(My.Forms.faMain.txtYobi2TaxRitsu.Text) = False Then
            PubDblYobi2TaxRitsu(1) = 0
        Else
            PubDblYobi2TaxRitsu(1) = CDbl(My.Forms.faMain.txtYobi2TaxRitsu.Text)
        End If

        '予備2　消費税　車体入力設定
        If IsNumeric(My.Forms.faMain.lblYobi2TaxKin.Text) = False Then
            PubDecYobi2TaxKin(1) = 0
        Else
            ' Replaced by the spare 2 tax recomputed from amount and rate in S_WorkRecalcCommon.
            PubDecYobi2TaxKin(1) = CDec(My.Forms.faMain.lblYobi2TaxKin.Text)
        End If

        ' 現金販売価格（小計① ＋ 小計②）(4/1)
        If IsNumeric(My.Forms.faMain.lblGenkinHanbaiKinKei.Text) = False Then
            PubDecGenkinHanbaiKakakuKin(1) = 0
        Else
            ' Replaced in S_WorkRecalcCommon by taxable amount + accessories + special spec +
            ' spare 2.
            PubDecGenkinHanbaiKakakuKin(1) = CDec(My.Forms.faMain.lblGenkinHanbaiKinKei.Text)
        End If

        '諸費用（課税）
        '課税事業者（消費税率）
        If IsNumeric(My.Forms.faMain.lblShohiyouKazeiTaxRitsu.Text) = False Then
            PubDblShohiyouKazeiTaxRitsu(1) = 0
        Else
            PubDblShohiyouKazeiTaxRitsu(1) = CDbl(My.Forms.faMain.lblShohiyouKazeiTaxRitsu.Text)
        End If

        '課税（消費税額）
        If IsNumeric(My.Forms.faMain.lblShohiyouKazeiTaxKin.Text) = False Then
            ' The fee tax, taxable fee total and non-taxable fee total read in these blocks are
            ' all recomputed from the individual fee arrays by S_WorkRecalcCommon.
            PubDecShohiyoKazeiTaxKin(1) = 0
        Else
            PubDecShohiyoKazeiTaxKin(1) = CDec(My.Forms.faMain.lblShohiyouKazeiTaxKin.Text)
        End If

        '課税（合計）
        If IsNumeric(My.Forms.faMain.lblShohiyouKazeiKinKei.Text) = False Then
            PubDecShohiyoKazeiTotalKin(1) = 0
        Else
            PubDecShohiyoKazeiTotalKin(1) = CDec(My.Forms.faMain.lblShohiyouKazeiKinKei.Text)
        End If

        '諸費用（非課税）
        If IsNumeric(My.Forms.faMain.lblShohiyouHiKazeiKinKei.Text) = False Then
            PubDecShohiyoHikazeiTotalKin(1) = 0
        Else
            PubDecShohiyoHikazeiTotalKin(1) = CDec(My.Forms.faMain.lblShohiyouHiKazeiKinKei.Text)
        End If


        'お支払い　現金
        If IsNumeric(My.Forms.faMain.txtPayGenkin.Text) = False Then
            PubDecW現金(1) = 0
        Else
            ' Cash and application money both feed the down payment, which the recalculation sets
            ' to application money + cash + trade-in price.
            PubDecW現金(1) = CDec(My.Forms.faMain.txtPayGenkin.Text)
        End If

        'お支払い　申込金
        If IsNumeric(My.Forms.faMain.txtPayMousikomiKin.Text) = False Then
            PubDecW申込金(1) = 0
        Else
            PubDecW申込金(1) = CDec(My.Forms.faMain.txtPayMousikomiKin.Text)
        End If

        '申込金日付
        PubStr申込金日付(1) = My.Forms.faMain.txtDateRequest.Text

        ' 下取車
        '下取車価格
        If IsNumeric(My.Forms.faMain.txtPayShitadoriCarKin.Text) = False Then
            PubDecW下取車価格(1) = 0
        Else
            ' The trade-in price is turned into an assessment by adding the remaining loan, and
            ' the recalculation subtracts the loan again, so the price returns unchanged: loan
            ' 100,000 and price 300,000 give assessment 400,000, then 400,000 − 100,000 = 300,000.
            PubDecW下取車価格(1) = CDec(My.Forms.faMain.txtPayShitadoriCarKin.Text)
        End If
        '下取価格査定額
        PubDecW下取車査定額(1) = PubDecW下取車残債額(1) + PubDecW下取車価格(1)

        '下取消費税率
        If IsNumeric(My.Forms.faMain.lblShitadoriTaxRitsu.Text) = False Then
            PubDblShitadoriTaxRitsu(1) = 0
        Else
            PubDblShitadoriTaxRitsu(1) = CDbl(My.Forms.faMain.lblShitadoriTaxRitsu.Text)
        End If


        '課税事業者区分
        If PubStr課税事業者区分(1) = "0" Then
        Else
        End If
        '下取消費税
        My.Forms.faMain.lblShitadoriCarTax.Text = P_NumFormatVB(PubDecShitadorishaTaxKin(1), "#,##0")


        '頭金　頭金入力箇所
        If IsNumeric(My.Forms.faMain.lblPayAtamaKin.Text) = False Then
            PubDecW頭金合計(1) = 0
        Else
            ' Overwritten by the recalculation, so the label value is not kept.
            PubDecW頭金合計(1) = CDec(My.Forms.faMain.lblPayAtamaKin.Text)
        End If

        '元金　元金入力箇所
        If IsNumeric(My.Forms.faMain.lblPayKappuKin.Text) = False Then
            PubDecW割賦元金(1) = 0
        Else
            ' The instalment principal is not recomputed; the payment total adds this value as
            ' read.
            PubDecW割賦元金(1) = CDec(My.Forms.faMain.lblPayKappuKin.Text)
        End If

        'お支払い　ご予算
        If IsNumeric(My.Forms.faMain.txtGoyosanKin.Text) = False Then
            PubDecWご予算(1) = 0
        Else
            ' Budget is only stored; S_WorkRecalcCommon does not use it.
            PubDecWご予算(1) = CDec(My.Forms.faMain.txtGoyosanKin.Text)
        End If

        '合計
        If IsNumeric(My.Forms.faMain.lblPayTotalKin.Text) = False Then
            PubDecW支払金合計(1) = 0
        Else
            ' Replaced by down payment + instalment principal in the recalculation.
            PubDecW支払金合計(1) = CDec(My.Forms.faMain.lblPayTotalKin.Text)
        End If

        ' Notes are copied as raw text with no check.
        PubStrNotes(1) = My.Forms.faMain.txtBiko.Text


        '価格情報を再計算
        S_WorkRecalcCommon()

    End Sub

    ''' <summary>
    ''' ワークの値から計算項目を再計算する
    ''' </summary>
    Public Sub S_WorkRecalcCommon()
        '諸費用（課税） 
        PubDecShohiyoKazeiTotalKin(1) = PubDecKensaTorokuDaikoHiyo(1) + PubDecShakoShomeiDaikoHiyo(1) + PubDecNoshaHiyo(1) + PubDecShitadorishaDaikoHiyo(1) + PubDecShitadoriSateiryo(1) + PubDecShokeihiKazeiYobiKin1(1) + PubDecShokeihiKazeiYobiKin2(1) + PubDecShokeihiKazeiYobiKin3(1) + PubDecShokeihiKazeiYobiKin4(1)

        '諸費用（非課税）
        PubDecShohiyoHikazeiTotalKin(1) = PubDec検査登録(1) + PubDec車庫証明(1) + PubDec下取車預法定費用(1) + _
            PubDec自動車税額(1) + PubDec自動車取得税(1) + PubDec自動車重量税(1) + _
            PubDec下取車未納自動車税(1) + PubDecJAF(1) + PubDec自賠責保険料(1) + PubDecW任意保険金合計(1) + _
            PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)


        '諸費用（総合計）
        PubDecShohiyoAllTotalKin(1) = PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)

        '消費税計
        If PubInt税処理(1) = 0 Then
            '外税方式
            Select Case PubInt端数処理(1)
                ' Exclusive tax, floored by Int: taxable fees 12,345 at 8% give 987.6, stored as
                ' 987.
                Case 0
                    '消費税（消費税率）
                    PubDecShohiyoKazeiTaxKin(1) = Int(PubDecShohiyoKazeiTotalKin(1) * (PubDblShohiyouKazeiTaxRitsu(1) / 100))
                ' The same product is passed through P_Round with 1 as its second argument.
                Case 1
                    '消費税（消費税率）
                    PubDecShohiyoKazeiTaxKin(1) = P_Round(PubDecShohiyoKazeiTotalKin(1) * (PubDblShohiyouKazeiTaxRitsu(1) / 100), 1)
                ' The same product is passed through P_RoundUp. A 端数処理 value other than 0, 1 or 2
                ' matches no Case and leaves the previous tax amount in place.
                Case 2
                    PubDecShohiyoKazeiTaxKin(1) = P_RoundUp(PubDecShohiyoKazeiTotalKin(1) * (PubDblShohiyouKazeiTaxRitsu(1) / 100))
            End Select

        Else
            '内税計算
            '消費税（消費税率）
            '   内消費税額の計算:税込額×消費税率/(100＋消費税率)
            Select Case PubInt端数処理(1)
                ' Inclusive tax extracts the tax already contained in the total: 110,000 at 10%
                ' gives 110,000 / 110 × 10 = 10,000, and 55,555 gives 5,050.45…, floored to 5,050.
                Case 0
                    PubDecShohiyoKazeiTaxKin(1) = Int(PubDecShohiyoKazeiTotalKin(1) / (100 + PubDblShohiyouKazeiTaxRitsu(1)) * PubDblShohiyouKazeiTaxRitsu(1))
                ' Same quotient times rate as the Int case, handed to P_Round with 1.
                Case 1
                    PubDecShohiyoKazeiTaxKin(1) = P_Round(PubDecShohiyoKazeiTotalKin(1) / (100 + PubDblShohiyouKazeiTaxRitsu(1)) * PubDblShohiyouKazeiTaxRitsu(1), 1)
                Case 2
                    PubDecShohiyoKazeiTaxKin(1) = P_RoundUp(PubDecShohiyoKazeiTotalKin(1) / (100 + PubDblShohiyouKazeiTaxRitsu(1)) * PubDblShohiyouKazeiTaxRitsu(1))
            End Select

        End If

        '課税対象額
        PubDecSahryoHontaiKazeiTaishoKin(1) = PubDecSharyoHontaiKin(1) - PubDecYobi1Kin(1)

        '車両本体消費税額
        If PubInt税処理(1) = 0 Then
            '外税計算
            Select Case PubInt端数処理(1)
                ' The base is the taxable amount set just above, so that subtraction must stay
                ' before this block: body 2,000,000 minus spare 1 50,000 gives 1,950,000, and at
                ' 10% the tax is 195,000.
                Case 0
                    PubDecSharyoHontaiTaxKin(1) = Int(PubDecSahryoHontaiKazeiTaishoKin(1) * (PubDblSharyoHontaiTaxRitsu(1) / 100))
                Case 1
                    PubDecSharyoHontaiTaxKin(1) = P_Round(PubDecSahryoHontaiKazeiTaishoKin(1) * (PubDblSharyoHontaiTaxRitsu(1) / 100), 1)
                Case 2
                    PubDecSharyoHontaiTaxKin(1) = P_RoundUp(PubDecSahryoHontaiKazeiTaishoKin(1) * (PubDblSharyoHontaiTaxRitsu(1) / 100))
            End Select
        Else
            '内税計算
            Select Case PubInt端数処理(1)
                ' In inclusive mode the taxable amount is treated as already containing tax:
                ' 1,100,000 at 10% gives 100,000.
                Case 0
                    PubDecSharyoHontaiTaxKin(1) = Int(PubDecSahryoHontaiKazeiTaishoKin(1) / (100 + PubDblSharyoHontaiTaxRitsu(1)) * PubDblSharyoHontaiTaxRitsu(1))
                Case 1
                    PubDecSharyoHontaiTaxKin(1) = P_Round(PubDecSahryoHontaiKazeiTaishoKin(1) / (100 + PubDblSharyoHontaiTaxRitsu(1)) * PubDblSharyoHontaiTaxRitsu(1), 1)
                Case 2
                    PubDecSharyoHontaiTaxKin(1) = P_RoundUp(PubDecSahryoHontaiKazeiTaishoKin(1) / (100 + PubDblSharyoHontaiTaxRitsu(1)) * PubDblSharyoHontaiTaxRitsu(1))
            End Select
        End If

        '予備2消費税額の計算
        If PubInt税処理(1) = 0 Then
            ' Spare 2 follows the same mode and rounding switches as the fees and vehicle body,
            ' but uses its own rate.
            Select Case PubInt端数処理(1)
                Case 0
                    PubDecYobi2TaxKin(1) = Int(PubDecYobi2Money(1) * (PubDblYobi2TaxRitsu(1) / 100))
                Case 1
                    PubDecYobi2TaxKin(1) = P_Round(PubDecYobi2Money(1) * (PubDblYobi2TaxRitsu(1) / 100), 1)
                Case 2
                    PubDecYobi2TaxKin(1) = P_RoundUp(PubDecYobi2Money(1) * (PubDblYobi2TaxRitsu(1) / 100))
            End Select
        Else
            '内税計算
            '   内消費税額の計算:税込額×消費税率/(100＋消費税率)
            Select Case PubInt端数処理(1)
                Case 0
                    ' A rate of 0, including one that failed IsNumeric, gives 0 tax in both modes;
                    ' the divisor 100 + rate stays non-zero for any non-negative rate.
                    PubDecYobi2TaxKin(1) = Int(PubDecYobi2Money(1) / (100 + PubDblYobi2TaxRitsu(1)) * PubDblYobi2TaxRitsu(1))
                Case 1
                    PubDecYobi2TaxKin(1) = P_Round(PubDecYobi2Money(1) / (100 + PubDblYobi2TaxRitsu(1)) * PubDblYobi2TaxRitsu(1), 1)
                Case 2
                    PubDecYobi2TaxKin(1) = P_RoundUp(PubDecYobi2Money(1) / (100 + PubDblYobi2TaxRitsu(1)) * PubDblYobi2TaxRitsu(1))
            End Select
        End If

        '下取車価格
        PubDecW下取車価格(1) = PubDecW下取車査定額(1) - PubDecW下取車残債額(1)

        '課税事業者区分
        If PubStr課税事業者区分(1) = "0" Then
        Else
        End If


        '現金販売価格
        PubDecGenkinHanbaiKakakuKin(1) = PubDecSahryoHontaiKazeiTaishoKin(1) + PubDecFuzokuhinKin(1) + PubDecTokubetsuKin(1) + PubDecYobi2Money(1)

        '全消費税額-下取消費税
        PubDecTaxAllTotalKin(1) = PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1) + PubDecShohiyoKazeiTaxKin(1) - PubDecShitadorishaTaxKin(1)

        '総計
        If PubInt税処理(1) = 0 Then
            '外税時
            PubDecSogokeiKin(1) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1)
        Else
            '内税時
            PubDecSogokeiKin(1) = PubDecGenkinHanbaiKakakuKin(1) + PubDecShohiyoKazeiTotalKin(1) + PubDecShohiyoHikazeiTotalKin(1) - PubDecTaxAllTotalKin(1)
        End If

        '頭金額　頭金入力箇所
        PubDecW頭金合計(1) = PubDecW申込金(1) + PubDecW現金(1) + PubDecW下取車価格(1)

        '合計
        PubDecW支払金合計(1) = PubDecW頭金合計(1) + PubDecW割賦元金(1)

    End Sub

End Module
