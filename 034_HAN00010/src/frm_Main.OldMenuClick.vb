#Region "Option , Import"
Option Strict Off
Option Explicit On
#End Region

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "メニューをクリックしたとき"
    '        '引き数     :sender As Object,e As System.EventArgs)
    '        '戻り値     :なし
    Private Sub Xmenu_ClickOLD(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Handles every item of the slip menu by its Name. Master, recovery, help and link items
        ' are passed on to ComMjMenuCtrl, and print-setting items open their dialog. The eight
        ' print items check the selected slip, then ask for addressee, date and paper. They then
        ' build temp data, start the report program and reload the slip. IntRpRadio and IntRpType
        ' start at 0, and a path that sets neither passes 0 on.
        Dim IntRpType As Integer
        ' Date code passed to P_MakeTmpRptHANA4WP. Its meaning depends on the document: on a
        ' delivery note 4 selects the delivery date, but on an invoice 4 keeps the sales date.
        ' Choices such as the no-output caption set it to 0. Because it starts at 0, a path that
        ' never assigns it, such as kind 3, passes 0.
        Dim IntRpRadio As Integer
        ' Loop index for clearing the shared caption array. The bound comes from UBound of the
        ' array itself, so the loop follows whatever size MjMyPrj gives it.
        Dim ii As Integer

        ' Each path puts its INI key names here, and the same two variables are used for both the
        ' read before the dialog and the write after it. A path therefore always writes back to
        ' the keys it read.
        Dim StrRpRadioKey As String
        Dim StrRpRadioBtn As String
        ' Holds the raw INI text for one key at a time. The paper value is parsed before the
        ' button key is read into the same variable, so the second read cannot disturb the first
        ' result.
        Dim StrRadio As String
        ' Output date sent to the report program as the second field after the data path.
        ' Depending on the document and the choice, it ends up holding the estimate, order, sales,
        ' delivery or system date string.
        Dim StrDateEst As String
        ' Formatted sales date for the delivery path, or "" when txtDateSaled does not hold a
        ' valid date. The empty value decides which caption set and which INI key pair the
        ' delivery dialog uses.
        Dim StrDateSale As String
        ' System date string from P_GetDayOfNow(0). It is read once per print and then copied into
        ' StrDateEst wherever a "system date" choice is made.
        Dim StrDateSys As String
        ' Formatted delivery date for the delivery path, or "" when txtDateNoki is not a valid
        ' date. Like StrDateSale, its emptiness picks one of four caption and key variants.
        Dim StrDateNoki As String

        ' Caption list for P_MsgYorN_ARG12. It is ReDim'd in each kind 4 path before use, and
        ' index 0 is never filled.
        Dim ary() As String
        ' Scratch text, used both for kind 4 prompt bodies and for the invoice block message. For
        ' the invoice block, an empty value means the slip may print.
        Dim StrLine As String
        ' Tab-separated argument line for the report program. The first nine fields are built
        ' before any checks, and six more are added only after the temp data succeeds.
        Dim StrExeArg As String

        ' The code reads the result as a 1-based button position: 1 is the first caption passed, 2
        ' the second, and so on. Values outside the handled cases fall to each Case Else.
        Dim WkBtn As Integer      'Msgボタン判別用

        ' The cast throws InvalidCastException when sender is not a ToolStripMenuItem, so only
        ' menu items may be wired to this handler.
        Select Case CType(sender, ToolStripMenuItem).Name
            ' Master items pass a fixed key, not sender.Name, and the key can differ from the item
            ' name. For example, mSetCustomerCar sends "mSetEtcCustomerCarMente". The empty If
            ' discards the Boolean result.
            Case mSetEtcCustomerMente.Name
                '<MENU>"基本設定"
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcCustomerMente", Me) = True Then
                End If

            Case mSetCustomerCar.Name
                '<MENU>"基本設定"
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcCustomerCarMente", Me) = True Then
                End If

            Case mSetItem.Name
                '<MENU>"基本設定"
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetItem", Me) = True Then
                End If
            ' sender is Object, so sender.Name is resolved late-bound, which Option Strict Off
            ' allows. The key sent is therefore the clicked item's own Name, and renaming the item
            ' changes the key.
            Case mSetUnit.Name
                '<MENU>"基本設定"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            ' The two group items open the same kind of dialog with different keys. Group1 sends
            ' "mSetEtcSetHanKanGroup1" and Group2 sends "mSetEtcSetHanKanGroup2".
            Case mSetHanKanGrp1.Name
                '<MENU>"基本設定"
                '半間隔DBダイアログモード呼出1"区分付加(サイズ付加)"
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup1", Me) = True Then
                End If

            Case mSetHanKanGrp2.Name
                '<MENU>"基本設定"
                '半間隔DBダイアログモード呼出2"色付加"
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup2", Me) = True Then
                End If

            ' Recovery, help and link items all forward their own Name. P_GlobalMenuControlStart
            ' therefore dispatches on the menu item name, and a new item of this sort needs only a
            ' new Case here.
            Case hRecycle.Name
                '<MENU>"復旧作業"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If

            Case hVersion.Name
                '<MENU>"ヘルプ"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If

            ' Web link item. As with the other link and help items, the result of
            ' P_GlobalMenuControlStart is ignored, so a failed start shows nothing from this
            ' handler.
            Case mLinkWS_SyriVanTop.Name
                '<MENU>[ホームページ]
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case mLinkWS_Supply.Name
                '<MENU>[ホームページ] "化粧品販売継続"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case mLinkWS_CaPrint.Name
                '<MENU>[ホームページ] "サービスサポートシステムCaPrint"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case mLinkWS_Question.Name
                '<MENU>[ホームページ]
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case hHelpOffLineHAN.Name
                '<MENU>[ヘルプ] "操作説明書(CP8Web上でHTML表示)"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case mLinkWS_OnlineHelpCP8DBHAN.Name
                '<MENU>[ヘルプ] "オンラインヘルプCP8-DB"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If
            Case mLinkWS_HanKan.Name
                '<MENU>[半間隔データベース] "半間隔データベースダウロード"
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) = True Then
                End If

            ' Margin settings. PubIntArg0 takes the current product kind before the dialog opens,
            ' so the kind is in place when the dialog loads.
            Case mSetPrintYohaku.Name
                ComMjVariable.PubIntArg0 = ComMjVariable.PubIntProductOfKind
                Call ComFrmSetMargine.ShowDialog()
                ' Each modal dialog in this handler is followed by ComFrmMsgDummy.ShowDialog and
                ' Me.Activate, in that order. A new dialog here should keep the same three steps.
                Call ComFrmMsgDummy.ShowDialog()
                ' Returns focus to the main form after the modal dialogs close.
                Me.Activate()
            Case mSetPrintShameiTeisaiEstimateHakushi.Name
                ' The tens digit follows the document: 1 for estimate, 2 for invoice, 3 for
                ' delivery note. The units digit follows the menu's paper: 2 for the Hakushi
                ' items, 1 for the Senyo items. The value is set before ShowDialog so it is in
                ' place when the dialog opens.
                ComMjVariable.PubIntControl1 = 12
                Call ComFrmSetPrintImg2.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Me.Activate()
            Case mSetPrintShameiTeisaiEstimateSenyoyoushi.Name
                ' Product kind 2 opens a different dialog for estimates on special paper. For
                ' invoices and delivery notes on special paper, kind 2 does nothing at all.
                If ComMjVariable.PubIntProductOfKind = 2 Then
                    Call Comfrm_SetPrintImgPre.ShowDialog()
                    Call ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                Else
                    ComMjVariable.PubIntControl1 = 11
                    Call ComFrmSetPrintImg2.ShowDialog()
                    Call ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                End If
            ' Invoice on blank paper. Code 22 is set for every product kind, unlike the
            ' special-paper invoice item, which skips kind 2.
            Case mSetPrintShameiTeisaiBillHakushi.Name
                ComMjVariable.PubIntControl1 = 22
                Call ComFrmSetPrintImg2.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Me.Activate()
            ' Invoice on special paper, code 21. When the product kind is 2 the whole Case does
            ' nothing, so no dialog appears.
            Case mSetPrintShameiTeisaiBillSenyoyoushi.Name
                If ComMjVariable.PubIntProductOfKind <> 2 Then
                    ComMjVariable.PubIntControl1 = 21
                    Call ComFrmSetPrintImg2.ShowDialog()
                    Call ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                End If
            ' Delivery note on blank paper, code 32. The special-paper item that follows uses 31
            ' and, like the invoice one, is skipped for kind 2.
            Case mSetPrintShameiTeisaiNohinHakushi.Name
                ComMjVariable.PubIntControl1 = 32
                Call ComFrmSetPrintImg2.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Me.Activate()
            Case mSetPrintShameiTeisaiNohinSenyou.Name
                If ComMjVariable.PubIntProductOfKind <> 2 Then
                    ComMjVariable.PubIntControl1 = 31
                    Call ComFrmSetPrintImg2.ShowDialog()
                    Call ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                End If

            ' The eight print items share one path. Set 1 and set 2 items differ only in the kind
            ' 4 form-type check and kind 4 report numbers. Kind 2 treats both sets alike, except
            ' that mPrintBill1B on report 102 passes PubIntArg5 2.
            Case mPrintEstimate1.Name,
            mPrintBill1.Name,
            mPrintBill1B.Name,
            mPrintNohinsho1.Name,
            mPrintEstimate2.Name,
            mPrintBill2.Name,
            mPrintBill2B.Name,
            mPrintNohinsho.Name

                ' Read once, before any check, so every date choice in this print uses the same
                ' system date.
                StrDateSys = MjComStringProc.P_GetDayOfNow(0)
                ' Appending a space before Trim yields an empty string instead of Nothing when
                ' Text is Nothing. An empty value or "0" both mean no slip is loaded, and nothing
                ' is printed.
                If Trim(txtOrderNo.Text & Space(1)) = "" Or Trim(txtOrderNo.Text & Space(1)) = "0" Then
                    ' The same text appears twice, once in a modal box and once in red on the
                    ' form's info label. The handler then ends, because the rest of the print sits
                    ' in the Else.
                    ComMjMsgBox.S_MsgBox("出力するデータが選択されていません。", "S", 1)
                    S_SetInfoLabel("出力するデータが選択されていません", Color.Red, True)
                Else
                    ' The report program receives its arguments as one tab-separated string in
                    ' fixed positions. The first nine are product ID, user name 1, user name 2,
                    ' postal code, prefecture, city, demo flag, user ID and data path. Six more
                    ' are appended after the temp data is built. Inserting or reordering a field
                    ' shifts every later position.
                    StrExeArg = ComMjVariable.PubStr_ProductID & vbTab
                    ' User names, postal code, prefecture and city come from shared ComMjVariable
                    ' fields. They are copied at the moment of the click, not re-read later.
                    StrExeArg = StrExeArg & ComMjVariable.PubStr_UserName1 & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStr_UserName2 & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStr_PostNo & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStr_Pref & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStr_City & vbTab
                    ' CStr of a Boolean gives "True" or "False", so the flag travels as text.
                    StrExeArg = StrExeArg & CStr(ComMjVariable.PubBlnDemo) & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStrUserId & vbTab
                    StrExeArg = StrExeArg & ComMjVariable.PubStrDataPath & ""

                    ' Only kind 4 compares the menu item with CmbReportType. A set-1 item with
                    ' index 0, or a set-2 item with index 1, asks first. Answering No leaves
                    ' before anything is built or saved.
                    Select Case ComMjVariable.PubIntProductOfKind
                        ' Kind 2 has no form-type check, so it goes straight on to document
                        ' handling.
                        Case 2
                        Case 4
                            Select Case CType(sender, ToolStripMenuItem).Name
                                Case mPrintEstimate1.Name, mPrintBill1.Name, mPrintBill1B.Name, mPrintNohinsho1.Name,
                                     mPrintEstimate3.Name, mPrintBill3.Name, mPrintBill3B.Name, mPrintNohinsho3.Name
                                    ' Index 0 is the form type the prompt calls vehicle
                                    ' maintenance. A set 1 item asks before printing on general
                                    ' paper while that type is selected.
                                    If CmbReportType.SelectedIndex = 0 Then
                                        If ComMjMsgBox.P_MsgYorN("様式種類が 車両整備 になていますが、一般用紙で印刷しますか？", 1, 1) = False Then
                                            Exit Sub
                                        End If
                                    End If
                                Case mPrintEstimate2.Name, mPrintBill2.Name, mPrintBill2B.Name, mPrintNohinsho.Name
                                    ' Index 1 is the form type the prompt calls general sales. A
                                    ' set 2 item asks before printing on maintenance paper while
                                    ' that type is selected.
                                    If CmbReportType.SelectedIndex = 1 Then
                                        If ComMjMsgBox.P_MsgYorN("様式種類が 販売一般 になていますが、整備用紙で印刷しますか？", 1, 1) = False Then
                                            Exit Sub
                                        End If
                                    End If
                            End Select
                    End Select

                    ' These shared values outlive earlier prints, so each print resets them first.
                    ' PubIntArg5 goes back to 1, the output date is cleared and the tax-omit flag
                    ' is turned off. Only the invoice paths change PubIntArg5 afterwards.
                    ComMjVariable.PubIntArg5 = 1
                    StrDateEst = ""
                    ComMjVariable.PubBlnTaxNotOut = False

                    ' Chooses the document by menu item: estimate, delivery note or invoice. Each
                    ' branch rejects a slip whose key date is not a valid date before any dialog
                    ' or INI access.
                    Select Case CType(sender, ToolStripMenuItem).Name
                        Case mPrintEstimate1.Name, mPrintEstimate2.Name
                            '見積書
                            If MjComStringProc.P_IsDate(txtDateEstimate.Text & "") = False Then
                                ComMjMsgBox.S_MsgBox("見積日付未設定のデータは印刷できません。", "S", 1)
                                S_SetInfoLabel("見積日付未設定のデータは印刷できません", Color.Red, True)
                                Exit Sub
                            End If
                            ' Formatted estimate date. The kind 4 prompt shows it, and the dialog
                            ' paths keep it when IntRpRadio is 2.
                            StrDateEst = MjComStringProc.P_DateFormat2(txtDateEstimate.Text, 0)
                            ' The transfer comment flag is cleared for each document; only the
                            ' invoice paths turn it on.
                            ComMjVariable.PubBlnFurikomiComent = False

                            ' Kind 2 asks through frmSelectRptHHK. The dialog is filled through
                            ' MjMyPrj fields before it opens and read back through
                            ' PubIntFrmSelectRptHHKOutGrpRbtn (paper) and
                            ' PubIntFrmSelectRptHHKOutBtn (button). Kind 4 asks through a message
                            ' box instead.
                            Select Case ComMjVariable.PubIntProductOfKind
                                Case 2
                                    ' Labels for the paper group in frmSelectRptHHK. They are
                                    ' shared fields, so every print path that opens the dialog
                                    ' sets them again, even when unchanged.
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpBoxText = "用紙種類"
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                                    ' With PubMyPrjIntZeishori 0, paper choices 3 and 4 carry the
                                    ' tax-omit label; otherwise their labels are empty.
                                    If MjMyPrj.PubMyPrjIntZeishori = 0 Then
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙 ※消費税非出力"
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01) ※消費税非出力"
                                    Else
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3 = ""
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4 = ""
                                    End If

                                    ' Billing type "3" with a numeric billing code adds the
                                    ' addressee choice and uses the _B keys. Any other slip uses
                                    ' the _C keys and offers dates only. The compare on
                                    ' txtBillKubun is exact, without Trim.
                                    If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) Then
                                        ' INI key pair used for the billing-party variant of the
                                        ' estimate. The same pair is written back after the
                                        ' dialog, so the next estimate of this kind opens with
                                        ' this choice preselected.
                                        StrRpRadioKey = "RPTEST_TYPE_B"
                                        StrRpRadioBtn = "RPTEST_BTN_B"
                                        ' The remembered paper choice comes from section HHK of
                                        ' Environ.ini under the current path. Only "1" to "4" is
                                        ' taken; anything else, a missing key included, gives 1.
                                        StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                        If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                            ' Int on the string works under Option Strict Off. It
                                            ' runs only after the equality test, so StrRadio here
                                            ' is always one of "1" to "4".
                                            MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                        Else
                                            MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If
                                        ' The default button is reset to 1 before the read, so any
                                        ' rejected INI value leaves 1 and not a value from an
                                        ' earlier print.
                                        MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                        StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                        ' IsNumeric runs first and AndAlso stops there, so Int
                                        ' never sees non-numeric text. Examples: "7" gives button
                                        ' 7, "13" or "abc" leave 1, and "3.9" gives 3.
                                        If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                        End If

                                        ' The button texts are shared with every other print path,
                                        ' so all slots are cleared before this dialog's labels are
                                        ' set. Slots not set afterwards stay empty.
                                        For ii = 0 To UBound(MjMyPrj.PubStrFrmSelectRptHHKBtnText)
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(ii) = ""
                                        Next
                                        MjMyPrj.PubStrFrmSelectRptHHKTitle = "見積書出力の<宛名:出力日付:用紙種類>を選択して下さい。"
                                        ' Slots 0 to 2 hold the billing-party captions and pair
                                        ' with OutBtn 1 to 3 below. The customer captions start at
                                        ' slot 3.
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:見積日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:見積日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:見積日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:非出力"
                                        ' OutBtn is the slot index plus one. Slot 11 therefore
                                        ' returns 12, which falls to Case Else below and leaves
                                        ' without printing or saving.
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        ' The dialog takes its labels and defaults from the
                                        ' MjMyPrj fields set above. It reports back through
                                        ' PubIntFrmSelectRptHHKOutGrpRbtn and
                                        ' PubIntFrmSelectRptHHKOutBtn.
                                        Call frmSelectRptHHK.ShowDialog()
                                        Call ComFrmMsgDummy.ShowDialog()
                                        Me.Activate()

                                        ' Paper choices 1 and 3 give 101, and 2 and above give
                                        ' 121. Choices 3 and above also omit tax.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn
                                            Case 1
                                                ComMjVariable.PubIntReportType = 101
                                            Case 2
                                                ComMjVariable.PubIntReportType = 121
                                            Case 3
                                                ComMjVariable.PubIntReportType = 101
                                                ComMjVariable.PubBlnTaxNotOut = True
                                            Case Else
                                                ComMjVariable.PubIntReportType = 121
                                                ComMjVariable.PubBlnTaxNotOut = True
                                        End Select
                                        ' Net result in this branch: report type 101 only when the
                                        ' paper choice is 1 or the button is 4, and 121 otherwise.
                                        ' For example, paper 3 with button 1 gives 121 with tax
                                        ' omitted.
                                        If MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn <> 1 Then
                                            ComMjVariable.PubIntReportType = 121
                                        End If

                                        ' Buttons 1 to 3 give IntRpType 1 and buttons 4 to 6 give
                                        ' 0. Within each trio IntRpRadio runs 2, 1, 0: 2 keeps the
                                        ' estimate date, and 1 and 0 take the system date string
                                        ' below.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutBtn
                                            Case 1
                                                IntRpRadio = 2
                                                IntRpType = 1
                                            Case 2
                                                IntRpRadio = 1
                                                IntRpType = 1
                                            Case 3
                                                IntRpRadio = 0
                                                IntRpType = 1
                                            Case 4
                                                IntRpRadio = 2
                                                IntRpType = 0
                                                ' Button 4 resets the report type to 101 but leaves
                                                ' PubBlnTaxNotOut as the paper choice set it. For
                                                ' example, paper 4 with button 4 gives 101 with tax
                                                ' omitted.
                                                ComMjVariable.PubIntReportType = 101
                                            Case 5
                                                IntRpRadio = 1
                                                IntRpType = 0
                                            Case 6
                                                IntRpRadio = 0
                                                IntRpType = 0
                                            ' Any button outside 1 to 6, including 0 and the
                                            ' cancel slot's 12, leaves before the INI write.
                                            ' Nothing is built, and the remembered choices stay as
                                            ' they were.
                                            Case Else
                                                Exit Sub
                                        End Select
                                    Else
                                        ' Key pair for the estimate without a billing party. It is
                                        ' kept apart from the _B pair, so each variant remembers
                                        ' its own last choice.
                                        StrRpRadioKey = "RPTEST_TYPE_C"
                                        StrRpRadioBtn = "RPTEST_BTN_C"
                                        StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                        If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                            MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                        Else
                                            MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                        End If
                                        MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                        StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                        If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                        End If

                                        For ii = 0 To UBound(MjMyPrj.PubStrFrmSelectRptHHKBtnText)
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(ii) = ""
                                        Next
                                        MjMyPrj.PubStrFrmSelectRptHHKTitle = "見積書出力の<出力日付:用紙種類>を選択して下さい。"
                                        ' Only three date captions plus cancel are offered, which
                                        ' matches the three buttons handled in the mapping below.
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "見積日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "非出力"
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        Call frmSelectRptHHK.ShowDialog()
                                        Call ComFrmMsgDummy.ShowDialog()
                                        Me.Activate()

                                        ' Same paper mapping as the billing-party branch but
                                        ' without the later overrides. Here paper 2 stays 121 and
                                        ' paper 3 stays 101.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn
                                            Case 1
                                                ComMjVariable.PubIntReportType = 101
                                            Case 2
                                                ComMjVariable.PubIntReportType = 121
                                            Case 3
                                                ComMjVariable.PubIntReportType = 101
                                                ComMjVariable.PubBlnTaxNotOut = True
                                            Case Else
                                                ComMjVariable.PubIntReportType = 121
                                                ComMjVariable.PubBlnTaxNotOut = True
                                        End Select

                                        IntRpType = 0
                                        ' Only buttons 1 to 3 are accepted. A remembered button
                                        ' above 3 from the INI may still be preselected, but
                                        ' choosing it ends the handler.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutBtn
                                            Case 1
                                                IntRpRadio = 2
                                            Case 2
                                                IntRpRadio = 1
                                            Case 3
                                                IntRpRadio = 0
                                            Case Else
                                                Exit Sub
                                        End Select
                                    End If

                                    ' Choices are saved only after a real selection, since a
                                    ' cancel left through Exit Sub above and the remembered
                                    ' defaults survive it. They are saved before the temp data is
                                    ' built, so a failed print still updates them.
                                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn))
                                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutBtn))
                                    ' IntRpRadio 2 keeps the estimate date; 1 and 0 both carry the
                                    ' system date string.
                                    If IntRpRadio = 2 Then
                                        StrDateEst = MjComStringProc.P_DateFormat2(txtDateEstimate.Text, 0)
                                    Else
                                        StrDateEst = StrDateSys
                                    End If

                                Case 4
                                    ' Kind 4 has no addressee choice for estimates, so IntRpType
                                    ' is fixed at 0 before the prompt.
                                    IntRpType = 0
                                    ' StrDateEst still holds the estimate date from above, so the
                                    ' message shows it. Button 2 gives IntRpRadio 1, button 3
                                    ' gives 0, and any other result gives 2. StrDateEst itself
                                    ' stays the estimate date in all three cases.
                                    StrLine = "見積書出力の　出力日付 を選択して下さい。" & vbCrLf & vbCrLf & "見積日付　：" & StrDateEst & " ［見積］" & vbCrLf & vbCrLf & "今日の日付：" & StrDateSys & " ［今日］" & vbCrLf & vbCrLf & "出力しない：　［非出力］"
                                    ' Three-button prompt with the captions shown in the body.
                                    ' Button 1 is the estimate date, 2 today and 3 no output.
                                    WkBtn = ComMjMsgBox.P_MsgYorN_ARG(StrLine, "見積", "今日", "非出力", 1, 1)
                                    Select Case WkBtn
                                        Case 2
                                            IntRpRadio = 1
                                        Case 3
                                            IntRpRadio = 0
                                        Case Else
                                            IntRpRadio = 2
                                    End Select

                                    ' Kind 4 picks the estimate report by menu: set 1 gives 11 and
                                    ' set 2 gives 12.
                                    Select Case CType(sender, ToolStripMenuItem).Name
                                        Case mPrintEstimate1.Name
                                            ComMjVariable.PubIntReportType = 11
                                        Case mPrintEstimate2.Name
                                            ComMjVariable.PubIntReportType = 12
                                    End Select

                                ' Kind 3 sets nothing here: IntRpRadio and IntRpType stay 0,
                                ' StrDateEst keeps the estimate date and PubIntReportType keeps
                                ' whatever value it held before.
                                Case 3
                            End Select

                        ' A delivery note needs a valid order date. Sales and delivery dates are
                        ' optional, and each missing one shrinks the offered choices.
                        Case mPrintNohinsho1.Name, mPrintNohinsho.Name
                            '納品書
                            If MjComStringProc.P_IsDate(txtDateOrder.Text & "") = False Then
                                ComMjMsgBox.S_MsgBox("受注日付未設定のデータは印刷できません。", "S", 1)
                                S_SetInfoLabel("受注日付未設定のデータは印刷できません", Color.Red, True)
                                Exit Sub
                            End If
                            ' StrDateEst starts as the order date. The IntRpRadio values that do
                            ' not change it, 2 and 0, leave this date in place.
                            StrDateEst = MjComStringProc.P_DateFormat2(txtDateOrder.Text, 0)
                            If MjComStringProc.P_IsDate(txtDateSaled.Text & "") Then
                                StrDateSale = MjComStringProc.P_DateFormat2(txtDateSaled.Text, 0)
                            Else
                                StrDateSale = ""
                            End If
                            If MjComStringProc.P_IsDate(txtDateNoki.Text & "") Then
                                StrDateNoki = MjComStringProc.P_DateFormat2(txtDateNoki.Text, 0)
                            Else
                                StrDateNoki = ""
                            End If
                            ComMjVariable.PubBlnFurikomiComent = False

                            Select Case ComMjVariable.PubIntProductOfKind
                                Case 2
                                    ' The slots are cleared before the addressee branch splits, so
                                    ' all eight delivery variants start from empty captions.
                                    For ii = 0 To UBound(MjMyPrj.PubStrFrmSelectRptHHKBtnText)
                                        MjMyPrj.PubStrFrmSelectRptHHKBtnText(ii) = ""
                                    Next
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpBoxText = "用紙種類"
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                                    MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                                    If MjMyPrj.PubMyPrjIntZeishori = 0 Then
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙 ※消費税非出力"
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01) ※消費税非出力"
                                    Else
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3 = ""
                                        MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4 = ""
                                    End If

                                    ' Same billing-party test as for estimates. Billing type
                                    ' exactly "3" and a numeric billing code lead to the addressee
                                    ' captions.
                                    If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) Then
                                        MjMyPrj.PubStrFrmSelectRptHHKTitle = "納品書出力の<宛名:出力日付:用紙種類>を選択して下さい。"
                                        ' Slots keep fixed positions in all four variants. A
                                        ' missing sales date empties slots 2 and 7, and a missing
                                        ' delivery date empties slots 3 and 8. The OutBtn mapping
                                        ' below therefore serves every variant.
                                        If StrDateSale <> "" And StrDateNoki <> "" Then
                                            ' Each of the four date combinations has its own INI
                                            ' key pair, so the remembered paper and button are
                                            ' kept separately for each combination.
                                            StrRpRadioKey = "RPTDEL_TYPE_B_1"
                                            StrRpRadioBtn = "RPTEST_BTN_B_1"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            ' Slots 0 to 4 hold the billing-party captions and 5
                                            ' to 9 the customer captions. Slot 10 stays empty and
                                            ' slot 11 is cancel.
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "請求先:売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "請求先:納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(7) = "顧客宛:売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(8) = "顧客宛:納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        ElseIf StrDateSale <> "" And StrDateNoki = "" Then
                                            StrRpRadioKey = "RPTDEL_TYPE_B_2"
                                            StrRpRadioBtn = "RPTEST_BTN_B_2"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            ' Without a delivery date, slots 3 and 8 are left out.
                                            ' The other slots keep their positions, so OutBtn
                                            ' values keep the same meaning.
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "請求先:売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(7) = "顧客宛:売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        ElseIf StrDateSale = "" And StrDateNoki <> "" Then
                                            StrRpRadioKey = "RPTDEL_TYPE_B_3"
                                            StrRpRadioBtn = "RPTEST_BTN_B_3"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            ' Without a sales date, slots 2 and 7 are left out.
                                            ' Slot numbering is unchanged, so the shared OutBtn
                                            ' mapping still applies.
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "請求先:納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(8) = "顧客宛:納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        Else
                                            StrRpRadioKey = "RPTDEL_TYPE_B_4"
                                            StrRpRadioBtn = "RPTEST_BTN_B_4"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            ' With neither optional date, only the system date,
                                            ' order date and no-output captions remain for each
                                            ' addressee.
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "請求先:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(6) = "顧客宛:受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(9) = "顧客宛:非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        End If
                                        ' Opens the dialog with the chosen caption set.
                                        ' PubIntFrmSelectRptHHKOutGrpRbtn and
                                        ' PubIntFrmSelectRptHHKOutBtn carry the answer back.
                                        Call frmSelectRptHHK.ShowDialog()
                                        Call ComFrmMsgDummy.ShowDialog()
                                        Me.Activate()

                                        ' Buttons 1 to 5 give IntRpType 1 and buttons 6 to 10 give
                                        ' 0, each with the IntRpRadio sequence 1, 2, 4, 5, 0. Any
                                        ' other value, the cancel slot included, leaves before
                                        ' saving.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutBtn
                                            Case 1
                                                IntRpRadio = 1
                                                IntRpType = 1
                                            Case 2
                                                IntRpRadio = 2
                                                IntRpType = 1
                                            Case 3
                                                IntRpRadio = 4
                                                IntRpType = 1
                                            Case 4
                                                IntRpRadio = 5
                                                IntRpType = 1
                                            Case 5
                                                IntRpRadio = 0
                                                IntRpType = 1
                                            Case 6
                                                IntRpRadio = 1
                                                IntRpType = 0
                                            Case 7
                                                IntRpRadio = 2
                                                IntRpType = 0
                                            Case 8
                                                IntRpRadio = 4
                                                IntRpType = 0
                                            Case 9
                                                IntRpRadio = 5
                                                IntRpType = 0
                                            Case 10
                                                IntRpRadio = 0
                                                IntRpType = 0
                                            Case Else
                                                Exit Sub
                                        End Select
                                    Else
                                        ' Without a billing party there is no addressee choice, so
                                        ' IntRpType stays 0.
                                        IntRpType = 0
                                        MjMyPrj.PubStrFrmSelectRptHHKTitle = "納品書出力の<出力日付:用紙種類>を選択して下さい。"
                                        ' Same fixed slot positions as the branch above, without
                                        ' the addressee half.
                                        If StrDateSale <> "" And StrDateNoki <> "" Then
                                            ' The date-only key pairs use the suffix _C_1 to _C_4,
                                            ' parallel to the _B keys of the addressee branch.
                                            StrRpRadioKey = "RPTDEL_TYPE_C_1"
                                            StrRpRadioBtn = "RPTEST_BTN_C_1"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            ' Slots 0 to 4 are the five date captions; there is no
                                            ' customer half. Slots 5 to 10 stay cleared from the
                                            ' loop above.
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        ElseIf StrDateSale <> "" And StrDateNoki = "" Then
                                            StrRpRadioKey = "RPTDEL_TYPE_C_2"
                                            StrRpRadioBtn = "RPTEST_BTN_C_2"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "売上日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        ElseIf StrDateSale = "" And StrDateNoki <> "" Then
                                            StrRpRadioKey = "RPTDEL_TYPE_C_3"
                                            StrRpRadioBtn = "RPTEST_BTN_C_3"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            ' This variant takes only "1" or "2" as the remembered
                                            ' paper choice, so a saved 3 or 4 reads back as 1.
                                            If StrRadio = "1" Or StrRadio = "2" Then
                                                ' Int on the string works under Option Strict Off,
                                                ' and StrRadio is known here to be "1" or "2".
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "納品日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        Else
                                            StrRpRadioKey = "RPTDEL_TYPE_C_4"
                                            StrRpRadioBtn = "RPTEST_BTN_C_4"
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                            If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                            Else
                                                MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                            End If
                                            MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                            StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                            If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                                MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                            End If
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "シス日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "受注日"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "非出力"
                                            MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                        End If
                                        ' Same dialog call as the addressee branch. Only the title
                                        ' and the captions differ.
                                        Call frmSelectRptHHK.ShowDialog()
                                        Call ComFrmMsgDummy.ShowDialog()
                                        Me.Activate()

                                        ' Buttons 1 to 5 give IntRpRadio 1, 2, 4, 5, 0; any other
                                        ' value leaves before saving.
                                        Select Case MjMyPrj.PubIntFrmSelectRptHHKOutBtn
                                            Case 1
                                                IntRpRadio = 1
                                            Case 2
                                                IntRpRadio = 2
                                            Case 3
                                                IntRpRadio = 4
                                            Case 4
                                                IntRpRadio = 5
                                            Case 5
                                                IntRpRadio = 0
                                            Case Else
                                                Exit Sub
                                        End Select
                                    End If

                                    ' Paper choice 1 gives 104 and choice 2 gives 124. Choice 3
                                    ' gives 104 and anything else gives 124, both with tax
                                    ' omitted.
                                    Select Case MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn
                                        Case 1
                                            ' Delivery notes use 104 and 124, where estimates use
                                            ' 101 and 121. The tax-omit flag follows the same
                                            ' paper rule in both.
                                            ComMjVariable.PubIntReportType = 104
                                        Case 2
                                            ComMjVariable.PubIntReportType = 124
                                        Case 3
                                            ComMjVariable.PubIntReportType = 104
                                            ComMjVariable.PubBlnTaxNotOut = True
                                        Case Else
                                            ComMjVariable.PubIntReportType = 124
                                            ComMjVariable.PubBlnTaxNotOut = True
                                    End Select

                                    ' IntRpRadio 1 and 5 print the system date, 4 the delivery
                                    ' date and 3 the sales date. Values 2 and 0 keep the order
                                    ' date.
                                    Select Case IntRpRadio
                                        Case 1
                                            StrDateEst = StrDateSys
                                        Case 2
                                        ' Case 2 is empty, so the order date set earlier stays in
                                        ' StrDateEst.
                                        Case 3
                                            StrDateEst = StrDateSale
                                        Case 4
                                            StrDateEst = StrDateNoki
                                        Case 5
                                            StrDateEst = StrDateSys
                                    End Select

                                    ' The return values are not used, so the print goes on whether
                                    ' or not the write succeeded.
                                    ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn))
                                    If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutBtn)) = True Then
                                    End If

                                Case 4
                                    ' Kind 4 has no addressee choice for delivery notes, so
                                    ' IntRpType is 0 whatever button is pressed.
                                    IntRpType = 0
                                    ' Slot 0 is unused, and buttons 1 to 5 are ary(1) to ary(5). A
                                    ' missing date leaves its slot empty instead of shifting later
                                    ' buttons, so WkBtn keeps one meaning across all four texts.
                                    ReDim ary(5)
                                    StrLine = "納品書出力の　出力日付  を選択して下さい。" & vbCrLf & vbCrLf
                                    If StrDateSale <> "" And StrDateNoki <> "" Then
                                        ' Each listed line shows the actual date string, so the
                                        ' user sees what each caption would print. StrDateEst
                                        ' still holds the order date at this point.
                                        StrLine = StrLine & "[シス日]：日付は " & StrDateSys & vbCrLf & vbCrLf & "[受注日]：日付は " & StrDateEst & vbCrLf & vbCrLf & "[売上日]：日付は " & StrDateSale & vbCrLf & vbCrLf & "[納品日]：日付は " & StrDateNoki & vbCrLf & vbCrLf & "[非出力]：日付は 出力しない" & vbCrLf & vbCrLf
                                        ary(1) = "シス日"
                                        ary(2) = "受注日"
                                        ary(3) = "売上日"
                                        ary(4) = "納品日"
                                        ary(5) = "非出力"
                                    ElseIf StrDateSale <> "" And StrDateNoki = "" Then
                                        StrLine = StrLine & "[シス日]：日付は " & StrDateSys & vbCrLf & vbCrLf & "[受注日]：日付は " & StrDateEst & vbCrLf & vbCrLf & "[売上日]：日付は " & StrDateSale & vbCrLf & vbCrLf & "[非出力]：日付は 出力しない" & vbCrLf & vbCrLf
                                        ary(1) = "シス日"
                                        ary(2) = "受注日"
                                        ary(3) = "売上日"
                                        ary(4) = ""
                                        ary(5) = "非出力"
                                    ElseIf StrDateSale = "" And StrDateNoki <> "" Then
                                        StrLine = StrLine & "[シス日]：日付は " & StrDateSys & vbCrLf & vbCrLf & "[受注日]：日付は " & StrDateEst & vbCrLf & vbCrLf & "[納品日]：日付は " & StrDateNoki & vbCrLf & vbCrLf & "[非出力]：日付は 出力しない" & vbCrLf & vbCrLf
                                        ary(1) = "シス日"
                                        ary(2) = "受注日"
                                        ary(3) = ""
                                        ary(4) = "納品日"
                                        ary(5) = "非出力"
                                    Else
                                        StrLine = StrLine & "[シス日]：日付は " & StrDateSys & vbCrLf & vbCrLf & "[受注日]：日付は " & StrDateEst & vbCrLf & vbCrLf & "[非出力]：日付は 出力しない" & vbCrLf & vbCrLf
                                        ary(1) = "シス日"
                                        ary(2) = "受注日"
                                        ary(3) = ""
                                        ary(4) = ""
                                        ary(5) = "非出力"
                                    End If
                                    ' Five captions, some possibly empty, followed by seven empty
                                    ' ones. The 5 and the two 1s are passed through unchanged.
                                    WkBtn = ComMjMsgBox.P_MsgYorN_ARG12(StrLine, ary(1), ary(2), ary(3), ary(4), ary(5), "", "", "", "", "", "", "", 5, 1, 1)
                                    ' Same IntRpRadio sequence as the dialog path: buttons 1 to 5
                                    ' give 1, 2, 4, 5, 0, and any other result gives 1.
                                    Select Case WkBtn
                                        Case 1
                                            IntRpRadio = 1
                                        Case 2
                                            IntRpRadio = 2
                                        Case 3
                                            IntRpRadio = 4
                                        Case 4
                                            IntRpRadio = 5
                                        Case 5
                                            IntRpRadio = 0
                                        Case Else
                                            IntRpRadio = 1
                                    End Select

                                    ' Same date rule as the dialog path. 1 and 5 give the system
                                    ' date, 4 the delivery date and 2 keeps the order date.
                                    Select Case IntRpRadio
                                        Case 1
                                            StrDateEst = StrDateSys
                                        Case 2
                                        Case 3
                                            StrDateEst = StrDateSale
                                        Case 4
                                            StrDateEst = StrDateNoki
                                        Case 5
                                            StrDateEst = StrDateSys
                                    End Select

                                    ' Kind 4 picks the delivery report by menu: mPrintNohinsho1
                                    ' gives 31 and mPrintNohinsho gives 32.
                                    Select Case CType(sender, ToolStripMenuItem).Name
                                        Case mPrintNohinsho1.Name
                                            ComMjVariable.PubIntReportType = 31
                                        Case mPrintNohinsho.Name
                                            ComMjVariable.PubIntReportType = 32
                                    End Select

                                ' Kind 3 sets nothing for delivery notes: StrDateEst stays the
                                ' order date and IntRpRadio, IntRpType and PubIntReportType are
                                ' left as they were.
                                Case 3
                            End Select

                        ' An invoice needs the sales posting date, which becomes the default
                        ' output date.
                        Case mPrintBill1.Name, mPrintBill1B.Name, mPrintBill2.Name, mPrintBill2B.Name
                            '請求書
                            If MjComStringProc.P_IsDate(txtDateSaled.Text & "") = False Then
                                ComMjMsgBox.S_MsgBox("売上計上日付未設定のデータは印刷できません。", "S", 1)
                                S_SetInfoLabel("売上計上日付未設定のデータは印刷できません", Color.Red, True)
                                Exit Sub
                            End If
                            ' Formatted sales date. It is kept when IntRpRadio ends as 4 and is
                            ' replaced by the system date otherwise.
                            StrDateEst = MjComStringProc.P_DateFormat2(txtDateSaled.Text, 0)
                            ComMjVariable.PubBlnFurikomiComent = False

                            ' Kind 2 uses the selection dialog and remembers choices in the INI
                            ' file. Every other kind uses a message box and writes nothing.
                            If ComMjVariable.PubIntProductOfKind = 2 Then
                                ' For kind 2, billing type "2" blocks this invoice outright. Type
                                ' "3" checks txtBillKubun2YobiNum1 and blocks on 2 to 6 with a
                                ' message explaining why. Type "1", type "3" with 1 or an unlisted
                                ' value, and any other billing type all go on.
                                Select Case Trim(txtBillKubun.Text & Space(1))
                                    Case "1"
                                    Case "2"
                                        ComMjMsgBox.S_MsgBox("随時請求書は請求区分が「発生都度請求」の場合に利用できます。", "S", 1)
                                        S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                        Exit Sub
                                    Case "3"
                                        StrLine = ""
                                        ' Trim with an added space turns a Nothing Text into "",
                                        ' which no Case matches, so the invoice goes on.
                                        Select Case Trim(txtBillKubun2YobiNum1.Text & Space(1))
                                            Case "1"
                                            Case "2"
                                                StrLine = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                                StrLine &= vbCrLf & "請求先に設定された顧客マスタの請求区分は「月纏め請求(月次一括請求)」になっています。"
                                            Case "3", "5"
                                                StrLine = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                                StrLine &= vbCrLf & "請求先に設定された顧客マスタの請求区分は「請求先マスタに従う」になっています。"
                                            Case "4"
                                                StrLine = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                                StrLine &= vbCrLf & "請求先に設定された顧客マスタの請求区分が未設定です。"
                                            Case "6"
                                                StrLine = "随時請求書は請求先CDに設定された顧客マスタの請求区分が「発生都度請求」の場合に利用できます。"
                                                StrLine &= vbCrLf & "請求先に設定された顧客マスタの請求区分が「請求先マスタに従う」で更に「請求先」が未設定です。"
                                        End Select
                                        ' A non-empty StrLine means one of the blocking values 2
                                        ' to 6 matched. The detailed text goes to the box and a
                                        ' shorter text to the label.
                                        If StrLine <> "" Then
                                            ComMjMsgBox.S_MsgBox(StrLine, "S", 1)
                                            S_SetInfoLabel("随時請求書は請求区分が「発生都度請求」の場合に利用できます", Color.Red, True)
                                            Exit Sub
                                        End If
                                End Select

                                ' The sales date is formatted again here, so StrDateEst holds it
                                ' when the dialog path starts.
                                StrDateEst = MjComStringProc.P_DateFormat2(txtDateSaled.Text, 0)
                                ' Invoice paper labels differ from the estimate and delivery ones,
                                ' because choices 3 and 4 add the transfer comment and do not
                                ' depend on PubMyPrjIntZeishori.
                                MjMyPrj.PubStrFrmSelectRptHHKGrpBoxText = "用紙種類等"
                                MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText1 = "A4白紙"
                                MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText2 = "複写用紙(H-01)"
                                ' For invoices, paper choices 3 and 4 add the transfer comment
                                ' instead of omitting tax.
                                MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3 = "A4白紙(振込コメント有り)"
                                MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4 = "複写用紙(H-01)(振込コメント有り)"

                                If txtBillKubun.Text = "3" And IsNumeric(Trim(lblBillingCd.Text & Space(1))) Then
                                    ' RPTBILL key pair for invoices with a billing party. It is
                                    ' written back after a successful choice, like the other
                                    ' variants.
                                    StrRpRadioKey = "RPTBILL_TYPE_B"
                                    StrRpRadioBtn = "RPTBILL_BTN_B"
                                    StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                    If StrRadio = "1" Or StrRadio = "2" Or StrRadio = "3" Or StrRadio = "4" Then
                                        MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                    Else
                                        MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                    End If
                                    MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                    StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                    If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                        MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                    End If
                                    MjMyPrj.PubStrFrmSelectRptHHKTitle = "請求書出力の<宛名:出力日付:用紙種類>を選択して下さい。"
                                    ' Slots 0 to 2 hold the billing-party captions and 3 to 5 the
                                    ' customer captions, which pair with OutBtn 1 to 3 and 4 to 6
                                    ' below.
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "請求先:売上日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "請求先:シス日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "請求先:非出力"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(3) = "顧客宛:売上日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(4) = "顧客宛:シス日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(5) = "顧客宛:非出力"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                Else
                                    ' The button mapping below assigns IntRpType again, so in this
                                    ' branch buttons 1 to 3 still end with IntRpType 1.
                                    IntRpType = 0
                                    StrRpRadioKey = "RPTBILL_TYPE_C"
                                    StrRpRadioBtn = "RPTBILL_BTN_C"
                                    StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, "1")
                                    ' This variant accepts only "1" or "2" as the remembered paper
                                    ' choice, so a saved 3 or 4 reads back as 1.
                                    If StrRadio = "1" Or StrRadio = "2" Then
                                        MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = Int(StrRadio)
                                    Else
                                        MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 1
                                    End If
                                    MjMyPrj.PubIntFrmSelectRptHHKDefButtton = 1
                                    StrRadio = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, "1")
                                    If IsNumeric(Trim(StrRadio & "")) AndAlso (Int(Trim(StrRadio & "")) >= 1 And Int(Trim(StrRadio & "")) <= 12) Then
                                        MjMyPrj.PubIntFrmSelectRptHHKDefButtton = Int(Trim(StrRadio & ""))
                                    End If
                                    MjMyPrj.PubStrFrmSelectRptHHKTitle = "請求書出力の<出力日付:用紙種類>を選択して下さい。"
                                    ' Three date captions plus cancel. They pair with OutBtn 1 to
                                    ' 3, which give sales date, system date and no output.
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(0) = "売上日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(1) = "シス日"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(2) = "非出力"
                                    MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                End If
                                ' The dialog returns the paper choice, which decides the report
                                ' number and the comment flag, and the button, which decides the
                                ' date and addressee.
                                Call frmSelectRptHHK.ShowDialog()
                                Call ComFrmMsgDummy.ShowDialog()
                                Me.Activate()

                                ' Paper 2 gives 122 without comment, 3 gives 102 with comment and
                                ' 4 gives 122 with comment. Choice 1 and anything else give 102
                                ' without comment.
                                Select Case MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn
                                    Case 2
                                        ComMjVariable.PubIntReportType = 122
                                        ComMjVariable.PubBlnFurikomiComent = False
                                    Case 3
                                        ComMjVariable.PubIntReportType = 102
                                        ComMjVariable.PubBlnFurikomiComent = True
                                    Case 4
                                        ComMjVariable.PubIntReportType = 122
                                        ComMjVariable.PubBlnFurikomiComent = True
                                    Case Else
                                        ComMjVariable.PubIntReportType = 102
                                        ComMjVariable.PubBlnFurikomiComent = False
                                End Select

                                ' Slot 11 is already the cancel caption from both branches above,
                                ' so this assignment leaves its text as it was.
                                MjMyPrj.PubStrFrmSelectRptHHKBtnText(11) = "印刷中止"
                                ' Buttons 1 to 3 give IntRpType 1 and buttons 4 to 6 give 0.
                                ' Within each trio IntRpRadio runs 4 (sales date), 1 (system
                                ' date), 0 (no date). Other values, the cancel slot included,
                                ' leave before saving.
                                Select Case MjMyPrj.PubIntFrmSelectRptHHKOutBtn
                                    Case 1
                                        IntRpRadio = 4
                                        IntRpType = 1
                                    Case 2
                                        IntRpRadio = 1
                                        IntRpType = 1
                                    Case 3
                                        IntRpRadio = 0
                                        IntRpType = 1
                                    Case 4
                                        IntRpRadio = 4
                                        IntRpType = 0
                                    Case 5
                                        IntRpRadio = 1
                                        IntRpType = 0
                                    Case 6
                                        IntRpRadio = 0
                                        IntRpType = 0
                                    Case Else
                                        Exit Sub
                                End Select

                                ' PubIntArg5 becomes 2 only for mPrintBill1B on report 102; every
                                ' other invoice in this branch keeps 1.
                                If ComMjVariable.PubIntReportType = 102 And CType(sender, ToolStripMenuItem).Name = mPrintBill1B.Name Then
                                    ComMjVariable.PubIntReportType = 102
                                    ComMjVariable.PubIntArg5 = 2
                                End If
                                ' Only IntRpRadio 4 keeps the sales date; 1 and 0 take the system
                                ' date.
                                If IntRpRadio <> 4 Then
                                    StrDateEst = StrDateSys
                                End If

                                ' The paper and button choices are saved only after both Selects
                                ' succeed. A cancel that ended the handler leaves the old values
                                ' in place.
                                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioKey, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn))
                                If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "HHK", StrRpRadioBtn, CStr(MjMyPrj.PubIntFrmSelectRptHHKOutBtn)) = True Then
                                End If
                            Else
                                ' ary(4) to ary(12) stay Nothing, and appending "" passes them as
                                ' empty strings. Only the first three buttons carry text.
                                ReDim ary(12)
                                ' The kind 4 invoice has no addressee choice, so IntRpType is 0.
                                IntRpType = 0
                                ' The body lists the sales date and the system date so the user
                                ' sees what each caption prints. StrDateEst still holds the sales
                                ' date here.
                                StrLine = "請求書出力の　出力日付  を選択して下さい。" & vbCrLf & vbCrLf & "[売上日]：日付は " & StrDateEst & vbCrLf & vbCrLf & "[シス日]：日付は " & StrDateSys & vbCrLf & vbCrLf & "[非出力]：日付は 出力しない " & vbCrLf & vbCrLf
                                ary(1) = "売上日"
                                ary(2) = "シス日"
                                ary(3) = "非出力"
                                ' Three captions and nine empty ones are passed. The 12 and the
                                ' two 1s are passed through unchanged.
                                WkBtn = ComMjMsgBox.P_MsgYorN_ARG12(StrLine, ary(1), ary(2), ary(3), ary(4) & "", ary(5) & "", ary(6) & "", ary(7) & "", ary(8) & "", ary(9) & "", ary(10) & "", ary(11) & "", ary(12) & "", 12, 1, 1)
                                ' Button 1 keeps the sales date (4), button 2 takes the system
                                ' date (1) and button 3 gives no date (0). Any other result falls
                                ' back to the system date.
                                Select Case WkBtn
                                    Case 1
                                        IntRpRadio = 4
                                    Case 2
                                        IntRpRadio = 1
                                    Case 3
                                        IntRpRadio = 0
                                    Case Else
                                        IntRpRadio = 1
                                End Select

                                ' Set 1 items give report 21 and set 2 items give 22. The B items
                                ' pass PubIntArg5 2, and the others pass 1.
                                Select Case CType(sender, ToolStripMenuItem).Name
                                    Case mPrintBill1B.Name
                                        ComMjVariable.PubIntReportType = 21
                                        ComMjVariable.PubIntArg5 = 2
                                    Case mPrintBill2B.Name
                                        ComMjVariable.PubIntReportType = 22
                                        ComMjVariable.PubIntArg5 = 2
                                    Case mPrintBill1.Name
                                        ComMjVariable.PubIntReportType = 21
                                        ComMjVariable.PubIntArg5 = 1
                                    Case mPrintBill2.Name
                                        ComMjVariable.PubIntReportType = 22
                                        ComMjVariable.PubIntArg5 = 1
                                End Select
                                ' The same date rule as the dialog path: only IntRpRadio 4 keeps
                                ' the sales date.
                                If IntRpRadio <> 4 Then
                                    StrDateEst = StrDateSys
                                End If
                                ' On this path the transfer comment flag is always on, whatever
                                ' button was chosen.
                                ComMjVariable.PubBlnFurikomiComent = True
                            End If

                        Case Else
                            StrDateEst = StrDateSys
                    End Select

                    '印刷用一時データ作成
                    If ComMjMakeTemp.P_MakeTmpRptHANA4WP(Int(Trim(txtOrderNo.Text & Space(1))), IntRpRadio, ComMjVariable.PubIntReportType, IntRpType, True, ComMjVariable.PubBlnFurikomiComent) = False Then
                        ComMjMsgBox.S_MsgBox("印刷処理に失敗しました。", "S", 1)
                        S_SetInfoLabel("印刷処理に失敗しました", Color.Red, True)
                    Else
                        ' Six fields follow the data path, each with a leading tab: report type,
                        ' output date, the fixed "10", PubIntArg5, product kind and the tax-omit
                        ' flag. For example, a kind 2 invoice from mPrintBill1B on paper choice 1
                        ' ends in "102", the date, "10", "2", "2", "False", making 15 fields in
                        ' all.
                        StrExeArg = StrExeArg & vbTab & CStr(ComMjVariable.PubIntReportType) & ""
                        ' StrDateEst may be empty or any date string chosen above. It is passed as
                        ' text without further formatting.
                        StrExeArg = StrExeArg & vbTab & StrDateEst
                        ' A fixed "10" always sits in the third appended position, whatever the
                        ' document or kind.
                        StrExeArg &= vbTab & "10"
                        StrExeArg = StrExeArg & vbTab & CStr(ComMjVariable.PubIntArg5)
                        StrExeArg = StrExeArg & vbTab & CStr(ComMjVariable.PubIntProductOfKind)
                        ' CStr of the Boolean sends "True" or "False", the same form as the demo
                        ' flag earlier in the line.
                        StrExeArg = StrExeArg & vbTab & CStr(ComMjVariable.PubBlnTaxNotOut)

                        ' Kind 2 starts HAN00040.exe and kind 4 starts HAN00030.exe. Any other
                        ' kind starts nothing but still reopens the database and reloads the slip.
                        Select Case ComMjVariable.PubIntProductOfKind
                            Case 2
                                ' The report program receives the full fifteen-field line. Me is
                                ' passed along with it to S_OtherExeStartWait.
                                MjComFunc.S_OtherExeStartWait("HAN00040.exe", StrExeArg, Me)
                            Case 4
                                MjComFunc.S_OtherExeStartWait("HAN00030.exe", StrExeArg, Me)
                        End Select

                        ' The data MDB is closed and reopened after the report program call, and
                        ' the slip is then read again from the new connection. An open failure
                        ' only reports; a failed reload closes this form.
                        ComMjOLE.S_JetMdbCloseDataMdb()
                        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                            ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                            S_SetInfoLabel("データベースOPENエラー 処理を中止します", Color.Red, True)
                        ElseIf P_FormSet(Trim(txtOrderNo.Text & Space(1))) = False Then
                            ComMjMsgBox.S_MsgBox("データ表示失敗", "S", 1)
                            S_SetInfoLabel("データ表示失敗", Color.Red, True)
                            ' Close runs before Exit Sub, so nothing after the reload runs on a
                            ' form that failed to redisplay its slip.
                            Me.Close()
                            Exit Sub
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region

End Class
