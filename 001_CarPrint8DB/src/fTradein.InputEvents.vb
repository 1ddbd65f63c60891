' Handles the keyboard, focus, mouse and menu events of the trade-in vehicle entry form. On focus,
' each field gets the IME mode its content needs. Enter moves focus to the next control. On leave,
' fields are normalised and S_ReCalc is called to recalculate. When the model and classification
' numbers are both entered, a catalog record can be offered for copying into the form. The name
' and type fields can open picker dialogs that exchange values with this form through shared Pub*
' variables, in job modes 2 and 3 only.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fTradein
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
#End Region

	'-----------------------------------------------------------------------------------
	'
	' 機能      : それぞれのコントロールにイベントをリンクさせる
	' 返り値    : なし
	' 機能説明  :
	' 備考      :
	'
	' 作成日    :
	' 更新履歴  : 1.02.00  2005/10/24  「N」エラー対応(違反)
	'-----------------------------------------------------------------------------------
	Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShitadoriCarShoyusha.GotFocus, txtShitadoriCarShiyosha.GotFocus, txtShidaroriCarShamei.GotFocus, txtShidaroriCarShashu.GotFocus, txtShitadoriCarNenshiki.GotFocus, txtShitadoriCarShakenDay.GotFocus, txtShitadoriCarSokoKyori.GotFocus, txtShitadoriCarSateigaku.GotFocus, txtShitadoriCarSateiDay.GotFocus, txtShitadoriCarSateiryokin.GotFocus, txtShitadoriCarDaikoHiyo.GotFocus, txtShitadoriCarJibaisekiZan.GotFocus, txtShitadoriCarJidoshaZeiZan.GotFocus, txtShitadoriCarZansaigaku.GotFocus, txtShitadoriCarZansaiPayHoho.GotFocus, txtShitadoriCarKatashiki.GotFocus, txtShitadoriCarTax.GotFocus, txtKatashikiNo.GotFocus, txtRuibetsuNo.GotFocus, txtShitadoriCarAzukariHoteiHiyo.GotFocus, txtShitadoriCarShdaiNo.GotFocus, txtShitadoriCarNo1.GotFocus, txtShitadoriCarNoKigo.GotFocus, txtShitadoriCarNo2.GotFocus, txtShitadoriRecycleKin.GotFocus, txtShitadoriDateToroku.GotFocus, txtShitadoriOwnewAddress.GotFocus, txtShitadoriOperatorAddress.GotFocus, txtShitadoriCarTaxRitsu.GotFocus
		Dim objCtl As System.Windows.Forms.TextBox

		' The sender is always one of the text boxes in the Handles list, so the cast cannot fail
		' for these events.
		objCtl = CType(sender, System.Windows.Forms.TextBox)

		' The IME mode is chosen by control name. Numeric, date and code fields disable the IME,
		' name and address fields switch it to hiragana, and model and chassis codes turn it off.
		' A handled box that is in no Case keeps its current mode.
		Select Case CType(sender, System.Windows.Forms.TextBox).Name
			Case txtShitadoriCarSateiDay.Name, txtShitadoriCarSateiryokin.Name, txtShitadoriCarDaikoHiyo.Name, txtShitadoriCarAzukariHoteiHiyo.Name, txtShitadoriCarNenshiki.Name, txtShitadoriCarNo1.Name, txtShitadoriCarNo2.Name, txtShitadoriCarSokoKyori.Name, txtShitadoriCarShakenDay.Name, txtShitadoriCarJibaisekiZan.Name, txtShitadoriCarJidoshaZeiZan.Name, txtShitadoriCarSateigaku.Name, txtShitadoriCarZansaigaku.Name, txtShitadoriCarTax.Name, txtKatashikiNo.Name, txtRuibetsuNo.Name, txtShitadoriRecycleKin.Name, txtShitadoriDateToroku.Name, txtShitadoriCarTaxRitsu.Name
				objCtl.ImeMode = System.Windows.Forms.ImeMode.Disable		'IMEオフ

			Case txtShidaroriCarShamei.Name, txtShidaroriCarShashu.Name, txtShitadoriCarNoKigo.Name, txtShitadoriCarZansaiPayHoho.Name, txtShitadoriCarShoyusha.Name, txtShitadoriCarShiyosha.Name, txtShitadoriOwnewAddress.Name, txtShitadoriOperatorAddress.Name
				objCtl.ImeMode = System.Windows.Forms.ImeMode.Hiragana		'ひらがな

			Case txtShitadoriCarKatashiki.Name, txtShitadoriCarShdaiNo.Name
				objCtl.ImeMode = System.Windows.Forms.ImeMode.Off

		End Select

	End Sub

	Private Sub TextBox_IME_CONTROL_COMBO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbShitadoriNenshikiMM.GotFocus, CmbShitadoriCarNoRikuun.GotFocus, CmbShitadoriCarGengo.GotFocus
		Dim objCtl As System.Windows.Forms.ComboBox

		objCtl = CType(sender, System.Windows.Forms.ComboBox)

		' All three handled combo boxes hold codes or numbers, so each one gets the IME turned
		' off.
		Select Case CType(sender, System.Windows.Forms.ComboBox).Name
			Case CmbShitadoriCarNoRikuun.Name, CmbShitadoriCarGengo.Name, CmbShitadoriNenshikiMM.Name
				objCtl.ImeMode = System.Windows.Forms.ImeMode.Off			'IMEオフ
		End Select

	End Sub

	'===============================================================================
	'ﾌｧﾝｸｼｮﾝ名  : S_EnterKeyToNextControl()
	'機能       : Enter keyを次のコントロールへSET する
	'戻り値     :
	'機能説明   :
	'備考       :
	'使用実績   :
	'-------------------------------------------------------------------------------
	Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRuibetsuNo.KeyPress, txtKatashikiNo.KeyPress, txtShitadoriCarTaxRitsu.KeyPress, txtShitadoriCarShdaiNo.KeyPress, txtShitadoriCarNo2.KeyPress, txtShitadoriCarNoKigo.KeyPress, txtShitadoriCarNo1.KeyPress, CmbShitadoriCarNoRikuun.KeyPress, txtShitadoriCarShoyusha.KeyPress, txtShidaroriCarShamei.KeyPress, txtShitadoriCarNenshiki.KeyPress, txtShitadoriCarShakenDay.KeyPress, txtShitadoriCarSokoKyori.KeyPress, CmbKazeiJigyoshaKbn.KeyPress, txtShitadoriCarSateigaku.KeyPress, CmbShitadoriCarGengo.KeyPress, txtShitadoriCarSateiDay.KeyPress, txtShitadoriCarSateiryokin.KeyPress, txtShitadoriCarDaikoHiyo.KeyPress, txtShitadoriCarJibaisekiZan.KeyPress, txtShitadoriCarJidoshaZeiZan.KeyPress, txtShitadoriCarZansaigaku.KeyPress, txtShitadoriCarZansaiPayHoho.KeyPress, txtShitadoriCarKatashiki.KeyPress, txtShitadoriCarShiyosha.KeyPress, txtShidaroriCarShashu.KeyPress, txtShitadoriCarTax.KeyPress, CmbShitadoriNenshikiMM.KeyPress, txtShitadoriDateToroku.KeyPress, txtShitadoriRecycleKin.KeyPress, txtShitadoriOwnewAddress.KeyPress, txtShitadoriOperatorAddress.KeyPress, txtShitadoriCarAzukariHoteiHiyo.KeyPress

		' Enter acts like Tab. SelectNextControl moves forward through tab-stop controls,
		' including nested ones, and wraps from the last control to the first. Setting Handled
		' stops the Enter character from reaching the control.
		If e.KeyChar = Chr(Keys.Enter) Then
			Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
			e.Handled = True

		End If
	End Sub

	Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShitadoriCarDaikoHiyo.Leave, txtShitadoriCarSateigaku.Leave, txtShitadoriCarSateiryokin.Leave, txtShitadoriCarSateiDay.Leave, txtShitadoriCarShakenDay.Leave, txtShitadoriCarZansaigaku.Leave, CmbShitadoriCarNoRikuun.Leave, txtShitadoriCarJibaisekiZan.Leave, txtShitadoriCarAzukariHoteiHiyo.Leave, txtShitadoriCarJidoshaZeiZan.Leave, txtShitadoriCarSokoKyori.Leave, txtShitadoriCarTax.Leave, CmbKazeiJigyoshaKbn.Leave, CmbShitadoriCarGengo.Leave, txtShitadoriRecycleKin.Leave, txtShitadoriDateToroku.Leave, CmbShitadoriNenshikiMM.Leave, txtKatashikiNo.Leave, txtRuibetsuNo.Leave, txtShitadoriCarTaxRitsu.Leave
		Dim wkNCatalog As String    '// リログする為の前置き
		Dim strWork As String
		Dim Buf1() As String        '// 1taburetu buffer
		Dim Buf7() As String        '// 7taburetu buffer
		Dim szMsg As String
		Dim ctlClsName As String
		Dim objCtl As System.Windows.Forms.TextBox

		' The branch below uses the exact runtime class name, so only plain ComboBox and TextBox
		' instances reach it.
		ctlClsName = sender.GetType().Name

		Select Case ctlClsName
			Case "ComboBox"
				Select Case CType(sender, System.Windows.Forms.ComboBox).Name
					Case CmbShitadoriCarGengo.Name

					Case CmbShitadoriCarNoRikuun.Name

					' Taxable-business flag. Index 1 enables the tax amount field and moves focus
					' to it. Any other index resets the tax to 0 and disables the field. Focus is
					' moved to the owner field before disabling, so focus never stays on a
					' disabled box.
					Case CmbKazeiJigyoshaKbn.Name
						'2009/06/17 add Start
						If CmbKazeiJigyoshaKbn.SelectedIndex = 1 Then
							txtShitadoriCarTax.Enabled = True
							txtShitadoriCarTax.Focus()

						Else
							txtShitadoriCarTax.Text = 0
							txtShitadoriCarShoyusha.Focus()
							txtShitadoriCarTax.Enabled = False
						End If
						'2009/06/17 add End
				End Select
				' Changing the taxable flag can change the tax amount, so the totals are
				' recalculated at once.
				If CType(sender, System.Windows.Forms.ComboBox).Name = CmbKazeiJigyoshaKbn.Name Then
					S_ReCalc(True)
				End If
			Case "TextBox" 'Textboxの場合の処理　6.0移行前のコードはここ以降
				objCtl = CType(sender, System.Windows.Forms.TextBox)
				Select Case CType(sender, System.Windows.Forms.TextBox).Name
					Case txtShitadoriCarSateiDay.Name, txtShitadoriCarShakenDay.Name, txtShitadoriDateToroku.Name
						' The trailing space plus Trim turns a Nothing text into an empty string
						' before the date is reformatted.
						objCtl.Text = P_DateFormat2(Trim(objCtl.Text & Space(1)), 2)

					Case txtShitadoriCarSateiryokin.Name, txtShitadoriCarDaikoHiyo.Name, txtShitadoriCarAzukariHoteiHiyo.Name, txtShitadoriCarSokoKyori.Name, txtShitadoriCarJibaisekiZan.Name, txtShitadoriCarJidoshaZeiZan.Name, txtShitadoriCarZansaigaku.Name, txtShitadoriCarTax.Name, txtShitadoriCarSateigaku.Name, txtShitadoriRecycleKin.Name

						' Text that is not numeric is left as typed, but the recalculation below
						' still runs.
						If IsNumeric(Trim(objCtl.Text & Space(1))) Then
							objCtl.Text = P_NumFormatVB(Trim(objCtl.Text & Space(1)), "#,##0")
						End If
						'2007/02/25 Chg Start ------------------------------------------------------------------
						Select Case CType(sender, System.Windows.Forms.TextBox).Name
							' Appraisal, recycle and residual-debt amounts call S_ReCalc with
							' True, and the other amount fields call it with False.
							Case txtShitadoriCarSateigaku.Name, txtShitadoriRecycleKin.Name, txtShitadoriCarZansaigaku.Name
								Call S_ReCalc(True)
							Case Else
								Call S_ReCalc(False)
						End Select
						'2007/02/25 Chg End --------------------------------------------------------------------

					Case txtKatashikiNo.Name, txtRuibetsuNo.Name
						If IsNumeric(Trim(objCtl.Text & Space(1))) Then
							' Negative numbers are clamped to 0 first, then formatted with the
							' six-digit pattern "000000". For example, -5 becomes "0" and then
							' goes through that pattern.
							If CDbl(objCtl.Text) < 0 Then
								objCtl.Text = CStr(0)
							End If
							objCtl.Text = P_NumFormatVB(objCtl.Text, "000000")
						End If

					Case txtShitadoriCarTaxRitsu.Name
						' When P_ZeirituCheck returns True, the field turns red and its text is
						' kept unformatted. Otherwise the normal background is restored and the
						' rate is formatted with one decimal. The recalculation runs in both
						' cases.
						If P_ZeirituCheck(Trim(objCtl.Text & Space(1)), CStr(1)) Then
							objCtl.BackColor = System.Drawing.Color.Red
						Else
							objCtl.BackColor = System.Drawing.Color.LemonChiffon
							objCtl.Text = P_NumFormatVB((objCtl.Text), "#,##0.0")
						End If
						Call S_ReCalc(True)     '2004/02/26 再計算
				End Select

				'TableName: TblMfCar
				'FieldName: CarNoRikuun; CatalogCodeRkn96
				'TableName: TblMfCar
				'FieldName: CatalogCodeFrmKatashikiRubetsu
				'2003/08/31 車検証、入庫手帳、請求書では、入力に対してのCatalogCodeが異なる為、
				'処理を移行。
				If CType(sender, System.Windows.Forms.TextBox).Name = txtKatashikiNo.Name Or _
					CType(sender, System.Windows.Forms.TextBox).Name = txtRuibetsuNo.Name Then
					' The catalog lookup runs after the formatting above, with the already
					' formatted texts. It needs both numbers numeric and non-zero, and both the
					' name and type fields still blank, so existing input is never offered for
					' overwrite.
					If (IsNumeric(txtKatashikiNo.Text) And IsNumeric(txtRuibetsuNo.Text)) Then
						If Int(txtKatashikiNo.Text) <> 0 And Int(txtRuibetsuNo.Text) <> 0 Then
							If Trim(txtShidaroriCarShamei.Text & Space(1)) = "" And _
								Trim(txtShidaroriCarShashu.Text & Space(1)) = "" Then
								' The lookup returns one tab-separated record, or an empty string
								' when nothing matches.
								wkNCatalog = P_GetTransTblMfFrmKatashikiRubetsuCode( _
												txtKatashikiNo.Text, _
												txtRuibetsuNo.Text)
								If wkNCatalog <> "" Then
									Buf7 = wkNCatalog.Split(CChar(vbTab))
									'2003/11/18 ADD 1行目をリトライ時に不具合の為
									If UBound(Buf7) < 41 Then
										GoTo LSetExit
									End If
									' The variable is reused here to build the message body. Name
									' and type (fields 1 and 2), model (field 8) and engine model
									' (field 16) are each added only when non-blank.
									wkNCatalog = ""
									If Trim(Buf7(1) & Space(1)) <> "" Then
										wkNCatalog = wkNCatalog & "車名・車種：" & Buf7(1) & Space(1) & Buf7(2) & vbCrLf & vbCrLf
									End If
									If Trim(Buf7(8) & Space(1)) <> "" Then
										wkNCatalog = wkNCatalog & "型式：" & Buf7(8) & vbCrLf & vbCrLf
									End If
									'N0028 ADD 1.03 S
									If Trim(Buf7(16) & Space(1)) <> "" Then
										wkNCatalog = wkNCatalog & "原動機型式：" & Buf7(16) & vbCrLf & vbCrLf
									End If
									szMsg = "入力された 型式番号・類別番号 を持つデータがあります。" & vbCrLf & vbCrLf & _
											wkNCatalog & vbCrLf & vbCrLf & _
											"画面にデータを設定しますか？"
									'N0028 ADD 1.03 E
									If P_MsgYorN(szMsg, 0, 1) Then
										txtShidaroriCarShamei.Text = Buf7(1)
										txtShidaroriCarShashu.Text = Buf7(2)
										txtShitadoriCarKatashiki.Text = Buf7(8)
									End If
								End If
							End If
						End If
