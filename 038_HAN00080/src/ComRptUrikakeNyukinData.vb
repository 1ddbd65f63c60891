' Renders a list of receivable payment records from a temporary Jet database table, sorted by
' PageID then SortID. ReportStart sets the page layout, opens the connection kept in Obj_m_cnn,
' binds a data reader as the report source, maps text boxes to columns and builds the
' extraction-condition label from a tab-separated argument. Detail_Format copies each row's bound
' values into display labels. It switches to bold, centred styling when PageID is "0" and
' alternates band colour using m_iRow. ReportEnd closes the reader and connection and re-enables
' the viewer toolbar that ReportStart disabled.
Imports FarPoint.Win.Spread               ' FpSpread 共有クラス
Imports FarPoint.Win.Spread.CellType      ' フィールドの種類定義
Imports FarPoint.Win                      ' InputMap定数定義
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Data.OleDb           'Microsoft.Jet.OLEDB.4.0
Imports CP8GETNTP

''' <summary>
''' Obj_m_cnn is opened in ReportStart and stays open while rows are read, because the reader bound
''' as DataSource needs it; ReportEnd closes it.
''' </summary>
Public Class ComRptUrikakeNyukinData
    ' スプレッドに表示されている行カウンタ
    Dim m_iRow As Integer = 0
    'INSERT FROM HERE FOR VER12
    Dim Obj_m_cnn As OleDbConnection           ' ADOコネクションオブジェクト
    'INSERT END FOR VER12

    Private Sub ComRptUrikakeNyukinData_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        '　プレビュー画面で印刷ボタン押下でダイアログを表示
        ComRptUrikakeNyukinDataForm.Viewer1.Toolbar.Enabled = True
        ' The TypeOf check closes the reader only if ReportStart got as far as assigning it. The
        ' reader is closed before its connection.
        If TypeOf Me.DataSource Is OleDbDataReader Then DirectCast(Me.DataSource, OleDbDataReader).Close()
        ' The Nothing check covers a report that ends before ReportStart created the connection.
        If Obj_m_cnn IsNot Nothing Then Obj_m_cnn.Close()
    End Sub

    Private Sub ComRptUrikakeNyukinData_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' ページサイズ設定
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        'プレビュー画面の印刷ボタン無効
        ComRptUrikakeNyukinDataForm.Viewer1.Toolbar.Enabled = False

        '余白設定 1cm=0.3937インチ
        Me.PageSettings.Margins.Top = 0.3937    '10mm
        ' Margins are in inches at 0.03937 per millimetre, e.g. 18 mm × 0.03937 = 0.70866.
        Me.PageSettings.Margins.Left = 0.70866  '18mm
        Me.PageSettings.Margins.Bottom = 0.19685   '5mm
        Me.PageSettings.Margins.Right = 0.19685    '5mm

        Dim strCnn As String                                                    ' データソース名
        Dim strCmd As String                                                    ' コマンド文字列
        Dim strFromTokuiSQL As String                                           ' コマンド文字列
        Dim strWhereTokuiSQL As String
        Dim strOrderSQL As String                                               ' コマンド文字列
        Dim objCmd As OleDbCommand                                              ' Commandオブジェクト
        Dim objDR As OleDbDataReader                                            ' DataReaderオブジェクト

        'データソースに接続
        strCnn = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                 "Data Source=" & ComMjVariable.PubStrTmpFullName1 & ";" & _
                 "Jet OLEDB:Database Password=;"

        ' Every column is selected with no filter; the ORDER BY fixes the sequence in which
        ' Detail_Format sees rows and so which rows get which shading.
        strCmd = "SELECT TmpMfCustomer.* "
        strFromTokuiSQL = "FROM TmpMfCustomer "
        strWhereTokuiSQL = ""
        strOrderSQL = "ORDER BY TmpMfCustomer.PageID, TmpMfCustomer.SortID;"
        strCmd = strCmd + strFromTokuiSQL + strWhereTokuiSQL + strOrderSQL

        'Jetエンジン(Microsoft.Jet.OLEDB.4.0)を使ってデータベースにアクセス接続(MDB形式まで)
        Obj_m_cnn = New OleDbConnection(strCnn)

        'コマンド作成 
        objCmd = New OleDbCommand(strCmd, Obj_m_cnn) ' コマンドオブジェクト生成

        'データベースオープン
        Obj_m_cnn.Open()

        'データリーダーを作成
        objDR = objCmd.ExecuteReader()

        'データソースの連結
        Me.DataSource = objDR

        '項目の連結 ＝帳票側の項目名と、データセットから抽出した時のフィールド名
        txtPageID.DataField = "PageID"
        ' These names must match the TmpMfCustomer columns exactly. The payment fields read
        ' whatever the producer stored in PostNo, Adress1 to Adress5 and FootNotes.
        txtCustomerCd.DataField = "CustomerCD"
        txtCutomerName.DataField = "CutomerName1"
        txtCustomerGroupName.DataField = "CutomerName2"
        txtCustomerStaffName.DataField = "CutomerName3"
        txtBlcNo.DataField = "StartID"
        txtNyukinDay.DataField = "PostNo"
        txtNyukinGaku.DataField = "Adress1"
        txtYobiTxt2Kbn.DataField = "Adress2"
        txtJishaFutanKin.DataField = "Adress3"
        txtJishaFutanKbn.DataField = "Adress4"
        txtTotalKin.DataField = "Adress5"
        txtKasanFlg.DataField = "FootNotes"

        ' The counter restarts at 0, so the first detail row is white.
        m_iRow = 0
        lblTitle.Text = "売掛入金データ一覧"

        ' タブ分割（配列）
        Dim aryStr() As String
        ' Splitting "A<tab><tab>B" gives three entries; the blank middle one is skipped, so the
        ' count is 2.
        aryStr = ComMjVariable.PubStrArg0.Split(vbTab)

        Dim i As Integer
        Dim iCountSelectString As Integer = 0
        For i = 0 To UBound(aryStr)
            If Trim(aryStr(i) & "") <> "" Then iCountSelectString = iCountSelectString + 1
        Next

        lblSelectString.Text = ""
        ' If no entry is non-blank, only the no-condition text is shown.
        If iCountSelectString = 0 Then
            lblSelectString.Text = vbCrLf & "　　" & "抽出条件無"
        Else
            lblSelectString.Text = "<抽出条件>" & vbCrLf
            For i = 0 To UBound(aryStr)
                If Trim(aryStr(i) & "") <> "" Then
                    iCountSelectString = iCountSelectString + 1
                    ' Each non-blank condition is trimmed, given a trailing space and converted to
                    ' full-width. The conditions are then joined on one line after the header
                    ' line.
                    lblSelectString.Text = lblSelectString.Text & StrConv(Trim(aryStr(i) & "") & Space(1), VbStrConv.Wide, 0)
                End If
            Next
        End If

        ' The demo label is shown only when PubBlnDemo is True.
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

    End Sub

    ''' <summary>
    ''' Runs once per row after the bound text boxes hold that row's values. Appending "" turns a
    ''' Null value into an empty string before Trim.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        lblCustomerCd.Text = Trim(txtCustomerCd.Value & "")
        lblCustomerName.Value = Trim(txtCutomerName.Value & "")
        llNyukinDay.Text = Trim(txtNyukinDay.Value & "")
        lblNyukinGaku.Text = Trim(txtNyukinGaku.Value & "")
        lblYobiTxt2Kbn.Text = Trim(txtYobiTxt2Kbn.Value & "")
        lblJishaFutanKin.Text = Trim(txtJishaFutanKin.Value & "")
        lblJishaFutanKbn.Text = Trim(txtJishaFutanKbn.Value & "")
        lblTotalKin.Text = Trim(txtTotalKin.Value & "")
        lblKasanFlg.Text = Trim(txtKasanFlg.Value & "")

        ' A PageID of "0" marks the total row. Both branches set alignment and fonts because the
        ' same controls are reused for every row; otherwise bold would carry over to later rows.
        If Trim(txtPageID.Value & "") = "0" Then
            lblCustomerName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            lblCustomerName.Value = "◎　　合　　　　　計　　◎"
            lblCustomerName.Font = New Font("ＭＳ Ｐゴシック", lblCustomerName.Font.Size, FontStyle.Bold)
            lblNyukinGaku.Font = New Font(lblNyukinGaku.Font.Name, lblNyukinGaku.Font.Size, FontStyle.Bold)
            lblJishaFutanKin.Font = New Font(lblJishaFutanKin.Font.Name, lblJishaFutanKin.Font.Size, FontStyle.Bold)
            lblTotalKin.Font = New Font(lblTotalKin.Font.Name, lblTotalKin.Font.Size, FontStyle.Bold)
        Else
            lblCustomerName.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            lblCustomerName.Font = New Font("ＭＳ Ｐ明朝", lblCustomerName.Font.Size, FontStyle.Regular)
            lblNyukinGaku.Font = New Font(lblNyukinGaku.Font.Name, lblNyukinGaku.Font.Size, FontStyle.Regular)
            lblJishaFutanKin.Font = New Font(lblJishaFutanKin.Font.Name, lblJishaFutanKin.Font.Size, FontStyle.Regular)
            lblTotalKin.Font = New Font(lblTotalKin.Font.Name, lblTotalKin.Font.Size, FontStyle.Regular)
        End If

        'サブレポート内の計が偶数行なら白、奇数行ならグレー
        If m_iRow Mod 2 = 0 Then
            Me.Detail.BackColor = Color.White
        Else
            Me.Detail.BackColor = Color.LightGray
        End If
        m_iRow += 1

    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The header shows the two user-name parts separated by one space, then five spaces and
        ' the current time formatted by P_DateFormat2 with argument 120.
        lblPages.Text = ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & Space(5) & P_DateFormat2(Now, 120)
    End Sub
End Class
