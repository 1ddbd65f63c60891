''' <summary>
''' Lets a user return one sales order from the billed state of the last bulk-billing run to
''' unbilled. Load checks the arguments and PubStrCtrl001 ("2" or "4"), opens the data database,
''' copies the temp file, and reads the last run's record through P_GetTransCommon to get the target
''' year and month. F1 validates the typed number and calls P_ReadData, which fills the header
''' fields and the grid, decides whether the order can be cancelled, and records the outcome in
''' ObjBlnGo and ObjStrIndex. F10, whether pressed as a key or clicked, reaches S_CmdF10KeyRun. That
''' method requires the pair to still match the number box, asks for confirmation, and has P_Update
''' clear the billing columns in one transaction. The form is then cleared and the pair reset, so
''' each cancellation needs its own F1 first.
''' </summary>
Public Class frm_Main

    ' 共通変数
    Private ObjIntMinWidth As Integer
    ''' <summary>
    ''' Width and height are captured in Load from the designed size and act as the floor in Resize.
    ''' Until Load sets them both are 0, so a Resize that fires earlier clamps nothing.
    ''' </summary>
    Private ObjIntMinHeigt As Integer
    Private ObjIntJobMode As Integer

    ''' <summary>
    ''' Filled in Load from the first four characters of the third field of the common record.
    ''' P_ReadData compares it as an integer with the order's bill year. It stays unset when that
    ''' record does not have exactly three fields, or when one of them is "0".
    ''' </summary>
    Private ObjStrTargetYYYY As String      ' 対象年月 年
    Private ObjStrTargetMM As String        ' 対象年月 月
    ''' <summary>
    ''' Second field of the same common record. It is shown in lblBeforeInfo and used to count the
    ''' days since the last run.
    ''' </summary>
    Private ObjStrBeforeShoriDate As String ' 前回処理日
    ''' <summary>
    ''' Set in Load together with the next field, to a table name picked by PubStrCtrl001.
    ''' </summary>
    Private ObjStrTargetUrikakeData As String
    Private ObjStrTargetUrikakeNyukin As String
    ''' <summary>
    ''' True only after P_ReadData accepted the order. It is reset in Load, at the start of each F1
    ''' and after each F10 attempt. S_CmdF10KeyRun refuses to run while it is False.
    ''' </summary>
    Private ObjBlnGo As Boolean             ' データを読込んだかのフラグ
    ''' <summary>
    ''' Holds the accepted order number after P_NumFormatVB with "#". S_CmdF10KeyRun compares it
    ''' with the reformatted box text and passes it to P_Update.
    ''' </summary>
    Private ObjStrIndex As String           ' データを読込んだデータNo

    ''' <summary>
    ''' 10000 for PubStrCtrl001 "2" and 10001 for "4". It is passed as a string key to
    ''' P_GetTransCommon to fetch the last run's record.
    ''' </summary>
    Private ObjIntTblMfCommonGrpKey As Integer

    ' 定数
    Enum ObjDataGridView
        ''' <summary>
        ''' The member order matches the six grid columns that S_GridInit inserts. P_ReadData,
        ''' however, writes cells by the literal indices 0 to 5 rather than by these members.
        ''' </summary>
        SHOHIN_CD
        HINMEI
        PRICE
        SURYO
        UNIT
        MONEY
    End Enum

    ''' <summary>
    ''' フォームクローズ処理
    ''' </summary>           
    Private Sub frm_Main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        '----------------------------------
        'Jetデータベースクローズ
        '----------------------------------
        S_JetMdbCloseDataMdb()
        ' The Jet data database is closed before the form is released, so nothing later in this
        ' handler can rely on the connection.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' F1-F12キーを画面項目にマッピングする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frm_Main_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Dim intKeyCode As Short
        Dim intShiftCode As Short
        Dim intModCode As Short
        Dim intMetaCode As Short

        Dim intKeyData As Integer
        ' The full KeyData, with its modifier bits in the high word, is needed for the modifier
        ' test. KeyCode alone carries only the key itself.
        intKeyData = e.KeyData
        intKeyCode = e.KeyCode

        'Shift key:1=Shift, 2=Ctrl, 4=Alt key is pressed.
        intShiftCode = CShort(intKeyData \ &H10000)

        ' intModCode repeats what intShiftCode already detects for Ctrl, and intMetaCode is fixed
        ' at 0. In practice, any nonzero modifier value decides the skip.
        If e.Modifiers = Keys.Control Then
            intModCode = 1
        Else
            intModCode = 0
        End If
        intMetaCode = 0

        ' Any modifier blocks the mapping. For Ctrl+F1, KeyData is &H20070, and &H20070 \ &H10000
        ' gives 2, so intShiftCode is nonzero and no button handler is called.
        If intModCode = 1 Or intShiftCode <> 0 Or intMetaCode = 1 Then
        Else
            '通常Fｷｰ(Fｷｰインデックス 0 - 11)
            Select Case intKeyCode

                Case System.Windows.Forms.Keys.F1       ' F1 key pressed
                    ' Each F key calls the same handler as clicking its button, but only while
                    ' that button is enabled. Load disables each button left without a caption, so
                    ' only F1, F10 and F12 can act.
                    If CmdFkey1.Enabled = True Then CmdFkey_Click(CmdFkey1, e)
                Case System.Windows.Forms.Keys.F2       ' F2 key pressed
                    If CmdFkey2.Enabled = True Then CmdFkey_Click(CmdFkey2, e)
                Case System.Windows.Forms.Keys.F3       ' F3 key pressed
                    If CmdFkey3.Enabled = True Then CmdFkey_Click(CmdFkey3, e)
                Case System.Windows.Forms.Keys.F4       ' F4 key pressed
                    If CmdFkey4.Enabled = True Then CmdFkey_Click(CmdFkey4, e)
                Case System.Windows.Forms.Keys.F5       ' F5 key pressed
                    If CmdFkey5.Enabled = True Then CmdFkey_Click(CmdFkey5, e)
                Case System.Windows.Forms.Keys.F6       ' F6 key pressed
                    If CmdFkey6.Enabled = True Then CmdFkey_Click(CmdFkey6, e)
                Case System.Windows.Forms.Keys.F7       ' F7 key pressed
                    If CmdFkey7.Enabled = True Then CmdFkey_Click(CmdFkey7, e)
                Case System.Windows.Forms.Keys.F8       ' F8 key pressed
                    If CmdFkey8.Enabled = True Then CmdFkey_Click(CmdFkey8, e)
                Case System.Windows.Forms.Keys.F9       ' F9 key pressed
                    If CmdFkey9.Enabled = True Then CmdFkey_Click(CmdFkey9, e)
                Case System.Windows.Forms.Keys.F10       ' F10 key pressed
                    ' F10 goes straight to S_CmdF10KeyRun instead of the click handler. That
                    ' method checks Enabled, Visible and the caption again itself.
                    If CmdFkey10.Enabled = True Then S_CmdF10KeyRun()
                Case System.Windows.Forms.Keys.F11       ' F11 key pressed
                    If CmdFkey11.Enabled = True Then CmdFkey_Click(CmdFkey11, e)
                Case System.Windows.Forms.Keys.F12       ' F12 key pressed
                    If CmdFkey12.Enabled = True Then CmdFkey_Click(CmdFkey12, e)
                Case Else
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Startup steps run in a fixed order: argument count, PubStrCtrl001, table choice, path setup,
    ''' database open, then temp file copy. Each failure shows an S message, closes the form and
    ''' exits, so no later step runs after an earlier one fails.
    ''' </summary>
    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim stpTmpStr As String
        Dim stpTmpCommand As String
        Dim stpTmpInfo As String
        Dim intI As Integer

        Dim objFuncKey(9) As Object

        '------------------------------------------------------
        '   ファンクションキーコントロールの設定
        '------------------------------------------------------
        KeyPreview = True

        For intI = 0 To 9
            objFuncKey(intI) = ""
        Next

        stpTmpCommand = MjComStringProc.P_GetCommandLine()
        intI = MjComStringProc.P_GetCommandLineSplit(stpTmpCommand)
        ' P_GetCommandLineSplit returns a count. Zero is treated as missing arguments and ends
        ' startup with error 1.
        If intI = 0 Then
            stpTmpInfo = "引数エラー 1"
            stpTmpStr = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpInfo, stpTmpStr, 1)
            Me.Close()
            Exit Sub
        End If


        '顧客区分は必須
        If Trim(PubStrCtrl001 + Space(1)) = "" Then
            ' Reached when PubStrCtrl001 is Nothing or blank. Appending a space before Trim makes
            ' a Nothing value compare as "" instead of failing.
            stpTmpStr = "引数エラー 2"
            stpTmpInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr, stpTmpInfo, 1)
            Me.Close()
            Exit Sub
        End If

        ' "2" selects group key 10000 and the Han table names, and "4" selects 10001 and the CP8
        ' names. Any other value, for example "1", ends with error 3. PubIntProductOfKind later
        ' makes P_Update pick TblDtOrderHanMain for 2 and TblDtOrderMain otherwise.
        If PubStrCtrl001 = "2" Then
            ObjIntTblMfCommonGrpKey = 10000
            PubIntProductOfKind = CInt(PubStrCtrl001)
            ObjStrTargetUrikakeData = "TblDtUrikakeDataHan"
            ObjStrTargetUrikakeNyukin = "TblDtUrikakeNyukinHan"
        ElseIf PubStrCtrl001 = "4" Then
            ObjIntTblMfCommonGrpKey = 10001
            PubIntProductOfKind = CInt(PubStrCtrl001)
            ObjStrTargetUrikakeData = "TblDtUrikakeDataCP8"
            ObjStrTargetUrikakeNyukin = "TblDtUrikakeNyukinCP8"
        Else
            stpTmpStr = "引数エラー 3"
            stpTmpInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr, stpTmpInfo, 1)
            Me.Close()
            Exit Sub
        End If


        Call S_InitializeGlobalGetOtherPath()

        ' The connection opened here is the one P_Update later uses through PubCnDat. A failure
        ' stops before the temp file copy.
        If P_JetMdbOpenDataMDB() = False Then
            stpTmpStr = "データベースOPENエラー"
            stpTmpInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr, stpTmpInfo, 1)
            Me.Close()
            Exit Sub
        End If

        If P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) = False Then
            stpTmpStr = "テンポラリファイル作成エラー"
            stpTmpInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr, stpTmpInfo, 1)
            Me.Close()
            Exit Sub
        End If


        'フォームの設定
        'フォームの位置設定
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen
        '   バージョン表示を追加(共通関数 / バージョン編集)
        Me.Text = P_GetVersion(0)
        ' The size is read after the form settings above, so the designed size becomes the minimum
        ' that Resize enforces.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeigt = Me.Height

        ' ファンクションキーコントロール配列設定
        Dim CmdFkeys() As Button _
            = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, _
                        CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, _
                        CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' ファンクションキーコントロール初期化
        '   全てのテキストを空文字（""）に設定
        For intI = 0 To CmdFkeys.Length - 1
            ' All twelve buttons are first blanked and removed from the tab order. Only the
            ' captions set next survive, so the loop below disables the other nine.
            CmdFkeys(intI).Text = ""
            CmdFkeys(intI).TabStop = False
        Next

        CmdFkey1.Text = "F1:表示"
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　入力したコードをキーに販売データを検索します。")
        CmdFkey10.Text = "F10:取消"
        ToolTip1.SetToolTip(CmdFkey10, "F10:取消　表示しているデータの請求出力を取消します。")
        CmdFkey12.Text = "F12:終了"

        ' テキストか空文字("")のコントロールを使用不可とする
        For intI = 0 To CmdFkeys.Length - 1
            If CmdFkeys(intI).Text = "" Then
                CmdFkeys(intI).Enabled = False
            End If
        Next

        'タブオーダーの設定
        intI = 0
        ' The customer name box gets tab index 0. No other control's index is changed here.
        txtCustName.TabIndex = intI

        '------------------------------------------------------
        'タイトルの設定
        '------------------------------------------------------
        lblTitle.Text = "一括請求データ　請求書出力　取消"

        '-----------------------------------------------------
        'フォーム初期化
        '-----------------------------------------------------
        S_FormClear()

        '-------------------------------------
        'フォーム初期表示情報設定
        '-------------------------------------
        txtSelIndex.Text = ""
        lblBeforeInfo.Text = ""
        lblInfo.Text = ""

        'TBLMFcommonからの必要情報取得  1標準版  2販売店応援版  4パッケージ内製版  8パッケージ販売店版  16パッケージエンドユーザー版
        stpTmpStr = MjComTranslator.P_GetTransCommon(ObjIntTblMfCommonGrpKey.ToString, "0", 0)
        Dim stpArr() As String
        ' The common record is tab separated. The code expects a flag, the last processing date,
        ' and a target year-month whose first four characters give the year and characters 5 and 6
        ' give the month.
        stpArr = stpTmpStr.Split(Chr(9))
        ' Exactly three fields (UBound 2) are required. With any other count neither branch runs:
        ' the label texts stay blank, F1 and F10 keep their Load state, and only the general
        ' explanation below is added.
        If UBound(stpArr) = 2 Then
            ' A "0" in any of the three fields means there is no previous run. The Else branch
            ' then disables F1 and F10, which also disables their keys because KeyDown and
            ' S_CmdF10KeyRun check Enabled.
            If stpArr(0) <> "0" And stpArr(1) <> "0" And stpArr(2) <> "0" Then
                ObjStrTargetYYYY = MjComStringProc.P_GetStringLeft(stpArr(2), 4)
                ObjStrTargetMM = MjComStringProc.P_GetStringMid(stpArr(2), 5, 2)
                lblBeforeInfo.Text = ObjStrTargetYYYY & "年" & ObjStrTargetMM & "月" & "  処理日時：" & stpArr(1)
                ObjStrBeforeShoriDate = stpArr(1)

                lblInfo.Text = "一括請求データの　請求書出力　を取消します。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F1:表示]：入力した販売データのNoのデータを表示します。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "[F10:取消]：表示しているデータの請求出力情報を取消します。" & vbCrLf & vbCrLf

                ' The day difference between today and the last processing date comes back as a
                ' string. Any result other than "0" adds the elapsed-days sentence, and a same-day
                ' run adds nothing.
                stpTmpStr = MjComStringProc.P_GetDateDiff("d", MjComStringProc.P_GetDayOfNow(0), MjComStringProc.P_DateFormat2(ObjStrBeforeShoriDate, 0))
                If stpTmpStr <> "0" Then
                    lblInfo.Text = lblInfo.Text & "前回の請求処理日付から" & " " & stpTmpStr & "日" & " 経過しています。" & vbCrLf & vbCrLf
                End If

                lblInfo.Text = lblInfo.Text & "※　注　意　※" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "・請求出力を取消すと、売上変更が可能になります。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "・請求出力を取消すと、次回の請求出力対象データになります。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "・既に請求書をお客様に提出している場合は異なる計算結果の請求や二重請求になる恐れがあります。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "・上記の注意点を十分に理解して運用して下さい。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "※　手　順　※" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "1)請求出力を取消したい販売データのNoを入力し「F1:表示」を押下して下さい。" & vbCrLf
                lblInfo.Text = lblInfo.Text & "2)表示された販売データで間違いなければ「F10:取消」を押下して下さい。" & vbCrLf & vbCrLf

                ' Yellow on navy marks the state where a cancellation is possible. The Else branch
                ' uses blue on light gray for the no-record case.
                lblInfo.ForeColor = Color.Yellow
                lblInfo.BackColor = Color.Navy

            Else
                lblInfo.Text = "前回の出力記録はありません。" & vbCrLf & vbCrLf
                lblInfo.Text = lblInfo.Text & "出力取消対象のデータはありません。" & vbCrLf
                lblBeforeInfo.Text = "前回の出力記録はありません。"
                Me.CmdFkey1.Enabled = False
                Me.CmdFkey10.Enabled = False
                lblInfo.ForeColor = Color.Blue
                lblInfo.BackColor = Color.LightGray
            End If
        End If


        ' This explanation is appended in every outcome of the checks above, including when the
        ' common record had the wrong field count.
        lblInfo.Text = lblInfo.Text & "※　一括請求データとは　※" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "一括請求の対象となる販売データは下記の通りです。" & vbCrLf
        lblInfo.Text = lblInfo.Text & "１）顧客マスタの請求区分が「月次一括請求」になっている顧客のデータ" & vbCrLf
        lblInfo.Text = lblInfo.Text & "２）顧客マスタの請求区分が「請求先マスタ」になっていて、請求先の顧客マスタの" & vbCrLf
        lblInfo.Text = lblInfo.Text & "　　請求区分が「月次一括請求」になっている顧客のデータ" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "※　請求出力取消ができるデータ　※" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "一括請求対象データのうち請求出力取消ができるデータは前回の対象年月出力の販売データです。" & vbCrLf

        ' Nothing is loaded yet, so F10 refuses until a successful F1.
        ObjBlnGo = False        'データを読込んだかのフラグ
        ObjStrIndex = ""        'データを読込んだデータNo
    End Sub

    Private Sub frm_Main_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        Dim ctlFkeys() As Button
        Dim intCmdTop As Integer
        Dim intCmdWidth As Integer
        Dim intI As Integer

        '最小サイズ制限 -----

        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' Clamps to the size recorded in Load, so the buttons below never get narrower than at
        ' startup.
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt

        '-------------------------------------------------
        '   ファンクションボタン サイズ調節
        '-------------------------------------------------
        ' ファンクションコマンドコントロール配列設定
        ctlFkeys = New Button() _
            {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, _
            CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, _
            CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        'パネルサイズ
        Panel1.Height = 33
        Panel1.Left = 2
        ' The panel spans the form width minus 14 pixels. The button widths are derived from this
        ' value.
        Panel1.Width = Me.Width - 14

        'ファンクションキーボタン幅
        intCmdWidth = CInt(Int((Panel1.Width - 5 * 13) / 12))
        '1個目ボタン場所初期化
        ctlFkeys(0).Left = 5
        ctlFkeys(0).Top = 5
        ctlFkeys(0).Width = intCmdWidth
        ctlFkeys(0).Height = 20
        ctlFkeys(0).TabStop = False
        'ファンクションキー移動
        For intI = 0 To ctlFkeys.Length - 2
            ' Each button is placed one width plus 5 pixels to the right of the previous one and
            ' copies its top and size, so all twelve follow the first.
            ctlFkeys(intI + 1).Left = ctlFkeys(intI).Left + ctlFkeys(intI).Width + 5
            ctlFkeys(intI + 1).Top = ctlFkeys(intI).Top
            ctlFkeys(intI + 1).Width = ctlFkeys(intI).Width
            ctlFkeys(intI + 1).Height = ctlFkeys(intI).Height
        Next

    End Sub

    Private Sub DataGridView1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Try
            ' Clears the grid's current cell when it is selected, so the read-only detail grid
            ' shows no highlighted cell after focus leaves a cell. Any exception here is ignored.
            If Me.DataGridView1.CurrentCell Is Nothing Then Exit Sub
            If Me.DataGridView1.CurrentCell.Selected = True Then
                Me.DataGridView1.CurrentCell = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _
            txtSelIndex.KeyPress
        ' Enter in the number box moves focus forward through tab stops, wrapping at the end.
        ' Handled stops the Enter character from reaching the box.
        If e.KeyChar = Microsoft.VisualBasic.ControlChars.Cr Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex.Enter

        Dim txtEnter As TextBox
        txtEnter = CType(sender, TextBox)
        ' Selecting all on entry lets a new number replace the old one. The IME is turned off here
        ' and again in GotFocus for the number box.
        txtEnter.SelectAll()

        txtSelIndex.ImeMode = ImeMode.Disable

        Try
            ' Same current-cell clearing as in the grid's CellLeave.
            If Me.DataGridView1.CurrentCell Is Nothing Then Exit Sub
            If Me.DataGridView1.CurrentCell.Selected = True Then
                Me.DataGridView1.CurrentCell = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextControlLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex.Leave

    End Sub

    Private Sub txtSelIndex_GotFocus(sender As Object, e As EventArgs) Handles txtSelIndex.GotFocus
        Dim txtEnter As TextBox
        txtEnter = CType(sender, TextBox)
        txtEnter.ImeMode = ImeMode.Disable
    End Sub

    Private Sub CmdFkey_Click(sender As Object, e As EventArgs) _
  Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, _
          CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
          CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, _
          CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        Dim StrName As String
        ' Dispatch uses the button's Name, so the keyboard path can pass a button directly. Names
        ' other than F1, F10 and F12 fall through and do nothing.
        StrName = DirectCast(sender, Button).Name

        Select Case StrName
            Case CmdFkey1.Name
                ' A non-numeric entry exits before ObjBlnGo and ObjStrIndex are reset, so an
                ' earlier load stays recorded. F10 still refuses, because the box no longer
                ' matches ObjStrIndex.
                If P_DataCheck() = False Then Exit Sub
                Cursor.Current = Cursors.WaitCursor
                ' The form is disabled while the read runs. The Finally block re-enables it and
                ' restores the cursor even when P_ReadData throws.
                Me.Enabled = False  '使用不可                      
                Try
                ' Resetting before the read means a rejected or failed order leaves F10 blocked,
                ' even if a different order had been accepted before.
                ObjBlnGo = False        'データを読込んだかのフラグ
                ObjStrIndex = ""        'データを読込んだデータNo
                ' P_ReadData returns False both for missing data and for orders that cannot be
                ' cancelled. It has already shown its own message in those cases.
                If P_ReadData(txtSelIndex.Text, ObjStrTargetYYYY, ObjStrTargetMM) = False Then
                    'データがない
                Else
                    ObjBlnGo = True         'データを読込んだかのフラグ
                    ' The number is stored in the same format F10 gives the box, so editing the
                    ' box after F1 blocks the cancel.
                    ObjStrIndex = MjComStringProc.P_NumFormatVB(Trim(txtSelIndex.Text + Space(1)), "#")        'データを読込んだデータNo
                End If
                Catch ex As Exception
                ' A number outside the Integer range throws in P_ReadData's conversion.
                ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_ReadData Error", "S", 1)
                Finally
                Cursor.Current = Cursors.Default
                Me.Enabled = True   '使用可能
                End Try
            ' The F10 button follows the same path as the F10 key, so the confirmation and all
            ' checks apply to both.
            Case CmdFkey10.Name
                S_CmdF10KeyRun()
                Return
            Case CmdFkey12.Name
                ' Closing the form triggers FormClosed, which closes the database.
                Me.Close()
                Return
        End Select

    End Sub
    'キー入力制御 ------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        P_DataCheck = False
        ' Appending a space before Trim turns a Nothing or empty box into "", which IsNumeric
        ' rejects. Surrounding spaces, as in " 12 ", are removed before the test.
        If IsNumeric(Trim(txtSelIndex.Text + Space(1))) = False Then
            Dim stpTmpStr As String
            Dim stpTmpInfo As String
            stpTmpStr = "数値を入力して下さい。"
            stpTmpInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr, stpTmpInfo, 1)
            ' Focus returns to the number box so the entry can be corrected. The function returns
            ' False.
            Me.txtSelIndex.Focus()
        Else
            P_DataCheck = True
        End If
    End Function
    'キー入力制御  終了 -------------------------------------------------------------------
    Private Sub S_FormClear()


        ' Empties the entry and display fields and rebuilds the grid. It does not touch ObjBlnGo
        ' or ObjStrIndex, so callers that need a reset clear them separately.
        txtSelIndex.Text = ""
        lblDataInfo.Text = ""
        txtCustName.Text = ""
        txtMoneyInfo.Text = ""
        txtCustAdress.Text = ""
        txtCustName.Text = ""

        S_GridInit()
        txtBillInfo.Text = ""
        txtBillInfo2.Text = ""
    End Sub
    Private Sub S_CmdF10KeyRun()
        Dim strTmp As String
        Dim strInfo As String
        '----------------------------------------------
        '  Fキー制御(終了、取消、実行) ：検索処理
        '----------------------------------------------
        If CmdFkey10.Enabled = False Then Exit Sub
        If CmdFkey10.Visible = False Then Exit Sub
        If Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        ' An empty or non-numeric ObjStrIndex means no order was accepted by F1. The user is told
        ' to enter a number and press F1 first.
        If IsNumeric(Trim(ObjStrIndex)) = False Or Trim(ObjStrIndex) = "" Then
            'データが読込まれていない
            strTmp = "請求取消可能データのNoを入力して[F1:表示]を押下して下さい。"
            strInfo = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(strTmp, strInfo, 1)
            Exit Sub
        End If

        ' ObjBlnGo is checked separately from ObjStrIndex. Both are set together only on a
        ' successful read.
        If ObjBlnGo = False Then
            'データが読込まれていない
            strInfo = "請求取消可能データのNoを入力して[F1:表示]を押下して下さい。"
            strTmp = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(strInfo, strTmp, 1)
            Exit Sub
        End If

        '画面項目チェック
        If IsNumeric(Trim(txtSelIndex.Text + Space(1))) = True Then
            ' The box is rewritten with the same P_NumFormatVB "#" call that produced ObjStrIndex.
            ' A number typed in another form that formats to the same text then matches. The
            ' rewrite happens even if the comparison below fails.
            txtSelIndex.Text = MjComStringProc.P_NumFormatVB(Trim(txtSelIndex.Text + Space(1)), "#")
        End If

        ' Any edit to the box after F1 that changes the formatted number stops the cancellation.
        ' This prevents updating an order other than the one displayed.
        If Trim(ObjStrIndex) <> Trim(txtSelIndex.Text + Space(1)) Then
            '入力したコードが変わっている
            strInfo = "入力したコードが変わっています。"
            strTmp = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(strInfo, strTmp, 1)
            Exit Sub
        End If

        '確認メッセージ
        If ComMjMsgBox.P_MsgYorN("本当に" & " NO=" & ObjStrIndex & "のデータを" & vbCrLf & "請求済から未請求にしてよろしいですか？", 1, 1) = False Then Exit Sub

        ' The confirmation above exits with no change when the user declines. From here the form
        ' is disabled during the update.
        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False  '使用不可
        'OK処理
        If P_Update(ObjStrIndex.ToCharArray) = False Then
            ' P_Update has already shown the exception text and SQL in its own message. This adds
            ' the summary failure message.
            strInfo = "取消に失敗しました。"
            strTmp = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(strInfo, strTmp, 1)
        Else
            strInfo = "請求済を未請求にしました。"
            strTmp = "I"
            ComMjMsgBox.S_MsgBox(strInfo, strTmp, 1)
        End If
        Cursor.Current = Cursors.Default
        Me.Enabled = True   '使用可能

        ' The form is cleared and the loaded state reset after either outcome, so another
        ' cancellation needs a fresh F1.
        S_FormClear()
        ObjBlnGo = False        'データを読込んだかのフラグ
        ObjStrIndex = ""        'データを読込んだデータNo

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                    ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is intercepted here, before the focused control and KeyDown see it. Returning True
        ' marks it handled, which also stops the default menu activation that F10 triggers in
        ' Windows. Shift+F10 and other modified forms do not match this case.
        Select Case keyData
            Case Keys.F10          ' F10 key pressed
                S_CmdF10KeyRun()
                Return True
            Case Else
        End Select
        ' All other keys get the default processing and then reach KeyDown through KeyPreview.
        ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)

    End Function

    Private Function P_ReadData(ByVal InStrIndex As String, InStrTargetYYYY As String, InStrTargetMM As String) As Boolean

        Dim intI As Integer

        P_ReadData = False

        ' The grid is reset first so detail lines of an earlier order never remain, even when this
        ' read fails.
        S_GridInit()

        Dim strTmp As String
        Dim strTmp1 As String = ""
        Dim stpArr() As String
        Dim stpArr2() As String
        Dim stpArr3() As String
        strTmp = MjComTranslator.P_GetTransDtOrderMainAll(CInt(InStrIndex))

        ' An empty result means no order exists for this number and gives message 001.
        If Trim(strTmp + Space(1)) = "" Then
            strTmp1 = "入力値のデータはありません。 001"
        Else
            stpArr = strTmp.Split(Chr(9))
            ' Fields are addressed up to index 99, so at least 100 tab-separated fields are
            ' needed. Anything shorter gives message 002.
            If UBound(stpArr) < 99 Then
                strTmp1 = "入力値のデータはありません。 002"
            Else

                ' Fields are written as position minus one, so field 53 is index 52. The name
                ' joins fields 53, 55 and 56 with single spaces.
                txtCustName.Text = stpArr(53 - 1) & Space(1) & stpArr(55 - 1) & Space(1) & stpArr(56 - 1)
                ' Field 57 is translated through P_GetTransCity, and the result is inserted
                ' between field 58 and fields 61 to 64 of the address.
                strTmp = MjComTranslator.P_GetTransCity(stpArr(57 - 1), 0)
                txtCustAdress.Text = stpArr(58 - 1) & strTmp & stpArr(61 - 1) & stpArr(62 - 1) & stpArr(63 - 1) & stpArr(64 - 1)

                ' Field 14 is shown with thousands separators when numeric. Otherwise its raw text
                ' is shown.
                If IsNumeric(stpArr(14 - 1)) Then
                    txtMoneyInfo.Text = "合計金額：" & MjComStringProc.P_NumFormatVB(stpArr(14 - 1), "#,##0") & "円"
                Else
                    txtMoneyInfo.Text = "合計金額：" & stpArr(14 - 1) & " 円"
                End If

                ' 請求情報１
                '   ・売上計上日：
                '   ・請求印刷日：
                '   ・請求年月：
                ' 請求情報２
                '   ・請求区分：
                '   ・請求先CD：
                '   ・請求先請求区分：
                txtBillInfo.Text = ""
                ' Prefixing 10 spaces and taking the rightmost 10 characters right-aligns a date
                ' field. A 3-character value, for example, gets 7 leading spaces. Fields 6 and 8
                ' are the same fields tested in the cancellation checks below.
                txtBillInfo.Text = txtBillInfo.Text & "売上計上日：" & MjComStringProc.P_GetStringRight(Space(10) & stpArr(6 - 1), 10) _
                                                & Space(3)
                txtBillInfo.Text = txtBillInfo.Text & "請求印刷日：" & MjComStringProc.P_GetStringRight(Space(10) & stpArr(8 - 1), 10) _
                                                & Space(3)
                ' Bill year (field 99) and bill month (field 100) are padded and cut to widths 4
                ' and 2 in the same way.
                txtBillInfo.Text = txtBillInfo.Text & "請求年月：" _
                                                & MjComStringProc.P_GetStringRight(Space(4) & MjComStringProc.P_NumFormatVB("0000" & stpArr(99 - 1), "####"), 4) _
                                                & "/" _
                                                & MjComStringProc.P_GetStringRight(Space(2) & MjComStringProc.P_NumFormatVB("00" & stpArr(100 - 1), "##"), 2)

                txtBillInfo2.Text = ""
                ' Field 77 is the order's billing kind, shown through P_GetTransBillKubun.
                txtBillInfo2.Text = txtBillInfo2.Text & "請求区分：" & MjComTranslator.P_GetTransBillKubun(stpArr(77 - 1)) _
                                                & Space(3)
                ' Kind "3" means billing goes through the customer in field 79, and strTmp1 takes
                ' that customer's billing kind from P_GetTransCustomer. Otherwise strTmp1 takes
                ' field 77 itself. Either way, strTmp1 is the effective kind that the check below
                ' compares with "2".
                If stpArr(77 - 1) = "3" Then
                    txtBillInfo2.Text = txtBillInfo2.Text & "請求先CD：" & stpArr(79 - 1) _
                                                    & Space(3)
                    strTmp1 = MjComTranslator.P_GetTransCustomer(stpArr(79 - 1), 6)
                    txtBillInfo2.Text = txtBillInfo2.Text & "請求先請求区分：" & MjComTranslator.P_GetTransBillKubun(strTmp1) _
                                                    & Space(1)
                Else
                    strTmp1 = stpArr(77 - 1)
                End If
                '-----------------------------------------------------
                ' 明細
                '-----------------------------------------------------
                ReDim stpArr3(0)
                ' The returned value is a count of lines. The loop reads stpArr3 from index 1, so
                ' index 0 is not displayed.
                intI = MjComTranslator.P_GetTransDtOrderMemberAll(CInt(InStrIndex), stpArr3)
                If intI > 0 Then
                    For intI = 1 To UBound(stpArr3)
                        stpArr2 = stpArr3(intI).Split(Chr(9))
                        With DataGridView1
                            ' RowCount grows by one per line and row intI - 1 is filled. Three
                            ' lines give RowCount 1, 2, 3 in turn.
                            .RowCount = intI
                            .BeginEdit(True)
                            ' Detail fields map to the columns as follows: 3 is code, 8 is name,
                            ' 12 is unit price, 16 is quantity, 21 is unit and 17 is amount. Price
                            ' and amount get thousands separators.
                            .Item(0, intI - 1).Value = stpArr2(3 - 1)           '[明細商品CD]
                            .Item(1, intI - 1).Value = stpArr2(8 - 1)           '[明細名称]
                            .Item(2, intI - 1).Value = MjComStringProc.P_NumFormatVB(stpArr2(12 - 1), "#,##0")            '[明細単価]
                            .Item(3, intI - 1).Value = stpArr2(16 - 1)          '[明細数量]
                            .Item(4, intI - 1).Value = stpArr2(21 - 1)          '[明細単位]
                            .Item(5, intI - 1).Value = MjComStringProc.P_NumFormatVB(stpArr2(17 - 1), "#,##0")            '[明細金額]
                            .BeginEdit(False)
                        End With
                    Next
                End If

                ' Focus goes back to the number box, and the grid's current cell is cleared as in
                ' CellLeave.
                txtSelIndex.Focus()
                Try
                    If Me.DataGridView1.CurrentCell Is Nothing Then Exit Try
                    If Me.DataGridView1.CurrentCell.Selected = True Then
                        Me.DataGridView1.CurrentCell = Nothing
                    End If

                Catch ex As Exception

                End Try

                '------------------------------------------
                '取消判定
                '------------------------------------------
                If Trim(stpArr(6 - 1) + Space(1)) = "" Then
                    ' Checks run in this order: no sales date (field 6), no print date (field 8),
                    ' non-numeric bill year or month, bill year and month not equal to the target,
                    ' then effective kind not "2". The first failing check sets the message.
                    strTmp1 = "※　入力値のデータは取消対象外のデータです。 (003:未売上データ)"
                ElseIf Trim(stpArr(8 - 1) + Space(1)) = "" Then
                    strTmp1 = "※　入力値のデータは取消対象外のデータです。 (004:未請求データ)"
                ElseIf IsNumeric(stpArr(99 - 1)) = False Or IsNumeric(stpArr(100 - 1)) = False Then
                    strTmp1 = "※　入力値のデータは取消対象外のデータです。 (005:請求年月が対象年月以外)"
                Else

                    ' Comparing as integers lets "3" in field 100 match a target month of "03",
                    ' since both convert to 3.
                    If CInt(stpArr(99 - 1)) = CInt(InStrTargetYYYY) And CInt(stpArr(100 - 1)) = CInt(InStrTargetMM) Then
                    Else
                        strTmp1 = "※　入力値のデータは取消対象外のデータです。 (006:請求年月が対象年月以外)"
                        ' The jump keeps message 006. Falling through would compare that message
                        ' with "2" and overwrite it with 007.
                        GoTo GoNo1
                    End If

                    If strTmp1 <> "2" Then
                        strTmp1 = "※　入力値のデータは取消対象外のデータです。 (007:月次一括請求以外)"
                    Else
                        ' Success shows a blue status and returns True without a message box.
                        ' ObjBlnGo and ObjStrIndex are set by the caller.
                        lblDataInfo.Text = "販売データNo=" & InStrIndex & "　取消可能データです。請求済を未請求にする場合は[F10:取消]"
                        lblDataInfo.ForeColor = Color.Blue
                        P_ReadData = True
                        Exit Function
                    End If
                End If
            End If
        End If
GoNo1:
        ' Every rejection ends here with the reason in red on the form and the same text in an S
        ' message box. The function keeps its False result.
        lblDataInfo.Text = strTmp1
        lblDataInfo.ForeColor = Color.Red


        Dim stpTmpInfo As String

        stpTmpInfo = "S" '（Sメッセージ）
        ComMjMsgBox.S_MsgBox(strTmp1, stpTmpInfo, 1)


    End Function


    Private Function P_Update(ByVal InStrIndex As String) As Boolean

        P_Update = False

        Dim stpSql As String

        ' PubIntProductOfKind was set in Load from PubStrCtrl001. Only 2 selects the Han order
        ' table.
        If PubIntProductOfKind = 2 Then
            stpSql = "UPDATE TblDtOrderHanMain "
        Else
            stpSql = "UPDATE TblDtOrderMain "
        End If


        stpSql = stpSql & "SET "
        ' The print date, bill year, month and year-month are cleared. With no print date,
        ' P_ReadData would later reject this order with 004, and per the screen text it becomes a
        ' target for the next billing output again.
        stpSql = stpSql & "DatePrintSeikyusho ='', "
        stpSql = stpSql & "BillYear = 0, "
        stpSql = stpSql & "BillMonth = 0, "
        stpSql = stpSql & "BillYyyyMm ='', "
        '更新者・更新日時セット
        stpSql = stpSql & "UpdateDay ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "
        stpSql = stpSql & "UpdateUser ='" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "' "
        ' OleDb binds placeholders by position, so the single "?" takes the one parameter added
        ' below, whatever its name.
        stpSql = stpSql & "WHERE (OrderNo=?) "

        ' トランザクション処理 *******************************************************
        '   トランザクション開始
        Dim CndbTrn As OleDb.OleDbTransaction
        ' The transaction needs PubCnDat to be the connection opened in Load. It covers one UPDATE
        ' statement.
        CndbTrn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Dim Cndbcmd As OleDb.OleDbCommand = Nothing
        Try
            ' DB登録処理
            Cndbcmd = New OleDb.OleDbCommand(stpSql, PubCnDat)
            Cndbcmd.Transaction = CndbTrn
            ' The conversion of the order number happens inside the Try, so a failure there also
            ' rolls back and is reported.
            Cndbcmd.Parameters.AddWithValue("@OrderNo", CInt(InStrIndex))

            Cndbcmd.ExecuteNonQuery()
            Cndbcmd.Dispose()
            '   トランザクションコミット
            CndbTrn.Commit()
            P_Update = True
        Catch ex As Exception
            ' On any exception the transaction is rolled back and the message shows the exception
            ' text together with the SQL. The function then returns False.
            CndbTrn.Rollback()
            Dim stpTmpStr1 As String
            Dim stpTmpStr2 As String
            stpTmpStr1 = ex.Message.ToString & vbCrLf & "P_Update Error 1" & vbCrLf & stpSql
            stpTmpStr2 = "S" '（Sメッセージ）
            ComMjMsgBox.S_MsgBox(stpTmpStr1, stpTmpStr2, 1)
        Finally
            If Cndbcmd IsNot Nothing Then Cndbcmd.Dispose()
            ' The transaction is disposed on both the success and the failure path.
            CndbTrn.Dispose()
        End Try

    End Function

    Private Sub S_GridInit()
        ' ********************************************************************************
        ' 機    能：データグリッドの初期化
        '
        ' 返    値：なし
        ' ********************************************************************************

        '------------------------------------------
        ' 変　数
        '------------------------------------------
        Dim stpColumn0 As DataGridViewTextBoxColumn
        Dim stpColumn1 As DataGridViewTextBoxColumn
        Dim stpColumn2 As DataGridViewTextBoxColumn
        Dim stpColumn3 As DataGridViewTextBoxColumn
        Dim stpColumn4 As DataGridViewTextBoxColumn
        Dim stpColumn5 As DataGridViewTextBoxColumn
        Dim intCounter As Integer

        '----------------------------------------------------------------
        ' カラムスタイルの初期化（明細項目)
        '----------------------------------------------------------------
        stpColumn0 = New DataGridViewTextBoxColumn()
        ' Each column is recreated on every call, including on each F1, and then replaces the
        ' previous columns.
        stpColumn0.Name = "TextColumn0"
        stpColumn0.HeaderText = "CD"
        stpColumn0.Width = 70
        stpColumn0.MinimumWidth = stpColumn0.Width
        stpColumn0.ReadOnly = True
        stpColumn0.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn0.ReadOnly = True
        ' The numeric and code columns are right-aligned, while the name and unit columns are
        ' left-aligned.
        stpColumn0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        stpColumn1 = New DataGridViewTextBoxColumn()
        stpColumn1.Name = "TextColumn1"
        stpColumn1.HeaderText = "品名"
        stpColumn1.Width = 380
        stpColumn1.MinimumWidth = stpColumn1.Width
        stpColumn1.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn1.ReadOnly = True
        stpColumn1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        stpColumn2 = New DataGridViewTextBoxColumn()
        stpColumn2.Name = "TextColumn2"
        stpColumn2.HeaderText = "単価"
        stpColumn2.Width = 60
        stpColumn2.MinimumWidth = stpColumn2.Width
        stpColumn2.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn2.ReadOnly = True
        stpColumn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        stpColumn3 = New DataGridViewTextBoxColumn()
        stpColumn3.Name = "TextColumn3"
        stpColumn3.HeaderText = "数量"
        stpColumn3.Width = 60
        stpColumn3.MinimumWidth = stpColumn3.Width
        stpColumn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn3.ReadOnly = True
        stpColumn3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        stpColumn4 = New DataGridViewTextBoxColumn()
        stpColumn4.Name = "TextColumn4"
        stpColumn4.HeaderText = "単位"
        stpColumn4.Width = 50
        stpColumn4.MinimumWidth = stpColumn4.Width
        stpColumn4.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn4.ReadOnly = True
        stpColumn4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        stpColumn5 = New DataGridViewTextBoxColumn()
        stpColumn5.Name = "TextColumn5"
        stpColumn5.HeaderText = "金額"
        stpColumn5.Width = 70
        stpColumn5.MinimumWidth = stpColumn5.Width
        stpColumn5.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        stpColumn5.ReadOnly = True
        stpColumn5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        'ヘッダ初期化
        DataGridView1.Columns.Clear()

        '列追加
        DataGridView1.Columns.Insert(0, stpColumn0)
        DataGridView1.Columns.Insert(1, stpColumn1)
        DataGridView1.Columns.Insert(2, stpColumn2)
        DataGridView1.Columns.Insert(3, stpColumn3)
        DataGridView1.Columns.Insert(4, stpColumn4)
        DataGridView1.Columns.Insert(5, stpColumn5)

        ' 自動列追加をFalseとする
        DataGridView1.AutoGenerateColumns = False
        ' データの変更方法をプログラムのみとする
        DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        ' ソート不可
        For intCounter = 0 To DataGridView1.ColumnCount - 1
            ' Sorting is turned off so the rows keep the order in which the detail lines were
            ' read.
            DataGridView1.Columns(intCounter).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' 行の追加を禁止する
        DataGridView1.AllowUserToAddRows = False
        ' 複数の行の選択を禁止 
        DataGridView1.MultiSelect = False

        ' 行数を0とする
        DataGridView1.RowCount = 0
        ' RowCount set to 0 above removes all rows left over from the previous order before the
        ' header settings are applied.
        DataGridView1.ColumnHeadersHeightSizeMode = _
            DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridView1.ColumnHeadersHeight = 20
        ' 列ヘッダーを中央に配置する
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = _
                DataGridViewContentAlignment.MiddleCenter
        DataGridView1.RowHeadersWidthSizeMode = _
            DataGridViewRowHeadersWidthSizeMode.EnableResizing
        ' 行ヘッダーの表示をしない
        DataGridView1.RowHeadersVisible = False
        ' スクロールバーの表示変更
        DataGridView1.ScrollBars = ScrollBars.Both
        ' 行の高さ
        DataGridView1.RowTemplate.Height = 20
    End Sub

End Class
