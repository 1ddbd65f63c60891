' Prints product barcode labels on A4 portrait pages, up to 30 Code39 barcodes per detail section,
' from a temporary Jet database table read in SortID order. ReportStart picks the printer and
' margins, opens the OleDb connection and reader that become the DataSource, and maps the designer
' controls into three parallel arrays indexed 0 to 29. It then hides the slots beyond
' PubObjIntMaxSheet and places the rest in a two- or three-column grid. Detail_Format shows or
' hides each slot for every record and overlays a label in demo mode. ReportEnd closes the reader
' and the connection held in Objm_cnn and re-enables the viewer toolbar.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class ComRptShohinBarCode30
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " ActiveReport Designer generated code "

    Public Sub New()
        MyBase.New()

        '注意!!  次の行は ActiveReports デザイナで必要です。オブジェクトのインスタンスを作成してください。
        'InitializeComponent() は、みずからをページにレイアウトするのに、ActiveReports デザイナによって必要です。InitializeComponent() に変更を加えないでください。
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Runs after rendering finishes and undoes what ReportStart set up: it re-enables the toolbar
    ''' that ReportStart disabled and releases the database objects it opened.
    ''' </summary>
    Private Sub ComRptShohinBarCode30_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        'Viewerの[Print]押下時に複数回[Print]ダイアログが表示される不具合対策
        ComRptShohinBarCodeForm.Viewer1.Toolbar.Enabled = True

        'データオブジェクトの解放
        If TypeOf DataSource Is System.Data.OleDb.OleDbDataReader Then
            ' The reader is closed before the connection, since the report engine read through it
            ' as the DataSource.
            CType(DataSource, System.Data.OleDb.OleDbDataReader).Close()
        End If
        ' Objm_cnn stays Nothing if ReportStart stopped before creating the connection, so this
        ' check avoids closing a connection that was never made.
        If Objm_cnn IsNot Nothing Then
            Objm_cnn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Setup must finish here before any Detail_Format call, because Detail_Format indexes the
    ''' control arrays filled below.
    ''' </summary>
    Private Sub ComRptShohinBarCode30_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        '------------------------------------------
        '帳票名用紙サイズの設定
        '------------------------------------------
        '-----------------------------
        '用紙サイズ
        '-----------------------------
        Dim bolSelectedPaperFine As Boolean
        Dim dblSelectedPaperWidth As Double
        Dim dblSelectedPaperHeight As Double

        ' The call returns a printer name, and an empty result means no dedicated printer, so the
        ' default stays in use. The height and width variables passed here are read again for the
        ' top and left margins.
        ComMjVariable.PubStrUsingPrinter = MjComPrinter.P_PrinterGetOfPaper(CStr(ComMjVariable.PubIntCtrl002), dblSelectedPaperHeight, dblSelectedPaperWidth, bolSelectedPaperFine)

        If ComMjVariable.PubStrUsingPrinter <> "" Then
            ' The printer currently in use is stored in PubStrDefaultPrinter before switching to
            ' the configured one.
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()
            If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                Call ComMjMsgBox.S_MsgBox( _
                    "プリンタ設定失敗" & vbNewLine & _
                    "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & vbNewLine & _
                    "通常使うプリンタで処理を継続します。", _
                    "S", 1)
                ' On failure the printer name is cleared, so later code treats the run as using
                ' the default printer, as the message tells the user.
                ComMjVariable.PubStrUsingPrinter = ""
            End If
        End If

        '----------------------------------
        'ページ縦横の設定
        '----------------------------------
        Me.PageSettings.PaperKind = PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Portrait

        ' Disabled while the report builds and turned back on in ReportEnd.
        ComRptShohinBarCodeForm.Viewer1.Toolbar.Enabled = False
        ' 0.03937 converts millimetres to inches, so the paper values act as top and left offsets
        ' in millimetres. For example, 10 gives a top margin of 0.3937 inch.
        Me.PageSettings.Margins.Top = 0.03937 * dblSelectedPaperHeight
        Me.PageSettings.Margins.Left = 0.03937 * dblSelectedPaperWidth
        ' 0.19685 inch is 5 mm for the bottom and right margins.
        Me.PageSettings.Margins.Bottom = 0.19685
        Me.PageSettings.Margins.Right = 0.19685

        '-----------------------------
        'データソース定義
        '-----------------------------
        Dim I As Integer
        '---------------------------------------
        'SQL文作成
        '---------------------------------------
        Dim StrCnn As String
        Dim StrSql0 As String
        Dim StrSql1 As String
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql As String

        ' Connects to the temporary database file named in PubStrTmpFullName1 through the Jet 4.0
        ' provider.
        StrCnn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ComMjVariable.PubStrTmpFullName1 & _
                 ";Jet OLEDB:Database Password=;"

        StrSql1 = "SELECT TmpShohinBarCode45.* "
        StrSql0 = "FROM TmpShohinBarCode45 "
        StrSql2 = ""
        StrSql3 = "ORDER BY TmpShohinBarCode45.SortID;"
        ' StrSql2 is empty, so there is no filter and every row of TmpShohinBarCode45 is read. The
        ' ORDER BY on SortID keeps each group's rows together for the group header set below.
        StrSql = StrSql1 & StrSql0 & StrSql2 & StrSql3

        '  DB接続
        Objm_cnn = New System.Data.OleDb.OleDbConnection(StrCnn)
        '  SQL文設定 
        Dim objCmd As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand(StrSql, Objm_cnn)
        '  オープン
        Objm_cnn.Open()
        '  データリーダーの設定
        Dim objDR As System.Data.OleDb.OleDbDataReader = objCmd.ExecuteReader()
        ' DataSource の設定でデータ取得
        DataSource = objDR

        ' Each array gets 30 slots, 0 to 29, matching the 30 barcode, text and label controls on
        ' the layout.
        ReDim ObjBarCodeCtrl(29)
        ReDim ObjTxtBarData(29)
        ReDim ObjlabelHyoukabanInfo(29)
        '-----------------------------
        'データソース定義
        '-----------------------------
        '--ソート順
        txtSortID.DataField = "SortID"
        GroupHeader1.DataField = "SortID"
        ' A new page starts before each change of SortID, so each SortID value prints on its own
        ' page or pages.
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        '--バーコード
        ObjBarCodeCtrl(0) = Barcode1
        ObjBarCodeCtrl(1) = Barcode2
        ObjBarCodeCtrl(2) = Barcode3
        ObjBarCodeCtrl(3) = Barcode4
        ObjBarCodeCtrl(4) = Barcode5
        ObjBarCodeCtrl(5) = Barcode6
        ObjBarCodeCtrl(6) = Barcode7
        ObjBarCodeCtrl(7) = Barcode8
        ObjBarCodeCtrl(8) = Barcode9
        ObjBarCodeCtrl(9) = Barcode10
        ObjBarCodeCtrl(10) = Barcode11
        ObjBarCodeCtrl(11) = Barcode12
        ObjBarCodeCtrl(12) = Barcode13
        ObjBarCodeCtrl(13) = Barcode14
        ObjBarCodeCtrl(14) = Barcode15
        ObjBarCodeCtrl(15) = Barcode16
        ObjBarCodeCtrl(16) = Barcode17
        ObjBarCodeCtrl(17) = Barcode18
        ObjBarCodeCtrl(18) = Barcode19
        ObjBarCodeCtrl(19) = Barcode20
        ObjBarCodeCtrl(20) = Barcode21
        ObjBarCodeCtrl(21) = Barcode22
        ObjBarCodeCtrl(22) = Barcode23
        ObjBarCodeCtrl(23) = Barcode24
        ObjBarCodeCtrl(24) = Barcode25
        ObjBarCodeCtrl(25) = Barcode26
        ObjBarCodeCtrl(26) = Barcode27
        ObjBarCodeCtrl(27) = Barcode28
        ObjBarCodeCtrl(28) = Barcode29
        ObjBarCodeCtrl(29) = Barcode30


        '--バーコード入力（表示）テキストボックス
        ObjTxtBarData(0) = txtBarData01
        ObjTxtBarData(1) = txtBarData02
        ObjTxtBarData(2) = txtBarData03
        ObjTxtBarData(3) = txtBarData04
        ObjTxtBarData(4) = txtBarData05
        ObjTxtBarData(5) = txtBarData06
        ObjTxtBarData(6) = txtBarData07
        ObjTxtBarData(7) = txtBarData08
        ObjTxtBarData(8) = txtBarData09
        ObjTxtBarData(9) = txtBarData10
        ObjTxtBarData(10) = txtBarData11
        ObjTxtBarData(11) = txtBarData12
        ObjTxtBarData(12) = txtBarData13
        ObjTxtBarData(13) = txtBarData14
        ObjTxtBarData(14) = txtBarData15
        ObjTxtBarData(15) = txtBarData16
        ObjTxtBarData(16) = txtBarData17
        ObjTxtBarData(17) = txtBarData18
        ObjTxtBarData(18) = txtBarData19
        ObjTxtBarData(19) = txtBarData20
        ObjTxtBarData(20) = txtBarData21
        ObjTxtBarData(21) = txtBarData22
        ObjTxtBarData(22) = txtBarData23
        ObjTxtBarData(23) = txtBarData24
        ObjTxtBarData(24) = txtBarData25
        ObjTxtBarData(25) = txtBarData26
        ObjTxtBarData(26) = txtBarData27
        ObjTxtBarData(27) = txtBarData28
        ObjTxtBarData(28) = txtBarData29
        ObjTxtBarData(29) = txtBarData30


        'ラベル
        ObjlabelHyoukabanInfo(0) = labelHyoukabanInfo00
        ObjlabelHyoukabanInfo(1) = labelHyoukabanInfo01
        ObjlabelHyoukabanInfo(2) = labelHyoukabanInfo02
        ObjlabelHyoukabanInfo(3) = labelHyoukabanInfo03
        ObjlabelHyoukabanInfo(4) = labelHyoukabanInfo04
        ObjlabelHyoukabanInfo(5) = labelHyoukabanInfo05
        ObjlabelHyoukabanInfo(6) = labelHyoukabanInfo06
        ObjlabelHyoukabanInfo(7) = labelHyoukabanInfo07
        ObjlabelHyoukabanInfo(8) = labelHyoukabanInfo08
        ObjlabelHyoukabanInfo(9) = labelHyoukabanInfo09
        ObjlabelHyoukabanInfo(10) = labelHyoukabanInfo10
        ObjlabelHyoukabanInfo(11) = labelHyoukabanInfo11
        ObjlabelHyoukabanInfo(12) = labelHyoukabanInfo12
        ObjlabelHyoukabanInfo(13) = labelHyoukabanInfo13
        ObjlabelHyoukabanInfo(14) = labelHyoukabanInfo14
        ObjlabelHyoukabanInfo(15) = labelHyoukabanInfo15
        ObjlabelHyoukabanInfo(16) = labelHyoukabanInfo16
        ObjlabelHyoukabanInfo(17) = labelHyoukabanInfo17
        ObjlabelHyoukabanInfo(18) = labelHyoukabanInfo18
        ObjlabelHyoukabanInfo(19) = labelHyoukabanInfo19
        ObjlabelHyoukabanInfo(20) = labelHyoukabanInfo20
        ObjlabelHyoukabanInfo(21) = labelHyoukabanInfo21
        ObjlabelHyoukabanInfo(22) = labelHyoukabanInfo22
        ObjlabelHyoukabanInfo(23) = labelHyoukabanInfo23
        ObjlabelHyoukabanInfo(24) = labelHyoukabanInfo24
        ObjlabelHyoukabanInfo(25) = labelHyoukabanInfo25
        ObjlabelHyoukabanInfo(26) = labelHyoukabanInfo26
        ObjlabelHyoukabanInfo(27) = labelHyoukabanInfo27
        ObjlabelHyoukabanInfo(28) = labelHyoukabanInfo28
        ObjlabelHyoukabanInfo(29) = labelHyoukabanInfo29


        '----------------------------
        '余分な枠を消す
        '----------------------------
        '--使用しないコントロールをみえなく
        If ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1 < UBound(ObjBarCodeCtrl) Then
            For I = ComRptShohinBarCodeForm.PubObjIntMaxSheet To UBound(ObjBarCodeCtrl)
                ObjBarCodeCtrl(I).Visible = False
                ObjTxtBarData(I).Visible = False
                ObjlabelHyoukabanInfo(I).Visible = False
            Next I
        End If

        '--カスタムコントロール作成
        For I = 0 To ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1
            ObjBarCodeCtrl(I).DataField = "BarCode" & MjComStringProc.P_NumFormatVB( _
                             CType(I + 1, String), "00")
            ' Code39 is used without a check digit, so the bar pattern encodes only the field
            ' value.
            ObjBarCodeCtrl(I).Style = BarCodeStyle.Code39
            ObjBarCodeCtrl(I).CheckSumEnabled = False

            ObjTxtBarData(I).DataField = "Note" & MjComStringProc.P_NumFormatVB( _
                             CType(I + 1, String), "00")

            ' The barcode takes 60% of the label height and 70% of its width. The caption text
            ' below it has a fixed height of 0.2 and the same width as the barcode.
            ObjBarCodeCtrl(I).Height = ComRptShohinBarCodeForm.PubObjDblLabelHeight * 0.6
            ObjTxtBarData(I).Height = 0.2

            ObjBarCodeCtrl(I).Width = ComRptShohinBarCodeForm.PubObjDblLabelWidth * 0.7
            ObjTxtBarData(I).Width = ObjBarCodeCtrl(I).Width

            ' With three columns, the row is Int(I/3) and the column is I Mod 3, so I=4 goes to
            ' row 1, Top = LabelHeight, Left = LabelWidth. Any other column count falls back to
            ' two columns.
            Select Case ComRptShohinBarCodeForm.PubObjIntMaxCols
                Case 3

                    ObjBarCodeCtrl(I).Top = Int(I / 3) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    ObjTxtBarData(I).Top = Int(I / 3) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    If I Mod 3 = 0 Then
                        ObjBarCodeCtrl(I).Left = 0
                        ObjTxtBarData(I).Left = 0
                    ElseIf I Mod 3 = 1 Then
                        ObjBarCodeCtrl(I).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth
                    Else
                        ObjBarCodeCtrl(I).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth * 2
                    End If
                    ObjTxtBarData(I).Left = ObjBarCodeCtrl(I).Left
                Case Else

                    ' With two columns, I=5 gives row Int(5/2)=2, so Top = 2 × LabelHeight, and
                    ' column 1, so Left = LabelWidth.
                    ObjBarCodeCtrl(I).Top = Int(I / 2) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    ObjTxtBarData(I).Top = Int(I / 2) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    If I Mod 2 = 0 Then
                        ObjBarCodeCtrl(I).Left = 0
                    Else
                        ObjBarCodeCtrl(I).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth
                    End If
                    ObjTxtBarData(I).Left = ObjBarCodeCtrl(I).Left
            End Select
            ' Overrides the Top set in the Select, so the caption always sits directly under its
            ' barcode.
            ObjTxtBarData(I).Top = ObjBarCodeCtrl(I).Top + ObjBarCodeCtrl(I).Height

            ObjTxtBarData(I).ForeColor = System.Drawing.Color.Black
        Next I

        ' The detail section spans every label row plus 0.2 for the caption under the last row.
        ' For example, a label height of 1.0 with 10 rows gives 10.2.
        Detail.Height = ComRptShohinBarCodeForm.PubObjDblLabelHeight * ComRptShohinBarCodeForm.PubObjIntMaxRows + 0.2
        ' The print width is label width times column count, so three columns of width 2.5 give
        ' 7.5.
        Me.PrintWidth = ComRptShohinBarCodeForm.PubObjDblLabelWidth * ComRptShohinBarCodeForm.PubObjIntMaxCols


    End Sub

    ''' <summary>
    ''' Runs for each record after the bound fields have loaded, so each barcode's Text holds the
    ''' current record's value.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '-----------------------------
        'データソース定義
        '-----------------------------
        Dim I As Integer

        '-バーコード
        For I = 0 To ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1
            ' Appending "" turns a Nothing Text into an empty string before Trim, so a null column
            ' also hides the barcode and its caption.
            If Trim(ObjBarCodeCtrl(I).Text & "") = "" Then
                ObjBarCodeCtrl(I).Visible = False
                ObjTxtBarData(I).Visible = False
            Else
                ObjBarCodeCtrl(I).Visible = True
                ObjTxtBarData(I).Visible = True
            End If
        Next I

        '-------out大阪事務所向け
        For I = 0 To (ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1)
            ' In demo mode, each label is sized and placed exactly over its non-empty barcode, so
            ' the label covers the barcode area. Outside demo mode, or for empty slots, the label
            ' is hidden.
            If ComMjVariable.PubBlnDemo = True Then
                If Trim(ObjBarCodeCtrl(I).Text & "") <> "" Then
                    ObjlabelHyoukabanInfo(I).Visible = True
                    ObjlabelHyoukabanInfo(I).Top = ObjBarCodeCtrl(I).Top
                    ObjlabelHyoukabanInfo(I).Left = ObjBarCodeCtrl(I).Left
                    ObjlabelHyoukabanInfo(I).Width = ObjBarCodeCtrl(I).Width
                    ObjlabelHyoukabanInfo(I).Height = ObjBarCodeCtrl(I).Height
                Else
                    ObjlabelHyoukabanInfo(I).Visible = False
                End If
            Else
                ObjlabelHyoukabanInfo(I).Visible = False
            End If
        Next I

    End Sub


End Class
