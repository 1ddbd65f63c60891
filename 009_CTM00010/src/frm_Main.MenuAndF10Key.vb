' Handles the main form's menu commands and the F10 update key. A menu click first builds a
' tab-separated parameter string from shared ComMjVariable settings and makes sure
' PubStrLimitMaxDate holds a date. It then dispatches on the clicked item's Name to start an
' external program, open a dialog or help page, or hand off to ComMjMenuCtrl. F10 is caught in
' ProcessCmdKey and runs S_CmdF10KeyRun, which validates, saves, reloads the record and moves
' ObjShtEntryMode to 1 (inquiry mode). The bill-kind combo handlers share
' P_CmbBillKubunAfterCheck.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Security.Cryptography

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "クラス変数定義"

#End Region

    '概要 : 提携情報操作メニューＣｌｉｃｋ
    '引数 : sender     : コントロールのインスタンス
    '       e          : イベント
    Private Sub ToolStripMenu_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles TSM_11Hanbairireki.Click, _
                    TSM_12CustomerCar.Click, _
                    TSM_21CustomerCarMnt.Click, _
                    TSM_311LinkWS_SyriVanTop.Click, _
                    TSM_312LinkWS_Question.Click, _
                    TSM_32Help.Click, _
                    TSM_33LinkWS_OnlineHelp.Click, _
                    TSM_22CityCdChange.Click, _
                    TSM_23InportTextCustomeer.Click, _
                    TSM_23InportTextCustomeerHelp.Click, _
                    TSM_24CheckBillKubun.Click, _
                    TSM_13CustomerMap.Click, _
                    TSM_25SetInitailValue.Click

        ' strParm holds nine base fields joined by vbTab, and the last one (the data path) has no
        ' trailing tab, so every branch puts vbTab before each field it adds. For example, a HAN
        ' sales-history launch sends base fields, then "515", the limit date, "2" and the customer
        ' code.
        Dim strParm As String

        strParm = ComMjVariable.PubStr_ProductID & vbTab                '使用プロダクトＩＤ
        strParm = strParm & ComMjVariable.PubStr_UserName1 & vbTab      '会社名称
        strParm = strParm & ComMjVariable.PubStr_UserName2 & vbTab      '使用者名称
        strParm = strParm & ComMjVariable.PubStr_PostNo & vbTab         '郵便番号
        strParm = strParm & ComMjVariable.PubStr_Pref & vbTab           '県名
        strParm = strParm & ComMjVariable.PubStr_City & vbTab           '市名
        ' Option Strict is Off, so the Boolean is turned into its text form ("True" or "False")
        ' when concatenated.
        strParm = strParm & ComMjVariable.PubBlnDemo & vbTab            'プログラムデモフラグ
        strParm = strParm & ComMjVariable.PubStrUserId & vbTab          'ログオンユーザーＩＤ
        strParm = strParm & ComMjVariable.PubStrDataPath & _
                            "" 'データパス

        ' Both an unset value and a non-date value fall back to today's date from
        ' P_GetDayOfNow(0). This runs on every menu click, even for items that never send the
        ' date.
        If ComMjVariable.PubStrLimitMaxDate Is Nothing Then
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If
        If MjComStringProc.P_IsDate(ComMjVariable.PubStrLimitMaxDate) = False Then
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If

        ' Items are matched by Name rather than by reference. Every event wired to this handler
        ' comes from a ToolStripMenuItem, so the DirectCast holds.
        Dim strName As String = DirectCast(sender, ToolStripMenuItem).Name
        Select Case strName
            '// 販売履歴
            '// 販売履歴起動
            Case TSM_11Hanbairireki.Name
                ' Appending "" turns a Nothing Text into an empty string, so a blank or missing
                ' customer code ends the click without any message.
                If Trim(txtCustomerCd.Text & "") = "" Then Exit Sub
                ' Both product kinds start HAN00010.exe, but with a different profile number and a
                ' different mode field ("2" or "1"). Any other product kind does nothing.
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        strParm = strParm & vbTab & "515"        '起動メニュープロファイルナンバー'
                        strParm = strParm & vbTab & ComMjVariable.PubStrLimitMaxDate & ""        '01.limtMaxDate

                        '//１．Ｎｏｍａｌ ２．ＲｕｎＴｉｍｅ
                        strParm = strParm & vbTab & "2"            '2
                        strParm = strParm & vbTab & Trim((txtCustomerCd.Text & "")) '顧客ｺｰﾄﾞ（入力時）
                        MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "HAN00010" & ".exe", strParm, Me)
                    Case EnmPubProductType.TCS
                        strParm = strParm & vbTab & "505"        '起動メニュープロファイルナンバー'
                        strParm = strParm & vbTab & ComMjVariable.PubStrLimitMaxDate & ""        '01.limtMaxDate
                        strParm = strParm & vbTab & "1"
                        strParm = strParm & vbTab & Trim((txtCustomerCd.Text & "")) '顧客ｺｰﾄﾞ（入力時）
                        MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "HAN00010" & ".exe", strParm, Me)
                End Select

                '// 車両履歴
                '// 車両履歴起動
            Case TSM_12CustomerCar.Name
                ' For HAN this item does nothing. For TCS, CP8DB009.exe receives its fields in a
                ' different order: "0", "2", the date, then the code.
                If Trim(txtCustomerCd.Text & "") = "" Then Exit Sub
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        Exit Sub
                    Case EnmPubProductType.TCS
                        strParm = strParm & vbTab & "0"
                        strParm = strParm & vbTab & "2"
                        strParm = strParm & vbTab & ComMjVariable.PubStrLimitMaxDate & ""        '01.limtMaxDate
                        strParm = strParm & vbTab & Trim((txtCustomerCd.Text & "")) '顧客ｺｰﾄﾞ（入力時）
                        MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "CP8DB009" & ".exe", strParm, Me)
                End Select
                '**マップ
            Case TSM_13CustomerMap.Name
                ' The four address parts are joined with no separator, in the order prefecture,
                ' city, choiki, banchi.
                ComMjMenuCtrl.S_OpenGoogleMap( _
                          txtPrefName.Text + _
                          txtCityName.Text + _
                          txtChoikiName.Text + _
                          txtBanchi.Text)

                '// 得意先マスタメンテナンス
            Case TSM_21CustomerCarMnt.Name
                ' Only TCS reaches P_GlobalMenuControlStart. Both outcomes of that call exit, so
                ' its return value does not change what happens next.
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                    Case EnmPubProductType.TCS
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                End Select

            Case TSM_22CityCdChange.Name

                frmCityChange.ShowDialog()

            Case TSM_23InportTextCustomeer.Name
                ' After the import dialog closes, ComFrmMsgDummy is shown modally and then this
                ' form is activated again, bringing it back to the front.
                frm_InportCust.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Activate()

            Case TSM_23InportTextCustomeerHelp.Name
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        ' The help page name depends on the product kind, and other kinds open
                        ' nothing.
                        ComMjMenuCtrl.S_OpenInterNetURL("hhkhelp0001-03.html")
                        Exit Sub
                    Case EnmPubProductType.TCS
                        ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-03.html")
                        Exit Sub
                End Select
            Case TSM_24CheckBillKubun.Name
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN, EnmPubProductType.TCS
                        ' strParm is reused here as the confirmation text, so the launch
                        ' parameters built above are thrown away. The second button is the
                        ' default, and a False answer cancels before
                        ' P_CheckBillKubun3BillingCode(True) runs.
                        strParm = ""
                        strParm = strParm & "請求区分が「請求先マスタに従う」に設定された顧客データの" & vbCrLf
                        strParm = strParm & "請求先マスタとの整合性チェックを行い、" & vbCrLf
                        strParm = strParm & "エラーが有ればテキストファイルに出力します。" & vbCrLf & vbCrLf
                        strParm = strParm & "チェックを開始しますか？"
                        If ComMjMsgBox.P_MsgYorN(strParm, EnmYesOrNo.No, EnmMB.MB_DEFBUTTON2) = False Then
                            Exit Sub
                        End If
                        Call MjMyPrj.P_CheckBillKubun3BillingCode(True)
                    Case Else
                        Exit Sub
                End Select
            Case TSM_25SetInitailValue.Name

                ' The dialog is kept off the taskbar before it is shown modally.
                frmSetInitial.ShowInTaskbar = False
                frmSetInitial.ShowDialog()

                '// 連携アプリケーション
            Case TSM_312LinkWS_Question.Name
                ' This item goes to P_GlobalMenuControlStart whatever the product kind is. The
                ' 311, 32 and 33 items do so only for HAN or TCS, through identical branches.
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                    Exit Sub
                End If
                Exit Sub

            Case TSM_311LinkWS_SyriVanTop.Name
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name.ToString(), Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                    Case EnmPubProductType.TCS
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name.ToString(), Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                End Select

                '// ヘルプファイル
            Case TSM_32Help.Name
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                    Case EnmPubProductType.TCS
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                End Select
                Exit Sub

            Case TSM_33LinkWS_OnlineHelp.Name
                Select Case ComMjVariable.PubIntProductOfKind
                    Case EnmPubProductType.HAN
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                    Case EnmPubProductType.TCS
                        If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) Then
                            Exit Sub
                        End If
                        Exit Sub
                End Select
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' The check runs on every text change, but its result changes nothing here because the Sub
    ''' ends either way.
    ''' </summary>
    Private Sub CmbBillKubun_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBillKubun.TextChanged
        If Not P_CmbBillKubunAfterCheck() Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Setting Cancel keeps focus in the combo until P_CmbBillKubunAfterCheck passes.
    ''' </summary>
    Private Sub CmbBillKubun_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbBillKubun.Validating
        If Not P_CmbBillKubunAfterCheck() Then
            e.Cancel = True
        End If
    End Sub
    Private Sub S_CmdF10KeyRun()

        ' F10 is ignored when the button is disabled, hidden or has a blank caption. Or evaluates
        ' all three tests, and Text & "" covers Nothing.
        If CmdFkey10.Enabled = False Or _
            CmdFkey10.Visible = False Or _
            (Trim(CmdFkey10.Text & "") = "") Then
            Exit Sub
        End If

        '入力チェック
        If P_DataCheck(0) = False Then
            ' A failed check leaves the data and the mode unchanged and shows only the red label.
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = Color.Red
            Exit Sub
        End If

        lblInfo.Text = ""

        '更新ロジック

        If P_Update() = False Then
            ' On a save failure the mode is not reset, so the user can press F10 again or cancel.
            lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            lblInfo.ForeColor = Color.Red

            ComMjMsgBox.S_MsgBox("更新エラーが発生しました。 再度更新要求するか中止終了して下さい。", "S", 1)
            Exit Sub
        End If

        lblInfo.Text = ""

        Dim StrMsg As String

        StrMsg = ""

        ' The mode is read here, before it is set to 1 further down. A value of 2 means added and
        ' 3 means updated. Any other value leaves StrMsg empty, and that empty text goes to both
        ' the label and S_MsgBox.
        Select Case ObjShtEntryMode
            Case 2      '新規追加完了時
                StrMsg = "追加 しました。"

            Case 3      '修正更新完了時
                StrMsg = "更新 しました。"

        End Select

        lblInfo.Text = StrMsg
        lblInfo.ForeColor = Color.Blue

        ' The record is reloaded by PubStrSelectIndex1 and the fields are locked before the form
        ' switches to inquiry mode and the title is changed.
        Call P_FormSet(ComMjVariable.PubStrSelectIndex1)
        Call S_FormReadOnly(True)

        '照会モードへ変更
        ObjShtEntryMode = 1
        Me.Text = strFrmTitla & " 照会 モード"

        ' The message box appears only after the form is already in inquiry mode.
        ComMjMsgBox.S_MsgBox(StrMsg, "I", 1)
    End Sub
    '概要 : Ｆ１０キーによる更新処理を実行する。
    '       このイベントは、上流フォームで KeyPress.msg を false に設定しても発生する。
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F10 is consumed here, before the focused control sees it. True is returned even when
        ' S_CmdF10KeyRun exits early, so the base class never processes F10. All other keys go to
        ' MyBase.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


End Class
