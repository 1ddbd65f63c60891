' Shows one vehicle record fetched through MjComTranslator as a tab-separated line, filling the
' text boxes and up to five photo boxes, and lets the user print it or close the form with
' function keys. Load records the designer size as the minimum size, gathers the twelve function
' buttons and five picture boxes into arrays, and then calls P_FormSet, which also keeps the photo
' file names in strPicFile. Key presses reach the same CmdFkey_Click handler as mouse clicks. That
' handler ignores any button with a blank caption, so after Load only F5 (print) and F12 (exit) do
' anything. F5 copies the shown values and photo paths into the shared
' ComMjVariable.PubStrArgTable1 before it opens the report dialog.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class ComFrmViewDtlShiireCar

    ''' <summary>
    ''' Width and height taken from the designer size in Load; Resize never lets the form get
    ''' smaller than these. Before Load runs, both are 0, so no clamping happens.
    ''' </summary>
    Dim IntMinWidth As Integer                 'Form最小幅
    Dim IntMinHeigt As Integer                 'Form最小高さ

    Dim ObjStrTargetMaster As String                     'マスタコード
    ''' <summary>
    ''' The twelve function buttons in F1 to F12 order, so Load can clear all their captions in one
    ''' loop.
    ''' </summary>
    Dim ObjCmdFkeyWk() As Button             'ボタンwork

    ''' <summary>
    ''' Five picture boxes at indexes 0 to 4. Index n pairs with strPicFile(n) and with report table
    ''' entry 16 + n. FormClosed disposes every slot, so Load must assign all five before the form
    ''' can close.
    ''' </summary>
    Dim ObjPicImage(4) As PictureBox     'イメージボックスwork
    ''' <summary>
    ''' Photo file names without a folder, taken from fields 100 to 104 of the loaded line. They are
    ''' kept so that F5 can rebuild the full paths for the report.
    ''' </summary>
    Dim strPicFile(4) As String                     'ファイル名


    '******************************************************************************
    '処理概要/Outline                  : フォームを閉じる前の処理
    '
    '引数　　　/Argument               : sender        : オブジェクト
    '                                  : e             : イベント
    '
    '戻り値　　/Return                 :               :
    '******************************************************************************
    Private Sub ComFrmViewDtlShiireCar_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim IntLoopCnt As Integer
        '
        'イメージボックスdispose
        For IntLoopCnt = 0 To UBound(ObjPicImage)
            ' Each picture box is disposed before the form itself. This depends on Load having
            ' filled all five slots; an empty slot would make this call fail.
            ObjPicImage(IntLoopCnt).Dispose()
        Next IntLoopCnt
        '
        Call Me.Dispose()

    End Sub

    '******************************************************************************
    '処理概要/Outline                  : 機能キー押下時の処理
    '
    '引数　　　/Argument               : sender        : uformオブジェクト
    '                                  : e             : eオブジェクト
    '
    '戻り値　　/Return                 : 
    '
    '備考      /Notes                  : 
    '******************************************************************************
    Private Sub ComFrmViewDtlShiireCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intCtrlKey As Short
        Dim intShiftKey As Short
        Dim intKeyCode As Short
        '
        intKeyCode = e.KeyCode
        ' KeyData keeps its modifier flags in the upper word (Shift &H10000, Control &H20000, Alt
        ' &H40000). Dividing by &H10000 therefore gives 0 only when no modifier is held. For
        ' example, Shift+F5 gives 1 and is ignored below.
        intShiftKey = e.KeyData \ &H10000  'シフトキー 
        ' Control counts only when it is the only modifier held. Ctrl+F11 and Ctrl+F12 are matched
        ' below but do nothing.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            intCtrlKey = 1
        Else
            intCtrlKey = 0
        End If
        '
        If intCtrlKey = 1 Then
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12
            End Select
        Else
            'シフトキー判断
            Select Case intShiftKey
                ' A plain function key acts only when its button is enabled. It goes through
                ' CmdFkey_Click with that button as sender, and CmdFkey_Click uses the button's
                ' name to choose the action.
                Case 0      'OFF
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
                            ' F10 goes to S_CmdF10KeyRun instead of the click handler.
                            ' ProcessCmdKey also sends unmodified F10 there and returns True.
                            If CmdFkey10.Enabled Then
                                S_CmdF10KeyRun()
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
            End Select
        End If

    End Sub

    '******************************************************************************
    '処理概要/Outline                  : フォーム初期化処理
    '
    '引数　　　/Argument               : sender        : オブジェクト
    '                                  : e             : イベント
    '
    '戻り値　　/Return                 :               :
    '******************************************************************************
    Private Sub ComFrmViewDtlShiireCar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intLoopCnt As Integer

        '各項目の初期化
        Me.KeyPreview = True                                '機能キー使用を可能にする設定

        ' The caption is the text from P_GetVersion(0) followed by the screen title.
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 仕入車両照会"

        ' The size is captured here, before the user can resize, so the designer size becomes the
        ' minimum that Resize enforces.
        IntMinWidth = Me.Width              'フォーム幅保持
        IntMinHeigt = Me.Height             'フォーム高さ保持

        'ボタンに割り当て
        ReDim ObjCmdFkeyWk(11)
        ' The same order as BtnArray in Resize, so index 4 is F5 and index 11 is F12.
        ObjCmdFkeyWk(0) = CmdFkey1
        ObjCmdFkeyWk(1) = CmdFkey2
        ObjCmdFkeyWk(2) = CmdFkey3
        ObjCmdFkeyWk(3) = CmdFkey4
        ObjCmdFkeyWk(4) = CmdFkey5
        ObjCmdFkeyWk(5) = CmdFkey6
        ObjCmdFkeyWk(6) = CmdFkey7
        ObjCmdFkeyWk(7) = CmdFkey8
        ObjCmdFkeyWk(8) = CmdFkey9
        ObjCmdFkeyWk(9) = CmdFkey10
        ObjCmdFkeyWk(10) = CmdFkey11
        ObjCmdFkeyWk(11) = CmdFkey12

        '写真ボックスの割当
        ObjPicImage(0) = PicImage1
        ObjPicImage(1) = PicImage2
        ObjPicImage(2) = PicImage3
        ObjPicImage(3) = PicImage4
        ObjPicImage(4) = PicImage5

        '画面項目セット
        If P_FormSet(ComMjVariable.PubStrSelectIndex1) = False Then
            ' A failed lookup only shows a message. Loading goes on, and the form opens with
            ' whatever the controls already held.
            Call ComMjMsgBox.S_MsgBox("データ表示に失敗しました。", "S", 1)
        End If

        'ボタン配列初期化
        For intLoopCnt = 0 To UBound(ObjCmdFkeyWk) Step 1
            ' All twelve buttons are blanked and taken out of the tab order first, and only then
            ' do F5 and F12 get captions. The order matters: CmdFkey_Click treats a button with a
            ' blank caption as inactive, so only these two respond.
            ObjCmdFkeyWk(intLoopCnt).Text = ""
            ObjCmdFkeyWk(intLoopCnt).TabStop = False
        Next

        CmdFkey5.Text = "F5:印刷"
        CmdFkey12.Text = "F12:Exit"

    End Sub

    '******************************************************************************
    '処理概要/Outline                  : Form.Resize時、このフォーム上の各要素を"広げる"幅を
    '                                    算出、調整する
    '引数　　　/Argument               : 
    '戻り値　　/Return                 :
    '備考      /Notes                  :
    '******************************************************************************
    Private Sub ComFrmViewDtlShiireCar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        'Formの幅、高さが最小定義値以下の場合最小定義値を設定
        If Me.Width < IntMinWidth Then
            ' Setting Width or Height here raises Resize again. The second pass finds the size
            ' within bounds and only does the layout.
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If
        '------------------------------------------------------------------
        '下のボタン郡セット
        'パネル設定
        Me.Panel008.Height = 33
        Me.Panel008.Left = 2
        ' The panel is kept 14 narrower than the form and starts 2 from the left. The button
        ' widths below come from this width.
        Me.Panel008.Width = Me.Width - 14

        'ボタン配列設定
        Dim BtnArray() As Button
        Dim intLoop As Integer
        ReDim BtnArray(11)
        BtnArray(0) = CmdFkey1
        BtnArray(1) = CmdFkey2
        BtnArray(2) = CmdFkey3
        BtnArray(3) = CmdFkey4
        BtnArray(4) = CmdFkey5
        BtnArray(5) = CmdFkey6
        BtnArray(6) = CmdFkey7
        BtnArray(7) = CmdFkey8
        BtnArray(8) = CmdFkey9
        BtnArray(9) = CmdFkey10
        BtnArray(10) = CmdFkey11
        BtnArray(11) = CmdFkey12

        'ボタン幅計算
        Dim BtnWidth As Integer
        ' Fixed spacing of 65 (the left margin of 5 plus the gaps) is taken off, the rest is split
        ' twelve ways, and Int truncates the result. Example: a form width of 1014 gives a panel
        ' width of 1000, and (1000 - 65) / 12 = 77.9, so each button is 77 wide.
        BtnWidth = Int((Me.Panel008.Width - (5 + 60)) / 12)


        '1個目
        BtnArray(0).Left = 5
        BtnArray(0).Top = 5
        BtnArray(0).Width = BtnWidth
        BtnArray(0).Height = 20
        BtnArray(0).TabStop = False

        '2個目〜
        For intLoop = 0 To BtnArray.Length - 2 Step 1
            ' Each button starts 5 to the right of the previous button's right edge. With a width
            ' of 77 the left positions are 5, 87, 169 and so on. The twelfth starts at 5 + 11 × 82
            ' = 907 and ends at 984, inside the 1000-wide panel.
            BtnArray(intLoop + 1).Left = BtnArray(intLoop).Left + BtnArray(intLoop).Width + 5
            BtnArray(intLoop + 1).Top = BtnArray(intLoop).Top
            BtnArray(intLoop + 1).Width = BtnArray(intLoop).Width
            BtnArray(intLoop + 1).Height = BtnArray(intLoop).Height
        Next

    End Sub

    '******************************************************************************
    '処理概要/Outline                  :　機能キーボタンが押された時の処理
    '
    '引数　　　/Argument               : sender        :
    '                                  : e             :
    '
    '戻り値　　/Return                 :               :
    '******************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click,
                                                                                            CmdFkey11.Click,
                                                                                            CmdFkey10.Click,
                                                                                            CmdFkey9.Click,
                                                                                            CmdFkey8.Click,
                                                                                            CmdFkey7.Click,
                                                                                            CmdFkey6.Click,
                                                                                            CmdFkey5.Click,
                                                                                            CmdFkey4.Click,
                                                                                            CmdFkey3.Click,
                                                                                            CmdFkey2.Click,
                                                                                            CmdFkey1.Click

        'ボタンの表示されていない場合は、キーだけ反応するようにESCを発行する
        If Trim(CType(sender, Button).Text & Space(1)) = "" _
            Or (CType(sender, Button)).Enabled = False _
            Or (CType(sender, Button)).Visible = False Then

            ' A blank, disabled or hidden button otherwise does nothing. For the F10 button only,
            ' an Escape keystroke is sent to the active window, and the local On Error scope
            ' ignores any SendKeys error.
            If (CType(sender, Button).Name) = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If

            Exit Sub
        End If

        Dim objGrid As FarPoint.Win.Spread.FpSpread
        ' Dispatch is by control name, so a mouse click and a KeyDown call (which passes the
        ' button as sender) take the same branch.
        Select Case DirectCast(sender, Button).Name
            Case CmdFkey5.Name
                '                改行データ表作成
                ReDim ComMjVariable.PubStrArgTable1(20)

                '車ID
                ComMjVariable.PubStrArgTable1(0) = txtCarIdKey.Text & ""
                '車種
                ComMjVariable.PubStrArgTable1(1) = txtCarShamei.Text & ""
                '年式_型式
                ComMjVariable.PubStrArgTable1(2) = txtNenshiki_KatashikiEE.Text & ""
                '価格
                If IsNumeric(txtSalePrice.Text & "") = True Then
                    ' The shared table has just been recreated with entries 0 to 20, so nothing
                    ' from an earlier call remains. The price goes through P_GetNumManKeta only
                    ' when it is numeric; otherwise entry 3 is empty. Note that txtSalePrice shows
                    ' "0" when field 20 was not numeric.
                    ComMjVariable.PubStrArgTable1(3) = MjComStringProc.P_GetNumManKeta(txtSalePrice.Text)
                Else
                    ComMjVariable.PubStrArgTable1(3) = ""
                End If
                'グレード型式
                ComMjVariable.PubStrArgTable1(4) = txtGradeType.Text & ""
                '変速器
                ComMjVariable.PubStrArgTable1(5) = txtHensokuki.Text & ""
                '色
                ComMjVariable.PubStrArgTable1(6) = txtColor.Text & ""
                '排気量
                ComMjVariable.PubStrArgTable1(7) = txtHaikiryo.Text & ""
                '車検有効期限
                ComMjVariable.PubStrArgTable1(8) = txtShakenYukoKigen.Text & ""
                '走行
                If IsNumeric(txtSokoKyori.Text & "") = True Then
                    ' Mileage entry 9 gets the "#,##0" format and a "Km" suffix. Anything that is
                    ' not numeric, including the blank that P_FormSet sets, becomes an empty
                    ' entry.
                    ComMjVariable.PubStrArgTable1(9) = MjComStringProc.P_NumFormatVB(txtSokoKyori.Text, "#,##0") & "Km"
                Else
                    ComMjVariable.PubStrArgTable1(9) = ""
                End If
                'ドア
                ComMjVariable.PubStrArgTable1(10) = txtDoor.Text & ""
                '定員
                ComMjVariable.PubStrArgTable1(11) = txtTeiin.Text & ""
                '装備品
                ComMjVariable.PubStrArgTable1(12) = txtSobihin.Text & ""
                'メモ
                ComMjVariable.PubStrArgTable1(13) = txtNotes.Text & ""
                '型式
                ComMjVariable.PubStrArgTable1(14) = txtKatashiki.Text & ""
                '燃料
                ComMjVariable.PubStrArgTable1(15) = txtNenryo.Text & ""


                '車1の写真
                ComMjVariable.PubStrArgTable1(16) = ComMjVariable.PubStrDataPathPicOfSaleCar & strPicFile(0)
                '車2の写真
                ComMjVariable.PubStrArgTable1(17) = ComMjVariable.PubStrDataPathPicOfSaleCar & strPicFile(1)
                '車3の写真
                ComMjVariable.PubStrArgTable1(18) = ComMjVariable.PubStrDataPathPicOfSaleCar & strPicFile(2)
                '車4の写真
                ComMjVariable.PubStrArgTable1(19) = ComMjVariable.PubStrDataPathPicOfSaleCar & strPicFile(3)
                '車5の写真
                ComMjVariable.PubStrArgTable1(20) = ComMjVariable.PubStrDataPathPicOfSaleCar & strPicFile(4)
                'レポート
                ComRptFrmViewDtlShiireCar.ShowDialog()
            ' In the F5 branch above, photo entries 16 to 20 join the shared folder path with
            ' strPicFile, so an empty name gives just the folder path. ShowDialog blocks until the
            ' report dialog closes, and the table is already complete when it opens.
            Case CmdFkey10.Name
                S_CmdF10KeyRun()
            Case CmdFkey12.Name
                ' Closing raises FormClosed, which disposes the picture boxes and then the form.
                Me.Close()
        End Select
    End Sub

    '******************************************************************************
    '処理概要/Outline                  : F10押下時の処理（キーが押下と、メニューからの実行を切り分け）
    '
    '引数　　　/Argument               :
    '
    '戻り値　　/Return                 :
    '******************************************************************************
    Private Sub S_CmdF10KeyRun()

        ' ボタンの表示されていない、または使用不可能になっている場合は処理しない
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False _
            Or Trim(CmdFkey10.Text & "") = "" Then
            ' Load leaves the F10 caption blank, so every call after Load returns here.
            Exit Sub
        End If

    End Sub

    '******************************************************************************
    '処理概要/Outline                  : F10押下時の処理
    '
    '引数　　　/Argument               : なし
    '
    '戻り値　　/Return                 :
    '******************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only unmodified F10 is caught here. Returning True marks the key as handled, so the base
        ' class does not process it further. Every other key goes to the base implementation.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '******************************************************************************
    '処理概要/Outline                  : 画面表示処理
    '
    '引数　　　/Argument               : InStrIndex    : 選択されたインデックス列
    '
    '戻り値　　/Return                 : True          : 表示成功
    '                                  : False         : 表示失敗
    '備考      /Notes                  :
    '******************************************************************************
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
        Const CstStrTableNo As String = "13"        '問合せテーブル番号"13"
        Dim StrReadTable As String                  '読込テーブル名
        Dim StrReadCol() As String                  '読込カラム名
        Dim IntCurRow As Integer
        Dim IntCurCol As Integer
        Dim StrTransverseLineData As String         '１行データバッファ
        Dim StrTransverseData As String             '１フィールドデータバッファ
        Dim StrTransverseComboItemData As String    'コンボボックスアイテムデータ
        Dim StrTransverseComboValueData As String   'コンボボックス内容値データバッファ
        Dim StrSplitData() As String                '分割データ
        Dim strQuery As String
        Dim LoopIndex As Integer

        ' Stays False unless a line was found and the controls were filled.
        P_FormSet = False

        ' Load passes the key as ComMjVariable.PubStrSelectIndex1. An empty result means no
        ' record: the function returns False without changing any control.
        StrTransverseLineData = MjComTranslator.P_GetTransMfZaikoCar(InStrIndex, 1)
        If StrTransverseLineData <> "" Then
            ' Fields are split on tabs and read by fixed position up to index 104. The line must
            ' therefore split into at least 105 fields, or the indexing throws.
            StrSplitData = StrTransverseLineData.Split(vbTab)
            txtCarIdKey.Text = StrSplitData(0) & ""

            txtOrderNo.Text = StrSplitData(2) & ""
            txtDateEstimate.Text = MjComStringProc.P_DateFormat2(StrSplitData(39), 2)
            txtDateOrder.Text = MjComStringProc.P_DateFormat2(StrSplitData(40), 2)
            txtDateSaled.Text = MjComStringProc.P_DateFormat2(StrSplitData(41), 2)
            ' Name fields 42 and 43 are joined with a space only when both are non-blank. "A" and
            ' "B" show "A B", while "A" and "" show "A".
            txtCarShamei.Text = StrSplitData(42) & StrSplitData(43)
            If Trim(StrSplitData(42) & "") <> "" And Trim(StrSplitData(43) & "") <> "" Then
                txtCarShamei.Text = StrSplitData(42) & Space(1) & StrSplitData(43)
            End If
            ' Field 79 is passed through P_TransComboConst_Gengo and put in front of field 80.
            ' When field 80 is "0", the text box is left unchanged.
            StrTransverseData = ComMjComboBox.P_TransComboConst_Gengo(StrSplitData(79), 1)
            If StrSplitData(80) <> "0" Then
                txtNenshiki_KatashikiEE.Text = StrTransverseData & StrSplitData(80)
            End If

            If IsNumeric(StrSplitData(20)) = True Then
                ' Field 20 is formatted with the pattern "#,##0". A value that is not numeric
                ' shows "0", and the F5 branch still treats that as numeric.
                txtSalePrice.Text = MjComStringProc.P_NumFormatVB(StrSplitData(20), "#,##0")
            Else
                txtSalePrice.Text = "0"
            End If

            txtGradeType.Text = StrSplitData(44)
            txtHensokuki.Text = StrSplitData(57)
            txtColor.Text = StrSplitData(45)
            ' Fields 52 and 53 are joined. When field 55 is non-blank, a space and then fields 55
            ' and 56 are added. So "1500", "cc", "" and "" give "1500cc".
            txtHaikiryo.Text = StrSplitData(52) & StrSplitData(53)
            If Trim(StrSplitData(55) & "") <> "" Then
                txtHaikiryo.Text = txtHaikiryo.Text & Space(1) & StrSplitData(55) & StrSplitData(56)
            End If
            '

            If MjComStringProc.P_IsDate(Trim(StrSplitData(90) & Space(1))) = True Then
                ' Adding a space before Trim makes a Nothing field test as an empty string. Only
                ' values that P_IsDate accepts are formatted, using P_DateFormat mode 4; anything
                ' else leaves the box blank.
                txtShakenYukoKigen.Text = MjComStringProc.P_DateFormat(4, StrSplitData(90))
            Else
                txtShakenYukoKigen.Text = ""
            End If

            If IsNumeric(StrSplitData(91)) = True Then
                ' A non-numeric field 91 leaves the mileage blank, and F5 then sends an empty
                ' entry for it.
                txtSokoKyori.Text = MjComStringProc.P_NumFormatVB(StrSplitData(91), "#,##0")
            Else
                txtSokoKyori.Text = ""
            End If

            If IsNumeric(StrSplitData(48) & "") = True Then
                ' Only numeric door counts are shown; anything else shows blank.
                txtDoor.Text = StrSplitData(48)
            Else
                txtDoor.Text = ""
            End If

            ' A field value of "0" is shown as empty, and a blank second value is skipped. Example:
            ' "5" and "2" display as "5(2)", and "0" and "2" display as "(2)".
            If Trim(StrSplitData(67) & "") <> "0" And Trim(StrSplitData(67) & "") <> "0" Then
                txtTeiin.Text = StrSplitData(67)
            Else
                txtTeiin.Text = ""
            End If
            If Trim(StrSplitData(68) & "") <> "0" And Trim(StrSplitData(68) & "") <> "" Then
                txtTeiin.Text = txtTeiin.Text & "(" & StrSplitData(68) & ")"
            End If

            txtSobihin.Text = StrSplitData(58) & ""

            txtNotes.Text = StrSplitData(98) & ""

            txtKatashiki.Text = StrSplitData(46) & ""

            txtNenryo.Text = StrSplitData(77) & ""

            ' The names are stored even when blank, so F5 builds its five photo entries from the
            ' same values the display used.
            strPicFile(0) = StrSplitData(100) & ""
            strPicFile(1) = StrSplitData(101) & ""
            strPicFile(2) = StrSplitData(102) & ""
            strPicFile(3) = StrSplitData(103) & ""
            strPicFile(4) = StrSplitData(104) & ""

            For LoopIndex = 0 To UBound(strPicFile)
                ' Non-blank trimmed names are loaded from the shared folder with mode 2. Blank
                ' names clear their box with mode 0, which disposes any image the box held.
                If Trim(strPicFile(LoopIndex) & Space(1)) <> "" Then
                    Call S_PicControlChange(2, LoopIndex, (ComMjVariable.PubStrDataPathPicOfSaleCar & Trim(strPicFile(LoopIndex) & Space(1))))
                Else
                    Call S_PicControlChange(0, LoopIndex, "")
                End If
            Next
            ' Reached only after every field and photo has been handled. An exception raised above
            ' is not caught in this function.
            P_FormSet = True
        End If
        ' When the lookup returns an empty line, the designer's sample texts stay on screen and
        ' False is returned.
    End Function

    '******************************************************************************
    '処理概要/Outline                  : ピクチャーイメージボックス操作処理
    '
    '引数　　　/Argument               : intShoriMode  : 0 イメージクリア
    '                                  :                 1 メモリ開放
    '                                  :                 2 イメージボックスにイメージセット
    '
    '戻り値　　/Return                 : なし
    '備考      /Notes                  :
    '******************************************************************************
    Private Sub S_PicControlChange(ByVal InIntShoriMode As Integer, ByVal InIntIndex As Integer, ByVal InStrFileName As String)

        Dim objImgFileStr As System.IO.FileStream = Nothing
        Dim objImg As Image
        Dim strErrDsp As String

        ' Modes 0 and 1 do the same thing: dispose the current image and empty the box. Any other
        ' mode value does nothing.
        Select Case InIntShoriMode

            'イメージクリア
            Case 0
                'イメージ破棄
                If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If

                'メモリ開放
            Case 1
                'イメージ破棄 
                If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                    ObjPicImage(InIntIndex).Image.Dispose()
                    ObjPicImage(InIntIndex).Image = Nothing
                End If


                '表示処理   
            Case 2
                'ファイルのチェック
                If Dir(InStrFileName) <> "" Then
                    Try
                        'イメージ破棄
                        If Not ObjPicImage(InIntIndex).Image Is Nothing Then
                            ' The old image is disposed before the new file is opened. If loading
                            ' then fails, the box stays empty instead of showing the previous
                            ' photo.
                            ObjPicImage(InIntIndex).Image.Dispose()
                            ObjPicImage(InIntIndex).Image = Nothing
                        End If
                        'ImageControlにセットする為のちゃんとしたイメージフォームに表示
                        objImgFileStr = New System.IO.FileStream(InStrFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        ' The decoded image is copied into a new Bitmap and the source is
                        ' disposed. Image.FromStream needs its stream to stay open for as long as
                        ' the image lives. The copy lets the stream close without locking the file
                        ' or breaking the shown image.
                        Using objSrcImg As Image = Image.FromStream(objImgFileStr)
                            objImg = New Bitmap(objSrcImg)
                        End Using

                        ObjPicImage(InIntIndex).Image = objImg

                        objImgFileStr.Close()
                        strErrDsp = ""

                    Catch objThrow As System.Exception
                    Finally
                        ' Any error while opening or decoding is swallowed. Finally closes the
                        ' stream on every path, and a second Close after the one in Try has no
                        ' further effect.
                        If Not objImgFileStr Is Nothing Then
                            objImgFileStr.Close()
                        End If
                    End Try
                Else
                    ObjPicImage(InIntIndex).Image = Nothing
                End If
        End Select
    End Sub


End Class
