' Gives a vehicle sale form its pick-list input help and its unsaved-change test. A middle click,
' or a call to S_SetFromNrkHojoPre, turns one of four text boxes into a code in PubIntControl2.
' S_SetFromNrkHojo then opens the matching modal list and writes back what it returns in
' PubStrSelectIndex1/2. P_CheckChange compares the form against element (1) of the Pub arrays, and
' S_SetEnabled locks or unlocks the editable controls. Option Compare Text makes every string =
' and <> here case-insensitive, including the name matches and the change test.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Friend Class fSalecar
	Inherits System.Windows.Forms.Form
	
#Region "Windows フォーム デザイナで生成されたコード "
#End Region
	
	'DB構造変更関連            stf-------------------------------------------------------------------------
	Private Sub TextBox_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSobihin.MouseUp, txtCarShamei.MouseUp, txtCarShashu.MouseUp, txtColor.MouseUp
		
		' Input help only runs in job modes 2 and 3; any other mode leaves PubIntControl2
		' untouched.
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If
		' Reset first so that any button other than Middle leaves 0 and opens no dialog.
		PubIntControl2 = 0
		
		' Only the Middle case assigns a target; the other buttons are empty cases that fall
		' through with 0.
		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Left
			Case System.Windows.Forms.MouseButtons.Middle
				Dim LName As String
				' The Handles clause lists only TextBox controls, so sender is one of these four
				' boxes.
				LName = CType(sender, System.Windows.Forms.TextBox).Name
				
				If LName = txtSobihin.Name Then
					PubIntControl2 = 1
				ElseIf LName = txtCarShamei.Name Then 
					PubIntControl2 = 2
				ElseIf LName = txtCarShashu.Name Then 
					PubIntControl2 = 3
				ElseIf LName = txtColor.Name Then 
					PubIntControl2 = 4
				End If
			Case System.Windows.Forms.MouseButtons.Right
			Case System.Windows.Forms.MouseButtons.XButton1
			Case System.Windows.Forms.MouseButtons.XButton2
		End Select
		
		If PubIntControl2 <> 0 Then
			S_SetFromNrkHojo()
		End If
		
	End Sub
	
	''' <summary>
	''' Chooses the target from the focused control instead of the mouse sender, using the same 1-4
	''' codes.
	''' </summary>
	Private Sub S_SetFromNrkHojoPre()
		
		'実行判定
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If
		PubIntControl2 = 0
		
		Select Case Me.ActiveControl.Name
			Case "txtSobihin" : PubIntControl2 = 1
			Case "txtCarShamei" : PubIntControl2 = 2
			Case "txtCarShashu" : PubIntControl2 = 3
			Case "txtColor" : PubIntControl2 = 4
		End Select
		
		If PubIntControl2 <> 0 Then
			S_SetFromNrkHojo()
		End If
		
	End Sub
	
	''' <summary>
	''' Each case sets PubIntCtrl001 to pick the list the shared dialog shows. It clears
	''' PubStrSelectIndex1 beforehand, so an empty value afterwards means nothing was chosen and the
	''' box is left alone.
	''' </summary>
	Private Sub S_SetFromNrkHojo()
		'実行判定
		If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
			Exit Sub
		End If
		
		PubStrArg0 = ""
		Select Case PubIntControl2
			Case 1
				PubIntCtrl001 = 7
				PubStrSelectIndex1 = ""
				
				'装備品入力（複数行）
				ComFrmMfCarEtcLine.ShowInTaskbar = False
				ComFrmMfCarEtcLine.ShowDialog()
				
				'ダミーを表示
				ComFrmMsgDummy.ShowDialog()
				' The dummy dialog runs and Activate is called before any text is written, so
				' focus is back on this form when the result goes in.
				Activate()
				
				If PubStrSelectIndex1 <> "" Then
					'既入力の表示があるかを調べる
					'スペースは表示にカウントされないので除去すればよい
					If Trim(txtSobihin.Text & Space(1)) <> "" Then
						
						'入力位置の直前が","でない時は","を挿入する
						If txtSobihin.SelectionStart > 0 And txtSobihin.Text.Length >= txtSobihin.SelectionStart Then
							' Example: with text "A,B" and the caret at the end (SelectionStart
							' 3), the probe at position 3 is "B", so a leading comma is added. The
							' probe after the caret is empty, so no trailing comma is added, and
							' inserting X gives "A,B,X".
							If P_GetStringMid(txtSobihin.Text, txtSobihin.SelectionStart, 1) <> "," Then
								PubStrSelectIndex1 = "," & PubStrSelectIndex1
							End If
						End If
						
						'入力位置の直後が","でない時は","を挿入する
						If txtSobihin.SelectionStart + txtSobihin.Text.Length >= txtSobihin.SelectionStart Then
							If P_GetStringMid(txtSobihin.Text, txtSobihin.SelectionStart + txtSobihin.SelectionLength + 1, 1) <> "," And P_GetStringMid(txtSobihin.Text, txtSobihin.SelectionStart + txtSobihin.SelectionLength + 1, 1) <> "" Then
								PubStrSelectIndex1 = PubStrSelectIndex1 & ","
							End If
						End If
						' SelectedText replaces the current selection, or inserts at the caret
						' when nothing is selected.
						txtSobihin.SelectedText = PubStrSelectIndex1
					Else
						txtSobihin.SelectedText = PubStrSelectIndex1
					End If
				End If
				
			Case 2
				PubIntCtrl001 = 1
				PubStrSelectIndex1 = ""
				
				'車名選択画面へ
				ComFrmShameiLine.ShowInTaskbar = False
				ComFrmShameiLine.ShowDialog()
				
				'ダミーを表示
				ComFrmMsgDummy.ShowDialog()
				Activate()
				
				If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then
					txtCarShamei.Text = PubStrSelectIndex1
				End If
				
			Case 3
				PubIntCtrl001 = 1
				' Passes the current car name, trimmed, to the dialog through PubStrCtrl003.
				PubStrCtrl003 = Trim(txtCarShamei.Text & Space(1))
				PubStrSelectIndex1 = ""
				PubStrSelectIndex2 = ""
				
				'車種選択画面へ
				ComFrmShashuLine.ShowInTaskbar = False
				ComFrmShashuLine.ShowDialog()
				
				'ダミーを表示
				ComFrmMsgDummy.ShowDialog()
				Activate()
				
				' Only a non-empty second result counts. When it does, the name box is overwritten
				' as well, so picking a type also replaces the name.
				If Trim(PubStrSelectIndex2 & Space(1)) <> "" Then
					txtCarShamei.Text = PubStrSelectIndex1
					txtCarShashu.Text = PubStrSelectIndex2
				End If
				
			Case 4
				' Reuses the dialog from case 1 with another mode, but here the whole colour text
				' is replaced rather than inserted at the caret.
				PubIntCtrl001 = 3200
				PubStrSelectIndex1 = ""
				
				ComFrmMfCarEtcLine.ShowInTaskbar = False
				ComFrmMfCarEtcLine.ShowDialog()
				
				'ダミーを表示
				ComFrmMsgDummy.ShowDialog()
				Activate()
				
				If PubStrSelectIndex1 <> "" Then
					txtColor.Text = PubStrSelectIndex1
				End If
				
		End Select
	End Sub
	
	''' <summary>
	''' Returns True when any field differs from its stored value. The result starts as True and
	''' each mismatch exits at once, so False is reached only when every comparison matches.
	''' </summary>
	Private Function P_CheckChange() As Boolean
		
		P_CheckChange = True
		
		If PubStr新中区分(1) <> CmbShinChuKbn.SelectedIndex.ToString Then
			Exit Function
		Else
			If Not (Trim(PubInt参照車両KEY(1) & "") = Trim(lblShireSharyoKey.Text & "")) Then
				Exit Function
			End If
		End If
		
		
		If PubStr非課税他4名称(1) <> txtHikazeiYobiNm4.Text Then
			Exit Function
		Else
			' A blank or non-numeric amount counts as a change even when the stored amount is
			' zero.
			If IsNumeric(txtHikazeiYobiKin4.Text) Then
				If PubDec非課税他4(1) <> CDec(txtHikazeiYobiKin4.Text) Then
					Exit Function
				End If
			Else
				Exit Function
			End If
		End If
		
		If PubStr車名(1) <> txtCarShamei.Text Then
			Exit Function
		End If
		If PubStr車種(1) <> txtCarShashu.Text Then
			Exit Function
		End If
		If PubStrグレード(1) <> txtGrade.Text Then
			Exit Function
		End If
		If PubStr塗色(1) <> txtColor.Text Then
			Exit Function
		End If
		
		' A stored display string takes priority and is compared as text. Otherwise the values are
		' compared as numbers, so stored 1500 and text "1500.0" match, while a blank box counts as
		' changed.
		If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
			If PubStrSoHaikiryoView1(1) <> txtHaikiryo.Text Then
				Exit Function
			End If
		Else
			If IsNumeric(Trim(txtHaikiryo.Text & Space(1))) = True Then
				If PubDblSoHaikiryo1(1) <> CDbl(txtHaikiryo.Text) Then
					Exit Function
				End If
			Else
				Exit Function
			End If
		End If
		
		If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
			If PubStrSoHaikiryoView2(1) <> txtHaikiryo2.Text Then
				Exit Function
			End If
		Else
			If IsNumeric(Trim(txtHaikiryo2.Text & Space(1))) = True Then
				If PubDblSoHaikiryo2(1) <> CDbl(txtHaikiryo2.Text) Then
					Exit Function
				End If
			Else
				Exit Function
			End If
		End If
		
		' Combo box text passes through P_GetTextFrmComboBox before comparison, so the stored
		' value is matched against that result and not against the raw display text.
		If PubStrHaikiryoUnit1(1) <> P_GetTextFrmComboBox(CmbHaikiryoUnit.Text & "") Then
			Exit Function
		End If
		If PubStrHaikiryoUnit2(1) <> P_GetTextFrmComboBox(CmbHaikiryoUnit2.Text & "") Then
			Exit Function
		End If
		
		If CStr(PubIntドア(1)) <> txtDoor.Text Then
			Exit Function
		End If
		If PubStr変速器(1) <> P_GetTextFrmComboBox(CmbHensokuki.Text & "") Then
			Exit Function
		End If
		If PubStr型式(1) <> txtKatashiki.Text Then
			Exit Function
		End If
		' Line breaks are stripped from the multi-line equipment text before it is compared.
		If PubStr装備品(1) <> P_GetDeleteCrCode(txtSobihin.Text & "", "") Then
			Exit Function
		End If
		
		' Amounts are compared as CStr text. A stored 1500000 against a box showing "1,500,000"
		' therefore counts as a change.
		If CStr(PubDecSharyoHontaiKin(1)) <> txtSharyoHontaiKin.Text Then
			Exit Function
		End If
		If CStr(PubDec自動車取得税(1)) <> txtJidoushaShtokuTaxkin.Text Then
			Exit Function
		End If
		
		If PubStr陸運局(1) <> P_GetTextFrmComboBox(CmbRikuunKyoku.Text & "") Then
			Exit Function
		End If
		If PubStr番号1(1) <> txtNumber1.Text Then
			Exit Function
		End If
		If PubStr記号(1) <> txtNumberKigo.Text Then
			Exit Function
		End If
		If PubStr番号2(1) <> txtNumber2.Text Then
			Exit Function
		End If
		If PubStr車台番号(1) <> txtShadaiBango.Text Then
			Exit Function
		End If
		
		If PubStr元号(1) <> CmbGengo.SelectedIndex Then
			Exit Function
		End If
		If PubStrNenshiki_Keishiki(1) <> Trim(txtNenshiki_Katashiki.Text & Space(1)) Then
			Exit Function
		End If
		
		If PubStr型式指定番号(1) <> Trim(txtKatashikiNo.Text & "") Then
			Exit Function
		End If
		If PubStrW類別(1) <> Trim(txtRuibetsuNo.Text & "") Then
			Exit Function
		End If
		If PubStrGendokiKatashiki(1) <> Trim(txtGendokiKatashiki.Text & "") Then
			Exit Function
		End If
		
		If PubStrSokoKyori(1) <> txtSokoKyori.Text Then
			Exit Function
		End If
		
		If PubStr車検有効期限(1) <> txtShakenYukoKigen.Text Then
			Exit Function
		End If
		
		If PubStr点検記録簿有無(1) <> CStr(CmbTenkenboUmu.SelectedIndex) Then
			Exit Function
		End If
		
		If PubStr仕様区分(1) <> CmbSiyoKubun.Text Then
			Exit Function
		End If
		
		If PubStrShuHukuUmu(1) <> CStr(CmbShuHukuUmu.SelectedIndex) Then
			Exit Function
		End If
		
		' Reached only when every stored value matched the form.
		P_CheckChange = False
		
	End Function
	
	''' <summary>
	''' Sets Enabled on every editable field and on the fetch and clear buttons with the same flag.
	''' </summary>
	Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)
		
		CmdGetShadaiHead.Enabled = InBlnEnabled   '年式・車台番号登録ボタン
		CmbShinChuKbn.Enabled = InBlnEnabled
		txtKatashikiNo.Enabled = InBlnEnabled     '型式指定番号
		txtRuibetsuNo.Enabled = InBlnEnabled      'Ｗ類別
		txtHaikiryo2.Enabled = InBlnEnabled       '排気量B
		CmbHaikiryoUnit2.Enabled = InBlnEnabled   '排気量B単位
		txtGendokiKatashiki.Enabled = InBlnEnabled '原動機型式
		txtCarShamei.Enabled = InBlnEnabled
		txtCarShashu.Enabled = InBlnEnabled
		txtGrade.Enabled = InBlnEnabled
		txtColor.Enabled = InBlnEnabled
		txtHaikiryo.Enabled = InBlnEnabled
		CmbHaikiryoUnit.Enabled = InBlnEnabled
		txtDoor.Enabled = InBlnEnabled
		CmbHensokuki.Enabled = InBlnEnabled
		txtKatashiki.Enabled = InBlnEnabled
		txtSobihin.Enabled = InBlnEnabled
		txtSharyoHontaiKin.Enabled = InBlnEnabled
		txtJidoushaShtokuTaxkin.Enabled = InBlnEnabled
		txtHikazeiYobiKin4.Enabled = InBlnEnabled
		txtHikazeiYobiNm4.Enabled = InBlnEnabled
		CmbRikuunKyoku.Enabled = InBlnEnabled
		txtNumber1.Enabled = InBlnEnabled
		txtNumberKigo.Enabled = InBlnEnabled
		txtNumber2.Enabled = InBlnEnabled
		txtShadaiBango.Enabled = InBlnEnabled
		CmbGengo.Enabled = InBlnEnabled
		txtNenshiki_Katashiki.Enabled = InBlnEnabled
		txtSokoKyori.Enabled = InBlnEnabled
		txtShakenYukoKigen.Enabled = InBlnEnabled
		CmbTenkenboUmu.Enabled = InBlnEnabled
		CmbSiyoKubun.Enabled = InBlnEnabled
		CmbShuHukuUmu.Enabled = InBlnEnabled
		
		CmdGetZaikoCar.Enabled = InBlnEnabled
		CmdClear.Enabled = InBlnEnabled
		' Cancel is hidden when disabling but is not shown again when enabling; other code must
		' restore it.
		If InBlnEnabled = False Then
			CmdCancel.Visible = False
		End If
		
	End Sub
	
End Class
