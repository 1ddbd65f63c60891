' Shows a list of candidate product rows in a FarPoint Spread grid and lets the user pick one,
' storing the picked entry's position in PubStrSelectIndex1 before closing. Rows come from the
' tab-separated strings in PubStrArgTable1, loaded by S_FormSet after S_SpdInit has built the
' columns. A row is picked by its grid button, by Enter on the button column, or by F5, and each
' of these routes through S_Selected. F11 closes without picking after a confirmation. Window size
' and every column width are saved to FormSize.ini on close and restored on the next load under
' the same section key.
Option Strict Off
Option Explicit On
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Dialog form whose grid layout is fixed by the ObjSpd enum; its only output is the shared
''' PubStrSelectIndex1 value set in S_Selected.
''' </summary>
Public Class ComFrmBarCodeEntryDbl

    '列インデックス定義
    Enum ObjSpd
        ''' <summary>
        ''' Each member is a grid column index, so reordering members moves columns, and it also
        ''' renumbers the saved COL-WIDTH keys and changes which default and minimum widths apply in
        ''' S_SpdInit.
        ''' </summary>
        SelBtn = 0          '選択
        BarCode = 1         'ﾊﾞｰｺｰﾄﾞ
        MfShohinIdKey = 2   'CD
        ''' <summary>
        ''' Members from here on are numbered implicitly, Grp1 = 3 up to LastColDummy = 17, so
        ''' LastColDummy + 1 gives the 18 columns the sheet is built with.
        ''' </summary>
        Grp1                '分類1()
        Grp2                '分類2()
        HINMEI              '品名
        HINMEI_HIDE         '社内向名
        PRICE               '単価
        SURYO               '数量
        KazeiKbnNm          '消費税
        TaxHoho             '税区
        HINMEI_NOTE         '備考()
        HINMEI_KANA         'カナ
        KazeiKbn            'K
        ZaikoKanriKbnNm     '在管
        MAX_SHOSU           '小数桁(入数)
        ValueIndex          '明細Index(Value)
        LastColDummy        '最終列（ダミー）
    End Enum

    '初期フォームサイズ
    Private ObjCnIntOrgWidth As Integer = 800    'フォームの幅
    ''' <summary>
    ''' Unscaled base size; multiplied by PubDblAdjustFactor it gives both the minimum size enforced
    ''' in Resize and the size F2 restores.
    ''' </summary>
    Private ObjCnIntOrgHeight As Integer = 600   'フォームの高さ
    'ヘッダーカラー
    Dim gc1 As GradientHeaderRenderer
    ''' <summary>
    ''' Gradient renderers for the column header, row header and sheet corner, created in S_SpdInit
    ''' and kept as fields for the form's lifetime; the three borders below pair with them.
    ''' </summary>
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer
    'ヘッダー罫線定義
    Dim lBorder1 As LineBorder
    Dim lBorder2 As LineBorder
    Dim lBorder3 As LineBorder

    '*** フォームの最小サイズ定義 ***
    Private ObjIntMinWidth As Integer       'フォームの幅
    ''' <summary>
    ''' Scaled minimum size, computed once in Load; the Resize handler reads it and clamps the form
    ''' to it.
    ''' </summary>
    Private ObjIntMinHeight As Integer      'フォームの高さ

    '*************************************************************************
    '   処理概要：フォームを読み込むと発生するイベント
    '   引数説明：sender : -
    '           ：e      : ロード時のイベント(-)
    '*************************************************************************
    Private Sub ComFrmBarCodeEntryDbl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Lets the form's KeyDown handler see keys before the focused control does, so the
        ' function keys work while the grid has focus.
        KeyPreview = True

        '-----------------------------------------------------------------------
        '   フォームの最小限のサイズを設定
        '-----------------------------------------------------------------------
        ObjIntMinWidth = ObjCnIntOrgWidth * PubDblAdjustFactor
        ' With a factor of 1.2 the minimum becomes 960 × 720; assigning the Double product to an
        ' Integer field rounds it.
        ObjIntMinHeight = ObjCnIntOrgHeight * PubDblAdjustFactor

        '-----------------------------------------------------------------------
        '   Fキーの設定
        '-----------------------------------------------------------------------
        CmdFkey2.Text = "F2:ｻｲｽﾞ"
        ' The tooltip text reports the unscaled base size, not the scaled one the button actually
        ' applies.
        ToolTip1.SetToolTip(CmdFkey2, "F2:ｻｲｽﾞ 画面サイズを初期値(" & ObjCnIntOrgWidth & "×" & ObjCnIntOrgHeight & ")に戻します")

        '-----------------------------------------------------------------------
        '   フォームのサイズを復元
        '-----------------------------------------------------------------------
        On Error Resume Next
        ' The section key is the application title twice plus the form name, the same key
        ' FormClosed writes under and S_SpdInit reads column widths from; errors are ignored here
        ' so a missing or broken INI cannot stop the form from loading.
        If P_GetBeforeFormSizeData(PubStrCurrentPath & "FormSize.ini", _
            My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeight, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            ' When no saved size is returned the form opens maximized instead.
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
        S_MoveFormCenter(Me)
        On Error GoTo 0

        '２行目メモ
        Me.Text = "バーコード入力 " & P_GetVersion(0)

        KeyPreview = True

        ' Column layout must exist before S_FormSet writes cells into those columns, so these two
        ' calls stay in this order.
        S_SpdInit()
        S_FormSet()

        ' Mapping F1 to F12 to no action inside the grid stops the spread from running its own
        ' behaviour for those keys, leaving the form's KeyDown handler to act on them.
        With Me.FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            '--------------------------------------------------------------------------------------------------------------------------
            'F1,F2,F3,F4,F5,F6,F7,F8,F9,F10,F11,F12
            '--------------------------------------------------------------------------------------------------------------------------
            .Put(New Keystroke(Keys.F1, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F3, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F5, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F6, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F7, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F8, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F9, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F10, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F11, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F12, Keys.None), SpreadActions.None)
            '--------------------------------------------------------------------------------------------------------------------------
        End With

    End Sub
    ''' <summary>
    ''' Runs on every close path, including after a selection and after the F11 confirmation, so
    ''' layout is always persisted.
    ''' </summary>
    Private Sub ComFrmBarCodeEntryDbl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Integer

        '-----------------------------------------------------------------------
        '   フォームのサイズを保存
        '-----------------------------------------------------------------------
        P_PutFormSizeData(PubStrCurrentPath & "FormSize.ini", _
            My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)

        'スプレットの列幅を保存
        For i = 0 To ObjSpd.LastColDummy
            ' Writes one COL-WIDTH entry per column index 0 to 17; S_SpdInit reads these same
            ' keys, so a user-resized column keeps its width next time.
            P_IniWrite(PubStrCurrentPath & "FormSize.ini", _
                My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, _
                "COL-WIDTH" & i, _
                FpSpread1.ActiveSheet.Columns(i).Width.ToString)
        Next i

        ' Releases the form once its layout has been written.
        Me.Dispose()

    End Sub

    '*************************************************************************
    '   処理概要：フォームのサイズを変更すると発生するイベント
    '   引数説明：sender : -
    '           ：e      : サイズ変更時のイベント(-)
    '*************************************************************************
    Private Sub ComFrmBarCodeEntryDbl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Errors are suppressed because setting Width or Height here can raise Resize again while
        ' the form is still being laid out.
        On Error Resume Next

        '-----------------------------------------------------------------------
        '   フォームの最小限のサイズより小さくならないように設定
        '-----------------------------------------------------------------------
        If Me.Width < ObjIntMinWidth Then
            ' Clamping here keeps the user from dragging the form below the scaled base size.
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        '-----------------------------------------------------------------------
        '   リサイズ処理
        '-----------------------------------------------------------------------
        FpSpread1.Width = Me.Width - 30 * PubDblAdjustFactor      '770
        ' The grid fills the form minus fixed scaled margins; at factor 1.2 and the 960 × 720
        ' minimum it becomes 924 × 594.
        FpSpread1.Height = Me.Height - 105 * PubDblAdjustFactor

        On Error GoTo 0

    End Sub

    Private Sub ComFrmBarCodeEntryDbl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyCode holds only the key itself, without modifier bits.
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 leaves just the modifier bits, so Shift is nonzero when any
        ' of Shift, Ctrl or Alt is held.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        Dim keyFlg As Short     '0:全て  1:CTRL

        ' keyFlg becomes 1 only when Ctrl alone is held; with Ctrl plus another modifier it stays
        ' 0, but Shift is then nonzero.
        If e.Modifiers = Keys.Control Then
            keyFlg = 1
        Else
            keyFlg = 0
        End If

        ' Only unmodified keys reach the actions below; anything with a modifier falls into the
        ' Else branch.
        If keyFlg = 0 And Shift = 0 Then  'ALL
            '--------------------------------------------------------------------------------------------------------------------------
            'F1,F2,F3,F4,F6,F7,F8,F9,F10,F11,F12
            '--------------------------------------------------------------------------------------------------------------------------
            Select Case KeyCode
                ' Enter picks a row only when the grid has rows, the grid itself has focus, and
                ' the active cell is in the button column; any other Enter is left alone.
                Case Windows.Forms.Keys.Enter
                    'エンター
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                    If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                    If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.SelBtn Then
                        '明細
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                            Exit Sub
                        End If
                    End If
                ' Among unmodified function keys only F2, F5, F10 and F11 do anything; F2, F5 and
                ' F11 reuse Btn_Click by passing the matching button as sender.
                Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.F12 'F1 ～ F12

                    Select Case KeyCode
                        Case System.Windows.Forms.Keys.F1
                        Case System.Windows.Forms.Keys.F2
                            '画面サイズ初期化
                            Btn_Click(CmdFkey2, e)
                        Case System.Windows.Forms.Keys.F3
                        Case System.Windows.Forms.Keys.F4
                        Case System.Windows.Forms.Keys.F5
                            'データ選択
                            Btn_Click(BtnF5, e)
                        Case System.Windows.Forms.Keys.F6
                        Case System.Windows.Forms.Keys.F7
                        Case System.Windows.Forms.Keys.F8
                        Case System.Windows.Forms.Keys.F9
                        Case System.Windows.Forms.Keys.F10
                            S_CmdF10KeyRun()

                        Case System.Windows.Forms.Keys.F11
                            '中断終了
                            Btn_Click(BtnF11, e)
                        Case System.Windows.Forms.Keys.F12
                    End Select

            End Select
        Else
            '--------------------------------------------------------------------------------------------------------------------------
            'F1,F2,F3,F4,F6,F7,F8,F9,F10,F11,F12
            '--------------------------------------------------------------------------------------------------------------------------
            Select Case KeyCode
                ' With a modifier held, every function key matches an empty case and nothing
                ' happens.
                Case Keys.F11, Keys.F12, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10 'F1, F2, F3, F4, 'F6 ～ F12 'Ctrl ＋ F1 ～ F12
                    Select Case KeyCode
                        Case System.Windows.Forms.Keys.F1
                        Case System.Windows.Forms.Keys.F2
                        Case System.Windows.Forms.Keys.F3
                        Case System.Windows.Forms.Keys.F4
                        Case System.Windows.Forms.Keys.F6
                        Case System.Windows.Forms.Keys.F7
                        Case System.Windows.Forms.Keys.F8
                        Case System.Windows.Forms.Keys.F9
                        Case System.Windows.Forms.Keys.F10
                        Case System.Windows.Forms.Keys.F11
                        Case System.Windows.Forms.Keys.F12
                    End Select
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Called for unmodified F10 from KeyDown; it contains no statements, so that key performs no
    ''' action.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

    End Sub

    ''' <summary>
    ''' Intercepts keys before normal dispatch; only the exact keyData of unmodified F10 is caught,
    ''' since any modifier changes the value compared.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Returning True tells Windows Forms the key was handled, so unmodified F10 goes no
        ' further.
        ProcessCmdKey = True

        If keyData = Windows.Forms.Keys.F10 Then
            Exit Function
        End If

        ' Every other key gets the framework's normal handling.
        ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)

    End Function

    '*************************************************************************
    '   処理概要：ボタンクリック時のイベント
    '   引数説明：sender : -
    '           ：e      : クリックイベント(-)
    '   戻り値　：
    '   機能説明：
    '   備考　　：
    '*************************************************************************
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnF11.Click, BtnF5.Click, CmdFkey2.Click

        ' Dispatch compares the sender's control name, which is why KeyDown can call this with a
        ' button and a KeyEventArgs as though the button were clicked.
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdFkey2.Name
                'サイズ初期化
                On Error Resume Next
                ' Restores the scaled base size, for example 960 × 720 at factor 1.2; the Resize
                ' handler then refits the grid to it.
                Me.Width = ObjCnIntOrgWidth * PubDblAdjustFactor
                Me.Height = ObjCnIntOrgHeight * PubDblAdjustFactor
                On Error GoTo 0

            ' F5 picks the active row, which is the row the user moved to in the grid, whatever
            ' column is active.
            Case BtnF5.Name
                'データ選択
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex)
                End If

            Case BtnF11.Name
                '中断終了
                If P_MsgYorN("データ選択を中止してよろしいですか？", 0, 1) = False Then Exit Sub

                ' Closing here leaves PubStrSelectIndex1 as this form found it, so the caller sees
                ' no new selection.
                Me.Close()

        End Select

    End Sub

    '*************************************************************************
    '   処理概要：スプレッドのボタンクリック時のイベント
    '   引数説明：sender : -
    '           ：e      : クリックイベント(-)
    '   戻り値　：
    '   機能説明：
    '   備考　　：
    '*************************************************************************
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        ' Guard against clicks while the grid is empty.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub

        ' Only the button column counts; the other columns hold read-only text cells.
        If e.Column = ObjSpd.SelBtn Then
            '選択
            If e.Row >= 0 Then
                S_Selected(e.Row)
            End If
        End If

    End Sub

    '*************************************************************************
    '   処理概要：スプレッド初期化
    '   引数説明：-
    '   戻り値　：
    '   機能説明：
    '   備考　　：
    '*************************************************************************
    Private Sub S_SpdInit()

        Dim typ As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim info As New FarPoint.Win.Spread.StyleInfo

        Dim strColWidth() As String
        Dim i As Integer

        With FpSpread1.ActiveSheet
            '列数定義
            .ColumnCount = ObjSpd.LastColDummy + 1
            '行数定義
            .RowCount = 0
        End With

        '--------------------------------------------------------------
        '   列幅のサイズを復元
        '--------------------------------------------------------------
        ReDim strColWidth(0)
        ' Builds the width array one slot per column, growing it with ReDim Preserve so earlier
        ' values survive.
        For i = 0 To ObjSpd.LastColDummy
            ReDim Preserve strColWidth(i)

            ' Reads the saved width with "X" as the fallback, so a missing key is treated as
            ' non-numeric and gets a default width below.
            strColWidth(i) = P_IniRead(PubStrCurrentPath & "FormSize.ini", _
                My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, _
                "COL-WIDTH" & i, _
                "X")

            ' Non-numeric or missing values take a default width; a default of 0 makes the column
            ' hidden later in this method.
            If IsNumeric(Trim(strColWidth(i) & "")) = False Then
                Select Case i
                    Case ObjSpd.SelBtn
                        strColWidth(i) = "40"
                    Case ObjSpd.BarCode
                        strColWidth(i) = "80"
                    Case ObjSpd.MfShohinIdKey
                        strColWidth(i) = "50"
                    Case ObjSpd.Grp1, ObjSpd.Grp2
                        strColWidth(i) = "80"
                    Case ObjSpd.HINMEI
                        strColWidth(i) = "200"
                    Case ObjSpd.HINMEI_HIDE
                        strColWidth(i) = "100"
                    Case ObjSpd.SURYO
                        strColWidth(i) = "50"
                    Case ObjSpd.PRICE
                        strColWidth(i) = "80"
                    Case ObjSpd.KazeiKbnNm
                        strColWidth(i) = "50"
                    Case ObjSpd.TaxHoho
                        strColWidth(i) = "50"
                    Case ObjSpd.HINMEI_NOTE
                        strColWidth(i) = "100"
                    Case ObjSpd.HINMEI_KANA
                        strColWidth(i) = "100"
                    Case ObjSpd.KazeiKbn
                        strColWidth(i) = "0"
                    Case ObjSpd.ZaikoKanriKbnNm
                        strColWidth(i) = "50"
                    ' MAX_SHOSU, ValueIndex and LastColDummy land here and always get 0, whether
                    ' or not a width was saved.
                    Case Else
                        strColWidth(i) = "0"
                End Select
            Else
                ' Saved numeric widths are kept but raised to a per-column floor, so a column can
                ' never be shrunk to nothing and lost.
                Select Case i
                    Case ObjSpd.SelBtn
                        ' The button column's floor is 40 so the button stays clickable; a saved
                        ' 25 becomes 40, while a saved 120 is kept.
                        If Int(Trim(strColWidth(i) & "")) < 40 Then
                            strColWidth(i) = "40"
                        End If
                    Case ObjSpd.BarCode
                        If Int(Trim(strColWidth(i) & "")) < 80 Then
                            strColWidth(i) = "80"
                        End If
                    Case ObjSpd.MfShohinIdKey
                        ' Most text columns have a floor of 5, so a column the user dragged to
                        ' zero comes back 5 wide and visible.
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.Grp1
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.Grp2
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.HINMEI
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.HINMEI_HIDE
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.SURYO
                        If Int(Trim(strColWidth(i) & "")) < 50 Then
                            strColWidth(i) = "50"
                        End If
                    Case ObjSpd.PRICE
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.KazeiKbnNm
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.TaxHoho
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.HINMEI_NOTE
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.HINMEI_KANA
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.KazeiKbn
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    Case ObjSpd.ZaikoKanriKbnNm
                        If Int(Trim(strColWidth(i) & "")) < 5 Then
                            strColWidth(i) = "5"
                        End If
                    ' Same rule as in the default branch: the last three columns are forced to 0
                    ' even when a saved width exists.
                    Case Else
                        strColWidth(i) = "0"
                End Select
            End If

        Next i

        ' Each column takes the entry whose index equals its own enum value, since entry i was
        ' read from COL-WIDTH i.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SelBtn, Int(Trim(strColWidth(0) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BarCode, Int(Trim(strColWidth(1) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.MfShohinIdKey, Int(Trim(strColWidth(2) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp1, Int(Trim(strColWidth(3) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp2, Int(Trim(strColWidth(4) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI, Int(Trim(strColWidth(5) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_HIDE, Int(Trim(strColWidth(6) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SURYO, Int(Trim(strColWidth(8) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PRICE, Int(Trim(strColWidth(7) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbnNm, Int(Trim(strColWidth(9) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaxHoho, Int(Trim(strColWidth(10) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_NOTE, Int(Trim(strColWidth(11) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_KANA, Int(Trim(strColWidth(12) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, Int(Trim(strColWidth(13) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoKanriKbnNm, Int(Trim(strColWidth(14) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.MAX_SHOSU, Int(Trim(strColWidth(15) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ValueIndex, Int(Trim(strColWidth(16) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.LastColDummy, Int(Trim(strColWidth(17) & "")))

        '交互行の色設定
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        'ヘッダ名称
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

        ' Headers are written by column index, so the order of these lines does not matter, only
        ' the enum values do.
        With FpSpread1.ActiveSheet
            .ColumnHeader.Cells(0, ObjSpd.SelBtn).Text = "選択"
            .ColumnHeader.Cells(0, ObjSpd.BarCode).Text = "ﾊﾞｰｺｰﾄﾞ"
            .ColumnHeader.Cells(0, ObjSpd.MfShohinIdKey).Text = "CD"
            .ColumnHeader.Cells(0, ObjSpd.Grp1).Text = "分類1"
            .ColumnHeader.Cells(0, ObjSpd.Grp2).Text = "分類2"
            .ColumnHeader.Cells(0, ObjSpd.HINMEI).Text = "品名"
            .ColumnHeader.Cells(0, ObjSpd.HINMEI_HIDE).Text = "社内向名"
            .ColumnHeader.Cells(0, ObjSpd.SURYO).Text = "数量"
            .ColumnHeader.Cells(0, ObjSpd.PRICE).Text = "単価"
            .ColumnHeader.Cells(0, ObjSpd.KazeiKbnNm).Text = "消費税"
            .ColumnHeader.Cells(0, ObjSpd.TaxHoho).Text = "税区"
            .ColumnHeader.Cells(0, ObjSpd.HINMEI_NOTE).Text = "備考"
            .ColumnHeader.Cells(0, ObjSpd.HINMEI_KANA).Text = "カナ"
            .ColumnHeader.Cells(0, ObjSpd.KazeiKbn).Text = "K"
            .ColumnHeader.Cells(0, ObjSpd.ZaikoKanriKbnNm).Text = "在管"
            .ColumnHeader.Cells(0, ObjSpd.MAX_SHOSU).Text = "小数桁"

            ' The two trailing columns get blank headers; they are hidden because their widths are
            ' forced to 0.
            .ColumnHeader.Cells(0, ObjSpd.ValueIndex).Text = ""
            .ColumnHeader.Cells(0, ObjSpd.LastColDummy).Text = ""
        End With


        'フォントスタイル取得
        Const styleDataArea As String = "StyleData"
        ' A named style carrying the data-area font, with the sheet's default style made to
        ' inherit from it.
        Dim styleData As NamedStyle
        styleData = New NamedStyle(styleDataArea)
        ''Fontの設定
        styleData.Font = New Font("ＭＳ Ｐゴシック", 9)
        ' Inheriting from DataAreaDefault keeps the grid's standard data-cell settings and
        ' overrides only the font.
        styleData.Parent = "DataAreaDefault"

        'デフォルトスタイルに適用
        FpSpread1.ActiveSheet.DefaultStyle.Parent = styleDataArea

        ' The style has to be in the spread's NamedStyles collection for the DefaultStyle.Parent
        ' name set just above to resolve.
        FpSpread1.NamedStyles.Add(styleData)


        ' Row index -1 addresses the whole column, so the button column gets its own regular font.
        info = FpSpread1.ActiveSheet.GetStyleInfo(-1, ObjSpd.SelBtn)
        info.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, ObjSpd.SelBtn, info)

        '行ヘッダー非表示
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' Column 0 becomes a button cell whose caption changes while pressed; clicks on it raise
        ' ButtonClicked.
        typ = New FarPoint.Win.Spread.CellType.ButtonCellType
        typ.Text = "選択"
        typ.TextDown = "選択!"
        typ.TextColor = Color.Blue
        FpSpread1.ActiveSheet.Columns(0).CellType = typ

        ' One shared read-only, single-line text type is applied to every column from 1 to 17, so
        ' the grid is display-only.
        Dim txt As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        txt.Multiline = False
        txt.WordWrap = False
        txt.ReadOnly = True

        Dim intCols As Integer
        ' The bounds 1 and 17 match BarCode and LastColDummy and must follow the enum if columns
        ' are added.
        For intCols = 1 To 17
            FpSpread1.ActiveSheet.Columns(intCols).CellType = txt
        Next intCols

        For intCols = 1 To 17
            Select Case intCols
                ' Code, quantity and price are right-aligned; the three short name columns are
                ' centered and everything else is left-aligned.
                Case ObjSpd.MfShohinIdKey, ObjSpd.SURYO, ObjSpd.PRICE
                    FpSpread1.ActiveSheet.Columns(intCols).HorizontalAlignment = CellHorizontalAlignment.Right
                Case ObjSpd.KazeiKbnNm, ObjSpd.TaxHoho, ObjSpd.ZaikoKanriKbnNm
                    FpSpread1.ActiveSheet.Columns(intCols).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(intCols).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select
        Next intCols

        ''''不要列を非表示
        For intCols = 1 To 17
            ' Columns whose resolved width is 0 are hidden, which covers the three trailing
            ' columns and any unset KazeiKbn width.
            If FpSpread1.ActiveSheet.Columns(intCols).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(intCols).Visible = False
            End If
        Next intCols

        'Windows XPスタイルの場合にセルのグラデーション効果を設定する
        'セルの色を設定
        gc1 = New GradientHeaderRenderer( _
        System.Drawing.SystemColors.ControlDark, _
        System.Drawing.SystemColors.ControlLightLight, _
        Color.FromArgb(255, 80, 0), _
        Color.FromArgb(255, 200, 0), _
        System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        'セルに適用
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        '罫線の設定
        lBorder1 = New LineBorder(Color.Silver, 1, False, False, True, False)
        'セルに適応
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1
        'セルの色を設定
        gc2 = New GradientHeaderRenderer( _
        System.Drawing.SystemColors.ControlDark, _
        System.Drawing.SystemColors.ControlLightLight, _
        Color.FromArgb(255, 80, 0), _
        Color.FromArgb(255, 200, 0), _
        System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        'セルに適用
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        '罫線の設定
        lBorder2 = New LineBorder(Color.Silver, 1, False, False, False, True)
        'セルに適応
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2
        'セルの色を設定
        gc3 = New GradientHeaderRenderer( _
        System.Drawing.SystemColors.ControlDark, _
        System.Drawing.SystemColors.ControlLightLight, _
        Color.FromArgb(255, 80, 0), _
        Color.FromArgb(255, 200, 0), _
        System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        'セルに適用
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        '罫線の設定
        lBorder3 = New LineBorder(Color.Silver, 1, False, False, True, True)
        'セルに適応
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        'カラーの設定
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        ' The row header gets a colour too, although it is hidden above.
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        '------------------------------------------------------------  
        '   セルのグリッドラインを設定  
        '------------------------------------------------------------  
        'グリッドラインを非表示

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
        ' Removes grid lines from the sheet corner only; data-area grid lines are untouched.
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '**** 列は大きさを変更可、行は変更不可にする ***
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        ' Users may resize columns, and FormClosed saves the result, while row heights stay fixed.
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

        'ソート許可
        For intCols = ObjSpd.MfShohinIdKey To FpSpread1.ActiveSheet.Columns.Count - 1
            ' Clicking a header from the CD column to the last column sorts the rows. Selection
            ' still works after a sort because S_Selected reads the row's stored index rather than
            ' its position.
            FpSpread1.ActiveSheet.Columns(intCols).AllowAutoSort = True
        Next intCols

    End Sub

    '*************************************************************************
    '   処理概要：フォーム初期表示
    '   引数説明：-
    '   戻り値　：
    '   機能説明：
    '   備考　　：
    '*************************************************************************
    Private Sub S_FormSet()

        ' Fields of one source row after splitting on Tab.
        Dim strGetDbValueItems() As String      '取得DB値（項目に列毎)

        Dim cnt As Integer
        '===============================================================================
        '           データを復元（コントロールの位置表示や一覧表の復元など）
        '===============================================================================
        For cnt = 1 To UBound(PubStrArgTable1)

            ' Each entry must split into at least 15 fields, since fields 0 to 14 are read below;
            ' entry 0 of the array is skipped because the loop starts at 1.
            strGetDbValueItems = PubStrArgTable1(cnt).Split(Microsoft.VisualBasic.ControlChars.Tab)

            ' The grid grows one row per entry, so entry cnt fills row cnt − 1; when the array's
            ' upper bound is 0 the grid stays empty.
            FpSpread1.ActiveSheet.RowCount = cnt
            With FpSpread1.ActiveSheet
                ' Field order in the source string is fixed: barcode, CD, the two groups, the two
                ' names, quantity, price, tax name, tax method, note, kana, K, stock name, decimal
                ' digits.
                .Cells(cnt - 1, ObjSpd.BarCode).Value = strGetDbValueItems(0) & ""
                .Cells(cnt - 1, ObjSpd.MfShohinIdKey).Value = strGetDbValueItems(1)
                .Cells(cnt - 1, ObjSpd.Grp1).Value = strGetDbValueItems(2) & ""
                .Cells(cnt - 1, ObjSpd.Grp2).Value = strGetDbValueItems(3) & ""
                .Cells(cnt - 1, ObjSpd.HINMEI).Value = strGetDbValueItems(4) & ""
                .Cells(cnt - 1, ObjSpd.HINMEI_HIDE).Value = strGetDbValueItems(5) & ""
                .Cells(cnt - 1, ObjSpd.SURYO).Value = strGetDbValueItems(6)
                .Cells(cnt - 1, ObjSpd.PRICE).Value = strGetDbValueItems(7)
                .Cells(cnt - 1, ObjSpd.KazeiKbnNm).Value = strGetDbValueItems(8)
                .Cells(cnt - 1, ObjSpd.TaxHoho).Value = strGetDbValueItems(9)
                .Cells(cnt - 1, ObjSpd.HINMEI_NOTE).Value = strGetDbValueItems(10)
                .Cells(cnt - 1, ObjSpd.HINMEI_KANA).Value = strGetDbValueItems(11)
                .Cells(cnt - 1, ObjSpd.KazeiKbn).Value = strGetDbValueItems(12)
                .Cells(cnt - 1, ObjSpd.ZaikoKanriKbnNm).Value = strGetDbValueItems(13)
                .Cells(cnt - 1, ObjSpd.MAX_SHOSU).Value = strGetDbValueItems(14)
                ' Stores the entry's 1-based array position; S_Selected returns this value, so it
                ' must match the index the caller uses into PubStrArgTable1. For example, the
                ' third entry gets 3 even if sorting moves its row to the top.
                .Cells(cnt - 1, ObjSpd.ValueIndex).Value = cnt
                .Cells(cnt - 1, ObjSpd.LastColDummy).Value = ""
            End With
        Next cnt

    End Sub
    '*************************************************************************
    '   処理概要：明細選択
    '   引数説明：InIntRow：選択行               :Integer()
    '   戻り値　：
    '   機能説明：
    '   備考　　：
    '*************************************************************************
    Private Sub S_Selected(ByVal InIntRow As Integer)

        ' Reads the stored index from the chosen row, not the row number, so a sorted grid still
        ' returns the right entry.
        PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ValueIndex).Value

        ' Closing runs FormClosed, which saves the layout before the caller reads the selection.
        Me.Close()

    End Sub



End Class
