' Prepares the sales data list form on each load and shapes it to the mode in ObjIntMode, which is
' copied from PubStrCtrl001 before anything reads it. The steps run in a fixed order: saved window
' size from FormSize.ini, function-key captions and tooltips, grid key suppression, opening the
' database when it is not already open, tab order and clearing, grid and combo setup, then one
' large Select on the mode. That Select sets the title, the default date range, the search hint
' and which filter check boxes appear. After it, PubIntJobModeHAN00010 picks the table and query
' names and the vehicle-field captions, and the inquiry modes 505, 515 and 506 load the list at
' once when a preset value exists. State flows through form fields prefixed Obj and module values
' prefixed Pub, so a later step relies on what an earlier step has set.
Imports FarPoint.Win.Spread

Partial Public Class ComFrmDtOrderLine
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs once when the form loads. If the database cannot be opened, it stops after the function
	''' keys and the grid key map are set, so tab order, combos, dates and title are never set.
	''' </summary>
	Private Sub ComFrmDtOrderLine_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Holds the twelve function-key buttons so they can be blanked in one loop; ReDim
        ' objBtnName(11) gives indexes 0 through 11.
        Dim objBtnName() As Button

        ' Input map the grid uses while focus is inside it; it is filled below to neutralise the
        ' function keys.
        Dim objSpd As FarPoint.Win.Spread.InputMap
        ' Reused counter: first it numbers the tab indexes, then it indexes the combo item arrays.
        Dim intCtlIndex As Integer
        ' Scratch string, reused for each INI value and later for the document word in the
        ' copy-mode title.
        Dim strWork As String

        ' Short loop index over the button array; twelve entries stay well inside its range.
        Dim intControlIndex As Short


        ' With KeyPreview on, the form's key events fire before those of the focused control, so
        ' function keys reach the shared handler even when a text box or the grid has focus.
        KeyPreview = True '（注）..........P_FunDGKeyDown 処理（キー制御）※全フォーム共通

        'サイズ設定
        Me.StartPosition = FormStartPosition.CenterScreen

        ' The designed size is captured before any saved size is applied, so it acts as the lower
        ' bound in the two checks below and stays available in these fields afterwards.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeigt = Me.Height

        ' The section name is the application title twice plus the form name, so every mode of
        ' this form shares it, and key H holds the saved height. Appending a space before Trim
        ' turns a Nothing result into an empty string, which IsNumeric rejects, so a missing or
        ' non-numeric entry such as X leaves the designed height.
        strWork = P_IniRead(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "H", "X")
        If IsNumeric(Trim(strWork & Space(1))) = True Then
            ' Only a larger saved value is applied, so the form never shrinks below its designed
            ' size. With a designed height of 600, a saved 720 gives 720 and a saved 500 keeps
            ' 600.
            If ObjIntMinHeigt < CInt(Trim(strWork & "")) Then
                ' The trimmed string is converted implicitly to the integer Height property; the
                ' IsNumeric check above guarantees that this conversion succeeds.
                Me.Height = Trim(strWork & "")
            End If
        End If

        ' The same rule applies to the width under key W.
        strWork = P_IniRead(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "W", "X")
        If IsNumeric(Trim(strWork & Space(1))) = True Then
            ' With a designed width of 800, a saved 1024 widens the form and a saved 640 is
            ' ignored.
            If ObjIntMinWidth < CInt(Trim(strWork & "")) Then
                Me.Width = Trim(strWork & "")
            End If
        End If

        ' The mode arrives as a shared value and is converted to the form's numeric mode here.
        ' Every later Select in this method reads ObjIntMode, so it must be set before the button
        ' captions are chosen.
        ObjIntMode = PubStrCtrl001              '(5:売上入力)

        '全ファンクション使用禁止
        ReDim objBtnName(11)
        ' The array order matches the keys, so index i holds key F(i+1), for example index 4 holds
        ' F5.
        objBtnName(0) = CmdFkey1
        objBtnName(1) = CmdFkey2
        objBtnName(2) = CmdFkey3
        objBtnName(3) = CmdFkey4
        objBtnName(4) = CmdFkey5
        objBtnName(5) = CmdFkey6
        objBtnName(6) = CmdFkey7
        objBtnName(7) = CmdFkey8
        objBtnName(8) = CmdFkey9
        objBtnName(9) = CmdFkey10
        objBtnName(10) = CmdFkey11
        objBtnName(11) = CmdFkey12

        ' Blanks every key and removes it from the tab order. Keys not relabelled below stay
        ' blank, which is how F2, F4, F6, F7, F10 and F11 end up in every mode.
        For intControlIndex = 0 To objBtnName.Length - 1
            objBtnName(intControlIndex).Text = ""
            objBtnName(intControlIndex).TabStop = False
        Next

        '標準ファンクションボタン    
        'F1:読込
        CmdFkey1.Text = "F1:表示"
        ' F1 is labelled for every mode before the mode switch.
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　データを抽出表示します。")

        ' The help button starts hidden; only mode 6 together with job mode 1 shows it further
        ' down.
        BtnHelp.Visible = False

        ' Chooses the extra keys by mode range. Any mode below 100, including 0 and 23, gets F5
        ' select and F8 output. The listed print ranges get F5 print, and 401 and 411 get F5
        ' cancel. Every other mode, such as 201 to 206 and 501 to 515, gets only F8 output. Modes
        ' 126 and 136 lie outside the ranges and land in Case Else.
        Select Case ObjIntMode
            Case Is < 100
                CmdFkey5.Text = "F5:選択"
                CmdFkey8.Text = "F8:出力"
                ToolTip1.SetToolTip(CmdFkey5, "F5:選択　アクティブなデータを選択します。" + vbNewLine + _
                                              "　　　　[選択]ボタンのクリックと同様の機能です)")
                ToolTip1.SetToolTip(CmdFkey8, "F8:出力　表示中のデータをテキストファイルに出力します。")
                ' This inner switch on the same mode only adjusts F3. Modes 3 and 5 get a caption
                ' and a tooltip. Modes 23, 33, 24 and 34 get only a tooltip, so their caption
                ' keeps the blank text set by the loop above. Any other mode below 100 leaves F3
                ' untouched.
                Select Case ObjIntMode
                    Case 3
                        CmdFkey3.Text = "F3:新規"
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　見積データを選択せずに新規に受注データを作成します。")
                    Case 5
                        CmdFkey3.Text = "F3:新規"
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　受注データを選択せずに新規に売上データを作成します。")
                    Case 23
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　コピー元のデータを選択せずに新規に受注データを作成します。")
                    Case 33
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　コピー元のデータを選択せずに新規に売上データを作成します。")
                    Case 24
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　見積データを選択せずに新規に受注データを作成します。")
                    Case 34
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　受注データを選択せずに新規に売上データを作成します。")
                    Case Else
                End Select
            ' Print modes copy two shared settings into the form: the date basis and the addressee
            ' honorific, as the trailing comments describe. Other modes leave ObjintDateMode and
            ' ObjintModeAtena at whatever they held before.
            Case 101 To 106, 121 To 125, 111 To 116, 131 To 135
                CmdFkey5.Text = "F5:印刷"
                ToolTip1.SetToolTip(CmdFkey5, "F5:印刷　印刷を開始します。")
                ObjintDateMode = PubIntCtrl001              '0:請求書発行日、1:発生日
                ObjintModeAtena = PubIntCtrl002             '0:一般、1:様、2:御中、3:貴中
            ' 401 and 411 are matched here before Case Else, so they never get the F8 output
            ' caption.
            Case 401, 411
                CmdFkey5.Text = "F5:取消"
                ToolTip1.SetToolTip(CmdFkey5, "F5:取消　発生都度請求の請求済を取消して未請求データにします。")
            Case Else
                CmdFkey8.Text = "F8:出力"                                           '120319
                ToolTip1.SetToolTip(CmdFkey8, "F8:出力　表示中のデータをテキストファイルに出力します。")
        End Select

        'F9:初期
        CmdFkey9.Text = "F9:初期"
        ' F9 and F12 are labelled for every mode, after the mode-specific keys.
        ToolTip1.SetToolTip(CmdFkey9, "F9:初期　範囲日付の開始日初期値を設定します。")

        'F12:戻る
        CmdFkey12.Text = "F12:戻る"
        ToolTip1.SetToolTip(CmdFkey12, "F12:戻る")


        'キー種類設定
        objSpd = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Maps each function key to SpreadActions.None in the map used while focus is within the
        ' grid. The grid then performs no built-in action for F1 to F12, and the keys are left to
        ' the form's KeyPreview handling. Removing an entry would let any default grid binding for
        ' that key act as well.
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        objSpd.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        ' Reset first, so the flag is true only when this load opened the database itself. When
        ' PubBlnOpenModeData is true, the database is treated as already open and nothing is
        ' opened here.
        ObjblnMyDbOpen = False
        If PubBlnOpenModeData = False Then
            ' On failure a message is shown and the rest of the load is skipped: tab order,
            ' combos, title and date defaults are never set, and ObjblnMyDbOpen stays false.
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー", "S", 1)
                Exit Sub
            End If
            ' Set only after a successful open in this branch.
            ObjblnMyDbOpen = True                               'データベースを開いた
        End If

        '-----------------------------------------------------
        '　クリアー
        '-----------------------------------------------------
        '生成順にTABINDEXを設定する。
        intCtlIndex = 0
        ' Tab order follows the search fields from top to bottom, giving indexes 0 through 16
        ' across seventeen controls. To insert a control, give it an index at its place in this
        ' chain; every following control then shifts up by one.
        txtDateSta1.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtDateEnd1.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelIndex.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelCustCd.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelStringName.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelString1.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelString2.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        CmbSelTxtFld.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtSelString4.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtNumPlateR.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        txtNumPlate4N.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        CmbUriageKbnNum3.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        CmbSelBillKbn.TabIndex = intCtlIndex
        intCtlIndex = intCtlIndex + 1
        ' The three filter check boxes take indexes 13 to 15 but start hidden. Hidden controls are
        ' skipped by Tab, and the mode switch below shows only the boxes that apply.
        ChkPrintedOmit.TabIndex = intCtlIndex
        ChkPrintedOmit.Visible = False
        intCtlIndex = intCtlIndex + 1
        ChkFurikomiComent.TabIndex = intCtlIndex
        ChkFurikomiComent.Visible = False
        intCtlIndex = intCtlIndex + 1
        CnkNyukinSumiOmitt.TabIndex = intCtlIndex
        CnkNyukinSumiOmitt.Visible = False
        intCtlIndex = intCtlIndex + 1
        ' The date-type combo is last in the chain, at index 16.
        CmbSelDateType.TabIndex = intCtlIndex

        ' Clearing runs after the tab order and before the combos are filled, so defaults set
        ' later are not wiped by it; lblInfo is cleared separately on the next line.
        Call S_FormClear()
        lblInfo.Text = ""

        '-----------------------------------------------------
        '　初期処理
        '-----------------------------------------------------
        '一覧の初期設定
        Call S_SpdInit()

        '年月コンボボックス登録
        ObjCmbTbl = ObjCnCombo.Split(","c)
        ' Both comma lists are split here. ObjCmbFldTbl is kept in a field and is not loaded into
        ' any control in this method. Split always returns at least one element, so an empty list
        ' still yields one blank item.
        ObjCmbFldTbl = ObjCnComboFld.Split(","c)
        ' DropDownList lets the user pick only listed entries, so SelectedIndex holds exactly the
        ' value the mode branches set.
        CmbSelDateType.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelDateType.Items.Clear()
        ' UBound is the last index, so the loop adds every piece: a list a,b,c gives three items
        ' at indexes 0 to 2. The mode branches later select index 0, 2, 3, 4 or 7, so the list
        ' needs at least eight entries for modes 401 and 411.
        For intCtlIndex = 0 To UBound(ObjCmbTbl)
            CmbSelDateType.Items.Add(ObjCmbTbl(intCtlIndex))
        Next intCtlIndex

        ' The second list feeds the text-field selector, whose index 0 is chosen at the very end
        ' of the load.
        ObjCmbTbl2 = ObjCnCombo2.Split(","c)
        CmbSelTxtFld.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelTxtFld.Items.Clear()
        For intCtlIndex = 0 To UBound(ObjCmbTbl2)
            CmbSelTxtFld.Items.Add(ObjCmbTbl2(intCtlIndex))
        Next intCtlIndex

        '営業所,車種)、売上区分)
        Call S_SetComboBox_ConstUriageKbn(CmbUriageKbnNum3, True)
        ' Requires S_SetComboBox_ConstUriageKbn to have added at least three items, because index
        ' 2 is the third item.
        CmbUriageKbnNum3.SelectedIndex = 2

        '請求書区分
        Call P_SetComboBox_MF_COMMON(CmbSelBillKbn, 12, 1, 0)
        ' The first bill-type entry is the default. P_SetComboBox_MF_COMMON must leave at least
        ' one item, or this assignment throws.
        CmbSelBillKbn.SelectedIndex = 0

        ' The start-day mode is stored separately for each mode, because the key name ends with
        ' the mode number, for example INIDATESTA-5 for mode 5. The section is the same one used
        ' for the window size.
        strWork = P_IniRead(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "INIDATESTA-" & ObjIntMode, "X")
        If IsNumeric(Trim(strWork & Space(1))) = True Then
            ' Int truncates, so a saved 30.9 becomes 30, which then selects the one-month branch.
            ' A missing or non-numeric value becomes 0, which no date case recognises, so the
            ' branch's fallback applies.
            ObjIntNowStaDayMode = Int(Trim(strWork & ""))
        Else
            ObjIntNowStaDayMode = 0
        End If

        ' The title is rebuilt from P_GetVersion and the list caption; each mode branch below
        ' appends its own bracketed suffix and the short product name.
        Me.Text = P_GetVersion(0)                                   'Version info.. app. title
        Me.Text = Me.Text & " 販売データ一覧"

        ' Blue hint text; each branch writes the instruction for its mode into lblInfo.
        lblInfo.ForeColor = System.Drawing.Color.Blue

        'modeにより処理を変える
        Select Case ObjIntMode
            ' Main mode switch. Every branch repeats the same pattern: set the date-type index,
            ' put today's date from P_GetDayOfNow(0) in the end field, derive the start date from
            ' ObjIntNowStaDayMode, then set the hint and the check boxes. The values 7, 10 and 20
            ' subtract days; 30, 60, 90, 180 and 360 subtract 1, 2, 3, 6 and 12 months. Modes not
            ' listed here get no title suffix, no dates and no hint.
            Case 0, 23, 33
                '見積,コピー用受注、売上データ複写

                Select Case ObjIntMode
                    ' Picks the document word shown in the title for the three copy modes. strWork
                    ' is reused here because the INI value has already been consumed.
                    Case 0
                        strWork = "見積"
                    Case 23
                        strWork = "受注"
                    Case 33
                        strWork = "売上"
                End Select
                ' For mode 0 the title becomes the version title, the list caption, a space, then
                ' (見積データ作成 コピーデータ選択), followed by the short product name.
                Me.Text = Me.Text & Space(1) & "(" & strWork & "データ作成 コピーデータ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                ' The end date is filled before the start date because the start date is computed
                ' from it.
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' For example, a saved mode of 7 with today as the end date gives a start seven
                ' days earlier, and a saved 180 gives a start six months earlier.
                Select Case ObjIntNowStaDayMode
                    Case 7
                        ' P_GetDateAddDay receives the signed count and the end field's text, and
                        ' its result goes straight into the start field.
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        ' From 30 upward the values count months, so 30 means one calendar month
                        ' back, not thirty days.
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        ' Any unrecognised value, including 0 from a missing INI entry, falls back
                        ' to three months. The mode is rewritten to 90 so the field holds a
                        ' recognised value after the load.
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」でコピーするデータを選択して下さい。"

            ' Mode 2 follows the copy-mode layout, with date type 0 and the change hint.
            Case 2
                '変更見積
                Me.Text = Me.Text & Space(1) & "(見積変更データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で変更するデータを選択して下さい。"

            ' Modes 3 and 24 share one branch; date type index 0.
            Case 3, 24
                '受注入力
                Me.Text = Me.Text & Space(1) & "(受注入力データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で入力するデータを選択して下さい。"

            ' Mode 4 opens on date type index 2 rather than 0.
            Case 4
                '変更受注
                Me.Text = Me.Text & Space(1) & "(受注変更データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 2
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で変更するデータを選択して下さい。"

            ' Modes 5 and 34 share this branch and also use date type index 2.
            Case 5, 34
                '売上入力
                Me.Text = Me.Text & Space(1) & "(売上入力データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 2
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で入力するデータを選択して下さい。"


            ' Mode 6 uses date type 3 and is the only mode below 100 that shows all three
            ' exclusion check boxes, each ticked by default.
            Case 6
                '変更売上
                Me.Text = Me.Text & Space(1) & "(売上変更データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で変更するデータを選択して下さい。"

                ' Each box is made visible, captioned and ticked here, which undoes the hidden
                ' state set in the tab-order section.
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Text = "請求済除く(発生都度請求)"
                CnkNyukinSumiOmitt.Visible = True
                CnkNyukinSumiOmitt.Checked = True
                CnkNyukinSumiOmitt.Text = "入金済除く(発生都度請求)"
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Text = "請求済除く(一括請求)"
                ChkFurikomiComent.Checked = True

                ' The help button is shown only when the job mode is 1; with any other job mode it
                ' stays hidden, as set near the top.
                If PubIntJobModeHAN00010 = 1 Then
                    BtnHelp.Visible = True
                    ToolTip1.SetToolTip(BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" + vbNewLine + _
                                                 "既定のインターネットブラウザーで開きます。" + vbNewLine + _
                                                 "インターネット接続環境下で利用できます。" + vbNewLine + _
                                                 "<売上変更一覧画面 非表示データの表示方法>")
                End If

            ' Mode 7 uses date type 3, like mode 6, but shows no check boxes.
            Case 7
                '入金入力
                Me.Text = Me.Text & Space(1) & "(入金入力データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で入力するデータを選択して下さい。"

            ' Mode 8 is the only branch that selects date type index 4.
            Case 8
                '入金変更
                Me.Text = Me.Text & Space(1) & "(入金変更データ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 4
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で変更するデータを選択して下さい。"

            ' Modes 10 and 11 share the copy layout with date type 0.
            Case 10, 11
                'データコピー
                Me.Text = Me.Text & Space(1) & "(新規作成コピーデータ選択)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」でコピーするデータを選択して下さい。"

            ' Print modes come in groups of four: 101 gets the plain title, and its siblings 111,
            ' 121 and 131 get the carbon-paper title. Date type 0 is kept here, whereas the later
            ' print groups use 3.
            Case 101, 121, 111, 131
                '発生都度請求(見積書印刷し)
                If ObjIntMode = 101 Then
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:見積書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:見積書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ' Only the printed-exclusion box is shown, and it is ticked. ChkFurikomiComent is
                ' unticked, but its caption and hidden state are left as they were.
                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Checked = False

            ' 102 and its siblings use date type 3; only 102 gets the one-copy title.
            Case 102, 122, 112, 132
                '発生都度請求(請求書1部印刷)
                If ObjIntMode = 102 Then
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書1部印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ' The same two boxes now carry print captions: exclude printed items, and output a
                ' transfer comment. The transfer comment starts unticked.
                ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False
            ' 103 and 113 have a single title and no carbon-paper variant.
            Case 103, 113
                '発生都度請求(請求書2部印刷)
                Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書2部印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False
            ' 104 and its siblings set the transfer-comment caption and untick the box but do not
            ' make it visible, so it stays hidden from the tab-order section.
            Case 104, 124, 114, 134
                '発生都度請求(納品書印刷)
                If ObjIntMode = 104 Then
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:納品書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:納品書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Checked = False               '振込コメント

            ' 105 and its siblings show both boxes; only 105 gets the one-copy title.
            Case 105, 115, 125, 135
                '発生都度請求(請求書&納品書印刷)
                If ObjIntMode = 105 Then
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書1部&納品書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書&納品書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' 106 and 116 show both boxes, like the one-copy group.
            Case 106, 116
                '発生都度請求(請求書2部&納品書印刷)
                Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書2部&納品書印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' Bulk-billing modes 201 to 206 each have their own branch. F5 has no caption in these
            ' modes because they fell to Case Else in the key switch.
            Case 201
                '一括請求(見積書印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:見積書印刷データ選択)" & PubStrProductNameShort

                ' 201 keeps date type 0; 202 to 206 use 3.
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ' Bulk modes show only the printed-exclusion box, ticked; the other two boxes stay
                ' hidden.
                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Same layout as 201 except for date type 3 and the title.
            Case 202
                '一括請求(請求書1部印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:請求書1部印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Two-copy variant of 202; identical apart from the title.
            Case 203
                '一括請求(請求書2部印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:請求書2部印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

            ' Delivery-note variant; identical apart from the title.
            Case 204
                '一括請求(納品書印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:納品書印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

            ' Combined one-copy invoice and delivery-note variant; identical apart from the title.
            Case 205
                '一括請求(請求書&納品書印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:請求書1部&納品書印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

            ' Combined two-copy variant, the last bulk-billing branch.
            Case 206
                '一括請求(請求書2部&納品書印刷)
                Me.Text = Me.Text & Space(1) & "(一括請求:請求書2部&納品書印刷データ選択)" & PubStrProductNameShort

                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で印刷するデータを選択して下さい。"

                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

            ' Cancel modes 401 and 411 select date type index 7, the highest index used in this
            ' method, so the date-type list must hold at least eight entries.
            Case 401, 411
                '発生都度請求(請求書)
                Me.Text = Me.Text & Space(1) & "(発生都度請求:請求書出力済取消) " & PubStrProductNameShort

                '購入区分
                CmbSelDateType.SelectedIndex = 7
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 90
                End Select

                ' The hint asks the user to pick data to cancel; the F5 cancel caption was set in
                ' the key switch.
                lblInfo.Text = "抽出条件を設定して、「F1:読込」で取消するデータを選択して下さい。"

                ' The printed-exclusion box is hidden and unticked, so none of the three boxes is
                ' visible in these modes.
                ChkPrintedOmit.Visible = False
                ChkPrintedOmit.Checked = False

            ' Inquiry modes differ in their fallback: an unrecognised start-day value gives twelve
            ' months and is rewritten to 360 instead of 90.
            Case 501, 505, 506, 511, 515
                'データ照会
                Me.Text = Me.Text & Space(1) & "(データ照会)" & PubStrProductNameShort

                '販売区分
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                Select Case ObjIntNowStaDayMode
                    Case 7
                        txtDateSta1.Text = P_GetDateAddDay(-7, txtDateEnd1.Text)
                    Case 10
                        txtDateSta1.Text = P_GetDateAddDay(-10, txtDateEnd1.Text)
                    Case 20
                        txtDateSta1.Text = P_GetDateAddDay(-20, txtDateEnd1.Text)
                    Case 30
                        txtDateSta1.Text = P_GetDateAddMonth(-1, txtDateEnd1.Text)
                    Case 60
                        txtDateSta1.Text = P_GetDateAddMonth(-2, txtDateEnd1.Text)
                    Case 90
                        txtDateSta1.Text = P_GetDateAddMonth(-3, txtDateEnd1.Text)
                    Case 180
                        txtDateSta1.Text = P_GetDateAddMonth(-6, txtDateEnd1.Text)
                    Case 360
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                    Case Else
                        ' With today as the end date, this fallback gives a start exactly one year
                        ' earlier.
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 360
                End Select

                ' All three boxes are shown but unticked, so none of the exclusion options starts
                ' ticked.
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = False

                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

                CnkNyukinSumiOmitt.Visible = True
                CnkNyukinSumiOmitt.Checked = False

                ChkFurikomiComent.Text = "請求済除く(一括請求)"
                ChkPrintedOmit.Text = "請求済除く(発生都度請求)"
                CnkNyukinSumiOmitt.Text = "入金済除く(発生都度請求)"

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で照会するデータを選択して下さい。"

                ' A preset from PubStrSelectIndex3 fills and disables one criterion field, so the
                ' inquiry stays fixed on that value.
                Select Case ObjIntMode
                    Case 505, 515
                        ' 505 and 515 accept the shared value only when it is numeric; they put it
                        ' in the customer code field and disable the field. An empty or
                        ' non-numeric value leaves the field untouched and editable.
                        If IsNumeric(PubStrSelectIndex3) = True Then
                            txtSelCustCd.Text = PubStrSelectIndex3
                            txtSelCustCd.Enabled = False
                        End If

                    Case 506
                        ' 506 accepts any non-blank value. Appending an empty string first makes
                        ' Nothing count as blank.
                        If Trim(PubStrSelectIndex3 & "") <> "" Then
                            txtSelString1.Text = PubStrSelectIndex3
                            txtSelString1.Enabled = False
                        End If
                End Select

        End Select

        ' The job mode picks the captions and the table and query names held in the
        ' ObjStrTargetData fields: 1 uses the TblDtOrder set, and any other value uses the
        ' TblDtOrderHan set. This runs after the mode switch and before the auto-load below, so
        ' P_FormSet runs with these names already set.
        Select Case PubIntJobModeHAN00010
            Case 1
                lblShadaiNo.Text = "車台番号"
                lblShameiShashu.Text = "車名・車種名"
                ObjStrTargetDataMain = "TblDtOrderMain"
                ObjStrTargetDataMember = "TblDtOrderMember"
                ObjStrTargetDataNyukinTbl = "TblDtOrderNyukinTAN"
                ObjStrTargetDataNyukin = "QryDtOrderNyukinTANGrpOrderNo"

            Case Else
                lblShadaiNo.Text = "電話番号"
                lblShameiShashu.Text = "備考"
                ObjStrTargetDataMain = "TblDtOrderHanMain"
                ObjStrTargetDataMember = "TblDtOrderHanMember"
                ObjStrTargetDataNyukinTbl = "TblDtOrderHanNyukinTAN"
                ObjStrTargetDataNyukin = "QryDtOrderHanNyukinTANGrpOrderNo"
                ' For job modes other than 1, the registration labels and plate fields are hidden.
                ' They keep tab indexes 9 and 10, but hidden controls take no focus.
                lblTorokuNo1.Visible = False
                lblTorokuNo2.Visible = False
                lblTorokuNo3.Visible = False
                txtNumPlateR.Visible = False            '登録No.1 ※テキストボックスが残るため非表示 120319
                txtNumPlate4N.Visible = False           'ナンバープレート※テキストボックスが残るため非表示 120319

        End Select

        ' Inquiry modes with a preset value load the list at once through P_FormSet; without a
        ' preset, the user enters criteria and presses F1.
        Select Case ObjIntMode
            Case 505, 515
                If Trim(txtSelCustCd.Text & "") = "" Then
                    '得意先指定無
                Else
                    ' The result is compared with 0, but the branch is empty, so the load
                    ' continues the same way either way.
                    If P_FormSet() = 0 Then
                    End If
                End If

            Case 506
                If Trim(txtSelString1.Text & "") = "" Then
                    '得意先指定無
                Else
                    ' Same handling for mode 506, keyed on the preset in txtSelString1 rather than
                    ' the customer code.
                    If P_FormSet() = 0 Then
                    End If
                End If

        End Select

        ' The final step defaults the text-field selector to its first entry. Split guarantees at
        ' least one item, so index 0 always exists.
        CmbSelTxtFld.SelectedIndex = 0

    End Sub


End Class
