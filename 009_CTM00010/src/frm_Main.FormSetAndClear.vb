' Loads one customer row from TblMfCustomer into this form's controls, and resets those controls
' for a blank or partly kept entry. P_FormSet reads the row by customer code and fills text boxes
' directly. It turns stored codes into combo positions through ComMjComboBox.P_SearchComboCode and
' resolves prefecture, city and billing-customer details through lookup helpers that return
' tab-separated text. Both methods write the same form-level "old" fields (customer kind index,
' post number, bill kind, closing day) and the same 1-based control arrays for supplementary dates
' and flags, so the two must be kept in step when a field is added.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Returns True only when a row is found and filling reaches the end of the found branch. It
	''' returns False when no row matches or an error is caught by the outer Try. The reader and
	''' command are closed after that Try, so also after an error has been shown.
	''' </summary>
	Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
		
		Dim MyDate As Date = Now
		Dim I As Integer
		Dim WW_DateStr As String
		
		Dim SqlStr As String
		SqlStr = "SELECT TblMfCustomer.* "
		SqlStr = SqlStr & "FROM TblMfCustomer "
		
		SqlStr = SqlStr & "WHERE ("
		SqlStr = SqlStr & "TblMfCustomer.CustomerCd=?"
		SqlStr = SqlStr & ") "
		
		Dim Cmd As New OleDb.OleDbCommand(SqlStr, PubCnDat)
		' OleDb binds by the position of each ? placeholder, so the name given here does not
		' matter; the order of parameters does.
		Cmd.Parameters.AddWithValue("@CustomerCd", InStrIndex)
		Dim PubDr As OleDb.OleDbDataReader = Cmd.ExecuteReader
		
		Try
			' Only the first row is used; HasRows tells whether the query returned anything at
			' all.
			PubDr.Read()
			If PubDr.HasRows Then
				' Concatenating "" turns a null column into an empty string; the same idiom is
				' used for every column below.
				txtCustomerCd.Text = PubDr.Item("CustomerCd") & ""
				CmbKbnTraide.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("KbnTraide"), CmbKbnTraide)
				CmbKbnCustomer.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("KbnCustomer"), CmbKbnCustomer)
				ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
				txtCutomerName.Text = PubDr.Item("CutomerName") & ""
				txtCustomerKana.Text = PubDr.Item("CustomerKana") & ""
				txtCustomerGroupName.Text = PubDr.Item("CustomerGroupName") & ""
				txtCustomerStaffName.Text = PubDr.Item("CustomerStaffName") & ""
				txtCustomerBD.Text = P_DateFormatFrmYYYYMMDD(PubDr.Item("CustomerBD") & "")
				txtPostNo.Text = PubDr.Item("PostNo") & ""
				ObjstrOldPOST_NO = PubDr.Item("PostNo") & ""
				' A blank or null city code is shown as "0", the same value S_FormClear uses for
				' no city.
				If Trim(PubDr.Item("CityCd") & Space(1)) = "" Then
					txtCityCd.Text = "0"
				Else
					txtCityCd.Text = PubDr.Item("CityCd") & ""
				End If
				
				Dim TempBuf As String
				' The lookup returns the prefecture and city names separated by a tab, for example
				' "P" & vbTab & "C" gives P and C. An empty result splits into one empty element,
				' so both names end up blank.
				TempBuf = P_GetTransPostNoPrefCityNm(txtPostNo.Text & "", txtCityCd.Text & "", 6)
				Dim wstr() As String = TempBuf.Split(vbTab)
				
				If UBound(wstr) >= 0 Then
					txtPrefName.Text = wstr(0)
				Else
					txtPrefName.Text = ""
				End If
				If UBound(wstr) >= 1 Then
					txtCityName.Text = wstr(1)
				Else
					txtCityName.Text = ""
				End If
				
				txtChoikiName.Text = PubDr.Item("ChoikiName") & ""
				txtBanchi.Text = PubDr.Item("Banchi") & ""
				txtBuillName.Text = PubDr.Item("BuillName") & ""
				txtRoomNo.Text = PubDr.Item("RoomNo") & ""
				txtTelNo.Text = PubDr.Item("TelNo") & ""
				txtTel_InSideNo.Text = PubDr.Item("Tel_InSideNo") & ""
				txtTel_CellNo.Text = PubDr.Item("Tel_CellNo") & ""
				txtTel_FaxNo.Text = PubDr.Item("Tel_FaxNo") & ""
				txtE_Mail1.Text = PubDr.Item("E_Mail1") & ""
				txtE_Mail2.Text = PubDr.Item("E_Mail2") & ""
				CmbE_MailKbn.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("E_MailKbn") & "", CmbE_MailKbn)
				txtE_MailCell1.Text = PubDr.Item("E_MailCell1") & ""
				txtE_MailCell2.Text = PubDr.Item("E_MailCell2") & ""
				CmbE_MailCellKbn.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("E_MailCellKbn") & "", CmbE_MailCellKbn)
				txtWorkCompany.Text = PubDr.Item("WorkCompany") & ""
				txtWorkPlace.Text = PubDr.Item("WorkPlace") & ""
				txtWorkTel.Text = PubDr.Item("WorkTel") & ""
				CmbAtenaKbn1.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("AtenaKbn1") & "", CmbAtenaKbn1)
				CmbAtenaNenga.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("AtenaNenga") & "", CmbAtenaNenga)
				CmbAtenaShochu.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("AtenaShochu") & "", CmbAtenaShochu)
				CmbAtenaEvent.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("AtenaEvent") & "", CmbAtenaEvent)
				
				' lnk請求但し書き
				ToolTip1.SetToolTip(lblBillKubun2Nm, Nothing)
				
				' A bill kind of "0" or blank is shown as kind 1 with billing code "0" and empty
				' billing labels.
				If Trim((PubDr.Item("BillKubun") & "")) = "0" Or Trim((PubDr.Item("BillKubun") & "")) = "" Then
					CmbBillKubun.SelectedIndex = ComMjComboBox.P_SearchComboCode(1, CmbBillKubun)
					lblBillingNameALL.Text = P_GetTransCustomer("1", 3)
					ObjStrBillKubunOLD = "1"
					lblBillingCd.Text = "0"
					lblBillingNameALL.Text = ""
					lblBillKubun2Nm.Text = ""
					
				Else
					
					CmbBillKubun.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("BillKubun") & "", CmbBillKubun)
					ObjStrBillKubunOLD = PubDr.Item("BillKubun")
					lblBillingCd.Text = PubDr.Item("BillingCd") & ""
					' Appending a space before Trim means an empty billing code also differs from
					' "0" and goes to the lookup branch.
					If Trim(lblBillingCd.Text & Space(1)) <> "0" Then
						lblBillingNameALL.Text = P_GetTransCustomer(PubDr.Item("BillingCd") & "", 3)
						TempBuf = P_GetTransCustomer(PubDr.Item("BillingCd") & "", 6)
						' Mode 6 decides the branch. When it returns "0" or empty, the label shows
						' kind 1. Otherwise mode 8 returns the kind code and closing day separated
						' by a tab, and the closing day appears as a tooltip only when the kind
						' name equals the constant for "2".
						If TempBuf = "0" Or TempBuf = "" Then
							lblBillKubun2Nm.Text = P_GetTransBillKubun("1")
						Else
							
							TempBuf = P_GetTransCustomer(PubDr.Item("BillingCd") & "", 8)
							
							wstr = TempBuf.Split(vbTab)
							If UBound(wstr) >= 0 Then
								lblBillKubun2Nm.Text = P_GetTransBillKubun(wstr(0))
								
							End If
							If Trim(lblBillKubun2Nm.Text & "") = P_GetBillKubnFrmConst("2") Then
								If UBound(wstr) >= 1 Then
									ToolTip1.SetToolTip(lblBillKubun2Nm, "締日:" & wstr(1))
								End If
							End If
						End If
					Else
						lblBillingNameALL.Text = ""
						lblBillKubun2Nm.Text = ""
						
					End If
				End If
				
				txtNotes.Text = PubDr.Item("Notes") & ""
				txtNotesSecret.Text = PubDr.Item("NotesSecret") & ""
				txtKeiriCd.Text = PubDr.Item("KeiriCd") & ""
				CmbBlanch.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("BlanchNo") & "", CmbBlanch)
				CmbStaff.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("StaffCd") & "", CmbStaff)
				txtDeleteFlg.Text = PubDr.Item("DeleteFlg") & ""
				' TextYobi1 holds the payment-kind code; a non-numeric value falls back to the
				' first entry.
				If IsNumeric(Trim(PubDr.Item("TextYobi1").ToString & "")) Then
					CmbNyukinKbn.SelectedIndex = ComMjComboBox.P_SearchComboCode(PubDr.Item("TextYobi1").ToString, CmbNyukinKbn)
				Else
					CmbNyukinKbn.SelectedIndex = 0
				End If
				
				txtCreateInfo.Text = " 作成者:" & PubDr.Item("CreateUser") & " 作成日時:" & PubDr.Item("CreateDay") & " 更新者:" & PubDr.Item("UpdateUser") & " 更新日時:" & PubDr.Item("UpdateDay")
				
				Try
					' The stored closing day is used directly as the list position. A value beyond
					' the combo's items makes the SelectedIndex setter throw, and the Catch resets
					' it to 0.
					If IsNumeric(Trim(PubDr.Item("BillShimeDay") & "")) Then
						
						CmbBillShimeDay.SelectedIndex = PubDr.Item("BillShimeDay")
					Else
						
						CmbBillShimeDay.SelectedIndex = 0
						
					End If
				Catch ex As Exception
					
					CmbBillShimeDay.SelectedIndex = 0
				End Try
				ObjIntOldBillShimeDay = CmbBillShimeDay.SelectedIndex
				
				
				' Column names are built from the loop index: Date1, Date2 and so on, but
				' EtcFlg01, DateSta01 and DateEnd01 with two digits. Each array is used from
				' element 1. An error here, such as a missing column, is only printed to the debug
				' output and the method still returns True.
				Try
					
					'コントロールに画面に表示するデータの取得、セットを行う
					
					'補足説明日情報
					'-------------------------------
					For I = 1 To UBound(ObjtxtDate)
						If P_IsDate(Trim(PubDr.Item("Date" & CStr(I)) & "")) = True Then
							ObjtxtDate(I).Text = P_DateFormat2(Trim(PubDr.Item("Date" & CStr(I)) & ""), 0)
							
						Else
							
							ObjtxtDate(I).Text = ""
						End If
					Next 
					
					For I = 1 To UBound(ObjChkEtcFlg)
						
						' Only the text "1" checks the box; any other value, including null,
						' clears it.
						If Trim(PubDr.Item("EtcFlg" & P_NumFormatVB(I, "00")) & "") = "1" Then
							
							ObjChkEtcFlg(I).Checked = True
						Else
							ObjChkEtcFlg(I).Checked = False
						End If
					Next 
					
					For I = 1 To UBound(ObjtxtDateSta)
						If P_IsDate(Trim(PubDr.Item("DateSta" & P_NumFormatVB(I, "00")) & "")) = True Then
							ObjtxtDateSta(I).Text = P_DateFormat2(Trim(PubDr.Item("DateSta" & P_NumFormatVB(I, "00")) & ""), 0)
						Else
							ObjtxtDateSta(I).Text = ""
						End If
					Next 
					
					For I = 1 To UBound(ObjtxtDateEnd)
						If P_IsDate(Trim(PubDr.Item("DateEnd" & P_NumFormatVB(I, "00")) & "")) = True Then
							ObjtxtDateEnd(I).Text = P_DateFormat2(Trim(PubDr.Item("DateEnd" & P_NumFormatVB(I, "00")) & ""), 0)
						Else
							ObjtxtDateEnd(I).Text = ""
						End If
					Next 
					
					
					
				Catch ex As Exception
					Debug.Print(ex.Message.ToString)
				End Try
				P_FormSet = True
			Else
				
			End If
			
		Catch ex As Exception
			' Shows the error to the user; the function result stays False.
			S_MsgBox(ex.Message.ToString & vbCrLf, "S", 1)
		End Try
		
		PubDr.Close()
		Cmd.Dispose()
	End Function
	
	
	
	''' <summary>
	''' With InClearMode False, only the customer code, creation info, delete flag and info label
	''' are reset and all other input is kept. With True, every field is cleared and the stored
	''' initial combo selections are applied.
	''' </summary>
	Private Sub S_FormClear(ByVal InClearMode As Boolean)
		
		Dim ComboStr() As String
		Dim I As Integer
		
		
		
		Dim TempStr As String
		
		
		
		txtCustomerCd.Text = "0"
		txtCreateInfo.Text = ""
		txtDeleteFlg.Text = "0"
		
		If InClearMode = True Then
			'全てクリア
			txtPrefName.Text = ""
			txtCutomerName.Text = ""
			txtCustomerGroupName.Text = ""
			txtCustomerStaffName.Text = ""
			txtCustomerKana.Text = ""
			txtPostNo.Text = ""
			'郵便番号が重複する時に運送会社が選択入力画面を表示したかどうかのフラグをクリア
			ObjstrOldPOST_NO = ""
			txtCityCd.Text = "0"
			txtCityName.Text = ""
			txtChoikiName.Text = ""
			txtBanchi.Text = ""
			txtBuillName.Text = ""
			txtRoomNo.Text = ""
			txtTelNo.Text = ""
			txtTel_FaxNo.Text = ""
			txtE_Mail1.Text = ""
			txtE_Mail2.Text = ""
			txtNotes.Text = ""
			txtNotesSecret.Text = ""
			txtKeiriCd.Text = ""
			
			
			
			
			
			
			CmbKbnTraide.SelectedIndex = 0
			CmbKbnCustomer.SelectedIndex = 0
			ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
			txtCustomerBD.Text = ""
			txtTel_InSideNo.Text = ""
			txtTel_CellNo.Text = ""
			txtWorkCompany.Text = ""
			txtWorkPlace.Text = ""
			txtWorkTel.Text = ""
			' Both mail-kind combos default to their second entry rather than the first.
			CmbE_MailKbn.SelectedIndex = 1
			CmbE_MailCellKbn.SelectedIndex = 1
			txtE_MailCell1.Text = ""
			txtE_MailCell2.Text = ""
			CmbAtenaKbn1.SelectedIndex = 0
			CmbAtenaNenga.SelectedIndex = 0
			CmbAtenaShochu.SelectedIndex = 0
			CmbAtenaEvent.SelectedIndex = 0
			
			CmbBillKubun.SelectedIndex = 0
			CmbBillShimeDay.SelectedIndex = 0
			ObjIntOldBillShimeDay = CmbBillShimeDay.SelectedIndex
			
			' The old bill kind is taken from the combo's text after it is reset, so it follows
			' whatever entry 0 contains.
			ObjStrBillKubunOLD = P_GetCodeFrmComboBox9(CmbBillKubun.Text)
			lblBillingCd.Text = "0"
			lblBillingNameALL.Text = ""
			lblBillKubun2Nm.Text = ""
			
			CmbBlanch.SelectedIndex = 0
			CmbStaff.SelectedIndex = 0
			CmbNyukinKbn.SelectedIndex = 0
			
			'補足説明日の選択チェックボックスのチェックをはずす
			For I = 1 To UBound(ObjChkEtcFlg)
				ObjChkEtcFlg(I).Checked = False
			Next 
			'補足説明日情報クリア
			For I = 1 To UBound(ObjtxtDate)
				ObjtxtDate(I).Text = ""
			Next 
			' Shares its bound with the start-date array, which relies on ObjtxtDateEnd having at
			' least as many elements.
			For I = 1 To UBound(ObjtxtDateSta)
				ObjtxtDateSta(I).Text = ""
				ObjtxtDateEnd(I).Text = ""
			Next 
			
			' 選択コンボアイテムの検索用配列の作成
			Dim ComboList() As ComboBox = New ComboBox(11) {CmbKbnTraide, CmbKbnCustomer, CmbE_MailKbn, CmbE_MailCellKbn, CmbAtenaKbn1, CmbAtenaNenga, CmbAtenaShochu, CmbAtenaEvent, CmbBillKubun, CmbBillShimeDay, CmbNyukinKbn, CmbStaff}
			
			' デフォルト設定されたコンボボックスを設定
			TempStr = P_GetCTM00010InitialValue("CTM00010INITAIL", "frmSetInitail")
			' The stored string holds list positions separated by tabs. For example, "2" & vbTab &
			' "x" & vbTab & "9" sets CmbKbnTraide to 2, skips CmbKbnCustomer because "x" is not
			' numeric, and sets CmbE_MailKbn to 9 only if that combo has at least ten items.
			If TempStr <> "" Then
				ComboStr = TempStr.Split(vbTab)
				
				For I = 0 To UBound(ComboStr)
					If IsNumeric(ComboStr(I)) = True Then
						If ComboList(I).Items.Count - 1 >= Int(ComboStr(I)) Then
							ComboList(I).SelectedIndex = Int(ComboStr(I))
						End If
					End If
				Next 
			End If
			
			
			
			
		End If
		
		' Runs in both modes, so any leftover message is always cleared.
		lblInfo.Text = ""
		
	End Sub
End Class
