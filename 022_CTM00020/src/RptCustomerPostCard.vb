' Prints customer address postcards from the TmpMfCustomer table in a temporary Jet database, with
' one postcard page for each PageID. ReportStart chooses the printer, paper and margins, then
' opens the connection and gives the report an open data reader as its source. Detail_Format fills
' the display labels from the bound text boxes for each record. ReportEnd closes the reader and
' then the connection, and re-enables the preview toolbar that ReportStart disabled.
Imports System.Data.OleDb
Imports System.Drawing.Printing    '用紙サイズ取得に必要

Public Class RptCustomerPostCard

    ''' <summary>
    ''' Holds the connection opened in ReportStart so that ReportEnd can close it; ReportEnd skips
    ''' the close while it is still Nothing.
    ''' </summary>
    Private Objm_cnn As OleDbConnection    '共通Connection
    Private ObjStrTbl() As String          '各入力項目の配列
    Private Obj_m_cnn As OleDbConnection   'Coonection変数



    Public Sub New()
        MyBase.New()

        '
        'この呼び出しは、Windows フォーム デザイナで必要です。
        '
        InitializeComponent()

        '
        'InitializeComponent() 呼び出しの後で初期化コードを追加してください。
        '
    End Sub

    Private Sub RptCustomerPostCard_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        PubBlnNormalPrintOut = True

        '印刷プレビュー用ツールバーを使用可能にする
        frm_Main.Viewer1.Toolbar.Enabled = True

        'DataReaderとConnectionを閉じる
        If TypeOf Me.DataSource Is OleDbDataReader Then
            ' The reader is closed before its connection because it was executed on that
            ' connection.
            CType(Me.DataSource, OleDbDataReader).Close()
        End If
        If Not Objm_cnn Is Nothing Then
            Objm_cnn.Close()
        End If
    End Sub

    Private Sub RptCustomerPostCard_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        '--- ①開始処理 ---
        Dim objCnt As System.Data.OleDb.OleDbCommand   'Command変数

        Dim StrCon As String

        Dim StrSel As String
        Dim StrFrm As String
        Dim StrWhr As String
        Dim StrOdr As String
        Dim StrSQL As String

        Dim dr As System.Data.OleDb.OleDbDataReader    'DataReader変数

        '用紙関連
        Dim dblMartopMM As Double      '上余白
        Dim dblMarleftMM As Double     '左余白
        Dim blnPprOrien As Boolean     '印刷の向き


        '使用プリンター取得
        PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(311, dblMartopMM, dblMarleftMM, blnPprOrien)

        '通常使うプリンタが使用指定されているか
        If PubStrUsingPrinter <> "" Then

            'デフォルトプリンタ を(二次退避) PubStrDefaultPrinterへ記憶
            PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()

            '帳票で使うプリンターに設定
            If MjComPrinter.P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                '設定失敗しました
                Call S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                              "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbCrLf & _
                              "通常使うプリンタで処理を継続します。", "S", 1)

                '帳票使用プリンタを自動決定で印刷継続
                PubStrUsingPrinter = ""
            End If
        End If


        '用紙指定
        Me.PageSettings.PaperKind = PaperKind.JapanesePostcard
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        '印刷プレビュー用ツールバーを使用不可にする
        frm_Main.Viewer1.Toolbar.Enabled = False

        '用紙余白
        ' 上余白(インチ）= 上余白(mm) * 0.03937
        Me.PageSettings.Margins.Top = 0.03937 * dblMartopMM
        ' 左余白(インチ）= 左余白(mm) * 0.03937
        Me.PageSettings.Margins.Left = 0.03937 * dblMarleftMM
        ' 下余白(インチ）
        Me.PageSettings.Margins.Bottom = 0
        ' 右余白(インチ）
        Me.PageSettings.Margins.Right = 0


        'TmpMfCustomer からデータを取得する
        StrCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";" _
        & "Jet OLEDB:Database Password=;"

        '共通部分
        StrSel = "SELECT TmpMfCustomer.* "
        StrFrm = "FROM TmpMfCustomer "
        StrWhr = ""
        ' The empty WHERE clause selects every row. Sorting by PageID first keeps each PageID's
        ' rows together, which the PageID group break below needs.
        StrOdr = "ORDER BY TmpMfCustomer.PageID, TmpMfCustomer.SortID, TmpMfCustomer.StartID;"

        '以下による リスト作成SQL
        StrSQL = StrSel & StrFrm & StrWhr & StrOdr

        '接続
        Objm_cnn = New OleDbConnection(StrCon)
        ' The reader is not read here; it stays open as the report's DataSource while the report
        ' runs, and ReportEnd closes it.
        objCnt = New OleDbCommand(StrSQL, Objm_cnn)
        '開く
        Objm_cnn.Open()

        'レコードセット取得
        dr = objCnt.ExecuteReader()
        '     レポートのソースの指定
        Me.DataSource = dr

        'PageID単位でページ区切り
        GroupHeader1.DataField = "PageID"
        ' Breaks the page before each group, so every change of PageID starts a new postcard.
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        ' データソースとレポートフィールドのバインド
        txtCustomerCD.DataField = "CustomerCD"
        txtPostNo.DataField = "PostNo"
        txtAdress1.DataField = "Adress1"
        txtFootNotes.DataField = "FootNotes"
        txtYobiMemo1.DataField = "YobiMemo1"


    End Sub
    ''' <summary>
    ''' Runs once per detail record, after the bound text boxes hold that record's values.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim iBuf As Integer
        Dim aryPostID() As DataDynamics.ActiveReports.Label

        aryPostID = New DataDynamics.ActiveReports.Label() {lblPn1, lblPn2, lblPn3, lblPn4, lblPn5, lblPn6, lblPn7}

        ' Clears every label first, so values from the previous record never carry over.
        lblAdress.Text = ""
        lblInfoUnder.Text = ""
        For iBuf = 0 To UBound(aryPostID)
            aryPostID(iBuf).Text = ""
        Next

        '郵便番号を1桁ずつ表示
        For iBuf = 1 To 7
            ' Appending "" turns a Null value into an empty string, and the seven padding spaces
            ' give every position a character. For a three-character code, positions 4 to 7 fall
            ' in the padding and those labels print blank.
            aryPostID(iBuf - 1).Text = _
                MjComStringProc.P_GetStringMid(Trim(txtPostNo.Value & "") & Space(7), iBuf, 1)
        Next

        '番地部分
        Me.lblAdress.Text = Trim(txtAdress1.Value & "")

        Me.lblInfoUnder.Text = Trim(txtYobiMemo1.Value & "")

        ' The demo label is shown or hidden on every record, so it follows PubBlnDemo throughout
        ' the run.
        If PubBlnDemo = True Then
            '評価版を印刷
            Me.labelHyoukabanInfo01.Visible = True
        Else
            '評価版を印刷、しない
            Me.labelHyoukabanInfo01.Visible = False
        End If

    End Sub
End Class
