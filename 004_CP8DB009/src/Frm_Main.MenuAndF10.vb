' Handles the main form's menu clicks and its F10 save key. A menu click first builds a
' tab-separated argument string from shared session values. Depending on the item, it then starts
' an external sales-history program, or reopens the data database after a maintenance screen and
' refills the affected combo boxes, or shows import and price dialogs. F10 validates the screen
' and writes the record to the stock-vehicle or customer-vehicle table, chosen by
' PubIntTargetData. It can then delete the source record of a move, and reloads the saved record
' read-only in view mode. ProcessCmdKey catches F10 before any focused control can handle it.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------
    'モジュール内で使用する変数を定義します
    '--------------------------------------------------
    '動作条件フラグ
    '------------------------------------
    'メニューコントロールクリック処理
    '------------------------------------
    Private Sub TSM__Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    )

        ' strCmd carries tab-separated fields in a fixed order: product ID, two user names, postal
        ' code, prefecture, city, demo flag, login ID and data path. The data path gets no
        ' trailing tab, so any field added later must bring its own leading tab, as the
        ' sales-history branch does.
        Dim strCmd As String

        '商品IDをセット
        strCmd = ComMjVariable.PubStr_ProductID & vbTab

        'ユーザー情報取得(*必ずしれ～っと引き継いでね*)
        strCmd = strCmd & ComMjVariable.PubStr_UserName1 & vbTab
        strCmd = strCmd & ComMjVariable.PubStr_UserName2 & vbTab
        strCmd = strCmd & ComMjVariable.PubStr_PostNo & vbTab
        strCmd = strCmd & ComMjVariable.PubStr_Pref & vbTab
        strCmd = strCmd & ComMjVariable.PubStr_City & vbTab

        'デモモード取得
        strCmd = strCmd & ComMjVariable.PubBlnDemo & vbTab 'デモSW
        strCmd = strCmd & ComMjVariable.PubStrUserId & vbTab 'ログインID

        'データパス
        strCmd = strCmd & ComMjVariable.PubStrDataPath & ""

        '事故前見通し期間のデータを最大日付で取得
        '16.03.18 EDIT START
        '設定前のチェック追加
        If (ComMjVariable.PubStrLimitMaxDate Is Nothing) = True Then
            ' A missing or non-date limit date is replaced with P_GetDayOfNow(0) before any branch
            ' reads it. Both checks run, so a value that is set but fails P_IsDate is also
            ' overwritten.
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If
        If MjComStringProc.P_IsDate(ComMjVariable.PubStrLimitMaxDate) = False Then
            ComMjVariable.PubStrLimitMaxDate = MjComStringProc.P_GetDayOfNow(0)
        End If
        '16.03.18 EDIT END

        'メニュー処理振り分け
        Dim strCmb1 As String
        Dim strCmb2 As String
        Dim objCmb As ComboBox
        ' The cast requires the sender to be a ToolStripMenuItem, otherwise it throws
        ' InvalidCastException. Each case compares against a menu item's Name, so renaming a
        ' designer item silently disables its branch.
        Select Case CType(sender, ToolStripMenuItem).Name
            Case TSM_11Hanbairireki.Name '人車システムからコールド機プロダクトID変更 2019/10/02
                '車台機メニューコントロール
                If Trim(txtShadaiBango.Text & "") = "" Then Exit Sub
                '人車区別による起動メニュー切り替え
                Select Case ComMjVariable.PubIntProductOfKind
                    ' Kind 2 and any kind other than 4 fall through without launching anything.
                    ' Only kind 4 starts HAN00010.exe.
                    Case 2 '人機
                    Case 4 'コールド機 16.08.18 ADD
                        ' Four fields are appended after the data path: the fixed "506", the limit
                        ' date, "1" and the trimmed chassis number. The blank-chassis check above
                        ' guarantees the last field is non-empty.
                        strCmd = strCmd & vbTab & "506" '商品ID変更 2019/10/02
                        strCmd = strCmd & vbTab & ComMjVariable.PubStrLimitMaxDate & ""
                        strCmd = strCmd & vbTab & "1"
                        strCmd = strCmd & vbTab & Trim(txtShadaiBango.Text & "")
                        '販売履歴メニュー起動
                        Call MjComFunc.S_OtherExeStartWait(ComMjVariable.PubStrCurrentPath & "HAN00010.exe", strCmd, Me)
                    Case Else
                End Select

            ' When the maintenance screen reports success, the data database is closed and
            ' reopened so the combo list is rebuilt from the edited table. The current combo text
            ' is saved first so it can be restored after the refill.
            Case TSM_21RinkuunMnt.Name
                '陸運局メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub
                'コンボボックスのバックアップ
                strCmb1 = ComMjComboBox.P_GetTextFrmComboBox(CmbRikuunKyoku.Text & "")
                'データベースをクローズ
                Call ComMjOLE.S_JetMdbCloseDataMdb()
                '再度データベースのオープンを行う
                If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                    '失敗
                    Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    ' If the reopen fails, the form closes instead of working on a closed
                    ' database.
                    Call Me.Close()
                Else
                    '成功
                    'コンボボックスのバックアップから検索してセット
                    objCmb = CmbRikuunKyoku
                    ' Each list is filled by the same helper. Only the first argument changes: 8
                    ' here, 2 for the transmission list and 1 for both displacement-unit lists.
                    Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(objCmb, 8, 5, 0, 0, ComboBoxStyle.DropDown)
                    'コンボボックス再セット
                    CmbRikuunKyoku = objCmb
                    'コードモードでコンボボックスを再選択
                    CmbRikuunKyoku.Text = strCmb1 & ""
                End If

            Case TSM_22HensokukiMnt.Name
                '変速機メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub
                'コンボボックスのバックアップ
                strCmb1 = ComMjComboBox.P_GetTextFrmComboBox(CmbHensokuki.Text & "")
                ' The combo backup must happen before this close, because the refill below
                ' replaces the list items.
                Call ComMjOLE.S_JetMdbCloseDataMdb()
                '再度データベースのオープンを行う
                If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                    Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    Call Me.Close()
                Else
                    '成功
                    'コンボボックスのバックアップから検索してセット
                    objCmb = CmbHensokuki
                    Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(objCmb, 2, 5, 0, 0, ComboBoxStyle.DropDown)
                    'コンボボックス再セット
                    CmbHensokuki = objCmb
                    'コードモードでコンボボックスを再選択
                    CmbHensokuki.Text = strCmb1 & ""
                End If

            ' The equipment, car-name and customer maintenance items only run the launch control.
            ' No combo is reloaded afterwards.
            Case TSM_23SobihinMnt.Name
                '装備品メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub
            Case TSM_24HaikiryoUnitMnt.Name
                '排気量単位メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub
                ' Here the database is closed before the two texts are saved. The texts come from
                ' the controls, not the database, so this order still works.
                Call ComMjOLE.S_JetMdbCloseDataMdb()
                'コンボボックスのバックアップ
                strCmb1 = ComMjComboBox.P_GetTextFrmComboBox(CmbHaikiryoUnit1.Text & "")
                strCmb2 = ComMjComboBox.P_GetTextFrmComboBox(CmbHaikiryoUnit2.Text & "")
                '再度データベースのオープンを行う
                If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                    Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    Call Me.Close()
                Else
                    '成功

                    'コンボボックスのバックアップから検索してセット
                    Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit1, 1, 5, 0, 0, ComboBoxStyle.DropDownList)
                    ' Both displacement-unit lists use DropDownList style, where Text cannot hold
                    ' an arbitrary value. Selection is therefore restored by index through
                    ' P_SearchComboTextDelCode9 for each saved text.
                    Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit2, 1, 5, 0, 0, ComboBoxStyle.DropDownList)
                    'コンボボックス再セット
                    CmbHaikiryoUnit1.SelectedIndex = ComMjComboBox.P_SearchComboTextDelCode9(CmbHaikiryoUnit1, strCmb1)
                    CmbHaikiryoUnit2.SelectedIndex = ComMjComboBox.P_SearchComboTextDelCode9(CmbHaikiryoUnit2, strCmb2)
                End If

            Case TSM_25CarNameMnt.Name
                '車名メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub
            Case TSM_26CustomerMnt.Name
                '顧客メンテナンス　
                '起動コントロール
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name, Me) = False Then Exit Sub

                ''外部アプリ登録メニュー　2016/07/07
            Case TSM_27_1InportCustCarText.Name
                ' After the import dialog closes, the dummy message form is shown modally, and
                ' then the main form is reactivated.
                Call frm_InportCar.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                Call Me.Activate()
                ''外部アプリ登録メニュー（オンラインヘルプ）　2017/12/21
            Case TSM_27_2InportCustCarTextOnLineHelp.Name
                ' The help page is opened by file name only; S_OpenInterNetURL supplies the rest
                ' of the address.
                ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-04.html")

                ''機種変換単価選択メニュー　2017/07/05
            Case TSM_28SalePriceConvert.Name
                '起動コントロール
                If MjMyPrj.PubIntTargetData <> 1 Then Exit Sub

                ' Price conversion runs only for target data 1 with no record on screen, meaning
                ' the key is blank or "0". The form must also not be in entry mode 2 or 3, and
                ' ObjBlnMenteAccount must be True.
                If Trim(txtCarIdKey.Text & "") = "0" Or Trim(txtCarIdKey.Text & "") = "" Then
                    '       何もしない
                Else
                    '画面上にデータが表示されていたら機能を実行できないようにする
                    Call ComMjMsgBox.S_MsgBox("画面上にデータが表示されている時には操作できません。", "S", 1)
                    Exit Sub
                End If
                If MjMyPrj.PubIntEntryMode = 2 Or MjMyPrj.PubIntEntryMode = 3 Then
                    Call ComMjMsgBox.S_MsgBox("入力中は操作できません。", "S", 1)
                ElseIf ObjBlnMenteAccount = False Then
                    Call ComMjMsgBox.S_MsgBox("操作権限がありません。", "S", 1)
                Else
                    Call frmChangeUnitPriceFromTax.ShowDialog()
                End If

        End Select
    End Sub

    '------------------------------------
    'Ｆキー処理
    '------------------------------------
    Private Sub S_CmdF10KeyRun()
        '
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        '必須入力チェック等
        If P_DataCheck(0) = False Then
            ' The save runs only when F10 is enabled, visible and labelled, and P_DataCheck(0)
            ' passes. Failure leaves the form and entry mode unchanged.
            Me.lblInfo.Text = "エラーがあります。"
            Me.lblInfo.ForeColor = Color.Red
            Exit Sub
        End If
        Me.lblInfo.Text = ""

        '-----------------------------------------------------------------------------------------------
        '更新処理
        Dim BlnHand As Boolean
        ' Target 1 writes the stock-vehicle table, and any other value writes the customer-vehicle
        ' table. The same two routines are reused below with a source ID for move deletions.
        If MjMyPrj.PubIntTargetData = 1 Then
            BlnHand = P_UpdateTblDtZaikoCar(0)
        Else
            BlnHand = P_UpdateTblMfCustomerCarNew(0)
        End If
        '更新された場合の再表示
        If BlnHand = False Then
            '更新失敗
            Me.lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            Me.lblInfo.ForeColor = Color.Red
            '
            Call ComMjMsgBox.S_MsgBox("更新エラーが発生しました。 再度更新要求するか中止終了して下さい。", "S", 1)
            Exit Sub
        Else
            Me.lblInfo.Text = ""
        End If

        '20111129
        '更新されると画面クリアされるためメッセージ予め設定しておく
        Dim strErrMsg As String = ""
        ' The success text is captured before the screen is cleared and reloaded. Modes other than
        ' 2 or 3 leave strErrMsg empty.
        Select Case MjMyPrj.PubIntEntryMode
            Case 2
                Me.lblInfo.Text = "追加 しました。"
                strErrMsg = "追加 しました。" & vbCrLf & vbCrLf
            Case 3
                Me.lblInfo.Text = "更新 しました。"
                strErrMsg = "更新 しました。" & vbCrLf & vbCrLf
        End Select
        '20111129

        '<ADD 2010/09/28 *ST*>
        '移動処理　移動元データを削除.
        If MjMyPrj.PubIntEntryMode = 2 And ObjIntIdouMotoCarId <> 0 Then
            ' A move is an add (mode 2) with a nonzero source ID, and its source sits in the other
            ' table. Example: a stock record added from customer car 123, confirmed by the user,
            ' sets mode 4 and calls P_UpdateTblMfCustomerCarNew(123). A failed delete is only
            ' reported; the new record stays.
            If MjMyPrj.PubIntTargetData = 1 Then
                If ComMjMsgBox.P_MsgYorN("移動元の顧客車両データを削除します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
                    strErrMsg = strErrMsg & "移動元の顧客車両データを残しました。" & vbCrLf & "必要に応じて顧客車両メンテナンスジョブで削除して下さい。" & vbCrLf
                Else
                    ' Mode 4 must be set before the update call, because that routine runs off
                    ' PubIntEntryMode.
                    MjMyPrj.PubIntEntryMode = 4
                    BlnHand = P_UpdateTblMfCustomerCarNew(ObjIntIdouMotoCarId)
                    If BlnHand = True Then
                        strErrMsg = strErrMsg & "移動元の顧客車両データを削除しました。" & vbCrLf
                    Else
                        strErrMsg = strErrMsg & "移動元の顧客車両データを削除に失敗しました。" & vbCrLf
                    End If
                End If
            Else
                If ComMjMsgBox.P_MsgYorN("移動元の仕入車両データを削除します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
                    strErrMsg = strErrMsg & "移動元の仕入車両データを残しました。" & vbCrLf & "必要に応じて仕入車両メンテナンスジョブで削除して下さい。" & vbCrLf
                Else
                    MjMyPrj.PubIntEntryMode = 4
                    BlnHand = P_UpdateTblDtZaikoCar(ObjIntIdouMotoCarId)
                    If BlnHand = True Then
                        strErrMsg = strErrMsg & "移動元の仕入車両データを削除しました。" & vbCrLf
                    Else
                        strErrMsg = strErrMsg & "移動元の仕入車両データを削除に失敗しました。" & vbCrLf
                    End If
                End If
            End If
        End If

        'ラベルの表示色を変える
        Me.lblInfo.ForeColor = Color.Blue

        '更新後のメッセージ
        Call ComMjMsgBox.S_MsgBox(strErrMsg, "I", 1)
        '<ADD 2010/09/28 *ED*>

        ComMjVariable.PubStrSelectIndex1 = Me.txtCarIdKey.Text

        'コンボリストを再設定する
        Call S_SettingComboList()

        '画面クリア
        Call S_FormClear(True)

        '全てTextBox項目ReadOnlyでロック
        Call S_FormReadOnly(True)

        ' The key is copied to PubStrSelectIndex1 before S_FormClear, so the saved record can
        ' still be reloaded by that ID after the text box is wiped.
        If MjMyPrj.PubIntTargetData = 1 Then
            BlnHand = P_FormSetTblDtZaikoCar(ComMjVariable.PubStrSelectIndex1)
        Else
            BlnHand = P_FormSetTblMfCustomerCarNew(ComMjVariable.PubStrSelectIndex1)
        End If

        If BlnHand = False Then
            '表示処理エラー
            Call ComMjMsgBox.S_MsgBox("データ表示エラー", "S", 1)
            Exit Sub
        End If

        ' View mode 1 is set only after a successful reload. If the reload fails, the method
        ' returns early, and after a move deletion the mode stays at 4.
        MjMyPrj.PubIntEntryMode = 1
        Me.Text = strFrmTitla & " 照会 モード"

        '照会モードに
        MjMyPrj.PubIntEntryMode = 1
        Me.Text = strFrmTitla & " 照会 モード"
    End Sub

    '------------------------------------------------------------
    'キー操作のオーバーライト
    'ファンクション名：Protected Overrides Function ProcessCmdKey
    '機能　　　　　　：キー操作のオーバーライト
    '------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        'Ｆキーは本前で捕捉する
        If keyData = Keys.F10 Then
            ' Returning True marks F10 as handled, so the focused control never receives it. All
            ' other keys go to the base implementation.
            Call S_CmdF10KeyRun()
            Return True
        End If
        '
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
