' Copies one vehicle estimate record, held in slot 1 of module-level arrays, into the controls of
' faMain, formatting amounts and dates and choosing label texts from the tax settings. Data moves
' one way, from the arrays to the form, through the helpers P_NumFormatVB, P_DateFormat,
' P_TransComboConst_Gengo and P_TransComboConst_ShinChu. The arrays must be filled before the sub
' is called. The sub may clear CmdNebikiShitadori.Enabled. Its last step calls
' S_faMain_NebikiBtnControl, so that call sees the finished form.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module MjVariable
	
	'********************************************************************************
	'*　関 数 名：　S_SetForm_fMainFrmWork
	'*　機能説明：　車両データセットをfMainFrmWorkに貼り付ける
	'*--------------------------------------------------------------------------------
	'*　備　　考：　
	'*--------------------------------------------------------------------------------
	'*　作　成　日：　'05/01/05
	'*--------------------------------------------------------------------------------
	'*　改　訂　日：　05/03/25   ｿｰｽでの処理をﾃｰﾌﾞﾙに対し実行
	'********************************************************************************
    Public Sub S_SetForm_fMainFrmWork()

        Dim intCnt As Integer
        ' Scratch text that is reused for each part of the tax-settings label. It is overwritten
        ' before each append.
        Dim StrTaxInfo As String

        ' intCnt is never changed, so the reads that use intCnt and the reads that use a literal 1
        ' both take the same array slot.
        intCnt = 1

        ':ADD 2012/11/27 kaishu
        faMain.txtSharyoHontaiKakaku.BackColor = Color.White
        ' Together with the line above, this resets the background colours: white for the editable
        ' amount fields and LemonChiffon for the two tax-rate fields.
        faMain.txtYobi1Money.BackColor = Color.White
        faMain.txtYobi2Money.BackColor = Color.White
        faMain.txtSharyoHontaiTaxRitsu.BackColor = Color.LemonChiffon
        faMain.txtYobi2TaxRitsu.BackColor = Color.LemonChiffon
        faMain.txtPayMousikomiKin.BackColor = Color.White
        faMain.txtPayGenkin.BackColor = Color.White
        faMain.txtPayShitadoriCarKin.BackColor = Color.White
        faMain.txtGoyosanKin.BackColor = Color.White
        faMain.lblTaxInfo.Text = "[消費税設定]  処理方法："
        ' A processing value of 0 is shown as tax-exclusive (外税). Any other value is shown as
        ' tax-inclusive (内税).
        Select Case PubPubIntC税処理
            Case 0
                StrTaxInfo = "外税"
            Case Else
                StrTaxInfo = "内税"
        End Select
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & StrTaxInfo
        ' Only 0, 1 and 2 have texts. Any other rounding value leaves StrTaxInfo holding the 外税/内税
        ' word from the Select above, so that word is appended again.
        Select Case (PubInt端数処理(1))
            Case 0
                StrTaxInfo = "切捨て"
            Case 1
                StrTaxInfo = "四捨五入"
            Case 2
                StrTaxInfo = "切上げ"
        End Select
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & "  端数処理：" & StrTaxInfo
        ' The rate is joined using the default number-to-string conversion, so a stored 10 shows
        ' as "税率：10%".
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & "  税率：" & PubDbl税率(1) & "%"

        '車名
        faMain.txtCarShamei.Text = PubStr車名(1)

        '車種
        faMain.txtCarShashu.Text = PubStr車種(1)

        'グレード
        faMain.txtGrade.Text = PubStrグレード(1)

        '色
        faMain.txtColor.Text = PubStr塗色(1)

        '登録　年
        If IsNumeric(Trim(PubStr元号(1) & Space(1))) Then

            ' Appending a space and then trimming turns an element that is Nothing into an empty
            ' string before IsNumeric tests it. A numeric era code is truncated by VB.Int and
            ' translated.
            faMain.txtGengo.Text = P_TransComboConst_Gengo(VB.Int(Trim(PubStr元号(1) & Space(1))), 2)
        Else
            ' Non-numeric era letters are mapped by hand: "S" becomes code 1 and "H" becomes code
            ' 2. Any other value leaves the era box blank.
            Select Case PubStr元号(1)

                Case "S"
                    faMain.txtGengo.Text = P_TransComboConst_Gengo(1, 2)
                Case "H"
                    faMain.txtGengo.Text = P_TransComboConst_Gengo(2, 2)
                Case Else
                    faMain.txtGengo.Text = ""
            End Select
        End If


        '年式型式
        faMain.txtNenshikiKatashiki.Text = PubStrNenshiki_Keishiki(1)
        'UPD 2010/06/01 Start
        '登録手数料対応

        'SoHaikiryo(1-6)の文字列が"0.00(単位)"の場合の処理
        '当初は論理型をセットする予定、現在は文字列型をセットする
        'しかし、考慮していない帳票のために念のため数値型もセット
        '一般用①
        If Not Trim(PubStrSoHaikiryoView1(1) & Space(1)) = "" Then
            ' The display string wins whenever it is non-blank, and it is written with one
            ' trailing space. Otherwise the numeric value is used through implicit conversion, so
            ' 660 shows as "660", and 0 shows as blank.
            faMain.txtHaikiryo.Text = PubStrSoHaikiryoView1(1) & "" & Space(1)
        Else
            If PubDblSoHaikiryo1(1) <> 0 Then
                faMain.txtHaikiryo.Text = PubDblSoHaikiryo1(1)
            Else
                faMain.txtHaikiryo.Text = ""
            End If
        End If
        ' The unit is set whichever branch filled the displacement box.
        faMain.txtHaikiryoUnit.Text = PubStrHaikiryoUnit1(1)
        '一般用②
        If Not Trim(PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
            ' This is the same preference for the second displacement, except that no trailing
            ' space is added.
            faMain.txtHaikiryo2.Text = PubStrSoHaikiryoView2(1)
        Else
            If PubDblSoHaikiryo2(1) <> 0 Then
                faMain.txtHaikiryo2.Text = PubDblSoHaikiryo2(1)
            Else
                faMain.txtHaikiryo2.Text = ""
            End If
        End If
        'UPD 2010/06/01 End
        faMain.txtHaikiryoUnit2.Text = PubStrHaikiryoUnit2(1)

        '倉庫距離
        If IsNumeric(PubStrSokoKyori(1)) Then
            ' A numeric distance string is grouped, so "1234" becomes "1,234". Non-numeric text,
            ' including blank, leaves the box empty.
            faMain.txtSokoKyori.Text = P_NumFormatVB(PubStrSokoKyori(1), "#,##0")
        Else
            faMain.txtSokoKyori.Text = ""
        End If

        '車台番号
        faMain.txtShadaiBango.Text = PubStr車台番号(1)

        '登録番号
        faMain.txtTorokuNo.Text = PubStr陸運局(1) & PubStr番号1(1) & PubStr記号(1) & PubStr番号2(1)

        '車検有効期限
        If Not Trim(PubStr車検有効期限(1) & Space(1)) = "" Then
            ' Each date field uses the same rule: a blank source gives an empty box, and any other
            ' value is passed to P_DateFormat with format code 4.
            faMain.txtShakenLimitDate.Text = P_DateFormat(4, PubStr車検有効期限(1))
        Else
            faMain.txtShakenLimitDate.Text = ""
        End If

        '見積日付
        If Not Trim(PubStr見積日付(1) & Space(1)) = "" Then
            faMain.txtDateEsimate.Text = P_DateFormat(4, PubStr見積日付(1))
        Else
            faMain.txtDateEsimate.Text = ""
        End If

        '注文日付
        If Not Trim(PubStr注文日付(1) & Space(1)) = "" Then
            faMain.txtDateOrder.Text = P_DateFormat(4, PubStr注文日付(1))
        Else
            faMain.txtDateOrder.Text = ""
        End If

        '新中区分
        If IsNumeric(Trim(PubStr新中区分(1) & Space(1))) Then
            ' A numeric new/used code is translated into its name. Non-numeric text is shown as
            ' stored.
            faMain.txtShinChuKbnNm.Text = P_TransComboConst_ShinChu(PubStr新中区分(1))
        Else
            faMain.txtShinChuKbnNm.Text = PubStr新中区分(1)
        End If

        '希望納期
        If Not Trim(PubStr希望納期(1) & Space(1)) = "" Then
            faMain.txtDateDelivery.Text = P_DateFormat(4, PubStr希望納期(1))
        Else
            faMain.txtDateDelivery.Text = ""
        End If

        '車検有効期限
        If Not Trim(PubStr車検有効期限(1) & Space(1)) = "" Then
            faMain.txtShakenLimitDate.Text = P_DateFormat(4, PubStr車検有効期限(1))
        Else
            faMain.txtShakenLimitDate.Text = ""
        End If

        '車体本体金額
        faMain.txtSharyoHontaiKakaku.Text = P_NumFormatVB(PubDecSharyoHontaiKin(1), "#,##0")

        '予備価格１金額
        faMain.txtYobi1Money.Text = P_NumFormatVB(PubDecYobi1Kin(1), "#,##0")

        '車体本体消費税率
        faMain.txtSharyoHontaiTaxRitsu.Text = P_NumFormatVB(CStr(PubDblSharyoHontaiTaxRitsu(1)), "#,##0.0")

        '車体本体課税対象額
        faMain.lblSahryoHontaiKazeiTaishoGaku.Text = P_NumFormatVB(PubDecSahryoHontaiKazeiTaishoKin(1), "#,##0")

        '車体本体消費税額
        faMain.lblSharyoHontaiTaxKin.Text = P_NumFormatVB(PubDecSharyoHontaiTaxKin(1), "#,##0")

        '付属品等消費税率
        faMain.lblFuzokuTaxRitsu.Text = P_NumFormatVB(CStr(PubDblFuzokuhinTaxRitsu(1)), "#,##0.0")

        '付属品等金額
        faMain.lblFuzokuKin.Text = P_NumFormatVB(PubDecFuzokuhinKin(1), "#,##0")

        '付属品等消費税額
        faMain.lblFuzokuTaxKin.Text = P_NumFormatVB(PubDecFuzokuhinTaxKin(1), "#,##0")

        '付属品特別等消費税率
        faMain.lblFuzokuTokubetsuTaxRitsu.Text = P_NumFormatVB(CStr(PubDblTokubetsuTaxRitsu(1)), "#,##0.0")

        '付属品特別等金額
        faMain.lblFuzokuTokubetsuKin.Text = P_NumFormatVB(PubDecTokubetsuKin(1), "#,##0")

        '付属品特別等消費税額
        faMain.lblFuzokuTokubetsuTaxKin.Text = P_NumFormatVB(PubDecTokubetsuTaxKin(1), "#,##0")

        '予備２名称・金額
        faMain.txtYobi2Nm.Text = PubStr予備2(1)
        faMain.txtYobi2Money.Text = P_NumFormatVB(PubDecYobi2Money(1), "#,##0")
        faMain.lblYobi2TaxKin.Text = P_NumFormatVB(PubDecYobi2TaxKin(1), "#,##0")
        ' Rates use one decimal place, so 8 is shown as "8.0". Amounts use whole numbers with
        ' grouping.
        faMain.txtYobi2TaxRitsu.Text = P_NumFormatVB(CStr(PubDblYobi2TaxRitsu(1)), "#,##0.0")

        '現金販売価格金額（計）
        faMain.lblGenkinHanbaiKinKei.Text = P_NumFormatVB(PubDecGenkinHanbaiKakakuKin(1), "#,##0")

        '消費税課税商品消費税率
        faMain.lblShohiyouKazeiTaxRitsu.Text = P_NumFormatVB(CStr(PubDblShohiyouKazeiTaxRitsu(1)), "#,##0.0")

        '消費税課税商品消費税税額
        faMain.lblShohiyouKazeiTaxKin.Text = P_NumFormatVB(PubDecShohiyoKazeiTaxKin(1), "#,##0")

        '消費税課税商品課税対象額（計）
        faMain.lblShohiyouKazeiKinKei.Text = P_NumFormatVB(PubDecShohiyoKazeiTotalKin(1), "#,##0")

        '消費税非課税商品課税対象額（計）(ADD 2011/06/29)
        faMain.lblShohiyouHiKazeiKinKei.Text = P_NumFormatVB(PubDecShohiyoHikazeiTotalKin(1), "#,##0")

        '消費税額等合計金額
        faMain.lblTaxKinAllKei.Text = P_NumFormatVB(PubDecTaxAllTotalKin(1), "#,##0")

        '総合計金額
        faMain.lblSogokeiKin.Text = P_NumFormatVB(PubDecSogokeiKin(1), "#,##0")

        '総合計（税込）金額 ADD 2011/06/30
        faMain.lblSogokeiZeikomiKin.Text = P_NumFormatVB((PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1)), "#,##0")

        '現金
        faMain.txtPayGenkin.Text = P_NumFormatVB(PubDecW現金(1), "#,##0")


        '申込金
        faMain.txtPayMousikomiKin.Text = P_NumFormatVB(PubDecW申込金(1), "#,##0")

        '申込金日付
        If Not Trim(PubStr申込金日付(1) & Space(1)) = "" Then
            ' The deposit date follows the same blank-or-format rule as the other dates.
            faMain.txtDateRequest.Text = P_DateFormat(4, PubStr申込金日付(1))
        Else
            faMain.txtDateRequest.Text = ""
        End If


        '下取車価格
        faMain.txtPayShitadoriCarKin.Text = P_NumFormatVB(PubDecW下取車価格(1), "#,##0")

        '下取車消費税額
        faMain.lblShitadoriCarTax.Text = P_NumFormatVB(PubDecShitadorishaTaxKin(intCnt), "#,##0")

        '下取車消費税率
        faMain.lblShitadoriTaxRitsu.Text = P_NumFormatVB(CStr(PubDblShitadoriTaxRitsu(1)), "#,##0.0")

        '頭金合計
        faMain.lblPayAtamaKin.Text = P_NumFormatVB(PubDecW頭金合計(intCnt), "#,##0")

        '割賦元金
        faMain.lblPayKappuKin.Text = P_NumFormatVB(PubDecW割賦元金(intCnt), "#,##0")

        'ご予算
        faMain.txtGoyosanKin.Text = P_NumFormatVB(PubDecWご予算(intCnt), "#,##0")

        '支払い金合計
        faMain.lblPayTotalKin.Text = P_NumFormatVB(PubDecW支払金合計(intCnt), "#,##0")

        'お客様情報
        '氏名
        faMain.txtCustomerName.Text = PubStrW氏名(intCnt)

        '郵便番号
        faMain.txtCustomerPostNo.Text = PubStrCutomerPostNo(intCnt)
        faMain.txtCustomerAdress1.Text = PubStrCutomerPrefName(intCnt)
        faMain.txtCustomerAdress2.Text = PubStrCutomerCityName(intCnt)
        ' Appending "" makes the result a String even when an element is Nothing.
        faMain.txtCustomerAdress1.Text = PubStrCutomerPrefName(intCnt) & PubStrCutomerCityName(intCnt) & ""
        faMain.txtCustomerAdress2.Text = PubStrCutomerChoikiName(intCnt) & _
                                         PubStrCutomerBanchi(intCnt) & _
                                         PubStrCutomerBuillName(intCnt) & _
                                         PubStrCutomerRoomNo(intCnt) & ""

        '電話番号
        faMain.txtCustomerTel.Text = PubStrCutomerTelNo(intCnt)

        '電話番号FAX
        faMain.txtCustomerFax.Text = PubStrCutomerTel_FaxNo(intCnt)

        '過不足金額
        faMain.lblPayOverOrMinus.Text = P_NumFormatVB(PubDecW支払金合計(intCnt) - (PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1)), "#,##0")

        ' ADD 2012/07/03 #3823
        'ご予算不足額の計算を変更
        faMain.lblSogokeiZeikomiKin.Text = P_NumFormatVB((PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)), "#,##0")
        ' The budget box was just filled by P_NumFormatVB, so CDbl reads grouped text such as
        ' "2,000,000". A zero budget forces the shortfall to 0. Otherwise the shortfall is the
        ' budget minus (total plus tax). For example, 2,000,000 − (1,800,000 + 180,000) = 20,000.
        If CDbl(faMain.txtGoyosanKin.Text) <> 0 Then
            faMain.lblYosanKafusoku.Text = P_NumFormatVB((PubDecWご予算(intCnt) - (PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1))), "#,##0")
        Else
            faMain.lblYosanKafusoku.Text = P_NumFormatVB(0, "#,##0")
        End If


        ' A PubInt税処理 value of 0 selects the tax-exclusive caption, with the pre-tax sum ①+②+③.
        ' Any other value selects the tax-inclusive caption, which also subtracts ④.
        If PubInt税処理(1) = 0 Then
            faMain.lblTaxKbn.Text = "外税計算"
            faMain.Label52.Text = "税抜価格計 (① + ② + ③)"
        Else
            faMain.lblTaxKbn.Text = "内税計算"
            faMain.Label52.Text = "税抜価格計 (①+②+③-④)"
        End If


        ':ADD 2014/02/12 免税事業者の場合
        If PubStr課税事業者区分(1) = "0" Then

        Else
            ' When the business class is not "0" and tax is inclusive, the discount/trade-in
            ' button is disabled. This sub never sets the button back to enabled, so in every
            ' other case its state stays as it was.
            If PubInt税処理(1) = 1 Then
                faMain.CmdNebikiShitadori.Enabled = False
            End If
        End If

        '備考
        faMain.txtBiko.Text = PubStrNotes(intCnt)


        '消費税設定
        faMain.lblTaxInfo.Text = "[消費税設定]  処理方法："

        ' The tax-settings label is rebuilt from scratch here, replacing the text built near the
        ' top. Its final processing word therefore comes from PubInt税処理(1), not from
        ' PubPubIntC税処理.
        Select Case PubInt税処理(1)
            Case 0
                StrTaxInfo = "外税"
            Case Else
                StrTaxInfo = "内税"
        End Select
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & StrTaxInfo

        ' The rounding rule is the same as above: a value outside 0–2 repeats the previous word.
        Select Case (PubInt端数処理(1))
            Case 0
                StrTaxInfo = "切捨て"
            Case 1
                StrTaxInfo = "四捨五入"
            Case 2
                StrTaxInfo = "切上げ"
        End Select
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & "  端数処理：" & StrTaxInfo

        ' This completes the label, for example "[消費税設定]  処理方法：外税  端数処理：切捨て  税率：10%".
        faMain.lblTaxInfo.Text = faMain.lblTaxInfo.Text & "  税率：" & PubDbl税率(1) & "%"

        'addstart 2013/4/3 元号変更対応 
        Call S_faMain_NebikiBtnControl()
        'addend 2013/4/3 元号変更対応 


    End Sub

End Module
