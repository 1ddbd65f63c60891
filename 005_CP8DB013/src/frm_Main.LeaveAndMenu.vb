' Normalises what the user typed when focus leaves any of the form's text and combo boxes, and
' routes the maintenance menu items to a shared start routine. Date boxes are reformatted; a valid
' registration date also fills the model-year era, year and month when those are still blank.
' Price boxes get thousands separators or fall back to "0". Because that rewrite changes Text, it
' raises TextChanged, so the four price boxes handled there rerun S_ReCalc on every leave. For the
' transport-bureau menu item, the data database is reopened and its combo box reloaded while
' keeping the typed text.
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Declared WithEvents so the Handles clauses below can attach its Leave event.
	''' </summary>
	Public WithEvents CmbShoiyoFutan As System.Windows.Forms.ComboBox

	Private Sub Control_LeaveProc(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
		txtOperaterAddress.Leave, _
		txtOperaterName.Leave, _
		txtOwnerAddress.Leave, _
		txtOwnerName.Leave, _
		txtCarShamei.Leave, _
		txtKatashiki.Leave, _
		txtShadaiBango.Leave, _
		txtDateContractPaper.Leave, _
		txtDateContract.Leave, _
		txtDateToroku.Leave, _
		txtDateHikiwatashi.Leave, _
		txtDateMeigiHenko.Leave, _
		txtShakenYukoKigen.Leave, _
		txtTokuyakuJiko.Leave, _
		txtKaijoSonkinPercent.Leave, _
		txtDaysKashiTanpo.Leave, _
		txtDaysKensashoWatashi.Leave, _
		txtSokoKyori.Leave, _
		txtNenshiki_KatashikiEE.Leave, _
		txtNumber1.Leave, _
		txtNumberKigo.Leave, _
		txtNumber2.Leave, _
		txtKainushiAddress23.Leave, _
		txtKainushiName23.Leave, _
		txtUrinushiAddress.Leave, _
		txtUrinushiName.Leave, _
		CmbRikuunKyoku.Leave, _
		CmbGengo.Leave, _
		CmbNenshiki_KatashikiMM.Leave, _
		CmbShoiyoFutan.Leave, _
		txtCurReCycle.Leave, _
		txtCurJidoshaZei.Leave, _
		txtCurJibaseki.Leave, _
		txtCurCarPrice.Leave, _
		txtCurTotalPrice.Leave

		' Matches on the exact runtime type name, so a control of a derived class would fall
		' through both cases untouched.
		Select Case sender.GetType.Name
			Case "ComboBox"
				Dim CONTROL As ComboBox = CType(sender, ComboBox)
				Select Case CType(sender, ComboBox).Name
					Case CmbRikuunKyoku.Name
					Case CmbGengo.Name
					Case CmbNenshiki_KatashikiMM.Name
					Case CmbShoiyoFutan.Name
				End Select
			Case "TextBox"
				Dim CONTROL As TextBox = CType(sender, TextBox)
				Select Case CType(sender, TextBox).Name

					Case txtDateContract.Name, txtDateToroku.Name, txtDateHikiwatashi.Name, _
							 txtDateMeigiHenko.Name, txtDateContractPaper.Name, _
							 txtShakenYukoKigen.Name '例:H20.2.9
						' P_DateFormat2 mode 2 rewrites the box's own text before any of the
						' checks below read it.
						CONTROL.Text = P_DateFormat2(CONTROL.Text.ToString, 2)

						If CType(sender, TextBox).Name = txtDateToroku.Name AndAlso P_IsDate(Trim(CONTROL.Text + Space(1))) Then
							' The year is filled only when it is empty or "0", so a model year the
							' user typed is never overwritten.
							If Trim(txtNenshiki_KatashikiEE.Text + Space(1)) = "" Or Trim(txtNenshiki_KatashikiEE.Text + Space(1)) = "0" Then
								' The slices below assume text laid out as in H20.02.09: H selects
								' era index 2, characters 2 to 3 give year 20, and characters 5 to
								' 6 give month 02. Any leading letter other than S or H selects
								' index 0.
								If P_GetStringLeft(CONTROL.Text, 1) = "S" Then
									CmbGengo.SelectedIndex = 1
								ElseIf P_GetStringLeft(CONTROL.Text, 1) = "H" Then
									CmbGengo.SelectedIndex = 2
								Else
									CmbGengo.SelectedIndex = 0
								End If
								txtNenshiki_KatashikiEE.Text = P_GetStringMid(CONTROL.Text, 2, 2)
							End If
							' Runs only when no month is chosen (index 0 or -1), so an existing
							' choice is kept.
							If CmbNenshiki_KatashikiMM.SelectedIndex <= 0 Then
								If IsNumeric(P_GetStringMid(CONTROL.Text, 5, 2)) Then
									' The month number is used directly as the list index, so "02"
									' becomes index 2.
									CmbNenshiki_KatashikiMM.SelectedIndex = Int(P_GetStringMid(CONTROL.Text, 5, 2))
								End If
							End If
						End If

					Case txtCurCarPrice.Name, txtCurJibaseki.Name, txtCurJidoshaZei.Name, txtCurReCycle.Name, _
							txtCurTotalPrice.Name
						' Empty or non-numeric input becomes "0". Numeric input is trimmed, then
						' formatted, so 1500000 becomes "1,500,000".
						If IsNumeric(Trim(CONTROL.Text + Space(1))) Then
							CONTROL.Text = Trim(CONTROL.Text)
							CONTROL.Text = P_NumFormatVB(CONTROL.Text.ToString, "#,##0")
						Else
							CONTROL.Text = "0"
						End If

					' Numeric input is only trimmed, and only the distance box gets separators.
					' Anything non-numeric clears the box.
					Case txtDaysKensashoWatashi.Name, txtKaijoSonkinPercent.Name, txtDaysKashiTanpo.Name, txtSokoKyori.Name
						If IsNumeric(Trim(CONTROL.Text + Space(1))) Then
							CONTROL.Text = Trim(CONTROL.Text)
							If CType(sender, TextBox).Name = txtSokoKyori.Name Then							'ｶﾝﾏ有
								CONTROL.Text = P_NumFormatVB(CONTROL.Text.ToString, "#,###")
							End If
						Else
							CONTROL.Text = ""
						End If

					' Select Case takes the first matching name, so these boxes are left exactly
					' as typed.
					Case txtNumber1.Name, txtNumberKigo.Name, txtNumber2.Name, txtNenshiki_KatashikiEE.Name, _
							txtCarShamei.Name, txtKatashiki.Name, txtShadaiBango.Name, _
							txtOwnerName.Name, txtOwnerAddress.Name, txtOperaterName.Name, _
							txtOperaterAddress.Name, txtTokuyakuJiko.Name, txtShakenYukoKigen.Name
				End Select
		End Select
	End Sub

	Private Sub txtCurrency_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
		txtCurCarPrice.TextChanged, _
		txtCurJibaseki.TextChanged, _
		txtCurJidoshaZei.TextChanged, _
		txtCurReCycle.TextChanged
		' Fires for programmatic changes too, including the reformatting done in
		' Control_LeaveProc.
		S_ReCalc()
	End Sub

	Private Sub TSM__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
		TSM_21RinkuunMnt.Click, _
		TSM_22HensokukiMnt.Click, _
		TSM_23SobihinMnt.Click, _
		TSM_24HaikiryoUnitMnt.Click, _
		TSM_25CarNameMnt.Click, _
		TSM_26CustomerMnt.Click, _
		mSetEtcCustomerCarMente.Click, _
		mSetEtcShireCarMente.Click
		Dim pStrInifilePath As String

		' Joins product, user, location, demo flag, user ID and data path into one tab-separated
		' string.
		pStrInifilePath = PubStr_ProductID & vbTab						' プロジェクト名
		pStrInifilePath = pStrInifilePath & PubStr_UserName1 & vbTab	' ユーザー名（会社名称）
		pStrInifilePath = pStrInifilePath & PubStr_UserName2 & vbTab	' ユーザー名2（事業所名称）
		pStrInifilePath = pStrInifilePath & PubStr_PostNo & vbTab		' 郵送番号
		pStrInifilePath = pStrInifilePath & PubStr_Pref & vbTab			' 都道府県
		pStrInifilePath = pStrInifilePath & PubStr_City & vbTab			' 市区町村
		pStrInifilePath = pStrInifilePath & PubBlnDemo & vbTab			' デモ
		pStrInifilePath = pStrInifilePath & PubStrUserId & vbTab		' ユーザーID
		pStrInifilePath = pStrInifilePath & PubStrDataPath + "" + ""	' データパス + データベース名

		' A missing or invalid limit date is replaced with P_GetDayOfNow(0) before any maintenance
		' screen starts.
		If PubStrLimitMaxDate Is Nothing Then
			PubStrLimitMaxDate = P_GetDayOfNow(0)
		End If
		If P_IsDate(PubStrLimitMaxDate) = False Then
			PubStrLimitMaxDate = P_GetDayOfNow(0)
		End If

		Dim pStrOldText As String
		' Every handled sender must be a ToolStripMenuItem, or this cast throws.
		Select Case CType(sender, ToolStripMenuItem).Name

			Case TSM_21RinkuunMnt.Name
				' The combo box is refreshed only when the start routine returns True.
				If P_GlobalMenuControlStart(sender.name, Me) Then
					' Saves the current entry so it can be put back after the list is rebuilt.
					pStrOldText = P_GetTextFrmComboBox(CmbRikuunKyoku.Text + "")
					' The data database is closed and reopened so the reload reads the maintained
					' table afresh. If opening fails, the form shows an error and closes.
					S_JetMdbCloseDataMdb()
					If P_JetMdbOpenDataMDB() = False Then
						S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
						Me.Close()
					Else
						S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 0, ComboBoxStyle.DropDown)
						CmbRikuunKyoku.Text = pStrOldText + ""
					End If
				End If
			Case TSM_22HensokukiMnt.Name
				' The other items only call the start routine, and its result does not change
				' anything here.
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case TSM_23SobihinMnt.Name
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case TSM_24HaikiryoUnitMnt.Name
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case TSM_25CarNameMnt.Name
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case TSM_26CustomerMnt.Name
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case mSetEtcCustomerCarMente.Name
				If P_GlobalMenuControlStart(sender.name, Me) Then
				End If
			Case mSetEtcShireCarMente.Name
				Call P_GlobalMenuControlStart(sender.name, Me)

		End Select
	End Sub


End Class
