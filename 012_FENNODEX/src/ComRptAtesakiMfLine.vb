' Builds a landscape A4 customer master list report. ReportStart opens an OLE DB connection, runs
' the SQL text held in ComMjVariable.PubStrArg0, binds the resulting reader as the data source,
' maps text boxes to its columns, and resets the row counter. For each detail row, Detail_Format
' joins name and address pieces into combined boxes and alternates the background using that
' counter, while Detail_BeforePrint stretches the printed boxes to the section height. ReportEnd
' closes the reader and the connection it depends on.
Option Explicit On

Imports System.Drawing.Printing

Public Class ComRptAtesakiMfLine


    ''' <summary>
    ''' Zero-based index of the detail row being formatted; its parity picks the row background.
    ''' </summary>
    Dim m_iRow As Integer               '明細カウンタ

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd, because the reader used as the data source
    ''' needs an open connection while rows are read.
    ''' </summary>
    Dim Obj_m_cnn As OleDb.OleDbConnection
    ''' <summary>ReportStart</summary>
    ''' <remarks></remarks>
    Private Sub ComRptAtesakiMfLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ''/* 変数宣言 */
        Dim str_AcctCnnStr As String                        '/* 接続文字(通常会計)       */
        Dim oleDRead As OleDb.OleDbDataReader               '/* レコードセット           */

        ''/* 変数定義 */
        str_AcctCnnStr = ComMjOLE.P_JetMdbGetConnectString()

        ''/* コネクション・インスタンスの生成 */
        Obj_m_cnn = New OleDb.OleDbConnection(str_AcctCnnStr)
        ' PubStrArg0 must already hold the query text when the report starts.
        Dim cmd As New OleDb.OleDbCommand(ComMjVariable.PubStrArg0, Obj_m_cnn)
        Obj_m_cnn.Open()
        oleDRead = cmd.ExecuteReader()
        ' Rows are read straight from this reader as the report runs, so it is not closed here.
        Me.DataSource = oleDRead

        '/* マージン設定(ミリ表示[cm]を[1/1000 インチ]に変換する) */
        Me.PageSettings.Margins.Top = 0.3937            '/* [01cm]*0.3937 */
        Me.PageSettings.Margins.Bottom = 0.19685        '/* [05mm]*0.3937 */
        Me.PageSettings.Margins.Left = 0.7874           '/* [02cm]*0.3937 */
        Me.PageSettings.Margins.Right = 0.19685         '/* [05mm]*0.3937 */

        '/* 用紙サイズ指定 */
        Me.PageSettings.PaperKind = PaperKind.Custom
        Me.PageSettings.PaperKind = PaperKind.A4

        '/* 用紙方向指定 */
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        '/* レコード読み込み -------------------------------------------------------- */
        Me.txtCutomerCd.DataField = "CustomerCd"
        ' Each DataField must match a column name returned by the query exactly, as spelled here.
        Me.txtCutomerName.DataField = "CutomerName"
        Me.txtCustomerGroupName.DataField = "CustomerGroupName"
        Me.txtCustomerStaffName.DataField = "CustomerStaffName"
        Me.txtCityCd.DataField = "CityCd"
        Me.txtPostNo.DataField = "PostNo"

        Me.txtChoikiName.DataField = "ChoikiName"
        Me.txtBanchi.DataField = "Banchi"
        Me.txtBuillName.DataField = "BuillName"
        Me.txtRoomNo.DataField = "RoomNo"
        Me.txtTEL.DataField = "TelNo"
        Me.txtFAX.DataField = "Tel_CellNo"

        ' Starting at zero makes the first detail row white.
        m_iRow = 0

        '/* タイトルの設定 */
        Me.lblTitle.Text = "顧客マスタ一覧"

        ' The demo label is shown only when the shared demo flag is set.
        If (ComMjVariable.PubBlnDemo = True) Then
            Me.lblDemo.Visible = True
        Else
            Me.lblDemo.Visible = False
        End If
    End Sub

    ''' <summary>ReportEnd</summary>
    ''' <remarks></remarks>
    Private Sub ComRptAtesakiMfLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' TryCast yields Nothing when the data source is not a reader, so Close is then skipped.
        Dim oleDRead As OleDb.OleDbDataReader = TryCast(Me.DataSource, OleDb.OleDbDataReader)
        If oleDRead IsNot Nothing Then
            oleDRead.Close()
        End If
        If Obj_m_cnn IsNot Nothing Then
            Obj_m_cnn.Close()
        End If

    End Sub

    ''' <summary>Detail_BeforePrint</summary>
    ''' <remarks>詳細印刷前処理</remarks>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Setting every visible box to the detail height gives each column the same band height on
        ' the row.
        Me.txtCutomerCd.Height = Me.Detail.Height
        Me.txtCutomerNameAll.Height = Me.Detail.Height
        Me.txtAdress.Height = Me.Detail.Height
        Me.txtTEL.Height = Me.Detail.Height
        Me.txtFAX.Height = Me.Detail.Height
        If (ComMjVariable.PubBlnDemo = True) Then
            Me.lblDemo.Height = Me.Detail.Height
        End If

    End Sub
    ''' <summary>Detail_Format</summary>
    ''' <remarks>詳細情報</remarks>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Parts are joined with single spaces, so an empty group or staff name still leaves its
        ' space.
        Me.txtCutomerNameAll.Value = txtCutomerName.Value & Space(1) & txtCustomerGroupName.Value & Space(1) & txtCustomerStaffName.Value

        Dim str_PostNo As String
        ' Appending an empty string turns a null field value into a string before the formatting
        ' calls.
        str_PostNo = MjComStringProc.P_GetPostNoFormat(txtPostNo.Value & "") & MjComTranslator.P_GetTransPostNoPrefCityNm(txtPostNo.Value & "", txtCityCd.Value & "", 1)

        Me.txtAdress.Text = str_PostNo & txtChoikiName.Value & txtBanchi.Value & txtBuillName.Value & txtRoomNo.Value & ""
        ' Row 0 is white, row 1 light gray, row 2 white, and so on.
        If m_iRow Mod 2 = 0 Then
            Me.Detail.BackColor = Color.White
        Else
            Me.Detail.BackColor = Color.LightGray
        End If

        ' The increment comes after the colour is chosen, so the next row gets the other colour.
        m_iRow = m_iRow + 1
    End Sub

    ''' <summary>PageHeader_Format</summary>
    ''' <remarks>ページヘッダ挿入前</remarks>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        '/* ページ数の設定 */
        Me.lblPages.Text = ComMjVariable.PubStr_UserName1 + Space(1) + ComMjVariable.PubStr_UserName2 + Space(5) + MjComStringProc.P_DateFormat2(System.DateTime.Now, 120)
    End Sub

End Class
