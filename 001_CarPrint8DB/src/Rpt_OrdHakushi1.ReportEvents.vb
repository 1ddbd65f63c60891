' Prepares and finishes the printing of an A4 portrait report. ReportStart loads printer setting
' "52". If a printer is set in ComMjVariable.PubStrUsingPrinter and the current default printer
' name can be read, it switches to that printer. It then reads the margin info into ObjstrTbl,
' sets paper and margins, and disables the viewer toolbar on RptForm. ReportEnd turns the toolbar
' back on.
Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "コンストラクタ"

    Public Sub New()
        MyBase.New()

        '*******************************************************
        'メソッド内容  : コンストラクタ
        'パラメータ    : なし
        'メソッド戻り値: なし
        '*******************************************************

        'ActiveReportの初期化処理
        'この呼び出しは、Activeレポート デザイナで必要です。。
        InitializeComponent()

    End Sub

#End Region

#Region "レポートイベント"

    ''' <summary>
    ''' Undoes the toolbar lock set in ReportStart, so the toolbar is disabled only while the report
    ''' runs.
    ''' </summary>
    Private Sub Rpt_E00010_2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        'プレビュー制御ON
        RptForm.Viewer1.Toolbar.Enabled = True
    End Sub

    Private Sub Rpt_E00010_2_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart


        MjComPrinter.P_PrinterGetOfSetting("52", False)

        'バッチ用プリンタ設定の取得
        Dim strMsg As String            'メッセージ
        Dim strDialogButton As String   'メッセージボタン
        Dim wintDialogNo As Integer     'ダイアログボタン

        'プリンタ設定があれば切り替える
        If ComMjVariable.PubStrUsingPrinter <> "" Then

            'デフォルトプリンタ名の取得
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()

            'デフォルトプリンタとあれば切り替える
            If ComMjVariable.PubStrDefaultPrinter <> "" Then
                ' The old default printer name stays in PubStrDefaultPrinter. A failed switch is
                ' reported and then ignored, so printing goes on with the default printer.
                If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                    strMsg = "プリンタ設定失敗" + Chr(13) + Chr(10) + _
                         "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" + Chr(13) + Chr(10) + _
                         "通常使うプリンタで処理を継続します。"
                    strDialogButton = "S"
                    wintDialogNo = 1
                    ComMjMsgBox.S_MsgBox(strMsg, strDialogButton, wintDialogNo)
                    ' Clearing the name tells later code that no printer switch is in effect.
                    ComMjVariable.PubStrUsingPrinter = ""
                End If
            End If

        End If
        'Parameterテーブルから、印刷位置を取得
        Dim K_PrintMerginInfo As String
        K_PrintMerginInfo = MjComTranslator.P_GetPrintMarginInfo(3)
        ' Splits the tab-separated margin text into fields. An empty result still gives a
        ' one-element array holding an empty string.
        ObjstrTbl = K_PrintMerginInfo.Split(vbTab.ToCharArray)

        PageSettings.PaperKind = CType(Printing.PaperKind.A4, Printing.PaperKind)

        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        'プレビュー制御OFF
        RptForm.Viewer1.Toolbar.Enabled = False

        ''レポート用紙設定 用紙の位置調整
        PageSettings.Margins.Top = CType(0.03937 * ComMjVariable.PubDblTopMargine, Single) '画面から調整できるようにPub変数を使用
        PageSettings.Margins.Left = CType(0.03937 * ComMjVariable.PubDblLeftMargine, Single)
        ' Only the top and left offsets can be adjusted; the bottom and right margins are fixed at
        ' zero.
        PageSettings.Margins.Bottom = CType(0.0, Single)
        PageSettings.Margins.Right = CType(0.0, Single)
    End Sub

#End Region

    ''' <summary>
    ''' Label controls on the report, declared WithEvents so that event handlers can be attached to
    ''' them.
    ''' </summary>
    Private WithEvents lblHokenKingakuView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView4 As DataDynamics.ActiveReports.Label
#Region "ReportHeader/Footer"

    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin As DataDynamics.ActiveReports.Label
    Private WithEvents Label58 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label108 As DataDynamics.ActiveReports.Label
    Private WithEvents Label110 As DataDynamics.ActiveReports.Label
    Private WithEvents Label111 As DataDynamics.ActiveReports.Label
#End Region
End Class