LSetExit:
					End If
				End If

		End Select

	End Sub

	Private Sub TextBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtShidaroriCarShashu.MouseUp, txtShidaroriCarShamei.MouseUp
		' Picker dialogs are only available in job modes 2 and 3.
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If

		' PubIntControl2 is reset first, so only a middle click on the name field (1) or the type
		' field (2) opens a picker. The other buttons leave it at 0 and do nothing.
		PubIntControl2 = 0

		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Left
				'　左ボタンが押されていた時の処理
			Case System.Windows.Forms.MouseButtons.Right
				'　右ボタンが押されていた時の処理
			Case System.Windows.Forms.MouseButtons.Middle
				'　中央ボタンが押されていた時の処理
				Select Case CType(sender, System.Windows.Forms.TextBox).Name
					Case txtShidaroriCarShamei.Name
						PubIntControl2 = 1
					Case txtShidaroriCarShashu.Name
						PubIntControl2 = 2
				End Select
			Case System.Windows.Forms.MouseButtons.XButton1
				'  ＸボタンA（進む）が押されていた時の処理
			Case System.Windows.Forms.MouseButtons.XButton2
				'  ＸボタンB（戻る）が押されていた時の処理
		End Select

		If PubIntControl2 <> 0 Then
			Call S_SetFromNrkHojo()
		End If

	End Sub

	'--------------------------------------------------------------------------------------------
	' 機能: ＩＭＥをオフにする
	' 引数: なし
	'
	' 機能説明: ＩＭＥをオフにする
	' 備考: 2009/06/15追加
	'--------------------------------------------------------------------------------------------
	Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetEtc.DropDownOpening

		' Errors are ignored while the menu opens, so changing the IME mode can never stop the
		' menu from opening.
		On Error Resume Next

		If Me.ActiveControl Is Nothing Then
			'空の処理
		Else
			' When the menu opens with a plain TextBox active, its IME is disabled.
			If Me.ActiveControl.GetType.Name = "TextBox" Then
				Me.ActiveControl.ImeMode = System.Windows.Forms.ImeMode.Disable
			End If
		End If

		On Error GoTo 0

	End Sub

	Private Sub MenuToolBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSetEtcLoan.Click, mSetEtcStaff.Click, mSetEtcFuzoku.Click, mSetEtcShokeihi.Click, mSetEtcJibaiSet.Click, mSetEtcSetRikuunkyoku.Click, mSetEtcSetHensokuki.Click, mSetEtcSetNiniShurui.Click, mSetEtcSetNiniNenrei.Click, mSetEtcSetSobihin.Click, mSetEtcSetHaikiryoUnit.Click, mSetEtcSetCarName.Click, mSetEtcShireCarMente.Click, mSetEtcCustomerCarMente.Click
		Dim strCarNoRikuun As String
		Dim wrkClass As String
		Select Case CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
			Case mSetEtcLoan.Name, mSetEtcStaff.Name, mSetEtcFuzoku.Name, mSetEtcShokeihi.Name, mSetEtcSetRikuunkyoku.Name, mSetEtcSetHensokuki.Name, mSetEtcSetNiniShurui.Name, mSetEtcSetNiniNenrei.Name, mSetEtcSetSobihin.Name, mSetEtcSetHaikiryoUnit.Name, mSetEtcSetCarName.Name, mSetEtcJibaiSet.Name, mSetEtcCustomerCarMente.Name, mSetEtcShireCarMente.Name
				' The selected maintenance function runs only when P_GlobalMenuControlStart
				' returns True. After that, only the transport-bureau item needs extra work on
				' this form.
				If P_GlobalMenuControlStart(sender.name.ToString, Me) Then
					Select Case CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
						Case Me.mSetEtcSetRikuunkyoku.Name
							' The data database is closed, and the code for the current
							' transport-bureau text is captured before the combo is rebuilt. That
							' code is then used to restore the selection afterwards.
							Call S_JetMdbCloseDataMdb()

							wrkClass = CmbShitadoriCarNoRikuun.Text & ""
							strCarNoRikuun = P_GetCodeFrmComboBox9(wrkClass)
							' If the database cannot be reopened, the user is told and the form is
							' closed, because later steps depend on that connection.
							If P_JetMdbOpenDataMDB() = False Then
								wrkClass = "データベースOPENエラー" & vbCr & "処理を中止します。"
								Call S_MsgBox(wrkClass, "S", 1)
								Me.Close()
								Exit Sub
							End If

							' The combo is refilled from the reopened database, then its previous
							' selection is restored by code.
							Call S_SetComboBox_TblMfCarEtc(CmbShitadoriCarNoRikuun, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown) '2004/02/02 add すべてのときの統一化
							CmbShitadoriCarNoRikuun.Text = strCarNoRikuun & ""
					End Select
				End If
		End Select

	End Sub

	Private Sub S_CmdF10KeyRun()

	End Sub

	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		Select Case keyData
			' F10 is consumed here and returns True, so the base form never processes it. Every
			' other key goes through the normal handling.
			Case Keys.F10
				Call S_CmdF10KeyRun()
				Return True
			Case Else
				Return MyBase.ProcessCmdKey(msg, keyData)
		End Select
	End Function

	''' <summary>
	''' Keyboard version of the middle-click handler. It chooses the picker from the name of the
	''' active control instead of the mouse sender.
	''' </summary>
	Private Sub S_SetFromNrkHojoPre()
		Dim szActClass As String
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If

		PubIntControl2 = 0
		szActClass = Me.ActiveControl.Name
		Select Case szActClass
			Case "txtShidaroriCarShamei"
				PubIntControl2 = 1
			Case "txtShidaroriCarShashu"
				PubIntControl2 = 2
		End Select

		If PubIntControl2 <> 0 Then
			Call S_SetFromNrkHojo()
		End If

	End Sub

	'-----------------------------------------------------------------------------------
	'
	' 機能      : フォーカスのあるTextboxの値で名称（車製造者名称）をセットする
	' 返り値    : なし
	' 機能説明  :
	' 備考      :
	'
	' 画面パラメタ: ARG1 - 名称（不要)
	'
	' 作成日    :
	' 更新履歴  : 1.02.00  2005/10/24  「N」エラー対応(違反)
	'-----------------------------------------------------------------------------------
	Private Sub S_SetFromNrkHojo()
		Dim WkSho As String
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If

		' PubIntControl2 selects the dialog: 1 is the vehicle name picker and 2 is the vehicle
		' type picker. PubIntCtrl001 is set to 1 before either dialog opens.
		Select Case PubIntControl2
			Case 1      '// 車名
				PubIntCtrl001 = 1
				' The selection variable is cleared before the modal dialog opens, so an empty
				' value afterwards means nothing was chosen and the field is left alone.
				PubStrSelectIndex1 = ""
				ComFrmShameiLine.ShowInTaskbar = False
				ComFrmShameiLine.ShowDialog()
				'2003/04/11 ADD S [Exit Subのみはエラー]
				ComFrmMsgDummy.ShowDialog()
				' After the picker closes, a second modal dialog is shown, then this form is
				' reactivated before the result is read.
				Me.Activate()
				'2003/04/11 ADD E
				If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then
					txtShidaroriCarShamei.Text = PubStrSelectIndex1
				End If

			Case 2      '// 車種
				PubIntCtrl001 = 1
				' The current vehicle name is passed to the type picker through PubStrCtrl003.
				PubStrCtrl003 = Trim(txtShidaroriCarShamei.Text & Space(1))
				PubStrSelectIndex1 = ""
				PubStrSelectIndex2 = ""
				ComFrmShashuLine.ShowInTaskbar = False
				ComFrmShashuLine.ShowDialog()
				'2003/04/11 ADD S [Exit Subのみはエラー]
				ComFrmMsgDummy.ShowDialog()
				Me.Activate()
				'2003/04/11 ADD E
				If Trim(PubStrSelectIndex2 & Space(1)) <> "" Then
					txtShidaroriCarShamei.Text = PubStrSelectIndex1
					txtShidaroriCarShashu.Text = PubStrSelectIndex2
				End If

		End Select

	End Sub

End Class
