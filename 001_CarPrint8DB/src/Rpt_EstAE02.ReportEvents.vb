' Wraps the report run: at start it loads printer settings, switches to a configured printer if
' one is set (first saving the current default), fixes A4 portrait with millimetre-based margins
' and disables the viewer toolbar; at end it re-enables the toolbar.
Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3


    Private Sub Rpt_E00010_2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        ' Undoes the toolbar lock set in ReportStart once the report has finished.
        My.Forms.RptForm.Viewer1.Toolbar.Enabled = True

    End Sub

    Private Sub Rpt_E00010_2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim WORKSTR As String

        '-- プリンタ設定(A4縦・フォント・文字ピッチ等) --'
        MjComPrinter.P_PrinterGetOfSetting("41", False)

        '-- プリンタグループ設定指定有り --'
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            '-- デフォルトプリンタの退避 --'
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing
            '-- 設定されてあったデフォルトを守る --'
            If ComMjVariable.PubStrDefaultPrinter <> "" Then
                '-- 出力プリンタに設定 --'
                If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                    ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & "通常使うプリンタで処理を継続します。", "S", 1)
                    ' Clearing the name records that the switch did not take effect, and printing
                    ' continues on the default printer, as the message tells the user.
                    ComMjVariable.PubStrUsingPrinter = ""
                End If
            End If
        End If

        'マージン取得
        WORKSTR = MjComTranslator.P_GetPrintMarginInfo(2)

        ' The margin info comes back as tab-separated fields.
        ObjstrTbl = WORKSTR.Split(Chr(9))

        PageSettings.PaperKind = Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        My.Forms.RptForm.Viewer1.Toolbar.Enabled = False

        '基本的にレーザーは用紙の下と右は印字できない為
        ' [Top/Left]は設定値
        ' [Bottom/Right]は０
        PageSettings.Margins.Top = 0.03937 * ComMjVariable.PubDblTopMargine
        ' 0.03937 converts millimetres to inches, so a 10 mm setting gives 0.3937 in.
        PageSettings.Margins.Left = 0.03937 * ComMjVariable.PubDblLeftMargine
        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Right = 0

    End Sub

End Class
