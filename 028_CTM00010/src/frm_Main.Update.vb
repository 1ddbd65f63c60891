Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Win32

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form
    '******************************************************************************
    '　処理概要：更新処理
    '　パラメータ：なし
    '　戻り値　：True  -> 正常終了　False -> 異常終了
    '******************************************************************************
    Private Function P_Update() As Boolean
        ' P_Update builds a single SQL statement from the form controls for the current entry
        ' mode: 2 inserts, 3 updates, and 4 sets the delete flag. It runs the statement in its own
        ' transaction on PubCnDat. LngCnt serves both as the demo-limit argument and as the loop
        ' counter.
        Dim LngCnt As Integer  'カウンタ
        ' LngJ is a Long, so the maximum code plus one can go past Integer.MaxValue without
        ' overflowing, which lets the check below notice it.
        Dim LngJ As Long  'カウンタ

        ' The result starts as False, so an unsupported mode and every early Exit Function report
        ' failure. Only a successful commit sets True.
        P_Update = False

        '追加モード、更新モードまたは削除モード以外の時、処理終了
        If ObjShtEntryMode <> 2 And _
            ObjShtEntryMode <> 3 And _
            ObjShtEntryMode <> 4 Then Exit Function

        Dim StrSqlBuf As String   'SQL文字列
        '登録処理
        If ObjShtEntryMode = 2 Then    '登録モードがinsertの場合

            'レコード数の限界チェック
            If PubBlnDemo = True Then
                ' In demo mode, the customer table is checked against the record limit before a
                ' code is assigned. A False result abandons the insert.
                If P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True, False, LngCnt) = False Then Exit Function
                LngCnt = 0 'insertじながらやめた場合用に
            End If


            '管理番号
            LngJ = ComMjOLE.P_GetMaxValue("TblMfCustomer", "CustomerCd", "")    '既存最大値の取得
            ' New codes are the current maximum CustomerCd plus one. For example, an existing
            ' maximum of 1205 gives 1206.
            LngJ = LngJ + 1   '最大値＋１の採番
            ' Codes must stay within Integer range, so 2147483648 or above is refused and logged
            ' instead of inserted.
            If LngJ > Integer.MaxValue Then
                Call S_MsgBox("管理機能の限界を超えました。" & vbCrLf & _
                              "マスタデータの追加はこれ以上できません。", "S", 1)

                '===
                'ログ採取
                '
                PubStrCtrl001 = "ER"
                ' The memo joins the form name, the message and the rejected value, with no space
                ' before the value. For example: "frm_Main:顧客マスタCD限界値オーバー2147483648 > 2147483647".
                PubStrLogMemo = Me.Name.ToString & _
                                ":顧客マスタCD限界値オーバー" & _
                                LngJ & " > " & Integer.MaxValue
                Call S_PutLogCP8DB011Control()

                Exit Function
            Else
                ' The new code is written into txtCustomerCd because the INSERT reads it from
                ' there. PubStrSelectIndex1 keeps the same code, trimmed.
                txtCustomerCd.Text = LngJ.ToString
                PubStrSelectIndex1 = Trim(txtCustomerCd.Text & "")

            End If
        End If

        'SQL文字列生成
        StrSqlBuf = ""
        ' In the INSERT, column names and values are matched only by position. Any column added or
        ' moved must change both lists in the same place.
        Select Case ObjShtEntryMode
            Case 2 'insert文
                StrSqlBuf = "INSERT INTO TblMfCustomer"
                StrSqlBuf = StrSqlBuf + " ("

                ' After the fixed columns, the loops emit Date1-5, EtcFlg01-10 and the
                ' DateSta/DateEnd pairs 01-08 in that order. Each loop writes one value per array
                ' element from index 1, so the arrays must end at 5, 10 and 8 to line up with
                ' these names.
                StrSqlBuf = StrSqlBuf + "CustomerCd, "
                StrSqlBuf = StrSqlBuf + "KbnTraide, "
                StrSqlBuf = StrSqlBuf + "KbnCustomer, "
                StrSqlBuf = StrSqlBuf + "CutomerName, "
                StrSqlBuf = StrSqlBuf + "CustomerKana, "
                StrSqlBuf = StrSqlBuf + "CustomerGroupName, "
                StrSqlBuf = StrSqlBuf + "CustomerStaffName, "
                StrSqlBuf = StrSqlBuf + "CustomerBD, "
                StrSqlBuf = StrSqlBuf + "CityCd, "
                StrSqlBuf = StrSqlBuf + "PostNo, "
                StrSqlBuf = StrSqlBuf + "PrefName, "
                StrSqlBuf = StrSqlBuf + "CityName, "
                StrSqlBuf = StrSqlBuf + "ChoikiName, "
                StrSqlBuf = StrSqlBuf + "Banchi, "
                StrSqlBuf = StrSqlBuf + "BuillName, "
                StrSqlBuf = StrSqlBuf + "RoomNo, "
                StrSqlBuf = StrSqlBuf + "TelNo, "
                StrSqlBuf = StrSqlBuf + "Tel_InSideNo, "
                StrSqlBuf = StrSqlBuf + "Tel_CellNo, "
                StrSqlBuf = StrSqlBuf + "Tel_FaxNo, "
                StrSqlBuf = StrSqlBuf + "WorkCompany, "
                StrSqlBuf = StrSqlBuf + "WorkPlace, "
                StrSqlBuf = StrSqlBuf + "WorkTel, "
                StrSqlBuf = StrSqlBuf + "E_Mail1, "
                StrSqlBuf = StrSqlBuf + "E_Mail2, "
                StrSqlBuf = StrSqlBuf + "E_MailCell1, "
                StrSqlBuf = StrSqlBuf + "E_MailCell2, "
                StrSqlBuf = StrSqlBuf + "E_MailKbn, "
                StrSqlBuf = StrSqlBuf + "E_MailCellKbn, "
                StrSqlBuf = StrSqlBuf + "AtenaKbn1, "
                StrSqlBuf = StrSqlBuf + "AtenaNenga, "
                StrSqlBuf = StrSqlBuf + "AtenaShochu, "
                StrSqlBuf = StrSqlBuf + "AtenaEvent, "
                StrSqlBuf = StrSqlBuf + "BillKubun, "
                StrSqlBuf = StrSqlBuf + "KeiriCd, "
                StrSqlBuf = StrSqlBuf + "BillingCd, "
                StrSqlBuf = StrSqlBuf + "Notes, "
                StrSqlBuf = StrSqlBuf + "NotesSecret, "
                StrSqlBuf = StrSqlBuf + "StaffName, "
                StrSqlBuf = StrSqlBuf + "StaffCd, "
                StrSqlBuf = StrSqlBuf + "BlanchNo, "
                StrSqlBuf = StrSqlBuf + "CreateDay, "
                StrSqlBuf = StrSqlBuf + "CreateUser, "
                StrSqlBuf = StrSqlBuf + "UpdateDay, "
                StrSqlBuf = StrSqlBuf + "UpdateUser, "
                StrSqlBuf = StrSqlBuf + "DeleteFlg, "
                StrSqlBuf = StrSqlBuf + "TextYobi1, "
                StrSqlBuf = StrSqlBuf + "TextYobi2, "
                StrSqlBuf = StrSqlBuf + "TextYobi3, "
                StrSqlBuf = StrSqlBuf + "TextYobi4, "
                StrSqlBuf = StrSqlBuf + "TextYobi5, "
                StrSqlBuf = StrSqlBuf + "Date1, "
                StrSqlBuf = StrSqlBuf + "Date2, "
                StrSqlBuf = StrSqlBuf + "Date3, "
                StrSqlBuf = StrSqlBuf + "Date4, "
                StrSqlBuf = StrSqlBuf + "Date5, "
                StrSqlBuf = StrSqlBuf + "EtcFlg01, "
                StrSqlBuf = StrSqlBuf + "EtcFlg02, "
                StrSqlBuf = StrSqlBuf + "EtcFlg03, "
                StrSqlBuf = StrSqlBuf + "EtcFlg04, "
                StrSqlBuf = StrSqlBuf + "EtcFlg05, "
                StrSqlBuf = StrSqlBuf + "EtcFlg06, "
                StrSqlBuf = StrSqlBuf + "EtcFlg07, "
                StrSqlBuf = StrSqlBuf + "EtcFlg08, "
                StrSqlBuf = StrSqlBuf + "EtcFlg09, "
                StrSqlBuf = StrSqlBuf + "EtcFlg10, "
                StrSqlBuf = StrSqlBuf + "DateSta01, "
                StrSqlBuf = StrSqlBuf + "DateEnd01, "
                StrSqlBuf = StrSqlBuf + "DateSta02, "
                StrSqlBuf = StrSqlBuf + "DateEnd02, "
                StrSqlBuf = StrSqlBuf + "DateSta03, "
                StrSqlBuf = StrSqlBuf + "DateEnd03, "
                StrSqlBuf = StrSqlBuf + "DateSta04, "
                StrSqlBuf = StrSqlBuf + "DateEnd04, "
                StrSqlBuf = StrSqlBuf + "DateSta05, "
                StrSqlBuf = StrSqlBuf + "DateEnd05, "
                StrSqlBuf = StrSqlBuf + "DateSta06, "
                StrSqlBuf = StrSqlBuf + "DateEnd06, "
                StrSqlBuf = StrSqlBuf + "DateSta07, "
                StrSqlBuf = StrSqlBuf + "DateEnd07, "
                StrSqlBuf = StrSqlBuf + "DateSta08, "
                StrSqlBuf = StrSqlBuf + "DateEnd08, "
                StrSqlBuf = StrSqlBuf + "BillShimeDay) "


                StrSqlBuf = StrSqlBuf + "values ("
                ' The customer code goes in unquoted as a number, after conversion with CLng.
                StrSqlBuf = StrSqlBuf + "" & CLng(txtCustomerCd.Text) & ","
                ' Combo selections are stored as the code returned by P_GetCodeFrmComboBox9,
                ' quoted. The text gets a trailing space before the lookup.
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnTraide.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text & Space(1)) & "',"
                ' Free-text fields are trimmed (the appended space turns Nothing into an empty
                ' string) and passed through P_GetForDbSetString before being placed between
                ' quotes.
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCutomerName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCustomerKana.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCustomerGroupName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCustomerStaffName.Text & Space(1))) & "',"
                ' The birthday is formatted by P_DateFormat2 with 201 and is not trimmed. The date
                ' and period fields below use 0 instead.
                StrSqlBuf = StrSqlBuf + "'" & P_DateFormat2(txtCustomerBD.Text & "", 201) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCityCd.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtPostNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtPrefName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtCityName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtChoikiName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtBanchi.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtBuillName.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtRoomNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtTelNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtTel_InSideNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtTel_CellNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtTel_FaxNo.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtWorkCompany.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtWorkPlace.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtWorkTel.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtE_Mail1.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtE_Mail2.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtE_MailCell1.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtE_MailCell2.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailKbn.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailCellKbn.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaKbn1.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaNenga.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaShochu.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaEvent.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text & Space(1)) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtKeiriCd.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "" & CLng(lblBillingCd.Text) & ","
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtNotes.Text & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(txtNotesSecret.Text & Space(1))) & "',"
                ' StaffName receives the text part of the staff combo entry, while StaffCd
                ' receives its code.
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text & Space(1)))) & "',"
                ' When the first entry (index 0) of the staff or branch combo is selected, a bare
                ' 0 is written. Otherwise the combo code is written in quotes.
                If CmbStaff.SelectedIndex = 0 Then
                    StrSqlBuf = StrSqlBuf + "0,"
                Else
                    StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text & Space(1)) & "',"
                End If
                If CmbBlanch.SelectedIndex = 0 Then
                    StrSqlBuf = StrSqlBuf + "0 , "
                Else
                    StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBlanch.Text & Space(1)) & "',"
                End If
                ' Creation and update columns both get P_GetDayOfNow(1) and the current user, so a
                ' new row starts with identical created and updated stamps.
                StrSqlBuf = StrSqlBuf + "'" & P_GetDayOfNow(1) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetDayOfNow(1) & "',"
                StrSqlBuf = StrSqlBuf + "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                ' DeleteFlg starts as '0'. Mode 4 later sets it to '1'.
                StrSqlBuf = StrSqlBuf + "'0', "
                ' TextYobi1 holds the code from the NyukinKbn combo. TextYobi2 to TextYobi5 are
                ' always empty strings.
                StrSqlBuf = StrSqlBuf + "'" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text & "")) & "', "
                StrSqlBuf = StrSqlBuf + "'', "
                StrSqlBuf = StrSqlBuf + "'', "
                StrSqlBuf = StrSqlBuf + "'', "
                StrSqlBuf = StrSqlBuf + "'', "
                '日付の登録
                For LngCnt = 1 To UBound(ObjtxtDate)    '項目別にチェックを行う
                    ' Date fields that do not parse as a date are stored as SQL Null, whereas the
                    ' period fields below store '' in that case.
                    If IsDate(ObjtxtDate(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf + "'" & P_DateFormat2(ObjtxtDate(LngCnt).Text, 0) & "',"
                    Else
                        StrSqlBuf = StrSqlBuf + "Null, "
                    End If
                Next
                'フラグの登録
                For LngCnt = 1 To UBound(ObjChkEtcFlg)    '項目別にチェックを行う
                    ' A checked flag is stored as 1 and an unchecked one as 2, so 0 is never
                    ' written here.
                    If ObjChkEtcFlg(LngCnt).Checked = True Then    '選択状態の場合
                        StrSqlBuf = StrSqlBuf + "1, "
                    Else
                        StrSqlBuf = StrSqlBuf + "2, "
                    End If
                Next
                '期間の登録
                For LngCnt = 1 To UBound(ObjtxtDateSta)    '項目別にチェックを行う
                    ' The start and end of each period are tested separately. A valid start with a
                    ' blank end is stored as a date followed by ''.
                    If IsDate(ObjtxtDateSta(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf + "'" & P_DateFormat2(ObjtxtDateSta(LngCnt).Text, 0) & "',"
                    Else
                        StrSqlBuf = StrSqlBuf + "'', "
                    End If
                    If IsDate(ObjtxtDateEnd(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf + "'" & P_DateFormat2(ObjtxtDateEnd(LngCnt).Text, 0) & "',"
                    Else
                        StrSqlBuf = StrSqlBuf + "'', "
                    End If
                Next
                ' BillShimeDay stores the combo's SelectedIndex rather than its text; -1 is stored
                ' when nothing is selected. It is the last value, so no comma follows.
                StrSqlBuf = StrSqlBuf & CmbBillShimeDay.SelectedIndex & ""

                StrSqlBuf = StrSqlBuf + ")"


            ' The UPDATE sets the same columns as the INSERT except CustomerCd, CreateDay,
            ' CreateUser and DeleteFlg, which keep their stored values.
            Case 3 'update文
                StrSqlBuf = "UPDATE TblMfCustomer "
                StrSqlBuf = StrSqlBuf + "SET "
                StrSqlBuf = StrSqlBuf + "KbnTraide='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnTraide.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "KbnCustomer='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "CutomerName='" & P_GetForDbSetString(Trim(txtCutomerName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "CustomerKana='" & P_GetForDbSetString(Trim(txtCustomerKana.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "CustomerGroupName='" & P_GetForDbSetString(Trim(txtCustomerGroupName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "CustomerStaffName='" & P_GetForDbSetString(Trim(txtCustomerStaffName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "CustomerBD='" & P_DateFormat2(txtCustomerBD.Text & "", 201) & "', "
                StrSqlBuf = StrSqlBuf + "CityCd='" & P_GetForDbSetString(Trim(txtCityCd.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "PostNo='" & P_GetForDbSetString(Trim(txtPostNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "PrefName='" & P_GetForDbSetString(Trim(txtPrefName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "CityName='" & P_GetForDbSetString(Trim(txtCityName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "ChoikiName='" & P_GetForDbSetString(Trim(txtChoikiName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "Banchi='" & P_GetForDbSetString(Trim(txtBanchi.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "BuillName='" & P_GetForDbSetString(Trim(txtBuillName.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "RoomNo='" & P_GetForDbSetString(Trim(txtRoomNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "TelNo='" & P_GetForDbSetString(Trim(txtTelNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "Tel_InSideNo='" & P_GetForDbSetString(Trim(txtTel_InSideNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "Tel_CellNo='" & P_GetForDbSetString(Trim(txtTel_CellNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "Tel_FaxNo='" & P_GetForDbSetString(Trim(txtTel_FaxNo.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "WorkCompany='" & P_GetForDbSetString(Trim(txtWorkCompany.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "WorkPlace='" & P_GetForDbSetString(Trim(txtWorkPlace.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "WorkTel='" & P_GetForDbSetString(Trim(txtWorkTel.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "E_Mail1='" & P_GetForDbSetString(Trim(txtE_Mail1.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "E_Mail2='" & P_GetForDbSetString(Trim(txtE_Mail2.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "E_MailCell1='" & P_GetForDbSetString(Trim(txtE_MailCell1.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "E_MailCell2='" & P_GetForDbSetString(Trim(txtE_MailCell2.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "E_MailKbn='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailKbn.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "E_MailCellKbn='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbE_MailCellKbn.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "AtenaKbn1='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaKbn1.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "AtenaNenga='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaNenga.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "AtenaShochu='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaShochu.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "AtenaEvent='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbAtenaEvent.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "BillKubun='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "KeiriCd='" & P_GetForDbSetString(Trim(txtKeiriCd.Text & Space(1))) & "', "
                ' CInt is used here, unlike CLng in the insert, so the label must hold a value
                ' within Integer range.
                StrSqlBuf = StrSqlBuf + "BillingCd=" & CInt(lblBillingCd.Text) & ", "
                StrSqlBuf = StrSqlBuf + "Notes='" & P_GetForDbSetString(Trim(txtNotes.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "NotesSecret='" & P_GetForDbSetString(Trim(txtNotesSecret.Text & Space(1))) & "', "
                StrSqlBuf = StrSqlBuf + "StaffName='" & P_GetForDbSetString(ComMjComboBox.P_GetTextFrmComboBox(Trim(CmbStaff.Text & Space(1)))) & "', "
                ' Unlike the insert, StaffCd and BlanchNo always take the combo code whatever
                ' index is selected, and StaffCd is written unquoted.
                StrSqlBuf = StrSqlBuf + "StaffCd=" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaff.Text & Space(1)) & ", "
                StrSqlBuf = StrSqlBuf + "BlanchNo='" & ComMjComboBox.P_GetCodeFrmComboBox9(CmbBlanch.Text & Space(1)) & "', "
                StrSqlBuf = StrSqlBuf + "TextYobi1='" & ComMjComboBox.P_GetCodeFrmComboBox9(Trim(CmbNyukinKbn.Text & "")) & "', "
                StrSqlBuf = StrSqlBuf + "TextYobi2='', "
                StrSqlBuf = StrSqlBuf + "TextYobi3='', "
                StrSqlBuf = StrSqlBuf + "TextYobi4='', "
                StrSqlBuf = StrSqlBuf + "TextYobi5='', "
                '日付の登録
                For LngCnt = 1 To UBound(ObjtxtDate)
                    ' The column name is built from the loop index without padding. For example,
                    ' LngCnt 3 gives "Date3=...".
                    If IsDate(ObjtxtDate(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf & "Date" & LngCnt & "='" & P_DateFormat2(ObjtxtDate(LngCnt).Text, 0) & "', "
                    Else
                        StrSqlBuf = StrSqlBuf & "Date" & LngCnt & "=Null, "
                    End If
                Next
                'フラグ
                For LngCnt = 1 To UBound(ObjChkEtcFlg)
                    If ObjChkEtcFlg(LngCnt).Checked = True Then    '選択状態の場合
                        ' P_NumFormatVB pads the index to two digits. For example, 7 gives
                        ' "EtcFlg07=1", matching the column names used by the insert.
                        StrSqlBuf = StrSqlBuf & "EtcFlg" & P_NumFormatVB(LngCnt, "00") & "=1, "
                    Else
                        StrSqlBuf = StrSqlBuf & "EtcFlg" & P_NumFormatVB(LngCnt, "00") & "=2, "
                    End If
                Next
                '期間の登録
                For LngCnt = 1 To UBound(ObjtxtDateSta)    '項目別にチェックを行う
                    If IsDate(ObjtxtDateSta(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf & "DateSta" & P_NumFormatVB(LngCnt, "00") & "='" & P_DateFormat2(ObjtxtDateSta(LngCnt).Text, 0) & "', "
                    Else
                        StrSqlBuf = StrSqlBuf & "DateSta" & P_NumFormatVB(LngCnt, "00") & "='', "
                    End If
                    If IsDate(ObjtxtDateEnd(LngCnt).Text) Then     '入力がある時
                        StrSqlBuf = StrSqlBuf & "DateEnd" & P_NumFormatVB(LngCnt, "00") & "='" & P_DateFormat2(ObjtxtDateEnd(LngCnt).Text, 0) & "', "
                    Else
                        StrSqlBuf = StrSqlBuf & "DateEnd" & P_NumFormatVB(LngCnt, "00") & "='', "
                    End If
                Next
                ' Every SET item ends with ", " except UpdateUser, the last item before WHERE.
                StrSqlBuf = StrSqlBuf & "BillShimeDay=" & CmbBillShimeDay.SelectedIndex & ", "
                StrSqlBuf = StrSqlBuf & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                StrSqlBuf = StrSqlBuf & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                ' The row is located by the numeric customer code currently shown on the form.
                StrSqlBuf = StrSqlBuf & "WHERE CustomerCd= " & CLng(txtCustomerCd.Text) & " "
            ' Mode 4 keeps the row and marks it deleted with DeleteFlg '1', stamping the update
            ' date and user.
            Case 4
                StrSqlBuf = "UPDATE TblMfCustomer "
                StrSqlBuf = StrSqlBuf + "SET "
                StrSqlBuf = StrSqlBuf + "DeleteFlg='1', "
                StrSqlBuf = StrSqlBuf & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                StrSqlBuf = StrSqlBuf & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                StrSqlBuf = StrSqlBuf & "WHERE CustomerCd= " & CLng(txtCustomerCd.Text) & " "
        End Select

        'トランザクション開始
        Dim MyTransaction As OleDbTransaction
        ' The transaction opens on the shared connection PubCnDat, which must already be open
        ' before this point.
        MyTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        'SQL文生成
        Dim MyCommand As OleDbCommand
        Try

            MyCommand = New OleDbCommand(StrSqlBuf, PubCnDat)
            ' OleDb requires a command on a connection with a pending transaction to be enlisted
            ' in that transaction, or execution is refused.
            MyCommand.Transaction = MyTransaction
            'SQL文を実効()】
            MyCommand.ExecuteNonQuery()
            'コミット()】
            MyTransaction.Commit()

            MyCommand.Dispose()
            ' True is set only after the statement has run and the commit has succeeded.
            P_Update = True

        Catch exc As Exception
            'ロールバック
            MyTransaction.Rollback()

            'エラーメッセージの表示を行う
            Call S_MsgBox(exc.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & StrSqlBuf, "S", 1)

            '===
            'ログ採取
            '
            PubStrCtrl001 = "ER"
            ' The log memo holds the exception message, the application title and the full SQL
            ' text. It is passed to P_GlobalMenuControlStart with "CP8DB_LOG", a different logging
            ' route from the code-limit case above.
            PubStrLogMemo = exc.Message.ToString & " " & My.Application.Info.Title & " P_Update Error " & StrSqlBuf
            Call P_GlobalMenuControlStart("CP8DB_LOG", Me)

        Finally
            ' MyCommand is still Nothing if the exception came from creating it, so it is tested
            ' before being disposed.
            If MyCommand IsNot Nothing Then MyCommand.Dispose()
            ' The transaction is disposed on every path, whether it was committed or rolled back.
            MyTransaction.Dispose()
        End Try

    End Function

End Class
