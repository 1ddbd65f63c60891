Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Environment

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Form that loads a tab-separated text file of stock movements into the FarPoint grid, checks each
''' row, and on F10 writes the importable rows to the stock movement table inside one OleDb
''' transaction. Control runs F1 → Prv_GetFileName → P_ReadFile → S_DataCheck, then F10 →
''' S_CmdF10KeyRun → P_Update. Between the two phases the rows live only in the grid, and column
''' SHORI_CD carries each row's status code.
''' </summary>
Public Class frm_InPutFile

    '**************************************************************************
    '*  Form層(共通) 処理区分
    '**************************************************************************
    '共通変数
    Private ObjIntMinWidth As Integer                         '最小フォームサイズ幅
    ''' <summary>
    ''' Together with the width field above, set to 800 by 600 in Load and enforced in Resize, which
    ''' snaps the form back whenever it is dragged smaller.
    ''' </summary>
    Private ObjIntMinHeight As Integer                        '最小フォームサイズ高さ
    Private ObjNumCell0 As New NumberCellType
    Private ObjNumCell1 As New NumberCellType
    Private ObjNumCell2 As New NumberCellType
    Private ObjNumCell3 As New NumberCellType
    Private ObjNumCell4 As New NumberCellType
    Private ObjNumCell5 As New NumberCellType
    ''' <summary>
    ''' Gradient renderers and line borders for the column header row, the row header column and the
    ''' sheet corner. S_SpdInit builds them anew each time it runs and keeps them in these fields.
    ''' </summary>
    Private gc1 As GradientHeaderRenderer
    Private gc2 As GradientHeaderRenderer
    Private gc3 As GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Number of grid rows whose status code is "0". S_DataCheck recomputes it after each read, the
    ''' info label shows it, and P_Update uses it to size its progress bar.
    ''' </summary>
    Private ObjIntYukoCnt As Integer
    ''' <summary>
    ''' Number of rows with status code "1" through "5", recomputed together with the importable
    ''' count in S_DataCheck.
    ''' </summary>
    Private ObjIntErrCnt As Integer
    ''' <summary>
    ''' Cleared just before P_Update runs and appended to the result message boxes in
    ''' S_CmdF10KeyRun.
    ''' </summary>
    Private ObjStrUpdMsg As String
    ''' <summary>
    ''' Count of insert statements built in P_Update. The SQL and log arrays are indexed 1 to this
    ''' value, and slot 0 is left empty.
    ''' </summary>
    Private ObjIntCntAddNew As Integer
    Private Const ObjCnStrPicErrMsg As String = "画像ファイル取得失敗"
    ''' <summary>
    ''' Transaction opened on PubCnDat in P_Update. The inserts, the temporary data build and
    ''' P_UpdateTblDtZaiko all share it, and it is committed or rolled back there.
    ''' </summary>
    Private ObjDatTransaction As OleDbTransaction


    ''' <summary>
    ''' Closing this form also calls Close on frm_Main, so leaving the import closes that form as
    ''' well; Dispose then frees this form.
    ''' </summary>
    Private Sub frm_InPutFile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'frm_Mainへ終了する事を明示
        frm_Main.Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Only unmodified F-keys are handled. Each goes through CmdFkey_Click with its matching button
    ''' as sender, so a button that is blank, hidden or disabled makes its key do nothing too. F10
    ''' calls S_CmdF10KeyRun directly, but ProcessCmdKey normally consumes plain F10 first and
    ''' returns True, so this event is not raised for it.
    ''' </summary>
    Private Sub frm_InPutFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Const keyF1 As Short = 112
        Const keyF2 As Short = 113
        Const keyF3 As Short = 114
        Const keyF4 As Short = 115
        Const keyF5 As Short = 116
        Const keyF6 As Short = 117
        Const keyF7 As Short = 118
        Const keyF8 As Short = 119
        Const keyF9 As Short = 120
        Const keyF10 As Short = 121
        Const keyF11 As Short = 122
        Const keyF12 As Short = 123

        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Integer division by &H10000 keeps only the modifier bits of KeyData (Shift 1, Control 2,
        ' Alt 4), so any held modifier makes this nonzero. Shift+F5 is &H10074, which gives 1, and
        ' the key is ignored.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        Dim KeyControl As Short = If(e.Modifiers = Keys.Control, 1, 0)

        If KeyControl = 0 Then
            If Shift = 0 Then
                Select Case KeyCode
                    ' Enter is matched so that it falls into no F-key branch and has no effect.
                    Case Keys.Enter
                    ' Passing the button as sender lets the guard and the name dispatch in
                    ' CmdFkey_Click decide. F2 to F9 and F11 have their captions cleared in Load,
                    ' so those keys return at the guard.
                    Case keyF1 : CmdFkey_Click(CmdFkey1, e)
                    Case keyF2 : CmdFkey_Click(CmdFkey2, e)
                    Case keyF3 : CmdFkey_Click(CmdFkey3, e)
                    Case keyF4 : CmdFkey_Click(CmdFkey4, e)
                    Case keyF5 : CmdFkey_Click(CmdFkey5, e)
                    Case keyF6 : CmdFkey_Click(CmdFkey6, e)
                    Case keyF7 : CmdFkey_Click(CmdFkey7, e)
                    Case keyF8 : CmdFkey_Click(CmdFkey8, e)
                    Case keyF9 : CmdFkey_Click(CmdFkey9, e)
                    Case keyF10 : S_CmdF10KeyRun()
                    Case keyF11 : CmdFkey_Click(CmdFkey11, e)
                    Case keyF12 : CmdFkey_Click(CmdFkey12, e)
                End Select
            End If
        End If
    End Sub

    Private Sub frm_InPutFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Needed so that the form's KeyDown sees F-keys before the focused control does.
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen

        ObjIntMinWidth = 800      '最小フォームサイズ幅
        ObjIntMinHeight = 600     '最小フォームサイズ高さ

        ' The window caption is prefixed with whatever P_GetVersion(0) returns.
        Me.Text = P_GetVersion(0) & " テキスト在庫移動データ取込"
        lblTitle.Text = "テキスト在庫移動データ取込"

        Dim Cmd() As Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, _
                              CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, _
                              CmdFkey11, CmdFkey12}

        'ボタンの設定を一旦クリア
        Dim i As Short = 0
        ' The loop writes Cmd(i + 1), so it clears indexes 1 to 11, which is every button except
        ' CmdFkey1. CmdFkey_Click treats blank text as "not in use". CmdFkey1's tab stop is turned
        ' off in Resize instead.
        For i = 0 To CShort(Cmd.Length - 2)
            Cmd(i + 1).Text = ""
            Cmd(i + 1).TabStop = False
        Next i

        ' Only F1, F10 and F12 get captions, so they are the only F-keys that act.
        CmdFkey1.Text = "F1:選択"
        CmdFkey10.Text = "F10:開始"
        CmdFkey12.Text = "F12:終了"


        ToolTip1.SetToolTip(CmdFkey1, "F1:選択　テキストファイルの入出庫ファイルを選択します。")
        ToolTip1.SetToolTip(CmdFkey10, "F10:開始　取込んだテキストファイルで在庫データを更新します。")

        ToolTip1.SetToolTip(CmdFkey12, "F12:終了　ジョブを終了します。")
        ToolTip1.SetToolTip(BtnHelp, "オンラインヘルプ　オンラインヘルプサイトを" & vbCrLf & "既定のインターネットブラウザーで開きます。" & vbCrLf & "インターネット接続環境下で利用できます。")
        ' Fallback folder for the file dialog when the ini file holds no saved folder.
        ObjStrDefaultDir = Environment.GetFolderPath(SpecialFolder.DesktopDirectory)

        lblInfo.Text = ""

        txtSelectedFileNm.Text = ""

        BtnSelectFileF1.TabIndex = 0

        BtnHelp.TabIndex = 1
        ' Builds the empty ten-column grid; P_ReadFile calls it again before loading each file.
        S_SpdInit()


    End Sub

    ''' <summary>
    ''' Keeps the form at its minimum size or larger and stretches the grid to the window. It stacks
    ''' the progress bar and button panel below the grid and lays out the twelve F-key buttons in
    ''' one row of equal widths.
    ''' </summary>
    Private Sub frm_InPutFile_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Resize
        Dim i, j As Integer

        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        ' The grid takes the form size minus fixed margins: 30 px across, and 175 px down for the
        ' title area above and the progress bar and panel below.
        FpSpread1.Width = Me.Width - 30
        FpSpread1.Height = Me.Height - 175

        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 10
        ProgressBar1.Width = FpSpread1.Width
        Panel1.Top = ProgressBar1.Top + ProgressBar1.Height + 5
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14

        Dim Cmd() As Button = {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, _
                               CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, _
                               CmdFkey11, CmdFkey12}

        ' The 65 px taken off are the 5 px left margin, eleven 5 px gaps and a 5 px right margin.
        ' At the 800 px minimum the panel is 786 wide, so j = Int(721 / 12) = 60 and the last
        ' button spans 720 to 780.
        j = CInt(Int((Panel1.Width - 65) / 12))
        Cmd(0).Left = 5
        Cmd(0).Top = 5
        Cmd(0).Width = j
        Cmd(0).Height = 20
        Cmd(0).TabStop = False
        ' Each button sits 5 px right of the one before and copies its top, width and height, so
        ' only the first button's geometry is set directly.
        For i = 0 To Cmd.Length - 2
            Cmd(i + 1).Left = Cmd(i).Left + Cmd(i).Width + 5
            Cmd(i + 1).Top = Cmd(i).Top
            Cmd(i + 1).Width = Cmd(i).Width
            Cmd(i + 1).Height = Cmd(i).Height
        Next i
    End Sub

    ''' <summary>
    ''' Shared click handler for the twelve F-key buttons, the help button and the file-select
    ''' button; the keyboard path from KeyDown lands here too. Buttons that are disabled, hidden or
    ''' have no caption are ignored, and the rest are dispatched by control name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
                CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click, _
                BtnHelp.Click, BtnSelectFileF1.Click


        If CType(sender, Button).Enabled = False Or CType(sender, Button).Visible = False Or CType(sender, System.Windows.Forms.ButtonBase).Text = "" Then
            ' For an inactive F10 button an Escape keystroke is sent instead. On Error Resume Next
            ' keeps a SendKeys failure from raising, and On Error GoTo 0 restores normal error
            ' handling right after.
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        ' Dispatch compares control names, so renaming a button in the designer changes which
        ' branch it reaches.
        Select Case CType(sender, Button).Name

            Case BtnHelp.Name
                S_OpenInterNetURL("cp8dbhelp0001-14.html")
                Exit Sub
            Case CmdFkey1.Name, BtnSelectFileF1.Name '---------------------------------------------------InputFileを選択
                ' The last used folder is kept in an ini file in PubStrCurrentPath named after the
                ' application title. The section is title-formname and the key is F1DIR.
                Dim InStrIniFile As String = PubStrCurrentPath & My.Application.Info.Title & ".ini"
                Dim InStrSectionName As String = My.Application.Info.Title & "-" & Me.Name
                Dim InStrKeyField As String = "F1DIR"
                Dim InStrKeyDefault As String = ""
                Dim InStrReturn As String = ""
                ' An empty result, such as on first use or when the key is missing, makes
                ' Prv_GetFileName fall back to the desktop folder.
                InStrReturn = P_IniRead(InStrIniFile, InStrSectionName, InStrKeyField, InStrKeyDefault)

                ' Mode 4 selects the text-file filter. On success ObjStrFileName holds the path
                ' and ObjIoStream an open stream.
                If Prv_GetFileName(4, InStrReturn) = False Then Exit Sub
                txtSelectedFileNm.Text = ObjStrFileName
                Dim OtmRecordCnt As Integer = P_GetRecordCntFrmTextFile(ObjStrFileName)

                ProgressBar1.Minimum = 0
                ' Provisional range of three steps per record plus 10, so 100 records give 310.
                ' P_ReadFile resets the range to its own line count once reading starts.
                ProgressBar1.Maximum = OtmRecordCnt * 3 + 10
                ProgressBar1.Value = 0

                If P_MsgYorN(ObjStrFileName & vbCrLf & "を読込みますか？", 0, 1) = False Then
                    ' On refusal the stream opened by the dialog is closed here, because
                    ' P_ReadFile, which normally closes it, is not reached.
                    ObjIoStream.Close()
                    Exit Sub
                End If
                lblInfo.Text = "読込中です。"
                ' Lets the label repaint before the form is disabled and the read blocks the UI
                ' thread.
                Application.DoEvents()

                Me.Enabled = False

                ' The grid is hidden while rows are added one at a time, and shown again after the
                ' checks.
                FpSpread1.Visible = False
                ' Both branches run S_DataCheck so the counters always match the current grid.
                ' When no rows come back the grid is emptied first, because P_ReadFile returns
                ' before rebuilding the grid if the decoded text is blank. Without this, the
                ' previous file's rows would still show.
                If P_ReadFile(ObjStrFileName, ObjIoStream) > 0 Then
                    S_DataCheck()
                Else
                    FpSpread1.ActiveSheet.RowCount = 0
                    S_DataCheck()
                End If
                FpSpread1.Visible = True

                ' Counts are shown in full-width digits; 12 becomes "１２".
                lblInfo.Text = "取込可能件数=" & StrConv(CStr(ObjIntYukoCnt), VbStrConv.Wide, 0) & "件" & _
                                "  取込不可能件数=" & StrConv(CStr(ObjIntErrCnt), VbStrConv.Wide, 0) & "件 "

                ' With nothing importable the user gets a message box and a red label; otherwise
                ' the label turns blue.
                If ObjIntYukoCnt = 0 Then
                    S_MsgBox(lblInfo.Text, "I", 1)
                    lblInfo.ForeColor = Color.Red
                Else
                    lblInfo.ForeColor = Color.Blue
                End If

                ' The chosen file's folder is saved so the next dialog opens there. This happens
                ' whether or not any row was importable.
                P_IniWrite(InStrIniFile, InStrSectionName, InStrKeyField, P_GetFileDir(ObjStrFileName))

                Me.Enabled = True
                Exit Sub
            Case CmdFkey10.Name
                S_CmdF10KeyRun()

            Case CmdFkey12.Name
                Me.Close()
                Exit Sub

        End Select
    End Sub
    ''' <summary>
    ''' Runs the import after a yes/no confirmation. Unlike CmdFkey_Click it checks only Enabled and
    ''' Visible, not the caption. On success it shows the result and closes the form, which also
    ''' closes frm_Main. On failure it reports the error and leaves the grid as it is for another
    ''' attempt.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Then Exit Sub
        If P_MsgYorN("取込を開始します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
            Exit Sub
        End If
        lblInfo.Text = "取込中です。"
        lblInfo.ForeColor = Color.Maroon
        Application.DoEvents()

        ' The form stays disabled for the whole update, so a second F10 cannot start an
        ' overlapping run.
        Me.Enabled = False

        ' Reset so the messages below show only this run's text.
        ObjStrUpdMsg = ""
        If P_Update() = False Then
            S_MsgBox("取込エラーが発生しました。" & vbCrLf & ObjStrUpdMsg, "S", 1)

        Else
            S_MsgBox(ObjStrUpdMsg & vbCrLf & vbCrLf & "終了します。", "I", 1)
            Me.Enabled = True                   'Mono は使用不可のフォームの Close を受け付けないため、先に戻す
            Me.Close()
        End If
        ' Restores the form on the failure path; on the success path it runs again after Close.
        Me.Enabled = True


    End Sub
    ''' <summary>
    ''' Catches F10 at form level before any control handles it and returns True to mark it
    ''' processed. keyData includes modifier bits, so Shift+F10 or Ctrl+F10 do not match and pass on
    ''' to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        'ファンクションキーF10 追加　2017/06/09

        Select Case keyData
            Case Keys.F10
                Call S_CmdF10KeyRun()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function


    ''' <summary>
    ''' Column indexes of the grid. SHORI_CD holds each row's status as text: "0" importable, "1"
    ''' bad movement type, "2" unknown product code, "4" both of those, and "3" or "5" bad quantity.
    ''' SHORI_V collects the row's messages. EndCol is a hidden zero-width column whose cell
    ''' BackColor is copied as the base colour.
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
    ''' Rebuilds the grid's columns, headers, styles and header colours and empties it. Load calls
    ''' it, and so does the start of every P_ReadFile, so each file begins on a fresh sheet with no
    ''' rows.
    ''' </summary>
    Private Sub S_SpdInit()
        Dim TypeCnt As StyleInfo = New StyleInfo

        '項目数設定
        FpSpread1.ActiveSheet.ColumnCount = 10
        ' The status, message and movement-type columns stay in view while scrolling sideways.
        FpSpread1.ActiveSheet.FrozenColumnCount = 3

        '表示行設定
        FpSpread1.ActiveSheet.RowCount = 0

        '項目幅設定
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SHORI_CD, 0) '処理コード(値)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SHORI_V, 150) '処理コード(内容)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Kubun, 25) '区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KubunV, 100) '区分表示
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyuShukoDay, 70) '入出庫日
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 50)  '品CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKeyV, 200)   '品名（または有無）
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdouSu, 50)  '数量
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200)  '備考
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.EndCol, 0)  'Dammy(基本色取得用)

        '行色付設定
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        '見出し設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.SHORI_CD).Text = ""
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.SHORI_V).Text = "処理"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Kubun).Text = "区"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KubunV).Text = "区分"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyuShukoDay).Text = "入出庫日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKey).Text = "品CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKeyV).Text = "品名（または有無）"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdouSu).Text = "数量"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Notes).Text = "備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.EndCol).Text = ""


        '列Style定義 
        Dim NS0 As New NamedStyle("StyleData")
        NS0.Font = New Font("ＭＳ Ｐゴシック", 9)
        NS0.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NS0)

        TypeCnt = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        TypeCnt.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, TypeCnt)

        FpSpread1.ActiveSheet.RowHeader.Visible = True
        ' Narrow, right-aligned row header. P_ReadFile fills it with the 1-based count of accepted
        ' rows.
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Width = 25
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Right

        ' One read-only, non-wrapping cell type is shared by columns Kubun through EndCol; the two
        ' status columns keep the sheet's default type.
        Dim TextCell1 As GeneralCellType = New GeneralCellType
        Dim SVal As Integer
        TextCell1.WordWrap = False
        TextCell1.ReadOnly = True

        ' The loop starts at Kubun, so SHORI_CD has zero width but is not hidden here, while
        ' EndCol, also zero wide, is hidden.
        For SVal = ObjSpd.Kubun To ObjSpd.EndCol
            FpSpread1.ActiveSheet.Columns(SVal).CellType = TextCell1
            If FpSpread1.ActiveSheet.Columns(SVal).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(SVal).Visible = False
            End If
            '行相対位置
            FpSpread1.ActiveSheet.Columns(SVal).VerticalAlignment = CellVerticalAlignment.Center
            ' Movement type and date are centred, product code and quantity are right-aligned, and
            ' the text columns are left-aligned.
            Select Case SVal
                Case ObjSpd.Kubun, ObjSpd.NyuShukoDay
                    FpSpread1.ActiveSheet.Columns(SVal).HorizontalAlignment = CellHorizontalAlignment.Center
                Case ObjSpd.IdKey, ObjSpd.IdouSu
                    FpSpread1.ActiveSheet.Columns(SVal).HorizontalAlignment = CellHorizontalAlignment.Right
                Case Else
                    FpSpread1.ActiveSheet.Columns(SVal).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select
        Next

        'gc1に色を設定　見出し行
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        ' All three header areas get renderers built from the same four colours. The gradient is
        ' vertical for the column header and horizontal for the row header and the corner, and
        ' each area gets a silver 1 px border on selected sides.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1
        'gc2に色を設定　列見出し縦　
        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        'gc3に色を設定　シート右上のコーナー部
        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

        '表の枠
        FpSpread1.BorderStyle = BorderStyle.Fixed3D
        '行、列の大きさをマウスで変更可
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        FpSpread1.ActiveSheet.Rows.Default.Resizable = True

        ' ツールチップ（状況依存有り）
        FpSpread1.TextTipPolicy = TextTipPolicy.Fixed

    End Sub

