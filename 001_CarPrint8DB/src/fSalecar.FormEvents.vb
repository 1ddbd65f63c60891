' Handles the events of the sale-car settings form: it wires buttons and function keys to their
' actions, prepares the fields on load, and tidies each field's value when the user leaves it.
' Load sets the tab order and fills the combo boxes. It then sets ObjBlnCheck from PubIntJobMode,
' Cancel can clear it, and FormClosing reads it to decide whether to validate and call P_Update.
' Focus handlers select text and set the IME mode for each field. Leave handlers format numbers
' and dates, and when the model and class numbers are entered they offer to fill the car fields
' from a master record. Option Compare Text makes the string comparisons below, including the
' control-name Select Case tests, case-insensitive.
Option Compare Text

Imports CarPrint8DB.ComMjVariable '追加 2021/04/22 ok

Partial Friend Class fSalecar
    Inherits System.Windows.Forms.Form

    '*********************************************************************************
    '処　理　名：閉じる処理
    '関　数　名：CmdExit_Click
    '*********************************************************************************
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        ' Close raises FormClosing, so when ObjBlnCheck is True this validates and saves. If
        ' P_DataCheck fails, the close is cancelled and the form stays open.
        Close()
    End Sub

    '*********************************************************************************
    '処　理　名：キャンセルボタン処理
    '関　数　名：CmdCancel_Click
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：キャンセルボタン押下処理
    '*********************************************************************************
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ' fSalecar_KeyDown calls this directly on F9, so this guard stops the hidden button's
        ' action from running through the key.
        If CmdCancel.Visible = False Then Exit Sub

        '閉じる
        If ComMjMsgBox.P_MsgYorN2("入力値を反映せずに終了しますが、よろしいですか？", 1, 1, 1) <> 0 Then
            ' Any nonzero answer from the prompt keeps the form open with ObjBlnCheck unchanged.
            ' On confirmation, ObjBlnCheck is cleared below so that FormClosing skips P_DataCheck
            ' and P_Update, which discards the edits.
            Exit Sub
        End If

        '更新、登録判定
        ObjBlnCheck = False

        'クローズ
        Me.Close()
    End Sub

    '*********************************************************************************
    '処　理　名：車台番号取得処理
    '関　数　名：CmdGetShadaiHead_Click
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：車台番号取得ボタン押下処理
    '*********************************************************************************
    Private Sub CmdGetShadaiHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGetShadaiHead.Click
        ' F3 reaches this handler even when the button is disabled, hence the check. The
        ' frame-number box is then overwritten with the value P_GetShadaiNoHeadFrmKatashiki
        ' derives from the current txtKatashiki text.
        If Me.CmdGetShadaiHead.Enabled = False Then Exit Sub
        '車台番号-------------------------------------------------------------
        txtShadaiBango.Text = MjComTranslator.P_GetShadaiNoHeadFrmKatashiki(txtKatashiki.Text)
    End Sub

    '*********************************************************************************
    '処　理　名：在庫車両情報表示処理
    '関　数　名：CmdGetZaikoCar_Click
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：「在庫車両から」押下処理
    '*********************************************************************************
    Private Sub CmdGetZaikoCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGetZaikoCar.Click
        ' Shared by the button and the F5 key; the work is done in S_GetZaikoCarInformation.
        Call S_GetZaikoCarInformation() 'S5_8
    End Sub

    '*********************************************************************************
    '処　理　名：ボタン取消処理
    '関　数　名：CmdClear_Click
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：ボタン取消押下処理
    '*********************************************************************************
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        ' Delegates entirely to S_ClearGetZaikoCar; no key is mapped to it in fSalecar_KeyDown.
        Call S_ClearGetZaikoCar() 'S5_9
    End Sub

    ''' <summary>
    ''' The menu item passes its own name and this form to the shared menu dispatcher, which decides
    ''' what to open.
    ''' </summary>
    Private Sub hRecycle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hRecycle.Click
        ' The string must match the name ComMjMenuCtrl expects for this item.
        Call ComMjMenuCtrl.P_GlobalMenuControlStart("hRecycle", Me)
    End Sub

    '*********************************************************************************
    '処　理　名：フォームクロージング
    '関　数　名：
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：フォームを閉じるときの処理
    '*********************************************************************************
    Private Sub fSalecar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''キー入力チェック
        ''20180720↓
        ''fsalecar表示中 且つ、 顧客登録と店頭商談タブが×の場合
        ''新規登録処理（＝残留している処理をＤＢへ登録する）をスキップする。
        If Me.P_CheckChange() = False Then Exit Sub


        ' ObjBlnCheck is True only when Load saw job mode 2 or 3 and Cancel has not cleared it
        ' since. When P_CheckChange returns False, the step above leaves before this test, so
        ' nothing is checked or saved.
        If ObjBlnCheck = True Then
            '＜終了＞
            '入力チェック
            If P_DataCheck() = False Then
                ' Setting Cancel keeps the form open after a failed P_DataCheck, so P_Update never
                ' runs on invalid input and FormClosed does not fire.
                e.Cancel = True
                Exit Sub
            End If

            '更新処理
            P_Update()

        End If

    End Sub

    '*********************************************************************************
    '処　理　名：フォームクローズ
    '関　数　名：fSalecar_FormClosed
    '引　数　　：なし
    '戻り値　　：なし
    '処理説明　：フォームクローズ
    '*********************************************************************************
    Private Sub fSalecar_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed fires only for a close that was not cancelled, so the form is disposed only
        ' after any save in FormClosing has finished.
        Me.Dispose()
    End Sub

    '*********************************************************************************
    '処　理　名：コマンドキー処理
    '関　数　名：fSalecar_KeyDown
    '機能説明　：Function,Controlキー取得
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：F1～ESCまでの以外使用不可
    '*********************************************************************************
    Private Sub fSalecar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key code alone, with modifier bits stripped; for example, F5 gives Keys.F5 whether
        ' or not Ctrl is held.
        Dim KeyCodeConst As Short = e.KeyCode
        ' The modifier flags sit in the high word of KeyData, so integer division by &H10000
        ' leaves 1 for Shift, 2 for Ctrl and 4 for Alt, added together. For example, Shift+F3
        ' gives 1, Ctrl+F5 gives 2 and Ctrl+Shift+F5 gives 3.
        Dim ShiftConst As Short = CShort(e.KeyData \ &H10000) ' Shift キーの状態を取得
        Dim CtrlMask As Short
        ' This is an exact comparison, so Ctrl combined with Shift or Alt does not count as Ctrl.
        ' Such keys fall to the unmodified branch, where ShiftConst is nonzero.
        If e.Modifiers = Keys.Control Then
            CtrlMask = 1 'Ctrl
        Else
            CtrlMask = 0
        End If
        '■[Ctrl]キーが押されていない場合
        If CtrlMask = 0 Then
            ' Only bare function keys reach the action cases. Empty cases do nothing and leave
            ' e.Handled False, so the key still reaches the focused control.
            If ShiftConst = 0 Then
                'ファンクションキーの場合
                Select Case KeyCodeConst
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3 '車台番号取得
                        ' The KeyEventArgs are passed on as the handler's EventArgs; the called
                        ' handler does not read them.
                        Call CmdGetShadaiHead_Click(Me.CmdGetShadaiHead, e)
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5 '在庫車両から
                        ' F5 acts as the "from stock vehicle" button and, unlike F3, has no
                        ' enabled check here.
                        Call CmdGetZaikoCar_Click(Me.CmdGetZaikoCar, e)
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9 'キャンセル
                        ' F9 runs the cancel confirmation, which returns at once when CmdCancel is
                        ' hidden.
                        Call CmdCancel_Click(Me.CmdCancel, e)
                    Case System.Windows.Forms.Keys.F10
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12 '閉じる
                        ' F12 closes the form through the normal path, so FormClosing's check and
                        ' save still apply.
                        Call CmdExit_Click(Me.CmdExit, e)

                End Select
            Else
                ' Reached for Shift, Alt or any combination of modifiers other than Ctrl alone;
                ' none of these keys has an action.
                Select Case KeyCodeConst
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                End Select
            End If
        Else
            '■[Ctrl]キーが押されている場合
            Select Case KeyCodeConst
                Case System.Windows.Forms.Keys.F11 ' F11キーが押された時の処理
                Case System.Windows.Forms.Keys.F12 'F12
                Case System.Windows.Forms.Keys.F1
                Case System.Windows.Forms.Keys.F2
                Case System.Windows.Forms.Keys.F3
                Case System.Windows.Forms.Keys.F4
                Case System.Windows.Forms.Keys.F5
                    ' Ctrl+F5 is the only Ctrl shortcut with an action.
                    Call S_SetFromNrkHojoPre()
                Case System.Windows.Forms.Keys.F6
                Case System.Windows.Forms.Keys.F7
                Case System.Windows.Forms.Keys.F8
                Case System.Windows.Forms.Keys.F9
                Case System.Windows.Forms.Keys.F10
            End Select
        End If
    End Sub

    '*********************************************************************************
    '処　理　名：フォームロード
    '関　数　名：fSalecar_Load
    '機能説明　：フォーム読込初期処理
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub fSalecar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = "販売車両設定"

        ' Running counter for the tab indexes below; each line assigns it and then increments it.
        Dim i As Integer = 0

        ' Without KeyPreview, the function keys would go only to the focused control and
        ' fSalecar_KeyDown would never see them.
        Me.KeyPreview = True

        'タブオーダーセット
        CmbShinChuKbn.TabIndex = i : i += 1            '新中区分
        ' CmbShinChuKbn took index 0 on the line above. The order of these lines is the Tab order,
        ' and S_EnterKeyToNextControl follows it for the Enter key too.
        txtKatashikiNo.TabIndex = i : i += 1           '型式
        txtRuibetsuNo.TabIndex = i : i += 1            '類別
        txtCarShamei.TabIndex = i : i += 1             '車名
        txtCarShashu.TabIndex = i : i += 1             '車種
        txtGrade.TabIndex = i : i += 1                 'その他１
        txtHaikiryo.TabIndex = i : i += 1              '排気量
        CmbHaikiryoUnit.TabIndex = i : i += 1              '排気量単位
        txtHaikiryo2.TabIndex = i : i += 1              '排気量2
        CmbHaikiryoUnit2.TabIndex = i : i += 1              '排気量単位2
        txtColor.TabIndex = i : i += 1                 '色
        txtDoor.TabIndex = i : i += 1                  'ドア
        CmbHensokuki.TabIndex = i : i += 1             '変速機
        txtKatashiki.TabIndex = i : i += 1             '形式
        txtGendokiKatashiki.TabIndex = i : i += 1      '原動機
        txtSobihin.TabIndex = i : i += 1               '装備品
        txtSharyoHontaiKin.TabIndex = i : i += 1       '車両本体
        txtJidoushaShtokuTaxkin.TabIndex = i : i += 1  '自動車取得税
        txtHikazeiYobiNm4.TabIndex = i : i += 1            '預り項目
        txtHikazeiYobiKin4.TabIndex = i : i += 1           '預り金額
        CmbRikuunKyoku.TabIndex = i : i += 1           '陸運局（足立など）
        txtNumber1.TabIndex = i : i += 1               '車台番号１
        txtNumberKigo.TabIndex = i : i += 1            '車台番号記号
        txtNumber2.TabIndex = i : i += 1               '車台番号２
        txtShadaiBango.TabIndex = i : i += 1           '車台番号
        CmbGengo.TabIndex = i : i += 1                 '年式－２年
        txtNenshiki_Katashiki.TabIndex = i : i += 1    '年式－型式（年）
        txtSokoKyori.TabIndex = i : i += 1             '走行距離
        txtShakenYukoKigen.TabIndex = i : i += 1       '車検有効(年月)期間
        CmbTenkenboUmu.TabIndex = i : i += 1           '点検簿
        CmbSiyoKubun.TabIndex = i : i += 1             '私用/業務区分
        ' The last field takes 31 with no increment. A new field is inserted by adding a line at
        ' its place in this sequence; the indexes after it shift up by themselves.
        CmbShuHukuUmu.TabIndex = i                      '修復有無

