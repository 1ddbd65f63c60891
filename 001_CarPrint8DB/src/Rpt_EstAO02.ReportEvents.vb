' Sets up the report's printer and page layout when it starts, and restores the viewer toolbar
' when it ends. ReportStart switches to the printer saved for setting "42" if one is set, falling
' back to the usual printer with a message, and disables the toolbar until ReportEnd.
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports.Document

Partial Public Class Rpt_EstAO02
  Inherits DataDynamics.ActiveReports.ActiveReport3

  Private WithEvents lblHokenryoView4 As DataDynamics.ActiveReports.Label
  Private WithEvents Label1 As DataDynamics.ActiveReports.Label
  Private WithEvents lblShitadoriRecycleKin As DataDynamics.ActiveReports.Label
  Private WithEvents Label2 As DataDynamics.ActiveReports.Label

  Public Sub New()
    InitializeComponent()
  End Sub

  Private Sub Rpt_E00010_2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    ' Re-enables the toolbar that ReportStart disabled, so the viewer is usable once the report
    ' finishes.
    RptForm.Viewer1.Toolbar.Enabled = True
  End Sub

  Private Sub Rpt_E00010_2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    Dim strAllRecord As String

    'ユーザープリンターの選択（印刷設定対応専用）
    P_PrinterGetOfSetting("42", False)

    ' An empty name means no printer is configured, so the current printer is kept.
    If PubStrUsingPrinter <> "" Then
      'カレントプリンター
      PubStrDefaultPrinter = P_PrinterGetUsing()
      If PubStrDefaultPrinter <> "" Then
        If P_PrinterSetUsing(PubStrUsingPrinter) = False Then
          '電源が入っていない等の原因でプリンタの切り替えに失敗した
          Dim strMsg As String = "プリンタ設定失敗" & vbCrLf & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & _
                                 vbCrLf & "通常使うプリンタで処理を継続します。"
          Dim strMsgBoxIcon As String = "S"
          Dim intMsgBoxCnt As Integer = 1
          S_MsgBox(strMsg, strMsgBoxIcon, intMsgBoxCnt)
          ' Clearing the name marks the switch as failed, so printing continues on the usual
          ' printer.
          PubStrUsingPrinter = ""
        End If
      End If
    End If

    '印刷設定指定位置変換
    strAllRecord = P_GetPrintMarginInfo(4)
    ' The tab-separated margin record is split into the shared table ObjstrTbl.
    ObjstrTbl = strAllRecord.Split(vbTab)

    PageSettings.PaperKind = PaperKind.A4
    PageSettings.Orientation = PageOrientation.Portrait
    RptForm.Viewer1.Toolbar.Enabled = False

    ' Multiplying by 0.03937 converts millimetres to inches, e.g. 10 gives 0.3937.
    PageSettings.Margins.Top = PubDblTopMargine * 0.03937
    PageSettings.Margins.Left = PubDblLeftMargine * 0.03937
    PageSettings.Margins.Bottom = 0
    PageSettings.Margins.Right = 0

  End Sub

End Class
