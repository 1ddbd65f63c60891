' Prints a stock list from an OLE DB query as an ActiveReports report. ReportStart opens the
' connection, runs the SQL held in PubStrArg0, binds the resulting reader and resets the row
' counter. ReportEnd then closes that reader and the connection. Between them, detail rows are
' shaded by the counter and each page header shows the user names and time.
Option Strict Off
Option Explicit On

Public Class ComRptDtZaikoLine

#Region "宣言ブロック"

    ''' <summary>
    ''' Counts formatted detail rows so Detail_Format can alternate their shading; ReportStart sets
    ''' it to zero.
    ''' </summary>
    Dim m_iRow As Integer '…行数カウンタ
    ''' <summary>
    ''' Kept open while the bound reader is read, since the reader needs an open connection;
    ''' ReportEnd closes, disposes and clears it.
    ''' </summary>
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection

#End Region

    Private Sub ComRptDtZaikoLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' TryCast gives Nothing when the data source is not a reader, so Close is then skipped.
        Dim dr As System.Data.OleDb.OleDbDataReader = TryCast(Me.DataSource, System.Data.OleDb.OleDbDataReader)
        If dr IsNot Nothing Then
            dr.Close()
        End If
        If Obj_m_cnn IsNot Nothing Then
            Obj_m_cnn.Close()
            Obj_m_cnn.Dispose()
            Obj_m_cnn = Nothing
        End If
    End Sub

    Private Sub ComRptDtZaikoLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim strConn As String
        strConn = ComMjOLE.P_JetMdbGetConnectString()

        Obj_m_cnn = New System.Data.OleDb.OleDbConnection(strConn)

        ' コマンドからデータリーダを取得する
        Dim cmd As New System.Data.OleDb.OleDbCommand(PubStrArg0, Obj_m_cnn)
        Obj_m_cnn.Open()
        Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()
        '★バインド
        Me.DataSource = dr

        '★マージン　余白 1miリ=0.03937インチ
        '1インチ = 2.54cm
        Me.PageSettings.Margins.Top = 0.3937   '=10mm
        ' Margins are in inches: 0.19685 × 25.4 = 5 mm, and the left 0.7874 gives 20 mm.
        Me.PageSettings.Margins.Bottom = 0.19685
        Me.PageSettings.Margins.Left = 0.7874
        Me.PageSettings.Margins.Right = 0.19685

        '★用紙を設定
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        '★向き
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        '★コントロールバインド
        txtIdKey.DataField = "IdKey"
        txtHINMEI.DataField = "HINMEI"
        txtZaikoNow.DataField = "ZaikoNow"
        txtZaikoFuryoSu.DataField = "ZaikoFuryoSu"

        m_iRow = 0 '★行数カウンタ初期化

        lblTitle.Text = "在庫データ一覧"

        If PubBlnDemo Then
            Me.lblDemo.Visible = True
        Else
            Me.lblDemo.Visible = False
        End If

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        '===========================================================
        '★明細の高さ＝それぞれのコントロールの高さ
        txtIdKey.Height = Detail.Height
        txtHINMEI.Height = Detail.Height
        txtZaikoNow.Height = Detail.Height
        txtZaikoFuryoSu.Height = Detail.Height
        ' The demo label is resized only when it is visible.
        If PubBlnDemo Then
            Me.lblDemo.Height = Detail.Height
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' With m_iRow starting at 0, the first row is white, the second light gray, and so on.
        If m_iRow Mod 2 = 0 Then
            Detail.BackColor = System.Drawing.Color.White
        Else
            Detail.BackColor = System.Drawing.Color.LightGray
        End If
        m_iRow = m_iRow + 1
    End Sub

    ''' <summary>
    ''' Runs for each page header, so each page shows the time it was formatted.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        '現在年月日
        lblPages.Text = PubStr_UserName1 & Space(1) & PubStr_UserName2 & Space(5) & "(Type1)" & Space(3) & P_DateFormat2(DateTime.Now, 120)
    End Sub

End Class
