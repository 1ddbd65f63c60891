' Runs the main form's lifecycle and its function-key handling. Load checks the command-line
' values, opens both databases, copies a temporary file, and labels the F-key buttons and sets the
' tab order before clearing and locking the screen. KeyDown and ProcessCmdKey send F1–F12 to the
' matching button handlers, and F10 goes to S_CmdF10KeyRun, which checks, saves, reloads the
' record and returns ObjIntJobMode to 1. While the mode is 2 or 3 the form refuses to close.
' Resize keeps a minimum size and lays the twelve buttons out in one evenly spaced row.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls;
    ''' txtCarShamei, txtKatashiki and the two Kainushi…23 boxes are placed in the tab order by
    ''' frm_Main_Load.
    ''' </summary>
    Public WithEvents txtCarShamei As System.Windows.Forms.TextBox
    Public WithEvents txtKatashiki As System.Windows.Forms.TextBox
    Public WithEvents txtKainushiAddress23 As System.Windows.Forms.TextBox
    Public WithEvents txtKainushiName23 As System.Windows.Forms.TextBox
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents lblKainushiName1 As System.Windows.Forms.Label
    Public WithEvents lblKainushiAddress1 As System.Windows.Forms.Label


    ''' <summary>
    ''' Closes the main database first, then the print-data database, and then deletes the ini file
    ''' named after the application title from the current directory.
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'ＤＢクローズ
        Call ComMjOLE.S_JetMdbCloseDataMdb()

        Call ComMjOLE.S_JetMdbCloseDataMdbPrtData()

        '初期化ファイル削除
        Try

            ' The file is deleted only when Dir$ finds it, and the surrounding Try discards any
            ' error so the close still finishes.
            If Dir$(My.Application.Info.Title & ".ini") <> Nothing Then
                Call Kill(My.Application.Info.Title & ".ini")
            End If

        Catch ex As Exception

        End Try

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Modes 2 and 3 are the add and update modes, as the messages in S_CmdF10KeyRun show, and
    ''' closing is cancelled in both. S_CmdF10KeyRun sets mode 1 after a successful save and reload,
    ''' and that is when the form can close again.
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ObjIntJobMode = 2 Or _
           ObjIntJobMode = 3 Then

            e.Cancel = True
            Exit Sub

        End If

    End Sub
    ''' <summary>
    ''' Receives keys before the focused control because Load sets KeyPreview. Only three kinds of
    ''' press do anything: an unmodified F1–F12, which triggers its button, and Ctrl alone with F5.
    ''' </summary>
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim intCtrl As Short
        Dim intKey As Short
        Dim intExt As Short

        intKey = e.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so this division is nonzero
        ' whenever Shift, Ctrl or Alt is held; for example, Shift+F1 is &H10070, which gives 1.
        intExt = CType(e.KeyData \ &H10000, Short)

        '-- ｺﾝﾄﾛｰﾙｷｰの状態を取得-----------------
        If e.Modifiers = Keys.Control Then
            ' Modifiers must equal Control exactly; Ctrl+Shift+F5 gives intCtrl 0 and intExt 3, so
            ' it falls into the empty second branch below.
            intCtrl = 1
        Else
            intCtrl = 0
        End If
        '------------------------------------------------------------------

        If intCtrl = 0 Then
            If intExt = 0 Then
                ' Each case checks that its button is Enabled before calling CmdFkey_Click with
                ' that button as sender, so a disabled button's action cannot be reached from the
                ' keyboard either.
                Select Case intKey

                    Case eFunctionKey.F1_KEY     'load再表示

                        'ボタン使用可？
                        With CmdFkey1
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey1, e)

                    Case eFunctionKey.F2_KEY     '変更実行

                        'ボタン使用可？
                        With CmdFkey2
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey2, e)

                    Case eFunctionKey.F3_KEY     '新規追加実行

                        'ボタン使用可？
                        With CmdFkey3
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey3, e)

                    Case eFunctionKey.F4_KEY     'F4進む

                        'ボタン使用可？
                        With CmdFkey4
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey4, e)

                    Case eFunctionKey.F5_KEY     '顧客

                        'ボタン使用可？
                        With CmdFkey5
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey5, e)

                    Case eFunctionKey.F6_KEY     '仕入

                        'ボタン使用可？
                        With CmdFkey6
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey6, e)

                    Case eFunctionKey.F7_KEY     '車販

                        'ボタン使用可？
                        With CmdFkey7
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey7, e)

                    Case eFunctionKey.F8_KEY     '印刷

                        'ボタン使用可？
                        With CmdFkey8
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey8, e)

                    Case eFunctionKey.F9_KEY     '削除

                        'ボタン使用可？
                        With CmdFkey9
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey9, e)

                    ' F10 goes straight to the shared save routine rather than CmdFkey_Click;
                    ' ProcessCmdKey also sends F10 there.
                    Case eFunctionKey.F10_KEY     '更新実行

                        'ボタン使用可？
                        With CmdFkey10
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        '更新実行。共通
                        Call S_CmdF10KeyRun()

                    Case eFunctionKey.F11_KEY     '更新中止

                        'ボタン使用可？
                        With CmdFkey11
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        Call CmdFkey_Click(CmdFkey11, e)

                    Case eFunctionKey.F12_KEY     '終了

                        'ボタン使用可？
                        With CmdFkey12
                            If .Enabled = False Then
                                Exit Sub
                            End If
                        End With

                        '終了(F12)
                        Call CmdFkey_Click(CmdFkey12, e)

                End Select
            Else
                ' With Shift or Alt held and Ctrl not pressed alone, every listed F-key case is
                ' empty, so the press does nothing.
                Select Case intKey

                    Case eFunctionKey.F1_KEY

                    Case eFunctionKey.F2_KEY

                    Case eFunctionKey.F3_KEY

                    Case eFunctionKey.F4_KEY

                    Case eFunctionKey.F5_KEY

                    Case eFunctionKey.F6_KEY

                    Case eFunctionKey.F7_KEY

                    Case eFunctionKey.F8_KEY

                End Select
            End If
        Else
            ' Under Ctrl alone, only F5 has an action, and it runs without checking any button's
            ' Enabled state.
            Select Case intKey

                Case eFunctionKey.F1_KEY

                Case eFunctionKey.F2_KEY

                Case eFunctionKey.F3_KEY

                Case eFunctionKey.F4_KEY

                Case eFunctionKey.F5_KEY

                    '-- 2023/06/13 表紙ボタンからの預り金情報の設定呼出し
                    ' 預り金情報選択画面をonLoadのポップアップ画面との干渉を回避する
                    Call S_SetFromNrkHojoPre()

                Case eFunctionKey.F6_KEY

                Case eFunctionKey.F7_KEY

                Case eFunctionKey.F8_KEY

                Case eFunctionKey.F9_KEY

                Case eFunctionKey.F10_KEY

                Case eFunctionKey.F11_KEY

                Case eFunctionKey.F12_KEY

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Does the save that F10 triggers from either key route: validate, write, report, then rebuild
    ''' the list and show the saved record read-only. Any failure exits early, which leaves
    ''' ObjIntJobMode unchanged, so FormClosing still blocks the close.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '更新処理。
        '共通部分。

        Dim strMsgString As String
        Dim strMsgBoxMode As String

        'Fボタン使用可チェック
        With CmdFkey10
            If .Enabled = False Then
                Exit Sub
            End If

            ' Also checks Visible, because KeyDown tests only Enabled and ProcessCmdKey tests
            ' nothing before calling here.
            If .Visible = False Then
                Exit Sub
            End If
        End With

        '-- 画面の書式、及び必須チェック

        If P_DataCheck() = False Then
            ' A validation failure stops here, before P_Update, so nothing is written.
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = Color.Red
            Exit Sub
        End If
        lblInfo.Text = ""

        '更新処理

        If P_Update() = False Then
            '  エラーメッセージを表示する
            lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            lblInfo.ForeColor = Color.Red

            strMsgString = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            strMsgBoxMode = "S"
            ' The failure is shown both in lblInfo and in a message box; the mode stays 2 or 3, so
            ' the user can press F10 again.
            Call ComMjMsgBox.S_MsgBox(strMsgString, strMsgBoxMode, 1)

            Exit Sub
        End If

        lblInfo.Text = ""

        strMsgString = ""
        ' Mode 2 reports an add and mode 3 an update; any other mode leaves lblInfo and the
        ' message text blank but still shows the box.
        Select Case ObjIntJobMode
            Case 2
                lblInfo.Text = "追加 しました。"
                strMsgString = "追加 しました。" & vbCrLf & vbCrLf

            Case 3
                lblInfo.Text = "更新 しました。"
                strMsgString = "更新 しました。" & vbCrLf & vbCrLf

        End Select
        lblInfo.ForeColor = Color.Blue

        strMsgBoxMode = "I"
        Call ComMjMsgBox.S_MsgBox(strMsgString, strMsgBoxMode, 1)

        'リストファイルの再表示　2004/02/03 負荷軽減のため
        PubStrSelectIndex1 = txtIdKey.Text
        Call S_SettingComboList()
        Call S_FormClear(True)
        Call S_FormReadOnly(True)

        If P_FormSet(PubStrSelectIndex1, 0) = False Then
            strMsgString = "データ表示エラー"

            strMsgBoxMode = "S"
            Call ComMjMsgBox.S_MsgBox(strMsgString, strMsgBoxMode, 1)
            Exit Sub
        End If

        ' This is the only place here that moves out of mode 2 or 3, and only after the record has
        ' been shown again.
        ObjIntJobMode = 1       '一覧・画面不変
        Me.Text = strFrmTitla & " 照会 モード"

    End Sub

    ''' <summary>
    ''' F10 normally activates the window's menu bar. Handling it here and returning True consumes
    ''' the key first, whichever control has focus. Only a bare F10 matches; Shift+F10 has a
    ''' different keyData and goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                               ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            '更新実行。共通
            Call S_CmdF10KeyRun()

            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    ''' <summary>
    ''' Any failed step shows a message, calls Me.Close and leaves Load, so the later steps assume
    ''' that every earlier check passed.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strKey(9) As Object
        Dim CmdFkey() As Button

        Dim shtCnt As Integer
        Dim strMsgString As String

        Dim idxCtl As Short

        '画面表示の大きさを倍率込で取得
        Call ComMjVariable.S_SetDpiAdjustmentFactor(CurrentAutoScaleDimensions.Width.ToString())

        'デリゲート、イベントの設定
        KeyPreview = True

        'コマンドラインから、パラメータ取得
        For shtCnt = 0 To 9
            strKey(shtCnt) = ""
        Next shtCnt
        ' The split returns a count; an Integer compared with Nothing is compared with 0, so a
        ' command line with no parameters fails with error 1.
        shtCnt = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)

        'グローバルパスを取得

        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        PubIntProductOfKind = eProductOfKindNum.eChgSyaken

        If shtCnt = Nothing Then
            strMsgString = "引数エラー 1"

            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            '終了
            Me.Close()
            Exit Sub
        End If
        ' Appending a space before trimming makes Nothing and whitespace-only values both test as
        ' blank without an exception.
        If Trim$(PubStrCtrl001 + Space(1)) = "" Then
            strMsgString = "引数エラー 2"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If

        ' Only the exact value "1" sets the account flag; any other non-blank value clears it.
        If PubStrCtrl001 = "1" Then
            ObjBlnMenteAccount = True
        Else
            ObjBlnMenteAccount = False
        End If

        If Trim$(PubStrCtrl002 + Space(1)) = "" Then
            strMsgString = "引数エラー 4-1"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If
        ' The second parameter must also parse as a date, and it becomes PubStrLimitMaxDate.
        If MjComStringProc.P_IsDate(PubStrCtrl002) = False Then
            strMsgString = "引数エラー 4-2"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If

        'カレント日付の設定2014/06/03
        PubStrLimitMaxDate = PubStrCtrl002

        'データベースオープン
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            strMsgString = "データベースOPENエラー"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If

        ' The print-data database opens only after the main one succeeds; FormClosed closes both
        ' in the same order.
        If ComMjOLE.P_JetMdbOpenDataMDBPrtData(True) = False Then
            strMsgString = "データベースOPENエラー(P-Data)"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If

        'テンポラリファイルコピー
        If MjComFileCtrl.P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) = False Then
            strMsgString = "テンポラリファイル作成エラー"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)

            '終了
            Me.Close()
            Exit Sub
        End If

        ' The original design size becomes the minimum that frm_Main_Resize enforces.
        IntMinWidth = ObjIntOrgWidth
        IntMinHeigt = ObjIntOrgHeight


        'フォームリサイズとコントロールのリサイズ
        Me.Width = CType(IntMinWidth, Integer)
        Me.Height = CType(IntMinHeigt, Integer)

        'Fキーコントロールの配列化

        CmdFkey = New Button(11) {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                  CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, _
                                  CmdFkey12}

        'Fキーボタンの2，3，4，5，6，7，8，9，10，11，12のボタンの
        ' テキストとタブオーダーを消去する

        For idxCtl = 0 To CmdFkey.Length - 2

            ' The loop runs idxCtl from 0 to 10 and touches idxCtl+1, so F2–F12 are blanked and
            ' taken out of tab order while F1 keeps its state; F4 gets no text afterwards, so it
            ' stays blank.
            CmdFkey(idxCtl + 1).Text = ""
            CmdFkey(idxCtl + 1).TabStop = False

        Next

        'Ｆキー表示
        'デフォルトのＦキーテキスト表示

        CmdFkey1.Text = "F1:読込"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:新規"
        CmdFkey8.Text = "F8:印刷"
        ToolTip1.SetToolTip(CmdFkey8, "F8:売買契約書を出力します。")

        '--- 画面タイトルにバージョン付加 2014/05/30
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 自動車売買契約書データ作成 "

        ' Keeps the versioned title so that S_CmdF10KeyRun can append the mode name to it.
        strFrmTitla = Me.Text

        'ラベルタイトル
        lblTitle.Text = "自動車売買契約書データ作成"
        CmdFkey5.Text = "F5:顧客"
        ToolTip1.SetToolTip(CmdFkey5, "F5:買取車両を顧客車両情報から設定します。")
        '--- 2019/12/17 顧客/仕入ボタンを表紙に移動
        ToolTip1.SetToolTip(BtnF5, "F5:買取車両を顧客車両情報から設定します。")

        CmdFkey6.Text = "F6:仕入"
        '--- [CP8DB013]-22 2007/03/07
        ToolTip1.SetToolTip(CmdFkey6, "F6:買取車両を仕入車両情報から設定します。")
        ToolTip1.SetToolTip(BtnF6, "F6:買取車両を仕入車両情報から設定します。")

        CmdFkey7.Text = "F7:車販"
        '--- 2018/05/17
        ToolTip1.SetToolTip(CmdFkey7, "F7:買取車両を車販データの下取車両情報から設定します。")
        ToolTip1.SetToolTip(BtnF7, "F7:買取車両を車販データの下取車両情報から設定します。")


        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"

        '画面モード

        ObjIntJobMode = 0   '不明

        ' A running counter gives each control the next TabIndex, so a control inserted into this
        ' list pushes every later one back without renumbering by hand.
        Dim intTabOrdNum As Integer = 0

        Panel01.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        CmbRikuunKyoku.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtNumber1.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtNumberKigo.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtNumberKigo.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtNumber2.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCarShamei.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtKatashiki.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtShadaiBango.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        CmbGengo.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtNenshiki_KatashikiEE.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        CmbNenshiki_KatashikiMM.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDateToroku.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtShakenYukoKigen.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtSokoKyori.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        Panel02.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDateContract.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDateHikiwatashi.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDateMeigiHenko.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDateContractPaper.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDaysKensashoWatashi.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        CmbShoiyoFutan.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtKaijoSonkinPercent.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtDaysKashiTanpo.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCurCarPrice.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCurJibaseki.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCurJidoshaZei.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCurReCycle.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtCurTotalPrice.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        Panel03.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtUrinushiName.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtUrinushiAddress.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        '--- 0006 Add（割賦金債権譲受人関連復活） 2018/10/29
        Panel04.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtKainushiName23.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtKainushiAddress23.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        Panel05.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtOwnerName.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtOwnerAddress.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1


        Panel06.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtOperaterName.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        txtOperaterAddress.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        Panel07.TabIndex = intTabOrdNum
        intTabOrdNum = intTabOrdNum + 1

        ' The last control in the order, so the counter is not advanced.
        txtTokuyakuJiko.TabIndex = intTabOrdNum


        'フォームコントロールの設定
        'マスタ選択用リストファイルの表示

        '--- 以下、OnLoadから移動 2016/08/01 ---------------------------
        '  データ追加・更新時、S_FormClear処理より呼び出されると、
        '  TextChangedイベント発生でクラス変数に値を埋めようにも、
        '  データベースへの追加後にインスタンス生成している為 ID が取得できず、例外処理となる。
        '  したがって、S_FormClearをデータベース追加前に実行する必要がある。
        '

        S_SettingComboList()

        ' These calls run in the same order as at the end of S_CmdF10KeyRun: the list is filled
        ' first, then the form is cleared and made read-only.
        S_FormClear(True)

        '画面をリードオンリー状態にする

        S_FormReadOnly(True)
        '--- 以上、OnLoadから移動 2016/08/01 -----------------------------

    End Sub

    ''' <summary>
    ''' Setting Width or Height inside this handler raises Resize again, but the second pass finds
    ''' the size at its minimum and changes nothing more.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        '最小サイズ指定

        If Me.Width < IntMinWidth Then
            Me.Width = CType(IntMinWidth, Integer)
        End If

        If Me.Height < IntMinHeigt Then
            Me.Height = CType(IntMinHeigt, Integer)
        End If

        'ファンクションパネル090913
        Panel1.Height = 33
        Panel1.Left = 2
        ' The function panel follows the form's width, 14 pixels narrower, and its width drives
        ' the button sizing below.
        Panel1.Width = Me.Width - 14

        'ファンクションボタン

        Dim CmdFkey() As Button
        CmdFkey = New Button(11) {CmdFkey1, CmdFkey2, _
                                  CmdFkey3, CmdFkey4, _
                                  CmdFkey5, CmdFkey6, _
                                  CmdFkey7, CmdFkey8, _
                                  CmdFkey9, CmdFkey10, _
                                  CmdFkey11, CmdFkey12}

        Dim shtFkeyWidth As Integer

        Dim idxCtl As Integer

        ' The 65 pixels cover a 5-pixel left margin, eleven 5-pixel gaps and a 5-pixel right
        ' margin. For example, a 1000-wide form gives a panel of 986 and buttons (986-65)/12 =
        ' 76.75, truncated to 76.
        shtFkeyWidth = CType(Int((Panel1.Width - 65) / 12), Integer)
        With CmdFkey(0)
            .Left = 5
            .Top = 5
            .Width = shtFkeyWidth
            .Height = 20
            ' Only F1's TabStop is cleared here; Load clears it for F2–F12.
            .TabStop = False
        End With

        For idxCtl = 0 To CmdFkey.Length - 2
            With CmdFkey(idxCtl + 1)
                ' Each button is placed 5 pixels after the previous one and copies its size; with
                ' width 76, F12 starts at 5 + 11×81 = 896 and ends at 972, inside the 986 panel.
                .Left = CmdFkey(idxCtl).Left + CmdFkey(idxCtl).Width + 5
                .Top = CmdFkey(idxCtl).Top
                .Width = CmdFkey(idxCtl).Width
                .Height = CmdFkey(idxCtl).Height
            End With

        Next
    End Sub

End Class
