' Fills the detail band of a car order form each time ActiveReports formats it. Values come from
' shared public arrays read at index 1, from the ObjstrTbl print options and from a tab-separated
' company-info string. It first sets the fixed texts and a title chosen by PubIntControl1 and the
' provisional flag, then fills the dealer header, customer, vehicle, price, tax, trade-in,
' instalment, insurance and document sections, and ends with the accessory rows. Some labels take
' a font size from the length of their text so long values fit. Some totals are read precomputed
' and others are summed here from the same arrays, so those arrays must be filled before the
' report runs.
Imports MjComStringProc
Imports MjComFunc
Imports MjComReports
Imports MjComSimpleProc
Imports MjComTranslator
Imports MjVariable
Imports ComMjVariable
Imports ComMjComboBox
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document


Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Handler for the Detail band's Format event. It does not read the report's bound fields;
    ''' every value comes from module-level public variables and helper functions.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format

        'クエリの値を表示していく
        Dim i As Integer
        ' Never assigned in this method, so it reaches P_GetTransTblShutokuzeiName with its
        ' default value False.
        Dim TaxFlg As Boolean

        ' Scratch string reused in turn for the notice text, the company record, the registration
        ' number and the payment period.
        Dim strWork As String
        ' Company record split by tab. Fields 0–2 and 7–15 are read by position, so the record
        ' needs at least 16 fields because strAry(15) is read near the end.
        Dim strAry() As String
        ' Address lines filled by P_GetAddressFormat. At most the first two are printed.
        Dim strAdrsAry() As String
        Dim strFontName As String
        Dim sngFontSize As Single
        Dim fntStyle As System.Drawing.FontStyle


        ' These customer fields are only blanked in this method, so nothing from a previous pass
        ' stays on them. The birthday gets an empty year/month/day template for handwriting.
        lblHojinNm.Text = ""                                    '法人名・会社名
        lblKinmusakiNm.Text = ""                                '勤務先名称
        lblKinmusakiTel.Text = ""
        lblBirthDay.Text = "   年  月  日"

        ' ObjstrTbl(7) = "0" marks a provisional order. It gets the short two-sentence notice at
        ' 7pt, while a final order gets the long contract notice at 5.5pt so the longer text fits
        ' the same label.
        If ObjstrTbl(7) = "0" Then
            strWork = "この注文書は正式な注文書を作成する間の仮の注文書です。" & vbNewLine & "正式な注文書を受取られたら正式な注文書の内容、注意書、特約事項等をよくお読み下さい。"
            lblContractInfo.Font = New System.Drawing.Font(lblContractInfo.Font.Name, 7, Drawing.FontStyle.Regular)
        Else
            strWork = "この注文書および別添の契約書（割賦販売の場合）記載の約款は売買の条件を記載したものですから、これらの事項をよく読んで十分納得した上で署名（記名捺印）して下さい。なお、現金販売の場合はこの注文書（お客様控）が契約書になります。特約事項は裏面に記載されています。また訪問販売の場合であっても、自動車にはクーリング・オフの適用はありません。"
            lblContractInfo.Font = New System.Drawing.Font(lblContractInfo.Font.Name, 5.5, Drawing.FontStyle.Regular)
        End If
        lblContractInfo.Text = strWork
        ' PubIntControl1 picks the copy: 1 gives the order acknowledgement with the customer-copy
        ' note, 2 the order form with the seller-copy note, 3 the acknowledgement file copy with
        ' no page note, and any other value the plain order form.
        Select Case PubIntControl1                 '初期値を表示
            Case 1
                lblTitle.Text = "自動車注文請書"               '自動車注文請書
                lblPageInfo.Text = "お客様控"
            Case 2
                lblTitle.Text = "自動車注文書"                 '自動車注文書
                lblPageInfo.Text = "売主控"
            Case 3
                lblTitle.Text = "自動車注文請書(控)"           '自動車注文請書(控)
                lblPageInfo.Text = ""
            Case Else                                   '初期値 
                lblTitle.Text = "自動車注文書"                 '自動車注文書
                lblPageInfo.Text = ""
        End Select

        ' Runs after the Select so the provisional marker is added to whichever title was chosen;
        ' placed before it, the Select would overwrite it.
        If ObjstrTbl(7) = "0" Then
            lblTitle.Text = lblTitle.Text & " [仮]"
        End If

        ' P_JishaJohoRead returns the dealer's own details as one tab-delimited string, split
        ' below into positional fields.
        strWork = P_JishaJohoRead()

        strAry = strWork.Split(vbTab)

        ' ここから自社情報
        '   読み込んだ自社情報を該当欄に設定する
        lblUserName1.Text = strAry(0)               '店名１   
        lblUserName2.Text = strAry(1)               '店名２
        lblUserPostNo.Text = "〒" & strAry(2)       '郵便番号  
        ' Phone and fax are joined with three spaces.
        lblUserTelFax.Text = strAry(7) & Space(3) & strAry(8)     '電話番号　TEL   FAX 2007.02.05 顧客の取得に併せて追加
        '   電話番号欄に登録番号を表示する
        strWork = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) + Space(1))
        ' The value is built by appending a space to the result of P_GetTransTblMfCarEtc(10, 18,
        ' 0) and right-trimming it, so an empty result stays empty. It is added to the phone line,
        ' which then drops to 8pt, only when P_GetTransTblMfCarEtcInvoiceNo(1) is True.
        If Trim$(strWork & "") <> "" Then
            If P_GetTransTblMfCarEtcInvoiceNo(1) = True Then
                lblUserTelFax.Text = lblUserTelFax.Text & Space(2) & strWork
                lblUserTelFax.Font = New System.Drawing.Font(lblUserTelFax.Font.Name, 8, Drawing.FontStyle.Regular)
            End If
        End If

        ' Shop-name fonts come from configured name, size and bold flag. Italic is then ORed onto
        ' the style of the font just built, so bold and italic can both apply.
        If PubBlnFontBoldJisha1 = True Then
            lblUserName1.Font = New Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1), FontStyle.Bold)
        Else
            lblUserName1.Font = New Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1), FontStyle.Regular)
        End If
        If PubBlnFontItalicJisha1 = True Then
            lblUserName1.Font = New Font(lblUserName1.Font, lblUserName1.Font.Style Or FontStyle.Italic)
        End If

        ' Second shop-name line, built the same way from its own configured settings.
        If PubBlnFontBoldJisha2 = True Then
            lblUserName2.Font = New Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2), FontStyle.Bold)
        Else
            lblUserName2.Font = New Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2), FontStyle.Regular)
        End If
        If PubBlnFontItalicJisha2 = True Then
            lblUserName2.Font = New Font(lblUserName2.Font, lblUserName2.Font.Style Or FontStyle.Italic)
        End If

        If PubBlnAdrsPnSpace = False Then
            strWork = ""
        Else
            strWork = Space(1)
        End If
        ' ReDim gives a one-element array before P_GetAddressFormat fills it; its upper bound then
        ' decides how many address lines print.
        ReDim strAdrsAry(0)
        strWork = P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, strAdrsAry)
        lblUserAdress1.Text = ""
        ' Two or more elements join the first two with a line break, and further elements are
        ' ignored. A single element prints alone.
        If UBound(strAdrsAry) >= 1 Then
            lblUserAdress1.Text = strAdrsAry(0) & vbNewLine & strAdrsAry(1)
        ElseIf UBound(strAdrsAry) >= 0 Then
            lblUserAdress1.Text = strAdrsAry(0)
        End If

        ' The configured font is applied only to a non-blank address. With a blank address the
        ' label keeps its designer font and visibility, because no branch hides it.
        If Trim(lblUserAdress1.Text & "") <> "" Then
            lblUserAdress1.Visible = True
            strFontName = PubStrFontNameAdrs
            ' The configured size is kept with its fraction, as for the shop-name fonts above.
            sngFontSize = CSng(PubDblFontSizeAdrs)
            ' The bold and italic flags map to one FontStyle: both give Bold Or Italic, one gives
            ' that style alone, and neither gives Regular.
            If PubBlnFontBoldAdrs = True Then
                If PubBlnFontItalicAdrs = True Then
                    fntStyle = FontStyle.Bold Or FontStyle.Italic
                Else
                    fntStyle = FontStyle.Bold
                End If
            ElseIf PubBlnFontItalicAdrs = True Then
                fntStyle = FontStyle.Italic
            Else
                fntStyle = FontStyle.Regular
            End If
            lblUserAdress1.Font = New Font(strFontName, sngFontSize, fntStyle)
        End If

        ' In demo mode the notice label is moved to the top-left, made 4 report units wide and
        ' stretched to the full detail height.
        If PubBlnDemo = True Then                                   '評価版処理
            labelHyoukabanInfo.Visible = True
            labelHyoukabanInfo.Top = 0
            labelHyoukabanInfo.Left = 2
            labelHyoukabanInfo.Width = 4
            labelHyoukabanInfo.Height = Detail.Height
        Else
            labelHyoukabanInfo.Visible = False
        End If
        '車両・費用項目(図形外メモ)
        lblMitsumorisharyo.Text = "注" & vbNewLine & "文" & vbNewLine & "車" & vbNewLine & "両"
        ' Vertical captions put a line break after each character so a narrow label prints them
        ' top to bottom.
        lblAzukari1.Text = "預" & vbNewLine & "り" & vbNewLine & "法" & vbNewLine & _
              "定" & vbNewLine & "費" & vbNewLine & "用"
        lblJibaisekiMikeikagaku.Text = "自 賠 責" & vbNewLine & "未経過額"
        lblJidoshaZeiMikeikagaku.Text = "自動車税" & vbNewLine & "未経過額"

        ' ObjstrTbl(6) = "1" prints the system date in P_DateFormat2 style 14. Any other value
        ' leaves a blank year/month/day template.
        If ObjstrTbl(6) = "1" Then
            lblPrintDate.Text = P_DateFormat2(P_GetSystemDate, 14)          '印刷日
        Else
            lblPrintDate.Text = "年　　月　　日"             '印刷日
        End If


        lblName.Text = ""                                               '顧客　氏名
        ' The postal code is split over two lines: the first four positions of "〒" plus the
        ' formatted code, then positions five to nine. The eight trailing spaces keep the second
        ' cut from running past the end of a short or empty code.
        lblPostNo.Text = P_GetStringLeft("〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "") & Space(8), 4) & vbNewLine & P_GetStringMid("〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "") & Space(8), 5, 5)        '顧客　郵便番号
        ' First line is prefecture, city, district and block number; second line is building name
        ' and room number.
        lblAdress.Text = PubStrCutomerPrefName(1) & PubStrCutomerCityName(1) & PubStrCutomerChoikiName(1) & PubStrCutomerBanchi(1) & vbNewLine & PubStrCutomerBuillName(1) & PubStrCutomerRoomNo(1)       '顧客　住所
        lblTel.Text = (PubStrCutomerTelNo(1) & "")                      '顧客　TEL
        '基本案件情報 ここから
        If P_IsDate(Trim(PubStr希望納期(1) & Space(1))) Then
            lblKiboNokiDay.Text = P_DateFormat2(PubStr希望納期(1), 13)      '納車希望日
        Else
            lblKiboNokiDay.Text = ""                                        '納車希望日
        End If
        ' Appending a space and then trimming, used here and throughout, turns a Nothing value
        ' into "" before the test. A blank or invalid date leaves the label empty.
        If P_IsDate(Trim(PubStr注文日付(1) & Space(1))) Then
            lblOrderDay.Text = P_DateFormat2(PubStr注文日付(1), 13)         '注文日付
        Else
            lblOrderDay.Text = ""                                           '注文日付
        End If
        ' Only a code of exactly "0" hides the taxable mark. A blank code trims to "" and so still
        ' prints "課税".
        If Trim(PubStr課税事業者区分(1) & Space(1)) = "0" Then          '課税事業者区分
            lblTaxKbn.Text = ""
        Else
            lblTaxKbn.Text = "課税"
        End If
        lblOrderNo.Text = (PubStr_OrderNo(1) & "")           '注文　Ｎｏ
        ' 1 marks a new car, 2 a used car, and any other value leaves the label blank.
        If PubStr新中区分(1) = "1" Then                                  '新車・中古車区分
            lblShinChuuKbn.Text = "◎　新　車　◎"
        ElseIf PubStr新中区分(1) = "2" Then
            lblShinChuuKbn.Text = "☆　中古車　☆"
        Else
            lblShinChuuKbn.Text = ""
        End If

        ' Car name and model are joined with one space.
        lblCarName.Text = PubStr車名(1) & " " & PubStr車種(1)            '車名　車種
        lblGrade.Text = (PubStrグレード(1) & "")                         'グレード
        lblKatashiki.Text = (PubStr型式(1) & "")                       '型式
        lblDoor.Text = (P_NumFormatVB(CStr(PubIntドア(1)) & "", "##"))         'ドア
        '基本案件情報 ここまで

        '実車情報①（本体）ここから
        lblHaikiryo.Text = ""                   '排気量
        ' Each displacement has a number and a display string, and a pair counts as empty when the
        ' number is 0 and the string blank. The display string wins over the number. With one pair
        ' set, the value, a space and its unit print. With both set they print without spaces and
        ' separated by a colon, e.g. "1.5" with unit "L" and "1500" with "cc" gives "1.5L:1500cc".
        If PubDblSoHaikiryo1(1) = 0 And Trim(PubStrSoHaikiryoView1(1) & Space(1)) = "" Then
            If PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
            Else
                If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                    lblHaikiryo.Text = lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
                Else
                    lblHaikiryo.Text = lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
                End If
            End If
        Else
            If PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
                If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                    lblHaikiryo.Text = lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
                Else
                    lblHaikiryo.Text = lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
                End If
            Else
                If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                    lblHaikiryo.Text = lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & PubStrHaikiryoUnit1(1)
                Else
                    lblHaikiryo.Text = lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & PubStrHaikiryoUnit1(1)
                End If
                lblHaikiryo.Text = lblHaikiryo.Text & ":"
                If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                    lblHaikiryo.Text = lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & PubStrHaikiryoUnit2(1)
                Else
                    lblHaikiryo.Text = lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & PubStrHaikiryoUnit2(1)
                End If
            End If
        End If
        ' Font size shrinks with the length P_LenB returns: up to 10 gives 8pt, 11 gives 7pt,
        ' 12–13 give 6pt, and anything longer gives 5pt. For example, a result of 11 gives 7pt.
        Select Case P_LenB(lblHaikiryo.Text)
            Case Is <= 10
                lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 8, Drawing.FontStyle.Regular)
            Case 11
                lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 7, Drawing.FontStyle.Regular)
            Case 12 To 13
                lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 6, Drawing.FontStyle.Regular)
            Case Else
                lblHaikiryo.Font = New System.Drawing.Font(lblHaikiryo.Font.Name, 5, Drawing.FontStyle.Regular)
        End Select

        ' The registration number on the next line joins office, class number, kana and serial
        ' with single spaces.
        lblHensokuki.Text = (PubStr変速器(1) & "")              '変速機
        'ナンバー情報　ここから
        lblTorokuNo.Text = (PubStr陸運局(1) & Space(1) & PubStr番号1(1) & Space(1) & PubStr記号(1) & Space(1) & PubStr番号2(1) & "")   '登録No

        lblShiyou.Text = (PubStr仕様区分(1) & "")                                              '仕様
        ' Inspection record and repair history are numeric codes translated by P_TransComboConst_*
        ' helpers. The IsNumeric test keeps CInt from receiving blank or text values, and those
        ' cases leave the label empty.
        If IsNumeric(Trim(PubStr点検記録簿有無(1) & Space(1))) = True Then                           '点検記録簿
            lblTenkenBo.Text = P_TransComboConst_TenkenboUmu(CInt(PubStr点検記録簿有無(1) & ""))
        Else
            lblTenkenBo.Text = ""
        End If

        If IsNumeric(Trim(PubStrShuHukuUmu(1) & Space(1))) = True Then                           '修復歴
            lblShuHukuReki.Text = P_TransComboConst_ShuHukuUmu(CInt(PubStrShuHukuUmu(1) & ""))
        Else
            lblShuHukuReki.Text = ""
        End If
        lblNenshiki.Text = "" '年式
        ' Model year prints only when numeric. A numeric era code is truncated with Fix and
        ' translated, while a non-numeric era is printed as stored before the year.
        If IsNumeric(Trim(PubStrNenshiki_Keishiki(1))) = True Then
            If IsNumeric(PubStr元号(1)) = True Then
                lblNenshiki.Text = P_TransComboConst_Gengo(Fix(PubStr元号(1)), 2) & Space(1) & P_NumFormatVB(CStr(PubStrNenshiki_Keishiki(1) & ""), "##")
            Else
                lblNenshiki.Text = PubStr元号(1) & Space(1) & P_NumFormatVB(CStr(PubStrNenshiki_Keishiki(1) & ""), "##")
            End If
        End If
        lblShadaiBango.Text = (PubStr車台番号(1) & "")                                 '車台　No
        ' Mileage is formatted with thousands separators and followed by "  Km".
        lblSokoKyori.Text = (P_NumFormatVB(CStr(PubStrSokoKyori(1) & ""), "#,###")) & "  Km"       '走行距離
        lblColor.Text = (PubStr塗色(1) & "")                                           '塗色
        ' Inspection expiry uses date style 13; without a valid date a blank template is printed
        ' for handwriting.
        If P_IsDate(Trim(PubStr車検有効期限(1) & Space(1))) = True Then                              '車検　満了日
            lblShakenbi.Text = P_DateFormat2(PubStr車検有効期限(1), 13)
        Else
            lblShakenbi.Text = "　　年　　月　　日"
        End If
        '実車情報①（本体）ここまで

        '　　　　　　　　　金額
        If PubInt税処理(1) = 0 Then
            ' A tax mode of 0 means tax is added on top: captions read "消費税等" and the cash-price
            ' caption later reads "A + B + C". Any other value means prices include tax: captions
            ' carry "内" and the later caption reads "A + B".
            lblTaxInfo.Text = PubStrTaxStringSoto2
            lblTaxInfo1.Text = "消費税等"
            lblTaxInfo2.Text = "消費税等"
            lblTaxInfo3.Text = "消費税等 " & PubDblShitadoriTaxRitsu(1) & "%"
            lblTaxInfo4.Text = "消費税等合計　(C)"
        Else                                                '消費税等
            lblTaxInfo.Text = PubStrTaxStringNaka2
            lblTaxInfo1.Text = "内消費税等"
            lblTaxInfo2.Text = "内消費税等"
            lblTaxInfo3.Text = "内消費税等" & PubDblShitadoriTaxRitsu(1) & "%"
            lblTaxInfo4.Text = "内消費税等合計　(C)"
        End If

        '２．車両本体　
        lblSharyoHontaiKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiKin(1).ToString)     '本体価格
        ' Money labels go through RptForm.PubObjFunc_ZeroOutPutModeFormat with the value's
        ' ToString. A positive discount gets "▲" and two spaces in front, zero or negative prints
        ' plain, and a non-numeric value leaves the label as it was.
        If IsNumeric(Trim(PubDecYobi1Kin(1) & Space(1))) = True Then
            If PubDecYobi1Kin(1) > 0 Then
                lblHontaiNebiki.Text = "▲" & Space(2) & RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)   '本体値引
            Else
                lblHontaiNebiki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)   '本体値引
            End If
        End If
        lblKazeitaishoRitsu.Text = (PubDblSharyoHontaiTaxRitsu(1) & "")                                             '本体% 
        lblKazeiTaishoGaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSahryoHontaiKazeiTaishoKin(1).ToString)      '本体　課税対象額
        lblKazeiTaishoTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiTaxKin(1).ToString)      '本体　消費税額
        ' Tax total of the body section: body, accessory, special accessory and reserve-2 tax. For
        ' example, 10000 + 2000 + 500 + 0 passes "12500" to the formatter.
        lblHontaiTotalTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSharyoHontaiTaxKin(1) + _
                                                                          PubDecFuzokuhinTaxKin(1) _
                                                                          + PubDecTokubetsuTaxKin(1) _
                                                                          + PubDecYobi2TaxKin(1)).ToString)

        '　　　　　　　　　付属品
        lblFuzokuhinRitsu.Text = (PubDblFuzokuhinTaxRitsu(1) & "")                                                 '付属品%
        ' Accessory row: rate, amount and tax, each read as precomputed values.
        lblFuzokuhin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinKin(1).ToString)                '付属品価格
        lblFuzokuhinTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinTaxKin(1).ToString)   '付属品消費税額

        '　　　　　　　　　特別付属品（取得関連）
        lblTokubetsuShiyouRitsu.Text = (PubDblTokubetsuTaxRitsu(1) & "")                                        '特別付属品%
        ' Special accessory row and the reserve-2 row below follow the same amount-and-tax layout.
        lblTokubetsu.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuKin(1).ToString)      '特別付属品（取得関連）価格
        lblTokubetsuTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuTaxKin(1).ToString)     '特別付属品（取得関連）消費税額
        ' Reserve-2 row: free-text name with its amount and tax.
        lblHontaiYobi.Text = (PubStr予備2(1) & "")                                               '予備２
        lblHontaiYobiMoney.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2Money(1).ToString)    '予備２　金額
        lblHontaiYobiMoneyTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2TaxKin(1).ToString)     '予備２　消費税額

        '２．車両本体
        lblHontaiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecGenkinHanbaiKakakuKin(1).ToString)
        ' Agency fees and delivery cost are printed from precomputed values, each through the same
        ' zero-aware formatter.
        lblKensaTorokuHiyou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecKensaTorokuDaikoHiyo(1).ToString)      '代行手数料　検査登録手数料
        lblShakoShomei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShakoShomeiDaikoHiyo(1).ToString)         '代行手数料　車庫証明手数料
        lblNoshahiyou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecNoshaHiyo(1).ToString)             '納車費用
        lblShitadoritetuduki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaDaikoHiyo(1).ToString)          '代行手数料　 下取車手数料
        lblShitadorisateiryou.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriSateiryo(1).ToString)            '代行手数料　下取車査定料
        ' Four free taxable cost rows, each a name label plus an amount label.
        lblKazeiYobiM1.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin1(1).ToString)                   '課税費用１値　Ｎｏ [1-1]
        lblKazeiYobiN1.Text = (PubStrShokeihiKazeiYobiNm1(1) & "")                                              '課税費用１名称
        lblKazeiYobiN2.Text = (PubStrShokeihiKazeiYobiNm2(1) & "")                                              '課税費用２名称
        lblKazeiYobiM2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin2(1).ToString)                   '課税費用２値　Ｎｏ [1-2]
        lblKazeiYobiN3.Text = (PubStrShokeihiKazeiYobiNm3(1) & "")                                              '課税費用３名称
        lblKazeiYobiM3.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin3(1).ToString)                   '課税費用３値　Ｎｏ [1-3]
        lblKazeiYobiN4.Text = (PubStrShokeihiKazeiYobiNm4(1) & "")                                              '課税費用４名称
        lblKazeiYobiM4.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin4(1).ToString)                   '課税費用４値　Ｎｏ [1-4]
        ' Rate and totals for the taxable cost block are taken precomputed, not summed here.
        lblKazeiTax.Text = (PubDblShohiyouKazeiTaxRitsu(1) & "")                                                '課税費用消費税%
        lblShokeihiKazeiTax.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTaxKin(1).ToString)       '課税費用合計額（消費税）
        lblShokeihiKazeiMoney.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTotalKin(1).ToString)      '課税費用合計額（値）

        '課税資産取得税等
        lblJidoshaZeiMonth.Text = ""                                                  '自動車税　月
        ' Start month prints only for a numeric value, formatted with "##".
        If IsNumeric(Trim(PubInt自動車税開始月(1) & "")) = True Then                                   '自動車税　月
            lblJidoshaZeiMonth.Text = P_NumFormatVB(CStr(PubInt自動車税開始月(1) & ""), "##")
        End If
        lblJisoshaZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車税額(1).ToString)                               '自動車税　値
        lblJidoshaShutokuZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車取得税(1).ToString)                          '自動車取得税　値
        ' Payee name for the acquisition tax comes from P_GetTransTblShutokuzeiName and is passed
        ' through P_SetSpaceString with 0.
        lblShutokuzeiName.Text = P_SetSpaceString(P_GetTransTblShutokuzeiName(TaxFlg), 0)                           '自動車取得税　納付先名称

        lblJidoshaJuryoZei.Text = P_NumFormatVB(CStr(PubDec自動車重量税(1)) & "", "#,###")              '自動車重量税
        lblJidoshaJuryoZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車重量税(1).ToString)                          '自動車重量税　値
        lblShitadoriMinouZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車未納自動車税(1).ToString)                      '下取車未納自動車税　値
        ' Tax subtotal adds automobile tax, acquisition tax, weight tax and unpaid tax on the
        ' trade-in car.
        lblJidoshaShozeiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自動車税額(1) + _
                                          PubDec自動車取得税(1) + PubDec自動車重量税(1) + _
                                          PubDec下取車未納自動車税(1)).ToString)

        '自動車保険
        lblJibaiseki.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自賠責保険料(1).ToString)                             '自賠責保険料　値
        ' The voluntary insurance total drives the layout change below.
        lblNini.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW任意保険金合計(1).ToString)
        '車両・費用項目（23行目）
        If IsNumeric(PubDecW任意保険金合計(1)) = True AndAlso PubDecW任意保険金合計(1) = 0 Then
            ' With a zero voluntary insurance total, the row shows compulsory insurance only. The
            ' caption is widened to 1.15 and relabelled, and the amount moves to left 1.5 with
            ' width 1.05. The vertical line shifts to x 1.5, two lines end at 2.6, and the
            ' voluntary caption, amount and related line are hidden. No branch restores these
            ' settings.
            lblHokenryo1.Width = 1.15
            lblHokenryo1.Text = "自 賠 責 保 険 料"
            lblHokenryo2.Visible = False
            lblJibaiseki.Left = 1.5
            lblJibaiseki.Width = 1.05
            lblHokenryo3.Visible = False
            lblNini.Visible = False
            LineHokenryo1.X1 = 1.5
            LineHokenryo1.X2 = 1.5
            LineHokenryo2Y.X2 = 2.6
            LineHokenryo3Y.X2 = 2.6
            LineHokenryo2T.Visible = False
            LblHokenryoHO.Visible = False
        End If

        '登録費用
        lblJAF.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecJAF(1).ToString)                                               'JAF　値

        '２３－２   検査登録手数料 / 車庫証明手数料 / 下取車預り法定費用
        lblAzukariKensaToroku.Text = P_NumFormatVB(CStr(PubDec検査登録(1)) & "", "#,###")              '検査登録手数料　値
        lblAzukariKensaToroku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec検査登録(1).ToString)                                    '検査登録手数料　値
        ' Deposited fees: inspection/registration, garage certificate, and statutory fees for the
        ' trade-in car.
        lblAzukariShakoShomei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec車庫証明(1).ToString)                                  '車庫証明手数料　値
        lblAzukariSitadori.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車預法定費用(1).ToString)                                '下取車預り法定費用　値
        '非課税費用
        lblHikazeiYobiNm1.Text = (PubStr非課税他1名称(1) & "")                                          '非課税費用　名称
        ' Four non-taxable free rows, each a name and an amount.
        lblHikazeiYobiM1.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他1(1).ToString)  '非課税費用　値
        lblHikazeiYobiNm2.Text = (PubStr非課税他2名称(1) & "")
        lblHikazeiYobiM2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他2(1).ToString)
        lblHikazeiYobiNm3.Text = (PubStr非課税他3名称(1) & "")
        lblHikazeiYobiM3.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他3(1).ToString)
        lblHikazeiYobiNm4.Text = (PubStr非課税他4名称(1) & "")
        lblHikazeiYobiM4.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他4(1).ToString)
        ' Other-costs total adds ten values: compulsory and voluntary insurance, JAF, the three
        ' deposited fees, and the four non-taxable rows.
        lblSonotaTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自賠責保険料(1) + PubDecW任意保険金合計(1) + _
               PubDecJAF(1) + PubDec検査登録(1) + PubDec車庫証明(1) + PubDec下取車預法定費用(1) + _
               PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)).ToString)
        '２５　消費税等
        lblShokeihiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoAllTotalKin(1).ToString)     '課税費用合計額（値）
        ' Tax total for the whole order, read precomputed.
        lblShohizeiTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTaxAllTotalKin(1).ToString)         '消費税計

        '２６  現金販売価格
        '車両・費用項目（38行目）
        lblGenkinHanbaiKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSogokeiKin(1) + _
        PubDecTaxAllTotalKin(1)).ToString)
        ' The cash price shown above is PubDecSogokeiKin plus the tax total, e.g. 1000000 + 80000
        ' gives "1080000" to the formatter. The caption letters follow the same tax mode as the
        ' tax captions.
        If PubInt税処理(1) = 0 Then                                     'タイトル切り替え
            lblGenkinInfo.Text = "A + B + C"
        Else
            lblGenkinInfo.Text = "A + B"
        End If

        '２７  下取車見積　 ここから
        '車両・費用項目（39行目）
        If IsNumeric(Trim(PubDecShitadoriRecycleKin(1) & "")) = True Then
            ' With a numeric recycling fee, the trade-in price prints net of it (300000 - 10000
            ' prints 290000) and the fee prints on its own label. Otherwise the gross value prints
            ' and the fee label is cleared.
            lblShidatoriKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecW下取車査定額(1) - _
                                PubDecShitadoriRecycleKin(1)).ToString)
            lblShitadoriRecycleKin2.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriRecycleKin(1).ToString)
        Else
            lblShidatoriKakaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車査定額(1).ToString)
            lblShitadoriRecycleKin2.Text = ""
        End If
        ' Remaining loan, trade-in price and trade-in tax are printed from precomputed values.
        lblShitadoriZansaiGaku.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車残債額(1).ToString)             '車両・費用項目（39行目）  下取車残債額
        lblShitadoriTotal.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)                 '車両・費用項目（39行目）  下取価格
        lblShitadoriZei.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaTaxKin(1).ToString)           '下取車消費税
        '２８　　
        lblGenkin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW現金(1).ToString)

        ' ObjstrTbl(2) = "1" bolds the cash amount at its current size. Any other value sets 8pt
        ' regular.
        If ObjstrTbl(2) = "1" Then
            lblGenkin.Font = New System.Drawing.Font(lblGenkin.Font.Name, lblGenkin.Font.Size, Drawing.FontStyle.Bold)     '子プリントであっても文字列に間隔が空く対策　2009/04/20
        Else
            lblGenkin.Font = New System.Drawing.Font(lblGenkin.Font.Name, 8, Drawing.FontStyle.Regular)     '子プリントであっても文字列に間隔が空く対策　2009/04/20
        End If
        ' Deposit, trade-in price, down payment total, financed principal and payment total are
        ' printed as stored.
        lblMoushikomikin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW申込金(1).ToString)
        '車両・費用項目（41行目）
        lbbShitadorisha.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)
        lblAtamakin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW頭金合計(1).ToString)           '車両・費用項目（52行目）
        lblKappuGankin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW割賦元金(1).ToString)             '車両・費用項目（57行目）
        lblShiharaiGokeikin.Text = RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW支払金合計(1).ToString)        '車両・費用項目（64行目）

        '下取車輌情報
        strWork = "" & PubStr下取車名(1)
        ' A blank make prints the model alone, so the label never starts with a stray space.
        If Trim(strWork & Space(1)) <> "" Then                                  '下取車名　車名
            lblShitadoriCarName.Text = strWork & Space(1) & PubStr下取車種(1) & ""
        Else                                                                    '下取車名　車種
            lblShitadoriCarName.Text = PubStr下取車種(1) & ""
        End If

        ' Trade-in year follows the main vehicle rule, except that the numeric era code is passed
        ' trimmed instead of through Fix.
        lblShitadoriNenshiki.Text = ""                                          '下取車年式　元号（またはブランク） Ｙ
        If IsNumeric(Trim(PubStr下取車年式(1) & Space(1))) = True Then

            If IsNumeric(Trim(PubStr下取車年式元号(1) & Space(1))) = True Then
                lblShitadoriNenshiki.Text = P_TransComboConst_Gengo(Trim(PubStr下取車年式元号(1) & Space(1)), 2) & Space(1) & P_NumFormatVB(CStr(PubStr下取車年式(1) & ""), "##")
            Else
                lblShitadoriNenshiki.Text = Trim(PubStr下取車年式元号(1) & Space(1)) & Space(1) & P_NumFormatVB(CStr(PubStr下取車年式(1) & ""), "##")
            End If
        End If
        ' Trade-in registration number uses the same four-part, space-separated layout as the main
        ' car.
        lblShitadoriTorokuNo.Text = "" & PubStr下取車陸運局(1) & Space(1) & _
                        PubStr下取車番号1(1) & Space(1) & PubStr下取車記号(1) & Space(1) & PubStr下取車番号2(1) & ""            '下取車登録　No
        lblShitadoriKatashiki.Text = (PubStr下取車型式(1) & "")                                                                   '下取車型式
        lblShitadoriShadaiNo.Text = (PubStr下取車車台番号(1) & "")                                         '下取車車台　No

        ' Trade-in dates use P_DateFormat2 style 12, not style 13 as for the main car.
        If P_IsDate(Trim(PubStr下取車車検満了日(1) & Space(1))) = True Then                                      '　下取車　車検　満了日
            lblShitadoriShakennbi.Text = P_DateFormat2(PubStr下取車車検満了日(1), 12)
        Else
            lblShitadoriShakennbi.Text = ""
        End If
        ' Distance and yen amounts are formatted with "#,###" and followed by their unit.
        lblShidadoriSoko.Text = P_NumFormatVB(CStr(PubInt下取車走行距離(1)) & "", "#,###") & " Km"               '下取車　走行距離
        lblShitadoriJibaiMikeika.Text = P_NumFormatVB(CStr(PubDecW下取車自賠責未経過額(1) & ""), "#,###") & " 円"              '下取車　自賠責未経過額
        lblShitadoriZeiMikeika.Text = P_NumFormatVB(CStr(PubDecW下取車自動車税未経過額(1) & ""), "#,###") & " 円"              '下取車　自動車税未経過額   2009/03/06 文言修正
        lblShitadoriRecycleKin.Text = P_NumFormatVB(CStr(PubDecShitadoriRecycleKin(1) & ""), "#,###") & " 円"                  '下取車　R/Cリサイクル費用額
        ' The assessed amount label shows PubDecW下取車価格, the same value printed as the trade-in
        ' price above.
        lblShitadoriSateigaku.Text = P_NumFormatVB(CStr(PubDecW下取車価格(1) & ""), "#,###") & " 円"                           '下取車査定額　査定額

        ' Assessment date prints only when valid; otherwise the label is blank.
        If P_IsDate(Trim(PubStr下取車査定日(1) & Space(1))) = True Then                                        '　下取車　査定日
            lblShitadoriSateibi.Text = P_DateFormat2(PubStr下取車査定日(1), 12)
        Else
            lblShitadoriSateibi.Text = ""
        End If
        lblShitadoriShoyusha.Text = Trim(PubStrW下取車所有者名(1) & "")                                             '下取車　所有者　名
        ' Owner name font by length: up to 25 gives 8pt, 26–29 gives 7pt, 30–33 gives 6pt, and 34
        ' or more gives 5pt. For example, 27 gives 7pt.
        Select Case P_LenB(lblShitadoriShoyusha.Text)
            Case Is <= 25
                lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 8, Drawing.FontStyle.Regular)
            Case 26 To 29
                lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 7, Drawing.FontStyle.Regular)
            Case 30 To 33
                lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 6, Drawing.FontStyle.Regular)
            Case Is >= 34
                lblShitadoriShoyusha.Font = New System.Drawing.Font(lblShitadoriShoyusha.Font.Name, 5, Drawing.FontStyle.Regular)
        End Select


        lblShiyousha.Text = Trim(PubStrW下取車使用者名(1) & "")                                           '下取車　使用者　名
        ' The user label uses thresholds one lower than the owner label: 24, 28, 32 and 33.
        Select Case P_LenB(lblShiyousha.Text)
            Case Is <= 24
                lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 8, Drawing.FontStyle.Regular)
            Case 25 To 28
                lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 7, Drawing.FontStyle.Regular)
            Case 29 To 32
                lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 6, Drawing.FontStyle.Regular)
            Case Is >= 33
                lblShiyousha.Font = New System.Drawing.Font(lblShiyousha.Font.Name, 5, Drawing.FontStyle.Regular)
        End Select
        '２９　割賦損料計算書
        lblKappuTotalKaisu.Text = (P_NumFormatVB(CStr(PubIntW支払回数(1) & ""), "###") + "")                  '回数
        ' Instalment block: first payment, later payment with its count, and bonus-month addition
        ' with its count. Each is formatted and given a unit suffix.
        lblKappuShokai.Text = (P_NumFormatVB(CStr(PubDecW第1回分割支払金(1) & ""), "#,###") & " 円")           '初回
        lblKappuNikaime.Text = (P_NumFormatVB(CStr(PubDecW第2回分割支払金(1) & ""), "#,###") & " 円")          '２回目
        lblKappuKaisu.Text = (P_NumFormatVB(CStr(PubIntW第2回分割支払回数(1) & ""), "###") & " 回")                       '回数
        lblKappuBonusJi.Text = (P_NumFormatVB(CStr(PubDecW賞与月加算分割支払金(1) & ""), "#,###") & " 円")                     'ボーナス時
        lblKappuKaisuB.Text = (P_NumFormatVB(CStr(PubIntW賞与月加算分割支払回数(1) & ""), "###") & " 回")                           '回数

        ' Payment start and end are held as year/month. "/01" is appended so P_IsDate and
        ' P_DateFormat2 get a full date. If the start is not a valid date, six spaces hold its
        ' place. In that case "～" and the formatted end follow the spaces.
        If P_IsDate(Trim(PubStrW支払開始日付(1) & Space(1)) + "/01") = True Then        '割賦・期間　From
            ' When the start is valid, strWork already ends in "～" before the end date is
            ' considered.
            strWork = P_DateFormat2(PubStrW支払開始日付(1) + "/01", 212) & "～"
        Else
            strWork = Space(6)
        End If

        If P_IsDate(Trim(PubStrW支払満了日付(1) & Space(1)) + "/01") = True Then
            ' Trim tells the two start cases apart. A valid start ends in "～", so only the end
            ' date is added; the six-space placeholder trims to "", so "～" is added before it.
            ' When both dates are invalid, only the spaces remain.
            If Trim(strWork) <> "" Then
                strWork = strWork & P_DateFormat2(PubStrW支払満了日付(1) + "/01", 212)
            Else
                strWork = strWork & "～" & P_DateFormat2(PubStrW支払満了日付(1) + "/01", 212)
            End If
        End If
        lblKappuKikan.Text = strWork & ""

        lblKappuPayDay.Text = ""                                                                  '割賦　支払日
        ' A numeric payment day of 31 prints "末" (month end); any other numeric day is formatted
        ' with "##".
        If IsNumeric(Trim(PubStrW支払日(1) & Space(1))) = True Then
            If PubStrW支払日(1) = 31 Then
                lblKappuPayDay.Text = "末"
            Else
                lblKappuPayDay.Text = P_NumFormatVB(CStr(PubStrW支払日(1) & ""), "##")
            End If
        End If
        ' Bank name and branch name are joined with no separator.
        lblKappuBank.Text = PubStrW金融機関名(1) & PubStrW金融機関支店名(1) & ""   '割賦　金融機関

        ' Bonus months. Both set gives "M1 月 , M2 月", only the first gives "M1 月 , ", only the
        ' second gives five spaces then "  , M2 月", and neither gives "  , ". For example, 7 and
        ' 12 print "7 月 , 12 月".
        If PubIntWボーナス返済月1(1) <> 0 Then                                     '割賦　ボーナス月
            If PubIntボーナス返済月2(1) <> 0 Then
                lblKappuBonusMonth.Text = P_NumFormatVB(CStr(PubIntWボーナス返済月1(1) & ""), "##") & " 月 , " & P_NumFormatVB(CStr(PubIntボーナス返済月2(1) & ""), "##") & " 月"
            Else
                lblKappuBonusMonth.Text = P_NumFormatVB(CStr(PubIntWボーナス返済月1(1) & ""), "##") & " 月 , "
            End If
        ElseIf PubIntボーナス返済月2(1) <> 0 Then
            lblKappuBonusMonth.Text = Space(5) & "  , " & P_NumFormatVB(CStr(PubIntボーナス返済月2(1) & ""), "##") & " 月"
        Else
            lblKappuBonusMonth.Text = "  , "
        End If

        ' Principal and instalment fee are formatted with "#,###" and followed by " 円".
        lblKappuGankinR.Text = (P_NumFormatVB(CStr(PubDecW割賦元金(1) & ""), "#,###") & " 円")                  '割賦　元金
        lblKappuTesuryo.Text = (P_NumFormatVB(CStr(PubDecW割賦手数料(1) & ""), "#,###") & " 円")                 '割賦　手数料

        '３０　自動車保険　ここから                 
        lblNiniSharyoMenseki.Text = ""
        ' The deductible prints only when numeric and above zero, as "免責", six spaces, the amount
        ' and " 万円".
        If IsNumeric(Trim(PubDec任意車両免責(1) & Space(1))) = True Then                        '任意車両　免責
            If PubDec任意車両免責(1) > 0 Then
                lblNiniSharyoMenseki.Text = "免責" & Space(6) & P_NumFormatVB(CStr(PubDec任意車両免責(1) & ""), "#,###") & " 万円"
            End If
        End If
        ' The caption label next to the amount is shown or hidden by whether the amount text trims
        ' to blank.
        lblNiniSharyoShurui.Text = P_NumFormatVB(CStr(PubInt任意車両種類(1) & ""), "#,###") & " 万円"       '任意車両　種類
        If Trim(lblNiniSharyoShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView1.Visible = True
        Else
            lblHokenKingakuView1.Visible = False
        End If
        ' A non-zero premium prints with its caption visible. Zero clears the amount and hides the
        ' caption, and the other coverage rows below follow the same rule.
        If PubDec任意車両保険金(1) <> 0 Then
            lblNiniSharyoMoney.Text = P_NumFormatVB(CStr(PubDec任意車両保険金(1) & ""), "#,###") & " 円"          '任意車両　保険金
            lblHokenryoView1.Visible = True
        Else
            lblNiniSharyoMoney.Text = ""          '任意車両　保険金
            lblHokenryoView1.Visible = False
        End If

        ' A non-blank condition text gets the "（限定条件等）" prefix; a blank one clears the label.
        If Trim(PubStr任意保険年齢(1) & Space(1)) <> "" Then                                   '任意保険　限定条件
            strWork = Trim(PubStr任意保険年齢(1) & Space(1))
            If P_LenB(strWork) > 18 Then                                                        '2008/06/20
                lblNiniTaijinKbn.Font = New System.Drawing.Font(lblNiniTaijinKbn.Font.Name, 8, Drawing.FontStyle.Regular)
            Else
                lblNiniTaijinKbn.Font = New System.Drawing.Font(lblNiniTaijinKbn.Font.Name, 8, Drawing.FontStyle.Regular)
            End If
            lblNiniTaijinKbn.Text = "（限定条件等）" & PubStr任意保険年齢(1) & ""                           '任意対人　区分
        Else
            lblNiniTaijinKbn.Text = ""
        End If
        ' "無制限" prints centred. Any other value prints the amount in 万円 right-aligned, so the
        ' alignment is set again on every pass.
        If Trim(PubStr任意対人区分(1) & Space(1)) = "無制限" Then                                  '任意対人　金額
            lblNiniTaijinShurui.Text = "無制限"
            lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Else
            lblNiniTaijinShurui.Text = P_NumFormatVB(CStr(PubInt任意対人種類(1) & ""), "#,###") & " 万円"      '任意対人　種類
            lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        End If
        If Trim(lblNiniTaijinShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView2.Visible = True
        Else
            lblHokenKingakuView2.Visible = False
        End If

        If PubDec任意対人保険金(1) <> 0 Then
            lblNiniTaijinMoney.Text = P_NumFormatVB(CStr(PubDec任意対人保険金(1) & ""), "#,###") & " 円"      '任意対人　保険金
            lblHokenryoView2.Visible = True
        Else
            lblNiniTaijinMoney.Text = ""          '任意対人　保険金
            lblHokenryoView2.Visible = False
        End If

        lblNiniTaibutuMoney.Text = ""          '任意対物　保険金

        lblNiniTaibutuKbn.Text = ""   '任意対物　区分
        ' Property damage uses the same unlimited-or-amount rule as bodily injury.
        If Trim(PubStr任意対物区分(1) & Space(1)) = "無制限" Then        '任意対物　区分
            lblNiniTaibutuShurui.Text = "無制限"
            lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Else
            lblNiniTaibutuShurui.Text = P_NumFormatVB(CStr(PubInt任意対物種類(1) & ""), "#,###") & " 万円"    '任意対物　種類
            lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        End If

        If Trim(lblNiniTaibutuShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView3.Visible = True
        Else
            lblHokenKingakuView3.Visible = False
        End If

        If PubDec任意対物保険金(1) <> 0 Then
            lblNiniTaibutuMoney.Text = P_NumFormatVB(CStr(PubDec任意対物保険金(1) & ""), "#,###") & " 円"   '任意対物　保険金
            lblHokenryoView3.Visible = True
        Else
            lblNiniTaibutuMoney.Text = ""          '任意対物　保険金
            lblHokenryoView3.Visible = False
        End If

        lblNiniTojoshaKbn.Text = ""
        ' A numeric passenger coverage above zero adds the "1名／１事故" basis label.
        If IsNumeric(Trim(PubInt任意搭乗者種類(1) & Space(1))) = True Then
            If PubInt任意搭乗者種類(1) > 0 Then
                lblNiniTojoshaKbn.Text = "1名／１事故"
            End If
        End If

        lblNiniTojoshaShurui.Text = P_NumFormatVB(CStr(PubInt任意搭乗者種類(1) & ""), "#,###") & " 万円"    '任意搭乗者　種類

        If Trim(lblNiniTojoshaShurui.Text & Space(1)) <> "" Then
            lblHokenKingakuView4.Visible = True
        Else
            lblHokenKingakuView4.Visible = False
        End If

        If PubDec任意搭乗者保険金(1) <> 0 Then
            lblNiniTojoshaMoney.Text = P_NumFormatVB(CStr(PubDec任意搭乗者保険金(1) & ""), "#,###") & " 円"   '任意搭乗者　保険金
            lblHokenryoView4.Visible = True
        Else
            lblNiniTojoshaMoney.Text = ""          '任意搭乗者　保険金
            lblHokenryoView4.Visible = False
        End If

        ' Policy type and voluntary insurance total are printed as stored.
        lblNiniShurui.Text = (PubStr任意保険種類(1) & "")
        lblNiniTotalMoney.Text = P_NumFormatVB(CStr(PubDecW任意保険金合計(1) & ""), "#,###") & " 円"                 '任意保険金　合計
        '３１　提出書類
        lblDocInkanShomeisho.Text = P_NumFormatVB(PubIntW印鑑証明書(1), "#")               '提出書類　印鑑証明書
        ' Counts of each submitted document are formatted with "#".
        lblDocJuminHyo.Text = P_NumFormatVB(PubIntW住民票(1), "#")                         '車両・費用項目（63行目） 提出書類　住民票
        lblDocShitadoriCarTax.Text = P_NumFormatVB(PubIntW下取車納税証明(1), "#")           '提出書類　下取車　納税証明書　受領書
        lblDocHoshoninInkanShomei.Text = P_NumFormatVB(PubIntW保証人印鑑証明(1), "#")       '提出書類　連帯保証人　印鑑証明書
        lblDocJininshoShodakusho.Text = P_NumFormatVB(PubIntW自認書_承諾書(1), "#")        '提出書類　自認書・承諾書
        lblDocIninjyou.Text = P_NumFormatVB(PubIntW委任状(1), "#")                         '提出書類　委任状
        lblDocJoutoShomei.Text = P_NumFormatVB(PubIntW譲渡証明(1), "#")                    '提出書類　譲渡証明書（自動車検査証確認）

        lblSagaku.Text = ""                 '差額
        ' ObjstrTbl(3) = "1" enables the difference note: payment total minus (tax total + grand
        ' total). A positive value uses the ObjstrTbl(5) prefix, a negative one uses ObjstrTbl(4)
        ' with the sign removed, and zero leaves it blank. For example, 1050000 - (40000 +
        ' 1000000) = 10000 follows the ObjstrTbl(5) prefix.
        If ObjstrTbl(3) = "1" Then
            If PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)) <> 0 Then
                If PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)) > 0 Then
                    lblSagaku.Text = ObjstrTbl(5) & Space(1) & P_NumFormatVB(CStr(PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1))), "#,###,##0") & " 円です。"
                Else
                    lblSagaku.Text = ObjstrTbl(4) & Space(1) & P_NumFormatVB(CStr(-1 * (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)))), "#,###,##0") & " 円です。"
                End If
            End If
        End If
        lblSobihin.Text = ""
        ' Equipment prints under a "【主要装備】" heading only when not blank.
        If Trim(PubStr装備品(1) & Space(1)) <> "" Then
            lblSobihin.Text = "【主要装備】" & vbNewLine & PubStr装備品(1) & ""
        End If
        lblBottomBiko1.Text = ""
        ' Salesperson sentence, only when a name is set.
        If Trim(PubStrW担当者(1) & Space(1)) <> "" Then
            lblBottomBiko1.Text = "担当は " & PubStrW担当者(1) & " です。"
        End If

        ' Company field 15 = "1" appends transfer details from fields 9, 10, 14, 11, 12 and 13, in
        ' that order, separated by spaces and wrapped in parentheses.
        If strAry(15) = "1" Then
            lblBottomBiko1.Text = lblBottomBiko1.Text & " (お振込先：" & strAry(9) & Space(1) & strAry(10) & Space(1) & strAry(14) & Space(1) & strAry(11) & Space(1) & strAry(12) & Space(1) & strAry(13) & ")"
        End If


        '****************************************************************************************************
        '附属品情報

        Dim objSu() As DataDynamics.ActiveReports.Label
        ' Three parallel label arrays in the same order: indexes 0–8 are accessory rows and 9–17
        ' special accessory rows. Index i therefore addresses one name, quantity and amount on the
        ' same row.
        Dim objKin() As DataDynamics.ActiveReports.Label
        Dim objNm() As DataDynamics.ActiveReports.Label

        objNm = New DataDynamics.ActiveReports.Label() {lblFuzokuNm1, lblFuzokuNm2, lblFuzokuNm3, lblFuzokuNm4, lblFuzokuNm5, _
                                                         lblFuzokuNm6, lblFuzokuNm7, lblFuzokuNm8, _
                                                         lblFuzokuNm9, lblTokubetsuNm1, lblTokubetsuNm2, lblTokubetsuNm3, _
                                                         lblTokubetsuNm4, lblTokubetsuNm5, lblTokubetsuNm6, lblTokubetsuNm7, lblTokubetsuNm8, lblTokubetsuNm9}


        objSu = New DataDynamics.ActiveReports.Label() {lblFuzokuSu1, lblFuzokuSu2, lblFuzokuSu3, lblFuzokuSu4, lblFuzokuSu5, _
                                                         lblFuzokuSu6, lblFuzokuSu7, lblFuzokuSu8, lblFuzokuSu9, lblTokubetsuSu1, _
                                                         lblTokubetsuSu2, lblTokubetsuSu3, lblTokubetsuSu4, lblTokubetsuSu5, lblTokubetsuSu6, lblTokubetsuSu7, lblTokubetsuSu8, lblTokubetsuSu9}


        objKin = New DataDynamics.ActiveReports.Label() {lblFuzokuKin1, lblFuzokuKin2, lblFuzokuKin3, lblFuzokuKin4, lblFuzokuKin5, _
                                                         lblFuzokuKin6, lblFuzokuKin7, lblFuzokuKin8, lblFuzokuKin9, lblTokubetsuKin1, _
                                                         lblTokubetsuKin2, lblTokubetsuKin3, lblTokubetsuKin4, lblTokubetsuKin5, lblTokubetsuKin6, lblTokubetsuKin7, lblTokubetsuKin8, lblTokubetsuKin9}

        ' The loop runs to UBound(objNm), which is 17, so the second dimension of each
        ' PubStrFusokuhin* array must reach at least 17.
        For i = 0 To UBound(objNm)
            objNm(i).Text = PubStrFusokuhinNm(1, i) & ""
            objSu(i).Text = P_NumFormatVB(CStr(PubStrFusokuhinSU(1, i) & ""), "#")
            objKin(i).Text = P_NumFormatVB(CStr(PubStrFusokuhinMeisaiKin(1, i) & ""), "#,###")
        Next
        ' Section totals are read precomputed, not summed from the rows above.
        lblFuzokuKinTotal.Text = P_NumFormatVB(CStr(PubDecFuzokuhinKin(1) & ""), "#,###")                   '付属品　合計値
        lblTokubetsuKinTotal.Text = P_NumFormatVB(CStr(PubDecTokubetsuKin(1) & ""), "#,###")                   '特別付属品　合計値
    End Sub
End Class
