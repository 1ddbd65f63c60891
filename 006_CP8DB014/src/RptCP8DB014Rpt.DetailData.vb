' Fills the printed detail controls of this report from their source fields, whose names end in S,
' for a bought item and a sold item. Dates are split over two lines and prices are formatted.
' Addresses are joined with phone, mobile and fax lines, and person and company names are stacked
' one per line. The font size of the item-name box is chosen by having P_EditHinmoku rewrap the
' names at growing widths until the line count fits. A demo label is shown or hidden according to
' PubBlnDemo.
Option Strict Off
Option Explicit On

Imports CUtil.CUtil.MjComStringProc
Imports InfoBase.InfoBase.Gp8dbIni
Imports ComFunc.ComFunc
Imports MJNENDOSYS.ComMjVariable
Imports MJNENDOSYS.ComMjPrint

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class RptCP8DB014Rpt
	Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "明細作成 S_SetDetailData()"

	'
	'	機能：明細作成 (共通)
	'
	'*********************************************************************************
	Private Sub S_SetDetailData()

		Dim intI As Integer
		Dim intRow As Integer
		Dim strLength2() As String
		Dim strLength1() As String
		Dim strRow2() As String
		Dim strRow1() As String
		Dim strFont2() As String
		Dim strFont1() As String
		Dim strWk As String

		' 【購入物件】
		'購入日
		If IsDate(Trim(txtBoughtDateS.Value & "")) Then
			'印刷対象日付　YYYY/MM/DD -> YYYY MM/DD
			strWk = P_DateFormat(4, Trim(txtBoughtDateS.Value & ""))
			' The formatted date is split into two lines: its first three characters, then its
			' last five. Any characters between those two pieces are not printed. A value that
			' fails IsDate leaves the box blank.
			strWk = P_GetStringLeft(strWk, 3) & vbCrLf & P_GetStringRight(strWk, 5)
		Else
			strWk = ""
		End If
		txtBoughtDate.Text = strWk

		'購入日区分
		txtBoughtKbn.Text = Trim(txtBoughtKbnS.Value & "")

		'物件名 (行数に合わせてフォントサイズを決める)
		strLength1 = "24,28,33,40".Split(","c)
		' Parallel tables: at index i the text is wrapped at strLength1(i) bytes, may use up to
		' strRow1(i) lines, and then prints at font size strFont1(i). Wider wrapping allows more
		' lines and a smaller font.
		strRow1 = "5,6,7,8".Split(","c)
		strFont1 = "8,7,6,5".Split(","c)
		For intI = 0 To UBound(strLength1)
			' Each call rewrites txtBoughtName1.Text at the given width, so after the loop the box
			' holds the wrapping from the last width tried. Example: 6 lines at width 24 is more
			' than 5, so the loop moves on. 5 lines at width 28 is within 6, so it exits with intI
			' = 1 and size 7 is used.
			intRow = P_EditHinmoku(CInt(strLength1(intI)))
			If Int(strRow1(intI)) >= intRow Then
				Exit For
			End If
		Next
		' When no width fits, For leaves intI one past the last index (4). Clamping it to 3 keeps
		' the array access in range and selects the smallest size, 5.
		If intI > UBound(strFont1) Then
			intI = UBound(strFont1)
		End If
		txtBoughtName1.Font = New System.Drawing.Font(txtBoughtName1.Font.Name, CSng(Int(strFont1(intI))), System.Drawing.FontStyle.Regular)

		'特徴 (行数に合わせてフォントサイズを決める)
		strLength2 = "24,28,33,40".Split(","c)
		strRow2 = "5,6,7,8".Split(","c)
		strFont2 = "8,7,6,5".Split(","c)
		' Same fitting procedure for the notes box, driven by the row count that P_EditTokucho
		' returns.
		For intI = 0 To UBound(strLength2)
			intRow = P_EditTokucho(CInt(strLength2(intI)))
			If Int(strRow2(intI)) >= intRow Then
				Exit For
			End If
		Next
		If intI > UBound(strFont2) Then
			intI = UBound(strFont2)
		End If
		txtBoushtNotes1.Font = New System.Drawing.Font(txtBoushtNotes1.Font.Name, CSng(Int(strFont2(intI))), System.Drawing.FontStyle.Regular)

		'数量
		If Trim(txtSuryoS.Value & "") <> "" Then
			txtSuryo.Text = Trim(txtSuryoS.Value & "")
		Else
			txtSuryo.Text = ""
		End If

		'販売価格
		If IsNumeric(Trim(txtBoughtPriceS.Value & "")) Then
			' Only values that pass IsNumeric are formatted with the "#,###" pattern. Anything
			' else prints blank, so CInt-style errors cannot occur here.
			txtBoughtPrice.Text = P_NumFormatVB(Trim(txtBoughtPriceS.Value & ""), "#,###")
		Else
			txtBoughtPrice.Text = ""
		End If

		' 【確認方法】
		strWk = ""

		' Both confirmation methods are joined, one per line. A blank first method leaves no
		' leading empty line, because a break is added only when text already exists.
		If Trim(txtKakuninMethod1S.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtKakuninMethod1S.Value & "")
		End If

		If Trim(txtKakuninMethod2S.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtKakuninMethod2S.Value & "")
		End If

		txtKakuninMethod.Text = strWk

		'住所
		'郵便番号
		strWk = ""
		If Trim(txtBoughtPostNoS.Value & "") <> "" Then
			' The postal code comes first, and the address parts follow with no separator between
			' them.
			strWk = P_GetPostNoFormat(Trim(txtBoughtPostNoS.Value & ""))
		End If
		'住所
		strWk = strWk & _
			   Trim(txtBoughtPrefNameS.Value & "") & _
			   Trim(txtBoughtCityNameS.Value & "") & _
			   Trim(txtBoughtChoikiNameS.Value & "") & _
			   Trim(txtBoughtBanchiS.Value & "") & _
			   Trim(txtBoughtBuillNameS.Value & "") & _
			   Trim(txtBoughtRoomNoS.Value & "")

		'電話番号・携帯番号・FAX番号
		Dim strMobile As String
		strMobile = ""
		If Trim(txtBoughtTelNoS.Value & "") <> "" Then
			strMobile = strMobile & "TEL:" & Trim(txtBoughtTelNoS.Value & "")
		End If
		If Trim(txtBoughtTel_InSideNoS.Value & "") <> "" Then
			' The extension is added in parentheses directly after the TEL text on the same line.
			' If TEL is blank, the line starts with the parenthesis.
			strMobile = strMobile & "(" & Trim(txtBoughtTel_InSideNoS.Value & "") & ")"
		End If
		' The mobile and fax numbers each start a new line, but only when something is already in
		' front of them.
		If Trim(txtBoughtTel_CellNoS.Value & "") <> "" Then
			If strMobile <> "" Then
				strMobile = strMobile & vbCrLf
			End If
			strMobile = strMobile & "携:" & Trim(txtBoughtTel_CellNoS.Value & "")
		End If
		If Trim(txtBoughtTel_FaxNoS.Value & "") <> "" Then
			If strMobile <> "" Then
				strMobile = strMobile & vbCrLf
			End If
			strMobile = strMobile & "FAX:" & Trim(txtBoughtTel_FaxNoS.Value & "")
		End If

		' The phone block goes on its own line under the address only when at least one phone
		' value was present, so an address alone has no trailing break.
		If Trim(strMobile & "") <> "" Then
			strWk = strWk & vbCrLf & strMobile
		End If

		'連想住所
		txtBoughtCutomerAdrs.Text = strWk

		'会社名
		'顧客氏名・会社名・役職名を文字列結合
		strWk = ""
		' Customer name, company name and staff name are each put on their own line, and blanks
		' are skipped without leaving empty lines.
		If Trim(txtBoughtCutomerNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtBoughtCutomerNameS.Value & "")
		End If

		If Trim(txtBoughtCustomerGroupNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtBoughtCustomerGroupNameS.Value & "")
		End If

		If Trim(txtBoughtCustomerStaffNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtBoughtCustomerStaffNameS.Value & "")
		End If

		txtBoughtCutomerName.Text = strWk
		'購入者の年齢
		If Trim(txtBoughtAgeS.Value & "") <> "" Then
			txtBoughtAge.Text = Trim(txtBoughtAgeS.Value & "")
		Else
			txtBoughtAge.Text = ""
		End If
		' 【売却物件】
		'売却日
		If IsDate(Trim(txtSaledDateS.Value & "")) Then
			'印刷対象日付　YYYY/MM/DD -> YYYY MM/DD
			strWk = P_DateFormat(4, Trim(txtSaledDateS.Value & ""))
			' Same two-line date split as the purchase date.
			strWk = P_GetStringLeft(strWk, 3) & vbCrLf & P_GetStringRight(strWk, 5)
		Else
			strWk = ""
		End If
		txtSaledDate.Text = strWk

		'売却区分
		txtSaledKbn.Text = Trim(txtSaledKbnS.Value & "")

		'価格
		If IsNumeric(Trim(txtSaledPriceS.Value & "")) Then
			txtSaledPrice.Text = P_NumFormatVB(Trim(txtSaledPriceS.Value & ""), "#,###")
		Else
			txtSaledPrice.Text = ""
		End If

		'住所
		'郵便番号
		strWk = ""
		If Trim(txtSaledPostNoS.Value & "") <> "" Then
			strWk = P_GetPostNoFormat(Trim(txtSaledPostNoS.Value & ""))
		End If
		'住所
		strWk = strWk & _
			   Trim(txtSaledPrefNameS.Value & "") & _
			   Trim(txtSaledCityNameS.Value & "") & _
			   Trim(txtSaledChoikiNameS.Value & "") & _
			   Trim(txtSaledBanchiS.Value & "") & _
			   Trim(txtSaledBuillNameS.Value & "") & _
			   Trim(txtSaledRoomNoS.Value & "")

		'電話番号・携帯番号・FAX番号
		strMobile = ""
		' Phone lines for the seller follow the same rules as for the buyer.
		If Trim(txtSaledTelNoS.Value & "") <> "" Then
			strMobile = strMobile & "TEL:" & Trim(txtSaledTelNoS.Value & "")
		End If
		If Trim(txtSaledTel_InSideNoS.Value & "") <> "" Then
			strMobile = strMobile & "(" & Trim(txtSaledTel_InSideNoS.Value & "") & ")"
		End If
		If Trim(txtSaledTel_CellNoS.Value & "") <> "" Then
			If strMobile <> "" Then
				strMobile = strMobile & vbCrLf
			End If
			strMobile = strMobile & "携:" & Trim(txtSaledTel_CellNoS.Value & "")
		End If
		If Trim(txtSaledTel_FaxNoS.Value & "") <> "" Then
			If strMobile <> "" Then
				strMobile = strMobile & vbCrLf
			End If
			strMobile = strMobile & "FAX:" & Trim(txtSaledTel_FaxNoS.Value & "")
		End If

		If Trim(strMobile & "") <> "" Then
			strWk = strWk & vbCrLf & strMobile
		End If

		'連想住所
		txtSaledCutomerAdrs.Text = strWk

		'会社名
		'顧客氏名・会社名・役職名を文字列結合
		strWk = ""
		If Trim(txtSaledCutomerNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtSaledCutomerNameS.Value & "")
		End If

		If Trim(txtSaledCustomerGroupNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtSaledCustomerGroupNameS.Value & "")
		End If

		If Trim(txtSaledCustomerStaffNameS.Value & "") <> "" Then
			If strWk <> "" Then
				strWk = strWk & vbCrLf
			End If
			strWk = strWk & Trim(txtSaledCustomerStaffNameS.Value & "")
		End If

		txtSaledCutomerName.Text = strWk

		'デモ印刷
		If PubBlnDemo = True Then
			' The demo label spans the full print width near the top of the section.
			lblDemo.Visible = True
			lblDemo.Width = PrintWidth
			lblDemo.Height = 0.4
			lblDemo.Left = 0
			lblDemo.Top = 0.1
		Else
			lblDemo.Visible = False
		End If

		Exit Sub

	End Sub
