Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "プリンタ"
    '=========================================================================================
    ' 機能      : プリント処理
    '
    ' 機能説明  : 見積書・納品書・請求書の出力条件を選択させ、帳票を出力する
    '
    ' 備考      : 2008/09/22
    '=========================================================================================
    Private Function P_PrintJob(ByVal InStrMenu As String) As Boolean
        '変数定義
        Dim strEstType As String        '見積書 用紙種類の設定キー
        ' strDelType is set only on the product kind 2 delivery paths. It holds one of eight
        ' paper-type keys, chosen by the addressee layout and by which optional dates exist.
        Dim strDelType As String        '納品書 用紙種類の設定キー
        ' strBillType is set only on the product kind 2 bill paths, to RPTBILL_TYPE_B or
        ' RPTBILL_TYPE_C.
        Dim strBillType As String       '請求書 用紙種類の設定キー
        ' strBtn holds the Environ.ini key for the remembered dialog button. Every path that shows
        ' the selection dialog sets it before reading, and writes the chosen button back under the
        ' same key after the dialog.
        Dim strBtn As String            'ボタンの設定キー
        ' strNotes and strCode keep the key names for the notes and code-printing flags. The same
        ' names are then used for the read before the dialog and the write-back after it.
        Dim strNotes As String          '摘要出力の設定キー
        Dim strCode As String           'コード印字の設定キー
        ' strType is scratch text reused for every Environ.ini read and for the "1" or "0" strings
        ' written back. Its value only means something right after the call that set it.
        Dim strType As String           '設定値

        ' intOutKind starts at 0 and stays 0 on any path that makes no date choice. It is passed
        ' to P_MakeTmpRptHANA4WP and also decides which date ends up in strDate.
        Dim intOutKind As Integer       '出力日付(0:非出力,1:システム日付,2:見積日,3:受注日,4:売上日,5:納品日)
        ' intHidZeroKind is the fourth argument of P_MakeTmpRptHANA4WP. Layouts without an
        ' addressee choice set it to 0 either before or after the dialog, so it is defined on
        ' every path that reaches the report.
        Dim intHidZeroKind As Integer   '宛名(1:請求先,0:顧客宛)
        ' strToday is read fresh on every call. It is the fallback date for the system-date and
        ' no-date choices on estimates, delivery notes and bills alike.
        Dim strToday As String          'システム日付
        ' strCreDate is filled only on the delivery path. Empty text means there is no valid sales
        ' date, and that hides the sales-date buttons.
        Dim strCreDate As String        '売上日付
        ' strNoki is filled on the delivery and bill paths. As with strCreDate, empty text means
        ' there is no valid delivery date.
        Dim strNoki As String           '納品日付
        ' strDate is appended right after the report type, so it is the eleventh tab-separated
        ' field the report program receives.
        Dim strDate As String           '帳票日付
        ' strArg is built in two stages. The common fields come first, and the report-specific
        ' fields are added only after P_MakeTmpRptHANA4WP succeeds.
        Dim strArg As String            '帳票表示用引数
        ' strMsho is the trimmed billing division. It is used only on the bill paths, to refuse
        ' divisions this bill cannot be printed for.
        Dim strMsho As String           '請求区分
        ' strMsgChgText stays empty when the billing party's division passes. Any text placed in
        ' it both stops the print and becomes the message shown.
        Dim strMsgChgText As String = ""
        ' i walks PubStrFrmSelectRptHHKBtnText from 0 to its upper bound whenever the button
        ' labels are cleared.
        Dim i As Integer

        ' Only these twelve menu names do anything; any other name returns without a message.
        ' Inside, every Exit Function before the report launch leaves Environ.ini and the
        ' screen unchanged.
        Select Case InStrMenu
            ' The digit in each menu name (1, 2 or 3, with mPrintNohinsho acting as the 2 variant)
            ' follows the report layout. A trailing B marks a bill variant that can send 2 as the
            ' fifth argument. The twelve names fall into three document branches below.
            Case "mPrintEstimate1", "mPrintBill1", "mPrintBill1B", _
                 "mPrintNohinsho1", "mPrintEstimate2", "mPrintBill2", _
                 "mPrintBill2B", "mPrintNohinsho", "mPrintEstimate3", _
                 "mPrintBill3", "mPrintBill3B", "mPrintNohinsho3"
                'システム日付を再設定
                strToday = P_GetDayOfNow(0)

                ' Text & Space(1) followed by Trim keeps the test working when Text is
                ' Nothing, because & treats Nothing as an empty string. An empty box and "0"
                ' both count as no order selected.
                If Trim(txtOrderNo.Text & Space(1)) = "" Or Trim(txtOrderNo.Text & Space(1)) = "0" Then
                    ' Every refusal in this function is reported by the same pair of calls: a
                    ' modal message and a red status label. The label text is the message without
                    ' its closing full stop.
                    Call S_MsgBox("出力するデータが選択されていません。", "S", 1)
                    Call S_SetInfoLabel("出力するデータが選択されていません", Color.Red, True)
                    ' Leaving here changes no shared state, because nothing apart from strToday
                    ' has been assigned yet.
                    Exit Function
                End If

                '帳票表示用引数作成
                strArg = PubStr_ProductID & Chr(9)
                ' The arguments for the report program are one Chr(9)-separated string in a
                ' fixed order. These nine fields are common to all documents; the
                ' document-specific fields are appended only after the temporary data is
                ' built.
                strArg = strArg & PubStr_UserName1 & Chr(9)
                strArg = strArg & PubStr_UserName2 & Chr(9)
                strArg = strArg & PubStr_PostNo & Chr(9)
                strArg = strArg & PubStr_Pref & Chr(9)
                strArg = strArg & PubStr_City & Chr(9)
                ' PubBlnDemo is a Boolean, so it is joined into the string as "True" or "False",
                ' not as a number.
                strArg = strArg & PubBlnDemo & Chr(9)
                strArg = strArg & PubStrUserId & Chr(9)
                ' The data path is the last common field and gets no trailing tab, because
                ' every field appended later brings its own leading Chr(9).
                strArg = strArg & PubStrDataPath & ""

                ' Only product kind 4 compares the menu against the report-style combo.
                ' Declining either confirmation stops before any defaults are read or saved.
                Select Case PubIntProductOfKind
                    ' Product kind 2 asks for no confirmation here. Its report type is picked
                    ' later from the paper-type radios in the dialog.
                    Case 2

                    Case 4
                        ' The layout suffix of the menu is checked against the style currently
                        ' chosen in CmbReportType. A mismatch between the two is what triggers the
                        ' confirmation.
                        Select Case InStrMenu
                            Case "mPrintEstimate1", "mPrintBill1", "mPrintBill1B", _
                                 "mPrintNohinsho1", "mPrintEstimate3", "mPrintBill3", _
                                 "mPrintBill3B", "mPrintNohinsho3"
                                ' Menus ending in 1 or 3 ask for confirmation when combo index
                                ' 0 is selected.
                                If Me.CmbReportType.SelectedIndex = 0 Then
                                    ' A False result from P_MsgYorN, meaning the user declined,
                                    ' ends the function with nothing saved. Answering yes
                                    ' continues with the menu's own layout whatever the combo
                                    ' shows.
                                    If ComMjMsgBox.P_MsgYorN("様式種類が 車両整備 になっていますが、一般用紙で印刷しますか？", 1, 1) = False Then
                                        Exit Function
                                    End If
                                End If
                            Case "mPrintEstimate2", "mPrintBill2", "mPrintBill2B", "mPrintNohinsho"
                                ' Menus ending in 2 (including mPrintNohinsho) ask for
                                ' confirmation when combo index 1 is selected.
                                If CmbReportType.SelectedIndex = 1 Then
                                    ' As above, only a yes answer continues. The combo selection
                                    ' itself is left unchanged either way.
                                    If ComMjMsgBox.P_MsgYorN("様式種類が 販売一般 になっていますが、整備用紙で印刷しますか？", 1, 1) = False Then
                                        Exit Function
                                    End If
                                End If
                        End Select
                End Select

                ' The fifth report argument defaults to 1 on every call. Only the bill paths
                ' for the B menus set it to 2.
                PubIntArg5 = 1

                ' strDate is cleared before the document branches, and each branch assigns it
                ' again once its date is known.
                strDate = ""
                ' PubBlnTaxNotOut is shared state and would otherwise keep its value from the
                ' previous print. It becomes True only when paper-type radio 3 or 4 is picked
                ' for an estimate or delivery note.
                PubBlnTaxNotOut = False  '消費税非出力
                '-------------------------------------------------------------------------
                '
                '            見積書出力
                '
                '-------------------------------------------------------------------------
                Select Case InStrMenu
                    ' The estimate branch checks the estimate date, then shows the selection
                    ' dialog for product kind 2 or 4. It turns the choice into intOutKind,
                    ' intHidZeroKind and a report number, and saves the choice as the next
                    ' default.
                    Case "mPrintEstimate1", "mPrintEstimate2", "mPrintEstimate3"

                        ' An estimate needs a valid estimate date; without one nothing is
                        ' printed and no defaults are saved.
                        If Not P_IsDate(txtDateEstimate.Text & "") Then
                            ' The estimate date is checked before any dialog, so an unset date
                            ' never reaches P_DateFormat2 on this path.
                            Call S_MsgBox("見積日付未設定のデータは印刷できません。", "S", 1)
                            Call S_SetInfoLabel("見積日付未設定のデータは印刷できません", Color.Red, True)
                            Exit Function
                        Else
                            ' For product kinds other than 2 and 4 this formatted estimate date is
                            ' what the report receives. The Select below assigns no other date for
                            ' those kinds.
                            strDate = P_DateFormat2(txtDateEstimate.Text, 0)
                        End If

                        ' Estimates never print the payment method and due-date area.
                        PubBlnFurikomiComent = False

                        ' Kinds other than 2 and 4 match no Case here. For them no dialog is
                        ' shown, no defaults are read or written, and intOutKind and
                        ' intHidZeroKind keep their initial 0.
                        Select Case PubIntProductOfKind
                            Case 2
                                ' Radios 3 and 4 get labels only when PubMyPrjIntZeishori is
                                ' 0; otherwise they are blank.
                                PubStrFrmSelectRptHHKGrpBoxText = "用紙種類"
                                PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                                PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                                ' PubMyPrjIntZeishori equal to 0 is the only value that gives
                                ' radios 3 and 4 a label on estimates and delivery notes.
                                If PubMyPrjIntZeishori = 0 Then
                                    '消費税「0」円を表示しない場合
                                    PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙 ※消費税非出力"
                                    PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01) ※消費税非出力"
                                Else
                                    PubStrFrmSelectRptHHKGrpRbtnText3 = ""
                                    PubStrFrmSelectRptHHKGrpRbtnText4 = ""
                                End If
                                ' The notes option is enabled for estimates and delivery notes
                                ' and disabled for bills.
                                PubBlnFrmSelectRptHHkChkOutPutNotes = True

                                strNotes = "RPT_EST_BTN_NOTES"
                                ' A missing notes key reads as "0" (no notes) and a missing
                                ' code key as "1" (codes printed). Any value other than "1"
                                ' counts as off.
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, "0")
                                ' Only the exact text "1" turns notes on, so " 1" with a space or
                                ' "01" both count as off. The code flag below uses the same
                                ' exact-match test.
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                                End If

                                strCode = "RPT_EST_BTN_CODE"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strCode, "1")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                                End If

                                ' The addressee choice (billing address or customer) is
                                ' offered only when the billing division is "3" and the
                                ' billing code label is numeric. An empty label is not
                                ' numeric, so in that case only the customer layout is used.
                                If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then
                                    strEstType = "RPTEST_TYPE_B"
                                    strBtn = "RPTEST_BTN_B"

                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strEstType, "1")
                                    ' Only "1" to "4" are taken as the default paper radio. A
                                    ' missing key reads as "1", and any other text also falls
                                    ' back to 1.
                                    If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                        ' Only text already matched against "1" to "4" reaches
                                        ' this line. Int therefore turns it straight into the
                                        ' integer 1 to 4.
                                        PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                    Else
                                        PubIntFrmSelectRptHHKDefRadioBtn = 1
                                    End If

                                    ' The default is reset to 1 before reading, so a value left by
                                    ' an earlier print never survives a missing or rejected key.
                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                    ' The saved button number is accepted only if it is
                                    ' numeric and between 1 and 12; otherwise the default
                                    ' stays at 1. Int truncates, so "2.7" gives 2. "13", "abc"
                                    ' or an empty value leave 1.
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        ' A stored "0.5" is numeric, but Int gives 0, which the
                                        ' range test rejects. A stored " 7 " is trimmed and
                                        ' accepted as 7.
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    ' The label slots are shared between calls. Clearing them
                                    ' first keeps labels from an earlier document from showing
                                    ' in slots this layout leaves empty. Slot i is answered as
                                    ' button number i + 1, so slot 11 ("印刷中止") comes back as
                                    ' 12.
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    PubStrFrmSelectRptHHKTitle = "見積書出力の<宛名:出力日付:用紙種類>を選択して下さい。"

                                    ' Slots 0 to 5 come back as buttons 1 to 6 and match the
                                    ' Select below. Slots 6 to 10 stay blank after the clearing
                                    ' loop.
                                    PubStrFrmSelectRptHHKBtnText(0) = "請求先:見積日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                    PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"
                                    PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:見積日"
                                    PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                    PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:非出力"

                                    ' Cancel is button 12. It falls to Case Else and leaves
                                    ' the function before anything is written to Environ.ini,
                                    ' so cancelling keeps the previous defaults.
                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    ' The choice is read back only after both dialogs close
                                    ' and this form is activated again.
                                    frmSelectRptHHK.ShowDialog()

                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()
                                    ' Radio 1 or 3 gives report 101; any other value gives
                                    ' 121. Radios 3 and 4 also suppress tax output. Radios 3
                                    ' and 4 carry a label only when PubMyPrjIntZeishori is 0.
                                    Select Case PubIntFrmSelectRptHHKOutGrpRbtn
                                        Case 1
                                            PubIntReportType = 101
                                        Case 2
                                            PubIntReportType = 121
                                        Case 3
                                            PubIntReportType = 101
                                            PubBlnTaxNotOut = True '消費税非出力
                                        Case Else
                                            PubIntReportType = 121
                                            PubBlnTaxNotOut = True '消費税非出力
                                    End Select
                                    If PubIntFrmSelectRptHHKOutGrpRbtn <> 1 Then
                                        PubIntReportType = 121
                                    End If
                                    ' Buttons 1 to 3 address the billing address
                                    ' (intHidZeroKind 1) and 4 to 6 the customer (0). Within
                                    ' each group the order is estimate date, system date, no
                                    ' date. Any other button, including cancel, ends the
                                    ' print.
                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        ' Button 1 (billing address, estimate date) gives
                                        ' intOutKind 2, which later makes strDate the formatted
                                        ' estimate date. Buttons 2 and 3 fall back to strToday
                                        ' instead.
                                        Case 1
                                            '請求先見積日
                                            intOutKind = 2
                                            ' intHidZeroKind 1 selects the billing address and 0
                                            ' the customer, following the declaration.
                                            intHidZeroKind = 1
                                        Case 2
                                            '請求先システム日
                                            intOutKind = 1
                                            intHidZeroKind = 1
                                        Case 3
                                            '請求先非出力
                                            intOutKind = 0
                                            intHidZeroKind = 1
                                        Case 4
                                            '顧客宛見積日
                                            intOutKind = 2
                                            intHidZeroKind = 0
                                        Case 5
                                            '顧客宛システム日
                                            intOutKind = 1
                                            intHidZeroKind = 0
                                        Case 6
                                            '顧客宛非出力
                                            intOutKind = 0
                                            intHidZeroKind = 0
                                        Case Else
                                            ' Cancel (button 12) and the blank buttons 7 to 11 end
                                            ' here: after the dialog, but before the Environ.ini
                                            ' writes below.
                                            Exit Function
                                    End Select
                                Else
                                    ' This branch runs when the billing division is not "3" or the
                                    ' billing code label is not numeric.
                                    strEstType = "RPTEST_TYPE_C"
                                    strBtn = "RPTEST_BTN_C"

                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strEstType, "1")
                                    If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                        PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                    Else
                                        PubIntFrmSelectRptHHKDefRadioBtn = 1
                                    End If

                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    ' Only slots 0 to 2 and 11 are filled in this layout. Clearing
                                    ' stops labels from a previous print showing on buttons 4 to
                                    ' 11.
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    PubStrFrmSelectRptHHKTitle = "見積書出力の<出力日付:用紙種類>を選択して下さい。"

                                    ' Buttons 1 to 3 mean estimate date, system date and no date.
                                    ' They become intOutKind 2, 1 and 0 below.
                                    PubStrFrmSelectRptHHKBtnText(0) = "見積日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                    PubStrFrmSelectRptHHKBtnText(2) = "非出力"

                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    frmSelectRptHHK.ShowDialog()

                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()
                                    ' Radio 1 or 3 gives report 101, and any other value gives
                                    ' 121. Radio 4 and any value outside 1 to 3 also set
                                    ' PubBlnTaxNotOut, as radio 3 does.
                                    Select Case PubIntFrmSelectRptHHKOutGrpRbtn
                                        Case 1
                                            PubIntReportType = 101
                                        Case 2
                                            PubIntReportType = 121
                                        Case 3
                                            PubIntReportType = 101
                                            PubBlnTaxNotOut = True '消費税非出力
                                        Case Else
                                            PubIntReportType = 121
                                            PubBlnTaxNotOut = True '消費税非出力
                                    End Select
                                    ' This layout has no addressee choice, so the customer is
                                    ' always used.
                                    intHidZeroKind = 0
                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            '見積日
                                            intOutKind = 2
                                        Case 2
                                            'システム日
                                            intOutKind = 1
                                        Case 3
                                            '非出力
                                            intOutKind = 0
                                        Case Else
                                            ' Any button other than 1 to 3, including cancel (12),
                                            ' leaves here without saving.
                                            Exit Function
                                    End Select
                                End If

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strEstType, CStr(PubIntFrmSelectRptHHKOutGrpRbtn))
                                ' The estimate type and button keys differ between the
                                ' billing-address and customer layouts (_B or _C). Each layout
                                ' therefore remembers its own last choice. The notes and code
                                ' flags are shared keys for estimates.
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                                ' The flags are written as they stand after the dialog closes, and
                                ' those values become the defaults next time.
                                If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, strType)
                                If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strCode, strType)

                                ' intOutKind 0 (no date) still passes today's date in strDate.
                                ' Whether the date is printed is decided by intOutKind, which
                                ' is passed separately.
                                If intOutKind = 2 Then
                                    ' The estimate date was validated at the top, so formatting it
                                    ' again gives the same value as the first strDate assignment.
                                    strDate = P_DateFormat2(txtDateEstimate.Text, 0)
                                Else
                                    strDate = strToday
                                End If

                            ' Kind 4 keeps the same order as kind 2: read defaults, fill labels,
                            ' show the dialog and map the button. It then sets the report number
                            ' from the menu and saves.
                            Case 4
                                ' Kind 4 estimates offer the notes option, just as kind 2
                                ' estimates do.
                                PubBlnFrmSelectRptHHkChkOutPutNotes = True

                                strNotes = "RPT_EST_BTN_NOTES"
                                ' Product kind 4 keeps its defaults in the CP8DB section. The
                                ' key names are the same as under HHK, but the two sections
                                ' are separate stores.
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, "0")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                                End If

                                strCode = "RPT_EST_BTN_CODE"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, "1")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                                End If

                                ' The same addressee rule as kind 2 applies: billing division "3"
                                ' together with a numeric billing code label.
                                If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then
                                    ' Only a button key is used here. No paper-type key is read or
                                    ' written for kind 4 estimates.
                                    strBtn = "RPTEST_BTN_B"

                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    ' If no button is stored for this layout, button 5 is
                                    ' preselected; an out-of-range value still falls back to
                                    ' 1.
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "5")
                                    ' The stored value goes through the same 1 to 12 check as
                                    ' elsewhere. The missing-key value "5" passes it, so a first
                                    ' print preselects the customer, system-date button.
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    ' Product kind 4 shows no paper-type group. The radio
                                    ' result is not read on these paths; the report type comes
                                    ' from the menu name instead.
                                    PubStrFrmSelectRptHHKGrpBoxText = ""
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    PubStrFrmSelectRptHHKTitle = "見積書出力の<宛名 : 出力日付>を選択して下さい。"

                                    ' The six labels and button numbers are the same as in the
                                    ' kind 2 billing-address estimate, so the mapping below is
                                    ' identical.
                                    PubStrFrmSelectRptHHKBtnText(0) = "請求先:見積日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                    PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"
                                    PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:見積日"
                                    PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                    PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:非出力"

                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    frmSelectRptHHK.ShowDialog()
                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()

                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            '請求先見積日
                                            intOutKind = 2
                                            intHidZeroKind = 1
                                        Case 2
                                            '請求先システム日
                                            intOutKind = 1
                                            intHidZeroKind = 1
                                        Case 3
                                            '請求先非出力
                                            intOutKind = 0
                                            intHidZeroKind = 1
                                        Case 4
                                            '顧客宛見積日
                                            intOutKind = 2
                                            intHidZeroKind = 0
                                        Case 5
                                            '顧客宛システム日
                                            intOutKind = 1
                                            intHidZeroKind = 0
                                        Case 6
                                            '顧客宛非出力
                                            intOutKind = 0
                                            intHidZeroKind = 0
                                        Case Else
                                            ' Cancel and the blank buttons 7 to 11 fall to Case
                                            ' Else and leave before anything is written to CP8DB.
                                            Exit Function
                                    End Select
                                Else
                                    '顧客宛
                                    intHidZeroKind = 0
                                    ' For the customer-only estimate layout the key is
                                    ' RPTEST_BTN_B_2 in the CP8DB section. The same name is a
                                    ' delivery key in the HHK section, but the sections keep
                                    ' them apart.
                                    strBtn = "RPTEST_BTN_B_2"

                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    ' A missing key reads as "1", so a first print in this layout
                                    ' preselects the estimate-date button.
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "1")
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    PubStrFrmSelectRptHHKGrpBoxText = ""
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    PubStrFrmSelectRptHHKTitle = "見積書出力の<出力日付>を選択して下さい。"

                                    ' Buttons 1 to 3 become intOutKind 2, 1 and 0 in the Select
                                    ' below.
                                    PubStrFrmSelectRptHHKBtnText(0) = "見積日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                    PubStrFrmSelectRptHHKBtnText(2) = "非出力"

                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    frmSelectRptHHK.ShowDialog()
                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()

                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            '見積日
                                            intOutKind = 2
                                        Case 2
                                            'システム日
                                            intOutKind = 1
                                        Case 3
                                            '非出力
                                            intOutKind = 0
                                        Case Else
                                            ' Buttons 4 to 11 are blank here. They and cancel
                                            ' leave before any defaults are saved.
                                            Exit Function
                                    End Select
                                End If

                                ' Report 11, 12 or 13 follows the menu suffix. All three
                                ' estimate menus are covered, so PubIntReportType is always
                                ' set here.
                                Select Case InStrMenu
                                    ' The report number is set only after a button has been
                                    ' accepted, because kind 4 has no radio to derive it from.
                                    Case "mPrintEstimate1"
                                        PubIntReportType = 11
                                    Case "mPrintEstimate2"
                                        PubIntReportType = 12
                                    Case "mPrintEstimate3"
                                        PubIntReportType = 13
                                End Select

                                ' intOutKind 2 sends the estimate date. Kinds 1 and 0 both send
                                ' today's date.
                                If intOutKind = 2 Then
                                    strDate = P_DateFormat2(txtDateEstimate.Text, 0)
                                Else
                                    strDate = strToday
                                End If

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                                ' Kind 4 estimates save only the button, notes and code values,
                                ' since there is no paper-type value to save.
                                If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, strType)
                                If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, strType)

                        End Select
                        '-------------------------------------------------------------------------
                        '
                        '            納品書出力
                        '
                        '-------------------------------------------------------------------------
                    Case "mPrintNohinsho1", "mPrintNohinsho", "mPrintNohinsho3"
                        '受注日付がない時は印刷しない
                        If Not P_IsDate(txtDateOrder.Text & "") Then
                            ' A delivery note needs a valid order date. The sales and delivery
                            ' dates are optional.
                            Call S_MsgBox("受注日付未設定のデータは印刷できません。", "S", 1)
                            Call S_SetInfoLabel("受注日付未設定のデータは印刷できません", Color.Red, True)
                            Exit Function
                        Else
                            ' The formatted order date is strDate for now. Kinds other than 2 and
                            ' 4 keep it, while the other paths replace it after the dialog.
                            strDate = P_DateFormat2(txtDateOrder.Text, 0)
                        End If
                        ' An empty strCreDate or strNoki means the date is missing. These two
                        ' strings decide which date buttons are offered below.
                        If P_IsDate(txtDateSaled.Text & "") Then
                            ' A valid sales date is formatted here, so it can be passed as strDate
                            ' later without formatting it again.
                            strCreDate = P_DateFormat2(txtDateSaled.Text, 0)
                        Else
                            strCreDate = ""
                        End If
                        If P_IsDate(txtDateNoki.Text & "") Then
                            strNoki = P_DateFormat2(txtDateNoki.Text, 0)
                        Else
                            strNoki = ""
                        End If

                        ' Delivery notes never turn the payment area on; no later delivery step
                        ' changes this flag.
                        PubBlnFurikomiComent = False

                        ' As with estimates, kinds other than 2 and 4 show no dialog. They pass
                        ' the order date with intOutKind 0.
                        Select Case PubIntProductOfKind
                            Case 2
                                ' Clearing happens before the date combination decides which slots
                                ' to fill. The blank slots below are therefore exactly those each
                                ' combination leaves out.
                                For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                    PubStrFrmSelectRptHHKBtnText(i) = ""
                                Next i
                                PubStrFrmSelectRptHHKGrpBoxText = "用紙種類"
                                PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                                PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                                If PubMyPrjIntZeishori = 0 Then
                                    '消費税「0」円を表示しない場合
                                    PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙 ※消費税非出力"
                                    PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01) ※消費税非出力"
                                Else
                                    PubStrFrmSelectRptHHKGrpRbtnText3 = ""
                                    PubStrFrmSelectRptHHKGrpRbtnText4 = ""
                                End If
                                PubBlnFrmSelectRptHHkChkOutPutNotes = True

                                ' Delivery notes have their own notes and code keys,
                                ' RPT_DEL_BTN_NOTES and RPT_DEL_BTN_CODE, separate from those of
                                ' estimates and bills.
                                strNotes = "RPT_DEL_BTN_NOTES"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, "0")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                                End If

                                strCode = "RPT_DEL_BTN_CODE"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strCode, "1")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                                End If

                                ' The addressee choice for delivery notes follows the same
                                ' billing division "3" and numeric billing code rule as
                                ' estimates.
                                If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then

                                    ' The title is set once for all four date combinations that
                                    ' follow; only the labels and keys differ between them.
                                    PubStrFrmSelectRptHHKTitle = "納品書出力の<宛名:出力日付:用紙種類>を選択して下さい。"
                                    '売上日付あり納品日あり
                                    If strCreDate <> "" And strNoki <> "" Then

                                        ' Each of the four combinations of sales and delivery
                                        ' dates has its own paper key, RPTDEL_TYPE_B_1 to _4, and
                                        ' button key, RPTEST_BTN_B_1 to _4. A default saved with
                                        ' both dates present therefore does not carry over when
                                        ' one of them is missing.
                                        strDelType = "RPTDEL_TYPE_B_1"
                                        strBtn = "RPTEST_BTN_B_1"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' With both dates present all ten buttons are labelled:
                                        ' slots 0 to 4 for the billing address and 5 to 9 for the
                                        ' customer. Slot 10 stays blank.
                                        PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                        PubStrFrmSelectRptHHKBtnText(2) = "請求先:売上日"
                                        PubStrFrmSelectRptHHKBtnText(3) = "請求先:納品日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                        PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                        PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                        PubStrFrmSelectRptHHKBtnText(7) = "顧客宛:売上日"
                                        PubStrFrmSelectRptHHKBtnText(8) = "顧客宛:納品日"
                                        PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                        '売上日付あり納品日なし
                                    ElseIf strCreDate <> "" And strNoki = "" Then
                                        strDelType = "RPTDEL_TYPE_B_2"
                                        strBtn = "RPTEST_BTN_B_2"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Without a delivery date, slots 3 and 8 stay blank, so
                                        ' buttons 4 and 9 carry no label.
                                        PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                        PubStrFrmSelectRptHHKBtnText(2) = "請求先:売上日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                        PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                        PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                        PubStrFrmSelectRptHHKBtnText(7) = "顧客宛:売上日"
                                        PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        '売上日付なし納品日あり
                                    ElseIf strCreDate = "" And strNoki <> "" Then
                                        strDelType = "RPTDEL_TYPE_B_3"
                                        strBtn = "RPTEST_BTN_B_3"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Without a sales date, slots 2 and 7 stay blank, which
                                        ' hides buttons 3 and 8.
                                        PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                        PubStrFrmSelectRptHHKBtnText(3) = "請求先:納品日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                        PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                        PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                        PubStrFrmSelectRptHHKBtnText(8) = "顧客宛:納品日"
                                        PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                        '売上日付なし納品日なし
                                    Else
                                        ' With neither optional date, each addressee is offered
                                        ' only system date, order date and no date.
                                        strDelType = "RPTDEL_TYPE_B_4"
                                        strBtn = "RPTEST_BTN_B_4"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Slots 2, 3, 7 and 8 stay blank here, which leaves
                                        ' buttons 1, 2, 5, 6, 7 and 10.
                                        PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                        PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                        PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                        PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"
                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    End If
                                    ' One dialog call serves all four combinations. The button
                                    ' numbers keep their meaning whichever slots were blanked.
                                    frmSelectRptHHK.ShowDialog()

                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()
                                    ' Buttons 1 to 5 address the billing address and 6 to 10
                                    ' the customer. Within each group the order is system
                                    ' date, order date, sales date, delivery date, no date. In
                                    ' intOutKind, 1 is system, 3 order, 4 sales, 5 delivery
                                    ' and 0 none.
                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            '請求先シス日
                                            intOutKind = 1
                                            intHidZeroKind = 1
                                        Case 2
                                            '請求先受注日
                                            intOutKind = 3
                                            intHidZeroKind = 1
                                        Case 3
                                            '請求先売上日
                                            intOutKind = 4
                                            intHidZeroKind = 1
                                        Case 4
                                            '請求先納品日
                                            intOutKind = 5
                                            intHidZeroKind = 1
                                        Case 5
                                            '請求先非出力
                                            intOutKind = 0
                                            intHidZeroKind = 1
                                        Case 6
                                            '顧客宛シス日
                                            intOutKind = 1
                                            intHidZeroKind = 0
                                        Case 7
                                            '顧客宛受注日
                                            intOutKind = 3
                                            intHidZeroKind = 0
                                        Case 8
                                            '顧客宛売上日
                                            intOutKind = 4
                                            intHidZeroKind = 0
                                        Case 9
                                            '顧客宛納品日
                                            intOutKind = 5
                                            intHidZeroKind = 0
                                        Case 10
                                            '顧客宛非出力
                                            intOutKind = 0
                                            intHidZeroKind = 0
                                        Case Else
                                            ' Cancel (12) and button 11, which is blank in every
                                            ' combination, end here without saving.
                                            Exit Function
                                    End Select
                                Else
                                    '氏名の時は顧客宛てだけを選択する
                                    intHidZeroKind = 0
                                    ' The four customer-only combinations use keys RPTDEL_TYPE_C_1
                                    ' to _4 and RPTEST_BTN_C_1 to _4 under HHK.
                                    PubStrFrmSelectRptHHKTitle = "納品書出力の<出力日付:用紙種類>を選択して下さい。"

                                    '売上日付あり納品日あり
                                    If strCreDate <> "" And strNoki <> "" Then

                                        strDelType = "RPTDEL_TYPE_C_1"
                                        strBtn = "RPTEST_BTN_C_1"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Buttons 1 to 5 here follow the same order as the
                                        ' billing-address half of the two-addressee layout:
                                        ' system, order, sales, delivery, no date.
                                        PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                        PubStrFrmSelectRptHHKBtnText(2) = "売上日"
                                        PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                        '売上日付あり納品日なし
                                    ElseIf strCreDate <> "" And strNoki = "" Then
                                        strDelType = "RPTDEL_TYPE_C_2"
                                        strBtn = "RPTEST_BTN_C_2"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Without a delivery date, slot 3 (button 4) stays blank.
                                        PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                        PubStrFrmSelectRptHHKBtnText(2) = "売上日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        '売上日付なし納品日あり
                                    ElseIf strCreDate = "" And strNoki <> "" Then
                                        strDelType = "RPTDEL_TYPE_C_3"
                                        strBtn = "RPTEST_BTN_C_3"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Without a sales date, slot 2 (button 3) stays blank.
                                        PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                        PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                        '売上日付なし納品日なし
                                    Else
                                        strDelType = "RPTDEL_TYPE_C_4"
                                        strBtn = "RPTEST_BTN_C_4"

                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, "1")
                                        If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                            PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                        Else
                                            PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If

                                        PubIntFrmSelectRptHHKDefButtton = 1
                                        strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                        If IsNumeric(Trim(strType & "")) = True Then
                                            If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                                PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                            End If
                                        End If

                                        ' Only buttons 1, 2 and 5 are labelled when neither
                                        ' optional date exists.
                                        PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                        PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                        PubStrFrmSelectRptHHKBtnText(4) = "非出力"

                                        PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                    End If

                                    frmSelectRptHHK.ShowDialog()

                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()

                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            'シス日
                                            intOutKind = 1
                                        Case 2
                                            '受注日
                                            intOutKind = 3
                                        Case 3
                                            '売上日
                                            intOutKind = 4
                                        Case 4
                                            '納品日
                                            intOutKind = 5
                                        Case 5
                                            '非出力
                                            intOutKind = 0
                                        Case Else
                                            ' Buttons 6 to 11 and cancel leave here, before the
                                            ' HHK writes below.
                                            Exit Function
                                    End Select
                                End If

                                ' Radio 1 or 3 gives report 104, and 2 or 4 gives 124. Radios
                                ' 3 and 4 also suppress tax output.
                                Select Case PubIntFrmSelectRptHHKOutGrpRbtn
                                    ' Once the addressee and date are known, the paper radio picks
                                    ' report 104 or 124. This holds for both addressee layouts.
                                    Case 1
                                        PubIntReportType = 104
                                    Case 2
                                        PubIntReportType = 124
                                    Case 3
                                        PubIntReportType = 104
                                        PubBlnTaxNotOut = True   '消費税非出力
                                    Case Else
                                        PubIntReportType = 124
                                        PubBlnTaxNotOut = True   '消費税非出力
                                End Select

                                ' Sales and delivery dates can only be chosen when their
                                ' buttons were shown, so strCreDate and strNoki are not empty
                                ' here. Both "no date" and any unexpected kind pass today's
                                ' date.
                                Select Case intOutKind
                                    ' For example, button 9 in the two-addressee layout gives
                                    ' intOutKind 5, so strDate becomes strNoki, the formatted
                                    ' delivery date.
                                    Case 1
                                        strDate = strToday
                                    Case 3
                                        strDate = P_DateFormat2(txtDateOrder.Text, 0)
                                    Case 4
                                        strDate = strCreDate
                                    Case 5
                                        strDate = strNoki
                                    Case 0
                                        strDate = strToday
                                    Case Else
                                        strDate = strToday
                                End Select

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strDelType, CStr(PubIntFrmSelectRptHHKOutGrpRbtn))
                                ' The type and button keys depend on the date combination
                                ' chosen above, so each layout's default is restored
                                ' separately next time.
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                                ' The paper and button keys were fixed by the date combination
                                ' before the dialog. The notes and code flags are written as they
                                ' stand after it.
                                If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, strType)
                                If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strCode, strType)

                            ' Delivery notes for product kind 4 use one button key per
                            ' addressee layout and no paper-type key.
                            Case 4
                                ' Kind 4 delivery notes offer the notes option, as estimates do.
                                PubBlnFrmSelectRptHHkChkOutPutNotes = True

                                strNotes = "RPT_DEL_BTN_NOTES"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, "0")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                                End If

                                strCode = "RPT_DEL_BTN_CODE"
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, "1")
                                If strType = "1" Then
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                                Else
                                    PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                                End If
                                If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then
                                    ' Under CP8DB the billing-address delivery layout uses
                                    ' RPTEST_BTN_C_1 and the customer-only layout uses
                                    ' RPTEST_BTN_C_2.
                                    strBtn = "RPTEST_BTN_C_1"

                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    ' If no button is stored, button 7 (customer, system date)
                                    ' is preselected.
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "7")
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    PubStrFrmSelectRptHHKGrpBoxText = ""
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    PubStrFrmSelectRptHHKTitle = "納品書出力の<宛名 : 出力日付>を選択して下さい。"
                                    ' This layout places billing-address buttons in slots 0 to
                                    ' 4 and customer buttons in slots 6 to 10. Slot 5 stays
                                    ' blank, so button 6 never carries a label and ends the
                                    ' print.
                                    PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                    ' When a date is missing, its slot stays blank and a
                                    ' remembered default pointing at it is moved to the
                                    ' order-date button of the same group. Sales and delivery
                                    ' go 3 to 2 and 4 to 2 for the billing address, and 9 to 8
                                    ' and 10 to 8 for the customer. For example, a saved 10
                                    ' with no delivery date preselects 8.
                                    If strCreDate <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(2) = "請求先:売上日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 3 Then
                                            PubIntFrmSelectRptHHKDefButtton = 2
                                        End If
                                    End If

                                    If strNoki <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(3) = "請求先:納品日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 4 Then
                                            PubIntFrmSelectRptHHKDefButtton = 2
                                        End If
                                    End If

                                    ' Button 5 (billing address, no date) is labelled whatever
                                    ' dates exist.
                                    PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                    PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:シス日"
                                    PubStrFrmSelectRptHHKBtnText(7) = "顧客宛:受注日"
                                    If strCreDate <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(8) = "顧客宛:売上日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 9 Then
                                            PubIntFrmSelectRptHHKDefButtton = 8
                                        End If
                                    End If

                                    If strNoki <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:納品日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 10 Then
                                            PubIntFrmSelectRptHHKDefButtton = 8
                                        End If
                                    End If

                                    ' Slot 10 becomes button 11, the customer no-date choice.
                                    PubStrFrmSelectRptHHKBtnText(10) = "顧客宛:非出力"
                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                    frmSelectRptHHK.ShowDialog()
                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()
                                    ' Button numbers here are shifted by the blank slot: 1 to
                                    ' 5 are the billing address and 7 to 11 the customer.
                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            '請求先シス日
                                            intOutKind = 1
                                            intHidZeroKind = 1
                                        Case 2
                                            '請求先受注日
                                            intOutKind = 3
                                            intHidZeroKind = 1
                                        Case 3
                                            '請求先売上日
                                            intOutKind = 4
                                            intHidZeroKind = 1
                                        Case 4
                                            '請求先納品日
                                            intOutKind = 5
                                            intHidZeroKind = 1
                                        Case 5
                                            '請求先非出力
                                            intOutKind = 0
                                            intHidZeroKind = 1
                                        Case 7
                                            '顧客宛シス日
                                            intOutKind = 1
                                            intHidZeroKind = 0
                                        Case 8
                                            '顧客宛受注日
                                            intOutKind = 3
                                            intHidZeroKind = 0
                                        Case 9
                                            '顧客宛売上日
                                            intOutKind = 4
                                            intHidZeroKind = 0
                                        Case 10
                                            '顧客宛納品日
                                            intOutKind = 5
                                            intHidZeroKind = 0
                                        Case 11
                                            '顧客宛非出力
                                            intOutKind = 0
                                            intHidZeroKind = 0
                                        Case 6
                                            Exit Function
                                        Case Else
                                            Exit Function
                                    End Select
                                Else
                                    ' Without a usable billing code only the customer is
                                    ' addressed.
                                    intHidZeroKind = 0
                                    strBtn = "RPTEST_BTN_C_2"

                                    PubIntFrmSelectRptHHKDefButtton = 1
                                    ' A missing key reads as "0", which is outside 1 to 12, so
                                    ' button 1 is preselected.
                                    strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "0")
                                    If IsNumeric(Trim(strType & "")) = True Then
                                        If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                            PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                        End If
                                    End If

                                    PubStrFrmSelectRptHHKGrpBoxText = ""
                                    For i = 0 To UBound(PubStrFrmSelectRptHHKBtnText, 1)
                                        PubStrFrmSelectRptHHKBtnText(i) = ""
                                    Next i

                                    ' This layout has no "no date" button. intOutKind is never
                                    ' 0 here, and button 5 is not offered.
                                    PubStrFrmSelectRptHHKTitle = "納品書出力の<出力日付>を選択して下さい。"

                                    ' The order-date button (2) is where a saved sales-date or
                                    ' delivery-date default moves when that button has no label.
                                    PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                    PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                    If strCreDate <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(2) = "売上日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 3 Then
                                            PubIntFrmSelectRptHHKDefButtton = 2
                                        End If
                                    End If

                                    If strNoki <> "" Then
                                        PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                    Else
                                        If PubIntFrmSelectRptHHKDefButtton = 4 Then
                                            PubIntFrmSelectRptHHKDefButtton = 2
                                        End If
                                    End If

                                    PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                    frmSelectRptHHK.ShowDialog()
                                    ComFrmMsgDummy.ShowDialog()
                                    Call Me.Activate()

                                    Select Case PubIntFrmSelectRptHHKOutBtn
                                        Case 1
                                            'システム日
                                            intOutKind = 1
                                        Case 2
                                            '受注日
                                            intOutKind = 3
                                        Case 3
                                            '売上日
                                            intOutKind = 4
                                        Case 4
                                            '納品日
                                            intOutKind = 5
                                        Case Else
                                            ' Buttons 5 to 11 and cancel leave here without
                                            ' saving.
                                            Exit Function
                                    End Select
                                End If

                                ' Report 31, 32 or 33 follows the menu suffix and covers all
                                ' three delivery menus.
                                Select Case InStrMenu
                                    Case "mPrintNohinsho1"
                                        PubIntReportType = 31
                                    Case "mPrintNohinsho"
                                        PubIntReportType = 32
                                    Case "mPrintNohinsho3"
                                        PubIntReportType = 33
                                End Select

                                ' In the billing-address layout, buttons 5 and 11 give intOutKind
                                ' 0. That falls to Case Else and sends today's date.
                                Select Case intOutKind
                                    Case 1
                                        strDate = strToday
                                    Case 3
                                        strDate = P_DateFormat2(txtDateOrder.Text, 0)
                                    Case 4
                                        strDate = strCreDate
                                    Case 5
                                        strDate = strNoki
                                    Case Else
                                        strDate = strToday
                                End Select

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                                ' Kind 4 delivery notes save only the button key, plus the notes
                                ' and code flags, under CP8DB.
                                If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, strType)
                                If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, strType)

                        End Select

                        '-------------------------------------------------------------------------
                        '
                        '            請求書出力
                        '
                        '-------------------------------------------------------------------------
                    Case "mPrintBill1", "mPrintBill1B", _
                         "mPrintBill2", "mPrintBill2B", _
                         "mPrintBill3", "mPrintBill3B"

                        ' A bill needs a valid sales date; the delivery date is optional and
                        ' only adds delivery-date buttons.
                        If Not P_IsDate(txtDateSaled.Text & "") Then
                            ' A bill checks only the sales date. Unlike the other two documents,
                            ' strDate is not assigned until after the dialog.
                            Call S_MsgBox("売上計上日付未設定のデータは印刷できません。", "S", 1)
                            Call S_SetInfoLabel("売上計上日付未設定のデータは印刷できません", Color.Red, True)
                            Exit Function
                        End If

                        ' strNoki decides whether delivery-date buttons appear in each bill layout
                        ' below.
                        If P_IsDate(txtDateNoki.Text & "") Then
                            strNoki = P_DateFormat2(txtDateNoki.Text, 0)
                        Else
                            strNoki = ""
                        End If

                        ' This flag is set per path below. Reporting receives the final value
                        ' through P_MakeTmpRptHANA4WP.
                        PubBlnFurikomiComent = False '入金方法・入金期日欄印字フラグ

                        ' Only kind 2 uses the HHK section here. Every other kind, not just 4,
                        ' takes the Else branch with its CP8DB keys and the report numbers 21 to
                        ' 23.
                        If PubIntProductOfKind = 2 Then
                            ' The notes option is turned off for bills.
                            PubBlnFrmSelectRptHHkChkOutPutNotes = False

                            ' Bills use their own notes and code keys, RPT_BILL_BTN_NOTES and
                            ' RPT_BILL_BTN_CODE.
                            strNotes = "RPT_BILL_BTN_NOTES"
                            strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, "0")
                            If strType = "1" Then
                                PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                            Else
                                PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                            End If

                            PubBlnFrmSelectRptHHkBtnOutPutNotes = False

                            strCode = "RPT_BILL_BTN_CODE"
                            strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strCode, "1")
                            If strType = "1" Then
                                PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                            Else
                                PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                            End If

                            ' Billing division "2" cannot print this bill. Division "3" passes
                            ' only when the billing party's division (txtBillKubun2YobiNum1)
                            ' is "1" or a value not listed below; "2" to "6" stop with an
                            ' explanation. Division "1" and any other value pass unchecked.
                            strMsho = Trim(txtBillKubun.Text & Space(1))
                            ' Case "1" has no body, so it passes explicitly. Any value not listed,
                            ' such as "" or "4", passes as well.
                            Select Case strMsho
                                Case "1"
                                Case "2"
                                    Call S_MsgBox("随時請求書は請求区分が「発生都度請求」の場合に利用できます。", "S", 1)
                                    Call S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                    Exit Function
                                Case "3"       '随時請求書印刷可能条件
                                    strMsgChgText = ""
                                    ' strMsho2 is declared inside the Case, so it exists only for
                                    ' this check.
                                    Dim strMsho2 As String = Trim(txtBillKubun2YobiNum1.Text & Space(1))
                                    Select Case strMsho2
                                        Case "1"
                                        Case "2"
                                            ' The message is built with vbCrLf so the message box
                                            ' shows the explanation over several lines.
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの"
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求区分が「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & vbCrLf & "請求先に設定された顧客マスタの請求区分は"
                                            strMsgChgText = strMsgChgText & vbCrLf & "「月纏め請求(月次一括請求)」になっています。"
                                        ' Billing-party divisions "3" and "5" get the same
                                        ' explanation.
                                        Case "3", "5"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が"
                                            strMsgChgText = strMsgChgText & vbCrLf & "「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & vbCrLf & "請求先に設定された顧客マスタの請求区分は"
                                            strMsgChgText = strMsgChgText & vbCrLf & "「請求先マスタに従う」になっています。"
                                        Case "4"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が"
                                            strMsgChgText = strMsgChgText & vbCrLf & vbCrLf & "「発生都度請求」の場合に利用できます。"""
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求先に設定された顧客マスタの請求区分が未設定です。"
                                        Case "6"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が"
                                            strMsgChgText = strMsgChgText & vbCrLf & "「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & vbCrLf & "請求先に設定された顧客マスタの請求区分が"
                                            strMsgChgText = strMsgChgText & vbCrLf & "「請求先マスタに従う」で更に「請求先」が未設定です。"
                                    End Select
                                    ' A non-empty message stops the print before the dialog, so no
                                    ' defaults are read or saved.
                                    If strMsgChgText <> "" Then
                                        Call S_MsgBox(strMsgChgText, "S", 1)
                                        Call S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                        Exit Function
                                    End If
                            End Select

                            ' For bills, radios 3 and 4 mean the transfer comment rather than
                            ' tax suppression. PubBlnTaxNotOut stays False on every bill path.
                            PubStrFrmSelectRptHHKGrpBoxText = "用紙種類等"
                            ' For bills the radio labels are fixed, and PubMyPrjIntZeishori does
                            ' not change them.
                            PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                            PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                            PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙(振込コメント有り)"
                            PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01)(振込コメント有り)"

                            If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then

                                ' The billing-address bill layout keeps its paper radio and button
                                ' under RPTBILL_TYPE_B and RPTBILL_BTN_B in HHK.
                                strBillType = "RPTBILL_TYPE_B"
                                strBtn = "RPTBILL_BTN_B"

                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBillType, "1")
                                If strType = "1" Or strType = "2" Or strType = "3" Or strType = "4" Then
                                    PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                Else
                                    PubIntFrmSelectRptHHKDefRadioBtn = 1
                                End If

                                PubIntFrmSelectRptHHKDefButtton = 1
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                If IsNumeric(Trim(strType & "")) = True Then
                                    If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                        PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                    End If
                                End If

                                PubStrFrmSelectRptHHKTitle = "請求書出力の<宛名:出力日付:用紙種類>を選択して下さい。"

                                ' Slots 0 to 5 give buttons 1 to 6. Each addressee gets sales
                                ' date, system date and no date, in that order.
                                PubStrFrmSelectRptHHKBtnText(0) = "請求先:売上日"
                                PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"

                                PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:売上日"
                                PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:非出力"

                                ' Delivery-date buttons sit at slots 6 and 9 (buttons 7 and
                                ' 10) and are blanked when there is no delivery date.
                                If strNoki <> "" Then
                                    PubStrFrmSelectRptHHKBtnText(6) = "請求先:納品日"
                                    PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:納品日"
                                Else
                                    PubStrFrmSelectRptHHKBtnText(6) = ""
                                    PubStrFrmSelectRptHHKBtnText(9) = ""
                                End If

                                PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                frmSelectRptHHK.ShowDialog()

                                ComFrmMsgDummy.ShowDialog()
                                Call Me.Activate()
                                ' Radio 2 gives report 122, and 3 gives 102 with the comment.
                                ' Radio 4 gives 122 with the comment. Radio 1 and any other
                                ' value give 102 without it.
                                Select Case PubIntFrmSelectRptHHKOutGrpRbtn
                                    Case 2
                                        PubIntReportType = 122
                                        PubBlnFurikomiComent = False '入金方法・入金期日欄印字フラグ
                                    Case 3
                                        PubIntReportType = 102
                                        PubBlnFurikomiComent = True '入金方法・入金期日欄印字フラグ
                                    Case 4
                                        PubIntReportType = 122
                                        PubBlnFurikomiComent = True '入金方法・入金期日欄印字フラグ
                                    Case Else
                                        PubIntReportType = 102
                                        PubBlnFurikomiComent = False '入金方法・入金期日欄印字フラグ
                                End Select

                                ' Buttons 1 to 3 address the billing address and 4 to 6 the
                                ' customer. The order is sales date, system date, no date; 7
                                ' and 10 are the delivery date. Buttons 8, 9 and cancel end
                                ' the print.
                                Select Case PubIntFrmSelectRptHHKOutBtn
                                    Case 1
                                        '請求先売上日
                                        intOutKind = 4
                                        intHidZeroKind = 1
                                    Case 2
                                        '請求先システム日
                                        intOutKind = 1
                                        intHidZeroKind = 1
                                    Case 3
                                        '請求先非出力
                                        intOutKind = 0
                                        intHidZeroKind = 1
                                    Case 4
                                        '顧客宛売上日
                                        intOutKind = 4
                                        intHidZeroKind = 0
                                    Case 5
                                        '顧客宛システム日
                                        intOutKind = 1
                                        intHidZeroKind = 0
                                    Case 6
                                        '顧客宛非出力
                                        intOutKind = 0
                                        intHidZeroKind = 0
                                    Case 7
                                        '請求先納品日
                                        intOutKind = 5
                                        intHidZeroKind = 1
                                    Case 10
                                        '顧客宛納品日
                                        intOutKind = 5
                                        intHidZeroKind = 0
                                    Case 8, 9
                                        Exit Function
                                    Case Else
                                        Exit Function
                                End Select

                                ' Only mPrintBill1B on report 102 switches the fifth argument
                                ' to 2; every other HHK bill keeps 1.
                                If PubIntReportType = 102 And InStrMenu = "mPrintBill1B" Then
                                    PubIntReportType = 102
                                    PubIntArg5 = 2
                                End If
                                ' The delivery-date choice is only offered when txtDateNoki
                                ' holds a valid date, so formatting it here has a date to work
                                ' with.
                                If intOutKind = 4 Then    '売上計上日
                                    strDate = P_DateFormat2(txtDateSaled.Text, 0)
                                ElseIf intOutKind = 5 Then
                                    strDate = P_DateFormat2(txtDateNoki.Text, 0)
                                Else
                                    strDate = strToday
                                End If

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBillType, CStr(PubIntFrmSelectRptHHKOutGrpRbtn))
                                ' The paper type and button choices are saved under the _B
                                ' keys, so the billing-address layout keeps its own defaults.
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                            Else
                                ' Without a usable billing code only the customer is
                                ' addressed.
                                intHidZeroKind = 0

                                strBillType = "RPTBILL_TYPE_C"
                                strBtn = "RPTBILL_BTN_C"

                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBillType, "1")
                                ' The customer-only bill layout accepts only "1" or "2" as the
                                ' stored radio; other values preselect 1.
                                If strType = "1" Or strType = "2" Then
                                    PubIntFrmSelectRptHHKDefRadioBtn = Int(strType)
                                Else
                                    PubIntFrmSelectRptHHKDefRadioBtn = 1
                                End If

                                PubIntFrmSelectRptHHKDefButtton = 1
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, "1")
                                If IsNumeric(Trim(strType & "")) = True Then
                                    If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                        PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                    End If
                                End If

                                PubStrFrmSelectRptHHKTitle = "請求書出力の<出力日付:用紙種類>を選択して下さい。"

                                ' Buttons 1 to 3 map to sales date, system date and no date, which
                                ' are intOutKind 4, 1 and 0.
                                PubStrFrmSelectRptHHKBtnText(0) = "売上日"
                                PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                PubStrFrmSelectRptHHKBtnText(2) = "非出力"

                                ' The customer-only layout places the delivery date at slot 3
                                ' (button 4) and blanks it when there is no delivery date.
                                If strNoki <> "" Then
                                    PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                Else
                                    PubStrFrmSelectRptHHKBtnText(3) = ""
                                End If

                                PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                frmSelectRptHHK.ShowDialog()

                                ComFrmMsgDummy.ShowDialog()
                                Call Me.Activate()
                                ' The radio mapping is the same as in the billing-address layout.
                                ' Radio 2 or 4 gives 122, and radio 3 or 4 turns the payment area
                                ' on.
                                Select Case PubIntFrmSelectRptHHKOutGrpRbtn
                                    Case 2
                                        PubIntReportType = 122
                                        PubBlnFurikomiComent = False '入金方法・入金期日欄印字フラグ
                                    Case 3
                                        PubIntReportType = 102
                                        PubBlnFurikomiComent = True '入金方法・入金期日欄印字フラグ
                                    Case 4
                                        PubIntReportType = 122
                                        PubBlnFurikomiComent = True '入金方法・入金期日欄印字フラグ
                                    Case Else
                                        PubIntReportType = 102
                                        PubBlnFurikomiComent = False '入金方法・入金期日欄印字フラグ
                                End Select

                                Select Case PubIntFrmSelectRptHHKOutBtn
                                    Case 1
                                        '売上日
                                        intOutKind = 4
                                    Case 2
                                        'シス日
                                        intOutKind = 1
                                    Case 3
                                        '非出力
                                        intOutKind = 0
                                    Case 4
                                        '納品日
                                        intOutKind = 5
                                    Case Else
                                        ' Buttons 5 to 11 and cancel leave here before anything is
                                        ' saved.
                                        Exit Function
                                End Select

                                ' As in the other layout, only mPrintBill1B on report 102 gets 2
                                ' as the fifth argument.
                                If PubIntReportType = 102 And InStrMenu = "mPrintBill1B" Then
                                    PubIntReportType = 102
                                    PubIntArg5 = 2
                                End If
                                If intOutKind = 4 Then    '売上計上日
                                    strDate = P_DateFormat2(txtDateSaled.Text, 0)
                                ElseIf intOutKind = 5 Then
                                    strDate = P_DateFormat2(txtDateNoki.Text, 0)
                                Else
                                    strDate = strToday
                                End If

                                '選択内容を保存
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBillType, CStr(PubIntFrmSelectRptHHKOutGrpRbtn))
                                ' The customer-only layout saves its type and button under the
                                ' _C keys, along with the notes and code flags.
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                                If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strNotes, strType)
                                If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                    strType = "1"
                                Else
                                    strType = "0"
                                End If
                                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "HHK", strCode, strType)
                            End If
                        Else
                            ' Bills on this branch offer no notes option either.
                            PubBlnFrmSelectRptHHkChkOutPutNotes = False

                            strNotes = "RPT_BILL_BTN_NOTES"
                            strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, "0")
                            If strType = "1" Then
                                PubBlnFrmSelectRptHHkBtnOutPutNotes = True   '摘要出力
                            Else
                                PubBlnFrmSelectRptHHkBtnOutPutNotes = False  '摘要非出力
                            End If

                            PubBlnFrmSelectRptHHkBtnOutPutNotes = False

                            strCode = "RPT_BILL_BTN_CODE"
                            strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, "1")
                            If strType = "1" Then
                                PubBlnFrmSelectRptHHkBtnOutPutCode = True   'コード印字出力
                            Else
                                PubBlnFrmSelectRptHHkBtnOutPutCode = False  'コード印字非出力
                            End If

                            ' Product kind 4 repeats the billing-division check with one-line
                            ' messages. Here division "1" is not listed but passes the same
                            ' way.
                            strMsho = Trim(txtBillKubun.Text & Space(1))
                            Select Case strMsho
                                Case "2"
                                    Call S_MsgBox("随時請求書は請求区分が「発生都度請求」の場合に利用できます。", "S", 1)
                                    Call S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                    Exit Function
                                Case "3"       '随時請求書印刷可能条件
                                    strMsgChgText = ""
                                    Dim strMsho2 As String = Trim(txtBillKubun2YobiNum1.Text & Space(1))
                                    Select Case strMsho2
                                        Case "1"
                                        Case "2"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求先に設定された顧客マスタの請求区分は「月纏め請求(月次一括請求)」になっています。"
                                        Case "3", "5"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求先に設定された顧客マスタの請求区分は「請求先マスタに従う」になっています。"
                                        Case "4"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求先に設定された顧客マスタの請求区分が未設定です。"
                                        Case "6"
                                            strMsgChgText = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                            strMsgChgText = strMsgChgText & vbCrLf & "請求先に設定された顧客マスタの請求区分が「請求先マスタに従う」で更に「請求先」が未設定です。"
                                    End Select

                                    If strMsgChgText <> "" Then
                                        Call S_MsgBox(strMsgChgText, "S", 1)
                                        Call S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                        Exit Function
                                    End If
                            End Select

                            If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) = True Then

                                PubStrFrmSelectRptHHKGrpBoxText = ""
                                ' Product kind 4 bills use keys RPTBILL_BTN_B1 and B2 in the
                                ' CP8DB section, and no paper-type key.
                                strBtn = "RPTBILL_BTN_B1"
                                PubIntFrmSelectRptHHKDefButtton = 1
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "1")
                                If IsNumeric(Trim(strType & "")) = True Then
                                    If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                        PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                    End If
                                End If
                                PubStrFrmSelectRptHHKTitle = "請求書出力の< 宛名 : 出力日付 >を選択して下さい。"

                                ' The slots and buttons match the kind 2 billing-address bill, so
                                ' the Select below has the same cases.
                                PubStrFrmSelectRptHHKBtnText(0) = "請求先:売上日"
                                PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"

                                PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:売上日"
                                PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:非出力"

                                If strNoki <> "" Then
                                    PubStrFrmSelectRptHHKBtnText(6) = "請求先:納品日"
                                    PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:納品日"
                                Else
                                    PubStrFrmSelectRptHHKBtnText(6) = ""
                                    PubStrFrmSelectRptHHKBtnText(9) = ""
                                End If

                                PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                frmSelectRptHHK.ShowDialog()

                                ComFrmMsgDummy.ShowDialog()
                                Call Me.Activate()

                                Select Case PubIntFrmSelectRptHHKOutBtn
                                    Case 1
                                        '請求先売上日
                                        intOutKind = 4
                                        intHidZeroKind = 1
                                    Case 2
                                        '請求先システム日
                                        intOutKind = 1
                                        intHidZeroKind = 1
                                    Case 3
                                        '請求先非出力
                                        intOutKind = 0
                                        intHidZeroKind = 1
                                    Case 4
                                        '顧客宛売上日
                                        intOutKind = 4
                                        intHidZeroKind = 0
                                    Case 5
                                        '顧客宛システム日
                                        intOutKind = 1
                                        intHidZeroKind = 0
                                    Case 6
                                        '顧客宛非出力
                                        intOutKind = 0
                                        intHidZeroKind = 0
                                    Case 7
                                        '請求先納品日
                                        intOutKind = 5
                                        intHidZeroKind = 1
                                    Case 10
                                        '顧客宛納品日
                                        intOutKind = 5
                                        intHidZeroKind = 0
                                    Case 8, 9
                                        Exit Function
                                    Case Else
                                        Exit Function
                                End Select
                            Else
                                ' Without a usable billing code only the customer is
                                ' addressed.
                                intHidZeroKind = 0

                                PubStrFrmSelectRptHHKGrpBoxText = ""
                                strBtn = "RPTBILL_BTN_B2"
                                PubIntFrmSelectRptHHKDefButtton = 1
                                strType = P_IniRead(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, "1")
                                If IsNumeric(Trim(strType & "")) = True Then
                                    If Int(Trim(strType & "")) >= 1 And Int(Trim(strType & "")) <= 12 Then
                                        PubIntFrmSelectRptHHKDefButtton = Int(Trim(strType & ""))
                                    End If
                                End If

                                PubStrFrmSelectRptHHKTitle = "請求書出力の< 出力日付 >を選択して下さい。"

                                ' Button 4 (delivery date) is the only optional button in this
                                ' layout.
                                PubStrFrmSelectRptHHKBtnText(0) = "売上日"
                                PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                PubStrFrmSelectRptHHKBtnText(2) = "非出力"
                                If strNoki <> "" Then
                                    PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                Else
                                    PubStrFrmSelectRptHHKBtnText(3) = ""
                                End If

                                PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"

                                frmSelectRptHHK.ShowDialog()

                                ComFrmMsgDummy.ShowDialog()
                                Call Me.Activate()

                                Select Case PubIntFrmSelectRptHHKOutBtn
                                    Case 1
                                        '売上日
                                        intOutKind = 4
                                    Case 2
                                        'シス日
                                        intOutKind = 1
                                    Case 3
                                        '非出力
                                        intOutKind = 0
                                    Case 4
                                        '納品日
                                        intOutKind = 5
                                    Case Else
                                        ' Buttons 5 to 11 and cancel leave here, before the CP8DB
                                        ' writes.
                                        Exit Function
                                End Select
                            End If

                            ' Sales date for kind 4, delivery date for kind 5, and today's
                            ' date otherwise, including "no date" (0).
                            If intOutKind = 4 Then    '売上計上日
                                strDate = P_DateFormat2(txtDateSaled.Text, 0)
                            ElseIf intOutKind = 5 Then
                                strDate = P_DateFormat2(txtDateNoki.Text, 0)
                            Else
                                strDate = strToday
                            End If

                            '選択内容を保存
                            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strBtn, CStr(PubIntFrmSelectRptHHKOutBtn))
                            ' The notes and code flags are written back as they stand after the
                            ' dialog.
                            If PubBlnFrmSelectRptHHkBtnOutPutNotes Then
                                strType = "1"
                            Else
                                strType = "0"
                            End If
                            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strNotes, strType)
                            If PubBlnFrmSelectRptHHkBtnOutPutCode Then
                                strType = "1"
                            Else
                                strType = "0"
                            End If
                            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "CP8DB", strCode, strType)

                            ' Report 21, 22 or 23 follows the menu number; the B menus send 2
                            ' as the fifth argument and the others send 1. All six bill menus
                            ' are covered.
                            Select Case InStrMenu
                                ' No radio result is read on this branch. The report number and
                                ' fifth argument come only from the menu name.
                                Case "mPrintBill1B"
                                    PubIntReportType = 21
                                    PubIntArg5 = 2
                                Case "mPrintBill2B"
                                    PubIntReportType = 22
                                    PubIntArg5 = 2
                                Case "mPrintBill1"
                                    PubIntReportType = 21
                                    PubIntArg5 = 1
                                Case "mPrintBill2"
                                    PubIntReportType = 22
                                    PubIntArg5 = 1
                                Case "mPrintBill3"
                                    PubIntReportType = 23
                                    PubIntArg5 = 1
                                Case "mPrintBill3B"
                                    PubIntReportType = 23
                                    PubIntArg5 = 2
                            End Select
                            ' Product kind 4 bills always print the payment method and
                            ' due-date area.
                            PubBlnFurikomiComent = True
                        End If

                    Case Else
                        strDate = strToday
                End Select

                '-------------------------------------------------------------------------
                'Reporterの起動
                '-------------------------------------------------------------------------
                If Not P_MakeTmpRptHANA4WP(CInt(Int(Trim(txtOrderNo.Text & Space(1)))), intOutKind, PubIntReportType, intHidZeroKind, True, PubBlnFurikomiComent) Then

                    ' If the temporary report data cannot be built, no report program starts,
                    ' no AfterPrint flag is written and the order is not reloaded. The dialog
                    ' choices saved to Environ.ini above stay saved.
                    Call S_MsgBox("印刷処理に失敗しました。", "S", 1)
                    ' Reached when P_MakeTmpRptHANA4WP returns False. Its first argument is the
                    ' order number from txtOrderNo, converted with Int and then CInt, so " 125 "
                    ' gives 125 and "12.9" gives 12.
                    Call S_SetInfoLabel("印刷処理に失敗しました", Color.Red, True)
                Else
                    ' Seven fields are added after the nine fixed ones. Each starts with its
                    ' own Chr(9) because the fixed part ends without one, so fields stay
                    ' single-separated. Booleans join as "True" or "False". For example, a
                    ' bill on white paper with codes printed gives "...<data path>" & Tab &
                    ' "102" & Tab & "<date>" & Tab & "10" & Tab & "1" & Tab & "2" & Tab &
                    ' "False" & Tab & "True".
                    strArg = strArg & Chr(9) & PubIntReportType & ""
                    ' Joining with "" turns the report number into text, so 104 becomes "104".
                    strArg = strArg & Chr(9) & strDate
                    strArg = strArg & Chr(9) & "10"
                    ' PubIntArg5 is 1 unless a bill path set it to 2.
                    strArg = strArg & Chr(9) & PubIntArg5
                    ' The product kind goes out as its number, whichever program below receives
                    ' it.
                    strArg = strArg & Chr(9) & PubIntProductOfKind
                    ' On the paths shown, PubBlnTaxNotOut can be True only for estimates and
                    ' delivery notes under kind 2.
                    strArg = strArg & Chr(9) & PubBlnTaxNotOut
                    ' The code-printing flag is the last field, sent as "True" or "False".
                    strArg = strArg & Chr(9) & PubBlnFrmSelectRptHHkBtnOutPutCode

                    ' Product kinds other than 2 and 4 start no report program, but the
                    ' AfterPrint flags and the reload below still run.
                    Select Case PubIntProductOfKind
                        ' Both report programs are started from PubStrCurrentPath with the same
                        ' argument string. The form itself is passed as the third argument of
                        ' S_OtherExeStartWait.
                        Case 2
                            Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00040.exe", strArg, Me)
                        Case 4
                            Call S_OtherExeStartWait(PubStrCurrentPath & "HAN00030.exe", strArg, Me)
                    End Select

                    ' After printing, the current job mode decides whether an AfterPrint flag
                    ' is written to this form's own settings file. Only the menus for the
                    ' first two layouts set it (Estimate for mode 0 or 1, Delivery for mode 3,
                    ' Bill for mode 5); the third-layout menus never do.
                    Select Case ObjIntJobModeOriginal
                        ' ObjIntJobModeOriginal is checked for 0, 1, 3 and 5 only; any other mode
                        ' writes no flag.
                        Case 0, 1  '見積印刷後の画面遷移及び処理
                            Select Case InStrMenu
                                Case "mPrintEstimate1", "mPrintEstimate2"
                                    ' The flag goes into the file named by ObjIntMyIniFile, in a
                                    ' section made of the form's Name plus "AfterPrint", with key
                                    ' Estimate set to "1".
                                    Call P_IniWrite(PubStrCurrentPath & ObjIntMyIniFile, Me.Name & "AfterPrint", "Estimate", "1")
                            End Select
                        Case 3  '納品書印刷後の画面遷移及び処理
                            Select Case InStrMenu
                                Case "mPrintNohinsho1", "mPrintNohinsho"
                                    Call P_IniWrite(PubStrCurrentPath & ObjIntMyIniFile, Me.Name & "AfterPrint", "Delivery", "1")
                            End Select
                        Case 5  '請求書印刷後の画面遷移及び処理
                            Select Case InStrMenu
                                ' Only mPrintBill1 and mPrintBill2 set the Bill flag; the B
                                ' variants and mPrintBill3 leave it unset.
                                Case "mPrintBill1", "mPrintBill1", "mPrintBill2"
                                    Call P_IniWrite(PubStrCurrentPath & ObjIntMyIniFile, Me.Name & "AfterPrint", "Bill", "1")
                            End Select
                    End Select

                    ' The data file is closed and reopened before the order is shown again. If
                    ' reopening fails, the form keeps the values it showed before printing and
                    ' no reload is tried. If the reload itself fails, the form closes.
                    Call S_JetMdbCloseDataMdb()
                    ' A False result from P_JetMdbOpenDataMDB shows the error pair and skips
                    ' P_FormSet.
                    If P_JetMdbOpenDataMDB() = False Then
                        Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                        Call S_SetInfoLabel("データベースOPENエラー 処理を中止します", Color.Red, True)
                    Else
                        'データの再表示
                        If Not P_FormSet(Trim(txtOrderNo.Text & Space(1))) Then
                            Call S_MsgBox("データ表示失敗", "S", 1)
                            Call S_SetInfoLabel("データ表示失敗", Color.Red, True)
                            ' Me.Close runs only after both failure messages have been issued.
                            Me.Close()
                        End If
                    End If
                End If
        End Select

    End Function
#End Region

End Class
