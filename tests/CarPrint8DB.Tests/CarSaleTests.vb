Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB

''' <summary>Issue #16: the car-sale data form faMain and what it opens, reached from the main menu as the user does.</summary>
Public Class CarSaleTests

    Private Shared Function Ctl(ByVal frm As Form, ByVal name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Steps(ParamArray acts As Action(Of Form)()) As Queue(Of Action(Of Form))
        Return New Queue(Of Action(Of Form))(acts)
    End Function

    Private Shared Function Scalar(ByVal mdb As String, ByVal sql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Btn1_01 → faMain: a customer and a car price typed in and saved; opened again by its number, it shows them.</summary>
    <Fact>
    Public Sub EstimateSavedFromTheMenuIsReadBack()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtCustomerName").Text = "山田太郎"
                        Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                        Dialogs.Click(Ctl(frm, "CmdSave"))
                    End Sub,
                    Sub(frm) Dialogs.Click(Ctl(frm, "CmdExit")))
                MenuFolder.Press(f.Btn1_01)
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Assert.Equal("山田太郎", Scalar(mdb, "SELECT CutomerName FROM TblDtShahanMain WHERE OrderNo = 1"))
                Assert.Equal(1000000.0, CDbl(Scalar(mdb, "SELECT SharyoHontaiKin FROM TblDtShahanMain WHERE OrderNo = 1")))
                Assert.True(f.Visible)

                ' opened again for that number, as the data list opens it (mode 3)
                Dim seen As String = ""
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                seen = Ctl(frm, "txtCustomerName").Text & "|" & Ctl(frm, "txtSharyoHontaiKakaku").Text
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                ComMjVariable.PubStrSelectIndex1 = "1"
                ComMjVariable.PubIntCtrl002 = 3
                CarPrint8DB.My.MyProject.Forms.faMain.ShowDialog()
                Assert.Equal("山田太郎|1,000,000", seen)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub
    ''' <summary>An estimate saved through faMain, read back by faMain (mode 3), run as the plain-paper estimate: its pages hold the customer and the total.</summary>
    <Fact>
    Public Sub EstimateReportOnSavedDataHoldsCustomerAndTotal()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtCustomerName").Text = "山田太郎"
                        Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                        Dialogs.Click(Ctl(frm, "CmdSave"))
                    End Sub,
                    Sub(frm) Dialogs.Click(Ctl(frm, "CmdExit")))
                MenuFolder.Press(f.Btn1_01)
                MjVariable.S_WorkInit(1)
                Dim pages As String = ""
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Dim rpt As New Rpt_EstHakushi1()
                        rpt.Run()
                        For i As Integer = 0 To rpt.Document.Pages.Count - 1
                            pages &= rpt.Document.Pages(i).Text & vbLf
                        Next
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                ComMjVariable.PubStrSelectIndex1 = "1"
                ComMjVariable.PubIntCtrl002 = 3
                CarPrint8DB.My.MyProject.Forms.faMain.ShowDialog()
                Assert.Contains("山田太郎", pages)
                Assert.Contains("1,100,000", pages)     ' 1,000,000 + 10% tax
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Btn2_01S → f_SetMargineSet: a title typed in is saved on exit (CarPrn05.dat) and the estimate report prints it.</summary>
    <Fact>
    Public Sub MarginSettingsSavedByTheFormAreReadByTheReport()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("f_SetMargineSet") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtMargineSet_13").Text = "御見積書テスト"
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                MenuFolder.Press(f.Btn2_01S)
                Assert.True(IO.File.Exists(m.Exe("CarPrn05.dat")))
                Dim rpt As New Rpt_EstHakushi1()
                rpt.Run()
                Assert.Contains("御見積書テスト", rpt.Document.Pages(0).Text)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub
End Class
