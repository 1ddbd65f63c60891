''' <summary>
''' Hosts a print-preview window for one of several invoice or estimate reports, chosen by a numeric
''' report type and a framed/unframed flag. Load validates the shared command-line values and picks
''' the trial or full mode. It reads the framed flag from margine.ini and records the current
''' default printer, then S_MakeReortView builds the report into Viewer1. Every report document gets
''' onEndPrint on its EndPrint event, which stamps print dates for the printed order numbers and
''' sets blnCloseFlg. The next Activated then closes the form, and FormClosed puts the default
''' printer back and ends the process.
''' </summary>
Public Class frm_Main

    ''' <summary>
    ''' Set to True only by onEndPrint after a print job finishes; frm_Main_Activated checks it so
    ''' the form closes itself when it regains focus after printing.
    ''' </summary>
    Private blnCloseFlg As Boolean

    '   枠付き出力イメージと枠なし出力イメージを切り替えられるように
    '   出力設定を「margine.ini」から読み込む。
    Private Const ObjCnAppKeyHaed As String = "HAN-MARGINE-"
    ''' <summary>
    ''' The INI section is the prefix followed by the report type number, so report type 104 reads
    ''' section HAN-MARGINE-104, key RPT_TYPE.
    ''' </summary>
    Private Const ObjCnKeyRptType As String = "RPT_TYPE"
    ''' <summary>
    ''' Starts each Load as False and becomes True only for report types 101, 102, 104, 201, 202 and
    ''' 204 whose INI value is not "0". S_MakeReortView and BtnSetPrint_Click read it to choose the
    ''' report class, and the print dialog receives it too.
    ''' </summary>
    Private ObjBlnWakutsuki As Boolean

    '******************************************************
    '   画面起動時の処理
    '******************************************************
    Private Sub frm_Main_Activated(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires again when the window regains focus after the print dialog and job, so a
        ' finished print closes the preview without further user action.
        If blnCloseFlg = True Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    '******************************************************
    '   入力項目にフォーカスが移った時処理
    '******************************************************
    Private Sub frm_Main_Enter(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Enter

    End Sub

    '******************************************************
    '   画面終了時の処理
    '******************************************************
    Private Sub frm_Main_FormClosed(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim StrMSGX As String

        ' The restore runs only when both a printer in use and the default captured in Load are
        ' non-empty, so a run that never recorded either leaves printer settings alone.
        If ComMjVariable.PubStrUsingPrinter <> "" And ComMjVariable.PubStrDefaultPrinter <> "" Then
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrDefaultPrinter) = False Then
                StrMSGX = "通常使うプリンタへの戻し設定失敗" & vbCrLf & "現在使用中のプリンタで処理を継続します。"
                ' A failed restore is reported but does not stop shutdown.
                ComMjMsgBox.S_MsgBox(StrMSGX, "S", 1)
            End If
        End If

        ' After disposing, End terminates the whole process, so closing this form ends the
        ' application.
        Me.Dispose()
        End
    End Sub

    '******************************************************
    '    フォーカスが移った時処理
    '******************************************************
    Private Sub frm_Main_GotFocus(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles MyBase.GotFocus

    End Sub

    '******************************************************
    '    F1〜F12キー処理（ファンクションキー以外の処理はカット)
    '******************************************************
    Private Sub frm_Main_KeyDown(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intKeyCode As Short
        Dim intShift As Short
        Dim intModifier As Short

        intKeyCode = e.KeyCode
        ' KeyData holds the modifier flags in its upper 16 bits, so integer division by &H10000
        ' leaves only those. Plain F5 (&H74) gives 0, and Ctrl+F5 (&H20074) gives 2.
        intModifier = e.KeyData \ &H10000

        If e.Modifiers = Keys.Control Then
            intShift = 1
        Else
            intShift = 0
        End If

        ' Only unmodified function keys are handled, and any Shift, Ctrl or Alt combination falls
        ' through without action.
        If intShift = 0 AndAlso intModifier = 0 Then
            Select Case intKeyCode
                ' F1 and F2 are accepted but deliberately do nothing.
                Case System.Windows.Forms.Keys.F1 To System.Windows.Forms.Keys.F2

                    Exit Select

                ' Calling the click handler directly means F3 obeys the same visibility guard as
                ' the button, so it does nothing for report types that hide BtnSetPrint.
                Case System.Windows.Forms.Keys.F3
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    BtnSetPrint_Click(Me.BtnSetPrint, e) 'F3:印刷ダイアログ
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    Exit Select

                ' Prints the document currently in the viewer. The EndPrint handler attached in
                ' S_MakeReortView then runs onEndPrint.
                Case System.Windows.Forms.Keys.F5
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Viewer1.Document.Print(True, True, True) 'F5:印刷
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    Exit Select

                ' F10 normally never arrives here because ProcessCmdKey consumes it first.
                Case System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.F10
                    Exit Select

                ' F11 has an empty case and so does nothing.
                Case System.Windows.Forms.Keys.F11

                Case System.Windows.Forms.Keys.F12
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) = False Then
                        Exit Sub
                    End If
                    Me.Close() 'F12:終了
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            End Select
        End If
    End Sub

    '******************************************************
    '     フォーカス離脱時処理
    '******************************************************
    Private Sub frm_Main_Leave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Leave

    End Sub

    '******************************************************
    '     画面表示時処理
    '******************************************************
    Private Sub frm_Main_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles MyBase.Load
        ' This array is sized to ten entries and blanked here; the argument values checked below
        ' come from the shared PubStrCtrl fields instead.
        Dim ObjStrArg() As Object   'パラメータリスト
        Dim intLoop As Integer
        Dim IntRecCount As Integer

        'dpi対応（拡大率[125% = 120.0 ,150% = 144.0]）
        ComMjVariable.S_SetDpiAdjustmentFactor(Me.CurrentAutoScaleDimensions.Width.ToString)

        ' With KeyPreview on, the form's KeyDown sees function keys even while Viewer1 has focus.
        Me.KeyPreview = True
        ReDim ObjStrArg(9)
        For intLoop = 0 To 9
            ObjStrArg(intLoop) = ""
        Next intLoop

        '引数取得
        intLoop = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        ' The shared path values must be set up before the later INI read, which builds its file
        ' path from PubStrCurrentPath.
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        '===========================================
        '   コマンドラインのパラメータに異常が無いか？
        '===========================================
        If intLoop = 0 Then
            ' A zero count from the command-line split is treated as a fatal argument error. The
            ' process ends via End, so nothing below runs.
            Call ComMjMsgBox.S_MsgBox("引数エラー 1", _
                                    "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Close()
            End
            Exit Sub
        End If

        '===========================================
        '   コマンドラインのパラメータを表示用ワークに設定
        '       　　【１】処理条件
        '           【２】対象日時
        '           【３】対象月
        '           【４】印刷部数
        '           【５】製品種別
        '============================================
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            ' Appending a space before Trim turns a Nothing or blank value into an empty string
            ' instead of failing. Each required argument that is missing shows its own numbered
            ' error and ends the process.
            Call ComMjMsgBox.S_MsgBox("引数エラー 2", _
                                    "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Me.Close()
            End
            Exit Sub
        Else

            ' Int on the string converts it to a number and drops any fraction, so "101" becomes
            ' 101. A non-numeric value raises a conversion error here.
            ComMjVariable.PubIntReportType = Int(ComMjVariable.PubStrCtrl001)
        End If
        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 3", _
                                    "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Me.Close()
            End
            Exit Sub
        Else
            ' This value is later passed to P_GetLimitDateCheck as the date to check.
            ComMjRegistEtc.PubStrBeforePrintCheckDate = ComMjVariable.PubStrCtrl002
        End If
        If Trim(ComMjVariable.PubStrCtrl003 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 4", _
                                    "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Me.Close()
            End
            Exit Sub
        Else
            ' This count feeds P_GetLimitDateCheck below, and is used nowhere else in this file.
            IntRecCount = Int(ComMjVariable.PubStrCtrl003)
        End If
        If Trim(ComMjVariable.PubStrCtrl004 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 5", _
                                    "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Me.Close()
            End
            Exit Sub
        Else
            ' Becomes the copy count set on every report's PrintDocument in S_MakeReortView, so an
            ' argument of "2" prints two copies.
            ComMjVariable.PubIntArg5 = Int(ComMjVariable.PubStrCtrl004)
        End If
        If Trim(ComMjVariable.PubStrCtrl005 & Space(1)) = "" Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 6", _
                                        "S", 1)
            ComMjVariable.PubIntJobMode = 0
            Me.Close()
            End
            Exit Sub
        Else
            ComMjVariable.PubIntProductOfKind = Int(ComMjVariable.PubStrCtrl005)
        End If

        ''印刷時に消費税を出力しない
        If StrConv(Trim(ComMjVariable.PubStrCtrl006 & ""), VbStrConv.Uppercase) = "TRUE" Then
            ' Any case of "true" after trimming sets the flag; empty or any other text clears it.
            ComMjVariable.PubBlnTaxNotOut = True
        Else
            ComMjVariable.PubBlnTaxNotOut = False
        End If

        If StrConv(Trim(ComMjVariable.PubStrCtrl007 & ""), VbStrConv.Uppercase) = "TRUE" Then
            ' Same case-insensitive "TRUE" rule as the tax flag.
            PubBlnPrjSelectRptHHkBtnOutPutCode = True
        Else
            PubBlnPrjSelectRptHHkBtnOutPutCode = False
        End If

        ' Runs after the report type is known, since that type is its first argument; the
        ' remaining arguments are shared font and address-style fields.
        Call MjComTranslator.P_GetTransShameiFont(ComMjVariable.PubIntReportType, _
                                                    ComMjVariable.PubStrFontNameJisha1, _
                                                ComMjVariable.PubDblFontSizeJisha1, _
                                                ComMjVariable.PubBlnFontBoldJisha1, _
                                                ComMjVariable.PubBlnFontItalicJisha1, _
                                                    ComMjVariable.PubStrFontNameJisha2, _
                                                ComMjVariable.PubDblFontSizeJisha2, _
                                                ComMjVariable.PubBlnFontBoldJisha2, _
                                                ComMjVariable.PubBlnFontItalicJisha2, _
                                                    ComMjVariable.PubIntPutStyleAdrs, _
                                                    ComMjVariable.PubBlnAdrsPnSpace)

        'CP8-DBの場合---------
        If ComMjVariable.PubIntProductOfKind = 4 Then
            '印刷プレビュー
            Me.Text = Me.Text & "CP8DB"
        Else
            '印刷プレビュー
            Me.Text = Me.Text & "HHK"
        End If

        'デモでない
        If ComMjVariable.PubBlnDemo = False Then

            '印刷プレビュー
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " Preview "
            '******************************************************
            '   ユーザー情報設定
            '******************************************************
            If ComMjRegistEtc.P_GetUserInformation = False Then
                ' Failure to load user information is reported but does not stop the preview.
                Call ComMjMsgBox.S_MsgBox("P_GetUserInformation FALSE", "S", 1)
            End If
        Else
            '印刷プレビュー
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " Preview (評価版)"
        End If

        'デモでない
        If ComMjVariable.PubBlnDemo = False Then
            ' In full mode, any one of the following limit checks returning False is enough to
            ' switch to the trial version.
            If ComMjRegistEtc.P_GetLimitDateSysDayCheck(0) = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        'デモでない
        If ComMjVariable.PubBlnDemo = False Then
            If ComMjRegistEtc.P_GetLimitDateSysDayCheck(0) = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        'デモでない
        If ComMjVariable.PubBlnDemo = False Then
            '対象月がシステムの期限内でない場合試用版とする
            If ComMjRegistEtc.P_GetLimitDateCheck(IntRecCount, 0, ComMjRegistEtc.PubStrBeforePrintCheckDate, "") = False Then
                ' Uses the count from argument 3 and the date from argument 2. A False result
                ' marks the run as trial, just like the system-date checks above.
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        ' Maximizing raises Resize, which lays out Viewer1 according to whether BtnSetPrint is
        ' visible.
        WindowState = FormWindowState.Maximized
        'ボタンのツールヒントが表示されない不具合に対して
        On Error Resume Next
        ' On Error Resume Next covers only the tooltip line below. Errors raised in later
        ' statements, including inside S_MakeReortView, are not skipped.
        Viewer1.Toolbar.Tools(2).ToolTip = "F5:印刷"
        '対応完了
        On Error GoTo 0
        ' Captured before any report is built so FormClosed can restore it as the default printer.
        ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing
        ' Reset first so only an explicit non-"0" INI value selects the framed layout.
        ObjBlnWakutsuki = False
        Select Case ComMjVariable.PubIntReportType
            Case 101, 102, 104
                ' The INI default is "0", so a missing file, section or key keeps the unframed
                ' report.
                If ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ComMjVariable.PubIntReportType.ToString, ObjCnKeyRptType, "0") <> "0" Then
                    ObjBlnWakutsuki = True
                End If
            ' Types 121, 122 and 124, and likewise 221, 222 and 224, have a single layout, so no
            ' INI value is read for them.
            Case 121, 122, 124
            Case 201, 202, 204
                If ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ComMjVariable.PubIntReportType.ToString, ObjCnKeyRptType, "0") <> "0" Then
                    ObjBlnWakutsuki = True
                End If
            Case 221, 222, 224
            Case Else
                ' An unsupported report type closes the form and skips building any report.
                Me.Close()
                Exit Sub
        End Select

        ' These six types have no print settings dialog, so the button is hidden; Resize then uses
        ' the full height for the viewer.
        If ComMjVariable.PubIntReportType = 221 _
            Or ComMjVariable.PubIntReportType = 222 _
            Or ComMjVariable.PubIntReportType = 224 _
            Or ComMjVariable.PubIntReportType = 121 _
            Or ComMjVariable.PubIntReportType = 122 _
            Or ComMjVariable.PubIntReportType = 124 Then
            BtnSetPrint.Visible = False
        End If

        '           【１】処理条件
        '           【２】対象日時
        Call S_MakeReortView()
    End Sub

    '******************************************************
    '     レポート出力終了時の処理
    '******************************************************  
    Private Sub onEndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        ' Maps the report type to the print type code passed to S_UpdateHanbaiPrintDate. Types 101
        ' and 121 give 1, types 102, 103 and 122 give 3, and types 104 and 124 give 2.
        Dim intLoop As Integer
        Dim ObjPrintType As Integer

        Select Case ComMjVariable.PubIntReportType
            Case 101, 121
                ObjPrintType = 1
            Case 102, 103, 122
                ObjPrintType = 3
            Case 104, 124
                ObjPrintType = 2
            Case Else
                ObjPrintType = 0
        End Select

        ' Types mapped to 0, which includes all 2xx types, record no print dates.
        If (ObjPrintType <> 0) Then
            ' Entries are read from index 1 upward, so index 0 is never used. An upper bound of 3
            ' updates elements 1, 2 and 3, and an upper bound of 0 updates nothing.
            If UBound(PubStrPrintedOrderNo) > 0 Then
                For intLoop = 1 To UBound(PubStrPrintedOrderNo)
                    Call MjComFunc.S_UpdateHanbaiPrintDate(PubStrPrintedOrderNo(intLoop), ObjPrintType)
                Next intLoop
            End If
        End If
        ' Setting the close flag here lets Activated close the preview once focus returns after
        ' printing.
        blnCloseFlg = True
        ComMjVariable.PubBlnPrintFlg = True
    End Sub

    '******************************************************
    '     フォームリサイズ処理
    '******************************************************
    Private Sub frm_Main_Resize(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles MyBase.Resize

        ' A visible button reserves a 40-pixel band at the top. With a form height of 800, the
        ' viewer gets Top 40 and Height 720, or Top 0 and Height 760 when the button is hidden.
        If Me.BtnSetPrint.Visible = False Then
            Me.Viewer1.Top = 0
            Me.Viewer1.Height = Me.Height - 40
        Else
            Me.Viewer1.Top = 40
            Me.Viewer1.Height = Me.Height - 80
        End If
        Me.Viewer1.Width = Me.Width - 10
    End Sub

    '******************************************************
    '     【F10】キーコード処理
    '******************************************************
    Private Sub S_CmdF10KeyRun()

    End Sub

    '******************************************************
    '   【F10】キーの受付処理
    '******************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                                ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' The comparison includes modifier bits, so only plain F10 is captured. Returning True
        ' stops the default F10 handling and also keeps the key from reaching KeyDown.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        ' Every other key goes through the normal command-key processing and then on to KeyDown.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '******************************************************
    '   レポートイメージ作成処理
    '******************************************************
    Private Sub S_MakeReortView()

        '           【１】処理条件
        '           【２】対象日時
        If ComMjVariable.PubIntReportType = 101 _
            Or ComMjVariable.PubIntReportType = 102 _
            Or ComMjVariable.PubIntReportType = 104 Then
            ' Unframed output uses InvoiceReport and framed output uses EstimateReport for types
            ' 101, 102 and 104.
            If ObjBlnWakutsuki = False Then
                Dim rpt_HHK1 As New InvoiceReport
                Viewer1.Document = rpt_HHK1.Document
                ' The handler and the copy count are set before Run so printing from the viewer
                ' uses them. DirectCast fails if the report's printer is not a PrintDocument.
                AddHandler DirectCast(rpt_HHK1.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
                DirectCast(rpt_HHK1.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
                rpt_HHK1.Run(True)
            Else
                Dim rpt_HHK2 As New EstimateReport
                Viewer1.Document = rpt_HHK2.Document
                AddHandler DirectCast(rpt_HHK2.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
                DirectCast(rpt_HHK2.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
                rpt_HHK2.Run(True)
            End If
            Viewer1.ReportViewer.Zoom = -2
        ElseIf ComMjVariable.PubIntReportType = 121 _
            Or ComMjVariable.PubIntReportType = 122 _
            Or ComMjVariable.PubIntReportType = 124 Then
            ' Types 121, 122 and 124 always use EstimateReport2, whatever the framed flag says.
            Dim rpt_HHKHO01 As New EstimateReport2
            Viewer1.Document = rpt_HHKHO01.Document
            AddHandler DirectCast(rpt_HHKHO01.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
            DirectCast(rpt_HHKHO01.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
            rpt_HHKHO01.Run(True)
            Viewer1.ReportViewer.Zoom = -2
        ElseIf ComMjVariable.PubIntReportType = 201 _
            Or ComMjVariable.PubIntReportType = 202 _
            Or ComMjVariable.PubIntReportType = 204 Then
            ' For 2xx invoice types, the framed flag picks between InvoiceReport3 and
            ' InvoiceReport4.
            If ObjBlnWakutsuki = False Then
                Dim rpt_HHK1 As New InvoiceReport3
                Viewer1.Document = rpt_HHK1.Document
                AddHandler DirectCast(rpt_HHK1.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
                DirectCast(rpt_HHK1.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
                rpt_HHK1.Run(True)
            Else
                Dim rpt_HHK2 As New InvoiceReport4
                Viewer1.Document = rpt_HHK2.Document
                AddHandler DirectCast(rpt_HHK2.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
                DirectCast(rpt_HHK2.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
                rpt_HHK2.Run(True)
            End If
            Viewer1.ReportViewer.Zoom = -2
        ElseIf ComMjVariable.PubIntReportType = 221 _
            Or ComMjVariable.PubIntReportType = 222 _
            Or ComMjVariable.PubIntReportType = 224 Then
            ' Types 221, 222 and 224 always use InvoiceReport2.
            Dim rpt_HHKU01 As New InvoiceReport2
            Viewer1.Document = rpt_HHKU01.Document
            AddHandler DirectCast(rpt_HHKU01.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
            DirectCast(rpt_HHKU01.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
            rpt_HHKU01.Run(True)
            Viewer1.ReportViewer.Zoom = -2
        Else
            ' Any other type closes the form without building a report.
            Me.Close()
            Exit Sub
        End If
    End Sub

    '******************************************************
    '     印刷設定画面ボタン
    '******************************************************
    Private Sub BtnSetPrint_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles BtnSetPrint.Click

        ' Returning early while hidden keeps F3 from opening the dialog for types that do not
        ' support it.
        If Me.BtnSetPrint.Visible = False Then
            Exit Sub
        End If

        'ダイアログの設定-------------------------------------------
        ComMjVariable.PubBlnCtrl001 = ObjBlnWakutsuki
        ' The dialog receives the framed flag through PubBlnCtrl001 and the report type as text in
        ' PubStrCtrl003. This replaces the argument value that Load already consumed.
        ComMjVariable.PubStrCtrl003 = ComMjVariable.PubIntReportType.ToString
        ComFrmSetPrintImg3.ShowInTaskbar = False
        ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
        ' ShowDialog blocks until the settings dialog closes, so the report is rebuilt only
        ' afterward.
        ComFrmSetPrintImg3.ShowDialog()
        'ダイアログ終了---------------------------------------------

        If ComMjVariable.PubIntReportType = 101 _
            Or ComMjVariable.PubIntReportType = 102 _
            Or ComMjVariable.PubIntReportType = 104 Then
            ' A new instance of the report class matching the current type and framed flag is
            ' created and disposed here; the document already assigned to Viewer1 is not touched.
            If ObjBlnWakutsuki = False Then
                Dim rpt_HHK1 As New InvoiceReport
                rpt_HHK1.Dispose()
            Else
                Dim rpt_HHK2 As New EstimateReport
                rpt_HHK2.Dispose()
            End If
        ElseIf ComMjVariable.PubIntReportType = 121 _
            Or ComMjVariable.PubIntReportType = 122 _
            Or ComMjVariable.PubIntReportType = 124 Then
            Dim rpt_HHKHO01 As New EstimateReport2
            rpt_HHKHO01.Dispose()
        ElseIf ComMjVariable.PubIntReportType = 201 _
            Or ComMjVariable.PubIntReportType = 202 _
            Or ComMjVariable.PubIntReportType = 204 Then
            If ObjBlnWakutsuki = False Then
                Dim rpt_HHK1 As New InvoiceReport3
                rpt_HHK1.Dispose()
            Else
                Dim rpt_HHK2 As New InvoiceReport4
                rpt_HHK2.Dispose()
            End If
        ElseIf ComMjVariable.PubIntReportType = 221 _
            Or ComMjVariable.PubIntReportType = 222 _
            Or ComMjVariable.PubIntReportType = 224 Then
            Dim rpt_HHKU01 As New InvoiceReport2
            rpt_HHKU01.Dispose()
        End If
        ' Rebuilding assigns a new document to Viewer1 with a fresh EndPrint handler and copy
        ' count.
        Call S_MakeReortView()
    End Sub
End Class
