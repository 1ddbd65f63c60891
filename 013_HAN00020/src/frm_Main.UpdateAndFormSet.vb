' Saves and loads one record of the master table named by ObjStrTargetMaster for the entry form.
' P_Update builds one INSERT, full UPDATE or delete-flag UPDATE from the form controls according
' to ObjShtEntryMode, runs it in a transaction on PubCnDat, and then brings up to five picture
' files in ObjStrTargetPicDir into line with the form. P_FormSet reads one row by IdKey into the
' controls and copies the current picture paths into the ObjStrPicDirOld/ObjStrPicFileNamOld
' arrays. P_Update compares against those arrays to decide which files to delete or copy, so they
' should be filled by P_FormSet before editing or deleting a record.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

	'メンバー変数定義

	'
	'==========================================
	' レコードの更新
	'==========================================
	Private Function P_Update() As Boolean
		Dim StrSql As String				 'SQL文
		Dim ObjCmd As OleDbCommand
		Dim ObjTrans As OleDbTransaction
		Dim intI As Integer
		Dim intD As Long
		
		' Stays False on every early exit and on a failed statement. It becomes True as soon as
		' the statement commits, so failures in the picture-file step below never change it.
		P_Update = False
		
		'変更モードでない場合、Exit
		If ObjShtEntryMode <> 2 And ObjShtEntryMode <> 3 And ObjShtEntryMode <> 4 Then Exit Function
		
		' For a new record the code is the current maximum IdKey plus one, for example a maximum
		' of 41 gives 42. It is written into txtCode so that the INSERT and the picture file names
		' below use it.
		If ObjShtEntryMode = 2 Then
			'販売品マスタのMAXコードを取得
			intD = P_GetMaxValue(ObjStrTargetMaster, "IdKey", "")
			intD = intD + 1
			'コードレンジ上限確認
			If intD >= 2000000000 Then
				Call S_MsgBox("販売品マスタの設定数の限界です。" & vbCrLf & "処理を中止します。", "S", 1)
				Exit Function
			End If
			txtCode.Text = intD
		End If
		'
		StrSql = ""
		' Only modes 2, 3 and 4 get this far, so StrSql is never left empty. Mode 2 inserts a full
		' row, mode 3 overwrites the editable columns of the row keyed by txtCode, and mode 4 only
		' stamps the row and sets DeleteFlg to '1'.
		Select Case ObjShtEntryMode
			Case 2
				StrSql = "INSERT INTO " & ObjStrTargetMaster
				StrSql = StrSql & " ("
				StrSql = StrSql & "IdKey, "
				StrSql = StrSql & "Grp1, "
				StrSql = StrSql & "Grp2, "
				StrSql = StrSql & "Grp3, "
				StrSql = StrSql & "Grp4, "
				StrSql = StrSql & "HINMEI, "
				StrSql = StrSql & "HINMEI_KANA, "
				StrSql = StrSql & "HINMEI_HIDE, "
				StrSql = StrSql & "HINMEI_NOTE, "
				StrSql = StrSql & "PRICE, "
				StrSql = StrSql & "SP_PRICE1, "
				StrSql = StrSql & "SP_PRICE2, "
				StrSql = StrSql & "GENKA, "
				StrSql = StrSql & "UNIT_NM, "
				StrSql = StrSql & "MIN_UNIT, "
				StrSql = StrSql & "MAX_SHOSU, "
				StrSql = StrSql & "KazeiKbn, "
				StrSql = StrSql & "TaxHoho, "
				StrSql = StrSql & "TaxRitsu, "
				StrSql = StrSql & "ZikoKanriKbn, "
				StrSql = StrSql & "YobiNum1, "
				StrSql = StrSql & "YobiNum2, "
				StrSql = StrSql & "YobiNum3, "
				StrSql = StrSql & "YobiText1, "
				StrSql = StrSql & "YobiText2, "
				StrSql = StrSql & "YobiText3, "
				StrSql = StrSql & "SortId, "
				StrSql = StrSql & "PictureName1, "
				StrSql = StrSql & "PictureName2, "
				StrSql = StrSql & "PictureName3, "
				StrSql = StrSql & "PictureName4, "
				StrSql = StrSql & "PictureName5, "
				StrSql = StrSql & "CreateDay, "
				StrSql = StrSql & "CreateUser, "
				StrSql = StrSql & "UpdateDay, "
				StrSql = StrSql & "UpdateUser, "
				StrSql = StrSql & "BarCode, "
				StrSql = StrSql & "DeleteFlg) "
				' The values below must stay in the same order as the 38 columns listed above.
				' Adding or moving a column means changing both lists together.
				StrSql = StrSql & "values ("
				'コード
				StrSql = StrSql & "" & CLng(txtCode.Text) & ","
				'グループ１
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.CmbGrp1.Text & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.CmbGrp2.Text & Space(1))) & "',"
				' Grp3 and Grp4 are always stored empty. The UPDATE branch never touches them.
				StrSql = StrSql & "'',"
				StrSql = StrSql & "'',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.txtHINMEI.Text & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.txtHINMEI_KANA.Text & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.txtHINMEI_HIDE.Text & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(Me.txtHINMEI_NOTE.Text & Space(1))) & "',"
				' CDbl parses by the current culture, so text shown as "1,000" by P_FormSet comes
				' back as 1000. An empty or non-numeric box throws here, outside the Try below, so
				' nothing is written.
				StrSql = StrSql & "" & CDbl(Trim(Me.txtPRICE.Text & Space(1))) & ","
				StrSql = StrSql & "" & CDbl(Trim(Me.txtSP_PRICE1.Text & Space(1))) & ","
				StrSql = StrSql & "" & CDbl(Trim(Me.txtSP_PRICE2.Text & Space(1))) & ","
				StrSql = StrSql & "" & CDbl(Trim(Me.txtGENKA.Text & Space(1))) & ","
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(P_GetTextFrmComboBox(Me.CmbUnit.Text) & Space(1))) & "',"
				StrSql = StrSql & "" & CDbl(Trim(Me.txtMIN_UNIT.Text & Space(1))) & ","
				StrSql = StrSql & "'" & CDbl(Trim(Me.CmbMAX_SHOSU.Text & Space(1))) & "',"
				' The stored code is the combo's item index, and P_FormSet sets SelectedIndex
				' straight from the column. Reordering the combo items therefore changes what
				' stored values mean.
				StrSql = StrSql & "" & CmbKazeiKbn.SelectedIndex & ","
				StrSql = StrSql & "" & CmbTaxHoho.SelectedIndex & ","
				StrSql = StrSql & "" & CDbl(Trim(Me.txtTaxRitsu.Text & Space(1))) & ","
				' Stores 0 when the first radio button is checked and 1 otherwise. P_FormSet
				' checks the second button only for "1".
				If RbtnZikoKanriKbn0.Checked = True Then
					StrSql = StrSql & "0,"
				Else
					StrSql = StrSql & "1,"
				End If
				' The three numeric and three text spare columns are reset on every insert, and on
				' every update too.
				StrSql = StrSql & "0,"
				StrSql = StrSql & "0,"
				StrSql = StrSql & "0,"
				StrSql = StrSql & "'',"
				StrSql = StrSql & "'',"
				StrSql = StrSql & "'',"
				StrSql = StrSql & "" & CDbl(Trim(Me.txtSortId.Text & Space(1))) & ","
				' The stored name is built as <code>_<slot>.<extension>, not taken from the source
				' file name. For example, code 42, slot 3 and extension jpg give 42_3.jpg. The
				' copy step below uses the same pattern, so the column and the file stay matched.
				For intI = 1 To 5
					If Trim(ObjStrPicDir(intI - 1) & ObjStrPicFileName(intI - 1)) <> "" Then
						StrSql = StrSql & "'" & txtCode.Text & "_" & intI & "." & P_GetFileExtMark(ObjStrPicFileName(intI - 1)) & "', "
					Else
						StrSql = StrSql & "'', "
					End If
				Next intI
				' Creation and update stamps both take the current time from P_GetDayOfNow(1) and
				' the current user from PubStrUserId.
				StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetDayOfNow(1) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
				StrSql = StrSql & "'" & P_GetForDbSetString(Trim(txtBarCode.Text & "")) & "',"
				' New rows start with DeleteFlg '0'. Mode 4 later sets it to '1' without removing
				' the row.
				StrSql = StrSql & "'0'"
				StrSql = StrSql & ")"
			Case 3
				StrSql = "UPDATE " & ObjStrTargetMaster & " "
				StrSql = StrSql & "SET "
				StrSql = StrSql & "Grp1='" & P_GetForDbSetString(Trim(Me.CmbGrp1.Text & Space(1))) & "', "
				StrSql = StrSql & "Grp2='" & P_GetForDbSetString(Trim(Me.CmbGrp2.Text & Space(1))) & "', "
				StrSql = StrSql & "HINMEI='" & P_GetForDbSetString(Trim(Me.txtHINMEI.Text & Space(1))) & "', "
				StrSql = StrSql & "HINMEI_KANA='" & P_GetForDbSetString(Trim(Me.txtHINMEI_KANA.Text & Space(1))) & "', "
				StrSql = StrSql & "HINMEI_HIDE='" & P_GetForDbSetString(Trim(Me.txtHINMEI_HIDE.Text & Space(1))) & "', "
				StrSql = StrSql & "HINMEI_NOTE='" & P_GetForDbSetString(Trim(Me.txtHINMEI_NOTE.Text & Space(1))) & "', "
				StrSql = StrSql & "PRICE=" & CDbl(Trim(Me.txtPRICE.Text & Space(1))) & ", "
				StrSql = StrSql & "SP_PRICE1=" & CDbl(Trim(Me.txtSP_PRICE1.Text & Space(1))) & ", "
				StrSql = StrSql & "SP_PRICE2=" & CDbl(Trim(Me.txtSP_PRICE2.Text & Space(1))) & ", "
				StrSql = StrSql & "GENKA=" & CDbl(Trim(Me.txtGENKA.Text & Space(1))) & ", "
				StrSql = StrSql & "UNIT_NM='" & P_GetForDbSetString(Trim(P_GetTextFrmComboBox(Me.CmbUnit.Text) & Space(1))) & "', "
				StrSql = StrSql & "MIN_UNIT=" & CDbl(Trim(Me.txtMIN_UNIT.Text & Space(1))) & ", "
				StrSql = StrSql & "MAX_SHOSU=" & CDbl(Trim(Me.CmbMAX_SHOSU.Text & Space(1))) & ", "
				StrSql = StrSql & "KazeiKbn=" & CmbKazeiKbn.SelectedIndex & ", "
				StrSql = StrSql & "TaxHoho=" & CmbTaxHoho.SelectedIndex & ", "
				StrSql = StrSql & "TaxRitsu=" & CDbl(Trim(Me.txtTaxRitsu.Text & Space(1))) & ", "
				If RbtnZikoKanriKbn0.Checked = True Then
					StrSql = StrSql & "ZikoKanriKbn=0, "
				Else
					StrSql = StrSql & "ZikoKanriKbn=1, "
				End If
				StrSql = StrSql & "YobiNum1=0, "
				StrSql = StrSql & "YobiNum2=0, "
				StrSql = StrSql & "YobiNum3=0, "
				StrSql = StrSql & "YobiText1='', "
				StrSql = StrSql & "YobiText2='', "
				StrSql = StrSql & "YobiText3='', "
				StrSql = StrSql & "SortId=" & CDbl(Trim(Me.txtSortId.Text & Space(1))) & ", "
				For intI = 1 To 5
					If Trim(ObjStrPicDir(intI - 1) & ObjStrPicFileName(intI - 1)) <> "" Then
						StrSql = StrSql & "PictureName" & intI & "='" & txtCode.Text & "_" & intI & "." & P_GetFileExtMark(ObjStrPicFileName(intI - 1)) & "', "
					Else
						StrSql = StrSql & "PictureName" & intI & "='', "
					End If
				Next intI
				' CreateDay and CreateUser are not in this SET list, so an edit keeps the original
				' creator stamps.
				StrSql = StrSql & "BarCode='" & P_GetForDbSetString(Trim(txtBarCode.Text & "")) & "', "
				StrSql = StrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
				StrSql = StrSql & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
				' The affected row count from ExecuteNonQuery is not checked. If no row has this
				' IdKey, the call still commits and returns True.
				StrSql = StrSql & "WHERE IdKey= " & CLng(txtCode.Text) & " "
			Case 4
				StrSql = "UPDATE " & ObjStrTargetMaster & " "
				StrSql = StrSql & "SET "
				StrSql = StrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
				StrSql = StrSql & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
				StrSql = StrSql & "DeleteFlg='1' "
				' Mode 4 keeps the row and only flags it. The picture step below still runs for
				' it.
				StrSql = StrSql & "WHERE IdKey= " & CLng(txtCode.Text) & " "
		End Select
		'トランザクション開始
		ObjTrans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
		' On success the statement is committed. On any error it is rolled back, the message and
		' SQL are shown, and the function returns False before any picture file is touched.
		Try
			ObjCmd = New OleDbCommand(StrSql, PubCnDat)
			ObjCmd.Transaction = ObjTrans
			ObjCmd.ExecuteNonQuery()
			ObjTrans.Commit()
			ObjCmd.Dispose()
			P_Update = True
		Catch ex As Exception
			ObjTrans.Rollback()
			Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrSql, "S", 1)
			Debug.Print(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrSql)
			Exit Function
		End Try
		
		'画像ファイル処理
		For intI = 0 To UBound(ObjPicImage)
			'画像が変わっていない場合は処理しない
			If (ObjStrPicDir(intI) & ObjStrPicFileName(intI)) <> (ObjStrPicDirOld(intI) & ObjStrPicFileNamOld(intI)) Then
				'旧ファイルの削除
				If Trim(ObjStrPicDirOld(intI) & ObjStrPicFileNamOld(intI)) <> "" Then
					' Dir returns an empty string for a missing file, so only old files that still
					' exist are deleted. A failed delete only shows a message and the loop
					' continues.
					If Dir((ObjStrPicDirOld(intI) & ObjStrPicFileNamOld(intI))) <> "" Then
						If P_FileDelete(ObjStrPicDirOld(intI) & ObjStrPicFileNamOld(intI)) = False Then
							Call S_MsgBox("設定済の旧ファイル削除に失敗しました。", "S", 1)
						End If
					End If
				End If
				'新たに指定されたファイルの処理
				If Trim(ObjStrPicDir(intI) & ObjStrPicFileName(intI)) <> "" Then
					' The new file is copied into ObjStrTargetPicDir under the same name the SQL
					' stored. intI + 1 turns the 0-based array index into the 1-based slot number.
					If Dir(ObjStrPicDir(intI) & ObjStrPicFileName(intI)) <> "" Then
						'ターゲットフォルダへコピー
						If P_FileCopy(ObjStrPicDir(intI) & ObjStrPicFileName(intI), ObjStrTargetPicDir & txtCode.Text & "_" & intI + 1 & "." & P_GetFileExtMark(ObjStrPicFileName(intI)), True) = False Then
							Call S_MsgBox("画像ファイルの設定に失敗しました。", "S", 1)
						End If
					End If
				End If
			End If
			' Frees the preview image in each picture box, whether or not that slot changed.
			If ObjPicImage(intI).Image Is Nothing = False Then
				ObjPicImage(intI).Image.Dispose()
				ObjPicImage(intI).Image = Nothing
			End If
		Next intI
	End Function
	
	''' <summary>
	''' Fills the form from the row whose IdKey equals InStrIndex, which must convert with CDbl.
	''' Returns True only when a row is found. When no row is found the controls are left as they
	''' were.
	''' </summary>
	Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
		Dim OynDateStart As DateTime
		Dim intI As Integer
		Dim StrSql As String				 'SQL文
		Dim ObjCmd As OleDbCommand
		Dim ObjDr As OleDbDataReader = Nothing
		
		OynDateStart = System.DateTime.Now
		P_FormSet = False
		StrSql = "SELECT " & ObjStrTargetMaster & ".* "
		StrSql = StrSql & "FROM " & ObjStrTargetMaster & " "
		StrSql = StrSql & "WHERE ("
		StrSql = StrSql & ObjStrTargetMaster & ".IdKey=?"
		StrSql = StrSql & ") "
		
		Try
			ObjCmd = New OleDbCommand(StrSql, PubCnDat)
			' IdKey is passed as a parameter instead of being joined into the SQL text, so the
			' positional ? is bound to this value.
			ObjCmd.Parameters.Add("IdKey", OleDbType.Double).Value = CDbl(InStrIndex)
			ObjDr = ObjCmd.ExecuteReader
			
			' A single Read call is enough because IdKey selects at most one record. HasRows then
			' decides whether anything is copied into the controls.
			ObjDr.Read()
			If ObjDr.HasRows = True Then
				txtCode.Text = ObjDr("IdKey") & ""
				' The group combos are selected by searching for the stored text, not by index.
				Me.CmbGrp1.SelectedIndex = P_SearchComboText(Me.CmbGrp1, ObjDr("Grp1"))
				Me.CmbGrp2.SelectedIndex = P_SearchComboText(Me.CmbGrp2, ObjDr("Grp2"))
				txtHINMEI.Text = ObjDr("HINMEI") & ""
				txtHINMEI_KANA.Text = ObjDr("HINMEI_KANA") & ""
				txtHINMEI_HIDE.Text = ObjDr("HINMEI_HIDE") & ""
				txtHINMEI_NOTE.Text = ObjDr("HINMEI_NOTE") & ""
				Me.txtPRICE.Text = P_NumFormatVB(ObjDr("PRICE") & "", "#,##0")
				Me.txtGENKA.Text = P_NumFormatVB(ObjDr("GENKA") & "", "#,##0")
				Me.txtSP_PRICE1.Text = P_NumFormatVB(ObjDr("SP_PRICE1") & "", "#,##0")
				Me.txtSP_PRICE2.Text = P_NumFormatVB(ObjDr("SP_PRICE2") & "", "#,##0")
				' A non-numeric (for example null) KazeiKbn selects index 1. A non-numeric TaxHoho
				' then selects index 2 when KazeiKbn is at index 0, and PubIntZeiShori otherwise.
				If IsNumeric(ObjDr("KazeiKbn")) = False Then
					CmbKazeiKbn.SelectedIndex = 1
				Else
					CmbKazeiKbn.SelectedIndex = ObjDr("KazeiKbn")
				End If
				If IsNumeric(ObjDr("TaxHoho")) = False Then
					If CmbKazeiKbn.SelectedIndex = 0 Then
						CmbTaxHoho.SelectedIndex = 2
					Else
						CmbTaxHoho.SelectedIndex = PubIntZeiShori
					End If
				Else
					CmbTaxHoho.SelectedIndex = ObjDr("TaxHoho")
				End If
				txtTaxRitsu.Text = ObjDr("TaxRitsu") & ""
				Me.CmbUnit.SelectedIndex = P_SearchComboTextDelCode9(Me.CmbUnit, ObjDr("UNIT_NM").ToString)
				If Trim(ObjDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
					RbtnZikoKanriKbn1.Checked = True
				Else
					RbtnZikoKanriKbn0.Checked = True
				End If
				' The display format is "#,##0" plus a suffix that P_GetNumFormatShosu builds from
				' MAX_SHOSU. MAX_SHOSU is also used directly as the combo index.
				Me.txtMIN_UNIT.Text = P_NumFormatVB(ObjDr("MIN_UNIT") & "", "#,##0" & P_GetNumFormatShosu(ObjDr("MAX_SHOSU")))
				Me.CmbMAX_SHOSU.SelectedIndex = ObjDr("MAX_SHOSU")
				txtSortId.Text = ObjDr("SortId") & ""
				txtDeleteFlg.Text = ObjDr("DeleteFlg") & ""
				For intI = 1 To 5
					If Trim(ObjDr("PictureName" & intI) & Space(1)) <> "" Then
						Call S_PicControlChange(2, intI - 1, ObjStrTargetPicDir & ObjDr("PictureName" & intI).ToString)
					Else
						Call S_PicControlChange(1, intI - 1, "")
					End If
					' Records the paths as set after S_PicControlChange as the baseline that
					' P_Update compares against when deciding which files to delete or copy.
					ObjStrPicDirOld(intI - 1) = ObjStrPicDir(intI - 1)
					ObjStrPicFileNamOld(intI - 1) = ObjStrPicFileName(intI - 1)
				Next
				txtBarCode.Text = Trim(ObjDr("BarCode") & "")
				txtCreateInfo.Text = " 作成者:" & ObjDr("CreateUser") & " 作成日時:" & ObjDr("CreateDay") & " 更新者:" & ObjDr("UpdateUser") & " 更新日時:" & ObjDr("UpdateDay")
				P_FormSet = True
			End If
			
			ObjDr.Close()
			ObjCmd.Dispose()
		Catch StrEx As Exception
			' On an error the reader is closed if it is open, the SQL is shown, and the function
			' returns False.
			If ObjDr IsNot Nothing AndAlso ObjDr.IsClosed = False Then ObjDr.Close()
			Call S_MsgBox(StrEx.Message.ToString & vbCrLf & "strSql=" & StrSql, "S", 1)
		End Try
	End Function
End Class
