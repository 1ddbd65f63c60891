' Manages the main menu form's tab titles, routes the F10 key to the current tab's tenth button,
' and shows license-expiry warnings. F10 is caught in ProcessCmdKey, which calls S_CmdF10KeyRun,
' which sends the selected page's Btn?_10 to the shared Button_Click handler.
' S_InformationLimitCP8DBonly turns the days left until PubStrLimitMaxDate into a warning band.
' For each band it sets the vertical lblLicenseInfo text and colours, and for some bands it builds
' a message. S_LimitCheckZuiji compares today with the same limit date outside demo mode and
' switches to the evaluation display once it is passed.
Imports CarPrint8DB.ComMjVariable
Imports CarPrint8DB.MjComStringProc
Imports CarPrint8DB.ComMjAPI
Imports CarPrint8DB.ComMjConst
Imports CarPrint8DB.ComMjMsgBox
Imports CarPrint8DB.ComMjRegistEtc

Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets lblTitle from the Name of TabControl1.SelectedTab. A page whose name is not listed,
    ''' such as TabPage7, matches no case, so lblTitle keeps the text it had before.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        '---------------------------------------------------------------------------------
        '　機能：タブコントロール選択
        '　戻値：なし
        '---------------------------------------------------------------------------------
        Select Case TabControl1.SelectedTab.Name
            Case "TabPage1"
                lblTitle.Text = "データ入力 メニュー"
            Case "TabPage2"
                lblTitle.Text = "各種設定1 メニュー"
            Case "TabPage3"
                lblTitle.Text = "各種設定2 メニュー"
            Case "TabPage4"
                lblTitle.Text = "照会ジョブ メニュー"
            Case "TabPage5"
                lblTitle.Text = "一括請求 メニュー"
            Case "TabPage6"
                lblTitle.Text = "ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定 メニュー"
        End Select
    End Sub

    ''' <summary>
    ''' Runs the tenth button of the selected page. It does nothing while CmdFkey10 is disabled, so
    ''' F10 cannot do what the on-screen key currently blocks.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '---------------------------------------------------------------------------------
        '   機能：終了キーと同じ処理
        '　引数：なし
        '　戻値：なし
        '---------------------------------------------------------------------------------
        If CmdFkey10.Enabled = False Then
            Exit Sub
        End If

        ' Button_Click gets the page's Btn?_10 as sender and Nothing as the event arguments. A
        ' page name not in this list runs no button.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPage1"
                Button_Click(Me.Btn1_10, Nothing)
            Case "TabPage2"
                Button_Click(Me.Btn2_10, Nothing)
            Case "TabPage3"
                Button_Click(Me.Btn3_10, Nothing)
            Case "TabPage4"
                Button_Click(Me.Btn4_10, Nothing)
            Case "TabPage5"
                Button_Click(Me.Btn5_10, Nothing)
            Case "TabPage6"
                Button_Click(Me.Btn6_10, Nothing)
            Case "TabPage7"
                Button_Click(Me.Btn7_10, Nothing)
        End Select

    End Sub
    ''' <summary>
    ''' Catches F10 before the focused control or the form's normal key handling sees it. All other
    ''' keys go to the base class unchanged.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        '---------------------------------------------------------------------------------
        '   機能：オーバーライド
        '　引数：msg     : 処理の対象となる、ウィンドウ メッセージ
        '　　　　keyData : 処理するキーです
        '　戻値：Boolean
        '---------------------------------------------------------------------------------
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            ' Returns True even when S_CmdF10KeyRun exits early because the key is disabled, so
            ' F10 is always consumed here and never reaches other handlers.
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


    ''' <summary>
    ''' Works out how many days are left until PubStrLimitMaxDate, then chooses one of six bands.
    ''' Each band sets lblLicenseInfo text and colours and, where it applies, a message text,
    ''' IntInformation and StrWarningKbn. Only the expired band shows a message box inside this
    ''' method.
    ''' </summary>
    Private Sub S_InformationLimitCP8DBonly(ByVal InStrNowDateString As String)
        '-------------------------------------------------------------------------------
        '   機能：メーカ評価版制限発生時のメッセージ文字列を設定する(CP8DB-only)
        '   引数：InStrNowDateString：本日日付
        '　戻値：なし
        '-------------------------------------------------------------------------------
        Dim StrInformationMsg As String
        Dim IntInformation As Integer
        Dim StrDiffDay As String
        Dim StrWarningKbn As String
        Dim dblDiffDay As Double

        '保守契約ライセンスの場合は動かさない。

        If PubBlnKigenOver = False And PubBlnDemo = True Then
            Exit Sub
        End If

        ' Appending a space and trimming turns a Nothing string into an empty one before P_IsDate
        ' sees it, so a missing date leads to an early exit rather than a null value.
        If P_IsDate(Trim(InStrNowDateString & Space(1))) = False Then
            Exit Sub
        End If

        If P_IsDate(Trim(PubStrLimitMaxDate & Space(1))) = False Then
            Exit Sub
        End If

        '本日～期限終了日までの残数
        StrDiffDay = P_GetDateDiff("d", PubStrLimitMaxDate, InStrNowDateString)

        ' Leaves the method when the date-difference result cannot be read as a number, so the
        ' CDbl call below only ever gets numeric text.
        If IsNumeric(StrDiffDay) = False Then
            Exit Sub
        End If

        ' Resets the outputs so that a band which builds no message, or a value above 60 that
        ' matches no case, leaves the message empty.
        StrInformationMsg = ""
        IntInformation = 0
        StrWarningKbn = ""
        dblDiffDay = CDbl(StrDiffDay)

        ' The cases treat dblDiffDay as days left until the limit date, with negative meaning past
        ' it. For example, a result of 45 falls in 31 To 60, a result of 5 in 1 To 7, and 61 or
        ' more in no case, so the label is not changed.
        Select Case dblDiffDay
            Case 31 To 60
                Dim InStrMode As String
                Dim StrKigenInfo As String

                'レジストリからMode名称取得

                InStrMode = "SystemKbRL_Japan" & PubStrRegKey2

                ' YUKOKIGENINFO in Environ.ini stores the last date this band's message was built.
                ' Writing today's date below means the message is built only on the first run of a
                ' day, while the label is updated on every run.
                StrKigenInfo = P_IniRead(PubStrCurrentPath & "Environ.ini", InStrMode, "YUKOKIGENINFO", "")
                If StrKigenInfo <> InStrNowDateString Then
                    P_IniWrite(PubStrCurrentPath & "Environ.ini", InStrMode, "YUKOKIGENINFO", InStrNowDateString)
                    StrInformationMsg = "ご利用有効期限終了まで６０日以内になりました。" & vbCrLf &
                                  "ご利用期間の延長手続をお受けしますので延長手続を行って" & vbCrLf &
                                  "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                  "ご利用期間終了日：" & PubStrLimitMaxDate
                    IntInformation = 4000
                    StrWarningKbn = "I"
                End If

                ' Each character sits on its own line, with a leading full-width space line, so
                ' the text reads vertically in the narrow label.
                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "有" & vbCrLf &
                                      "効" & vbCrLf &
                                      "期" & vbCrLf &
                                      "限" & vbCrLf &
                                      "終" & vbCrLf &
                                      "了" & vbCrLf &
                                      "ま" & vbCrLf &
                                      "で" & vbCrLf &
                                      "６" & vbCrLf &
                                      "０" & vbCrLf &
                                      "日" & vbCrLf &
                                      "以" & vbCrLf &
                                      "内" & vbCrLf &
                                      "で" & vbCrLf &
                                      "す"
                ' Only ForeColor is set in this band. BackColor keeps whatever value the label
                ' already had.
                lblLicenseInfo.ForeColor = Color.Blue

            ' Uses the same once-per-day record in Environ.ini as the 31 To 60 band, but builds a
            ' different text and sets IntInformation to 5000.
            Case 21 To 30

                'レジストリからMode名称取得

                Dim InStrMode As String
                Dim StrKigenInfo As String

                InStrMode = "SystemKbRL_Japan" & PubStrRegKey2

                ' The section name joins a fixed prefix with PubStrRegKey2, so each value of
                ' PubStrRegKey2 keeps its own last-notified date.
                StrKigenInfo = P_IniRead(PubStrCurrentPath & "Environ.ini", InStrMode, "YUKOKIGENINFO", "")
                If StrKigenInfo <> InStrNowDateString Then
                    P_IniWrite(PubStrCurrentPath & "Environ.ini", InStrMode, "YUKOKIGENINFO", InStrNowDateString)
                    StrInformationMsg = "ご利用有効期限終了まで一ヶ月以内になりました。" & vbCrLf &
                                  "ご利用期間を延長手続を行って" & vbCrLf &
                                  "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                  "ご利用期間終了日：" & PubStrLimitMaxDate
                    IntInformation = 5000
                    StrWarningKbn = "I"
                End If
                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "有" & vbCrLf &
                                      "効" & vbCrLf &
                                      "期" & vbCrLf &
                                      "限" & vbCrLf &
                                      "終" & vbCrLf &
                                      "了" & vbCrLf &
                                      "ま" & vbCrLf &
                                      "で" & vbCrLf &
                                      "一" & vbCrLf &
                                      "ヶ" & vbCrLf &
                                      "月" & vbCrLf &
                                      "以" & vbCrLf &
                                      "内" & vbCrLf &
                                      "で" & vbCrLf &
                                      "す"
                lblLicenseInfo.ForeColor = Color.Yellow
                ' Unlike the 31 To 60 band, this band sets both colours.
                lblLicenseInfo.BackColor = Color.Navy
            ' A difference of exactly 21 already matches the earlier 21 To 30 case, so this branch
            ' only runs for 8 to 20. No once-per-day check is made here, so the message text is
            ' built on every call.
            Case 8 To 21
                StrInformationMsg = "間もなくご利用有効期限が終了します。" & vbCrLf &
                                    "ご利用期間を延長手続を行って" & vbCrLf &
                                    "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                    "ご利用期間終了日：" & PubStrLimitMaxDate
                IntInformation = 7000
                StrWarningKbn = "S"
                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "間" & vbCrLf &
                                      "も" & vbCrLf &
                                      "な" & vbCrLf &
                                      "く" & vbCrLf & vbCrLf &
                                      "ご" & vbCrLf &
                                      "利" & vbCrLf &
                                      "用" & vbCrLf &
                                      "有" & vbCrLf &
                                      "効" & vbCrLf &
                                      "期" & vbCrLf &
                                      "限" & vbCrLf & vbCrLf &
                                      "終" & vbCrLf &
                                      "了" & vbCrLf &
                                      "し" & vbCrLf &
                                      "ま" & vbCrLf &
                                      "す"
                lblLicenseInfo.ForeColor = Color.Red
            ' Final week before the limit. The message is rebuilt on every call, as in the
            ' previous band.
            Case 1 To 7
                StrInformationMsg = "有効期限終了まで一週間以内です。" & vbCrLf &
                                    "ご利用期間を延長手続を行って" & vbCrLf &
                                    "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                    "ご利用期間終了日：" & PubStrLimitMaxDate
                IntInformation = 10000
                StrWarningKbn = "S"
                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "有" & vbCrLf &
                                      "効" & vbCrLf &
                                      "期" & vbCrLf &
                                      "限" & vbCrLf &
                                      "終" & vbCrLf &
                                      "了" & vbCrLf &
                                      "ま" & vbCrLf &
                                      "で" & vbCrLf & vbCrLf &
                                      "一" & vbCrLf &
                                      "週" & vbCrLf &
                                      "間" & vbCrLf &
                                      "以" & vbCrLf &
                                      "内" & vbCrLf &
                                      "で" & vbCrLf &
                                      "す"

                lblLicenseInfo.ForeColor = Color.Black
                lblLicenseInfo.BackColor = Color.Red

            ' A difference of 0 means the limit date is today. It is still treated as usable, with
            ' a warning, and is not switched to evaluation mode.
            Case 0
                StrInformationMsg = "本日でご利用有効期限が終了します。" & vbCrLf &
                                    "ご利用期間を延長手続を行って" & vbCrLf &
                                    "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                    "ご利用期間終了日：" & PubStrLimitMaxDate
                IntInformation = 0
                StrWarningKbn = "S"
                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "本" & vbCrLf &
                                      "日" & vbCrLf &
                                      "で" & vbCrLf & vbCrLf &
                                      "ご" & vbCrLf &
                                      "利" & vbCrLf &
                                      "用" & vbCrLf &
                                      "有" & vbCrLf &
                                      "効" & vbCrLf &
                                      "期" & vbCrLf &
                                      "限" & vbCrLf & vbCrLf &
                                      "終" & vbCrLf &
                                      "了" & vbCrLf &
                                      "し" & vbCrLf &
                                      "ま" & vbCrLf &
                                      "す"


                lblLicenseInfo.ForeColor = Color.Black
                lblLicenseInfo.BackColor = Color.Red


            ' Past the limit. S_LimitCheckZuiji makes the same S_SetTrialVersion(False) call, and
            ' this is the only band that shows its message from inside this method.
            Case Is < 0
                StrInformationMsg = "ご利用有効期限が終了しています。" & vbCrLf &
                              "ご利用期間を延長手続を行って" & vbCrLf &
                              "再度、ご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                              "ご利用期間終了日：" & PubStrLimitMaxDate & vbCrLf & vbCrLf &
                              "評価版として動作します。"
                S_SetTrialVersion(False)
                IntInformation = 0
                StrWarningKbn = "S"

                lblLicenseInfo.Text = "　" & vbCrLf &
                                      "評" & vbCrLf & vbCrLf &
                                      "価" & vbCrLf & vbCrLf &
                                      "版" & vbCrLf & vbCrLf &
                                      "で" & vbCrLf & vbCrLf &
                                      "す"
                lblLicenseInfo.ForeColor = Color.Yellow
                lblLicenseInfo.BackColor = Color.Navy
                ' Passes IntInformation, which this band has just set to 0, as the fourth
                ' argument. S_LimitCheckZuiji passes 1500 in the same position.
                S_MsgBoxAutoClose(StrInformationMsg, "I", 1, IntInformation)

        End Select
        If StrInformationMsg <> "" Then
        End If
    End Sub


    ''' <summary>
    ''' Checks the limit date against today at any time it is called. Once today is later than
    ''' PubStrLimitMaxDate, it warns the user, switches to the evaluation state and changes the
    ''' license label and form width.
    ''' </summary>
    Private Sub S_LimitCheckZuiji()
        Dim IntInformation As Integer
        Dim StrWarningKbn As String
        Dim StrInformationMsg As String
        Dim StrToday As String

        ' The date text from P_GetDayOfNow(0) is used both for the comparison and in the message
        ' shown to the user.
        StrToday = P_GetDayOfNow(0)

        ' Unlike S_InformationLimitCP8DBonly, this check exits whenever PubBlnDemo is True, no
        ' matter what PubBlnKigenOver holds.
        If ComMjVariable.PubBlnDemo Then Exit Sub

        ' Both dates go through P_DateFormat2 with format 201 before the comparison. It uses
        ' strict greater-than, so on the limit date itself no action is taken, which matches the
        ' Case 0 band above.
        If P_DateFormat2(StrToday, 201) > P_DateFormat2(PubStrLimitMaxDate, 201) Then

            ' Shows a short notice first. The detailed message, which includes today's date,
            ' follows later through S_MsgBoxAutoClose.
            S_MsgBox("ご利用期限が超過しています。", "S", 1)

            StrInformationMsg = "ご利用有効期限が終了しています。" & vbCrLf &
                                    "ご利用期間を延長手続を行って" & vbCrLf &
                                    "再度、ご利用頂けますようお願い申し上げます。" & vbCrLf & vbCrLf &
                                    "ご利用期間終了日：" & PubStrLimitMaxDate &
                                    vbCrLf & " 今 日 の 日 付 ：" & StrToday & vbCrLf & vbCrLf &
                               "評価版として動作します。"
            S_SetTrialVersion(False)

            ' Puts the marker in front of whatever txtInfo already holds, so the earlier text
            ' stays below it.
            Me.txtInfo.Text = "<　評　価　版　>" & vbCrLf & Me.txtInfo.Text

            IntInformation = 0
            StrWarningKbn = "S"

            Me.lblLicenseInfo.Text = "　" & vbCrLf &
                                  "評" & vbCrLf & vbCrLf &
                                  "価" & vbCrLf & vbCrLf &
                                  "版" & vbCrLf & vbCrLf &
                                  "で" & vbCrLf & vbCrLf &
                                  "す"
            Me.lblLicenseInfo.ForeColor = Color.Yellow
            Me.lblLicenseInfo.BackColor = Color.Navy

            ' The label was filled just above, so its trimmed text is not empty at this point and
            ' the form is always widened to 818.
            If Trim(Me.lblLicenseInfo.Text & "") <> "" Then
                Me.Width = 818
            End If

            ' Shown after the label, colours and width have been changed.
            S_MsgBoxAutoClose(StrInformationMsg, "S", 1, 1500)

        End If

    End Sub

End Class
