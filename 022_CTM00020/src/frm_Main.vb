' Runs a preview-and-print screen for customer address output, with the kind of output chosen by
' command-line values. Job mode 1 lays customers out on A4 sheets of 12 labels; modes 2 and 3 show
' horizontal and vertical postcards. Load checks the arguments, stores them in shared Pub globals,
' opens the data database if it is not already open, and starts the first preview. For mode 1 that
' preview is built through the start-label combo, which first rebuilds a 12-per-row temp table
' with P_MakeTmpMfCustomer12. Each preview attaches onEndPrint to its report's printer, so a
' finished print sets blnCloseFlg and the next Activated event closes the form, whose FormClosed
' handler cleans up and ends the program.
Option Strict Off
Option Explicit On


Imports System.Drawing.Printing

Public Class frm_Main
    ''' <summary>
    ''' Stays False from Load until onEndPrint sets it; frm_Main_Activated tests it.
    ''' </summary>
    Private blnCloseFlg As Boolean

    'DBが開かれているか？ Yes=True No=False
    Dim ObjBlnMyDoOpenDB As Boolean

    '最小幅(pixel)   -フォーム変形時用
    Dim ObjIntMinWidth As Integer

    '最小高さ(pixel)  -フォーム変形時用
    Dim ObjIntMinHeigt As Integer

    '****************************************************************************************
    '*  Module Name : frm_Main_Activated
    '*
    '*  Parameters  :
    '*
    '*  Function    : 
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub frm_Main_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activation is the first point after a print ends where the form can close itself.
        If blnCloseFlg Then
            Me.Close()
        End If

    End Sub

    '****************************************************************************************
    '*  Module Name : frm_Main_FormClosed
    '*
    '*  Parameters  :
    '*
    '*  Function    : 
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub frm_Main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


        ' The default printer is restored only when both a current and a default printer name are
        ' known; a failed restore only warns, and closing continues.
        If PubStrUsingPrinter <> "" And PubStrDefaultPrinter <> "" Then
            If MjComPrinter.P_PrinterSetUsing(PubStrDefaultPrinter) = False Then
                S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbCrLf & "現在使用中のプリンタで処理を継続します。", "S", 1)
            End If
        End If

        'DBをオープンしたら
        If ObjBlnMyDoOpenDB = True Then
            'DBをクロースする
            S_JetMdbCloseDataMdb()
        End If

        ' Dispose followed by End stops the whole program, so closing this form ends the
        ' application.
        Call Dispose()
        End

    End Sub

    '****************************************************************************************
    '*  Module Name : frm_Main_KeyDown
    '*
    '*  Parameters  :
    '*
    '*  Function    : サブルーチン
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub frm_Main_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim CtrlFlg As Short
        Dim KeyCode As Short = e.KeyCode
        ' Modifier bits sit above bit 16 of KeyData, so integer division by &H10000 is nonzero
        ' when Shift, Ctrl or Alt is held. Example: Ctrl+F12 gives 2 and is ignored.
        Dim Shift As Short = e.KeyData \ &H10000

        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            CtrlFlg = 1
        Else
            CtrlFlg = 0
        End If

        If CtrlFlg = 0 AndAlso Shift = 0 Then
            Select Case KeyCode
                ' F1 to F11 fall into empty cases and do nothing; only F12 reaches the close
                ' confirmation.
                Case System.Windows.Forms.Keys.F1
                Case System.Windows.Forms.Keys.F2
                Case System.Windows.Forms.Keys.F3
                Case System.Windows.Forms.Keys.F4
                Case System.Windows.Forms.Keys.F5
                Case System.Windows.Forms.Keys.F6
                Case System.Windows.Forms.Keys.F7
                Case System.Windows.Forms.Keys.F8
                Case System.Windows.Forms.Keys.F9
                Case System.Windows.Forms.Keys.F10
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12
                    ' Answering no leaves the form open.
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) = False Then
                        Exit Sub
                    End If
                    Me.Close()
            End Select
        End If

    End Sub

    '****************************************************************************************
    '*  Module Name : frm_Main_Load
    '*
    '*  Parameters  :
    '*
    '*  Function    : 
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim StrArgList() As Object
        Dim LngArgCount As Integer

        Me.KeyPreview = True
        'DPI調整係数の設定（余白変更の ComFrmSetMargine が画面の大きさに使う。当フォームは AutoScaleMode.Font なので画面の DPI を渡す）
        S_SetDpiAdjustmentFactor(CreateGraphics().DpiX.ToString)

        ReDim StrArgList(9)
        For LngArgCount = 0 To 9
            StrArgList(LngArgCount) = ""
        Next

        'コマンドラインパラメータの入手と、分割
        LngArgCount = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)

        'ステートアホールディング変数の初期化
        S_InitializeGlobalGetOtherPath()

        ' A zero argument count or a non-numeric first value stops the screen. Space(1) is
        ' appended before Trim so that a Nothing value becomes a blank string instead of failing.
        If LngArgCount = 0 Then
            S_MsgBox("引数エラー 1", "S", 1)
            Me.Close()
            Exit Sub
        ElseIf IsNumeric(Trim(PubStrCtrl001 & Space(1))) = False Then
            S_MsgBox("引数エラー 2", "S", 1)
            Me.Close()
            Exit Sub
        Else
            ' The trimmed text becomes the job mode (1 A4 labels, 2 horizontal postcard, 3
            ' vertical postcard) through the implicit conversion that Option Strict Off allows.
            PubIntJobMode = Trim(PubStrCtrl001)
        End If

        ' The second value must be a non-blank date; it is kept as text in PubStrLimitMaxDate.
        If Trim(PubStrCtrl002 & Space(1)) = "" Then
            S_MsgBox("引数エラー 4-1", "S", 1)
            Me.Close()
            Exit Sub
        ElseIf IsDate(PubStrCtrl002) = False Then
            S_MsgBox("引数エラー 4-2", "S", 1)
            Me.Close()
            Exit Sub
        Else
            PubStrLimitMaxDate = PubStrCtrl002
        End If

        ' The third value must be numeric and becomes PubIntProductOfKind.
        If IsNumeric(Trim(PubStrCtrl003 & Space(1))) = False Then
            S_MsgBox("引数エラー 4-3", "S", 1)
            Me.Close()
            Exit Sub
        Else
            PubIntProductOfKind = Trim(PubStrCtrl003)
        End If

        'データコネクションオープン　＆　テーブルオープン
        '****************************************************************************************
        '  DB コネクション オープン
        '****************************************************************************************
        'データぺースへの接続	：データベースがすでにオープンされているか？
        ObjBlnMyDoOpenDB = False
        ' The database is opened only when it is not already open. ObjBlnMyDoOpenDB records that
        ' this form owns the connection, so FormClosed closes only a connection this form opened.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベース OPENエラー" & vbCrLf & "処理を継続できません。", "S", 1)
                Me.Close()
                Exit Sub
            End If

            ObjBlnMyDoOpenDB = True
        End If

        If PubBlnDemo = True Then
            S_MsgBox("評価版です。", "I", 1)
        End If

        blnCloseFlg = False

        Me.KeyPreview = True

        Me.Text = "Preview"

        ' 800 by 600 is both the starting size and the floor that frm_Main_Resize enforces; the
        ' form then opens maximized.
        ObjIntMinWidth = 800
        ObjIntMinHeigt = 600
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt
        Me.WindowState = FormWindowState.Maximized

        Me.CmbStartSheet.Visible = False
        Me.lblStart.Visible = False

        Select Case PubIntJobMode
            Case 1
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " A4宛名シール12シート"

                ' Selecting index 0 raises CmbStartSheet_SelectedIndexChanged, which builds the
                ' first A4 preview from the combo's first entry. Modes 2 and 3 build their preview
                ' directly instead.
                Me.CmbStartSheet.SelectedIndex = 0

                Me.CmbStartSheet.Visible = True
                Me.lblStart.Visible = True

            Case 2
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 葉書(横書)"
                Me.lblInfo.Text = ""
                Me.CmbStartSheet.Visible = False
                Me.lblStart.Visible = False

                S_MakeViewPostCard()

            Case 3
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " 葉書(縦書)"
                Me.lblInfo.Text = ""
                Me.CmbStartSheet.Visible = False
                Me.lblStart.Visible = False

                S_MakeViewPostCard()

            Case Else
                ' An unknown mode only marks the title with "?" and builds no preview.
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " ?"
        End Select

    End Sub

    ''' <summary>
    ''' Attached to each report's printer EndPrint event. It marks that printing was requested and
    ''' arms the close-on-activate flag.
    ''' </summary>
    Private Sub onEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        blnCloseFlg = True
        PubBlnPrintFlg = True  '   印刷が指定された
    End Sub

    Private Sub frm_Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Errors while resizing are ignored, so a failed size change cannot break the event.
        On Error Resume Next

        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        ' The viewer fills the form less 70 pixels of height and 10 pixels of width.
        Me.Viewer1.Height = Me.Height - 70
        Me.Viewer1.Width = Me.Width - 10

        On Error GoTo 0

    End Sub

    Private Sub CmbStartSheet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStartSheet.SelectedIndexChanged
        Dim rptCustomerReport As RptCustomerA4_12
        Dim intRecCount As Integer

        ' Reset before the preview runs and tested after it; if nothing sets it to True during the
        ' run, the printer warning at the end is shown.
        PubBlnNormalPrintOut = False

        ' Controls are hidden and the busy text is painted with DoEvents before the table rebuild,
        ' which may be slow.
        Me.Viewer1.Visible = False
        Me.Button1.Visible = False
        Me.lblStart.Visible = False
        Me.CmbStartSheet.Visible = False
        Me.lblInfo.Text = "処理中です。"
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Select Case PubIntJobMode
            Case 1      ' 宛名印刷(12シート)
                ' The combo text is the first label position on the first sheet; Option Strict Off
                ' converts it to Integer.
                intRecCount = P_MakeTmpMfCustomer12(CmbStartSheet.Text)

                ' A result of 0 means no rows or a failed rebuild; the controls are restored and
                ' no preview is built.
                If intRecCount <= 0 Then
                    Me.Enabled = True
                    Me.Viewer1.Visible = True
                    Me.Button1.Visible = True
                    Me.lblStart.Visible = True
                    Me.CmbStartSheet.Visible = True
                    Me.lblInfo.Text = ""
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    Exit Sub
                End If
            Case 2      ' 葉書横書き
            Case 3      ' 葉書縦書き
        End Select

        ' From here on errors are skipped, so a failure while creating or running the report still
        ' reaches the code that restores the controls and shows the warning.
        On Error Resume Next

        rptCustomerReport = New RptCustomerA4_12

        ' The viewer is bound to the report document before Run so that the preview renders into
        ' it.
        Me.Viewer1.Document = rptCustomerReport.Document

        ' プリント終了イベントハンドラを追加
        AddHandler rptCustomerReport.Document.Printer.EndPrint, AddressOf onEndPrint

        'プレビュー実行
        rptCustomerReport.Run(True)

        '自動設定では小さすぎるのでZoom倍率設定（倍率設定されないバグがある為、再設定している）2014.04.04
        Me.Viewer1.ReportViewer.Zoom = -2

        Me.Viewer1.Visible = True
        Me.Button1.Visible = True
        Me.lblStart.Visible = True
        Me.CmbStartSheet.Visible = True
        Me.lblInfo.Text = ""
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' The paper name in the message follows the mode: A4 for labels, postcard for the other
        ' modes.
        If PubBlnNormalPrintOut = False Then
            Dim strMsg As String
            Dim strPaper As String
            If PubIntJobMode = 1 Then
                strPaper = " A4用紙 "
            Else
                strPaper = " はがき "
            End If
            strMsg = "プレビュー表示時にエラーが発生しました。" & vbCrLf & "出力先のプリンターが" & strPaper & "に対応していない可能性があります。" & vbCrLf & strPaper & "に対応しているプリンタを" & _
                  "出力先に設定して下さい。" & vbCrLf & "プリンタが" & strPaper & "に対応しているにも関わらずこのメッセージが表示される場合は" & vbCrLf & _
                  "「Microsoft XPS Document Writer」等を出力先プリンタに設定しておいて" & vbCrLf & _
                  "印刷時に出力したいプリンタを指定して出力して下さい。"
            S_MsgBox(strMsg, "S", 1)
        End If
    End Sub

    '****************************************************************************************
    '*  Module Name : Button1_Click
    '*
    '*  Parameters  :
    '*
    '*  Function    : 
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' These globals are set for ComFrmSetMargine before it is shown: 99 in PubIntArg0 and a
        ' per-mode code in PubIntArg1 (301 A4 labels, 311 horizontal postcard, 312 vertical
        ' postcard).
        PubIntArg0 = 99

        Select Case PubIntJobMode
            Case 1
                PubIntArg1 = 301
            Case 2
                PubIntArg1 = 311
            Case 3
                PubIntArg1 = 312
            ' Any other mode returns without opening the dialog.
            Case Else
                Exit Sub
        End Select

        ComFrmSetMargine.ShowDialog()

        ' After the modal dialog closes, the preview is rebuilt the same way as at load, so it
        ' reflects the state after the dialog.
        Select Case PubIntJobMode
            Case 1
                CmbStartSheet_SelectedIndexChanged(sender, e)
            Case 2
                S_MakeViewPostCard()
            Case 3
                S_MakeViewPostCard()
        End Select

    End Sub

    '****************************************************************************************
    '*  Module Name : S_MakeViewPostCard
    '*
    '*  Parameters  :
    '*
    '*  Function    : サブルーチン
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Sub S_MakeViewPostCard()
        Dim StrPaper As String
        Dim StrMsg As String

        ' Same success flag as in the label path; if it is not set to True during Run, the warning
        ' below appears.
        PubBlnNormalPrintOut = False

        ' Mode 1 is built by the combo handler, so nothing happens here for it.
        Select Case PubIntJobMode
            Case 1      ' 宛名印刷(12シート)
            Case 2      ' はがき
                ' Errors are skipped so that the controls below are still restored.
                On Error Resume Next

                Dim rptPostCardReport = New RptCustomerPostCard

                Me.Viewer1.Document = rptPostCardReport.Document

                ' プリント終了イベントハンドラを追加
                AddHandler rptPostCardReport.Document.Printer.EndPrint, AddressOf onEndPrint

                'プレビュー(試験)開始
                rptPostCardReport.Run(True)

                '自動設定では小さすぎるのでZoom倍率設定（倍率設定されないバグがある為、再設定している）2014.04.04
                Me.Viewer1.ReportViewer.Zoom = -2

                rptPostCardReport = Nothing

            Case 3      ' はがき縦書き
                On Error Resume Next

                ' Same steps as mode 2 but with the vertical postcard report. Each rebuild
                ' attaches onEndPrint to the new report's printer.
                Dim rptPostCardReport = New RptCustomerPostCardTate
                Me.Viewer1.Document = rptPostCardReport.Document

                ' プリント終了イベントハンドラを追加
                AddHandler rptPostCardReport.Document.Printer.EndPrint, AddressOf onEndPrint

                'プレビュー実行
                rptPostCardReport.Run(True)

                '自動設定では小さすぎるのでZoom倍率設定（倍率設定されないバグがある為、再設定している）2014.04.04
                Me.Viewer1.ReportViewer.Zoom = -2

        End Select

        ' The combo and its label are not shown again here, because they serve only mode 1.
        Me.Viewer1.Visible = True
        Me.Button1.Visible = True

        Me.lblInfo.Text = ""
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        If PubBlnNormalPrintOut = False Then
            If PubIntJobMode = 1 Then
                StrPaper = " A4用紙 "
            Else
                StrPaper = " はがき "
            End If
            StrMsg = "プレビュー表示でエラーが発生しました。" & vbCrLf & vbCrLf & "出力先のプリンターが" & StrPaper & "に対応していない可能性があります。" & vbCrLf & vbCrLf & "プレビュー画面上部の「余白設定」ボタンで " & StrPaper & "に対応しているプリンタを" & vbCrLf & _
                  "出力先に指定して下さい。" & vbCrLf & vbCrLf & "プリンタが" & StrPaper & "に対応しているにも関わらずこのメッセージが表示される場合は" & vbCrLf & _
                  "「Microsoft XPS Document Writer」等を出力先プリンタに指定しておいて" & vbCrLf & _
                  "印刷時に出力したいプリンタを指定して出力して下さい。"
            S_MsgBox(StrMsg, "S", 1)
        End If
    End Sub

    '****************************************************************************************
    '*  Module Name : P_MakeTmpMfCustomer12
    '*
    '*  Parameters  :
    '*
    '*  Function    : 
    '*          :
    '*
    '*  Comment     : 
    '*          :
    '****************************************************************************************
    Private Function P_MakeTmpMfCustomer12(ByVal InIntStartLabel As Integer) As Integer
        ' Rebuilds TmpMfCustomer12WithNotes with one row per A4 sheet holding 12 customer codes
        ' and notes, and returns the number of sheets written. A result of 0 means no rows, an
        ' open or delete failure, or a failed insert.
        Dim BlnMyOpenTemp1 As Boolean

        Dim MyRecCount As Integer

        Dim MyHitCount As Integer
        Dim MyTotalCount As Integer

        Dim MyIntCustomerCd() As Integer
        Dim MyStrFootNotes() As String
        Dim StrInSQL() As String

        Dim MyLoopCnt As Integer

        Dim WmyLoopCounter As Integer
        Dim MyArrayUbound As Integer

        P_MakeTmpMfCustomer12 = 0

        BlnMyOpenTemp1 = False

        ' Same ownership pattern as the data database: on every exit after this point, the temp
        ' database is closed only if this call opened it.
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。", "S", 1)
                Exit Function
            End If

            BlnMyOpenTemp1 = True
        End If


        Dim StrTableName As String

        'テーブルクリア
        StrTableName = "TmpMfCustomer12WithNotes"
        ' The sheet table is emptied first, so it holds only this run's sheets.
        If P_JetTempMdb1TableDelete(StrTableName) = False Then
            S_MsgBox("TEMP TABLE DELETE エラー" & vbCrLf & "処理を継続できません。", "S", 1)
            If BlnMyOpenTemp1 = True Then
                S_JetMdbCloseTempMdb1()
            End If
            Exit Function
        End If

        Dim ObjRecTmpMfCustomerMst As OleDb.OleDbCommand
        Dim ObjRsTmpMfCustomerMst As OleDb.OleDbDataReader

        Dim StrSelSql As String
        Dim StrFrmSql As String
        Dim StrWhereSql As String
        Dim StrOrderSql As String

        StrSelSql = "SELECT CustomerCd, FootNotes "
        StrFrmSql = "FROM TmpMfCustomer "
        StrWhereSql = ""
        ' Rows are read in PageID order, which becomes the order of the label slots.
        StrOrderSql = "ORDER BY PageID;"
        ObjRecTmpMfCustomerMst = New OleDb.OleDbCommand(StrSelSql & StrFrmSql & StrWhereSql & StrOrderSql, PubCnectTemp1)
        ObjRsTmpMfCustomerMst = ObjRecTmpMfCustomerMst.ExecuteReader()

        MyTotalCount = 0
        ReDim StrInSQL(MyTotalCount)

        ' Slot 0 is never used. Slots 1 to start-1 are blanks (code 0, empty notes) so that
        ' printing begins at the chosen label. Example: a start of 3 leaves slots 1 and 2 blank
        ' and puts the first customer in slot 3.
        MyArrayUbound = InIntStartLabel - 1
        ReDim MyIntCustomerCd(MyArrayUbound)
        ReDim MyStrFootNotes(MyArrayUbound)

        For WmyLoopCounter = 1 To MyArrayUbound
            MyIntCustomerCd(WmyLoopCounter) = 0
            MyStrFootNotes(WmyLoopCounter) = ""
        Next

        MyHitCount = 0

        Try
            Do Until ObjRsTmpMfCustomerMst.Read() = False
                MyHitCount = MyHitCount + 1

                ' Each row grows both arrays by one, which keeps codes and notes aligned slot for
                ' slot.
                MyArrayUbound = MyArrayUbound + 1
                ReDim Preserve MyIntCustomerCd(MyArrayUbound)
                ReDim Preserve MyStrFootNotes(MyArrayUbound)

                ' The code text is converted to Integer implicitly under Option Strict Off.
                MyIntCustomerCd(MyArrayUbound) = ObjRsTmpMfCustomerMst("CustomerCd").ToString
                MyStrFootNotes(MyArrayUbound) = ObjRsTmpMfCustomerMst("FootNotes").ToString
            Loop
        Catch ex As Exception
            ' A read error is reported, but the rows read so far are kept and processing goes on.
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_MakeTmpMfCustomerA4 1 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
        End Try

        'データベースのクロース
        ObjRsTmpMfCustomerMst.Close()

        'コマンドオブジェクトの解放
        ObjRecTmpMfCustomerMst.Dispose()

        ' With no customer rows the function returns 0, even if blank leading slots exist.
        If MyHitCount <= 0 Then
            'TEMPデータベースのクロース
            If BlnMyOpenTemp1 = True Then
                S_JetMdbCloseTempMdb1()
            End If

            Exit Function
        End If

        ' Pads the slot count up to a multiple of 12 with code-0 blanks, reusing MyRecCount as the
        ' pad count. Example: 2 blanks plus 15 rows give 17 slots; Fix(17/12) is 1, and 12-(17-12)
        ' gives 7 pads, for 24 slots on two sheets.
        MyRecCount = Fix(MyArrayUbound / 12)

        If MyRecCount * 12 <> MyArrayUbound Then
            MyRecCount = 12 - (MyArrayUbound - 12 * MyRecCount)
            For WmyLoopCounter = 1 To MyRecCount
                MyArrayUbound = MyArrayUbound + 1
                ReDim Preserve MyIntCustomerCd(MyArrayUbound)
                ReDim Preserve MyStrFootNotes(MyArrayUbound)
                MyIntCustomerCd(MyArrayUbound) = "0"
                MyStrFootNotes(MyArrayUbound) = ""
            Next
        End If

        'テーブルの書き込み
        MyHitCount = 0
        ' Index 0 of StrInSQL stays empty; statements fill index 1 upward, so its upper bound
        ' equals the sheet count.
        MyTotalCount = 0
        ReDim StrInSQL(MyTotalCount)

        '抽出レコードのネーム＆アドレス印刷用テーブルへの書き込み処理
        StrFrmSql = "INSERT INTO TmpMfCustomer12WithNotes"
        StrFrmSql += " (MeisaiCnt,PageID, CustomerCd01, Notes01, CustomerCd02, Notes02, CustomerCd03, Notes03, CustomerCd04, Notes04, CustomerCd05, Notes05, CustomerCd06, Notes06, CustomerCd07, Notes07, CustomerCd08, Notes08, CustomerCd09, Notes09, CustomerCd10, Notes10, CustomerCd11, Notes11, CustomerCd12, Notes12) "
        StrFrmSql += "values ("

        ' Each pass starts a sheet at slot 1, 13, 25 and so on; MeisaiCnt and PageID both receive
        ' the sheet number.
        For MyLoopCnt = 1 To UBound(MyIntCustomerCd) Step 12
            MyTotalCount = MyTotalCount + 1
            StrWhereSql = ""

            MyHitCount = MyHitCount + 1
            StrWhereSql = StrWhereSql & MyHitCount & ", "
            StrWhereSql = StrWhereSql & MyTotalCount & ", "

            ' Covers the 12 slots of this sheet, e.g. 13 to 24 for sheet 2. Codes go in unquoted,
            ' and notes go in as quoted text.
            For WmyLoopCounter = MyLoopCnt To (12 * MyTotalCount)
                StrWhereSql = StrWhereSql & MyIntCustomerCd(WmyLoopCounter) & ", "

                ' The twelfth slot closes the VALUES list instead of adding a comma.
                If WmyLoopCounter = (12 * MyTotalCount) Then
                    ' Embedded double quotes are doubled so that each note stays one literal.
                    StrWhereSql = StrWhereSql & """" & Replace(MyStrFootNotes(WmyLoopCounter), """", """""") & """" & ") "
                Else
                    StrWhereSql = StrWhereSql & """" & Replace(MyStrFootNotes(WmyLoopCounter), """", """""") & """" & ", "
                End If
            Next

            'REDIM ステートメントはメモリが連続的に割り当てられるため、配列が大きい場合にパフォーマンスが低下する場合があります(MSDN)
            ReDim Preserve StrInSQL(MyTotalCount)

            StrInSQL(MyTotalCount) = StrFrmSql & StrWhereSql

        Next

        Dim ObjDbTransaction As OleDb.OleDbTransaction
        Dim ObjRecTmpMfCustomer As OleDb.OleDbCommand
        Dim ErrCount As Integer

        ErrCount = 0
        ' All sheet inserts share one transaction.
        If UBound(StrInSQL) > 0 Then

            ObjDbTransaction = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            For MyLoopCnt = 1 To UBound(StrInSQL)
                Try
                    ' Blank entries are skipped.
                    If Trim(StrInSQL(MyLoopCnt) & Space(1)) <> "" Then
                        ObjRecTmpMfCustomer = New OleDb.OleDbCommand(StrInSQL(MyLoopCnt), PubCnectTemp1)

                        ObjRecTmpMfCustomer.Transaction = ObjDbTransaction

                        'SQL文の書き込み実行、レシオオブジェクトはなし
                        ObjRecTmpMfCustomer.ExecuteNonQuery()

                        ObjRecTmpMfCustomer.Dispose()
                    End If
                Catch ex As Exception
                    S_MsgBox(ex.Message.ToString & vbCrLf & "P_MakeTmpMfCustomerA4 Error" & vbCrLf & StrInSQL(MyLoopCnt), "S", 1)
                    ' A failing insert is reported and counted, and the loop continues so that
                    ' each error is shown.
                    ErrCount = ErrCount + 1
                End Try
            Next

            ' Any failure rolls back every sheet, so the table is written all or nothing.
            If ErrCount = 0 Then
                ObjDbTransaction.Commit()
            Else
                ObjDbTransaction.Rollback()
            End If

        End If

        If ErrCount = 0 Then
            ' Returns the sheet count, e.g. 2 for 24 slots; after any insert error the result
            ' stays 0.
            P_MakeTmpMfCustomer12 = UBound(StrInSQL)
        End If

        '****************************************************************************************
        ' COMMENT : DB Data Connection CLOSE
        '****************************************************************************************
        'テンポラリーデータベースのクロース
        If BlnMyOpenTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If

    End Function

End Class