#Region "キーオペレーションのみの項目にMasterPage側共通サブルーチンをセットする"
        ' These combo boxes are filled from fixed lists in shared routines, for fields chosen by
        ' key operation only.
        Call S_SetComboBox_ConstGengo(CmbGengo)                            '2018.12.26
        Call S_SetComboBox_ConstShinChu(CmbShinChuKbn)              '新中区分
        Call S_SetComboBox_ConstShiyouKubun(CmbSiyoKubun)           '私用/業務区分
#End Region

#Region "直接入力も可能にする"
        ' These combo boxes are filled for fields where typed entry is also allowed.
        Call S_SetComboBox_TenkenboUmu(CmbTenkenboUmu)              '点検簿有無
        Call S_SetComboBox_ShuHukuUmu(CmbShuHukuUmu)                '修復有無
        ' DropDown lets the user type a gear-type value that is not in the list; ComboBox_Leave
        ' then shortens that text.
        Call S_SetComboBox_TblMfCarEtc(CmbHensokuki, 2, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)    '変速機
        ' The unit combo boxes use DropDownList, so only listed entries can be chosen.
        Call S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit, 1, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)      '排気量単位
        Call S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit2, 1, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)      '排気量2単位
        ' The transport-office combo box accepts typed text, which is why it gets the Hiragana IME
        ' mode and the length cut on Leave.
        Call S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)   '陸運局
