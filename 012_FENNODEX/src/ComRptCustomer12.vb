''' <summary>
''' Renders an A4 portrait report from the TmpMfCustomer12 table in the temporary Jet database, one
''' page per PageID, with up to twelve customer-code slots per page. ReportStart picks the printer,
''' opens the connection and reader, binds the fields and fills three index-aligned control arrays.
''' Detail_Format uses those arrays for each record: it turns each nonzero code into display text
''' and, in demo mode, lays a notice label over each filled slot. ReportEnd closes the reader and
''' connection and turns the viewer toolbar back on, which ReportStart had turned off.
''' </summary>
Public Class ComRptCustomer12

    ''' <summary>
    ''' Opened in ReportStart and kept open while the reader feeds the report; closed in ReportEnd.
    ''' </summary>
    Dim Objm_cnn As OleDb.OleDbConnection
    ''' <summary>
    ''' The three arrays are parallel: index i in each refers to the same slot, so Detail_Format can
    ''' pair a code box with its display label and demo label.
    ''' </summary>
    Dim ObjLabelCtrl() As DataDynamics.ActiveReports.Label
    Dim ObjTextCtrl() As DataDynamics.ActiveReports.TextBox
    Dim ObjlabelHyoukabanInfo() As DataDynamics.ActiveReports.Label
    Dim ObjStrTbl() As String
    Dim Obj_m_cnn As OleDb.OleDbConnection


    Private Sub ComRptCustomer12_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ComRptFrmCustomerA4.Viewer1.Toolbar.Enabled = True
        ' The data source is the reader opened in ReportStart; it is closed before its connection.
        Dim rdEnd As OleDb.OleDbDataReader = TryCast(Me.DataSource, OleDb.OleDbDataReader)
        If rdEnd IsNot Nothing Then rdEnd.Close()
        If Objm_cnn IsNot Nothing Then Objm_cnn.Close()
    End Sub

    Private Sub ComRptCustomer12_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        '使用プリンタ設定
        Dim blnGetOfPpr As Boolean
        Dim dblPprHeight As Double, dblPprWidth As Double

        ' A non-empty result is a printer name to switch to; an empty one means the default
        ' printer is kept.
        ComMjVariable.PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(CStr(301), dblPprWidth, dblPprHeight, blnGetOfPpr)

        Dim m_cmd As OleDb.OleDbCommand
        Dim strCnn As String
        Dim m_rd As OleDb.OleDbDataReader
        Dim strFrom As String, strOrderby As String, strSQL As String, strSQLAll As String, strWhere As String

        If ComMjVariable.PubStrUsingPrinter <> "" Then  'デフォルトのプリンタと使用プリンタが異なる場合（デフォルト変更）

            ' The current default is saved in PubStrDefaultPrinter before switching.
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then

                ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                                     "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                                     "通常使うプリンタで処理を継続します。", "S", 1)

                ' Clearing the name lets printing go on with the default printer instead of
                ' failing the report.
                ComMjVariable.PubStrUsingPrinter = ""

            End If

        End If

        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4

        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ' Kept disabled until ReportEnd so the viewer cannot be used while pages are still being
        ' built.
        ComRptFrmCustomerA4.Viewer1.Toolbar.Enabled = False

        ' 0.03937 is inches per millimetre, so a value of 10 gives a margin of 0.3937 inch.
        Me.PageSettings.Margins.Top = 0.03937 * dblPprWidth
        Me.PageSettings.Margins.Left = 0.03937 * dblPprHeight
        Me.PageSettings.Margins.Bottom = 0 * 0.03937
        Me.PageSettings.Margins.Right = 0 * 0.03937

        strCnn = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                 "Data Source=" & ComMjVariable.PubStrTmpFullName1 & ";" & _
                 "Jet OLEDB:Database Password=;"

        strSQL = "SELECT TmpMfCustomer12.* "
        strFrom = "FROM TmpMfCustomer12 "
        strWhere = ""
        ' Sorting by PageID keeps each page's rows together; the group header starts a new page
        ' each time PageID changes.
        strOrderby = "ORDER BY TmpMfCustomer12.PageID;"
        strSQLAll = strSQL & strFrom & strWhere & strOrderby


        Objm_cnn = New OleDb.OleDbConnection(strCnn)

        m_cmd = New OleDb.OleDbCommand(strSQLAll, Objm_cnn)
        Objm_cnn.Open()
        m_rd = m_cmd.ExecuteReader()
        Me.DataSource = m_rd

        ' ページブレーク設定（ページIDをグループ項目とする）
        Me.GroupHeader1.DataField = "PageID"
        Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        ' IDのセット
        txtPageID.DataField = "PageID"

        txtCustomerCD01.DataField = "CustomerCd01"
        txtCustomerCD02.DataField = "CustomerCd02"
        txtCustomerCD03.DataField = "CustomerCd03"
        txtCustomerCD04.DataField = "CustomerCd04"
        txtCustomerCD05.DataField = "CustomerCd05"
        txtCustomerCD06.DataField = "CustomerCd06"
        txtCustomerCD07.DataField = "CustomerCd07"
        txtCustomerCD08.DataField = "CustomerCd08"
        txtCustomerCD09.DataField = "CustomerCd09"
        txtCustomerCD10.DataField = "CustomerCd10"
        txtCustomerCD11.DataField = "CustomerCd11"
        txtCustomerCD12.DataField = "CustomerCd12"

        ' ReDim(11) gives twelve elements, 0 to 11, one per customer-code slot.
        ReDim ObjLabelCtrl(11)

        ObjLabelCtrl(0) = lblSheet1
        ObjLabelCtrl(1) = lblSheet2
        ObjLabelCtrl(2) = lblSheet3
        ObjLabelCtrl(3) = lblSheet4
        ObjLabelCtrl(4) = lblSheet5
        ObjLabelCtrl(5) = lblSheet6
        ObjLabelCtrl(6) = lblSheet7
        ObjLabelCtrl(7) = lblSheet8
        ObjLabelCtrl(8) = lblSheet9
        ObjLabelCtrl(9) = lblSheetA
        ObjLabelCtrl(10) = lblSheetB
        ObjLabelCtrl(11) = lblSheetC

        ReDim ObjTextCtrl(11)

        ObjTextCtrl(0) = txtCustomerCD01
        ObjTextCtrl(1) = txtCustomerCD02
        ObjTextCtrl(2) = txtCustomerCD03
        ObjTextCtrl(3) = txtCustomerCD04
        ObjTextCtrl(4) = txtCustomerCD05
        ObjTextCtrl(5) = txtCustomerCD06
        ObjTextCtrl(6) = txtCustomerCD07
        ObjTextCtrl(7) = txtCustomerCD08
        ObjTextCtrl(8) = txtCustomerCD09
        ObjTextCtrl(9) = txtCustomerCD10
        ObjTextCtrl(10) = txtCustomerCD11
        ObjTextCtrl(11) = txtCustomerCD12

        ReDim ObjlabelHyoukabanInfo(11)
        ObjlabelHyoukabanInfo(0) = labelHyoukabanInfo01

        ObjlabelHyoukabanInfo(1) = labelHyoukabanInfo02
        ObjlabelHyoukabanInfo(2) = labelHyoukabanInfo03
        ObjlabelHyoukabanInfo(3) = labelHyoukabanInfo04
        ObjlabelHyoukabanInfo(4) = labelHyoukabanInfo05
        ObjlabelHyoukabanInfo(5) = labelHyoukabanInfo06
        ObjlabelHyoukabanInfo(6) = labelHyoukabanInfo07
        ObjlabelHyoukabanInfo(7) = labelHyoukabanInfo08
        ObjlabelHyoukabanInfo(8) = labelHyoukabanInfo09
        ObjlabelHyoukabanInfo(9) = labelHyoukabanInfo10
        ObjlabelHyoukabanInfo(10) = labelHyoukabanInfo11
        ObjlabelHyoukabanInfo(11) = labelHyoukabanInfo12

    End Sub


    ''' <summary>
    ''' Runs for each detail record and relies on ReportStart having filled the arrays.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim i As Integer
        ' Every label is cleared first because the next loop writes only nonzero slots; without
        ' this, text from the previous record would remain.
        For i = 0 To UBound(ObjLabelCtrl)
            ObjLabelCtrl(i).Text = ""

        Next

        For i = 0 To UBound(ObjTextCtrl)
            ' 値があるものは顧客コードの変換を行う
            If Trim(ObjTextCtrl(i).Value & "") <> "0" Then
                ' The code is passed as an integer, for example 5 for a field value " 5 ", and the
                ' returned text becomes the label's text.
                ObjLabelCtrl(i).Text = MjComTranslator.P_GetTransMakeDataForReportCstRpt12(CInt(ObjTextCtrl(i).Value.ToString()), 23, True)
                ObjLabelCtrl(i).Font() = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)

            End If
        Next

        ' 評価版ラベル(表示・非表示)
        For i = 0 To UBound(ObjlabelHyoukabanInfo)
            ' This loop must follow the translation loop because it checks the label text written
            ' there.
            If ComMjVariable.PubBlnDemo = True Then

                If Trim(ObjLabelCtrl(i).Text & "") <> "" Then
                    ObjlabelHyoukabanInfo(i).Visible = True
                    ' The demo label takes the exact position and size of its slot's label so that
                    ' it covers it.
                    ObjlabelHyoukabanInfo(i).Top = ObjLabelCtrl(i).Top
                    ObjlabelHyoukabanInfo(i).Left = ObjLabelCtrl(i).Left
                    ObjlabelHyoukabanInfo(i).Width = ObjLabelCtrl(i).Width
                    ObjlabelHyoukabanInfo(i).Height = ObjLabelCtrl(i).Height
                Else
                    ObjlabelHyoukabanInfo(i).Visible = False
                End If
            Else
                ObjlabelHyoukabanInfo(i).Visible = False
            End If
        Next

    End Sub
End Class
