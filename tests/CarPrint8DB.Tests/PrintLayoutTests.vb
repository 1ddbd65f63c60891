Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB

''' <summary>社名出力体裁設定 (ComFrmSetPrintImg3) as the main menu opens it, on a machine with a printer (a CUPS queue).</summary>
Public Class PrintLayoutTests

    ''' <summary>
    ''' Btn2_02 (tab 2 F2, plain-paper car estimate) opens the form with the default printer chosen and its margins; a
    ''' company-name font (as F2's font dialog leaves it) and the top margin changed there are saved when F12 closes it,
    ''' shown again when it opens next, and used by the estimate report.
    ''' </summary>
    <Fact>
    Public Sub LayoutSavedOnF12IsShownAgainAndUsedByTheEstimate()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim printer As String = MjComPrinter.P_PrinterGetUsing()   ' the default CUPS queue (none: the form could not close)
                Assert.NotEqual("", printer)
                Dim shown As New List(Of String)
                Dim look As Action(Of Form) = Sub(frm)
                                                  Dim s = CType(frm, ComFrmSetPrintImg3)
                                                  shown.Add(s.ListBoxPrinter.SelectedItem & "|" & s.txtTop.Text & "|" & s.lblFontName1.Text & "|" & s.lblFontSize1.Text)
                                              End Sub
                dlg.Steps("ComFrmSetPrintImg3") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        look(frm)
                        Dim s = CType(frm, ComFrmSetPrintImg3)
                        s.lblFontName1.Text = "IPAGothic" : s.lblFontSize1.Text = "14"
                        s.txtTop.Text = "20"
                        Dialogs.CallPrivate(frm, "ComFrmSetPrintImg3_KeyDown", frm, New KeyEventArgs(Keys.F12))
                    End Sub,
                    Sub(frm)
                        look(frm)
                        Dialogs.CallPrivate(frm, "ComFrmSetPrintImg3_KeyDown", frm, New KeyEventArgs(Keys.F12))
                    End Sub})
                dlg.Messages.Clear()
                MenuFolder.Press(f.Btn2_02)
                MenuFolder.Press(f.Btn2_02)
                Assert.Equal({printer & "|10|ＭＳ 明朝|10", printer & "|20|IPAGothic|14"}, shown.ToArray())
                Assert.Empty(dlg.Messages)

                Dim rpt As New Rpt_EstHakushi1()
                rpt.Run()
                Assert.Equal(20 * 0.03937, rpt.PageSettings.Margins.Top, 3)
                Dim name = rpt.Document.Pages(0).Items.First(Function(i) i.Text = ComMjVariable.PubStr_UserName1)
                Assert.Equal("IPAGothic", name.Font.Name)
                Assert.Equal(14.0!, name.Font.SizeInPoints)
            End Sub)
    End Sub
End Class
