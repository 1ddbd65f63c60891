Option Strict Off
Option Explicit On
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Saves the vehicle shown on the form according to PubIntEntryMode. Mode 2 inserts a new
	''' TblDtZaikoCarNew row under a freshly allocated key, mode 3 rewrites the row whose key is in
	''' txtCarIdKey, and mode 4 only sets DeleteFlg. Modes 2 and 3 also insert or update the
	''' matching TblDtZaikoCarNewSub row. Both statements run in one transaction. Picture files and
	''' lookup entries are handled only after a commit. Returns True only when the transaction was
	''' committed.
	''' </summary>
	Private Function P_UpdateTblDtZaikoCar(ByVal InIntDeleteIndex As Integer) As Boolean
		
		' Main statement text. Every "?" in it is bound, in order of appearance, to an entry of
		' LstSqlParams.
		Dim StrSql As String
		' Statement for the sub table. It stays empty in mode 4, and an empty value later skips
		' the second command entirely.
		Dim StrSqlSub As String
		
		' First says whether a sub row already exists, which picks UPDATE or INSERT for the sub
		' table. From the transaction step onward it is reused as the running success flag.
		Dim BlnUpdateRec As Boolean
		
		Dim OleDbTransaction As System.Data.OleDb.OleDbTransaction
		Dim OleDbCommand As System.Data.OleDb.OleDbCommand
		Dim OleExcept As Exception
		Dim StrMsg As String
		Dim StrMsgTitle As String
		Dim IntRepCd As Integer
		
		Dim IntRec As Integer
		Dim LngMaxCd As Long
		' Values for the "?" placeholders of StrSql, filled by P_AddSqlParam as the SQL text is
		' built. Their order must match the order of the placeholders exactly, because OLE DB
		' binds parameters by position, not by name.
		Dim LstSqlParams As New System.Collections.Generic.List(Of String)
		' Separate list for StrSqlSub. Each command needs its own positional sequence, starting
		' from its first "?".
		Dim LstSqlSubParams As New System.Collections.Generic.List(Of String)

		' False is the default, so every early Exit Function below reports failure without any
		' database change.
		P_UpdateTblDtZaikoCar = False
		
		' Only modes 2 (add), 3 (change) and 4 (delete) are handled. Any other mode returns False
		' before any field is normalised or any SQL is built.
		If PubIntEntryMode <> 2 And PubIntEntryMode <> 3 _
			And PubIntEntryMode <> 4 Then
			Exit Function
		End If
		If PubIntEntryMode = 2 Then
			' In demo mode, adding is gated by P_RecordAddNewDemoLimitCheck against
			' TblMfCustomerCarNew. IntRec is passed as its by-reference output and then zeroed,
			' because IntRec is reused as a loop counter below.
			If ComMjVariable.PubBlnDemo Then
				If P_RecordAddNewDemoLimitCheck("TblMfCustomerCarNew", "", True, False, IntRec) = False Then
					Exit Function
				End If
				IntRec = 0
			End If
			' The new key is one more than the current maximum CustCarIdKey. For example, a
			' maximum of 41 gives 42. It is held in a Long, so the addition cannot overflow before
			' it is compared with the Int32 limit.
			LngMaxCd = ComMjOLE.P_GetMaxValue("TblDtZaikoCarNew", "CustCarIdKey", "")
			LngMaxCd = LngMaxCd + 1
			' A maximum of exactly 2147483647 yields 2147483648 here, which exceeds
			' Int32.MaxValue. That case shows the message, records the failure and returns False
			' without writing anything.
			If LngMaxCd > System.Int32.MaxValue Then
				StrMsg = "管理機能の限界を超えました。" & vbCrLf & "マスタデータの追加はこれ以上できません。"
				StrMsgTitle = "S"
				IntRepCd = 1
				Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
				' Sets the shared control code and log memo that S_PutLogCP8DB011Control reads.
				' The memo carries the form name and the rejected value against the limit.
				ComMjVariable.PubStrCtrl001 = "ER"
				ComMjVariable.PubStrLogMemo = Me.Name.ToString & "仕入車両データCD限界値オーバー" _
					& LngMaxCd & " > " & System.Int32.MaxValue

				Call S_PutLogCP8DB011Control()

				Exit Function
			End If
			' The allocated key is handed on through the text box. Every later statement, WHERE
			' clause and picture file name reads txtCarIdKey.Text, so this assignment must come
			' before any SQL is built.
			Me.txtCarIdKey.Text = CStr(LngMaxCd)
		End If

		' Runs in every mode, but its answer is used only by modes 2 and 3. txtCarIdKey.Text must
		' hold numeric text here, since CLng converts it for the WHERE clause.
		If ComMjOLE.P_GetRecCount("TblDtZaikoCarNewSub", "WHERE CustCarIdKey= " & CStr(CLng(txtCarIdKey.Text))) > 0 Then
			BlnUpdateRec = True
		Else
			BlnUpdateRec = False
		End If
		
		
		
		
		' Dates are normalised in place through P_ConvertDateType. The form controls and public
		' fields keep the converted text even if the save later fails.
		txtDateNoki.Text = P_ConvertDateType(txtDateNoki.Text)
		txtDateToroku.Text = P_ConvertDateType(txtDateToroku.Text)
		txtShakenYukoKigen.Text = P_ConvertDateType(txtShakenYukoKigen.Text)
		
		PubStrTxtDateEstimate = P_ConvertDateType(PubStrTxtDateEstimate)
		PubStrTxtDateOrder = P_ConvertDateType(PubStrTxtDateOrder)
		PubStrTxtDateSaled = P_ConvertDateType(PubStrTxtDateSaled)
		' The other-purchase date array is walked from index 0 to its upper bound. The same bound
		' drives the sub-table SQL further down.
		For IntRec = 0 To UBound(PubStrTxtTaShireDate)
			PubStrTxtTaShireDate(IntRec) = P_ConvertDateType(PubStrTxtTaShireDate(IntRec))
		Next 
		
		' Numeric inputs pass through P_ConverNumricTypeDelComma before they become parameter
		' values, so the stored values no longer carry their display commas.
		PubStrOrderNo = P_ConverNumricTypeDelComma(PubStrOrderNo)
		' The selected index is run through the same conversion and converted back with CInt. With
		' Option Strict Off, the integer is implicitly turned into text on the way in.
		CmbShinChuKbn.SelectedIndex = CInt(P_ConverNumricTypeDelComma(CmbShinChuKbn.SelectedIndex))
		' ShonenGengo is taken from the position of the selection in CmbGengo, not from its text.
		PubStrShonenGengo = P_ConverNumricTypeDelComma(CmbGengo.SelectedIndex)

		' ShataiKeijo is stored as the code that ComMjComboBox.P_GetCodeFrmComboBox9 returns for
		' the displayed combo text, not as the text itself.
		PubStrShataiKeijo = P_ConverNumricTypeDelComma(CStr(ComMjComboBox.P_GetCodeFrmComboBox9(CmbShataiKeijo.Text)))

		txtJoshaTeiin1.Text = P_ConverNumricTypeDelComma(txtJoshaTeiin1.Text)
		txtJoshaTeiin2.Text = P_ConverNumricTypeDelComma(txtJoshaTeiin2.Text)
		txtSadaiSekisai1.Text = P_ConverNumricTypeDelComma(txtSadaiSekisai1.Text)
		txtSadaiSekisai2.Text = P_ConverNumricTypeDelComma(txtSadaiSekisai2.Text)
		txtSharyoJuryo.Text = P_ConverNumricTypeDelComma(txtSharyoJuryo.Text)
		txtsharyoSojuryo1.Text = P_ConverNumricTypeDelComma(txtsharyoSojuryo1.Text)
		txtsharyoSojuryo2.Text = P_ConverNumricTypeDelComma(txtsharyoSojuryo2.Text)
		txtSizeNagasa.Text = P_ConverNumricTypeDelComma(txtSizeNagasa.Text)
		txtSizeHaba.Text = P_ConverNumricTypeDelComma(txtSizeHaba.Text)
		txtSizeTakasa.Text = P_ConverNumricTypeDelComma(txtSizeTakasa.Text)

		' The displacement values saved as numbers are the comma-free copies. The text boxes
		' themselves are later only trimmed, and go to the separate SoHaikiryoView columns.
		PubStrSoHaikiryo1 = P_ConverNumricTypeDelComma(txtHaikiryo1.Text)
		PubStrSoHaikiryo2 = P_ConverNumricTypeDelComma(txtHaikiryo2.Text)
		txtJikuJuMaeMae.Text = P_ConverNumricTypeDelComma(txtJikuJuMaeMae.Text)
		txtJikuJuMaeAto.Text = P_ConverNumricTypeDelComma(txtJikuJuMaeAto.Text)
		txtJikuJuAtoMae.Text = P_ConverNumricTypeDelComma(txtJikuJuAtoMae.Text)
		txtJikuJuAtoAto.Text = P_ConverNumricTypeDelComma(txtJikuJuAtoAto.Text)
		txtDoor.Text = P_ConverNumricTypeDelComma(txtDoor.Text)
		txtSokoKyori.Text = P_ConverNumricTypeDelComma(txtSokoKyori.Text)

		PubStrLblShiresakiCd = P_ConverNumricTypeDelComma(PubStrLblShiresakiCd)
		PubStrTxtSokoKyoriShiire = P_ConverNumricTypeDelComma(PubStrTxtSokoKyoriShiire)
		PubStrCmbTenkenboUmu = P_ConverNumricTypeDelComma(PubStrCmbTenkenboUmu)
		PubStrCmbManualUmu = P_ConverNumricTypeDelComma(PubStrCmbManualUmu)
		PubStrCmbHoshoDocUmu = P_ConverNumricTypeDelComma(PubStrCmbHoshoDocUmu)
		PubStrCmbShuriRekiUmu = P_ConverNumricTypeDelComma(PubStrCmbShuriRekiUmu)

		PubStrLblShirePrice = P_ConverNumricTypeDelComma(PubStrLblShirePrice)
		PubStrTxtShireTaxRitsu = P_ConverNumricTypeDelComma(PubStrTxtShireTaxRitsu)
		PubStrLblShireTax = P_ConverNumricTypeDelComma(PubStrLblShireTax)
		PubStrCmbShireKbn = P_ConverNumricTypeDelComma(PubStrCmbShireKbn)
		PubStrTxtHontaiShirePrice = P_ConverNumricTypeDelComma(PubStrTxtHontaiShirePrice)
		PubStrTxtUnpanHiyo = P_ConverNumricTypeDelComma(PubStrTxtUnpanHiyo)
		PubStrTxtRakusatsuRyo = P_ConverNumricTypeDelComma(PubStrTxtRakusatsuRyo)
		PubStrCmbHontaiPriceTaxKbn = P_ConverNumricTypeDelComma(PubStrCmbHontaiPriceTaxKbn)
		PubStrCmbUnpanHiyoTaxKbn = P_ConverNumricTypeDelComma(PubStrCmbUnpanHiyoTaxKbn)
		PubStrCmbRakusatsuRyoTaxKbn = P_ConverNumricTypeDelComma(PubStrCmbRakusatsuRyoTaxKbn)
		PubStrTxtMichokaJidoshaZei = P_ConverNumricTypeDelComma(PubStrTxtMichokaJidoshaZei)
		PubStrTxtHokenRyo = P_ConverNumricTypeDelComma(PubStrTxtHokenRyo)
		PubStrTxtRecycleDepoMoney = P_ConverNumricTypeDelComma(PubStrTxtRecycleDepoMoney)
		PubStrTxtSalePrice = P_ConverNumricTypeDelComma(PubStrTxtSalePrice)
		PubStrTxtSalePrice2 = P_ConverNumricTypeDelComma(PubStrTxtSalePrice2)
		PubStrTxtJidoshaShutokuZei = P_ConverNumricTypeDelComma(PubStrTxtJidoshaShutokuZei)
		PubStrCmbShiyoKbn = P_ConverNumricTypeDelComma(PubStrCmbShiyoKbn)
		PubStrTxtSeibiHiyo = P_ConverNumricTypeDelComma(PubStrTxtSeibiHiyo)
		PubStrCmbCarPrice = P_ConverNumricTypeDelComma(PubStrCmbCarPrice)

		' The supplier code, amount and tax class of each other-purchase slot are normalised over
		' the same 0-to-upper-bound range. Their arrays must therefore be at least as long as
		' PubStrLblTaShiresakiCd.
		For IntRec = 0 To UBound(PubStrLblTaShiresakiCd)
			PubStrLblTaShiresakiCd(IntRec) = P_ConverNumricTypeDelComma(PubStrLblTaShiresakiCd(IntRec))
			PubStrTxtTaShireMoney(IntRec) = P_ConverNumricTypeDelComma(PubStrTxtTaShireMoney(IntRec))
			PubStrCmbTaShireTaxKbn(IntRec) = P_ConverNumricTypeDelComma(PubStrCmbTaShireTaxKbn(IntRec))
		Next 
		PubStrCmbStaffCd = P_ConverNumricTypeDelComma(PubStrCmbStaffCd)

		'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
		PubStrHoshoKbn = Trim(PubStrHoshoKbn & Space(1))

		PubStrHoshoMonths = P_ConverNumricTypeDelComma(PubStrHoshoMonths)
		PubStrHoshoKyori = P_ConverNumricTypeDelComma(PubStrHoshoKyori)

		' PubStrOrderNo is normalised a second time here. The conversion is simply applied again
		' to its own result.
		PubStrOrderNo = P_ConverNumricTypeDelComma(PubStrOrderNo)

		txtKatashikiNo.Text = Trim(txtKatashikiNo.Text & Space(1))
		txtRuibetsuNo.Text = Trim(txtRuibetsuNo.Text & Space(1))
		' Combo-box values are trimmed and passed through P_GetForDbSetString once, into public
		' fields. They are later placed between quotes without another call, whereas text boxes
		' are passed through P_GetForDbSetString while the SQL is built.
		PubStrRikuunKyoku = P_GetForDbSetString(Trim(CmbRikuunKyoku.Text & Space(1)))
		txtNumber1.Text = Trim(txtNumber1.Text & Space(1))
		txtNumberKigo.Text = Trim(txtNumberKigo.Text & Space(1))
		txtNumber2.Text = Trim(txtNumber2.Text & Space(1))
		'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
		PubStrJidoshaShubetsu = P_GetForDbSetString(Trim(CmbJidoshaShubetsu.Text & Space(1)))
		PubStrYouto = P_GetForDbSetString(Trim(CmbYouto.Text & Space(1)))
		PubStrJikaJigyoKbn = P_GetForDbSetString(Trim(CmbJikaJigyoKbn.Text & Space(1)))
		txtCarShamei.Text = Trim(txtCarShamei.Text & Space(1))
		txtCarShashu.Text = Trim(txtCarShashu.Text & Space(1))
		txtKatashiki.Text = Trim(txtKatashiki.Text & Space(1))

		txtShadaiBango.Text = Trim(txtShadaiBango.Text & Space(1))

		txtGendokiKatashiki.Text = Trim(txtGendokiKatashiki.Text & Space(1))
		' txtHaikiryo1 is trimmed after its comma-free numeric copy was taken at
		' PubStrSoHaikiryo1. Its display text still goes to SoHaikiryoView1.
		txtHaikiryo1.Text = Trim(txtHaikiryo1.Text & Space(1))
		PubStrHaikiryoUnit1 = P_GetForDbSetString(Trim(CmbHaikiryoUnit1.Text & Space(1)))
		txtHaikiryo2.Text = Trim(txtHaikiryo2.Text & Space(1))
		PubStrHaikiryoUnit2 = P_GetForDbSetString(Trim(CmbHaikiryoUnit2.Text & Space(1)))
		PubStrNenryoShurui = P_GetForDbSetString(Trim(CmbNenryoShurui.Text & Space(1)))
		txtOwnerName.Text = Trim(txtOwnerName.Text & Space(1))
		txtOwnerAddress.Text = Trim(txtOwnerAddress.Text & Space(1))
		txtOperaterName.Text = Trim(txtOperaterName.Text & Space(1))
		txtOperaterAddress.Text = Trim(txtOperaterAddress.Text & Space(1))
		txtSiyoHonkyoti.Text = Trim(txtSiyoHonkyoti.Text & Space(1))
		txtNotes.Text = Trim(txtNotes.Text & Space(1))
		txtGradeType.Text = Trim(txtGradeType.Text & Space(1))
		txtColor.Text = Trim(txtColor.Text & Space(1))

		PubStrHensokuki = P_GetForDbSetString(Trim(CmbHensokuki.Text & Space(1)))
		txtSobihin.Text = Trim(txtSobihin.Text & Space(1))

		PubStrLblShiresakiName = Trim(PubStrLblShiresakiName & Space(1))


		PubStrSecretNotes = Trim(PubStrSecretNotes & Space(1))
		For IntRec = 0 To UBound(PubStrLblTaShiresakiCd)
			' Concatenating an empty string converts Nothing to "" but, unlike the idiom above,
			' keeps any surrounding spaces in the other-purchase names and contents.
			PubStrLblTaShiresakiName(IntRec) = PubStrLblTaShiresakiName(IntRec) & ""
			PubStrCmbTaShireNaiyo(IntRec) = PubStrCmbTaShireNaiyo(IntRec) & ""
		Next 
		PubStrCmbStaffName = Trim(PubStrCmbStaffName & Space(1))
		PubStrCmbConfirmDoc = Trim(PubStrCmbConfirmDoc & Space(1))

		' Picture slots use indices 1 to 5, unlike the zero-based other-purchase arrays. The
		' picture loops below also run from 1 to 5.
		PubStrPictureNameNEW(1) = Trim(PubStrPictureNameNEW(1) & Space(1))
		PubStrPictureNameNEW(2) = Trim(PubStrPictureNameNEW(2) & Space(1))
		PubStrPictureNameNEW(3) = Trim(PubStrPictureNameNEW(3) & Space(1))
		PubStrPictureNameNEW(4) = Trim(PubStrPictureNameNEW(4) & Space(1))
		PubStrPictureNameNEW(5) = Trim(PubStrPictureNameNEW(5) & Space(1))


		' Both statements start empty. Mode 4 never assigns StrSqlSub, and that emptiness is what
		' suppresses the sub-table command later.
		StrSql = ""
		StrSqlSub = ""
		Select Case PubIntEntryMode
			'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
			Case 2
				' The column list and the values clause below must stay in the same order, one
				' value per column. Adding or moving a column means changing both places, and
				' keeping the parameter order in step.
				StrSql = "INSERT INTO TblDtZaikoCarNew"
				StrSql = StrSql & " ("
				StrSql = StrSql & "CustCarIdKey"
				StrSql = StrSql & ", CustomerCd"
				StrSql = StrSql & ", OrderNo"
				StrSql = StrSql & ", ShinChuKbn"
				StrSql = StrSql & ", ShiyoKbn"
				StrSql = StrSql & ", TenkenboUmu"
				StrSql = StrSql & ", ShuriRekiUmu"
				StrSql = StrSql & ", ManualUmu"
				StrSql = StrSql & ", HoshoDocUmu"
				StrSql = StrSql & ", DateShiire"
				StrSql = StrSql & ", SokoKyoriShiire"
				StrSql = StrSql & ", ShireKbn"
				StrSql = StrSql & ", HoshoKbn"
				StrSql = StrSql & ", HoshoMonths"
				StrSql = StrSql & ", HoshoKyori"
				StrSql = StrSql & ", HoshoNashiKbn"
				StrSql = StrSql & ", SeibiNaiyo"
				StrSql = StrSql & ", SalePrice"
				StrSql = StrSql & ", SalePrice2"
				StrSql = StrSql & ", JidoshaShutokuZei"
				StrSql = StrSql & ", CarPrice"
				StrSql = StrSql & ", CarPriceKbn"
				StrSql = StrSql & ", SeibiHiyo"
				StrSql = StrSql & ", ShiresakiCd"
				StrSql = StrSql & ", ShiresakiName"
				StrSql = StrSql & ", ShirePrice"
				StrSql = StrSql & ", ShireTax"
				StrSql = StrSql & ", ShireTaxRitsu"
				StrSql = StrSql & ", HontaiShirePrice"
				StrSql = StrSql & ", HontaiPriceTaxKbn"
				StrSql = StrSql & ", MichokaJidoshaZei"
				StrSql = StrSql & ", UnpanHiyo"
				StrSql = StrSql & ", UnpanHiyoTaxKbn"
				StrSql = StrSql & ", RakusatsuRyo"
				StrSql = StrSql & ", RakusatsuRyoTaxKbn"
				StrSql = StrSql & ", HokenRyo"
				StrSql = StrSql & ", RecycleDepoMoney"
				StrSql = StrSql & ", RecycleDepoMoneyTaxKbn"
				StrSql = StrSql & ", ConfirmDoc"
				StrSql = StrSql & ", DateEstimate"
				StrSql = StrSql & ", DateOrder"
				StrSql = StrSql & ", DateSaled"
				StrSql = StrSql & ", CarName"
				StrSql = StrSql & ", CarKindNm"
				StrSql = StrSql & ", GradeType"
				StrSql = StrSql & ", BodyColor"
				StrSql = StrSql & ", Katashiki"
				StrSql = StrSql & ", GendokiKatashiki"
				StrSql = StrSql & ", Doors"
				StrSql = StrSql & ", KatashikiNo"
				StrSql = StrSql & ", RuibetsuNo"
				StrSql = StrSql & ", SoHaikiryo1"
				StrSql = StrSql & ", SoHaikiryoView1"
				StrSql = StrSql & ", HaikiryoUnit1"
				StrSql = StrSql & ", SoHaikiryo2"
				StrSql = StrSql & ", SoHaikiryoView2"
				StrSql = StrSql & ", HaikiryoUnit2"
				StrSql = StrSql & ", Hensokuki"
				StrSql = StrSql & ", Sobihin"
				StrSql = StrSql & ", JidoshaShubetsu"
				StrSql = StrSql & ", Youto"
				StrSql = StrSql & ", JikaJigyoKbn"
				StrSql = StrSql & ", ShataiKeijo"
				StrSql = StrSql & ", SaidaiSekisai1"
				StrSql = StrSql & ", SaidaiSekisai2"
				StrSql = StrSql & ", sharyoSojuryo1"
				StrSql = StrSql & ", sharyoSojuryo2"
				StrSql = StrSql & ", JoshaTeiin1"
				StrSql = StrSql & ", JoshaTeiin2"
				StrSql = StrSql & ", SharyoJuryo"
				StrSql = StrSql & ", JikuJuMaeMae"
				StrSql = StrSql & ", JikuJuMaeAto"
				StrSql = StrSql & ", JikuJuAtoMae"
				StrSql = StrSql & ", JikuJuAtoAto"
				StrSql = StrSql & ", SizeNagasa"
				StrSql = StrSql & ", SizeHaba"
				StrSql = StrSql & ", SizeTakasa"
				StrSql = StrSql & ", NenryoShurui"
				StrSql = StrSql & ", NenryoKbnNo"
				StrSql = StrSql & ", ShonenGengo"
				StrSql = StrSql & ", ShonenNen"
				StrSql = StrSql & ", ShonenTuki"
				StrSql = StrSql & ", DateToroku"
				StrSql = StrSql & ", ShadaiBango"
				StrSql = StrSql & ", RikuunKyoku"
				StrSql = StrSql & ", NumPlateNum1"
				StrSql = StrSql & ", NumPlateKigo"
				StrSql = StrSql & ", NumPlateNum2"
				StrSql = StrSql & ", Gengo"
				StrSql = StrSql & ", Nenshiki_Keishiki"
				StrSql = StrSql & ", DateShaken"
				StrSql = StrSql & ", SokoKyori"
				StrSql = StrSql & ", OwnerName"
				StrSql = StrSql & ", OwnerAddress"
				StrSql = StrSql & ", OperaterName"
				StrSql = StrSql & ", OperaterAddress"
				StrSql = StrSql & ", SiyoHonkyoti"
				StrSql = StrSql & ", JidoshaShozaiti"
				StrSql = StrSql & ", Notes"
				StrSql = StrSql & ", SecretNotes"
				StrSql = StrSql & ", PictureName1"
				StrSql = StrSql & ", PictureName2"
				StrSql = StrSql & ", PictureName3"
				StrSql = StrSql & ", PictureName4"
				StrSql = StrSql & ", PictureName5"
				StrSql = StrSql & ", OutFlg1"
				StrSql = StrSql & ", OutFlg2"
				StrSql = StrSql & ", OutFlg3"
				StrSql = StrSql & ", OutFlg4"
				StrSql = StrSql & ", OutFlg5"
				StrSql = StrSql & ", MoveStaDay"
				StrSql = StrSql & ", MoveEndDay"
				StrSql = StrSql & ", MoveMotoBlanch"
				StrSql = StrSql & ", MoveSakiBlanch"
				StrSql = StrSql & ", GotMfCusotmerCar"
				StrSql = StrSql & ", StaffCd"
				StrSql = StrSql & ", StaffName"
				StrSql = StrSql & ", BlanchNo"
				StrSql = StrSql & ", CreateDay"
				StrSql = StrSql & ", CreateUser"
				StrSql = StrSql & ", UpdateDay"
				StrSql = StrSql & ", UpdateUser"
				StrSql = StrSql & ", DeleteFlg"
				StrSql = StrSql & ") "
				StrSql = StrSql & "values ("
				' The key and the CustomerCd value 0 are written as literal text rather than as
				' parameters, so they consume no entry of LstSqlParams.
				StrSql = StrSql & "" & txtCarIdKey.Text & ", "
				StrSql = StrSql & "0, "
				' Each P_AddSqlParam call appends its value to LstSqlParams and returns "?". The
				' position of this call in the string therefore fixes which placeholder the value
				' binds to.
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrOrderNo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' ShinChuKbn is written as the quoted combo index, for example '1' for the second
				' entry, not as a parameter.
				StrSql = StrSql & "'" & CmbShinChuKbn.SelectedIndex & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbShiyoKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbTenkenboUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbShuriRekiUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbManualUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbHoshoDocUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtDateNoki.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtSokoKyoriShiire) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbShireKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' HoshoKbn is inlined as quoted text after P_GetForDbSetString instead of being
				' parameterised. The next "?" therefore binds to HoshoMonths.
				StrSql = StrSql & "'" & P_GetForDbSetString(PubStrHoshoKbn) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrHoshoMonths) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrHoshoKyori) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' HoshoNashiKbn and SeibiNaiyo are always inserted empty.
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice2) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtJidoshaShutokuZei) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' For CarPriceKbn "0", CarPrice is the literal sum of sale price and service cost.
				' For example, 1500000 and 50000 give 1550000. Both values must already be numeric
				' text for CDbl.
				If PubStrCmbCarPrice = "0" Then '現支
					' The sum is inlined as a literal and adds no parameter, so the following "?"
					' for CarPriceKbn still lines up with its list entry.
					StrSql = StrSql & "" & CDbl(PubStrTxtSalePrice) + CDbl(PubStrTxtSeibiHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				Else
					' Any other CarPriceKbn stores the sale price unchanged as CarPrice.
					StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				End If
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbCarPrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtSeibiHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrLblShiresakiCd) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(PubStrLblShiresakiName) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrLblShirePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrLblShireTax) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtShireTaxRitsu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtHontaiShirePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbHontaiPriceTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtMichokaJidoshaZei) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtUnpanHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbUnpanHiyoTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtRakusatsuRyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbRakusatsuRyoTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtHokenRyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtRecycleDepoMoney) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' RecycleDepoMoneyTaxKbn is always inserted as '0'. No form value is read for it.
				StrSql = StrSql & "'0', "
				StrSql = StrSql & "'" & P_GetForDbSetString(PubStrCmbConfirmDoc) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtDateEstimate) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtDateOrder) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrTxtDateSaled) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtCarShamei.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtCarShashu.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtGradeType.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtColor.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtKatashiki.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtGendokiKatashiki.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtDoor.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtKatashikiNo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtRuibetsuNo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrSoHaikiryo1) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtHaikiryo1.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' PubStrHaikiryoUnit1 already went through P_GetForDbSetString when it was
				' normalised, so it is quoted directly here. The same holds for the other Pub
				' combo fields below.
				StrSql = StrSql & "'" & PubStrHaikiryoUnit1 & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrSoHaikiryo2) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtHaikiryo2.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrHaikiryoUnit2 & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrHensokuki & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtSobihin.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrJidoshaShubetsu & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrYouto & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrJikaJigyoKbn & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrShataiKeijo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSadaiSekisai1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSadaiSekisai2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtsharyoSojuryo1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtsharyoSojuryo2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJoshaTeiin1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJoshaTeiin2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSharyoJuryo.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJikuJuMaeMae.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJikuJuMaeAto.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJikuJuAtoMae.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtJikuJuAtoAto.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSizeNagasa.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSizeHaba.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSizeTakasa.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrNenryoShurui & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' NenryoKbnNo is inserted empty.
				StrSql = StrSql & "'', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrShonenGengo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' ShonenNen and ShonenTuki come straight from their controls. They skipped the
				' comma-removal step that the other numeric fields went through.
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtNenshiki_KatashikiEE.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, CmbNenshiki_KatashikiMM.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtDateToroku.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtShadaiBango.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & PubStrRikuunKyoku & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtNumber1.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtNumberKigo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtNumber2.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' Gengo and Nenshiki_Keishiki are inserted as empty strings.
				StrSql = StrSql & "'', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtShakenYukoKigen.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, txtSokoKyori.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtOwnerName.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtOwnerAddress.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtOperaterName.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtOperaterAddress.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtSiyoHonkyoti.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' JidoshaShozaiti is inserted empty.
				StrSql = StrSql & "'', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(txtNotes.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(PubStrSecretNotes) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' A picture column holds "<key>_<slot>." followed by P_GetFileExtMark's result for
				' the chosen file. For example, key 42 in slot 3 starts with "42_3.". The copy
				' after the commit uses the same name, so the row and the stored file agree.
				For IntRec = 1 To 5
					If Trim(PubStrPictureNameNEW(IntRec) & Space(1)) <> "" Then
						StrSql = StrSql & "'" & txtCarIdKey.Text & "_" & CStr(IntRec) & "." _
							& P_GetForDbSetString(P_GetFileExtMark(PubStrPictureNameNEW(IntRec))) & "', "
					Else
						StrSql = StrSql & "'', "
					End If
				Next 
				' OutFlg1 to OutFlg5, MoveStaDay and MoveEndDay are inserted empty. The branch
				' columns that follow get 0, and GotMfCusotmerCar gets an empty string.
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "0, "
				StrSql = StrSql & "0, "
				StrSql = StrSql & "'', "
				StrSql = StrSql & "" & P_AddSqlParam(LstSqlParams, PubStrCmbStaffCd) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetForDbSetString(PubStrCmbStaffName) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' BlanchNo is fixed at 0 for new rows.
				StrSql = StrSql & "0, "
				' Create and update stamps come from two separate P_GetDayOfNow(1) calls, with the
				' current user ID trimmed and passed through P_GetForDbSetString.
				StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' DeleteFlg starts as '0'. Mode 4 later sets it to '1'; rows are never physically
				' removed by this function.
				StrSql = StrSql & "'0' "
				StrSql = StrSql & ")"
				
			Case 3
				' Updates rewrite the same editable columns as the insert. They leave out the key,
				' CustomerCd, the fixed-value columns, the creation stamp and DeleteFlg.
				StrSql = "UPDATE TblDtZaikoCarNew "
				StrSql = StrSql & "SET "
				StrSql = StrSql & "OrderNo=" & P_AddSqlParam(LstSqlParams, PubStrOrderNo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' The SET clauses follow the same parameter-order rule as the insert. Each "?"
				' here binds to the list entry added at the same point.
				StrSql = StrSql & "ShinChuKbn='" & CmbShinChuKbn.SelectedIndex & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShiyoKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbShiyoKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "TenkenboUmu=" & P_AddSqlParam(LstSqlParams, PubStrCmbTenkenboUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShuriRekiUmu=" & P_AddSqlParam(LstSqlParams, PubStrCmbShuriRekiUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ManualUmu=" & P_AddSqlParam(LstSqlParams, PubStrCmbManualUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HoshoDocUmu=" & P_AddSqlParam(LstSqlParams, PubStrCmbHoshoDocUmu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateShiire=" & P_AddSqlParam(LstSqlParams, txtDateNoki.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SokoKyoriShiire=" & P_AddSqlParam(LstSqlParams, PubStrTxtSokoKyoriShiire) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShireKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbShireKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HoshoKbn='" & P_GetForDbSetString(PubStrHoshoKbn) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HoshoMonths=" & P_AddSqlParam(LstSqlParams, PubStrHoshoMonths) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HoshoKyori=" & P_AddSqlParam(LstSqlParams, PubStrHoshoKyori) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SalePrice=" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SalePrice2=" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice2) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JidoshaShutokuZei=" & P_AddSqlParam(LstSqlParams, PubStrTxtJidoshaShutokuZei) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' Same CarPrice rule as in the insert: a literal sum for CarPriceKbn "0",
				' otherwise the sale price as a parameter.
				If PubStrCmbCarPrice = "0" Then '現支
					StrSql = StrSql & "CarPrice=" & CDbl(PubStrTxtSalePrice) + CDbl(PubStrTxtSeibiHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				Else
					StrSql = StrSql & "CarPrice=" & P_AddSqlParam(LstSqlParams, PubStrTxtSalePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				End If
				StrSql = StrSql & "CarPriceKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbCarPrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SeibiHiyo=" & P_AddSqlParam(LstSqlParams, PubStrTxtSeibiHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShiresakiCd=" & P_AddSqlParam(LstSqlParams, PubStrLblShiresakiCd) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShiresakiName='" & P_GetForDbSetString(PubStrLblShiresakiName) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShirePrice=" & P_AddSqlParam(LstSqlParams, PubStrLblShirePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShireTax=" & P_AddSqlParam(LstSqlParams, PubStrLblShireTax) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShireTaxRitsu=" & P_AddSqlParam(LstSqlParams, PubStrTxtShireTaxRitsu) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HontaiShirePrice=" & P_AddSqlParam(LstSqlParams, PubStrTxtHontaiShirePrice) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HontaiPriceTaxKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbHontaiPriceTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "MichokaJidoshaZei=" & P_AddSqlParam(LstSqlParams, PubStrTxtMichokaJidoshaZei) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "UnpanHiyo=" & P_AddSqlParam(LstSqlParams, PubStrTxtUnpanHiyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "UnpanHiyoTaxKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbUnpanHiyoTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "RakusatsuRyo=" & P_AddSqlParam(LstSqlParams, PubStrTxtRakusatsuRyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "RakusatsuRyoTaxKbn=" & P_AddSqlParam(LstSqlParams, PubStrCmbRakusatsuRyoTaxKbn) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HokenRyo=" & P_AddSqlParam(LstSqlParams, PubStrTxtHokenRyo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "RecycleDepoMoney=" & P_AddSqlParam(LstSqlParams, PubStrTxtRecycleDepoMoney) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ConfirmDoc='" & P_GetForDbSetString(PubStrCmbConfirmDoc) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateEstimate=" & P_AddSqlParam(LstSqlParams, PubStrTxtDateEstimate) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateOrder=" & P_AddSqlParam(LstSqlParams, PubStrTxtDateOrder) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateSaled=" & P_AddSqlParam(LstSqlParams, PubStrTxtDateSaled) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "CarName='" & P_GetForDbSetString(txtCarShamei.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "CarKindNm='" & P_GetForDbSetString(txtCarShashu.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "GradeType='" & P_GetForDbSetString(txtGradeType.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "BodyColor='" & P_GetForDbSetString(txtColor.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Katashiki='" & P_GetForDbSetString(txtKatashiki.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "GendokiKatashiki='" & P_GetForDbSetString(txtGendokiKatashiki.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Doors=" & P_AddSqlParam(LstSqlParams, txtDoor.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "KatashikiNo='" & P_GetForDbSetString(txtKatashikiNo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "RuibetsuNo='" & P_GetForDbSetString(txtRuibetsuNo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SoHaikiryo1=" & P_AddSqlParam(LstSqlParams, PubStrSoHaikiryo1) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SoHaikiryoView1='" & P_GetForDbSetString(txtHaikiryo1.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HaikiryoUnit1='" & PubStrHaikiryoUnit1 & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SoHaikiryo2=" & P_AddSqlParam(LstSqlParams, PubStrSoHaikiryo2) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SoHaikiryoView2='" & P_GetForDbSetString(txtHaikiryo2.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "HaikiryoUnit2='" & PubStrHaikiryoUnit2 & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Hensokuki='" & PubStrHensokuki & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Sobihin='" & P_GetForDbSetString(txtSobihin.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JidoshaShubetsu='" & PubStrJidoshaShubetsu & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Youto='" & PubStrYouto & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JikaJigyoKbn='" & PubStrJikaJigyoKbn & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShataiKeijo=" & P_AddSqlParam(LstSqlParams, PubStrShataiKeijo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SaidaiSekisai1=" & P_AddSqlParam(LstSqlParams, txtSadaiSekisai1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SaidaiSekisai2=" & P_AddSqlParam(LstSqlParams, txtSadaiSekisai2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "sharyoSojuryo1=" & P_AddSqlParam(LstSqlParams, txtsharyoSojuryo1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "sharyoSojuryo2=" & P_AddSqlParam(LstSqlParams, txtsharyoSojuryo2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JoshaTeiin1=" & P_AddSqlParam(LstSqlParams, txtJoshaTeiin1.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JoshaTeiin2=" & P_AddSqlParam(LstSqlParams, txtJoshaTeiin2.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SharyoJuryo=" & P_AddSqlParam(LstSqlParams, txtSharyoJuryo.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JikuJuMaeMae=" & P_AddSqlParam(LstSqlParams, txtJikuJuMaeMae.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JikuJuMaeAto=" & P_AddSqlParam(LstSqlParams, txtJikuJuMaeAto.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JikuJuAtoMae=" & P_AddSqlParam(LstSqlParams, txtJikuJuAtoMae.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "JikuJuAtoAto=" & P_AddSqlParam(LstSqlParams, txtJikuJuAtoAto.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SizeNagasa=" & P_AddSqlParam(LstSqlParams, txtSizeNagasa.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SizeHaba=" & P_AddSqlParam(LstSqlParams, txtSizeHaba.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SizeTakasa=" & P_AddSqlParam(LstSqlParams, txtSizeTakasa.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "NenryoShurui='" & PubStrNenryoShurui & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShonenGengo=" & P_AddSqlParam(LstSqlParams, PubStrShonenGengo) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShonenNen=" & P_AddSqlParam(LstSqlParams, txtNenshiki_KatashikiEE.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShonenTuki=" & P_AddSqlParam(LstSqlParams, CmbNenshiki_KatashikiMM.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateToroku=" & P_AddSqlParam(LstSqlParams, txtDateToroku.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "ShadaiBango='" & P_GetForDbSetString(txtShadaiBango.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "RikuunKyoku='" & PubStrRikuunKyoku & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "NumPlateNum1='" & P_GetForDbSetString(txtNumber1.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "NumPlateKigo='" & P_GetForDbSetString(txtNumberKigo.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "NumPlateNum2='" & P_GetForDbSetString(txtNumber2.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "DateShaken=" & P_AddSqlParam(LstSqlParams, txtShakenYukoKigen.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SokoKyori=" & P_AddSqlParam(LstSqlParams, txtSokoKyori.Text) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "OwnerName='" & P_GetForDbSetString(txtOwnerName.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "OwnerAddress='" & P_GetForDbSetString(txtOwnerAddress.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "OperaterName='" & P_GetForDbSetString(txtOperaterName.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "OperaterAddress='" & P_GetForDbSetString(txtOperaterAddress.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SiyoHonkyoti='" & P_GetForDbSetString(txtSiyoHonkyoti.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "Notes='" & P_GetForDbSetString(txtNotes.Text) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "SecretNotes='" & P_GetForDbSetString(PubStrSecretNotes) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' A picture slot whose name and directory both match the loaded values adds no
				' clause, so its column keeps its stored value. A new name gets the key-based file
				' name, and a cleared slot is set to ''.
				For IntRec = 1 To 5
					If Trim(PubStrPictureNameNEW(IntRec) & Space(1)) = Trim(PubStrPictureNameOLD(IntRec) & Space(1)) And Trim(PubStrPictureDirNEW(IntRec) & Space(1)) = Trim(PubStrPictureDirOLD(IntRec) & Space(1)) Then
						
					ElseIf Trim(PubStrPictureNameNEW(IntRec) & Space(1)) <> "" Then 
						StrSql = StrSql & "PictureName" & CStr(IntRec) & "='" & txtCarIdKey.Text & "_" & CStr(IntRec) & "." _
							& P_GetForDbSetString(P_GetFileExtMark(PubStrPictureNameNEW(IntRec))) & "', "
					Else
						StrSql = StrSql & "PictureName" & CStr(IntRec) & "='', "
					End If
				Next 
				' StaffCd always follows the picture clauses. This keeps the SET list valid
				' whichever slots added a trailing comma.
				StrSql = StrSql & "StaffCd=" & P_AddSqlParam(LstSqlParams, PubStrCmbStaffCd) & ", " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "StaffName='" & P_GetForDbSetString(PubStrCmbStaffName) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				StrSql = StrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
				StrSql = StrSql & "UpdateUser='" & P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' The WHERE key is inlined as a number after CLng, so it does not take a parameter
				' slot.
				StrSql = StrSql & "WHERE CustCarIdKey= " & CStr(CLng(txtCarIdKey.Text)) & " "
				
			' Delete is a soft delete: only DeleteFlg and the update stamp change, and no
			' parameters are used.
			Case 4
				StrSql = "UPDATE TblDtZaikoCarNew "
				StrSql = StrSql & "SET "
				StrSql = StrSql & "DeleteFlg='1', "
				StrSql = StrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
				StrSql = StrSql & "UpdateUser='" & P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				' A zero InIntDeleteIndex flags the row shown on the form. Any other value is
				' taken as the key of the row to flag.
				If InIntDeleteIndex = 0 Then
					StrSql = StrSql & "WHERE CustCarIdKey= " & CStr(CLng(txtCarIdKey.Text)) & " "
				Else
					' When deleting by explicit key, the OLD picture arrays are refilled from
					' ObjStrIdoMotoPictureDir and ObjStrIdoMotoPictureName. The file deletion
					' after the commit then removes those pictures rather than the ones loaded on
					' the form.
					StrSql = StrSql & "WHERE CustCarIdKey= " & CStr(CLng(InIntDeleteIndex)) & " "
					For IntRec = 1 To 5
						PubStrPictureDirOLD(IntRec) = ObjStrIdoMotoPictureDir(IntRec) & ""
						PubStrPictureNameOLD(IntRec) = ObjStrIdoMotoPictureName(IntRec) & ""
					Next 
				End If
				
		End Select
		' Only add and change touch the sub table. Whether to update or insert was decided by the
		' row count taken before normalisation.
		Select Case PubIntEntryMode
			'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
			Case 2, 3
				
				If BlnUpdateRec Then
					StrSqlSub = "UPDATE TblDtZaikoCarNewSub "
					StrSqlSub = StrSqlSub & "SET "
					' Each other-purchase index yields six clauses whose column names end in that
					' index. For example, index 2 sets TaShireDate2 through TaShireTaxKbn2.
					For IntRec = 0 To UBound(PubStrTxtTaShireDate)
						'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
						StrSqlSub = StrSqlSub & "TaShireDate" & CStr(IntRec) & "=" & P_AddSqlParam(LstSqlSubParams, PubStrTxtTaShireDate(IntRec)) & ", "
						StrSqlSub = StrSqlSub & "TaShiresakiCd" & CStr(IntRec) & "=" & P_AddSqlParam(LstSqlSubParams, PubStrLblTaShiresakiCd(IntRec)) & ", "
						'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
						StrSqlSub = StrSqlSub & "TaShiresakiName" & CStr(IntRec) & "='" & P_GetForDbSetString(PubStrLblTaShiresakiName(IntRec)) & "', "
						'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
						StrSqlSub = StrSqlSub & "TaShireNaiyo" & CStr(IntRec) & "='" & P_GetForDbSetString(PubStrCmbTaShireNaiyo(IntRec)) & "', "
						StrSqlSub = StrSqlSub & "TaShireMoney" & CStr(IntRec) & "=" & P_AddSqlParam(LstSqlSubParams, PubStrTxtTaShireMoney(IntRec)) & ", "
						'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
						StrSqlSub = StrSqlSub & "TaShireTaxKbn" & CStr(IntRec) & "=" & P_AddSqlParam(LstSqlSubParams, PubStrCmbTaShireTaxKbn(IntRec)) & ", "
					Next IntRec
					' Every clause in the loop ends with ", ", so this fixed final clause without
					' a comma closes the SET list before the WHERE.
					StrSqlSub = StrSqlSub & "TextYobi5='' "
					StrSqlSub = StrSqlSub & "WHERE CustCarIdKey= " & CStr(CLng(txtCarIdKey.Text)) & " "
				Else
					' The insert names exactly ten sets of other-purchase columns, suffixed 0 to
					' 9. The value loop below runs to the array's upper bound, so the counts match
					' only when that bound is 9.
					StrSqlSub = "INSERT INTO TblDtZaikoCarNewSub"
					StrSqlSub = StrSqlSub & " ("
					StrSqlSub = StrSqlSub & "CustCarIdKey"
					StrSqlSub = StrSqlSub & ", TaShireDate0"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd0"
					StrSqlSub = StrSqlSub & ", TaShiresakiName0"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo0"
					StrSqlSub = StrSqlSub & ", TaShireMoney0"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn0"
					StrSqlSub = StrSqlSub & ", TaShireDate1"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd1"
					StrSqlSub = StrSqlSub & ", TaShiresakiName1"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo1"
					StrSqlSub = StrSqlSub & ", TaShireMoney1"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn1"
					StrSqlSub = StrSqlSub & ", TaShireDate2"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd2"
					StrSqlSub = StrSqlSub & ", TaShiresakiName2"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo2"
					StrSqlSub = StrSqlSub & ", TaShireMoney2"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn2"
					StrSqlSub = StrSqlSub & ", TaShireDate3"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd3"
					StrSqlSub = StrSqlSub & ", TaShiresakiName3"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo3"
					StrSqlSub = StrSqlSub & ", TaShireMoney3"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn3"
					StrSqlSub = StrSqlSub & ", TaShireDate4"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd4"
					StrSqlSub = StrSqlSub & ", TaShiresakiName4"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo4"
					StrSqlSub = StrSqlSub & ", TaShireMoney4"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn4"
					StrSqlSub = StrSqlSub & ", TaShireDate5"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd5"
					StrSqlSub = StrSqlSub & ", TaShiresakiName5"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo5"
					StrSqlSub = StrSqlSub & ", TaShireMoney5"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn5"
					StrSqlSub = StrSqlSub & ", TaShireDate6"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd6"
					StrSqlSub = StrSqlSub & ", TaShiresakiName6"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo6"
					StrSqlSub = StrSqlSub & ", TaShireMoney6"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn6"
					StrSqlSub = StrSqlSub & ", TaShireDate7"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd7"
					StrSqlSub = StrSqlSub & ", TaShiresakiName7"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo7"
					StrSqlSub = StrSqlSub & ", TaShireMoney7"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn7"
					StrSqlSub = StrSqlSub & ", TaShireDate8"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd8"
					StrSqlSub = StrSqlSub & ", TaShiresakiName8"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo8"
					StrSqlSub = StrSqlSub & ", TaShireMoney8"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn8"
					StrSqlSub = StrSqlSub & ", TaShireDate9"
					StrSqlSub = StrSqlSub & ", TaShiresakiCd9"
					StrSqlSub = StrSqlSub & ", TaShiresakiName9"
					StrSqlSub = StrSqlSub & ", TaShireNaiyo9"
					StrSqlSub = StrSqlSub & ", TaShireMoney9"
					StrSqlSub = StrSqlSub & ", TaShireTaxKbn9"
					StrSqlSub = StrSqlSub & ", MadeCountryCd"
					StrSqlSub = StrSqlSub & ", MadeCountryName"
					StrSqlSub = StrSqlSub & ", TextYobi1"
					StrSqlSub = StrSqlSub & ", TextYobi2"
					StrSqlSub = StrSqlSub & ", TextYobi3"
					StrSqlSub = StrSqlSub & ", TextYobi4"
					StrSqlSub = StrSqlSub & ", TextYobi5"
					StrSqlSub = StrSqlSub & ") "
					StrSqlSub = StrSqlSub & "values ("
					' The sub row shares CustCarIdKey with the main row, inlined as a number.
					StrSqlSub = StrSqlSub & "" & CStr(CLng(txtCarIdKey.Text)) & ", "
					' The values are emitted in the column order Date, SupplierCd, SupplierName,
					' Content, Money, TaxKbn for each index. Only the date, code, money and tax
					' class consume entries of LstSqlSubParams.
					For IntRec = 0 To UBound(PubStrTxtTaShireDate)
						StrSqlSub = StrSqlSub & "" & P_AddSqlParam(LstSqlSubParams, PubStrTxtTaShireDate(IntRec)) & ", "
						StrSqlSub = StrSqlSub & "" & P_AddSqlParam(LstSqlSubParams, PubStrLblTaShiresakiCd(IntRec)) & ", "
						StrSqlSub = StrSqlSub & "'" & P_GetForDbSetString(PubStrLblTaShiresakiName(IntRec)) & "', "
						StrSqlSub = StrSqlSub & "'" & P_GetForDbSetString(PubStrCmbTaShireNaiyo(IntRec)) & "', "
						StrSqlSub = StrSqlSub & "" & P_AddSqlParam(LstSqlSubParams, PubStrTxtTaShireMoney(IntRec)) & ", "
						StrSqlSub = StrSqlSub & "" & P_AddSqlParam(LstSqlSubParams, PubStrCmbTaShireTaxKbn(IntRec)) & ", "
					Next IntRec
					' MadeCountryCd starts at 0. MadeCountryName and TextYobi1 to TextYobi5 start
					' empty.
					StrSqlSub = StrSqlSub & "0, " '-060528-
					StrSqlSub = StrSqlSub & "'', "
					StrSqlSub = StrSqlSub & "'', "
					StrSqlSub = StrSqlSub & "'', "
					StrSqlSub = StrSqlSub & "'', "
					StrSqlSub = StrSqlSub & "'', "
					StrSqlSub = StrSqlSub & "'' "
					StrSqlSub = StrSqlSub & ")"
				End If
		End Select
		
		' From here on the flag means "every command so far succeeded". It starts True, and each
		' failing command clears it.
		BlnUpdateRec = True
		' Both commands run on the shared connection PubCnDat inside one ReadCommitted
		' transaction. A failure in either one therefore leaves neither table changed.
		OleDbTransaction = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
		Try
			' The command must be attached to the open transaction before it runs. OLE DB requires
			' this when the connection has a pending transaction.
			OleDbCommand = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
			OleDbCommand.Transaction = OleDbTransaction
			' Every parameter is added as a string named "?". Binding relies only on the order of
			' LstSqlParams.
			For Each StrSqlParam As String In LstSqlParams
				OleDbCommand.Parameters.AddWithValue("?", StrSqlParam)
			Next
			OleDbCommand.ExecuteNonQuery()
			OleDbCommand.Dispose()
		Catch OleExcept
			' If the constructor itself failed, OleDbCommand is still Nothing, hence the check
			' before Dispose.
			If OleDbCommand IsNot Nothing Then OleDbCommand.Dispose()
			' The rollback ends the transaction. The message shows the provider error together
			' with the full SQL text, and the same text goes to S_DebugPrintCommon.
			OleDbTransaction.Rollback()
			StrMsg = OleExcept.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & StrSql
			StrMsgTitle = "S"
			IntRepCd = 1
			Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
			S_DebugPrintCommon(OleExcept.Message.ToString() & "P_Update Error" _
				 & vbCrLf & StrSql)
			BlnUpdateRec = False
		End Try
		' The sub command runs only when one was built (modes 2 and 3) and the main command
		' succeeded. After a main failure the transaction has already been rolled back.
		If StrSqlSub <> "" Then
			If BlnUpdateRec = True Then
				Try
					OleDbCommand = New System.Data.OleDb.OleDbCommand(StrSqlSub, PubCnDat)
					OleDbCommand.Transaction = OleDbTransaction
					For Each StrSqlParam As String In LstSqlSubParams
						OleDbCommand.Parameters.AddWithValue("?", StrSqlParam)
					Next
					OleDbCommand.ExecuteNonQuery()
					OleDbCommand.Dispose()
				Catch OleExcept
					If OleDbCommand IsNot Nothing Then OleDbCommand.Dispose()
					' Rolling back here also undoes the main statement, which ran in the same
					' transaction. The main row and the sub row are therefore saved together or
					' not at all.
					OleDbTransaction.Rollback()
					StrMsg = OleExcept.Message.ToString() & vbCrLf & "P_Update Error2 " & vbCrLf & StrSqlSub
					StrMsgTitle = "S"
					IntRepCd = 1
					Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
					S_DebugPrintCommon(OleExcept.Message.ToString() & "P_Update Error2" _
						 & vbCrLf & StrSqlSub)
					BlnUpdateRec = False
				End Try
			End If
		End If
		' The commit, and a True result, happen only when every executed command succeeded. The
		' transaction object is disposed on both paths.
		If BlnUpdateRec = True Then
			OleDbTransaction.Commit()
			P_UpdateTblDtZaikoCar = True
		End If
		OleDbTransaction.Dispose()
		
		' File handling and lookup updates run only after a successful commit. Their failures show
		' a message but do not change the function's True result.
		If BlnUpdateRec = True Then
			'元の画像が有れば削除
			For IntRec = 1 To 5
				' In delete mode, every slot whose old directory and name are not both blank has
				' its file removed, provided Dir finds it. Dir returns "" for a missing file.
				If PubIntEntryMode = 4 Then
					If Trim(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec) & Space(1)) <> "" Then
						'2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
						If Dir(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec)) <> "" Then
							' P_FileDelete reports failure as False. The loop then moves on to the
							' next slot.
							If Not P_FileDelete(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec)) Then '-050704-
								StrMsg = "削除データに設定済の画像ファイルの削除に失敗しました。"
								StrMsgTitle = "S"
								IntRepCd = 1
								Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
							End If
						End If
					End If
				ElseIf Trim(PubStrPictureNameNEW(IntRec) & Space(1)) = Trim(PubStrPictureNameOLD(IntRec) & Space(1)) And Trim(PubStrPictureDirNEW(IntRec) & Space(1)) = Trim(PubStrPictureDirOLD(IntRec) & Space(1)) Then
				ElseIf Trim(PubStrPictureNameNEW(IntRec) & Space(1)) <> "" Then 
					' A newly chosen picture is copied from its source path into
					' PubStrDataPathPicOfSaleCar under the same key-based name written to the row.
					' A missing source file is skipped without a message.
					If Dir(PubStrPictureDirNEW(IntRec) & PubStrPictureNameNEW(IntRec)) <> "" Then
						If Not P_FileCopy(PubStrPictureDirNEW(IntRec) & PubStrPictureNameNEW(IntRec), ComMjVariable.PubStrDataPathPicOfSaleCar & txtCarIdKey.Text & "_" & CStr(IntRec) & "." & P_GetFileExtMark(PubStrPictureNameNEW(IntRec)), True) Then '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
							StrMsg = "画像ファイルの設定に失敗しました。"
							StrMsgTitle = "S"
							IntRepCd = 1
							Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
						End If
					End If
					StrSql = StrSql & "PictureName" & CStr(IntRec) & "='" & txtCarIdKey.Text & "_" & CStr(IntRec) & "." & P_GetFileExtMark(PubStrPictureNameNEW(IntRec)) & "', " '2012/02/02 Edit Reason:B-1_99_基本機能_005_0012
				ElseIf Trim(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec) & Space(1)) <> "" Then 
					If Dir(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec)) <> "" Then
						If Not P_FileDelete(PubStrPictureDirOLD(IntRec) & PubStrPictureNameOLD(IntRec)) Then '-050704-
							StrMsg = "設定済の旧画像ファイルの削除に失敗しました。"
							StrMsgTitle = "S"
							IntRepCd = 1
							Call S_MsgBox(StrMsg, StrMsgTitle, IntRepCd)
						End If
					End If
				End If
			Next 
			'模型車名更新
			Call S_UpdateSubKatashikiRuibetsuData()
			
			'他仕入内容
			For IntRec = 0 To UBound(PubStrCmbTaShireNaiyo)
				If Trim(PubStrCmbTaShireNaiyo(IntRec) & Space(1)) <> "" Then
					Call S_UpdateTblMfCarEtc("3400", "0", 0, Trim(PubStrCmbTaShireNaiyo(IntRec) & Space(1)))
				End If
			Next 
			'確認書類
			If Trim(PubStrCmbConfirmDoc & Space(1)) <> "" Then
				Call S_UpdateTblMfCarEtc("3500", "0", 0, Trim(PubStrCmbConfirmDoc & Space(1)))
			End If
			
			'カラー
			If Trim(txtColor.Text & Space(1)) <> "" Then
				Call S_UpdateTblMfCarEtc("3200", "0", 0, Trim(txtColor.Text & Space(1)))
			End If
			
			'陸運局
			If Trim(CmbRikuunKyoku.Text & Space(1)) <> "" Then
				Call S_UpdateTblMfCarEtc("8", "0", 0, Trim(CmbRikuunKyoku.Text & Space(1)))
			End If
			
			'変速機
			If Trim(CmbHensokuki.Text & Space(1)) <> "" Then
				Call S_UpdateTblMfCarEtc("2", "0", 0, Trim(CmbHensokuki.Text & Space(1)))
			End If
		End If
	End Function

	''' <summary>
	''' Adds one positional parameter value and returns the "?" placeholder to splice into the SQL.
	''' The caller's list order decides which placeholder each value binds to.
	''' </summary>
	Private Function P_AddSqlParam(ByVal InLstParams As System.Collections.Generic.List(Of String), ByVal InStrValue As String) As String
		' Concatenating an empty string stores Nothing as "". Every parameter list therefore holds
		' only strings, and each one is later added with AddWithValue as a string value.
		InLstParams.Add(InStrValue & "")
		Return "?"
	End Function
End Class
