' Lays out the customer master maintenance form and prepares it for input. The Load handler checks
' the startup arguments and stops with a message box and Close if any check fails. It then opens
' the data database, the temporary copy and, if needed, the postal dictionary. Next it chooses
' which entry groups and function keys appear, fills the control arrays, the tab order, the custom
' labels and the combo boxes, and clears the screen. Load sets IntMinWidth and IntMinHeigt before
' it resizes the form, so the Resize handler that follows clamps to that scaled 800 by 600 minimum
' and spreads the twelve function-key buttons evenly across Panel1.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

	'**********************************************************************************
	'*                   リサイズサンプル
	'*
	'*        arrButton() ⇒ 自フォームに貼付いているボタンです。
	'*                       任意に名前をつけて下さい
	'*
	'**********************************************************************************
	Private Sub frm_Main_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Rebuilt on every resize; the array order fixes the left-to-right order of the buttons.
		Dim arrButton() As System.Windows.Forms.Button
		' Despite the names, LngCtlX becomes the panel height and lngCtlY the panel's left offset,
		' as the trailing comment says.
		Dim LngCtlX, lngCtlY As Integer '｜パネル高さ パネル左位置
		Dim LngCtlW, lngCtlH As Integer '｜幅     高さ    
		Dim lngCtlSpace As Integer '｜間隔
		Dim LngFrmEnd As Integer '｜フォーム幅からの差分
		Dim ii As Integer

		' **** 引数取得 ****
		' リサイズ事にDPI倍率を再設定する
		ComMjVariable.S_SetDpiAdjustmentFactor(Me.CurrentAutoScaleDimensions.Width.ToString())

		' Base pixel sizes are multiplied by the DPI factor and rounded by CInt, which rounds
		' halves to even. With factor 1.5, height is 30 and spacing CInt(7.5) is 8.
		lngCtlH = CInt(20 * ComMjVariable.PubDblAdjustFactor)
		lngCtlSpace = CInt(5 * ComMjVariable.PubDblAdjustFactor)

		LngCtlX = CInt(33 * ComMjVariable.PubDblAdjustFactor)
		lngCtlY = CInt(2 * ComMjVariable.PubDblAdjustFactor)

		' Subtracted from the form's outer width to get the panel width, so the panel stops short
		' of the form's right edge.
		LngFrmEnd = CInt(14 * ComMjVariable.PubDblAdjustFactor)

		' **** Formの最小ｻｲｽﾞ ************
		If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
		' Assigning Width or Height inside Resize can raise Resize again. The nested call passes
		' these checks and lays out with the clamped size.
		If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt
		' ********************************

		' **** ボタン類 インスタンス設定 ************
		arrButton = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
		' *********************************************

		Panel1.Height = LngCtlX
		' Panel1 is sized every time; its width drives the button width below.
		Panel1.Left = lngCtlY
		Panel1.Width = Me.Width - LngFrmEnd

		' Twelve buttons share the panel width with thirteen gaps: one before the first, one
		' between each pair and one after the last. At factor 1 with an 800-wide form, the panel
		' is 786, and (786 - 65) / 12 = 60.08 floors to 60. Buttons then start at 5, 70, 135 and
		' so on up to 720.
		LngCtlW = Int((Panel1.Width - 13 * lngCtlSpace) / 12)

		' Only the first button is placed directly; every other button is chained from its
		' predecessor in the loop below.
		arrButton(0).Left = lngCtlSpace
		arrButton(0).Top = lngCtlSpace
		arrButton(0).Width = LngCtlW
		arrButton(0).Height = lngCtlH
		' Keeps the F1 button out of the Tab order; Load does the same for the other eleven.
		arrButton(0).TabStop = False

		' Runs to Length - 2 because each pass sets element ii + 1. Each button copies its
		' predecessor's top, width and height and starts one spacing after it.
		For ii = 0 To arrButton.Length - 2
			arrButton(ii + 1).Left = arrButton(ii).Left + arrButton(ii).Width + lngCtlSpace
			arrButton(ii + 1).Top = arrButton(ii).Top
			arrButton(ii + 1).Width = arrButton(ii).Width
			arrButton(ii + 1).Height = arrButton(ii).Height
		Next ii
	End Sub

	'**********************************************************************************
	'*                   リサイズサンプル　終了
	'**********************************************************************************
	'**********************************************************************************
	'*   処理概要：機能メニューロード処理
	'*   引数説明：なし
	'*   戻り値　：なし
	'*
	'**********************************************************************************
    Private Sub frm_Main_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Dim arrButton() As System.Windows.Forms.Button
        Dim strCommand() As String
		Dim ii As Integer

        Dim arrLblCommon As String()           '共通ラベル　配列１
        Dim arrLblCustom As String()           '共通ラベル　配列２
        Dim arrLblBlanc As String()            '共通ラベル　配列３

        '**********************************************************************************
        ComMjVariable.S_SetDpiAdjustmentFactor(Me.CurrentAutoScaleDimensions.Width.ToString())

        ' Lets the form see key presses before the focused control, so function keys can be
        ' handled at form level.
        Me.KeyPreview = True

        ReDim strCommand(9)
        For ii = 0 To 9
            strCommand(ii) = ""
        Next ii

        'コマンドラインの値をcommandlin()に分割して格納
        ii = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        'ソースディレクトリの設定
        ComMjVariable.S_InitializeGlobalGetOtherPath()

        ' ii holds the count returned by the command-line split; zero means no arguments. Exit Sub
        ' is needed because Close does not stop the rest of Load from running.
        If ii = 0 Then
            ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            Me.Close()
            Exit Sub
        End If

        '起動モード[1:メンテナンス（メニューから呼ばれた）が渡される]
        If Trim(ComMjVariable.PubStrCtrl001 + Space(1)) = "" Then
            ' Appending a space before Trim makes a Nothing value and an empty string both compare
            ' equal to "", so either one reports error 2.
            ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            Me.Close()
            Exit Sub
        Else
            ' "1" marks a maintenance start from the menu; any other non-blank value clears the
            ' flag.
            If ComMjVariable.PubStrCtrl001 = "1" Then
                ObjBlnMenteAccount = True
            Else
                ObjBlnMenteAccount = False
            End If
        End If

        '画面出力項目制御
        If Trim(ComMjVariable.PubStrCtrl002 + Space(1)) = "" Then
            ComMjMsgBox.S_MsgBox("引数エラー 3", "S", 1)
            Me.Close()
            Exit Sub
        Else
            ' The value is formatted with the mask "0000", and each of its four character
            ' positions is a hide flag. For example, "0101" hides the ledger code pair (position
            ' 2) and every address-output control (position 4), and leaves branch and billing
            ' visible.
            ObjStrEntryAreaKbn = MjComStringProc.P_NumFormatVB(ComMjVariable.PubStrCtrl002, "0000")
            If MjComStringProc.P_GetStringMid(ObjStrEntryAreaKbn, 1, 1) = "1" Then '支店 非表示
                Me.lblBlanch.Visible = False
                Me.CmbBlanch.Visible = False
            End If
            If MjComStringProc.P_GetStringMid(ObjStrEntryAreaKbn, 2, 1) = "1" Then '経理処理コード 非表示
                Me.lblKeiriCd.Visible = False
                Me.txtKeiriCd.Visible = False
            End If
            ' Position 3 is read again further down to decide whether F7 gets a label.
            If MjComStringProc.P_GetStringMid(ObjStrEntryAreaKbn, 3, 1) = "1" Then '請求書項目全て 非表示
                Me.lblSeikyuKbn.Visible = False
                Me.CmbBillKubun.Visible = False
                Me.lblBillShimeDay.Visible = False
                Me.CmbBillShimeDay.Visible = False
                Me.lblSeikyuSakiMfCd.Visible = False
                Me.lblBillingCd.Visible = False
                Me.lblBillingNameALL.Visible = False
                Me.lblBillKubun2Nm.Visible = False
            End If
            If MjComStringProc.P_GetStringMid(ObjStrEntryAreaKbn, 4, 1) = "1" Then '宛名出力区分（印刷指示区分） 非表示
                Me.lblAtenaOutKbn.Visible = False
                Me.lblAtenaOutKbn1.Visible = False
                Me.lblAtenaOutKbn2.Visible = False
                Me.lblAtenaOutKbn3.Visible = False
                Me.lblAtenaOutKbn4.Visible = False
                Me.CmbAtenaKbn1.Visible = False
                Me.CmbAtenaNenga.Visible = False
                Me.CmbAtenaShochu.Visible = False
                Me.CmbAtenaEvent.Visible = False
            End If
        End If

        '機能制御フラグ
        Select Case Trim(ComMjVariable.PubStrCtrl003 + Space(1))
            ' Only "2" selects kind 2; any other value, blank included, falls to kind 4. The title
            ' block further down branches on this value.
            Case "2"    'HHK
                ComMjVariable.PubIntProductOfKind = 2
            Case Else   'CP8DB
                ComMjVariable.PubIntProductOfKind = 4
        End Select

        'ソースディレクトリの設定
        ComMjVariable.S_InitializeGlobalGetOtherPath()

        'データベースOPEN
		If ComMjOLE.P_JetMdbOpenDataMDB = False Then
            ' Each open or copy failure below shows a message and leaves Load at once, so no later
            ' setup runs on a half-opened state.
            ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
			Me.Close()
			Exit Sub
		End If

		'テンポラリファイル作成
        If MjComFileCtrl.P_FileCopy(ComMjVariable.PubStrTmpSourceName, ComMjVariable.PubStrTmpFullName1, False) = False Then
            ComMjMsgBox.S_MsgBox("テンポラリファイル作成エラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        '郵便辞書利用ありの場合、郵便辞書をオープンする
		ObjblnPostNoMdbMyOpen = False

		' When the postal dictionary is not already open, this form opens it and records in
		' ObjblnPostNoMdbMyOpen that it did so. A failure aborts the load.
		If ComMjOLE.PubBlnOpenModePostNo = False Then
			If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & Chr(13) & Chr(10) & "処理を中止します。", "S", 1)
				Me.Close()
				Exit Sub
			End If
			ObjblnPostNoMdbMyOpen = True
		End If

        '----------------------------------------------------------
        'ウィンドウサイズ設定
        '----------------------------------------------------------
        IntMinWidth = CInt(800 * ComMjVariable.PubDblAdjustFactor)
        ' Set before the form is resized so the Resize handler has a real minimum to clamp
        ' against.
        IntMinHeigt = CInt(600 * ComMjVariable.PubDblAdjustFactor)

        '画面の初期化(サイズ・色）　＼begin
        Me.Width = IntMinWidth
        ' These assignments raise Resize, which lays out Panel1 and the function-key buttons at
        ' the scaled size.
        Me.Height = IntMinHeigt
        '画面の初期化(サイズ・色）　／end
        'POPフォームのプロパティ設定
        PnlSubForm.Left = 0
        ' The pop-up panel gets a scaled position and size here and is hidden further down.
        PnlSubForm.Top = CInt(150 * ComMjVariable.PubDblAdjustFactor)
        PnlSubForm.Width = CInt(790 * ComMjVariable.PubDblAdjustFactor)
        PnlSubForm.Height = CInt(350 * ComMjVariable.PubDblAdjustFactor)

        '宣言
        arrButton = New System.Windows.Forms.Button() {CmdFkey1, _
                                                       CmdFkey2, _
                                                       CmdFkey3, _
                                                       CmdFkey4, _
                                                       CmdFkey5, _
                                                       CmdFkey6, _
                                                       CmdFkey7, _
                                                       CmdFkey8, _
                                                       CmdFkey9, _
                                                       CmdFkey10, _
                                                       CmdFkey11, _
                                                       CmdFkey12}

        'CmdFkeyの使っていない数字キーの名前消去
        For ii = 0 To arrButton.Length - 2
            ' Clears the text of CmdFkey2 to CmdFkey12 and drops them from Tab order. Keys given
            ' no label below, such as F4, and F7 when billing is hidden, stay blank.
            arrButton(ii + 1).Text = ""
            arrButton(ii + 1).TabStop = False
        Next ii

        'ToolTip設定
        ToolTip1.InitialDelay = 500 'ポインタがコントロール上にある時間
        ToolTip1.ReshowDelay = 500
        ToolTip1.AutoPopDelay = 10000   'ツールヒントが表示されてる時間
        ToolTip1.ShowAlways = True

        'CmdFkeyの使っているキーの名前を表示
        'F1:読込
        CmdFkey1.Text = "F1:読込"
        ' Each tooltip repeats the button's label and then adds a description.
        ToolTip1.SetToolTip(CmdFkey1, "F1:読込　" & "既存データの選択一覧画面を表示します。")
        'F2:変更
        CmdFkey2.Text = "F2:変更"
        ToolTip1.SetToolTip(CmdFkey2, "F2:変更　" & "表示中の既存データを変更します。")
        'F3:新規
        CmdFkey3.Text = "F3:新規"
        ToolTip1.SetToolTip(CmdFkey3, "F3:新規　" & "新規にデータを追加します。")

        'F5:〒
        CmdFkey5.Text = "F5:〒"
        ToolTip1.SetToolTip(CmdFkey5, "F5:〒　" & "郵便番号辞書を開きます。")

        'POPサブフォームを消す
        PnlSubForm.Visible = False

        'F6:第二
        CmdFkey6.Text = "F6:第二"
        ToolTip1.SetToolTip(CmdFkey6, "F6:第二　" & "第二画面を開きます。")

        'F7:請求先
        If MjComStringProc.P_GetStringMid(ObjStrEntryAreaKbn, 3, 1) = "1" Then '請求書項目全て 非表示
        Else
            ' Only reached when billing position 3 is not "1". Otherwise the Then branch is empty,
            ' and F7 keeps the blank text from the clearing loop.
            CmdFkey7.Text = "F7:請求先"
            ToolTip1.SetToolTip(CmdFkey7, "F7:請求先　" & "請求先選択画面を開きます。")
        End If

        'F8:Map
        CmdFkey8.Text = "F8:Map"
        ToolTip1.SetToolTip(CmdFkey8, "F8:Map　" & "グーグルマップを開きます。" & vbCrLf & _
                                      "※インターネット接続環境下で利用できます。")

        'F9:削除
        CmdFkey9.Text = "F9:削除"
        ToolTip1.SetToolTip(CmdFkey9, "F9:削除　" & "表示中のデータを削除します。")

        'F10:更新
        CmdFkey10.Text = "F10:更新"
        ToolTip1.SetToolTip(CmdFkey10, "F10:更新　" & "入力データをデータベースに記録します。")

        'F11:中止
        CmdFkey11.Text = "F11:中止"
        ToolTip1.SetToolTip(CmdFkey11, "F11:中止　" & "入力を中止します。")

        'F12:終了
        CmdFkey12.Text = "F12:終了"
        ToolTip1.SetToolTip(CmdFkey12, "F12:終了　" & "ジョブを終了します。")

        ObjShtEntryMode = 0

        'オジェクト配列に格納
        ReDim ObjChkEtcFlg(10)
        ' ReDim (10) makes indices 0 to 10. Index 0 is left empty so that every loop below can run
        ' from 1 To UBound.
        ObjChkEtcFlg(1) = ChkEtcFlg01
        ObjChkEtcFlg(2) = ChkEtcFlg02
        ObjChkEtcFlg(3) = ChkEtcFlg03
        ObjChkEtcFlg(4) = ChkEtcFlg04
        ObjChkEtcFlg(5) = ChkEtcFlg05
        ObjChkEtcFlg(6) = ChkEtcFlg06
        ObjChkEtcFlg(7) = ChkEtcFlg07
        ObjChkEtcFlg(8) = ChkEtcFlg08
        ObjChkEtcFlg(9) = ChkEtcFlg09
        ObjChkEtcFlg(10) = ChkEtcFlg10

        ReDim ObjlbltxtDate(5)
        ObjlbltxtDate(1) = lbltxtDate1
        ObjlbltxtDate(2) = lbltxtDate2
        ObjlbltxtDate(3) = lbltxtDate3
        ObjlbltxtDate(4) = lbltxtDate4
        ObjlbltxtDate(5) = lbltxtDate5


        ReDim ObjtxtDate(5)
        ObjtxtDate(1) = txtDate1
        ObjtxtDate(2) = txtDate2
        ObjtxtDate(3) = txtDate3
        ObjtxtDate(4) = txtDate4
        ObjtxtDate(5) = txtDate5

        ' The eight start/end labels are paired by index with ObjtxtDateSta and ObjtxtDateEnd.
        ReDim ObjlblDateStaEnd(8)
        ObjlblDateStaEnd(1) = lblDateStaEnd01
        ObjlblDateStaEnd(2) = lblDateStaEnd02
        ObjlblDateStaEnd(3) = lblDateStaEnd03
        ObjlblDateStaEnd(4) = lblDateStaEnd04
        ObjlblDateStaEnd(5) = lblDateStaEnd05
        ObjlblDateStaEnd(6) = lblDateStaEnd06
        ObjlblDateStaEnd(7) = lblDateStaEnd07
        ObjlblDateStaEnd(8) = lblDateStaEnd08


        ReDim ObjtxtDateSta(8)
        ObjtxtDateSta(1) = txtDateSta01
        ObjtxtDateSta(2) = txtDateSta02
        ObjtxtDateSta(3) = txtDateSta03
        ObjtxtDateSta(4) = txtDateSta04
        ObjtxtDateSta(5) = txtDateSta05
        ObjtxtDateSta(6) = txtDateSta06
        ObjtxtDateSta(7) = txtDateSta07
        ObjtxtDateSta(8) = txtDateSta08

        ReDim ObjtxtDateEnd(8)
        ObjtxtDateEnd(1) = txtDateEnd01
        ObjtxtDateEnd(2) = txtDateEnd02
        ObjtxtDateEnd(3) = txtDateEnd03
        ObjtxtDateEnd(4) = txtDateEnd04
        ObjtxtDateEnd(5) = txtDateEnd05
        ObjtxtDateEnd(6) = txtDateEnd06
        ObjtxtDateEnd(7) = txtDateEnd07
        ObjtxtDateEnd(8) = txtDateEnd08

        'コントロール TabIndex設定
        Dim intTabIndex As Integer = 0

        ' intTabIndex is assigned and then incremented, so the fixed fields run from 0 (customer
        ' code) to 40 (CmbStaff).
        With txtCustomerCd
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With CmbKbnTraide
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '既存顧客・引合い区分コンボボックス
        With CmbKbnCustomer
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '顧客名
        With txtCutomerName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '顧客名（カナ）
        With txtCustomerKana
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtCustomerGroupName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtCustomerStaffName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtCustomerBD
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        'MapCD
        With txtCityCd
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtPostNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtPrefName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtCityName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtChoikiName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtBanchi
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtBuillName
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtRoomNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtTelNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtTel_InSideNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtTel_FaxNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtTel_CellNo
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        'e-Mailアドレス
        With txtE_Mail1
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtE_Mail2
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With CmbE_MailKbn
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtE_MailCell1
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtE_MailCell2
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With CmbE_MailCellKbn
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtWorkCompany
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtWorkTel
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtWorkPlace
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '宛名出力区分（印刷指示区分）T_Customer.Atena
        With CmbAtenaKbn1
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '宛名出力区分（印刷指示区分）T_Customer.Nenga
        With CmbAtenaNenga
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '宛名出力区分（印刷指示区分）T_Customer.Shochu
        With CmbAtenaShochu
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '宛名出力区分（印刷指示区分）T_Customer.Event
        With CmbAtenaEvent
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '請求先
        With CmbBillKubun
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '締日
        With CmbBillShimeDay
            .TabIndex = intTabIndex
            intTabIndex += 1
            'ツールチップ
            Dim wstrStr As String = "締日は請求区分が月次一括請求の場合の締日を設定します。" & vbCrLf & _
                                    "設定できる値は 0 ～ 31 です。" & vbCrLf & _
                                    "請求区分が月次一括請求の以外の場合は 0 を設定します。" & vbCrLf & _
                                    "請求区分が月次一括請求の場合で 0 または 31 は該当月の末日を意味します。" & vbCrLf & _
                                    "また、以下の場合も該当月の末日を意味します。" & vbCrLf & _
                                    "28日を設定して該当月が2月の閏年以外の場合" & vbCrLf & _
                                    "29日を設定して該当月が2月の閏年の場合" & vbCrLf & _
                                    "30日を設定して該当月が４・６・９・１１月の場合"
            ' The same closing-day help text is attached to both the combo box and its label.
            ToolTip1.SetToolTip(CmbBillShimeDay, wstrStr)
            ToolTip1.SetToolTip(lblBillShimeDay, wstrStr)
        End With

        '入金区分
        With CmbNyukinKbn
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '顧客摘要
        With txtNotes
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        '請求書摘要
        With txtNotesSecret
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With txtKeiriCd
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With CmbBlanch
            .TabIndex = intTabIndex
            intTabIndex += 1
        End With

        With CmbStaff
            ' No increment here, because the loops below increment before they assign. The check
            ' boxes therefore take 41 to 50 and the five dates 51 to 55.
            .TabIndex = intTabIndex
        End With

        '「アクセス別項目」・「DM関係」
        For ii = 1 To UBound(ObjChkEtcFlg)
            With ObjChkEtcFlg(ii)
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With
        Next

        '「ＦＦ・その他日付」（入力）
        For ii = 1 To UBound(ObjtxtDate)
            With ObjtxtDate(ii)
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With
        Next

        '「その他日付」（ＳＴＡＲＴＥＮＤ）
        For ii = 1 To UBound(ObjtxtDateSta)
            ' Start and end boxes are interleaved: Sta01 gets 56, End01 57, Sta02 58, up to End08
            ' at 71. This needs ObjtxtDateEnd to have at least as many entries as ObjtxtDateSta;
            ' both hold 8.
            With ObjtxtDateSta(ii)
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With

            With ObjtxtDateEnd(ii)
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With
        Next


        '21/01/05 Mod Start
        ReDim arrLblCommon(0)                   '共通ラベル　配列１
        ReDim arrLblCustom(0)                   '共通ラベル　配列２
        ReDim arrLblBlanc(0)                    '共通ラベル　配列３

        If MjComTranslator.P_GetTransCommonCustLabel(arrLblCommon, arrLblCustom, arrLblBlanc) Then
            'チェックボックス（アクセス別項目・DM関係）
            For ii = 1 To UBound(ObjChkEtcFlg)
                ' Appending "" turns a Nothing entry into an empty string before Trim. Blank
                ' entries leave the control's existing text in place.
                If Not Trim(arrLblCommon(ii) & "") = "" Then
                    ObjChkEtcFlg(ii).Text = arrLblCommon(ii)
                End If
            Next
            'その他日付　ラベル（ＦＦ・その他日付）
            For ii = 1 To UBound(ObjlbltxtDate)
                If Not Trim(arrLblCustom(ii) & "") = "" Then
                    ObjlbltxtDate(ii).Text = arrLblCustom(ii)
                End If
            Next
            'その他日付　ラベル（ＳＴＡＲＴＥＮＤ）
            For ii = 1 To UBound(ObjlblDateStaEnd)
                If Not Trim(arrLblBlanc(ii) & "") = "" Then
                    ObjlblDateStaEnd(ii).Text = arrLblBlanc(ii)
                End If
            Next
        End If
		'21/01/05 Mod End


        '************************************************************************************
        'アプリケーションタイトル設定
        '************************************************************************************

        '制御用オプション
		Select Case ComMjVariable.PubIntProductOfKind
			' Kind 2 hides and disables both customer-car menu items.
			Case 2
				Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ HHK"

				TSM_12CustomerCar.Visible = False
				TSM_12CustomerCar.Enabled = False
				TSM_21CustomerCarMnt.Visible = False
				TSM_21CustomerCarMnt.Enabled = False
			Case 4
				Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ CP8DB"
				' Under kind 4, a fourth control value of "1" also hides the car item and TSM_20.
				' Any other value keeps every menu item.
				Select Case Trim(ComMjVariable.PubStrCtrl004 + Space(1))
					Case "1"
						TSM_12CustomerCar.Visible = False
						TSM_12CustomerCar.Enabled = False
						TSM_20.Visible = False
					Case Else
				End Select
			Case 3
				Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ "
			Case Else
				Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客マスタメンテ "
		End Select


		' The composed window title is kept in strFrmTitla, while lblTitle gets the fixed screen
		' name.
		strFrmTitla = Me.Text
		Me.lblTitle.Text = "顧客マスタメンテ"
		'-------------------------------------------------------------------------
		'	デモ番号
		'-------------------------------------------------------------------------
        If ComMjVariable.PubBlnDemo = True Then
            ' The demo label is shown only when the demo flag is set.
            Me.lblDemo.Visible = True
        Else
            Me.lblDemo.Visible = False
        End If

        ' The second argument selects which list fills each combo. Category 11 fills both e-mail
        ' kind combos, and category 10 fills all four address-output combos below.
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbKbnTraide, 15, 0, 0)                        '既存顧客・引合い区分コンボボックス
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbKbnCustomer, 16, 0, 0)  '顧客区分コンボボックス
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbE_MailKbn, 11, 0, 0)  ' e-Mail1 区分
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbE_MailCellKbn, 11, 0, 0)  ' e-Mail2 区分

        '宛名出力区分（印刷指示区分）T_Customer.Atena
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbAtenaKbn1, 10, 0, 0)

        '宛名出力区分（印刷指示区分）T_Customer.Nenga
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbAtenaNenga, 10, 0, 0)

        '宛名出力区分（印刷指示区分）T_Customer.Shochu
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbAtenaShochu, 10, 0, 0)

        '宛名出力区分（印刷指示区分）T_Customer.Event
        ComMjComboBox.P_SetComboBox_MF_COMMON(CmbAtenaEvent, 10, 0, 0)

        '支店のみ初期表示するコンボボックス
        ComMjComboBox.S_SetComboBox_MF_Blanch(CmbBlanch, 3, 0)

        ' The branch and staff combos use their own fillers, and the billing, closing-day and
        ' payment combos follow.
        ComMjComboBox.S_SetComboBox_MfStaff_TblMfCarEtc(CmbStaff, 0, 3, 0)

        Call ComMjComboBox.P_SetComboBox_MF_COMMON(Me.CmbBillKubun, 12, 0, 0)
        Call ComMjComboBox.S_SetComboBox_ConstBillShimeDay(Me.CmbBillShimeDay)
        Call ComMjComboBox.S_SetComboBox_ConstNyukinOnlyKbn(Me.CmbNyukinKbn)

        ' Runs only after every combo has been filled. The screen is cleared first and then
        ' switched to its read-only state.
        S_FormClear(True)                       '画面クリア（初期表示）
        S_FormReadOnly(True)          '画面制御

        ' Created last, bound to the customer name box. It is stored in a form field, so it stays
        ' referenced after Load returns.
        clsTextBox1Furi = New ClsComMjIMEcontrol.Furigana(txtCutomerName)

    End Sub

End Class
