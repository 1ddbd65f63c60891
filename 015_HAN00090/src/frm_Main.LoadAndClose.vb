' Runs the main form's life cycle. On load it checks the values taken from the command line and
' fixes the product kind. It then opens the database, copies the temporary file, labels the
' function keys and sets the tab order, and finally clears and disables the form. On closing it
' validates and saves pending data when ObjBlnDataCheckNeed is set, and after closing it closes
' the database. KeyDown sends unmodified function keys to the same handlers as the F-key buttons.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    '*　処理概要　:　フォームクローズイベント
    '*　引　数　　:　sender - イベントソース
    '*　　　　　　:  e - イベントパラメータ
    '*　復帰値　　:　無し
    '*　備　考　　:　メインフォームのFormClosedロジック
    '************************************************************************************************
    Private Sub frm_Main_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'データベースを閉じる

        ComMjOLE.S_JetMdbCloseDataMdb()

        ' The database is closed before the form is disposed. This handler also runs after the
        ' early Me.Close calls in load.
        Me.Dispose()

    End Sub

    '************************************************************************************************
    '*　処理概要　:　フォームクローズバリデート
    '*　引　数　　:　sender - イベントソース
    '*　　　　　　:  e - イベントパラメータ
    '*　復帰値　　:　無し
    '*　備　考　　:　メインフォームのFormClosingロジック
    '************************************************************************************************
    Private Sub frm_Main_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Pending data is only checked and saved while ObjBlnDataCheckNeed is set. Otherwise the
        ' form closes without either step.
        If ObjBlnDataCheckNeed Then

            ' A failed check sets e.Cancel, so the form stays open for the user to correct the
            ' input.
            If P_DataCheck() = False Then
                e.Cancel = True
                Exit Sub
            End If

            ' A failed update only shows a message. Cancel is not set, so the form still closes.
            If P_Update() = False Then
                Dim sMsgTxt As String = "入金データ設定に失敗しました。"
                Dim sMsgType As String = "S"
                Dim iOption As Integer = 1
                Call ComMjMsgBox.S_MsgBox(sMsgTxt, sMsgType, iOption)
            End If

        End If

    End Sub

    '****************************************************************
    '処理概要 : フォームロードイベント
    '　　引数 : sender - イベントソース
    '　　　　 : ｅ - イベントパラメータ
    '　戻り値 : なし
    '    備考 :
    '****************************************************************
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '2006/04/11 初期起動姿勢制御　***

        ObjBlnFirst = True

        ' KeyPreview lets frm_Main_KeyDown see function keys before the focused control handles
        ' them.
        Me.KeyPreview = True
        'DPI調整係数の設定（F1 の顧客検索 ComFrmMfCustomerLine が画面の大きさに使う。当フォームは AutoScaleMode.Font なので画面の DPI を渡す）
        ComMjVariable.S_SetDpiAdjustmentFactor(CreateGraphics().DpiX.ToString)

        ' Kcntn is the result of splitting the command line. Zero is treated as no usable
        ' arguments, which shows error 1 and closes the form.
        Dim Kcntn As Integer
        'プロダクト区分取得

        Kcntn = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        If Kcntn = 0 Then
            Dim sMsgTxt As String = "引数エラー 1"
            Dim sMsgType As String = "S"
            Dim iOption As Integer = 1
            Call ComMjMsgBox.S_MsgBox(sMsgTxt, sMsgType, iOption)
            Me.Close()
            Exit Sub
        End If

        '保守口座有無取得

        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            ' Appending a space before Trim turns Nothing into a string, so both Nothing and an
            ' all-blank value count as missing.
            Dim sMsgTxt As String = "引数エラー 2"
            Dim sMsgType As String = "S"
            Dim iOption As Integer = 1
            Call ComMjMsgBox.S_MsgBox(sMsgTxt, sMsgType, iOption)
            Me.Close()
            Exit Sub
        End If

        ' Only the exact value "1" sets the maintenance account flag. Any other non-blank value
        ' clears it.
        Select Case ComMjVariable.PubStrCtrl001
            Case "1"
                ObjBlnMenteAccount = True     '保守口座あり
            Case Else
                ObjBlnMenteAccount = False    '保守口座なし
        End Select

        'プロダクト区分取得

        If IsNumeric(Trim(ComMjVariable.PubStrCtrl002 & Space(1))) Then '121406 2012.11.16
            ' A numeric control value becomes the product kind. A non-numeric value falls back to
            ' 2.
            ComMjVariable.PubIntProductOfKind = CInt(ComMjVariable.PubStrCtrl002) '128006 2013.01.16
        Else
            ComMjVariable.PubIntProductOfKind = 2
        End If '121406 2012.11.16

        '128006 2013.01.16 START
        If ComMjVariable.PubIntProductOfKind <> 2 And ComMjVariable.PubIntProductOfKind <> 4 Then
            ' Any kind other than 2 or 4 is forced to 2. For example, "3" becomes 2, so the code
            ' below only ever sees 2 or 4.
            ComMjVariable.PubIntProductOfKind = 2
        End If
        '128006 2013.01.16 END

        Select Case ComMjVariable.PubIntProductOfKind              'プロダクト区分
            ' Kind 2 and the other case (kind 4) get different short names. Both get the same
            ' entry area code "1000".
            Case 2
                ComMjVariable.PubStrProductNameShort = "HHK"
                ObjStrEntryAreaKbn = "1000" '121406 2012.11.16
            Case Else
                ComMjVariable.PubStrProductNameShort = "CP8DB"
                ObjStrEntryAreaKbn = "1000" '121406 2012.11.16
        End Select

        lblNyukinTotalTempLbl.Text = "②現在の" & vbCrLf & "未加算入金額"

        lblZanTotalTempLbl.Text = "③現在の計算残高" & vbCrLf & "(①－②)"

        ' The other paths are set up here, before the database open and the temporary file copy
        ' below.
        ComMjVariable.S_InitializeGlobalGetOtherPath()

        'DATABASE OPEN

        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            Dim sMsgTxt As String = "データベースOPENエラー"
            Dim sMsgType As String = "S"
            Dim iOption As Integer = 1
            Call ComMjMsgBox.S_MsgBox(sMsgTxt, sMsgType, iOption)
            Call Me.Close()
            Exit Sub
        End If

        ' The temporary file is copied from PubStrTmpSourceName to PubStrTmpFullName1. If the copy
        ' fails, the form closes with the database already open, and FormClosed then closes it.
        If MjComFileCtrl.P_FileCopy(ComMjVariable.PubStrTmpSourceName, ComMjVariable.PubStrTmpFullName1, False) = False Then
            Dim sMsgTxt As String = "テンポラリファイル作成エラー"
            Dim sMsgType As String = "S"
            Dim iOption As Integer = 1
            Call ComMjMsgBox.S_MsgBox(sMsgTxt, sMsgType, iOption)
            Call Me.Close()
            Exit Sub
        End If

        ' The size at load time is stored as the minimum form size.
        ObjIntMinWidth = Me.Width                      'ミニマムフォーム幅保存
        ObjIntMinHeight = Me.Height                    'ミニマムフォーム高さ保存

        Dim ctlF_Key() As Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, _
                                    CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, _
                                    CmdFkey11, CmdFkey12}

        Dim I As Short
        For I = LBound(ctlF_Key) - 1 To UBound(ctlF_Key) - 1
            ctlF_Key(I + 1).Text = ""
            ctlF_Key(I + 1).TabStop = False
        Next I

        'Fキーのセット

        CmdFkey1.Text = "F1:" & "読込"               '売掛データ読込
        ' Only F1, F2, F10, F11 and F12 get captions. The other buttons stay blank.
        CmdFkey2.Text = "F2:" & "変更"               '売掛データ変更
        CmdFkey10.Text = "F10:" & "更新"             '売掛データ更新時残額再計算

        CmdFkey11.Text = "F11:" & "中止"             '売掛データ読込中止
        CmdFkey12.Text = "F12:" & "終了"

        ToolTip1.SetToolTip(CmdFkey1, "F1:読込　一括請求の売掛データを選択します。") '1996/12/26

        ' Job mode starts at 0 on every load.
        ObjIntJobMode = 0

        'TABINDEXセット                              '2013/06/26

        Dim idx As Integer
        ' idx counts up from 0, giving tab indexes 1 to 9 in the order written: GroupBox1 gets 1
        ' and txtYobiTxt1 gets 9.
        idx = 0

        idx = idx + 1
        Me.GroupBox1.TabIndex = idx

        idx = idx + 1
        Me.RadioButton1.TabIndex = idx

        idx = idx + 1
        Me.RadioButton2.TabIndex = idx

        idx = idx + 1
        Me.txtKonkaiMaeSeikyuKin.TabIndex = idx

        idx = idx + 1
        Me.txtKonkaiNukinKin.TabIndex = idx

        idx = idx + 1
        Me.txtKonkaiOkaiageKin.TabIndex = idx

        idx = idx + 1
        Me.txtKonkaiSeikyuTaxKin.TabIndex = idx

        idx = idx + 1
        Me.txtEntryGaku.TabIndex = idx

        idx = idx + 1
        Me.txtYobiTxt1.TabIndex = idx

        lblTitle.Text = "一括請求売掛残額調整入力"

        'フォームタイトルセット                      '1997/03/15

        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 一括請求売掛残額調整入力" '2006/10/24 '2006/12/22

        ' The title suffix depends on the product kind: kind 4 gets one suffix and every other
        ' kind gets the other.
        Select Case ComMjVariable.PubIntProductOfKind
            Case 4
                Me.Text = Me.Text & "(CarPrint8DB)"
            Case Else
                Me.Text = Me.Text & "(HHK)"
        End Select

        '2006/10/26
        ObjstrFrmTitla = Me.Text

        'フォームクリア

        S_FormClear()

        ' The form is cleared and then disabled. ObjBlnFirst stays True until both calls return.
        S_FormEnabled(False)

        ObjBlnFirst = False

    End Sub

    '****************************************************************
    '処理概要 : キーダウンイベント
    '　　引数 : sender - イベントソース
    '　　　　 : ｅ - イベントパラメータ
    '　戻り値 : なし
    '    備考 :
    '****************************************************************
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intAlt As Short
        Dim keycode As Short = e.KeyCode
        ' Integer division by &H10000 shifts the modifier bits down, giving Shift=1, Control=2,
        ' Alt=4. For example, Shift+F1 has KeyData &H10070, which gives 1. Unmodified keys give 0.
        Dim shift As Short = e.KeyData \ &H10000      'シフトキー情報取得

        ' Modifiers must equal Control alone. Ctrl+Shift gives intAlt 0 and shift 3, so it falls
        ' into the empty Case Else below.
        If e.Modifiers = Keys.Control Then            'コントロールキー？
            intAlt = 1
        Else                                          'コントロールキー以外？
            intAlt = 0
        End If

        If intAlt = 0 Then

            Select Case shift
                Case 0

                    Select Case keycode
                        Case System.Windows.Forms.Keys.F1
                            ' Unmodified F1, F2, F3, F5, F9, F11 and F12 call CmdFkey_Click with
                            ' the matching button as sender. F10 calls S_CmdF10KeyRun instead. F4,
                            ' F6, F7 and F8 do nothing.
                            Call CmdFkey_Click(CmdFkey1, e)

                        Case System.Windows.Forms.Keys.F2
                            Call CmdFkey_Click(CmdFkey2, e)

                        Case System.Windows.Forms.Keys.F3
                            Call CmdFkey_Click(CmdFkey3, e)

                        Case System.Windows.Forms.Keys.F4

                        Case System.Windows.Forms.Keys.F5
                            Call CmdFkey_Click(CmdFkey5, e)

                        Case System.Windows.Forms.Keys.F6

                        Case System.Windows.Forms.Keys.F7

                        Case System.Windows.Forms.Keys.F8

                        Case System.Windows.Forms.Keys.F9
                            Call CmdFkey_Click(CmdFkey9, e)

                        Case System.Windows.Forms.Keys.F10
                            Call S_CmdF10KeyRun()

                        Case System.Windows.Forms.Keys.F11
                            Call CmdFkey_Click(CmdFkey11, e)

                        Case System.Windows.Forms.Keys.F12
                            Call CmdFkey_Click(CmdFkey12, e)
                    End Select
                ' Shift, Alt and mixed modifiers reach these cases, none of which has an action.
                Case Else
                    Select Case keycode
                        Case System.Windows.Forms.Keys.F1

                        Case System.Windows.Forms.Keys.F2

                        Case System.Windows.Forms.Keys.F3

                        Case System.Windows.Forms.Keys.F4

                        Case System.Windows.Forms.Keys.F5

                        Case System.Windows.Forms.Keys.F6
                    End Select
            End Select
        Else

            ' Every Control plus function key case is empty, so Ctrl+F1 through Ctrl+F12 do
            ' nothing.
            Select Case keycode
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
        End If

    End Sub


End Class
