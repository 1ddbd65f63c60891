' Prints pages of Code39 barcode labels, up to thirty per page, from a temporary Jet database
' table, using the label size and grid counts held on ComRptShohinBarCodeForm. ReportStart chooses
' the printer and sets the page and margins. It then opens a connection kept in Objm_cnn and binds
' a data reader as DataSource, gathers the thirty designer barcode, note and label controls into
' arrays, and lays out the first PubObjIntMaxSheet of them in a three- or two-column grid.
' Detail_Format runs for each record to hide empty cells and, when PubBlnDemo is set, overlay a
' label on each filled barcode. ReportEnd re-enables the viewer toolbar and closes the reader and
' connection that ReportStart opened, so the two handlers work as a pair.
Partial Public Class ComRptShohinBarCode30
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Undoes what ReportStart set up: the toolbar disabled while the report is generated is
    ''' enabled again, and the reader is closed before the connection it reads through.
    ''' </summary>
    Private Sub ComRptShohinBarCode30_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ComRptShohinBarCodeForm.Viewer1.Toolbar.Enabled = True

        'データオブジェクトの解放
        If TypeOf DataSource Is OleDb.OleDbDataReader Then
            ' The type check means nothing is closed if DataSource was never set or holds some
            ' other kind of source.
            CType(DataSource, OleDb.OleDbDataReader).Close()
        End If
        ' Objm_cnn is still Nothing if ReportStart stopped before creating the connection, so the
        ' check avoids a null reference here.
        If Objm_cnn IsNot Nothing Then
            Objm_cnn.Close()
        End If
    End Sub

    Private Sub ComRptShohinBarCode30_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        '****************************************************************************************
        'ID = 1:掛（ハンガー）
        '****************************************************************************************

        Dim blnOutFlg As Boolean
        Dim dblHeight, dblWidth As Double

        ' Besides the printer name, this call supplies the width and height values that set the
        ' top and left margins further down.
        ComMjVariable.PubStrUsingPrinter = P_PrinterGetOfPaper(PubIntCtrl002, dblWidth, dblHeight, blnOutFlg)

        'プリンターデータ取得-通常使うプリンター(PubIntCtrl002)に設定されているプリンタを返します
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            ComMjVariable.PubStrDefaultPrinter = P_PrinterGetUsing() '通常使うプリンタを記録しておく

            If Not P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) Then 'データに登録されたプリンタを設定する
                S_MsgBox("プリンタ設定失敗" & Chr(13) & Chr(10) & _
                         "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" & Chr(13) & Chr(10) & _
                         "通常使うプリンタで処理を継続します。", "S", 1)
                ' Clearing the name on failure makes the state match the case where no dedicated
                ' printer was configured, so printing continues on the default printer.
                ComMjVariable.PubStrUsingPrinter = ""
            End If
        End If

        '初期設定
        PageSettings.PaperKind = Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ComRptShohinBarCodeForm.Viewer1.Toolbar.Enabled = False

        ' 0.03937 converts millimetres to inches, so a value of 5 gives 5 × 0.03937 = 0.19685
        ' inches. The value passed back as width sets the top margin and the height sets the left
        ' margin.
        PageSettings.Margins.Top = 0.03937 * dblWidth
        PageSettings.Margins.Left = 0.03937 * dblHeight

        ' 0.19685 inches is 5 mm, a fixed bottom and right margin whatever printer is chosen.
        PageSettings.Margins.Bottom = 0.19685
        PageSettings.Margins.Right = 0.19685

        'ADOコントロールの設定
        Dim StrCon As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                ComMjVariable.PubStrTmpFullName1 & _
                                ";Jet OLEDB:Database Password=;"

        'Selectステートメント作成
        Dim Select_Field As String : Dim Select_Table As String
        Dim Select_Cond As String : Dim Select_Sort As String
        Dim Select_Stmt As String

        Select_Field = "SELECT TmpShohinBarCode45.* "
        Select_Table = "FROM TmpShohinBarCode45 "
        Select_Cond = ""
        Select_Sort = "ORDER BY TmpShohinBarCode45.SortID;"
        ' With Select_Cond empty, the query reads every row of TmpShohinBarCode45. The ORDER BY on
        ' SortID keeps equal SortIDs together, which the group header below relies on to break
        ' pages correctly.
        Select_Stmt = Select_Field & Select_Table & Select_Cond & Select_Sort

        'データオブジェクト設定
        Objm_cnn = New OleDb.OleDbConnection(StrCon)
        Dim Objadm_cmd As New OleDb.OleDbCommand(Select_Stmt, Objm_cnn)

        ' The connection stays open for the whole run because the reader streams rows while the
        ' report formats. Keeping it in the Objm_cnn field lets ReportEnd close it.
        Objm_cnn.Open()

        Dim Objadm_drd As OleDb.OleDbDataReader = Objadm_cmd.ExecuteReader
        DataSource = Objadm_drd

        'ラベルオブジェクトの生成
        ReDim ObjBarCodeCtrl(29)
        ' Each ReDim with an upper bound of 29 gives 30 slots, indices 0 to 29, one for each
        ' designer control of that kind.
        ReDim ObjTxtBarData(29)
        ReDim ObjlabelHyoukabanInfo(29)

        'コントロールとフィールドの関連付け--------------------------------------------

        txtSortID.DataField = "SortID"
        GroupHeader1.DataField = "SortID"
        ' A new page is forced before each change of SortID, so each SortID group starts on a
        ' fresh sheet.
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        ' Index i holds Barcode(i+1) and txtBarData(i+1), so later loops can reach every cell by
        ' number.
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

        'ObjlabelHyoukabanInfoに評価区分情報名編集用ラベルを設定
        ObjlabelHyoukabanInfo(0) = labelHyoukabanInfo00
        ' Unlike the barcode and text controls, the label controls are numbered from 00, so index
        ' i holds the label with the same two digits.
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
        '------------------------------------------------------------------------------

        '使用するコントロールの可視性設定(Maxシート数より大きいコントロールは非可視)
        If ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1 < UBound(ObjBarCodeCtrl) Then
            Dim Cnt As Integer
            ' Hides every cell from PubObjIntMaxSheet up to 29. For example, a value of 24 hides
            ' indices 24 to 29, and a value of 30 or more skips this loop. Detail_Format never
            ' touches these indices again.
            For Cnt = ComRptShohinBarCodeForm.PubObjIntMaxSheet To UBound(ObjBarCodeCtrl)
                ObjBarCodeCtrl(Cnt).Visible = False
                ObjTxtBarData(Cnt).Visible = False
                ObjlabelHyoukabanInfo(Cnt).Visible = False
            Next Cnt
        End If

        'オブジェクトの配置(1ページに出力するシート数分)
        Dim intCnt As Integer
        ' Binds cell i to the fields numbered i+1, so intCnt 4 reads BarCode05 and Note05 through
        ' the "00" format.
        For intCnt = 0 To ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1
            ObjBarCodeCtrl(intCnt).DataField = "BarCode" & _
                                                P_NumFormatVB(intCnt + 1, "00")
            ObjBarCodeCtrl(intCnt).Style = DataDynamics.ActiveReports.BarCodeStyle.Code39
            ' With the checksum off, no check character is added, so the barcode encodes only the
            ' field value.
            ObjBarCodeCtrl(intCnt).CheckSumEnabled = False

            ObjTxtBarData(intCnt).DataField = "Note" & _
                                                P_NumFormatVB(intCnt + 1, "00")

            ' The barcode takes 60% of the label height and 70% of its width, and the note gets a
            ' fixed 0.2 inch strip with the same width.
            ObjBarCodeCtrl(intCnt).Height = ComRptShohinBarCodeForm.PubObjDblLabelHeight * 0.6
            ObjTxtBarData(intCnt).Height = 0.2
            ObjBarCodeCtrl(intCnt).Width = ComRptShohinBarCodeForm.PubObjDblLabelWidth * 0.7
            ObjTxtBarData(intCnt).Width = ObjBarCodeCtrl(intCnt).Width


            ' The row is Int(intCnt / cols) and the column is intCnt Mod cols. Any column count
            ' other than 3 falls into the two-column layout. For example, with 3 columns, intCnt 7
            ' gives row 2 and column 1, so Top is 2 × LabelHeight and Left is LabelWidth.
            Select Case ComRptShohinBarCodeForm.PubObjIntMaxCols
                Case 3
                    ObjBarCodeCtrl(intCnt).Top = Int(intCnt / 3) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    ObjTxtBarData(intCnt).Top = Int(intCnt / 3) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    If intCnt Mod 3 = 0 Then
                        ObjBarCodeCtrl(intCnt).Left = 0
                        ObjTxtBarData(intCnt).Left = 0
                    ElseIf intCnt Mod 3 = 1 Then
                        ObjBarCodeCtrl(intCnt).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth
                    Else
                        ObjBarCodeCtrl(intCnt).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth * 2
                    End If
                    ObjTxtBarData(intCnt).Left = ObjBarCodeCtrl(intCnt).Left

                Case Else
                    ObjBarCodeCtrl(intCnt).Top = Int(intCnt / 2) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    ObjTxtBarData(intCnt).Top = Int(intCnt / 2) * ComRptShohinBarCodeForm.PubObjDblLabelHeight
                    If intCnt Mod 2 = 0 Then
                        ObjBarCodeCtrl(intCnt).Left = 0
                    Else
                        ObjBarCodeCtrl(intCnt).Left = ComRptShohinBarCodeForm.PubObjDblLabelWidth
                    End If
                    ObjTxtBarData(intCnt).Left = ObjBarCodeCtrl(intCnt).Left
            End Select
            ' This replaces the row top set in the Select Case, so the note sits directly under
            ' its barcode.
            ObjTxtBarData(intCnt).Top = ObjBarCodeCtrl(intCnt).Top + ObjBarCodeCtrl(intCnt).Height
            ObjTxtBarData(intCnt).ForeColor = System.Drawing.Color.Black

        Next intCnt

        'Detailセクションの高さ
        Detail.Height = ComRptShohinBarCodeForm.PubObjDblLabelHeight * ComRptShohinBarCodeForm.PubObjIntMaxRows + 0.2

        'レポートの幅
        Me.PrintWidth = ComRptShohinBarCodeForm.PubObjDblLabelWidth * ComRptShohinBarCodeForm.PubObjIntMaxCols

    End Sub


    ''' <summary>
    ''' Runs once per record after the fields are bound, so each barcode's Text holds that record's
    ''' value. Appending "" turns a Nothing value into an empty string before Trim.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        '何も印字データがない場合には可視性を非表示にする
        Dim intCnt As Integer
        For intCnt = 0 To ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1
            ' Visible is set both ways on every record because the same controls are reused on
            ' every page, and a cell hidden for one record would otherwise stay hidden for the
            ' next.
            If Trim(ObjBarCodeCtrl(intCnt).Text & "") = "" Then
                ObjBarCodeCtrl(intCnt).Visible = False
                ObjTxtBarData(intCnt).Visible = False
            Else
                ObjBarCodeCtrl(intCnt).Visible = True
                ObjTxtBarData(intCnt).Visible = True
            End If
        Next intCnt

        'デモ版の場合
        For intCnt = 0 To ComRptShohinBarCodeForm.PubObjIntMaxSheet - 1
            ' In demo mode, each filled cell gets its label placed exactly over the barcode's
            ' bounds, copied again on every record. Empty cells have the label hidden.
            If ComMjVariable.PubBlnDemo Then
                If Trim(ObjBarCodeCtrl(intCnt).Text & "") <> "" Then
                    ObjlabelHyoukabanInfo(intCnt).Visible = True
                    ObjlabelHyoukabanInfo(intCnt).Top = ObjBarCodeCtrl(intCnt).Top
                    ObjlabelHyoukabanInfo(intCnt).Left = ObjBarCodeCtrl(intCnt).Left
                    ObjlabelHyoukabanInfo(intCnt).Width = ObjBarCodeCtrl(intCnt).Width
                    ObjlabelHyoukabanInfo(intCnt).Height = ObjBarCodeCtrl(intCnt).Height
                Else
                    ObjlabelHyoukabanInfo(intCnt).Visible = False
                End If
            Else
                ' Outside demo mode, the labels for the cells in use are always hidden. The labels
                ' beyond PubObjIntMaxSheet were already hidden in ReportStart.
                ObjlabelHyoukabanInfo(intCnt).Visible = False
            End If
        Next intCnt
    End Sub

End Class
