' Builds a sales data list from the TmpRptDtOrderLine table in a temporary Jet database, one
' detail row per record in SortID order, on A4 landscape. ReportStart may switch the printer,
' opens the connection and a data reader, binds the fields and disables the preview toolbar.
' ReportEnd later re-enables the toolbar and closes the reader and the connection, so the
' connection field links the two events. For each row, Format counts the row for alternating
' shading, and BeforePrint makes every field as tall as the section.
Imports System.Drawing.Printing
Public Class ComRptDtOrderLineB

    '行カウント用変数
    Dim ObjIntRow As Integer

    'コネクション宣言
    Dim Objm_cnn As System.Data.OleDb.OleDbConnection


    ''' <summary>
    ''' The reader is closed before its connection; the Nothing check covers a ReportStart that
    ''' ended before the connection was created.
    ''' </summary>
    Private Sub ComRptDtOrderLineB_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        'プレビュー画面にツールバーを表示する
        ComRptDtOrderLineCForm.Viewer1.Toolbar.Enabled = True

        'データリーダーとコネクションを閉じる
        If TypeOf Me.DataSource Is System.Data.OleDb.OleDbDataReader Then
            CType(Me.DataSource, System.Data.OleDb.OleDbDataReader).Close()
        End If
        If Not Objm_cnn Is Nothing Then
            Objm_cnn.Close()
        End If

    End Sub

    Private Sub ComRptDtOrderLineB_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'SQL文
        Dim Objsql As String
        Dim Objsql1 As String
        Dim Objsql2 As String
        Dim Objsql3 As String
        Dim Objsql4 As String

        'データリーダー宣言
        Dim myCmd As System.Data.OleDb.OleDbCommand
        Dim myReader As System.Data.OleDb.OleDbDataReader

        'コネクションストリング
        Dim ObjDBName As String

        'プリンタ対応
        Dim dblPaperHeight As Double
        Dim dblPaperWidth As Double
        Dim blnDefaultPaper As Boolean
        ' The name returned decides whether to switch printers: an empty string keeps the current
        ' printer and skips the block below.
        ComMjVariable.PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(CStr(502), dblPaperHeight, dblPaperWidth, blnDefaultPaper)

        'プリンタ名が帰ってきたら
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            'デフォルトプリンタを保存してから切り替え
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()

            'プリンタ切り替え
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & "通常使うプリンタで処理を継続します。", "S", 1)
                'プリンタ設定失敗時は通常使うプリンタに戻しておく
                ComMjVariable.PubStrUsingPrinter = ""
            End If

        End If

        'レポートのサイズを決定する
        Me.PageSettings.PaperKind = PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        '帳票プレビュー時、編集中は印刷ボタンを押せなくする
        'プレビュー画面からツールバーを非表示にする
        ComRptDtOrderLineCForm.Viewer1.Toolbar.Enabled = False

        '余白を指定する
        Me.PageSettings.Margins.Top = 0.59055  '1.5(cm)
        Me.PageSettings.Margins.Left = 0.7874    '2(cm)
        Me.PageSettings.Margins.Bottom = 0.3937  '1(cm)
        Me.PageSettings.Margins.Right = 0   '0(cm)

        'DB接続文字列
        ObjDBName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ComMjVariable.PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"

        'SQL文（ヘッダー）
        Objsql1 = "SELECT TmpRptDtOrderLine.* "
        'SQL文（データソース）
        Objsql2 = "FROM TmpRptDtOrderLine "
        'SQL文（条件）
        Objsql3 = ""
        'SQL文（並びかえ）
        Objsql4 = "ORDER BY TmpRptDtOrderLine.SortID;"

        ' Objsql3 is empty, so no WHERE is added and every row in the temporary table is read,
        ' ordered by SortID.
        Objsql = Objsql1 & Objsql2 & Objsql3 & Objsql4


        Objm_cnn = New System.Data.OleDb.OleDbConnection(ObjDBName)
        myCmd = New System.Data.OleDb.OleDbCommand(Objsql, Objm_cnn)

        ' The connection must be open before ExecuteReader, and it stays open while the report
        ' reads from the reader; ReportEnd closes it.
        Objm_cnn.Open()

        myReader = myCmd.ExecuteReader()

        Me.DataSource = (myReader)
        txtOutDate.DataField = "OutDate"
        txtOrderNo.DataField = "OrderNo"
        ' With "#" an order number of 0 prints as blank, and "#,###" turns 1234567 into 1,234,567
        ' and also leaves zero amounts blank.
        txtOrderNo.OutputFormat = "#"
        txtCustomerName.DataField = "CutomerName"
        txtNotes.DataField = "Notes"
        txtTotalGokeiGaku.DataField = "TotalGokeiGaku"
        txtTotalGokeiGaku.OutputFormat = "#,###"
        txtTotalZeinukiGaku.DataField = "TotalZeinukiGaku"
        txtTotalZeinukiGaku.OutputFormat = "#,###"
        txtGenkaTotal.DataField = "TotalGenka"
        txtGenkaTotal.OutputFormat = "#,###"

        txtArari1.DataField = "YobiMoney1"
        txtArari1.OutputFormat = "#,###"
        txtArari2.DataField = "ArariTotal"
        txtArari2.OutputFormat = "#,###"

        txtSeikyuKbnNm.DataField = "SeikyuKbnNm"
        txtUriageKbnNm.DataField = "UriageKbnNm"

        '初期化
        ObjIntRow = 0
        '######################################################################################################
        '↓↓変数へのデータセット（ヘッダ部に出力する変数)
        '######################################################################################################
        lblTitle.Text = "販売データ一覧"

        'デモ版
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If

        lblDateHD.Text = ComMjVariable.PubStrCtrl003

    End Sub

    Private Sub Detail_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.AfterPrint

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        ' At BeforePrint the section height is final, so every text box and the background shape
        ' take that height and the borders and shading of all columns match.
        txtOutDate.Height = Detail.Height
        txtOrderNo.Height = Detail.Height
        txtCustomerName.Height = Detail.Height
        txtNotes.Height = Detail.Height
        txtTotalGokeiGaku.Height = Detail.Height
        txtTotalZeinukiGaku.Height = Detail.Height

        txtGenkaTotal.Height = Detail.Height
        txtArari1.Height = Detail.Height
        txtArari2.Height = Detail.Height

        txtSeikyuKbnNm.Height = Detail.Height
        txtUriageKbnNm.Height = Detail.Height

        shpDetailBack1.Height = Detail.Height

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        '行カウント
        ObjIntRow = ObjIntRow + 1

        ' Rows whose order number is 0 show the date in bold Gothic, and all other rows show it in
        ' regular Mincho; the font is set again for each row because the control is reused.
        If Int(txtOrderNo.Value) = 0 Then
            txtOutDate.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Bold)
        Else
            txtOutDate.Font = New Font("ＭＳ Ｐ明朝", 9, FontStyle.Regular)
        End If


        ' Row 1 is white, row 2 light gray, row 3 white, and so on, because the count starts at 0
        ' in ReportStart.
        If ObjIntRow Mod 2 <> 0 Then
            shpDetailBack1.BackColor = Color.White
        Else
            shpDetailBack1.BackColor = Color.LightGray
        End If

        'デモ版
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
            ' In demo mode the label is shown again and sized on every detail row.
            lblDemo.Width = 10.5
            lblDemo.Height = 0.2
        Else
            lblDemo.Visible = False
        End If


    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' Joins the two user names with one space, adds five spaces, then the current date
        ' formatted by P_DateFormat2 with argument 120.
        lblPages.Text = ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & Space(5) & MjComStringProc.P_DateFormat2(Date.Now, 120)

    End Sub
End Class