#Region "■ファイル選択"
    ''' <summary>
    ''' Stream the dialog opens on the chosen file. P_ReadFile reads and closes it, and the F1
    ''' handler closes it if the user declines to read.
    ''' </summary>
    Private ObjIoStream As Stream
    Private ObjStrDefaultDir As String
    ''' <summary>
    ''' Shows an open-file dialog and returns True only when the user confirms and the file opens;
    ''' the path is then in ObjStrFileName and the stream in ObjIoStream. InIntExtMode picks one of
    ''' the filter sets below, and this form passes 4. Cancel returns False. An exception while
    ''' showing the dialog or opening the file is reported and also returns False.
    ''' </summary>
    Private Function Prv_GetFileName(ByVal InIntExtMode As Integer, ByVal InStrDefaultDir As String) As Boolean
        Dim DialogInfo As OpenFileDialog = New OpenFileDialog
        Prv_GetFileName = False
        ' Appending "" turns Nothing into an empty string, so a missing folder and a blank one
        ' both fall back to the desktop.
        If Trim(InStrDefaultDir & "") = "" Then InStrDefaultDir = ObjStrDefaultDir
        With DialogInfo
            Try
                ' Dir with the Directory attribute returns a non-empty name when the folder
                ' exists. If it does not exist, or the check throws, the dialog starts at c:\.
                If Dir(P_GetPathNameChange(InStrDefaultDir, 0), FileAttribute.Directory) <> "" Then
                    .InitialDirectory = P_GetPathNameChange(InStrDefaultDir, 1)
                Else
                    .InitialDirectory = "c:\"
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
                .InitialDirectory = "c:\"
            End Try
            'ファイルタイプの選択
            Select Case InIntExtMode
                Case 1  'csv 他から入力し易い
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case 2  '郵便番号辞書ファイル
                    .Filter = "郵便番号辞書更新ファイル (PostNo.mdb)|PostNo.mdb"
                Case 3  'ユーザ定義DBファイル
                    .Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv|txt files (*.txt)|*.txt"
                Case 4  'テキストファイル
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case Else
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt||mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
            End Select
            'デフォルトのファイルタイプ
            .FilterIndex = 1
            'ダイアログを閉じる前にカレントディレクトリを復元する
            .RestoreDirectory = True
            Try
                If DialogInfo.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ObjStrFileName = DialogInfo.FileName
                    ' OpenFile opens the selected file read-only, and the stream is kept for
                    ' P_ReadFile instead of reopening the file by name.
                    ObjIoStream = DialogInfo.OpenFile()

                    Prv_GetFileName = True
                End If
            Catch ex As Exception
                S_MsgBox("エラーが発生しました。" & vbCrLf & ex.Message.ToString & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End Try
        End With
    End Function
#End Region

#Region "■選択されたファイルの入力"

    ''' <summary>
    ''' Reads the whole stream and picks a text encoding from JudgeCode's verdict. It then splits
    ''' the text into lines and turns each line with at least four tab-separated fields into a grid
    ''' row, checking and annotating every field. It returns the grid's row count, or returns 0
    ''' without touching the grid when the decoded text is blank.
    ''' </summary>
    Private Function P_ReadFile(ByVal InStrFileName As String, _
                                ByVal InIoStreame As Stream) As Integer
        P_ReadFile = 0
        Dim BinReader As BinaryReader = New BinaryReader(InIoStreame)
        Dim BytReadValue(InStrFileName.Length - 1) As Byte
        Dim IntI As Integer
        Dim intSurysyoKeta As Integer
        Dim ReadAllText As String

        ' The whole file is read into memory at once. The reader and the caller's stream are
        ' closed right after, so the stream cannot be used again.
        BytReadValue = BinReader.ReadBytes(CInt(InIoStreame.Length))
        BinReader.Close()
        InIoStreame.Close()

        'コード判定する
        Dim JudgeVal = JudgeCode(BytReadValue)
        Dim CsvLineData() As String
        Dim CsvCommaData() As String

        ReadAllText = ""
        ' A verdict other than the five names below leaves the text empty, and the function then
        ' returns 0 at the blank check.
        Select Case JudgeVal
            Case "SJIS"   'SJIS-Shift JIS
                ReadAllText = System.Text.Encoding.GetEncoding("SHIFT-JIS").GetString(BytReadValue)

            Case "JIS"  'ISO-2022-JP
                ReadAllText = System.Text.Encoding.GetEncoding("ISO-2022-JP").GetString(BytReadValue)

            Case "EUC"  'EUC-JP
                ReadAllText = System.Text.Encoding.GetEncoding("EUC-JP").GetString(BytReadValue)

            Case "UNICODE"
                ' Only bytes 0 and 2 are tested, because the loop stops once past index 3. A value
                ' of &HFE or &HFF there counts as a byte-order mark. GetString keeps the mark as a
                ' leading character, so P_GetStringRight is then asked for one character fewer
                ' than the decoded length. FF FE 41 00, for example, decodes to a mark followed by
                ' "A".
                Dim FirstLetter As Boolean = False
                For IntI = 0 To UBound(BytReadValue)
                    If (IntI = 0 Or IntI = 2) And BytReadValue(IntI) >= &HFE Then
                        FirstLetter = True
                        Exit For
                    End If
                    If IntI > 3 Then Exit For
                Next
                ReadAllText = System.Text.Encoding.GetEncoding("UNICODE").GetString(BytReadValue)
                If FirstLetter = True Then
                    ReadAllText = P_GetStringRight(ReadAllText, ReadAllText.Length - 1)
                End If
            Case "UTF8"
                Dim FirstLetter As Boolean = False
                For IntI = 0 To UBound(BytReadValue)
                    ' The mark test fires only at index 2 and needs EF BB BF in bytes 0 to 2. A
                    ' file starting EF BB BF 41 decodes to a mark plus "A", and the one-shorter
                    ' P_GetStringRight call then drops the mark.
                    If IntI = 2 AndAlso BytReadValue(0) = &HEF AndAlso BytReadValue(1) = &HBB AndAlso BytReadValue(2) = &HBF Then
                        FirstLetter = True
                        Exit For
                    End If
                    If IntI > 3 Then Exit For
                Next
                ReadAllText = System.Text.Encoding.GetEncoding("UTF-8").GetString(BytReadValue)
                If FirstLetter = True Then
                    ReadAllText = P_GetStringRight(ReadAllText, ReadAllText.Length - 1)
                End If
            Case "UNICODEBIG"
                ' Same mark test as the little-endian case. "unicodeFFFE" is the code-page name
                ' for big-endian UTF-16, so a file starting FE FF 00 41 is read as a mark followed
                ' by "A".
                Dim FirstLetter As Boolean = False
                For IntI = 0 To UBound(BytReadValue)
                    If (IntI = 0 Or IntI = 2) And BytReadValue(IntI) >= &HFE Then
                        FirstLetter = True
                        Exit For
                    End If
                    If IntI > 3 Then Exit For
                Next
                ReadAllText = System.Text.Encoding.GetEncoding("unicodeFFFE").GetString(BytReadValue)
                If FirstLetter = True Then
                    ReadAllText = P_GetStringRight(ReadAllText, ReadAllText.Length - 1)
                End If
        End Select

        ' Returning here leaves any rows from the previous file in the grid; the F1 handler clears
        ' them when it gets 0.
        If Trim(ReadAllText & "") = "" Then
            Exit Function
        End If

        '行単位に分割
        CsvLineData = ReadAllText.Split(New Char() {ControlChars.Cr, ControlChars.Lf})

        ProgressBar1.Minimum = 0
        ' Progress now runs from 0 to the last line index and is set to the current index after
        ' each line.
        ProgressBar1.Maximum = UBound(CsvLineData)
        ProgressBar1.Value = 0

        S_SpdInit()
        Dim RowNo As Integer = 0
        FpSpread1.ActiveSheet.RowCount = RowNo

        ' RowNo counts only accepted lines, so grid rows and row-header numbers do not match file
        ' line numbers when lines are skipped.
        For IntI = 0 To UBound(CsvLineData)
            CsvLineData(IntI) = CsvLineData(IntI).Replace(vbCrLf, "")
            CsvLineData(IntI) = CsvLineData(IntI).Replace(ControlChars.CrLf, "")
            CsvLineData(IntI) = CsvLineData(IntI).Replace(ControlChars.Cr, "")
            CsvLineData(IntI) = CsvLineData(IntI).Replace(ControlChars.Lf, "")
            '空行は飛ばす
            If Trim(CsvLineData(IntI) & "") = "" Then
            Else
                'タブ区切りで項目に分割
                CsvCommaData = CsvLineData(IntI).Split(Chr(9))
                ' Lines with fewer than four fields (movement type, date, product code, quantity)
                ' are dropped without a row or an error count. A fifth field is the optional note,
                ' and anything after it is ignored.
                If UBound(CsvCommaData) >= 3 Then
                    RowNo += 1
                    FpSpread1.ActiveSheet.RowCount = RowNo
                    FpSpread1.ActiveSheet.RowHeader.Cells(RowNo - 1, 0).Text = CStr(RowNo)
                    ' Every row starts with an empty message and status "0". Later checks only
                    ' append messages and move the code away from "0", never back to it.
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = ""
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "0"
                    ' The cells that checks may colour red or yellow first take the EndCol cell's
                    ' colour, so each starts from the row's base colour.
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Kubun).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKey).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKeyV).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor
                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).BackColor = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.EndCol).BackColor

                    ' Fields are handled in order, so the movement-type check has already set
                    ' SHORI_CD by the time the product and quantity checks read it.
                    For InshoCdData = 0 To UBound(CsvCommaData)
                        Select Case InshoCdData
                            Case 0
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Kubun).Value = Trim(CsvCommaData(InshoCdData) & "")
                                ' Only the exact trimmed texts 4, 12, 504 and 512 are accepted;
                                ' they are stored as numbers with their label. "04" or "5" marks
                                ' the cell red and sets status "1".
                                If Trim(CsvCommaData(InshoCdData) & "") = "4" Or Trim(CsvCommaData(InshoCdData) & "") = "12" _
                                 Or Trim(CsvCommaData(InshoCdData) & "") = "504" Or Trim(CsvCommaData(InshoCdData) & "") = "512" Then
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Kubun).Value = CInt(Trim(CsvCommaData(InshoCdData) & ""))
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.KubunV).Value = P_GetTransTblMfZaikoNyuShuKbn(Trim(CsvCommaData(InshoCdData) & ""), 1)
                                Else
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Kubun).BackColor = Color.Red
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.KubunV).Value = ""
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "入出庫区分が対象外の為、取込出来ません。" & vbCrLf
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "1"
                                End If
                            Case 1
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.NyuShukoDay).Value = Trim(CsvCommaData(InshoCdData) & "")
                                ' On a return of 0 the date is rewritten with P_DateFormat2.
                                ' Otherwise, and only on a row still at "0", the cell is blanked
                                ' and marked yellow as a warning, not an error. P_Update later
                                ' finds the blank date invalid and uses the current day. On a row
                                ' already in error the raw text stays as typed.
                                Dim PintReturn As Integer = P_CheckDateRange(Trim(CsvCommaData(InshoCdData) & ""), 0, 120, 0)
                                If PintReturn = 0 Then
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.NyuShukoDay).Value = P_DateFormat2(Trim(CsvCommaData(InshoCdData) & ""), 0)
                                ElseIf FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "0" Then
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.NyuShukoDay).Value = ""
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.NyuShukoDay).BackColor = Color.Yellow
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "入出庫日付に今日の日付を設定しました。" & vbCrLf
                                End If
                            Case 2
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKey).Value = Trim(CsvCommaData(InshoCdData) & "")
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKeyV).Value = ""
                                ' Reset for each row, so a quantity is checked with 0 decimal
                                ' places unless the product lookup below supplies a value from 0
                                ' to 3.
                                intSurysyoKeta = 0
                                Dim strGoodCd As String = Trim(CsvCommaData(InshoCdData) & "")
                                Dim LngMax As Double = 2000000000
                                Dim LngMin As Double = 0
                                Dim KetaOvr As Integer = 0
                                ' The code must pass P_CheckNumeric for 0 to 2,000,000,000 with 0
                                ' decimal places before the product table is queried. The lookup
                                ' returns tab-separated fields, and the first field is the name
                                ' shown in IdKeyV.
                                If P_CheckNumeric(strGoodCd, LngMax, LngMin, 0, KetaOvr, "") Then
                                    Dim StrGoodsName As String = P_GetTransTblMfShohinNew(Trim(CsvCommaData(InshoCdData) & ""), 3, 0)
                                    If Trim(StrGoodsName & "") <> "" Then
                                        Dim StrTrnsData As String = StrGoodsName
                                        Dim strSplit() As String
                                        strSplit = StrTrnsData.Split(Chr(9))
                                        If UBound(strSplit) >= 0 Then
                                            FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKeyV).Value = strSplit(0)
                                        End If
                                        If UBound(strSplit) >= 3 AndAlso (Trim(strSplit(3) & "") = "0" Or Trim(strSplit(3) & "") = "1" _
                                            Or Trim(strSplit(3) & "") = "2" Or Trim(strSplit(3) & "") = "3") Then     '要素3=MAX_SHOSU（P_GetTransTblMfShohinNew 3: 品名,単価,原価,小数桁）
                                            intSurysyoKeta = CInt(Trim(strSplit(3) & ""))
                                        End If
                                    End If
                                End If
                                ' An empty name means the code was non-numeric, unknown, or looked
                                ' up to a blank name. The row becomes "2", or "4" if the movement
                                ' type had already failed with "1".
                                If Trim(CStr(FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKeyV).Value & "")) = "" Then
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdKey).BackColor = Color.Red
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "販売品マスタに存在しないコードの為、取込出来ません。" & vbCrLf
                                    If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "1" Then
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "4"
                                    Else
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "2"
                                    End If
                                End If
                            Case 3
                                ' The raw quantity is shown first and replaced by a formatted
                                ' value when it passes. Any failure sets "5" on a row already at
                                ' "1" or "2", and "3" otherwise.
                                Dim strDataVal As String = Trim(CsvCommaData(InshoCdData) & "")
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).Value = strDataVal
                                If IsNumeric(strDataVal) Then
                                    Dim LngMax As Double = 999999999
                                    Dim LngMin As Double = -999999999
                                    If P_CheckNumeric(strDataVal, LngMax, LngMin, intSurysyoKeta, 0, "") Then
                                        ' Zero is refused even though it lies inside the range: a
                                        ' plain "0" that passes the check turns a clean row into
                                        ' "3". The cell colour is left unchanged in this case.
                                        If CDbl(strDataVal) = 0 Then
                                            If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "1" Or _
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "5"
                                            Else
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "3"
                                            End If
                                            FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(1)" & vbCrLf
                                        Else
                                            FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).Value = P_NumFormatVB(strDataVal, "0" & P_GetNumFormatShosu(intSurysyoKeta))
                                        End If
                                    Else
                                        ' A numeric value that fails the range or decimal check is
                                        ' reformatted to the product's decimal places and checked
                                        ' again. If it now passes it stays importable, with a
                                        ' yellow cell and a note; otherwise the cell turns red and
                                        ' the row fails.
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).BackColor = Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).Value = P_NumFormatVB(strDataVal, "0" & P_GetNumFormatShosu(intSurysyoKeta))
                                        strDataVal = CStr(FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).Value)
                                        If P_CheckNumeric(strDataVal, LngMax, LngMin, intSurysyoKeta, 0, "") Then
                                            If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "0" Then
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "数量の小数桁を販売品マスタ設定値にあわせました。" & vbCrLf
                                            End If
                                        Else
                                            FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).BackColor = Color.Red
                                            If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "1" Or _
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "5"
                                            Else
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "3"
                                            End If
                                            FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(2)" & vbCrLf
                                        End If
                                    End If
                                Else
                                    ' Non-numeric text such as "abc" is refused outright with a
                                    ' red cell.
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.IdouSu).BackColor = Color.Red
                                    If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "1" Or _
                                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "2" Then
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "5"
                                    Else
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "3"
                                    End If
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "数量が範囲外の為、取込できません。(3)" & vbCrLf
                                End If
                            Case 4
                                ' Notes longer than 50 characters are cut to the first 50 and
                                ' marked yellow. The truncation message is added only to rows
                                ' still importable, and truncation alone never makes a row fail.
                                FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).Value = Trim(CsvCommaData(InshoCdData) & "")
                                If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).Value.Length > 50 Then
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).BackColor = Color.Yellow
                                    FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).Value = P_GetStringLeft(CStr(FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.Notes).Value), 50)
                                    If FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_CD).Value = "0" Then
                                        FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value = FpSpread1.ActiveSheet.Cells(RowNo - 1, ObjSpd.SHORI_V).Value & "備考の許容文字数が超過した為、超過文字を切捨てました。" & vbCrLf
                                    End If
                                End If
                            Case Is > 4
                                Exit For

                        End Select
                    Next

                End If
            End If
            ProgressBar1.Value = IntI
        Next

        ProgressBar1.Value = 0
        ' The grid row count equals the number of accepted lines, and the caller treats a value
        ' above zero as rows to check.
        P_ReadFile = FpSpread1.ActiveSheet.RowCount

    End Function

