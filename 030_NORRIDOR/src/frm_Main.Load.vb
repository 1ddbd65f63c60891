' Runs the main menu form's startup in one pass: it hides the form behind the opening splash, sets
' the product identity globals and lays out five parallel arrays of command buttons into the same
' grid on each tab. It then runs checks in order: the temporary file copy, two required DLL files,
' user information, the network and SQL database, the time source, INI logging, the database
' location and table layout, and the newest-version notice. Later steps read globals that earlier
' steps set, such as PubStrDataPath, PubStrNtpDateTime and the local flag blnFound. A failed temp
' copy, a missing DLL or a failed database open closes the form and leaves early. Otherwise the
' form is sized from the DPI factor, shown, and has buttons disabled for an expired evaluation or
' a missing database.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Environment
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports ComDefine
Imports HHK00000Def

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

	'****************************************************
	'   [機能] メインフォーム ロードイベント
	'   [戻値] 無し
	'****************************************************
	Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Slots 1 to 4 receive the four parts of the newest version read from Environ.ini, and
        ' slot 0 is rebuilt as their zero-padded concatenation for comparison.
        Dim strParam() As String

        '初期処理
        '**** 初期処理その１ ****

        'DPI調整係数の設定
        Call S_SetDpiAdjustmentFactor(CurrentAutoScaleDimensions.Width.ToString())

        ' The main form stays hidden while the splash form is shown. DoEvents lets the splash
        ' paint before the long synchronous startup work below blocks the message loop.
        Me.Visible = False
        f_Opening.Show()
        f_Opening.Activate()
        System.Windows.Forms.Application.DoEvents()

        'プロダクトコード　製品名セット
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'インストール用セットアップファイル作成の際はこの行だけ変更する。
        PubIntProductOfKind = 2

        ' These names reappear in the license and product block appended to txtInfo near the end
        ' of this method.
        PubStrSeihinNmJ1 = "汎用販売管理システム"
        PubStrSeihinNmJ2 = "はん・はん・かん"
        PubStrSeihinNmE1 = "HHK"
        PubStrSeihinNmE2 = ""

        ' This value is appended to "SystemKbRL_Japan" to form the INI section name used by every
        ' P_IniWrite below, giving "SystemKbRL_JapanHHK".
        PubStrRegKey2 = "HHK"

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'バージョン、コピーライト情報の取得
        Me.Text = P_GetVersion(0)

        ' P_GetVersion is called with 0 for the caption, 2 for this display line, and 1 later for
        ' the INI record and the newest-version comparison.
        txtInfo.Text = "<バージョン> " & P_GetVersion(2)

        'キーイベント有効
		Me.KeyPreview = True

		'環境設定ファイル関連のｸﾞﾛｰﾊﾞﾙ変数の初期化
		S_InitializeGlobal()

        ' The assembly name, not a signed-in account, becomes PubStrUserId.
        PubStrUserId = My.Application.Info.AssemblyName

		'タブページの背景色の設定
        TabPage1.BackColor = BackColor
        ' Each tab page takes the form's own background colour so the tabs do not show a different
        ' default colour.
        TabPage2.BackColor = BackColor
        TabPage3.BackColor = BackColor
        TabPage4.BackColor = BackColor
        TabPage5.BackColor = BackColor

		'コマンドボタンを配列にセット
		ObjCmdBtn1(0) = Btn1_01
        ' Each array pairs a plain button at an even index with its "S" partner at the next odd
        ' index. The labels below bind even slots to Fn keys and odd slots to SHIFT+Fn, and index
        ' 22 holds the _12 button that becomes the exit button.
        ObjCmdBtn1(1) = Btn1_01S

        ObjCmdBtn1(2) = Btn1_02
        ObjCmdBtn1(3) = Btn1_02S

        ObjCmdBtn1(4) = Btn1_03
        ObjCmdBtn1(5) = Btn1_03S

        ObjCmdBtn1(6) = Btn1_04
        ObjCmdBtn1(7) = Btn1_04S

        ObjCmdBtn1(8) = Btn1_05
        ObjCmdBtn1(9) = Btn1_05S

        ObjCmdBtn1(10) = Btn1_06
        ObjCmdBtn1(11) = Btn1_06S

        ObjCmdBtn1(12) = Btn1_07
        ObjCmdBtn1(13) = Btn1_07S

        ObjCmdBtn1(14) = Btn1_08
        ObjCmdBtn1(15) = Btn1_08S

        ObjCmdBtn1(16) = Btn1_09
        ObjCmdBtn1(17) = Btn1_09S

        ObjCmdBtn1(18) = Btn1_10
        ObjCmdBtn1(19) = Btn1_10S

        ObjCmdBtn1(20) = Btn1_11
        ObjCmdBtn1(21) = Btn1_11S

        ObjCmdBtn1(22) = Btn1_12

        ' This array follows the same pairing for the second tab's buttons, so index i on every
        ' tab sits at the same grid position.
        ObjCmdBtnN2(0) = BtnN2_01
        ObjCmdBtnN2(1) = BtnN2_01S

        ObjCmdBtnN2(2) = BtnN2_02
        ObjCmdBtnN2(3) = BtnN2_02S

        ObjCmdBtnN2(4) = BtnN2_03
        ObjCmdBtnN2(5) = BtnN2_03S

        ObjCmdBtnN2(6) = BtnN2_04
        ObjCmdBtnN2(7) = BtnN2_04S

        ObjCmdBtnN2(8) = BtnN2_05
        ObjCmdBtnN2(9) = BtnN2_05S

        ObjCmdBtnN2(10) = BtnN2_06
        ObjCmdBtnN2(11) = BtnN2_06S

        ObjCmdBtnN2(12) = BtnN2_07
        ObjCmdBtnN2(13) = BtnN2_07S

        ObjCmdBtnN2(14) = BtnN2_08
        ObjCmdBtnN2(15) = BtnN2_08S

        ObjCmdBtnN2(16) = BtnN2_09
        ObjCmdBtnN2(17) = BtnN2_09S

        ObjCmdBtnN2(18) = BtnN2_10
        ObjCmdBtnN2(19) = BtnN2_10S

        ObjCmdBtnN2(20) = BtnN2_11
        ObjCmdBtnN2(21) = BtnN2_11S

        ObjCmdBtnN2(22) = BtnN2_12

        ' The arrays for the remaining tabs are filled the same way, from index 0 to index 22.
        ObjCmdBtn2(0) = Btn2_01
        ObjCmdBtn2(1) = Btn2_01S

        ObjCmdBtn2(2) = Btn2_02
        ObjCmdBtn2(3) = Btn2_02S

        ObjCmdBtn2(4) = Btn2_03
        ObjCmdBtn2(5) = Btn2_03S

        ObjCmdBtn2(6) = Btn2_04
        ObjCmdBtn2(7) = Btn2_04S

        ObjCmdBtn2(8) = Btn2_05
        ObjCmdBtn2(9) = Btn2_05S

        ObjCmdBtn2(10) = Btn2_06
        ObjCmdBtn2(11) = Btn2_06S

        ObjCmdBtn2(12) = Btn2_07
        ObjCmdBtn2(13) = Btn2_07S

        ObjCmdBtn2(14) = Btn2_08
        ObjCmdBtn2(15) = Btn2_08S

        ObjCmdBtn2(16) = Btn2_09
        ObjCmdBtn2(17) = Btn2_09S

        ObjCmdBtn2(18) = Btn2_10
        ObjCmdBtn2(19) = Btn2_10S

        ObjCmdBtn2(20) = Btn2_11
        ObjCmdBtn2(21) = Btn2_11S

        ObjCmdBtn2(22) = Btn2_12

        ' This array for the settings tab follows the same pairing, so its labels below use the
        ' same index-to-key scheme.
        ObjCmdBtn3(0) = Btn3_01
        ObjCmdBtn3(1) = Btn3_01S

        ObjCmdBtn3(2) = Btn3_02
        ObjCmdBtn3(3) = Btn3_02S

        ObjCmdBtn3(4) = Btn3_03
        ObjCmdBtn3(5) = Btn3_03S

        ObjCmdBtn3(6) = Btn3_04
        ObjCmdBtn3(7) = Btn3_04S

        ObjCmdBtn3(8) = Btn3_05
        ObjCmdBtn3(9) = Btn3_05S

        ObjCmdBtn3(10) = Btn3_06
        ObjCmdBtn3(11) = Btn3_06S

        ObjCmdBtn3(12) = Btn3_07
        ObjCmdBtn3(13) = Btn3_07S

        ObjCmdBtn3(14) = Btn3_08
        ObjCmdBtn3(15) = Btn3_08S

        ObjCmdBtn3(16) = Btn3_09
        ObjCmdBtn3(17) = Btn3_09S

        ObjCmdBtn3(18) = Btn3_10
        ObjCmdBtn3(19) = Btn3_10S

        ObjCmdBtn3(20) = Btn3_11
        ObjCmdBtn3(21) = Btn3_11S

        ObjCmdBtn3(22) = Btn3_12

        ' This is the last array, for the license, version-up and database tab; its index 21 is
        ' later re-enabled when no database is found.
        ObjCmdBtn6(0) = Btn6_01
        ObjCmdBtn6(1) = Btn6_01S

        ObjCmdBtn6(2) = Btn6_02
        ObjCmdBtn6(3) = Btn6_02S

        ObjCmdBtn6(4) = Btn6_03
        ObjCmdBtn6(5) = Btn6_03S

        ObjCmdBtn6(6) = Btn6_04
        ObjCmdBtn6(7) = Btn6_04S

        ObjCmdBtn6(8) = Btn6_05
        ObjCmdBtn6(9) = Btn6_05S

        ObjCmdBtn6(10) = Btn6_06
        ObjCmdBtn6(11) = Btn6_06S

        ObjCmdBtn6(12) = Btn6_07
        ObjCmdBtn6(13) = Btn6_07S

        ObjCmdBtn6(14) = Btn6_08
        ObjCmdBtn6(15) = Btn6_08S

        ObjCmdBtn6(16) = Btn6_09
        ObjCmdBtn6(17) = Btn6_09S

        ObjCmdBtn6(18) = Btn6_10
        ObjCmdBtn6(19) = Btn6_10S

        ObjCmdBtn6(20) = Btn6_11
        ObjCmdBtn6(21) = Btn6_11S

        ObjCmdBtn6(22) = Btn6_12


        'コマンドボタンの配置
        Dim ObjBtnNum As Integer
        Dim i As Integer
        Dim intTabIdx As Integer

        ' The loop indexes all five arrays with this single bound, so every array must be filled
        ' up to UBound(ObjCmdBtn1) or the loop hits an empty slot.
        ObjBtnNum = UBound(ObjCmdBtn1)
        For i = 0 To ObjBtnNum
            'プロパティー設定の初期化として追加
            ObjCmdBtn1(i).Text = ""
            ObjCmdBtnN2(i).Text = ""
            ObjCmdBtn2(i).Text = ""
            ObjCmdBtn3(i).Text = ""
            ObjCmdBtn6(i).Text = ""

            ' Every button first gets the regular 11 pt font and empty text. The label section
            ' below overrides only the slots it uses, so unlabelled slots stay blank.
            ObjCmdBtn1(i).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Regular)
            ObjCmdBtnN2(i).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Regular)
            ObjCmdBtn2(i).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Regular)
            ObjCmdBtn3(i).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Regular)
            ObjCmdBtn6(i).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Regular)

            ' Index ranges choose the column: 0 to 7 at Left 20, 8 to 15 at 280, and 16 to the
            ' last index at 540. For example, i = 10 lands in the middle column at 280.
            Select Case i
                Case 0 To 7
                    ObjCmdBtn1(i).Left = 20
                    ObjCmdBtnN2(i).Left = 20
                    ObjCmdBtn2(i).Left = 20
                    ObjCmdBtn3(i).Left = 20
                    ObjCmdBtn6(i).Left = 20
                Case 8 To 15
                    ObjCmdBtn1(i).Left = 280
                    ObjCmdBtnN2(i).Left = 280
                    ObjCmdBtn2(i).Left = 280
                    ObjCmdBtn3(i).Left = 280
                    ObjCmdBtn6(i).Left = 280
                Case 16 To ObjBtnNum
                    ObjCmdBtn1(i).Left = 540
                    ObjCmdBtnN2(i).Left = 540
                    ObjCmdBtn2(i).Left = 540
                    ObjCmdBtn3(i).Left = 540
                    ObjCmdBtn6(i).Left = 540
            End Select
            ' The row is 10 + 50 × (i mod 8). For example, i = 19 gives 19 mod 8 = 3 and Top 160,
            ' and i = 22 gives 6 and Top 310. The other tabs copy ObjCmdBtn1(i).Top, so all five
            ' grids line up.
            Select Case i
                Case 0, 8, 16
                    ObjCmdBtn1(i).Top = 10
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 1, 9, 17
                    ObjCmdBtn1(i).Top = 60
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 2, 10, 18
                    ObjCmdBtn1(i).Top = 110
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 3, 11, 19
                    ObjCmdBtn1(i).Top = 160
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 4, 12, 20
                    ObjCmdBtn1(i).Top = 210
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 5, 13, 21
                    ObjCmdBtn1(i).Top = 260
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 6, 14, 22
                    ObjCmdBtn1(i).Top = 310
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
                Case 7, 15
                    ObjCmdBtn1(i).Top = 360
                    ObjCmdBtnN2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn2(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn3(i).Top = ObjCmdBtn1(i).Top
                    ObjCmdBtn6(i).Top = ObjCmdBtn1(i).Top
            End Select

        Next

        'タブ順の設定
        intTabIdx = 0
        ' Tab order runs through the arrays in sequence without resetting intTabIdx. With a bound
        ' of 22 each, the first array gets 0 to 22, ObjCmdBtnN2 gets 23 to 45, and so on up to 114
        ' for ObjCmdBtn6.
        For i = 0 To UBound(ObjCmdBtn1)
            ObjCmdBtn1(i).TabIndex = intTabIdx
            intTabIdx = intTabIdx + 1
        Next
        ' The ObjCmdBtnN2 loop takes its count from UBound(ObjCmdBtn2), so its range follows that
        ' array's bound.
        For i = 0 To UBound(ObjCmdBtn2)
            ObjCmdBtnN2(i).TabIndex = intTabIdx
            intTabIdx = intTabIdx + 1
        Next
        For i = 0 To UBound(ObjCmdBtn2)
            ObjCmdBtn2(i).TabIndex = intTabIdx
            intTabIdx = intTabIdx + 1
        Next
        For i = 0 To UBound(ObjCmdBtn3)
            ObjCmdBtn3(i).TabIndex = intTabIdx
            intTabIdx = intTabIdx + 1
        Next
        For i = 0 To UBound(ObjCmdBtn6)
            ObjCmdBtn6(i).TabIndex = intTabIdx
            intTabIdx = intTabIdx + 1
        Next


        'コマンドボタンの文字設定
        'F12:終了
        ObjCmdBtn1(ObjBtnNum).Text = "F12:終了"
        ObjCmdBtnN2(ObjBtnNum).Text = "F12:終了"
        ObjCmdBtn2(ObjBtnNum).Text = "F12:終了"
        ObjCmdBtn3(ObjBtnNum).Text = "F12:終了"
        ObjCmdBtn6(ObjBtnNum).Text = "F12:終了"

        ' The slot at ObjBtnNum is the exit button on every tab. With a bound of 22 it sits at
        ' column 540, row 310, and the red text and bold 14 pt font set it apart from the grid.
        ObjCmdBtn1(ObjBtnNum).ForeColor = Color.Red
        ObjCmdBtnN2(ObjBtnNum).ForeColor = Color.Red
        ObjCmdBtn2(ObjBtnNum).ForeColor = Color.Red
        ObjCmdBtn3(ObjBtnNum).ForeColor = Color.Red
        ObjCmdBtn6(ObjBtnNum).ForeColor = Color.Red

        ObjCmdBtn1(ObjBtnNum).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtnN2(ObjBtnNum).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtn2(ObjBtnNum).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtn3(ObjBtnNum).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtn6(ObjBtnNum).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.0!, System.Drawing.FontStyle.Bold)


        '画面設計、レイアウト、名称変更時、ここから変更

        ObjCmdBtn1(0).Text = "見積作成" & vbNewLine & "(F1)"
        ' Replacing the Font object makes the main F-key entries bold. Most SHIFT variants keep
        ' the regular font from the loop, though slots 11 and 13 are also made bold below.
        ObjCmdBtn1(0).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(0), "見積データを新規に作成します。（他のデータ参照入力はしません。)")
        ObjCmdBtn1(1).Text = "見積変更" & vbNewLine & "(SHIFT+F1)"
        ToolTip1.SetToolTip(ObjCmdBtn1(1), "既存の見積データを変更します。")


        ' The label text only displays the key. KeyPreview, set earlier, lets the form see key
        ' presses before the focused button does.
        ObjCmdBtn1(2).Text = "受注入力" & vbNewLine & "<見積データ選択>(F2)"
        ObjCmdBtn1(2).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(2), "既存の見積データを選択して受注データを作成します。")
        ObjCmdBtn1(3).Text = "受注変更" & vbNewLine & "(SHIFT+F2)"
        ToolTip1.SetToolTip(ObjCmdBtn1(3), "既存の受注データを変更します。")

        ObjCmdBtn1(4).Text = "売上入力" & vbNewLine & "<受注データ選択>(F3)"
        ObjCmdBtn1(4).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(4), "既存の受注データを選択して売上データを作成します。")
        ObjCmdBtn1(5).Text = "売上変更" & vbNewLine & "(SHIFT+F3)"
        ' The tooltip says that sales records whose invoice has been issued become editable after
        ' the invoice is cancelled.
        ToolTip1.SetToolTip(ObjCmdBtn1(5), "既存の売上データを変更します。" & vbNewLine & "請求書発行済データは「請求取消」で変更可能になります。")

        ObjCmdBtn1(6).Text = "随時請求分入金入力" & vbNewLine & "(F4)"
        ToolTip1.SetToolTip(ObjCmdBtn1(6), "請求区分が「随時請求」の請求書発行済データを選択し" & vbNewLine & "入金データを作成します。")
        ObjCmdBtn1(6).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)


        ObjCmdBtn1(7).Text = "随時請求分入金変更" & vbNewLine & "(SHIFT+F4)"
        ToolTip1.SetToolTip(ObjCmdBtn1(7), "請求区分が「随時請求」の入金完了済データを選択し" & vbNewLine & "入金データを変更または取消します。")

        ObjCmdBtn1(8).Text = "見積作成" & vbNewLine & "<参照コピー> (F5)"
        ObjCmdBtn1(8).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(8), "他のデータを選択して新しい見積データを作成します。")


        ' Index 9 gets no label here, so the button under F5 keeps the empty text from the layout
        ' loop.
        ObjCmdBtn1(10).Text = "受注作成" & vbNewLine & "<参照コピー> (F6)"
        ObjCmdBtn1(10).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(10), "他のデータを選択して新しい受注データを作成します。")
        ObjCmdBtn1(11).Text = "受注作成" & vbNewLine & "(SHIFT+F6)"
        ObjCmdBtn1(11).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(11), "受注データを作成します。（他のデータ参照入力、見積データの選択はしません。)")

        ObjCmdBtn1(12).Text = "売上作成" & vbNewLine & "<参照コピー> (F7)"
        ObjCmdBtn1(12).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(12), "他のデータを選択して新しい売上データを作成します。")
        ObjCmdBtn1(13).Text = "売上作成" & vbNewLine & "(SHIFT+F7)"
        ObjCmdBtn1(13).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(13), "売上データを作成します。（他のデータ参照入力、受注データの選択はしません。)")

        ObjCmdBtn1(14).Text = "随時請求分請求書出力" & vbNewLine & "(F8)"
        ToolTip1.SetToolTip(ObjCmdBtn1(14), "請求区分が「随時請求」の売上データの請求書を発行します。")
        ObjCmdBtn1(14).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtn1(15).Text = "随時請求分請求書取消" & vbNewLine & "(SHIFT+F8)"
        ToolTip1.SetToolTip(ObjCmdBtn1(15), "請求区分が「随時請求」の請求書発行済データを請求書未発行にします。")

        ObjCmdBtn1(16).Text = "売上・データ照会" & vbNewLine & "(F9)"
        ObjCmdBtn1(16).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtn1(16), "売上・データ照会 全てのデータが検索対象です。" & vbNewLine & "売上金額・原価一覧表、テキストデータ等の出力ができます。")
        ' Slot 17 is explicitly left blank, so nothing is shown under SHIFT+F9 on the first tab.
        ObjCmdBtn1(17).Text = ""

        ObjCmdBtn1(18).Text = "郵便番号辞書照会" & vbNewLine & "(F10)"
        ToolTip1.SetToolTip(ObjCmdBtn1(18), "郵便番号辞書照会")
        ObjCmdBtn1(19).Text = "お問合せ" & vbNewLine & "(SHIFT+F10)"
        ToolTip1.SetToolTip(ObjCmdBtn1(19), "お問合せ　インターネット接続が必要です。")

        ObjCmdBtn1(20).Text = "オフラインヘルプ" & vbNewLine & "(F11)"
        ToolTip1.SetToolTip(ObjCmdBtn1(20), "オフラインヘルプ ヘルプファイルを開きます。")
        ObjCmdBtn1(21).Text = "オンラインヘルプ" & vbNewLine & "(SHIFT+F11)"
        ToolTip1.SetToolTip(ObjCmdBtn1(21), "オンラインヘルプ　インターネット接続が必要です。")

        '請求関連
        ObjCmdBtnN2(0).Text = "一括請求分" & vbNewLine & "請求書出力  (F1)"
        ' On this tab only even slots 0, 2, 8, 10, 16 and 18 receive labels; every other slot
        ' except the exit button keeps its empty text.
        ObjCmdBtnN2(0).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtnN2(0), "請求区分が「一括請求」の売上データの請求書を発行します。")

        '請求関連
        ObjCmdBtnN2(2).Text = "一括請求分" & vbNewLine & "入金入力  (F2)"
        ObjCmdBtnN2(2).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ToolTip1.SetToolTip(ObjCmdBtnN2(2), "請求区分が「一括請求」の顧客からの入金を入力・変更します。")

        '請求関連
        ObjCmdBtnN2(8).Text = "一括請求分" & vbNewLine & "請求取消  (F5)"
        ToolTip1.SetToolTip(ObjCmdBtnN2(8), "請求区分が「一括請求」の請求書発行済データを請求書未発行にします。")
        ObjCmdBtnN2(8).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)
        ObjCmdBtnN2(10).Text = "一括請求分" & vbNewLine & "売掛残額調整入力 (F6)"
        ToolTip1.SetToolTip(ObjCmdBtnN2(10), "請求区分が「一括請求」の顧客の売掛残額を変更します。")
        ObjCmdBtnN2(10).Font = New System.Drawing.Font("ＭＳ 明朝", 11.0!, System.Drawing.FontStyle.Bold)

        '請求関連
        ObjCmdBtnN2(16).Text = "一括請求売掛データ一覧" & vbNewLine & "(F9)"
        ToolTip1.SetToolTip(ObjCmdBtnN2(16), "請求区分が「一括請求」の顧客の売掛データ一覧の画面表示・印刷します。")

        '請求関連
        ObjCmdBtnN2(18).Text = "一括請求入金データ一覧" & vbNewLine & "(F10)"
        ToolTip1.SetToolTip(ObjCmdBtnN2(18), "請求区分が「一括請求」の顧客の入金データ一覧の画面表示・印刷します。")
        ObjCmdBtn2(0).Text = "仕入発注入力" & vbNewLine & "(F1)"
        ' The label is assigned and then overwritten with an empty string, so this slot ends up
        ' blank.
        ObjCmdBtn2(0).Text = ""
        ObjCmdBtn2(2).Text = "在庫入出庫入力" & vbNewLine & "(F2)"

        ObjCmdBtn2(8).Text = "売上照会" & vbNewLine & "(F5)"
        ' The same assign-then-clear happens for slot 8, so only slots 2, 10 and 12 show text on
        ' this tab.
        ObjCmdBtn2(8).Text = ""
        ObjCmdBtn2(10).Text = "在庫照会" & vbNewLine & "(F6)"
        ObjCmdBtn2(12).Text = "在庫入出庫履歴照会" & vbNewLine & "(F7)"


        '帳票設定

        ObjCmdBtn3(0).Text = "帳票余白等詳細設定" & vbNewLine & "(F1)"
        ' The settings tab labels slots 0, 2 and 12 to 21; slots 4 to 11 stay blank from the loop.
        ObjCmdBtn3(2).Text = "社名出力体裁設定" & vbNewLine & "(F2)"

        ObjCmdBtn3(12).Text = "販売品マスタ設定" & vbNewLine & "(F7)"
        ObjCmdBtn3(14).Text = "顧客マスタ設定" & vbNewLine & "(F8)"
        ObjCmdBtn3(16).Text = "販売品グループ" & vbNewLine & "分類１設定 (F9)"
        ObjCmdBtn3(17).Text = "販売品グループ" & vbNewLine & "分類２設定 (SHIFT+F9)"
        ObjCmdBtn3(18).Text = "単位マスタ設定" & vbNewLine & "(F10)"
        ObjCmdBtn3(19).Text = "担当者設定" & vbNewLine & "(SHIFT+F10)"

        ObjCmdBtn3(20).Text = "自社情報設定" & vbNewLine & "(F11)"
        ObjCmdBtn3(21).Text = "消費税等設定" & vbNewLine & "(SHIFT+F11)"


        ObjCmdBtn6(0).Text = "バージョンアップジョブ起動" & vbNewLine & "(F1)"
        ' A smaller 10 pt font is used here, and 9 pt at slot 13, so the longer labels fit the
        ' button width.
        ObjCmdBtn6(0).Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular)
        ObjCmdBtn6(1).Text = "郵便番号辞書更新" & vbNewLine & "(SHIFT+F1)"

        ObjCmdBtn6(8).Text = "ライセンス情報" & vbNewLine & "(F5)"

        ObjCmdBtn6(9).Text = "ライセンス設定" & vbNewLine & "(SHIFT+F5)"

        ' Slots 10, 11, 14, 17 and 18 to 20 are explicitly cleared.
        ObjCmdBtn6(10).Text = ""
        ObjCmdBtn6(11).Text = ""

        ObjCmdBtn6(12).Text = "データベースバックアップ" & vbNewLine & "(F7)"
        ObjCmdBtn6(12).Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular)
        ToolTip1.SetToolTip(ObjCmdBtn6(12), "運用中のデータベースファイルをバックアップします。")

        ObjCmdBtn6(13).Text = "バックアップデータベース戻し" & vbNewLine & "(SHIFT+F7)"
        ObjCmdBtn6(13).Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular)
        ToolTip1.SetToolTip(ObjCmdBtn6(13), "バックアップしたデータベースを運用中のデータベースファイルにします。")

        ObjCmdBtn6(14).Text = ""

        ObjCmdBtn6(15).Text = "旧データ削除" & vbNewLine & "(SHIFT+F8)"
        ' Slot 14 is cleared just above, so this function is reachable only through the SHIFT+F8
        ' slot.
        ToolTip1.SetToolTip(ObjCmdBtn6(15), "車販データの売上日付や販売・整備データの入金完了日付が古いデータをテキストファイルに出力して削除します。")

        ObjCmdBtn6(16).Text = "データベース最適化" & vbNewLine & "(F9)"
        ToolTip1.SetToolTip(ObjCmdBtn6(16), "最適化する事でレスポンス（応答速度）の改善やデータベースが破損した時の修復を行います。")

        ObjCmdBtn6(17).Text = ""

        ObjCmdBtn6(18).Text = ""
        ObjCmdBtn6(19).Text = ""
        ObjCmdBtn6(20).Text = ""
        ObjCmdBtn6(21).Text = "データベース指定" & vbNewLine & "(SHIFT+F11)"
        ToolTip1.SetToolTip(ObjCmdBtn6(21), "運用中するデータベースの場所を指定します。")


        'テンポラリーファイルの作成
        If P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, True) = False Then
            Call S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        '外部参照ファイルのチェック
        If Dir(PubStrCurrentPath & "HHKEVRON.DLL") = "" Then
            ' Dir returns an empty string when the file is absent. The "(*1)"/E001 and "(*2)"/E002
            ' markers tell the user which of the two required files is missing.
            Call S_MsgBox("環境ファイル無し " & vbNewLine & "処理を中止します。(*1)" & vbNewLine & "E001 " & PubStrCurrentPath & "HHKEVRON.DLL", "S", 1)

            ' This flag is set before Close on the DLL-check and database-open exits.
            ObjBlnNoCheckEnd = True
            Me.Close()
            Exit Sub

        End If

        '外部参照ファイルのチェック
        If Dir(PubStrCurrentPath & "CP8GETNTP.dll") = "" Then
            Call S_MsgBox("環境ファイル無し " & vbNewLine & "処理を中止します。(*2)" & vbNewLine & "E002 " & PubStrCurrentPath & "CP8GETNTP.dll", "S", 1)
            ObjBlnNoCheckEnd = True
            Me.Close()
            Exit Sub
        End If

        ' A failed user-information lookup only shows a notice that the program will run as an
        ' evaluation copy; startup continues. The success branch does nothing.
        If P_GetUserInformation() = False Then
            Call S_MsgBox("ユーザ情報取得失敗" & vbNewLine & "評価版として機能します。", "S", 1)
        Else
            If (PubBlnDemo = True) Then   '評価版
            End If
        End If

        lblLicenseInfo.Text = ""

        'ネットワーク未接続ならスキップする処理
        Dim iStr As String
        Dim sStatusKbn As String
        Dim bln_m_net_connect As Boolean

        '****************************************************************
        ' OSの起動状態によって初回更新が出来ていない場合がある為
        ' ネットに接続されている状態のみ 問い合わせをする
        '****************************************************************
        bln_m_net_connect = False
        ' Any exception from the availability query is swallowed, which leaves bln_m_net_connect
        ' False and so skips the SQL check.
        Try

            ' ネットに接続されている状態のみ 問い合わせをする
            If Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() = True Then
                bln_m_net_connect = True
            End If

        Catch ex As Exception

        End Try

        ' The SQL reachability check runs only when a network is reported. Otherwise
        ' PubClnSqlDatabaseConnection keeps whatever value it already had.
        If bln_m_net_connect = True Then

            '****************************************************************
            ' DBの疎通を行う
            '****************************************************************
            If P_CheckSqlDB() = True Then
                PubClnSqlDatabaseConnection = True
            Else
                PubClnSqlDatabaseConnection = False
            End If

        End If

        ' The time source is tried in order: P_GetNt2DayTime first, then P_GetNtpDayTime(2). If
        ' either succeeds, the date passed to S_InformationLimit comes from PubStrNtpDateTime, and
        ' sStatusKbn records whether the follow-up step failed ("NTS:ER") or succeeded ("NTS:NR").
        If P_GetNt2DayTime() = True Then
            If P_GetNtpDayTimeAfterProc() = False Then
                sStatusKbn = "NTS:ER"
            Else
                sStatusKbn = "NTS:NR"
            End If

            '画面を開いた時の日付の設定
            Call S_InformationLimit(P_DateFormat2(PubStrNtpDateTime, 0))


        ElseIf P_GetNtpDayTime(2) = True Then
            ' This fallback source sets the same status codes and the same date as the first
            ' branch.
            If P_GetNtpDayTimeAfterProc() = False Then
                sStatusKbn = "NTS:ER"
            Else
                sStatusKbn = "NTS:NR"
            End If

            '画面を開いた時の日付の設定
            Call S_InformationLimit(P_DateFormat2(PubStrNtpDateTime, 0))

        Else
            '取得失敗
            sStatusKbn = "NTF:00"
            ' When both sources fail, the status becomes "NTF:00" and the local date is used. All
            ' three branches set sStatusKbn, so it always has a value by the time txtInfo uses it.
            Call S_GetNtpFailAfterProc()
            Call S_InformationLimit(P_GetDayOfNow(0))

        End If

        'ログ用ユーザー名、バージョンの記録
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "X011", P_StringEncode(PubStr_UserName1))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "X012", P_StringEncode(PubStr_UserName2))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "A010", P_StringEncode(PubStr_ProductID))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "PrgmP", P_StringEncode(PubStrCurrentPath))
        iStr = P_GetVersion(1)
        ' The version is stored twice: raw under PrgmV and encoded under X010.
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "PrgmV", iStr)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "X010", P_StringEncode(iStr))
        ' N003 to N005 store the current date alone, the date followed by the user name, and the
        ' user name followed by the date.
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "N003", P_StringEncode(P_GetDayOfNow(0)))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "N004", P_StringEncode(P_GetDayOfNow(0) & PubStr_UserName1))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "N005", P_StringEncode(PubStr_UserName1 & P_GetDayOfNow(0)))

        ' The read defaults to "X", so this branch writes an encoded P_GetDayOfNow(1) value only
        ' when the key is missing or still "X". Once written, later starts leave it unchanged.
        iStr = P_IniRead(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98545019548255", "X")
        If Trim(iStr & "") = "X" Then
            Call P_IniWrite(PubStrCurrentPath & "2Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "98545019548255", P_StringEncode(P_GetDayOfNow(1)))
        End If


        'DataBaseが見つからない場合はデータベースコンバート、復元を同時に行なえる、ライセンス情報の書き換えを行うため先に処理を行う

        '初回処理の為同一パスにデータファイルがない場合はDataフォルダをチェックする
        Dim blnFound As Boolean
        blnFound = False


        ' If AllData.mdb is missing from the configured data path, a Data subfolder of the program
        ' folder is tried. When it is found there, that folder becomes the data path, is saved to
        ' Environ.ini, and also becomes the postal-code dictionary path.
        If Dir(PubStrDataPath & "AllData.mdb") = "" Then
            If Dir(PubStrCurrentPath & "Data\AllData.mdb") <> "" Then
                blnFound = True
                '初回、Expressデータ検索
                PubStrDataPath = PubStrCurrentPath & "Data\"
                Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "AllData.mdb", "DB", PubStrCurrentPath & "Data\")
                '郵便番号辞書
                PubStrPostNoPath = PubStrDataPath

            End If
        Else
            blnFound = True
        End If

        ' With no database, startup does not stop. The user is told to choose one, and a log entry
        ' with control value "ER" is written; the call's result is ignored.
        If blnFound = False Then

            Call S_MsgBox("データベースファイルが見つかりません。" & vbNewLine & _
            "「ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定」メニューの" & vbNewLine & _
            "「データベース指定」で" & vbNewLine & _
            "運用するデータベースを指定して下さい。", "S", 1)

            PubStrCtrl001 = "ER"
            PubStrLogMemo = My.Application.Info.Title & " DB Nothing"


            If P_GlobalMenuControlStart("CP8DB_LOG", Me) = False Then
            End If

        Else

            '起動用データベース接続と閉じる
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                f_Opening.Close()
                ObjBlnNoCheckEnd = True
                Me.Close()
                Exit Sub

            End If


            ' The lookup runs while the database opened above is still open. Only an exact "1"
            ' sets PubBlnHaikiryo2 True; anything else, including an empty result, sets it False.
            If P_GetTransTblMfCarEtc(4010, 1, 0) <> "1" Then
                PubBlnHaikiryo2 = False
            Else
                PubBlnHaikiryo2 = True
            End If
            Call S_JetMdbCloseDataMdb()

            '起動時のテーブルチェック
            '存在しないテーブルをインストールファイルにより作成する。
            '又、テーブルに存在しないフィールドをインストールファイルにより作成する。
            If AP_CheckMdbTableAndLayout() = False Then
                Call S_MsgBox("テーブルチェック失敗" & " 1", "I", 1)
            End If

            'ファイルがあった場合のみ行なう
            If Dir(PubStrDataPath & "PrtData.mdb") <> "" Then
                ' PrtData.mdb is checked only when the file exists, so a missing print database is
                ' not treated as an error.
                If AP_PRT_CheckMdbTableAndLayout() = False Then
                    Call S_MsgBox("テーブルチェック失敗" & " 2", "I", 1)
                End If
            End If

        End If


        'ライセンス情報の反映
        iStr = ""
        iStr = iStr & "<ライセンス先>"
        iStr = iStr & Space(2) & PubStr_UserName1_2 & vbNewLine
        ' Appending a space before Trim turns a Nothing value into an empty string, so the second
        ' name line is added only when it has visible text.
        If Trim(PubStr_UserName2_2 & Space(1)) <> "" Then
            iStr = iStr & Space(16) & PubStr_UserName2_2 & vbNewLine
        End If
        ' Continuation lines are indented 16 spaces to sit under the value column after the
        ' "<ライセンス先>" heading.
        iStr = iStr & Space(16) & PubStr_PostNo_2 & vbNewLine
        iStr = iStr & Space(16) & PubStr_Pref_2 & PubStr_City_2 & vbNewLine

        iStr = iStr & "<ライセンス期間>"
        ' The start and end dates pass through P_DateFormatFrmYYYYMMDD and are joined with "～".
        iStr = iStr & Space(2) & P_DateFormatFrmYYYYMMDD(PubStr_UseStart_2) & _
        "～" & P_DateFormatFrmYYYYMMDD(PubStr_UseFinish_2) & vbNewLine
        iStr = iStr & "<プロダクトID>"
        iStr = iStr & Space(2) & PubStr_ProductID & vbNewLine

        iStr = iStr & "<運用データベース>" & vbNewLine


        ' The database path and the three version lines are added only when a database was found;
        ' otherwise the user is prompted to set one.
        If blnFound = False Then
            iStr = iStr & Space(2) & "不明　DB設定して下さい" & vbNewLine
        Else
            iStr = iStr & Space(2) & PubStrDataPath & "AllData.mdb" & vbNewLine
            iStr = iStr & "<データベースバージョン A>" & Space(2) & P_GetTransDataBaseVersion(True) & vbNewLine
            iStr = iStr & "<データベースバージョン P>" & Space(2) & P_GetTransDataBaseVersionPRT(True) & vbNewLine
            iStr = iStr & "<データベースバージョン Z>" & Space(2) & P_GetTransDataBaseVersionZ(True) & vbNewLine

        End If

        iStr = iStr & "<製品名>"
        iStr = iStr & Space(2) & PubStrSeihinNmJ1 & vbNewLine
        iStr = iStr & Space(10) & PubStrSeihinNmJ2 & "(" & PubStrSeihinNmE1 & ")" & vbNewLine
        iStr = iStr & "<開発・販売・著作>"
        iStr = iStr & Space(2) & "ワイズソフト有限会社" & Space(2) & "SyriVan Limited Company"


        ' The license block is appended after the version line, followed by the time-source status
        ' and the Windows version.
        txtInfo.Text = txtInfo.Text & vbNewLine & iStr & vbNewLine & "<CTRL INFO> " & sStatusKbn & " OS:" & P_GetWindowsVersion()

        '最新バージョン確認
        Call P_GlobalMenuControlStart("GET_NEWEST_VERSION", Me)

        ' These two globals are set right before each "CP8DB_LOG" call, as in the missing-database
        ' branch.
        PubStrCtrl001 = "s"
        PubStrLogMemo = "Start"

        'ログ出力
        Call P_GlobalMenuControlStart("CP8DB_LOG", Me)

        ReDim strParam(4)
        For i = 1 To UBound(strParam)
            ' Keys "1" to "4" of the NewestVersion section are read with default "X", so a missing
            ' key produces a non-numeric part.
            strParam(i) = P_IniRead(PubStrCurrentPath & "Environ.ini", "NewestVersion", CStr(i), "X")
        Next
        strParam(0) = ""

        For i = 1 To UBound(strParam)
            If IsNumeric(Trim(strParam(i) & "")) = True Then
                ' Each numeric part is padded to three digits, and a non-numeric part adds "xxx",
                ' which makes slot 0 non-numeric and skips the notice. For example, parts 2, 1, 0,
                ' 15 give "002001000015".
                strParam(0) = strParam(0) & P_NumFormatVB(Trim(strParam(i) & ""), "000")
            Else
                strParam(0) = strParam(0) & "xxx"
            End If
        Next i

        If IsNumeric(strParam(0)) = True Then
            iStr = P_GetVersion(1)
            ' Both operands are String, so this is a text comparison. It matches numeric order
            ' only when both strings have the same length and padding, for example "002001000015"
            ' > "002001000009".
            If strParam(0) > iStr Then
                ' Int converts the raw parts to numbers for display, so padding and spaces are
                ' dropped. The notice is placed ahead of the existing text.
                txtInfo.Text = "※バージョンアップをお勧めします 最新バージョンはVer. " & Int(strParam(1)) & "." & Int(strParam(2)) & "." & Int(strParam(3)) & "." & Int(strParam(4)) & "です" & vbNewLine & txtInfo.Text
            End If
        End If

        ' The base size of 820 × 620 is scaled by the DPI factor and rounded by CInt. For example,
        ' a factor of 1.25 gives 1025 × 775.
        ObjIntMinWidth = CInt(820 * PubDblAdjustFactor)
        ObjIntMinHeigt = CInt(620 * PubDblAdjustFactor)
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        ' The form becomes visible only after every check above has passed, and the splash form is
        ' closed at the same moment.
        f_Opening.Close()
        Me.Visible = True

        Me.Activate()

        ' The first tab is selected and its title set; this may be overridden below when no
        ' database was found.
        TabControl1.SelectedIndex = 0
        lblTitle.Text = "データ入力 メニュー"

        If PubBlnDemo = True Then   '評価版
            txtInfo.Text = "<　評　価　版　>" & vbNewLine & txtInfo.Text
            ' The expiry check uses the network time when it is a valid date and falls back to the
            ' local clock otherwise.
            If IsDate(PubStrNtpDateTime) = True Then
                iStr = P_DateFormat(0, PubStrNtpDateTime)
            Else
                iStr = P_GetDayOfNow(0)
            End If

            If P_CheckHyokabanKigen(iStr) = False Then
                Call S_MsgBox("評価版の使用期限を超過しました。" & vbNewLine & "処理を継続できません。", "S", 1)

                ' Each loop stops at UBound − 1, so the exit button at the last index stays
                ' enabled. ObjCmdBtnN2 is not part of this block.
                For i = 0 To UBound(ObjCmdBtn1) - 1
                    ObjCmdBtn1(i).Enabled = False
                Next
                For i = 0 To UBound(ObjCmdBtn2) - 1
                    ObjCmdBtn2(i).Enabled = False
                Next
                For i = 0 To UBound(ObjCmdBtn3) - 1
                    ObjCmdBtn3(i).Enabled = False
                Next
                For i = 0 To UBound(ObjCmdBtn6) - 1
                    Select Case i
                        ' Slots 8 and 9 on the last tab, the license information and license
                        ' setting buttons, stay enabled after expiry.
                        Case 8, 9

                        Case Else
                            ObjCmdBtn6(i).Enabled = False
                    End Select
                Next

            End If
        Else
            ' For a non-evaluation copy, key N006 is written as the plain string "X".
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & PubStrRegKey2, "N006", "X")
        End If

        ' With no database, every button is disabled, then the five _12 exit buttons and Btn6_11S
        ' are enabled again. Btn6_11S is the SHIFT+F11 slot labelled for choosing the database.
        If blnFound = False Then
            For i = 0 To ObjBtnNum

                ObjCmdBtn1(i).Enabled = False
                ObjCmdBtnN2(i).Enabled = False
                ObjCmdBtn2(i).Enabled = False
                ObjCmdBtn3(i).Enabled = False
                ObjCmdBtn6(i).Enabled = False
            Next
            Me.Btn1_12.Enabled = True
            Me.BtnN2_12.Enabled = True
            Me.Btn2_12.Enabled = True
            Me.Btn3_12.Enabled = True
            Me.Btn6_12.Enabled = True

            Me.Btn6_11S.Enabled = True

            ' Switching to index 4 opens the last tab, the one holding the database selection
            ' button that was just re-enabled.
            TabControl1.SelectedIndex = 4
        End If

    End Sub

End Class
