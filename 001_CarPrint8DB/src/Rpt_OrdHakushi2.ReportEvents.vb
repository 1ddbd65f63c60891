' Prepares printing when the report starts and restores the viewer when it ends. At start, it
' selects the printer saved under setting "52" and falls back to the usual default printer, with a
' message, if that printer cannot be set. It then fixes the paper to A4 portrait, applies top and
' left margins from shared variables and disables the viewer toolbar. The end handler turns the
' toolbar back on, so it stays off only while the report is being generated.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents lblHokenryoView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents lblSobihin As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin As DataDynamics.ActiveReports.Label
    Private WithEvents Label58 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label101 As DataDynamics.ActiveReports.Label
    Private WithEvents Label111 As DataDynamics.ActiveReports.Label
    Private WithEvents Label110 As DataDynamics.ActiveReports.Label
	Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

	'レポートエンド時の処理
	Private Sub Rpt_E00010_2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

		' Re-enables the toolbar that ReportStart disabled, once generation has finished.
		RptForm.Viewer1.Toolbar.Enabled = True

	End Sub

	'レポートスタート時の処理
	Private Sub Rpt_E00010_2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

		Dim strPageInfo As String
		Dim strMsg As String
		Dim strTitle As String
		Dim intMod As Integer

		'*********************************
		'印刷する書式に合った用紙を設定
		'*********************************

		'前回印刷したプリンタをデフォルトにする
		'パブリック変数をセット
		MjComPrinter.P_PrinterGetOfSetting("52", False)

		'デフォルトプリンタ名取得 再度チェックする
		If ComMjVariable.PubStrUsingPrinter <> "" Then

			'注文伝票設定プリンタが存在するかチェック
			ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()

			' The printer switch is attempted only when the printer check returned a non-empty
			' name.
			If ComMjVariable.PubStrDefaultPrinter <> "" Then
				'設定しようとしたプリンタが消えていない場合

				'デフォルトプリンタに設定
				If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then

					strMsg = "プリンタ設定失敗" & vbCrLf & _
							"設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
							"通常使うプリンタで処理を継続します。"
					strTitle = "S"
					intMod = 1

					ComMjMsgBox.S_MsgBox(strMsg, strTitle, intMod)

					' Clearing the name records that the chosen printer was not applied, and
					' processing continues on the usual default printer as the message says.
					ComMjVariable.PubStrUsingPrinter = ""
				End If
			End If
		End If

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		'TBL番号＝３を指定して値を取得
		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		strPageInfo = MjComTranslator.P_GetPrintMarginInfo(3)

		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' A4の用紙サイズをセット
		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		ObjstrTbl = strPageInfo.Split(vbTab)
    ' Paper size and orientation are set directly here and are not taken from the split margin
    ' string.
    PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    PageSettings.Orientation = PageOrientation.Portrait

		' Disabling the toolbar stops viewer actions while pages are still being generated.
		RptForm.Viewer1.Toolbar.Enabled = False

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		'プレビュー余白を通学票と同様に修正（上⇒上と左)
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
			PageSettings.Margins.Top = 0.03937 * ComMjVariable.PubDblTopMargine
			PageSettings.Margins.Left = 0.03937 * ComMjVariable.PubDblLeftMargine
			' Bottom and right margins are zeroed, so only the top and left values shift the
			' printed layout.
			PageSettings.Margins.Bottom = 0
			PageSettings.Margins.Right = 0
	End Sub
End Class