#End Region

    ''' <summary>
    ''' Recounts importable ("0") and failed ("1" to "5") rows from the status column. It colours
    ''' each failed row's message cell red and resets importable ones to the base colour. A row with
    ''' any other code is counted in neither total.
    ''' </summary>
    Private Sub S_DataCheck()
        ObjIntYukoCnt = 0
        ObjIntErrCnt = 0
        Dim IntCnt As Integer = 0
        For IntCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            Dim StrSHORI_CD As String = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_CD).Value & ""))
            Select Case StrSHORI_CD
                Case "0"
                    ObjIntYukoCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.EndCol).BackColor
                Case "1"
                    ObjIntErrCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = Color.Red
                Case "2"
                    ObjIntErrCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = Color.Red
                Case "3"
                    ObjIntErrCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = Color.Red
                Case "4"
                    ObjIntErrCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = Color.Red
                Case "5"
                    ObjIntErrCnt += 1
                    FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_V).BackColor = Color.Red
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Full path of the file last chosen in the dialog; set in Prv_GetFileName and read by the F1
    ''' handler.
    ''' </summary>
    Private ObjStrFileName As String
    ''' <summary>
    ''' Writes all importable rows as stock movement records and returns True after commit. Rows are
    ''' grouped by movement type into four sets of parallel arrays, each set sorted by date and
    ''' given block numbers per date. Each row becomes insert SQL plus a tab-joined log line. Only
    ''' then does a transaction open for the inserts, the temporary data build and
    ''' P_UpdateTblDtZaiko; any failure rolls back and returns False via UpdErr.
    ''' </summary>
    Private Function P_Update() As Boolean
        Dim ObjOleDbCmd As OleDbCommand
        Dim ObjStrSqlAddNew() As String
        Dim ObjStrLogInTbl() As String

        Dim IntCnt As Integer = 0

        ' Both values are fixed at "1" for every row, and the category comes from the shared
        ' PubIntProductOfKind.
        Dim StrWkProcessDiv As String = "1"            'データ検索範囲
        Dim StrWkDealDiv As String = "1"               '入出庫区分
        Dim StrWkCateGoryIdCode As String = PubIntProductOfKind.ToString          '製品種類

        ' Six progress steps per importable row, so 50 rows give 300. Every later update checks
        ' the new value against Maximum first, because ProgressBar throws when Value is set beyond
        ' its range.
        Dim IntCntReccord As Integer = (ObjIntYukoCnt * 6)

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = IntCntReccord
        Dim IntChkProgress As Integer = 0


        ProgressBar1.Value = 0 + IntChkProgress

        P_Update = False
        Dim IntCntShori As Integer = 0
        ' Each array starts with only slot 0, which stays empty. The counter is raised before
        ' ReDim Preserve, so after n rows the upper bound is n, and an empty group has upper bound
        ' 0 and its later loops run zero times.
        Dim ObjStrShoriCD(IntCntShori) As String
        Dim ObjStrNyushukoDay(IntCntShori) As String
        Dim ObjStrGoodsID(IntCntShori) As String
        Dim ObjStrGoodIdouSu(IntCntShori) As String
        Dim ObjStrGoodsNotes(IntCntShori) As String
        Dim IntCntShori1 As Integer = 0
        Dim ObjStrShoriCD1(IntCntShori1) As String
        Dim ObjStrNyushukoDay1(IntCntShori1) As String
        Dim ObjStrGoodsID1(IntCntShori1) As String
        Dim ObjStrGoodIdouSu1(IntCntShori1) As String
        Dim ObjStrGoodsNotes1(IntCntShori1) As String
        Dim IntCntShori2 As Integer = 0
        Dim ObjStrShoriCD2(IntCntShori2) As String
        Dim ObjStrNyushukoDay2(IntCntShori2) As String
        Dim ObjStrGoodsID2(IntCntShori2) As String
        Dim ObjStrGoodIdouSu2(IntCntShori2) As String
        Dim ObjStrGoodsNotes2(IntCntShori2) As String
        Dim IntCntShori4 As Integer = 0
        Dim ObjStrShoriCD4(IntCntShori4) As String
        Dim ObjStrNyushukoDay4(IntCntShori4) As String
        Dim ObjStrGoodsID4(IntCntShori4) As String
        Dim ObjStrGoodIdouSu4(IntCntShori4) As String
        Dim ObjStrGoodsNotes4(IntCntShori4) As String

        For IntCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Only status "0" rows are collected. These always carry one of the four accepted
            ' movement types, so each one lands in a case below.
            If Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.SHORI_CD).Value & "")) = "0" Then
                Dim StrShoriCd As String
                Dim StrNyushukoDay As String
                Dim StrGoodsId As String
                Dim StrGoodIdouSu As String
                Dim StrGoodsNotes As String
                StrShoriCd = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.Kubun).Value & ""))
                StrNyushukoDay = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.NyuShukoDay).Value & ""))
                StrGoodsId = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.IdKey).Value & ""))
                StrGoodIdouSu = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.IdouSu).Value & ""))
                StrGoodsNotes = Trim(CStr(FpSpread1.ActiveSheet.Cells(IntCnt, ObjSpd.Notes).Value & ""))
                ' Every stored date passes through P_GetDayOfNow or P_DateFormat2 here, and the
                ' sort below compares these strings as text. A blanked or unreadable date becomes
                ' the current day.
                If P_IsDate(StrNyushukoDay) = False Then
                    StrNyushukoDay = P_GetDayOfNow(110)
                Else
                    StrNyushukoDay = P_DateFormat2(StrNyushukoDay, 201)
                End If
                ' The plain arrays take type 4, suffix 1 takes 12, suffix 2 takes 504 and suffix 4
                ' takes 512, and each set is processed in that order later.
                Select Case StrShoriCd
                    Case "4"
                        IntCntShori += 1
                        ReDim Preserve ObjStrShoriCD(IntCntShori)
                        ReDim Preserve ObjStrNyushukoDay(IntCntShori)
                        ReDim Preserve ObjStrGoodsID(IntCntShori)
                        ReDim Preserve ObjStrGoodIdouSu(IntCntShori)
                        ReDim Preserve ObjStrGoodsNotes(IntCntShori)
                        ObjStrShoriCD(IntCntShori) = StrShoriCd
                        ObjStrNyushukoDay(IntCntShori) = StrNyushukoDay
                        ObjStrGoodsID(IntCntShori) = StrGoodsId
                        ObjStrGoodIdouSu(IntCntShori) = StrGoodIdouSu
                        ObjStrGoodsNotes(IntCntShori) = StrGoodsNotes
                    Case "12"
                        IntCntShori1 += 1
                        ReDim Preserve ObjStrShoriCD1(IntCntShori1)
                        ReDim Preserve ObjStrNyushukoDay1(IntCntShori1)
                        ReDim Preserve ObjStrGoodsID1(IntCntShori1)
                        ReDim Preserve ObjStrGoodIdouSu1(IntCntShori1)
                        ReDim Preserve ObjStrGoodsNotes1(IntCntShori1)
                        ObjStrShoriCD1(IntCntShori1) = StrShoriCd
                        ObjStrNyushukoDay1(IntCntShori1) = StrNyushukoDay
                        ObjStrGoodsID1(IntCntShori1) = StrGoodsId
                        ObjStrGoodIdouSu1(IntCntShori1) = StrGoodIdouSu
                        ObjStrGoodsNotes1(IntCntShori1) = StrGoodsNotes

                    Case "504"
                        IntCntShori2 += 1
                        ReDim Preserve ObjStrShoriCD2(IntCntShori2)
                        ReDim Preserve ObjStrNyushukoDay2(IntCntShori2)
                        ReDim Preserve ObjStrGoodsID2(IntCntShori2)
                        ReDim Preserve ObjStrGoodIdouSu2(IntCntShori2)
                        ReDim Preserve ObjStrGoodsNotes2(IntCntShori2)
                        ObjStrShoriCD2(IntCntShori2) = StrShoriCd
                        ObjStrNyushukoDay2(IntCntShori2) = StrNyushukoDay
                        ObjStrGoodsID2(IntCntShori2) = StrGoodsId
                        ObjStrGoodIdouSu2(IntCntShori2) = StrGoodIdouSu
                        ObjStrGoodsNotes2(IntCntShori2) = StrGoodsNotes

                    Case "512"
                        IntCntShori4 += 1
                        ReDim Preserve ObjStrShoriCD4(IntCntShori4)
                        ReDim Preserve ObjStrNyushukoDay4(IntCntShori4)
                        ReDim Preserve ObjStrGoodsID4(IntCntShori4)
                        ReDim Preserve ObjStrGoodIdouSu4(IntCntShori4)
                        ReDim Preserve ObjStrGoodsNotes4(IntCntShori4)
                        ObjStrShoriCD4(IntCntShori4) = StrShoriCd
                        ObjStrNyushukoDay4(IntCntShori4) = StrNyushukoDay
                        ObjStrGoodsID4(IntCntShori4) = StrGoodsId
                        ObjStrGoodIdouSu4(IntCntShori4) = StrGoodIdouSu
                        ObjStrGoodsNotes4(IntCntShori4) = StrGoodsNotes

                End Select
            End If
            If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then ProgressBar1.Value = IntCnt + IntChkProgress
            End If
        Next
        IntChkProgress = ProgressBar1.Value

        ' Exchange sort on indexes 1 to n by date text, ascending. All five arrays are swapped
        ' together so each row's fields stay aligned. With n = 3 it compares (1,2), (1,3), then
        ' (2,3). Equal dates end up next to each other, which lets the block numbering below fetch
        ' the maximum only once per date.
        For IntCnt = 1 To UBound(ObjStrShoriCD) - 1
            For IntCntS = IntCnt + 1 To UBound(ObjStrShoriCD)
                If ObjStrNyushukoDay(IntCnt) > ObjStrNyushukoDay(IntCntS) Then

                    'カラムデータ入れ替え
                    P_Swap(ObjStrShoriCD(IntCnt), ObjStrShoriCD(IntCntS))
                    P_Swap(ObjStrNyushukoDay(IntCnt), ObjStrNyushukoDay(IntCntS))
                    P_Swap(ObjStrGoodsID(IntCnt), ObjStrGoodsID(IntCntS))
                    P_Swap(ObjStrGoodIdouSu(IntCnt), ObjStrGoodIdouSu(IntCntS))
                    P_Swap(ObjStrGoodsNotes(IntCnt), ObjStrGoodsNotes(IntCntS))
                End If
            Next
            If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then ProgressBar1.Value = IntCnt + IntChkProgress
            End If
        Next
        IntChkProgress = ProgressBar1.Value
        ' The same sort for the movement type 12 set; the two loops after it handle 504 and 512.
        For IntCnt = 1 To UBound(ObjStrShoriCD1) - 1
            For IntCntS = IntCnt + 1 To UBound(ObjStrShoriCD1)
                If ObjStrNyushukoDay1(IntCnt) > ObjStrNyushukoDay1(IntCntS) Then

                    'カラムデータ入れ替え
                    P_Swap(ObjStrShoriCD1(IntCnt), ObjStrShoriCD1(IntCntS))
                    P_Swap(ObjStrNyushukoDay1(IntCnt), ObjStrNyushukoDay1(IntCntS))
                    P_Swap(ObjStrGoodsID1(IntCnt), ObjStrGoodsID1(IntCntS))
                    P_Swap(ObjStrGoodIdouSu1(IntCnt), ObjStrGoodIdouSu1(IntCntS))
                    P_Swap(ObjStrGoodsNotes1(IntCnt), ObjStrGoodsNotes1(IntCntS))
                End If
            Next
            If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then ProgressBar1.Value = IntCnt + IntChkProgress
            End If
        Next
        IntChkProgress = ProgressBar1.Value
        For IntCnt = 1 To UBound(ObjStrShoriCD2) - 1
            For IntCntS = IntCnt + 1 To UBound(ObjStrShoriCD2)
                If ObjStrNyushukoDay2(IntCnt) > ObjStrNyushukoDay2(IntCntS) Then

                    'カラムデータ入れ替え
                    P_Swap(ObjStrShoriCD2(IntCnt), ObjStrShoriCD2(IntCntS))
                    P_Swap(ObjStrNyushukoDay2(IntCnt), ObjStrNyushukoDay2(IntCntS))
                    P_Swap(ObjStrGoodsID2(IntCnt), ObjStrGoodsID2(IntCntS))
                    P_Swap(ObjStrGoodIdouSu2(IntCnt), ObjStrGoodIdouSu2(IntCntS))
                    P_Swap(ObjStrGoodsNotes2(IntCnt), ObjStrGoodsNotes2(IntCntS))
                End If
            Next
            If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then ProgressBar1.Value = IntCnt + IntChkProgress
            End If
        Next
        IntChkProgress = ProgressBar1.Value
        For IntCnt = 1 To UBound(ObjStrShoriCD4) - 1
            For IntCntS = IntCnt + 1 To UBound(ObjStrShoriCD4)
                If ObjStrNyushukoDay4(IntCnt) > ObjStrNyushukoDay4(IntCntS) Then

                    'カラムデータ入れ替え
                    P_Swap(ObjStrShoriCD4(IntCnt), ObjStrShoriCD4(IntCntS))
                    P_Swap(ObjStrNyushukoDay4(IntCnt), ObjStrNyushukoDay4(IntCntS))
                    P_Swap(ObjStrGoodsID4(IntCnt), ObjStrGoodsID4(IntCntS))
                    P_Swap(ObjStrGoodIdouSu4(IntCnt), ObjStrGoodIdouSu4(IntCntS))
                    P_Swap(ObjStrGoodsNotes4(IntCnt), ObjStrGoodsNotes4(IntCntS))
                End If
            Next
            If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCnt + IntChkProgress Then ProgressBar1.Value = IntCnt + IntChkProgress
            End If
        Next

        ' The SQL and log arrays use the same layout as the group arrays, with slot 0 left empty.
        ObjIntCntAddNew = 0
        ReDim ObjStrSqlAddNew(ObjIntCntAddNew)
        ReDim ObjStrLogInTbl(ObjIntCntAddNew)
        IntChkProgress = ProgressBar1.Value

        Dim StrNowData As String = ""
        Dim IntNowBlcNo As Integer = 0
        Dim IntCntSqlSelUpDateCd As Integer
        ' Block numbers continue from the database. When the date changes,
        ' P_GetTransDtZaikoIdouBlcNoMax is asked for the current highest number for that date,
        ' category and movement type, and each row adds one. If it returns 7 and three rows share
        ' the date, they get 8, 9 and 10.
        For IntCntSqlSelUpDateCd = 1 To UBound(ObjStrShoriCD)

            If StrNowData <> ObjStrNyushukoDay(IntCntSqlSelUpDateCd) Then
                StrNowData = ObjStrNyushukoDay(IntCntSqlSelUpDateCd)
                IntNowBlcNo = P_GetTransDtZaikoIdouBlcNoMax(StrWkProcessDiv, StrWkDealDiv, StrNowData, StrWkCateGoryIdCode, "", ObjStrShoriCD(IntCntSqlSelUpDateCd))
            End If
            IntNowBlcNo += 1
            Dim StrBlcNo As String
            Dim StrSokoNo As String
            Dim StrNewNyushukoDay As String
            Dim StrNewGoodsIDKey As String
            ' Despite their names, these locals hold the row's movement type, product code,
            ' quantity and note, in that order.
            StrBlcNo = ObjStrShoriCD(IntCntSqlSelUpDateCd)
            StrSokoNo = ObjStrGoodsID(IntCntSqlSelUpDateCd)
            StrNewNyushukoDay = ObjStrGoodIdouSu(IntCntSqlSelUpDateCd)
            StrNewGoodsIDKey = ObjStrGoodsNotes(IntCntSqlSelUpDateCd)
            Dim StrSqlAddNew(45) As String
            ' The argument order passes StrWkProcessDiv and StrWkDealDiv as the first two
            ' parameters and the movement type as InStrNyuShkKubun. A False result skips the row
            ' without counting it.
            If P_SetZaikoSqlDatTbl(StrWkProcessDiv, StrWkDealDiv, StrBlcNo, StrWkCateGoryIdCode, StrNowData, StrSokoNo, _
                               IntNowBlcNo, StrNewNyushukoDay, StrNewGoodsIDKey, StrSqlAddNew) = True Then
                ObjIntCntAddNew += 1
                ReDim Preserve ObjStrSqlAddNew(ObjIntCntAddNew)
                ObjStrSqlAddNew(ObjIntCntAddNew) = P_MakeSqlFroDtZaikoIdou(1, StrSqlAddNew)

                ReDim Preserve ObjStrLogInTbl(ObjIntCntAddNew)
                ' The log line joins all 46 values with tabs, replacing tabs inside each value
                ' with spaces, so it always splits back into exactly 46 fields.
                For IntCnt = 0 To UBound(StrSqlAddNew)
                    If IntCnt = 0 Then
                        ObjStrLogInTbl(ObjIntCntAddNew) = StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    Else
                        ObjStrLogInTbl(ObjIntCntAddNew) += ControlChars.Tab & StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    End If
                Next

            End If
            If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then ProgressBar1.Value = IntCntSqlSelUpDateCd + IntChkProgress
            End If
        Next
        IntChkProgress = ProgressBar1.Value

        ' Reset so the next movement type fetches its own starting block number, even when its
        ' first date equals the last date above.
        StrNowData = ""
        IntNowBlcNo = 0

        For IntCntSqlSelUpDateCd = 1 To UBound(ObjStrShoriCD1)

            If StrNowData <> ObjStrNyushukoDay1(IntCntSqlSelUpDateCd) Then
                StrNowData = ObjStrNyushukoDay1(IntCntSqlSelUpDateCd)
                IntNowBlcNo = P_GetTransDtZaikoIdouBlcNoMax(StrWkProcessDiv, StrWkDealDiv, StrNowData, StrWkCateGoryIdCode, "", ObjStrShoriCD1(IntCntSqlSelUpDateCd))
            End If
            IntNowBlcNo += 1
            Dim StrBlcNo As String
            Dim StrSokoNo As String
            Dim StrNewNyushukoDay As String
            Dim StrNewGoodsIDKey As String
            StrBlcNo = ObjStrShoriCD1(IntCntSqlSelUpDateCd)
            StrSokoNo = ObjStrGoodsID1(IntCntSqlSelUpDateCd)
            StrNewNyushukoDay = ObjStrGoodIdouSu1(IntCntSqlSelUpDateCd)
            StrNewGoodsIDKey = ObjStrGoodsNotes1(IntCntSqlSelUpDateCd)
            Dim StrSqlAddNew(45) As String
            If P_SetZaikoSqlDatTbl(StrWkProcessDiv, StrWkDealDiv, StrBlcNo, StrWkCateGoryIdCode, StrNowData, StrSokoNo, _
                               IntNowBlcNo, StrNewNyushukoDay, StrNewGoodsIDKey, StrSqlAddNew) = True Then
                ObjIntCntAddNew += 1
                ReDim Preserve ObjStrSqlAddNew(ObjIntCntAddNew)
                ObjStrSqlAddNew(ObjIntCntAddNew) = P_MakeSqlFroDtZaikoIdou(1, StrSqlAddNew)

                ReDim Preserve ObjStrLogInTbl(ObjIntCntAddNew)
                For IntCnt = 0 To UBound(StrSqlAddNew)
                    If IntCnt = 0 Then
                        ' This group wraps each value in Trim with "" appended, which also turns a
                        ' Nothing element into an empty string.
                        ObjStrLogInTbl(ObjIntCntAddNew) = Trim(StrSqlAddNew(IntCnt) & "").ToString.Replace(ControlChars.Tab, Space(1))
                    Else
                        ObjStrLogInTbl(ObjIntCntAddNew) += ControlChars.Tab & Trim(StrSqlAddNew(IntCnt) & "").ToString.Replace(ControlChars.Tab, Space(1))
                    End If
                Next

            End If
            If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then ProgressBar1.Value = IntCntSqlSelUpDateCd + IntChkProgress
            End If
        Next


        IntChkProgress = ProgressBar1.Value

        StrNowData = ""
        IntNowBlcNo = 0
        For IntCntSqlSelUpDateCd = 1 To UBound(ObjStrShoriCD2)

            If StrNowData <> ObjStrNyushukoDay2(IntCntSqlSelUpDateCd) Then
                StrNowData = ObjStrNyushukoDay2(IntCntSqlSelUpDateCd)
                IntNowBlcNo = P_GetTransDtZaikoIdouBlcNoMax(StrWkProcessDiv, StrWkDealDiv, StrNowData, StrWkCateGoryIdCode, "", ObjStrShoriCD2(IntCntSqlSelUpDateCd))
            End If
            IntNowBlcNo += 1
            Dim StrBlcNo As String
            Dim StrSokoNo As String
            Dim StrNewNyushukoDay As String
            Dim StrNewGoodsIDKey As String
            StrBlcNo = ObjStrShoriCD2(IntCntSqlSelUpDateCd)
            StrSokoNo = ObjStrGoodsID2(IntCntSqlSelUpDateCd)
            StrNewNyushukoDay = ObjStrGoodIdouSu2(IntCntSqlSelUpDateCd)
            StrNewGoodsIDKey = ObjStrGoodsNotes2(IntCntSqlSelUpDateCd)
            Dim StrSqlAddNew(45) As String
            If P_SetZaikoSqlDatTbl(StrWkProcessDiv, StrWkDealDiv, StrBlcNo, StrWkCateGoryIdCode, StrNowData, StrSokoNo, _
                               IntNowBlcNo, StrNewNyushukoDay, StrNewGoodsIDKey, StrSqlAddNew) = True Then
                ObjIntCntAddNew += 1
                ReDim Preserve ObjStrSqlAddNew(ObjIntCntAddNew)
                ObjStrSqlAddNew(ObjIntCntAddNew) = P_MakeSqlFroDtZaikoIdou(1, StrSqlAddNew)

                ReDim Preserve ObjStrLogInTbl(ObjIntCntAddNew)
                For IntCnt = 0 To UBound(StrSqlAddNew)
                    If IntCnt = 0 Then
                        ObjStrLogInTbl(ObjIntCntAddNew) = StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    Else
                        ObjStrLogInTbl(ObjIntCntAddNew) += ControlChars.Tab & StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    End If
                Next

            End If
            If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then ProgressBar1.Value = IntCntSqlSelUpDateCd + IntChkProgress
            End If
        Next

        IntChkProgress = ProgressBar1.Value

        StrNowData = ""
        IntNowBlcNo = 0

        For IntCntSqlSelUpDateCd = 1 To UBound(ObjStrShoriCD4)

            If StrNowData <> ObjStrNyushukoDay4(IntCntSqlSelUpDateCd) Then
                StrNowData = ObjStrNyushukoDay4(IntCntSqlSelUpDateCd)
                IntNowBlcNo = P_GetTransDtZaikoIdouBlcNoMax(StrWkProcessDiv, StrWkDealDiv, StrNowData, StrWkCateGoryIdCode, "", ObjStrShoriCD4(IntCntSqlSelUpDateCd))
            End If
            IntNowBlcNo += 1
            Dim StrBlcNo As String
            Dim StrSokoNo As String
            Dim StrNewNyushukoDay As String
            Dim StrNewGoodsIDKey As String
            StrBlcNo = ObjStrShoriCD4(IntCntSqlSelUpDateCd)
            StrSokoNo = ObjStrGoodsID4(IntCntSqlSelUpDateCd)
            StrNewNyushukoDay = ObjStrGoodIdouSu4(IntCntSqlSelUpDateCd)
            StrNewGoodsIDKey = ObjStrGoodsNotes4(IntCntSqlSelUpDateCd)
            Dim StrSqlAddNew(45) As String
            If P_SetZaikoSqlDatTbl(StrWkProcessDiv, StrWkDealDiv, StrBlcNo, StrWkCateGoryIdCode, StrNowData, StrSokoNo, _
                               IntNowBlcNo, StrNewNyushukoDay, StrNewGoodsIDKey, StrSqlAddNew) = True Then
                ObjIntCntAddNew += 1
                ReDim Preserve ObjStrSqlAddNew(ObjIntCntAddNew)
                ObjStrSqlAddNew(ObjIntCntAddNew) = P_MakeSqlFroDtZaikoIdou(1, StrSqlAddNew)

                ReDim Preserve ObjStrLogInTbl(ObjIntCntAddNew)
                For IntCnt = 0 To UBound(StrSqlAddNew)
                    If IntCnt = 0 Then
                        ObjStrLogInTbl(ObjIntCntAddNew) = StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    Else
                        ObjStrLogInTbl(ObjIntCntAddNew) += ControlChars.Tab & StrSqlAddNew(IntCnt).ToString.Replace(ControlChars.Tab, Space(1))
                    End If
                Next

            End If
            If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then
                If ProgressBar1.Maximum >= IntCntSqlSelUpDateCd + IntChkProgress Then ProgressBar1.Value = IntCntSqlSelUpDateCd + IntChkProgress
            End If

        Next
        ' The transaction starts only after all SQL is built, so the block-number lookups above
        ' run outside it.
        ObjDatTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        IntChkProgress = ProgressBar1.Value

        ' An upper bound of 0 means no statement was built, and the insert loop is skipped.
        If UBound(ObjStrSqlAddNew) > 0 Then
            For IntCntSqlUp = 1 To UBound(ObjStrSqlAddNew)
                Try
                    ObjOleDbCmd = New OleDbCommand(ObjStrSqlAddNew(IntCntSqlUp), PubCnDat)
                    ObjOleDbCmd.Transaction = ObjDatTransaction
                    ObjOleDbCmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' The first failing insert rolls back everything done so far, shows the
                    ' statement and leaves through UpdErr.
                    ObjDatTransaction.Rollback()
                    S_MsgBox("データ更新失敗　処理を中止します。(2)" & vbCrLf & ex.Message.ToString & vbCrLf & _
                             Me.Name.ToString & " P_Update2Zaiko ERR strSql=" & ObjStrSqlAddNew(IntCntSqlUp), "S", 1)
                    GoTo UpdErr
                End Try

                If ProgressBar1.Maximum >= IntCntSqlUp + IntChkProgress Then
                    If ProgressBar1.Maximum >= IntCntSqlUp + IntChkProgress Then ProgressBar1.Value = IntCntSqlUp + IntChkProgress
                End If

            Next
        End If

        IntChkProgress = ProgressBar1.Value

        If UBound(ObjStrLogInTbl) > 0 Then
            Dim StrSqlIn() As String
            ' Each log line goes into slot 1 of a two-slot array. The first call passes 1 as the
            ' last argument, and every later call passes 0.
            For IntCntLogIn = 1 To UBound(ObjStrLogInTbl)
                ReDim StrSqlIn(1)
                StrSqlIn(1) = ObjStrLogInTbl(IntCntLogIn)
                Dim IntExecSqlCd As Integer
                If IntCntLogIn = 1 Then
                    IntExecSqlCd = 1
                Else
                    IntExecSqlCd = 0
                End If
                If P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(2, StrSqlIn, "", "", "", "", "", "", 1, IntExecSqlCd) = False Then
                    ObjDatTransaction.Rollback()
                    S_MsgBox("一時データ作成失敗" & vbCrLf & "処理を中止します。", "S", 1)
                    GoTo UpdErr
                End If
                If ProgressBar1.Maximum >= IntCntLogIn + IntChkProgress Then
                    If ProgressBar1.Maximum >= IntCntLogIn + IntChkProgress Then ProgressBar1.Value = IntCntLogIn + IntChkProgress
                End If

            Next
        End If

        IntChkProgress = ProgressBar1.Value
        ' The stock table update runs in the same transaction, so its failure also undoes the
        ' inserts.
        If P_UpdateTblDtZaiko(ObjDatTransaction) = False Then
            ObjDatTransaction.Rollback()
            S_MsgBox("データ更新失敗　処理を中止します。(3)" & vbCrLf & Me.Name.ToString & " P_Update2Zaiko ERR", "S", 1)
            ProgressBar1.Value = ProgressBar1.Maximum
            GoTo UpdErr
        End If
        ' Commit happens only after the inserts, the temporary data and the stock update all
        ' succeed.
        ObjDatTransaction.Commit()

        ProgressBar1.Value = ProgressBar1.Maximum
        ' The log file is written after commit, so its failure only changes the message; the
        ' import stands and True is returned.
        If P_MakeZaikoKoshinLog() = False Then
            S_MsgBox("在庫移動ログファイルの作成に失敗しましたが" & vbCrLf & CStr(ObjIntCntAddNew) & " 件 在庫移動データを取込更新しました。", "I", 1)

        Else
            S_MsgBox(CStr(ObjIntCntAddNew) & " 件 在庫移動データを取込更新しました。", "I", 1)
        End If
        P_Update = True

        Exit Function
