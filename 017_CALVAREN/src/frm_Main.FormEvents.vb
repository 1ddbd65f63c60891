' Runs the main settings form for billing print and closing runs, which relays F-key presses and
' button clicks to shared print and closing routines. On load it fills the captions, sets the tab
' order and defaults, restores the last choices from an INI file, then copies the paper and date
' choices from frm_Pre. On close it writes the radio choices back to the same INI key. When the
' job mode argument is "2", loading starts the F5 run straight away. The minimum size recorded at
' load is enforced on every resize, which also lays out the F-key button bar.
Option Strict Off
Option Explicit On

' Imports CP8GETNTP = CP8GETNTP.CP8EXE   ' 未使用の別名: 参照する CP8GETNTP 名前空間と衝突する (BC31403) ため外す

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the user's radio choices when the form closes, so that frm_Main_Load can restore them
    ''' next time.
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim StrKeepParam(3) As String

        ' Each group is stored as one code, and the last choice in each group is the fallback when
        ' no earlier button is checked.
        If RbtnNyukin1.Checked Then
            StrKeepParam(0) = "1"
        ElseIf RbtnNyukin2.Checked Then
            StrKeepParam(0) = "2"
        Else
            StrKeepParam(0) = "3"
        End If

        If RbtnMember1Ken.Checked Then
            StrKeepParam(1) = "1"
        ElseIf RbtnMember2All.Checked Then
            StrKeepParam(1) = "2"
        Else
            StrKeepParam(1) = "3"
        End If

        If RbtnPaper1BillA4_1.Checked Then
            StrKeepParam(2) = "1"
        ElseIf RbtnPaper2BillA4_2.Checked Then
            StrKeepParam(2) = "2"
        ElseIf RbtnPaper3Estimate.Checked Then
            StrKeepParam(2) = "3"
        ElseIf RbtnPaper4Delivery.Checked Then
            StrKeepParam(2) = "4"
        ElseIf RbtnPaper5BillU01.Checked Then
            StrKeepParam(2) = "5"
        ElseIf RbtnPaper6EstimateU01.Checked Then
            StrKeepParam(2) = "6"
        Else
            StrKeepParam(2) = "7"
        End If

        If RbtnDay00Sys1.Checked Then
            StrKeepParam(3) = "0"
        ElseIf RbtnDay01LastDay3.Checked Then
            StrKeepParam(3) = "1"
        ElseIf RbtnDay02None0.Checked Then
            StrKeepParam(3) = "2"
        ElseIf RbtnDay04Order.Checked Then
            StrKeepParam(3) = "4"
        Else
            StrKeepParam(3) = "5"
        End If


        ' Writes the four codes, tab separated, to key 1 of the section "Title-FormName" in
        ' "Title.ini" under PubStrCurrentPath, for example "2<Tab>1<Tab>5<Tab>0". frm_Main_Load
        ' splits on the same tab in the same order, so the field order must stay in step with it.
        P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", _
                    My.Application.Info.Title & "-" & Me.Name, _
                    1, _
                    StrKeepParam(0) & vbTab & _
                    StrKeepParam(1) & vbTab & _
                    StrKeepParam(2) & vbTab & _
                    StrKeepParam(3))

        Me.Dispose()
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '機能：キー押下イベント
        '戻値：なし
        '備考：+++++++++++++++++++++++++++
        '     フォーム関連,キー押下処理
        '+++++++++++++++++++++++++++
        Dim intShiftKey As Short        ' SHIFT KEY 押下検知(0:OFF 1:ON)
        Dim intKeyCode As Short         ' 押下キーコード
        Dim intCtlKind As Short         ' ラベル除去後のコントロール種類

        '**画面上での設定値を取得し各変数に格納する
        intKeyCode = e.KeyCode
        ' KeyData keeps the modifier flags above bit 16, so this quotient is zero only when no
        ' Shift, Ctrl or Alt is held.
        intCtlKind = e.KeyData \ &H10000

        ' Holding Ctrl alone sets this flag to 1, and then none of the F-key shortcuts below run.
        If e.Modifiers = Keys.Control Then
            intShiftKey = 1
        Else
            intShiftKey = 0
        End If

        If intShiftKey = 0 AndAlso intCtlKind = 0 Then      '←キー値とコントロール種類をチェック

            ' Each function key is routed to the matching button's click handler, but only while
            ' that button is enabled. Load disables every button left without a caption.
            Select Case intKeyCode

                Case System.Windows.Forms.Keys.F1
                    If CmdFkey1.Enabled Then
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If

                Case System.Windows.Forms.Keys.F2
                    If CmdFkey2.Enabled Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If

                Case System.Windows.Forms.Keys.F3
                    If CmdFkey3.Enabled Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If

                Case System.Windows.Forms.Keys.F4
                    If CmdFkey4.Enabled Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If

                Case System.Windows.Forms.Keys.F5
                    If CmdFkey5.Enabled Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If

                Case System.Windows.Forms.Keys.F6
                    If CmdFkey6.Enabled Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If

                Case System.Windows.Forms.Keys.F7
                    If CmdFkey7.Enabled Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If

                Case System.Windows.Forms.Keys.F8
                    If CmdFkey8.Enabled Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If

                Case System.Windows.Forms.Keys.F9
                    If CmdFkey9.Enabled Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If

                Case System.Windows.Forms.Keys.F10
                    If CmdFkey10.Enabled Then
                    End If

                Case System.Windows.Forms.Keys.F11
                    If CmdFkey11.Enabled Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If

                Case System.Windows.Forms.Keys.F12
                    If CmdFkey12.Enabled Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If

            End Select

        End If

    End Sub

    Private Sub frm_Main_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>
    ''' Builds the screen, restores saved settings and can start a run at once. The steps run in
    ''' order: defaults, then INI values, then the values taken from frm_Pre, each overwriting the
    ''' one before.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'KeyPreview プロパティにTrueをセットすることでフォームが先にキーイベントを受け取れるようにする
        Me.KeyPreview = True

        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen

        ' The caption starts from the version text and then gets a product name chosen by
        ' PubIntProductOfKind, where 4 picks one name and any other value picks the other.
        Me.Text = P_GetVersion(0)


        Select Case PubIntProductOfKind
            Case 4
                Me.Text = Me.Text & Space(1) & "CarPrint8DB"
            Case Else
                Me.Text = Me.Text & Space(1) & "HanHanKan"
        End Select


        ' The size at load becomes the minimum that frm_Main_Resize enforces, so these must be set
        ' before any resize can shrink the form.
        ObjIntMinWidth = Me.Width           'フォーム幅保持
        ObjIntMinHeigt = Me.Height          '高さ保持

        ObjStrJobMode = PubStrArg5

        ' First every F-key caption is cleared and taken out of the tab order. Only F5, F10 and
        ' F12 get captions back, and the loop below then disables every button whose caption is
        ' still empty.
        Dim cmdF(11) As System.Windows.Forms.Button
        cmdF(0) = CmdFkey1
        cmdF(1) = CmdFkey2
        cmdF(2) = CmdFkey3
        cmdF(3) = CmdFkey4
        cmdF(4) = CmdFkey5
        cmdF(5) = CmdFkey6
        cmdF(6) = CmdFkey7
        cmdF(7) = CmdFkey8
        cmdF(8) = CmdFkey9
        cmdF(9) = CmdFkey10
        cmdF(10) = CmdFkey11
        cmdF(11) = CmdFkey12

        Dim i As Integer
        For i = 0 To cmdF.Length - 1
            cmdF(i).Text = ""
            cmdF(i).TabStop = False
        Next

        CmdFkey5.Text = "F5:印刷"
        ToolTip1.SetToolTip(CmdFkey5, "F5:印刷　請求金額、入金金額を集計して請求書を出力します。(締め処理はしません)")

        CmdFkey10.Text = "F10:締処理"
        ToolTip1.SetToolTip(CmdFkey10, "F10:締処理　請求金額、入金金額を集計して締め処理を実施します。")

        CmdFkey12.Text = "F12:終了"

        'テキストが空の場合は、ボタンを使用不能とする。
        For i = 0 To cmdF.Length - 1
            If cmdF(i).Text = "" Then cmdF(i).Enabled = False
        Next i

        Dim InI As Integer
        InI = 0
        ' Tab indexes are handed out in sequence from 0, in the order each control appears here,
        ' so moving a line changes the Tab and Enter order.
        GrpShimeShori.TabIndex = InI : InI = InI + 1
        RbtnShime0.TabIndex = InI : InI = InI + 1
        RbtnShime1.TabIndex = InI : InI = InI + 1
        RbtnShime2.TabIndex = InI : InI = InI + 1

        GroupNyukin.TabIndex = InI : InI = InI + 1
        RbtnNyukin1.TabIndex = InI : InI = InI + 1
        RbtnNyukin2.TabIndex = InI : InI = InI + 1
        RbtnNyukin3Entry.TabIndex = InI : InI = InI + 1

        GroupBox3.TabIndex = InI : InI = InI + 1
        RbtnMember1Ken.TabIndex = InI : InI = InI + 1
        RbtnMember2All.TabIndex = InI : InI = InI + 1
        RbtnMember3Code.TabIndex = InI : InI = InI + 1

        GroupBox1.TabIndex = InI : InI = InI + 1
        RbtnPaper1BillA4_1.TabIndex = InI : InI = InI + 1
        RbtnPaper2BillA4_2.TabIndex = InI : InI = InI + 1
        RbtnPaper3Estimate.TabIndex = InI : InI = InI + 1
        RbtnPaper4Delivery.TabIndex = InI : InI = InI + 1
        RbtnPaper5BillU01.TabIndex = InI : InI = InI + 1
        RbtnPaper6EstimateU01.TabIndex = InI : InI = InI + 1
        RbtnPaper7DeliveryU01.TabIndex = InI : InI = InI + 1

        RbtnDay00Sys1.TabIndex = InI : InI = InI + 1
        RbtnDay01LastDay3.TabIndex = InI : InI = InI + 1
        RbtnDay02None0.TabIndex = InI : InI = InI + 1
        RbtnDay03BeforePrintData3.TabIndex = InI : InI = InI + 1
        RbtnDay04Order.TabIndex = InI

        ' For product kind 4 the "all rows" option is hidden and the other two labels are
        ' shortened and repositioned. Other kinds show all three options.
        Select Case PubIntProductOfKind
            Case 4
                RbtnMember1Ken.Text = "(受注番号)：明細データの１件目"
                RbtnMember2All.Visible = False
                RbtnMember3Code.Text = "(受注番号)"
                RbtnMember1Ken.Left = 20
                RbtnMember3Code.Left = 400
            Case Else
                RbtnMember1Ken.Text = "代表明細(主画面の明細1行目出力文字または明細データの1件目)を一件だけ出力"
                RbtnMember2All.Text = "全明細を出力"
                RbtnMember3Code.Text = "受注番号、合計だけ出力"
                RbtnMember1Ken.Left = 20
                RbtnMember2All.Left = 490
                RbtnMember3Code.Left = 600
        End Select

        ' Defaults are set first and stay in place whenever the INI value is missing or
        ' unreadable.
        RbtnShime0.Checked = True
        RbtnNyukin1.Checked = True
        RbtnMember1Ken.Checked = True
        RbtnPaper1BillA4_1.Checked = True
        RbtnDay00Sys1.Checked = True
        txtDate.Text = ""

        Dim retstr As String = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", _
                                    My.Application.Info.Title & "-" & Me.Name, _
                                    1, "")

        ' Appending a space before Trim turns a missing value into an empty string, so an absent
        ' key skips the restore.
        If Trim(retstr & Space(1)) <> "" Then
            'tabでセパレートされている各設定値の格納
            Dim StrBun() As Object
            ' Each field is applied only if the split produced that many fields, so a short line
            ' restores the leading groups only. Example: "2<Tab>1" sets payment 2 and member 1 and
            ' leaves paper and date at their defaults.
            StrBun = retstr.Split(CChar(vbTab))
            '入金
            If UBound(StrBun) >= 0 Then
                Select Case Trim(StrBun(0) & Space(1))
                    Case "1"
                        RbtnNyukin1.Checked = True
                    Case "2"
                        RbtnNyukin2.Checked = True
                    Case "3"
                        RbtnNyukin3Entry.Checked = True
                End Select
            End If
            '会員
            If UBound(StrBun) >= 1 Then
                ' Unlike the other groups, any value besides "1" or "2" here selects the third
                ' member option rather than keeping the default.
                Select Case Trim(StrBun(1) & Space(1))
                    Case "1"
                        RbtnMember1Ken.Checked = True
                    Case "2"
                        RbtnMember2All.Checked = True
                    Case Else
                        RbtnMember3Code.Checked = True
                End Select
            End If
            '用紙指定
            If UBound(StrBun) >= 2 Then
                Select Case Trim(StrBun(2) & Space(1))
                    Case "1"
                        RbtnPaper1BillA4_1.Checked = True
                    Case "2"
                        RbtnPaper2BillA4_2.Checked = True
                    Case "3"
                        RbtnPaper3Estimate.Checked = True
                    Case "4"
                        RbtnPaper4Delivery.Checked = True
                    Case "5"
                        RbtnPaper5BillU01.Checked = True
                    Case "6"
                        RbtnPaper6EstimateU01.Checked = True
                    Case "7"
                        RbtnPaper7DeliveryU01.Checked = True
                End Select
            End If
            '表示日付
            If UBound(StrBun) >= 3 Then
                Select Case Trim(StrBun(3) & Space(1))
                    Case "0"
                        RbtnDay00Sys1.Checked = True
                    Case "1"
                        RbtnDay01LastDay3.Checked = True
                    Case "2"
                        RbtnDay02None0.Checked = True
                    Case "3"
                        RbtnDay03BeforePrintData3.Checked = True
                    Case "4"
                        RbtnDay04Order.Checked = True
                    Case "5"
                        RbtnDay05Est.Checked = True
                End Select
            End If
        End If


        ' The target date and the previous-date text are taken from frm_Pre, which has to hold
        ' those values before this form loads.
        lblTargetInfo.Text = P_DateFormatFrmYYYYMMDD(frm_Pre.PubObjStrTargetYYYYMMDD)
        lblBeforeInfo.Text = frm_Pre.lblDateBefore.Text
        lblInfo.Text = ""
        lblInfoTaishoChange.Text = ""

        '用紙
        If frm_Pre.RbtnPaper1BillA4_1.Checked = True Then
            Me.RbtnPaper1BillA4_1.Checked = True
        ElseIf frm_Pre.RbtnPaper2BillA4_2.Checked = True Then
            Me.RbtnPaper2BillA4_2.Checked = True
        ElseIf frm_Pre.RbtnPaper5BillU01.Checked = True Then
            Me.RbtnPaper5BillU01.Checked = True
        Else
            Me.RbtnPaper1BillA4_1.Checked = True
        End If

        '表示日付
        If frm_Pre.RbtnDay00Sys1.Checked = True Then
            Me.RbtnDay00Sys1.Checked = True
        ElseIf frm_Pre.RbtnDay01LastDay3.Checked = True Then
            Me.RbtnDay01LastDay3.Checked = True
        ElseIf frm_Pre.RbtnDay02None0.Checked = True Then
            Me.RbtnDay02None0.Checked = True
        Else
            Me.RbtnDay00Sys1.Checked = True
        End If


        Call S_SetlblInfoNew()

        ' The target year and month are cut from frm_Pre's yyyymmdd string, for example "20240315"
        ' gives "2024" and "03".
        ObjStrTargetYYYY = P_GetStringLeft(frm_Pre.PubObjStrTargetYYYYMMDD, 4)
        ObjStrTargetMM = P_GetStringMid(frm_Pre.PubObjStrTargetYYYYMMDD, 5, 2)

        ' In job mode "2" the F5 and F10 buttons are disabled and a status message is shown.
        ' DoEvents lets the message paint before the run starts in this same load event.
        If ObjStrJobMode = "2" Then
            ObjBlnJobMode2FirstFlg = True

            CmdFkey5.Enabled = False
            CmdFkey10.Enabled = False
            lblTargetInfo0.Text = "対象件数の有無を確認しています。"
            System.Windows.Forms.Application.DoEvents()

            ' S_CmdF10KeyRun tells an F5 run from an F10 run by ObjIntFkeyNo, so the number must
            ' be set before the call.
            ObjIntFkeyNo = 5
            S_CmdF10KeyRun()

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Keeps the form at least at its load size and spreads the twelve F-key buttons evenly across
    ''' the top panel.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        'パネル
        Panel1.Height = 33
        Panel1.Left = 2
        ' The panel is 14 pixels narrower than the form, to leave room for the window borders.
        Panel1.Width = Me.Width - 14

        Dim i As Integer
        Dim cmdF(11) As System.Windows.Forms.Button
        cmdF(0) = CmdFkey1
        cmdF(1) = CmdFkey2
        cmdF(2) = CmdFkey3
        cmdF(3) = CmdFkey4
        cmdF(4) = CmdFkey5
        cmdF(5) = CmdFkey6
        cmdF(6) = CmdFkey7
        cmdF(7) = CmdFkey8
        cmdF(8) = CmdFkey9
        cmdF(9) = CmdFkey10
        cmdF(10) = CmdFkey11
        cmdF(11) = CmdFkey12

        Dim PnlW As Integer
        ' The 65 pixels cover the 5-pixel left margin, eleven 5-pixel gaps and a 5-pixel right
        ' margin. Example: form width 800 gives a panel of 786, so each button is Int(721 / 12) =
        ' 60 wide and the last one ends at pixel 780.
        PnlW = Int((Panel1.Width - 65) / 12)

        cmdF(0).Left = 5
        cmdF(0).Top = 5
        cmdF(0).Width = PnlW
        cmdF(0).Height = 20
        cmdF(0).TabStop = False

        ' Each button is placed 5 pixels to the right of the one before it and copies its top,
        ' width and height, so only the first button's geometry is set by hand.
        For i = 0 To cmdF.Length - 2
            cmdF(i + 1).Left = cmdF(i).Left + cmdF(i).Width + 5
            cmdF(i + 1).Top = cmdF(i).Top
            cmdF(i + 1).Width = cmdF(i).Width
            cmdF(i + 1).Height = cmdF(i).Height
        Next i

    End Sub

    ''' <summary>
    ''' Makes Enter move focus to the next control in tab order, wrapping at the end and including
    ''' nested containers. Setting Handled stops the Enter key from being processed any further.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RbtnPaper4Delivery.KeyPress, RbtnPaper3Estimate.KeyPress, RbtnPaper2BillA4_2.KeyPress, RbtnPaper1BillA4_1.KeyPress, RbtnPaper7DeliveryU01.KeyPress, RbtnPaper6EstimateU01.KeyPress, RbtnPaper5BillU01.KeyPress, RbtnDay02None0.KeyPress, RbtnDay01LastDay3.KeyPress, RbtnDay04Order.KeyPress, RbtnDay05Est.KeyPress, RbtnDay03BeforePrintData3.KeyPress, RbtnDay00Sys1.KeyPress, RbtnNyukin2.KeyPress, RbtnNyukin1.KeyPress, RbtnMember2All.KeyPress, RbtnMember1Ken.KeyPress, RbtnNyukin3Entry.KeyPress, txtDate.KeyPress, RbtnShime2.KeyPress, RbtnShime1.KeyPress, RbtnShime0.KeyPress, RbtnMember3Code.KeyPress
        'EnterキーでのTab動作

        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' When focus leaves the date box, its text is reformatted with P_DateFormat2 in mode 0. The
    ''' Select keeps the handler ready for more text boxes.
    ''' </summary>
    Private Sub TextControlLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
        '機能：テキストボックスフォーカスアウト時処理
        '引数：なし
        '備考：なし
        '+++++++++++++++++++++++++++
        'テキストボックスフォーカスアウト時処理
        '+++++++++++++++++++++++++++
        Dim RdoName As String '操作対象のラジオ名称
        RdoName = DirectCast(sender, TextBox).Name
        Select Case RdoName
            Case txtDate.Name
                txtDate.Text = P_DateFormat2(txtDate.Text, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Handles clicks on all twelve F-key buttons and is also called by frm_Main_KeyDown. The print
    ''' conditions are copied from the form first, so every branch, including the close branch,
    ''' works from the current choices.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        '機能：Cmdボタン押下処理
        '戻値：なし
        '備考：+++++++++++++++++++++++++++
        '     Cmdボタン押下処理
        '+++++++++++++++++++++++++++
        '主画面の締め処理から印刷処理で使用する印刷の際の各条件をフォームから印刷条件格納変数に入れる
        Call S_SetPrintJokenToVariable()

        Dim i As Integer    '作業用
        Dim intCount As Integer         'レコード件数
        Dim args As String      'OtherProコマンド機能起動時の引数

        ' Buttons are told apart by control name, so renaming a button in the designer must keep
        ' these cases in step.
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name

            '印刷処理(F1)－HAN00040フォームモジュール参照フォーム（HAN00030から呼ばれるフォーム）OTHRORプロジェクトHAN00040プロジェクト 
            Case CmdFkey1.Name
                Cursor.Current = Cursors.WaitCursor
                ' The form stays disabled while the external program runs and is enabled again on
                ' every exit path below.
                Me.Enabled = False

                Select Case PubIntProductOfKind
                    Case 4
                    Case Else

                End Select

                If intCount = 0 Then
                    Call S_MsgBox("出力対象件数は０件です。", "S", 1)
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                    Exit Sub
                End If

                '２.起動処理 +++++++++++++++++++++
                'OtherProコマンドのみの機能を利用
                args = PubStr_ProductID & vbTab 'システムコード
                args = args & PubStr_UserName1 & vbTab
                args = args & PubStr_UserName2 & vbTab
                args = args & PubStr_PostNo & vbTab
                args = args & PubStr_Pref & vbTab
                args = args & PubStr_City & vbTab
                args = args & PubBlnDemo & vbTab    'デモユーザ用区分01/06
                args = args & PubStrUserId & vbTab
                args = args & PubStrDataPath & ""
                args = args & vbTab & ObjIntReportType & ""
                args = args & vbTab & P_GetDayOfNow(0)
                args = args & vbTab & "10" 'FORM ID
                args = args & vbTab & ObjIntPrintPages
                args = args & vbTab & PubIntProductOfKind

                Call S_OtherExeStartWait("HAN00040.exe", args, Me)
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            '請求年月
            Case CmdFkey3.Name
                ' The dialog is opened only when F3 has a caption and is both enabled and visible.
                If Trim(CmdFkey3.Text & "") = "" Or CmdFkey3.Enabled = False Or CmdFkey3.Visible = False Then Exit Sub

                ' Slots 0 to 13 are cleared first, so no value from an earlier call can leak into
                ' the date dialog through the shared table.
                ReDim PubStrTblArg001(13)
                For i = 0 To UBound(PubStrTblArg001)
                    PubStrTblArg001(i) = ""
                Next
                ' yyyymm starts as last month, taken as the first six characters of the formatted
                ' date.
                Dim yyyymm As String = P_GetStringLeft(P_DateFormat2(P_GetDateAddMonth(-1, P_GetDayOfNow(0)), 201), 6)

                ' When ObjStrBeforeYYYY is "0", the base year and month are last month and slot 3
                ' is thirteen months back. Otherwise slot 3 and the base are the month after the
                ' stored previous year and month. In both cases slot 4 holds last month.
                If ObjStrBeforeYYYY = "0" Then
                    PubStrTblArg001(1) = P_GetStringLeft(yyyymm, 4) '基準年
                    PubStrTblArg001(2) = P_GetStringRight(yyyymm, 2)
                    PubStrTblArg001(4) = yyyymm
                    yyyymm = P_GetStringLeft(P_DateFormat2(P_GetDateAddMonth(-13, P_GetDayOfNow(0)), 201), 6)
                    PubStrTblArg001(3) = yyyymm
                Else
                    PubStrTblArg001(4) = yyyymm
                    yyyymm = P_GetStringLeft(P_DateFormat2(P_GetDateAddMonth(1, ObjStrBeforeYYYY & "/" & ObjStrBeforeMM & "/" & "01"), 201), 6)
                    PubStrTblArg001(3) = yyyymm
                    PubStrTblArg001(1) = P_GetStringLeft(yyyymm, 4) '基準年
                    PubStrTblArg001(2) = P_GetStringRight(yyyymm, 2)
                End If

                ComFrmEntryDate.ShowInTaskbar = False   'タスクバー表示
                ComFrmEntryDate.ShowDialog()

                ' The dialog returns the chosen year and month in slots 12 and 13. The target and
                ' the info label change only when both are filled, so leaving the dialog with
                ' either slot empty keeps the current target.
                If PubStrTblArg001(12) <> "" And PubStrTblArg001(13) <> "" Then
                    ObjStrTargetYYYY = PubStrTblArg001(12)   '年
                    ObjStrTargetMM = PubStrTblArg001(13)        '月
                    S_SetlblInfo()
                End If

            ' F5 and F10 share one routine and differ only in ObjIntFkeyNo. Per the tooltips set
            ' in load, 5 prints without closing and 10 runs the closing step.
            Case CmdFkey5.Name
                ObjIntFkeyNo = 5
                S_CmdF10KeyRun()

            Case CmdFkey10.Name
                ObjIntFkeyNo = 10
                S_CmdF10KeyRun()

            Case CmdFkey12.Name
                ' Close raises frm_Main_FormClosed, which saves the settings and disposes the
                ' form, so nothing after this line may use the form.
                Me.Close()
                Exit Sub

        End Select

    End Sub

End Class
