''' <summary>
''' Runs the start screen for billing close processing. On load it checks the control value read
''' from the command line, picks the order and receivable table names for product kind 2 or 4, opens
''' the database and copies a temp file. It then sets up the function keys and restores radio-button
''' defaults from the ini file, and S_SetDateText works out the previous and next close dates.
''' CmdFkey_Click copies the radio choices into public fields before each key's action. F5 works
''' through each pending close date in PubStrArgTable1 by opening frm_Main once per date.
''' </summary>
Public Class frm_Pre
    '固定値
    Private Const ObjCnIntMinWidth As Integer = 800
    Private Const ObjCnIntMinHeigt As Integer = 600

    '定型処理選択状態保持用
    Private ObjIntJobMode As Integer

    ''' <summary>
    ''' Both default to 1 in Load, and the first and second tab fields of the ini entry replace them
    ''' only when numeric and within 1 to 3.
    ''' </summary>
    Public PubObjIntRbtnNyukin As Integer
    Public PubObjIntRbtnMember As Integer

    '出力整理番号
    Public PubObjIntDateMode As Integer
    ''' <summary>
    ''' S_SetPrintJokenToVariable sets these three together, from the checked paper radio button, on
    ''' every function-key click.
    ''' </summary>
    Public PubObjIntReportType As Integer
    Public PubObjIntPrintPages As Integer
    Public PubObjIntChecked As Integer

    'MfCommonTable　MfDataKey
    Public PubObjIntTblMfCommonGrpKey As Integer

    'メインフォームが呼び出された場合に設定
    Public PubObjBlnMeinFormShimeShori As Boolean
    'メインフォーム連続印刷対象データ格納用
    Public PubObjStrTargetShimeDays() As String
    'システム日付
    Public PubObjStrToday As String = MjComStringProc.P_GetDayOfNow(0)

    ''' <summary>
    ''' Chosen in Load from the control value, then passed to the ComMjMakeTemp grouping and reset
    ''' calls in F5.
    ''' </summary>
    Public PubObjStrTargetMainTable As String

    '締対象日付格納用
    Public PubObjStrTargetYYYYMMDD As String
    '前回締処理実施日付
    Public PubObjStrZenkaiShoriDay As String
    ''' <summary>
    ''' A 1-based index into PubStrArgTable1 for the close date now in progress. It starts at 1 when
    ''' F5 groups the dates and goes up after each run of frm_Main that reports a close.
    ''' </summary>
    Public PubObjIntCntShimeDayShoriSumi As Integer

    '前回締年月日 formload時に設定
    Private ObjStrBeforeYYYY As String
    ''' <summary>
    ''' These year, month and day strings come only from the close record in S_SetDateText. An empty
    ''' year means no record was found.
    ''' </summary>
    Private ObjStrBeforeMM As String
    Private ObjStrBeforeDD As String

    '締対象年月日 formload時に設定
    Private ObjStrTargetYYYY As String
    ''' <summary>
    ''' Hold the next close date as separate parts. S_SetDateText fills them, and an F3 date change
    ''' overwrites them.
    ''' </summary>
    Private ObjStrTargetMM As String
    Private ObjStrTargetDD As String

    '前回締処理実施記録
    Private ObjStrBeforeShoriDate As String

    '前回締処理日の記録管理が有る場合に設定
    Private ObjBlnBeforeShimeDayUmu As Boolean

    Private ObjIntShimeShoriMode As Integer

    ''' <summary>
    ''' Chosen in Load together with the main table name for the same product kind.
    ''' </summary>
    Private ObjStrTargetUrikakeData As String
    Private ObjStrTargetUrikakeNyukin As String

    ''' <summary>
    ''' Runs on every close, including the early Close calls in Load after a failed check, so the
    ''' data database close is attempted each time.
    ''' </summary>
    Private Sub frm_Pre_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call ComMjOLE.S_JetMdbCloseDataMdb()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Load sets KeyPreview, so the form sees the keys before its controls do. Only unmodified F1
    ''' to F12 reach the click handler, and only when the matching button is enabled.
    ''' </summary>
    Private Sub frm_Pre_KeyDown(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles Me.KeyDown
        Dim IntCtrl As Short
        Dim IntKeyCode As Short = CShort(e.KeyCode)
        ' Modifier flags sit above the low 16 bits of KeyData, so integer division by 65536 is
        ' non-zero whenever Shift, Ctrl or Alt is held. For example, Shift+F5 is 0x10074, which
        ' gives 1.
        Dim IntShift As Short = CShort(e.KeyData \ 65536)

        If e.Modifiers = Keys.Control Then
            IntCtrl = 1
        Else
            IntCtrl = 0
        End If

        If IntCtrl = 0 AndAlso IntShift = 0 Then
            Select Case IntKeyCode
                Case Keys.F1
                    If CmdFkey1.Enabled Then
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                Case Keys.F2
                    If CmdFkey2.Enabled Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                Case Keys.F3
                    If CmdFkey3.Enabled Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                Case Keys.F4
                    If CmdFkey4.Enabled Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                Case Keys.F5
                    If CmdFkey5.Enabled Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                Case Keys.F6
                    If CmdFkey6.Enabled Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                Case Keys.F7
                    If CmdFkey7.Enabled Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                Case Keys.F8
                    If CmdFkey8.Enabled Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                Case Keys.F9
                    If CmdFkey9.Enabled Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                Case Keys.F10
                    If CmdFkey10.Enabled Then
                    End If
                Case Keys.F11
                    If CmdFkey11.Enabled Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                Case Keys.F12
                    If CmdFkey12.Enabled Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each check below shows a message, closes the form and returns on failure, so later setup
    ''' steps never run against a half-initialised state.
    ''' </summary>
    Private Sub frm_Pre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StrTitle As String
        Dim IntCnt As Integer
        Dim StrMsg As String
        Dim StrKind As String
        Dim IntIconKind As Integer
        Dim StrDefaultValue(9) As Object
        Dim Stri As String

        Me.KeyPreview = True

        ' Ten empty slots. If the ini value is present, the Split result below replaces this whole
        ' array.
        For IntCnt = 0 To 9
            StrDefaultValue(IntCnt) = ""
        Next
        'パラメタ分割
        IntCnt = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())
        If IntCnt = Nothing Then
            StrMsg = ("引数エラー 1")
            StrKind = "S"
            IntIconKind = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
            Me.Close()
            Return
        End If
        '会社制御区分　存在チェック
        If Trim(PubStrCtrl001 & Space(1)) = "" Then
            StrMsg = ("引数エラー 2")
            StrKind = "S"
            IntIconKind = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
            Me.Close()
            Return
        End If
        '製品オプション制御
        If PubStrCtrl001 = "2" Then
            PubIntProductOfKind = PubStrCtrl001
            ObjStrTargetUrikakeData = "TblDtUrikakeDataHan"
            ObjStrTargetUrikakeNyukin = "TblDtUrikakeNyukinHan"
            PubObjStrTargetMainTable = "TblDtOrderHanMain"
        ElseIf PubStrCtrl001 = "4" Then
            PubIntProductOfKind = PubStrCtrl001
            ObjStrTargetUrikakeData = "TblDtUrikakeDataCP8"
            ObjStrTargetUrikakeNyukin = "TblDtUrikakeNyukinCP8"
            PubObjStrTargetMainTable = "TblDtOrderMain"
        Else
            StrMsg = ("引数エラー 3")
            StrKind = "S"
            IntIconKind = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
            Me.Close()
            Return
        End If

        'グローバル変数初期化 他システムパス取得
        Call S_InitializeGlobalGetOtherPath()

        'データベースOPEN
        If Not P_JetMdbOpenDataMDB() Then
            StrMsg = ("データベースOPENエラー")
            StrKind = "S"
            IntIconKind = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
            Me.Close()
            Return
        End If

        'テンポラリーファイル作成
        If Not MjComFileCtrl.P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) Then
            StrMsg = ("テンポラリファイル作成エラー")
            StrKind = "S"
            IntIconKind = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
            Me.Close()
            Return
        End If


        'フォームの位置と大きさを固定する
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen
        ' The title is the version text plus a product label. The Select below compares
        ' PubIntProductOfKind with 4, as the group-key choice does later.
        Me.Text = MjComFileCtrl.P_GetVersion(0)

        Select Case PubIntProductOfKind
            Case 4
                Me.Text = Me.Text + Space(1) + "CarPrint8DB"
            Case Else
                Me.Text = Me.Text + Space(1) + "HanHanKan"
        End Select

        ' All twelve buttons are cleared and taken out of the tab order. Only F1, F3, F5, F8 and
        ' F12 get text back below, and the loop after that disables every button still blank.
        Dim ToleranceCmd(11) As Button

        ToleranceCmd(0) = CmdFkey1
        ToleranceCmd(1) = CmdFkey2
        ToleranceCmd(2) = CmdFkey3
        ToleranceCmd(3) = CmdFkey4
        ToleranceCmd(4) = CmdFkey5
        ToleranceCmd(5) = CmdFkey6
        ToleranceCmd(6) = CmdFkey7
        ToleranceCmd(7) = CmdFkey8
        ToleranceCmd(8) = CmdFkey9
        ToleranceCmd(9) = CmdFkey10
        ToleranceCmd(10) = CmdFkey11
        ToleranceCmd(11) = CmdFkey12

        For IntCnt = 0 To ToleranceCmd.Length - 1
            ToleranceCmd(IntCnt).Text = ""
            ToleranceCmd(IntCnt).TabStop = False
        Next

        '' ファンクションキー設定
        'CmdFkey1
        CmdFkey1.Text = "F1:再印刷"
        Me.ToolTip1.SetToolTip(Me.CmdFkey1, "[F1:再印刷] 過去締処理時に出力した同内容の請求書を出力する場合")
        'cmdFkey3
        CmdFkey3.Text = "F3:締対象日付変更"
        Me.ToolTip1.SetToolTip(Me.CmdFkey3, _
        "F3:締対象日付変更] 今回の締処理日付を変更する場合" & vbCrLf & " ※変更可能な範囲は前回の締年月日の翌日～昨日までの日付です")
        'cmdFkey5
        CmdFkey5.Text = "F5:新印刷"
        Me.ToolTip1.SetToolTip(Me.CmdFkey5, _
        "[F5:新印刷] 未請求データを対象に請求金額、入金金額を集計して" & vbCrLf & _
             "　　請求書を出力し締処理する場合")

        'cmdFkey8
        CmdFkey8.Text = "F8:売上無未請求確認"
        Me.ToolTip1.SetToolTip(Me.CmdFkey8, _
        "F8:売上無未請求確認] 未回収の売掛データで該当締日の請求締処理が無かった為に" & vbCrLf & _
             "　　　　　　前回締処理日付を経過してもまだ未請求のデータ有無確認と請求書印刷")


        'cmdFkey12
        CmdFkey12.Text = "F12:終了"

        ' A blank button becomes disabled, which also blocks its key in the KeyDown handler.
        For IntCnt = 0 To ToleranceCmd.Length - 1
            If ToleranceCmd(IntCnt).Text = "" Then
                ToleranceCmd(IntCnt).Enabled = False
            End If
        Next

        ' These labels show on the form the same guidance given in the button tooltips.
        lblInfo1.Text = "[F1:再印刷] 過去締処理時に出力した同内容の請求書を出力する場合"
        lblInfo2.Text = "[F3:締対象日付変更] 今回の締処理日付を変更する場合 ※変更可能な範囲は前回の締年月日～昨日までの日付です"
        lblInfo3.Text = "[F5:新印刷] 未請求データを対象に請求金額、入金金額を集計して" & _
                            "請求書を出力し締処理する場合"
        lblInfo3B.Text = "[F8:売上無未請求確認] 未回収の売掛データで該当締日の請求締処理が無かった為に" & vbCrLf & _
        "　　　　　　前回締処理日付を経過してもまだ未請求のデータ有無確認と請求書印刷"


        lblInfo4.Text = ""

        '出力種類
        IntCnt = 0

        GroupBox1.TabIndex = IntCnt
        IntCnt = IntCnt + 1

        RbtnPaper1BillA4_1.TabIndex = IntCnt
        IntCnt = IntCnt + 1

        RbtnPaper2BillA4_2.TabIndex = IntCnt
        IntCnt = IntCnt + 1

        RbtnPaper3Estimate.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnPaper4Delivery.TabIndex = IntCnt
        IntCnt = IntCnt + 1

        RbtnPaper5BillU01.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnPaper6EstimateU01.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnPaper7DeliveryU01.TabIndex = IntCnt
        IntCnt = IntCnt + 1

        RbtnDay00Sys1.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnDay01LastDay3.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnDay02None0.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnDay03BeforePrintData3.TabIndex = IntCnt
        IntCnt = IntCnt + 1
        RbtnDay04Order.TabIndex = IntCnt

        ' These defaults stay unless the ini fields below choose another button.
        RbtnPaper1BillA4_1.Checked = True

        RbtnDay00Sys1.Checked = True

        ' Reads one tab-separated settings string from the ini file under PubStrCurrentPath. Its
        ' fields are receipt mode, member mode, paper 1 to 7 and date 0 to 5. For example,
        ' "2<tab>3<tab>5<tab>1" selects receipt 2, member 3, RbtnPaper5BillU01 and
        ' RbtnDay01LastDay3.
        StrTitle = ComMjAPI.P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", _
                                        My.Application.Info.Title & "-" & Me.Name, CStr(1), "")

        PubObjIntRbtnNyukin = 1
        PubObjIntRbtnMember = 1


        If Trim(StrTitle & Space(1)) <> "" Then
            ' The UBound checks below let a short string set only the fields it contains. Any
            ' unrecognised value leaves the default.
            StrDefaultValue = StrTitle.Split(vbTab)

            If UBound(StrDefaultValue) >= 0 Then
                If IsNumeric(Trim(StrDefaultValue(0) & "")) Then
                    ' Int truncates the numeric text, so "2.7" is read as 2 and accepted.
                    If Int(Trim(StrDefaultValue(0) & "")) >= 1 And _
                   Int(Trim(StrDefaultValue(0) & "")) <= 3 Then
                        PubObjIntRbtnNyukin = Int(Trim(StrDefaultValue(0) & ""))
                    End If
                End If
            End If
            If UBound(StrDefaultValue) >= 1 Then
                If IsNumeric(Trim(StrDefaultValue(1) & "")) Then
                    If Int(Trim(StrDefaultValue(1) & "")) >= 1 And _
                   Int(Trim(StrDefaultValue(1) & "")) <= 3 Then
                        PubObjIntRbtnMember = Int(Trim(StrDefaultValue(1) & ""))
                    End If
                End If
            End If

            If UBound(StrDefaultValue) >= 2 Then
                Stri = Trim(StrDefaultValue(2) & Space(1))
                If Stri = "1" Then
                    RbtnPaper1BillA4_1.Checked = True
                ElseIf Stri = "2" Then
                    RbtnPaper2BillA4_2.Checked = True
                ElseIf Stri = "3" Then
                    RbtnPaper3Estimate.Checked = True
                ElseIf Stri = "4" Then
                    RbtnPaper4Delivery.Checked = True
                ElseIf Stri = "5" Then
                    RbtnPaper5BillU01.Checked = True
                ElseIf Stri = "6" Then
                    RbtnPaper6EstimateU01.Checked = True
                ElseIf Stri = "7" Then
                    RbtnPaper7DeliveryU01.Checked = True
                End If
            End If

            If UBound(StrDefaultValue) >= 3 Then
                Stri = Trim(StrDefaultValue(3) & Space(1))
                If Stri = "0" Then
                    RbtnDay00Sys1.Checked = True
                ElseIf Stri = "1" Then
                    RbtnDay01LastDay3.Checked = True
                ElseIf Stri = "2" Then
                    RbtnDay02None0.Checked = True
                ElseIf Stri = "3" Then
                    RbtnDay03BeforePrintData3.Checked = True
                ElseIf Stri = "4" Then
                    RbtnDay04Order.Checked = True
                ElseIf Stri = "5" Then
                    RbtnDay05Est.Checked = True
                End If
            End If
        End If

        Select Case PubIntProductOfKind
            Case 4
                PubObjIntTblMfCommonGrpKey = 10001
            Case Else
                PubObjIntTblMfCommonGrpKey = 10000
        End Select

        '締処理実績年月の確認
        '請求書　閏年対応
        Call S_SetDateText()

        '大量印刷出力対応で議事録より
        ReDim PubStrArgTable1(0)
        ReDim PubStrArgTable2(0)


    End Sub

    Private Sub frm_Pre_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.Resize
        If Me.Width <> ObjCnIntMinWidth Then
            Me.Width = ObjCnIntMinWidth
        End If
        If Me.Height <> ObjCnIntMinHeigt Then
            Me.Height = ObjCnIntMinHeigt
        End If

    End Sub


    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim StrCmdNo As String
        Dim IntCnt As Integer
        Dim IntCntMax As Integer
        Dim StrMsg As String
        Dim StrKind As String
        Dim IntIconKind As Integer
        Dim StrShimebi As String

        Dim StrProductName As String

        ' Done first, so whatever form the key opens reads the report type, page count and date
        ' mode of the radio buttons as they are now.
        Call S_SetPrintJokenToVariable()

        ' Dispatch is by button name. KeyDown passes the button itself, so a key press and a click
        ' take the same path.
        StrCmdNo = CType(sender, Button).Name

        If StrCmdNo = CmdFkey1.Name Then
            '再印刷
            '再印刷選択　生成
            frm_RePrint.ShowInTaskbar = False
            frm_RePrint.ShowDialog()

        ElseIf StrCmdNo = CmdFkey3.Name Then
            '締対象日付変更
            If Trim(CmdFkey3.Text & "") = "" Or CmdFkey3.Enabled = False Or _
                    CmdFkey3.Visible = False Then
                Exit Sub
            End If

            ' Slot 1 is the date first shown in the dialog. Slots 2 and 3 bound the allowed range,
            ' from the day after the previous close to yesterday. The dialog leaves its result in
            ' slot 10 and the year, month and day in slots 12 to 14.
            ReDim PubStrTblArg001(14)
            For IntCnt = 0 To UBound(PubStrTblArg001)
                PubStrTblArg001(IntCnt) = ""
            Next

            If IsDate(Trim(lblDateNext.Text & "")) Then
                PubStrTblArg001(1) = Trim(lblDateNext.Text & "")
            Else
                PubStrTblArg001(1) = P_GetDateAddDay(-1, PubObjStrToday)
            End If
            If IsDate(Trim(lblDateBefore.Text & "")) Then
                PubStrTblArg001(2) = P_GetDateAddDay(1, lblDateBefore.Text)
            Else
                ' With no valid previous date, the lower bound becomes day 1 of the month thirteen
                ' months before today.
                PubStrTblArg001(2) = P_DateFormat2(P_GetDateFirstDay(P_GetDateAddMonth(-13, PubObjStrToday)), 0)
            End If
            PubStrTblArg001(3) = P_GetDateAddDay(-1, PubObjStrToday)


            ComFrmEntryDate.ShowInTaskbar = False
            ComFrmEntryDate.ShowDialog()
            ' A change is applied only when slot 10 holds a valid date. PubStrArgTable1 is also
            ' cut back to one slot, so the next F5 regroups from the new date.
            If IsDate(Trim(PubStrTblArg001(10) & "")) Then
                ReDim ComMjVariable.PubStrArgTable1(0)
                lblDateNext.Text = PubStrTblArg001(10)
                ObjStrTargetYYYY = PubStrTblArg001(12)
                ObjStrTargetMM = PubStrTblArg001(13)
                ObjStrTargetDD = PubStrTblArg001(14)
            End If


        ElseIf StrCmdNo = CmdFkey5.Name Then
            '新印刷
            If Not IsDate(lblDateNext.Text) Then
                StrMsg = ("今回の締対象日付が未設定です。")
                StrKind = "S"
                IntIconKind = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
                Exit Sub
            End If


            '複数締日付間束のチェック
            If UBound(ComMjVariable.PubStrArgTable1) = 0 Then
                If ObjBlnBeforeShimeDayUmu Then
                    StrShimebi = Trim(lblDateBefore.Text & "")
                Else
                    StrShimebi = ""
                End If

                ' Passes the target date and, only when a close record exists, the previous close
                ' date. A False result ends the key action.
                If Not ComMjMakeTemp.P_ReSetBillShimeDay(PubObjStrTargetMainTable, Trim(lblDateNext.Text & ""), StrShimebi) Then
                    Exit Sub
                End If
                ComMjVariable.PubIntCtrl001 = 0

                ' Returns the number of distinct close dates. The code then reads PubStrArgTable1
                ' as those dates from index 1 and PubStrArgTable2 as the matching record counts.
                IntCntMax = ComMjMakeTemp.P_SetIkkatsuSeikyuShimeDayGruping(PubObjStrTargetMainTable)

                ReDim PubObjStrTargetShimeDays(IntCntMax)
                ' A count of 0 means no data is due for combined billing, and the user is told so.
                If IntCntMax = Nothing Then
                    StrMsg = ("一括請求出力対象のデータはありません。")
                    StrKind = "I"
                    IntIconKind = 1
                    Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
                    Exit Sub
                Else
                    ' Copies the grouped dates into the public array, using the same 1-based
                    ' positions.
                    For IntCnt = 1 To UBound(ComMjVariable.PubStrArgTable1)
                        '窮余の策 締日付の範囲の時安定性は保証出来ません
                        ReDim Preserve PubObjStrTargetShimeDays(IntCntMax)
                        PubObjStrTargetShimeDays(IntCnt) = ComMjVariable.PubStrArgTable1(IntCnt)
                    Next
                End If
                '初期処理では、前処理で読込データの初期処理を行う
                PubObjIntCntShimeDayShoriSumi = 1
                PubObjStrTargetYYYYMMDD = PubStrArgTable1(PubObjIntCntShimeDayShoriSumi)

                ' With more than one date, the message lists every date with its count and says
                ' the first date is processed now. For example, with 2 dates it shows both lines.
                If IntCntMax > 1 Then
                    StrProductName = "締日付が異なるデータが複数件あります。" & vbCrLf & vbCrLf
                    StrProductName = StrProductName & _
                    "最初の締日付 " & P_DateFormatFrmYYYYMMDD(ComMjVariable.PubStrArgTable1(1)) & " の処理を開始します。" & vbCrLf & vbCrLf
                    StrProductName = StrProductName & "対象となる締日付と件数" & vbCrLf
                    For IntCnt = 1 To UBound(PubStrArgTable1)
                        StrProductName = StrProductName & vbCrLf & P_DateFormatFrmYYYYMMDD(ComMjVariable.PubStrArgTable1(IntCnt)) & _
                                        "　（" & ComMjVariable.PubStrArgTable2(IntCnt) & "　件）"
                    Next
                    StrKind = "I"
                    IntIconKind = 1
                    Call ComMjMsgBox.S_MsgBox(StrProductName, StrKind, IntIconKind)
                End If

            End If

            '新印刷結果を記録する
            ComMjVariable.PubStrArg5 = "1"
            ' Cleared before the modal dialog, so a True value afterwards can only come from the
            ' dialog run just finished.
            Me.PubObjBlnMeinFormShimeShori = False
            frm_Main.ShowInTaskbar = False
            frm_Main.ShowDialog()
            If Me.PubObjBlnMeinFormShimeShori Then
                ' Reads the close record again so the previous and next date labels reflect the
                ' close just made.
                Call S_SetDateText()

                PubObjIntCntShimeDayShoriSumi = PubObjIntCntShimeDayShoriSumi + 1
                ' For example, with 3 dates, a successful first run moves the index to 2, which is
                ' still within range, so the second date is shown. After the third run the table
                ' is reset so the next F5 regroups.
                If UBound(PubStrArgTable1) >= PubObjIntCntShimeDayShoriSumi Then
                    PubObjStrTargetYYYYMMDD = PubStrArgTable1(PubObjIntCntShimeDayShoriSumi)

                    lblDateNext.Text = P_DateFormatFrmYYYYMMDD(PubObjStrTargetYYYYMMDD)
                Else
                    ReDim ComMjVariable.PubStrArgTable1(0)
                End If
            End If

        ElseIf StrCmdNo = CmdFkey8.Name Then
            '売上無未請求確認
            If PubObjStrZenkaiShoriDay = "" Then
                StrMsg = ("締処理実績がありません。")
                StrKind = "S"
                IntIconKind = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
                Exit Sub
            End If
            If ObjBlnBeforeShimeDayUmu = False Then
                StrMsg = ("締処理実績がありません。")
                StrKind = "S"
                IntIconKind = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
                Exit Sub
            End If

            If Not IsDate(Trim(lblDateBefore.Text & "")) Then
                StrMsg = ("締処理実績がありません。")
                StrKind = "S"
                IntIconKind = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrKind, IntIconKind)
                Exit Sub
            End If
            '売上無未請求確認の場合は単日
            ReDim ComMjVariable.PubStrArgTable1(0)
            PubObjStrTargetYYYYMMDD = P_DateFormat2(Trim(lblDateBefore.Text & ""), 201)

            '単日印刷結果を記録しない
            ComMjVariable.PubStrArg5 = "2"
            Me.PubObjBlnMeinFormShimeShori = False
            frm_Main.ShowInTaskbar = False
            frm_Main.ShowDialog()
            If Me.PubObjBlnMeinFormShimeShori Then
            End If
        ElseIf StrCmdNo = CmdFkey12.Name Then
            '終了
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    ''' <summary>
    ''' Paper choice 1 to 7 maps to report type and page count: 1 gives 202 and 1, 2 gives 202 and
    ''' 2, 3 gives 201 and 1, 4 gives 204 and 2, 5 gives 222, 6 gives 221 and 7 gives 224, each with
    ''' 1. Any state not matching the first six counts as 7.
    ''' </summary>
    Private Sub S_SetPrintJokenToVariable()
        If RbtnPaper1BillA4_1.Checked = True Then
            PubObjIntChecked = 1
        ElseIf RbtnPaper2BillA4_2.Checked = True Then
            PubObjIntChecked = 2
        ElseIf RbtnPaper3Estimate.Checked = True Then
            PubObjIntChecked = 3
        ElseIf RbtnPaper4Delivery.Checked = True Then
            PubObjIntChecked = 4
        ElseIf RbtnPaper5BillU01.Checked = True Then
            PubObjIntChecked = 5
        ElseIf RbtnPaper6EstimateU01.Checked = True Then
            PubObjIntChecked = 6
        Else
            PubObjIntChecked = 7
        End If

        Select Case PubObjIntChecked
            Case 1
                PubObjIntReportType = 202
                PubObjIntPrintPages = 1
            Case 2
                PubObjIntReportType = 202
                PubObjIntPrintPages = 2
            Case 3
                PubObjIntReportType = 201
                PubObjIntPrintPages = 1
            Case 4
                PubObjIntReportType = 204
                PubObjIntPrintPages = 2
            Case 5
                PubObjIntReportType = 222
                PubObjIntPrintPages = 1
            Case 6
                PubObjIntReportType = 221
                PubObjIntPrintPages = 1
            Case 7
                PubObjIntReportType = 224
                PubObjIntPrintPages = 1
        End Select

        If RbtnDay02None0.Checked = True Then
            PubObjIntDateMode = 0
        ElseIf RbtnDay00Sys1.Checked = True Then
            PubObjIntDateMode = 1
        ElseIf RbtnDay01LastDay3.Checked = True Then
            PubObjIntDateMode = 2
        ElseIf RbtnDay03BeforePrintData3.Checked = True Then
            PubObjIntDateMode = 3
        Else
            PubObjIntDateMode = 1
        End If

    End Sub

    ''' <summary>
    ''' Reads the close record for the group key, then sets the previous close date and the next
    ''' target date and shows both. An empty target leaves lblDateNext blank.
    ''' </summary>
    Private Sub S_SetDateText()
        Dim ArraySeikyuDate() As String
        Dim StrValue As String
        Dim JoukenDate As String

        StrValue = MjComTranslator.P_GetTransCommon(PubObjIntTblMfCommonGrpKey.ToString, "0".ToString, 0)

        ArraySeikyuDate = StrValue.Split(vbTab)
        ObjStrBeforeYYYY = ""
        ObjStrBeforeMM = ""
        ObjStrBeforeDD = ""
        PubObjStrZenkaiShoriDay = ""
        ' The record is used only when it has exactly three tab fields and none is "0". Otherwise
        ' the previous date stays empty.
        If UBound(ArraySeikyuDate) = 2 Then
            If ArraySeikyuDate(0) <> "0" And _
               ArraySeikyuDate(1) <> "0" And _
               ArraySeikyuDate(2) <> "0" Then

                If IsDate(Trim(ArraySeikyuDate(1) & "")) Then
                    PubObjStrZenkaiShoriDay = P_DateFormat2(ArraySeikyuDate(1), 0)
                End If

                ' Field 2 holds the close date as year and month, or as year, month and day. With
                ' only year and month, the day is taken from that month's last day, so a leap-year
                ' February gets 29.
                Select Case Trim(ArraySeikyuDate(2) & "").Length
                    Case 6
                        ObjStrBeforeYYYY = P_GetStringLeft(ArraySeikyuDate(2), 4)
                        ObjStrBeforeMM = P_GetStringMid(ArraySeikyuDate(2), 5, 2)
                        ObjStrBeforeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(ObjStrBeforeYYYY & "/" & _
                                       ObjStrBeforeMM & "/01"), 201), 2)
                    Case 8
                        ObjStrBeforeYYYY = P_GetStringLeft(ArraySeikyuDate(2), 4)
                        ObjStrBeforeMM = P_GetStringMid(ArraySeikyuDate(2), 5, 2)
                        ObjStrBeforeDD = P_GetStringMid(ArraySeikyuDate(2), 7, 2)
                End Select
            End If
        End If


        ObjStrTargetYYYY = ""
        ObjStrTargetMM = ""
        ObjStrTargetDD = ""
        lblDateBeforeInfo.Text = ""
        lblDateBefore.Text = ""
        ' With no record, the previous date shown is the last day of the month twelve months back.
        ' The target is the last day of last month.
        If ObjStrBeforeYYYY = "" Then
            ObjBlnBeforeShimeDayUmu = False
            lblDateBeforeInfo.Text = "前回締処理実施記録はありません。1年前の月末日を設定します。"
            lblDateBefore.Text = P_GetDateLastDay(MjComStringProc.P_GetDateAddMonth(-12, Me.PubObjStrToday))
            JoukenDate = P_DateFormat2(P_GetDateAddMonth(-1, Me.PubObjStrToday), 201)

            ObjStrTargetYYYY = P_GetStringLeft(JoukenDate, 4)
            ObjStrTargetMM = P_GetStringMid(JoukenDate, 5, 2)
            ObjStrTargetDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(ObjStrTargetYYYY & "/" & _
                                                                               ObjStrTargetMM & "/01"), 201), 2)
        Else
            ' Suppose the previous close was the last day of month M. The first candidate is the
            ' end of M+1. While today is on or before that, the day after the previous close also
            ' falls in M+1, so the target stays empty until M+1 has ended.
            ObjBlnBeforeShimeDayUmu = True
            lblDateBefore.Text = ObjStrBeforeYYYY & "/" & ObjStrBeforeMM & "/" & ObjStrBeforeDD
            '対象年月の末日で締処理が行われていた場合
            '1か月後の日付を締処理する
            If P_DateFormat2(P_GetDateFinishDay(ObjStrBeforeYYYY & "/" & _
                                ObjStrBeforeMM & "/01"), 201) = ObjStrBeforeYYYY & ObjStrBeforeMM & ObjStrBeforeDD Then

                JoukenDate = P_GetDateFinishDay(P_GetDateAddMonth(1, ObjStrBeforeYYYY & "/" & ObjStrBeforeMM & "/01"))
                If P_DateFormat2(P_GetDayOfNow(0), 201) <= P_DateFormat2(JoukenDate, 201) Then
                    JoukenDate = P_GetDateFinishDay(MjComStringProc.P_GetDateAddDay(1, ObjStrBeforeYYYY & "/" & _
                                        ObjStrBeforeMM & "/" & ObjStrBeforeDD))
                    If P_DateFormat2(P_GetDayOfNow(0), 201) <= P_DateFormat2(JoukenDate, 201) Then
                        JoukenDate = ""
                        GoTo lblAfterJoukenDate
                    End If
                End If
            Else
                ' Suppose the previous close was mid-month, for example the 20th. The target is
                ' that month's end once today is past it. Until then both candidates are that same
                ' month end, and the target is empty.
                JoukenDate = P_GetDateFinishDay(ObjStrBeforeYYYY & "/" & ObjStrBeforeMM & "/01")
                If P_DateFormat2(P_GetDayOfNow(0), 201) <= P_DateFormat2(JoukenDate, 201) Then
                    JoukenDate = P_GetDateFinishDay(MjComStringProc.P_GetDateAddDay(1, ObjStrBeforeYYYY & "/" & _
                                        ObjStrBeforeMM & "/" & ObjStrBeforeDD))
                    If P_DateFormat2(P_GetDayOfNow(0), 201) <= P_DateFormat2(JoukenDate, 201) Then
                        JoukenDate = ""
                    End If
                End If
            End If
' Only a real date is split into year, month and day. An empty candidate leaves the target fields
' blank.
lblAfterJoukenDate:
            If IsDate(JoukenDate) Then
                JoukenDate = P_DateFormat2(JoukenDate, 201)
                ObjStrTargetYYYY = P_GetStringLeft(JoukenDate, 4)
                ObjStrTargetMM = P_GetStringMid(JoukenDate, 5, 2)
                ObjStrTargetDD = P_GetStringMid(JoukenDate, 7, 2)
            End If
        End If

        ' A blank lblDateNext makes F5 refuse to print until a date is set with F3.
        If ObjStrTargetYYYY = "" Then
            lblDateNext.Text = ""
        Else
            lblDateNext.Text = ObjStrTargetYYYY & "/" & ObjStrTargetMM & "/" & ObjStrTargetDD
        End If


    End Sub


End Class
