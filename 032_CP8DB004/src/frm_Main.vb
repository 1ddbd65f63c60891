' Maintains a company address, contact and bank-account settings screen whose values live in table
' TblMfCarEtc under group code 10, one row per detail key from 1 to 17. Load reads the start-up
' arguments, obtains paths, opens the database, copies a temporary file, fills the controls
' through P_FormSet and finally clears ObjBlnFirstFlg. From then on every close request passes
' through FormClosing, which cancels the close if P_DataCheck fails and otherwise saves through
' P_Update, writing every key inside one transaction. ObjBlnFirstFlg is the shared state that
' keeps closes raised during loading from validating or saving. FormClosed closes the database and
' disposes the form.
Option Compare Text
Option Strict OFF
Option Explicit On

Friend Class frm_Main
    Inherits System.Windows.Forms.Form
    '*********************************************************************************
    '　処理名　：自社住所設定　メインフォーム
    '　
    '　関数名　：CmdExit_Click
    '　　　　　：SetJisha_FormClosed
    '　　　　　：frm_Main_FormClosing
    '　　　　　：SetJisha_KeyDown
    '　　　　　：SetJisha_Load
    '　　　　　：frm_Main_Resize
    '　　　　　：txtImeControl_GotFocus
    '　　　　　：S_EnterKeyToNextControl
    '　　　　　：S_SelectAllEnter
    '　　　　　：P_DataCheck
    '　　　　　：P_FormSet
    '　　　　　：P_Update
    '　
    '　作成日　：2006/10/*
    '*********************************************************************************

    '============================================================================
    ' 変数定義
    '============================================================================
    'モードの定数定義　起動時引数[EntryMode]に連動
    Private ObjShtEntryMode As Short            ' 0-通常入力モード

    '新規追加フラグ
    Private ObjintUpdAddNewAcc As Integer       '起動時引数[Mode]によりセット（起動時のみ）   '1:新規追加　0:上書き更新

    'フォーム幅高さ
    Private ObjIntMinWidth As Integer           '画面のサイズ（最低幅）
    ''' <summary>
    ''' Together with ObjIntMinWidth, this is captured in Load from the designed size so
    ''' frm_Main_Resize can snap the form back when the user drags it smaller.
    ''' </summary>
    Private ObjIntMinHeight As Integer          '画面のサイズ（最低高さ）
    '初回時のみフラグ
    Private ObjBlnFirstFlg As Boolean           'Trueにて起動した場合に初回のみの処理を行う

    ''' <summary>
    ''' Derived from the second start-up argument: blank or "1" gives 0, anything else gives 1. At 0
    ''' CkPrintKouza is shown and the quotation wording is used for lblTopInfo; at 1 the check box
    ''' is hidden.
    ''' </summary>
    Private ObjIntTargetJob As Integer          '0-請求書　1-注文書

    '=========================================================================================
    '　処　理　名　：戻るボタン押下
    '　関　数　名　：CmdExit_Click
    '　機能スペック：画面を閉じる
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        ' Me.Close raises FormClosing, so leaving by this button or by F12 always goes through
        ' validation and saving, and the close can still be cancelled there.
        Me.Close()
    End Sub

    '========================================================================================
    ' 機　能：終了処理
    '
    ' 機能説明：
    '   終了処理を行う
    '========================================================================================
    Private Sub SetJisha_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '終了処理
        Call S_JetMdbCloseDataMdb()
        ' Runs only after FormClosing let the close proceed, so the database is closed once the
        ' save attempt is over.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Handles every close request, including the Me.Close calls Load makes on argument, database,
    ''' temp-file or data-read errors.
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim StrMsg As String            'Msg

        '初回呼出の場合は終了しない
        If ObjBlnFirstFlg = True Then
            ' ObjBlnFirstFlg stays True from the start of Load until its last statement, so closes
            ' requested during loading skip checking and saving, and half-filled controls are
            ' never written back.
            Exit Sub
        End If

        'データチェック
        If P_DataCheck() = False Then
            ' Cancelling keeps the form open; P_DataCheck has already moved focus to the first
            ' field that failed.
            e.Cancel = True
            Exit Sub
        End If

        '更新
        If P_Update() = False Then
            ' A failed save is only reported; the close is not cancelled, so the form still closes
            ' after the message.
            StrMsg = "設定値の保存に失敗しました。"

            'Msgセット
            Call S_MsgBox(StrMsg, "S", 1)

        End If

    End Sub

    '=========================================================================================
    '　処　理　名　：キー制御
    '　関　数　名　：SetJisha_KeyDown
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub SetJisha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short        '押されたキーコード
        Dim Shift As Short          '押されたシフト-キーステータス
        Dim IntShiftCtrl As Short   'コントロールキーとの組み合わせ時の

        KeyCode = e.KeyCode
        ' KeyData keeps modifier flags above the low 16 bits, so integer division by &H10000
        ' leaves just the modifiers: Shift gives 1, Control 2, Alt 4, and no modifier gives 0.
        Shift = e.KeyData \ &H10000

        ' Modifiers equals Control only when Control is the sole modifier; Ctrl+Shift therefore
        ' lands in the branch for 0 with a nonzero Shift.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            IntShiftCtrl = 1
        Else
            IntShiftCtrl = 0
        End If

        Select Case IntShiftCtrl
            Case 0
                'シフトキー単体押し時処理分岐
                Select Case Shift
                    Case 0
                        'キーコード別処理
                        Select Case KeyCode
                            Case System.Windows.Forms.Keys.F1
                            Case System.Windows.Forms.Keys.F2
                            Case System.Windows.Forms.Keys.F3
                            Case System.Windows.Forms.Keys.F4
                            Case System.Windows.Forms.Keys.F5
                            Case System.Windows.Forms.Keys.F6
                            Case System.Windows.Forms.Keys.F7
                            Case System.Windows.Forms.Keys.F8
                            Case System.Windows.Forms.Keys.F9
                            Case System.Windows.Forms.Keys.F10
                            Case System.Windows.Forms.Keys.F11
                            ' In the no-modifier branch only F12 has an action; F1 to F11 match
                            ' the empty cases above and do nothing.
                            Case System.Windows.Forms.Keys.F12
                                '終了
                                Call CmdExit_Click(CmdExit, e)
                                ' The KeyEventArgs is accepted as EventArgs, and CmdExit_Click
                                ' ignores both arguments; returning right away avoids touching a
                                ' form that may be closing.
                                Exit Sub
                        End Select

                    ' Any modifier combination other than Control alone reaches here, where no
                    ' function key has an action.
                    Case Else
                        'キーコード別処理
                        Select Case KeyCode
                            Case System.Windows.Forms.Keys.F1
                            Case System.Windows.Forms.Keys.F2
                            Case System.Windows.Forms.Keys.F3
                            Case System.Windows.Forms.Keys.F4
                            Case System.Windows.Forms.Keys.F5
                            Case System.Windows.Forms.Keys.F6


                        End Select

                End Select
            Case 1    'コントロールキーとの組み合わせ

                ' With Control held, every function key matches an empty case, so nothing happens.
                Select Case KeyCode
                    'F1
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                End Select
        End Select

    End Sub

    '=========================================================================================
    '　処　理　名　：フォームロード
    '　関　数　名　：SetJisha_Load
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub SetJisha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim StrMsg As String            'Msg
        Dim IntRtn As Integer           '戻り値

        ' Must be set before anything in Load can call Me.Close, so that FormClosing skips the
        ' check and save for those closes.
        ObjBlnFirstFlg = True

        ' KeyPreview lets the form's KeyDown see keys before the focused control does, which is
        ' what makes F12 work from any field.
        Me.KeyPreview = True

        ObjShtEntryMode = 0

        '起動時引数に[Mode]で起動時モードの指定あり。１：新規登録モード　０：上書き更新モード
        '起動時引数取得処理への渡し用配列
        Dim StrCtrl(9) As Object

        For IntRtn = 0 To 9
            StrCtrl(IntRtn) = ""
        Next

        ' A result of 0 is treated as an argument error; after this the first two arguments are
        ' read from PubStrCtrl001 and PubStrCtrl002.
        IntRtn = P_GetCommandLineSplit(P_GetCommandLine())
        If IntRtn = 0 Then
            ' Because ObjBlnFirstFlg is still True, this close bypasses the save in FormClosing.
            Me.Close()
            '引数エラー
            StrMsg = "引数エラー 1"
            'Msgセット
            Call S_MsgBox(StrMsg, "S", 1)
            Exit Sub
        End If

        '起動時引数取得処理にて引数の取得　存在チェック
        'PubStrCtrl001 : 更新or新規追加 1:新規追加 それ以外:上書き更新
        If Trim(PubStrCtrl001 & Space(1)) = "" Then
            '引数エラー
            StrMsg = "引数エラー 2"
            'Msgセット
            Call S_MsgBox(StrMsg, "S", 1)
        ElseIf PubStrCtrl001 = "1" Then
            ' "1" selects new-entry mode; any other non-blank value selects overwrite. A blank
            ' value only shows the error message, leaves the field at 0 and lets loading continue.
            ObjintUpdAddNewAcc = 1
        Else
            ObjintUpdAddNewAcc = 0
        End If

        ' Appending a space before Trim makes Nothing, empty and all-blank values compare equal to
        ' "". For example a second argument of "2" yields ObjIntTargetJob 1 and hides
        ' CkPrintKouza.
        If Trim(PubStrCtrl002 & Space(1)) = "" Then
            ObjIntTargetJob = 0
        ElseIf PubStrCtrl002 = "1" Then
            ObjIntTargetJob = 0
        Else
            ObjIntTargetJob = 1
        End If

        '---------------各種パス名取得------------------------------
        Call S_InitializeGlobalGetOtherPath()

        'ＤＢオープン
        If P_JetMdbOpenDataMDB() = False Then
            ' On failure the form closes, and FormClosed still calls S_JetMdbCloseDataMdb.
            StrMsg = "データベースOPENエラー"
            'Msgセット
            Call S_MsgBox(StrMsg, "S", 1)
            Me.Close()
            Exit Sub
        End If

        '既存のテンポラリをコピーしてテンポラリファイルを作成
        If P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) = False Then
            ' Uses path names set up by the S_InitializeGlobalGetOtherPath call above, so that
            ' call has to stay first.
            StrMsg = "テンポラリファイル作成エラー"
            'Msgセット
            Call S_MsgBox(StrMsg, "S", 1)
            Me.Close()
            Exit Sub
        End If

        '最低フォームサイズ　調整用
        ObjIntMinWidth = Me.Width
        ' Taken before any code changes the size, so the designed size becomes the minimum.
        ObjIntMinHeight = Me.Height

        'タイトル表示
        Me.Text = "社名・住所設定" & Space(1) & P_GetVersion(0)

        'キーイベント発生
        Me.KeyPreview = True

        'TabIndexプロパティの設定
        txtAdress1.TabIndex = 0
        ' These indexes, starting at 0 with txtAdress1, fix the order that both Tab and the
        ' SelectNextControl call in S_EnterKeyToNextControl follow, from the address fields
        ' through the bank fields to txtUserNmTopInfo.
        txtAdress2.TabIndex = 1
        txtTel.TabIndex = 2
        txtFax.TabIndex = 3
        CkPrintKouza.TabIndex = 4
        txtBankName.TabIndex = 5
        txtBankBlanch.TabIndex = 6
        Frame1.TabIndex = 7
        Op_Yokintype0.TabIndex = 8
        Op_Yokintype1.TabIndex = 9
        txtKouzaNo.TabIndex = 10
        txtKouzaMeigi1.TabIndex = 11
        txtKouzaMeigi2.TabIndex = 12
        txtFurikomiKigen.TabIndex = 13
        txtUserNmTopInfo.TabIndex = 14

        'ユーザ情報取得
        'ユーザ名のセット 社名１
        txtShamei1.Text = PubStr_UserName1

        'ユーザ名のセット 社名２
        txtShamei2.Text = PubStr_UserName2

        '郵便番号のセット 郵便番号
        txtPostNo.Text = PubStr_PostNo

        '都道府県市区町村のセット
        txtPrefCity.Text = PubStr_Pref & PubStr_City

        '変数の初期化
        '住所１
        txtAdress1.Text = ""

        '住所２
        txtAdress2.Text = ""

        'ＴＥＬ
        txtTel.Text = ""

        'ＦＡＸ
        txtFax.Text = ""

        '注文書への口座情報印刷
        CkPrintKouza.Checked = False

        '銀行名
        txtBankName.Text = ""

        '支店名
        txtBankBlanch.Text = ""

        '口座種類
        Op_Yokintype0.Checked = True

        '口座番号
        txtKouzaNo.Text = ""

        '名義人１
        txtKouzaMeigi1.Text = ""

        '名義人２
        txtKouzaMeigi2.Text = ""

        '振込期限
        txtFurikomiKigen.Text = ""

        '見積書等　社名１の上の出力文字列
        txtUserNmTopInfo.Text = ""
        'データセット
        If P_FormSet() = False Then
            ' P_FormSet overwrites the blanks set above with stored values; if it fails the
            ' message is shown and the form closes without saving, since the flag is still True.
            StrMsg = "データ取得に失敗しました。" & vbCrLf & _
                     "処理を中止します。"
            '処理失敗のためMsg表示してから終了
            Call S_MsgBox(StrMsg, "S", 1)
            Me.Close()

        End If

        'カレントコントロールのセット
        txtAdress1.Focus()

        'ToolTipの設定
        ToolTip1.SetToolTip(txtUserNmTopInfo, _
                         "※文字制限は全半角ともに255文字まで設定できますが、実際に印刷して出力の可否を確認して下さい。")
        '請求書の時は注文書に振込口座を載せるチェックを表示する
        If ObjIntTargetJob = 0 Then
            '請求書の場合の処理
            CkPrintKouza.Visible = True
            ' Only the label wording and the visibility of CkPrintKouza depend on ObjIntTargetJob;
            ' the stored keys are the same for both values.
            lblTopInfo.Text = "見積書等の社名１の上に出力するキャッチフレーズ等の文字列"
        Else
            '注文書の場合の処理
            CkPrintKouza.Visible = False
            lblTopInfo.Text = "出力書類の社名１の上に出力するキャッチフレーズ等の文字列"
        End If

        '請求書の振込先出力時の最終行コメント(振込時期・期限等：未設定可）
        lblBillComents.Text = "請求書の振込先出力時の最終行コメント(振込時期・期限等：未設定可）"

        ' From here on, any close runs P_DataCheck and P_Update.
        ObjBlnFirstFlg = False

    End Sub

    '=========================================================================================
    '　処　理　名　：フォームサイズチェンジ
    '　関　数　名　：frm_Main_Resize
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Setting Width or Height inside the form's own Resize event raises Resize again; errors
        ' from that are ignored. Until Load records the minimums they are 0, so nothing is
        ' clamped.
        On Error Resume Next
        'フレームサイズを最低サイズ以下に変更された場合に元サイズに戻す
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        'フレームサイズを最低サイズ以下に変更された場合に元サイズに戻す
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        On Error GoTo 0

    End Sub

    '=========================================================================================
    '　処　理　名　：テキストボックスがフォーカス取得時
    '　関　数　名　：txtImeControl_GotFocus
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles txtAdress1.GotFocus, _
                            txtAdress2.GotFocus, _
                            txtBankName.GotFocus, _
                            txtBankBlanch.GotFocus, _
                            txtKouzaMeigi1.GotFocus, _
                            txtKouzaMeigi2.GotFocus, _
                            txtUserNmTopInfo.GotFocus, _
                            txtKouzaNo.GotFocus, _
                            txtTel.GotFocus, _
                            txtFax.GotFocus, _
                            txtFurikomiKigen.GotFocus
        Dim txtTextBox As System.Windows.Forms.TextBox

        If sender.GetType.Name = "ComboBox" Then
            '==============================================================================
            'ComboBoxの場合の処理
            '==============================================================================
            Dim strControlName As String

            strControlName = CType(sender, System.Windows.Forms.ComboBox).Name
        Else
            Dim strControlName As String

            strControlName = CType(sender, System.Windows.Forms.TextBox).Name
            ' IME mode is chosen per field: free-text fields open in Hiragana, the account number
            ' disables the IME so it cannot be switched on, and TEL/FAX start with the IME off but
            ' switchable.
            Select Case strControlName
                Case txtAdress1.Name, txtAdress2.Name, _
                     txtBankName.Name, txtBankBlanch.Name, _
                     txtKouzaMeigi1.Name, txtKouzaMeigi2.Name, _
                     txtUserNmTopInfo.Name, txtFurikomiKigen.Name
                    txtTextBox = CType(sender, System.Windows.Forms.TextBox)
                    txtTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                Case txtKouzaNo.Name
                    txtTextBox = CType(sender, System.Windows.Forms.TextBox)
                    txtTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable
                Case txtTel.Name, txtFax.Name
                    txtTextBox = CType(sender, System.Windows.Forms.TextBox)
                    txtTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
            End Select
        End If
    End Sub

    '=========================================================================================
    '　処　理　名　：Enterキー押下時に次のコントロールへ移動
    '　関　数　名　：S_EnterKeyToNextControl
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles CkPrintKouza.KeyPress, _
                    txtAdress1.KeyPress, _
                    txtAdress2.KeyPress, _
                    txtBankName.KeyPress, _
                    txtBankBlanch.KeyPress, _
                    txtTel.KeyPress, _
                    txtFax.KeyPress, _
                    txtKouzaNo.KeyPress, _
                    txtKouzaMeigi1.KeyPress, _
                    txtKouzaMeigi2.KeyPress, _
                    txtUserNmTopInfo.KeyPress, _
                    txtFurikomiKigen.KeyPress, _
                    Op_Yokintype0.KeyPress, _
                    Op_Yokintype1.KeyPress
        ' SelectNextControl moves forward among tab stops, includes nested controls inside Frame1
        ' and wraps from the last control to the first; Handled keeps the Enter character from
        ' reaching the control.
        If e.KeyChar = ControlChars.Cr Then
            Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If
    End Sub
    '=========================================================================================
    '　処　理　名　：テキスト/コンボボックスがフォーカス取得時に全選択
    '　関　数　名　：S_SelectAllEnter
    '　作　成　日　：2006/10/*
    '=========================================================================================
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtBankBlanch.Enter, txtBankName.Enter, txtKouzaMeigi1.Enter, txtKouzaNo.Enter, txtAdress2.Enter, txtAdress1.Enter _
            , txtUserNmTopInfo.Enter, txtKouzaMeigi2.Enter, txtFurikomiKigen.Enter, txtTel.Enter, txtFax.Enter
        ' Selecting everything on entry means typing replaces the old value instead of appending
        ' to it.
        If sender.GetType.Name = "ComboBox" Then
            Dim txtCombo As System.Windows.Forms.ComboBox

            txtCombo = CType(sender, System.Windows.Forms.ComboBox)
            txtCombo.SelectAll()
        Else
            Dim txtTextBox As System.Windows.Forms.TextBox

            txtTextBox = CType(sender, System.Windows.Forms.TextBox)
            txtTextBox.SelectAll()
        End If
    End Sub

    '========================================================================================
    ' 機　能：データチェック
    '
    ' 返り値：True     正常
    '         False    異常
    '
    ' 機能説明：
    '   入力項目の桁数をチェックする
    '========================================================================================
    Private Function P_DataCheck() As Boolean

        'データチェック
        P_DataCheck = False

        '住所1
        Dim c As Control = txtAdress1

        ' A True result from P_CheckLength is treated as too long here; the limits are 100
        ' characters for address, bank, holder and deadline fields and 20 for TEL, FAX and account
        ' number. Checking stops at the first failure, in field order.
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '住所2
        c = txtAdress2
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        'TEL
        c = txtTel
        If P_CheckLength(c.Text, 20, 1) Then
            c.Focus()
            Exit Function
        End If

        'FAX
        c = txtFax
        If P_CheckLength(c.Text, 20, 1) Then
            c.Focus()
            Exit Function
        End If

        '銀行名
        c = txtBankName
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '支店名
        c = txtBankBlanch
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '口座番号
        c = txtKouzaNo
        If P_CheckLength(c.Text, 20, 1) Then
            c.Focus()
            Exit Function
        End If

        '口座名義1
        c = txtKouzaMeigi1
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '口座名義2
        c = txtKouzaMeigi2
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '振込期限
        c = txtFurikomiKigen
        If P_CheckLength(c.Text, 100, 1) Then
            c.Focus()
            Exit Function
        End If

        '請求書等の社名１の上に表示する文字列
        c = txtUserNmTopInfo
        ' P_CheckLengthOnly is read the other way round: False means failure. Its limit of 255
        ' matches the tooltip set in Load.
        If P_CheckLengthOnly(c.Text, 255, 1) = False Then
            c.Focus()
            Exit Function
        End If

        '正常終了
        P_DataCheck = True

    End Function

    '========================================================================================
    ' 機　能：共通フォームセット処理
    '
    ' 返り値：True     正常
    '         False    異常
    '
    ' 機能説明：
    '   保存済みの設定値を画面にセットする
    '========================================================================================
    Private Function P_FormSet() As Boolean
        Dim objBuf As String        '汎用

        ' Starts False and becomes True only after every read succeeds. Keys 1 to 4 (company
        ' names, postal code, prefecture and city) are not read here; Load fills those controls
        ' from the PubStr_ values.
        P_FormSet = False
        'データセット
        Try


            '入力項目==============================
            '住所1
            txtAdress1.Text = P_GetTransTblMfCarEtc(10, 5, 0)

            '住所2
            txtAdress2.Text = P_GetTransTblMfCarEtc(10, 6, 0)

            'ＴＥＬ
            txtTel.Text = P_GetTransTblMfCarEtc(10, 7, 0)

            'ＦＡＸ
            txtFax.Text = P_GetTransTblMfCarEtc(10, 8, 0)

            '注文書への口座情報印刷チェック
            objBuf = P_GetTransTblMfCarEtc(10, 9, 0)
            ' A stored "1" checks the box; anything else, including Nothing or blank (made "" by
            ' the appended space and Trim), leaves it unchecked, mirroring the "1"/"0" P_Update
            ' writes for key 9.
            If Trim(objBuf & Space(1)) = "1" Then    'TRUE
                '=1 ON
                CkPrintKouza.Checked = True
            Else
                CkPrintKouza.Checked = False
            End If

            '銀行名
            txtBankName.Text = P_GetTransTblMfCarEtc(10, 10, 0)

            '支店名
            txtBankBlanch.Text = P_GetTransTblMfCarEtc(10, 11, 0)

            '口座種類ラジオボタン
            objBuf = P_GetTransTblMfCarEtc(10, 12, 0)
            ' Only an exact "1" selects Op_Yokintype1; any other value, blank included, falls back
            ' to Op_Yokintype0. P_Update writes "0" or "1" for key 12.
            If objBuf = "1" Then    'TRUE
                Op_Yokintype1.Checked = True
            Else
                Op_Yokintype0.Checked = True
            End If

            '口座番号
            txtKouzaNo.Text = P_GetTransTblMfCarEtc(10, 13, 0)

            '口座名義１
            txtKouzaMeigi1.Text = P_GetTransTblMfCarEtc(10, 14, 0)

            '口座名義２
            txtKouzaMeigi2.Text = P_GetTransTblMfCarEtc(10, 15, 0)

            '振込期限
            txtFurikomiKigen.Text = P_GetTransTblMfCarEtc(10, 17, 0)

            '請求書等 社名１の上の出力文字列
            txtUserNmTopInfo.Text = P_GetTransTblMfCarEtc(10, 16, 0)
        Catch ex As Exception
            ' Any exception from the reads shows its message with the function name, then jumps to
            ' the exit that returns False.
            Dim StrMsg As String = ex.Message.ToString() & vbCrLf & "P_FormSet"
            Call S_MsgBox(StrMsg, "S", 1)
            GoTo Error_P_FormSet
        End Try

        P_FormSet = True
        Exit Function

