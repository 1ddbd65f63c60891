' A full-screen preview window that builds one report, chosen by PubIntReportType, into Viewer1
' and lets the user print it or change its print settings. Load runs three licence and date checks
' and saves the current default printer. It then reads margin items 11 and 12, which choose the
' order-report layout and the zero-display mode, and builds the report. Every report built here
' gets onEndPrint attached to its printer's EndPrint. When printing ends, that handler sets
' blnCloseFlg, and the next Activated event closes the form. Closing puts the saved default
' printer back and disposes the form.
Imports System.Drawing.Printing
Imports CarPrint8DB.MjComPrinter
Imports CarPrint8DB.ComMjVariable
Imports CarPrint8DB.MjComStringProc
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class RptForm
Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by onEndPrint. RptForm_Activated checks it, so the form closes the next time it is
    ''' activated after a print job ends.
    ''' </summary>
    Dim blnCloseFlg As Boolean

    'V1.3.9 2014.07.27  ゼロ抹消対応
    Dim ObjIntRptTypeOrder As Integer '発注書から発行されたことは分からず類推するしかない
    ''' <summary>
    ''' Read from margin item 12 in Load for every report type. PubObjFunc_ZeroOutPutModeFormat
    ''' treats 2 as "show zero" and any other value as the other format.
    ''' </summary>
    Dim ObjIntZeroMode As Integer

    Private Sub RptForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnCloseFlg Then
            Close()
        End If
    End Sub

    Private Sub RptForm_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter

    End Sub

    ''' <summary>
    ''' The default printer is put back only when both the in-use and saved printer names are
    ''' non-empty. If that fails, the user sees a message and closing goes on.
    ''' </summary>
    Private Sub RptForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


        If PubStrUsingPrinter <> "" And PubStrDefaultPrinter <> "" Then
            If MjComPrinter.P_PrinterSetUsing(PubStrDefaultPrinter) = False Then
                Call S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbNewLine & "現在使用中のプリンタで処理を継続します。", "S", 1)
            End If
        End If

        Me.Dispose()

    End Sub

    Private Sub RptForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus

    End Sub

    'キーイベント処理
    Private Sub RptForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim PsuIntKeyCode As System.Windows.Forms.Keys  'キーコード
        Dim PsuIntShiftCode As Short    'シフトコード
        Dim PsuIntCtrlCode As Short    'シフトコード

        ' Select Case True runs the first true branch. The Ctrl flag is 1 only when the modifiers
        ' are exactly Control, so Ctrl+Shift leaves it 0.
        Select Case True
            Case e.Modifiers = Keys.Control
                PsuIntCtrlCode = 1
            Case True
                PsuIntCtrlCode = 0
        End Select

        PsuIntKeyCode = e.KeyCode          'キーコードを獲得する
        ' Modifier bits sit above the low 16 bits of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division leaves 1, 2, 4 or their sum. For example, Shift+F5 is
        ' &H10074, which gives 1, so that key is ignored below.
        PsuIntShiftCode = e.KeyData \ &H10000   'シフトコードを獲得する

        'Ctrl、Altキー以外が押下された場合
        If PsuIntCtrlCode = 0 And PsuIntShiftCode = 0 Then

            Select Case PsuIntKeyCode
                Case System.Windows.Forms.Keys.F1

                Case System.Windows.Forms.Keys.F2

                Case System.Windows.Forms.Keys.F3
                    ' Same guard as the button itself: F3 does nothing while the settings button
                    ' is hidden or disabled.
                    If Me.BtnSetPrint.Visible = True And Me.BtnSetPrint.Enabled = True Then
                        Call Me.BtnSetPrint_Click(Me.BtnSetPrint, Nothing)
                    End If

                Case System.Windows.Forms.Keys.F4

                Case System.Windows.Forms.Keys.F5
                    ' Prints the document now in the viewer; that document's EndPrint handler,
                    ' onEndPrint, then flags the form to close.
                    Me.Viewer1.Document.Print(True, True, True)

                Case System.Windows.Forms.Keys.F6

                Case System.Windows.Forms.Keys.F7

                Case System.Windows.Forms.Keys.F8

                Case System.Windows.Forms.Keys.F9

                Case System.Windows.Forms.Keys.F10

                Case System.Windows.Forms.Keys.F11

                Case System.Windows.Forms.Keys.F12
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) = False Then
                        Exit Sub    'キャンセル
                    End If
                    '閉じると判断した場合はきちんと閉じる
                    Me.Close()
            End Select

        End If

    End Sub

    'ロード時処理
    Private Sub RptForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '各オブジェクトの表示を制御します
        blnCloseFlg = False

        ' Lets the form see key presses before the focused viewer control does, so the function
        ' keys work anywhere in the window.
        Me.KeyPreview = True           'キープレビュー

        Me.Text = "Preview"             'タイトル表示

        '体験版をチェック

        If PubBlnDemo = False Then
            ' Each of the three checks runs only while PubBlnDemo is False, and any check that
            ' fails switches to trial mode with S_SetTrialVersion(True).
            If MjMyPrj.P_CheckDateAllLimit() = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        '体験版をチェック
        If PubBlnDemo = False Then
            If ComMjRegistEtc.P_ReGetUserInformation() = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        '日付チェック
        If PubBlnDemo = False Then
            If ComMjRegistEtc.P_GetLimitDateSysDayCheck(0) = False Then
                Call ComMjRegistEtc.S_SetTrialVersion(True)
            End If
        End If

        'フルサイズ
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        'ToolTip
        Me.Viewer1.Toolbar.Tools.Item(2).ToolTip = "F5:印刷"

        ' Saved here so RptForm_FormClosed can put this printer back as the default.
        PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()        '通常使うプリンタの取得

        'V1.3.9 ゼロ抹消マージン設定の取得 2014.07.27
        Select Case PubIntReportType
            ' Only report type 4 reads margin item 11: the string "2" selects layout 2, and
            ' anything else, including empty, selects layout 1.
            Case 1
            Case 2
            Case 3
            Case 4 'V1.3.9
                Dim StrSWork As String
                StrSWork = P_GetPrintMarginInfo(11)
                If StrSWork = "2" Then
                    ObjIntRptTypeOrder = 2
                Else
                    ObjIntRptTypeOrder = 1
                End If
        End Select
        ObjIntZeroMode = CInt(P_GetPrintMarginInfo(12))


        'レポート生成
        Call S_MakeReortView()

        Exit Sub
        On Error Resume Next
        Select Case PubIntReportType

            Case 1
            Case 2
            Case 3
            Case 4
                Viewer1.ReportViewer.Zoom = -2

        End Select
    End Sub
    '印刷完了の終了イベント
    Private Sub onEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)

        ' Runs when printing ends. The form is not closed here; RptForm_Activated closes it on the
        ' next activation.
        blnCloseFlg = True
        PubBlnPrintFlg = True

    End Sub

    Private Sub RptForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        '領域の設定
        Me.Viewer1.Height = Me.Height - 80
        Me.Viewer1.Width = Me.Width - 10
    End Sub

    'function:    F10キー押下処理
    'argument:    None
    'return  :    None
    Private Sub S_CmdF10KeyRun()

    End Sub

    'function:    キーイベント処理
    'argument:    ByVal msg As Message
    '             ByVal keyData As System.Windows.Forms.Keys
    'return  :    True/False
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is caught here before the default handling, and returning True marks it as handled,
        ' so the key goes no further than S_CmdF10KeyRun.
        If keyData = Keys.F10 Then
            'F10キー押下処理
            Call S_CmdF10KeyRun()
            Return True
        End If
        'その他はデフォルト
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    'レポートを表示します
    Private Sub S_MakeReortView()

        Dim PsuRptobj As DataDynamics.ActiveReports.ActiveReport3

        ' Errors while building are shown to the user. An unknown PubIntReportType leaves the viewer's
        ' document unchanged.
        On Error GoTo ErrMakeReport
        Select Case PubIntReportType '' 今は、見積書,発注書,請書,依頼書,その他

            ' Each branch follows the same steps. It creates the report, gives its document to the
            ' viewer, attaches onEndPrint to the printer's EndPrint (Printer is cast to
            ' PrintDocument to reach the event), runs it, and sets the zoom.
            Case 1
                PsuRptobj = New Rpt_EstAE02
                Viewer1.Document = PsuRptobj.Document
                AddHandler DirectCast(PsuRptobj.Document.Printer, PrintDocument).EndPrint, AddressOf onEndPrint
                PsuRptobj.Run(True)
                Viewer1.ReportViewer.Zoom = -2 '2010.04.03

            Case 2
                PsuRptobj = New Rpt_EstAO02
                Viewer1.Document = PsuRptobj.Document
                '印刷
                AddHandler DirectCast(PsuRptobj.Document.Printer, PrintDocument).EndPrint, AddressOf onEndPrint
                PsuRptobj.Run(True)
                Viewer1.ReportViewer.Zoom = -2 '2010.04.03

            Case 3 'V1.0.2
                PsuRptobj = New Rpt_EstHakushi1
                Viewer1.Document = PsuRptobj.Document
                '印刷
                AddHandler DirectCast(PsuRptobj.Document.Printer, PrintDocument).EndPrint, AddressOf onEndPrint
                PsuRptobj.Run(True)
                Viewer1.ReportViewer.Zoom = -2 '2010.04.03
            Case 4
                ' The variant comes from ObjIntRptTypeOrder, which Load sets from margin item 11.
                If ObjIntRptTypeOrder = 2 Then
                    PsuRptobj = New Rpt_OrdHakushi2
                    Viewer1.Document = PsuRptobj.Document
                    '印刷
                    AddHandler DirectCast(PsuRptobj.Document.Printer, PrintDocument).EndPrint, AddressOf onEndPrint
                    PsuRptobj.Run(True)
                Else
                    PsuRptobj = New Rpt_OrdHakushi1
                    Viewer1.Document = PsuRptobj.Document
                    '印刷
                    AddHandler DirectCast(PsuRptobj.Document.Printer, PrintDocument).EndPrint, AddressOf onEndPrint
                    PsuRptobj.Run(True)
                End If
                Viewer1.ReportViewer.Zoom = -2 '2010.04.03

        End Select

        Exit Sub
ErrMakeReport:
        Call S_MsgBox("帳票の作成に失敗しました。" & vbNewLine & Err.Description, "S", 1)

    End Sub

    ''' <summary>
    ''' Sets the PubStrCtrl003 code for the current report type, shows the print-settings dialog
    ''' modally, and rebuilds the preview after the dialog closes. For an unknown type,
    ''' PubStrCtrl003 keeps its previous value.
    ''' </summary>
    Private Sub BtnSetPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetPrint.Click
        ' 印刷仕様の設定

        'オプションが無効の場合はヘルプを開かない 2010.04.03
        If BtnSetPrint.Visible = False Then
            Exit Sub
        End If

        Select Case PubIntReportType '' 今は、見積書,発注書,請書,依頼書,その他
            Case 1
                PubStrCtrl003 = "41"
            Case 2
                PubStrCtrl003 = "42"
            Case 3
                PubStrCtrl003 = "51"
            Case 4
                PubStrCtrl003 = "52"
            Case Else
        End Select
        ComFrmSetPrintImg3.ShowInTaskbar = False
        ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
        ComFrmSetPrintImg3.ShowDialog()

        'レポート生成
        'レポート・プレビュー
        '2009/12/04 帳票サイズの変更はそのユーザにのみ適用するのでページの向き以外は無視

        Select Case PubIntReportType '' 今は、見積書,発注書,請書,依頼書,その他
            ' Each branch creates and then disposes one instance of the same report class that
            ' S_MakeReortView will build for this type.
            Case 1
                Dim obj As New Rpt_EstAE02
                obj.Dispose()
            Case 2
                Dim obj As New Rpt_EstAO02
                obj.Dispose()
            Case 3
                Dim obj As New Rpt_EstHakushi1
                obj.Dispose()
            Case 4
                If ObjIntRptTypeOrder = 2 Then
                    Dim obj As New Rpt_OrdHakushi2
                    obj.Dispose()
                Else
                    Dim obj As New Rpt_OrdHakushi1
                    obj.Dispose()
                End If
            Case Else
        End Select

        ' Builds a new report into the viewer so settings changed in the dialog show up in the
        ' preview.
        Call S_MakeReortView()

    End Sub

    ''' <summary>
    ''' Formats an amount with P_NumFormatVB, choosing the pattern from ObjIntZeroMode.
    ''' </summary>
    Public Function PubObjFunc_ZeroOutPutModeFormat(ByVal InStrCurrency As String) As String

        'フォーマット済み文字列を返す

        Dim RtnStrCurrency As String
        Dim StrWork As String
        Dim StrFormat As String

        ' Appending "" turns Nothing into an empty string before trimming. Empty or non-numeric
        ' input then becomes "0".
        InStrCurrency = Trim(InStrCurrency & "")

        If IsNumeric(InStrCurrency) = False Then InStrCurrency = "0"

        If ObjIntZeroMode = 2 Then
            'ゼロをそのまま表示ならそのまま
            StrWork = InStrCurrency & ""
            ' "#,##0" always keeps one digit, so "0" formats as "0" and "1234567" as "1,234,567".
            StrFormat = "#,##0"
            RtnStrCurrency = MjComStringProc.P_NumFormatVB(StrWork, StrFormat)

        Else
            'ゼロを表示しないならピリオドを表示
            StrWork = InStrCurrency & ""
            ' "#,###" has no required digit, so for zero the pattern itself calls for no digit;
            ' non-zero values get thousands separators as above.
            StrFormat = "#,###"
            RtnStrCurrency = MjComStringProc.P_NumFormatVB(StrWork, StrFormat)

        End If
        Return RtnStrCurrency

    End Function


End Class
