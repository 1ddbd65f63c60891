' Prepares the main menu form when it loads and refuses to start when required files or databases
' are missing. It fixes the DPI scale factor and product identity first, because every later size,
' ini section name and log entry uses them. It then lays out and labels seven tab pages of 23
' buttons each, and checks the temporary file, helper programs, user licence, current date and
' databases. It records state in ini files and builds the information text, and in an expired
' evaluation it disables the menu buttons. All of it works through shared Pub* globals set by
' other modules, and the form stays hidden behind the opening screen until the checks finish.
Imports Microsoft.VisualBasic.Strings
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports FarPoint.Win.Spread
Imports CarPrint8DB.ComClass
Imports CarPrint8DB.ComMjPrint
Imports CarPrint8DB.ComMjCTL
Imports CarPrint8DB.ComMjApi
Imports CarPrint8DB.ComMjConst
Imports CarPrint8DB.ComMjStruct
Imports CarPrint8DB.ComMjVariable
Imports CarPrint8DB.ComMjFrameControl
Imports CarPrint8DB.ComMjMsgBox
Imports CarPrint8DB.ComMjCustomer
Imports CarPrint8DB.ComMjATM
Imports CarPrint8DB.ComMjVehicle
Imports CarPrint8DB.ComMjFileCtrl
Imports CarPrint8DB.ComMjMenuCtrl
Imports CarPrint8DB.ComMjToolCtrl
Imports CarPrint8DB.ComMjPrintTool
Imports CarPrint8DB.ComMjOLE
Imports CarPrint8DB.ComMjStringProc
Imports System.io
Imports CarPrint8DB.ComMjNTP
Imports CarPrint8DB.ComMjRegistEtc
Imports CarPrint8DB.MjMyPrj
Imports CarPrint8DB.ComMjDoPrint

Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. Each fatal check logs, shows a message and leaves the method,
    ''' and most of them also close the form. Checks that are not fatal only log and warn, and
    ''' loading goes on.
    ''' </summary>
    Private Sub faMainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The seven arrays hold the buttons of the seven tab pages in screen order, so one index
        ' means the same grid cell on every page. They are local to this method and are only used
        ' here for layout, labels, tab order and disabling.
        Dim ButtonName1() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName2() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName3() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName4() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName5() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName6() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        Dim ButtonName7() As System.Windows.Forms.Button 'ボタン用配列変数宣言(名称)
        ' IntMax is the highest button index (22). IntTabIndex is used twice: first as a running
        ' tab-order counter, then for a value derived from the N002 setting that is passed to
        ' P_GetNtpDayTime.
        Dim IntMax, H, IntTabIndex As Integer
        Dim Ret As Boolean
        Dim StrDir As String

        Dim StrVerSplit() As String
        Dim StrMemo As String
        Dim BlnWork1, BlnWork2, BlnWork3 As Boolean

        'ｵﾌﾞｼﾞｪｸﾄの状態復帰
        Pub_PutTextDataUtility = False
        ' Pub_PutTextDataUtility and PubBlnGetPrgE3 are reset before anything else. Only values
        ' set during this load count; PubBlnGetPrgE3 is read again after P_GetUserInformation
        ' runs.
        Me.Button1.Visible = False

        PubBlnGetPrgE3 = False

        'DPI調整係数の確定
        'The current Automatic Scale of the form.
        Dim R As SizeF = Me.CurrentAutoScaleDimensions
        ' PubDblAdjustFactor must be settled here, before any button position or form size below
        ' is multiplied by it. The current AutoScale width is passed as text and
        ' S_SetDpiAdjustmentFactor derives the factor from it.
        S_SetDpiAdjustmentFactor(R.Width.ToString)

        'システム情報格納
        '在庫管理システム
        PubIntProductOfKind = 4
        'タイトルに表示する製品名称１（日本語）
        PubStrSeihinNmJ1 = "自動車販売支援システム"
        'タイトルに表示する製品名称２（日本語）
        PubStrSeihinNmJ2 = "カープリントエイト・データベース"
        'タイトルに表示する製品名称１（英語）
        PubStrSeihinNmE1 = "CarPrint8DB"
        'タイトルに表示する製品名称２（英語）
        PubStrSeihinNmE2 = ""

        'レジストリキー２を格納（製品別）
        PubStrRegKey2 = "SKCP8DB"

        'フォームのバージョンを得る
        Me.Text = P_GetVersion(0)
        ' P_GetVersion(2) starts the information text. Later steps append licence and database
        ' lines and can prepend version and evaluation notices, and this first value is also the
        ' first log entry.
        Me.txtInfo.Text = "<" + "バージョン" + "> " + P_GetVersion(2)

        ' The startup log goes in a CP8DBLOG folder on the user's desktop.
        StrMemo = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The check makes exactly one backslash sit between the desktop path and the folder name.
        ' For example, "C:\Users\x\Desktop" becomes "C:\Users\x\Desktop\CP8DBLOG", and a path
        ' already ending in "\" gets only the folder name added.
        If P_GetStringRight(StrMemo, 1) <> "\" Then
            StrMemo = StrMemo + "\CP8DBLOG"
        Else
            StrMemo = StrMemo + "CP8DBLOG"
        End If

        ' This first log write differs from all later ones in its third and last flags (False/True
        ' here, True/False later). Every later entry goes to the same folder and file.
        Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", False, True, Me.txtInfo.Text, True)

        '#8.2.2 (2017/02/17) 開発:20080　開始----------------------------------------------------------
        Me.KeyPreview = True      '# PreviewKeyDown(e.KeyCode)の受け渡しを行うのには,
        '#必ず Me.KeyPreview = True　を記述すること！
        '#forms.button.focus() 她,他オブジェクトの代入後,必ず Me.focus()　をおこなうのがBEST!
        '#8.2.2 (2017/02/17) 開発:20080　終了----------------------------------------------------------

        '開始画面表示
        f_Opening.Show()
        ' The menu stays hidden while the opening screen shows. It is made visible and the opening
        ' screen is closed only near the end, after the startup checks pass.
        Me.Visible = False

        '# TMPｸﾘｱ PUBｸﾘｱ
        Call S_InitializeGlobal()

        'ログオンユーザーNoを得る
        PubStrUserId = P_GetStringLeft(P_GetUserNameNew() + "(" + P_GetMachineNew() + ")", 25)

        '######################################
        'タブイメージ
        Me.TabPage1.Text = "Ctl+F1 " + "データ入力"
        ' The shortcut prefixes are only label text. Note that TabPage6 shows Ctl+F7 and TabPage7
        ' shows Ctl+F6, so the order of the labels does not follow the page numbers.
        Me.TabPage2.Text = "Ctl+F2 " + "各種設定1"
        Me.TabPage3.Text = "Ctl+F3 " + "各種設定2"
        Me.TabPage4.Text = "Ctl+F4 " + "照会関係"
        Me.TabPage5.Text = "Ctl+F5 " + "一括請求"
        Me.TabPage6.Text = "Ctl+F7 " + "管理"
        Me.TabPage6.ToolTipText = "Ctl+F7 " + "管理" + "(ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定)"
        Me.TabPage7.Text = "Ctl+F6 " + "在庫関係"

        ' TabPage7 is not repainted here and keeps its designer background colour.
        Me.TabPage1.BackColor = Me.BackColor
        Me.TabPage2.BackColor = Me.BackColor
        Me.TabPage3.BackColor = Me.BackColor
        Me.TabPage4.BackColor = Me.BackColor
        Me.TabPage5.BackColor = Me.BackColor
        Me.TabPage6.BackColor = Me.BackColor

        'ボタン項目セット
        ButtonName1 = New System.Windows.Forms.Button() {Btn1_01, Btn1_01S, Btn1_02, Btn1_02S, Btn1_03, Btn1_03S, _
                                                          Btn1_04, Btn1_04S, Btn1_05, Btn1_05S, Btn1_06, Btn1_06S, _
                                                          Btn1_07, Btn1_07S, Btn1_08, Btn1_08S, Btn1_09, Btn1_09S, _
                                                          Btn1_10, Btn1_10S, Btn1_11, Btn1_11S, Btn1_12}

        ' All seven arrays must keep the same length and cell order, because the layout loop
        ' indexes every array with the bounds of ButtonName1.
        ButtonName2 = New System.Windows.Forms.Button() {Btn2_01, Btn2_01S, Btn2_02, Btn2_02S, Btn2_03, Btn2_03S, _
                                                          Btn2_04, Btn2_04S, Btn2_05, Btn2_05S, Btn2_06, Btn2_06S, _
                                                          Btn2_07, Btn2_07S, Btn2_08, Btn2_08S, Btn2_09, Btn2_09S, _
                                                          Btn2_10, Btn2_10S, Btn2_11, Btn2_11S, Btn2_12}

        ButtonName3 = New System.Windows.Forms.Button() {Btn3_01, Btn3_01S, Btn3_02, Btn3_02S, Btn3_03, Btn3_03S, _
                                                          Btn3_04, Btn3_04S, Btn3_05, Btn3_05S, Btn3_06, Btn3_06S, _
                                                          Btn3_07, Btn3_07S, Btn3_08, Btn3_08S, Btn3_09, Btn3_09S, _
                                                          Btn3_10, Btn3_10S, Btn3_11, Btn3_11S, Btn3_12}

        ButtonName4 = New System.Windows.Forms.Button() {Btn4_01, Btn4_01S, Btn4_02, Btn4_02S, Btn4_03, Btn4_03S, _
                                                          Btn4_04, Btn4_04S, Btn4_05, Btn4_05S, Btn4_06, Btn4_06S, _
                                                          Btn4_07, Btn4_07S, Btn4_08, Btn4_08S, Btn4_09, Btn4_09S, _
                                                          Btn4_10, Btn4_10S, Btn4_11, Btn4_11S, Btn4_12}

        ButtonName5 = New System.Windows.Forms.Button() {Btn5_01, Btn5_01S, Btn5_02, Btn5_02S, Btn5_03, Btn5_03S, _
                                                          Btn5_04, Btn5_04S, Btn5_05, Btn5_05S, Btn5_06, Btn5_06S, _
                                                          Btn5_07, Btn5_07S, Btn5_08, Btn5_08S, Btn5_09, Btn5_09S, _
                                                          Btn5_10, Btn5_10S, Btn5_11, Btn5_11S, Btn5_12}

        ButtonName6 = New System.Windows.Forms.Button() {Btn6_01, Btn6_01S, Btn6_02, Btn6_02S, Btn6_03, Btn6_03S, _
                                                          Btn6_04, Btn6_04S, Btn6_05, Btn6_05S, Btn6_06, Btn6_06S, _
                                                          Btn6_07, Btn6_07S, Btn6_08, Btn6_08S, Btn6_09, Btn6_09S, _
                                                          Btn6_10, Btn6_10S, Btn6_11, Btn6_11S, Btn6_12}

        ButtonName7 = New System.Windows.Forms.Button() {Btn7_01, Btn7_01S, Btn7_02, Btn7_02S, Btn7_03, Btn7_03S, _
                                                          Btn7_04, Btn7_04S, Btn7_05, Btn7_05S, Btn7_06, Btn7_06S, _
                                                          Btn7_07, Btn7_07S, Btn7_08, Btn7_08S, Btn7_09, Btn7_09S, _
                                                          Btn7_10, Btn7_10S, Btn7_11, Btn7_11S, Btn7_12}

        '項目最大数
        IntMax = UBound(ButtonName1)

        '項目クリア
        For H = 0 To IntMax
            ' Every caption is cleared and given the default font first, so any cell that no later
            ' line labels shows up as an empty button.
            ButtonName1(H).Text = ""
            ButtonName2(H).Text = ""
            ButtonName3(H).Text = ""
            ButtonName4(H).Text = ""
            ButtonName5(H).Text = ""
            ButtonName6(H).Text = ""
            ButtonName7(H).Text = ""

            ButtonName1(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName2(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName3(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName4(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName5(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName6(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)
            ButtonName7(H).Font = New Font("ＭＳ 明朝", 11, FontStyle.Regular)

            ' The columns come from the index: 0 to 7 go in the first column, 8 to 15 in the
            ' second and 16 to IntMax in the third. With a factor of 1.5, index 9 gets Left = 280
            ' × 1.5 = 420.
            Select Case H
                Case 0 To 7
                    ButtonName1(H).Left = 20 * PubDblAdjustFactor
                    ButtonName2(H).Left = 20 * PubDblAdjustFactor
                    ButtonName3(H).Left = 20 * PubDblAdjustFactor
                    ButtonName4(H).Left = 20 * PubDblAdjustFactor
                    ButtonName5(H).Left = 20 * PubDblAdjustFactor
                    ButtonName6(H).Left = 20 * PubDblAdjustFactor
                    ButtonName7(H).Left = 20 * PubDblAdjustFactor
                Case 8 To 15
                    ButtonName1(H).Left = 280 * PubDblAdjustFactor
                    ButtonName2(H).Left = 280 * PubDblAdjustFactor
                    ButtonName3(H).Left = 280 * PubDblAdjustFactor
                    ButtonName4(H).Left = 280 * PubDblAdjustFactor
                    ButtonName5(H).Left = 280 * PubDblAdjustFactor
                    ButtonName6(H).Left = 280 * PubDblAdjustFactor
                    ButtonName7(H).Left = 280 * PubDblAdjustFactor
                Case 16 To IntMax
                    ButtonName1(H).Left = 540 * PubDblAdjustFactor
                    ButtonName2(H).Left = 540 * PubDblAdjustFactor
                    ButtonName3(H).Left = 540 * PubDblAdjustFactor
                    ButtonName4(H).Left = 540 * PubDblAdjustFactor
                    ButtonName5(H).Left = 540 * PubDblAdjustFactor
                    ButtonName6(H).Left = 540 * PubDblAdjustFactor
                    ButtonName7(H).Left = 540 * PubDblAdjustFactor
            End Select

            ' The rows are 50 units apart, starting at 10, and repeat in each column. For example,
            ' index 9 (second row) gets Top = 60 × factor, which is 90 at a factor of 1.5. The
            ' other pages copy ButtonName1's already scaled Top, so they line up exactly.
            Select Case H
                Case 0, 8, 16
                    ButtonName1(H).Top = 10 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 1, 9, 17
                    ButtonName1(H).Top = 60 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 2, 10, 18
                    ButtonName1(H).Top = 110 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 3, 11, 19
                    ButtonName1(H).Top = 160 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 4, 12, 20
                    ButtonName1(H).Top = 210 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 5, 13, 21
                    ButtonName1(H).Top = 260 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                Case 6, 14, 22
                    ButtonName1(H).Top = 310 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
                ' Index 22 matches the row-7 case and gets Top 310, so in the third column the
                ' exit button sits in the seventh row.
                Case 7, 15
                    ButtonName1(H).Top = 360 * PubDblAdjustFactor
                    ButtonName2(H).Top = ButtonName1(H).Top
                    ButtonName3(H).Top = ButtonName1(H).Top
                    ButtonName4(H).Top = ButtonName1(H).Top
                    ButtonName5(H).Top = ButtonName1(H).Top
                    ButtonName6(H).Top = ButtonName1(H).Top
                    ButtonName7(H).Top = ButtonName1(H).Top
            End Select
        Next H

        ' Tab order runs through the pages one after another, without restarting at zero.
        ' ButtonName1 gets 0 to 22, ButtonName2 starts at 23, and ButtonName7 ends at 160.
        IntTabIndex = 0
        '本社データ入力メニュー
        For H = 0 To UBound(ButtonName1)
            ButtonName1(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next

        For H = 0 To UBound(ButtonName2)
            ButtonName2(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next
        For H = 0 To UBound(ButtonName3)
            ButtonName3(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next
        For H = 0 To UBound(ButtonName4)
            ButtonName4(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next

        For H = 0 To UBound(ButtonName5)
            ButtonName5(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next

        For H = 0 To UBound(ButtonName6)
            ButtonName6(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next

        For H = 0 To UBound(ButtonName7)
            ButtonName7(H).TabIndex = IntTabIndex
            IntTabIndex = IntTabIndex + 1
        Next

        ' The last cell on every page becomes the red, bold F12 exit button. The expiry code below
        ' leaves this cell enabled so the user can still quit.
        ButtonName1(IntMax).Text = "F12:終了"
        ButtonName2(IntMax).Text = "F12:終了"
        ButtonName3(IntMax).Text = "F12:終了"
        ButtonName4(IntMax).Text = "F12:終了"
        ButtonName5(IntMax).Text = "F12:終了"
        ButtonName6(IntMax).Text = "F12:終了"
        ButtonName7(IntMax).Text = "F12:終了"

        ButtonName1(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName2(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName3(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName4(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName5(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName6(IntMax).ForeColor = System.Drawing.Color.Red
        ButtonName7(IntMax).ForeColor = System.Drawing.Color.Red

        ButtonName1(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName2(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName3(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName4(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName5(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName6(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)
        ButtonName7(IntMax).Font = New Font("ＭＳ Ｐゴシック", 14, FontStyle.Bold)

        '定形ツールチップ表示
        ToolTip1.SetToolTip(ButtonName1(0), "車販見積データ作成 " + "車販見積データを最初から入力作成します。")
        ToolTip1.SetToolTip(ButtonName1(1), "車販見積データ作成 " + "車販見積データを作成済みの車販データからコピー作成します。")
        ' Buttons that get a two-line caption with a key hint also get their font set again after
        ' the text, which overrides the default 11-point font given in the layout loop.
        ButtonName1(2).Text = "車販見積データ変更" + vbNewLine + "(F2)"
        ToolTip1.SetToolTip(ButtonName1(2), "車販見積データ変更 " + "作成済の車販見積データを変更します。")
        ButtonName1(2).Font = New Font("ＭＳ 明朝", 12, FontStyle.Regular)

        ToolTip1.SetToolTip(ButtonName1(3), "車販注文データ入力 " + "車販注文データを最初から入力作成します。")
        ToolTip1.SetToolTip(ButtonName1(4), "車販注文データ入力 " + "作成済の車販の見積データを選択し注文データにします。")
        ToolTip1.SetToolTip(ButtonName1(5), "車販注文データ作成 " + "車販注文データを作成済みの車販データからコピー作成します。")
        ButtonName1(6).Text = "車販注文データ変更" + vbNewLine + "(F4)"
        ToolTip1.SetToolTip(ButtonName1(6), "車販注文データ変更 " + "車販の注文データを変更します。")
        ButtonName1(6).Font = New Font("ＭＳ 明朝", 12, FontStyle.Regular)

        ' Cells that get no text here (such as ButtonName1(22) and some ButtonName4, ButtonName5
        ' and ButtonName7 cells) keep the empty caption from the layout loop, unless they are the
        ' exit cell.
        ButtonName1(7).Text = "SHIFT+F4:" + "車販入金管理"

        ButtonName1(8).Text = "販売･整備見積作成" + vbNewLine + "(F5)"
        ToolTip1.SetToolTip(ButtonName1(8), "販売･整備見積作成 " + "販売・整備の見積データを作成します。")

        ButtonName1(9).Text = "販売･整備見積変更" + vbNewLine + "(SHIFT+F5)"
        ToolTip1.SetToolTip(ButtonName1(9), "販売･整備見積変更 " + "作成済の販売・整備の見積データを変更します。")

        ButtonName1(10).Text = "販売･整備受注入力" + vbNewLine + "(F6)"
        ' The tooltip continuation lines use full-width spaces so the wrapped text lines up under
        ' the description rather than under the title.
        ToolTip1.SetToolTip(ButtonName1(10), "販売･整備受注入力 " + "作成済の販売・整備の見積データを選択し受注データにします。" + vbNewLine + _
                                "　　　　　　　　　" + "または直接受注データを作成する事もできます。")
        ButtonName1(11).Text = "販売･整備受注変更" + vbNewLine + "(SHIFT+F6)"
        ToolTip1.SetToolTip(ButtonName1(11), "販売･整備受注変更 " + "作成済の販売・整備の受注データを変更します")

        ButtonName1(12).Text = "販売･整備売上入力" + vbNewLine + "(F7)"
        ToolTip1.SetToolTip(ButtonName1(12), "販売･整備売上入力 " + "作成済の販売・整備の受注データを選択し売上データにします。" + vbNewLine + _
                                "　　　　　　　　　" + "または直接売上データを作成する事もできます。")
        ButtonName1(13).Text = "販売･整備売上変更" + vbNewLine + "(SHIFT+F7)"
        ToolTip1.SetToolTip(ButtonName1(13), "販売･整備売上変更 " + "作成済の販売・整備の売上データを変更します")

        ButtonName1(14).Text = "販売･整備入金入力" + vbNewLine + "(F8)"
        ToolTip1.SetToolTip(ButtonName1(14), "販売･整備入金入力 " + "作成済の販売・整備の受注データを選択し入金入力します。" + vbNewLine + _
                                "　　　　　　　　　" + "但し、対象データは請求区分が「発生都度請求」かまたは" + vbNewLine + _
                                "　　　　　　　　　　　　　　　　　　" + "請求区分が「請求先マスタ」で" + vbNewLine + _
                                "　　　　　　　　　　　　　　　　　　" + "請求先の請求区分が「発生都度請求」のデータです。")
        ButtonName1(15).Text = "販売･整備入金変更" + vbNewLine + "(SHIFT+F8)"
        ToolTip1.SetToolTip(ButtonName1(15), "販売･整備入金変更 " + "入金完了済の販売・整備の入金完了データを選択し入金入力の変更をします。" + vbNewLine + _
                               "　　　　　　　　　" + "但し、対象データは請求区分が「発生都度請求」かまたは" + vbNewLine + _
                               "　　　　　　　　　　　　　　　　　　" + "請求区分が「請求先マスタ」で" + vbNewLine + _
                               "　　　　　　　　　　　　　　　　　　" + "請求先の請求区分が「発生都度請求」で" + vbNewLine + _
                               "　　　　　　　　　　　　　　　　　　" + "入金完了のデータです。")

        ButtonName1(16).Text = "郵便番号辞書照会" + vbNewLine + "(F9)"
        ButtonName1(17).Text = "重量税照会" + vbNewLine + "(SHIFT+F9)"

        ButtonName1(18).Text = "リサイクルシステム" + vbNewLine + "サイト (F10)"
        ButtonName1(19).Text = "お問合せ" + vbNewLine + "(SHIFT+F10)"

        ButtonName1(20).Text = "オフラインヘルプ" + vbNewLine + "(F11)"
        ButtonName1(21).Text = "オンラインヘルプ" + vbNewLine + "(SHIFT+F11)"

        ButtonName2(0).Text = "印刷帳票類余白設定" + vbNewLine + "(F1)"
        ButtonName2(1).Text = "車販見積書・注文書出力詳細" + vbNewLine + "及び 初期値等設定(SHIFT+F1)"
        ButtonName2(1).Font = New Font("ＭＳ 明朝", 9, FontStyle.Regular)
        '
        ButtonName2(2).Text = "社名出力体裁設定" + vbNewLine + "(車販見積書白紙)(F2)"
        ButtonName2(3).Text = "社名出力体裁設定" + vbNewLine + "(車販見積書専用用紙)(SHIFT+F2)"
        ButtonName2(3).Font = New Font("ＭＳ 明朝", 9, FontStyle.Regular)
        '
        ButtonName2(4).Text = "社名出力体裁設定" + vbNewLine + "(車販注文書白紙)(F3)"
        ButtonName2(5).Text = "社名出力体裁設定" + vbNewLine + "(車販注文書専用用紙)(SHIFT+F3)"
        ButtonName2(5).Font = New Font("ＭＳ 明朝", 9, FontStyle.Regular)

        ButtonName2(6).Text = "自動車税額設定" + vbNewLine + "(F4)"
        ButtonName2(7).Text = "自賠責データ設定" + vbNewLine + "(SHIFT+F4)"

        ButtonName2(8).Text = "陸運局設定" + vbNewLine + "(F5)"
        ButtonName2(9).Text = "付属品設定" + vbNewLine + "(SHIFT+F5)"
        '
        ButtonName2(10).Text = "装備品種類設定" + vbNewLine + "(F6)"
        ButtonName2(11).Text = "排気量単位設定" + vbNewLine + "(SHIFT+F6)"

        ButtonName2(12).Text = "変速器設定" + vbNewLine + "(F7)"
        ButtonName2(13).Text = "割賦手数料設定" + vbNewLine + "(SHIFT+F7)"

        ButtonName2(14).Text = "任意保険種類設定" + vbNewLine + "(F8)"
        ButtonName2(15).Text = "任意保険運転者限定種類設定" + vbNewLine + "(SHIFT+F8)"
        ButtonName2(15).Font = New Font("ＭＳ 明朝", 10, FontStyle.Regular)

        ' This caption, unlike its neighbours, carries no key hint.
        ButtonName2(16).Text = "車名・車種設定"
        ButtonName2(17).Text = "重量税設定" + vbNewLine + "(SHIFT+F9)"

        '
        ButtonName2(18).Text = "諸経費既定値設定" + vbNewLine + "(F10)"
        ButtonName2(19).Text = ""

        ButtonName2(20).Text = "仕入車両設定" + vbNewLine + "(F11)"                  '8.2.6 半角カナ対応
        ButtonName2(21).Text = "自賠責データ取込" + vbNewLine + "(SHIFT+F11)"

        ' The first assignment is overwritten at once by the next line, so only the second caption
        ' shows.
        ButtonName3(0).Text = ""
        ButtonName3(0).Text = "社名出力体裁設定" + vbNewLine + "(整備用)(F1)"
        ToolTip1.SetToolTip(ButtonName3(0), "販売・整備関係の整備用" + vbNewLine + _
                                         "見積・請求・納品書の" + vbNewLine + _
                                         "社名出力体裁等の設定をします。")

        ButtonName3(1).Text = ""
        ButtonName3(2).Text = "社名出力体裁設定" + vbNewLine + "(一般用)(F2)"
        ToolTip1.SetToolTip(ButtonName3(2), "販売・整備関係の一般用" + vbNewLine + _
                                         "見積・請求・納品書の" + vbNewLine + _
                                         "社名出力体裁等の設定をします。")
        ButtonName3(3).Text = ""

        ButtonName3(4).Text = "社名出力体裁設定" + vbNewLine + "(一般用車付)(F3)"
        ToolTip1.SetToolTip(ButtonName3(4), "販売・整備関係の一般用車付" + vbNewLine + _
                                         "見積・請求・納品書の" + vbNewLine + _
                                         "社名出力体裁等の設定をします。")
        ButtonName3(5).Text = ""
        ButtonName3(6).Text = ""
        ButtonName3(7).Text = ""

        ButtonName3(8).Text = "販売品マスタ設定" + vbNewLine + "(F5)"
        ButtonName3(9).Text = "販売品マスタ分類２設定" + vbNewLine + "(SHIFT+F5)"
        ButtonName3(9).Font = New Font("ＭＳ 明朝", 9, FontStyle.Regular)
        ButtonName3(10).Text = "単位マスタ設定" + vbNewLine + "(F6)"
        ButtonName3(11).Text = ""
        ButtonName3(12).Text = "顧客マスタ設定" + vbNewLine + "(F7)"
        ButtonName3(13).Text = ""
        ButtonName3(13).Text = ""
        ButtonName3(14).Text = "顧客車両設定" + vbNewLine + "(F8)"
        ButtonName3(15).Text = ""
        ButtonName3(16).Text = "担当者設定" + vbNewLine + "(F9)"
        ButtonName3(17).Text = ""
        ButtonName3(18).Text = "社名住所設定" + vbNewLine + "(F10)"
        ButtonName3(19).Text = ""
        ButtonName3(20).Text = "消費税等設定" + vbNewLine + "(F11)"
        ButtonName3(21).Text = "排気量予備要否設定" + vbNewLine + "(SHIFT+F11)"

        ButtonName4(0).Text = "車販データ照会" + vbNewLine + "(F1)"
        ButtonName4(1).Text = ""
        ButtonName4(2).Text = "販売データ照会" + vbNewLine + "(F2)"

        ButtonName4(3).Text = ""
        '
        ButtonName4(4).Text = ""
        ButtonName4(5).Text = ""
        '
        ButtonName4(6).Text = ""
        ButtonName4(7).Text = ""

        '
        ButtonName4(8).Text = "買取契約書作成・出力" + vbNewLine + "(F5)"

        '
        ButtonName4(10).Text = "古物台帳作成・出力" + vbNewLine + "(F6)"
        ToolTip1.SetToolTip(ButtonName4(10), "古物台帳作成・出力")

        ButtonName5(0).Text = "一括請求データ 請求出力" + vbNewLine + "(F1)"
        ButtonName5(1).Text = ""
        ButtonName5(2).Text = "一括請求データ 請求取消" + vbNewLine + "(F2)"
        ButtonName5(3).Text = ""
        ButtonName5(4).Text = "一括請求データ 入金入力" + vbNewLine + "(F3)"
        ButtonName5(5).Text = ""
        ButtonName5(6).Text = "一括請求データ 残額調整" + vbNewLine + "(F4)"
        ButtonName5(7).Text = ""
        ButtonName5(8).Text = "一括請求売掛データ一覧" + vbNewLine + "(F5)"
        ButtonName5(9).Text = ""
        ButtonName5(10).Text = "一括請求入金データ一覧" + vbNewLine + "(F6)"

        ButtonName5(16).Text = "社名出力体裁設定" + vbNewLine + "(一括請求関係)(F9)"

        ButtonName6(0).Text = "バージョンアップジョブ起動" + vbNewLine + "(F1)"
        ButtonName6(0).Font = New Font("ＭＳ 明朝", 10, FontStyle.Regular)
        ButtonName6(1).Text = "郵便番号辞書更新" + vbNewLine + "(SHIFT+F1)"
        ButtonName6(2).Text = "バージョンリスト作成" + vbNewLine + "(F2)"

        ButtonName6(3).Text = ""
        ButtonName6(4).Text = ""
        ButtonName6(5).Text = ""
        ButtonName6(6).Text = ""
        ButtonName6(7).Text = ""

        ButtonName6(8).Text = "ライセンス情報" + vbNewLine + "(F5)"

        ButtonName6(9).Text = "ライセンス設定" + vbNewLine + "(SHIFT+F5)"

        ButtonName6(10).Text = ""
        ButtonName6(11).Text = ""

        ButtonName6(12).Text = "データベースバックアップ" + vbNewLine + "(F7)"
        ButtonName6(12).Font = New Font("ＭＳ 明朝", 10, FontStyle.Regular)
        ToolTip1.SetToolTip(ButtonName6(12), "運用中のデータベースファイルをバックアップします。")

        ButtonName6(13).Text = "バックアップデータベース戻し" + vbNewLine + "(SHIFT+F7)"
        ButtonName6(13).Font = New Font("ＭＳ 明朝", 9, FontStyle.Regular)
        ToolTip1.SetToolTip(ButtonName6(13), "バックアップしたデータベースを運用中のデータベースファイルにします。")

        ButtonName6(14).Text = ""
        ButtonName6(15).Text = "旧データ削除" + vbNewLine + "(SHIFT+F8)"
        ToolTip1.SetToolTip(ButtonName6(15), "車販データの売上日付や販売・整備データの入金完了日付が古い" +
                                                "データをテキストファイルに出力して削除します。")
        ButtonName6(16).Text = "データベース最適化" + vbNewLine + "(F9)"
        ToolTip1.SetToolTip(ButtonName6(16), "最適化する事でレスポンス（応答速度）の改善やデータベースが破損した時の修復を行います。")

        ButtonName6(17).Text = ""
        ButtonName6(18).Text = ""
        ButtonName6(19).Text = "郵便番号初期表示設定" + vbNewLine + "(SHIFT+F10)"
        ToolTip1.SetToolTip(ButtonName6(19), "郵便番号辞書画面の初期表示の都道府県または市区町村を設定します。")

        ButtonName6(20).Text = ""
        ButtonName6(21).Text = "データベース指定" + vbNewLine + "(SHIFT+F11)"
        ToolTip1.SetToolTip(ButtonName6(21), "運用するデータベースの場所を指定します。")

        ButtonName7(0).Text = "在庫入出庫入力" + vbNewLine + "(F1)"
        ButtonName7(2).Text = "在庫照会" + vbNewLine + "(F2)"
        ButtonName7(4).Text = "在庫入出庫履歴照会" + vbNewLine + "(F3)"
        ButtonName7(21).Text = "在庫移動データ取込" + vbNewLine + "(SHIFT+F11)"
        ToolTip1.SetToolTip(ButtonName7(21), "テキストファイルで作成した在庫移動データを" +
                                               "取込んで在庫に反映します。")

        ' The temporary working file is copied from its source before any database work. If the
        ' copy fails, the load stops and closes the form without setting ObjBlnNoCheckEnd, unlike
        ' the missing-file aborts below.
        Ret = P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, True)
        If Ret = False Then
            Call S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Call Me.Close()
            Exit Sub
        End If

        'プログラムの存在チェック S6
        StrDir = Dir(PubStrCurrentPath + "CP8DB011.exe", vbNormal)

        If StrDir = "" Then

            'ログをとる
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, "環境ファイル無し 処理を中止します。(*11)", False)
            Call S_MsgBox("環境ファイル無し " + vbNewLine + "処理を中止します。(*11)" + vbNewLine + "E011", "S", 1)

            ' ObjBlnNoCheckEnd is set just before this close and before most of the later fatal
            ' closes.
            ObjBlnNoCheckEnd = True
            Call Me.Close()
            Exit Sub
        End If

        'プログラムの存在チェック S7
        StrDir = Dir(PubStrCurrentPath + "CP8GETE2.dll", vbNormal)

        If StrDir = "" Then

            'ログをとる
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, Me.ToString + ":" + "環境ファイル無し 処理を中止します。(*1) E001", False)

            ' PubStrCtrl001 and PubStrLogMemo act as parameters for S_PutLogCP8DB011Control. They
            ' must be set before each call, and they are overwritten each time, with "ER" marking
            ' an error and "S" a normal start.
            PubStrCtrl001 = "ER"
            PubStrLogMemo = Me.ToString + ":" + "環境ファイル無し 処理を中止します。(*1) E001"

            'メニューリンクログ書込み
            Call S_PutLogCP8DB011Control()

            Call S_MsgBox("環境ファイル無し " + vbNewLine + "処理を中止します。(*1)" + vbNewLine + "E001", "S", 1)
            ObjBlnNoCheckEnd = True
            Call Me.Close()
            Exit Sub
        End If

        'プログラムの存在チェック S7
        StrDir = Dir(PubStrCurrentPath + "CP8GETNTP.dll", vbNormal)

        If StrDir = "" Then

            'ログをとる
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, Me.ToString + ":" + "環境ファイル無し 処理を中止します。(*2) E002", False)

            PubStrCtrl001 = "ER"
            PubStrLogMemo = Me.ToString + ":" + "環境ファイル無し 処理を中止します。(*2) E002"

            'メニューリンクログ書込み
            Call S_PutLogCP8DB011Control()

            Call S_MsgBox("環境ファイル無し " + vbNewLine + "処理を中止します。(*2)" + vbNewLine + "E002", "S", 1)
            ObjBlnNoCheckEnd = True
            Call Me.Close()
            Exit Sub
        End If

        'タイトルバーの製品名を表示
        If P_GetUserInformation() = False Then
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                         Me.ToString + ":" + "ユーザ情報取得失敗 評価版として機能します。" + _
                                                         "PubBlnDemo=" + CStr(PubBlnDemo), False)
            PubStrCtrl001 = "ER"
            PubStrLogMemo = Me.ToString + ":" + "ユーザ情報取得失敗 評価版として機能します。"

            'メニューリンクログ書込み
            Call S_PutLogCP8DB011Control()
            Call S_MsgBox("ユーザ情報取得失敗" + vbNewLine + "評価版として機能します。", "S", 1)
        Else
            If PubBlnDemo = True Then
                Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                             "ユーザ情報取得成功 BUT 評価版" + _
                                                             " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                             " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                             " PubBlnDemo=" + CStr(PubBlnDemo), False)
            Else
                Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                             "ユーザ情報取得成功 製品版" + _
                                                             " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                             " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                             " PubBlnDemo=" + CStr(PubBlnDemo), False)

                ' PubBlnGetPrgE3 was reset at the start of this method, so a True value here can
                ' only come from the user-information step just above.
                If PubBlnGetPrgE3 = True Then
                    PubStrCtrl001 = "*"
                    PubStrLogMemo = "CP8GETE3.exe:GetE3"
                    'メニューリンクログ書込み
                    Call S_PutLogCP8DB011Control()
                End If
            End If
        End If


        If PubBlnDemo = True Then
            txtInfo.Text = txtInfo.Text + vbNewLine + "評価版です。"
        End If

        '初期値はなし
        Me.lblLicenseInfo.Text = ""

        'メニュー画面移動時には間にOpening画面を挟む。
        'ログインユーザー,自動化処理系表示処理とする。

        Dim StrBuf As String

        ' N002 is read from the product's own section, "SystemKbRL_Japan" plus the registry key. A
        ' missing entry gives "0".
        StrBuf = P_IniRead(PubStrCurrentPath + "Environ.ini", _
                           "SystemKbRL_Japan" + PubStrRegKey2, "N002", "0")

        If StrBuf = "0" Then
            StrBuf = "0"
        Else
            ' A stored value is decoded, and full-width characters are narrowed so full-width
            ' digits pass IsNumeric. Anything that is still not numeric falls back to "0".
            StrBuf = StrConv(P_StringDecode(StrBuf), VbStrConv.Narrow)
            If IsNumeric(StrBuf) = False Then
                StrBuf = "0"
            End If
        End If


        ' The stored number is mapped to a band value passed to P_GetNtpDayTime: up to 20 gives 2,
        ' 21 to 30 gives 5, 31 to 60 gives 10, and 61 or more gives 15. A fraction between bands,
        ' such as 20.5, matches no case and leaves IntTabIndex at 161 from the tab-order loops.
        Select Case CDbl(StrBuf)
            Case Is <= 20
                IntTabIndex = 2
            Case 21 To 30
                IntTabIndex = 5
            Case 31 To 60
                IntTabIndex = 10
            Case Is >= 61
                IntTabIndex = 15
        End Select

        ' BlnWork3 records whether a network time was obtained. It decides the "internet
        ' connection" line in the information text.
        BlnWork3 = True
        ' The local clock is the starting value of PubStrNtpDateTime. P_GetNtpDayTimeAfterProc
        ' then works from it, and PubStrTodayForCheck is derived from the result in date format 0.
        PubStrNtpDateTime = P_GetDayOfNow(1)
        Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                     "P_GetNtpDayTimeAfterProc ERROR" + _
                                                     " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                     " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                     " PubBlnDemo=" + CStr(PubBlnDemo), False)
        Call P_GetNtpDayTimeAfterProc()
        PubStrTodayForCheck = P_DateFormat2(PubStrNtpDateTime, 0)
        'NTP CLASS呼出により, PubStrNtpDatTime を書き換える
        If BlnWork3 = False Then  'インターネット接続失敗時のみまず試す。
            Dim readForWorkOnly As Boolean = False
            ' Any exception from the availability check is swallowed, which leaves readForWorkOnly
            ' False so the later attempts are skipped.
            Try
                readForWorkOnly = System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
            Catch ex As Exception
                'No handling and no logging required if we failed to determine that.
            End Try
            If readForWorkOnly Then
                If P_CheckSqlDB() = True Then
                    Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                               "P_CheckSqlDB 成功" + _
                                               " PubStr_UseFinish=" + PubStr_UseFinish + _
                                               " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                               " PubBlnDemo=" + CStr(PubBlnDemo), False)
                    ' PubClnSqlDatabaseConnection records the SQL check result for other modules:
                    ' True on success, False on failure.
                    PubClnSqlDatabaseConnection = True
                    If P_GetNt2DayTime() = True Then
                        Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                                 "P_GetNt2DayTime 成功" + _
                                                                 " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                                 " P_GetDayOfNow(0)=" + P_GetDayOfNow(0), False)
                        BlnWork3 = True
                        If P_GetNtpDayTimeAfterProc() = False Then
                            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                                     "P_GetNtpDayTimeAfterProc ERROR" + _
                                                                     " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                                     " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                                     " PubBlnDemo=" + CStr(PubBlnDemo), False)
                        End If
                        ' Each successful time source is followed by P_GetNtpDayTimeAfterProc and
                        ' a fresh PubStrTodayForCheck. A failure to post-process is only logged,
                        ' and the date is still taken from PubStrNtpDateTime.
                        PubStrTodayForCheck = P_DateFormat2(PubStrNtpDateTime, 0)
                    Else
                        If P_GetNtpDayTime(IntTabIndex) = True Then
                            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                                     "P_GetNtpDayTime 成功" + _
                                                                     " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                                     " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                                     " PubBlnDemo=" + CStr(PubBlnDemo), False)
                            BlnWork3 = True
                            If P_GetNtpDayTimeAfterProc() = False Then
                                Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                                         "P_GetNtpDayTimeAfterProc 失敗" + _
                                                                         " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                                         " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                                         " PubBlnDemo=" + CStr(PubBlnDemo), False)
                            End If
                            PubStrTodayForCheck = P_DateFormat2(PubStrNtpDateTime, 0)
                        Else
                            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                                     "P_GetNtpDayTime 失敗" + _
                                                                     " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                                     " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                                     " PubBlnDemo=" + CStr(PubBlnDemo), False)
                            BlnWork3 = False
                            ' When every network source fails, the check date falls back to the
                            ' local clock in format 0.
                            PubStrTodayForCheck = P_GetDayOfNow(0)
                        End If
                    End If
                Else
                    Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                               "P_CheckSqlDB ERROR" + _
                                               " PubStr_UseFinish=" + PubStr_UseFinish + _
                                               " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                               " PubBlnDemo=" + CStr(PubBlnDemo), False)
                    PubClnSqlDatabaseConnection = False
                    BlnWork3 = False
                    PubStrTodayForCheck = P_GetDayOfNow(0)
                End If
            End If
        End If


        ' The licence period check uses PubStrTodayForCheck, so it sees the network-derived date
        ' when one was obtained and the local date otherwise.
        Call S_InformationLimitCP8DBonly(PubStrTodayForCheck)

        Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                             "after S_InformationLimitCP8DBonly" + _
                                             " PubStr_UseFinish=" + PubStr_UseFinish + _
                                             " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                             " PubBlnDemo=" + CStr(PubBlnDemo), False)

        ' The user names, product id and program path are written encoded to the product section
        ' on every start. This refreshes the stored copies from the values P_GetUserInformation
        ' loaded.
        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "X011", _
                        P_StringEncode(PubStr_UserName1))  '文字コード変換して書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "X012", _
                        P_StringEncode(PubStr_UserName2))  '文字コード変換して書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "A010", _
                        P_StringEncode(PubStr_ProductID))  '文字コード変換して書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "PrgmP", _
                        P_StringEncode(PubStrCurrentPath))  '文字コード変換して書込み

        ' The program version is stored twice: plainly under PrgmV and encoded under X010.
        StrBuf = P_GetVersion(1)
        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "PrgmV", StrBuf)  ' 末尾CP8DB.exeバージョン書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "X010", _
                        P_StringEncode(StrBuf))  '文字コード変換して書込み CP8DB.exeバージョン書込み

        ' N003 to N005 hold today's local date alone, the date followed by the first user name,
        ' and the first user name followed by the date, each encoded.
        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "N003", _
                        P_StringEncode(P_GetDayOfNow(0)))  '文字コード変換して書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "N004", _
                        P_StringEncode(P_GetDayOfNow(0) + PubStr_UserName1))  '文字コード変換して書込み

        Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                        "SystemKbRL_Japan" + PubStrRegKey2, "N005", _
                        P_StringEncode(PubStr_UserName1 + P_GetDayOfNow(0)))  '文字コード変換して書込み

        'ライセンス2(C)
        '使用期間制限
        StrBuf = P_IniRead(PubStrCurrentPath + "2Environ.ini", "SystemKbRL_Japan" + PubStrRegKey2, "98545012487958", "X")
        If Trim(StrBuf + "") = "X" Then
            Call P_IniWrite(PubStrCurrentPath + "2Environ.ini", "SystemKbRL_Japan" + PubStrRegKey2, "98545012487958", _
                            P_StringEncode(P_GetDayOfNow(1)))  '文字コード変換して書込み
        Else
            'すでに格納されているはず。
        End If

        'データフォルダ参照
        If Dir(PubStrDataPath + "AllData.mdb", vbNormal) = "" Then
            'カレント直下にデータファイルがあればそこを参照。
            If Dir(PubStrCurrentPath + "Data\" + "AllData.mdb", vbNormal) <> "" Then
                PubStrDataPath = PubStrCurrentPath + "Data\"
                If P_IniWrite(PubStrCurrentPath + "Environ.ini", "AllData.mdb", "DB", PubStrCurrentPath + "Data\") Then
                End If
            Else
                ' A database that cannot be found is reported but not treated as fatal here. The
                ' open step that follows is what stops the load.
                PubStrCtrl001 = "ER"
                PubStrLogMemo = Me.ToString + ":" + "データベースファイルが見つかりません。"

                'メニューリンクログ書込み
                Call S_PutLogCP8DB011Control()

                Call S_MsgBox("データベースファイルが見つかりません。" + vbNewLine + _
                              "「ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定」メニューの" + vbNewLine + _
                              "「データベース指定」で" + vbNewLine + _
                              "運用するデータベースを指定して下さい。", "S", 1)
            End If
        End If

        ' BlnWork1 and BlnWork2 record which databases this method opened itself, so only those
        ' are closed again before the menu is shown. When the open-mode flag is True, the open is
        ' skipped and the flag stays False.
        BlnWork1 = False
        If PubBlnOpenModeData = False Then 'ODBCモードの時OPEN 時にしない
            If P_JetMdbOpenDataMDB() = False Then 'MDB-DBOPEN
                PubStrCtrl001 = "ER"
                PubStrLogMemo = Me.ToString + ":" + "データベースOPENエラー 処理を中止します。"
                'メニューリンクログ書込み
                Call S_PutLogCP8DB011Control()
                Call S_MsgBox("データベースOPENエラー" + vbNewLine + "処理を中止します。", "S", 1)
                ObjBlnNoCheckEnd = True
                Call Me.Close()
                Exit Sub
            End If
            BlnWork1 = True
        End If

        BlnWork2 = False
        If PubBlnOpenModeTemp1 = False Then 'ODBCモードの時OPEN 時にしない
            If P_JetMdbOpenTempMdb1() = False Then 'MDB-TMPDBOPEN
                PubStrCtrl001 = "ER"
                PubStrLogMemo = Me.ToString + ":" + "TEMP1データベースOPENエラー 処理を中止します。"
                'メニューリンクログ書込み
                Call S_PutLogCP8DB011Control()
                Call S_MsgBox("TEMP1データベースOPENエラー" + vbNewLine + "処理を中止します。", "S", 1)
                ' On a failed TEMP1 open, the main database is closed only if it was opened above,
                ' and the method leaves without closing the form.
                If BlnWork1 = True Then
                    Call S_JetMdbCloseDataMdb() 'MDB-DBCLOSE
                End If
                Exit Sub
            End If
            BlnWork2 = True
        End If

        ' Table and layout check failures are reported with an "I" message and the load goes on.
        ' The print database is checked only when PrtData.mdb exists in the data folder.
        If AP_CheckMdbTableAndLayout() = False Then
            PubStrCtrl001 = "ER"
            PubStrLogMemo = Me.ToString + ":" + "テーブルチェック失敗 1"

            'メニューリンクログ書込み
            Call S_PutLogCP8DB011Control()

            Call S_MsgBox("テーブルチェック失敗", "I", 1)
        End If

        If Dir(PubStrDataPath + "PrtData.mdb", vbNormal) <> "" Then
            If AP_PRT_CheckMdbTableAndLayout() = False Then
                PubStrCtrl001 = "ER"
                PubStrLogMemo = Me.ToString + ":" + "テーブルチェック失敗 2"

                'メニューリンクログ書込み
                Call S_PutLogCP8DB011Control()

                Call S_MsgBox("テーブルチェック失敗 2", "I", 1)
            End If
        End If

        ' The licence block is built in StrBuf and appended to the information text in one step.
        ' The Space(16) lines indent the follow-on address lines under the first value.
        StrBuf = ""
        StrBuf = StrBuf + "<ライセンス先>"
        StrBuf = StrBuf + Space(2) + PubStr_UserName1_2 + vbNewLine
        ' Adding a space before Trim guards against Nothing, so the second licence name line
        ' appears only when it holds something other than blanks.
        If Trim(PubStr_UserName2_2 + Space(1)) <> "" Then
            StrBuf = StrBuf + Space(16) + PubStr_UserName2_2 + vbNewLine
        End If

        StrBuf = StrBuf + Space(16) + PubStr_PostNo_2 + vbNewLine
        StrBuf = StrBuf + Space(16) + PubStr_Pref_2 + PubStr_City_2 + vbNewLine

        StrBuf = StrBuf + "<ライセンス期間>"
        StrBuf = StrBuf + Space(2) + _
                 P_DateFormatFrmYYYYMMDD(PubStr_UseStart_2) + "～" + _
                 P_DateFormatFrmYYYYMMDD(PubStr_UseFinish_2) + vbNewLine

        StrBuf = StrBuf + "<プロダクトID>"
        StrBuf = StrBuf + Space(2) + PubStr_ProductID + vbNewLine

        If BlnWork3 = True Then
            StrBuf = StrBuf + "<インターネット接続>" + Space(2) + "成功" + vbNewLine
        End If

        StrBuf = StrBuf + "<運用データベース>" + vbNewLine
        StrBuf = StrBuf + Space(2) + PubStrDataPath + "AllData.mdb" + vbNewLine
        ' The version lookups run while the databases opened above are still open, before they are
        ' closed further down.
        StrBuf = StrBuf + "<データベースバージョン A>" + Space(2) + P_GetTransDataBaseVersion(True) + vbNewLine
        StrBuf = StrBuf + "<データベースバージョン P>" + Space(2) + P_GetTransDataBaseVersionPRT(True) + vbNewLine
        StrBuf = StrBuf + "<データベースバージョン Z>" + Space(2) + P_GetTransDataBaseVersionZ(True) + vbNewLine
        StrBuf = StrBuf + "<TEMP1バージョン>" + Space(2) + P_GetTransTmpDataBaseVersion1() + vbNewLine


        StrBuf = StrBuf + "<製品名>" + Space(2) + PubStrSeihinNmJ1 + vbNewLine
        StrBuf = StrBuf + Space(10) + PubStrSeihinNmJ2 + "(" + PubStrSeihinNmE1 + ")" + vbNewLine
        StrBuf = StrBuf + "<開発・販売・著作>"
        StrBuf = StrBuf + Space(2) + _
                 "サンプル工房有限会社" + _
                 Space(2) + _
                "SyriVan Limited Company"

        txtInfo.Text = txtInfo.Text + vbNewLine + StrBuf

        'ログ書込み i.001
        Call P_GlobalMenuControlStart("GET_NEWEST_VERSION", Me)
        PubStrCtrl001 = "S"
        PubStrLogMemo = ""
        'メニューリンクログ書込み
        Call S_PutLogCP8DB011Control()

        '最新リリースを取得 
        ReDim StrVerSplit(4)
        For H = 1 To UBound(StrVerSplit)
            StrVerSplit(H) = P_IniRead(PubStrCurrentPath + "Environ.ini", "NewestVersion", H, "X")
        Next
        StrVerSplit(0) = ""
        ' Each numeric part becomes three digits, and any other part becomes "xxx". For example,
        ' 8, 2, 10, 1 gives "008002010001", while a missing key gives "xxx" and makes the whole
        ' string non-numeric.
        For H = 1 To UBound(StrVerSplit)
            If IsNumeric(Trim(StrVerSplit(H) + "")) = True Then
                StrVerSplit(0) = StrVerSplit(0) + P_NumFormatVB(Trim(StrVerSplit(H) + ""), "000")
            Else
                StrVerSplit(0) = StrVerSplit(0) + "xxx"
            End If
        Next
        If IsNumeric(StrVerSplit(0)) = True Then 'X:Environ.iniなし 数値です。
            StrBuf = P_GetVersion(1)

            ' The versions are compared as strings. Because every part is padded to three digits,
            ' equal-length strings sort the same as the numbers do, so "008002010001" is greater
            ' than "008002009005".
            If StrVerSplit(0) > StrBuf Then
                txtInfo.Text = "※バージョンアップをお勧めします 最新バージョンはVer. " + CStr(Int(StrVerSplit(1))) + "." + CStr(Int(StrVerSplit(2))) + "." + CStr(Int(StrVerSplit(3))) + "." + CStr(Int(StrVerSplit(4))) + "です" + vbNewLine + txtInfo.Text
                txtInfo.BackColor = Color.LightPink
            End If
        End If

        ' Only the databases this method opened are closed, so the menu starts with them closed.
        If BlnWork1 = True Then
            Call S_JetMdbCloseDataMdb() 'MDB-DBCLOSE
        End If
        If BlnWork2 = True Then
            Call S_JetMdbCloseTempMdb1()   'MDB-DBCLOSE
        End If
        TabControl1.SelectedIndex = 0

        lblTitle.Text = "車販データ メニュー"

        ' This one fixed product id always sets evaluation mode, whatever the user-information
        ' step decided.
        If PubStr_ProductID = "SKCP-0830-4187938-935500" Then
            PubBlnDemo = True
        End If

        '評価版で有る場合は、機能を殺す
        If PubBlnDemo = True Then
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                         "タイトル設定 評価版" + _
                                                         " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                         " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                         " PubBlnDemo=" + CStr(PubBlnDemo), False)
            txtInfo.Text = "<　評　価　版　>" + vbNewLine + txtInfo.Text

            ' The expiry check prefers the date-time from the network step when it is a valid
            ' date, and uses the local date otherwise.
            If P_IsDate(PubStrNtpDateTime) = True Then
                StrBuf = P_DateFormat(0, PubStrNtpDateTime)
            Else
                StrBuf = P_GetDayOfNow(0)
            End If
            If P_CheckHyokabanKigen(StrBuf) = False Then
                Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                             "after P_CheckHyokabanKigen 失敗" + _
                                                             " タイトル設定 評価版" + _
                                                             " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                             " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                             " PubBlnDemo=" + CStr(PubBlnDemo), False)
                PubStrCtrl001 = "ER"
                PubStrLogMemo = Me.Text + ":" + "評価版の使用期限を超過しました。" + "処理を継続できません。"

                'メニューリンクログ書込み
                Call S_PutLogCP8DB011Control()

                TabControl1.SelectedIndex = 6   'TabPage6 はタブの7番目（TabPage7 の後に追加されている）
                Call S_MsgBox("評価版の使用期限を超過しました。" + vbNewLine + "処理を継続できません。", "S", 1)

                ' Each page's loop stops one short of the last index, so the exit button stays
                ' enabled. ButtonName7 is not touched here.
                For H = 0 To UBound(ButtonName1) - 1
                    ButtonName1(H).Enabled = False
                Next

                For H = 0 To UBound(ButtonName2) - 1
                    ButtonName2(H).Enabled = False
                Next

                For H = 0 To UBound(ButtonName3) - 1
                    ButtonName3(H).Enabled = False
                Next

                For H = 0 To UBound(ButtonName4) - 1
                    ButtonName4(H).Enabled = False
                Next

                For H = 0 To UBound(ButtonName5) - 1
                    ButtonName5(H).Enabled = False
                Next

                For H = 0 To UBound(ButtonName6) - 1
                    ' On the management page, cells 8 and 9 (licence information and licence
                    ' settings) stay enabled, so a licence can still be entered after expiry.
                    If H = 8 Or H = 9 Then
                        Continue For
                    End If
                    ButtonName6(H).Enabled = False
                Next
            End If
        Else
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                             "タイトル設定 評価版では無い" + _
                             " PubStr_UseFinish=" + PubStr_UseFinish + _
                             " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                             " PubBlnDemo=" + CStr(PubBlnDemo), False)
            ' Only a non-evaluation start writes "X" under N006.
            Call P_IniWrite(PubStrCurrentPath + "Environ.ini", _
                             "SystemKbRL_Japan" + PubStrRegKey2, "N006", "X")
        End If

        'メニュー画面自体の自動調整      
        Me.Height = 600 * PubDblAdjustFactor
        Me.Width = 800 * PubDblAdjustFactor
        If Trim(lblLicenseInfo.Text + "") <> "" Then
            Me.Width = 818 * PubDblAdjustFactor
        End If

        ' The final scaled size is stored as the minimum window size, so at high resolutions the
        ' window cannot be shrunk below its startup size.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeight = Me.Height
        'ティスプレイの解像度により,
        '広い解像度でウィンドウの幅が狭くならない様に最少幅を決める!


        Me.Visible = True
        ' The menu is shown before the opening screen closes, so there is no moment with neither
        ' window on screen.
        Call f_Opening.Close()

        Me.Focus()

        'ペアプログラムバージョンのチェック
        If Not P_CheckPairPrgVersion(0, True) Then
            Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
                                                      "P_CheckPairPrgVersion 失敗" + _
                                                      " PubStr_UseFinish=" + PubStr_UseFinish + _
                                                      " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
                                                      " PubBlnDemo=" + CStr(PubBlnDemo), False)
            Exit Sub
        End If

        'アレイはクリア
        ButtonName1 = Nothing
        ButtonName2 = Nothing
        ButtonName3 = Nothing
        ButtonName4 = Nothing
        ButtonName5 = Nothing
        ButtonName6 = Nothing
        ButtonName7 = Nothing

        ' The final log entry marks a load that ran to the end.
        Call P_PutTextDataUtility(StrMemo, "Carprint8DB_LOG.TXT", True, True, _
        "From_Load" + " END" + _
        " PubStr_UseFinish=" + PubStr_UseFinish + _
        " P_GetDayOfNow(0)=" + P_GetDayOfNow(0) + _
        " PubBlnDemo=" + CStr(PubBlnDemo), False)
    End Sub


End Class
