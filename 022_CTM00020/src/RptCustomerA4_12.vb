Imports System.Data.OleDb

'------------------------------------------------------------------------------
' A4 宛名ラベル 12 面（2 列 × 6 段）
'   TEMP\TempDat1.mdb の TmpMfCustomer12WithNotes（frm_Main.P_MakeTmpMfCustomer12 が作る）を
'   1 行 = 1 シートとして印刷する。顧客コード 0 の面は空白。備考(NotesNN)は宛名の下に付ける。
'   （012 ComRptCustomer12 と同じ面の並び・余白の取り方。あちらは TmpMfCustomer12 と ComRptFrmCustomerA4 用）
'------------------------------------------------------------------------------
Partial Public Class RptCustomerA4_12

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd; it stays a field because the reader bound as
    ''' DataSource needs the connection open for the whole run.
    ''' </summary>
    Private Objm_cnn As OleDbConnection    '共通Connection
    ''' <summary>
    ''' Each of the four arrays holds index 0 to 11, one slot per label face; slot i pairs with
    ''' controls and fields numbered i+1, for example slot 0 with lblSheet01 and CustomerCd01.
    ''' </summary>
    Private ObjLabelCtrl() As DataDynamics.ActiveReports.Label
    Private ObjTextCtrl() As DataDynamics.ActiveReports.TextBox
    Private ObjNoteCtrl() As DataDynamics.ActiveReports.TextBox
    Private ObjlabelHyoukabanInfo() As DataDynamics.ActiveReports.Label

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs when the report finishes; it sets PubBlnNormalPrintOut, turns the viewer toolbar back
    ''' on after ReportStart turned it off, and closes the reader before its connection.
    ''' </summary>
    Private Sub RptCustomerA4_12_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        PubBlnNormalPrintOut = True

        '印刷プレビュー用ツールバーを使用可能にする
        frm_Main.Viewer1.Toolbar.Enabled = True

        'DataReaderとConnectionを閉じる
        If TypeOf Me.DataSource Is OleDbDataReader Then
            CType(Me.DataSource, OleDbDataReader).Close()
        End If
        If Not Objm_cnn Is Nothing Then
            Objm_cnn.Close()
        End If
    End Sub

    Private Sub RptCustomerA4_12_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim dblMartopMM As Double      '上余白
        Dim dblMarleftMM As Double     '左余白
        Dim blnPprOrien As Boolean     '印刷の向き
        Dim objCmd As OleDbCommand
        Dim IntCnt As Integer

        '使用プリンター取得（余白変更の帳票番号 301）
        PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(301, dblMartopMM, dblMarleftMM, blnPprOrien)

        ' An empty name from P_PrinterGetOfPaper leaves the current printer in use; otherwise the
        ' current printer's name goes into PubStrDefaultPrinter before switching.
        If PubStrUsingPrinter <> "" Then
            PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()
            If MjComPrinter.P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                Call S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                              "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                              "通常使うプリンタで処理を継続します。", "S", 1)
                ' Clearing the name records that no switch took place, so printing goes on with
                ' the usual printer.
                PubStrUsingPrinter = ""
            End If
        End If

        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        frm_Main.Viewer1.Toolbar.Enabled = False

        ' mm -> inch
        Me.PageSettings.Margins.Top = 0.03937 * dblMartopMM
        ' The factor converts millimetres to inches: a 10 mm left margin becomes 0.3937 inch.
        Me.PageSettings.Margins.Left = 0.03937 * dblMarleftMM
        Me.PageSettings.Margins.Bottom = 0
        Me.PageSettings.Margins.Right = 0

        Objm_cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                       "Data Source=" & PubStrTmpFullName1 & ";" & _
                                       "Jet OLEDB:Database Password=;")
        ' Rows come in PageID order, and each row holds the twelve faces of one sheet.
        objCmd = New OleDbCommand("SELECT TmpMfCustomer12WithNotes.* FROM TmpMfCustomer12WithNotes ORDER BY TmpMfCustomer12WithNotes.PageID;", Objm_cnn)
        Objm_cnn.Open()
        Me.DataSource = objCmd.ExecuteReader()

        ' ページブレーク（ページIDをグループ項目とする）
        Me.GroupHeader1.DataField = "PageID"
        ' Each new PageID value starts a new page, so each row prints on its own A4 sheet.
        Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        ReDim ObjLabelCtrl(11)
        ReDim ObjTextCtrl(11)
        ReDim ObjNoteCtrl(11)
        ReDim ObjlabelHyoukabanInfo(11)
        For IntCnt = 0 To 11
            ' Format(…, "00") builds names from lblSheet01 to lblSheet12; if no control has that
            ' name, the slot stays Nothing and the DataField assignment below fails.
            ObjLabelCtrl(IntCnt) = DirectCast(Me.Detail.Controls("lblSheet" & Format(IntCnt + 1, "00")), DataDynamics.ActiveReports.Label)
            ObjTextCtrl(IntCnt) = DirectCast(Me.Detail.Controls("txtCustomerCD" & Format(IntCnt + 1, "00")), DataDynamics.ActiveReports.TextBox)
            ObjNoteCtrl(IntCnt) = DirectCast(Me.Detail.Controls("txtNotes" & Format(IntCnt + 1, "00")), DataDynamics.ActiveReports.TextBox)
            ObjlabelHyoukabanInfo(IntCnt) = DirectCast(Me.Detail.Controls("labelHyoukabanInfo" & Format(IntCnt + 1, "00")), DataDynamics.ActiveReports.Label)
            ' Binding to CustomerCd01 to CustomerCd12 and Notes01 to Notes12 lets Detail_Format
            ' read each face's raw values for the current row.
            ObjTextCtrl(IntCnt).DataField = "CustomerCd" & Format(IntCnt + 1, "00")
            ObjNoteCtrl(IntCnt).DataField = "Notes" & Format(IntCnt + 1, "00")
        Next
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim i As Integer

        For i = 0 To UBound(ObjLabelCtrl)
            ' Cleared first so that a blank face does not keep the text from the previous sheet.
            ObjLabelCtrl(i).Text = ""
            ' 値があるものは顧客コードの変換を行う（0 = 空白の面）
            If Trim(ObjTextCtrl(i).Value & "") <> "0" And Trim(ObjTextCtrl(i).Value & "") <> "" Then
                ' A code of 0 or an empty value leaves the face blank; any other value goes
                ' through CInt, so a code that is not numeric throws here.
                ObjLabelCtrl(i).Text = MjComTranslator.P_GetTransMakeDataForReportCstRpt12(CInt(ObjTextCtrl(i).Value.ToString()), 23, True)
                If Trim(ObjNoteCtrl(i).Value & "") <> "" Then
                    ' The trimmed note goes on a new line under the address, and only on faces
                    ' that have an address.
                    ObjLabelCtrl(i).Text = ObjLabelCtrl(i).Text & vbCrLf & Trim(ObjNoteCtrl(i).Value & "")
                End If
            End If

            ' 評価版ラベル（宛名のある面だけ）
            ObjlabelHyoukabanInfo(i).Visible = (PubBlnDemo = True And ObjLabelCtrl(i).Text <> "")
        Next
    End Sub

End Class
