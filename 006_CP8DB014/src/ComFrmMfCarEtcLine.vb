' Shows a pick list of active TblMfCarEtc records for one group code, lets the user narrow it by
' name and copies the chosen row into public variables before closing. On Load the form opens the
' data database if no connection is already open, takes the group code from PubIntCtrl001, sizes
' and titles itself, then calls S_SpdInit to lay out the grid and P_FormSet to query and fill it;
' CmdBtn1 (or F1) repeats that same pair with the current filter text. A row is chosen through its
' button cell, Enter on that cell or F5, and all three routes end in S_Selected. ObjIntGrpCd is
' the state every step shares.
Option Strict Off
Option Explicit On

Public Class ComFrmMfCarEtcLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Minimum form size, chosen per group code in Load and enforced by the Resize handler. For a
    ''' group code not listed in Load both stay 0, so no minimum applies.
    ''' </summary>
    Private ObjIntMinWidth As Integer                          'MinWidth
    Private ObjIntMinHeight As Integer                         'MinHeight
    Private ObjFirstFlg As Boolean                             '初回表示フラグ

    Private ObjStrJobTitle As String                         'ジョブタイトル

    'GradientHeaderの設定
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' True only when this form opened the data database itself in Load, so FormClosed closes just
    ''' the connection this form owns and leaves a shared one open.
    ''' </summary>
    Private ObjBlnDbMyOpen As Boolean
    ''' <summary>
    ''' Group code copied from PubIntCtrl001 in Load. It picks the window size and title, which grid
    ''' columns show, the WHERE and ORDER BY of the query, whether the cost column is copied out,
    ''' and whether S_UpdateTblMfCarEtc runs after a selection.
    ''' </summary>
    Private ObjIntGrpCd As Integer

    '=========================================================================
    'FpSpread1のカラム定義
    '=========================================================================
    Enum ObjSpd
        ''' <summary>
        ''' Members are zero-based grid column indexes, so EndCol (7) also serves as the column
        ''' count. S_SpdInit writes header text to cells 0 to 6 in this same order, so a column
        ''' added or moved here must be changed there as well.
        ''' </summary>
        Sel_Btn = 0     '選択
        Name_Txt        '名称
        Unit_Su         '数量
        Unit_Price      '単価
        Unit_Genka      '原単価
        Sort_Num        '並び
        Dtl_Cd          '明細キー
        EndCol
    End Enum

    '=========================================================================
    'フォームClosed
    '機能      :フォームがClosedされればイベントが発生する
    '返り値    :なし
    '機能説明  :このフォームをMDI管理限定のため、Statup File で起動する
    '           事による終了処理を行なう
    '=========================================================================
    Private Sub ComFrmMfCarEtcLine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'ＤＢとのリンクのクローズ 

        If ObjBlnDbMyOpen Then
            ' Only runs when Load opened the connection; with PubBlnOpenModeData set, the
            ' connection belongs to the caller and stays open.
            Call ComMjOLE.S_JetMdbCloseDataMdb()

        End If

        Dispose()

    End Sub

    '=========================================================================
    'フォームLoad
    '機能      :フォームＬｏａｄされればイベントが発生する
    '返り値    :なし
    '機能説明  :分類分けが終われば分類別テーブルを作る為の処理を行なう
    '=========================================================================
    Private Sub ComFrmMfCarEtcLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim StrMsg As String
        Dim StrMsgType As String
        Dim IntRtn As Integer

        ' Set on every load; the methods here do not read it again.
        ObjFirstFlg = True

        ' Lets the form's KeyDown handler see keys before the focused control, which the Enter and
        ' function-key shortcuts below rely on.
        Me.KeyPreview = True

        ObjBlnDbMyOpen = False
        ' With PubBlnOpenModeData False the form must open the database itself; otherwise the
        ' connection already open is used as is.
        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                StrMsg = "データベースOPENエラー" & Chr(13) & Chr(10) & "処理を中止します。"
                StrMsgType = "S"
                IntRtn = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrMsgType, IntRtn)
                ' Closing from inside Load ends the form before any grid setup. Exit Sub stops the
                ' rest of Load, which would otherwise query a database that is not open.
                Me.Close()
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If

        ' Tab order is set again after the grid is filled, giving the grid index 0 and the text
        ' box index 1.
        Me.txtSelString.TabIndex = 0
        Me.txtSelString.Text = ""

        ObjIntGrpCd = PubIntCtrl001

        ' Each known group code sets a minimum size and a title. For any other code the sizes stay
        ' 0 and the title stays Nothing, which the concatenation below treats as empty, so the
        ' caption shows only the version text.
        Select Case ObjIntGrpCd
            Case 6
                ObjIntMinWidth = 650
                ObjIntMinHeight = 500
                ObjStrJobTitle = "付属品選択"
            Case 7
                ObjIntMinWidth = 460
                ObjIntMinHeight = 500
                ObjStrJobTitle = "装備品選択"
            Case 3200
                ObjIntMinWidth = 650
                ObjIntMinHeight = 500
                ObjStrJobTitle = "塗色選択"
            Case 3300
                ObjIntMinWidth = 650
                ObjIntMinHeight = 500
                ObjStrJobTitle = "保険会社選択"
            Case 3400
                ObjIntMinWidth = 650
                ObjIntMinHeight = 500
                ObjStrJobTitle = "他仕入内容選択"
            Case 3500
                ObjIntMinWidth = 650
                ObjIntMinHeight = 500
                ObjStrJobTitle = "本人確認書類選択"
        End Select

        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight
        Me.Text = MjComFileCtrl.P_GetVersion(0) & Space(1) & ObjStrJobTitle

        ' S_SpdInit must run before P_FormSet because it resets the row count and column layout
        ' that P_FormSet fills.
        Call S_SpdInit()

        ' A zero count only gives an information message. The form closes only when PubIntCtrl001
        ' is 1; otherwise it stays open with an empty grid so a new filter can be entered and
        ' reloaded with CmdBtn1.
        If P_FormSet() = 0 Then
            StrMsg = "登録データは０件です。"
            StrMsgType = "I"
            IntRtn = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrMsgType, IntRtn)
            If PubIntCtrl001 = 1 Then
                Me.Close()
            End If
        End If

        Me.FpSpread1.TabIndex = 0
        Me.txtSelString.TabIndex = 1

        ' Auto sort is allowed on the name and order columns only. The order column holds text
        ' formatted with the "00000" mask, so padded values such as 00012 and 00100 sort in the
        ' same order as 12 and 100.
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Name_Txt).AllowAutoSort = True
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Sort_Num).AllowAutoSort = True

        Me.lblInfo.Text = "選択ボタンをクリックして下さい。"

        ' Any exception while focusing the grid and moving to its first cell is discarded, so Load
        ' always finishes.
        Try
            Me.FpSpread1.Focus()
            Me.FpSpread1.ActiveSheet.ActiveRowIndex = 0
            Me.FpSpread1.ActiveSheet.ActiveColumnIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    '==========================================================================================
    'KeyDownイベント
    'KeyPreviewプロパティをTrueにすることで全てのキーを取得可能となる。
    'KeyPressイベントでも可能だが、矢印キー等の一部取得出来ない。
    '
    '返り値   :なし 
    '機能     :キー入力処理
    '備考     :
    '==========================================================================================
    Private Sub ComFrmMfCarEtcLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        '-------------------------------
        'ファンクションキーの取得
        '-------------------------------
        Dim KeyCode As Short = e.KeyCode                            '何キーが押されたか取得
        ' Modifier flags sit above the low 16 bits of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so dividing by &H10000 gives Shift 1, Ctrl 2 and Alt 4, combined by addition.
        ' For example, Ctrl+Shift+F5 gives 3.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)            'Shift,Ctrl,Altキーの状態取得
        Dim ObjShiftKeyFlg As Short
        ' The test is for Ctrl alone. Ctrl+Shift makes Modifiers Control Or Shift, so the flag
        ' stays 0 and the key goes to the Shift branch below with Shift = 3.
        If e.Modifiers = Keys.Control Then      'Ctrlキーが押されているかどうか、e.ModifiersでShift,Ctrl,Alt取得可
            ObjShiftKeyFlg = 1                  'e.Modifiersは値を取得出来ない事に注意
        Else
            ObjShiftKeyFlg = 0                  '代入のみ可
        End If


        If ObjShiftKeyFlg = 0 Then              'シフトキーが押されていない

            ' Only keys pressed with no modifier reach the working cases. The Shift and Ctrl
            ' branches below only list keys and do nothing with them.
            If Shift = 0 Then                   'Shift＆Ctrlキーが押されていない

                Select Case KeyCode

                    Case System.Windows.Forms.Keys.Enter                'ENTERキーが押された場合
                        ' The Enter path needs rows to exist, the grid to be the active control
                        ' and the cursor to be on the button column. Enter in the text box is
                        ' handled by S_EnterKeyToNextControl instead.
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub                                    'データが無ければ抜ける
                        If Me.ActiveControl.Name <> Me.FpSpread1.Name Then Exit Sub                             'ActiveIndexチェック
                        If Me.FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.Sel_Btn Then
                            If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                Call S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index)                       '選択処理
                            End If
                        End If
                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F1                   'F1キーが押された時

                        ' F1 reloads the list by passing the reload button to the shared click
                        ' handler, which tells the buttons apart by the sender's Name.
                        Call CmdBtn_Click(Me.CmdBtn1, e)                'CmdBtn1をクリックされたことにする
                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F2                   'F2キーが押された時

                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F3                   'F3キーが押された時

                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F4                   'F4キーが押された時

                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F5                   'F5キーが押された時
                        ' Unlike Enter, F5 selects the grid's active row whatever column is
                        ' current and whichever control has focus, as long as the grid has rows.
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub                                    'データが無ければ抜ける
                        If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            Call S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index)                           '選択処理
                        End If
                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F6                   'F6キーが押された時

                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F7                   'F7キーが押された時


                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F8                   'F8キーが押された時


                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F9                   'F9キーが押された時


                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F10                  'F10キーが押された時
                        Call S_CmdF10KeyRun()
                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F11                  'F11キーが押された時


                        '-------------------------------------------------------

                    Case System.Windows.Forms.Keys.F12                  'F12キーが押された時
                        ' F12 closes the form through the same handler as the exit button.
                        Call CmdBtn_Click(Me.CmdExit, e)                'CmdExitをクリックされたことにする

                    Case Else

                End Select

            Else                                'Shiftキー等が押されている

                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1                   'F1キーが押された時

                        '-------------------------------------------------------
                    Case System.Windows.Forms.Keys.F2                   'F2キーが押された時

                        '-------------------------------------------------------
                    Case System.Windows.Forms.Keys.F3                   'F3キーが押された時

                        '-------------------------------------------------------
                    Case System.Windows.Forms.Keys.F4                   'F4キーが押された時

                        '-------------------------------------------------------
                    Case System.Windows.Forms.Keys.F5                   'F5キーが押された時

                        '-------------------------------------------------------
                    Case System.Windows.Forms.Keys.F6                   'F6キーが押された時


                        '-------------------------------------------------------
                End Select
            End If

        Else                                    'Ctrlキーが押されている

            Select Case KeyCode

                Case System.Windows.Forms.Keys.F11                  'F11キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F12                  'F12キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F1                   'F1キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F2                   'F2キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F3                   'F3キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F4                   'F4キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F5                   'F5キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F6                   'F6キーが押された時


                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F7                   'F7キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F8                   'F8キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F9                   'F9キーが押された時

                    '-------------------------------------------------------

                Case System.Windows.Forms.Keys.F10                  'F10キーが押された時


                    '-------------------------------------------------------
            End Select

        End If
    End Sub

    '=========================================================================
    'フォームResize
    '機能      :フォームサイズの変更があればイベントが発生する
    '返り値    :なし
    '機能説明  :画面サイズ制限処理をする
    '=========================================================================
    Private Sub ComFrmMfCarEtcLine_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Any error while resizing is ignored and the handler carries on with the next line.
        On Error Resume Next

        ' Setting Width or Height here raises Resize again. The second pass finds the size already
        ' at the minimum and changes nothing more, so it does not repeat.
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        ' The grid follows the form with fixed margins. At the 650 x 500 minimum it becomes 620 x
        ' 390.
        Me.FpSpread1.Width = Me.Width - 30
        Me.FpSpread1.Height = Me.Height - 110

        On Error GoTo 0

    End Sub

    '=========================================================================
    'テキストボックスフォーカス取得
    '機能      :テキストボックスフォーカス取得された場合にイベント発生
    '返り値    :なし
    '機能説明  :テキストボックスを選択
    '=========================================================================
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtSelString.Enter

        Dim objtextbox As System.Windows.Forms.TextBox
        objtextbox = CType(eventSender, System.Windows.Forms.TextBox)
        ' Selects the whole filter text on entry, so typing replaces the previous search term.
        objtextbox.SelectAll()

    End Sub

    '=========================================================================
    'テキストボックスフォーカス取得
    '機能      :テキストボックスフォーカス取得された場合にイベント発生
    '返り値    :なし
    '機能説明  :テキストボックスIME制御 (日本語⇔英数字)
    '=========================================================================
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtSelString.GotFocus

        Dim objtextbox As System.Windows.Forms.TextBox
        objtextbox = CType(sender, System.Windows.Forms.TextBox)

        ' The handler is attached only to txtSelString, so in practice the Hiragana branch always
        ' applies. Japanese input is switched on for name searches.
        Dim ObjFrmName As String = CType(sender, System.Windows.Forms.TextBox).Name
        Select Case ObjFrmName
            Case Is = txtSelString.Name
                objtextbox.ImeMode = System.Windows.Forms.ImeMode.Hiragana          '日本語
            Case Else
                objtextbox.ImeMode = System.Windows.Forms.ImeMode.Off
        End Select

    End Sub

    '=========================================================================
    'キープレス(テキストBOX)
    '機能      :テキストボックスでキーが押された場合にイベント発生
    '返り値    :なし
    '機能説明  :テキストボックス内の改行対応及び処理
    '=========================================================================
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelString.KeyPress
        ' Return moves focus forward to the next tab stop, wrapping at the end and including
        ' nested controls. Marking it handled stops the key from being processed further by the
        ' text box.
        If e.KeyChar = ChrW(System.Windows.Forms.Keys.Return) Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True    '改行を無効にする
        End If
    End Sub

    '=========================================================================
    'コントロールリーブ時
    '機能      :コントロールリーブ時に発生するイベントへの記述
    '返り値    :なし
    '機能説明  :各コントロールでの入力チェック処理を行う
    '=========================================================================
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtSelString.Leave
        '文字列の取得
        Dim ObjFrmName As String = sender.GetType().Name
        Dim objTextBox As TextBox

        Select Case ObjFrmName
            Case Is = "TextBox"                         'テキストボックスの場合

                objTextBox = CType(sender, TextBox)     'テキストボックスへの型変換
                Select Case CType(sender, TextBox).Name
                    Case Is = txtSelString.Name

                    Case Else
                        'Do nothing
                End Select
        End Select
    End Sub


    '=========================================================================
    'CmdBtn1クリック
    '機能      :CmdBtn1ボタンがクリックされればイベントが発生する
    '返り値    :なし
    '機能説明  :適用ボタン処理を行う
    '=========================================================================
    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click, CmdBtn1.Click

        Dim StrName As String
        Dim StrMsg As String
        Dim StrMsgType As String
        Dim IntRtn As Integer

        ' Both buttons share this handler and are told apart by Name. KeyDown also calls it
        ' directly, passing key event arguments, which is allowed because only the sender is used.
        StrName = (CType(sender, System.Windows.Forms.Button).Name)

        '再表示クリック
        If StrName = CmdBtn1.Name Then          '再表示処理

            ' Reload clears and rebuilds the grid, then runs the query again with whatever is now
            ' in the filter text box. The zero-row handling is the same as in Load.
            Call S_SpdInit()

            If P_FormSet() = 0 Then
                StrMsg = "登録データは０件です。"
                StrMsgType = "I"
                IntRtn = 1
                Call ComMjMsgBox.S_MsgBox(StrMsg, StrMsgType, IntRtn)
                If PubIntCtrl001 = 1 Then
                    Me.Close()
                End If
            End If

        ElseIf StrName = CmdExit.Name Then

            '終了
            Me.Close()

        End If

    End Sub

    '=========================================================================
    'FpSpread1ボタンクリック
    '機能      :FpSpread1のボタンがクリックされた時に発生するイベント
    '返り値    :なし
    '機能説明  :FpSpread1のボタンがクリックされた処理
    '=========================================================================
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Only clicks on the button column with a real data row (index 0 or more) count as a
        ' selection.
        If e.Column = ObjSpd.Sel_Btn Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row)
            End If
        End If
    End Sub

    '=========================================================================
    '選択
    '機能      :選択処理ボタンを押した時の処理
    '返り値    :なし
    '機能説明  :選択処理からの実処理
    '           ファイルから読み込んで、配列を設定
    '=========================================================================
    Private Sub S_Selected(ByVal InIntRow As Integer)
        ' Values are read back as cell text, and & "" turns an empty (Nothing) cell into "". For
        ' groups other than 6, quantity and price hold the placeholder "0" written by P_FormSet.
        ' For group 6, price and cost hold the text formatted with "#,##0" that P_FormSet wrote.
        PubStrSelectIndex1 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Name_Txt).Value & ""       '名称
        PubStrSelectIndex2 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Unit_Su).Value & ""         '数量
        PubStrSelectIndex3 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Unit_Price).Value & ""         '単価
        PubStrSelectIndex4 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Dtl_Cd).Value & ""         'キー項目１
        ' The cost value is copied only for group 6; for other groups PubStrSelectIndex5 is not
        ' assigned here.
        If ObjIntGrpCd = 6 Then
            PubStrSelectIndex5 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Unit_Genka).Value & ""         'キー項目2
        End If

        ' After a selection in groups 3200, 3300 and 3400, S_UpdateTblMfCarEtc is called with the
        ' group code as text, the row's DtlKey and the constants 6 and "0". This happens before
        ' the form closes.
        Select Case ObjIntGrpCd
            Case 3200, 3300, 3400
                Call S_UpdateTblMfCarEtc(ObjIntGrpCd.ToString, PubStrSelectIndex4, 6, "0")
            Case Else
        End Select

        ' Closing ends the selection. The chosen values stay in the public variables after the
        ' form is gone.
        Me.Close()

    End Sub

    '=========================================================================
    'F10キーでの実処理
    '機能      :F10キーでの実処理
    '返り値    :なし
    '機能説明  :ボタン等の処理
    '=========================================================================
    Private Sub S_CmdF10KeyRun()

    End Sub

    '=========================================================================
    'F10キーでの実処理
    '機能      :F10キーが押された処理 ボタン表示してるように見せる為だけの処理
    '返り値    :なし
    '機能説明  :F10だけ見えるよう特別の処理
    '=========================================================================
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Plain F10 is caught here before normal key handling, where Windows would otherwise use
        ' it to activate the menu. Returning True marks it as handled. Shift+F10 and other
        ' combinations have a different keyData and pass through to the base class.
        If keyData = System.Windows.Forms.Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    '=========================================================================
    'FpSpread初期化
    '機能      :FpSpreadの初期化処理
    '返り値    :なし
    '機能説明  :FpSpread初期設的定を行う
    '=========================================================================
    Private Sub S_SpdInit()
        Dim SpCelType As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim style As New FarPoint.Win.Spread.StyleInfo
        Dim namedStyle As FarPoint.Win.Spread.NamedStyle

        '---------------
        'クリア処理
        '---------------
        Me.FpSpread1.Sheets(0).ColumnCount = ObjSpd.EndCol   '列数の指定
        Me.FpSpread1.Sheets(0).RowCount = 0                 '行数の指定

        '-----------------
        'タイトルの設定
        '-----------------
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 70)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Name_Txt, 250)
        ' Width 0 hides the quantity, price, cost and key columns for every group except 6. The
        ' Visible settings further down hide the same columns a second time.
        Select Case ObjIntGrpCd
            Case = 6
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Su, 50)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Price, 80)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Genka, 80)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sort_Num, 50)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Dtl_Cd, 50)
            Case 3200, 3300, 3400
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Su, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Price, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Genka, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sort_Num, 50)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Dtl_Cd, 0)
            Case Else
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Su, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Price, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Unit_Genka, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sort_Num, 50)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Dtl_Cd, 0)
        End Select

        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.EndCol, 0)

        Me.FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan


        '列ヘッダーのタイトル設定
        Me.FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        ' Header texts are written to fixed indexes 0 to 6 that follow the ObjSpd order.
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 0).Text = "選択"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 1).Text = "名称"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 2).Text = "数量"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 3).Text = "単価"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 4).Text = "原単価"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 5).Text = "並び"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 6).Text = "CD"


        '名前を付けてスタイルを登録するNamedStyleオブジェクトの作成
        namedStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        'Fontプロパティの値を設定
        namedStyle.Font = New Font("ＭＳ Ｐゴシック", 10)
        '親スタイルに既定のデータ領域スタイル(DataAreaDefault)を設定
        namedStyle.Parent = "DataAreaDefault"

        'シートスタイルを変更する
        Me.FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        '名前を付けてスタイルを登録する
        Me.FpSpread1.NamedStyles.Add(namedStyle)

        'Fontを全体で設定
        style = Me.FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        'Fontプロパティの値を設定
        style.Font = New Font("ＭＳ Ｐゴシック", 10, (Drawing.FontStyle.Regular))
        '行のスタイルがないセルについて適応
        Me.FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, style)

        '行ヘッダーの列を非表示にする
        Me.FpSpread1.Sheets(0).RowHeader.Visible = False

        'ボタンセル
        SpCelType = New FarPoint.Win.Spread.CellType.ButtonCellType
        ' The button caption shows F5, matching the F5 shortcut in KeyDown. TextDown is the
        ' caption shown while the button is held down.
        SpCelType.Text = "F5:選択"
        SpCelType.TextDown = "F5:選択!"
        SpCelType.TextColor = System.Drawing.Color.Blue
        Me.FpSpread1.Sheets(0).Columns(ObjSpd.Sel_Btn).CellType = SpCelType   '列ボタンの場合

        ' One read-only, single-line text cell type is shared by every data column, so changing it
        ' alters all of them. The data can be viewed and selected but not edited.
        Dim TextCellType1 As New FarPoint.Win.Spread.CellType.TextCellType()

        'セル種別の設定.文字列
        TextCellType1.Multiline = False                                                         '複数行
        TextCellType1.WordWrap = False

        'セル種別の設定.編集禁止
        TextCellType1.ReadOnly = True

        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Name_Txt).CellType = TextCellType1
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Su).CellType = TextCellType1
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Su).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Price).CellType = TextCellType1
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Price).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Genka).CellType = TextCellType1
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Genka).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Dtl_Cd).CellType = TextCellType1
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Dtl_Cd).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

        ' Group 6 shows quantity, price, cost and key. Every other group shows only the button,
        ' name and order columns.
        If ObjIntGrpCd = 6 Then
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Su).Visible = True
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Price).Visible = True
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Genka).Visible = True
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Dtl_Cd).Visible = True
        Else
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Su).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Price).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Unit_Genka).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Dtl_Cd).Visible = False
        End If

        Me.FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num).CellType = TextCellType1
        Me.FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right


        ' The column header gets a vertical orange gradient with a silver bottom border. The row
        ' header and sheet corner get horizontal ones, even though the row header is hidden above.
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Me.FpSpread1.Sheets(0).ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        Me.FpSpread1.Sheets(0).ColumnHeader.Rows(0).Border = lBorder1
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.Sheets(0).RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        Me.FpSpread1.Sheets(0).RowHeader.Columns(0).Border = lBorder2
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.Sheets(0).SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        Me.FpSpread1.Sheets(0).SheetCornerStyle.Border = lBorder3

        'ForeColor
        Me.FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        Me.FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue

        Me.FpSpread1.Sheets(0).SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1.Sheets(0).SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        'Set BorderStyle to a Fixed3D border
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' Rows and columns cannot be resized, so users cannot drag the zero-width columns back
        ' into view.
        FpSpread1.Sheets(0).Columns.Default.Resizable = False            'ADD 2009/01/18
        FpSpread1.Sheets(0).Rows.Default.Resizable = False              'ADD 2009/01/18

    End Sub

    '=========================================================================
    '表示データ作成
    '機能      :表示データ作成
    '返り値    :なし
    '機能説明  :表示処理からの実処理
    '=========================================================================
    Private Function P_FormSet() As Integer
        Dim StrSelect As String                     'SQL文用
        Dim StrOrder As String                      'SQL文ソート用
        Dim StrWhere As String                      'SQL文WHERE用
        Dim StrFrom As String                       'SQL文From用
        Dim StrSQLTRAN As String                    'SQL文上記合算用
        Dim Command As System.Data.OleDb.OleDbCommand
        Dim Reader As System.Data.OleDb.OleDbDataReader
        Dim IntRtn As Integer                       'Rtn用
        Dim IntIdx As Integer                       'カウント用
        Dim StrMsg As String
        Dim StrMsgType As String
        Dim IntRtn2 As Integer

        ' Returns the number of rows loaded into the grid. Load and the reload button treat 0 as
        ' an empty list.
        P_FormSet = 0

        ''----------------------------------------------------------
        ''実処理はデータテーブルの読み込み
        ''----------------------------------------------------------

        'SQL文の初期設定

        StrSelect = "SELECT * "

        StrFrom = "FROM TblMfCarEtc "                     'Update

        StrWhere = "WHERE "
        ' The group code is placed in the SQL as an integer, and rows with a DeleteFlg other than
        ' '0' are left out.
        StrWhere = StrWhere & "(GrpCd=" & ObjIntGrpCd & ") AND (DeleteFlg ='0') "

        ' Appending a space before Trim turns a Nothing or blank filter into "", so the name
        ' condition is added only when real text was typed.
        If Trim(txtSelString.Text & Space(1)) <> "" Then
            ' The search runs against Name1 and Name2 joined together through a positional ?
            ' parameter. That is why the parameter added later is matched by position, not by its
            ' name.
            StrWhere = StrWhere & "AND (Name1 & Name2  Like ?) "
        End If

        StrOrder = "ORDER BY "

        ' Groups 3200 and 3300 list SORT_ID in descending order; every other group lists it in
        ' ascending order. Name1, Name2 and DtlKey then settle ties, so equal SORT_IDs always come
        ' out in a fixed order.
        Select Case ObjIntGrpCd
            Case 6
                StrOrder = StrOrder & "TblMfCarEtc.SORT_ID, "
            Case 3200, 3300
                StrOrder = StrOrder & "TblMfCarEtc.SORT_ID desc, "        'Update
            Case Else
                StrOrder = StrOrder & "TblMfCarEtc.SORT_ID, "
        End Select

        StrOrder = StrOrder & "TblMfCarEtc.Name1, "
        StrOrder = StrOrder & "TblMfCarEtc.Name2, "
        StrOrder = StrOrder & "TblMfCarEtc.DtlKey "

        StrSQLTRAN = StrSelect & StrFrom & StrWhere & StrOrder

        Command = New System.Data.OleDb.OleDbCommand(StrSQLTRAN, PubCnDat)
        If Trim(txtSelString.Text & Space(1)) <> "" Then
            ' The filter is wrapped in % wildcards, so typing ab matches any record whose joined
            ' names contain ab anywhere.
            Command.Parameters.AddWithValue("@SelString", "%" & Trim(txtSelString.Text & Space(1)) & "%")
        End If
        ' The reader is opened outside the Try, so errors from building or running the query are
        ' not caught here and go back to the caller.
        Reader = Command.ExecuteReader()        'SQL文をデータベースに送る

        Try
            IntIdx = 0
            Me.FpSpread1.Sheets(0).RowCount = IntIdx

            ' The grid grows by one row for each record read, and IntIdx - 1 is the zero-based
            ' index of the new row.
            Do Until Not Reader.Read

                '処理件数のカウント
                IntIdx = IntIdx + 1

                '行数の設定
                Me.FpSpread1.Sheets(0).RowCount = IntIdx

                ' Only Name1 is shown as the name, although the filter searched Name1 and Name2
                ' joined together.
                Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Name_Txt).Value = Reader("Name1").ToString & ""        '名称

                If ObjIntGrpCd = 6 Then
                    Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Su).Value = Reader("Suryo").ToString & ""         '数量
                    Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Price).Value = P_NumFormatVB(Reader("Kingaku").ToString & "", "#,##0")     '単価
                    ' A missing or non-numeric YobiDbl is shown as "0" instead of being passed to
                    ' the number formatter.
                    If IsNumeric(Trim(Reader("YobiDbl").ToString & "")) Then
                        Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Genka).Value = P_NumFormatVB(Reader("YobiDbl").ToString & "", "#,##0")     '原単価
                    Else
                        Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Genka).Value = "0"     '原単価
                    End If
                Else
                    ' For groups other than 6, quantity and price are filled with "0" and the cost
                    ' cell is left empty; S_Selected copies these to the public variables as they
                    ' are.
                    Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Su).Value = "0"         '数量
                    Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Unit_Price).Value = "0"     '単価
                End If

                Me.FpSpread1.Sheets(0).Cells(IntIdx - 1, ObjSpd.Sort_Num).Value = P_NumFormatVB(Reader("SORT_ID").ToString & "", "00000")
                Me.FpSpread1.ActiveSheet.Cells(IntIdx - 1, ObjSpd.Dtl_Cd).Value = Reader("DtlKey").ToString & ""

            Loop


        Catch ex As Exception
            ' A failure while reading is shown with the method name attached. The rows already
            ' loaded stay in the grid and are counted in the return value.
            StrMsg = ex.Message.ToString & vbCrLf & "P_FormSet"
            StrMsgType = "S"
            IntRtn2 = 1
            Call ComMjMsgBox.S_MsgBox(StrMsg, StrMsgType, IntRtn2)
        End Try

        ' The return value is set before the reader and command are released, which happens after
        ' an error in the loop as well.
        P_FormSet = IntIdx

        Reader.Close()
        Command.Dispose()

    End Function

End Class
