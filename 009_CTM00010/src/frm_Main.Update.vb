Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Saves the customer record shown on the form to TblMfCustomer in one of three ways, chosen by
	''' ObjShtEntryMode: 2 inserts a new row, 3 overwrites the row whose CustomerCd matches the
	''' form, and 4 marks that row deleted. For a new row it first applies the demo-mode limit
	''' check, then takes the highest existing CustomerCd plus one as the new code and writes it
	''' back into txtCustomerCd so the INSERT picks it up. The whole statement is built as one SQL
	''' string from the form's text boxes, combo boxes and the ObjtxtDate, ObjChkEtcFlg,
	''' ObjtxtDateSta and ObjtxtDateEnd control arrays. It then runs that string inside a
	''' ReadCommitted transaction on PubCnDat. The function returns True only after a commit. Every
	''' rejected mode, failed check or rolled-back statement returns False, and the failure paths
	''' set PubStrCtrl001 to "ER" and write a log memo.
	''' </summary>
	Private Function P_Update() As Boolean
Dim LngCnt As Integer
Dim LngMaxCnt As Long

    ' Defaulting to False means each early Exit Function below reports failure without needing its
    ' own assignment.
    P_Update = False

    ' Any mode other than add, update or delete leaves the function before any SQL is built or any
    ' database work is done.
    If (ObjShtEntryMode <> 2) And (ObjShtEntryMode <> 3) And (ObjShtEntryMode <> 4) Then
        Exit Function
    End If

    'データを更新
    '新規の場合は最終のデータ
    If ObjShtEntryMode = 2 Then

        '新規追加可否チェック
        If PubBlnDemo = True Then
            ' This only runs in demo mode. A False result rejects the new record, and the function
            ' returns False.
            If P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True, False, LngCnt) = False Then
                Exit Function
            End If
            ' LngCnt was handed to the limit check and is cleared here before it is reused as the
            ' loop counter for the control arrays.
            LngCnt = 0
        End If

        ' An empty condition string is passed, so the highest CustomerCd is taken over the whole
        ' table. For example, a result of 57 becomes 58 on the next line.
        LngMaxCnt = P_GetMaxValue("TblMfCustomer", "CustomerCd", "")
        LngMaxCnt = LngMaxCnt + 1

        '限界値チェック
        If LngMaxCnt > 2147483647 Then
            ' LngMaxCnt is a Long, so the +1 above cannot overflow even at the 32-bit maximum. If
            ' the stored maximum is 2147483647, the candidate becomes 2147483648 and is refused
            ' here.
            Call S_MsgBox("管理機能の限界を超えました。" & ControlChars.CrLf & _
                            "マスタデータの追加はこれ以上できません。", "S", 1)

            ' "ER" is the shared error marker, also set in the Catch block below.
            PubStrCtrl001 = "ER"
            'ログ作成処理(ADO Start)
            PubStrLogMemo = Me.Name.ToString() & ":顧客マスタCD限界値オーバー" & LngMaxCnt & " > " & 2147483647
            ' The log memo for this path is written through S_PutLogCP8DB011Control, not the
            ' P_GlobalMenuControlStart call used after a failed statement.
            Call S_PutLogCP8DB011Control()
            Exit Function
        End If

        ' The INSERT reads the code back from this text box through CLng, so the box must be
        ' filled before the SQL is built.
        txtCustomerCd.Text = LngMaxCnt.ToString

        '新規作成時以外に顧客を検索するキーをバックアップ
        PubStrSelectIndex1 = Trim(txtCustomerCd.Text & "")
    End If


    Dim StrSql As String
    StrSql = ""
    Select Case ObjShtEntryMode

        Case 2 'データを追加
            ' The column list and the values list that follows must keep the same count and order.
            ' Adding or moving a column means editing both lists and, for the looped groups, the
            ' matching control arrays.
            StrSql = "INSERT INTO TblMfCustomer"

            StrSql = StrSql & " ("
            StrSql = StrSql & "CustomerCd, "
            StrSql = StrSql & "KbnTraide, "
            StrSql = StrSql & "KbnCustomer, "
            StrSql = StrSql & "CutomerName, "
            StrSql = StrSql & "CustomerKana, "
            StrSql = StrSql & "CustomerGroupName, "
            StrSql = StrSql & "CustomerStaffName, "
            StrSql = StrSql & "CustomerBD, "
            StrSql = StrSql & "CityCd, "
            StrSql = StrSql & "PostNo, "
            StrSql = StrSql & "PrefName, "
            StrSql = StrSql & "CityName, "
            StrSql = StrSql & "ChoikiName, "
            StrSql = StrSql & "Banchi, "
            StrSql = StrSql & "BuillName, "
            StrSql = StrSql & "RoomNo, "
            StrSql = StrSql & "TelNo, "
            StrSql = StrSql & "Tel_InSideNo, "
            StrSql = StrSql & "Tel_CellNo, "
            StrSql = StrSql & "Tel_FaxNo, "
            StrSql = StrSql & "WorkCompany, "
            StrSql = StrSql & "WorkPlace, "
            StrSql = StrSql & "WorkTel, "
            StrSql = StrSql & "E_Mail1, "
            StrSql = StrSql & "E_Mail2, "
            StrSql = StrSql & "E_MailCell1, "
            StrSql = StrSql & "E_MailCell2, "
            StrSql = StrSql & "E_MailKbn, "
            StrSql = StrSql & "E_MailCellKbn, "
            StrSql = StrSql & "AtenaKbn1, "
            StrSql = StrSql & "AtenaNenga, "
            StrSql = StrSql & "AtenaShochu, "
            StrSql = StrSql & "AtenaEvent, "
            StrSql = StrSql & "BillKubun, "
            StrSql = StrSql & "KeiriCd, "
            StrSql = StrSql & "BillingCd, "
            StrSql = StrSql & "Notes, "
            StrSql = StrSql & "NotesSecret, "
            StrSql = StrSql & "StaffName, "
            StrSql = StrSql & "StaffCd, "
            StrSql = StrSql & "BlanchNo, "
            StrSql = StrSql & "CreateDay, "
            StrSql = StrSql & "CreateUser, "
            StrSql = StrSql & "UpdateDay, "
            StrSql = StrSql & "UpdateUser, "
            StrSql = StrSql & "DeleteFlg, "
            StrSql = StrSql & "TextYobi1, "
            StrSql = StrSql & "TextYobi2, "
            StrSql = StrSql & "TextYobi3, "
            StrSql = StrSql & "TextYobi4, "
            StrSql = StrSql & "TextYobi5, "
            StrSql = StrSql & "Date1, "
            StrSql = StrSql & "Date2, "
            StrSql = StrSql & "Date3, "
            StrSql = StrSql & "Date4, "
            StrSql = StrSql & "Date5, "
            StrSql = StrSql & "EtcFlg01, "
            StrSql = StrSql & "EtcFlg02, "
            StrSql = StrSql & "EtcFlg03, "
            StrSql = StrSql & "EtcFlg04, "
            StrSql = StrSql & "EtcFlg05, "
            StrSql = StrSql & "EtcFlg06, "
            StrSql = StrSql & "EtcFlg07, "
            StrSql = StrSql & "EtcFlg08, "
            StrSql = StrSql & "EtcFlg09, "
            StrSql = StrSql & "EtcFlg10, "
            StrSql = StrSql & "DateSta01, "
            StrSql = StrSql & "DateEnd01, "
            StrSql = StrSql & "DateSta02, "
            StrSql = StrSql & "DateEnd02, "
            StrSql = StrSql & "DateSta03, "
            StrSql = StrSql & "DateEnd03, "
            StrSql = StrSql & "DateSta04, "
            StrSql = StrSql & "DateEnd04, "
            StrSql = StrSql & "DateSta05, "
            StrSql = StrSql & "DateEnd05, "
            StrSql = StrSql & "DateSta06, "
            StrSql = StrSql & "DateEnd06, "
            StrSql = StrSql & "DateSta07, "
            StrSql = StrSql & "DateEnd07, "
            StrSql = StrSql & "DateSta08, "
            StrSql = StrSql & "DateEnd08, "
            StrSql = StrSql & "BillShimeDay) "

            StrSql = StrSql & "values ("
            ' CustomerCd goes in unquoted as a number. CLng throws if the box holds non-numeric
            ' text, and the exception leaves the function before any transaction is started.
            StrSql = StrSql & "" & CLng(txtCustomerCd.Text) & ","
            ' Combo-box columns store the code that P_GetCodeFrmComboBox9 returns for the
            ' displayed text, not the text itself, and the code is written as a quoted string.
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnTraide.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text & Space(1)) & "',"
            ' Appending Space(1) and trimming turns a Nothing text into an empty string and strips
            ' surrounding blanks before the value is handed to P_GetForDbSetString.
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCutomerName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerKana.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerGroupName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerStaffName.Text & Space(1))) & "',"
            ' The birthday is passed through P_DateFormat2 with mode 201 rather than the string
            ' helper, and it is always quoted, even when the box is empty.
            StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(txtCustomerBD.Text & "", 201) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCityCd.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtPostNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtPrefName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtCityName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtChoikiName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBanchi.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtBuillName.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtRoomNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTelNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_InSideNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_CellNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_FaxNo.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkCompany.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkPlace.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkTel.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtE_Mail1.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtE_Mail2.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtE_MailCell1.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtE_MailCell2.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailKbn.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailCellKbn.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaKbn1.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaNenga.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaShochu.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaEvent.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text & Space(1)) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtKeiriCd.Text & Space(1))) & "',"
            ' BillingCd is taken from a label, not an input box, and is written unquoted as a
            ' number.
            StrSql = StrSql & "" & CLng(lblBillingCd.Text) & ","
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtNotes.Text & Space(1))) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(txtNotesSecret.Text & Space(1))) & "',"
            ' StaffName stores the text part of the staff combo entry, and StaffCd, just below,
            ' stores its code.
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text & Space(1)))) & "',"

            ' Index 0 of the staff combo writes a bare 0. Any other entry writes its code as a
            ' quoted string.
            If CmbStaff.SelectedIndex = 0 Then
                StrSql = StrSql & "0,"
            Else
                StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text & Space(1)) & "',"
            End If

            ' The branch combo follows the same rule: index 0 writes 0, otherwise the quoted code.
            If CmbBlanch.SelectedIndex = 0 Then
                StrSql = StrSql & "0 , "
            Else
                StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBlanch.Text & Space(1)) & "',"
            End If

            ' CreateDay and UpdateDay, written on the next lines, both come from P_GetDayOfNow(1),
            ' and both user columns take PubStrUserId, so a new row starts with matching create
            ' and update stamps.
            StrSql = StrSql & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"

            StrSql = StrSql & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
            StrSql = StrSql & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
            ' New rows start with DeleteFlg '0'. Delete mode 4 changes it to '1'.
            StrSql = StrSql & "'0', "
            ' TextYobi1 carries the code of the CmbNyukinKbn selection. TextYobi2 to TextYobi5 are
            ' written as empty strings.
            StrSql = StrSql & "'" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text & "")) & "', "
            StrSql = StrSql & "'', "
            StrSql = StrSql & "'', "
            StrSql = StrSql & "'', "
            StrSql = StrSql & "'', "
            ' Each array is walked from index 1, so element 0 is never written. The number of
            ' entries must match Date1 to Date5 in the column list. A box that P_IsDate rejects
            ' stores Null.
            For LngCnt = 1 To UBound(ObjtxtDate)
                If MjComStringProc.P_IsDate(ObjtxtDate(LngCnt).Text) = True Then
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(ObjtxtDate(LngCnt).Text, 0) & "',"
                Else
                    StrSql = StrSql & "Null, "
                End If
            Next
            ' A checked box stores 1 and an unchecked box stores 2, so an unchecked flag is never
            ' written as 0.
            For LngCnt = 1 To UBound(ObjChkEtcFlg)
                If ObjChkEtcFlg(LngCnt).Checked = True Then
                    StrSql = StrSql & "1, "
                Else
                    StrSql = StrSql & "2, "
                End If
            Next
            ' Each pass appends one start date and then one end date, matching the DateStaNN,
            ' DateEndNN pairs in the column list. An invalid or empty date here stores '' rather
            ' than Null.
            For LngCnt = 1 To UBound(ObjtxtDateSta)
                If MjComStringProc.P_IsDate(ObjtxtDateSta(LngCnt).Text) = True Then
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(ObjtxtDateSta(LngCnt).Text, 0) & "',"
                Else
                    StrSql = StrSql & "'', "
                End If
                If MjComStringProc.P_IsDate(ObjtxtDateEnd(LngCnt).Text) = True Then
                    StrSql = StrSql & "'" & MjComStringProc.P_DateFormat2(ObjtxtDateEnd(LngCnt).Text, 0) & "',"
                Else
                    StrSql = StrSql & "'', "
                End If
            Next
            ' BillShimeDay stores the combo's SelectedIndex, not its text. Because every loop
            ' value ends with a comma, this last value must not.
            StrSql = StrSql & "" & CmbBillShimeDay.SelectedIndex & ""
            StrSql = StrSql & ")"

        ' CustomerCd is left out of the SET list. It only selects the row in the WHERE clause, so
        ' an update never changes the code.
        Case 3 'データを更新
            StrSql = "UPDATE TblMfCustomer "
            StrSql = StrSql & "SET "
            StrSql = StrSql & "KbnTraide='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnTraide.Text & Space(1)) & "', "
            StrSql = StrSql & "KbnCustomer='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text & Space(1)) & "', "
            StrSql = StrSql & "CutomerName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCutomerName.Text & Space(1))) & "', "
            StrSql = StrSql & "CustomerKana='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerKana.Text & Space(1))) & "', "
            StrSql = StrSql & "CustomerGroupName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerGroupName.Text & Space(1))) & "', "
            StrSql = StrSql & "CustomerStaffName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCustomerStaffName.Text & Space(1))) & "', "
            StrSql = StrSql & "CustomerBD='" & MjComStringProc.P_DateFormat2(txtCustomerBD.Text & "", 201) & "', "
            StrSql = StrSql & "CityCd='" & MjComStringProc.P_GetForDbSetString(Trim(txtCityCd.Text & Space(1))) & "', "
            StrSql = StrSql & "PostNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtPostNo.Text & Space(1))) & "', "
            StrSql = StrSql & "PrefName='" & MjComStringProc.P_GetForDbSetString(Trim(txtPrefName.Text & Space(1))) & "', "
            StrSql = StrSql & "CityName='" & MjComStringProc.P_GetForDbSetString(Trim(txtCityName.Text & Space(1))) & "', "
            StrSql = StrSql & "ChoikiName='" & MjComStringProc.P_GetForDbSetString(Trim(txtChoikiName.Text & Space(1))) & "', "
            StrSql = StrSql & "Banchi='" & MjComStringProc.P_GetForDbSetString(Trim(txtBanchi.Text & Space(1))) & "', "
            StrSql = StrSql & "BuillName='" & MjComStringProc.P_GetForDbSetString(Trim(txtBuillName.Text & Space(1))) & "', "
            StrSql = StrSql & "RoomNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtRoomNo.Text & Space(1))) & "', "
            StrSql = StrSql & "TelNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTelNo.Text & Space(1))) & "', "
            StrSql = StrSql & "Tel_InSideNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_InSideNo.Text & Space(1))) & "', "
            StrSql = StrSql & "Tel_CellNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_CellNo.Text & Space(1))) & "', "
            StrSql = StrSql & "Tel_FaxNo='" & MjComStringProc.P_GetForDbSetString(Trim(txtTel_FaxNo.Text & Space(1))) & "', "
            StrSql = StrSql & "WorkCompany='" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkCompany.Text & Space(1))) & "', "
            StrSql = StrSql & "WorkPlace='" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkPlace.Text & Space(1))) & "', "
            StrSql = StrSql & "WorkTel='" & MjComStringProc.P_GetForDbSetString(Trim(txtWorkTel.Text & Space(1))) & "', "
            StrSql = StrSql & "E_Mail1='" & MjComStringProc.P_GetForDbSetString(Trim(txtE_Mail1.Text & Space(1))) & "', "
            StrSql = StrSql & "E_Mail2='" & MjComStringProc.P_GetForDbSetString(Trim(txtE_Mail2.Text & Space(1))) & "', "
            StrSql = StrSql & "E_MailCell1='" & MjComStringProc.P_GetForDbSetString(Trim(txtE_MailCell1.Text & Space(1))) & "', "
            StrSql = StrSql & "E_MailCell2='" & MjComStringProc.P_GetForDbSetString(Trim(txtE_MailCell2.Text & Space(1))) & "', "
            StrSql = StrSql & "E_MailKbn='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailKbn.Text & Space(1)) & "', "
            StrSql = StrSql & "E_MailCellKbn='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailCellKbn.Text & Space(1)) & "', "
            StrSql = StrSql & "AtenaKbn1='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaKbn1.Text & Space(1)) & "', "
            StrSql = StrSql & "AtenaNenga='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaNenga.Text & Space(1)) & "', "
            StrSql = StrSql & "AtenaShochu='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaShochu.Text & Space(1)) & "', "
            StrSql = StrSql & "AtenaEvent='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaEvent.Text & Space(1)) & "', "
            StrSql = StrSql & "BillKubun='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text & Space(1)) & "', "
            StrSql = StrSql & "KeiriCd='" & MjComStringProc.P_GetForDbSetString(Trim(txtKeiriCd.Text & Space(1))) & "', "
            StrSql = StrSql & "BillingCd=" & CInt(lblBillingCd.Text) & ", "
            StrSql = StrSql & "Notes='" & MjComStringProc.P_GetForDbSetString(Trim(txtNotes.Text & Space(1))) & "', "
            StrSql = StrSql & "NotesSecret='" & MjComStringProc.P_GetForDbSetString(Trim(txtNotesSecret.Text & Space(1))) & "', "
            StrSql = StrSql & "StaffName='" & MjComStringProc.P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text & Space(1)))) & "', "
            ' In update mode the staff code is always looked up from the combo text and written
            ' unquoted, without the index 0 branch used by the INSERT.
            StrSql = StrSql & "StaffCd=" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text & Space(1)) & ", "
            StrSql = StrSql & "BlanchNo='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBlanch.Text & Space(1)) & "', "
            StrSql = StrSql & "TextYobi1='" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text & "")) & "', "
            StrSql = StrSql & "TextYobi2='', "
            StrSql = StrSql & "TextYobi3='', "
            StrSql = StrSql & "TextYobi4='', "
            StrSql = StrSql & "TextYobi5='', "

            ' Column names are built from the loop index. For example, LngCnt = 3 yields "Date3=",
            ' so the array bounds must match the numbered columns in the table.
            For LngCnt = 1 To UBound(ObjtxtDate)
                If MjComStringProc.P_IsDate(ObjtxtDate(LngCnt).Text) = True Then
                    StrSql = StrSql & "Date" & LngCnt & "='" & MjComStringProc.P_DateFormat2(ObjtxtDate(LngCnt).Text, 0) & "', "
                Else
                    StrSql = StrSql & "Date" & LngCnt & "=Null, "
                End If
            Next
            For LngCnt = 1 To UBound(ObjChkEtcFlg)
                If ObjChkEtcFlg(LngCnt).Checked = True Then
                    ' P_NumFormatVB with "00" builds two-digit suffixes such as EtcFlg03, matching
                    ' the column names listed in the INSERT.
                    StrSql = StrSql & "EtcFlg" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "=1, "
                Else
                    StrSql = StrSql & "EtcFlg" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "=2, "
                End If
            Next
            For LngCnt = 1 To UBound(ObjtxtDateSta)
                If MjComStringProc.P_IsDate(ObjtxtDateSta(LngCnt).Text) = True Then
                    StrSql = StrSql & "DateSta" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "='" & MjComStringProc.P_DateFormat2(ObjtxtDateSta(LngCnt).Text, 0) & "', "
                Else
                    StrSql = StrSql & "DateSta" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "='', "
                End If
                If MjComStringProc.P_IsDate(ObjtxtDateEnd(LngCnt).Text) = True Then
                    StrSql = StrSql & "DateEnd" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "='" & MjComStringProc.P_DateFormat2(ObjtxtDateEnd(LngCnt).Text, 0) & "', "
                Else
                    StrSql = StrSql & "DateEnd" & MjComStringProc.P_NumFormatVB(LngCnt, "00") & "='', "
                End If
            Next

            ' Only UpdateDay and UpdateUser are stamped here, so CreateDay and CreateUser keep
            ' their values from the insert.
            StrSql = StrSql & "BillShimeDay=" & CmbBillShimeDay.SelectedIndex & ", "
            StrSql = StrSql & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
            StrSql = StrSql & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
            ' The WHERE clause matches on the code in txtCustomerCd. If no row has that code, the
            ' statement affects nothing, and the function still returns True because the
            ' affected-row count is not checked.
            StrSql = StrSql & "WHERE CustomerCd= " & CLng(txtCustomerCd.Text) & " "

        Case 4 'データを削除

            ' Deletion keeps the row in the table. It only sets DeleteFlg to '1' and refreshes the
            ' update stamps.
            StrSql = "UPDATE TblMfCustomer "
            StrSql = StrSql & "SET "
            StrSql = StrSql & "DeleteFlg='1', "
            StrSql = StrSql & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
            StrSql = StrSql & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
            StrSql = StrSql & "WHERE CustomerCd= " & CLng(txtCustomerCd.Text) & " "

    End Select

    '更新SQL 実行
    'データベース処理
    Dim CmND As System.Data.OleDb.OleDbCommand
    Dim stTran As System.Data.OleDb.OleDbTransaction

    ' The transaction is begun outside the Try, so an exception from BeginTransaction itself skips
    ' the rollback and logging below. PubCnDat must already be open.
    stTran = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

    Try
        CmND = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
        ' OleDb needs the command linked to the open transaction, otherwise ExecuteNonQuery fails
        ' while a transaction is pending on the connection.
        CmND.Transaction = stTran

        CmND.ExecuteNonQuery()
        ' Commit happens before the result is set to True, so True is returned only once the
        ' change is stored.
        stTran.Commit()
        CmND.Dispose()
        P_Update = True

    Catch excpt As Exception

        ' Rolling back discards the partly applied statement so the table stays as it was before
        ' the call.
        stTran.Rollback()

        ' The message shows the full SQL text under the error, which lets the failing statement be
        ' seen directly.
        Call S_MsgBox(excpt.Message.ToString() & ControlChars.CrLf & "P_Update Error" & ControlChars.CrLf & StrSql, "S", 1)

        PubStrCtrl001 = "ER"
        'ログ作成処理(ADO Start)
        PubStrLogMemo = excpt.Message.ToString() & " " & My.Application.Info.Title & " P_Update Error " & StrSql
        ' After a failed statement, the log memo is passed on through P_GlobalMenuControlStart
        ' with "CP8DB_LOG" and this form.
        Call P_GlobalMenuControlStart("CP8DB_LOG", Me)

        ' The Finally block below still runs after this Exit Function, so the command and
        ' transaction are disposed on the failure path too.
        Exit Function

    Finally
        ' CmND stays Nothing if the command constructor threw, hence the check. On success it was
        ' already disposed above, and it is disposed again here.
        If CmND IsNot Nothing Then CmND.Dispose()
        stTran.Dispose()
    End Try

    '----------------------------------------------------------------------
    '		データベースの更新処理 	End
    '----------------------------------------------------------------------

End Function
	
End Class
