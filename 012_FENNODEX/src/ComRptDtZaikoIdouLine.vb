''' <summary>
''' Prints a stock-movement list with ActiveReports, one page group per Kubun value. ReportStart
''' reads the SQL text and a date-range string from shared ComMjVariable arguments, opens an OLE DB
''' connection, runs the query and binds the reader as the report's data source. ReportEnd closes
''' that reader and connection. For each row, Detail_Format turns the raw bound fields into display
''' text and shades alternate rows using m_iRow. The page header and group footer reset m_iRow, and
''' PageHeader_Format builds the title from the current group's Kubun and the date range.
''' </summary>
Public Class ComRptDtZaikoIdouLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Counts detail rows for the alternating shading. Detail_Format increments it, and the page
    ''' header and group footer set it back to 0, so striping restarts white on each page and after
    ''' each group.
    ''' </summary>
    Private m_iRow As Integer

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd, or closed at once in ReportStart if the query
    ''' fails.
    ''' </summary>
    Private Obj_m_cnn As OleDb.OleDbConnection
    Private ObjIntNyuShukoKbn As Integer
    ''' <summary>
    ''' Date-range text from PubStrArg1; it is appended to the page title only when it is non-empty.
    ''' </summary>
    Private ObjStrDateRange As String

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナのために必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' TryCast gives Nothing when DataSource is not a reader, which is the case if ReportStart
    ''' failed before binding it. Both closes are then skipped or harmless. The reader is closed
    ''' before its connection.
    ''' </summary>
    Private Sub ComRptDtZaikoIdouLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        Dim rdr As OleDb.OleDbDataReader = TryCast(MyBase.DataSource, OleDb.OleDbDataReader)
        If rdr IsNot Nothing Then rdr.Close()
        If Obj_m_cnn IsNot Nothing Then Obj_m_cnn.Close()
    End Sub

    Private Sub ComRptDtZaikoIdouLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim cmd As OleDb.OleDbCommand                           ' コマンド オブジェクト 
        Dim reader As OleDb.OleDbDataReader                     ' リーダー

        ' These values come from shared state, so the caller must set PubIntArg0, PubStrArg0 (the
        ' SQL) and PubStrArg1 before running the report.
        ObjIntNyuShukoKbn = ComMjVariable.PubIntArg0
        ObjStrDateRange = ComMjVariable.PubStrArg1

        Dim connectionString As String
        connectionString = ComMjOLE.P_JetMdbGetConnectString()               ' ＯＬＥＤＢコネクションストリング取得関数実行（共通）
        Obj_m_cnn = New OleDb.OleDbConnection(connectionString)    ' ＯＬＥＤＢコネクション生成

        '/*--------------------------------------------------------------------------
        '/  データダイナミクス.帳票デザイナによる日付出力用
        '/-------------------------------------------------------------------------*/
        cmd = New OleDb.OleDbCommand(ComMjVariable.PubStrArg0, Obj_m_cnn)         ' OleDbCommand を作成する

        ' The connection is opened only after the command exists, so a failed open leaves nothing
        ' to clean up here.
        Obj_m_cnn.Open()                                                    ' OleDbConnectionを開く

        ' If the query throws, the connection is closed and the exception is rethrown with its
        ' original stack, and DataSource is never set.
        Try
            reader = cmd.ExecuteReader()                                    ' ExecuteReader を呼び出す
        Catch
            Obj_m_cnn.Close()
            Throw
        End Try

        ' The reader is forward-only, and the report reads it once in row order. A group breaks
        ' whenever Kubun changes between consecutive rows, so the SQL must sort by Kubun for each
        ' value to form a single group.
        MyBase.DataSource = reader                                          ' Myreportにリーダーを設定

        ' 印刷書式初期設定 ※0.000inch=0.00000cm
        ' 上横下右　中票↓
        MyBase.PageSettings.Margins.Top = 0.3937        'default = 1inch
        ' Margins are in inches: 0.3937 is 1 cm, 0.19685 is 0.5 cm and 0.7874 is 2 cm.
        MyBase.PageSettings.Margins.Bottom = 0.19685    'default = 1inch
        MyBase.PageSettings.Margins.Left = 0.7874       'default = 1inch
        MyBase.PageSettings.Margins.Right = 0.19685     'default = 1inch

        '中優先印刷時は　Custom に初期設定
        MyBase.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom

        '出力サイズ単票＜単票優先印刷時＞
        MyBase.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4

        '向き（縦・横）を設定す
        'Landscape （横）
        'Portrait  （縦）
        MyBase.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        '改行設定
        ' NewPage.Before=開始、NewPage.After=終了による改ページ設定の場合、
        ' 対象文字を設定欄を記入してください。
        txtKubun_GH.DataField = "Kubun"
        ' Each change of Kubun starts a group. NewPage.Before puts every group on a fresh page, so
        ' the page header's txtKubun_GH always matches that page's rows.
        GroupHeader1.DataField = "Kubun"
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        '明細項目設定
        txtKubun_PH.DataField = "Kubun"
        ' These controls hold raw column values. Detail_Format reads them to fill the
        ' txtNyuShukoDayV, txtIdKeyView, txtIdouSuV and txtNotesView display boxes.
        txtNyuShukoDay.DataField = "NyuShukoDay"
        txtIdKey.DataField = "IdKey"
        txtHINMEI_MF.DataField = "HINMEI_MF"
        txtHINMEI_HMF.DataField = "HINMEI_HMF"
        txtIdouSu.DataField = "IdouSu"
        txtBlcNo.DataField = "BlcNo"
        txtOrderNo.DataField = "OrderNo"
        txtOrderBlcNo.DataField = "OrderBlcNo"
        txtShireTanka.DataField = "ShireTanka"
        txtShireKakaku.DataField = "ShireKakaku"
        txtNotes.DataField = "Notes"
        txtBlanchNo.DataField = "BlanchNo"
        txtSokoNo.DataField = "SokoNo"
        txtCategoryId.DataField = "CategoryId"
        txtKubun.DataField = "Kubun"
        txtShiiresakiNm.DataField = "ShiiresakiNm"
        txtShiiresakiCd.DataField = "ShiiresakiCd"
        txtHanbaisakiNm.DataField = "HanbaisakiNm"
        txtHan_CustomerCd.DataField = "Han_CustomerCd"
        txtHenpinsakiNm.DataField = "HenpinsakiNm"
        txtHenpinsakiCd.DataField = "HenpinsakiCd"
        txtMAX_SHOSU.DataField = "MAX_SHOSU"

        ' Starts the shading count at zero so the first row prints white.
        m_iRow = 0

        '仮出力設定
        lblTitle.Text = "在庫移動データ一覧表"                                      'タイトル仮設定

        If (ComMjVariable.PubBlnDemo = True) Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If      'If (ComMjVariable.PubBlnDemo = True)

    End Sub

    ''' <summary>
    ''' Sizes every display column to the detail section's height so all columns span the full row.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        '明細行の高さに合わせる
        txtNyuShukoDayV.Height = Detail.Height
        txtIdKey.Height = Detail.Height
        txtIdKeyView.Height = Detail.Height
        txtIdouSuV.Height = Detail.Height
        txtNotesView.Height = Detail.Height
        If (ComMjVariable.PubBlnDemo = True) Then
            lblDemo.Height = Detail.Height
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        'テキスト変数（yyyymmdd）を日付に変換
        txtNyuShukoDayV.Text = MjComStringProc.P_DateFormatFrmYYYYMMDD(txtNyuShukoDay.Value.ToString & "")

        '商品名と商品名(未加工)が同じ場合は商品名(未加工)を表示
        If (Trim(txtHINMEI_HMF.Value.ToString & "") = Trim(txtHINMEI_MF.Value.ToString & "")) Then
            ' Example: "Bolt" and "Bolt" print "Bolt". "Bolt" with "Bolt M8" prints "Bolt(Bolt
            ' M8)".
            txtIdKeyView.Text = Trim(txtHINMEI_HMF.Value.ToString & "")
        Else
            txtIdKeyView.Text = Trim(txtHINMEI_HMF.Value.ToString & "") + "(" + Trim(txtHINMEI_MF.Value.ToString & "") + ")"
        End If

        '数量小数点の設定
        txtIdouSuV.Text = MjComStringProc.P_NumFormatVB(Trim(CType(txtIdouSu.Value & "", System.String)), "###" & MjComStringProc.P_GetNumFormatShosu(CType(txtMAX_SHOSU.Value, System.Int32)))

        ' Kubun is trimmed so padded codes still match. "1" shows the supplier, unit price, total
        ' and notes. "3" and "503" show the order number and customer. "501" and "511" show the
        ' return destination and notes. "4", "11", "12", "504" and "512" show only the notes, and
        ' any other code shows nothing.
        Dim strKubun As String = Trim(CType(txtKubun.Value & "", System.String))
        '備考
        If (strKubun = "1") Then
            txtNotesView.Text = "(仕入先:" & txtShiiresakiCd.Value & " " & txtShiiresakiNm.Value & ") "
            ' A non-numeric price keeps its label but fills the value with three spaces, giving
            ' "(単価:   ) ". A numeric price uses the #,##0 pattern.
            If (IsNumeric(txtShireTanka.Value & "") = True) Then
                txtNotesView.Text = txtNotesView.Text & "(単価:" & MjComStringProc.P_NumFormatVB(txtShireTanka.Value, "#,##0") & ") "
            Else
                txtNotesView.Text = txtNotesView.Text & "(単価:" & Space(3) & ") "
            End If

            If (IsNumeric(txtShireKakaku.Value & "") = True) Then
                txtNotesView.Text = txtNotesView.Text & "(合計:" & MjComStringProc.P_NumFormatVB(txtShireKakaku.Value.ToString, "#,##0") & ") "
            Else
                txtNotesView.Text = txtNotesView.Text & "(合計:" & Space(3) & ") "
            End If
            txtNotesView.Text = txtNotesView.Text & txtNotes.Value & ""
        ElseIf (strKubun = "3") Then
            txtNotesView.Text = "(受注CD:" & txtOrderNo.Value & "-" & txtOrderBlcNo.Value & ") " & "(客:" & txtHan_CustomerCd.Value & " " & txtHanbaisakiNm.Value & ")"
        ElseIf (strKubun = "4") Then
            txtNotesView.Text = txtNotes.Value & ""
        ElseIf (strKubun = "11") Then
            txtNotesView.Text = txtNotes.Value & ""
        ElseIf (strKubun = "12") Then
            txtNotesView.Text = txtNotes.Value & ""
        ElseIf (strKubun = "501") Then
            txtNotesView.Text = "(返品先:" & txtHenpinsakiCd.Value & " " & txtHenpinsakiNm.Value & ") " & txtNotes.Value & ""
        ElseIf (strKubun = "503") Then
            txtNotesView.Text = "(受注CD:" & txtOrderNo.Value & "-" & txtOrderBlcNo.Value & ") " & "(客:" & txtHan_CustomerCd.Value & " " & txtHanbaisakiNm.Value & ")"
        ElseIf (strKubun = "504") Then
            txtNotesView.Text = txtNotes.Value & ""
        ElseIf (strKubun = "511") Then
            txtNotesView.Text = "(返品先:" & txtHenpinsakiCd.Value & " " & txtHenpinsakiNm.Value & ") " & txtNotes.Value & ""
        ElseIf (strKubun = "512") Then
            txtNotesView.Text = txtNotes.Value & ""
        Else
            ' The notes box is cleared for unknown codes so the previous row's text is not carried
            ' over into this row.
            txtNotesView.Text = ""
        End If

        '１行毎に背景色白とグレー
        If (m_iRow Mod 2 = 0) Then
            ' Even counts print white and odd counts gray: rows 0 and 2 are white, rows 1 and 3
            ' are gray.
            Detail.BackColor = System.Drawing.Color.White
        Else
            Detail.BackColor = System.Drawing.Color.LightGray
        End If
        ' Incremented after shading, so the next row takes the other colour.
        m_iRow = m_iRow + 1

    End Sub

    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
        ' Restarts striping at the top of each page.
        m_iRow = 0
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        '印刷帳票日時(システム日付)ヘッダー
        lblPages.Text = ComMjVariable.PubStr_UserName1 + Space(1) + ComMjVariable.PubStr_UserName2 + Space(5) + MjComStringProc.P_DateFormat2(Date.Now, 120)
        ' The group's Kubun is turned into its label for the title. Because each group starts a
        ' page, every page title names the group it shows.
        lblTitle.Text = "在庫移動データ一覧" & "  " & "(" & MjComTranslator.P_GetTransTblMfZaikoNyuShuKbn(txtKubun_GH.Value.ToString, 1) & ")"
        ' An empty range leaves the title without the bracketed suffix.
        If (ObjStrDateRange <> "") Then
            lblTitle.Text = lblTitle.Text & Space(2) & "[" & ObjStrDateRange & "]"
        End If

    End Sub

    Private Sub GroupFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.BeforePrint
        ' Resets the count after a group ends, so the next group's first row starts white.
        m_iRow = 0
    End Sub
End Class
