' Searches the customer master using the form's filter controls, counts the matches, and fills the
' FpSpread1 grid one row at a time. P_FormSet builds its query in fixed order: the SELECT list,
' then a FROM clause with five left joins (branch, staff view, a second copy of the customer table
' for the billing customer, and two code views), then the WHERE conditions, then ORDER BY. The
' four-character flag string PubStrCustomerEntryAreaKbn decides which optional columns are
' selected, and the same tests decide which grid columns the read loop fills, so both sides must
' change together. The WHERE and ORDER text is saved to shared fields before a row-count check. If
' the count is above a limit read from Environ.ini, the user must confirm before any rows are
' loaded. Rows are then streamed through an OleDbDataReader while a progress bar advances.
Imports System.Data.OleDb

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    'サブルーチン名=P_FormSet
    'サブルーチン概要=マスター結果データを取得し、表に表示します。
    Private Function P_FormSet() As Boolean
        ' Every exit below sets the result to True, including the user-cancel, zero-row and
        ' caught-error paths, so this False is never what a caller receives when the function
        ' returns.
        P_FormSet = False

        Dim intIndex As Integer         'ループカウンタ
        Dim intLoopCount As Short         'ループカウンタ
        ' Used twice: first it holds the count from P_GetRecCount, then it is reset to 0 and
        ' reused as the running row number while the reader is read.
        Dim intMaxRow1 As Integer     'Spreadの行数
        ' Limit text read from Environ.ini; it is replaced with "500" when it is not numeric.
        Dim strMaxRow As String
        ' Field key taken from a selector combo's text; it must equal one of the Case labels in
        ' the two Select blocks inside the loop, or that selector adds no condition.
        Dim strCmbItem As String
        Dim strTxtItem As String
        ' The query is kept in parts: strSql is the SELECT list, strSqlW the WHERE text, strSqlO
        ' the ORDER BY text, and strSqlF their concatenation with the FROM text.
        Dim strSql As String
        Dim strSqlW As String
        Dim strSqlF As String
        Dim strSqlO As String
        Dim strSqlFrom As String
        ' Collects the EtcFlg conditions joined with OR when the OR radio button is chosen.
        Dim strWhere1 As String
        Dim myCommand As OleDb.OleDbCommand 'コマンドオブジェクト
        Dim myReader As OleDb.OleDbDataReader 'データリーダーオブジェクト

        Dim j As Integer   'ループカウンタ

        ' Clears the status label so a message from the previous search does not stay visible
        ' while this one runs.
        lblInfo.Text = ""

        'メニューにより取得データの条件を変更
        'SELECT の設定
        strSql = "SELECT "
        ' The fixed columns each end with ", ". Name1 at the end has no trailing comma, so every
        ' optional or later column below must start with ", ".
        strSql = strSql & "TblMfCustomer.CustomerCd, "
        strSql = strSql & "TblMfCustomer.CutomerName, "
        strSql = strSql & "TblMfCustomer.CustomerGroupName, "
        strSql = strSql & "TblMfCustomer.CustomerStaffName, "
        strSql = strSql & "TblMfCustomer.CityCd, "
        strSql = strSql & "TblMfCustomer.PostNo, "
        strSql = strSql & "TblMfCustomer.PrefName, "
        strSql = strSql & "TblMfCustomer.CityName, "
        strSql = strSql & "TblMfCustomer.ChoikiName,"
        strSql = strSql & "TblMfCustomer.Banchi, "
        strSql = strSql & "TblMfCustomer.BuillName, "
        strSql = strSql & "TblMfCustomer.RoomNo, "
        strSql = strSql & "TblMfCustomer.TelNo, "
        strSql = strSql & "TblMfCustomer.Tel_FaxNo, "
        strSql = strSql & "TblMfCustomer.Tel_CellNo, "
        strSql = strSql & "TblMfCustomer.StaffCd, "
        ' The staff view's name comes from PubCnViewViewMfCarEtc5Staff and is inserted as raw
        ' text. The FROM clause joins the same name, and the StaffName filter uses it too.
        strSql = strSql & PubCnViewViewMfCarEtc5Staff & ".Name1"
        '展示場所区分でボタン押下時の制御を行う 0:使用する 1:使用しない
        '宛先業者区分 = 展示場所 
        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
            ' Character 0 of PubStrCustomerEntryAreaKbn selects the branch columns. The read loop
            ' repeats the same test before reading BlanchNo and BlanchNameS, so the two tests must
            ' stay identical. The string needs at least four characters, because Substring(3, 1)
            ' below throws ArgumentOutOfRangeException otherwise.
            strSql = strSql & ", TblMfCustomer.BlanchNo"
            strSql = strSql & ", TblMfBlanch.BlanchNameS"
        End If

        '展示場所区分でボタン押下時の制御を行う 0:使用する 1:使用しない
        '経理部門 = 物件所在地・部屋番号
        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
            ' Character 1 selects KeiriCd, which the read loop writes to grid column 14 under the
            ' same test.
            strSql = strSql & ", TblMfCustomer.KeiriCd"
        End If

        '展示場所区分でボタン押下時の制御を行う 0:使用する 1:使用しない
        '請求先区分 = 請求情報区分・請求先コード
        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
            ' Character 2 selects the billing columns. The TblMfCustomer_1 values are aliased
            ' (CutomerNameBill, BillKubun2, BillShimeDay2) so they stay separate from the row's
            ' own BillKubun and BillShimeDay. The self-join itself is always in FROM; only these
            ' selected columns depend on the flag.
            strSql = strSql & ", TblMfCustomer.BillKubun"
            strSql = strSql & ", TblMfCustomer.BillingCd"
            strSql = strSql & ", TblMfCustomer_1.CutomerName as CutomerNameBill"
            strSql = strSql & ", TblMfCustomer_1.BillKubun as BillKubun2"
            strSql = strSql & ", TblMfCustomer_1.BillShimeDay as BillShimeDay2"
        End If

        '展示場所区分でボタン押下時の制御を行う 0:使用する 1:使用しない
        '宛先業者区分 = 宛先から除外先
        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
            ' Character 3 selects the four Atena columns, which the read loop shows in grid
            ' columns 19 to 22.
            strSql = strSql & ", TblMfCustomer.AtenaKbn1"
            strSql = strSql & ", TblMfCustomer.AtenaNenga"
            strSql = strSql & ", TblMfCustomer.AtenaShochu"
            strSql = strSql & ", TblMfCustomer.AtenaEvent"
        End If

        ' These columns are always selected, whatever the flag string says.
        strSql = strSql & ", TblMfCustomer.E_MailKbn"
        strSql = strSql & ", TblMfCustomer.E_MailCellKbn"
        strSql = strSql & ", TblMfCustomer.CustomerKana"
        strSql = strSql & ", TblMfCustomer.CustomerBD"
        strSql = strSql & ", TblMfCustomer.Tel_InSideNo"
        strSql = strSql & ", TblMfCustomer.WorkCompany"
        strSql = strSql & ", TblMfCustomer.WorkPlace"
        strSql = strSql & ", TblMfCustomer.WorkTel"
        strSql = strSql & ", TblMfCustomer.E_Mail1"
        strSql = strSql & ", TblMfCustomer.E_Mail2"
        strSql = strSql & ", TblMfCustomer.E_MailCell1"
        strSql = strSql & ", TblMfCustomer.E_MailCell2"
        strSql = strSql & ", TblMfCustomer.Notes"
        strSql = strSql & ", TblMfCustomer.NotesSecret"
        ' The DTL_NM columns of the two code views are renamed to TorihikiKbnName and
        ' CustomerKbnName, which are the names the read loop uses for grid columns 43 and 44.
        strSql = strSql & ", " & PubCnViewViewMfCommon15KbnTraide & ".DTL_NM as TorihikiKbnName"
        strSql = strSql & ", " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_NM as CustomerKbnName "
        strSql = strSql & ", TblMfCustomer.KbnCustomer"
        strSql = strSql & ", TblMfCustomer.DeleteFlg"
        ' The read loop builds these names as "Date" & j for j = 1 to 5, so they must keep this
        ' exact pattern.
        strSql = strSql & ", TblMfCustomer.Date1"
        strSql = strSql & ", TblMfCustomer.Date2"
        strSql = strSql & ", TblMfCustomer.Date3"
        strSql = strSql & ", TblMfCustomer.Date4"
        strSql = strSql & ", TblMfCustomer.Date5"
        ' The read loop builds these names as "EtcFlg" plus a two-digit number, so the zero-padded
        ' 01 to 10 form is required.
        strSql = strSql & ", TblMfCustomer.EtcFlg01"
        strSql = strSql & ", TblMfCustomer.EtcFlg02"
        strSql = strSql & ", TblMfCustomer.EtcFlg03"
        strSql = strSql & ", TblMfCustomer.EtcFlg04"
        strSql = strSql & ", TblMfCustomer.EtcFlg05"
        strSql = strSql & ", TblMfCustomer.EtcFlg06"
        strSql = strSql & ", TblMfCustomer.EtcFlg07"
        strSql = strSql & ", TblMfCustomer.EtcFlg08"
        strSql = strSql & ", TblMfCustomer.EtcFlg09"
        strSql = strSql & ", TblMfCustomer.EtcFlg10"
        ' Eight start/end pairs. The DateSE filters pick one pair by the index of a combo, and the
        ' read loop copies all sixteen values into grid columns 61 to 76.
        strSql = strSql & ", TblMfCustomer.DateSta01"
        strSql = strSql & ", TblMfCustomer.DateEnd01"
        strSql = strSql & ", TblMfCustomer.DateSta02"
        strSql = strSql & ", TblMfCustomer.DateEnd02"
        strSql = strSql & ", TblMfCustomer.DateSta03"
        strSql = strSql & ", TblMfCustomer.DateEnd03"
        strSql = strSql & ", TblMfCustomer.DateSta04"
        strSql = strSql & ", TblMfCustomer.DateEnd04"
        strSql = strSql & ", TblMfCustomer.DateSta05"
        strSql = strSql & ", TblMfCustomer.DateEnd05"
        strSql = strSql & ", TblMfCustomer.DateSta06"
        strSql = strSql & ", TblMfCustomer.DateEnd06"
        strSql = strSql & ", TblMfCustomer.DateSta07"
        strSql = strSql & ", TblMfCustomer.DateEnd07"
        strSql = strSql & ", TblMfCustomer.DateSta08"
        strSql = strSql & ", TblMfCustomer.DateEnd08 "
        strSql = strSql & ", TblMfCustomer.BillShimeDay "

        'FROM・WHEREの設定

        strSqlFrom = " ((((TblMfCustomer LEFT JOIN TblMfBlanch ON "
        strSqlFrom = strSqlFrom & "TblMfCustomer.BlanchNo = TblMfBlanch.BlanchNo)"

        strSqlFrom = strSqlFrom & " LEFT JOIN " & PubCnViewViewMfCarEtc5Staff & " ON "
        ' Staff rows are matched on the view's DtlKey. Because this is a left join, a customer
        ' with no matching staff still appears, with an empty Name1.
        strSqlFrom = strSqlFrom & "TblMfCustomer.StaffCd = " & PubCnViewViewMfCarEtc5Staff & ".DtlKey)"

        ' Second copy of the customer table, aliased TblMfCustomer_1. It supplies the billing
        ' customer named by BillingCd, and it is also what the BillingNm filter searches.
        strSqlFrom = strSqlFrom & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON TblMfCustomer.BillingCd = TblMfCustomer_1.CustomerCd)"

        strSqlFrom = strSqlFrom & " LEFT JOIN " & PubCnViewViewMfCommon15KbnTraide & " ON "
        ' KbnTraide is converted with CINT here to match DTL_CD, while the WHERE filter below
        ' compares KbnTraide as a quoted string.
        strSqlFrom = strSqlFrom & "CINT(TblMfCustomer.KbnTraide) = " & PubCnViewViewMfCommon15KbnTraide & ".DTL_CD)"

        strSqlFrom = strSqlFrom & " LEFT JOIN " & PubCnViewViewMfCommon16KbnCustomer & " ON "
        ' The last join has no closing parenthesis, and its trailing space separates it from the
        ' WHERE text that follows.
        strSqlFrom = strSqlFrom & "CINT(TblMfCustomer.KbnCustomer) = " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_CD "

        ' Base condition that excludes CustomerCd 0. Every later condition is appended as " AND
        ' (...)", so this must stay first and non-empty. The saved PubStrCtrl001 includes the
        ' WHERE keyword.
        strSqlW = "WHERE (TblMfCustomer.CustomerCd<>0)"

        ' ObjIntJobMode narrows the search by billing kind: 10 excludes BillKubun '3', 110 keeps
        ' only '2', and 0 or any other value adds nothing.
        Select Case ObjIntJobMode
            Case 0
            Case 10
                strSqlW = strSqlW & " AND (TblMfCustomer.BillKubun<>'3')"
            Case 110
                '請求締日一括変更
                strSqlW = strSqlW & " AND (TblMfCustomer.BillKubun='2')"
        End Select

        ' ObjCmbSel and ObjTxtSel are parallel arrays: the combo at each index chooses the field
        ' and the text box at the same index holds the value. ObjTxtSel must therefore be at least
        ' as long as ObjCmbSel. Combo index 0 means the selector is unused.
        For intLoopCount = 0 To ObjCmbSel.Length - 1
            If ObjCmbSel(intLoopCount).SelectedIndex <> 0 Then
                strCmbItem = ObjCmbSel(intLoopCount).Text
                ' The key is cut from the end of the combo text by P_GetStringRight, and
                ' P_GetStringLeft is then given Len - 1 as its length. The appended space is
                ' removed again by Trim, so the result is the trimmed text.
                strCmbItem = Trim(P_GetStringRight(strCmbItem, 100) & Space(1))
                strCmbItem = P_GetStringLeft(strCmbItem, Len(strCmbItem) - 1)

                If Trim(ObjTxtSel(intLoopCount).Text & Space(1)) = "" Then
                Else
                    Select Case strCmbItem
                        Case "CustomerCd"
                            ' A numeric customer code is compared without quotes. A non-numeric
                            ' entry is cleared from the text box and adds no condition, so the
                            ' user sees the entry disappear and the search runs without it.
                            If IsNumeric(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) Then
                                strSqlW = strSqlW & " and (TblMfCustomer.CustomerCd=" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & ")"
                            Else
                                ObjTxtSel(intLoopCount).Text = ""
                            End If
                        Case "CutomerName"
                            ' Text fields use Like with % on both sides, which gives a
                            ' contains-match. The value passes through P_GetForDbSetString before
                            ' it is placed inside the quotes.
                            strSqlW = strSqlW & " AND (TblMfCustomer.CutomerName Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "CustomerKana"
                            strSqlW = strSqlW & " AND (TblMfCustomer.CustomerKana Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "CustomerGroupName"
                            strSqlW = strSqlW & " AND (TblMfCustomer.CustomerGroupName Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "CustomerStaffName"
                            strSqlW = strSqlW & " AND (TblMfCustomer.CustomerStaffName Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "AllAdress"
                            ' The seven address parts are joined with & before matching, so a
                            ' search term can span two parts. For example, the end of the city
                            ' name plus the start of ChoikiName still matches.
                            strSqlW = strSqlW & " AND (TblMfCustomer.PostNo & TblMfCustomer.PrefName & TblMfCustomer.CityName & TblMfCustomer.ChoikiName & TblMfCustomer.Banchi & TblMfCustomer.BuillName & TblMfCustomer.RoomNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "TelNo"
                            strSqlW = strSqlW & " AND (TblMfCustomer.TelNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "Tel_FaxNo"
                            strSqlW = strSqlW & " AND (TblMfCustomer.Tel_FaxNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "Tel_CellNo"
                            strSqlW = strSqlW & " AND (TblMfCustomer.Tel_CellNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "KeiriCd"
                            strSqlW = strSqlW & " AND (TblMfCustomer.KeiriCd Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "BlanchNm"
                            ' BlanchNm, StaffName and BillingNm filter on joined tables. They work
                            ' whatever the flag characters say, because those joins are always in
                            ' FROM.
                            strSqlW = strSqlW & " AND (TblMfBlanch.BlanchNameS Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "StaffName"
                            strSqlW = strSqlW & " AND (" & PubCnViewViewMfCarEtc5Staff & ".Name1 Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "BillingNm"
                            strSqlW = strSqlW & " AND (TblMfCustomer_1.CutomerName Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                        Case "PC_Mail"
                            ' Matches against E_Mail1, "@" and E_Mail2 joined. For E_Mail1 "abc"
                            ' and E_Mail2 "mail.jp", the input "c@m" matches. The two extra
                            ' conditions also drop records whose E_Mail1 is empty or null.
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_Mail1 & '@' & TblMfCustomer.E_Mail2 Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_Mail1 <> '')"
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_Mail1 Is Not Null)"
                        Case "Cell_Mail"
                            ' Same rule as the PC mail filter, applied to the mobile address
                            ' columns.
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_MailCell1 & '@' & TblMfCustomer.E_MailCell2 Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(intLoopCount).Text & Space(1))) & "%')"
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_MailCell1 <> '')"
                            strSqlW = strSqlW & " AND (TblMfCustomer.E_MailCell1 Is Not Null)"
                        Case Else
                    End Select
                End If
                ' A second test of the same key handles filters that need no text. Each key maps
                ' to '1' for ON or '2' for OFF on one flag column. The Case labels here and above
                ' do not overlap, so a selector adds at most one kind of condition.
                Select Case strCmbItem
                    Case "MailPC_ON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.E_MailKbn = '1')"
                    Case "MailPC_OFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.E_MailKbn = '2')"
                    Case "MailMobile_ON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.E_MailCellKbn = '1')"
                    Case "MailMobile_OFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.E_MailCellKbn = '2')"
                    Case "AtenaIppanON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaKbn1 = '1')"
                    Case "AtenaIppanOFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaKbn1 = '2')"
                    Case "AtenaNengaON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaNenga = '1')"
                    Case "AtenaNengaOFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaNenga = '2')"
                    Case "AtenaShochuON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaShochu = '1')"
                    Case "AtenaShochuOFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaShochu = '2')"
                    Case "AtenaEventON"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaEvent = '1')"
                    Case "AtenaEventOFF"
                        strSqlW = strSqlW & " AND (TblMfCustomer.AtenaEvent = '2')"
                    Case Else
                End Select
            End If
        Next

        If RadioButton1.Checked = True Then
            strSqlW = strSqlW & " AND (TblMfCustomer.DeleteFlg='0')"
        End If

        'Kbn_Traide
        If CmbKbnTraide.SelectedIndex <> 0 Then
            ' The code taken from the combo text by P_GetCodeFrmComboBox9 is compared as a quoted
            ' string, without the CINT used in the join.
            strSqlW = strSqlW & " AND (TblMfCustomer.KbnTraide='" & P_GetCodeFrmComboBox9(CmbKbnTraide.Text) & "')"
        End If

        'Kbn_Customer
        If CmbKbnCustomer.SelectedIndex <> 0 Then
            strSqlW = strSqlW & " AND (TblMfCustomer.KbnCustomer='" & P_GetCodeFrmComboBox9(CmbKbnCustomer.Text) & "')"
        End If

        Select Case Trim(P_GetCodeFrmComboBox9(CmbBillKubun.Text) & "")
            Case "0"
                '指定なし
            Case "1"
                '一括処理
                strSqlW = strSqlW & " AND ("
                strSqlW = strSqlW & "     (TblMfCustomer.BillKubun='1')"
                strSqlW = strSqlW & "  OR (TblMfCustomer.BillKubun='0')"
                strSqlW = strSqlW & "  OR (TblMfCustomer.BillKubun='')"
                strSqlW = strSqlW & "  OR (IsNull(TblMfCustomer.BillKubun))"
                strSqlW = strSqlW & "     )"
            Case Else
                strSqlW = strSqlW & " AND (TblMfCustomer.BillKubun='" & P_GetCodeFrmComboBox9(CmbBillKubun.Text) & "')"
        End Select

        ' AND mode: each checked flag adds its own condition. With 01 and 03 checked, a row needs
        ' EtcFlg01=1 and EtcFlg03=1.
        If RbtnAndOr1And.Checked = True Then
            'Flg01
            If ChkEtcFlg01.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg01=1)"
            End If

            'Flg02
            If ChkEtcFlg02.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg02=1)"
            End If

            'Flg03
            If ChkEtcFlg03.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg03=1)"
            End If

            'Flg04
            If ChkEtcFlg04.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg04=1)"
            End If

            'Flg05
            If ChkEtcFlg05.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg05=1)"
            End If

            'Flg06
            If ChkEtcFlg06.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg06=1)"
            End If

            'Flg07
            If ChkEtcFlg07.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg07=1)"
            End If

            'Flg08
            If ChkEtcFlg08.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg08=1)"
            End If

            'Flg09
            If ChkEtcFlg09.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg09=1)"
            End If

            'Flg10
            If ChkEtcFlg10.Checked = True Then
                strSqlW = strSqlW & " AND (TblMfCustomer.EtcFlg10=1)"
            End If

        Else
            ' OR mode: the first checked flag starts strWhere1 and each later one is added with
            ' OR. With 01 and 03 checked, this gives " AND ( (TblMfCustomer.EtcFlg01=1) OR
            ' (TblMfCustomer.EtcFlg03=1))". With none checked, nothing is added.
            strWhere1 = ""

            'Flg01
            If ChkEtcFlg01.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg01=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg01=1)"
                End If
            End If

            'Flg02
            If ChkEtcFlg02.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg02=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg02=1)"
                End If
            End If

            'Flg03
            If ChkEtcFlg03.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg03=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg03=1)"
                End If
            End If

            'Flg04
            If ChkEtcFlg04.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg04=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg04=1)"
                End If
            End If

            'Flg05
            If ChkEtcFlg05.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg05=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg05=1)"
                End If
            End If

            'Flg06
            If ChkEtcFlg06.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg06=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg06=1)"
                End If
            End If

            'Flg07
            If ChkEtcFlg07.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg07=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg07=1)"
                End If
            End If

            'Flg08
            If ChkEtcFlg08.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg08=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg08=1)"
                End If
            End If

            'Flg09
            If ChkEtcFlg09.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg09=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg09=1)"
                End If
            End If

            'Flg10
            If ChkEtcFlg10.Checked = True Then
                If strWhere1 <> "" Then
                    strWhere1 = strWhere1 & " OR (TblMfCustomer.EtcFlg10=1)"
                Else
                    strWhere1 = " (TblMfCustomer.EtcFlg10=1)"
                End If
            End If

            If strWhere1 <> "" Then
                ' The outer parentheses keep the OR terms from binding with the preceding AND
                ' conditions.
                strSqlW = strSqlW & " AND (" & strWhere1 & ")"
            End If
        End If

        'Date1
        intIndex = CmbSelFldDate1.SelectedIndex
        ' SelectedIndex n chooses column Date n, so the combo items must follow the order Date1 to
        ' Date5, with index 0 meaning none. Both dates valid gives an inclusive Between, only the
        ' start gives >=, and only the end gives <=. Invalid text is ignored without any message.
        If intIndex <> 0 Then
            If P_IsDate(Trim(txtDateSta1.Text & "")) Then
                If P_IsDate(Trim(txtDateEnd1.Text & "")) Then
                    ' The column is turned into yyyy/mm/dd text and compared with text from
                    ' P_DateFormat2, so the order is correct only when both sides use the same
                    ' zero-padded layout.
                    strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) Between '" & P_DateFormat2(Trim(txtDateSta1.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateEnd1.Text & ""), 0) & "')"
                Else
                    strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) >= '" & P_DateFormat2(Trim(txtDateSta1.Text & ""), 0) & "')"
                End If
            ElseIf P_IsDate(Trim(txtDateEnd1.Text & "")) Then
                strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) <= '" & P_DateFormat2(Trim(txtDateEnd1.Text & ""), 0) & "')"
            End If
        End If

        'Date2
        intIndex = CmbSelFldDate2.SelectedIndex
        ' The second date filter works the same way with its own controls. Both filters may pick
        ' the same column, and their conditions are ANDed.
        If intIndex <> 0 Then
            If P_IsDate(Trim(txtDateSta2.Text & "")) Then
                If P_IsDate(Trim(txtDateEnd2.Text & "")) Then
                    strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) Between '" & P_DateFormat2(Trim(txtDateSta2.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateEnd2.Text & ""), 0) & "')"
                Else
                    strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) >= '" & P_DateFormat2(Trim(txtDateSta2.Text & ""), 0) & "')"
                End If
            ElseIf P_IsDate(Trim(txtDateEnd2.Text & "")) Then
                strSqlW = strSqlW & " AND ((Format$(TblMfCustomer.Date" & intIndex & ",'yyyy/mm/dd')) <= '" & P_DateFormat2(Trim(txtDateEnd2.Text & ""), 0) & "')"
            End If
        End If

        'DateSE1
        intIndex = CmbSelFldDateSE1.SelectedIndex
        ' The index is padded to two digits, so index 3 gives DateSta03 or DateEnd03. Type text
        ' "自" chooses the start column; any other text chooses the end column. Unlike Date1 and
        ' Date2, the column is compared as stored, with no Format$.
        If intIndex <> 0 Then
            If P_IsDate(Trim(txtDateSEsta1.Text & "")) Then
                If P_IsDate(Trim(txtDateSEend1.Text & "")) Then
                    If CmbSelFldDateSEType1.Text = "自" Then
                        strSqlW = strSqlW & " AND ((TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & ") Between '" & P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) & "')"
                    Else
                        strSqlW = strSqlW & " AND ((TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & ") Between '" & P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) & "')"
                    End If
                Else
                    If CmbSelFldDateSEType1.Text = "自" Then
                        strSqlW = strSqlW & " AND (TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & " >= '" & P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) & "')"
                    Else
                        strSqlW = strSqlW & " AND (TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & " >= '" & P_DateFormat2(Trim(txtDateSEsta1.Text & ""), 0) & "')"
                    End If
                End If
            ElseIf P_IsDate(Trim(txtDateSEend1.Text & "")) Then
                If CmbSelFldDateSEType1.Text = "自" Then
                    strSqlW = strSqlW & " AND (TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & " <= '" & P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) & "')"
                Else
                    strSqlW = strSqlW & " AND (TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & " <= '" & P_DateFormat2(Trim(txtDateSEend1.Text & ""), 0) & "')"
                End If
            End If
        End If

        'DateSE2
        intIndex = CmbSelFldDateSE2.SelectedIndex
        ' The second start/end filter, which follows the same rules with its own controls.
        If intIndex <> 0 Then
            If P_IsDate(Trim(txtDateSEsta2.Text & "")) Then
                If P_IsDate(Trim(txtDateSEend2.Text & "")) Then
                    If CmbSelFldDateSEType2.Text = "自" Then
                        strSqlW = strSqlW & " AND ((TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & ") Between '" & P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) & "')"
                    Else
                        strSqlW = strSqlW & " AND ((TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & ") Between '" & P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) & "' AND '" & P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) & "')"
                    End If
                Else
                    If CmbSelFldDateSEType2.Text = "自" Then
                        strSqlW = strSqlW & " AND (TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & " >= '" & P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) & "')"
                    Else
                        strSqlW = strSqlW & " AND (TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & " >= '" & P_DateFormat2(Trim(txtDateSEsta2.Text & ""), 0) & "')"
                    End If
                End If
            ElseIf P_IsDate(Trim(txtDateSEend2.Text & "")) Then
                If CmbSelFldDateSEType2.Text = "自" Then
                    strSqlW = strSqlW & " AND (TblMfCustomer.DateSta" & P_NumFormatVB(intIndex, "00") & " <= '" & P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) & "')"
                Else
                    strSqlW = strSqlW & " AND (TblMfCustomer.DateEnd" & P_NumFormatVB(intIndex, "00") & " <= '" & P_DateFormat2(Trim(txtDateSEend2.Text & ""), 0) & "')"
                End If
            End If
        End If

        'ORDER
        strSqlO = " ORDER BY TblMfCustomer.CustomerKana, TblMfCustomer.CutomerName, TblMfCustomer.CustomerGroupName, TblMfCustomer.CustomerStaffName, TblMfCustomer.CustomerCd"

        ' strSql ends with a space and strSqlFrom starts with one, so the parts join into valid
        ' SQL.
        strSqlF = strSql & "FROM " & strSqlFrom & strSqlW & strSqlO

        '抽出条件を保存する
        PubStrCtrl001 = strSqlW
        ' The saved WHERE and ORDER text is updated before the count, so it reflects this search
        ' even when the user cancels or no rows match.
        PubStrCtrl002 = strSqlO

        ' The limit comes from section ComFrmAtesakiMfLine, key CAUTIONMAX, with "200" passed as
        ' the default. A non-numeric value falls back to "500".
        strMaxRow = P_IniRead(PubStrCurrentPath & "Environ.ini", "ComFrmAtesakiMfLine", "CAUTIONMAX", "200")
        If IsNumeric(Trim(strMaxRow & Space(1))) = 0 Then
            strMaxRow = "500"
        End If

        ' The count uses the same FROM and WHERE text as the main query. Only a count strictly
        ' above the limit prompts: with limit 200, a count of 350 asks and a count of 200 does
        ' not. A return of 0 from P_MsgYorN cancels, and the grid keeps the previous search's
        ' rows.
        intMaxRow1 = P_GetRecCount(strSqlFrom, strSqlW)
        If intMaxRow1 > CInt(strMaxRow) Then
            If P_MsgYorN("表示件数が " & intMaxRow1 & " 件あります。" & Chr(13) & Chr(10) & "表示しますか？", 1, 1) = 0 Then
                S_MsgBox("中止しました。", "I", 1)
                lblInfo.ForeColor = System.Drawing.Color.Black
                P_FormSet = True
                Exit Function
            End If
        End If

        ' No rows: the grid is emptied and a red message is shown. On this path and the cancel
        ' path the ObjStrSqlNow fields are not updated, so they still describe the previous
        ' display.
        If intMaxRow1 = 0 Then
            FpSpread1.ActiveSheet.RowCount = 0
            lblInfo.Text = "対象データは 0件です。"
            lblInfo.ForeColor = System.Drawing.Color.Red
            P_FormSet = True
            Exit Function
        End If
        ProgressBar1.Minimum = 0
        ' Maximum is the pre-count, and the loop moves Value to each row number as it is read.
        ProgressBar1.Maximum = intMaxRow1
        ProgressBar1.Value = 0

        ' The query parts of the display being built are recorded here, before execution, so they
        ' describe this search even if reading fails partway.
        ObjStrSqlNowView = strSqlF
        ObjStrSqlNowSel = strSql
        ObjStrSqlNowFrm = "FROM " & strSqlFrom
        ObjStrSqlNowWhr = strSqlW
        ObjStrSqlNowOdr = strSqlO

        Try
            'データリーダーの取得
            myCommand = New OleDbCommand(strSqlF, PubCnDat)
            myReader = myCommand.ExecuteReader()
            intMaxRow1 = 0
            ' The grid is emptied, and rows are added one at a time as the reader advances.
            FpSpread1.ActiveSheet.RowCount = intMaxRow1

            'データの取得
            Do While myReader.Read()
                '行カウントをインクリメント
                intMaxRow1 = intMaxRow1 + 1
                ' Rows are added through Sheets(0) while cells are written through ActiveSheet, so
                ' the active sheet must be sheet 0 for the written cells to exist.
                FpSpread1.Sheets(0).RowCount = intMaxRow1

                ' Numeric codes are stored as Double and anything else as text, so one column can
                ' hold both types. A null field reads as "", because DBNull.ToString returns an
                ' empty string.
                If IsNumeric(Trim(myReader("CustomerCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 1).Value = CDbl(Trim(myReader("CustomerCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 1).Value = myReader("CustomerCd").ToString & ""
                End If
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 2).Value = myReader("CutomerName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 3).Value = myReader("CustomerGroupName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 4).Value = myReader("CustomerStaffName").ToString & ""
                ' Column 6 first gets the formatted postal code. The next statement appends the
                ' area text from P_GetTransPostNoPrefCityNm (called with mode 3), then ChoikiName,
                ' Banchi, a space, BuillName and RoomNo.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 6).Value = P_GetPostNoFormat(myReader("PostNo").ToString & "") & ""

                strTxtItem = P_GetTransPostNoPrefCityNm(myReader("PostNo").ToString & "", myReader("CityCd").ToString & "", 3)
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 6).Value = _
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 6).Value _
                    & strTxtItem & myReader("ChoikiName").ToString() & myReader("Banchi").ToString() & Space(1) _
                    & myReader("BuillName").ToString() & myReader("RoomNo").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 7).Value = myReader("TelNo").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 8).Value = myReader("Tel_FaxNo").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 9).Value = myReader("Tel_CellNo").ToString & ""
                ' The staff code uses the same numeric-or-text rule as the customer code. Name1 is
                ' empty when the left join found no staff row.
                If IsNumeric(Trim(myReader("StaffCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 10).Value = CDbl(Trim(myReader("StaffCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 10).Value = myReader("StaffCd").ToString & ""
                End If
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 11).Value = myReader("Name1").ToString & ""

                '宛先業者区分
                If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
                    '展示場所区分でボタン押下時の制御を行う 0:使用する 1:使用しない
                    '展示場所
                    If IsNumeric(Trim(myReader("BlanchNo").ToString & "")) Then
                        ' The same flag test as the SELECT keeps the reader from asking for
                        ' BlanchNo when it was not selected. When the flag is off, columns 12 and
                        ' 13 are set to "" so the layout stays the same.
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 12).Value = CDbl(Trim(myReader("BlanchNo").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 12).Value = myReader("BlanchNo").ToString & ""
                    End If
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 13).Value = myReader("BlanchNameS").ToString & ""
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 12).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 13).Value = ""
                End If

                ' KeiriCd is read only when character 1 selected it; otherwise column 14 is set to
                ' "".
                If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
                    '経理部門
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 14).Value = myReader("KeiriCd").ToString & ""
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 14).Value = ""
                End If

                If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                    ' A blank or "0" BillKubun is shown with the label for "1", the same set the
                    ' billing-kind filter's code "1" matches.
                    If Trim(myReader("BillKubun").ToString & "") = "0" Or Trim(myReader("BillKubun").ToString & "") = "" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 15).Value = P_GetBillKubnFrmConst("1")  'myReader("BillKubun").ToString & "" = "0"の時は TblMfCustomer.BillKubun = '1' で登録あり
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 15).Value = P_GetBillKubnFrmConst(myReader("BillKubun").ToString & "")
                    End If
                    '宛先業者区分 = 物件所在地・請求先
                    If IsNumeric(Trim(myReader("BillingCd").ToString & "")) Then
                        ' The billing customer code uses the numeric-or-text rule. Column 17 shows
                        ' that customer's name from the self-join, which is empty when no such
                        ' customer exists.
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 16).Value = CDbl(Trim(myReader("BillingCd").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 16).Value = myReader("BillingCd").ToString & ""
                    End If
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 17).Value = myReader("CutomerNameBill").ToString & ""
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 15).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 16).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 17).Value = ""
                End If

                If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                    '宛先業者区分 = 宛先から除外先
                    Dim AtenaKbn1 As String = Trim(myReader("AtenaKbn1").ToString & Space(1))
                    If AtenaKbn1 = "1" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 19).Value = "出す"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 19).Value = "出さない"
                    End If
                    Dim AtenaNenga As String = Trim(myReader("AtenaNenga").ToString & Space(1))
                    If AtenaNenga = "1" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 20).Value = "出す"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 20).Value = "出さない"
                    End If
                    Dim AtenaShochu As String = Trim(myReader("AtenaShochu").ToString & Space(1))
                    If AtenaShochu = "1" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 21).Value = "出す"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 21).Value = "出さない"
                    End If
                    Dim AtenaEvent As String = Trim(myReader("AtenaEvent").ToString & Space(1))
                    If AtenaEvent = "1" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 22).Value = "出す"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 22).Value = "出さない"
                    End If
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 19).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 20).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 21).Value = ""
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 22).Value = ""
                End If

                ' Mail permission follows the same rule: "1" shows "配信可" and anything else shows
                ' "配信不可", while the OFF filters match only '2'.
                Dim MailPC_Kbn As String = Trim(myReader("E_MailKbn").ToString & Space(1))
                If MailPC_Kbn = "1" Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 23).Value = "配信可"
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 23).Value = "配信不可"
                End If
                Dim MailCell_Kbn As String = Trim(myReader("E_MailCellKbn").ToString & Space(1))
                If MailCell_Kbn = "1" Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 24).Value = "配信可"
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 24).Value = "配信不可"
                End If
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 25).Value = myReader("CustomerKana").ToString() & ""
                ' The birth date is formatted by P_DateFormatFrmYYYYMMDD and the city code uses
                ' the numeric-or-text rule.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 26).Value = P_DateFormatFrmYYYYMMDD(myReader("CustomerBD").ToString() & "")
                If IsNumeric(Trim(myReader("CityCd").ToString & "")) Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 27).Value = CDbl(Trim(myReader("CityCd").ToString & ""))
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 27).Value = myReader("CityCd").ToString & ""
                End If


                ' The raw address parts also go to columns 28 to 34, separate from the combined
                ' text in column 6.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 28).Value = myReader("PostNo").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 29).Value = myReader("PrefName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 30).Value = myReader("CityName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 31).Value = myReader("ChoikiName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 32).Value = myReader("Banchi").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 33).Value = myReader("BuillName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 34).Value = myReader("RoomNo").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 35).Value = myReader("Tel_InSideNo").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 36).Value = myReader("WorkCompany").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 37).Value = myReader("WorkPlace").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 38).Value = myReader("WorkTel").ToString & ""

                ' "@" is inserted only when both halves are non-blank. Otherwise the halves are
                ' joined as they are, so a lone domain shows by itself and two empty halves give
                ' "".
                If Trim(myReader("E_Mail1").ToString() & Space(1)) <> "" And Trim(myReader("E_Mail2").ToString() & Space(1)) <> "" Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 39).Value = myReader("E_Mail1").ToString & "@" & myReader("E_Mail2").ToString
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 39).Value = myReader("E_Mail1").ToString & "" & myReader("E_Mail2").ToString & ""
                End If
                If Trim(myReader("E_MailCell1").ToString() & Space(1)) <> "" And Trim(myReader("E_MailCell2").ToString() & Space(1)) <> "" Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 40).Value = myReader("E_MailCell1").ToString & "@" & myReader("E_MailCell2").ToString
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 40).Value = myReader("E_MailCell1").ToString & "" & myReader("E_MailCell2").ToString & ""
                End If
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 41).Value = myReader("Notes").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 42).Value = myReader("NotesSecret").ToString & ""
                ' The code names come from the code views through their aliases and are empty when
                ' a code has no match.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 43).Value = myReader("TorihikiKbnName").ToString & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 44).Value = myReader("CustomerKbnName").ToString & ""
                ' Column 78 keeps the raw flag. Column 79 shows "有効" only for "0" and "削除" for
                ' anything else, including blank.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 78).Value = myReader("DeleteFlg").ToString & ""
                If Trim(myReader("DeleteFlg").ToString() & Space(1)) = "0" Then
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 79).Value = "有効"
                Else
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 79).Value = "削除"
                End If

                For j = 1 To 5
                    ' Date1 to Date5 go to columns 46 to 50, each formatted by P_DateFormat2 with
                    ' mode 0.
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 45 + j).Value = P_DateFormat2(myReader("Date" & j).ToString() & "", 0)
                Next

                For j = 1 To 10
                    ' EtcFlg01 to EtcFlg10 go to columns 51 to 60: "∨" when the value is "1",
                    ' otherwise "".
                    If Trim(myReader("EtcFlg" & P_NumFormatVB(j, "00")).ToString() & "") = "1" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 50 + j).Value = "∨"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 50 + j).Value = ""
                    End If
                Next

                ' Each pair n is copied as raw text, DateSta at column 59 + 2n and DateEnd at 60 +
                ' 2n, so pair 1 lands in 61 and 62 and pair 8 in 75 and 76.
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 61).Value = myReader("DateSta01").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 62).Value = myReader("DateEnd01").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 63).Value = myReader("DateSta02").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 64).Value = myReader("DateEnd02").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 65).Value = myReader("DateSta03").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 66).Value = myReader("DateEnd03").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 67).Value = myReader("DateSta04").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 68).Value = myReader("DateEnd04").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 69).Value = myReader("DateSta05").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 70).Value = myReader("DateEnd05").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 71).Value = myReader("DateSta06").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 72).Value = myReader("DateEnd06").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 73).Value = myReader("DateSta07").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 74).Value = myReader("DateEnd07").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 75).Value = myReader("DateSta08").ToString() & ""
                FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 76).Value = myReader("DateEnd08").ToString() & ""

                ' BillKubun is used only when character 2 selected it; otherwise the value is ""
                ' and the final Else clears columns 18, 80 and 81.
                Dim billKbnSub As String = If(PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0", Trim(myReader("BillKubun").ToString() & ""), "")
                ' Kind "2" uses the row's own closing day. Column 81 gets that day, or "0" when it
                ' is not numeric. Column 80 shows "末日" for 0 or 31 and otherwise the day. For
                ' example, day 20 gives 20 and 20, while a null gives 0 and "末日".
                If billKbnSub = "2" Then
                    '締日ごと
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 18).Value = ""
                    If IsNumeric(Trim(myReader("BillShimeDay").ToString & "")) Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = Trim(myReader("BillShimeDay").ToString & "")
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = "0"
                    End If
                    ' The cell just written is read back, so a non-numeric value that became "0"
                    ' is also shown as "末日".
                    Dim billShimeDaySub As String = Trim(FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value & "")
                    If billShimeDaySub = "0" OrElse billShimeDaySub = "31" Then
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = "末日"
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = Trim(myReader("BillShimeDay").ToString & "")
                    End If
                ElseIf billKbnSub = "3" Then
                    '指定請求
                    If Trim(myReader("BillKubun2").ToString() & "") = "0" Or Trim(myReader("BillKubun2").ToString() & "") = "" Then
                        ' Kind "3" takes its details from the billing customer. Column 18 shows
                        ' that customer's kind label, with blank or "0" shown as "1". The closing
                        ' day comes from BillShimeDay2 only when that customer's kind is "2".
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 18).Value = P_GetBillKubnFrmConst("1")  'myReader("BillKubun").ToString & "" = "0"の時は TblMfCustomer.BillKubun = '1' で登録あり
                    Else
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 18).Value = P_GetBillKubnFrmConst(myReader("BillKubun2").ToString & "")
                    End If
                    If Trim(myReader("BillKubun2").ToString() & "") = "2" Then
                        If IsNumeric(Trim(myReader("BillShimeDay2").ToString & "")) Then
                            FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = Trim(myReader("BillShimeDay2").ToString & "")
                        Else
                            FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = "0"
                        End If
                        Dim billShimeDaySub As String = Trim(FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value & "")
                        If billShimeDaySub = "0" OrElse billShimeDaySub = "31" Then
                            FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = "末日"
                        Else
                            FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = Trim(myReader("BillShimeDay2").ToString & "")
                        End If
                    Else
                        ' The billing customer does not use kind "2", so no closing day is shown
                        ' and column 81 holds "0".
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = "0"
                        FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = ""
                    End If
                Else
                    'その他の場合
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 18).Value = ""
                    ' Any other kind, or the billing flag being off, clears the billing-type and
                    ' closing-day columns.
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 81).Value = "0"
                    FpSpread1.ActiveSheet.Cells(intMaxRow1 - 1, 80).Value = ""
                End If

                ' The bar follows the rows read so far, up to the pre-counted Maximum.
                ProgressBar1.Value = intMaxRow1

            Loop

            'リーダーを閉じる
            myReader.Close()
            ' The reader is closed before the labels are updated, which frees the connection for
            ' later commands.
            myReader = Nothing

            ProgressBar1.Value = ProgressBar1.Maximum
            ' This count is the number of rows actually read, which can differ from the earlier
            ' pre-count if the data changed in between.
            lblInfo.Text = "対象データは " & intMaxRow1 & "件です。"
            lblInfo.ForeColor = System.Drawing.Color.Blue

            ' The bar is reset to 0 so it starts empty on the next search.
            ProgressBar1.Value = 0

        Catch ex As Exception
            ' If ExecuteReader itself failed, myReader is still Nothing, hence the check. Rows
            ' added before the error stay in the grid.
            If Not myReader Is Nothing AndAlso Not myReader.IsClosed Then myReader.Close()
            S_MsgBox(ex.Message.ToString() & Chr(13) & Chr(10) & "P_FormSet" & " strSql=" & strSqlF, "S", 1)
        End Try

        ' Normal completion and the caught-error path both end here with True.
        P_FormSet = True

    End Function

End Class