#End Region

        ''フォームセット
        If P_FormSet() <> True Then
            ' A P_FormSet failure is only reported; loading continues with whatever the form
            ' holds.
            Call ComMjMsgBox.S_MsgBox("P_FormSetError", "S", 1)
        End If

        ''更新モードから来ていればＯＫ
        If PubIntJobMode = 2 Or PubIntJobMode = 3 Then
            Call S_SetEnabled(True)
            ObjBlnCheck = True
        Else
            Call S_SetEnabled(False)
            ObjBlnCheck = False '編集されてない
        End If

        '必要であれば排気量２を表示する（2018.12.12迄は片方表示）
        If PubBlnHaikiryo2 = False Then
            ' Hidden controls cannot take focus, so Tab and Enter skip the second displacement
            ' field when it is turned off.
            txtHaikiryo2.Visible = False
            lblHaikiryo2.Visible = False
            CmbHaikiryoUnit2.Visible = False
        End If
    End Sub

    '*********************************************************************************
    '処　理　名：すべて選択
    '関　数　名：S_TextBoxSelectAll
    '機能説明　："Text"テキストボックスの内容をすべて選択する
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtJidoushaShtokuTaxkin.Enter, txtSharyoHontaiKin.Enter, txtSokoKyori.Enter, txtKatashikiNo.Enter, txtRuibetsuNo.Enter, txtDoor.Enter, txtCarShamei.Enter, txtCarShashu.Enter, txtGrade.Enter, txtHaikiryo.Enter, txtColor.Enter, txtKatashiki.Enter, txtSobihin.Enter, txtNumber1.Enter, txtNumberKigo.Enter, txtNumber2.Enter, txtShadaiBango.Enter, txtNenshiki_Katashiki.Enter, txtShakenYukoKigen.Enter, txtHikazeiYobiNm4.Enter, txtHikazeiYobiKin4.Enter, txtHaikiryo2.Enter, txtGendokiKatashiki.Enter
        ' The cast is valid because every event in the Handles list belongs to a TextBox.
        Dim objWK As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)

        ''全選択
        Call objWK.SelectAll()

    End Sub

    '*********************************************************************************
    '処　理　名：ＩＭＥ制御
    '関　数　名：TextBox_IME_CONTROL_GotFocus
    '機能説明　："TextBox"テキストボックスのIME制御を行う
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJidoushaShtokuTaxkin.GotFocus, txtSharyoHontaiKin.GotFocus, txtSokoKyori.GotFocus, txtKatashikiNo.GotFocus, txtRuibetsuNo.GotFocus, txtDoor.GotFocus, txtCarShamei.GotFocus, txtCarShashu.GotFocus, txtGrade.GotFocus, txtHaikiryo.GotFocus, txtColor.GotFocus, txtKatashiki.GotFocus, txtSobihin.GotFocus, txtNumber1.GotFocus, txtNumberKigo.GotFocus, txtNumber2.GotFocus, txtShadaiBango.GotFocus, txtNenshiki_Katashiki.GotFocus, txtShakenYukoKigen.GotFocus, txtHikazeiYobiNm4.GotFocus, txtHikazeiYobiKin4.GotFocus, txtHaikiryo2.GotFocus, txtGendokiKatashiki.GotFocus
        '20160309 s 型式と原動機はＩＭＥオフ

        Dim objWK As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        ''数字系
        Select Case CType(sender, System.Windows.Forms.TextBox).Name
            ' Numeric fields, such as amounts, counts, dates and the model and class numbers, get
            ' the IME disabled so digits go in directly.
            Case _
                txtHaikiryo.Name, _
                txtDoor.Name, _
                txtSharyoHontaiKin.Name, _
                txtJidoushaShtokuTaxkin.Name, _
                txtNumber1.Name, _
                txtNumber2.Name, _
                txtNenshiki_Katashiki.Name, _
                txtSokoKyori.Name, _
                txtShakenYukoKigen.Name, _
                txtKatashikiNo.Name, _
                txtRuibetsuNo.Name, _
                txtHaikiryo2.Name, _
                txtHikazeiYobiKin4.Name

                ' Disable turns off the IME for the control entirely; the mode is set again on
                ' every focus, so a change made elsewhere does not persist.
                objWK.ImeMode = System.Windows.Forms.ImeMode.Disable

                '日本語入力
            Case _
                txtColor.Name, _
                txtSobihin.Name, _
                CmbRikuunKyoku.Name, _
                txtNumberKigo.Name, _
                txtHikazeiYobiNm4.Name
                ' Free-text fields such as color, equipment and the number-plate kana open in
                ' Hiragana input.
                objWK.ImeMode = System.Windows.Forms.ImeMode.Hiragana

                '英数字

            Case _
                        txtKatashiki.Name, _
                        txtShadaiBango.Name, txtGendokiKatashiki.Name
                '20160309 e 型式も原動機もＩＭＥオフ
                objWK.ImeMode = System.Windows.Forms.ImeMode.Off
        End Select

    End Sub

    '*********************************************************************************
    '処　理　名：ＩＭＥ制御
    '関　数　名：TextBox_IME_CONTROL_COMBO_GotFocus
    '機能説明　："ComboBox"コンボボックスのIME制御を行う
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub TextBox_IME_CONTROL_COMBO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbHensokuki.GotFocus, CmbRikuunKyoku.GotFocus, CmbHaikiryoUnit.GotFocus, CmbHaikiryoUnit2.GotFocus
        ' All four wired events come from ComboBoxes, so this cast holds.
        Dim objWK As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)

        Select Case CType(sender, System.Windows.Forms.ComboBox).Name

            ' Transport-office names are typed in Japanese, so this combo box opens in Hiragana.
            Case CmbRikuunKyoku.Name
                objWK.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            ' Gear type and the displacement units are entered in alphanumerics, so the IME is
            ' turned off.
            Case CmbHensokuki.Name, CmbHaikiryoUnit.Name, CmbHaikiryoUnit2.Name
                objWK.ImeMode = System.Windows.Forms.ImeMode.Off

        End Select

    End Sub

    '*********************************************************************************
    '処　理　名：Enterキーで次の項目へ移動する
    '関　数　名：S_EnterKeyToNextControl
    '機能説明　：Enterキー押下時に次のコントロールへ移動する
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：COMBO使用時
    '*********************************************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbTenkenboUmu.KeyPress, CmbSiyoKubun.KeyPress, txtShadaiBango.KeyPress, txtNumber2.KeyPress, txtNumberKigo.KeyPress, txtNumber1.KeyPress, txtJidoushaShtokuTaxkin.KeyPress, txtKatashiki.KeyPress, CmbHensokuki.KeyPress, txtSobihin.KeyPress, txtDoor.KeyPress, txtCarShamei.KeyPress, txtCarShashu.KeyPress, txtGrade.KeyPress, txtHaikiryo.KeyPress, txtNenshiki_Katashiki.KeyPress, txtColor.KeyPress, txtShakenYukoKigen.KeyPress, txtSokoKyori.KeyPress, txtSharyoHontaiKin.KeyPress, CmbGengo.KeyPress, CmbShinChuKbn.KeyPress, CmbRikuunKyoku.KeyPress, CmbHaikiryoUnit.KeyPress, txtRuibetsuNo.KeyPress, txtKatashikiNo.KeyPress, CmbHaikiryoUnit2.KeyPress, txtHaikiryo2.KeyPress, txtGendokiKatashiki.KeyPress, txtHikazeiYobiKin4.KeyPress, txtHikazeiYobiNm4.KeyPress, CmbShuHukuUmu.KeyPress
        ''Enterキーが押されたときは、次のコントロールへ
        If e.KeyChar = Chr(13) Then
            ' Chr(13) is the Enter key. The arguments move forward, visit only tab stops, include
            ' nested controls and wrap, so Enter on the last field returns to CmbShinChuKbn.
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)

            ' Marking the key handled stops the control from processing the Enter keystroke itself
            ' after focus has moved.
            e.Handled = True
        End If

    End Sub

    '*********************************************************************************
    '処　理　名：入力チェックを行う
    '関　数　名：Text_Leave
    '機能説明　："Text"テキストボックスの入力チェックを行う
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub Text_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtKatashikiNo.Leave, txtRuibetsuNo.Leave, txtSharyoHontaiKin.Leave, txtHaikiryo2.Leave, txtGendokiKatashiki.Leave, txtHikazeiYobiKin4.Leave, txtHikazeiYobiNm4.Leave, txtShadaiBango.Leave, txtDoor.Leave, txtJidoushaShtokuTaxkin.Leave, txtNumberKigo.Leave, txtGrade.Leave, txtShakenYukoKigen.Leave, txtNenshiki_Katashiki.Leave, txtHaikiryo.Leave, txtCarShashu.Leave, txtCarShamei.Leave, txtSokoKyori.Leave, txtNumber1.Leave, txtKatashiki.Leave, txtNumber2.Leave, txtSobihin.Leave, txtColor.Leave
        ' Every wired event comes from a TextBox; the name test below picks the formatting rule
        ' for that field.
        Dim objWK As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)
        Dim strTmp() As String
        ' Holds first the raw tab-separated master record and later the summary text shown to the
        ' user.
        Dim strMFmake As String = ""

        ''数字に変換できるものは変換
        Select Case CType(eventSender, System.Windows.Forms.TextBox).Name
            Case _
                txtJidoushaShtokuTaxkin.Name, _
                txtSharyoHontaiKin.Name, _
                txtSokoKyori.Name, _
                txtHikazeiYobiKin4.Name
                ' Appending a space and then trimming keeps a Nothing Text from failing; blank or
                ' non-numeric text stays as typed. For example, "1500000" becomes "1,500,000".
                If IsNumeric(Trim(objWK.Text & Space(1))) = True Then
                    objWK.Text = P_NumFormatVB(objWK.Text, "#,##0")
                End If

                '日付系
            Case txtShakenYukoKigen.Name
                ' The expiry field is rewritten by P_DateFormat2 on every Leave, whatever was
                ' typed.
                txtShakenYukoKigen.Text = P_DateFormat2(txtShakenYukoKigen.Text, 2)

                '小数点
            Case txtHaikiryo.Name, txtHaikiryo2.Name
                ' Displacement is clamped at zero and given two decimals; for example, "-5"
                ' becomes "0.00" and "1998" becomes "1,998.00".
                If IsNumeric(Trim(objWK.Text & Space(1))) = True Then
                    If CDbl(objWK.Text) < 0 Then
                        objWK.Text = "0"
                    End If
                    objWK.Text = P_NumFormatVB(objWK.Text, "#,##0.00")
                End If

                '0パディング
            Case txtKatashikiNo.Name, txtRuibetsuNo.Name
                ' Model and class numbers are zero-padded to six digits; for example, "123"
                ' becomes "000123" and a negative value becomes "000000".
                If IsNumeric(Trim(objWK.Text & Space(1))) = True Then
                    If CDbl(objWK.Text) < 0 Then
                        objWK.Text = "0"
                    End If
                    objWK.Text = P_NumFormatVB(objWK.Text, "000000")
                End If

        End Select


        '20180410
        If CType(eventSender, System.Windows.Forms.TextBox).Name = txtKatashikiNo.Name _
        Or CType(eventSender, System.Windows.Forms.TextBox).Name = txtRuibetsuNo.Name Then

            '20180410
            If IsNumeric(txtKatashikiNo.Text) = True _
            And IsNumeric(txtRuibetsuNo.Text) = True Then

                ' The lookup needs both numbers nonzero, so a lone or zero code skips it. It runs
                ' after the padding above, whichever of the two fields was just left.
                If Int(txtKatashikiNo.Text) <> 0 And Int(txtRuibetsuNo.Text) <> 0 Then
                    ' The offer is made only while both the car name and the car type are blank,
                    ' so it never overwrites names the user already typed.
                    If Trim(txtCarShamei.Text & Space(1)) = "" And Trim(txtCarShashu.Text & Space(1)) = "" Then
                        ' The result is one tab-separated master record; an empty string means no
                        ' match and ends the lookup.
                        strMFmake = MjComTranslator.P_GetTransTblMfFrmKatashikiRubetsuCode(txtKatashikiNo.Text, txtRuibetsuNo.Text)
                        If strMFmake <> "" Then
                            strTmp = strMFmake.Split(vbTab)
                            ' At least 42 fields (up to index 41) are required before any are
                            ' read; a shorter record is ignored silently.
                            If UBound(strTmp) >= 41 Then
                                strMFmake = ""
                                ' The summary lists name and type, model, and engine model, each
                                ' only when its field is nonblank.
                                If Trim(strTmp(1) & Space(1)) <> "" Then
                                    strMFmake = strMFmake & "車名・車種：" & strTmp(1) & Space(1) & strTmp(2) + vbCrLf + vbCrLf
                                End If
                                If Trim(strTmp(8) & Space(1)) <> "" Then
                                    strMFmake = strMFmake & "型式：" & strTmp(8) & vbCrLf + vbCrLf
                                End If
                                If Trim(strTmp(16) & Space(1)) <> "" Then
                                    strMFmake = strMFmake & "原動機型式：" & strTmp(16) & vbCrLf + vbCrLf
                                End If

                                ' The fields below are copied only when the user answers yes;
                                ' declining leaves the form unchanged.
                                If ComMjMsgBox.P_MsgYorN("入力された 型式番号・類別番号 を持つデータがあります。" + vbCrLf + vbCrLf + strMFmake + vbCrLf + vbCrLf + "画面にデータを設定しますか？", 0, 1) = True Then
                                    ' Values are copied by position in the record: 1 name, 2 type,
                                    ' 8 model, 16 engine model, 4 grade, and 35 doors.
                                    txtCarShamei.Text = strTmp(1)
                                    txtCarShashu.Text = strTmp(2)
                                    txtKatashiki.Text = strTmp(8)
                                    txtGendokiKatashiki.Text = strTmp(16)
                                    txtGrade.Text = strTmp(4) '駆動方式

                                    ' Setting Text from code does not raise Leave, so these values
                                    ' skip the formatting above until the user next leaves each
                                    ' field.
                                    txtDoor.Text = strTmp(35)

                                    '20180410
                                    '変速機
                                    CmbHensokuki.SelectedIndex = P_SearchComboTextDelCode9(CmbHensokuki, strTmp(34))

                                    '20141026
                                    If Trim(strTmp(21) & "") <> "" Then
                                        ' Field 21 is preferred for displacement. Otherwise field
                                        ' 20 is used unless it is "0". When field 21 is blank and
                                        ' field 20 is "0", the old value stays.
                                        txtHaikiryo.Text = strTmp(21)
                                    Else
                                        If Trim(strTmp(20) & "") <> "0" Then
                                            txtHaikiryo.Text = strTmp(20)
                                        End If
                                    End If

                                    '20180410
                                    If Trim(strTmp(22) & "") <> "" Then
                                        ' The unit is selected only when the record gives one; the
                                        ' index comes from P_SearchComboTextDelCode9 searching the
                                        ' combo box's items.
                                        CmbHaikiryoUnit.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit, strTmp(22))
                                    End If

                                    '20150303
                                    If Trim(strTmp(24) & "") <> "" Then
                                        ' Same rule for the second displacement: field 24 first,
                                        ' then field 23 unless it is "0".
                                        txtHaikiryo2.Text = strTmp(24)
                                    Else
                                        If Trim(strTmp(23) & "") <> "0" Then
                                            txtHaikiryo2.Text = strTmp(23)
                                        End If
                                    End If

                                    '20180410
                                    If Trim(strTmp(25) & "") <> "" Then
                                        ' The second unit is selected only when field 25 is
                                        ' nonblank.
                                        CmbHaikiryoUnit2.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit2, strTmp(25))
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    '*********************************************************************************
    '処　理　名：入力チェックを行う
    '関　数　名：ComboBox_Leave
    '機能説明　："ComboBox"コンボボックスの入力チェックを行う
    '引数　　　：eventSender - イベント発生オブジェクト
    '　　　　　：eventArgs - イベントデータを格納オブジェクト
    '戻り値　　：なし
    '補足説明　：
    '*********************************************************************************
    Private Sub ComboBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbGengo.Leave, CmbSiyoKubun.Leave, CmbTenkenboUmu.Leave, CmbShinChuKbn.Leave, CmbHensokuki.Leave, CmbHaikiryoUnit.Leave, CmbHaikiryoUnit2.Leave, CmbRikuunKyoku.Leave, CmbShuHukuUmu.Leave
        ' Only the gear-type and transport-office combo boxes change on Leave; the other cases do
        ' nothing.
        Select Case CType(eventSender, System.Windows.Forms.ComboBox).Name

            Case CmbGengo.Name
            Case CmbSiyoKubun.Name, CmbShinChuKbn.Name, CmbTenkenboUmu.Name, CmbShuHukuUmu.Name
            Case CmbHensokuki.Name
                ' Typed gear-type text is passed through P_GetStringLeft with a length of 6 before
                ' it is kept.
                CmbHensokuki.Text = P_GetStringLeft(CmbHensokuki.Text, 6)
            Case CmbRikuunKyoku.Name
                ' The transport-office text gets the same length-6 cut, since that combo box also
                ' accepts typed entries.
                CmbRikuunKyoku.Text = P_GetStringLeft(CmbRikuunKyoku.Text, 6)
            Case CmbHaikiryoUnit.Name
            Case CmbHaikiryoUnit2.Name
        End Select
    End Sub

    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetEtc.DropDownOpening
        ' Errors raised while changing the focused control's IME are ignored, so opening the menu
        ' never fails.
        On Error Resume Next
        ' With nothing focused there is no control to adjust.
        If Me.ActiveControl Is Nothing Then
            Exit Sub
        End If
        ' The IME stays disabled after the menu closes until the next GotFocus handler sets the
        ' mode again.
        Me.ActiveControl.ImeMode = ImeMode.Disable
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class, such as CmdClear_Click, bind to
    ''' these controls.
    ''' </summary>
    Public WithEvents CmdClear As System.Windows.Forms.Button
    Public WithEvents txtYobi2Money As System.Windows.Forms.TextBox
    Public WithEvents txtYobi2Nm As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This combo box takes part in the tab order, the Enter-key movement and ComboBox_Leave above.
    ''' </summary>
    Public WithEvents CmbShuHukuUmu As System.Windows.Forms.ComboBox
    Public WithEvents Label26 As System.Windows.Forms.Label

End Class
