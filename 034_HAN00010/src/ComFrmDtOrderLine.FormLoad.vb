' Sets up the sales-data list form when it loads. It restores the form size from FormSize.ini,
' labels the function-key buttons, opens the data database when needed, builds the tab order and
' the search combo boxes, and then sets the title, default date range, guidance text and filter
' check boxes for the screen mode held in ObjIntMode. The mode is copied from PubStrCtrl001 near
' the start and is looked up in three separate top-level Select Case blocks: one for key captions,
' one for title and dates, and one that may run P_FormSet at once. Data-inquiry modes also restore
' the last date type and date range from Environ.ini. PubIntJobModeHAN00010 then picks the labels
' and table names, and at the end the form is shrunk to fit the screen and centred.
Imports System.Runtime.InteropServices
Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    '* クラス名      : HAN000106
    '* 
    '* 　　説明      : 販売データ一覧のページ６分割
    '************************************************************************************************
#Region "共通部　実行時にフォームが表示された時の処理 = Load呼出し"
    '<Summary> 
    ' 　機能：実行時にフォームが表示された時の処理
    ' 　引数：なし
    '　戻値：なし
    '</Summary> 
    Private Sub ComFrmDtOrderLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''初期処理 

        KeyPreview = True '<-画面のキープレビュー機能を有効とする。

        ' The minimum size scales the 800 by 600 base by PubDblAdjustFactor; for example a factor
        ' of 1.25 gives 1000 by 750. The form starts at this minimum, and a saved size read below
        ' replaces it only when the saved size is larger.
        ObjIntMinWidth = 800 * PubDblAdjustFactor   'フォームサイズ規定幅(WIDTH)
        ObjIntMinHeigt = 600 * PubDblAdjustFactor   'フォームサイズ規定幅(Heigt)
        Me.Width = ObjIntMinWidth 'フォームサイズ幅を規定値に設定
        Me.Height = ObjIntMinHeigt 'フォームサイズ幅を規定値に設定

        Dim initpath As String        'INIファイルパス
        Dim strFrmWidth As String     'フォームサイズ　幅
        Dim strFrmHeigt As String     'フォームサイズ　高さ

        'フォームサイズの保存に使用するファイルパスを作成
        initpath = PubStrCurrentPath + "FormSize.ini"
        'INIファイルから値を読み込む関数
        strFrmHeigt = P_IniRead(initpath, My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, "H", "X")
        'INIファイルにデータがない場合は規定値
        If IsNumeric(Trim(strFrmHeigt & Space(1))) = True Then
            ' Both size readings use a section made of the application title twice plus the form
            ' name, with keys H and W, so each form keeps its own saved size. A saved value is
            ' used only when it is numeric and above the minimum: with a minimum height of 750, a
            ' stored H of 900 sets the height to 900, while 700 or a non-numeric text such as "X"
            ' leaves 750.
            If ObjIntMinHeigt < CInt(Trim(strFrmHeigt & "")) Then
                ' The trimmed text is assigned straight to the Integer Height property through
                ' Visual Basic's implicit string conversion; IsNumeric has already accepted it by
                ' this point.
                Me.Height = Trim(strFrmHeigt & "")   'INIファイルの値にフォームサイズ　高さを設定
            End If
        End If

        'フォームサイズの保存に使用するファイルパスを作成
        initpath = PubStrCurrentPath + "FormSize.ini"
        'INIファイルから値を読み込む関数
        strFrmWidth = P_IniRead(initpath, My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, "W", "X")
        'INIファイルにデータがない場合は規定値
        If IsNumeric(Trim(strFrmWidth & Space(1))) = True Then
            ' Same rule for the width: with a minimum of 1000, a stored W of 1200 widens the form,
            ' while 980 is ignored and the form stays at 1000.
            If ObjIntMinWidth < CInt(Trim(strFrmWidth & "")) Then
                Me.Width = Trim(strFrmWidth & "")    'INIファイルの値にフォームサイズ　幅を設定
            End If
        End If

        'グロ変に引継ぎ情報をロード
        ObjIntMode = PubStrCtrl001

        ' All twelve function-key buttons are gathered so that one loop can reset them before any
        ' mode assigns captions.
        Dim buttonObj1 As System.Windows.Forms.Button() = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
          CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        Dim intIndex As Short
        ' Each button loses its caption and its tab stop. Only the captions set later in this
        ' method appear, and a key that no mode labels stays blank.
        For intIndex = 0 To buttonObj1.Length - 1
            buttonObj1(intIndex).Text = ""
            buttonObj1(intIndex).TabStop = False
        Next intIndex

        ' F1 (display) is labelled for every mode. The mode block below adds F3, F5 and F8
        ' captions as the mode requires.
        CmdFkey1.Text = "F1:表示"
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　データを抽出表示します。")
        ' The help button starts hidden. Only mode 6, and only when PubIntJobModeHAN00010 is 1,
        ' shows it again.
        BtnHelp.Visible = False

        '20130107
        Dim strDateType As String
        Dim strDateSta As String
        Dim strDateEnd As String

        '前回の抽出条件の読込
        initpath = PubStrCurrentPath + "Environ.ini"
        ' The last extraction criteria are stored in Environ.ini under a section that ends with
        ' "-" and the mode number, so each mode remembers its own date type and range. All three
        ' values are read for every mode, but only the data-inquiry branch for modes 501, 505,
        ' 506, 511 and 515 applies them.
        strDateType = P_IniRead(initpath, My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & ObjIntMode, "CmbSelDateType", "X")
        initpath = PubStrCurrentPath + "Environ.ini"
        strDateSta = P_IniRead(initpath, My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & ObjIntMode, "txtDateSta1", "X")
        initpath = PubStrCurrentPath + "Environ.ini"
        strDateEnd = P_IniRead(initpath, My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name & "-" & ObjIntMode, "txtDateEnd1", "X")

        ' This first pass over the mode sets only key captions, tooltips and print settings. The
        ' title, dates and check boxes are set by the second Select Case further down. Modes below
        ' 100 get F5 for selecting the active row and F8 for text output.
        Select Case ObjIntMode
            Case Is < 100
                CmdFkey5.Text = "F5:選択"
                CmdFkey8.Text = "F8:出力"

                ' Chr(&HD) & Chr(&HA) is a carriage return and line feed, so the tooltip shows on
                ' two lines.
                ToolTip1.SetToolTip(CmdFkey5, "F5:選択　アクティブなデータを選択します。" & _
                                    Chr(&HD) & Chr(&HA) & "　　　　[選択]ボタンのクリックと同様の機能です)")
                ToolTip1.SetToolTip(CmdFkey8, "F8:出力　表示中のデータをテキストファイルに出力します。")

                ' Only modes 3 and 5 give F3 a caption. For 23, 24, 33 and 34 the F3 tooltip is
                ' set, but the caption stays blank from the clearing loop above.
                Select Case ObjIntMode
                    Case 3, 5
                        CmdFkey3.Text = "F3:新規"
                        ' In mode 3 the tooltip describes creating order data without picking an
                        ' estimate. In mode 5 it describes creating sales data without picking an
                        ' order.
                        If ObjIntMode = 3 Then
                            ToolTip1.SetToolTip(CmdFkey3, "F3:新規　見積データを選択せずに新規に受注データを作成します。")
                        Else
                            ToolTip1.SetToolTip(CmdFkey3, "F3:新規　受注データを選択せずに新規に売上データを作成します。")
                        End If
                    Case 23
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　コピー元のデータを選択せずに新規に受注データを作成します。")
                    Case 33
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　コピー元のデータを選択せずに新規に売上データを作成します。")
                        '20130129
                    Case 24
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　見積データを選択せずに新規に受注データを作成します。")
                    Case 34
                        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　受注データを選択せずに新規に売上データを作成します。")
                End Select
            ' Per-transaction billing print modes turn F5 into a print key. They also keep the two
            ' values handed over in PubIntCtrl001 and PubIntCtrl002 in ObjintDateMode and
            ' ObjintModeAtena. Modes 201 to 206 are not in this list, so they fall to Case Else
            ' and get F8 output instead of F5 print.
            Case 101 To 106, 121 To 125, 111 To 116, 131 To 135
                '20130205
                CmdFkey5.Text = "F5:印刷"
                ToolTip1.SetToolTip(CmdFkey5, "F5:印刷　印刷を開始します。")
                ObjintDateMode = PubIntCtrl001
                ObjintModeAtena = PubIntCtrl002
            ' Modes 401 and 411 turn F5 into a cancel key. Its tooltip says it resets invoiced
            ' per-transaction billing data to uninvoiced.
            Case 401, 411
                '20130308 
                CmdFkey5.Text = "F5:取消"
                ToolTip1.SetToolTip(CmdFkey5, "F5:取消　発生都度請求の請求済を取消して未請求データにします。")
            ' Every remaining mode, including the 2xx batch-billing print modes and the 5xx
            ' inquiry modes, gets only the F8 output key here.
            Case Else
                CmdFkey8.Text = "F8:出力"
                ToolTip1.SetToolTip(CmdFkey8, "F8:出力　表示中のデータをテキストファイルに出力します。")
        End Select

        ' F9 (reset the start date of the range) and F12 (back) are labelled the same way in every
        ' mode.
        CmdFkey9.Text = "F9:初期"
        ToolTip1.SetToolTip(CmdFkey9, "F9:初期　範囲日付の開始日初期値を設定します。")
        CmdFkey12.Text = "F12:戻る"
        ToolTip1.SetToolTip(CmdFkey12, "F12:戻る")

        'Spreadのキー設定
        Dim mapKey As FarPoint.Win.Spread.InputMap             '// キー設定用オブジェクト
        ' Takes the grid's input map for the state where focus is inside the grid, so that its key
        ' bindings can be changed.
        mapKey = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        ' F1 to F12 are bound to no action, so the grid does no built-in work for them while it
        ' has focus. Because KeyPreview was turned on at the start, the form still receives these
        ' keys first.
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        mapKey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        ' The flag starts False on every load. It becomes True only when this method opens the
        ' database itself.
        ObjblnMyDbOpen = False

        ' When PubBlnOpenModeData is False, this form opens the data database through
        ' P_JetMdbOpenDataMDB. If that fails, the user gets an error box and the method returns,
        ' so tab order, combo boxes, dates and title are not set up.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー", "S", 1)
                Exit Sub
            End If
            ' Records that this form opened the database on its own.
            ObjblnMyDbOpen = True
        End If

        ' Tab order uses a running counter from 0. The search fields get 0 to 15 in the order
        ' written below, and CmbSelDateType gets 16, so adding a control means adding one
        ' assignment and one increment at the wanted position.
        Dim tabidx As Integer = 0
        '最初に処理
        '画面機能の初期化
        txtDateSta1.TabIndex = tabidx
        tabidx = tabidx + 1
        txtDateEnd1.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelIndex.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelCustCd.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelStringName.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelString1.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelString2.TabIndex = tabidx
        tabidx = tabidx + 1
        CmbSelTxtFld.TabIndex = tabidx
        tabidx = tabidx + 1
        txtSelString4.TabIndex = tabidx
        tabidx = tabidx + 1
        txtNumPlateR.TabIndex = tabidx
        tabidx = tabidx + 1
        txtNumPlate4N.TabIndex = tabidx
        tabidx = tabidx + 1
        CmbUriageKbnNum3.TabIndex = tabidx
        tabidx = tabidx + 1
        '20130131 'G_SelBillKbn
        CmbSelBillKbn.TabIndex = tabidx
        tabidx = tabidx + 1
        '請求済を除く　ChkPrintedOmit
        ChkPrintedOmit.TabIndex = tabidx
        ' The three filter check boxes keep their tab slots but start hidden. Only some mode
        ' branches below make them visible, each with its own caption.
        ChkPrintedOmit.Visible = False
        tabidx = tabidx + 1
        ChkFurikomiComent.TabIndex = tabidx
        ChkFurikomiComent.Visible = False
        tabidx = tabidx + 1
        'CnkNyukinSumiOmitt
        CnkNyukinSumiOmitt.TabIndex = tabidx
        CnkNyukinSumiOmitt.Visible = False
        tabidx = tabidx + 1
        CmbSelDateType.TabIndex = tabidx

        'フォーム初期化
        Call S_FormClear()
        ' The guidance label is cleared after S_FormClear and before S_SpdInit; the mode branches
        ' below write the instruction text into it.
        lblInfo.Text = ""

        'SPREADの初期化
        Call S_SpdInit()

        ' The comma-separated texts ObjCnCombo and ObjCnComboFld are split into arrays. For
        ' example, "A,B,C" gives three entries with indexes 0 to 2, and an empty text still gives
        ' one empty entry.
        ObjCmbTbl = ObjCnCombo.Split(",")
        ObjCmbFldTbl = ObjCnComboFld.Split(",")
        '売上区分にコンボータイトルを設定する

        CmbSelDateType.DropDownStyle = ComboBoxStyle.DropDownList
        ' The date-type list is rebuilt from scratch, so a reload never stacks duplicate items.
        CmbSelDateType.Items.Clear()
        ' tabidx is reused as the loop counter now that the tab order is set. Items are added in
        ' array order, so a combo index equals the array position. The mode branches select
        ' indexes 0, 2, 3, 4 or 7, so the list must hold at least eight entries, or setting index
        ' 7 raises an exception.
        For tabidx = 0 To UBound(ObjCmbTbl)
            CmbSelDateType.Items.Add(ObjCmbTbl(tabidx))
        Next tabidx

        ' The text-field combo is filled the same way from ObjCnCombo2. Index 0 is selected near
        ' the end of this method, which works because Split always returns at least one entry.
        ObjCmbTbl2 = ObjCnCombo2.Split(",")
        CmbSelTxtFld.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelTxtFld.Items.Clear()
        For tabidx = 0 To UBound(ObjCmbTbl2)
            '20130207
            CmbSelTxtFld.Items.Add(ObjCmbTbl2(tabidx))
        Next tabidx

        '売上区分コンボの設定
        Call S_SetComboBox_ConstUriageKbn(CmbUriageKbnNum3, True)
        ' Index 2 is the default sales category, so S_SetComboBox_ConstUriageKbn must have added
        ' at least three items.
        CmbUriageKbnNum3.SelectedIndex = 2

        '請求区分コンボの設定  
        Call P_SetComboBox_MF_COMMON(CmbSelBillKbn, 12, 1, 0) '   請求区分マスター
        '20130131
        CmbSelBillKbn.SelectedIndex = 0

        '初期開始日前の範囲設定値の読込
        Dim strIniDateSta As String
        ' The start-range setting comes from FormSize.ini, not Environ.ini. It uses the key
        ' INIDATESTA- plus the mode number, so each mode keeps its own default span.
        initpath = PubStrCurrentPath + "FormSize.ini"
        'INIファイルから値を読み込む関数
        strIniDateSta = P_IniRead(initpath, My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, "INIDATESTA-" & ObjIntMode, "X")

        'INIファイルにデータがない場合は規定値
        If IsNumeric(Trim(strIniDateSta & Space(1))) = True Then
            ' Int truncates the numeric text: "30" gives 30, and "30.9" also gives 30. A missing
            ' or non-numeric value gives 0, which the date blocks below treat as not saved.
            ObjIntNowStaDayMode = Int(Trim(strIniDateSta & ""))   '読込
        Else
            ObjIntNowStaDayMode = 0
        End If

        ' The title starts from P_GetVersion(0) plus the list name. Each mode branch below appends
        ' its own suffix and PubStrProductNameShort to this same text.
        Text = P_GetVersion(0)     '画面タイトル
        Text = Text + " 販売データ一覧"
        lblInfo.ForeColor = Color.Blue

        ' Every branch follows the same pattern: title suffix, default CmbSelDateType index, end
        ' date set to today, start date derived from ObjIntNowStaDayMode, a guidance message, and
        ' the check-box setup. A mode with no branch here gets none of these settings.
        Select Case ObjIntMode
            Case 0, 23, 33        '見積・受注・売上コピー元選択
                '###0310↓
                Dim strTirle As String
                ' Picks the data kind shown in the title for the three copy-source modes: estimate
                ' for 0, order for 23, sales for 33.
                Select Case ObjIntMode
                    Case 0
                        strTirle = "見積"
                    Case 23
                        strTirle = "受注"
                    Case 33
                        strTirle = "売上"
                End Select
                ' The title says which kind of data will be created from the copied row.
                Me.Text = Text & Space(1) & "(" & strTirle & "データ作成 コピーデータ選択)" & PubStrProductNameShort
                '###0310↑
                CmbSelDateType.SelectedIndex = 0
                '読込年月日の挿入
                txtDateEnd1.Text = P_GetDayOfNow(0)

                ' The saved span maps to a start date counted back from the end date. The values
                ' 7, 10 and 20 subtract that many days, and 30, 60, 90, 180 and 360 pass -1, -2,
                ' -3, -6 and -12 months to P_GetDateAddMonth. Any other value, including 0 when
                ' nothing was saved, uses three months and rewrites the field to 90, so the field
                ' matches the range actually applied.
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

                ' The guidance tells the user to set conditions and pick, with F1, the row to
                ' copy.
                lblInfo.Text = "抽出条件を設定して、「F1:読込」でコピーするデータを選択して下さい。"
            ' Estimate change list: date type index 0, with the same span rules as above.
            Case 2               '見積変更一覧
                Me.Text = Text + Space(1) + "(見積変更データ選択)" & PubStrProductNameShort
                CmbSelDateType.SelectedIndex = 0

                '読込年月日の挿入
                txtDateEnd1.Text = P_GetDayOfNow(0)

                ' Same span mapping; an unrecognised value again falls back to three months and
                ' 90.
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
            ' Order-entry selection for modes 3 and 24. It also uses date type index 0, like the
            ' estimate lists.
            Case 3, 24              '受注参照一覧
                '読込年月日の挿入
                Me.Text = Text + Space(1) + "(受注入力データ選択)" & PubStrProductNameShort
                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Span mapping identical to the other branches; only the date type index differs
                ' between modes.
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

            ' Order change list: unlike order entry, it preselects date type index 2.
            Case 4               '受注変更一覧
                Me.Text = Text + Space(1) + "(受注変更データ選択)" & PubStrProductNameShort
                CmbSelDateType.SelectedIndex = 2
                '読込年月日の挿入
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
            ' Sales-entry selection for modes 5 and 34, using date type index 2.
            Case 5, 34       '売上参照一覧
                Me.Text = Text + Space(1) + "(売上入力データ選択)" & PubStrProductNameShort
                '読込年月日の挿入
                CmbSelDateType.SelectedIndex = 2
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' The start date always derives from the end date just set to today, so these
                ' lines must follow that assignment.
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

            ' Sales change list: date type index 3, and the only non-inquiry mode that shows all
            ' three exclusion check boxes.
            Case 6               '売上変更一覧
                Me.Text = Text + Space(1) + "(売上変更データ選択)" & PubStrProductNameShort
                '読込年月日の挿入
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

                ' All three exclusions start checked. Going by their captions, invoiced
                ' per-transaction records, paid per-transaction records and invoiced batch-billing
                ' records are left out until the user clears a box.
                lblInfo.Text = "抽出条件を設定して、「F1:読込」で変更するデータを選択して下さい。"
                '請求済を除く　ChkPrintedOmit
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Text = "請求済除く(発生都度請求)"
                '入金済を除く　CnkNyukinSumiOmitt
                CnkNyukinSumiOmitt.Visible = True
                ' The paid-record exclusion is checked before its caption is set; the order of
                ' these two steps has no effect on the result.
                CnkNyukinSumiOmitt.Checked = True

                CnkNyukinSumiOmitt.Text = "入金済除く(発生都度請求)"   '"請求済除く"
                ChkPrintedOmit.Checked = True
                '一括請求の場合
                ChkFurikomiComent.Visible = True
                ' ChkFurikomiComent serves here as the batch-billing invoiced exclusion, while the
                ' print modes use the same box as a transfer-comment option.
                ChkFurikomiComent.Text = "請求済除く(一括請求)" '"請求済除く"
                ChkFurikomiComent.Checked = True
                ' The help button appears only in job mode 1. Its tooltip, on four lines, points
                ' to online help on how to show hidden data in this list.
                If PubIntJobModeHAN00010 = 1 Then
                    BtnHelp.Visible = True
                    ToolTip1.SetToolTip(BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & Chr(&HD) & Chr(&HA) & "既定のインターネットブラウザーで開きます。" & Chr(&HD) & Chr(&HA) & "インターネット接続環境下で利用できます。" & Chr(&HD) & Chr(&HA) & "<売上変更一覧画面 非表示データの表示方法>")
                End If
            ' Payment-entry selection: date type index 3.
            Case 7               '入金参照一覧
                Me.Text = Text + Space(1) + "(入金入力データ選択)" & PubStrProductNameShort
                '読込年月日の挿入
                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Same span mapping as in the other modes.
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

            ' Payment change list: date type index 4, the only mode that selects it.
            Case 8         '入金変更一覧
                Me.Text = Text + Space(1) + "(入金変更データ選択)" & PubStrProductNameShort
                '読込年月日の挿入
                CmbSelDateType.SelectedIndex = 4
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Same span mapping; the end date is today and the start date counts back from it.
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

            ' Modes 10 and 11 select copy data for new creation, using date type index 0.
            Case 10, 11               'データ作成一覧
                Me.Text = Text + Space(1) + "(新規作成コピーデータ選択)" & PubStrProductNameShort
                CmbSelDateType.SelectedIndex = 0
                '読込年月日の挿入
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Same span mapping as in the other modes.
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

            ' Per-transaction billing estimate printing. Mode 101 says single-sheet printing in
            ' the title, while 111, 121 and 131 say copy-paper printing. These modes use date type
            ' index 0.
            Case 101, 121, 111, 131
                '発生都度請求見積書単票
                If ObjIntMode = 101 Then
                    Me.Text = Text & Space(1) & "(発生都度請求:見積書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Text & Space(1) & "(発生都度請求:見積書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                CmbSelDateType.SelectedIndex = 0
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Same span mapping for the print modes.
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
                ' ChkPrintedOmit becomes "exclude printed" and starts checked, so already printed
                ' rows are hidden by default.
                ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ' ChkFurikomiComent is unchecked but not made visible here, so it stays hidden
                ' from the earlier setup.
                ChkFurikomiComent.Checked = False
            ' Per-transaction invoice printing, one copy (102) or copy paper (112, 122, 132),
            ' using date type index 3.
            Case 102, 122, 112, 132
                '発生都度請求請求書１部印刷データ選択
                If ObjIntMode = 102 Then
                    Me.Text = Text & Space(1) & "(発生都度請求:請求書1部印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Text & Space(1) & "(発生都度請求:請求書複写用紙印刷データ選択)" & PubStrProductNameShort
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ' In invoice modes ChkFurikomiComent becomes the option to print a bank-transfer
                ' comment. It is shown unchecked, so the comment is off by default.
                Me.ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' Two-copy invoice printing for modes 103 and 113. It uses the same date type and
            ' check boxes as the one-copy modes.
            Case 103, 113
                '発生都度請求請求書2部印刷データ選択
                Me.Text = Text & Space(1) & "(発生都度請求:請求書2部印刷データ選択)" & PubStrProductNameShort

                ' Date type index 3, as in all per-transaction invoice and delivery-note modes.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                Me.ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' Delivery-note printing, normal (104) or copy paper (114, 124, 134).
            Case 104, 124, 114, 134
                '発生都度請求納品書印刷データ選択
                If ObjIntMode = 104 Then
                    Me.Text = Text & Space(1) & "(発生都度請求:納品書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Text & Space(1) & "(発生都度請求:納品書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                Me.ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ' The transfer-comment box gets its caption and is unchecked, but it is not made
                ' visible in the delivery-note modes.
                ChkFurikomiComent.Checked = False

            ' Invoice plus delivery-note printing, normal (105) or copy paper (115, 125, 135).
            ' Both check boxes are shown, as in the invoice modes.
            Case 105, 125, 115, 135
                '発生都度請求請求書＆納品書印刷データ選択
                If ObjIntMode = 105 Then
                    Me.Text = Text & Space(1) & "(発生都度請求:請求書1部&納品書印刷データ選択)" & PubStrProductNameShort
                Else
                    Me.Text = Text & Space(1) & "(発生都度請求:請求書&納品書複写用紙印刷データ選択)" & PubStrProductNameShort
                End If

                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                Me.ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ' Transfer-comment option shown and off, the same as in the invoice-only modes.
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' Two-copy invoice plus delivery-note printing for modes 106 and 116.
            Case 106, 116
                '発生都度請求請求書２部＆納品書印刷データ選択
                Me.Text = Text & Space(1) & "(発生都度請求:請求書2部&納品書印刷データ選択)" & PubStrProductNameShort
                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                Me.ChkFurikomiComent.Text = "振込コメント出力する"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False

            ' Batch-billing estimate printing. Only the printed-exclusion box is shown, and it is
            ' checked. These 2xx modes received F8 output rather than F5 print in the first Select
            ' Case.
            Case 201
                '20130320一括請求見積書単票
                Me.Text = Text & Space(1) & "(一括請求:見積書印刷データ選択)" & PubStrProductNameShort
                ' Date type index 0, like the other estimate modes.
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
                ' The transfer-comment box is not touched in the batch-billing modes, so it stays
                ' hidden and unchecked.
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Batch-billing one-copy invoice printing, using date type index 3.
            Case 202
                '20130320一括請求請求書１部印刷データ選択
                Me.Text = Text & Space(1) & "(一括請求:請求書1部印刷データ選択)" & PubStrProductNameShort
                ' Same span mapping and date type as the per-transaction invoices.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Batch-billing two-copy invoice printing.
            Case 203
                '20130320一括請求請求書２部印刷データ選択
                Me.Text = Text & Space(1) & "(一括請求:請求書2部印刷データ選択)" & PubStrProductNameShort
                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Batch-billing delivery-note printing.
            Case 204
                '20130320一括請求納品書印刷データ選択
                Me.Text = Text & Space(1) & "(一括請求:納品書印刷データ選択)" & PubStrProductNameShort
                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Batch-billing one-copy invoice plus delivery-note printing.
            Case 205
                '20130320一括請求請求書＆納品書印刷データ選択
                Me.Text = Text & Space(1) & "(一括請求:請求書1部&納品書印刷データ選択)" & PubStrProductNameShort

                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True

            ' Batch-billing two-copy invoice plus delivery-note printing.
            Case 206
                '20130320一括請求請求書＆納品書印刷データ選択
                Me.Text = Text & Space(1) & "(一括請求:請求書2部&納品書印刷データ選択)" & PubStrProductNameShort
                ' Date type index 3, same span mapping.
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
                Me.ChkPrintedOmit.Text = "印刷済を除く"
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = True
            ' Cancellation of the invoiced state for per-transaction billing. It pairs with the F5
            ' cancel key set in the first Select Case.
            Case 401, 411
                Me.Text = Text & Space(1) & "(発生都度請求:請求書出力済取消) " & PubStrProductNameShort

                ' Index 7 is the highest date type any mode selects, which is why the list needs
                ' at least eight entries.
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

                lblInfo.Text = "抽出条件を設定して、「F1:読込」で取消するデータを選択して下さい。"
                ' The printed-exclusion box is hidden and unchecked, so cancellation candidates
                ' are not filtered by it.
                ChkPrintedOmit.Visible = False
                ChkPrintedOmit.Checked = False
            ' Data-inquiry modes. Unlike the other modes, they restore the last-used criteria
            ' saved in Environ.ini.
            Case 501, 505, 506, 511, 515     '会話入力あり
                Me.Text = Text & Space(1) & "(データ照会)" & PubStrProductNameShort

                ' Index 0 is set first, so it stays in place when the saved value is missing or
                ' unusable.
                CmbSelDateType.SelectedIndex = 0

                ' The saved date type is used only when it is numeric and within 0 to the item
                ' count minus one. With eight items, a stored "3" selects index 3, while "9" or
                ' "-1" keeps index 0.
                If IsNumeric(strDateType) = True Then
                    If CmbSelDateType.Items.Count > CInt(strDateType) And _
                                              CInt(strDateType) >= 0 Then
                        CmbSelDateType.SelectedIndex = CInt(strDateType)
                    End If
                End If

                '読込年月日の挿入
                txtDateEnd1.Text = P_GetDayOfNow(0)
                ' Same mapping as in the other modes, but an unsaved or unknown span falls back
                ' differently, as the Case Else shows.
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
                        ' Inquiry modes fall back to twelve months and store 360, where every
                        ' other mode uses three months and 90.
                        txtDateSta1.Text = P_GetDateAddMonth(-12, txtDateEnd1.Text)
                        ObjIntNowStaDayMode = 360
                End Select

                ' A saved start or end date replaces the computed one when IsDate accepts it, and
                ' is reformatted through P_DateFormat2. For example, a saved start from last
                ' session wins over the span-derived start, while a blank value leaves the
                ' computed date.
                If IsDate(strDateSta) = True Then
                    txtDateSta1.Text = P_DateFormat2(strDateSta, 0)
                End If
                If IsDate(strDateEnd) = True Then
                    txtDateEnd1.Text = P_DateFormat2(strDateEnd, 0)
                End If

                ' All three exclusion boxes are shown unchecked, so an inquiry lists every record
                ' until the user opts out.
                ChkPrintedOmit.Visible = True
                ChkPrintedOmit.Checked = False


                '20130215
                ChkFurikomiComent.Visible = True
                ChkFurikomiComent.Checked = False
                CnkNyukinSumiOmitt.Visible = True
                CnkNyukinSumiOmitt.Checked = False

                ' The same captions as the sales change list, so the three boxes mean the same
                ' exclusions here.
                ChkFurikomiComent.Text = "請求済除く(一括請求)"     '"請求済除く"
                ChkPrintedOmit.Text = "請求済除く(発生都度請求)"   '"請求済除く"
                CnkNyukinSumiOmitt.Text = "入金済除く(発生都度請求)"   '"請求済除く"
                lblInfo.Text = "抽出条件を設定して、「F1:読込」で照会するデータを選択して下さい。"
                ' Caller-supplied prefill: PubStrSelectIndex3 becomes a customer code for 505 and
                ' 515, or a search string for 506, and the prefilled field is locked against
                ' editing.
                Select Case ObjIntMode
                    Case 505, 515
                        ' The customer code is taken only when it is numeric; anything else leaves
                        ' the field empty and editable.
                        If IsNumeric(PubStrSelectIndex3) = True Then
                            txtSelCustCd.Text = PubStrSelectIndex3
                            txtSelCustCd.Enabled = False

                        End If
                    ' For 506 any non-blank text is accepted; a Nothing value becomes "" through
                    ' the & "" concatenation.
                    Case 506
                        If Trim(PubStrSelectIndex3 & "") <> "" Then
                            txtSelString1.Text = PubStrSelectIndex3
                            txtSelString1.Enabled = False
                        End If
                End Select

        End Select

        ' The job mode picks between two sets of labels and table or query names, kept in the four
        ' ObjStrTargetData fields.
        Select Case PubIntJobModeHAN00010
            Case 1
                '動車台番号
                lblShadaiNo.Text = "車台番号"
                lblShameiShashu.Text = "車名・車種名"
                ' Job mode 1 uses the TblDtOrder tables and labels the columns chassis number and
                ' vehicle or model name.
                ObjStrTargetDataMain = "TblDtOrderMain"
                ObjStrTargetDataMember = "TblDtOrderMember"
                ObjStrTargetDataNyukinTbl = "TblDtOrderNyukinTAN"
                ObjStrTargetDataNyukin = "QryDtOrderNyukinTANGrpOrderNo"

            ' Any other job mode uses the TblDtOrderHan tables and relabels the columns as phone
            ' number and remarks.
            Case Else
                lblShadaiNo.Text = "電話番号"
                lblShameiShashu.Text = "備考"
                ObjStrTargetDataMain = "TblDtOrderHanMain"
                ObjStrTargetDataMember = "TblDtOrderHanMember"
                ObjStrTargetDataNyukinTbl = "TblDtOrderHanNyukinTAN"
                ObjStrTargetDataNyukin = "QryDtOrderHanNyukinTANGrpOrderNo"

                ' The registration-number inputs and their three labels are hidden, because this
                ' job mode does not use them.
                txtNumPlateR.Visible = False
                txtNumPlate4N.Visible = False
                lblTorokuNo1.Visible = False
                lblTorokuNo2.Visible = False
                lblTorokuNo3.Visible = False


        End Select

        ' Inquiry modes that received a prefilled key run P_FormSet at once, so the list appears
        ' without pressing F1. This block comes after the job-mode block, so by then the
        ' table-name fields and column labels already hold their values.
        Select Case ObjIntMode
            Case 505, 515
                If Trim(txtSelCustCd.Text & "") <> "" Then
                    ' The return value is tested, but the If has no body, so the result does not
                    ' change what happens next.
                    If P_FormSet() = 0 Then
                    End If
                End If
            Case 506
                If Trim(txtSelString1.Text & "") <> "" Then
                    If P_FormSet() = 0 Then
                    End If

                End If
        End Select

        ' Selects the first text-field choice for every mode. This works because Split always gave
        ' at least one entry.
        CmbSelTxtFld.SelectedIndex = 0

        'スクリーン幅
        Dim scrWidth As Integer
        'スクリーン高さ
        Dim scrHeight As Integer
        'サブ画面左上座標(X軸)
        Dim subFormPointX As Integer
        'サブ画面左上座標(Y軸)
        Dim subFormPointY As Integer
        ' Clamps the form to the screen and centres it. On a 1366 by 768 screen, a 1000 by 750
        ' form gets X = Int(366 / 2) = 183 and Y = Int(18 / 2) = 9, while a 1500-wide form is cut
        ' to 1366 with X = 0. An exception here is caught and ignored, so the load still finishes
        ' with the size and position reached so far.
        Try
            'スクリーンサイズ幅の取得
            scrWidth = P_GetScreeSize("W")
            'スクリーンサイズ高さの取得
            scrHeight = P_GetScreeSize("H")

            'フォーム幅がスクリーンサイズ幅より大きい場合
            If Me.Width > scrWidth Then
                'ウィンドウの幅をスクリーンサイズ幅と同じにする
                Me.Width = scrWidth
                'X軸をウィンドウの最左上にする
                subFormPointX = 0

            Else
                'ウィンドウの中心をスクリーンサイズの中心とする座標を取得（X軸）
                subFormPointX = Int((scrWidth - Me.Width) / 2)

            End If

            'フォーム高さがスクリーンサイズ高さより大きい場合
            If Me.Height > scrHeight Then
                'ウィンドウの高さをスクリーンサイズ高さと同じにする
                Me.Height = scrHeight
                'Y軸をウィンドウの最左上にする
                subFormPointY = 0

            Else
                'ウィンドウの中心をスクリーンサイズの中心とする座標を取得（Y軸）
                subFormPointY = Int((scrHeight - Me.Height) / 2)

            End If
            'サブフォームの起動位置を画面中央に設定
            Me.Location = New Point(subFormPointX, subFormPointY)
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
