''' <summary>
''' A date-entry dialog whose layout, defaults, limits and results all travel through the shared
''' array PubStrTblArg001. On Load, the array's upper bound selects a mode: 1–12 show one or two
''' dates with optional upper and lower limits, 13 asks for a year and month within a range, and 14
''' asks for a closing-target date within a range. Every OK route (F10 key, F10 button) only closes
''' the form. FormClosing then runs P_DateCheck or P_DateCheckYYYYMM, which either cancel the close
''' or write the accepted values back into the array. F12 sets a cancel flag so the close skips
''' validation, and FormClosed disposes the form.
''' </summary>
Public Class ComFrmEntryDate

    ''' <summary>
    ''' Upper and lower limits for the first and second date. An empty or Nothing value means that
    ''' limit is not checked, and values are compared as strings after P_DateFormat2(…, 0).
    ''' </summary>
    Private ObjStrMaxDate1 As String
    Private ObjStrMaxDate2 As String
    Private ObjStrMinDate1 As String
    Private ObjStrMinDate2 As String

    ''' <summary>
    ''' Holds UBound(PubStrTblArg001), so the caller picks the mode by how large it sizes the array.
    ''' </summary>
    Private ObjIntJobMode As Integer
    ''' <summary>
    ''' In mode 13 this holds six-character year-month values compared with Int. In mode 14 it holds
    ''' full dates that are copied into the first date's limits.
    ''' </summary>
    Private ObjStrStaYYYYMM As String
    Private ObjStrEndYYYYMM As String
    ''' <summary>
    ''' True only after the F12 cancel path. Any other close, including the title-bar close box,
    ''' leaves it False and so runs validation.
    ''' </summary>
    Private ObjBlnCancel As Boolean


    ''' <summary>
    ''' The form is disposed after every close. Results survive only in PubStrTblArg001, not in the
    ''' form's controls.
    ''' </summary>
    Private Sub ComFrmEntryDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ComFrmEntryDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Validation lives here rather than in the OK handlers, so every close route except F12
        ' cancel is checked. Setting e.Cancel keeps the dialog open, with focus already moved to
        ' the bad field by the check.
        If ObjBlnCancel = False Then
            'Cancelボタンを押し可能にしたので下記で対応
            Select Case ObjIntJobMode
                Case 13
                    If P_DateCheckYYYYMM() = False Then
                        e.Cancel = True
                    End If
                Case Else
                    If P_DateCheck() = False Then
                        e.Cancel = True
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see function keys before the focused control does.
    ''' Only F10 and F12 have actions; the other function-key cases are empty.
    ''' </summary>
    Private Sub ComFrmEntryDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim intCtlFlg As Int16
        Dim intKeyCode As Int16
        Dim intKeyData As Int16

        intKeyCode = e.KeyCode
        ' Integer division by &H10000 keeps only the modifier bits of KeyData. For example,
        ' Shift+F12 yields 1 and is ignored, and plain F12 yields 0.
        intKeyData = e.KeyData \ &H10000

        If e.Modifiers = Keys.Control Then
            intCtlFlg = 1
        Else
            intCtlFlg = 0
        End If

        If intCtlFlg = 0 Then
            If intKeyData = 0 Then
                '上段キー
                Select Case intKeyCode
                    Case System.Windows.Forms.Keys.F1 'F1
                    Case System.Windows.Forms.Keys.F2 'F2
                    Case System.Windows.Forms.Keys.F3 'F3
                    Case System.Windows.Forms.Keys.F4 'F4
                    Case System.Windows.Forms.Keys.F5 'F5
                    Case System.Windows.Forms.Keys.F6 'F6
                    Case System.Windows.Forms.Keys.F7 'F7
                    Case System.Windows.Forms.Keys.F8 'F8
                    Case System.Windows.Forms.Keys.F9 'F9
                    Case System.Windows.Forms.Keys.F10 'F10
                        If CmdFkey10.Enabled = True Then
                            S_CmdF10KeyRun()
                        Else
                            ' When the F10 button is disabled, Escape is sent to the focused
                            ' control instead, and any error raised by SendKeys is ignored.
                            On Error Resume Next
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If
                    Case System.Windows.Forms.Keys.F11 'F11
                    Case System.Windows.Forms.Keys.F12 'F12
                        If CmdFkey12.Enabled = True Then
                            ' The KeyEventArgs is passed as the click's EventArgs. The click
                            ' handler reads only the sender, so the key routes through the same
                            ' guards as a mouse click.
                            Call CmdFkey_Click(CmdFkey12, e)
                        End If
                End Select
            End If
        End If

    End Sub

    Private Sub ComFrmEntryDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Required for the form-level KeyDown handler to receive F10 and F12 while a text box has
        ' focus.
        KeyPreview = True

        lblInfo.Visible = False

        txtDate1.TabIndex = 0
        txtDate2.TabIndex = 1
        ' txtDummy sits between the date fields and the year/month fields in tab order. Its
        ' GotFocus handler immediately sends TAB, so it only passes focus along.
        txtDummy.TabIndex = 2
        txtYYYY.TabIndex = 3
        CmbMM.TabIndex = 4

        Dim strTblSDate As String
        Dim strTblStartDate As String
        Dim strTblEndDate As String

        ' Example: a caller that declares the array with upper bound 4 gets mode 4, where indexes
        ' 0–4 are title, initial date, label, maximum and minimum.
        Me.ObjIntJobMode = UBound(PubStrTblArg001)

        Select Case Me.ObjIntJobMode

            ' Single-date modes: each optional index is read only when the bound reaches it. So
            ' mode 2 has no limits, mode 3 has only a maximum, and modes 4–6 have both. F12 is
            ' hidden with blank text, so cancel is unavailable.
            Case 1, 2, 3, 4, 5, 6

                Me.lblTitle.Text = PubStrTblArg001(0)
                lblYear.Visible = False
                lblMonth.Visible = False
                txtYYYY.Visible = False
                CmbMM.Visible = False
                lblDate2.Visible = False
                txtDate2.Visible = False
                txtDate1.Text = PubStrTblArg001(1)
                If Me.ObjIntJobMode >= 2 Then lblDate1.Text = PubStrTblArg001(2)
                If Me.ObjIntJobMode >= 3 Then ObjStrMaxDate1 = PubStrTblArg001(3)
                If Me.ObjIntJobMode >= 4 Then ObjStrMinDate1 = PubStrTblArg001(4)
                CmdFkey12.Visible = False
                CmdFkey12.Text = ""
                CmdFkey10.Text = "F10:OK"

            ' Two-date modes reuse indexes 0–4 for the first date and read the second date's
            ' initial value, label, maximum and minimum from indexes 7–10. Indexes 5 and 6 are not
            ' read here.
            Case 7, 8, 9, 10, 11, 12

                Me.lblTitle.Text = PubStrTblArg001(0)
                lblYear.Visible = False
                lblMonth.Visible = False
                txtYYYY.Visible = False
                CmbMM.Visible = False
                txtDate1.Text = PubStrTblArg001(1)
                lblDate1.Text = PubStrTblArg001(2)
                ObjStrMaxDate1 = PubStrTblArg001(3)
                ObjStrMinDate1 = PubStrTblArg001(4)
                txtDate2.Text = PubStrTblArg001(7)
                If Me.ObjIntJobMode >= 8 Then lblDate2.Text = PubStrTblArg001(8)
                If Me.ObjIntJobMode >= 9 Then ObjStrMaxDate2 = PubStrTblArg001(9)
                If Me.ObjIntJobMode >= 10 Then ObjStrMinDate2 = PubStrTblArg001(10)
                CmdFkey12.Visible = False
                CmdFkey12.Text = ""
                CmdFkey10.Text = "F10:OK"

            ' Year/month mode. The year comes from index 1 if it is four characters long,
            ' otherwise from the first four characters of index 3.
            Case 13
                Me.Text = P_GetVersion(0) + " 年月設定"
                Me.lblTitle.Text = ""
                lblDate1.Visible = False
                txtDate1.Visible = False
                lblDate2.Visible = False
                txtDate2.Visible = False
                strTblSDate = Trim(PubStrTblArg001(1) & "")
                If strTblSDate.Length = 4 Then
                    txtYYYY.Text = PubStrTblArg001(1)
                Else
                    txtYYYY.Text = P_GetStringLeft(PubStrTblArg001(3) & Space(4), 4)
                End If
                ' Combo index 0 stays selected unless a month of 1–12 is found. A month from index
                ' 2 overrides one taken from the last two characters of index 3. Each month m
                ' selects the item at index m.
                CmbMM.SelectedIndex = 0
                Dim strTblEDate As String
                strTblEDate = P_GetStringRight(Space(2) & PubStrTblArg001(3), 2)
                If IsNumeric(strTblEDate) AndAlso (Int(strTblEDate) >= 1 And Int(strTblEDate) <= 12) Then
                    CmbMM.SelectedIndex = Int(strTblEDate)
                End If
                If IsNumeric(Trim(PubStrTblArg001(2) & "")) AndAlso (Int(Trim(PubStrTblArg001(2) & "")) >= 1 And Int(Trim(PubStrTblArg001(2) & "")) <= 12) Then
                    CmbMM.SelectedIndex = Int(Trim(PubStrTblArg001(2) & ""))
                End If

                ' Only six-character values from indexes 3 and 4 are taken as the range. Otherwise
                ' the range runs from 13 months before today to 1 month before today, formatted
                ' with P_DateFormat2 code 207.
                strTblStartDate = Trim(PubStrTblArg001(3) & "")
                If strTblStartDate.Length = 6 Then
                    Me.ObjStrStaYYYYMM = Trim(PubStrTblArg001(3) & "")
                Else
                    Me.ObjStrStaYYYYMM = P_DateFormat2(P_GetDateAddMonth(-13, P_GetDayOfNow(0)), 207)
                End If

                strTblEndDate = Trim(PubStrTblArg001(4) & "")
                If strTblEndDate.Length = 6 Then
                    Me.ObjStrEndYYYYMM = Trim(PubStrTblArg001(4) & "")
                Else
                    Me.ObjStrEndYYYYMM = P_DateFormat2(P_GetDateAddMonth(-1, P_GetDayOfNow(0)), 207)
                End If

                Dim strTmpMsg As String
                ' The message splits each bound into its first four and last two characters for
                ' display as year and month.
                strTmpMsg = "設定可能年月は" & vbCrLf _
                          & P_GetStringLeft(Me.ObjStrStaYYYYMM, 4) & "年" _
                          & P_GetStringRight(Me.ObjStrStaYYYYMM, 2) & "月 ～ " _
                          & P_GetStringLeft(Me.ObjStrEndYYYYMM, 4) & "年" _
                          & P_GetStringRight(Me.ObjStrEndYYYYMM, 2) & "月 です。"
                Me.lblTitle.Text = strTmpMsg

                CmdFkey12.Text = "F12:ｷｬﾝｾﾙ"
                CmdFkey10.Text = "F10:OK"

            ' Closing-target date mode. The initial date is index 1 if IsDate accepts it,
            ' otherwise yesterday. The range comes from indexes 2 and 3, defaulting to 13 months
            ' ago and yesterday.
            Case 14
                Me.Text = P_GetVersion(0) + " 締対象日付設定"
                Me.lblTitle.Text = "締対象日付設定"
                Me.lblInfo.Visible = True
                Me.lblYear.Visible = False
                Me.lblMonth.Visible = False
                Me.txtYYYY.Visible = False
                Me.CmbMM.Visible = False
                Me.lblDate2.Visible = False
                Me.txtDate2.Visible = False
                Me.lblDate1.Text = "締対象日付"
                Me.CmdFkey12.Text = "F12:ｷｬﾝｾﾙ"
                Me.CmdFkey10.Text = "F10:OK"
                If IsDate(Trim(PubStrTblArg001(1) & "")) = True Then
                    Me.txtDate1.Text = PubStrTblArg001(1)
                Else
                    Me.txtDate1.Text = P_GetDateAddDay(-1, P_GetDayOfNow(0))
                End If
                If IsDate(Trim(PubStrTblArg001(2) & "")) Then
                    Me.ObjStrStaYYYYMM = Trim(PubStrTblArg001(2) & "")    '開始年月
                Else
                    Me.ObjStrStaYYYYMM = P_DateFormat2(P_GetDateAddMonth(-13, P_GetDayOfNow(0)), 0)
                End If
                If IsDate(Trim(PubStrTblArg001(3) & "")) Then
                    Me.ObjStrEndYYYYMM = Trim(PubStrTblArg001(3) & "")
                Else
                    Me.ObjStrEndYYYYMM = P_GetDateAddDay(-1, P_GetDayOfNow(0))
                End If
                Dim strTmpMsg As String
                strTmpMsg = "設定可能日付は" & vbCrLf _
                          & Me.ObjStrStaYYYYMM & " ～ " _
                          & Me.ObjStrEndYYYYMM & Space(3) _
                          & "です。"
                Me.lblInfo.Text = strTmpMsg
                ' The range becomes the first date's limits, so P_DateCheck enforces it with the
                ' same maximum and minimum tests used by the other modes.
                Me.ObjStrMaxDate1 = Me.ObjStrEndYYYYMM
                Me.ObjStrMinDate1 = Me.ObjStrStaYYYYMM
        End Select
        ' Set last so that no Load step leaves the dialog in the cancelled state.
        Me.ObjBlnCancel = False

    End Sub

    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey10.Click, CmdFkey12.Click

        ' A disabled, blank or hidden button does nothing. This is how modes 1–12 disable cancel,
        ' since they blank and hide F12. An unusable F10 falls back to sending Escape, as in
        ' KeyDown.
        If CType(sender, System.Windows.Forms.Button).Enabled = False Or CType(sender, System.Windows.Forms.Button).Text = "" Or CType(sender, System.Windows.Forms.Button).Visible = False Then
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case CType(sender, System.Windows.Forms.Button).Name

            Case CmdFkey10.Name
                If CmdFkey10.Enabled = True Then
                    S_CmdF10KeyRun()
                End If

            Case CmdFkey12.Name
                ' The flag must be set before Close so FormClosing skips validation. The cancel
                ' path writes nothing to PubStrTblArg001.
                If CmdFkey12.Visible = True And CmdFkey12.Enabled = True Then
                    Me.ObjBlnCancel = True
                    Me.Close()
                End If

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' OK only requests the close. FormClosing decides whether it happens and stores the results.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Plain F10 is caught here before any control or KeyDown handling, and returning True marks it
    ''' handled. Unlike the button and KeyDown paths, this route does not check whether CmdFkey10 is
    ''' enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
         txtDate1.GotFocus, txtDate2.GotFocus, txtDummy.GotFocus, _
         txtYYYY.GotFocus, CmbMM.GotFocus

        ' The sender is dispatched by exact runtime type name. Date, year and month entry get
        ' their IME disabled so typed digits go straight into the field.
        If sender.GetType().Name = "ComboBox" Then
            Dim cbxTarget As ComboBox = CType(sender, ComboBox)
            Select Case CType(sender, ComboBox).Name
                Case CmbMM.Name
                    cbxTarget.ImeMode = Windows.Forms.ImeMode.Disable
                Case Else
                    cbxTarget.ImeMode = Windows.Forms.ImeMode.Off
            End Select
        Else
            Dim txtTarget As TextBox = CType(sender, TextBox)
            Select Case CType(sender, TextBox).Name
                Case txtDate1.Name, txtDate2.Name, txtYYYY.Name
                    txtTarget.ImeMode = Windows.Forms.ImeMode.Disable
                Case txtDummy.Name
                    On Error Resume Next
                    ' Any error from SendKeys is ignored here.
                    SendKeys.Send("{TAB}")
                    On Error GoTo 0
                Case Else
                    txtTarget.ImeMode = Windows.Forms.ImeMode.Off
            End Select
        End If
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDate1.Enter, txtDate2.Enter, txtYYYY.Enter, CmbMM.Enter

        If sender.GetType().Name = "ComboBox" Then
            ' Selecting all on entry means the first keystroke replaces the existing value rather
            ' than appending to it.
            CType(sender, ComboBox).SelectAll()
        Else
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtDate1.KeyPress, txtDate2.KeyPress, txtYYYY.KeyPress, CmbMM.KeyPress

        If e.KeyChar = Chr(13) Then
            ' Enter moves forward in tab order, limited to tab stops, including nested controls
            ' and wrapping at the end. Marking the key handled stops the Enter character reaching
            ' the control.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub TextControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDate1.Leave, txtDate2.Leave

        Dim txtTalget As TextBox = CType(sender, TextBox)
        Select Case CType(sender, TextBox).Name
            Case txtDate1.Name, txtDate2.Name
                ' Normalizing on leave means the validation's IsDate and limit comparisons work on
                ' text in P_DateFormat2 format 0.
                txtTalget.Text = P_DateFormat2(txtTalget.Text, 0)
        End Select
    End Sub

    ''' <summary>
    ''' The first date is checked in order: valid date, not above the maximum, not below the
    ''' minimum. The limit tests compare formatted strings, so their ordering follows string
    ''' comparison. On failure a message is shown, focus returns to the field, and the result stays
    ''' False.
    ''' </summary>
    Private Function P_DateCheck() As Boolean
        P_DateCheck = False
        Dim strMsg As String
        Dim strKind As String
        Dim intStyle As Integer

        If IsDate(txtDate1.Text) = False Then
            strMsg = "日付に誤りがあります。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            txtDate1.Focus()
        ElseIf Trim("" & Me.ObjStrMaxDate1) <> "" AndAlso P_DateFormat2(Me.ObjStrMaxDate1, 0) < P_DateFormat2(txtDate1.Text, 0) Then
            strMsg = "許容日付は " & P_DateFormat2(Me.ObjStrMaxDate1, 0) & " 以内の日付です。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            txtDate1.Focus()
        ElseIf Trim("" & Me.ObjStrMinDate1) <> "" AndAlso P_DateFormat2(Me.ObjStrMinDate1, 0) > P_DateFormat2(txtDate1.Text, 0) Then
            strMsg = "許容日付は " & P_DateFormat2(Me.ObjStrMinDate1, 0) & " 以降の日付です。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            txtDate1.Focus()
        Else
            ' Mode 14 stores the accepted date in index 10 and its format-201 form in index 11. It
            ' then splits that form by position into four, two and two characters in indexes
            ' 12–14, and returns before any two-date logic.
            If Me.ObjIntJobMode = 14 Then
                PubStrTblArg001(10) = Trim(txtDate1.Text & "")
                PubStrTblArg001(11) = P_DateFormat2(PubStrTblArg001(10), 201)
                PubStrTblArg001(12) = P_GetStringLeft(PubStrTblArg001(11), 4)
                PubStrTblArg001(13) = P_GetStringMid(PubStrTblArg001(11), 5, 2)
                PubStrTblArg001(14) = P_GetStringMid(PubStrTblArg001(11), 7, 2)
                P_DateCheck = True
                Exit Function
            End If
            ' Index 1 is written before the second date is checked, so it holds the new first date
            ' even if the second date then fails.
            PubStrTblArg001(1) = Trim(txtDate1.Text & "")
            ' txtDate2 is visible only in modes 7–12, so single-date modes skip these checks.
            If txtDate2.Visible = True Then
                If IsDate(txtDate2.Text) = False Then
                    strMsg = "日付に誤りがあります。"
                    strKind = "S"
                    intStyle = 1
                    Call S_MsgBox(strMsg, strKind, intStyle)
                    txtDate2.Focus()
                    Exit Function
                ElseIf Trim("" & Me.ObjStrMaxDate2) <> "" AndAlso P_DateFormat2(Me.ObjStrMaxDate2, 0) < P_DateFormat2(txtDate2.Text, 0) Then
                    strMsg = "許容日付は " & P_DateFormat2(Me.ObjStrMaxDate2, 0) & " 以内の日付です。"
                    strKind = "S"
                    intStyle = 1
                    Call S_MsgBox(strMsg, strKind, intStyle)
                    txtDate2.Focus()
                    Exit Function
                ElseIf Trim("" & Me.ObjStrMinDate2) <> "" AndAlso P_DateFormat2(Me.ObjStrMinDate2, 0) > P_DateFormat2(txtDate2.Text, 0) Then
                    strMsg = "許容日付は " & P_DateFormat2(Me.ObjStrMinDate2, 0) & " 以降の日付です。"
                    strKind = "S"
                    intStyle = 1
                    Call S_MsgBox(strMsg, strKind, intStyle)
                    txtDate2.Focus()
                    Exit Function
                End If
                PubStrTblArg001(7) = Trim(txtDate2.Text & "")
            End If
            P_DateCheck = True

        End If

    End Function

    ''' <summary>
    ''' Checks in order: the year is numeric, the month is numeric and 1–12, and year/month/01 forms
    ''' a valid date. Only then is the padded year-month compared numerically against the range set
    ''' in Load.
    ''' </summary>
    Private Function P_DateCheckYYYYMM() As Boolean
        P_DateCheckYYYYMM = False
        Dim strMsg As String
        Dim strKind As String
        Dim intStyle As Integer
        Dim strTmpYYYYMM As String

        If IsNumeric(Trim(txtYYYY.Text & "")) = False Then
            strMsg = "年は西暦４桁念を設定して下さい。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            txtYYYY.Focus()
        ElseIf IsNumeric(Trim(CmbMM.Text & "")) = False Then
            strMsg = "月は１～１２を選択して下さい。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            CmbMM.Focus()
        ElseIf Int(Trim(CmbMM.Text & "")) < 1 Or Int(Trim(CmbMM.Text & "")) > 12 Then
            strMsg = "月は１～１２を選択して下さい。"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            CmbMM.Focus()
        ElseIf IsDate(Trim(txtYYYY.Text & "") & "/" & Trim(CmbMM.Text & "") & "/01") = False Then
            strMsg = "許容範囲外の年月です。(1)"
            strKind = "S"
            intStyle = 1
            Call S_MsgBox(strMsg, strKind, intStyle)
            txtYYYY.Focus()
        Else
            '当に対し対象年月に変更
            strTmpYYYYMM = P_NumFormatVB(Trim(txtYYYY.Text & ""), "0000") & P_NumFormatVB(Trim(CmbMM.Text & ""), "00")
            ' The accepted case is the empty Then branch, and only the Else branch reports an
            ' error.
            If Int(strTmpYYYYMM) >= Int(Me.ObjStrStaYYYYMM) And Int(strTmpYYYYMM) <= Int(Me.ObjStrEndYYYYMM) Then
            Else
                strMsg = "許容範囲外の年月です。(2)"
                strKind = "S"
                intStyle = 1
                Call S_MsgBox(strMsg, strKind, intStyle)
                txtYYYY.Focus()
                Exit Function
            End If
            ' Only indexes 12 and 13 receive results in this mode, and the year and month are
            ' written zero-padded.
            PubStrTblArg001(12) = P_NumFormatVB(Trim(txtYYYY.Text & ""), "0000")
            PubStrTblArg001(13) = P_NumFormatVB(Trim(CmbMM.Text & ""), "00")
            P_DateCheckYYYYMM = True
        End If

    End Function
End Class
