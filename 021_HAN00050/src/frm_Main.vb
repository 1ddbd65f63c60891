' Drives a launcher form that reads a job mode (1, 2 or 3) at load and lets the user pick a form
' type, an output-date type and an addressee type with radio buttons. On F5 it checks that
' combination, writes the choices into shared ComMjVariable fields and opens the ComFrmDtOrderLine
' dialog modally. Load opens the data database and copies a temporary file before the form is laid
' out, and FormClosed closes that database. The twelve function-key buttons are re-laid out on
' each resize and can be pressed by click or by the plain F1–F12 keys, which KeyDown routes to the
' same click handler. In mode 3 the F5 path runs straight from Load and the form closes when the
' dialog returns.
Option Explicit On 

''' <summary>
''' Keeps only the job mode and the minimum window size in its own fields. Every selection reaches
''' the rest of the program through shared ComMjVariable fields set just before the dialog opens.
''' </summary>
Public Class frm_Main
    '---------------------------------------------------------------------------------------------------- 2012/06/04
    ' 削除　見積抜き帳票印刷
    'ADD 2009/07/21------------------------------------------------------------------------------------------------------------START
    Private ObjIntMinWidth As Integer           'Windows最小幅
    ''' <summary>
    ''' Both minimum sizes stay 0 until Load records the designed size, so a Resize raised before
    ''' that clamps nothing.
    ''' </summary>
    Private ObjIntMinHeigt As Integer           'Windows最小高さ
    ''' <summary>
    ''' Set once in Load from PubStrCtrl001, and only after that text is checked to be "1", "2" or
    ''' "3". CmdFkey_Click picks its output-code table from it, and any value other than 1 or 3 uses
    ''' the batch table.
    ''' </summary>
    Private ObjIntJobMode As Integer            '1:随時請求処理データベース
    '2:一括請求処理データベース
    '3:請求取消（随時のみ有効）
    'ADD 2009/07/21------------------------------------------------------------------------------------------------------------E N D
    '---------------------------------------------------------------------------------------------------- 2012/06/04 E N D

    '-------------------------------------------------------------------------------
    '　機能：フォームクローズイベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the database that Load opened, before the form is disposed.
        ComMjOLE.S_JetMdbCloseDataMdb()
        Call Dispose()                                              'フォーム破棄
    End Sub

    '-------------------------------------------------------------------------------
    '　機能：キー押下イベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim IntKeyCode As Short                                     'キーコード
        Dim IntShift As Short                                       '↑↓キー
        Dim IntKeyCtrlOn As Short                                   'コントロールON/OFFフラグ

        IntKeyCode = e.KeyCode                                      'キーコードを取得
        ' KeyData carries the modifier flags above the low 16 bits, so integer division by &H10000
        ' gives 0 only when no Shift, Ctrl or Alt is held; e.g. F5 alone gives 0, Shift+F5 gives
        ' 1, Ctrl+F5 gives 2.
        IntShift = e.KeyData \ &H10000                              'SHIFTを取得

        '************************************************************
        ' KeyDown イベント
        '
        ' 機能：キー押下イベント
        ' 備考：
        '
        '************************************************************
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            IntKeyCtrlOn = 1                                        'コントロールON
        Else
            IntKeyCtrlOn = 0                                        'コントロールOFF
        End If

        ' Only the Ctrl-off branch has a case, so Ctrl combinations do nothing, and the IntShift
        ' test below also filters out Shift and Alt.
        Select Case IntKeyCtrlOn                                    'コントロールON/OFF？
            Case 0                                                  'コントロールOFF
                If IntShift = 0 Then
                    Select Case IntKeyCode
                        Case System.Windows.Forms.Keys.F1               'Fkey1キー押下時
                            ' Each F-key is ignored while its button is disabled, so keyboard and
                            ' mouse follow the same enable state; the button is passed as sender
                            ' because CmdFkey_Click dispatches on the sender's Name.
                            If CmdFkey1.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey1, e)

                        Case System.Windows.Forms.Keys.F2               'Fkey2キー押下時
                            If CmdFkey2.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey2, e)

                        Case System.Windows.Forms.Keys.F3               'Fkey3キー押下時
                            If CmdFkey3.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey3, e)

                        Case System.Windows.Forms.Keys.F4               'Fkey4キー押下時
                            If CmdFkey4.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey4, e)

                        Case System.Windows.Forms.Keys.F5               'Fkey5キー押下時
                            If CmdFkey5.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey5, e)

                        Case System.Windows.Forms.Keys.F6               'Fkey6キー押下時
                            If CmdFkey6.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey6, e)

                        Case System.Windows.Forms.Keys.F7               'Fkey7キー押下時
                            If CmdFkey7.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey7, e)

                        Case System.Windows.Forms.Keys.F8               'Fkey8キー押下時
                            If CmdFkey8.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey8, e)

                        Case System.Windows.Forms.Keys.F9               'Fkey9キー押下時
                            If CmdFkey9.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey9, e)

                        Case System.Windows.Forms.Keys.F10              'Fkey10キー押下時
                            ' F10 goes to S_CmdF10KeyRun rather than the click handler, the same
                            ' routine ProcessCmdKey calls for F10.
                            Call S_CmdF10KeyRun()

                        Case System.Windows.Forms.Keys.F11              'Fkey11キー押下時
                            If CmdFkey11.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey11, e)

                        Case System.Windows.Forms.Keys.F12              'Fkey12キー押下時
                            If CmdFkey12.Enabled = False Then Exit Sub
                            Call CmdFkey_Click(CmdFkey12, e)

                    End Select
                End If
        End Select
    End Sub

    '-------------------------------------------------------------------------------
    '　機能：ロードイベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '************************************************************
        ' Form Load イベント
        '
        ' 機能：フォームロード時の処理
        ' 備考：
        '
        '************************************************************
        Me.KeyPreview = True
        'DPI調整係数の設定（F5 の伝票一覧 ComFrmDtOrderLine が画面の大きさに使う。当フォームは AutoScaleMode.Font なので画面の DPI を渡す）
        ComMjVariable.S_SetDpiAdjustmentFactor(CreateGraphics().DpiX.ToString)

        Dim StrSysDate(9) As Object
        Dim IntResult As Integer

        'ADD 2009/07/21------------------------------------------------------------------------------------------------------------START
        Dim intCnt As Short
        Dim CmdFkey() As Button
        'ADD 2009/07/21------------------------------------------------------------------------------------------------------------E N D

        '-------------------------------------------------------------------------------
        'da 999 99/99/99
        '-------------------------------------------------------------------------------
        For intCnt = 0 To 9
            StrSysDate(intCnt) = ""
        Next intCnt

        '-------------------------------------------------------------------------------
        '□コマンドライン受け取り処理
        '-------------------------------------------------------------------------------
        IntResult = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        '-------------------------------------------------------------------------------
        '□環境変数にディレクトリパス設定（ADD&CHG)  ※各place holder設定
        '-------------------------------------------------------------------------------
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        'ADD 2009/07/21------------------------------------------------------------------------------------------------------------START
        If IntResult = 0 Then
            ' A result of 0 from splitting the command line counts as an argument error; the form
            ' is closed and Load stops before the database is opened.
            Call ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            Call Me.Close()
            Exit Sub
        End If

        ' Appending a space before Trim makes a Nothing value and a blank string both reduce to
        ' "", so either one counts as a missing argument.
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            Call Me.Close()
            Exit Sub
        Else
            If ComMjVariable.PubStrCtrl001 = "1" Or _
            ComMjVariable.PubStrCtrl001 = "2" Or _
            ComMjVariable.PubStrCtrl001 = "3" Then
                ' Only the exact strings "1", "2" and "3" reach CInt, so the conversion cannot
                ' fail; text such as "01" or "1 " falls to the error branch below.
                ObjIntJobMode = CInt(ComMjVariable.PubStrCtrl001)
            Else
                Call ComMjMsgBox.S_MsgBox("引数エラー 3", "S", 1)
                Call Me.Close()
                Exit Sub
            End If
        End If
        'ADD 2009/07/21------------------------------------------------------------------------------------------------------------E N D

        '-------------------------------------------------------------------------------
        '請販売取引単価
        '-------------------------------------------------------------------------------
        PubIntProductOfKind = 2                                     '請販売取引単価

        ' The database is opened before the temporary copy is made; if either step fails, a
        ' message is shown and the form closes without reaching the layout code below.
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then              'データベースオープン
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
            Call Me.Close()
            Exit Sub
        End If

        If MjComFileCtrl.P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) = False Then    'テンポラリファイルコピー
            Call ComMjMsgBox.S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Call Me.Close()
            Exit Sub
        End If

        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        '-------------------------------------------------------------------------------
        '初期　2012/06/04
        'ADD 2009/07/21------------------------------------------------------------------------------------------------------------START
        ObjIntMinWidth = Me.Width
        ' The size at this point becomes the floor that Resize enforces, so the form snaps back to
        ' at least its designed size.
        ObjIntMinHeigt = Me.Height

        ' Local array used only to clear each F-key caption and take every button out of the tab
        ' order; afterwards just F5 and F12 get captions.
        CmdFkey = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        'Fキーの初期化
        For intCnt = 0 To CmdFkey.Length - 1
            With CmdFkey(intCnt)
                .Text = ""
                .TabStop = False
            End With
        Next intCnt

        ' F10's caption stays blank, which makes S_CmdF10KeyRun return at its guard.
        CmdFkey5.Text = "F5:開始"
        CmdFkey12.Text = "F12:終了"

        'Tabindex設定
        Dim intTabIndex As Integer = 0
        ' Tab order follows the sequence written here, not the control names: RbtnDay03Order comes
        ' after RbtnDay05Nohin, and RbtnDay00None comes after both.
        GroupBox1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA1Bill1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA4Bill2.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA2Bill1Del.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA5Bill2Del.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA3Est.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnA6Deli.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnH1Bill.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnH2BillDeli.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnH3Est.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnH4Deli.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay01Sys.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay02Est.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay04Saled.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay05Nohin.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay03Order.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnDay00None.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnAtena1.TabIndex = intTabIndex
        intTabIndex = intTabIndex + 1
        RbtnAtena2.TabIndex = intTabIndex

        ' Modes 1 and 2 only change the title here. Mode 3 starts the F5 path at once, before the
        ' default selections below are applied, so its check, date type and addressee type come
        ' from the radio buttons' designer state.
        Select Case ObjIntJobMode
            Case 1
                lblTitle.Text = "随時請求処理データ請求書出力"
                RbtnA1Bill1.Checked = True             '複写枚数種類項目デフォルト値
            Case 3
                lblTitle.Text = "随時請求処理データ 請求取消処理"
                ' Passing the Load EventArgs is harmless because CmdFkey_Click only looks at the
                ' sender.
                CmdFkey_Click(CmdFkey5, e)
            Case Else
                lblTitle.Text = "一括請求処理データ請求書出力"
        End Select

        ' These defaults are applied for every mode: form type A1, system date, and
        ' billing-address name.
        RbtnA1Bill1.Checked = True             '複写枚数種類項目デフォルト値
        RbtnDay01Sys.Checked = True            '出力日付種類項目デフォルト値
        RbtnAtena1.Checked = True              '請求区分請求先文字列出力デフォルト値


    End Sub

    '-------------------------------------------------------------------------------
    '　機能：リサイズイベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim intRsCnt As Integer
        Dim CmdFkey() As Button
        Dim intWidth As Integer

        ' Setting Width or Height here raises Resize again; that nested pass finds the size in
        ' range and just repeats the layout.
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth 'Windows最小幅より小さくなった場合
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt 'Windows最小高さより小さくなった場合

        Me.Panel1.Height = 33                                       'Fキーパネルの高さ設定
        Me.Panel1.Left = 2                                          'Fキーパネルの位置（左）設定
        Me.Panel1.Width = Me.Width - 14                             'Fキーパネルの幅設定

        CmdFkey = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' The 65 pixels cover a 5-pixel margin on each side and eleven 5-pixel gaps between twelve
        ' buttons; e.g. a form 814 wide gives an 800 panel and buttons (800-65)/12 = 61.25, cut to
        ' 61.
        intWidth = Int((Me.Panel1.Width - 65) / 12)
        With CmdFkey(0)
            .Left = 5                                               'Fkey1 LEFT
            .Top = 5                                                'Fkey1 TOP
            .Width = intWidth                                       'Fkey1 WIDTH
            .Height = 20                                            'Fkey1 HEIGHT
            .TabStop = False
        End With

        ' UBound is 11, so the loop runs 0–10 and places buttons 2–12, each 5 pixels right of the
        ' one before with its top, width and height copied; with width 61 the lefts are 5, 71, 137
        ' and so on.
        For intRsCnt = 0 To UBound(CmdFkey) - 1 ' ADD 2009/07/21 CmdFkey.Count - 1 -> UBound(CmdFkey) - 1
            With CmdFkey(intRsCnt + 1) '  ADD 2009/07/21 CmdFkey.Item(IntRsCnt + 1) -> CmdFkey(IntRsCnt + 1)
                .Left = CmdFkey(intRsCnt).Left + CmdFkey(intRsCnt).Width + 5                       'Fkey N+1 LEFT
                .Top = CmdFkey(intRsCnt).Top                                                       'Fkey N+1 TOP
                .Width = CmdFkey(intRsCnt).Width                                                   'Fkey N+1 WIDTH
                .Height = CmdFkey(intRsCnt).Height                                                 'Fkey N+1 HEIGHT
            End With
        Next intRsCnt
    End Sub

    '-------------------------------------------------------------------------------
    '　機能：エンターキー押下イベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RbtnA3Est.KeyPress, RbtnA1Bill1.KeyPress, RbtnA4Bill2.KeyPress, RbtnA2Bill1Del.KeyPress, RbtnA5Bill2Del.KeyPress, RbtnA6Deli.KeyPress, RbtnH1Bill.KeyPress, RbtnH2BillDeli.KeyPress, RbtnH3Est.KeyPress, RbtnH4Deli.KeyPress
        ' Only the ten form-type radio buttons are wired to this handler. Enter moves focus
        ' forward among tab-stop controls, entering nested containers and wrapping from the last
        ' to the first. Handled keeps the keystroke from being processed further.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Return) Then   'エンターキーが押された場合
            Call Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '　機能：Fキークリックイベント
    '　引数：objEventSender:=ｸﾘｯｸされたFキーコントロール
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim intPrintType As Integer
        Dim intCnt As Integer
        Dim RbtnArray() As RadioButton

        ' The array order defines the print type number: index 0 (RbtnA1Bill1) is type 1, up to
        ' index 9 (RbtnH4Deli) as type 10.
        ReDim RbtnArray(9)
        RbtnArray(0) = RbtnA1Bill1
        RbtnArray(1) = RbtnA4Bill2
        RbtnArray(2) = RbtnA2Bill1Del
        RbtnArray(3) = RbtnA5Bill2Del
        RbtnArray(4) = RbtnA3Est
        RbtnArray(5) = RbtnA6Deli
        RbtnArray(6) = RbtnH1Bill
        RbtnArray(7) = RbtnH2BillDeli
        RbtnArray(8) = RbtnH3Est
        RbtnArray(9) = RbtnH4Deli
        ' The loop keeps the highest checked index; if none of the ten is checked, intPrintType
        ' stays 0.
        For intCnt = 0 To UBound(RbtnArray)
            If RbtnArray(intCnt).Checked Then intPrintType = intCnt + 1
        Next

        ' Dispatch is by control Name, so KeyDown and Load can reuse this handler by passing a
        ' button as sender; buttons other than F5 and F12 fall through with no action.
        Select Case CType(sender, Button).Name
            Case CmdFkey5.Name '実行
                '--------------------------------------------------------------ADD 2009/07/21 START
                ' チェック処理
                If P_DataCheck() = False Then
                    ' A failed check has already shown its message, so nothing is written to the
                    ' shared fields and no dialog opens.
                    Exit Sub
                End If
                '--------------------------------------------------------------ADD 2009/07/21 E N D

                'MOVE 2009/07/21START
                Select Case ObjIntJobMode
                    ' PubStrCtrl001 held the job mode that Load read, and is overwritten here with
                    ' an output code chosen from the mode and print type. Example: mode 1 with
                    ' RbtnA2Bill1Del checked gives print type 3 and code "105"; the same choice in
                    ' mode 2 gives "205".
                    Case 1
                        ' Mode 1 has a case for each of the ten types; if intPrintType is 0, none
                        ' matches and PubStrCtrl001 keeps its previous value.
                        Select Case intPrintType
                            Case 1
                                ComMjVariable.PubStrCtrl001 = "102"
                            Case 2
                                ComMjVariable.PubStrCtrl001 = "103"
                            Case 3
                                ComMjVariable.PubStrCtrl001 = "105"
                            Case 4
                                ComMjVariable.PubStrCtrl001 = "106"
                            Case 5
                                ComMjVariable.PubStrCtrl001 = "101"
                            Case 6
                                ComMjVariable.PubStrCtrl001 = "104"
                            Case 7
                                ComMjVariable.PubStrCtrl001 = "122"
                            Case 8
                                ComMjVariable.PubStrCtrl001 = "125"
                            Case 9
                                ComMjVariable.PubStrCtrl001 = "121"
                            Case 10
                                ComMjVariable.PubStrCtrl001 = "124"
                        End Select
                    Case 3
                        ' Mode 3 ignores the form type and always uses "401".
                        ComMjVariable.PubStrCtrl001 = "401"
                    Case Else
                        ' The batch table maps types 1–5 and sends every other value, including
                        ' 6–10 and 0, to "204".
                        Select Case intPrintType
                            Case 1
                                ComMjVariable.PubStrCtrl001 = "202"
                            Case 2
                                ComMjVariable.PubStrCtrl001 = "203"
                            Case 3
                                ComMjVariable.PubStrCtrl001 = "205"
                            Case 4
                                ComMjVariable.PubStrCtrl001 = "206"
                            Case 5
                                ComMjVariable.PubStrCtrl001 = "201"
                            Case Else
                                ComMjVariable.PubStrCtrl001 = "204"
                        End Select
                End Select
                'MOVE 2009/07/21 E N D

                '出力日付種類
                If Me.RbtnDay00None.Checked Then '非出力
                    ' Date types are coded 0–5; the final Else gives 5 whenever none of the five
                    ' earlier buttons is checked.
                    ComMjVariable.PubIntCtrl001 = 0
                ElseIf Me.RbtnDay01Sys.Checked Then 'システム日付
                    ComMjVariable.PubIntCtrl001 = 1
                ElseIf Me.RbtnDay02Est.Checked Then '見積日付
                    ComMjVariable.PubIntCtrl001 = 2
                ElseIf Me.RbtnDay03Order.Checked Then '注文日付
                    ComMjVariable.PubIntCtrl001 = 3
                ElseIf Me.RbtnDay04Saled.Checked Then '売上計上日付
                    ComMjVariable.PubIntCtrl001 = 4
                Else '納品予定日
                    ComMjVariable.PubIntCtrl001 = 5
                End If

                '出力宛名種類
                If Me.RbtnAtena1.Checked Then '請求先名
                    ' The addressee type is 1 for the billing-address button and 0 otherwise.
                    ComMjVariable.PubIntCtrl002 = 1
                Else '顧客名
                    ComMjVariable.PubIntCtrl002 = 0
                End If

                ' Shown modally, so the mode 3 close below runs only after the dialog returns; in
                ' modes 1 and 2 the form stays open for another run.
                ComFrmDtOrderLine.ShowDialog()
                If ObjIntJobMode = 3 Then
                    Call Me.Close()
                End If

                '終了
            Case CmdFkey12.Name
                ' Closing raises FormClosed, which closes the database and disposes the form.
                Call Me.Close()

        End Select
    End Sub

    '-------------------------------------------------------------------------------
    '　機能： 検索イベント
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub S_CmdF10KeyRun()
        '************************************************************
        ' Form F10 KeyCode 処理
        '
        ' 機能：F10 キーコード用処理
        ' 備考：
        '************************************************************
        '--------------------------------------------------------------------------
        '   検索処理(F10キー共通処理)
        '
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub '使用不可能・非表示であれば処理を行わない。

    End Sub

    '-------------------------------------------------------------------------------
    '　機能：キー押下処理
    '　備考：フォームのプロパティ「KeyPreview」をTrueにしておかないと上位フォームの
    '　　　：キーイベントが最初に動くので注意。
    '-------------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                                    ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Catches F10 before the KeyDown event; returning True marks the key as handled so it gets
        ' no default processing. Every other key goes to the base class.
        Select Case keyData
            Case System.Windows.Forms.Keys.F10                      'F10キー押下
                Call S_CmdF10KeyRun()

                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Returns True only when the chosen output date fits the chosen form type; each failed rule
    ''' shows one message and exits with the initial False.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        ' チェック処理
        Dim blnResult As Boolean = False

        ' An estimate date needs an estimate form, RbtnA3Est or RbtnH3Est; e.g. an estimate date
        ' with RbtnA1Bill1 fails here.
        If RbtnDay02Est.Checked = True Then '見積日付(見積書の場合)
            If RbtnA3Est.Checked = True Or RbtnH3Est.Checked = True Then
            Else
                Call ComMjMsgBox.S_MsgBox("出力日付を 見積日付 にできる帳票は 見積書 だけです。", "S", 1)
                Exit Function
            End If
        End If
        ' A sales-posting date is refused only for the two estimate forms, so every bill and
        ' delivery form passes this rule.
        If RbtnDay04Saled.Checked = True Then '売上計上日付(請求書、納品書の場合)
            If RbtnA3Est.Checked = True Or RbtnH3Est.Checked = True Then
                Call ComMjMsgBox.S_MsgBox("出力日付を 売上計上日付 にできる帳票は 請求書、納品書 だけです。", "S", 1)
                Exit Function

            End If
        End If

        ' Delivery-due and order dates require one of the delivery forms, RbtnA6Deli or
        ' RbtnH4Deli. The system date and the no-date choice pass all three rules.
        If RbtnDay05Nohin.Checked = True Or RbtnDay03Order.Checked = True Then
            If RbtnA6Deli.Checked = True Or RbtnH4Deli.Checked = True Then
            Else
                Call ComMjMsgBox.S_MsgBox("出力日付を 納品予定日 または 注文日付 にできる帳票は 納品書 だけです。", "S", 1)
                Exit Function
            End If
        End If

        blnResult = True

        Return blnResult
    End Function
End Class
