' Prints a landscape A4 report listing sales data, read from a temporary database table.
' ReportStart picks the printer and page layout, opens an OleDb connection and reader, and binds
' the report's text boxes to the reader's columns. For each row, Detail_Format shades alternate
' rows and chooses the date font. PageHeader_Format stamps the user names and the current time on
' each page. ReportEnd closes the reader and the connection that ReportStart left open, so the
' connection field and the row counter are shared between these handlers and ReportStart must run
' first.
Option Explicit On

Imports System.Data.OleDb
Public Class ComRptDtOrderLine
    ''' <summary>
    ''' Reset to 0 in ReportStart and raised by one in each Detail_Format; its parity decides the
    ''' row shading.
    ''' </summary>
    Dim ObjIntRow As Integer    '出力処理中レコードカウンタ
    '使用するテーブルをタイプ宣言
    Dim Objm_cnn As OleDbConnection                                 'データベースオブジェクト

    Public Sub New()
        InitializeComponent()
    End Sub

    '------------------------------------------------------------------------------------------------------------------
    '   機能      : 出力終了
    '   イベント  : ComRptDtOrderLine_ReportEnd
    '   機能説明  : ビューアのツールバーを有効に戻す
    '   備考      :
    '------------------------------------------------------------------------------------------------------------------
    Private Sub ComRptDtOrderLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' Undoes the toolbar disabling done in ReportStart, so the viewer is usable again once
        ' output ends.
        ComRptDtOrderLineForm.Viewer1.Toolbar.Enabled = True
        ' DataSource holds the reader set in ReportStart; TryCast gives Nothing for any other
        ' type, which skips the Close. The reader is closed before its connection.
        Dim objReader As OleDbDataReader = TryCast(DataSource, OleDbDataReader)
        If objReader IsNot Nothing Then
            objReader.Close()
        End If
        If Objm_cnn IsNot Nothing Then
            Objm_cnn.Close()
            Objm_cnn.Dispose()
            ' Clearing the field makes a repeated ReportEnd skip the Close and Dispose.
            Objm_cnn = Nothing
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------
    '   機能      : 出力開始
    '   イベント  : ComRptDtOrderLine_ReportStart
    '   機能説明  : 
    '   備考      :
    '------------------------------------------------------------------------------------------------------------------
    Private Sub ComRptDtOrderLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim blnOnOff As Boolean
        Dim dblValue1 As Double
        Dim dblValue2 As Double
        'ブロック：指定の帳票印刷プリンターとON/OFF状態を取得
        ComMjVariable.PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(501, dblValue1, dblValue2, blnOnOff)

        'If文：ComPrinterUsing関数で使用するプリンターがSetされたか？
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            ' Keeps the current default printer name in PubStrDefaultPrinter before the chosen
            ' printer is made current.
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()
            '設定
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                ComMjMsgBox.S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                                     "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                                     "通常使うプリンタで処理を継続します。", _
                                     "S", _
                                     1)
                ' Clearing the name after a failed switch leaves output on the usual printer, as
                ' the message tells the user.
                ComMjVariable.PubStrUsingPrinter = ""
            End If
            'End Blook:ComPrinterUsing関数で使用するプリンターがSetされたか？
        End If
        ' Together with the margins below, this fixes the page layout before any section is
        ' formatted.
        PageSettings.PaperKind = Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        ComRptDtOrderLineForm.Viewer1.Toolbar.Enabled = False

        '====<レポートサイズ・設定>=============================================================================
        'マージンの上下左右 上)0.59055インチ、左)0.7874インチ、下)0.3937インチ、右)0インチ
        PageSettings.Margins.Top = 0.59055!
        ' The margins are metric values in inches: 0.59055 is 15 mm, 0.7874 is 20 mm and 0.3937 is
        ' 10 mm.
        PageSettings.Margins.Left = 0.7874!
        PageSettings.Margins.Bottom = 0.3937!
        PageSettings.Margins.Right = 0.0!
        '====<SQL文を作成しデータソースをセットする>===========================================================
        'SQL文作成
        Dim m_OleDbConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                "Data Source=" & ComMjVariable.PubStrTmpFullName1 & ";" & _
                                                "Jet OLEDB:Database Password=;"
        ' The WHERE part is empty, so every row of TmpRptDtOrderLine is printed in SortID order.
        ' The table lives in the file named by PubStrTmpFullName1.
        Dim m_strSelect As String = "SELECT TmpRptDtOrderLine.* "
        Dim m_strFrom As String = "FROM TmpRptDtOrderLine "
        Dim m_strWhere As String = ""
        Dim m_strOrderBy As String = "ORDER BY TmpRptDtOrderLine.SortID;"

        Dim m_strSQL As String = m_strSelect & _
                                 m_strFrom & _
                                 m_strWhere & _
                                 m_strOrderBy

        'データベース接続とコマンドを作成
        Objm_cnn = New OleDbConnection(m_OleDbConnectionString)                                 'データベースオブジェクト
        Dim MySQL As OleDbCommand = New OleDbCommand(m_strSQL, Objm_cnn)
        Dim m2OleDbReader As OleDbDataReader
        'データベースからレコードを読込む(読み取り専用データリーダー)
        Objm_cnn.Open()                                                     'データベースオブジェクトのオープン()
        ' The reader is forward-only and tied to Objm_cnn, so the connection is not closed here;
        ' ReportEnd releases both.
        m2OleDbReader = MySQL.ExecuteReader()                               'ＳＱＬを発行し、結果得る
        'DataSourceプロパティの設定
        DataSource = m2OleDbReader                                          'データソースをセット

        '====<データコントロールとデータフィールドの連結>=======================================================
        txtOutDate.DataField = "OutDate"
        txtOrderNo.DataField = "OrderNo"
        ' "#" prints the order number without separators, while "#,###" inserts thousands
        ' separators, e.g. 1234567 becomes 1,234,567. With "#,###" a zero amount prints as blank.
        txtOrderNo.OutputFormat = ("#")
        txtTotalGokeiGaku.DataField = "TotalGokeiGaku"
        txtTotalGokeiGaku.OutputFormat = ("#,###")
        txtTotalZeinukiGaku.DataField = "TotalZeinukiGaku"
        txtTotalZeinukiGaku.OutputFormat = ("#,###")
        txtTotalKazeiTaishoGaku.DataField = "TotalKazeiTaishoGaku"
        txtTotalKazeiTaishoGaku.OutputFormat = ("#,###")
        txtTotalTaxGaku.DataField = "TotalTaxGaku"
        txtTotalTaxGaku.OutputFormat = ("#,###")
        txtTotalHikazeiTaishoGaku.DataField = "TotalHikazeiTaishoGaku"
        txtTotalHikazeiTaishoGaku.OutputFormat = ("#,###")
        txtTotalKazeiTaishoGakuGenka.DataField = "TotalKazeiTaishoGakuGenka"
        txtTotalKazeiTaishoGakuGenka.OutputFormat = ("#,###")
        txtArariTax.DataField = "ArariTax"
        txtArariTax.OutputFormat = ("#,###")
        txtTotalHikazeiTaishoGakuGenka.DataField = "TotalHikazeiTaishoGakuGenka"
        txtTotalHikazeiTaishoGakuGenka.OutputFormat = ("#,###")
        txtArariNonTax.DataField = "ArariNonTax"
        txtArariNonTax.OutputFormat = ("#,###")
        txtArariTotal.DataField = "ArariTotal"
        txtArariTotal.OutputFormat = ("#,###")
        txtTotalNyukinGaku.DataField = "TotalNyukinGaku"
        txtTotalNyukinGaku.OutputFormat = ("#,###")
        ' No OutputFormat is set for this field or the two name fields, so their values print
        ' unformatted.
        txtMinyukinGaku.DataField = "MinyukinGaku"
        txtSeikyuKbnNm.DataField = "SeikyuKbnNm"
        txtUriageKbnNm.DataField = "UriageKbnNm"

        '明細行カウンターをクリア
        ObjIntRow = 0

        '帳票タイトルセット
        lblTitle.Text = "販売データ一覧"

        ' The demo label is shown only while the demo flag is set; Detail_Format repeats this
        ' check for each row.
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If

        '作成日時取り込み
        lblDateHD.Text = ComMjVariable.PubStrCtrl003

    End Sub

    '------------------------------------------------------------------------------------------------------------------
    '   機能      : Detail部　出力後
    '   イベント  : Detail_AfterPrint
    '   機能説明  : 
    '   備考      :
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Detail_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.AfterPrint
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Counting happens before the parity test, so the first row (1, odd) is white, the second
        ' LightGray, and so on.
        ObjIntRow = ObjIntRow + 1

        ' A row whose order number has an Int value of 0 gets a bold gothic date. All other rows
        ' use regular Mincho.
        If Int(txtOrderNo.Value) = 0 Then
            txtOutDate.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Bold)
        Else
            txtOutDate.Font = New Font("ＭＳ Ｐ明朝", 9, FontStyle.Regular)
        End If

        '1行おきに色を付ける
        If (ObjIntRow Mod 2) <> 0 Then
            shpDetailBack1.BackColor = System.Drawing.Color.White
        Else
            shpDetailBack1.BackColor = System.Drawing.Color.LightGray
        End If

        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
            ' The demo label is resized on every detail row while the demo flag is on.
            lblDemo.Width = 10.5
            lblDemo.Height = 0.2
        Else
            lblDemo.Visible = False
        End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The header shows the two user names joined by one space, then five spaces, then the
        ' current time formatted by P_DateFormat2 with argument 120.
        lblPages.Text = ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & _
                        Space(5) & MjComStringProc.P_DateFormat2(CStr(DateTime.Now), 120)
    End Sub

End Class
