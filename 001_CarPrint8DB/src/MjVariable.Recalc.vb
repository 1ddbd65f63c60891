' Recalculates the amounts on an estimate, with string comparisons in this module made
' case-insensitive by Option Compare Text. S_ReCalc_ShokeihiWork works on one slot of the shared
' Pub arrays. It totals the taxable fee items, derives their consumption tax, and totals the
' non-taxable fees, storing each result back into the arrays. S_ReCalc_fMain checks the numeric
' text boxes on faMain, then recomputes tax amounts, cash price, grand totals, payments and budget
' difference. Most of its results are written to labels as formatted text that later steps parse
' again with CDbl, so each label must be filled before the line that reads it.
Option Compare Text

Partial Module MjVariable

#Region "Public変数"

#End Region

#Region "補助処理"

#End Region

    '***********************************************************************************
    '機能      : 消費課税(非課税)項目（見積書）再計算
    '          :
    '返り値    : なし
    '機能説明  : 
    '          :
    '引数      : Byval  IntTbl  As Integer
    '          :
    '備考      :
    '**********************************************************************************
    Public Sub S_ReCalc_ShokeihiWork(ByVal IntTbl As Integer)
        '前提条件:（PubDec... まで対象)
        '         課税係数(PubCd_消費税税率)
        '         不課税係数(PubCd自動車税,消費税率,経過月数,減価償却月数)

        Dim WW_Tax As Double = 0
        ' Holds the rounded consumption tax on the taxable subtotal at whatever rate is set. Later
        ' lines spell it w_5pare10, which is the same variable because Visual Basic names are
        ' case-insensitive.
        Dim W_5pare10 As Double = 0                  ' 仮定金額の１０パーセント額

        '課税対象合計金額の計算・対象金額入力
        WW_Tax = 0

        ' Taxable subtotal: four agency fees, the trade-in appraisal fee and four spare taxable
        ' amounts, all from slot IntTbl.
        WW_Tax += PubDecKensaTorokuDaikoHiyo(IntTbl)                '代行費用1
        WW_Tax += PubDecShakoShomeiDaikoHiyo(IntTbl)                '代行費用2
        WW_Tax += PubDecNoshaHiyo(IntTbl)                           '代行費用3
        WW_Tax += PubDecShitadorishaDaikoHiyo(IntTbl)               '代行費用4(下取)
        WW_Tax += PubDecShitadoriSateiryo(IntTbl)                   '査定料
        WW_Tax += PubDecShokeihiKazeiYobiKin1(IntTbl)
        WW_Tax += PubDecShokeihiKazeiYobiKin2(IntTbl)
        WW_Tax += PubDecShokeihiKazeiYobiKin3(IntTbl)
        WW_Tax += PubDecShokeihiKazeiYobiKin4(IntTbl)

        '消費税課税合計額
        PubDecShohiyoKazeiTotalKin(IntTbl) = WW_Tax

        '上記までの消費税課税値に対する消費税値を求める

        '作業用初期化
        w_5pare10 = 0

        ' The tax mode and rounding mode are always read from slot 1, whatever IntTbl is. Mode 0
        ' adds tax on top of the subtotal; any other value treats the subtotal as already
        ' tax-inclusive and extracts the tax from it.
        If PubInt税処理(1) = 0 Then
            'ＩＮＴ処理　0・・・切捨て,1・・・四捨五入,2・・・切り上げ
            Select Case PubInt端数処理(1)
                Case 0
                    ' Exclusive tax, e.g. subtotal 12,345 at rate 10 gives 1,234.5, which Int
                    ' turns into 1,234.
                    w_5pare10 = Int(PubDecShohiyoKazeiTotalKin(IntTbl) * (PubDblShohiyouKazeiTaxRitsu(IntTbl) / 100))
                Case 1
                    ' The product is passed to P_Round as a string, with 1 as its second argument.
                    w_5pare10 = MjComStringProc.P_Round(CStr(PubDecShohiyoKazeiTotalKin(IntTbl) * (PubDblShohiyouKazeiTaxRitsu(IntTbl) / 100)), 1)
                Case 2
                    w_5pare10 = MjComStringProc.P_RoundUp(CStr(PubDecShohiyoKazeiTotalKin(IntTbl) * (PubDblShohiyouKazeiTaxRitsu(IntTbl) / 100)))
            End Select
        Else
            'ＩＮＴ処理　0・・・切捨て,1・・・四捨五入,2・・・切り上げ
            Select Case PubInt端数処理(1)
                Case 0
                    ' Inclusive tax, e.g. subtotal 110,000 at rate 10 gives 110,000 / 110 * 10 =
                    ' 10,000. Dividing first keeps the tax out of the base.
                    w_5pare10 = Int(PubDecShohiyoKazeiTotalKin(IntTbl) / (100 + PubDblShohiyouKazeiTaxRitsu(IntTbl)) * PubDblShohiyouKazeiTaxRitsu(IntTbl))
                Case 1
                    w_5pare10 = MjComStringProc.P_Round(CStr(PubDecShohiyoKazeiTotalKin(IntTbl) / (100 + PubDblShohiyouKazeiTaxRitsu(IntTbl)) * PubDblShohiyouKazeiTaxRitsu(IntTbl)), 1)
                Case 2
                    w_5pare10 = MjComStringProc.P_RoundUp(CStr(PubDecShohiyoKazeiTotalKin(IntTbl) / (100 + PubDblShohiyouKazeiTaxRitsu(IntTbl)) * PubDblShohiyouKazeiTaxRitsu(IntTbl)))
            End Select
        End If
        ' Stays 0 when the rounding mode is not 0, 1 or 2, since no Case matches and the reset
        ' above is kept.
        PubDecShohiyoKazeiTaxKin(IntTbl) = w_5pare10            '課税項消費税端数処理

        '消費税　非課税合計
        '自動車税,消費税,償却、諸雑費 
        WW_Tax = 0
        ' Non-taxable subtotal (registration, garage certificate, statutory and vehicle taxes,
        ' JAF, insurance and four spare amounts). No tax is derived from it. It is then added to
        ' the taxable subtotal for the combined fee total.
        WW_Tax += PubDec検査登録(IntTbl)
        WW_Tax += PubDec車庫証明(IntTbl)
        WW_Tax += PubDec下取車預法定費用(IntTbl)
        WW_Tax += PubDec自動車税額(IntTbl)
        WW_Tax += PubDec自動車取得税(IntTbl)
        WW_Tax += PubDec自動車重量税(IntTbl)
        WW_Tax += PubDec下取車未納自動車税(IntTbl)
        WW_Tax += PubDecJAF(IntTbl)
        WW_Tax += PubDec自賠責保険料(IntTbl)
        ' The summed optional-insurance amount counts as non-taxable here.
        WW_Tax += PubDecW任意保険金合計(IntTbl)                             '対象金額
        WW_Tax += PubDec非課税他1(IntTbl)
        WW_Tax += PubDec非課税他2(IntTbl)
        WW_Tax += PubDec非課税他3(IntTbl)
        WW_Tax += PubDec非課税他4(IntTbl)
        ' The combined total below is written to slot IntTbl.
        PubDecShohiyoHikazeiTotalKin(IntTbl) = WW_Tax

        '消費税課税対象金額計＋消費税非課税対象金額計
        PubDecShohiyoAllTotalKin(IntTbl) = PubDecShohiyoKazeiTotalKin(IntTbl) + PubDecShohiyoHikazeiTotalKin(IntTbl)
    End Sub

    '****************************************************************************************************
    '機能      : 再計算処理(見積書)
    '          :
    '返り値    : なし
    '機能説明  : 
    '          :
    '引数      : InBlnErrMsg : エラーメッセージ表示
    '          :
    '処理記述  :
    '****************************************************************************************************
    Public Sub S_ReCalc_fMain(ByVal InBlnErrMsg As Boolean)
        'メインフォームの入力項目の数値確認を行い
        ' 異常の場合メッセージを出し処理を抜ける
        Dim WW_ErrCnt As Integer = 0
        ' Array index used below for the payment total, fixed at slot 1.
        Dim WW_Int As Integer
        Dim WW_TotalKin As Double

        WW_Int = 1                  'ＩＮＴ処理用

        WW_ErrCnt = 0
        ' Each numeric box is checked in turn. A failing box is painted red and counted, and a
        ' passing box is restored to its normal colour, so a second run clears earlier error
        ' marks.
        If Not (IsNumeric(faMain.txtSharyoHontaiKakaku.Text)) Then
            faMain.txtSharyoHontaiKakaku.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtSharyoHontaiKakaku.BackColor = System.Drawing.Color.White
        End If
        If Not (IsNumeric(faMain.txtYobi1Money.Text)) Then
            faMain.txtYobi1Money.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtYobi1Money.BackColor = System.Drawing.Color.White
        End If
        If Not (IsNumeric(faMain.txtYobi2Money.Text)) Then
            faMain.txtYobi2Money.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtYobi2Money.BackColor = System.Drawing.Color.White
        End If

        ' Tax-rate boxes use LemonChiffon as their normal colour instead of White.
        If Not (IsNumeric(faMain.txtSharyoHontaiTaxRitsu.Text)) Then
            faMain.txtSharyoHontaiTaxRitsu.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtSharyoHontaiTaxRitsu.BackColor = System.Drawing.Color.LemonChiffon
        End If
        If Not (IsNumeric(faMain.txtYobi2TaxRitsu.Text)) Then
            faMain.txtYobi2TaxRitsu.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtYobi2TaxRitsu.BackColor = System.Drawing.Color.LemonChiffon
        End If

        If Not (IsNumeric(faMain.txtPayMousikomiKin.Text)) Then
            faMain.txtPayMousikomiKin.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtPayMousikomiKin.BackColor = System.Drawing.Color.White
        End If
        If Not (IsNumeric(faMain.txtPayGenkin.Text)) Then
            faMain.txtPayGenkin.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtPayGenkin.BackColor = System.Drawing.Color.White
        End If
        If Not (IsNumeric(faMain.txtPayShitadoriCarKin.Text)) Then
            faMain.txtPayShitadoriCarKin.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtPayShitadoriCarKin.BackColor = System.Drawing.Color.White
        End If
        If Not (IsNumeric(faMain.txtGoyosanKin.Text)) Then
            faMain.txtGoyosanKin.BackColor = System.Drawing.Color.Red
            WW_ErrCnt = WW_ErrCnt + 1
        Else
            faMain.txtGoyosanKin.BackColor = System.Drawing.Color.White
        End If

        ' With InBlnErrMsg False the method still stops on errors, only without showing the
        ' message.
        If WW_ErrCnt > 0 Then
            ' When InBlnErrMsg is True the message box is shown before leaving, with "S" and 1 as
            ' its last two arguments.
            If InBlnErrMsg = True Then
                ComMjMsgBox.S_MsgBox("数値以外の入力値があります。" & vbCrLf &
                              "再計算ができませんでした。", "S", 1)
            End If
            ' Leaving here leaves every label with its previous value, so totals shown may be
            ' stale until all boxes hold numbers.
            Exit Sub
        End If

        ' Taxable base of the vehicle is the body price minus the first spare amount, e.g.
        ' 2,000,000 − 50,000 = 1,950,000.
        WW_TotalKin = CDbl(faMain.txtSharyoHontaiKakaku.Text) - CDbl(faMain.txtYobi1Money.Text)
        faMain.lblSahryoHontaiKazeiTaishoGaku.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")
        ' The tax is computed from the label just formatted on the line above, so that line must
        ' run first. The accessory labels read on the next two lines are not validated in this
        ' method and are assumed to hold numbers.
        faMain.lblSharyoHontaiTaxKin.Text = MjComStringProc.P_NumFormatVB(CStr(MjComFunc.P_GetShohizeigaku(faMain.lblSahryoHontaiKazeiTaishoGaku.Text, faMain.txtSharyoHontaiTaxRitsu.Text, PubInt端数処理(1), PubInt税処理(1))), "#,##0")
        faMain.lblFuzokuTaxKin.Text = MjComStringProc.P_NumFormatVB(CStr(MjComFunc.P_GetShohizeigaku(faMain.lblFuzokuKin.Text, faMain.lblFuzokuTaxRitsu.Text, PubInt端数処理(1), PubInt税処理(1))), "#,##0")
        faMain.lblFuzokuTokubetsuTaxKin.Text = MjComStringProc.P_NumFormatVB(CStr(MjComFunc.P_GetShohizeigaku(faMain.lblFuzokuTokubetsuKin.Text, faMain.lblFuzokuTokubetsuTaxRitsu.Text, PubInt端数処理(1), PubInt税処理(1))), "#,##0")
        faMain.lblYobi2TaxKin.Text = MjComStringProc.P_NumFormatVB(CStr(MjComFunc.P_GetShohizeigaku(faMain.txtYobi2Money.Text, faMain.txtYobi2TaxRitsu.Text, PubInt端数処理(1), PubInt税処理(1))), "#,##0")

        '現金販売価格計
        WW_TotalKin = CDbl(faMain.lblSahryoHontaiKazeiTaishoGaku.Text) + CDbl(faMain.lblFuzokuKin.Text) + CDbl(faMain.lblFuzokuTokubetsuKin.Text) + CDbl(faMain.txtYobi2Money.Text)
        ' Cash price: vehicle base, accessories, special accessories and the second spare amount.
        faMain.lblGenkinHanbaiKinKei.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")

        '下取消費税
        faMain.lblShitadoriCarTax.Text = MjComStringProc.P_NumFormatVB(PubDecShitadorishaTaxKin(1), "#,##0")

        '下取時消費税率
        faMain.lblShitadoriTaxRitsu.Text = MjComStringProc.P_NumFormatVB(PubDblShitadoriTaxRitsu(1), "##0.0")

        '課税合計(税込)
        faMain.lblTaxKinAllKei.Text = MjComStringProc.P_NumFormatVB(CStr(CDbl(faMain.lblSharyoHontaiTaxKin.Text) + CDbl(faMain.lblFuzokuTaxKin.Text) + CDbl(faMain.lblFuzokuTokubetsuTaxKin.Text) + CDbl(faMain.lblYobi2TaxKin.Text) + CDbl(faMain.lblShohiyouKazeiTaxKin.Text) - CDbl(faMain.lblShitadoriCarTax.Text)), "#,##0")

        ' 現計　計算方法が、消費税表示有り、内税のみで異なる
        If PubInt税処理(1) = 0 Then
            ' Mode 0 (tax added on top): the sum of cash price and both fee totals is the pre-tax
            ' total. The tax total from lblTaxKinAllKei, which already deducts the trade-in tax,
            ' is added to get the tax-inclusive total.
            WW_TotalKin = 0
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblGenkinHanbaiKinKei.Text)
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblShohiyouKazeiKinKei.Text)
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblShohiyouHiKazeiKinKei.Text)
            faMain.lblSogokeiKin.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")

            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblTaxKinAllKei.Text)
            faMain.lblSogokeiZeikomiKin.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")

        Else
            ' Inclusive mode: the same sum is already tax-inclusive, so the tax total is
            ' subtracted instead. For example, 1,100,000 with tax 100,000 shows 1,100,000
            ' inclusive and 1,000,000 pre-tax.
            WW_TotalKin = 0
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblGenkinHanbaiKinKei.Text)
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblShohiyouKazeiKinKei.Text)
            WW_TotalKin = WW_TotalKin + CDbl(faMain.lblShohiyouHiKazeiKinKei.Text)
            faMain.lblSogokeiZeikomiKin.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")

            WW_TotalKin = WW_TotalKin - CDbl(faMain.lblTaxKinAllKei.Text)
            faMain.lblSogokeiKin.Text = MjComStringProc.P_NumFormatVB(WW_TotalKin, "#,##0")
        End If

        '頭金計
        faMain.lblPayAtamaKin.Text = MjComStringProc.P_NumFormatVB(CStr(CDbl(faMain.txtPayMousikomiKin.Text) + CDbl(faMain.txtPayGenkin.Text) + CDbl(faMain.txtPayShitadoriCarKin.Text)), "#,##0")
        ' Payment total is the down payment just written plus the installment label, which this
        ' method does not recompute.
        faMain.lblPayTotalKin.Text = MjComStringProc.P_NumFormatVB(CStr(CDbl(faMain.lblPayAtamaKin.Text) + CDbl(faMain.lblPayKappuKin.Text)), "#,##0")
        ' Updates the shared array from its own down-payment and installment values, independently
        ' of the labels above.
        PubDecW支払金合計(WW_Int) = PubDecW頭金合計(WW_Int) + PubDecW割賦元金(WW_Int)
        ' Positive means the payments exceed the tax-inclusive total; negative is the shortfall.
        faMain.lblPayOverOrMinus.Text = MjComStringProc.P_NumFormatVB(CStr(CDbl(faMain.lblPayTotalKin.Text) - CDbl(faMain.lblSogokeiZeikomiKin.Text)), "#,##0")

        '予算等
        faMain.lblYosanKafusoku.Text = MjComStringProc.P_NumFormatVB(CStr(0), "#,##0")
        ' A budget of 0 is treated as "no budget" and leaves the difference at 0. Otherwise the
        ' difference is budget minus the tax-inclusive total.
        If IsNumeric(faMain.txtGoyosanKin.Text) Then
            If CDbl(faMain.txtGoyosanKin.Text) <> 0 Then
                faMain.lblYosanKafusoku.Text = MjComStringProc.P_NumFormatVB(CStr(CDbl(faMain.txtGoyosanKin.Text) - CDbl(faMain.lblSogokeiZeikomiKin.Text)), "#,##0")
            End If
        End If

        '値引ボタン--見出し参照処理小窓排他制御
        Call S_faMain_NebikiBtnControl()
    End Sub

End Module
