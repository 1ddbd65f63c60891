' Handles the form's tool-strip menu clicks and the F10 save key. Each menu click first builds a
' tab-separated parameter string from shared ComMjVariable values and makes sure
' PubStrLimitMaxDate holds a date. It then branches on the clicked item's Name, and often on
' ComMjVariable.PubIntProductOfKind, to start another executable, open a dialog or help page, or
' run a check. F10 is caught in ProcessCmdKey and routed to S_CmdF10KeyRun, which validates with
' P_DataCheck, saves with P_Update, reloads the form and returns ObjShtEntryMode to 1 (inquiry)
' with the fields read-only. The billing-category combo box runs P_CmbBillKubunAfterCheck on each
' text change and again on leaving; a failure on leaving keeps focus in the box.
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''-----------------------------------------------------------------------------------------------
    ''画面処理モード
    ''-----------------------------------------------------------------------------------------------

#Region " ツールストリップメニュークリック "

    ''' <summary>
    ''' One handler serves every listed menu item, and the branch is chosen by comparing the
    ''' sender's Name with each item's Name. An item wired here without a matching Case only builds
    ''' the parameters.
    ''' </summary>
    Private Sub ToolStripMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_13CustomerMap.Click, TSM_21CustomerCarMnt.Click, TSM_22CityCdChange.Click, _
                                        TSM_23InportTextCustomeer.Click, TSM_23InportTextCustomeerHelp.Click, TSM_24CheckBillKubun.Click, TSM_25SetInitailValue.Click, _
                                            TSM_32Help.Click, TSM_33LinkWS_OnlineHelp.Click, TSM_311LinkWS_SyriVanTop.Click, TSM_312LinkWS_Question.Click, TSM_11Hanbairireki.Click, TSM_12CustomerCar.Click


        'パラメーター編集
        Dim StrParam As String

        '上位ソフトから送られる製品ID
        StrParam = ComMjVariable.PubStr_ProductID & vbTab
        '上位ソフトから送られる使用者名
        StrParam = StrParam & ComMjVariable.PubStr_UserName1 & vbTab
        '上位ソフトから送られる事業所名
        StrParam = StrParam & ComMjVariable.PubStr_UserName2 & vbTab
        '上位ソフトから送られる郵便番号
        StrParam = StrParam & ComMjVariable.PubStr_PostNo & vbTab
        ' The string has nine tab-separated fields ending with the data path, which gets no
        ' trailing tab, so every branch that adds fields prefixes each one with vbTab. The Boolean
        ' demo flag is concatenated as its text form, True or False.
        StrParam = StrParam & ComMjVariable.PubStr_Pref & vbTab
        StrParam = StrParam & ComMjVariable.PubStr_City & vbTab
        'デモフラグ
        StrParam = StrParam & ComMjVariable.PubBlnDemo & vbTab
        'USERID
        StrParam = StrParam & ComMjVariable.PubStrUserId & vbTab
        'データパス
        StrParam = StrParam & ComMjVariable.PubStrDataPath & ""

        '期限が最大の場合
        If ComMjVariable.PubStrLimitMaxDate Is Nothing Then
            ' A missing limit date is replaced with P_GetDayOfNow(0), so later branches never
            ' append an empty date field.
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If

        ' A present value that IsDate rejects, such as a blank or malformed string, is replaced in
        ' the same way.
        If IsDate(ComMjVariable.PubStrLimitMaxDate) = False Then
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If

        'トップメニューの処理

        Dim StrMenuId As String

        ' DirectCast throws InvalidCastException if the sender is not a ToolStripMenuItem. Every
        ' event source listed on the handler is a menu item.
        StrMenuId = DirectCast(sender, ToolStripMenuItem).Name

        Select Case StrMenuId

            Case TSM_11Hanbairireki.Name
                '顧客コードが選択されていない場合は処理しない
                If Trim(txtCustomerCd.Text & "") = "" Or Trim(txtCustomerCd.Text & "") = "0" Then
                    ' A blank customer code, or one of "0", means no customer is shown, and the
                    ' click is silently ignored.
                    Exit Sub
                End If
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    ' For KHK the nine base fields get four more: 515, the limit date, 2 and the
                    ' trimmed customer code, giving 13 fields for HAN00010.exe. DB fills the same
                    ' slots with 505 and 1.
                    Case EnuProduct.KHK
                        StrParam = StrParam & vbTab & "515"
                        StrParam = StrParam & vbTab & ComMjVariable.PubStrLimitMaxDate & ""
                        StrParam = StrParam & vbTab & "2"
                        StrParam = StrParam & vbTab & Trim(txtCustomerCd.Text & "")
                        '販売履歴参照処理呼出 20100525
                        Call MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "HAN00010.exe", StrParam, Me)
                    Case EnuProduct.DB
                        StrParam = StrParam & vbTab & "505"
                        StrParam = StrParam & vbTab & ComMjVariable.PubStrLimitMaxDate & ""
                        StrParam = StrParam & vbTab & "1"
                        StrParam = StrParam & vbTab & Trim(txtCustomerCd.Text & "")
                        '販売履歴参照処理呼出 20100525
                        Call MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "HAN00010.exe", StrParam, Me)
                End Select
                '顧客マスター　20100525　***************************************************
            Case TSM_12CustomerCar.Name

                '顧客コードが選択されていない場合は処理しない
                If Trim(txtCustomerCd.Text & "") = "" Or Trim(txtCustomerCd.Text & "") = "0" Then
                    Exit Sub
                End If
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    ' KHK has no action for this item, so the click ends after the parameters are
                    ' built.
                    Case EnuProduct.KHK

                    Case EnuProduct.DB
                        ' The order differs from the sales-history branch: 0 and 2 come before the
                        ' limit date, then the customer code.
                        StrParam = StrParam & vbTab & "0"
                        StrParam = StrParam & vbTab & "2"
                        StrParam = StrParam & vbTab & ComMjVariable.PubStrLimitMaxDate & ""
                        StrParam = StrParam & vbTab & Trim(txtCustomerCd.Text & "")
                        '顧客保険情報　受注件数
                        Call MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "CP8DB009.exe", StrParam, Me)
                End Select
                '顧客マスター　20100525　***************************************************

            Case TSM_13CustomerMap.Name
                ' The address is the plain concatenation of the prefecture, city, area and
                ' street-number boxes with no separators. Blank boxes simply drop out.
                Call ComMjMenuCtrl.S_OpenGoogleMap(txtPrefName.Text & txtCityName.Text & txtChoikiName.Text & txtBanchi.Text)

            Case TSM_21CustomerCarMnt.Name
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    ' KHK ignores this item. For DB, sender.name is resolved late-bound because
                    ' sender is typed Object.
                    Case EnuProduct.KHK
                        Exit Sub
                    Case EnuProduct.DB
                        '顧客車両メンテナンス
                        If Not ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                End Select
                '顧客マスター　20100525　***************************************************

            Case TSM_22CityCdChange.Name
                ' The modal dialog blocks this handler until it closes.
                frmCityChange.ShowDialog()

            Case TSM_23InportTextCustomeer.Name
                ' After the import dialog closes, ComFrmMsgDummy is shown modally, and then
                ' Activate brings this form forward again.
                frm_InportCust.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Call Activate()

            Case TSM_23InportTextCustomeerHelp.Name
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnuProduct.KHK
                        ' Each product opens its own help page name. Any other product value opens
                        ' nothing.
                        Call ComMjMenuCtrl.S_OpenInterNetURL("hhkhelp0001-03.html")
                    Case EnuProduct.DB
                        Call ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-03.html")
                End Select
                '顧客マスター　20100525　***************************************************

            Case TSM_24CheckBillKubun.Name
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnuProduct.KHK, EnuProduct.DB
                        ' The tab-joined parameters are discarded here, and StrParam is reused as
                        ' the multi-line confirmation text.
                        StrParam = ""
                        StrParam = StrParam & "請求区分が「請求先マスタに従う」に設定された顧客データの" & vbCrLf
                        StrParam = StrParam & "請求先マスタとの整合性チェックを行い、" & vbCrLf
                        StrParam = StrParam & "エラーが有ればテキストファイルに出力します。" & vbCrLf & vbCrLf
                        StrParam = StrParam & "チェックを開始しますか？"
                        ' P_CheckBillKubun3BillingCode(True) runs only when P_MsgYorN returns
                        ' True.
                        If ComMjMsgBox.P_MsgYorN(StrParam, 0, 1) = False Then
                            Exit Sub
                        End If
                        Call MjMyPrj.P_CheckBillKubun3BillingCode(True)
                End Select
                '顧客マスター　20100525　***************************************************


            Case TSM_25SetInitailValue.Name
                ' ShowInTaskbar is set before ShowDialog, so the modal window gets no taskbar
                ' button of its own.
                frmSetInitial.ShowInTaskbar = False
                frmSetInitial.ShowDialog()

            Case TSM_312LinkWS_Question.Name
                If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me)) Then
                    Exit Sub
                End If

            Case TSM_311LinkWS_SyriVanTop.Name
                ' Both product branches make the same call. A product value other than KHK or DB
                ' does nothing.
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnuProduct.KHK
                        If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name.ToString, Me)) Then
                            Exit Sub
                        End If
                    Case EnuProduct.DB
                        If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name.ToString, Me)) Then
                            Exit Sub
                        End If
                End Select
            Case TSM_32Help.Name
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnuProduct.KHK
                        If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me)) Then
                            Exit Sub
                        End If
                    Case EnuProduct.DB
                        If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me)) Then
                            Exit Sub
                        End If
                End Select
                '顧客マスター　20100525　***************************************************
            Case TSM_33LinkWS_OnlineHelp.Name
                '顧客マスター　20100525　**************************************
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnuProduct.KHK
                        If Not (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me)) Then
                            Exit Sub
                        End If
                    Case EnuProduct.DB
                        If (ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me)) Then

                        End If
                End Select
                '顧客マスター　20100525　***************************************************

        End Select

    End Sub
#End Region

    '請求区分(コンボボックス)が変更されたとき
    Private Sub CmbBillKubun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBillKubun.TextChanged
        ' TextChanged cannot be cancelled, so a failed check just returns.
        If P_CmbBillKubunAfterCheck() = False Then
            Exit Sub
        End If
    End Sub
    '請求区分(コンボボックス)のフォーカスが移動するとき
    Private Sub CmbBillKubun_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbBillKubun.Validating
        ' Setting e.Cancel keeps focus in the combo box until P_CmbBillKubunAfterCheck passes.
        If P_CmbBillKubunAfterCheck() = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Saves the current entry in a fixed order: validate, update, report, reload, lock, then
    ''' switch to inquiry mode. Each failure returns before the later steps, so a failed save leaves
    ''' the form in its editable mode.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        Dim P_RtnBln As Boolean
        Dim strMsg As String
        Dim strMsgTitle As String
        Dim intBtn As Integer

        ' F10 does nothing when the button is disabled, hidden or has a blank caption, so the key
        ' follows the button's on-screen state.
        If CmdFkey10.Enabled = False Or _
                CmdFkey10.Visible = False Or _
                Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If
        ' When P_DataCheck(0) fails, the label turns red and the mode is unchanged.
        P_RtnBln = P_DataCheck(0)
        If P_RtnBln = False Then
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = Color.Red
            Exit Sub
        End If

        lblInfo.Text = ""
        ' When the update fails, the user is told in red text and in a message box with title code
        ' "S" to retry or quit. The mode stays editable.
        P_RtnBln = P_Update()
        If P_RtnBln = False Then
            lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            lblInfo.ForeColor = Color.Red
            strMsg = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            strMsgTitle = "S"
            intBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMsgTitle, intBtn)
            Exit Sub
        End If

        lblInfo.Text = ""
        strMsg = ""

        ' Only mode 2 (add) and mode 3 (update) set a message. Any other mode leaves strMsg empty,
        ' so both the label and the closing box show blank text.
        Select Case ObjShtEntryMode
            Case 2 '追加モード
                strMsg = "追加 しました。"
            Case 3 '更新モード
                strMsg = "更新 しました。"
        End Select

        lblInfo.Text = strMsg
        lblInfo.ForeColor = System.Drawing.Color.Blue

        ' P_FormSet runs with PubStrSelectIndex1 before S_FormReadOnly(True) locks the fields.
        Call P_FormSet(ComMjVariable.PubStrSelectIndex1)

        Call S_FormReadOnly(True)

        ' The title is rebuilt from strFrmTitla each time, so the mode suffix is never appended
        ' twice.
        ObjShtEntryMode = 1 '照会モード
        Me.Text = strFrmTitla & " 照会 モード"

        strMsgTitle = "I"
        intBtn = 1
        ' The success box is shown last, after the form has been reloaded and locked.
        Call ComMjMsgBox.S_MsgBox(strMsg, strMsgTitle, intBtn)

    End Sub

    ''' <summary>
    ''' F10キーが押された時の動作を行う
    ''' </summary>
    ''' <param name="msg">Windows メッセージ。</param>
    ''' <param name="keyData">押されたキーを示す System.Windows.Forms.Keys の値の 1 つ。</param>
    ''' <returns>キーが処理された場合は true。それ以外の場合は false。</returns>
    ''' <remarks>ADD 20090508</remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                                ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F10 is intercepted here before the form's default command-key handling, and returning
        ' True marks it handled. Combinations such as Shift+F10 do not equal Keys.F10 and fall
        ' through.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        ' All other keys keep the base form's command-key handling.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