#End Region
#Region "品目編集 P_EditHinmoku()"

	'
	'	機能：品目編集
	'	返値：格納行数
	'
	'   機能:   1.品目編集
	'
	'*********************************************************************************
	Private Function P_EditHinmoku(ByVal InIntLengthBytes As Integer) As Integer

		' Builds the full item-name text into txtBoughtName1.Text, wrapping at InIntLengthBytes
		' bytes, and returns the line count. S_SetDetailData uses that count to pick a font.
		Dim intRtn As Integer
		Dim Str As String
		Dim wkstring As String

		intRtn = 0													'行数初期化
		Str = ""													'品目名の文字列初期化
		wkstring = ""

		If Trim(txtBoughtName1S.Value & "") <> "" Then
			If Trim(txtBoughtName1S.Value & "") <> "" Then				'品目名１
				wkstring = Trim(txtBoughtName1S.Value & "")
			End If
		End If
		' Names 1 and 2 are joined with a single space and wrapped as one paragraph, so they can
		' share lines.
		If Trim(txtBoughtName2S.Value & "") <> "" Then				'品目名２
			If wkstring <> "" Then
				wkstring = wkstring & Space(1)
			End If
			wkstring = wkstring & Trim(txtBoughtName2S.Value & "")
		End If
		If wkstring <> "" Then
			Str = Str & P_InsertCrLf(wkstring, InIntLengthBytes)
		End If


		wkstring = ""
		'品目名3
		If Trim(txtBoughtName3S.Value & "") <> "" Then
			wkstring = Trim(txtBoughtName3S.Value & "")
		End If
		If wkstring <> "" Then
			If Str <> "" Then
				Str = Str & vbCrLf
			End If
			' Names 3 and 4 are each wrapped as separate paragraphs that start on a new line.
			Str = Str & P_InsertCrLf(wkstring, InIntLengthBytes)
		End If


		wkstring = ""
		'品目名4
		If Trim(txtBoughtName4S.Value & "") <> "" Then
			wkstring = Trim(txtBoughtName4S.Value & "")
		End If

		If wkstring <> "" Then
			If Str <> "" Then
				Str = Str & vbCrLf
			End If
			Str = Str & P_InsertCrLf(wkstring, InIntLengthBytes)
		End If

		If Trim(txtIdKey.Value & "") <> "" Then
			If Str <> "" Then
				Str = Str & vbCrLf
			End If
			' The key value is added in parentheses on its own final line. It is not passed
			' through P_InsertCrLf, so it is never wrapped.
			Str = Str & "(" & Trim(txtIdKey.Value & "") & ")"

		End If

		txtBoughtName1.Text = Str

		' Lines are counted as the number of CrLf separators plus one. For example, text with two
		' breaks reports 3 lines, which the caller compares against its row limit.
		intRtn = P_CountString(Str, vbCrLf) + 1

		P_EditHinmoku = intRtn

		Exit Function

	End Function
#End Region
End Class
