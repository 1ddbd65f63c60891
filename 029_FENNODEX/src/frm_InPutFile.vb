Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Form that loads a tab-separated text file of stock movements into a grid and marks each row as
''' importable or rejected. On F10 it writes the importable rows as stock-movement records and
''' updates stock inside one database transaction. The grid is the only store between reading and
''' updating: P_ReadFile fills it, S_DataCheck counts it and P_Update reads it back. The status code
''' in the hidden SHORI_CD column therefore decides which rows get written.
''' </summary>
Public Class frm_InPutFile
    ''' <summary>
    ''' Column indexes of the grid. SHORI_CD holds a status code per row ("0" importable, "1" to "5"
    ''' rejected) and has width 0, while SHORI_V shows the messages collected for the row. EndCol is
    ''' a zero-width, hidden column whose BackColor is copied onto cells as the neutral colour;
    ''' EndCol + 1 gives the column count.
    ''' </summary>
    Enum ObjSpd
        SHORI_CD = 0
        SHORI_V = 1
        Kubun = 2
        KubunV = 3
        NyuShukoDay = 4
        IdKey = 5
        IdKeyV = 6
        IdouSu = 7
        Notes = 8
        EndCol = 9
    End Enum
    ''' <summary>
    ''' Smallest size the Resize handler allows. Both are set in Load, so until then they are 0 and
    ''' impose no limit.
    ''' </summary>
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeight As Integer
    Dim ObjNumCell0, ObjNumCell1, ObjNumCell2, ObjNumCell3, ObjNumCell4, ObjNumCell5 As New FarPoint.Win.Spread.CellType.NumberCellType
    ''' <summary>
    ''' Renderers and borders for the column header, row header and sheet corner, created in
    ''' S_SpdInit and replaced on each call of it.
    ''' </summary>
    Dim gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Path of the file chosen in Prv_GetFileName. The F1 handler uses it for display, for the
    ''' record count, for reading, and for the folder saved to the INI file.
    ''' </summary>
    Dim ObjStrFileName As String
    ''' <summary>
    ''' Stream opened by the file dialog in Prv_GetFileName. It is closed either by P_ReadFile once
    ''' its bytes are read or by the F1 handler when the user declines to read.
    ''' </summary>
    Dim ObjIoStream As System.IO.Stream
    ''' <summary>
    ''' Desktop folder, set in Load and used as the dialog's start folder when the INI file holds no
    ''' earlier directory.
    ''' </summary>
    Dim ObjStrDefaultDir As String

    ''' <summary>
    ''' Counts of importable (status "0") and rejected (status "1" to "5") rows, set by S_DataCheck
    ''' or zeroed for an empty file. ObjIntYukoCnt also sizes the progress bar in P_Update.
    ''' </summary>
    Dim ObjIntYukoCnt, ObjIntErrCnt As Integer
    ''' <summary>
    ''' Text shown by S_CmdF10KeyRun after P_Update; it is cleared before each run.
    ''' </summary>
    Dim ObjStrUpdMsg As String
    ''' <summary>
    ''' Number of stock-movement records built in P_Update. It is also the upper index of the SQL
    ''' arrays, whose slot 0 stays unused, and it is the count reported on success.
    ''' </summary>
    Dim ObjIntCntAddNew As Integer
    Const ObjCnStrPicErrMsg As String = "画像ファイル取得失敗"
    ''' <summary>
    ''' Transaction opened in P_Update after every statement is built; it is passed to the stock
    ''' update and then committed or rolled back there.
    ''' </summary>
    Dim ObjDatTransaction As System.Data.OleDb.OleDbTransaction

    ''' <summary>
    ''' Closing this form also closes frm_Main and then disposes this form.
    ''' </summary>
    Private Sub frm_InPutFile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frm_Main.Close()
        Dispose()

    End Sub
    ''' <summary>
    ''' Routes function keys to the matching buttons so keyboard and mouse share one code path in
    ''' CmdFkey_Click. KeyPreview, set in Load, lets the form see keys before the focused control
    ''' does.
    ''' </summary>
    Private Sub frm_InPutFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim Ctrl As Short
        Dim Key, KeyState As Short

        Key = CShort(e.KeyCode)
        ' Integer division of KeyData by &H10000 keeps only the modifier bits, so KeyState is 0
        ' only when no modifier is held. Example: Ctrl+F1 has KeyData Keys.Control Or Keys.F1,
        ' which gives KeyState 2, so nothing is dispatched.
        KeyState = CShort(e.KeyData \ &H10000)

        ' Ctrl is 1 only when Control is the sole modifier; together with the KeyState test below,
        ' only keys pressed with no modifier reach the dispatch.
        If e.Modifiers = Keys.Control Then
            Ctrl = 1
        Else
            Ctrl = 0
        End If

        'Ctrl?
        If Ctrl = 0 Then

            Select Case KeyState
                Case 0
                    'コマンドボタン
                    Select Case Key
                        ' Enter is matched so that it falls through with no action.
                        Case System.Windows.Forms.Keys.Enter  'ENTER KEY
                        Case System.Windows.Forms.Keys.F1
                            ' Passing the button as sender lets CmdFkey_Click apply its enabled,
                            ' visible and blank-caption guard. Buttons left blank by Load (all but
                            ' F1, F10 and F12) therefore do nothing.
                            Call CmdFkey_Click(Me.CmdFkey1, e)
                        Case System.Windows.Forms.Keys.F2
                            Call CmdFkey_Click(Me.CmdFkey2, e)
                        Case System.Windows.Forms.Keys.F3
                            Call CmdFkey_Click(Me.CmdFkey3, e)
                        Case System.Windows.Forms.Keys.F4
                            Call CmdFkey_Click(Me.CmdFkey4, e)
                        Case System.Windows.Forms.Keys.F5
                            Call CmdFkey_Click(Me.CmdFkey5, e)
                        Case System.Windows.Forms.Keys.F6
                            Call CmdFkey_Click(Me.CmdFkey6, e)
                        Case System.Windows.Forms.Keys.F7
                            Call CmdFkey_Click(Me.CmdFkey7, e)
                        Case System.Windows.Forms.Keys.F8
                            Call CmdFkey_Click(Me.CmdFkey8, e)
                        Case System.Windows.Forms.Keys.F9
                            Call CmdFkey_Click(Me.CmdFkey9, e)
                        Case System.Windows.Forms.Keys.F10
                            ' F10 bypasses CmdFkey_Click and calls the import directly.
                            ' ProcessCmdKey also catches F10 before key events.
                            Call S_CmdF10KeyRun()
                        Case System.Windows.Forms.Keys.F11
                            Call CmdFkey_Click(Me.CmdFkey11, e)
                        Case System.Windows.Forms.Keys.F12
                            Call CmdFkey_Click(Me.CmdFkey12, e)
                    End Select

                Case Else
            End Select
        End If


    End Sub
    ''' <summary>
    ''' Sets up captions, tooltips, the dialog's fallback folder and the empty grid. It also stores
    ''' the minimum size used by the Resize handler.
    ''' </summary>
    Private Sub frm_InPutFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.KeyPreview = True   'キープレビューをオン
        Me.StartPosition = FormStartPosition.CenterScreen

        ObjIntMinWidth = 800
        ObjIntMinHeight = 600


        ' The window title is prefixed with the value of P_GetVersion(0).
        Me.Text = MjComFileCtrl.P_GetVersion(0) + " テキスト在庫移動データ取込"
        Me.lblTitle.Text = "テキスト在庫移動データ取込"

        With CmdFkey1
            Dim CmdKey() As Button = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
            Dim Index As Short
            ' Index + 1 runs from 1 to 11, clearing the caption and tab stop of every button
            ' except the first. The three buttons in use get their captions right after, and
            ' CmdFkey1 loses its tab stop in Resize.
            For Index = 0 To CmdKey.Length - 2
                CmdKey(Index + 1).Text = ""
                CmdKey(Index + 1).TabStop = False
            Next Index
            CmdFkey1.Text = "F1:選択"
            CmdFkey10.Text = "F10:開始"
            CmdFkey12.Text = "F12:終了"

            'ToolTip ファンクション的な設定
            ToolTip1.SetToolTip(Me.CmdFkey1, "F1:選択　テキストファイルの入出庫ファイルを選択します。")
            ToolTip1.SetToolTip(Me.CmdFkey10, "F10:開始　取込んだテキストファイルで在庫データを更新します。")
            ToolTip1.SetToolTip(Me.CmdFkey12, "F12:終了　ジョブを終了します。")
            ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & vbNewLine _
                                & "既定のインターネットブラウザーで開きます。" & vbNewLine _
                                & "インターネット接続環境下で利用できます。")
            ' Fallback start folder for the file dialog when no earlier directory is stored.
            ObjStrDefaultDir = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            lblInfo.Text = ""
            txtSelectedFileNm.Text = ""

            ' The file-select button gets the first tab position and the help button the second;
            ' the function buttons have no tab stops.
            BtnSelectFileF1.TabIndex = 0
            BtnHelp.TabIndex = 1

            ' Builds the grid headers and styles with no rows yet.
            Call S_SpdInit()


        End With


    End Sub
    ''' <summary>
    ''' Enforces the minimum size set in Load, then lays out the grid, progress bar, button panel
    ''' and twelve equal buttons from the current form size.
    ''' </summary>
    Private Sub frm_InPutFile_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        ' The grid fills the width less 30 pixels and the height less 175. The progress bar sits
        ' 10 pixels below the grid and the panel 5 pixels below the bar.
        Me.FpSpread1.Width = Me.Width - 30
        Me.FpSpread1.Height = Me.Height - 175
        Me.ProgressBar1.Top = Me.FpSpread1.Top + Me.FpSpread1.Height + 10
        Me.ProgressBar1.Width = Me.FpSpread1.Width
        Me.Panel1.Top = Me.ProgressBar1.Top + Me.ProgressBar1.Height + 5
        Me.Panel1.Height = 33
        Me.Panel1.Left = 2
        Me.Panel1.Width = Me.Width - 14

        Dim Cnt As Integer
        Dim Index As Integer
        With Me.CmdFkey1
            Dim CmdKey() As Button = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
            ' Button width is the panel width less 65, split twelve ways and truncated by Int.
            ' Example: at the 800-pixel minimum the panel is 786, and (786 - 65) / 12 = 60.08
            ' gives 60. Twelve buttons of 60 with 11 gaps of 5 after a 5-pixel margin then end at
            ' 780.
            Cnt = Int((Me.Panel1.Width - 65) / 12)
            CmdKey(0).Left = 5
            CmdKey(0).Top = 5
            CmdKey(0).Width = Cnt
            CmdKey(0).Height = 20


            CmdKey(0).TabStop = False
            For Index = 0 To CmdKey.Length - 2
                ' Each button sits 5 pixels right of the previous one and copies its top, width
                ' and height, so only the first button's geometry is set directly.
                CmdKey(Index + 1).Left = CmdKey(Index).Left + CmdKey(Index).Width + 5

                CmdKey(Index + 1).Top = CmdKey(Index).Top
                CmdKey(Index + 1).Width = CmdKey(Index).Width
                CmdKey(Index + 1).Height = CmdKey(Index).Height
            Next Index
        End With


    End Sub
    ''' <summary>
    ''' Shared click handler for the twelve function buttons, the help button and the file-select
    ''' button. KeyDown also calls it with the matching button as sender.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
                                CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click, _
                                BtnHelp.Click, BtnSelectFileF1.Click
        ' A disabled, hidden or blank-captioned button does nothing, which is how unused function
        ' keys are ignored.
        If CType(sender, System.Windows.Forms.Button).Enabled = False Or CType(sender, System.Windows.Forms.Button).Visible = False _
            Or CType(sender, System.Windows.Forms.Button).Text = "" Then
            ' For the F10 button in that state an Escape keystroke is sent, and any error raised
            ' by SendKeys is ignored.
            If CType(sender, System.Windows.Forms.Button).Name = Me.CmdFkey10.Name Then
                'ENTER key 補正
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0

            End If
            Exit Sub
        End If

        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case Me.BtnHelp.Name
                ' Opens the help page through S_OpenInterNetURL.
                Call ComMjMenuCtrl.S_OpenInterNetURL("cp8dbhelp0001-14.html")
                Exit Sub
            ' The F1 key and the select button share the whole read path: choose a file, confirm,
            ' read it into the grid, check the rows, report the result and remember the folder in
            ' the INI file.
            Case Me.CmdFkey1.Name, Me.BtnSelectFileF1.Name
                Dim StrTmpFileName As String  'ファイル名一時格納用
                Dim IntTmpRecordCount, IntRecordCount As Integer

                '前回選択のファイルがある場所を取得
                StrTmpFileName = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, "F1DIR", "")
                'ファイル選択
                If Not Prv_GetFileName(4, StrTmpFileName) Then Exit Sub 'エラー時はそのまま終了
                'ファイル名表示
                Me.txtSelectedFileNm.Text = ObjStrFileName
                'ファイルのレコード数を取得する
                IntTmpRecordCount = MjComFileCtrl.P_GetRecordCntFrmTextFile(ObjStrFileName)

                Me.ProgressBar1.Minimum = 0
                ' Initial scale of three steps per record plus 10, based on the record count.
                ' P_ReadFile later resets Minimum, Maximum and Value for its own loop.
                Me.ProgressBar1.Maximum = (IntTmpRecordCount * 3) + 10
                Me.ProgressBar1.Value = 0

                ' The stream was opened when the file was chosen, so declining here must close it
                ' before leaving.
                If Not ComMjMsgBox.P_MsgYorN(ObjStrFileName & vbNewLine & "を読込みますか？", 0, 1) Then
                    ObjIoStream.Close()
                    Exit Sub
                End If
                'ファイルの読み込み
                Me.lblInfo.Text = "読込中です。"
                ' DoEvents lets the label repaint before the form is disabled and the long read
                ' begins.
                System.Windows.Forms.Application.DoEvents()
                Me.Enabled = False
                ' The grid stays hidden while rows are added and is shown again once the counts
                ' are done.
                Me.FpSpread1.Visible = False
                '取込
                IntRecordCount = P_ReadFile(ObjStrFileName, ObjIoStream)

                ' P_ReadFile returns the grid row count. A result of 0 (no usable lines, or blank
                ' decoded text) zeroes the counts instead of running S_DataCheck.
                If IntRecordCount > 0 Then
                    Call S_DataCheck()
                Else
                    Me.FpSpread1.ActiveSheet.RowCount = 0
                    ObjIntYukoCnt = 0
                    ObjIntErrCnt = 0
                End If
                Me.FpSpread1.Visible = True
                ' Both counts are shown with full-width digits through StrConv Wide.
                Me.lblInfo.Text = "取込可能件数=" & StrConv(CStr(ObjIntYukoCnt), VbStrConv.Wide) & "件" & _
                                "  取込不可能件数=" & StrConv(CStr(ObjIntErrCnt), VbStrConv.Wide) & "件 "
                ' With no importable rows the summary is also shown in a message box and the label
                ' turns red; otherwise the label turns blue.
                If ObjIntYukoCnt = 0 Then
                    Call ComMjMsgBox.S_MsgBox(Me.lblInfo.Text, "I", 1)
                    Me.lblInfo.ForeColor = System.Drawing.Color.Red
                Else
                    Me.lblInfo.ForeColor = System.Drawing.Color.Blue
                End If

                ' ファイルの位置を記録
                Call ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, "F1DIR", MjComStringProc.P_GetFileDir(ObjStrFileName))
                ' Re-enables the form that was disabled before reading.
                Me.Enabled = True

            Case Me.CmdFkey10.Name
                ' Same path as pressing the F10 key.
                Call S_CmdF10KeyRun()

            Case Me.CmdFkey12.Name
                ' Closing raises FormClosed, which also closes frm_Main.
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Runs the import after a confirmation. Like CmdFkey_Click, it does nothing when the F10
    ''' button is disabled or hidden.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        If Not Me.CmdFkey10.Enabled = True Or Not Me.CmdFkey10.Visible = True Then Exit Sub
        If Not ComMjMsgBox.P_MsgYorN("取込を開始します。" & vbNewLine & "よろしいですか？", 0, 1) Then
            Exit Sub
        End If
        ' The label is set and DoEvents called first so the status is painted before the form is
        ' disabled for the update.
        Me.lblInfo.Text = "取込中です。"
        Me.lblInfo.ForeColor = System.Drawing.Color.Maroon
        System.Windows.Forms.Application.DoEvents()
        Me.Enabled = False
        ObjStrUpdMsg = ""
        ' P_Update shows its own success or failure messages; this adds a final message and closes
        ' the form only on success. On failure the form is re-enabled and the grid is left as it
        ' was, because P_Update only reads it.
        If Not P_Update() Then
            Call ComMjMsgBox.S_MsgBox("取込エラーが発生しました。" & vbNewLine & ObjStrUpdMsg, "S", 1)
        Else
            Call ComMjMsgBox.S_MsgBox(ObjStrUpdMsg & vbNewLine & vbNewLine & "終了します。", "I", 1)
            Me.Close()
        End If
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' F10 is taken here, before normal key processing, and returning True marks it handled. Every
    ''' other key goes on to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = System.Windows.Forms.Keys.F10) Then
            S_CmdF10KeyRun()
            Return True    'KeyEvent handled 
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    ''' <summary>
    ''' Rebuilds the grid as 10 columns with no rows. It is called from Load and again at the start
    ''' of each P_ReadFile, so every read starts from an empty sheet.
    ''' </summary>
    Private Sub S_SpdInit()
        '-----------------------------------------------------------------------
        '処理     :スプレッドの各種初期化を行う
        '
        '引数     :なし
        '
        '戻り値   :なし
        '
        '-----------------------------------------------------------------------

        Dim StyInf As New FarPoint.Win.Spread.StyleInfo
        With Me.FpSpread1
            .ActiveSheet.ColumnCount = ObjSpd.EndCol + 1
            ' Freezes the first three columns (status code, messages, movement type) so they stay
            ' in view when scrolling right.
            .ActiveSheet.FrozenColumnCount = ObjSpd.Kubun + 1
            .ActiveSheet.RowCount = 0
            ' Width 0 keeps the status code out of sight while leaving it in the grid for
            ' S_DataCheck and P_Update to read.
            .ActiveSheet.SetColumnWidth(ObjSpd.SHORI_CD, 0)
            .ActiveSheet.SetColumnWidth(ObjSpd.SHORI_V, 150)
            .ActiveSheet.SetColumnWidth(ObjSpd.Kubun, 25)
            .ActiveSheet.SetColumnWidth(ObjSpd.KubunV, 100)
            .ActiveSheet.SetColumnWidth(ObjSpd.NyuShukoDay, 70)
            .ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 50)
            .ActiveSheet.SetColumnWidth(ObjSpd.IdKeyV, 200)
            .ActiveSheet.SetColumnWidth(ObjSpd.IdouSu, 50)
            .ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200)
            .ActiveSheet.SetColumnWidth(ObjSpd.EndCol, 0)
            ' Gives the alternating rows a light cyan background.
            .ActiveSheet.AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan

            ' Blank auto text, so only the captions set below appear in the header.
            .ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.SHORI_CD).Text = ""
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.SHORI_V).Text = "処理"

            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Kubun).Text = "区"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.KubunV).Text = "区分"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.NyuShukoDay).Text = "入出庫日"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.IdKey).Text = "品CD"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.IdKeyV).Text = "品名（または有無）"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.IdouSu).Text = "数量"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Notes).Text = "備考"
            .ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.EndCol).Text = ""
            'スタイル設定
            Dim Index As Integer
            ' Named style "StyleData", chained to "DataAreaDefault", becomes the parent of the
            ' sheet's default style and gives data cells the 9-point font.
            Dim StyleData As New FarPoint.Win.Spread.NamedStyle("StyleData")
            StyleData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
            StyleData.Parent = "DataAreaDefault"
            .ActiveSheet.DefaultStyle.Parent = "StyleData"
            .NamedStyles.Add(StyleData)

            StyInf = .ActiveSheet.GetStyleInfo(-1, ObjSpd.SHORI_CD)
            StyInf.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            .ActiveSheet.SetStyleInfo(-1, ObjSpd.SHORI_CD, StyInf)
            .ActiveSheet.RowHeader.Visible = True
            .ActiveSheet.RowHeader.Columns(0).Width = 25.0F
            .ActiveSheet.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ' One read-only, non-wrapping general cell type is shared by the columns from Kubun to
            ' EndCol, so imported values cannot be edited. SHORI_CD and SHORI_V keep their default
            ' type.
            Dim ObjTxCellType As New FarPoint.Win.Spread.CellType.GeneralCellType

            With ObjTxCellType
                .WordWrap = False
                .ReadOnly = True
            End With

            For Index = ObjSpd.Kubun To ObjSpd.EndCol
                .ActiveSheet.Columns.Item(Index).CellType = ObjTxCellType
                ' In this range only EndCol has width 0, so it is the column hidden here.
                If .ActiveSheet.Columns.Item(Index).Width = 0 Then
                    .ActiveSheet.Columns.Item(Index).Visible = False
                End If
                .ActiveSheet.Columns.Item(Index).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                ' Movement type and date are centred, item code and quantity are right-aligned,
                ' and the remaining columns are left-aligned.
                Select Case Index
                    Case ObjSpd.Kubun, ObjSpd.NyuShukoDay
                        .ActiveSheet.Columns.Item(Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    Case ObjSpd.IdKey, ObjSpd.IdouSu
                        .ActiveSheet.Columns.Item(Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    Case Else
                        .ActiveSheet.Columns.Item(Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End Select

            Next

            '----------------------
            'ヘッダー色変更
            '----------------------
            gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(255, Byte), CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(CType(255, Byte), CType(200, Byte), CType(0, Byte)), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            ' The column header row uses a vertical gradient; the row header and sheet corner
            ' below use horizontal gradients of the same colours.
            .ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
            lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
            .ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

            gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(255, Byte), CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(CType(255, Byte), CType(200, Byte), CType(0, Byte)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
            .ActiveSheet.RowHeader.Columns(0).Border = lBorder2

            gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(255, Byte), CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(CType(255, Byte), CType(200, Byte), CType(0, Byte)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.SheetCornerStyle.Renderer = gc3
            lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
            .ActiveSheet.SheetCornerStyle.Border = lBorder3


            .ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
            .ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
            .ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .BorderStyle = BorderStyle.Fixed3D

            ' Users may resize both columns and rows.
            .ActiveSheet.Columns.Default.Resizable = True
            .ActiveSheet.Rows.Default.Resizable = True

            'スプレッドテキストチップ設定(255文字にも耐えれる表示)
            .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

        End With


    End Sub
    ''' <summary>
    ''' Shows the open-file dialog and returns True only when the user picks a file and it opens.
    ''' The chosen path is then in ObjStrFileName and the open stream in ObjIoStream, which the
    ''' caller must close. InIntExtMode selects the filter list, and InStrDefaultDir is the start
    ''' folder, replaced by the desktop folder when blank.
    ''' </summary>
    Private Function Prv_GetFileName(ByVal InIntExtMode As Integer, ByVal InStrDefaultDir As String) As Boolean
        '-----------------------------------------------------------------------
        '処理     :ファイル選択ダイアログを表示しファイル名を返す
        '
        '引数     :InIntExtMode  モード(1-:全て　2-:郵便番号辞書　3:zipcode　4改行コードCRLF
        '
        '戻り値   :True:処理対象ファイル名取得
        '
        '-----------------------------------------------------------------------


        Dim dlg As New OpenFileDialog
        Dim bolReturn As Boolean
        bolReturn = False
        ' Appending "" turns Nothing into an empty string before Trim, so a missing INI value also
        ' falls back to the desktop.
        If Trim(InStrDefaultDir & "") = "" Then

            InStrDefaultDir = ObjStrDefaultDir
        End If

        With dlg
            ' Dir with vbDirectory returns an empty string when the folder does not exist. A
            ' stored folder that no longer exists, or any error while checking it, therefore
            ' starts the dialog at c:\.
            Try
                'ディレクトリ指定
                If Dir(MjComStringProc.P_GetPathNameChange(InStrDefaultDir, 0), vbDirectory) <> "" Then
                    .InitialDirectory = MjComStringProc.P_GetPathNameChange(InStrDefaultDir, 1)
                Else
                    .InitialDirectory = "c:\"
                End If
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToCharArray)
                .InitialDirectory = "c:\"
            End Try

            ' Mode 1 lists CSV first, mode 2 only the PostNo.mdb file, mode 3 all files first, and
            ' mode 4 (used by this form) text files first. Any other value gets a combined list.
            Select Case InIntExtMode
                Case 1
                    'csv
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case 2
                    'mdb
                    .Filter = "郵便番号辞書更新ファイル (PostNo.mdb)|PostNo.mdb"
                Case 3
                    'zipcode
                    .Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv|txt files (*.txt)|*.txt"
                Case 4
                    'txt
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case Else
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt||mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
            End Select
            ' FilterIndex 1 selects the first pattern listed. RestoreDirectory puts the current
            ' directory back after the dialog closes.
            .FilterIndex = 1
            .RestoreDirectory = True

            Try
                ' An exception while showing the dialog or opening the file is reported and leaves
                ' the result False.
                If dlg.ShowDialog() = DialogResult.OK Then
                    ObjStrFileName = dlg.FileName
                    ObjIoStream = dlg.OpenFile()
                    bolReturn = True
                End If
            Catch ex As Exception
                Call ComMjMsgBox.S_MsgBox("エラーが発生しました。" & vbNewLine & ex.Message.ToString & vbNewLine & _
                    "処理を中止します。", "S", 1)
            End Try
        End With
        Prv_GetFileName = bolReturn

    End Function
    ''' <summary>
    ''' Decodes the whole file, splits it into lines and adds one grid row per line with at least
    ''' four tab-separated fields. Each field is checked, and a status code and messages are
    ''' recorded per row. Returns the final grid row count, or 0 when the decoded text is blank.
    ''' </summary>
    Private Function P_ReadFile(ByVal InStrFileName As String, ByVal InIoStreame As System.IO.Stream) As Integer
        '-----------------------------------------------------------------------
        '処理     :データを読込む
        '
        '引数     :InStrFileName―処理対象ファイル名
        '
        '戻り値   :読込結果レコード数
        '
        '-----------------------------------------------------------------------
        Dim ObjStrWkArray() As String
        Dim ObjStrWkArray2() As String
        Dim ObjStrWkArray3() As String
        Dim IntCnt, IntRow As Integer
        Dim j As Integer

        Dim StrBuf As String
        Dim bolUnicode As Boolean

        Dim IntGetDataYnId As Integer

        Dim strReadBinary() As Byte

        Dim ObjIOBinaryReader As System.IO.BinaryReader
        ObjIOBinaryReader = New System.IO.BinaryReader(InIoStreame)

        ReDim strReadBinary(InStrFileName.Length - 1)

        ' ReadBytes with the stream length loads the whole file in one call and replaces the array
        ' allocated just above. The reader and the stream are closed right after.
        strReadBinary = ObjIOBinaryReader.ReadBytes(CInt(InIoStreame.Length))
        ObjIOBinaryReader.Close()
        InIoStreame.Close()

        Dim strCode As String
        ' The code string returned by JudgeCode picks the decoder. A value not listed below leaves
        ' strBuffer empty, so the function returns 0.
        strCode = JudgeCode(strReadBinary)

        Dim strBuffer As String
        strBuffer = ""

        Select Case strCode
            Case "SJIS"
                strBuffer = System.Text.Encoding.GetEncoding("SHIFT-JIS").GetString(strReadBinary)
            Case "JIS"
                strBuffer = System.Text.Encoding.GetEncoding("ISO-2022-JP").GetString(strReadBinary)
            Case "EUC"
                strBuffer = System.Text.Encoding.GetEncoding("EUC-JP").GetString(strReadBinary)
            ' In the UTF-16 branches, a byte of &HFE or more at index 0 or 2 is taken as a
            ' byte-order mark and the first decoded character is dropped. The loop stops after the
            ' first few bytes.
            Case "UNICODE"
                'BOMチェック
                Dim i As Integer
                bolUnicode = False
                For i = 0 To UBound(strReadBinary)
                    If (i = 0 Or i = 2) And (strReadBinary(i)) >= &HFE Then
                        bolUnicode = True 'コードチェック済み
                        Exit For
                    Else
                        If i > 3 Then
                            Exit For  'コードチェック済み
                        End If
                    End If
                Next
                strBuffer = System.Text.Encoding.GetEncoding("UNICODE").GetString(strReadBinary)
                If bolUnicode = True Then
                    strBuffer = MjComStringProc.P_GetStringRight(strBuffer, strBuffer.Length - 1)
                End If
            ' Tests for the UTF-8 byte-order mark EF BB BF in the first three bytes; when present,
            ' the first decoded character is dropped.
            Case "UTF8"
                'BOMチェック
                Dim i As Integer
                bolUnicode = False
                For i = 0 To UBound(strReadBinary)
                    If i = 2 AndAlso strReadBinary(0) = &HEF AndAlso strReadBinary(1) = &HBB AndAlso strReadBinary(2) = &HBF Then
                        bolUnicode = True 'コードチェック済み
                        Exit For
                    Else
                        If i > 3 Then
                            Exit For  'コードチェック済み
                        End If
                    End If
                Next
                strBuffer = System.Text.Encoding.GetEncoding("UTF-8").GetString(strReadBinary)
                If bolUnicode = True Then
                    strBuffer = MjComStringProc.P_GetStringRight(strBuffer, strBuffer.Length - 1)
                End If
            Case "UNICODEBIG"
                'BOMチェック
                Dim i As Integer
                bolUnicode = False
                For i = 0 To UBound(strReadBinary)
                    If (i = 0 Or i = 2) And (strReadBinary(i)) >= &HFE Then
                        bolUnicode = True 'コードチェック済み
                        Exit For
                    Else
                        If i > 3 Then
                            Exit For  'コードチェック済み
                        End If
                    End If
                Next


                strBuffer = System.Text.Encoding.GetEncoding("unicodeFFFE").GetString(strReadBinary)
                If bolUnicode = True Then
                    strBuffer = MjComStringProc.P_GetStringRight(strBuffer, strBuffer.Length - 1)
                End If
        End Select

        ' Blank decoded text ends here with the default Integer return value, 0.
        If (Trim(strBuffer & "")) = "" Then
            Exit Function 'ファイル開きエラーの場合は終了

        End If
        ' Lines are split on the platform newline. The Replace calls in the loop then strip any CR
        ' or LF still left on a line.
        ObjStrWkArray = strBuffer.Split(System.Environment.NewLine)

        Me.ProgressBar1.Minimum = 0
        ' Progress now runs over line indexes, replacing the scale set by the caller.
        Me.ProgressBar1.Maximum = UBound(ObjStrWkArray)
        Me.ProgressBar1.Value = 0

        ' Clears and reformats the grid before any row is added.
        Call S_SpdInit()

        '-----------------------
        '読込んだデータをSpreadへ
        '-----------------------
        Dim ObjStrBuf As String


        IntRow = 0


        With Me.FpSpread1
            .ActiveSheet.RowCount = IntRow 'Allクリア
        End With

        ' Blank lines are skipped, and lines with fewer than four fields are skipped without a
        ' row. Every other line gets a row numbered from 1 in the row header, and fields after the
        ' fifth are ignored by the Exit For in Case Else.
        For IntCnt = 0 To UBound(ObjStrWkArray)

            '改行コード削除
            ObjStrWkArray(IntCnt) = ObjStrWkArray(IntCnt).Replace(ControlChars.CrLf, "")

            ObjStrWkArray(IntCnt) = ObjStrWkArray(IntCnt).Replace(vbCrLf, "")
            ObjStrWkArray(IntCnt) = ObjStrWkArray(IntCnt).Replace(vbCr, "")
            ObjStrWkArray(IntCnt) = ObjStrWkArray(IntCnt).Replace(vbLf, "")


            If Trim(ObjStrWkArray(IntCnt) & "") = "" Then
            Else
                ObjStrWkArray2 = ObjStrWkArray(IntCnt).Split(ControlChars.Tab)
                ' Example: a line with only type, date and item code has UBound 2 and is dropped.
                ' A line with type, date, code and quantity gets a row even without notes.
                If UBound(ObjStrWkArray2) >= 3 Then
                    IntRow = IntRow + 1
                    Me.FpSpread1.ActiveSheet.RowCount = IntRow
                    Me.FpSpread1.ActiveSheet.RowHeader.Cells.Get(IntRow - 1, 0).Text = CStr(IntRow)

                    ' Each new row starts importable, with an empty message and status "0". The
                    ' cells that may later be coloured get the neutral EndCol colour.
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = ""
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "0"

                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Kubun).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKey).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKeyV).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).BackColor = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.EndCol).BackColor

                    For j = 0 To UBound(ObjStrWkArray2)
                        Select Case j
                            Case 0
                                '区分
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Kubun).Value = Trim(ObjStrWkArray2(j) & "")
                                ' Only movement types 4, 12, 504 and 512 are accepted, the same
                                ' four values P_Update groups by. An accepted type is stored as an
                                ' Integer and its name looked up; any other type turns the cell
                                ' red and sets status "1".
                                If Trim(ObjStrWkArray2(j) & "") = "4" Or _
                                    Trim(ObjStrWkArray2(j) & "") = "12" Or _
                                    Trim(ObjStrWkArray2(j) & "") = "504" Or _
                                    Trim(ObjStrWkArray2(j) & "") = "512" Then
                                    '処理コード変更
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Kubun).Value = CInt(Trim(ObjStrWkArray2(j) & ""))
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.KubunV).Value = MjComTranslator.P_GetTransTblMfZaikoNyuShuKbn(Trim(ObjStrWkArray2(j) & ""), 1)
                                Else
                                    'エラー
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Kubun).BackColor = System.Drawing.Color.Red
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.KubunV).Value = ""
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "入出庫区分が対象外の為、取込出来ません。" & vbNewLine
                                    ' Status codes build up across the fields: "1" bad type, "2"
                                    ' unknown item code, "4" both, "3" bad quantity, and "5" bad
                                    ' quantity on a row already at "1" or "2". S_DataCheck counts
                                    ' all of these as rejected.
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "1"
                                End If
                                '=========================================================================
                            Case 1
                                '入出庫日
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.NyuShukoDay).Value = Trim(ObjStrWkArray2(j) & "")
                                ' A result of 0 from P_CheckDateRange means the date passed, and
                                ' it is reformatted. Otherwise the date is blanked and marked
                                ' yellow as a warning only, and P_Update later substitutes the
                                ' current day for any value that is not a date.
                                IntGetDataYnId = MjComStringProc.P_CheckDateRange(Trim(ObjStrWkArray2(j) & ""), 0, 120, 0)
                                If IntGetDataYnId = 0 Then
                                    '日付形式変換
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.NyuShukoDay).Value = MjComStringProc.P_DateFormat2(Trim(ObjStrWkArray2(j) & ""), 0)
                                Else
                                    ' The warning text is added only while the row is still
                                    ' importable, so rejected rows show only their rejection
                                    ' reasons.
                                    If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "0" Then

                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.NyuShukoDay).Value = "" '日付ブランク
                                        'エラーでない場合
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.NyuShukoDay).BackColor = System.Drawing.Color.Yellow  '要確認
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "入出庫日付に今日の日付を設定しました。" & vbNewLine
                                    End If
                                End If
                                '=========================================================================
                            Case 2
                                '品名コード
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKey).Value = Trim(ObjStrWkArray2(j) & "")
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKeyV).Value = ""


                                '販売品マスタチェックを行う

                                IntGetDataYnId = 0
                                ' IntGetDataYnId was reset to 0 just above and now carries the
                                ' item's decimal-place setting into the quantity check of the next
                                ' field. The lookup result is tab-separated: field 0 is the item
                                ' name, and field 1, when it is "0" to "3", is the decimal
                                ' setting.
                                If MjComStringProc.P_CheckNumeric(Trim(ObjStrWkArray2(j) & ""), 2000000000, 0, 0, 0, "") Then
                                    'OK
                                    ObjStrBuf = MjComTranslator.P_GetTransTblMfShohinNew(Trim(ObjStrWkArray2(j) & ""), 3, 0)
                                    If Trim(ObjStrBuf & "") <> "" Then
                                        ObjStrWkArray3 = ObjStrBuf.Split(ControlChars.Tab)
                                        If UBound(ObjStrWkArray3) >= 0 Then
                                            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKeyV).Value = ObjStrWkArray3(0)
                                        End If
                                        If UBound(ObjStrWkArray3) >= 1 Then
                                            If Trim(ObjStrWkArray3(1) & "") = "0" Or _
                                                Trim(ObjStrWkArray3(1) & "") = "1" Or _
                                                Trim(ObjStrWkArray3(1) & "") = "2" Or _
                                                Trim(ObjStrWkArray3(1) & "") = "3" Then
                                                IntGetDataYnId = CInt(Trim(ObjStrWkArray3(1) & ""))
                                            End If
                                        End If
                                    End If
                                End If

                                ' A blank name means the code failed the numeric check or was not
                                ' found. Status becomes "4" when the type was already rejected
                                ' ("1"); otherwise it becomes "2".
                                If Trim(FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKeyV).Value & "") = "" Then
                                    '品名なし（エラー）
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdKey).BackColor = System.Drawing.Color.Red
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value _
                                                                                                            & "販売品マスタに存在しないコードの為、取込出来ません。" & vbNewLine
                                    If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "1" Then
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "4"
                                    Else
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "2"  '取込不可
                                    End If
                                End If
                                '=========================================================================
                            Case 3
                                '数量

                                StrBuf = Trim(ObjStrWkArray2(j) & "")
                                ' The raw value is shown first; the checks below may replace it
                                ' with a formatted value.
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).Value = StrBuf
                                '数値チェック
                                If IsNumeric(StrBuf) Then
                                    ' The range is ±999999999, with the decimal places allowed by
                                    ' IntGetDataYnId. An unknown item code leaves that at 0.
                                    If MjComStringProc.P_CheckNumeric(StrBuf, 999999999, -999999999, IntGetDataYnId, 0, "") Then

                                        ' A quantity of zero is rejected: status becomes "5" when
                                        ' the row already has "1" or "2", and "3" otherwise.
                                        If CDbl(StrBuf) = 0 Then
                                            'ゼロ

                                            If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "1" Or FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "5"
                                            Else
                                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "3"
                                            End If
                                            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(1)" & vbNewLine
                                        Else
                                            '小数桁を販売品マスタにあわせる
                                            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).Value = MjComStringProc.P_NumFormatVB(StrBuf, "0" & MjComStringProc.P_GetNumFormatShosu(IntGetDataYnId))

                                        End If
                                    Else
                                        ' A value that failed the check is reformatted to "0" plus
                                        ' the decimal pattern from P_GetNumFormatShosu and checked
                                        ' again. If it now passes, the row stays importable with a
                                        ' yellow warning; if it fails, the cell turns red and the
                                        ' row is rejected.
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).Value = MjComStringProc.P_NumFormatVB(StrBuf, "0" & MjComStringProc.P_GetNumFormatShosu(IntGetDataYnId))

                                        StrBuf = CStr(FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).Value)
                                        If MjComStringProc.P_CheckNumeric(StrBuf, 999999999, -999999999, IntGetDataYnId, 0, "") Then
                                            If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "0" Then
                                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "数量の小数桁を販売品マスタ設定値にあわせました。" & vbNewLine

                                            End If
                                        Else
                                            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).BackColor = System.Drawing.Color.Red

                                            If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "1" Or FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "5"
                                            Else
                                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "3"
                                            End If
                                            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(2)" & vbNewLine

                                        End If
                                    End If
                                Else
                                    ' Non-numeric text is rejected in the same way as an
                                    ' out-of-range value.
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.IdouSu).BackColor = System.Drawing.Color.Red

                                    If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "1" Or FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "5"
                                    Else
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "3"
                                    End If
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(3)" & vbNewLine
                                End If

                            Case 4

                                '備考
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).Value = Trim(ObjStrWkArray2(j) & "")
                                ' Notes longer than 50 characters are cut to the first 50 and
                                ' marked yellow; the row stays importable.
                                If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).Value.Length > 50 Then
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).BackColor = System.Drawing.Color.Yellow '要確認
                                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).Value = MjComStringProc.P_GetStringLeft(CStr(FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.Notes).Value), 50)
                                    If FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_CD).Value = "0" Then
                                        FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjSpd.SHORI_V).Value & "備考の許容文字数が超過した為、超過文字を切捨てました。" & vbNewLine

                                    End If
                                End If

                            Case Else
                                Exit For
                        End Select
                    Next
                End If
            End If
            ' Progress follows the line index, which never exceeds the Maximum set from the last
            ' line index.
            ProgressBar1.Value = IntCnt
        Next


        '-------------------------
        '読込件数を返す
        '-------------------------
        Me.ProgressBar1.Value = 0
        ' Returns the rows actually added, that is, the lines that had at least four fields.
        P_ReadFile = FpSpread1.ActiveSheet.RowCount
    End Function
    ''' <summary>
    ''' Recounts the rows by status. "0" adds to the importable count and gives the message cell the
    ''' neutral colour; "1" to "5" add to the rejected count and turn the message cell red. Any
    ''' other value is counted in neither total.
    ''' </summary>
    Private Sub S_DataCheck()
        Dim IntRow As Integer
        Dim StrWk As String
        ObjIntYukoCnt = 0
        ObjIntErrCnt = 0
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1
            StrWk = Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_CD).Value & "")

            Select Case StrWk
                Case "0" '正常
                    ObjIntYukoCnt = ObjIntYukoCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.EndCol).BackColor
                Case "1"
                    ObjIntErrCnt = ObjIntErrCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = System.Drawing.Color.Red
                Case "2"
                    ObjIntErrCnt = ObjIntErrCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = System.Drawing.Color.Red
                Case "3"
                    ObjIntErrCnt = ObjIntErrCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = System.Drawing.Color.Red
                Case "4"
                    ObjIntErrCnt = ObjIntErrCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = System.Drawing.Color.Red
                Case "5"
                    ObjIntErrCnt = ObjIntErrCnt + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.SHORI_V).BackColor = System.Drawing.Color.Red
            End Select

        Next IntRow
    End Sub
    ''' <summary>
    ''' Works in three stages: group the importable rows by movement type, sort each group by date
    ''' and number its rows, then build an insert statement and a tab-joined record per row. The
    ''' inserts, the temporary update data and the stock update then run in one transaction. Returns
    ''' True only after commit; a failure in the transaction stage rolls back, shows its own message
    ''' and returns False.
    ''' </summary>
    Private Function P_Update() As Boolean
        '-----------------------------------------------------------------------
        '処理     :在庫移動データ作成
        '
        '引数     :なし
        '
        '戻り値   :True:正常終了
        '
        '-----------------------------------------------------------------------

        Dim IntDataCnt As Integer
        Dim i, j As Integer
        Dim DBA As Integer
        Dim IntBlcSu4, IntBlcSu12, IntBlcSu504, IntBlcSu512 As Integer
        ' Block and warehouse numbers are fixed at "1" for every record written here.
        Dim StrBlcNo As String = "1"
        Dim StrSokoNo As String = "1"
        Dim StrKbnNyukoOrShuko As String
        Dim ObjStrZaikoTbl() As String

        Dim StrKubun As String
        Dim StrNyushukoDay As String
        Dim StrGoodsIdKey As String
        Dim StrGoodIdouSu As String
        Dim StrGoodsNotes As String

        Dim ObjStrBlcSaNyuShkKbn4(), ObjStrBlcSaDay4(), ObjStrBlcSaNo4(), ObjStrBlcSaNyuIdouSu4(), ObjStrBlcSaNotes4() As String
        Dim ObjStrBlcSaNyuShkKbn12(), ObjStrBlcSaDay12(), ObjStrBlcSaNo12(), ObjStrBlcSaNyuIdouSu12(), ObjStrBlcSaNotes12() As String
        Dim ObjStrBlcSaNyuShkKbn504(), ObjStrBlcSaDay504(), ObjStrBlcSaNo504(), ObjStrBlcSaNyuIdouSu504(), ObjStrBlcSaNotes504() As String
        Dim ObjStrBlcSaNyuShkKbn512(), ObjStrBlcSaDay512(), ObjStrBlcSaNo512(), ObjStrBlcSaNyuIdouSu512(), ObjStrBlcSaNotes512() As String

        Dim ObjStrSQL(), ObjStrSQL2() As String
        Dim ObjOleCmd As System.Data.OleDb.OleDbCommand

        P_Update = False

        ' The value of PubIntProductOfKind goes into every record as the category id (slot 3).
        StrKbnNyukoOrShuko = ComMjVariable.PubIntProductOfKind.ToString()

        ProgressBar1.Minimum = 0
        ' Six steps per importable row. Each stage below adds its loop index to DBA, the value
        ' reached by the previous stage, and skips the update when it would pass Maximum.
        ProgressBar1.Maximum = ObjIntYukoCnt * 6
        DBA = 0
        ProgressBar1.Value = 0 + DBA

        IntBlcSu4 = 0
        ' Every per-type array starts with one unused slot 0 and rows are stored from index 1, so
        ' UBound equals the number of rows in the group.
        ReDim ObjStrBlcSaNyuShkKbn4(IntBlcSu4)
        ReDim ObjStrBlcSaDay4(IntBlcSu4)
        ReDim ObjStrBlcSaNo4(IntBlcSu4)
        ReDim ObjStrBlcSaNyuIdouSu4(IntBlcSu4)
        ReDim ObjStrBlcSaNotes4(IntBlcSu4)

        IntBlcSu12 = 0
        ReDim ObjStrBlcSaNyuShkKbn12(IntBlcSu12)
        ReDim ObjStrBlcSaDay12(IntBlcSu12)
        ReDim ObjStrBlcSaNo12(IntBlcSu12)
        ReDim ObjStrBlcSaNyuIdouSu12(IntBlcSu12)
        ReDim ObjStrBlcSaNotes12(IntBlcSu12)

        IntBlcSu504 = 0
        ReDim ObjStrBlcSaNyuShkKbn504(IntBlcSu504)
        ReDim ObjStrBlcSaDay504(IntBlcSu504)
        ReDim ObjStrBlcSaNo504(IntBlcSu504)
        ReDim ObjStrBlcSaNyuIdouSu504(IntBlcSu504)
        ReDim ObjStrBlcSaNotes504(IntBlcSu504)

        IntBlcSu512 = 0
        ReDim ObjStrBlcSaNyuShkKbn512(IntBlcSu512)
        ReDim ObjStrBlcSaDay512(IntBlcSu512)
        ReDim ObjStrBlcSaNo512(IntBlcSu512)
        ReDim ObjStrBlcSaNyuIdouSu512(IntBlcSu512)
        ReDim ObjStrBlcSaNotes512(IntBlcSu512)

        '==================================================================================
        '入出庫データを区分別に振り分ける
        For i = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.SHORI_CD).Value & "")) = "0" Then
                StrKubun = Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.Kubun).Value & ""))
                StrNyushukoDay = Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.NyuShukoDay).Value & ""))
                StrGoodsIdKey = Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.IdKey).Value & ""))
                StrGoodIdouSu = Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.IdouSu).Value & ""))
                StrGoodsNotes = Trim(CStr(FpSpread1.ActiveSheet.Cells(i, ObjSpd.Notes).Value & ""))
                ' A blank or invalid date, as left by P_ReadFile, becomes the value of
                ' P_GetDayOfNow(110). A valid date is reformatted with P_DateFormat2(.., 201), and
                ' the dates are then compared below as these strings.
                If Not IsDate(StrNyushukoDay) Then
                    StrNyushukoDay = MjComStringProc.P_GetDayOfNow(110)
                Else
                    StrNyushukoDay = MjComStringProc.P_DateFormat2(StrNyushukoDay, 201)
                End If

                ' Status "0" rows always carry one of these four types, because P_ReadFile rejects
                ' every other type.
                Select Case StrKubun
                    Case "4"
                        IntBlcSu4 = IntBlcSu4 + 1
                        ' ReDim Preserve grows all five parallel arrays together, so one index
                        ' addresses one row.
                        ReDim Preserve ObjStrBlcSaNyuShkKbn4(IntBlcSu4)
                        ReDim Preserve ObjStrBlcSaDay4(IntBlcSu4)
                        ReDim Preserve ObjStrBlcSaNo4(IntBlcSu4)
                        ReDim Preserve ObjStrBlcSaNyuIdouSu4(IntBlcSu4)
                        ReDim Preserve ObjStrBlcSaNotes4(IntBlcSu4)

                        ObjStrBlcSaNyuShkKbn4(IntBlcSu4) = StrKubun
                        ObjStrBlcSaDay4(IntBlcSu4) = StrNyushukoDay
                        ObjStrBlcSaNo4(IntBlcSu4) = StrGoodsIdKey
                        ObjStrBlcSaNyuIdouSu4(IntBlcSu4) = StrGoodIdouSu
                        ObjStrBlcSaNotes4(IntBlcSu4) = StrGoodsNotes

                    Case "12"
                        IntBlcSu12 = IntBlcSu12 + 1
                        ReDim Preserve ObjStrBlcSaNyuShkKbn12(IntBlcSu12)
                        ReDim Preserve ObjStrBlcSaDay12(IntBlcSu12)
                        ReDim Preserve ObjStrBlcSaNo12(IntBlcSu12)
                        ReDim Preserve ObjStrBlcSaNyuIdouSu12(IntBlcSu12)
                        ReDim Preserve ObjStrBlcSaNotes12(IntBlcSu12)

                        ObjStrBlcSaNyuShkKbn12(IntBlcSu12) = StrKubun
                        ObjStrBlcSaDay12(IntBlcSu12) = StrNyushukoDay
                        ObjStrBlcSaNo12(IntBlcSu12) = StrGoodsIdKey
                        ObjStrBlcSaNyuIdouSu12(IntBlcSu12) = StrGoodIdouSu
                        ObjStrBlcSaNotes12(IntBlcSu12) = StrGoodsNotes

                    Case "504"
                        IntBlcSu504 = IntBlcSu504 + 1
                        ReDim Preserve ObjStrBlcSaNyuShkKbn504(IntBlcSu504)
                        ReDim Preserve ObjStrBlcSaDay504(IntBlcSu504)
                        ReDim Preserve ObjStrBlcSaNo504(IntBlcSu504)
                        ReDim Preserve ObjStrBlcSaNyuIdouSu504(IntBlcSu504)
                        ReDim Preserve ObjStrBlcSaNotes504(IntBlcSu504)

                        ObjStrBlcSaNyuShkKbn504(IntBlcSu504) = StrKubun
                        ObjStrBlcSaDay504(IntBlcSu504) = StrNyushukoDay
                        ObjStrBlcSaNo504(IntBlcSu504) = StrGoodsIdKey
                        ObjStrBlcSaNyuIdouSu504(IntBlcSu504) = StrGoodIdouSu
                        ObjStrBlcSaNotes504(IntBlcSu504) = StrGoodsNotes

                    Case "512"
                        IntBlcSu512 = IntBlcSu512 + 1
                        ReDim Preserve ObjStrBlcSaNyuShkKbn512(IntBlcSu512)
                        ReDim Preserve ObjStrBlcSaDay512(IntBlcSu512)
                        ReDim Preserve ObjStrBlcSaNo512(IntBlcSu512)
                        ReDim Preserve ObjStrBlcSaNyuIdouSu512(IntBlcSu512)
                        ReDim Preserve ObjStrBlcSaNotes512(IntBlcSu512)

                        ObjStrBlcSaNyuShkKbn512(IntBlcSu512) = StrKubun
                        ObjStrBlcSaDay512(IntBlcSu512) = StrNyushukoDay
                        ObjStrBlcSaNo512(IntBlcSu512) = StrGoodsIdKey
                        ObjStrBlcSaNyuIdouSu512(IntBlcSu512) = StrGoodIdouSu
                        ObjStrBlcSaNotes512(IntBlcSu512) = StrGoodsNotes

                End Select

            End If
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        '==================================================================================
        '入出庫日でソートする
        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn4) - 1
            For j = i + 1 To UBound(ObjStrBlcSaNyuShkKbn4)
                If ObjStrBlcSaDay4(i) > ObjStrBlcSaDay4(j) Then
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuShkKbn4(i), ObjStrBlcSaNyuShkKbn4(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaDay4(i), ObjStrBlcSaDay4(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNo4(i), ObjStrBlcSaNo4(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuIdouSu4(i), ObjStrBlcSaNyuIdouSu4(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNotes4(i), ObjStrBlcSaNotes4(j))
                End If
            Next
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn12) - 1
            For j = i + 1 To UBound(ObjStrBlcSaNyuShkKbn12)
                If ObjStrBlcSaDay12(i) > ObjStrBlcSaDay12(j) Then
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuShkKbn12(i), ObjStrBlcSaNyuShkKbn12(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaDay12(i), ObjStrBlcSaDay12(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNo12(i), ObjStrBlcSaNo12(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuIdouSu12(i), ObjStrBlcSaNyuIdouSu12(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNotes12(i), ObjStrBlcSaNotes12(j))
                End If
            Next
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn504) - 1
            For j = i + 1 To UBound(ObjStrBlcSaNyuShkKbn504)
                If ObjStrBlcSaDay504(i) > ObjStrBlcSaDay504(j) Then
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuShkKbn504(i), ObjStrBlcSaNyuShkKbn504(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaDay504(i), ObjStrBlcSaDay504(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNo504(i), ObjStrBlcSaNo504(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuIdouSu504(i), ObjStrBlcSaNyuIdouSu504(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNotes504(i), ObjStrBlcSaNotes504(j))
                End If
            Next
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn512) - 1
            For j = i + 1 To UBound(ObjStrBlcSaNyuShkKbn512)
                If ObjStrBlcSaDay512(i) > ObjStrBlcSaDay512(j) Then
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuShkKbn512(i), ObjStrBlcSaNyuShkKbn512(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaDay512(i), ObjStrBlcSaDay512(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNo512(i), ObjStrBlcSaNo512(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNyuIdouSu512(i), ObjStrBlcSaNyuIdouSu512(j))
                    Call MjComFunc.P_Swap(ObjStrBlcSaNotes512(i), ObjStrBlcSaNotes512(j))
                End If
            Next
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next

        '==================================================================================
        '在庫移動データSQL作成
        ObjIntCntAddNew = 0
        ReDim ObjStrSQL(ObjIntCntAddNew)
        ReDim ObjStrSQL2(ObjIntCntAddNew)
        DBA = ProgressBar1.Value

        '------------------------------
        '区分4
        '------------------------------
        StrNyushukoDay = ""
        ' Block counter for the group. When the date changes it is reloaded from
        ' P_GetTransDtZaikoIdouBlcNoMax for that date and type, and each row adds 1. Example: if
        ' the call returns 7, that date's three rows get 8, 9 and 10. Nothing is inserted until
        ' every statement is built, so the sort keeps each date's rows together, letting its
        ' counter be fetched once and then continue.
        IntDataCnt = 0
        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn4)
            If ObjStrBlcSaDay4(i) <> StrNyushukoDay Then
                StrNyushukoDay = ObjStrBlcSaDay4(i)
                IntDataCnt = MjComTranslator.P_GetTransDtZaikoIdouBlcNoMax(StrBlcNo, StrSokoNo, StrNyushukoDay, StrKbnNyukoOrShuko, "", ObjStrBlcSaNyuShkKbn4(i))
            End If
            IntDataCnt = IntDataCnt + 1
            StrKubun = ObjStrBlcSaNyuShkKbn4(i)
            StrGoodsIdKey = ObjStrBlcSaNo4(i)
            StrGoodIdouSu = ObjStrBlcSaNyuIdouSu4(i)
            StrGoodsNotes = ObjStrBlcSaNotes4(i)
            ' A fresh 46-slot array (indexes 0 to 45) for each row, filled by P_SetZaikoSqlDatTbl.
            ReDim ObjStrZaikoTbl(45)
            If P_SetZaikoSqlDatTbl(StrBlcNo, StrSokoNo, StrKubun, StrKbnNyukoOrShuko, StrNyushukoDay, StrGoodsIdKey, _
                         IntDataCnt, StrGoodIdouSu, StrGoodsNotes, ObjStrZaikoTbl) Then
                ObjIntCntAddNew = ObjIntCntAddNew + 1
                ReDim Preserve ObjStrSQL(ObjIntCntAddNew)
                ' The insert statement comes from P_MakeSqlFroDtZaikoIdou. The same slots are also
                ' joined with tabs for the temporary-data stage, with any tab inside a value
                ' replaced by a space so the fields stay separable.
                ObjStrSQL(ObjIntCntAddNew) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, ObjStrZaikoTbl)
                ReDim Preserve ObjStrSQL2(ObjIntCntAddNew)
                For j = 0 To UBound(ObjStrZaikoTbl)
                    If j = 0 Then
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    Else
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrSQL2(ObjIntCntAddNew) & vbTab & ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    End If
                Next
            End If
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        '------------------------------
        '区分12
        '------------------------------
        StrNyushukoDay = ""
        IntDataCnt = 0
        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn12)
            If ObjStrBlcSaDay12(i) <> StrNyushukoDay Then
                StrNyushukoDay = ObjStrBlcSaDay12(i)
                IntDataCnt = MjComTranslator.P_GetTransDtZaikoIdouBlcNoMax(StrBlcNo, StrSokoNo, StrNyushukoDay, StrKbnNyukoOrShuko, "", ObjStrBlcSaNyuShkKbn12(i))
            End If
            IntDataCnt = IntDataCnt + 1
            StrKubun = ObjStrBlcSaNyuShkKbn12(i)
            StrGoodsIdKey = ObjStrBlcSaNo12(i)
            StrGoodIdouSu = ObjStrBlcSaNyuIdouSu12(i)
            StrGoodsNotes = ObjStrBlcSaNotes12(i)
            ReDim ObjStrZaikoTbl(45)
            If P_SetZaikoSqlDatTbl(StrBlcNo, StrSokoNo, StrKubun, StrKbnNyukoOrShuko, StrNyushukoDay, StrGoodsIdKey, _
                         IntDataCnt, StrGoodIdouSu, StrGoodsNotes, ObjStrZaikoTbl) Then
                ObjIntCntAddNew = ObjIntCntAddNew + 1
                ReDim Preserve ObjStrSQL(ObjIntCntAddNew)
                ObjStrSQL(ObjIntCntAddNew) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, ObjStrZaikoTbl)
                ReDim Preserve ObjStrSQL2(ObjIntCntAddNew)
                For j = 0 To UBound(ObjStrZaikoTbl)
                    If j = 0 Then
                        ' In this group each value is also trimmed, and appending "" guards
                        ' against Nothing; the other three groups copy values untrimmed.
                        ObjStrSQL2(ObjIntCntAddNew) = Trim(ObjStrZaikoTbl(j) & "").ToString.Replace(vbTab, Space(1))
                    Else
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrSQL2(ObjIntCntAddNew) & vbTab & Trim(ObjStrZaikoTbl(j) & "").ToString.Replace(vbTab, Space(1))
                    End If
                Next
            End If
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        '------------------------------
        '区分504
        '------------------------------
        StrNyushukoDay = ""
        IntDataCnt = 0
        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn504)
            If ObjStrBlcSaDay504(i) <> StrNyushukoDay Then
                StrNyushukoDay = ObjStrBlcSaDay504(i)
                IntDataCnt = MjComTranslator.P_GetTransDtZaikoIdouBlcNoMax(StrBlcNo, StrSokoNo, StrNyushukoDay, StrKbnNyukoOrShuko, "", ObjStrBlcSaNyuShkKbn504(i))
            End If
            IntDataCnt = IntDataCnt + 1
            StrKubun = ObjStrBlcSaNyuShkKbn504(i)
            StrGoodsIdKey = ObjStrBlcSaNo504(i)
            StrGoodIdouSu = ObjStrBlcSaNyuIdouSu504(i)
            StrGoodsNotes = ObjStrBlcSaNotes504(i)
            ReDim ObjStrZaikoTbl(45)
            If P_SetZaikoSqlDatTbl(StrBlcNo, StrSokoNo, StrKubun, StrKbnNyukoOrShuko, StrNyushukoDay, StrGoodsIdKey, _
                         IntDataCnt, StrGoodIdouSu, StrGoodsNotes, ObjStrZaikoTbl) Then
                ObjIntCntAddNew = ObjIntCntAddNew + 1
                ReDim Preserve ObjStrSQL(ObjIntCntAddNew)
                ObjStrSQL(ObjIntCntAddNew) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, ObjStrZaikoTbl)
                ReDim Preserve ObjStrSQL2(ObjIntCntAddNew)
                For j = 0 To UBound(ObjStrZaikoTbl)
                    If j = 0 Then
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    Else
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrSQL2(ObjIntCntAddNew) & vbTab & ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    End If
                Next
            End If
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next
        DBA = ProgressBar1.Value

        '------------------------------
        '区分512
        '------------------------------
        StrNyushukoDay = ""
        IntDataCnt = 0
        For i = 1 To UBound(ObjStrBlcSaNyuShkKbn512)
            If ObjStrBlcSaDay512(i) <> StrNyushukoDay Then
                StrNyushukoDay = ObjStrBlcSaDay512(i)
                IntDataCnt = MjComTranslator.P_GetTransDtZaikoIdouBlcNoMax(StrBlcNo, StrSokoNo, StrNyushukoDay, StrKbnNyukoOrShuko, "", ObjStrBlcSaNyuShkKbn512(i))
            End If
            IntDataCnt = IntDataCnt + 1
            StrKubun = ObjStrBlcSaNyuShkKbn512(i)
            StrGoodsIdKey = ObjStrBlcSaNo512(i)
            StrGoodIdouSu = ObjStrBlcSaNyuIdouSu512(i)
            StrGoodsNotes = ObjStrBlcSaNotes512(i)
            ReDim ObjStrZaikoTbl(45)
            If P_SetZaikoSqlDatTbl(StrBlcNo, StrSokoNo, StrKubun, StrKbnNyukoOrShuko, StrNyushukoDay, StrGoodsIdKey, _
                         IntDataCnt, StrGoodIdouSu, StrGoodsNotes, ObjStrZaikoTbl) Then
                ObjIntCntAddNew = ObjIntCntAddNew + 1
                ReDim Preserve ObjStrSQL(ObjIntCntAddNew)
                ObjStrSQL(ObjIntCntAddNew) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, ObjStrZaikoTbl)
                ReDim Preserve ObjStrSQL2(ObjIntCntAddNew)
                For j = 0 To UBound(ObjStrZaikoTbl)
                    If j = 0 Then
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    Else
                        ObjStrSQL2(ObjIntCntAddNew) = ObjStrSQL2(ObjIntCntAddNew) & vbTab & ObjStrZaikoTbl(j).ToString.Replace(vbTab, Space(1))
                    End If
                Next
            End If
            If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
        Next

        '----------------------------トランザクション開始
        ObjDatTransaction = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        DBA = ProgressBar1.Value

        '-----在庫移動データ追加
        If UBound(ObjStrSQL) > 0 Then

            ' Each insert runs on PubCnDat inside the transaction. The first failure rolls back,
            ' shows the failing statement and jumps to the exit, leaving the result False.
            For i = 1 To UBound(ObjStrSQL)
                Try
                    ObjOleCmd = New System.Data.OleDb.OleDbCommand(ObjStrSQL(i), ComMjOLE.PubCnDat)
                    ObjOleCmd.Transaction = ObjDatTransaction
                    ObjOleCmd.ExecuteNonQuery()
                Catch ex As Exception
                    ObjDatTransaction.Rollback()
                    Call ComMjMsgBox.S_MsgBox("データ更新失敗　処理を中止します。(2)" & vbNewLine & ex.Message.ToString & vbNewLine & Me.Name.ToString & " P_Update2Zaiko ERR strSql=" & ObjStrSQL(i), "S", 1)
                    GoTo Prv_ExitPgm
                End Try

                If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
            Next
        End If
        DBA = ProgressBar1.Value

        '-----在庫更新一時データ作成
        If UBound(ObjStrSQL2) > 0 Then

            ' Records go one at a time through ObjStrSQL, reused as a two-slot array with the
            ' record at index 1. The variable j is reused as a flag: 1 for the first record and 0
            ' for the rest.
            For i = 1 To UBound(ObjStrSQL2)
                ReDim ObjStrSQL(1)
                ObjStrSQL(1) = ObjStrSQL2(i)
                If i = 1 Then j = 1 Else j = 0 '最初のデータは前データを読まない
                If Not ComMjZaiko.P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(2, ObjStrSQL, "", "", "", "", "", "", 1, j) Then
                    ObjDatTransaction.Rollback()
                    Call ComMjMsgBox.S_MsgBox("一時データ作成失敗" & vbNewLine & "処理を中止します。", "S", 1)
                    GoTo Prv_ExitPgm
                End If
                If ProgressBar1.Maximum >= i + DBA Then ProgressBar1.Value = i + DBA
            Next
        End If
        DBA = ProgressBar1.Value

        '-----在庫データファイルに更新
        If Not ComMjZaiko.P_UpdateTblDtZaiko(ObjDatTransaction) Then
            ObjDatTransaction.Rollback()
            Call ComMjMsgBox.S_MsgBox("データ更新失敗　処理を中止します。(3)" & vbNewLine & Me.Name.ToString & " P_Update2Zaiko ERR", "S", 1)
            ProgressBar1.Value = ProgressBar1.Maximum
        Else
            ObjDatTransaction.Commit()
            ProgressBar1.Value = ProgressBar1.Maximum

            ' The log is written after the commit, so a failure here only changes the message. The
            ' data stays updated and the result is still True.
            If Not ComMjZaiko.P_MakeZaikoKoshinLog() Then
                Call ComMjMsgBox.S_MsgBox("在庫移動ログファイルの作成に失敗しましたが" & vbNewLine & CStr(ObjIntCntAddNew) & " 件 在庫移動データを取込更新しました。", "I", 1)
            Else
                Call ComMjMsgBox.S_MsgBox(CStr(ObjIntCntAddNew) & " 件 在庫移動データを取込更新しました。", "I", 1)
            End If
            P_Update = True
        End If

' Error paths jump here with the result still False.
Prv_ExitPgm:

    End Function

    ''' <summary>
    ''' Fills the 46 slots (0 to 45) of OutStrTbl for one movement record. Slots 0 to 7 take the
    ''' arguments, and the other numeric slots get "0" and text slots "". Slot 35 holds a search
    ''' key, slot 36 the notes, slots 37 and 39 the value of P_GetDayOfNow(1), and slots 38 and 40
    ''' the user id. An array smaller than 46 raises an exception, which makes the result False.
    ''' </summary>
    Private Function P_SetZaikoSqlDatTbl(ByVal InStrBlcNo As String, ByVal InStrSokoNo As String, _
                                ByVal InStrNyuShkKubun As String, ByVal InStrCategoryId As String, ByVal InStrNyushukoDay As String, _
                                ByVal InStrGoodsIdKey As String, ByVal InIntBlcNo As Integer, _
                                ByVal InStrGoodIdouSu As String, ByVal InStrGoodsNotes As String, ByRef OutStrTbl() As String) As Boolean
        P_SetZaikoSqlDatTbl = False
        Try
            OutStrTbl(0) = InStrBlcNo
            OutStrTbl(1) = InStrSokoNo
            OutStrTbl(2) = InStrNyushukoDay
            OutStrTbl(3) = InStrCategoryId
            OutStrTbl(4) = InStrGoodsIdKey
            OutStrTbl(5) = InStrNyuShkKubun
            ' Block number produced by the caller's per-date counter.
            OutStrTbl(6) = InIntBlcNo.ToString
            OutStrTbl(7) = InStrGoodIdouSu
            OutStrTbl(8) = "0"
            OutStrTbl(9) = "0"
            OutStrTbl(10) = "0"
            OutStrTbl(11) = "0"
            OutStrTbl(12) = "0"
            OutStrTbl(13) = "0"
            OutStrTbl(14) = "0"
            OutStrTbl(15) = "0"
            OutStrTbl(16) = "0"

            OutStrTbl(17) = ""
            OutStrTbl(18) = ""
            OutStrTbl(19) = ""
            OutStrTbl(20) = ""
            OutStrTbl(21) = ""
            OutStrTbl(22) = ""
            OutStrTbl(23) = "0"
            OutStrTbl(24) = "0"
            OutStrTbl(25) = "0"
            OutStrTbl(26) = "0"
            OutStrTbl(27) = "0"
            OutStrTbl(28) = "0"
            OutStrTbl(29) = "0"
            OutStrTbl(30) = "0"
            OutStrTbl(31) = "0"
            OutStrTbl(32) = "0"
            OutStrTbl(33) = ""
            OutStrTbl(34) = ""
            ' Search key of type, application title and date joined by colons, such as
            ' "4:<title>:<date>".
            OutStrTbl(35) = InStrNyuShkKubun & ":" & My.Application.Info.Title.ToString() & ":" & InStrNyushukoDay '検索用字句
            OutStrTbl(36) = InStrGoodsNotes
            OutStrTbl(37) = MjComStringProc.P_GetDayOfNow(1)
            ' Appending a space and then trimming turns a Nothing user id into an empty string.
            OutStrTbl(38) = Trim(ComMjVariable.PubStrUserId & Space(1))
            OutStrTbl(39) = MjComStringProc.P_GetDayOfNow(1)
            OutStrTbl(40) = Trim(ComMjVariable.PubStrUserId & Space(1))
            OutStrTbl(41) = "0"
            OutStrTbl(42) = ""
            OutStrTbl(43) = ""
            OutStrTbl(44) = ""
            OutStrTbl(45) = "0"

        Catch ex As Exception
            ' Any exception skips the True assignment, so a partly filled array is reported as
            ' failure.
            GoTo Prv_ExitPgm
        End Try
        P_SetZaikoSqlDatTbl = True

Prv_ExitPgm:

    End Function

End Class