' Reached only through GoTo after a rollback, so the function ends with its initial False.
UpdErr:

    End Function


    ''' <summary>
    ''' Fills a 46-slot field array (indexes 0 to 45) for one movement record; callers pass arrays
    ''' declared with upper bound 45. Slots 0 and 1 get the first two arguments (both "1" from
    ''' P_Update), 2 the date, 3 the category, 4 the product code, 5 the movement type, 6 the block
    ''' number, 7 the quantity and 36 the note. The rest get "0", empty text, timestamps or the user
    ''' id. An exception, such as a shorter array, returns False.
    ''' </summary>
    Private Function P_SetZaikoSqlDatTbl(ByVal InStrBlcNo As String, ByVal InStrSokoNo As String, ByVal InStrNyuShkKubun As String, _
                                         ByVal InStrCategoryId As String, _
                                         ByVal InStrNyushukoDay As String, ByVal InStrGoodsIdKey As String, ByVal InIntBlcNo As Integer, ByVal InStrGoodIdouSu As String, _
                                         ByVal InStrGoodsNotes As String, _
                                         ByRef OutStrTbl() As String) As Boolean
        P_SetZaikoSqlDatTbl = False
        Try

            OutStrTbl(0) = InStrBlcNo
            OutStrTbl(1) = InStrSokoNo
            OutStrTbl(2) = InStrNyushukoDay
            OutStrTbl(3) = InStrCategoryId
            OutStrTbl(4) = InStrGoodsIdKey
            OutStrTbl(5) = InStrNyuShkKubun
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
            ' Reference built from the movement type, the application title and the date, joined
            ' by colons; movement type 12 gives "12:", then the title, then ":" and the date.
            OutStrTbl(35) = InStrNyuShkKubun & ":" & My.Application.Info.Title.ToString & ":" & InStrNyushukoDay
            OutStrTbl(36) = InStrGoodsNotes
            OutStrTbl(37) = P_GetDayOfNow(1)
            ' Appending a space before Trim turns a Nothing user id into an empty string.
            OutStrTbl(38) = Trim(PubStrUserId & Space(1))
            OutStrTbl(39) = P_GetDayOfNow(1)
            OutStrTbl(40) = Trim(PubStrUserId & Space(1))
            OutStrTbl(41) = "0"
            OutStrTbl(42) = ""
            OutStrTbl(43) = ""
            OutStrTbl(44) = ""
            OutStrTbl(45) = "0"
        Catch ex As Exception
            Exit Function
        End Try
        P_SetZaikoSqlDatTbl = True

    End Function

End Class
