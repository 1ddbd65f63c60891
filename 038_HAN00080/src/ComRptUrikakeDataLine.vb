''' <summary>
''' Prints a receivables listing, one detail row per customer, from a temporary Jet database.
''' ReportStart opens a connection, reads every row of TmpMfCustomer ordered by PageID then SortID,
''' makes the open reader the report's data source, binds hidden text boxes to its columns, and
''' builds the extraction-condition caption. For each row, Detail_Format copies the hidden values
''' into the visible labels, styles rows whose PageID is "0" as totals, and alternates the
''' background colour. ReportEnd closes the reader and the connection that ReportStart left open,
''' and re-enables the viewer toolbar that ReportStart disabled.
''' </summary>
Public Class ComRptUrikakeDataLine

    ''' <summary>
    ''' Counts detail rows formatted so far; its parity picks the row background colour.
    ''' </summary>
    Private m_iRow As Integer
    ''' <summary>
    ''' Held in a field rather than a local because the reader used as DataSource needs the
    ''' connection open until ReportEnd.
    ''' </summary>
    Dim Obj_m_cnn As OleDb.OleDbConnection

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ComRptUrikakeDataLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ComRptUrikakeDataLineForm.Viewer1.Toolbar.Enabled = True
        ' TryCast gives Nothing if the data source is not a reader; the reader is closed before
        ' its connection.
        Dim objReader As OleDb.OleDbDataReader = TryCast(Me.DataSource, OleDb.OleDbDataReader)
        If objReader IsNot Nothing AndAlso Not objReader.IsClosed Then
            objReader.Close()
        End If
        ' The connection is set to Nothing after disposal, so a second pass through this handler
        ' skips it.
        If Obj_m_cnn IsNot Nothing Then
            Obj_m_cnn.Close()
            Obj_m_cnn.Dispose()
            Obj_m_cnn = Nothing
        End If
    End Sub

    Private Sub ComRptUrikakeDataLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        '用紙設定
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ' Stays disabled while the report is being generated; ReportEnd turns it back on.
        ComRptUrikakeDataLineForm.Viewer1.Toolbar.Enabled = False

        ' 2019-06-18 PAGE設定
        Me.PageSettings.Margins.Top = 0.3937F
        ' ActiveReports margins are in inches: 0.3937 is 1 cm, 0.70866 is 1.8 cm and 0.19685 is
        ' 0.5 cm.
        Me.PageSettings.Margins.Left = 0.70866F
        Me.PageSettings.Margins.Bottom = 0.19685F
        Me.PageSettings.Margins.Right = 0.19685F
        'Data Source Setting
        Dim strCnnString As String
        Dim strSelectString As String

        Dim strSelectFromString As String
        Dim strWereString As String
        Dim strOrderByStr As String


        Dim Obj_m_Cmm As OleDb.OleDbCommand
        Dim Obj_Reader As OleDb.OleDbDataReader
        Dim intCount As Integer
        Dim i As Integer
        Dim strArr As String()

        ' Builds a Jet 4.0 connection to the temporary database file named in ComMjVariable.
        strCnnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ComMjVariable.PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"

        '***************************************************************************************
        '基本データ
        strSelectString = "SELECT TmpMfCustomer.* "

        '***************************************************************************************
        'From句
        strSelectFromString = "FROM TmpMfCustomer "
        '***************************************************************************************

        '***************************************************************************************
        'Where句
        strWereString = ""

        '***************************************************************************************

        '***************************************************************************************
        'Order By句
        strOrderByStr = "ORDER BY TmpMfCustomer.PageID, TmpMfCustomer.SortID;"
        '***************************************************************************************


        Obj_m_cnn = New OleDb.OleDbConnection(strCnnString)
        ' The WHERE part is empty, so every row is read; the ORDER BY sets the printed row order.
        Obj_m_Cmm = New OleDb.OleDbCommand(strSelectString & strSelectFromString & strWereString & strOrderByStr, Obj_m_cnn)

        Obj_m_cnn.Open()

        'データリーダーオブジェクトの取得
        Obj_Reader = Obj_m_Cmm.ExecuteReader()

        ' The report pulls rows from this open reader, so neither it nor the connection may be
        ' closed before ReportEnd. The Adress1 to Adress4 columns feed the bill date, billed
        ' amount, paid amount and remaining amount boxes.
        Me.DataSource = Obj_Reader

        '***************************************************************************************

        'レポート出力項目とバインド
        'ページID(非表示)
        txtPageID.DataField = "PageID"
        '顧客CD(非表示)
        txtCustomerCd.DataField = "CustomerCD"
        '顧客名
        txtCutomerName.DataField = "CutomerName1"
        '顧客グループ名
        txtCustomerGroupName.DataField = "CutomerName2"
        '顧客担当者名
        txtCustomerStaffName.DataField = "CutomerName3"
        '今回請求日
        txtKonkaiBillDay.DataField = "Adress1"
        '今回請求額
        txtKonkaiSeikyuKin.DataField = "Adress2"
        '現在入金額
        txtGenzaiNyukinGaku.DataField = "Adress3"
        '現在残額
        txtGenzaiZanGaku.DataField = "Adress4"

        ' Reset so that the first detail row of each run is white.
        m_iRow = 0

        lblTitle.Text = "売掛データ一覧"

        '抽出条件
        strArr = ComMjVariable.PubStrArg0.Split(vbTab)

        ' Counts the non-blank tab-separated entries; for example "A", tab, tab, "B" splits into
        ' three entries and gives a count of 2.
        intCount = 0
        For i = 0 To UBound(strArr)
            If Trim(strArr(i) & "") <> "" Then
                intCount = intCount + 1
            End If
        Next

        lblSelectString.Text = ""
        If intCount = 0 Then
            lblSelectString.Text = vbNewLine & "　　抽出条件無"
        Else
            lblSelectString.Text = "<抽出条件>"

            For i = 0 To UBound(strArr)
                If Trim(strArr(i) & "") <> "" Then
                    intCount = intCount + 1

                    ' Each non-blank entry is trimmed, followed by one space and converted to full
                    ' width, so "A" is appended as "Ａ" and a full-width space.
                    lblSelectString.Text = lblSelectString.Text & StrConv(Trim(strArr(i) & "") & Space(1), VbStrConv.Wide)
                End If
            Next
        End If

        ' The demo flag decides whether the demo label is shown.
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

    End Sub

    ''' <summary>
    ''' `&amp; ""` turns a Nothing value into an empty string before Trim. The customer name label
    ''' joins the three name columns with single spaces.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '顧客CD
        Me.lblCustomerCd.Text = Trim(Me.txtCustomerCd.Value & "")
        '顧客名
        Me.lblCustomerName.Value = Trim(Me.txtCutomerName.Value & "") & Space(1) & Trim(Me.txtCustomerGroupName.Value & "") & Space(1) & Trim(Me.txtCustomerStaffName.Value & "")
        '今回請求日
        Me.lblKonkaiBillDay.Text = Trim(Me.txtKonkaiBillDay.Value & "")
        '今回請求額
        Me.lblKonkaiSeikyuKin.Text = Trim(Me.txtKonkaiSeikyuKin.Value & "")
        '現在入金額
        Me.lblGenzaiNyukinGaku.Text = Trim(Me.txtGenzaiNyukinGaku.Value & "")
        '現在残額
        Me.lblGenzaiZanGaku.Text = Trim(Me.txtGenzaiZanGaku.Value & "")

        ' A PageID of "0" marks the totals row: the name is replaced by a centred bold caption,
        ' and the amounts are bolded. The Else branch resets these controls to regular, because
        ' the same controls are reused for every row and the bold style would otherwise carry
        ' over.
        If Trim(Me.txtPageID.Value & "") = "0" Then
            Me.lblCustomerName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.lblCustomerName.Value = "◎　　合　　　　　計　　◎"
            Me.lblCustomerName.Font = New Font("ＭＳ Ｐゴシック", Me.lblCustomerName.Font.Size, FontStyle.Bold)
            Me.lblKonkaiSeikyuKin.Font = New Font(Me.lblKonkaiSeikyuKin.Font.Name, Me.lblKonkaiSeikyuKin.Font.Size, FontStyle.Bold)
            Me.lblGenzaiNyukinGaku.Font = New Font(Me.lblGenzaiNyukinGaku.Font.Name, Me.lblGenzaiNyukinGaku.Font.Size, FontStyle.Bold)
            Me.lblGenzaiZanGaku.Font = New Font(Me.lblGenzaiZanGaku.Font.Name, Me.lblGenzaiZanGaku.Font.Size, FontStyle.Bold)
        Else
            Me.lblCustomerName.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            Me.lblCustomerName.Font = New Font("ＭＳ Ｐ明朝", Me.lblCustomerName.Font.Size, FontStyle.Regular)
            Me.lblKonkaiSeikyuKin.Font = New Font(Me.lblKonkaiSeikyuKin.Font.Name, Me.lblKonkaiSeikyuKin.Font.Size, FontStyle.Regular)
            Me.lblGenzaiNyukinGaku.Font = New Font(Me.lblGenzaiNyukinGaku.Font.Name, Me.lblGenzaiNyukinGaku.Font.Size, FontStyle.Regular)
            Me.lblGenzaiZanGaku.Font = New Font(Me.lblGenzaiZanGaku.Font.Name, Me.lblGenzaiZanGaku.Font.Size, FontStyle.Regular)
        End If

        ' Rows 0, 2, 4 are white and rows 1, 3, 5 are light gray, because the counter is only
        ' incremented after this check.
        If (m_iRow Mod 2) = 0 Then
            Me.Detail.BackColor = Color.White
        Else
            Me.Detail.BackColor = Color.LightGray
        End If

        m_iRow = m_iRow + 1
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The header shows both user names and the current date as formatted by P_DateFormat2,
        ' separated by five spaces.
        Me.lblPages.Text = ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & Space(5) & MjComStringProc.P_DateFormat2(Date.Now, 120)
    End Sub


End Class
