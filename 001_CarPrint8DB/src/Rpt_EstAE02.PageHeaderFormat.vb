' Fills every label of the page header of a car estimate report (見積書) when ActiveReports formats
' that section, so all data it prints must already sit in the shared Pub* arrays, always read at
' index 1, and in ObjstrTbl before the report runs. PageHeader_Format works top to bottom: company
' caption and fonts, customer and estimate header, vehicle details, price and fee blocks,
' trade-in, instalment plan, insurance, remarks and finally the 18 accessory rows. Dates are
' printed by formatting through P_DateFormat2 and spreading the parts apart with spaces. Amounts
' go through P_NumFormatVB. Some labels shrink their font by the length P_LenB reports. Entries 2
' to 7 of ObjstrTbl switch optional text on or off.
Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '--- 見積書（一般８）

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        Dim intIdx As Integer                                               'ループカウンタ
        Dim strPrn() As String                                              '印字用
        Dim strKikan As String                                              '割賦期間
        Dim strFontName As String                                           '住所フォント名
        Dim sngFontSize As Single                                           '住所フォントサイズ
        Dim fntStyle As System.Drawing.FontStyle                            '住所フォントスタイル

        '-----------------------
        ' キャプション設定
        '-----------------------
        Dim strJishaInfo As String
        strJishaInfo = P_JishaJohoRead()                                    '自社情報取得
        ' The company info comes back as one tab-separated string; indexes 0, 1, 7, 8 and 16 are
        ' read below, so it must hold at least 17 fields or the indexing throws.
        strPrn = strJishaInfo.Split(Chr(9))

        '上部自社名表示
        If (PubBlnTopInfomation = True) Then
            ' Field 16 is printed above the company name only when PubBlnTopInfomation is set;
            ' otherwise the label is blanked so no text from the design remains.
            Me.lblUserNmTopInfo.Text = strPrn(16)
        Else
            Me.lblUserNmTopInfo.Text = ""
        End If

        Me.lblUserName1.Text = strPrn(0)                                 '自社名1
        Me.lblUserName2.Text = strPrn(1)                                 '自社名2

        ' Phone and fax share one label, joined by a single space.
        Me.lblUserTelFax.Text = strPrn(7) & Space(1) & strPrn(8)         'Tel/Fax

        '自社名のフォントを設定
        If PubBlnFontBoldJisha1 = True Then                              '自社名1

            ' The name font is rebuilt from the shared name, size and bold flag each time, since a
            ' Font's style cannot be changed in place.
            Me.lblUserName1.Font = New System.Drawing.Font(PubStrFontNameJisha1, CType(CDec(PubDblFontSizeJisha1), Single), System.Drawing.FontStyle.Bold)

        Else
            Me.lblUserName1.Font = New System.Drawing.Font(PubStrFontNameJisha1, CType(CDec(PubDblFontSizeJisha1), Single), System.Drawing.FontStyle.Regular)

        End If

        If PubBlnFontItalicJisha1 = True Then
            ' Italic is added on top of whatever style the previous step set, so bold and italic
            ' together give a Bold Or Italic font.
            Me.lblUserName1.Font = New System.Drawing.Font(Me.lblUserName1.Font, Me.lblUserName1.Font.Style Or System.Drawing.FontStyle.Italic)
        End If

        If PubBlnFontBoldJisha2 = True Then                             '自社名2

            ' Second name line follows the same two-step bold, then italic, rule with its own font
            ' settings.
            Me.lblUserName2.Font = New System.Drawing.Font(PubStrFontNameJisha2, CType(CDec(PubDblFontSizeJisha2), Single), System.Drawing.FontStyle.Bold)

        Else
            Me.lblUserName2.Font = New System.Drawing.Font(PubStrFontNameJisha2, CType(CDec(PubDblFontSizeJisha2), Single), System.Drawing.FontStyle.Regular)
        End If

        If PubBlnFontItalicJisha2 = True Then
            Me.lblUserName2.Font = New System.Drawing.Font(Me.lblUserName2.Font, Me.lblUserName2.Font.Style Or System.Drawing.FontStyle.Italic)
        End If

        Dim strAdrsData(0) As String
        ' Address lines are read from strAdrsData after this call; the returned string itself is
        ' not used further, as strJishaInfo is reused as a scratch variable throughout.
        strJishaInfo = P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, strAdrsData)
        Me.lblUserAdress1.Text = ""
        ' Each address label is filled only when the array reaches its index, so one returned line
        ' leaves lblUserAdress2 blank.
        If UBound(strAdrsData) >= 0 Then
            Me.lblUserAdress1.Text = strAdrsData(0)
            ' A blank line leaves the label's visibility and font as designed; only non-blank text
            ' is made visible and restyled.
            If Trim(Me.lblUserAdress1.Text & "") <> "" Then
                Me.lblUserAdress1.Visible = True
                strFontName = PubStrFontNameAdrs
                sngFontSize = CSng(PubDblFontSizeAdrs)
                ' Bold and italic flags combine into one of four styles; for example both flags
                ' set give Bold Or Italic.
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        fntStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        fntStyle = System.Drawing.FontStyle.Bold
                    End If
                ElseIf PubBlnFontItalicAdrs = True Then
                    fntStyle = System.Drawing.FontStyle.Italic
                Else
                    fntStyle = System.Drawing.FontStyle.Regular
                End If
                ' Font is built in a single step here, unlike the company name, because the style
                ' is combined beforehand.
                Me.lblUserAdress1.Font = New System.Drawing.Font(strFontName, sngFontSize, fntStyle)
            End If
        End If
        Me.lblUserAdress2.Text = ""
        ' The second address line repeats the same font rules as the first, read from index 1.
        If UBound(strAdrsData) >= 1 Then
            Me.lblUserAdress2.Text = strAdrsData(1)
            If Trim(Me.lblUserAdress2.Text & "") <> "" Then
                Me.lblUserAdress2.Visible = True
                strFontName = PubStrFontNameAdrs
                sngFontSize = CSng(PubDblFontSizeAdrs)
                If PubBlnFontBoldAdrs = True Then
                    If PubBlnFontItalicAdrs = True Then
                        fntStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    Else
                        fntStyle = System.Drawing.FontStyle.Bold
                    End If
                ElseIf PubBlnFontItalicAdrs = True Then
                    fntStyle = System.Drawing.FontStyle.Italic
                Else
                    fntStyle = System.Drawing.FontStyle.Regular
                End If
                Me.lblUserAdress2.Font = New System.Drawing.Font(strFontName, sngFontSize, fntStyle)
            End If
        End If

        ' In demo mode a narrow overlay label is placed at the header's left edge and stretched to
        ' the full header height.
        If (ComMjVariable.PubBlnDemo = True) Then
            Me.labelHyoukabanInfo.Visible = True
            Me.labelHyoukabanInfo.Top = 0
            Me.labelHyoukabanInfo.Left = 2
            Me.labelHyoukabanInfo.Width = 4
            ' Height follows the section so the overlay covers the header top to bottom whatever
            ' its designed height.
            Me.labelHyoukabanInfo.Height = Me.PageHeader.Height
        Else
            Me.labelHyoukabanInfo.Visible = False
        End If

        ' ObjstrTbl(5) equal to "1" turns on the print date; any other value prints an empty date
        ' label.
        If (ObjstrTbl(5) = "1") Then
            '印刷日付設定
            strJishaInfo = P_DateFormat2(P_GetSystemDate(), 3)                       '印刷日付設定
            ' The formatted date's slash separators become tabs so Split yields three parts, which
            ' are then spaced apart to sit in preformatted boxes; for example "aa/bb/cc" prints as
            ' "aa      bb      cc".
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            Me.lblPrintDate.Text = strPrn(0) & Space(6) & strPrn(1) & Space(6) & strPrn(2)  'No.1854
        Else
            Me.lblPrintDate.Text = ""
        End If

        '-------------------------
        '■ヘッダー部項目
        'lblName		        氏名（顧客マスター）
        'lblPostNo		        郵便番号（顧客マスター）
        'lblAdress		        住所（顧客マスター）
        'lblTel		            TEL（顧客マスター）
        'lblFax		            FAX（顧客マスター）
        'lblEstimateDay		    見積日付（見積ヘッダー）
        'lblTaxKbn		        課税事業者区分（見積ヘッダー）
        'lblOrderNo		        オーダーNo.（見積ヘッダー）
        'lblShinChuuKbn		    新中区分（見積ヘッダー）
        '
        Me.lblName.Text = PubStrW氏名(1) & ""                                '氏名
        ' The postcode is always prefixed with 〒, even when the formatted value is empty.
        Me.lblPostNo.Text = "〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "")   '郵便番号
        ' Prefecture, city, town and lot number form the first line; building and room follow
        ' after a line break.
        Me.lblAdress.Text = PubStrCutomerPrefName(1) & PubStrCutomerCityName(1) & PubStrCutomerChoikiName(1) & PubStrCutomerBanchi(1) & vbCrLf & PubStrCutomerBuillName(1) & PubStrCutomerRoomNo(1)   '住所
        Me.lblTel.Text = PubStrCutomerTelNo(1) & ""                          'TEL
        Me.lblFax.Text = PubStrCutomerTel_FaxNo(1) & ""                      'FAX

        '見積日付
        If P_IsDate(Trim(PubStr見積日付(1) & Space(1))) = True Then
            strJishaInfo = P_DateFormat2(PubStr見積日付(1), 3)
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            ' Estimate date uses the same three-part spacing as the print date, six spaces between
            ' parts.
            Me.lblEstimateDay.Text = strPrn(0) & Space(6) & strPrn(1) & Space(6) & strPrn(2)   'No.1854
        Else
            Me.lblEstimateDay.Text = ""
        End If

        ' Only an exact "0" after trimming prints nothing; any other value, including blank,
        ' prints 課税.
        If Trim(PubStr課税事業者区分(1) & Space(1)) = "0" Then   '課税事業者区分
            Me.lblTaxKbn.Text = ""
        Else
            Me.lblTaxKbn.Text = "課税"
        End If

        Me.lblOrderNo.Text = PubStr_OrderNo(1) & ""                    'オーダーNo

        Select Case PubStr新中区分(1)                                        '新中区分
            Case "1"
                ' New cars get the word 新車 framed by marker characters and spacing characters;
                ' code "2" frames 中古車 with different markers; any other code leaves the label
                ' empty.
                Me.lblShinChuuKbn.Text = ChrW(&H25CE) & ChrW(12288) & "新" & ChrW(12288) & "車" & ChrW(12288) & ChrW(&H25CE)
            Case "2"
                Me.lblShinChuuKbn.Text = ChrW(&H2606) & ChrW(12288) & "中古車" & ChrW(12288) & ChrW(&H2606)
            Case Else
                Me.lblShinChuuKbn.Text = ""
        End Select

        '---------------------------
        '車名情報
        '---------------------------
        'lblCarName		        車名（見積車両マスター）
        'lblGrade		        グレード（見積車両マスター）
        'lblKatashiki		    型式（見積車両マスター）
        'lblDoor		        ドア（見積車両マスター）
        'lblHaikiryo		    排気量（見積車両マスター）
        'lblHensokuki		    変速機（見積車両マスター）
        'lblTorokuNo		    登録番号（見積車両マスター)
        'lblShiyou		        仕様区分（見積車両マスター）
        'lblTenkenBo		    点検記録簿有無（見積車両マスター）
        'lblShuHukuReki		    修復歴有無（見積車両マスター）
        '
        'lblShuText		        修復区分（テキストオブジェクト）
        'lblNenshiki		    年式（見積車両マスター）
        'lblShadaiBango		    車台番号（見積車両マスター）
        'lblSokoKyori		    走行距離（見積車両マスター）
        'lblColor		        塗色（見積車両マスター）
        'lblShakenbi		    車検日（見積車両マスター）
        'lblTaxInfo		        税処理区分情報（見積ヘッダー）
        '
        Me.lblCarName.Text = PubStr車名(1) & " " & PubStr車種(1)                            ' 車名
        Me.lblGrade.Text = PubStrグレード(1) & ""                      'グレード
        Me.lblKatashiki.Text = PubStr型式(1) & ""                       '型式
        Me.lblDoor.Text = PubIntドア(1) & ""                       'ドア

        '排気量表示
        Me.lblHaikiryo.Text = ""
        ' Two displacement slots are kept; a slot counts as empty when its number is 0 and its
        ' display text is blank. Display text, when present, is preferred to the number.
        If PubDblSoHaikiryo1(1) = 0 And Trim(PubStrSoHaikiryoView1(1) & Space(1)) = "" Then
            ' Both slots empty leaves the label blank.
            If PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
            ElseIf PubStrHaikiryoUnit2(1) = "ℓ" Or PubStrHaikiryoUnit2(1) = "L" Or PubStrHaikiryoUnit2(1) = "l" Or PubStrHaikiryoUnit2(1) = "㍑" Or PubStrHaikiryoUnit2(1) = "Ｌ" Or PubStrHaikiryoUnit2(1) = "ｌ" Or PubStrHaikiryoUnit2(1) = "リットル" Or PubStrHaikiryoUnit2(1) = "ﾘｯﾄﾙ" Then
                If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = PubStrSoHaikiryoView2(1) & "" & Space(1)
                Else
                    Me.lblHaikiryo.Text = PubDblSoHaikiryo2(1) & "" & Space(1)
                End If
            Else
                If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = PubStrSoHaikiryoView2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
                Else
                    Me.lblHaikiryo.Text = PubDblSoHaikiryo2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
                End If
            End If
        ElseIf PubDblSoHaikiryo2(1) = 0 And Trim(PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
            ' Only slot 1 is filled: the same unit rule applies, using slot 1's unit.
            If PubStrHaikiryoUnit1(1) = "ℓ" Or PubStrHaikiryoUnit1(1) = "L" Or PubStrHaikiryoUnit1(1) = "l" Or PubStrHaikiryoUnit1(1) = "㍑" Or PubStrHaikiryoUnit1(1) = "Ｌ" Or PubStrHaikiryoUnit1(1) = "ｌ" Or PubStrHaikiryoUnit1(1) = "リットル" Or PubStrHaikiryoUnit1(1) = "ﾘｯﾄﾙ" Then
                If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = PubStrSoHaikiryoView1(1) & "" & Space(1)
                Else
                    Me.lblHaikiryo.Text = PubDblSoHaikiryo1(1) & "" & Space(1)
                End If
            Else
                If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                    Me.lblHaikiryo.Text = PubStrSoHaikiryoView1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
                Else
                    Me.lblHaikiryo.Text = PubDblSoHaikiryo1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
                End If
            End If
        Else
            ' Both slots filled: slot 1 prints with its unit, then a colon, then slot 2, whose
            ' unit is added unless it is a litre spelling. For example 1500 "cc" and 1.5 "L" give
            ' "1500cc:1.5".
            If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & PubStrHaikiryoUnit1(1)
            Else
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & PubStrHaikiryoUnit1(1)
            End If
            Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & ":"
            If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & ""
            Else
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo2(1) & ""
            End If
            If PubStrHaikiryoUnit2(1) = "ℓ" Or PubStrHaikiryoUnit2(1) = "L" Or PubStrHaikiryoUnit2(1) = "l" Or PubStrHaikiryoUnit2(1) = "㍑" Or PubStrHaikiryoUnit2(1) = "Ｌ" Or PubStrHaikiryoUnit2(1) = "ｌ" Or PubStrHaikiryoUnit2(1) = "リットル" Or PubStrHaikiryoUnit2(1) = "ﾘｯﾄﾙ" Then
            Else
                Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrHaikiryoUnit2(1)
            End If
        End If

        '半角 全角で2014.10.01

        Select Case P_LenB(Me.lblHaikiryo.Text)

            Case Is <= 9
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 9, System.Drawing.FontStyle.Regular)
            Case 10
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 11 To 12
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 13 To 14
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Else
                Me.lblHaikiryo.Font = New System.Drawing.Font(Me.lblHaikiryo.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select

        Me.lblHensokuki.Text = PubStr変速器(1) & ""   '変速機
        ' Registration number is the plain concatenation of the office name, number, code letter
        ' and second number with no separators.
        Me.lblTorokuNo.Text = PubStr陸運局(1) & PubStr番号1(1) & PubStr記号(1) & PubStr番号2(1) & ""    '登録番号
        Me.lblShiyou.Text = PubStr仕様区分(1) & ""                         '仕様区分

        ' The inspection-record flag is translated only when numeric; other values print blank.
        If IsNumeric(Trim(PubStr点検記録簿有無(1) & Space(1))) = True Then
            Me.lblTenkenBo.Text = P_TransComboConst_TenkenboUmu(PubStr点検記録簿有無(1) & "")   '点検記録簿有無
        Else
            Me.lblTenkenBo.Text = ""
        End If

        If IsNumeric(Trim(PubStrShuHukuUmu(1) & Space(1))) = True Then
            ' The repair-history flag is translated with the same helper as the inspection-record
            ' flag.
            Me.lblShuHukuReki.Text = P_TransComboConst_TenkenboUmu(PubStrShuHukuUmu(1) & "")                '修復歴有無
        Else
            Me.lblShuHukuReki.Text = ""
        End If

        ' lblShuText is hidden only when the repair flag is numeric and equals 2; AndAlso keeps
        ' the numeric comparison from running on non-numeric text.
        If IsNumeric(Trim(PubStrShuHukuUmu(1) & Space(1))) AndAlso PubStrShuHukuUmu(1) = 2 Then
            Me.lblShuText.Visible = False
        Else
            Me.lblShuText.Visible = True
        End If

        '元号対応 2008.02.27
        Me.lblNenshiki.Text = ""
        ' Year is printed only when numeric; a numeric era code is translated to its name,
        ' otherwise the era text is printed as stored, followed by a space and the year.
        If IsNumeric(Trim(PubStrNenshiki_Keishiki(1))) = True Then                       '年式～%03 2004.10.15
            If IsNumeric(PubStr元号(1)) = True Then
                Me.lblNenshiki.Text = P_TransComboConst_Gengo(Fix(PubStr元号(1)), 2) & Space(1) & P_NumFormatVB(PubStrNenshiki_Keishiki(1) & "", "##")
            Else
                Me.lblNenshiki.Text = PubStr元号(1) & Space(1) & P_NumFormatVB(PubStrNenshiki_Keishiki(1) & "", "##")
            End If
        End If

        Me.lblShadaiBango.Text = PubStr車台番号(1) & ""                                 '車台番号
        ' Mileage is formatted with thousand separators.
        Me.lblSokoKyori.Text = P_NumFormatVB((PubStrSokoKyori(1) & ""), "#,###") & ""         '走行距離
        Me.lblColor.Text = PubStr塗色(1) & ""                                         '塗色

        If P_IsDate(Trim(PubStr車検有効期限(1) & Space(1))) = True Then
            strJishaInfo = P_DateFormat2(PubStr車検有効期限(1), 3)
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            ' Inspection expiry date uses narrower gaps, five then four spaces, to fit its boxes.
            Me.lblShakenbi.Text = strPrn(0) & Space(5) & strPrn(1) & Space(4) & strPrn(2)  'No.1854
        Else
            Me.lblShakenbi.Text = ""
        End If

        ' A tax-handling value of 0 selects the Soto caption, any other value the Naka caption;
        ' the same flag later picks the cash-price formula text.
        If PubInt税処理(1) = 0 Then
            Me.lblTaxInfo.Text = PubStrTaxStringSoto
        Else
            Me.lblTaxInfo.Text = PubStrTaxStringNaka
        End If

        '----------------------------
        '車両価格情報
        '----------------------------
        'lblSharyoHontaiKakaku		    車両本体価格（見積ヘッダー）
        'lblNebiki		                値引（見積ヘッダー）
        'lblHontaiNebiki		            値引（見積車両）
        'lblKazeitaishoRitsu		        課税対象率（見積車両）
        'lblKazeiTaishoGaku		        課税対象額（見積車両）
        'lblKazeiTaishoTax		        課税対象Tax（見積車両）
        'lblHontaiTotalTax		        本体合計Tax（見積ヘッダー）
        'lblFuzokuhinRitsu		        付属品率（見積車両）
        'lblFuzokuhin		            付属品（見積車両）
        'lblFuzokuhinTax	
        'lblTokubetsuShiyouRitsu	    特別使用効率（見積車両）
        'lblTokubetsu		            特別（見積車両）
        'lblTokubetsuTax		        特別Tax（見積車両）
        'lblHontaiYobi		            本体予備・外税（見積車両）
        'lblHontaiYobiMoney	            本体予備・外税金額（見積車両）
        'lblHontaiYobiMoneyTax	        本体予備・外税Tax、内税金額（見積車両）
        'lblHontaiTotal		            金額（見積ヘッダー）
        'lblGenkinInfo		            現金情報（見積ヘッダー）

        Me.lblSharyoHontaiKakaku.Text = P_NumFormatVB(((PubDecSharyoHontaiKin(1)) & ""), "#,###")           '車両本体価格

        ' The discount row is shown only for a numeric, non-zero amount; a zero hides both caption
        ' and amount, and non-numeric input leaves them as designed.
        If IsNumeric(Trim(PubDecYobi1Kin(1) & Space(1))) = True Then
            If PubDecYobi1Kin(1) = 0 Then
                Me.lblNebiki.Visible = False
                Me.lblHontaiNebiki.Visible = False
            Else
                Me.lblNebiki.Visible = True
                ' Positive discounts print with a ▲ mark and two spaces before the amount;
                ' negative amounts print with their own sign only.
                If PubDecYobi1Kin(1) > 0 Then
                    Me.lblHontaiNebiki.Text = "▲" & Space(2) & P_NumFormatVB((PubDecYobi1Kin(1) & ""), "#,###")
                Else
                    Me.lblHontaiNebiki.Text = P_NumFormatVB((PubDecYobi1Kin(1) & ""), "#,###")            '値引き
                End If
            End If
        End If

        Me.lblKazeitaishoRitsu.Text = PubDblSharyoHontaiTaxRitsu(1) & ""       '課税対象率
        Me.lblKazeiTaishoGaku.Text = P_NumFormatVB((PubDecSahryoHontaiKazeiTaishoKin(1) & ""), "#,###")    '課税対象額
        Me.lblKazeiTaishoTax.Text = P_NumFormatVB((PubDecSharyoHontaiTaxKin(1) & ""), "#,###")  '課税対象Tax
        ' Body tax total is the sum of four tax amounts: body, accessories, special items and the
        ' spare item; for example 80,000 + 5,000 + 2,000 + 0 prints 87,000.
        Me.lblHontaiTotalTax.Text = P_NumFormatVB(((PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1)) & ""), "#,###")    '本体合計Tax
        Me.lblFuzokuhinRitsu.Text = PubDblFuzokuhinTaxRitsu(1) & ""            '付属品率
        Me.lblFuzokuhin.Text = P_NumFormatVB((PubDecFuzokuhinKin(1) & ""), "#,###")            '付属品
        Me.lblFuzokuhinTax.Text = P_NumFormatVB((PubDecFuzokuhinTaxKin(1) & ""), "#,###")      '付属品Tax
        Me.lblTokubetsuShiyouRitsu.Text = PubDblTokubetsuTaxRitsu(1) & ""             '特別使用効率
        Me.lblTokubetsu.Text = P_NumFormatVB((PubDecTokubetsuKin(1) & ""), "#,###")            '特別
        Me.lblTokubetsuTax.Text = P_NumFormatVB((PubDecTokubetsuTaxKin(1) & ""), "#,###")      '特別Tax
        Me.lblHontaiYobi.Text = PubStr予備2(1) & ""                           '本体予備・外税
        Me.lblHontaiYobiMoney.Text = P_NumFormatVB((PubDecYobi2Money(1) & ""), "#,###")        '本体予備・外税金額
        Me.lblHontaiYobiMoneyTax.Text = P_NumFormatVB((PubDecYobi2TaxKin(1) & ""), "#,###")    '本体予備・外税Tax
        Me.lblHontaiTotal.Text = P_NumFormatVB(((PubDecGenkinHanbaiKakakuKin(1)) & ""), "#,###")            '金額（販売価格）

        ' Tax value 0 prints the three-part formula "A + B + C", any other value "A + B", matching
        ' the tax caption chosen above.
        If PubInt税処理(1) = 0 Then
            Me.lblGenkinInfo.Text = "A + B + C"
        Else
            Me.lblGenkinInfo.Text = "A + B"
        End If

        '----------------------------
        '諸費用情報(その他費用)
        '----------------------------
        'lblKensaTorokuHiyou	            検査登録費用（見積ヘッダー）
        'lblShakoShomei		            車庫証明費用（見積ヘッダー）
        'lblNoshahiyou		            納車費用（見積ヘッダー）
        'lblShitadoritetuduki	        下取車手続費用（見積ヘッダー）
        'lblShitadorisateiryou	        下取車査定費用（見積ヘッダー）

        Me.lblKensaTorokuHiyou.Text = P_NumFormatVB((PubDecKensaTorokuDaikoHiyo(1) & ""), "#,###")    'NO.0983
        Me.lblShakoShomei.Text = P_NumFormatVB((PubDecShakoShomeiDaikoHiyo(1) & ""), "#,###")
        Me.lblNoshahiyou.Text = P_NumFormatVB((PubDecNoshaHiyo(1) & ""), "#,###")
        Me.lblShitadoritetuduki.Text = P_NumFormatVB((PubDecShitadorishaDaikoHiyo(1) & ""), "#,###")
        Me.lblShitadorisateiryou.Text = P_NumFormatVB((PubDecShitadoriSateiryo(1) & ""), "#,###")

        '----------------------------
        '諸費用情報(消費税課税対象費用)
        '----------------------------
        'lblKazeiYobiM1            課税他１金額（見積ヘッダー）
        'lblKazeiYobiN1            課税他１項目名（見積ヘッダー）
        'lblKazeiYobiN2            課税他２項目名（見積ヘッダー）
        'lblKazeiYobiM2            課税他２金額（見積ヘッダー）
        'lblKazeiYobiN3            課税他３項目名（見積ヘッダー）
        'lblKazeiYobiM3            課税他３金額（見積ヘッダー）
        'lblKazeiYobiN4            課税他４項目名（見積ヘッダー）
        'lblKazeiYobiM4            課税他４金額（見積ヘッダー）
        'lblKazeiTax               課税対象Tax（見積ヘッダー）
        'lblShokeihiKazeiTax       消費税課税Tax、内税金額（見積ヘッダー）
        'lblShokeihiKazeiMoney     消費税課税総額（見積ヘッダー）

        Me.lblKazeiYobiM1.Text = P_NumFormatVB((PubDecShokeihiKazeiYobiKin1(1) & ""), "#,###")
        Me.lblKazeiYobiN1.Text = PubStrShokeihiKazeiYobiNm1(1) & ""
        Me.lblKazeiYobiN2.Text = PubStrShokeihiKazeiYobiNm2(1) & ""
        Me.lblKazeiYobiM2.Text = P_NumFormatVB((PubDecShokeihiKazeiYobiKin2(1) & ""), "#,###")
        Me.lblKazeiYobiN3.Text = PubStrShokeihiKazeiYobiNm3(1) & ""
        Me.lblKazeiYobiM3.Text = P_NumFormatVB((PubDecShokeihiKazeiYobiKin3(1) & ""), "#,###")
        Me.lblKazeiYobiN4.Text = PubStrShokeihiKazeiYobiNm4(1) & ""
        Me.lblKazeiYobiM4.Text = P_NumFormatVB((PubDecShokeihiKazeiYobiKin4(1) & ""), "#,###")
        ' This label shows the rate value as stored, without number formatting.
        Me.lblKazeiTax.Text = PubDblShohiyouKazeiTaxRitsu(1) & ""
        Me.lblShokeihiKazeiTax.Text = P_NumFormatVB((PubDecShohiyoKazeiTaxKin(1) & ""), "#,###")
        Me.lblShokeihiKazeiMoney.Text = P_NumFormatVB((PubDecShohiyoKazeiTotalKin(1) & ""), "#,###")

        '----------------------------
        '諸費用情報(非課税対象費用)
        '----------------------------
        'lblJidoshaZeiMonth             自動車税月・変動（見積ヘッダー）
        'lblJisoshaZei                  自動車税月・変動額、内税金額（見積ヘッダー）
        'lblJidoshaShutokuZei           自動車取得税、内税金額（見積ヘッダー）
        'lblJidoshaJuryoZei             自動車重量税、内税金額（見積ヘッダー）
        'lblShitadoriMinouZei           下取車未納自動車税、内税金額（見積ヘッダー）
        'lblJidoshaShozeiTotal          自動車諸税合計（見積ヘッダー）
        'lblJibaiseki                   自賠責保険料、預かり分（見積ヘッダー）
        'lblNini                        任意保険金、預かり分（見積ヘッダー）
        'lblJAF                         JAF、預かり分、預かり法定（見積ヘッダー）
        'lblAzukariKensaToroku          預かり法定・検査登録、内消費税額（見積ヘッダー）
        'lblAzukariShakoShomei          預かり法定・車庫証明、内消費税額（見積ヘッダー）
        'lblAzukariSitadori             預かり法定・下取諸費用、内消費税額（見積ヘッダー）
        'lblHikazeiYobiNm1              非課税他１項目名（見積ヘッダー）
        'lblHikazeiYobiM1               非課税他１金額（見積ヘッダー）
        'lblHikazeiYobiNm2              非課税他２項目名（見積ヘッダー）
        'lblHikazeiYobiM2               非課税他２金額（見積ヘッダー）
        'lblHikazeiYobiNm3              非課税他３項目名（見積ヘッダー）
        'lblHikazeiYobiM3               非課税他３金額（見積ヘッダー）
        'lblHikazeiYobiNm4              非課税他４項目名（見積ヘッダー）
        'lblHikazeiYobiM4               非課税他４金額（見積ヘッダー）
        'lblSonotaTotal                 その他総額（見積ヘッダー）
        'lblShokeihiTotal               諸費用計（見積ヘッダー）
        'lblShohizeiTotal               消費税計（見積ヘッダー）
        'lblGenkinHanbaiKakaku          現金販売価格（見積ヘッダー）

        Me.lblJidoshaZeiMonth.Text = ""
        ' The vehicle tax start month is printed only when numeric; otherwise the label stays
        ' blank.
        If IsNumeric(Trim(PubInt自動車税開始月(1) & "")) = True Then                 '自動車税月
            Me.lblJidoshaZeiMonth.Text = P_NumFormatVB((PubInt自動車税開始月(1) & ""), "##")
        End If

        Me.lblJisoshaZei.Text = P_NumFormatVB((PubDec自動車税額(1) & ""), "#,###")               '自動車税額
        Me.lblJidoshaShutokuZei.Text = P_NumFormatVB((PubDec自動車取得税(1) & ""), "#,###")     '自動車取得税
        Me.lblJidoshaJuryoZei.Text = P_NumFormatVB((PubDec自動車重量税(1) & ""), "#,###")       '自動車重量税
        Me.lblShitadoriMinouZei.Text = P_NumFormatVB((PubDec下取車未納自動車税(1) & ""), "#,###") '下取車未納自動車税
        ' Vehicle tax total is computed here as the sum of the four tax amounts printed above, not
        ' read from a stored total.
        Me.lblJidoshaShozeiTotal.Text = P_NumFormatVB(((PubDec自動車税額(1) + PubDec自動車取得税(1) + PubDec自動車重量税(1) + PubDec下取車未納自動車税(1)) & ""), "#,###") '自動車諸税合計

        Me.lblJibaiseki.Text = P_NumFormatVB((PubDec自賠責保険料(1) & ""), "#,###")            '自賠責保険料
        Me.lblNini.Text = P_NumFormatVB((PubDecW任意保険金合計(1) & ""), "#,###")               '任意保険金
        Me.lblJAF.Text = P_NumFormatVB((PubDecJAF(1) & ""), "#,###")                            'JAF
        Me.lblAzukariKensaToroku.Text = P_NumFormatVB((PubDec検査登録(1) & ""), "#,###")        '検査登録
        Me.lblAzukariShakoShomei.Text = P_NumFormatVB((PubDec車庫証明(1) & ""), "#,###")        '車庫証明
        Me.lblAzukariSitadori.Text = P_NumFormatVB((PubDec下取車預法定費用(1) & ""), "#,###")   '下取車預法定費用

        Me.lblHikazeiYobiNm1.Text = PubStr非課税他1名称(1) & ""
        Me.lblHikazeiYobiM1.Text = P_NumFormatVB((PubDec非課税他1(1) & ""), "#,###")            '非課税他1
        Me.lblHikazeiYobiNm2.Text = PubStr非課税他2名称(1) & ""
        Me.lblHikazeiYobiM2.Text = P_NumFormatVB((PubDec非課税他2(1) & ""), "#,###")            '非課税他2
        Me.lblHikazeiYobiNm3.Text = PubStr非課税他3名称(1) & ""
        Me.lblHikazeiYobiM3.Text = P_NumFormatVB((PubDec非課税他3(1) & ""), "#,###")            '非課税他3
        Me.lblHikazeiYobiNm4.Text = PubStr非課税他4名称(1) & ""
        Me.lblHikazeiYobiM4.Text = P_NumFormatVB((PubDec非課税他4(1) & ""), "#,###")            '非課税他4
        ' Other-cost total sums the ten deposit and non-taxable amounts shown above, so a new row
        ' added to this block must also be added to this sum.
        Me.lblSonotaTotal.Text = P_NumFormatVB(((PubDec自賠責保険料(1) + PubDecW任意保険金合計(1) + PubDecJAF(1) + PubDec検査登録(1) + PubDec車庫証明(1) + PubDec下取車預法定費用(1) + PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)) & ""), "#,###") 'その他総額

        Me.lblShokeihiTotal.Text = P_NumFormatVB((PubDecShohiyoAllTotalKin(1) & ""), "#,###")   '諸費用計

        Me.lblShohizeiTotal.Text = P_NumFormatVB((PubDecTaxAllTotalKin(1) & ""), "#,###")       '消費税計

        ' Cash sale price printed here is the grand total plus the total tax.
        Me.lblGenkinHanbaiKakaku.Text = P_NumFormatVB(((PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1)) & ""), "#,###")  '総額＋消費税計

        '----------------------------
        '現金
        '----------------------------
        'lblShidatoriKakaku	    下取車価格（見積ヘッダー）
        'lblShitadoriZansaiGaku	下取車残債額（見積ヘッダー）
        'lblShitadoriTotal	    下取車価格合計（見積ヘッダー）
        'lblShitadoriZei	    下取車B・内消費税額（見積ヘッダー）
        'lblGenkin	            現金（見積ヘッダー）
        'lblMoushikomikin	    申込金（見積ヘッダー）
        'lbbShitadorisha	    下取車下取車価格（見積ヘッダー）
        'lblAtamakin	        頭金合計（見積ヘッダー）
        'lblKappuGankin	        割賦元金（見積ヘッダー）
        'lblShiharaiGokeikin    支払金合計（見積ヘッダー）

        Me.lblShidatoriKakaku.Text = P_NumFormatVB((PubDecW下取車査定額(1) & ""), "#,###")           '下取車価格
        Me.lblShitadoriZansaiGaku.Text = P_NumFormatVB((PubDecW下取車残債額(1) & ""), "#,###")       '下取車残債額
        Me.lblShitadoriTotal.Text = P_NumFormatVB((PubDecW下取車価格(1) & ""), "#,###")              '下取車価格合計
        Me.lblShitadoriZei.Text = P_NumFormatVB((PubDecShitadorishaTaxKin(1) & ""), "#,###")         '下取車B・内消費税額

        ' The cash label is bold only when ObjstrTbl(6) is "1"; the else branch resets it to
        ' regular so a bold font from an earlier format pass does not persist.
        Me.lblGenkin.Text = P_NumFormatVB((PubDecW現金(1) & ""), "#,###")
        'NO.1825 2006.10.20
        If ObjstrTbl(6) = "1" Then                                      '送り状
            '送り状の現金を太字で印刷
            Me.lblGenkin.Font = New System.Drawing.Font(Me.lblGenkin.Font, System.Drawing.FontStyle.Bold)
        Else
            Me.lblGenkin.Font = New System.Drawing.Font(Me.lblGenkin.Font, System.Drawing.FontStyle.Regular)
        End If
        Me.lblMoushikomikin.Text = P_NumFormatVB((PubDecW申込金(1) & ""), "#,###")               '申込金
        ' Trade-in price is printed twice, here and as the trade-in total, both from PubDecW下取車価格.
        Me.lbbShitadorisha.Text = P_NumFormatVB((PubDecW下取車価格(1) & ""), "#,###")            '下取車・下取車価格
        Me.lblAtamakin.Text = P_NumFormatVB((PubDecW頭金合計(1) & ""), "#,###")                  '頭金合計
        Me.lblKappuGankin.Text = P_NumFormatVB((PubDecW割賦元金(1) & ""), "#,###")              '割賦元金
        Me.lblShiharaiGokeikin.Text = P_NumFormatVB((PubDecW支払金合計(1) & ""), "#,###")        '支払金合計

        '変更 2006.06.16
        strJishaInfo = PubStr下取車名(1)
        ' The trade-in name is followed by a space and the car type; when the name is blank only
        ' the type is printed, avoiding a leading space.
        If Trim(strJishaInfo & Space(1)) <> "" Then
            Me.lblShitadoriCarName.Text = strJishaInfo & Space(1) & PubStr下取車種(1) & ""
        Else
            Me.lblShitadoriCarName.Text = PubStr下取車種(1) & ""
        End If

        Me.lblShitadoriNenshiki.Text = ""
        ' Trade-in year follows the same era rules as the main car's year, but the era code is
        ' trimmed before translation rather than truncated with Fix.
        If IsNumeric(Trim(PubStr下取車年式(1) & Space(1))) = True Then                '下取車年式・元号コンボセット 2004.10.15
            If IsNumeric(Trim(PubStr下取車年式元号(1) & Space(1))) = True Then
                Me.lblShitadoriNenshiki.Text = P_TransComboConst_Gengo(Trim(PubStr下取車年式元号(1) & Space(1)), 2) & Space(1) & P_NumFormatVB(PubStr下取車年式(1) & "", "##")
            Else
                Me.lblShitadoriNenshiki.Text = Trim(PubStr下取車年式元号(1) & Space(1)) & Space(1) & P_NumFormatVB(PubStr下取車年式(1) & "", "##")
            End If
        End If

        '変更 2006.06.16
        Me.lblShitadoriTorokuNo.Text = PubStr下取車陸運局(1) & PubStr下取車番号1(1) & PubStr下取車記号(1) & PubStr下取車番号2(1) & ""          '下取車登録No.
        Me.lblShitadoriKatashiki.Text = PubStr下取車型式(1) & ""                                       '下取車・型式

        Me.lblShitadoriShadaiNo.Text = PubStr下取車車台番号(1) & ""                                     '下取車車台番号

        If P_IsDate(Trim(PubStr下取車車検満了日(1) & Space(1))) = True Then
            strJishaInfo = P_DateFormat2(PubStr下取車車検満了日(1), 3)
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            ' Trade-in inspection date uses four then five spaces between parts.
            Me.lblShitadoriShakennbi.Text = strPrn(0) & Space(4) & strPrn(1) & Space(5) & strPrn(2)
        Else
            Me.lblShitadoriShakennbi.Text = ""
        End If

        Me.lblShidadoriSoko.Text = P_NumFormatVB((PubInt下取車走行距離(1) & ""), "#,###") & ""    '下取車走行距離

        ' Trade-in amounts carry a " 円" suffix, unlike the amounts in the price blocks above.
        Me.lblShitadoriJibaiMikeika.Text = P_NumFormatVB((PubDecW下取車自賠責未経過額(1) & ""), "#,###") & " 円"    '下取車自賠責未経過額
        Me.lblShitadoriZeiMikeika.Text = P_NumFormatVB((PubDecW下取車自動車税未経過額(1) & ""), "#,###") & " 円"  '下取車自動車税未経過額
        Me.lblShitadoriRecycleKin.Text = P_NumFormatVB((PubDecShitadoriRecycleKin(1) & ""), "#,###") & " 円"    '下取車リサイクル科目金額
        Me.lblShitadoriSateigaku.Text = P_NumFormatVB((PubDecW下取車価格(1) & ""), "#,###") & " 円"                    '下取車査定額

        If P_IsDate(Trim(PubStr下取車査定日(1) & Space(1))) = True Then
            strJishaInfo = P_DateFormat2(PubStr下取車査定日(1), 3)
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            ' Appraisal date uses five spaces between each part.
            Me.lblShitadoriSateibi.Text = strPrn(0) & Space(5) & strPrn(1) & Space(5) & strPrn(2)
        Else
            Me.lblShitadoriSateibi.Text = ""
        End If

        Me.lblShitadoriShoyusha.Text = Trim(PubStrW下取車所有者名(1) & "")
        ' Owner name shrinks with length: up to 23 gives 8 pt, 24–26 gives 7 pt, then 6 pt and 5
        ' pt from 31. Select Case takes the first matching case, so 25 and 26 get 7 pt and the 6
        ' pt case is reached from 27 to 30.
        Select Case P_LenB(Me.lblShitadoriShoyusha.Text)
            Case Is <= 23
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 24 To 26
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 25 To 30
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Is >= 31 'NO.1076
                Me.lblShitadoriShoyusha.Font = New System.Drawing.Font(Me.lblShitadoriShoyusha.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select

        Me.lblShiyousha.Text = Trim(PubStrW下取車使用者名(1) & "")
        ' User name uses its own thresholds: up to 20 gives 8 pt, 21–23 gives 7 pt, 24–30 gives 6
        ' pt and 31 or more 5 pt.
        Select Case P_LenB(Me.lblShiyousha.Text)
            Case Is <= 20
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 8, System.Drawing.FontStyle.Regular)
            Case 21 To 23
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 7, System.Drawing.FontStyle.Regular)
            Case 24 To 30
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 6, System.Drawing.FontStyle.Regular)
            Case Is >= 31 'NO.1076
                Me.lblShiyousha.Font = New System.Drawing.Font(Me.lblShiyousha.Font.Name, 5, System.Drawing.FontStyle.Regular)
        End Select

        ' Payment counts use the "###" format with no thousand separator.
        Me.lblKappuTotalKaisu.Text = P_NumFormatVB((PubIntW支払回数(1) & ""), "###") & ""             '割賦・総回数

        Me.lblKappuShokai.Text = P_NumFormatVB((PubDecW第1回分割支払金(1) & ""), "#,###") & " 円"   '割賦・引当
        Me.lblKappuNikaime.Text = P_NumFormatVB((PubDecW第2回分割支払金(1) & ""), "#,###") & " 円"  '割賦・2〜回目
        Me.lblKappuKaisu.Text = P_NumFormatVB((PubIntW第2回分割支払回数(1) & ""), "###") & " 回"       '割賦・回数

        Me.lblKappuBonusJi.Text = P_NumFormatVB((PubDecW賞与月加算分割支払金(1) & ""), "#,###") & " 円"  '割賦・賞与月 加算分
        Me.lblKappuKaisuB.Text = P_NumFormatVB((PubIntW賞与月加算分割支払回数(1) & ""), "###") & " 回"       '割賦・回数

        '割賦期間
        If P_IsDate(Trim(PubStrW支払開始日付(1) & Space(1)) & "/01") = True Then
            strJishaInfo = P_DateFormat2((PubStrW支払開始日付(1) & "/01"), 2)
            strJishaInfo = strJishaInfo.Replace("/", vbTab)
            strPrn = strJishaInfo.Split(Chr(9))
            ' The start year and month are four spaces apart; with no valid start eight spaces
            ' keep the end date in its place.
            strKikan = strPrn(0) & Space(4) & strPrn(1)
        Else
            strKikan = Space(8)  ' 支払開始日付がなかったら空白
        End If

        ' The end date is appended after six spaces only when valid; an invalid end adds nothing.
        If P_IsDate(Trim(PubStrW支払満了日付(1) & Space(1)) & "/01") = True Then
            If Trim(PubStrW支払満了日付(1) & Space(1)) <> "" Then
                strJishaInfo = P_DateFormat2((PubStrW支払満了日付(1) & "/01"), 2)
                strJishaInfo = strJishaInfo.Replace("/", vbTab)
                strPrn = strJishaInfo.Split(Chr(9))
                strKikan = strKikan & Space(6) & strPrn(0) & Space(4) & strPrn(1)
            Else
                strKikan = strKikan & Space(8)
            End If
        End If
        Me.lblKappuKikan.Text = strKikan & ""                         '割賦・割賦期間

        Me.lblKappuPayDay.Text = ""
        If IsNumeric(Trim(PubStrW支払日(1) & Space(1))) = True Then
            ' Day 31 prints as 末 (month end); other numeric days print as one or two digits, and
            ' non-numeric input leaves the label blank.
            If PubStrW支払日(1) = 31 Then
                Me.lblKappuPayDay.Text = "末"
            Else
                Me.lblKappuPayDay.Text = P_NumFormatVB((PubStrW支払日(1) & ""), "##")
            End If
        End If

        ' Bank and branch names are joined with no separator.
        Me.lblKappuBank.Text = PubStrW金融機関名(1) & PubStrW金融機関支店名(1) & ""
        ' Two bonus months fill fixed slots: both give "m1      m2 ", only the first gives "m1
        ' ", only the second is pushed right after padding and a comma, and none prints three
        ' spaces.
        If PubIntWボーナス返済月1(1) <> 0 Then
            If PubIntボーナス返済月2(1) <> 0 Then
                Me.lblKappuBonusMonth.Text = P_NumFormatVB((PubIntWボーナス返済月1(1) & ""), "##") & "      " & P_NumFormatVB((PubIntボーナス返済月2(1) & ""), "##") & " "
            Else
                Me.lblKappuBonusMonth.Text = P_NumFormatVB((PubIntWボーナス返済月1(1) & ""), "##") & "      "
            End If
        ElseIf PubIntボーナス返済月2(1) <> 0 Then
            Me.lblKappuBonusMonth.Text = Space(5) & "  , " & P_NumFormatVB((PubIntボーナス返済月2(1) & ""), "##") & " "
        Else
            Me.lblKappuBonusMonth.Text = "   "
        End If
        Me.lblKappuGankinR.Text = P_NumFormatVB((PubDecW割賦元金(1) & ""), "#,###") & " 円"         '割賦・割賦残金
        Me.lblKappuTesuryo.Text = P_NumFormatVB((PubDecW割賦手数料(1) & ""), "#,###") & " 円"       '割賦・手数料

        Me.lblNiniSharyoMenseki.Text = ""
        ' The deductible line appears only for a numeric amount above zero and is shown in units
        ' of 万円.
        If IsNumeric(Trim(PubDec任意車両免責(1) & Space(1))) = True Then                                       '任意車両・免責 NO.0965
            If PubDec任意車両免責(1) > 0 Then
                Me.lblNiniSharyoMenseki.Text = "免責" & Space(6) & P_NumFormatVB((PubDec任意車両免責(1) & ""), "#,###") & " 万円"
            End If
        End If

        Me.lblNiniSharyoShurui.Text = P_NumFormatVB((PubInt任意車両種類(1) & ""), "#,###") & ""     '任意車両・種類（コンボセット時、空白に対応。2004.10.05.）

        '金額表示制御追加 2008.04.16
        If Trim(Me.lblNiniSharyoShurui.Text & Space(1)) <> "" Then
            Me.lblHokenKingakuView1.Visible = True
        Else
            Me.lblHokenKingakuView1.Visible = False
        End If


        ' A non-zero insured amount prints with " 円" and shows its premium caption; zero blanks
        ' the amount and hides the caption.
        If PubDec任意車両保険金(1) <> 0 Then  'NO.0979
            Me.lblNiniSharyoMoney.Text = P_NumFormatVB((PubDec任意車両保険金(1) & ""), "#,###") & " 円"        '任意車両・保険金B
            Me.lblHokenryoView1.Visible = True
        Else
            Me.lblNiniSharyoMoney.Text = ""
            Me.lblHokenryoView1.Visible = False
        End If

        ' The font is reset to regular 9 pt on both branches before the condition text is set.
        If P_LenB(Trim(PubStr任意保険年齢(1) & Space(1))) > 18 Then                                    '任意対人・対人区分 2004.10.01
            Me.lblNiniTaijinKbn.Font = New System.Drawing.Font(Me.lblNiniTaijinKbn.Font.Name, 9, System.Drawing.FontStyle.Regular)
        Else
            Me.lblNiniTaijinKbn.Font = New System.Drawing.Font(Me.lblNiniTaijinKbn.Font.Name, 9, System.Drawing.FontStyle.Regular)
        End If
        '変更 2004.10.01
        If Trim(PubStr任意保険年齢(1) & Space(1)) <> "" Then
            Me.lblNiniTaijinKbn.Text = "（限定条件等）" & PubStr任意保険年齢(1) & ""                          '対人・対人区分
        Else
            Me.lblNiniTaijinKbn.Text = ""
        End If


        ' An exact "無制限" entry prints as text right-aligned; otherwise the numeric type is
        ' formatted and centred.
        If Trim(PubStr任意対人区分(1) & Space(1)) = "無制限" Then
            Me.lblNiniTaijinShurui.Text = "無制限"          '任意対人・対人種類
            Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Else
            Me.lblNiniTaijinShurui.Text = P_NumFormatVB((PubInt任意対人種類(1) & ""), "#,###") & ""          '任意対人・対人種類
            Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        End If

        '金額表示制御追加 2008.04.16
        If Trim(Me.lblNiniTaijinShurui.Text & Space(1)) <> "" Then
            Me.lblHokenKingakuView2.Visible = True
        Else
            Me.lblHokenKingakuView2.Visible = False
        End If

        ' Bodily-injury premium prints without the " 円" suffix that the other insurance rows use.
        If PubDec任意対人保険金(1) <> 0 Then  'NO.0979
            Me.lblNiniTaijinMoney.Text = P_NumFormatVB((PubDec任意対人保険金(1) & ""), "#,###")
            '金額表示制御追加 2008.04.16
            Me.lblHokenryoView2.Visible = True
        Else
            Me.lblNiniTaijinMoney.Text = ""
            '金額表示制御追加 2008.04.16
            Me.lblHokenryoView2.Visible = False
        End If

        ' Property money and class labels are cleared first so a later branch can leave them
        ' blank.
        Me.lblNiniTaibutuMoney.Text = ""
        Me.lblNiniTaibutuKbn.Text = ""
        ' Property-damage type follows the same "無制限" rule as bodily injury.
        If Trim(PubStr任意対物区分(1) & Space(1)) = "無制限" Then    'NO.0071 2004.10.01
            Me.lblNiniTaibutuShurui.Text = "無制限"                                             '対物・対物種類
            Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Else
            Me.lblNiniTaibutuShurui.Text = P_NumFormatVB((PubInt任意対物種類(1) & ""), "#,###") & ""                                       '対物・対物種類
            Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        End If

        '金額表示制御追加 2008.04.16
        If Trim(Me.lblNiniTaibutuShurui.Text & Space(1)) <> "" Then
            Me.lblHokenKingakuView3.Visible = True
        Else
            Me.lblHokenKingakuView3.Visible = False
        End If

        ' A non-zero property premium prints with " 円" and shows its caption; zero hides both.
        If PubDec任意対物保険金(1) <> 0 Then  'NO.0979
            Me.lblNiniTaibutuMoney.Text = P_NumFormatVB((PubDec任意対物保険金(1) & ""), "#,###") & " 円"        '任意対物・対物保険金B
            Me.lblHokenryoView3.Visible = True

        Else
            Me.lblNiniTaibutuMoney.Text = ""
            Me.lblHokenryoView3.Visible = False
        End If

        Me.lblNiniTojoshaKbn.Text = ""
        ' A positive passenger type prints the fixed "1名／１事故" condition; zero, negative or
        ' non-numeric leave it blank.
        If IsNumeric(Trim(PubInt任意搭乗者種類(1) & Space(1))) = True Then                                   'NO.0071 2004.10.05
            If PubInt任意搭乗者種類(1) > 0 Then Me.lblNiniTojoshaKbn.Text = "1名／１事故"                            '任意搭乗・対人区分  '2004.06.05
        End If


        Me.lblNiniTojoshaShurui.Text = P_NumFormatVB((PubInt任意搭乗者種類(1) & ""), "#,###") & "" '任意搭乗者・対人種類
        ' Passenger type is always centred, as it has no "無制限" case.
        Me.lblNiniTojoshaShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        '金額表示制御追加 2008.04.16
        If Trim(Me.lblNiniTojoshaShurui.Text & Space(1)) <> "" Then
            Me.lblHokenKingakuView4.Visible = True
        Else
            Me.lblHokenKingakuView4.Visible = False
        End If

        ' Passenger premium follows the same non-zero rule and caption toggle as the other
        ' coverages.
        If PubDec任意搭乗者保険金(1) <> 0 Then  'NO.0979
            Me.lblNiniTojoshaMoney.Text = P_NumFormatVB((PubDec任意搭乗者保険金(1) & ""), "#,###") & " 円" '任意搭乗者・対人保険金B
            '金額表示制御追加 2008.04.16
            Me.lblHokenryoView4.Visible = True
        Else
            Me.lblNiniTojoshaMoney.Text = ""
            '金額表示制御追加 2008.04.16
            Me.lblHokenryoView4.Visible = False
        End If

        Me.lblNiniShurui.Text = PubStr任意保険種類(1) & ""              '任意保険・種類
        ' Insurance total shares its source with the deposit row printed earlier in the fee block.
        Me.lblNiniTotalMoney.Text = P_NumFormatVB((PubDecW任意保険金合計(1) & ""), "#,###") & " 円"  '任意保険・金額合計

        '-----------------------
        '項目04-08 備考欄
        '-----------------------
        Me.lblBiko1.Text = ""
        ' The cash reminder is printed only when ObjstrTbl(7) is "1" and the cash amount is
        ' non-zero; AndAlso stops the numeric check from running when the flag is off.
        If ObjstrTbl(7) = "1" AndAlso IsNumeric(PubDecW現金(1)) = True Then
            If PubDecW現金(1) <> 0 Then
                Me.lblBiko1.Text = "ご準備頂く現金は " & P_NumFormatVB(PubDecW現金(1) & "", "#,###") & " 円です。"
            End If
        End If
        If Trim(PubStrW担当者(1) & Space(1)) <> "" Then
            ' The staff line appears only when a staff name is stored.
            Me.lblBiko2.Text = "担当は " & PubStrW担当者(1) & " です。"
        Else
            Me.lblBiko2.Text = ""
        End If

        Me.lblSagaku.Text = ""
        If ObjstrTbl(2) = "1" Then
            ' The difference is total payment minus (total tax + grand total). A positive
            ' difference uses ObjstrTbl(4) as its lead text, a negative one ObjstrTbl(3) with the
            ' sign removed. For example 1,050,000 − (50,000 + 980,000) = 20,000 prints
            ' ObjstrTbl(4) followed by "20,000 円です。".
            If (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1))) <> 0 Then ' NO.1084 2005.02.14
                If (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1))) > 0 Then
                    ' The "#,###,##0" format keeps a digit for small values, unlike the "#,###"
                    ' format used for other amounts.
                    Me.lblSagaku.Text = ObjstrTbl(4) & Space(1) & P_NumFormatVB(CStr(PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1))), "#,###,##0") & " 円です。"
                Else
                    Me.lblSagaku.Text = ObjstrTbl(3) & Space(1) & P_NumFormatVB(CStr(-1 * (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)))), "#,###,##0") & " 円です。"
                End If
            End If
        End If

        '-----------------------
        ' ボトム部
        '-----------------------
        '主要装備
        If Trim(PubStr装備品(1) & Space(1)) <> "" Then
            ' Main equipment is printed with its "主要装備：" heading only when some text is stored.
            Me.lblBottomBiko1.Text = "主要装備：" & PubStr装備品(1) & ""
        Else
            Me.lblBottomBiko1.Text = ""
        End If

        ' The second bottom line is always cleared.
        Me.lblBottomBiko2.Text = ""

        '-----------------------
        ' 付属品
        '-----------------------
        Dim lblFuzokuNm() As DataDynamics.ActiveReports.Label   '項目名
        Dim lblFuzokuSu() As DataDynamics.ActiveReports.Label   '数量
        Dim lblFuzokuKin() As DataDynamics.ActiveReports.Label  '金額

        ' Indexes 0–8 map to the nine accessory rows and 9–17 to the nine special-accessory rows,
        ' so all three label arrays must keep the same order.
        ReDim lblFuzokuNm(17)
        lblFuzokuNm(0) = Me.lblFuzokuNm1
        lblFuzokuNm(1) = Me.lblFuzokuNm2
        lblFuzokuNm(2) = Me.lblFuzokuNm3
        lblFuzokuNm(3) = Me.lblFuzokuNm4
        lblFuzokuNm(4) = Me.lblFuzokuNm5
        lblFuzokuNm(5) = Me.lblFuzokuNm6
        lblFuzokuNm(6) = Me.lblFuzokuNm7
        lblFuzokuNm(7) = Me.lblFuzokuNm8
        lblFuzokuNm(8) = Me.lblFuzokuNm9
        lblFuzokuNm(9) = Me.lblTokubetsuNm1
        lblFuzokuNm(10) = Me.lblTokubetsuNm2
        lblFuzokuNm(11) = Me.lblTokubetsuNm3
        lblFuzokuNm(12) = Me.lblTokubetsuNm4
        lblFuzokuNm(13) = Me.lblTokubetsuNm5
        lblFuzokuNm(14) = Me.lblTokubetsuNm6
        lblFuzokuNm(15) = Me.lblTokubetsuNm7
        lblFuzokuNm(16) = Me.lblTokubetsuNm8
        lblFuzokuNm(17) = Me.lblTokubetsuNm9

        ' Quantity labels follow the same index order as the name labels.
        ReDim lblFuzokuSu(17)
        lblFuzokuSu(0) = Me.lblFuzokuSu1
        lblFuzokuSu(1) = Me.lblFuzokuSu2
        lblFuzokuSu(2) = Me.lblFuzokuSu3
        lblFuzokuSu(3) = Me.lblFuzokuSu4
        lblFuzokuSu(4) = Me.lblFuzokuSu5
        lblFuzokuSu(5) = Me.lblFuzokuSu6
        lblFuzokuSu(6) = Me.lblFuzokuSu7
        lblFuzokuSu(7) = Me.lblFuzokuSu8
        lblFuzokuSu(8) = Me.lblFuzokuSu9
        lblFuzokuSu(9) = Me.lblTokubetsuSu1
        lblFuzokuSu(10) = Me.lblTokubetsuSu2
        lblFuzokuSu(11) = Me.lblTokubetsuSu3
        lblFuzokuSu(12) = Me.lblTokubetsuSu4
        lblFuzokuSu(13) = Me.lblTokubetsuSu5
        lblFuzokuSu(14) = Me.lblTokubetsuSu6
        lblFuzokuSu(15) = Me.lblTokubetsuSu7
        lblFuzokuSu(16) = Me.lblTokubetsuSu8
        lblFuzokuSu(17) = Me.lblTokubetsuSu9

        ' Amount labels follow the same index order as the name labels.
        ReDim lblFuzokuKin(17)
        lblFuzokuKin(0) = Me.lblFuzokuKin1
        lblFuzokuKin(1) = Me.lblFuzokuKin2
        lblFuzokuKin(2) = Me.lblFuzokuKin3
        lblFuzokuKin(3) = Me.lblFuzokuKin4
        lblFuzokuKin(4) = Me.lblFuzokuKin5
        lblFuzokuKin(5) = Me.lblFuzokuKin6
        lblFuzokuKin(6) = Me.lblFuzokuKin7
        lblFuzokuKin(7) = Me.lblFuzokuKin8
        lblFuzokuKin(8) = Me.lblFuzokuKin9
        lblFuzokuKin(9) = Me.lblTokubetsuKin1
        lblFuzokuKin(10) = Me.lblTokubetsuKin2
        lblFuzokuKin(11) = Me.lblTokubetsuKin3
        lblFuzokuKin(12) = Me.lblTokubetsuKin4
        lblFuzokuKin(13) = Me.lblTokubetsuKin5
        lblFuzokuKin(14) = Me.lblTokubetsuKin6
        lblFuzokuKin(15) = Me.lblTokubetsuKin7
        lblFuzokuKin(16) = Me.lblTokubetsuKin8
        lblFuzokuKin(17) = Me.lblTokubetsuKin9

        '付属品・特別付属品明細
        For intIdx = 0 To UBound(lblFuzokuNm)  'NO.1057 2005.01.31 変更
            ' The loop runs to UBound of the name array, so the second dimension of the accessory
            ' arrays must cover indexes 0 to 17.
            lblFuzokuNm(intIdx).Text = PubStrFusokuhinNm(1, intIdx) & ""                       '項目名
            ' Quantities use the "#" format with no separators.
            lblFuzokuSu(intIdx).Text = P_NumFormatVB((PubStrFusokuhinSU(1, intIdx) & ""), "#") '数量
            lblFuzokuKin(intIdx).Text = P_NumFormatVB((PubStrFusokuhinMeisaiKin(1, intIdx) & ""), "#,###")   '付属品金額
        Next

        '付属品金額計
        Me.lblFuzokuKinTotal.Text = P_NumFormatVB((PubDecFuzokuhinKin(1) & ""), "#,###")    '付属品金額計
        '特別付属品金額計
        Me.lblTokubetsuKinTotal.Text = P_NumFormatVB((PubDecTokubetsuKin(1) & ""), "#,###") '特別付属品金額計


    End Sub

End Class
