''' <summary>
''' HAN00030 の印刷プレビュー画面。HAN00010 が TEMP\TempDat1.mdb を作成してから起動する。
''' 引数（タブ区切り）は HAN00040 と同じ並び：製品ID, 会社名1, 会社名2, 郵便番号, 県, 市, デモ, ユーザーID, データパス,
''' 帳票種別(11-33), 対象日付, "10", 部数, 製品種別, 消費税非出力, コード出力。
''' 帳票種別で帳票を選ぶ：x1 一般=RptHANA4WP2、x2 整備=RptHANA4WP、x3 一般:車両付=RptHANA4WP3。
''' </summary>
Public Class frm_Main

    '印刷後、次の Activated で画面を閉じる
    Private blnCloseFlg As Boolean

    '******************************************************
    '   画面起動時の処理
    '******************************************************
    Private Sub frm_Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Once onEndPrint has set blnCloseFlg after a print finishes, the next time the form is
        ' activated it closes. Closing raises FormClosed, which ends the process.
        If blnCloseFlg = True Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    '******************************************************
    '   画面終了時の処理
    '******************************************************
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' PubStrDefaultPrinter is recorded in Load from P_PrinterGetUsing. The printer is switched
        ' back only when both it and PubStrUsingPrinter are non-empty.
        If ComMjVariable.PubStrUsingPrinter <> "" And ComMjVariable.PubStrDefaultPrinter <> "" Then
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrDefaultPrinter) = False Then
                ' A failed restore is only reported with a message. The closing sequence carries
                ' on regardless.
                ComMjMsgBox.S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbCrLf & "現在使用中のプリンタで処理を継続します。", "S", 1)
            End If
        End If
        ' After disposing, End stops the whole process, so nothing else runs once this preview
        ' form has closed.
        Me.Dispose()
        End
    End Sub

    '******************************************************
    '    F5:印刷　F12:終了
    '******************************************************
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only bare F5 and F12 are handled. Any Shift, Ctrl or Alt combination is ignored. The key
        ' presses reach the form because Load sets KeyPreview.
        If e.Modifiers <> Keys.None Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F5
                ' This prints through the document's printer. Its EndPrint event is wired to
                ' onEndPrint in S_MakeReortView, so a completed print writes back the print date
                ' and marks the form to close.
                Viewer1.Document.Print(True, True, True) 'F5:印刷
            Case Keys.F12
                ' If the user declines the confirmation, the preview stays open.
                If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) = False Then
                    Exit Sub
                End If
                Me.Close() 'F12:終了
        End Select
    End Sub

    '******************************************************
    '     画面表示時処理
    '******************************************************
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' intLoop receives the count returned by splitting the command line. Zero is treated as
        ' having no arguments.
        Dim intLoop As Integer
        Dim IntRecCount As Integer

        'dpi対応
        ComMjVariable.S_SetDpiAdjustmentFactor(Me.CurrentAutoScaleDimensions.Width.ToString)
        Me.KeyPreview = True

        '引数取得
        intLoop = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())

        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        '引数チェック（HAN00040 と同じ）
        If intLoop = 0 Then
            Call S_ArgError("引数エラー 1")
            Exit Sub
        End If
        ' Each check appends a space before Trim, so a Nothing value becomes an empty string
        ' instead of raising an error. An empty value ends the program through S_ArgError, which
        ' calls End.
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            Call S_ArgError("引数エラー 2")
            Exit Sub
        End If
        ' PubStrCtrl001 carries the report type, for example "23". The tens digit picks the
        ' document and its print-date column in onEndPrint; the ones digit picks the layout in
        ' S_MakeReortView.
        ComMjVariable.PubIntReportType = Int(ComMjVariable.PubStrCtrl001)
        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            Call S_ArgError("引数エラー 3")
            Exit Sub
        End If
        ' The check date is kept in PubStrBeforePrintCheckDate and passed to P_GetLimitDateCheck
        ' further down.
        ComMjRegistEtc.PubStrBeforePrintCheckDate = ComMjVariable.PubStrCtrl002
        If Trim(ComMjVariable.PubStrCtrl003 & Space(1)) = "" Then
            Call S_ArgError("引数エラー 4")
            Exit Sub
        End If
        ' The record count is used only as the first argument of P_GetLimitDateCheck.
        IntRecCount = Int(ComMjVariable.PubStrCtrl003)
        If Trim(ComMjVariable.PubStrCtrl004 & Space(1)) = "" Then
            Call S_ArgError("引数エラー 5")
            Exit Sub
        End If
        ' PubIntArg5 becomes the printer's copy count in S_MakeReortView.
        ComMjVariable.PubIntArg5 = Int(ComMjVariable.PubStrCtrl004)
        If Trim(ComMjVariable.PubStrCtrl005 & Space(1)) = "" Then
            Call S_ArgError("引数エラー 6")
            Exit Sub
        End If
        ComMjVariable.PubIntProductOfKind = Int(ComMjVariable.PubStrCtrl005)

        ''印刷時に消費税を出力しない
        ComMjVariable.PubBlnTaxNotOut = (StrConv(Trim(ComMjVariable.PubStrCtrl006 & ""), VbStrConv.Uppercase) = "TRUE")
        'コード出力
        PubBlnPrjSelectRptHHkBtnOutPutCode = (StrConv(Trim(ComMjVariable.PubStrCtrl007 & ""), VbStrConv.Uppercase) = "TRUE")

        ' The report type is passed together with the global fields for two company-name fonts
        ' (name, size, bold, italic) and the address style settings.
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

        'ライセンス・期限の確認（HAN00040 と同じ）
        If ComMjVariable.PubBlnDemo = False Then
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " Preview "
            ' A failed user-information lookup is only reported with a message; loading continues.
            If ComMjRegistEtc.P_GetUserInformation = False Then
                Call ComMjMsgBox.S_MsgBox("P_GetUserInformation FALSE", "S", 1)
            End If
        Else
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " Preview (評価版)"
        End If
        If ComMjVariable.PubBlnDemo = False Then
            ' In non-demo mode, failing either the system-date limit check or the record/date
            ' limit check below switches the program to trial mode. Demo mode skips both checks.
            If ComMjRegistEtc.P_GetLimitDateSysDayCheck(0) = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If
        If ComMjVariable.PubBlnDemo = False Then
            If ComMjRegistEtc.P_GetLimitDateCheck(IntRecCount, 0, ComMjRegistEtc.PubStrBeforePrintCheckDate, "") = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        WindowState = FormWindowState.Maximized
        ' The current printer is remembered here so that FormClosed can switch back to it.
        ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing

        ' Only tens digits 1-3 combined with ones digits 1-3 are accepted. Any other value closes
        ' the form before a report is built.
        Select Case ComMjVariable.PubIntReportType
            Case 11, 12, 13, 21, 22, 23, 31, 32, 33
            Case Else
                '対象外の帳票種別
                Me.Close()
                Exit Sub
        End Select

        Call S_MakeReortView()
    End Sub

    '******************************************************
    '     引数エラー：メッセージを出して終了する
    '******************************************************
    Private Sub S_ArgError(ByVal InStrMsg As String)
        Call ComMjMsgBox.S_MsgBox(InStrMsg, "S", 1)
        ' The job mode is reset before closing, and End then stops the process.
        ComMjVariable.PubIntJobMode = 0
        Me.Close()
        End
    End Sub

    '******************************************************
    '     レポート出力終了時の処理（印刷日付の書き戻し）
    '******************************************************
    Private Sub onEndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        Dim ObjPrintType As Integer

        ' Worked example: type 32 is a delivery document, so ObjPrintType becomes 2. Load has
        ' already rejected every other type, so one of these three cases always applies.
        Select Case ComMjVariable.PubIntReportType
            Case 11, 12, 13     '見積書日付
                ObjPrintType = 1
            Case 21, 22, 23     '請求書日付
                ObjPrintType = 3
            Case 31, 32, 33     '納品書日付
                ObjPrintType = 2
        End Select
        Call MjComFunc.S_UpdateHanbaiPrintDate(PubStrPrintedOrderNo, ObjPrintType)

        ' The form is not closed here. It closes on the next Activated event, which checks this
        ' flag.
        blnCloseFlg = True
        ComMjVariable.PubBlnPrintFlg = True
    End Sub

    '******************************************************
    '     フォームリサイズ処理
    '******************************************************
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Viewer1.Top = 0
        ' The viewer fills the form, leaving 40 pixels of height and 10 of width as margin.
        Me.Viewer1.Height = Me.Height - 40
        Me.Viewer1.Width = Me.Width - 10
    End Sub

    '******************************************************
    '   レポートイメージ作成処理
    '******************************************************
    Private Sub S_MakeReortView()
        Dim rpt As DataDynamics.ActiveReports.ActiveReport3

        ' The ones digit selects the layout. For example, 21 gives 1 and RptHANA4WP2, while 33
        ' gives 3 and falls to Case Else (RptHANA4WP3). Load admits only ones digits 1 to 3.
        Select Case ComMjVariable.PubIntReportType Mod 10
            Case 1      '一般
                rpt = New RptHANA4WP2
            Case 2      '整備
                rpt = New RptHANA4WP
            Case Else   '一般:車両付
                rpt = New RptHANA4WP3
        End Select
        Viewer1.Document = rpt.Document
        ' The EndPrint handler and the copy count are set on the document's printer before Run, so
        ' both apply to an F5 print.
        AddHandler DirectCast(rpt.Document.Printer, Drawing.Printing.PrintDocument).EndPrint, AddressOf onEndPrint
        DirectCast(rpt.Document.Printer, Drawing.Printing.PrintDocument).PrinterSettings.Copies = ComMjVariable.PubIntArg5
        rpt.Run(True)
        Viewer1.ReportViewer.Zoom = -2
    End Sub
End Class
