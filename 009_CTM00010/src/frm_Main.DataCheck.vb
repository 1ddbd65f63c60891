Option Strict Off
Option Explicit On
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	
	'********************************************************************************
	'機能      : データチェック処理
	'
	'返り値    : True  = OK, False = NG
	'
	'機能説明  : 画面のデータの整合性チェックを行う
	'********************************************************************************
	Private Function P_DataCheck(ByVal InIntCheckMode As Integer) As Boolean
		
		' Declared as Object so that the field blocks below can share one variable across
		' different text boxes; with Option Strict Off, calls such as .text and .Focus() on it are
		' resolved at run time.
		Dim ObjCtl As Object 'コントロールオブジェクト
		' Receives the character count from Len, which returns Integer and is narrowed to Short
		' here.
		Dim ShortLen As Short
		Dim StrMsg As String 'メッセージ
		' Holds the label for the newly selected closing day, built from
		' CmbBillShimeDay.SelectedIndex in the closing-day warning.
		Dim StrMenzei As String
		' Holds the label for the previous closing day, built from ObjIntOldBillShimeDay for the
		' same warning.
		Dim StrShimebi As String
		Dim StrMail As String
		Dim StrBillKubunOrg As String
		' The sales table to count in, chosen from ComMjVariable.PubIntProductOfKind; an empty
		' value means the count is skipped.
		Dim StrTableName As String
		' Holds the WHERE clause passed with a table name to ComMjOLE.P_GetRecCount, which returns
		' the matching row count.
		Dim StrOmitWhere As String
		' The code is read from the combo text once, before any field check. All billing-kind
		' tests below compare this value.
		StrBillKubunOrg = ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text)
		
        '20130701
        P_DataCheck = False '初期化

		'１．フォーム上の画面項目をチェックする
		'全てラベル以外について検証を行います。
		If InIntCheckMode <> 4 Then
			'顧客名
			ObjCtl = txtCutomerName
			' Appending a space forces a string even if Text is Nothing. Trim then drops that
			' space, and the trimmed value is written back to the control.
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			' Each field block below follows the same pattern: trim and write back, run a checker
			' with a label and a limit, and on failure put focus on the box and jump to CheckErr.
			' The first failing field stops the check, so later fields are left as they were. Only
			' this call passes True as the last argument; the other P_CheckString calls pass
			' False.
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "顧客名", 60, True) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'所属名
			ObjCtl = txtCustomerGroupName
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "所属名", 60, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'カナ顧客名
			ObjCtl = txtCustomerKana
			' The kana name gets no error check. The text is replaced by what these two helpers
			' return, and no message is shown.
			ObjCtl.text = MjComStringProc.P_GetFuriganaString(ObjCtl.text) 
			' The cut to 15 comes after the conversion, so the limit applies to the converted
			' text.
			ObjCtl.text = MjComStringProc.P_GetStringLeft((ObjCtl.text), 15) 
			
			
			'担当者名
			ObjCtl = txtCustomerStaffName
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "担当者名", 40, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'誕生日
			ObjCtl = txtCustomerBD
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If ObjCtl.text = "" Then
				'ブランクの場合は何もしない
			Else
				' A blank birthday never reaches the range check. Any other text must pass
				' P_CheckDateRangeExt with the bounds 0 and 1200.
				If MjComStringProc.P_CheckDateRangeExt((ObjCtl.text), 0, 1200, "誕生日") = False Then
					ObjCtl.Focus()
					GoTo CheckErr
				End If
			End If
			
			
			'郵便番号
			ObjCtl = txtPostNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If ObjCtl.text = "" Then
				'ブランクの場合は何もしない
			Else
				
				'20051028
				ShortLen = Len((ObjCtl.text))
				' Blank text was already routed to the empty branch above, so ShortLen is at least
				' 1 when it reaches this test.
				If ShortLen <> 0 Then
					' Len counts characters. For example, "1234567" is 7 and passes, while
					' "123-4567" is 8 and fails.
					If ShortLen > 7 Then
						StrMsg = "郵便番号 は " & (7) & " 文字までしか入力できません。"
						ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
						ObjCtl.Focus()
						GoTo CheckErr
					End If
				End If
				'辞書に存在するか？
				If (MjComTranslator.P_GetTransPostNoPrefCityNm(Trim(ObjCtl.Text & Space(1)), Trim(Me.txtCityCd.Text & Space(1)), 0)) = "" Then
					'相違時はメッセージを表示するのみで抹消はしない
					StrMsg = "入力された 郵便番号 は辞書に存在しません。"
					' The lookup also receives the trimmed city code from txtCityCd. An empty
					' result counts as not found, and the save is refused.
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					ObjCtl.Focus()
					GoTo CheckErr
				End If
				
				
			End If
			'町域名
			ObjCtl = txtChoikiName
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "町域名", 50, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'番地等
			ObjCtl = txtBanchi
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "番地等", 50, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'ビル名
			ObjCtl = txtBuillName
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "ビル名", 50, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			''20030702 顧客（個人）にも部屋番号を追加
			'部屋番号
			ObjCtl = txtRoomNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "部屋番号", 20, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			
			'電話番号
			ObjCtl = txtTelNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			' Phone, FAX, mobile and work phone numbers go through P_CheckTelephoneString with a
			' limit of 15, while the extension uses the plain string check.
			If MjComStringProc.P_CheckTelephoneString((ObjCtl.text), 1, "電話番号", 15, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			''20030810 内線E
			'内線番号
			ObjCtl = txtTel_InSideNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "内線番号", 15, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'FAX番号
			ObjCtl = txtTel_FaxNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckTelephoneString((ObjCtl.text), 1, "FAX番号", 15, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'携帯電話番号
			ObjCtl = txtTel_CellNo
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckTelephoneString((ObjCtl.text), 1, "携帯電話番号", 15, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			''２０１３０２２６
			'******************************************************************************
			'********　             メールアドレス２                               	　　　********
			'******************************************************************************
			If Trim(txtE_Mail1.Text & Space(1)) = "" Then
				'上がブランクの時
				If Trim(txtE_Mail2.Text & Space(1)) = "" Then
					'下がブランクの時はOK
				Else
					'下がセットされている時はNG
					StrMsg = "メールアドレスのドメイン部（下）を設定した場合はアカウント部（上）も設定して下さい。"
					' The two halves must be both blank or both set. Focus goes to the top box
					' when only the lower one is filled.
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					txtE_Mail1.Focus()
					GoTo CheckErr
				End If
			Else
				'上がブランクでなければ
				If Trim(txtE_Mail2.Text & Space(1)) = "" Then
					'下がブランクの時はNG
					StrMail = "メールアドレスのアカウント部（上）を設定した場合は、ドメイン部（下）も設定して下さい。"
					' When only the top half is set, focus goes to the lower box. StrMail is used
					' only to carry this message.
					ComMjMsgBox.S_MsgBox(StrMail, "S", 1)
					txtE_Mail2.Focus()
					GoTo CheckErr
				Else
					'下がセットされていればOK
				End If
			End If
			'Email上１
			ObjCtl = txtE_Mail1
			' The pairing test above trims its own copies, so it gives the same result as it would
			' after this write-back.
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "Email上", 255, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'Email上２
			ObjCtl = txtE_Mail2
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "Email下", 255, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'１，２共にブランクの時はOK
			If Trim(txtE_Mail1.Text & Space(1)) = "" And Trim(txtE_Mail2.Text & Space(1)) = "" Then
				'正しい。
			Else
				'メールアドレスの形式のチェックを行う
				If MjComFunc.P_CheckMailAdress2(txtE_Mail1.Text, txtE_Mail2.Text, 513) = False Then
					' This format check runs only when at least one half is set; after the pairing
					' test, that means both are set.
					StrMsg = "メールアドレスに誤りがあります。"
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					txtE_Mail1.Focus()
					GoTo CheckErr
				End If
			End If
			'５／５
			'******************************************************************************
			'********　              携帯メールアドレス２                              ********
			'******************************************************************************
			If Trim(txtE_MailCell1.Text & Space(1)) = "" Then
				'上がブランクの時
				If Trim(txtE_MailCell2.Text & Space(1)) = "" Then
					'下がブランクの時はOK
				Else
					'下がセットされている時はNG
					StrMsg = "携帯メールアドレスのドメイン部（下）を設定した場合はアカウント部（上）も設定して下さい。"
					' The mobile address pair follows the same both-or-neither rule as the regular
					' address.
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					txtE_MailCell1.Focus()
					GoTo CheckErr
				End If
			Else
				'上がブランクでなければ
				If Trim(txtE_MailCell2.Text & Space(1)) = "" Then
					'下がブランクの時はNG
					StrMsg = "携帯メールアドレスのアカウント部（上）を設定した場合は、ドメイン部（下）も設定して下さい。"
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					txtE_MailCell2.Focus()
					GoTo CheckErr
				Else
					'下がセットされていればOK
				End If
			End If
			'Email上１
			ObjCtl = txtE_MailCell1
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "携帯Email上", 255, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'Email上２
			ObjCtl = txtE_MailCell2
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "携帯Email下", 255, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'１，２共にブランクの時はOK
			If Trim(txtE_MailCell1.Text & Space(1)) = "" And Trim(txtE_MailCell2.Text & Space(1)) = "" Then
				'正しい。
			Else
				''メールアドレスの形式のチェックを行う
				If MjComFunc.P_CheckMailAdress2(txtE_MailCell1.Text, txtE_MailCell2.Text, 513) = False Then
					' The message matches the one for the regular address, but focus goes to the
					' mobile top box.
					StrMsg = "メールアドレスに誤りがあります。"
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					txtE_MailCell1.Focus()
					GoTo CheckErr
				End If
			End If
			
			'******************************************************************************
			
			
			
			
			
			'勤務先名
			ObjCtl = txtWorkCompany
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "勤務先名", 50, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			
			'勤務先電話番号
			ObjCtl = txtWorkTel
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckTelephoneString((ObjCtl.text), 1, "勤務先電話番号", 15, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'勤務先所在地
			ObjCtl = txtWorkPlace
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			' This field uses P_CheckStringLenB with a limit of 100, unlike the other text fields.
			If MjComStringProc.P_CheckStringLenB((ObjCtl.text), 1, "勤務先所在地", 100, (False)) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			'20130723
			'請求区分
			'顧客コード　０の時はチェックしない
			If txtCustomerCd.Text <> "0" Then
				' These checks run only when the billing kind differs from ObjStrBillKubunOLD, and
				' never for customer code "0".
				If StrBillKubunOrg <> ObjStrBillKubunOLD Then
					'請求区分が顧客個人コードの場合は、
					If StrBillKubunOrg = "3" And (ObjStrBillKubunOLD = "1" Or ObjStrBillKubunOLD = "2") Then
						'請求先になっているかチェック
						StrOmitWhere = "WHERE ((TblMfCustomer.BillingCd=" & Val(txtCustomerCd.Text) & ") AND (TblMfCustomer.BillKubun='3') AND (TblMfCustomer.DeleteFlg='0')) "
						' Example: customer 120 switching from kind "1" to "3" is blocked if any
						' active customer of kind '3' has BillingCd 120. Val turns the code text
						' into a number, and text with no leading digits becomes 0.
						If ComMjOLE.P_GetRecCount("TblMfCustomer", StrOmitWhere) > 0 Then
							StrMsg = "編集中の顧客マスタを請求先に設定している顧客マスタのデータがあります。" & vbCrLf & "請求区分を " & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " にできません。"
							ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
							CmbBillKubun.Focus()
							GoTo CheckErr
						End If
						' Only product kinds 2 and 4 have a sales table to check. Any other kind
						' skips the unbilled-sales prompt.
						Select Case ComMjVariable.PubIntProductOfKind
							' Kind 2 counts TblDtOrderHanMain and kind 4 counts TblDtOrderMain.
							Case 2
								StrTableName = "TblDtOrderHanMain"
							Case 4
								StrTableName = "TblDtOrderMain"
							Case Else
								StrTableName = ""
						End Select
						If StrTableName <> "" Then
							'2016-12-26
							StrOmitWhere = "WHERE ((" & StrTableName & ".BillingCd=" & Val(txtCustomerCd.Text) & ") AND (" & StrTableName & ".BillKubun='3') AND (" & StrTableName & ".DatePrintSeikyusho='') AND (" & StrTableName & ".DeleteFlg='0')) "
							' Only rows of this customer as billing target with kind '3', an empty
							' DatePrintSeikyusho and DeleteFlg '0' count. At least one such row
							' triggers the Yes/No prompt.
							If ComMjOLE.P_GetRecCount(StrTableName, StrOmitWhere) > 0 Then
								StrMsg = "編集中の顧客マスタを請求先に設定している未請求の販売データがあります。" & vbCrLf & vbCrLf & "請求区分を " & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " に変更しますか？"
								' Answering No stops the save. Yes lets the remaining checks run.
								If ComMjMsgBox.P_MsgYorN(StrMsg, 1, 1) = False Then
									CmbBillKubun.Focus()
									GoTo CheckErr
								End If
							End If
						End If
					Else
						' This branch covers every other change of kind, for example "1" to "2",
						' "3" to "1", or a move to "3" from an old value other than "1" or "2".
						Select Case ComMjVariable.PubIntProductOfKind
							Case 2
								StrTableName = "TblDtOrderHanMain"
							Case 4
								StrTableName = "TblDtOrderMain"
							Case Else
								StrTableName = ""
						End Select
						If StrTableName <> "" Then
							' Counts only unbilled sales whose billing kind differs from the newly
							' chosen one.
							StrOmitWhere = "WHERE ((" & StrTableName & ".CustomerCd=" & Val(txtCustomerCd.Text) & ") AND (" & StrTableName & ".DatePrintSeikyusho='') AND (" & StrTableName & ".BillKubun<>'" & StrBillKubunOrg & "') AND (" & StrTableName & ".DeleteFlg='0')) "
							' Unlike the branch above, the count matches on CustomerCd, not
							' BillingCd. A match only warns, so Yes lets the change go on.
							If ComMjOLE.P_GetRecCount(StrTableName, StrOmitWhere) > 0 Then
								StrMsg = "編集中の顧客マスタを設定している未請求の販売データがあります。" & vbCrLf & vbCrLf & "未請求の販売データがある場合の 請求区分変更は推奨しません。" & vbCrLf & vbCrLf & "同一ユーザで請求区分の異なる顧客マスタを新規に作成するか" & vbCrLf & vbCrLf & "未請求のデータが無くなってから変更する事をお勧めします。" & vbCrLf & vbCrLf & "請求区分を " & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " に変更しますか？"
								If ComMjMsgBox.P_MsgYorN(StrMsg, 1, 1) = False Then
									CmbBillKubun.Focus()
									GoTo CheckErr
								End If
							End If
						End If
					End If
				Else
					'請求区分：銀行の時に締め日に相違があれば、
					If StrBillKubunOrg = "2" Then
						'締め日が変更されていたらチェック
						If ObjIntOldBillShimeDay <> CmbBillShimeDay.SelectedIndex Then
							'更に、0と31の差異だけなら、チェックしない
							If (ObjIntOldBillShimeDay = 31 Or ObjIntOldBillShimeDay = 0) And (CmbBillShimeDay.SelectedIndex = 31 Or CmbBillShimeDay.SelectedIndex = 0) Then
							Else
								'締め日が異なる場合は、警告する
								If ObjIntOldBillShimeDay = 31 Or ObjIntOldBillShimeDay = 0 Then
									' Index 0 and 31 both read as 末日, which is why a change
									' between just those two was skipped above. Example: old 15
									' and new 0 gives "15 日 から 末日".
									StrShimebi = "末日"
								Else
									StrShimebi = ObjIntOldBillShimeDay & " 日"
								End If
								' The new closing day is labelled the same way, from SelectedIndex
								' rather than from the combo text.
								If CmbBillShimeDay.SelectedIndex = 0 Or CmbBillShimeDay.SelectedIndex = 31 Then
									StrMenzei = "末日"
								Else
									StrMenzei = CmbBillShimeDay.SelectedIndex & " 日"
								End If
								' Here every kind other than 2 is checked against TblDtOrderMain.
								Select Case ComMjVariable.PubIntProductOfKind
									Case 2
										StrTableName = "TblDtOrderHanMain"
									Case Else
										StrTableName = "TblDtOrderMain"
								End Select
								' The count ignores BillKubun and matches unbilled, undeleted rows
								' for this customer code.
								StrOmitWhere = "WHERE ((" & StrTableName & ".CustomerCd=" & Val(txtCustomerCd.Text) & ") AND (" & StrTableName & ".DatePrintSeikyusho='') AND (" & StrTableName & ".DeleteFlg='0')) "
								If ComMjOLE.P_GetRecCount(StrTableName, StrOmitWhere) > 0 Then
									StrMsg = "編集中の顧客マスタを設定している未請求の販売データがあります。" & vbCrLf & vbCrLf & "未請求の販売データがある場合の 請求締日変更は推奨しません。" & vbCrLf & vbCrLf & "同一ユーザで請求締日の異なる顧客マスタを新規に作成するか" & vbCrLf & vbCrLf & "未請求のデータが無くなってから変更する事をお勧めします。" & vbCrLf & vbCrLf & "請求締日を " & StrShimebi & " から " & StrMenzei & " に変更しますか？"
									If ComMjMsgBox.P_MsgYorN(StrMsg, 1, 1) = False Then
										' Declining any of these prompts returns False with no
										' change made to the controls.
										CmbBillKubun.Focus()
										GoTo CheckErr
									End If
								End If
							End If
						End If
					End If
				End If
			End If
			' This block also runs for customer code "0". Only the self-target test inside it
			' skips code "0".
			If StrBillKubunOrg = "3" Then
				'請求先が０の時は
				If Trim(lblBillingCd.Text & Space(1)) = "0" Then
					' A kind "3" customer must have a billing target. A blank label trims to ""
					' rather than "0", so it skips this message and reaches the lookup below with
					' Val("") = 0.
					StrMsg = "請求区分が " & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " の場合は必ず請求先(顧客マスタ)を選択して下さい。"
					ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
					Me.CmbBillKubun.Focus()
					GoTo CheckErr
				Else
					'コードが０ではなく請求先コードと同じ場合
					'20130910
					If txtCustomerCd.Text <> "0" AndAlso txtCustomerCd.Text = Trim(lblBillingCd.Text & Space(1)) Then
						' A customer cannot be its own billing target. Code "0" is exempt from
						' this test, so for that code the lookup below still runs.
						StrMsg = "請求先コードが編集中のマスタコードと同じです。" & vbCrLf & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " の場合は他の請求先(顧客マスタ)を選択して下さい。"
						ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
						Me.CmbBillKubun.Focus()
						GoTo CheckErr
					End If
					'マスタを検索して存在すればOK.2005/02/07
					StrOmitWhere = "WHERE ((TblMfCustomer.CustomerCd=" & Val(lblBillingCd.Text) & ") AND (TblMfCustomer.BillKubun<>'3') AND (TblMfCustomer.DeleteFlg='0')) "
					' The target must exist, not be deleted, and not itself have kind '3', so a
					' kind "3" customer can never point to another kind "3" customer.
					If ComMjOLE.P_GetRecCount("TblMfCustomer", StrOmitWhere) < 1 Then
						StrMsg = "設定されている請求先は無効です。" & vbCrLf & "請求区分を変更するか、有効な請求先を選択して下さい。"
						ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
						Me.CmbBillKubun.Focus()
						GoTo CheckErr
					End If
				End If
				
			Else
				'請求区分が個人、法人で請求先にデータがあればクリア
				If Trim(lblBillingCd.Text & Space(1)) <> "0" And Trim(lblBillingCd.Text & Space(1)) <> "" Then
					' A target code is kept only for kind "3"; for any other kind, a code other
					' than "0" or blank must be cleared.
					StrMsg = "請求区分が " & ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " の場合は必ず請求先(顧客マスタ)をクリアします。" & vbCrLf & "宜しいですか？" & vbCrLf & vbCrLf & "[はい]：請求先をクリアして処理を続けます。" & vbCrLf & "[いいえ]:処理を中断し入力に戻ります。"
					If ComMjMsgBox.P_MsgYorN(StrMsg, 0, 1) = False Then
						Me.CmbBillKubun.Focus()
						GoTo CheckErr
					Else
						' The label is cleared here, before the remaining field checks. If a later
						' check fails, the label stays "0" even though the function returns False.
						lblBillingCd.Text = "0"
					End If
				End If
			End If
			
			'20030814
			'請求締日は末日限定
			If StrBillKubunOrg = "2" Then
			Else
				' The closing day is reset to index 0 for every kind except "2". The closing-day
				' comparison above only runs for kind "2", so this reset never triggers that
				' warning.
				If CmbBillShimeDay.SelectedIndex <> 0 Then
					CmbBillShimeDay.SelectedIndex = 0
				End If
			End If
			
			
			
			'備考
			ObjCtl = txtNotes
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			' Both note fields allow up to 1024 in their check.
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "備考", 1024, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			
			
			'社外秘備考
			ObjCtl = txtNotesSecret
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "社外秘備考", 1024, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			'経理連携CD
			ObjCtl = Me.txtKeiriCd
			ObjCtl.text = Trim(ObjCtl.text & Space(1)) 
			' This is the last field check in the non-delete path; reaching past it sets the
			' result to True.
			If MjComStringProc.P_CheckString((ObjCtl.text), 1, "経理連携CD", 20, False) = False Then
				ObjCtl.Focus()
				GoTo CheckErr
			End If
			
			
			
			
			
			
			
		Else
			'顧客コードが”０”以外で処理モードが削除処理の時は
			'請求区分が”１”又は”２”のデータが１件でもある場合は削除NG
			If txtCustomerCd.Text <> "0" Then
				' In delete mode, only the billing-target reference is checked, and only when the
				' stored old kind is "1" or "2". Text fields are neither trimmed nor validated.
				If ObjStrBillKubunOLD = "1" Or ObjStrBillKubunOLD = "2" Then
					'請求先になっているかチェック
					StrOmitWhere = "WHERE ((TblMfCustomer.BillingCd=" & Val(txtCustomerCd.Text) & ") AND (TblMfCustomer.BillKubun='3') AND (TblMfCustomer.DeleteFlg='0')) "
					If ComMjOLE.P_GetRecCount("TblMfCustomer", StrOmitWhere) > 0 Then
						StrMsg = "削除しようとしている顧客マスタを請求先に設定しているデータがあります。" & vbCrLf & "削除できません。"
						ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
						CmbBillKubun.Focus()
						GoTo CheckErr
					End If
				End If
			End If
		End If
		
		'正常終了
		P_DataCheck = True
		
' Every failed check jumps here with the result still False, as set at the start. Only the path
' that reaches the line above returns True.
CheckErr: 
		
		' No cleanup runs here. Fields trimmed, truncated or cleared earlier keep their new
		' values, whether the result is True or False.
		Exit Function
		
	End Function
	
End Class