Error_P_FormSet:
        Exit Function
    End Function

    '========================================================================================
    ' 機　能：共通アップデート処理
    '
    ' 返り値：True     正常
    '         False    異常
    '
    ' 機能説明：
    '   画面の項目を更新する
    '========================================================================================
    Private Function P_Update() As Boolean
        Dim IntErrCount As Integer  ' Error件数カウント
        Dim IntRtnCount As Integer  ' Function正常終了件数カウント
        Dim ErrMsgBuf As String     ' Errメッセージバッファ
        Dim IntBuf() As Integer     '汎用
        Dim StrSQL As String        '汎用2

        Dim i As Integer            '汎用ループカウンタ

        Dim InsSQL As String        '更新用文字列－文字型
        Dim CnTrn As System.Data.OleDb.OleDbTransaction     'トランザクション

        '汎用
        Dim StrBuf(17) As String       '更新用データ文字列汎用配列（Max項目数を超える値にすること）
        ReDim IntBuf(17)            '更新処理MODE配列（Max行,１：新規挿入　２：同じキーのレコードがあれば更新）

        ' Element i of StrBuf and IntBuf belongs to DtlKey i, and both loops run from 1 to
        ' UBound(StrBuf), which is 17. Keys 1 to 4 come from the company name, postal code and
        ' prefecture/city boxes, 5 to 15 from the address, contact and bank controls, 16 from
        ' txtUserNmTopInfo and 17 from txtFurikomiKigen, matching the keys P_FormSet reads.
        P_Update = False

        '更新データをStrBufに取得
        '社名１
        StrBuf(1) = txtShamei1.Text & ""
        '社名２
        StrBuf(2) = txtShamei2.Text & ""
        '郵便番号
        StrBuf(3) = txtPostNo.Text & ""

        '都道府県市区町村
        StrBuf(4) = txtPrefCity.Text & ""
        '住所１
        StrBuf(5) = txtAdress1.Text & ""

        '住所２
        StrBuf(6) = txtAdress2.Text & ""

        'ＴＥＬ
        StrBuf(7) = txtTel.Text & ""

        'ＦＡＸ
        StrBuf(8) = txtFax.Text & ""

        '注文書口座印刷チェックボックス
        If CkPrintKouza.Checked = True Then
            'TRUE
            StrBuf(9) = "1"
        Else
            ' The "1"/"0" written here is what P_FormSet checks when restoring CkPrintKouza.
            StrBuf(9) = "0"
        End If

        '銀行名
        StrBuf(10) = txtBankName.Text & ""

        '支店名
        StrBuf(11) = txtBankBlanch.Text & ""

        '種類普通チェックON?
        If Op_Yokintype0.Checked = True Then
            'チェックON
            StrBuf(12) = "0"
        Else
            ' Op_Yokintype0 checked gives "0", otherwise "1"; P_FormSet turns a stored "1" back
            ' into Op_Yokintype1.
            StrBuf(12) = "1"
        End If
        '口座番号
        StrBuf(13) = txtKouzaNo.Text & ""

        '名義人１
        StrBuf(14) = txtKouzaMeigi1.Text & ""

        '名義人２
        StrBuf(15) = txtKouzaMeigi2.Text & ""

        '社名１の上に表示する文字列
        StrBuf(16) = txtUserNmTopInfo.Text & ""

        '振込期限
        StrBuf(17) = txtFurikomiKigen.Text & ""

        IntErrCount = 0
        IntRtnCount = 0

        ErrMsgBuf = ""

        '更新データ件数分のデータ存在チェック
        For i = 1 To UBound(StrBuf)

            'SQL文生成　同キーレコード存在チェック
            StrSQL = "WHERE (GrpCd=10) and (DtlKey=" & i & ") "

            ' Existence is checked for every key before the transaction starts: a count of 0 gives
            ' mode 1 (insert), anything else gives mode 2 (update). So a fresh database gets 17
            ' inserts on the first save and updates afterwards.
            If P_GetRecCount("TblMfCarEtc", StrSQL) = 0 Then
                'レコードなし
                IntBuf(i) = 1
            Else
                IntBuf(i) = 2       'レコード有り（上書き更新）
            End If
        Next

        'トランザクション開始
        CnTrn = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        '更新処理
        For i = 1 To UBound(StrBuf)

            ' After the first loop IntBuf(i) is always 1 or 2, so one of the two cases below
            ' always builds the statement.
            InsSQL = ""

            Select Case IntBuf(i)
                Case 1  '新規インサート

                    'SQL文生成　インサート文
                    InsSQL = "INSERT INTO TblMfCarEtc"

                    InsSQL = InsSQL & " ("

                    InsSQL = InsSQL & "GrpCd, "
                    InsSQL = InsSQL & "DtlKey, "
                    InsSQL = InsSQL & "Name1, "
                    InsSQL = InsSQL & "Name2, "
                    InsSQL = InsSQL & "Kingaku, "
                    InsSQL = InsSQL & "Suryo, "
                    InsSQL = InsSQL & "YobiTxt, "
                    InsSQL = InsSQL & "YobiDbl, "
                    InsSQL = InsSQL & "SORT_ID, "
                    InsSQL = InsSQL & "CreateDay, "
                    InsSQL = InsSQL & "CreateUser, "
                    InsSQL = InsSQL & "UpdateDay, "
                    InsSQL = InsSQL & "UpdateUser, "
                    InsSQL = InsSQL & "DeleteFlg) "

                    InsSQL = InsSQL & "values ("

                    InsSQL = InsSQL & "10,"
                    InsSQL = InsSQL & "" & i & ","
                    ' Only Name1 is a parameter; GrpCd 10 and DtlKey i are written as numbers and
                    ' the remaining columns get fixed defaults.
                    InsSQL = InsSQL & "?,"
                    InsSQL = InsSQL & "''," '名称２は初期値として必ず受け渡る
                    InsSQL = InsSQL & "0,"
                    InsSQL = InsSQL & "0,"
                    InsSQL = InsSQL & "'',"
                    InsSQL = InsSQL & "0,"
                    InsSQL = InsSQL & "0,"
                    ' Creation and update stamps both take P_GetDayOfNow(1); the user id is
                    ' trimmed and passed through P_GetForDbSetString before it is quoted into the
                    ' text.
                    InsSQL = InsSQL & "'" & P_GetDayOfNow(1) & "',"
                    InsSQL = InsSQL & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    InsSQL = InsSQL & "'" & P_GetDayOfNow(1) & "',"
                    InsSQL = InsSQL & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    InsSQL = InsSQL & "'0'"
                    InsSQL = InsSQL & ")"

                Case 2
                    'SQL文生成　上書き更新
                    InsSQL = "UPDATE TblMfCarEtc "

                    InsSQL = InsSQL & "SET "

                    ' The update changes only Name1 and the update stamp, so Name2, the other
                    ' value columns and the creation fields keep what the insert wrote.
                    InsSQL = InsSQL & "Name1=?, "


                    InsSQL = InsSQL & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                    InsSQL = InsSQL & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "

                    InsSQL = InsSQL & "WHERE (GrpCd =10) and (DtlKey =" & i & ") "

            End Select

            Try
                ' OLE DB text commands bind parameters by position to the ? marker, so the name
                ' "@Name1" does not matter; only the single parameter's order does.
                Dim Cmd As New System.Data.OleDb.OleDbCommand(InsSQL, PubCnDat)
                Cmd.Transaction = CnTrn
                Cmd.Parameters.AddWithValue("@Name1", StrBuf(i))
                Cmd.ExecuteNonQuery()

                '更新件数カウントアップ
                Call Cmd.Dispose()
                ' A failure on one key does not stop the loop; each error message is collected
                ' together with its SQL text so every failed key is reported at once.
                IntRtnCount += 1


            Catch exp As System.Exception
                IntErrCount += 1
                ErrMsgBuf = ErrMsgBuf & exp.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & InsSQL & vbCrLf
            End Try

        Next

        ' エラー件数の確認
        If IntRtnCount > 0 And IntErrCount = 0 Then
            ' Commits only when at least one statement ran and none failed. For example 17
            ' successes commit, while 16 successes and 1 error roll back all 17 and show the
            ' collected message.
            CnTrn.Commit()

            '--------------------------------------------------------
            P_Update = True
            '--------------------------------------------------------

        Else
            CnTrn.Rollback()
            If ErrMsgBuf <> "" Then
                'エラー時の処理_確認用
                Call S_MsgBox(ErrMsgBuf, "S", 1)
            End If
        End If
        ' The transaction is disposed after either commit or rollback.
        CnTrn.Dispose()

    End Function

End Class
