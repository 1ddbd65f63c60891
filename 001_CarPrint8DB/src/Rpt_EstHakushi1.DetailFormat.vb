' Fills the labels of the estimate sheet's detail section each time the section is formatted,
' using the company settings and slot 1 of the shared Pub arrays that hold the current estimate.
' The method works top to bottom: the company header and fonts, the address lines, the demo notice
' and fixed vertical captions, then customer and vehicle data, the captions that depend on tax
' mode, and the price, tax and statutory-fee blocks. After that come the trade-in, instalment and
' optional-insurance details, the free-text notes at the bottom, and the accessory and
' special-spec rows. Money amounts go through the formatter on the default RptForm instance, while
' counts and dates go through P_NumFormatVB and P_DateFormat2. Some labels get text, a font or
' visibility only when a condition holds, so in the other cases the layout relies on the designer
' defaults.
Option Strict Off
Option Explicit On

Partial Public Class Rpt_EstHakushi1
	Inherits DataDynamics.ActiveReports.ActiveReport3
	
	''' <summary>
	''' Handles the Detail section's Format event, so it runs before the section is rendered. It
	''' uses nothing from sender or e and reads everything from shared state, so slot 1 of the Pub
	''' arrays must be loaded before the report runs.
	''' </summary>
	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
		
		' Scratch string that is reused in turn for the tab-separated company record, the staff
		' text, the address call's result, the trade-in car name and the instalment period.
		Dim StrWork As String
		
		Dim IntLp As Integer
		
		' Company record fields after the split; only indices 0, 1, 7, 8 and 16 are read.
		Dim strArrayWork() As String
		' Address lines filled by P_GetAddressFormat; only indices 0 and 1 are read.
		Dim strArrayAdrs() As String
		
		' Family, size and style for an address line are collected here first, and a single Font
		' is then built from them.
		Dim StrFontName As String
		Dim SngFontSize As Single
		Dim FontStyleWork As FontStyle
		
		StrWork = P_JishaJohoRead() ' 自社情報取得
		' Splitting on tab keeps empty fields, so each position stays fixed. The record needs at
		' least nine fields, and seventeen when the top-information flag is on, for the index
		' reads below to succeed.
		strArrayWork = StrWork.Split(CChar(vbTab))
		
		' When the flag is off the top-information label is emptied rather than hidden, so it
		' keeps its place in the layout.
		If PubBlnTopInfomation = True Then
			Me.lblUserNmTopInfo.Text = strArrayWork(16) '自社情報(Top)
		Else
			Me.lblUserNmTopInfo.Text = ""
		End If
		
		Me.lblUserName1.Text = strArrayWork(0) '自社名１
		Me.lblUserName2.Text = strArrayWork(1) '自社名２
		' TEL and FAX are joined with one space, so the space is still there when either field is
		' empty.
		Me.lblUserTelFax.Text = strArrayWork(7) & Space(1) & strArrayWork(8) '自社ＴＥＬ ＆ ＦＡＸ
		
		'自社担当セット
		StrWork = RTrim(P_GetTransTblMfCarEtc(10, 18, 0) & Space(1))
		' The appended space before RTrim and the Trim here turn a Nothing or blank result into an
		' empty string. Staff text is added only when it is real text and
		' P_GetTransTblMfCarEtcInvoiceNo(2) returns true.
		If (Not Trim(StrWork & "") = "") Then
			If P_GetTransTblMfCarEtcInvoiceNo(2) = True Then
				Me.lblUserTelFax.Text = Me.lblUserTelFax.Text & Space(1) & StrWork
				' The font is rebuilt at 8 point regular in the same family because the label now
				' carries more text; this also drops any bold or italic the label had.
				Me.lblUserTelFax.Font = New Font(Me.lblUserTelFax.Font.Name, 8, FontStyle.Regular)
			End If
		End If
		
		'自社名の強調
		If PubBlnFontBoldJisha1 = True Then
			' Each company-name font is built in two steps. First bold or regular is applied with
			' the configured family and size, then italic is OR-ed onto the new font's style. If
			' italic came first, the rebuild here would undo it.
			Me.lblUserName1.Font = New Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1), FontStyle.Bold)
		Else
			Me.lblUserName1.Font = New Font(PubStrFontNameJisha1, CDec(PubDblFontSizeJisha1), FontStyle.Regular)
		End If
		If PubBlnFontItalicJisha1 = True Then
			Me.lblUserName1.Font = New Font(Me.lblUserName1.Font, Me.lblUserName1.Font.Style Or FontStyle.Italic)
		End If
		
		'自社名２の強調
		If PubBlnFontBoldJisha2 = True Then
			' Same two-step build as the first name, using the second name's own settings.
			Me.lblUserName2.Font = New Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2), FontStyle.Bold)
		Else
			Me.lblUserName2.Font = New Font(PubStrFontNameJisha2, CDec(PubDblFontSizeJisha2), FontStyle.Regular)
		End If
		If PubBlnFontItalicJisha2 = True Then
			Me.lblUserName2.Font = New Font(Me.lblUserName2.Font, Me.lblUserName2.Font.Style Or FontStyle.Italic)
		End If
		
		'住所
		ReDim strArrayAdrs(0)
		' The array starts as one empty slot, so UBound is 0 even if the call leaves it unchanged.
		' A Nothing slot then reads as blank through the Trim, and the label stays empty.
		StrWork = P_GetAddressFormat(PubIntPutStyleAdrs, PubBlnAdrsPnSpace, strArrayAdrs)
		
		'先頭から順番にセットする
		Me.lblUserAdress1.Text = "" '1
		' Each address line is emptied first and filled only when the array reaches that index.
		' The label is only ever made visible here, never hidden, so a blank line keeps its
		' designer visibility.
		If UBound(strArrayAdrs) >= 0 Then
			Me.lblUserAdress1.Text = strArrayAdrs(0) '1
			If Trim(Me.lblUserAdress1.Text & "") <> "" Then
				Me.lblUserAdress1.Visible = True
				'自社住所の強調
				StrFontName = PubStrFontNameAdrs
				' The configured size is kept with its fraction, as for the company-name fonts.
				SngFontSize = CSng(PubDblFontSizeAdrs)
				' The bold and italic flags map to four styles: both flags give Bold Or Italic,
				' one flag gives that style alone, and neither gives Regular. The second line
				' repeats the same mapping.
				If PubBlnFontBoldAdrs = True Then
					If PubBlnFontItalicAdrs = True Then
						FontStyleWork = FontStyle.Bold Or FontStyle.Italic
					Else
						FontStyleWork = FontStyle.Bold
					End If
				ElseIf PubBlnFontItalicAdrs = True Then
					FontStyleWork = FontStyle.Italic
				Else
					FontStyleWork = FontStyle.Regular
				End If
				Me.lblUserAdress1.Font = New Font(StrFontName, SngFontSize, FontStyleWork)
			End If
		End If
		Me.lblUserAdress2.Text = "" '2
		' The second line is filled only when the array has at least two entries (UBound of 1 or
		' more).
		If UBound(strArrayAdrs) >= 1 Then
			Me.lblUserAdress2.Text = strArrayAdrs(1) '2
			If Trim(Me.lblUserAdress2.Text & "") <> "" Then
				Me.lblUserAdress2.Visible = True
				'自社住所の強調
				StrFontName = PubStrFontNameAdrs
				SngFontSize = CSng(PubDblFontSizeAdrs)
				If PubBlnFontBoldAdrs = True Then
					If PubBlnFontItalicAdrs = True Then
						FontStyleWork = FontStyle.Bold Or FontStyle.Italic
					Else
						FontStyleWork = FontStyle.Bold
					End If
				ElseIf PubBlnFontItalicAdrs = True Then
					FontStyleWork = FontStyle.Italic
				Else
					FontStyleWork = FontStyle.Regular
				End If
				Me.lblUserAdress2.Font = New Font(StrFontName, SngFontSize, FontStyleWork)
			End If
		End If
		
		'デモモード時の注意事項
		If PubBlnDemo = True Then
			' In demo mode the notice moves to the top-left of the section and stretches to the
			' section's full height; otherwise it is hidden.
			Me.labelHyoukabanInfo.Visible = True
			Me.labelHyoukabanInfo.Top = 0
			Me.labelHyoukabanInfo.Left = 2
			Me.labelHyoukabanInfo.Width = 4
			Me.labelHyoukabanInfo.Height = Me.Detail.Height
		Else
			Me.labelHyoukabanInfo.Visible = False
		End If
		
		' These captions put one character per line with vbCrLf, so they print vertically in
		' narrow labels.
		Me.lblMitsumorisharyo.Text = "見" & vbCrLf & "積" & vbCrLf & "車" & vbCrLf & "両"
		Me.lblAzukari1.Text = "預" & vbCrLf & "り" & vbCrLf & "法" & vbCrLf & "定" & vbCrLf & "費" & vbCrLf & "用"
		Me.lblJibaisekiMikeikagaku.Text = "自 賠 責" & vbCrLf & "未経過額"
		Me.lblJidoshaZeiMikeikagaku.Text = "自動車税" & vbCrLf & "未経過額"
		
		'見積書項目の名称置き換え
		Me.lblTitle.Text = ObjstrTbl(2) '"見積書"項目の表示
		' ObjstrTbl holds print settings as strings. Entries 2 and 3 give the title and the bottom
		' caption, and entries 4 to 9 are flags or texts used further down. A flag counts as on
		' only when it equals "1".
		Me.lblMitsumoriComents.Text = ObjstrTbl(3) '"見積書"下部項目の表示
		
		'印刷日
		If ObjstrTbl(7) = "1" Then '印刷日ありの場合年月日を記入
			' When the print-date flag is off, the label gets full-width spaces between the year,
			' month and day characters so a date can be written in by hand.
			Me.lblPrintDate.Text = P_DateFormat2(P_GetSystemDate(), 14)
		Else '印刷日なしの場合年月日を空白
			Me.lblPrintDate.Text = "年　　月　　日"
		End If
		
		' All customer, vehicle and price values come from slot 1 of the Pub arrays. Appending an
		' empty string turns a Nothing element into blank text.
		Me.lblName.Text = PubStrW氏名(1) & ""
		Me.lblPostNo.Text = "〒" & P_GetPostNoFormat(PubStrCutomerPostNo(1) & "") '(郵便番号)
		' The address prints on two lines: prefecture through lot number on the first, building
		' and room on the second.
		Me.lblAdress.Text = PubStrCutomerPrefName(1) & PubStrCutomerCityName(1) & PubStrCutomerChoikiName(1) & PubStrCutomerBanchi(1) & vbCrLf & PubStrCutomerBuillName(1) & PubStrCutomerRoomNo(1)
		
		Me.lblTel.Text = PubStrCutomerTelNo(1) & "" '(電話)
		Me.lblFax.Text = PubStrCutomerTel_FaxNo(1) & "" '(FAX)
		' A trailing space is added before Trim so that a Nothing value becomes an empty string
		' for the date check. An invalid or empty date leaves the label blank.
		If P_IsDate(Trim(PubStr見積日付(1) & Space(1))) = True Then
			Me.lblEstimateDay.Text = P_DateFormat2(PubStr見積日付(1), 12) '見積日付
		Else
			Me.lblEstimateDay.Text = ""
		End If
		' Only the exact value "0" hides the taxable marker. Blank, Nothing or any other value
		' prints 課税.
		If Trim(PubStr課税事業者区分(1) & Space(1)) = "0" Then
			Me.lblTaxKbn.Text = ""
		Else
			Me.lblTaxKbn.Text = "課税"
		End If
		Me.lblOrderNo.Text = PubStr_OrderNo(1) & ""
		
		' 新中区分 "1" selects the new-car banner and "2" the used-car banner. Any other value,
		' including blank, prints nothing.
		Select Case PubStr新中区分(1)
			Case "1"
				Me.lblShinChuuKbn.Text = "◎　新　車　◎"
			Case "2"
				Me.lblShinChuuKbn.Text = "☆　中古車　☆"
			Case Else
				Me.lblShinChuuKbn.Text = ""
		End Select
		
		Me.lblCarName.Text = PubStr車名(1) & " " & PubStr車種(1)
		Me.lblGrade.Text = PubStrグレード(1) & ""
		Me.lblKatashiki.Text = PubStr型式(1) & ""
		Me.lblDoor.Text = P_NumFormatVB(CStr(PubIntドア(1)) & "", "##")
		
		'排気量
		Me.lblHaikiryo.Text = ""
		' Each of the two displacement values counts as present when its number is non-zero or its
		' display text is non-blank, and the display text wins over the number. With one value
		' present the label prints value, space, unit. With both present it prints value and unit
		' without a space and joins the two with a colon. For example, 660 with unit cc and no
		' second value gives "660 cc", while 1500 and 2000, both in cc, give "1500cc:2000cc".
		If PubDblSoHaikiryo1(1) = 0 And Trim("" & PubStrSoHaikiryoView1(1) & Space(1)) = "" Then
			If PubDblSoHaikiryo2(1) = 0 And Trim("" & PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
			Else
				If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
					Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
				Else
					Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & Space(1) & PubStrHaikiryoUnit2(1)
				End If
			End If
		ElseIf PubDblSoHaikiryo2(1) = 0 And Trim("" & PubStrSoHaikiryoView2(1) & Space(1)) = "" Then
			If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
			Else
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & Space(1) & PubStrHaikiryoUnit1(1)
			End If
		Else
			If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView1(1) & "" & PubStrHaikiryoUnit1(1)
			Else
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo1(1) & "" & PubStrHaikiryoUnit1(1)
			End If
			
			Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & ":"
			
			If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubStrSoHaikiryoView2(1) & "" & PubStrHaikiryoUnit2(1)
			Else
				Me.lblHaikiryo.Text = Me.lblHaikiryo.Text & PubDblSoHaikiryo2(1) & "" & PubStrHaikiryoUnit2(1)
			End If
		End If
		
		'長さにより大きさを変える
		Select Case P_LenB(Me.lblHaikiryo.Text)
			' The font shrinks as the text grows. A P_LenB length of 10 or less gives 8 point, 11
			' gives 7, 12 or 13 gives 6, and anything longer gives 5; a length of 12, for example,
			' prints at 6 point.
			Case Is <= 10
				Me.lblHaikiryo.Font = New Font(Me.lblHaikiryo.Font.Name, 8, FontStyle.Regular)
			Case 11
				Me.lblHaikiryo.Font = New Font(Me.lblHaikiryo.Font.Name, 7, FontStyle.Regular)
			Case 12 To 13
				Me.lblHaikiryo.Font = New Font(Me.lblHaikiryo.Font.Name, 6, FontStyle.Regular)
			Case Else
				Me.lblHaikiryo.Font = New Font(Me.lblHaikiryo.Font.Name, 5, FontStyle.Regular)
		End Select
		
		
		Me.lblHensokuki.Text = PubStr変速器(1) & ""
		' The registration parts are joined with single spaces, so blank parts still leave their
		' spaces in the text.
		Me.lblTorokuNo.Text = PubStr陸運局(1) & Space(1) & PubStr番号1(1) & Space(1) & PubStr記号(1) & Space(1) & PubStr番号2(1) & ""
		Me.lblShiyou.Text = PubStr仕様区分(1) & ""
		
		'点検記録簿と整備記録簿
		If IsNumeric(Trim(PubStr点検記録簿有無(1) & Space(1))) = True Then
			' IsNumeric is checked on the trimmed text before CInt, so a blank or non-numeric
			' value leaves the label empty instead of throwing.
			Me.lblTenkenBo.Text = P_TransComboConst_TenkenboUmu(CInt(PubStr点検記録簿有無(1) & "")) '(点検記録簿)
		Else
			Me.lblTenkenBo.Text = ""
		End If
		
		If IsNumeric(Trim(PubStrShuHukuUmu(1) & Space(1))) = True Then
			Me.lblShuHukuReki.Text = P_TransComboConst_ShuHukuUmu(CInt(PubStrShuHukuUmu(1) & "")) '(整備記録簿)
		Else
			Me.lblShuHukuReki.Text = ""
		End If
		
		Me.lblNenshiki.Text = ""
		' The model year prints only when it is numeric. A numeric era code is turned into text by
		' P_TransComboConst_Gengo; any other era value prints as stored.
		If IsNumeric(Trim(PubStrNenshiki_Keishiki(1))) = True Then
			If IsNumeric(PubStr元号(1)) Then
				Me.lblNenshiki.Text = P_TransComboConst_Gengo(CInt(PubStr元号(1)), 2) & Space(1) & P_NumFormatVB(CStr(PubStrNenshiki_Keishiki(1) & ""), "##")
			Else
				Me.lblNenshiki.Text = PubStr元号(1) & Space(1) & P_NumFormatVB(CStr(PubStrNenshiki_Keishiki(1) & ""), "##")
			End If
		End If '年式
		Me.lblShadaiBango.Text = PubStr車台番号(1) & ""
		
		Me.lblSokoKyori.Text = P_NumFormatVB(CStr(PubStrSokoKyori(1) & ""), "#,###") & "  Km" '走行距離
		Me.lblColor.Text = PubStr塗色(1) & ""
		If P_IsDate(Trim(PubStr車検有効期限(1) & Space(1))) = True Then
			Me.lblShakenbi.Text = P_DateFormat2(PubStr車検有効期限(1), 12) ' 車検日
		Else
			' An invalid inspection date prints an empty year-month-day template instead of a
			' date.
			Me.lblShakenbi.Text = "　　年　　月　　日"
		End If
		
		'外税/内税でタイトルを変える
		If PubInt税処理(1) = 0 Then
			' Tax processing 0 selects the wording for tax added on top. Any other value selects
			' the tax-included 内 wording, and the same switch later picks the caption for the
			' total formula.
			Me.lblTaxInfo.Text = PubStrTaxStringSoto
			Me.lblTaxInfo1.Text = "消費税等"
			Me.lblTaxInfo2.Text = "消費税等"
			Me.lblTaxInfo3.Text = "消費税等"
			Me.lblTaxInfo4.Text = "消 費 税 等 合 計　(C)"
		Else
			Me.lblTaxInfo.Text = PubStrTaxStringNaka
			Me.lblTaxInfo1.Text = "内消費税等"
			Me.lblTaxInfo2.Text = "内消費税等"
			Me.lblTaxInfo3.Text = "内消費税等"
			Me.lblTaxInfo4.Text = "内 消 費 税 等 合 計　(C)"
		End If
		
		
		
		' Amounts are passed as strings to the formatter on My.Forms.RptForm, the form's default
		' instance, so this report needs that form to be available.
		Me.lblSharyoHontaiKakaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiKin(1).ToString)
		
		' A positive discount gets ▲ and two spaces in front; zero or a negative amount prints
		' without the mark. If the amount is not numeric, the label keeps whatever text it already
		' had.
		If IsNumeric(Trim(PubDecYobi1Kin(1) & Space(1))) = True Then
			If PubDecYobi1Kin(1) > 0 Then
				Me.lblHontaiNebiki.Text = "▲" & Space(2) & My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)
			Else
				Me.lblHontaiNebiki.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi1Kin(1).ToString)
			End If
		End If
		
		Me.lblKazeitaishoRitsu.Text = PubDblSharyoHontaiTaxRitsu(1) & ""
		Me.lblKazeiTaishoGaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSahryoHontaiKazeiTaishoKin(1).ToString)
		' The Decimal is passed here directly instead of as a string; Option Strict Off lets it
		' convert implicitly.
		Me.lblKazeiTaishoTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecSharyoHontaiTaxKin(1))
		
		' The header tax total adds the body, accessory, special-spec and second spare-item taxes;
		' for example 10,000 + 2,000 + 1,000 + 0 gives 13,000.
		Me.lblHontaiTotalTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSharyoHontaiTaxKin(1) + PubDecFuzokuhinTaxKin(1) + PubDecTokubetsuTaxKin(1) + PubDecYobi2TaxKin(1)).ToString)
		
		'付属品
		Me.lblFuzokuhinRitsu.Text = PubDblFuzokuhinTaxRitsu(1) & ""
		Me.lblFuzokuhin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinKin(1).ToString)
		Me.lblFuzokuhinTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecFuzokuhinTaxKin(1).ToString)
		'特別
		Me.lblTokubetsuShiyouRitsu.Text = PubDblTokubetsuTaxRitsu(1) & ""
		Me.lblTokubetsu.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuKin(1).ToString)
		Me.lblTokubetsuTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTokubetsuTaxKin(1).ToString)
		Me.lblHontaiYobi.Text = PubStr予備2(1) & ""
		Me.lblHontaiYobiMoney.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2Money(1).ToString)
		Me.lblHontaiYobiMoneyTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecYobi2TaxKin(1).ToString)
		Me.lblHontaiTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecGenkinHanbaiKakakuKin(1).ToString)
		
		
		If PubInt税処理(1) = 0 Then
			' The cash-price caption reads A + B + C when tax is added on top, and A + B when tax
			' is included.
			Me.lblGenkinInfo.Text = "A + B + C"
		Else
			Me.lblGenkinInfo.Text = "A + B"
		End If
		Me.lblKensaTorokuHiyou.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecKensaTorokuDaikoHiyo(1).ToString)
		
		Me.lblShakoShomei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShakoShomeiDaikoHiyo(1).ToString)
		
		Me.lblNoshahiyou.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecNoshaHiyo(1).ToString)
		
		Me.lblShitadoritetuduki.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaDaikoHiyo(1).ToString)
		
		Me.lblShitadorisateiryou.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriSateiryo(1).ToString)
		
		'課税項目
		Me.lblKazeiYobiM1.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin1(1).ToString)
		
		Me.lblKazeiYobiN1.Text = PubStrShokeihiKazeiYobiNm1(1) & ""
		
		Me.lblKazeiYobiN2.Text = PubStrShokeihiKazeiYobiNm2(1) & ""
		
		Me.lblKazeiYobiM2.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin2(1).ToString)
		
		Me.lblKazeiYobiN3.Text = PubStrShokeihiKazeiYobiNm3(1) & ""
		
		Me.lblKazeiYobiM3.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin3(1).ToString)
		
		Me.lblKazeiYobiN4.Text = PubStrShokeihiKazeiYobiNm4(1) & ""
		
		Me.lblKazeiYobiM4.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShokeihiKazeiYobiKin4(1).ToString)
		
		Me.lblKazeiTax.Text = PubDblShohiyouKazeiTaxRitsu(1) & ""
		Me.lblShokeihiKazeiTax.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTaxKin(1).ToString)
		Me.lblShokeihiKazeiMoney.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoKazeiTotalKin(1).ToString)
		
		'自動車税
		Me.lblJidoshaZeiMonth.Text = ""
		If IsNumeric(Trim(CStr(PubInt自動車税開始月(1)) & "")) = True Then
			Me.lblJidoshaZeiMonth.Text = P_NumFormatVB(CStr(PubInt自動車税開始月(1)) & "", "##")
		End If
		
		Me.lblJisoshaZei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車税額(1).ToString)
		
		Me.lblJidoshaShutokuZei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車取得税(1).ToString) '自動車取得税金額
		Me.lblShutokuzeiName.Text = P_SetSpaceString(P_GetTransTblShutokuzeiName(False), 0) '見積書用にカスタマイズされた取得税名称
		Me.lblJidoshaJuryoZei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自動車重量税(1).ToString)
		Me.lblShitadoriMinouZei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車未納自動車税(1).ToString)
		
		' The tax subtotal adds the four vehicle taxes, including the unpaid tax carried over from
		' the trade-in.
		Me.lblJidoshaShozeiTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自動車税額(1) + PubDec自動車取得税(1) + PubDec自動車重量税(1) + PubDec下取車未納自動車税(1)).ToString)
		
		Me.lblJibaiseki.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec自賠責保険料(1).ToString)
		'任意保険項目
		Me.lblNini.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW任意保険金合計(1).ToString)
		'任意保険金額が０の場合は自賠責保険料のみ表示
		If IsNumeric(PubDecW任意保険金合計(1)) = True AndAlso PubDecW任意保険金合計(1) = 0 Then
			
			' With no optional insurance, the block is rearranged to show only the compulsory
			' premium. The caption widens, the amount label moves left and widens, the optional
			' columns and their lines are hidden, and the remaining lines are shortened. All
			' positions are in the report's layout units.
			Me.lblHokenryo1.Width = 1.15
			Me.lblHokenryo1.Text = "自 賠 責 保 険 料"
			Me.lblHokenryo2.Visible = False
			Me.lblJibaiseki.Left = 1.5
			Me.lblJibaiseki.Width = 1.05
			Me.lblHokenryo3.Visible = False
			Me.lblNini.Visible = False
			Me.LineHokenryo1.X1 = 1.5
			Me.LineHokenryo1.X2 = 1.5
			Me.LineHokenryo2Y.X2 = 2.6
			Me.LineHokenryo3Y.X2 = 2.6
			Me.LineHokenryo2T.Visible = False
			Me.LblHokenryoHO.Visible = False
		End If
		
		
		'預り法定費用
		Me.lblJAF.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecJAF(1).ToString) 'JAF
		
		Me.lblAzukariKensaToroku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec検査登録(1).ToString) '検査登録
		
		Me.lblAzukariShakoShomei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec車庫証明(1).ToString) '車庫証明
		
		Me.lblAzukariSitadori.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec下取車預法定費用(1).ToString) '下取車預法定費用
		
		'非課税項目
		Me.lblHikazeiYobiNm1.Text = PubStr非課税他1名称(1) & ""
		Me.lblHikazeiYobiM1.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他1(1).ToString)
		Me.lblHikazeiYobiNm2.Text = PubStr非課税他2名称(1) & ""
		Me.lblHikazeiYobiM2.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他2(1).ToString)
		Me.lblHikazeiYobiNm3.Text = PubStr非課税他3名称(1) & ""
		Me.lblHikazeiYobiM3.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他3(1).ToString)
		Me.lblHikazeiYobiNm4.Text = PubStr非課税他4名称(1) & ""
		Me.lblHikazeiYobiM4.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDec非課税他4(1).ToString)
		
		'総額
		Me.lblSonotaTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDec自賠責保険料(1) + PubDecW任意保険金合計(1) + PubDecJAF(1) + PubDec検査登録(1) + PubDec車庫証明(1) + PubDec下取車預法定費用(1) + PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)).ToString)
		
		'消費税額
		Me.lblShokeihiTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShohiyoAllTotalKin(1).ToString)
		Me.lblShohizeiTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecTaxAllTotalKin(1).ToString)
		'現金販売価格
		Me.lblGenkinHanbaiKakaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecSogokeiKin(1) + PubDecTaxAllTotalKin(1)).ToString)
		'下取車関連
		If IsNumeric(Trim(CStr(PubDecShitadoriRecycleKin(1)) & "")) Then
			' When the recycling amount is numeric it is taken out of the appraisal. An appraisal
			' of 500,000 with recycling of 10,000 shows 490,000, and the 10,000 prints on its own
			' line.
			Me.lblShidatoriKakaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat((PubDecW下取車査定額(1) - PubDecShitadoriRecycleKin(1)).ToString)
			Me.lblShitadoriRecycleKin2.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadoriRecycleKin(1).ToString)
		Else
			Me.lblShidatoriKakaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車査定額(1).ToString)
			Me.lblShitadoriRecycleKin2.Text = ""
		End If
		Me.lblShitadoriZansaiGaku.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車残債額(1).ToString)
		Me.lblShitadoriTotal.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)
		Me.lblShitadoriZei.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecShitadorishaTaxKin(1).ToString)
		'支払額
		Me.lblGenkin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW現金(1).ToString)
		'見積書下部の現金を強調するか否かを判断
		If ObjstrTbl(8) = "1" Then
			' ObjstrTbl(8) equal to "1" makes the cash amount bold. The font is rebuilt from the
			' current one in both branches, so the style is set explicitly on every pass.
			Me.lblGenkin.Font = New Font(Me.lblGenkin.Font, FontStyle.Bold)
		Else
			Me.lblGenkin.Font = New Font(Me.lblGenkin.Font, FontStyle.Regular)
		End If
		Me.lblMoushikomikin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW申込金(1).ToString)
		Me.lbbShitadorisha.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW下取車価格(1).ToString)
		Me.lblAtamakin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW頭金合計(1).ToString)
		Me.lblKappuGankin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW割賦元金(1).ToString)
		Me.lblShiharaiGokeikin.Text = My.Forms.RptForm.PubObjFunc_ZeroOutPutModeFormat(PubDecW支払金合計(1).ToString)
		
		'下取車関連
		StrWork = PubStr下取車名(1)
		' Car name and type are joined by a space only when the name is present, so a missing name
		' leaves no leading space.
		If Trim(StrWork & Space(1)) <> "" Then
			Me.lblShitadoriCarName.Text = StrWork & Space(1) & PubStr下取車種(1) & ""
		Else
			Me.lblShitadoriCarName.Text = PubStr下取車種(1) & ""
		End If
		
		Me.lblShitadoriNenshiki.Text = ""
		' Same era handling as for the estimate vehicle, except the trimmed era text is passed
		' without CInt and Option Strict Off converts it.
		If IsNumeric(Trim(PubStr下取車年式(1) & Space(1))) = True Then
			If IsNumeric(Trim(PubStr下取車年式元号(1) & Space(1))) = True Then
				Me.lblShitadoriNenshiki.Text = P_TransComboConst_Gengo(Trim(PubStr下取車年式元号(1) & Space(1)), 2) & Space(1) & P_NumFormatVB(CStr(PubStr下取車年式(1) & ""), "##")
			Else
				Me.lblShitadoriNenshiki.Text = Trim(PubStr下取車年式元号(1) & Space(1)) & Space(1) & P_NumFormatVB(CStr(PubStr下取車年式(1) & ""), "##")
			End If
		End If '年式
		Me.lblShitadoriTorokuNo.Text = PubStr下取車陸運局(1) & Space(1) & PubStr下取車番号1(1) & Space(1) & PubStr下取車記号(1) & Space(1) & PubStr下取車番号2(1) & ""
		Me.lblShitadoriKatashiki.Text = PubStr下取車型式(1) & ""
		Me.lblShitadoriShadaiNo.Text = PubStr下取車車台番号(1) & ""
		If P_IsDate(Trim(PubStr下取車車検満了日(1) & Space(1))) = True Then
			Me.lblShitadoriShakennbi.Text = P_DateFormat2(PubStr下取車車検満了日(1), 12) ' 車検日
		Else
			Me.lblShitadoriShakennbi.Text = ""
		End If
		
		' The mileage and yen suffixes are added whatever the value is.
		Me.lblShidadoriSoko.Text = P_NumFormatVB(CStr(PubInt下取車走行距離(1) & ""), "#,###") & " Km"
		Me.lblShitadoriJibaiMikeika.Text = P_NumFormatVB(CStr(PubDecW下取車自賠責未経過額(1) & ""), "#,###") & " 円"
		Me.lblShitadoriZeiMikeika.Text = P_NumFormatVB(CStr(PubDecW下取車自動車税未経過額(1) & ""), "#,###") & " 円"
		Me.lblShitadoriRecycleKin.Text = P_NumFormatVB(CStr(PubDecShitadoriRecycleKin(1) & ""), "#,###") & " 円"
		Me.lblShitadoriSateigaku.Text = P_NumFormatVB(CStr(PubDecW下取車価格(1) & ""), "#,###") & " 円"
		If P_IsDate(Trim(PubStr下取車査定日(1) & Space(1))) = True Then
			Me.lblShitadoriSateibi.Text = P_DateFormat2(PubStr下取車査定日(1), 12) '査定日
		Else
			Me.lblShitadoriSateibi.Text = ""
		End If
		'長さにより大きさを変える
		Me.lblShitadoriShoyusha.Text = Trim(CStr(PubStrW下取車所有者名(1) & "")) '所有者名
		' Owner name sizing: a P_LenB length up to 25 prints at 8 point, 26 to 29 at 7, 30 to 33
		' at 6, and 34 or more at 5. A length of 31, for example, gives 6 point.
		Select Case P_LenB(Me.lblShitadoriShoyusha.Text)
			Case Is <= 25
				Me.lblShitadoriShoyusha.Font = New Font(Me.lblShitadoriShoyusha.Font.Name, 8, FontStyle.Regular)
			Case 26 To 29
				Me.lblShitadoriShoyusha.Font = New Font(Me.lblShitadoriShoyusha.Font.Name, 7, FontStyle.Regular)
			Case 30 To 33
				Me.lblShitadoriShoyusha.Font = New Font(Me.lblShitadoriShoyusha.Font.Name, 6, FontStyle.Regular)
			Case Is >= 34
				Me.lblShitadoriShoyusha.Font = New Font(Me.lblShitadoriShoyusha.Font.Name, 5, FontStyle.Regular)
		End Select
		
		Me.lblShiyousha.Text = Trim(CStr(PubStrW下取車使用者名(1) & "")) '使用者名
		' The user-name thresholds sit one lower than the owner's, at 24, 28 and 32.
		Select Case P_LenB(Me.lblShiyousha.Text)
			Case Is <= 24
				Me.lblShiyousha.Font = New Font(Me.lblShiyousha.Font.Name, 8, FontStyle.Regular)
			Case 25 To 28
				Me.lblShiyousha.Font = New Font(Me.lblShiyousha.Font.Name, 7, FontStyle.Regular)
			Case 29 To 32
				Me.lblShiyousha.Font = New Font(Me.lblShiyousha.Font.Name, 6, FontStyle.Regular)
			Case Is >= 33
				Me.lblShiyousha.Font = New Font(Me.lblShiyousha.Font.Name, 5, FontStyle.Regular)
		End Select
		
		'割賦
		Me.lblKappuTotalKaisu.Text = P_NumFormatVB(CStr(PubIntW支払回数(1) & ""), "###") & ""
		Me.lblKappuShokai.Text = P_NumFormatVB(CStr(PubDecW第1回分割支払金(1) & ""), "#,###") & " 円"
		Me.lblKappuNikaime.Text = P_NumFormatVB(CStr(PubDecW第2回分割支払金(1) & ""), "#,###") & " 円"
		Me.lblKappuKaisu.Text = P_NumFormatVB(CStr(PubIntW第2回分割支払回数(1) & ""), "###") & " 回"
		
		Me.lblKappuBonusJi.Text = P_NumFormatVB(CStr(PubDecW賞与月加算分割支払金(1) & ""), "#,###") & " 円"
		
		Me.lblKappuKaisuB.Text = P_NumFormatVB(CStr(PubIntW賞与月加算分割支払回数(1) & ""), "###") & " 回"
		
		'割賦期間
		If P_IsDate(Trim(PubStrW支払開始日付(1) & Space(1)) & "/01") = True Then
			' Year-month values get "/01" appended so they pass the check as full dates, and
			' format 212 prints year and month. If the start is invalid, six spaces hold its
			' place.
			StrWork = P_DateFormat2(PubStrW支払開始日付(1) & "/01", 212) & "～" '年月を記入(yyyy年mm月)
		Else
			StrWork = Space(6)
		End If
		' The end date is appended only when it is valid. After a valid start it follows the ～
		' already present; after the six-space placeholder it adds its own ～ first. With neither
		' valid the label is six spaces, and with only a start it ends in ～.
		If P_IsDate(Trim(PubStrW支払満了日付(1) & Space(1)) & "/01") = True Then
			If Trim(StrWork) <> "" Then
				StrWork = StrWork & P_DateFormat2(PubStrW支払満了日付(1) & "/01", 212)
			Else '一方が無い場合もきちんと"～"を印字するため
				StrWork = StrWork & "～" & P_DateFormat2(PubStrW支払満了日付(1) & "/01", 212)
			End If
		End If
		Me.lblKappuKikan.Text = StrWork & ""
		
		
		Me.lblKappuPayDay.Text = ""
		If IsNumeric(Trim(CStr(PubStrW支払日(1)) & Space(1))) = True Then
			' A pay day of 31 prints 末. The comparison with 31 relies on Option Strict Off
			' converting the stored value.
			If PubStrW支払日(1) = 31 Then
				Me.lblKappuPayDay.Text = "末" '支払日が31日の場合は"末"で印字
			Else
				Me.lblKappuPayDay.Text = P_NumFormatVB(CStr(PubStrW支払日(1) & ""), "##")
			End If
		End If
		
		Me.lblKappuBank.Text = PubStrW金融機関名(1) & PubStrW金融機関支店名(1) & ""
		
		
		' Bonus months follow a fixed "month , month" pattern. Both set prints both months. Only
		' the first leaves the slot after the comma empty. Only the second puts five spaces before
		' the comma so the month keeps its position. Neither prints just the comma.
		If PubIntWボーナス返済月1(1) <> 0 Then
			If PubIntボーナス返済月2(1) <> 0 Then
				Me.lblKappuBonusMonth.Text = P_NumFormatVB(CStr(PubIntWボーナス返済月1(1) & ""), "##") & " 月 , " & P_NumFormatVB(CStr(PubIntボーナス返済月2(1) & ""), "##") & " 月"
			Else
				Me.lblKappuBonusMonth.Text = P_NumFormatVB(CStr(PubIntWボーナス返済月1(1) & ""), "##") & " 月 , "
			End If
		Else
			If PubIntボーナス返済月2(1) <> 0 Then
				Me.lblKappuBonusMonth.Text = Space(5) & "  , " & P_NumFormatVB(CStr(PubIntボーナス返済月2(1) & ""), "##") & " 月"
			Else
				Me.lblKappuBonusMonth.Text = "  , "
			End If
		End If
		Me.lblKappuGankinR.Text = P_NumFormatVB(CStr(PubDecW割賦元金(1) & ""), "#,###") & " 円"
		Me.lblKappuTesuryo.Text = P_NumFormatVB(CStr(PubDecW割賦手数料(1) & ""), "#,###") & " 円"
		
		'任意保険項目
		Me.lblNiniSharyoMenseki.Text = ""
		' The deductible line appears only for a numeric amount above zero, with six spaces after
		' the 免責 caption.
		If IsNumeric(Trim(CStr(PubDec任意車両免責(1)) & Space(1))) = True AndAlso PubDec任意車両免責(1) > 0 Then
			Me.lblNiniSharyoMenseki.Text = "免責" & Space(6) & P_NumFormatVB(CStr(PubDec任意車両免責(1) & ""), "#,###") & " 万円"
		End If
		Me.lblNiniSharyoShurui.Text = P_NumFormatVB(CStr(PubInt任意車両種類(1) & ""), "#,###") & " 万円"
		
		'車両
		If Trim(Me.lblNiniSharyoShurui.Text & "") <> "" Then
			' Each coverage row shows its amount caption when the coverage text is non-blank. It
			' shows its premium caption only when the premium is non-zero, so a zero premium
			' prints neither the amount nor its caption.
			Me.lblHokenKingakuView1.Visible = True
		Else
			Me.lblHokenKingakuView1.Visible = False
		End If
		If PubDec任意車両保険金(1) <> 0 Then
			Me.lblNiniSharyoMoney.Text = P_NumFormatVB(CStr(PubDec任意車両保険金(1) & ""), "#,###") & " 円"
			Me.lblHokenryoView1.Visible = True
		Else
			Me.lblNiniSharyoMoney.Text = ""
			Me.lblHokenryoView1.Visible = False
		End If
		
		
		'年齢条件等
		If Trim(PubStr任意保険年齢(1) & Space(1)) <> "" Then
			If P_LenB(Trim(PubStr任意保険年齢(1) & Space(1))) > 18 Then
				Me.lblNiniTaijinKbn.Font = New Font(Me.lblNiniTaijinKbn.Font.Name, 8, FontStyle.Regular)
			Else
				Me.lblNiniTaijinKbn.Font = New Font(Me.lblNiniTaijinKbn.Font.Name, 8, FontStyle.Regular)
			End If
			Me.lblNiniTaijinKbn.Text = "（限定条件等）" & PubStr任意保険年齢(1) & ""
		Else
			Me.lblNiniTaijinKbn.Text = ""
		End If
		
		'対人
		If Trim(PubStr任意対人区分(1) & Space(1)) = "無制限" Then
			' Unlimited coverage prints the word 無制限 right-aligned; a numeric coverage prints in
			' 万円, centred.
			Me.lblNiniTaijinShurui.Text = "無制限"
			Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
		Else
			Me.lblNiniTaijinShurui.Text = P_NumFormatVB(CStr(PubInt任意対人種類(1) & ""), "#,###") & " 万円"
			Me.lblNiniTaijinShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
		End If
		
		If Trim(Me.lblNiniTaijinShurui.Text & "") <> "" Then
			Me.lblHokenKingakuView2.Visible = True
		Else
			Me.lblHokenKingakuView2.Visible = False
		End If
		If PubDec任意対人保険金(1) <> 0 Then
			Me.lblNiniTaijinMoney.Text = P_NumFormatVB(CStr(PubDec任意対人保険金(1) & ""), "#,###") & " 円"
			Me.lblHokenryoView2.Visible = True
		Else
			Me.lblNiniTaijinMoney.Text = ""
			Me.lblHokenryoView2.Visible = False
		End If
		
		'対物
		Me.lblNiniTaibutuMoney.Text = ""
		' The property-damage condition label is emptied and gets no text in this method.
		Me.lblNiniTaibutuKbn.Text = ""
		If Trim(PubStr任意対物区分(1) & Space(1)) = "無制限" Then
			Me.lblNiniTaibutuShurui.Text = "無制限"
			Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
		Else
			Me.lblNiniTaibutuShurui.Text = P_NumFormatVB(CStr(PubInt任意対物種類(1) & ""), "#,###") & " 万円"
			Me.lblNiniTaibutuShurui.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
		End If
		
		If Trim(Me.lblNiniTaibutuShurui.Text & "") <> "" Then
			Me.lblHokenKingakuView3.Visible = True
		Else
			Me.lblHokenKingakuView3.Visible = False
		End If
		If PubDec任意対物保険金(1) <> 0 Then
			Me.lblNiniTaibutuMoney.Text = P_NumFormatVB(CStr(PubDec任意対物保険金(1) & ""), "#,###") & " 円"
			Me.lblHokenryoView3.Visible = True
		Else
			Me.lblNiniTaibutuMoney.Text = ""
			Me.lblHokenryoView3.Visible = False
		End If
		
		'搭乗者
		Me.lblNiniTojoshaKbn.Text = ""
		' A passenger coverage above zero adds the per-person, per-accident note; zero or less
		' leaves the note blank.
		If IsNumeric(Trim(CStr(PubInt任意搭乗者種類(1)) & Space(1))) = True Then
			If PubInt任意搭乗者種類(1) > 0 Then
				Me.lblNiniTojoshaKbn.Text = "1名／１事故"
			End If
		End If
		
		
		Me.lblNiniTojoshaShurui.Text = P_NumFormatVB(CStr(PubInt任意搭乗者種類(1) & ""), "#,###") & " 万円"
		If Trim(Me.lblNiniTojoshaShurui.Text & "") <> "" Then
			Me.lblHokenKingakuView4.Visible = True
		Else
			Me.lblHokenKingakuView4.Visible = False
		End If
		If PubDec任意搭乗者保険金(1) <> 0 Then
			Me.lblNiniTojoshaMoney.Text = P_NumFormatVB(CStr(PubDec任意搭乗者保険金(1) & ""), "#,###") & " 円"
			Me.lblHokenryoView4.Visible = True
		Else
			Me.lblNiniTojoshaMoney.Text = ""
			Me.lblHokenryoView4.Visible = False
		End If
		
		Me.lblNiniShurui.Text = PubStr任意保険種類(1) & ""
		Me.lblNiniTotalMoney.Text = P_NumFormatVB(CStr(PubDecW任意保険金合計(1) & ""), "#,###") & " 円"
		
		'下部のフリースペース部分
		Me.lblBiko1.Text = ""
		' The cash sentence appears only when ObjstrTbl(9) is "1" and the cash amount is non-zero.
		If ObjstrTbl(9) = "1" Then '現金記述　有無
			If IsNumeric(PubDecW現金(1)) = True AndAlso PubDecW現金(1) <> 0 Then
				Me.lblBiko1.Text = "ご準備頂く現金は " & P_NumFormatVB(CStr(PubDecW現金(1) & ""), "#,###") & " 円です。"
			End If
		End If
		
		If Trim(PubStrW担当者(1) & Space(1)) <> "" Then
			Me.lblBiko2.Text = "担当は " & PubStrW担当者(1) & " です。"
		Else
			Me.lblBiko2.Text = ""
		End If
		
		Me.lblSagaku.Text = ""
		' The difference sentence is controlled by ObjstrTbl(4), and its two captions come from
		' ObjstrTbl(5) and ObjstrTbl(6).
		If ObjstrTbl(4) = "1" Then '支払、下取計算（差額）　有無
			' The difference is the payment total minus the sum of the tax total and the grand
			' total, and zero prints nothing. For example, 1,100,000 - (100,000 + 950,000) =
			' 50,000 uses the ObjstrTbl(6) text. A payment total of 1,000,000 gives -50,000 and
			' prints 50,000 after the ObjstrTbl(5) text.
			If PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)) <> 0 Then
				If PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)) > 0 Then
					Me.lblSagaku.Text = ObjstrTbl(6) & " " & P_NumFormatVB(CStr(PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1))), "#,###,##0") & " 円です。"
				Else
					' Multiplying by -1 prints the size of the difference, so only the caption
					' shows its direction.
					Me.lblSagaku.Text = ObjstrTbl(5) & " " & P_NumFormatVB(CStr(-1 * (PubDecW支払金合計(1) - (PubDecTaxAllTotalKin(1) + PubDecSogokeiKin(1)))), "#,###,##0") & " 円です。"
				End If
			End If
		End If
		
		'下部注釈中の項目
		If Trim(PubStr装備品(1) & Space(1)) <> "" Then
			Me.lblBottomBiko1.Text = "主要装備：" & PubStr装備品(1) & ""
		Else
			Me.lblBottomBiko1.Text = ""
		End If
		
		' The second bottom note is always left blank.
		Me.lblBottomBiko2.Text = ""
		
		
		'付属品・特別仕様
		Dim lblFuzokuNm() As DataDynamics.ActiveReports.Label = {Me.lblFuzokuNm1, Me.lblFuzokuNm2, Me.lblFuzokuNm3, Me.lblFuzokuNm4, Me.lblFuzokuNm5, Me.lblFuzokuNm6, Me.lblFuzokuNm7, Me.lblFuzokuNm8, Me.lblFuzokuNm9, Me.lblTokubetsuNm1, Me.lblTokubetsuNm2, Me.lblTokubetsuNm3, Me.lblTokubetsuNm4, Me.lblTokubetsuNm5, Me.lblTokubetsuNm6, Me.lblTokubetsuNm7, Me.lblTokubetsuNm8, Me.lblTokubetsuNm9}
		' The three label arrays run in parallel. Positions 0 to 8 are the nine accessory rows and
		' 9 to 17 the nine special-spec rows, so one index selects the name, quantity and amount
		' of the same row.
		Dim lblFuzokuSu() As DataDynamics.ActiveReports.Label = {Me.lblFuzokuSu1, Me.lblFuzokuSu2, Me.lblFuzokuSu3, Me.lblFuzokuSu4, Me.lblFuzokuSu5, Me.lblFuzokuSu6, Me.lblFuzokuSu7, Me.lblFuzokuSu8, Me.lblFuzokuSu9, Me.lblTokubetsuSu1, Me.lblTokubetsuSu2, Me.lblTokubetsuSu3, Me.lblTokubetsuSu4, Me.lblTokubetsuSu5, Me.lblTokubetsuSu6, Me.lblTokubetsuSu7, Me.lblTokubetsuSu8, Me.lblTokubetsuSu9}
		Dim lblFuzokuKin() As DataDynamics.ActiveReports.Label = {Me.lblFuzokuKin1, Me.lblFuzokuKin2, Me.lblFuzokuKin3, Me.lblFuzokuKin4, Me.lblFuzokuKin5, Me.lblFuzokuKin6, Me.lblFuzokuKin7, Me.lblFuzokuKin8, Me.lblFuzokuKin9, Me.lblTokubetsuKin1, Me.lblTokubetsuKin2, Me.lblTokubetsuKin3, Me.lblTokubetsuKin4, Me.lblTokubetsuKin5, Me.lblTokubetsuKin6, Me.lblTokubetsuKin7, Me.lblTokubetsuKin8, Me.lblTokubetsuKin9}
		
		' The loop bound comes from the name array, so all three arrays must keep the same length.
		' The second dimension of the PubStrFusokuhin arrays must reach index 17 for slot 1.
		For IntLp = 0 To UBound(lblFuzokuNm)
			lblFuzokuNm(IntLp).Text = PubStrFusokuhinNm(1, IntLp) & "" '名称
			lblFuzokuSu(IntLp).Text = P_NumFormatVB(CStr(PubStrFusokuhinSU(1, IntLp) & ""), "#") '数量
			lblFuzokuKin(IntLp).Text = P_NumFormatVB(CStr(PubStrFusokuhinMeisaiKin(1, IntLp) & ""), "#,###") '金額
		Next
		' The totals print the stored total amounts, not a sum of the rows above.
		Me.lblFuzokuKinTotal.Text = P_NumFormatVB(CStr(PubDecFuzokuhinKin(1) & ""), "#,###") '付属品金額(Total)
		Me.lblTokubetsuKinTotal.Text = P_NumFormatVB(CStr(PubDecTokubetsuKin(1) & ""), "#,###") '特別仕様金額(Total)
		
	End Sub
End Class
