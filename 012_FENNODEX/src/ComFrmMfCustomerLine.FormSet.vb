' Builds a customer search query from the form's filter controls and counts the matching rows. If
' the count is large it asks the user to confirm, then streams the rows through an OleDbDataReader
' into FpSpread1's active sheet while advancing ProgressBar1. The columns selected and the cells
' filled per row both depend on the first four characters of PubStrCustomerEntryAreaKbn, so the
' two must stay in step. The assembled SQL parts are stored in PubStrCtrl001/002 and the
' ObjStrSqlNow* fields, and lblInfo reports the outcome. PubCnDat must be an open connection and
' PubStrCustomerEntryAreaKbn must hold at least four characters.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form
    '*********************************************************************************
    '
    '        称  :Form 表示＆入力処理関数
    '
    '        返り値:True - 成功、 False - 失敗
    '
    '*********************************************************************************
    Private Function P_FormSet() As Boolean

        ' Starts as False, but each path that returns normally sets True: user cancel, zero rows,
        ' success, and also after an exception has been caught and reported. Only an exception
        ' thrown outside the Try block leaves without a return value.
        P_FormSet = False

        ' Cleared first, so the cancel path and the exception path both end with an empty status
        ' label instead of the previous search's count.
        lblInfo.Text = ""

        ' Reused for three different things in turn: the field key taken from a search combo, the
        ' billing-category code, and the row-count threshold read from the ini file.
        Dim strBufFile As String
        Dim strSqlView As String
        Dim strSqlSel As String
        Dim strSqlFrm As String
        Dim strSqlWhr As String
        Dim strSqlOdr As String

        ' Short loop counter shared by the search-combo loop and, later, by the Date and EtcFlg
        ' loops inside the row reader.
        Dim intCt As Short
        Dim intSqlCt As Integer
        Dim strWork As String

        Dim intFldIx As Integer

        Dim intRecCnt As Integer

        ' Every name selected here is read by name from objOleDbRd in the row loop below. Renaming
        ' or removing one means changing both places, or the reader throws when it asks for a
        ' missing column.
        strSqlSel = "SELECT "
        strSqlSel = strSqlSel & "TblMfCustomer.CustomerCd, "
        strSqlSel = strSqlSel & "TblMfCustomer.CutomerName, "
        strSqlSel = strSqlSel & "TblMfCustomer.CustomerGroupName, "
        strSqlSel = strSqlSel & "TblMfCustomer.CustomerStaffName, "
        strSqlSel = strSqlSel & "TblMfCustomer.CityCd, "
        strSqlSel = strSqlSel & "TblMfCustomer.PostNo, "
        strSqlSel = strSqlSel & "TblMfCustomer.PrefName, "
        strSqlSel = strSqlSel & "TblMfCustomer.CityName, "
        strSqlSel = strSqlSel & "TblMfCustomer.ChoikiName,"       'ADD 2020/12/15
        strSqlSel = strSqlSel & "TblMfCustomer.Banchi, "
        strSqlSel = strSqlSel & "TblMfCustomer.BuillName, "
        strSqlSel = strSqlSel & "TblMfCustomer.RoomNo, "
        strSqlSel = strSqlSel & "TblMfCustomer.TelNo, "
        strSqlSel = strSqlSel & "TblMfCustomer.Tel_FaxNo, "
        strSqlSel = strSqlSel & "TblMfCustomer.Tel_CellNo, "
        strSqlSel = strSqlSel & "TblMfCustomer.StaffCd, "
        ' Name1 comes from the staff view whose name is held in PubCnViewViewMfCarEtc5Staff. That
        ' view is joined in the FROM part on StaffCd = DtlKey.
        strSqlSel = strSqlSel & PubCnViewViewMfCarEtc5Staff & ".Name1"
        ' Character 0 of PubStrCustomerEntryAreaKbn gates the branch columns, and "0" means
        ' include. For example, "0101" selects the branch and billing columns but not KeiriCd or
        ' the Atena columns. The row loop tests the same characters and writes blanks where a
        ' column was not selected.
        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then    '入力許可フラグが許可？
            strSqlSel = strSqlSel & ", TblMfCustomer.BlanchNo"
            strSqlSel = strSqlSel & ", TblMfBlanch.BlanchNameS"
        End If
        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then    '入力許可フラグが許可？
            strSqlSel = strSqlSel & ", TblMfCustomer.KeiriCd"
        End If
        ' The billing columns mix the row's own values with values from the TblMfCustomer_1 alias,
        ' which is the customer named by BillingCd. The aliases CutomerNameBill, BillKubun2 and
        ' BillShimeDay2 keep them apart from the row's own names.
        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then    '入力許可フラグが許可？
            strSqlSel = strSqlSel & ", TblMfCustomer.BillKubun"
            strSqlSel = strSqlSel & ", TblMfCustomer.BillingCd"
            strSqlSel = strSqlSel & ", TblMfCustomer_1.CutomerName as CutomerNameBill"
            strSqlSel = strSqlSel & ", TblMfCustomer_1.BillKubun as BillKubun2"
            strSqlSel = strSqlSel & ", TblMfCustomer_1.BillShimeDay as BillShimeDay2"
        End If
        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then    '入力許可フラグが許可？
            strSqlSel = strSqlSel & ", TblMfCustomer.AtenaKbn1"
            strSqlSel = strSqlSel & ", TblMfCustomer.AtenaNenga"
            strSqlSel = strSqlSel & ", TblMfCustomer.AtenaShochu"
            strSqlSel = strSqlSel & ", TblMfCustomer.AtenaEvent"
        End If
        ' From here on, the columns are selected whatever the entry-area flags hold, so the row
        ' loop reads them unconditionally.
        strSqlSel = strSqlSel & ", TblMfCustomer.E_MailKbn"
        strSqlSel = strSqlSel & ", TblMfCustomer.E_MailCellKbn"
        strSqlSel = strSqlSel & ", TblMfCustomer.CustomerKana"
        strSqlSel = strSqlSel & ", TblMfCustomer.CustomerBD"
        strSqlSel = strSqlSel & ", TblMfCustomer.Tel_InSideNo"      'MOD 2020/10/24
        strSqlSel = strSqlSel & ", TblMfCustomer.WorkCompany"
        strSqlSel = strSqlSel & ", TblMfCustomer.WorkPlace"
        strSqlSel = strSqlSel & ", TblMfCustomer.WorkTel"
        strSqlSel = strSqlSel & ", TblMfCustomer.E_Mail1"           'MOD 2020/10/28 E_Mail1->E_Mail1 & '@' & E_Mail2に変更
        strSqlSel = strSqlSel & ", TblMfCustomer.E_Mail2"           'MOD 2020/10/28 E_Mail1->E_Mail1 & '@' & E_Mail2に変更
        strSqlSel = strSqlSel & ", TblMfCustomer.E_MailCell1"       'MOD 2020/10/24 E_MailCell1->E_MailCell1 & '@' & E_MailCell2に変更
        strSqlSel = strSqlSel & ", TblMfCustomer.E_MailCell2"       'MOD 2020/10/24 E_MailCell1->E_MailCell1 & '@' & E_MailCell2に変更
        strSqlSel = strSqlSel & ", TblMfCustomer.Notes"
        strSqlSel = strSqlSel & ", TblMfCustomer.NotesSecret"
        ' The names from the two common views are given aliases so the reader can fetch them as
        ' TorihikiKbnName and CustomerKbnName.
        strSqlSel = strSqlSel & ", " & PubCnViewViewMfCommon15KbnTraide & ".DTL_NM as TorihikiKbnName"
        strSqlSel = strSqlSel & ", " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_NM as CustomerKbnName "
        strSqlSel = strSqlSel & ", TblMfCustomer.KbnCustomer"
        strSqlSel = strSqlSel & ", TblMfCustomer.DeleteFlg"
        strSqlSel = strSqlSel & ", TblMfCustomer.Date1"
        strSqlSel = strSqlSel & ", TblMfCustomer.Date2"
        strSqlSel = strSqlSel & ", TblMfCustomer.Date3"
        strSqlSel = strSqlSel & ", TblMfCustomer.Date4"
        strSqlSel = strSqlSel & ", TblMfCustomer.Date5"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg01"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg02"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg03"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg04"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg05"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg06"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg07"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg08"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg09"
        strSqlSel = strSqlSel & ", TblMfCustomer.EtcFlg10"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta01"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd01"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta02"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd02"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta03"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd03"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta04"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd04"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta05"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd05"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta06"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd06"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta07"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd07"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateSta08"
        strSqlSel = strSqlSel & ", TblMfCustomer.DateEnd08 "
        ' The trailing space matters: "FROM " is appended directly after this SELECT list when the
        ' full statement is assembled.
        strSqlSel = strSqlSel & ", TblMfCustomer.BillShimeDay "

        ' Each LEFT JOIN is wrapped in its own parentheses so the joins chain left to right. LEFT
        ' joins keep customers that have no branch, staff, billing customer or category match;
        ' those columns arrive as DBNull and become "" through ToString. CINT turns the text
        ' category codes into numbers to compare with DTL_CD. The string has no FROM keyword
        ' because P_GetRecCount receives it bare.
        strSqlFrm = " ((((TblMfCustomer LEFT JOIN TblMfBlanch ON " & _
                    "TblMfCustomer.BlanchNo = TblMfBlanch.BlanchNo)" & _
                    " LEFT JOIN " & PubCnViewViewMfCarEtc5Staff & " ON " & _
                    "TblMfCustomer.StaffCd = " & PubCnViewViewMfCarEtc5Staff & ".DtlKey)" & _
                    " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON TblMfCustomer.BillingCd = TblMfCustomer_1.CustomerCd)" & _
                    " LEFT JOIN " & PubCnViewViewMfCommon15KbnTraide & " ON " & _
                    "CINT(TblMfCustomer.KbnTraide) = " & PubCnViewViewMfCommon15KbnTraide & ".DTL_CD)" & _
                    " LEFT JOIN " & PubCnViewViewMfCommon16KbnCustomer & " ON " & _
                    "CINT(TblMfCustomer.KbnCustomer) = " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_CD "

        ' CustomerCd 0 rows are always excluded. This fixed first term lets every later filter
        ' simply append " AND (...)".
        strSqlWhr = "WHERE (TblMfCustomer.CustomerCd<>0)"

        ' ObjIntJobMode adds a caller-specific restriction. Mode 0 adds nothing, 10 excludes
        ' BillKubun '3', and 110 keeps only BillKubun '2'. Any other value adds nothing.
        Select Case ObjIntJobMode
            Case 0 : '通常

            Case 10
                ' The IsNull branch keeps rows with no BillKubun, which the <> '3' comparison
                ' alone would drop because a comparison with NULL is not true.
                strSqlWhr = strSqlWhr & " AND ((TblMfCustomer.BillKubun<>'3') OR (IsNull(TblMfCustomer.BillKubun)))"

            Case 110
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.BillKubun='2')"
        End Select

        '文字列検索
        For intCt = 0 To CType(ObjCmbSel.Length - 1, Short)
            'INDEX取得
            If ObjCmbSel(intCt).SelectedIndex <> 0 Then
                ' ObjCmbSel and ObjTxtSel are parallel arrays: the combo at an index picks the
                ' field and the textbox at the same index supplies the text. SelectedIndex 0 means
                ' the row is unused. The string produced from the combo text over the next lines
                ' is matched exactly against the Case labels below.
                strBufFile = ObjCmbSel(intCt).Text
                ' Appending Space(1) before Trim turns a Nothing value into "" instead of failing.
                ' The same idiom appears throughout this function.
                strBufFile = Trim(MjComStringProc.P_GetStringRight(strBufFile, 100) & Space(1))
                strBufFile = MjComStringProc.P_GetStringLeft(strBufFile, Len(strBufFile) - 1)
                ' Text filters are added only when the textbox is not blank. The option keys in
                ' the second Select below are applied even when the textbox is empty.
                If Trim(ObjTxtSel(intCt).Text & Space(1)) <> "" Then
                    Select Case strBufFile
                            'コード
                        Case "CustomerCd"
                            ' A code search needs numeric text. Non-numeric text is wiped from the
                            ' textbox and no code filter is added, so the search widens instead of
                            ' failing.
                            If IsNumeric(Trim(ObjTxtSel(intCt).Text & Space(1))) Then
                                strSqlWhr = strSqlWhr & " and (TblMfCustomer.CustomerCd=" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & ")"
                            Else
                                ObjTxtSel(intCt).Text = ""
                            End If
                            '名称
                        Case "CutomerName"
                            ' Like '%...%' is a substring match. The user text passes through
                            ' P_GetForDbSetString before it is embedded in the SQL.
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.CutomerName Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                            'カナ
                        Case "CustomerKana"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.CustomerKana Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "CustomerGroupName"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.CustomerGroupName Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                            '管理者
                        Case "CustomerStaffName"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.CustomerStaffName Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "AllAdress"
                            ' The address parts are joined with & before matching. A search can
                            ' therefore span field boundaries: with PrefName "A" and CityName "B",
                            ' the text "AB" matches.
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.PostNo & TblMfCustomer.PrefName & TblMfCustomer.CityName & TblMfCustomer.ChoikiName & TblMfCustomer.Banchi & TblMfCustomer.BuillName & TblMfCustomer.RoomNo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                            '代表電話
                        Case "TelNo"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.TelNo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "Tel_FaxNo"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.Tel_FaxNo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "Tel_CellNo"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.Tel_CellNo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "KeiriCd"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.KeiriCd Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "BlanchNm"                                    '支店略称
                            ' This filter uses the joined TblMfBlanch. It still works when the
                            ' branch columns are not selected, because the join is always present
                            ' in the FROM part.
                            strSqlWhr = strSqlWhr & " AND (TblMfBlanch.BlanchNameS Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "StaffName"
                            strSqlWhr = strSqlWhr & " AND (" & PubCnViewViewMfCarEtc5Staff & ".Name1 Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "BillingNm"
                            ' Filters on the billing customer's name through the TblMfCustomer_1
                            ' self-join, not on the row's own name.
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer_1.CutomerName Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                        Case "PC_Mail"
                            ' The match runs against E_Mail1 & '@' & E_Mail2. The extra clauses
                            ' drop rows with an empty or null E_Mail1. Without them a search for
                            ' "@" would match every row, since the literal '@' is always part of
                            ' the joined text.
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_Mail1 & '@' & TblMfCustomer.E_Mail2 Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_Mail1 <> '')"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_Mail1 Is Not Null)"
                        Case "Cell_Mail"
                            ' Same pattern as the PC mail search: rows whose E_MailCell1 is empty
                            ' or null are excluded so the literal '@' alone cannot match.
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailCell1 & '@' & TblMfCustomer.E_MailCell2 Like '%" & MjComStringProc.P_GetForDbSetString(Trim(ObjTxtSel(intCt).Text & Space(1))) & "%')"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailCell1 <> '')"
                            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailCell1 Is Not Null)"
                    End Select
                End If

                '選択項目
                Select Case strBufFile
                    ' Option keys select stored flag codes directly: an ON key matches '1' and an
                    ' OFF key matches '2'. Rows holding any other value, null included, match
                    ' neither.
                    Case "MailPC_ON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailKbn = '1')"
                    Case "MailPC_OFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailKbn = '2')"
                    Case "MailMobile_ON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailCellKbn = '1')"
                    Case "MailMobile_OFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.E_MailCellKbn = '2')"
                    Case "AtenaIppanON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaKbn1 = '1')"
                    Case "AtenaIppanOFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaKbn1 = '2')"
                    Case "AtenaNengaON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaNenga = '1')"
                    Case "AtenaNengaOFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaNenga = '2')"
                    Case "AtenaShochuON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaShochu = '1')"
                    Case "AtenaShochuOFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaShochu = '2')"
                    Case "AtenaEventON"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaEvent = '1')"
                    Case "AtenaEventOFF"
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.AtenaEvent = '2')"
                End Select
            End If
        Next

        '有効 無効
        If RadioButton1.Checked = True Then
            ' Only this radio button restricts the search to DeleteFlg '0'. With any other choice,
            ' deleted rows are listed too.
            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DeleteFlg='0')"
        End If

        '取引区分
        If CmbKbnTraide.SelectedIndex <> 0 Then
            ' Index 0 of the category combo means no filter. Otherwise the code is taken from the
            ' combo text by P_GetCodeFrmComboBox9 and compared as text.
            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.KbnTraide='" & CType(ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnTraide.Text), String) & "')"
        End If

        '顧客区分
        If CmbKbnCustomer.SelectedIndex <> 0 Then
            strSqlWhr = strSqlWhr & " AND (TblMfCustomer.KbnCustomer='" & CType(ComMjComboBox.P_GetCodeFrmComboBox9(CmbKbnCustomer.Text), String) & "')"
        End If

        '請求区分
        strBufFile = CType(ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text), String)
        strBufFile = Trim(strBufFile & "")
        Select Case strBufFile
            Case "0"
            Case "1"
                strSqlWhr = strSqlWhr & " AND ("
                strSqlWhr = strSqlWhr & "     (TblMfCustomer.BillKubun='1')"
                strSqlWhr = strSqlWhr & "  OR (TblMfCustomer.BillKubun='0')"
                strSqlWhr = strSqlWhr & "  OR (TblMfCustomer.BillKubun='')"
                strSqlWhr = strSqlWhr & "  OR (IsNull(TblMfCustomer.BillKubun))"
                strSqlWhr = strSqlWhr & "     )"
            Case Else
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.BillKubun='" & CType(ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text), String) & "')"
        End Select

        '任意項目
        If RbtnAndOr1And.Checked = True Then     'And
            If ChkEtcFlg01.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg01=1)"
            End If
            If ChkEtcFlg02.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg02=1)"
            End If
            If ChkEtcFlg03.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg03=1)"
            End If
            If ChkEtcFlg04.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg04=1)"
            End If
            If ChkEtcFlg05.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg05=1)"
            End If
            If ChkEtcFlg06.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg06=1)"
            End If
            If ChkEtcFlg07.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg07=1)"
            End If
            If ChkEtcFlg08.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg08=1)"
            End If
            If ChkEtcFlg09.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg09=1)"
            End If
            If ChkEtcFlg10.Checked = True Then
                strSqlWhr = strSqlWhr & " AND (TblMfCustomer.EtcFlg10=1)"
            End If
        Else
            ' In OR mode, the checked flags are collected into one parenthesised group. For
            ' example, 02 and 05 checked gives " AND ( (TblMfCustomer.EtcFlg02=1) OR
            ' (TblMfCustomer.EtcFlg05=1))". With nothing checked, nothing is added.
            strWork = ""
            If ChkEtcFlg01.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg01=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg01=1)"
                End If
            End If
            If ChkEtcFlg02.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg02=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg02=1)"
                End If
            End If
            If ChkEtcFlg03.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg03=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg03=1)"
                End If
            End If
            If ChkEtcFlg04.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg04=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg04=1)"
                End If
            End If
            If ChkEtcFlg05.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg05=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg05=1)"
                End If
            End If
            If ChkEtcFlg06.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg06=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg06=1)"
                End If
            End If
            If ChkEtcFlg07.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg07=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg07=1)"
                End If
            End If
            If ChkEtcFlg08.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg08=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg08=1)"
                End If
            End If
            If ChkEtcFlg09.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg09=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg09=1)"
                End If
            End If
            If ChkEtcFlg10.Checked = True Then
                If strWork <> "" Then
                    strWork = strWork & " OR (TblMfCustomer.EtcFlg10=1)"
                Else
                    strWork = " (TblMfCustomer.EtcFlg10=1)"
                End If
            End If
            ' The group is appended only when at least one flag was checked, so an empty "AND ()"
            ' is never produced.
            If strWork <> "" Then
                strSqlWhr = strSqlWhr & " AND (" & strWork & ")"
            End If
        End If


        '   日付範囲
        intFldIx = CmbSelFldDate1.SelectedIndex
        ' The combo index is appended to "Date", so items 1 to 5 must be in the order Date1 to
        ' Date5. Format$ makes the column text, and the comparison is therefore between strings.
        ' P_DateFormat2 must produce the same zero-padded yyyy/mm/dd form for the ordering to be
        ' chronological. A start or end date that is not valid is ignored.
        If intFldIx <> 0 Then
            ' With both dates valid the filter is Between, which includes both ends. With only a
            ' start it is >=, with only an end it is <=, and with neither no filter is added.
            If MjComStringProc.P_IsDate(Trim(txtDateSta1.Text & "")) = True Then
                '...開始指定あり
                If MjComStringProc.P_IsDate(Trim(txtDateEnd1.Text & "")) = True Then
                    '......終了指定あり
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) Between '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateSta1.Text & ""), 0) _
                                & "' AND '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateEnd1.Text & ""), 0) _
                                & "')"
                Else
                    '......終了指定なし
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) >= '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateSta1.Text & ""), 0) _
                                & "')"
                End If
            Else
                '...開始指定なし
                If MjComStringProc.P_IsDate(Trim(txtDateEnd1.Text & "")) = True Then
                    '......終了指定あり
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) <= '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateEnd1.Text & ""), 0) _
                                & "')"
                End If
            End If
        End If
        '   日付範囲
        intFldIx = CmbSelFldDate2.SelectedIndex
        ' The second date filter works like the first and is ANDed with it, so both may narrow the
        ' same column or two different columns.
        If intFldIx <> 0 Then
            If MjComStringProc.P_IsDate(Trim(txtDateSta2.Text & "")) = True Then
                '...開始指定あり
                If MjComStringProc.P_IsDate(Trim(txtDateEnd2.Text & "")) = True Then
                    '......終了指定あり
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) Between '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateSta2.Text & ""), 0) _
                                & "' AND '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateEnd2.Text & ""), 0) _
                                & "')"
                Else
                    '......終了指定なし
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) >= '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateSta2.Text & ""), 0) _
                                & "')"
                End If
            Else
                '...開始指定なし
                If MjComStringProc.P_IsDate(Trim(txtDateEnd2.Text & "")) = True Then
                    '......終了指定あり
                    strSqlWhr = strSqlWhr & " AND ((Format$(TblMfCustomer.Date" & intFldIx & ",'yyyy/mm/dd')) <= '" _
                                & MjComStringProc.P_DateFormat2(Trim(txtDateEnd2.Text & ""), 0) _
                                & "')"
                End If
            End If
        End If
        '   期間範囲
        intFldIx = CmbSelFldDateSE1.SelectedIndex
        ' The index becomes a two-digit suffix through P_NumFormatVB. For example, index 3 selects
        ' DateSta03 or DateEnd03, so combo items must follow columns 01 to 08 in order. These
        ' columns are compared as stored text without Format$, so their stored form must match
        ' what P_DateFormat2 produces.
        If intFldIx <> 0 Then
            ' The same start, end and both-dates cases as the date filters, applied to one period
            ' column.
            If MjComStringProc.P_IsDate(Trim(txtDateSEsta1.Text & "")) = True Then
                '...開始指定あり
                If MjComStringProc.P_IsDate(Trim(txtDateSEend1.Text & "")) = True Then
                    '......終了指定あり
                    If CmbSelFldDateSEType1.Text = "自" Then
                        ' "自" in the type combo targets the start column DateStaNN. Any other text
                        ' targets the end column DateEndNN.
                        strSqlWhr = strSqlWhr & " AND ((TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & ") Between '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) _
                                    & "' AND '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND ((TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & ") Between '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) _
                                    & "' AND '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) _
                                    & "')"
                    End If
                Else
                    '......終了指定なし
                    If CmbSelFldDateSEType1.Text = "自" Then
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & " >= '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                            & " >= '" _
                                            & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) _
                                            & "')"
                    End If
                End If
            Else                '...開始指定なし
                If MjComStringProc.P_IsDate(Trim(txtDateSEend1.Text & "")) = True Then
                    '......終了指定あり
                    If CmbSelFldDateSEType1.Text = "自" Then
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & " <= '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                            & " <= '" _
                                            & MjComStringProc.P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) _
                                            & "')"
                    End If
                End If
            End If
        End If
        '   期間範囲
        intFldIx = CmbSelFldDateSE2.SelectedIndex
        ' The second period filter works like the first and is ANDed with it.
        If intFldIx <> 0 Then
            If MjComStringProc.P_IsDate(Trim(txtDateSEsta2.Text & "")) = True Then
                '...開始指定あり
                If MjComStringProc.P_IsDate(Trim(txtDateSEend2.Text & "")) = True Then
                    '......終了指定あり
                    If CmbSelFldDateSEType2.Text = "自" Then
                        strSqlWhr = strSqlWhr & " AND ((TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & ") Between '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) _
                                    & "' AND '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND ((TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & ") Between '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) _
                                    & "' AND '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) _
                                    & "')"
                    End If
                Else
                    '......終了指定なし
                    If CmbSelFldDateSEType2.Text = "自" Then
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & " >= '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                            & " >= '" _
                                            & MjComStringProc.P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) _
                                            & "')"
                    End If
                End If
            Else                '...開始指定なし
                If MjComStringProc.P_IsDate(Trim(txtDateSEend2.Text & "")) = True Then
                    '......終了指定あり
                    If CmbSelFldDateSEType2.Text = "自" Then
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateSta" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                    & " <= '" _
                                    & MjComStringProc.P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) _
                                    & "')"
                    Else
                        strSqlWhr = strSqlWhr & " AND (TblMfCustomer.DateEnd" & MjComStringProc.P_NumFormatVB(intFldIx, "00") _
                                            & " <= '" _
                                            & MjComStringProc.P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) _
                                            & "')"
                    End If
                End If
            End If
        End If

        ' Sorted by kana first, then name, group and staff name, with CustomerCd as the last
        ' tie-breaker.
        strSqlOdr = " ORDER BY TblMfCustomer.CustomerKana, TblMfCustomer.CutomerName, TblMfCustomer.CustomerGroupName, " & _
                    "TblMfCustomer.CustomerStaffName, TblMfCustomer.CustomerCd"

        ' strSqlSel already ends with a space, and strSqlFrm ends with one before the WHERE.
        strSqlView = strSqlSel & "FROM " & strSqlFrm & strSqlWhr & strSqlOdr

        '分析用
        PubStrCtrl001 = strSqlWhr       '制御文字列１（SQL文のWhere部）
        PubStrCtrl002 = strSqlOdr       '制御文字列２（SQL文のOrder部）

        '検索件数制限
        strBufFile = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "ComFrmAtesakiMfLine", "CAUTIONMAX", "200")
        If Not IsNumeric(Trim(strBufFile & Space(1))) Then
            strBufFile = "500"
        End If
        ' The count runs as its own query with the same FROM and WHERE before the data query. Rows
        ' may change in between, which is why the progress value is capped while reading.
        intRecCnt = CType(ComMjOLE.P_GetRecCount(strSqlFrm, strSqlWhr), Integer)

        ' For example, with a threshold of 200 and 350 matches, the user is asked to confirm.
        ' Answering no shows a notice and returns; the grid keeps whatever it held and the
        ' ObjStrSqlNow* fields keep the previous search.
        If intRecCnt > CType(strBufFile, Integer) Then
            If Not ComMjMsgBox.P_MsgYorN("表示件数が " & intRecCnt & " 件あります。" _
                                      & vbCrLf & "表示しますか？", _
                                       1, 1) Then
                Call ComMjMsgBox.S_MsgBox("中止しました。", "I", 1)
                lblInfo.ForeColor = System.Drawing.Color.Black
                P_FormSet = True
                Exit Function
            End If
        ElseIf intRecCnt = 0 Then
            FpSpread1.ActiveSheet.RowCount = 0
            lblInfo.Text = "対象データは 0件です。"
            lblInfo.ForeColor = System.Drawing.Color.Red
            P_FormSet = True
            Exit Function
        End If

        '***********************************
        'プログレスバー
        '***********************************
        ProgressBar1.Minimum = 0
        ' The progress maximum is the counted total. The loop advances the bar by one per row
        ' read.
        ProgressBar1.Maximum = intRecCnt
        ProgressBar1.Value = 0

        '   プロパティ設定
        ObjStrSqlNowView = strSqlView       '現在の一覧表示用SQL文
        ObjStrSqlNowSel = strSqlSel       '現在のSQL文のSelect部
        ObjStrSqlNowFrm = "FROM " & strSqlFrm '現在のSQL文のFROM部
        ObjStrSqlNowWhr = strSqlWhr       '現在のSQL文のWhere部
        ObjStrSqlNowOdr = strSqlOdr       '現在のSQL文のOrder部

        Dim objOleDbCmd As OleDbCommand = Nothing
        Dim objOleDbRd As OleDbDataReader = Nothing
        Dim strWitch As String

        Try
            '**************************************
            'OLEコントロールにデータセット
            '**************************************
            objOleDbCmd = New OleDbCommand(strSqlView, PubCnDat)

            'データセットクラスのインスタンス生成
            '※データの読み込み専用
            objOleDbRd = objOleDbCmd.ExecuteReader

            ' The grid is emptied and then grown one row per record read, so record n goes to grid
            ' row n-1. Columns are written by fixed index, and the layout below must match the
            ' sheet's column design.
            intSqlCt = 0

            FpSpread1.ActiveSheet.RowCount = intSqlCt

            While objOleDbRd.Read = True
                intSqlCt = intSqlCt + 1
                FpSpread1.Sheets(0).RowCount = intSqlCt

                '配列データ格納処理
                'コード
                If IsNumeric(Trim(objOleDbRd("CustomerCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 1).Value = CDbl(Trim(objOleDbRd("CustomerCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 1).Value = CType(objOleDbRd("CustomerCd").ToString & "", String)
                End If
                '    名称
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 2).Value = CType(objOleDbRd("CutomerName").ToString & "", String)
                ' グループ
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 3).Value = CType(objOleDbRd("CustomerGroupName").ToString & "", String)
                '  管理者
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 4).Value = CType(objOleDbRd("CustomerStaffName").ToString & "", String)
                ' 郵便番号 都道府県 市区町村名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 6).Value = CType(CType(MjComStringProc.P_GetPostNoFormat(CType(objOleDbRd("PostNo").ToString & "", String)) & "", String), String)
                ' Column 6 starts with the formatted postcode. Then the text that
                ' P_GetTransPostNoPrefCityNm returns for the postcode and city code (mode 3) is
                ' added, followed by ChoikiName, Banchi, a space, BuillName and RoomNo. The stored
                ' PrefName and CityName go only to their own columns further right.
                strWork = MjComTranslator.P_GetTransPostNoPrefCityNm(CType(objOleDbRd("PostNo").ToString & "", String),
                                                                     CType(objOleDbRd("CityCd").ToString & "", String),
                                                                     3)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 6).Value = FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 6).Value & strWork _
                                                                   & CType(objOleDbRd("ChoikiName").ToString, String) _
                                                                   & CType(objOleDbRd("Banchi").ToString, String) _
                                                                   & Space(1) _
                                                                   & CType(objOleDbRd("BuillName").ToString, String) _
                                                                   & CType(objOleDbRd("RoomNo").ToString, String) & ""
                '    代表電話
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 7).Value = CType(objOleDbRd("TelNo").ToString & "", String)
                'FAX
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 8).Value = CType(objOleDbRd("Tel_FaxNo").ToString & "", String)
                '携帯
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 9).Value = CType(objOleDbRd("Tel_CellNo").ToString & "", String)
                'スタッフコード
                If IsNumeric(Trim(objOleDbRd("StaffCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 10).Value = CDbl(Trim(objOleDbRd("StaffCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 10).Value = CType(objOleDbRd("StaffCd").ToString & "", String)
                End If
                '    スタッフ名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 11).Value = CType(objOleDbRd("Name1").ToString & "", String)
                '    支店コード,支店略称
                If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then    '入力許可フラグが許可？
                    ' Every column gated in the SELECT list must be gated the same way here.
                    ' Reading a column that was not selected throws, which ends the load in the
                    ' Catch below. Blanks are written instead so that rows left over from earlier
                    ' content are cleared.
                    If IsNumeric(Trim(objOleDbRd("BlanchNo").ToString & "")) Then
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 12).Value = CDbl(Trim(objOleDbRd("BlanchNo").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 12).Value = CType(objOleDbRd("BlanchNo").ToString & "", String)
                    End If
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 13).Value = CType(objOleDbRd("BlanchNameS").ToString & "", String)
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 12).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 13).Value = ""
                End If
                '    経理コード
                If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then    '入力許可フラグが許可？
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 14).Value = CType(objOleDbRd("KeiriCd").ToString & "", String)
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 14).Value = ""
                End If
                If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then    '入力許可フラグが許可？
                    ' A BillKubun of "0" or empty is shown with the label for code "1". This is
                    ' the same grouping the billing filter uses for code "1".
                    If Trim(objOleDbRd("BillKubun").ToString & "") = "0" Or _
                       Trim(objOleDbRd("BillKubun").ToString & "") = "" Then
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 15).Value = MjComTranslator.P_GetBillKubnFrmConst("1")
                    Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 15).Value = MjComTranslator.P_GetBillKubnFrmConst(CType(objOleDbRd("BillKubun").ToString & "", String))
                    End If
                    If IsNumeric(Trim(objOleDbRd("BillingCd").ToString & "")) Then
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 16).Value = CDbl(Trim(objOleDbRd("BillingCd").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 16).Value = CType(objOleDbRd("BillingCd").ToString & "", String)
                    End If
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 17).Value = CType(objOleDbRd("CutomerNameBill").ToString & "", String)
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 15).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 16).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 17).Value = ""
                End If
                '宛名発行 一般
                '    宛名一般
                If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                    ' Only "1" shows "出す". Every other value, including null and "2", shows
                    ' "出さない".
                    strWitch = Trim(objOleDbRd("AtenaKbn1").ToString & Space(1))
                    Select Case strWitch
                            '宛名発行 一般
                        Case "1"
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 19).Value = "出す"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 19).Value = "出さない"
                    End Select
                    '宛名発行 年賀
                    strWitch = Trim(objOleDbRd("AtenaNenga").ToString & Space(1))
                    Select Case strWitch
                        Case "1"
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 20).Value = "出す"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 20).Value = "出さない"
                    End Select
                    '宛名発行 暑中
                    strWitch = Trim(objOleDbRd("AtenaShochu").ToString & Space(1))
                    Select Case strWitch
                        Case "1"
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 21).Value = "出す"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 21).Value = "出さない"
                    End Select
                    '宛名発行 イベント
                    strWitch = Trim(objOleDbRd("AtenaEvent").ToString & Space(1))
                    Select Case strWitch
                        Case "1"
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 22).Value = "出す"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 22).Value = "出さない"
                    End Select
                Else
                    '宛名発行一般
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 19).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 20).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 21).Value = ""
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 22).Value = ""
                End If
                ' The mail flags are not gated. Only "1" shows "配信可"; anything else, null
                ' included, shows "配信不可".
                strWitch = Trim(objOleDbRd("E_MailKbn").ToString & Space(1))
                Select Case strWitch
                    Case "1"
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 23).Value = "配信可"
                    Case Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 23).Value = "配信不可"
                End Select
                strWitch = Trim(objOleDbRd("E_MailCellKbn").ToString & Space(1))
                Select Case strWitch
                    Case "1"
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 24).Value = "配信可"
                    Case Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 24).Value = "配信不可"
                End Select
                'カナ
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 25).Value = CType(objOleDbRd("CustomerKana").ToString & "", String)
                '生年月日
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 26).Value = MjComStringProc.P_DateFormatFrmYYYYMMDD((CType(objOleDbRd("CustomerBD").ToString & "", String)))
                '郵便番号３桁コード
                If IsNumeric(Trim(objOleDbRd("CityCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 27).Value = CDbl(Trim(objOleDbRd("CityCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 27).Value = CType(objOleDbRd("CityCd").ToString & "", String)
                End If
                '郵便番号
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 28).Value = CType(objOleDbRd("PostNo").ToString & "", String)
                '都道府県名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 29).Value = CType(objOleDbRd("PrefName").ToString & "", String)
                '市区町村名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 30).Value = CType(objOleDbRd("CityName").ToString & "", String)
                '町域名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 31).Value = CType(objOleDbRd("ChoikiName").ToString & "", String)         'ADD 2020/12/15
                '番地
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 32).Value = CType(objOleDbRd("Banchi").ToString & "", String)
                '建物名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 33).Value = CType(objOleDbRd("BuillName").ToString & "", String)
                '部屋名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 34).Value = CType(objOleDbRd("RoomNo").ToString & "", String)
                '内線
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 35).Value = CType(objOleDbRd("Tel_InSideNo").ToString & "", String)      'ADD 2020/10/24
                '勤務先名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 36).Value = CType(objOleDbRd("WorkCompany").ToString & "", String)
                '勤務先部署名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 37).Value = CType(objOleDbRd("WorkPlace").ToString & "", String)
                '勤務先電話番号
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 38).Value = CType(objOleDbRd("WorkTel").ToString & "", String)
                'E_Mail1 'E_Mail2
                'ADD Start 2020/10/28
                If Trim(objOleDbRd("E_Mail1").ToString & Space(1)) <> "" And Trim(objOleDbRd("E_Mail2").ToString & Space(1)) <> "" Then
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 39).Value = CType(objOleDbRd("E_Mail1").ToString & "@" & objOleDbRd("E_Mail2").ToString, String)
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 39).Value = CType(objOleDbRd("E_Mail1").ToString & "" & objOleDbRd("E_Mail2").ToString & "", String)
                End If
                'ADD End 2020/10/28
                'ADD Start 2020/10/24
                'E_MailCell1 'E_MailCell2
                '携帯メールアドレス
                If Trim(objOleDbRd("E_MailCell1").ToString & Space(1)) <> "" And Trim(objOleDbRd("E_MailCell2").ToString & Space(1)) <> "" Then
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 40).Value = CType(objOleDbRd("E_MailCell1").ToString & "@" & objOleDbRd("E_MailCell2").ToString, String)
                Else
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 40).Value = CType(objOleDbRd("E_MailCell1").ToString & "" & objOleDbRd("E_MailCell2").ToString & "", String)
                End If
                'ADD End 2020/10/24
                '備考
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 41).Value = CType(objOleDbRd("Notes").ToString & "", String)
                '機密備考
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 42).Value = CType(objOleDbRd("NotesSecret").ToString & "", String)
                '取引区分名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 43).Value = CType(objOleDbRd("TorihikiKbnName").ToString & "", String)
                '顧客区分名
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 44).Value = CType(objOleDbRd("CustomerKbnName").ToString & "", String)
                '有効/無効区分
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 78).Value = CType(objOleDbRd("DeleteFlg").ToString & "", String)
                strWitch = Trim(objOleDbRd("DeleteFlg").ToString & Space(1))

                Select Case strWitch
                    Case "0"
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 79).Value = "有効"
                    Case Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 79).Value = "削除"
                End Select
                ' Date1 to Date5 go to columns 46 to 50, each reformatted by P_DateFormat2.
                For intCt = 1 To 5
                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 45 + intCt).Value = MjComStringProc.P_DateFormat2((CType(objOleDbRd("Date" & intCt).ToString & "", String)), 0)
                Next intCt
                ' EtcFlg01 to EtcFlg10 go to columns 51 to 60. Only "1" shows the mark "∨"; any
                ' other value leaves the cell blank.
                For intCt = 1 To 10
                    Select Case Trim(CType(objOleDbRd("EtcFlg" & MjComStringProc.P_NumFormatVB(intCt, "00")).ToString & "", String))
                        Case "1"
                            '有効（DB上1以外は0と定義）
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 50 + intCt).Value = "∨"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 50 + intCt).Value = ""
                    End Select
                Next intCt
                ' The eight period pairs go to columns 61 to 76 as raw text, start then end for
                ' each pair.
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 61).Value = CType(objOleDbRd("DateSta01").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 62).Value = CType(objOleDbRd("DateEnd01").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 63).Value = CType(objOleDbRd("DateSta02").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 64).Value = CType(objOleDbRd("DateEnd02").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 65).Value = CType(objOleDbRd("DateSta03").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 66).Value = CType(objOleDbRd("DateEnd03").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 67).Value = CType(objOleDbRd("DateSta04").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 68).Value = CType(objOleDbRd("DateEnd04").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 69).Value = CType(objOleDbRd("DateSta05").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 70).Value = CType(objOleDbRd("DateEnd05").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 71).Value = CType(objOleDbRd("DateSta06").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 72).Value = CType(objOleDbRd("DateEnd06").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 73).Value = CType(objOleDbRd("DateSta07").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 74).Value = CType(objOleDbRd("DateEnd07").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 75).Value = CType(objOleDbRd("DateSta08").ToString & "", String)
                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 76).Value = CType(objOleDbRd("DateEnd08").ToString & "", String)

                '請求締日
                strWitch = ""
                If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then strWitch = Trim(CType(objOleDbRd("BillKubun").ToString, String) & "")
                Select Case strWitch
                    ' For code "2" the closing day comes from the row itself. Column 81 holds the
                    ' numeric day or "0", and column 80 shows "末日" for 0 or 31, otherwise the day.
                    ' For example, 20 gives "20" and "20", while null gives "0" and "末日".
                    Case "2"
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 18).Value = ""
                        'ADD Start 2022/11/19
                        If IsNumeric(Trim(CType(objOleDbRd("BillShimeDay").ToString, String) & "")) Then
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = Trim(CType(objOleDbRd("BillShimeDay").ToString, String) & "")
                        Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = "0"
                        End If
                        Select Case Trim(FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value & "")
                            Case "0", "31"
                                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = "末日"
                            Case Else
                                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = Trim(CType(objOleDbRd("BillShimeDay").ToString, String) & "")
                        End Select
                        'ADD End 2022/11/19
                    Case "3"
                        If Trim(CType(objOleDbRd("BillKubun2").ToString, String) & "") = "0" Or _
                           Trim(CType(objOleDbRd("BillKubun2").ToString, String) & "") = "" Then
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 18).Value = MjComTranslator.P_GetBillKubnFrmConst("1")
                        Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 18).Value = MjComTranslator.P_GetBillKubnFrmConst(CType(objOleDbRd("BillKubun2").ToString & "", String))
                        End If
                        ' The closing day is shown only when the billing customer itself has code
                        ' "2", using the same 0/31 rule applied to BillShimeDay2.
                        If Trim(CType(objOleDbRd("BillKubun2").ToString, String) & "") = "2" Then
                            'ADD Start 2022/11/19
                            If IsNumeric(Trim(CType(objOleDbRd("BillShimeDay2").ToString, String) & "")) Then
                                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = Trim(CType(objOleDbRd("BillShimeDay2").ToString, String) & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = "0"
                            End If
                            Select Case Trim(FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value & "")
                                Case "0", "31"
                                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = "末日"
                                Case Else
                                    FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = Trim(CType(objOleDbRd("BillShimeDay2").ToString, String) & "")
                            End Select
                            'ADD End 2022/11/19
                        Else
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = "0"      'ADD 2022/11/19
                            FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = ""        'ADD 2022/11/19
                        End If
                    ' Any other code, or billing columns not selected, leaves the billing-customer
                    ' label and closing-day display empty, with column 81 set to "0".
                    Case Else
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 18).Value = ""
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 81).Value = "0"       'ADD 2022/11/19
                        FpSpread1.ActiveSheet.Cells(intSqlCt - 1, 80).Value = ""        'ADD 2022/11/19
                End Select

                ' Math.Min keeps the value within Maximum when more rows are read than were
                ' counted, since a ProgressBar rejects a value above its Maximum.
                ProgressBar1.Value = Math.Min(intSqlCt, ProgressBar1.Maximum)
            End While
            ' Closed and set to Nothing here, so the Finally block does not close it a second
            ' time.
            objOleDbRd.Close()
            objOleDbRd = Nothing
            ProgressBar1.Value = ProgressBar1.Maximum

            ' The label reports the rows actually read, which can differ from the earlier count.
            ' The bar is then reset to 0.
            lblInfo.Text = "対象データは " & intSqlCt & "件です。"
            lblInfo.ForeColor = System.Drawing.Color.Blue
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Any failure, such as a missing column or a query error, is reported together with
            ' the full SQL. Rows already loaded stay in the grid, and execution then continues
            ' past the Try block.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet strSql=" & strSqlView, "S", 1)
        Finally
            ' Runs on both the success and the failure path, releasing the reader if it is still
            ' open and disposing the command.
            If objOleDbRd IsNot Nothing Then objOleDbRd.Close()
            If objOleDbCmd IsNot Nothing Then objOleDbCmd.Dispose()
        End Try
        P_FormSet = True
    End Function


End Class
