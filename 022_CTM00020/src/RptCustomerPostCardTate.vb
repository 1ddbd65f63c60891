''' <summary>
''' Prints Japanese-postcard-size address cards in portrait orientation, one card per PageID, with
''' the address and customer name laid out as vertical columns of labels. ReportStart chooses and
''' switches the printer, sets paper and margins, and binds a data reader over TmpMfCustomer in the
''' Jet file PubStrTmpFullName1 as the data source. The connection stays open until ReportEnd closes
''' it, and ReportEnd also re-enables the viewer toolbar that ReportStart disabled. For each record,
''' Detail_BeforePrint fills seven postal-code boxes, then places address columns and then name
''' columns from right to left, each column's Left computed from the column before it.
''' P_GetNeedFontSize turns a text length into a point size and P_GetMaxKetasu turns a size back
''' into a character count; the two drive every sizing, splitting and cutting decision.
''' </summary>
Public Class RptCustomerPostCardTate

#Region "メンバー定数"
    ''' <summary>
    ''' Connection opened in ReportStart and left open while the bound data reader reads through it;
    ''' ReportEnd closes it.
    ''' </summary>
    Dim Objm_cnn As System.Data.OleDb.OleDbConnection
    Dim ObjStrTbl() As String
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection

#End Region


    'メモ：以下に実行される手続きは、データソースとの接続を確立し、データを
    ' 読み込むために必要です。データベース内の一定のテーブルの名前を修正したり、
    '必要に応じて変更します。

#Region "レポートイベント"
    ''' <summary>
    ''' Runs after the report finishes: it sets PubBlnNormalPrintOut, restores the viewer toolbar
    ''' and closes the connection, which cannot be closed earlier because the reader bound as
    ''' DataSource depends on it.
    ''' </summary>
    Private Sub RptCustomerPostCardTate_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        'プレビュー以外で起動された場合
        PubBlnNormalPrintOut = True

        ' Undoes the toolbar disabling done in ReportStart, so the two handlers must stay paired.
        frm_Main.Viewer1.Toolbar.Enabled = True

        ' Objm_cnn is still Nothing if ReportStart threw before the connection object was created.
        If Objm_cnn IsNot Nothing Then
            Objm_cnn.Close()
        End If
    End Sub


    ''' <summary>
    ''' Runs before any record is read, so printer, paper, margins, data source and field bindings
    ''' are all set here; the printer call comes first because it also supplies DblBaseHeight and
    ''' DblBaseWidth, which the margins use.
    ''' </summary>
    Private Sub RptCustomerPostCardTate_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim BlnWide As Boolean
        Dim DblBaseWidth As Double
        Dim DblBaseHeight As Double
        'デフォルトプリンタを強制的に設定
        PubStrUsingPrinter = P_PrinterGetOfPaper(312, DblBaseHeight, DblBaseWidth, BlnWide)

        ' An empty printer name skips the switch entirely, and the printer already in use stays
        ' selected.
        If PubStrUsingPrinter <> "" Then
            ' Stores the printer in use before the switch in PubStrDefaultPrinter.
            PubStrDefaultPrinter = P_PrinterGetUsing()
            If P_PrinterSetUsing(PubStrUsingPrinter) = False Then
                'プリンタを設定できない場合、通常使うプリンタで処理する
                S_MsgBox("プリンタ設定失敗" & vbCrLf & _
                            "設定したプリンタの電源が切断されているか" & _
                            "無くなっている等が原因と考えられます。" & vbCrLf & _
                            "通常使うプリンタで処理を継続します。", "S", 1)
                ' Cleared so that PubStrUsingPrinter does not name a printer that failed to be
                ' applied.
                PubStrUsingPrinter = ""
            End If
        End If
        '用紙設定
        PageSettings.PaperKind = Printing.PaperKind.JapanesePostcard

        'レポートの向き（横：LandScape、縦：Portrait）
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait      '印刷の向き

        'プレビュー以外での印刷時プレビューボタンを使用不可にする
        frm_Main.Viewer1.Toolbar.Enabled = False

        ' 余白を、帳票によって変える。プリンタに依存する余白をマイナスする。
        PageSettings.Margins.Top = 0.03937 * DblBaseHeight
        ' The top and left margins are the printer-dependent values from P_PrinterGetOfPaper
        ' scaled by 0.03937; right and bottom are zero.
        PageSettings.Margins.Left = 0.03937 * DblBaseWidth
        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Right = 0

        Dim StrCnn As String
        Dim StrSql1 As String
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql4 As String
        Dim StrSql As String

        ' Jet OLE DB provider opening the temporary database file named by PubStrTmpFullName1.
        StrCnn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName1 & ";Jet OLEDB:Database Password=;"


        StrSql1 = "SELECT TmpMfCustomer.* "
        StrSql2 = "FROM TmpMfCustomer "
        StrSql3 = ""
        ' Sorting by PageID first keeps each page's rows together, which the PageID group break
        ' depends on; SortID and then StartID order the rows within a page.
        StrSql4 = "ORDER BY TmpMfCustomer.PageID, TmpMfCustomer.SortID, TmpMfCustomer.StartID;"
        ' StrSql3 is empty, so the statement is just the select, from and order-by pieces joined.
        StrSql = StrSql1 & StrSql2 & StrSql3 & StrSql4


        '今回は普通の郵便番号の辺りに空白を設けないレイアウトとする。

        'デフォルトの処理
        Try
            ' If any step here throws, the message only goes to the debug output and DataSource is
            ' left unset.
            Objm_cnn = New System.Data.OleDb.OleDbConnection(StrCnn)
            Dim m_command_hdr As New System.Data.OleDb.OleDbCommand(StrSql, Objm_cnn)
            Objm_cnn.Open()
            Dim objReader As System.Data.OleDb.OleDbDataReader = m_command_hdr.ExecuteReader
            ' The open reader itself becomes the data source, which is why the connection must
            ' stay open until ReportEnd.
            Me.DataSource = objReader
        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try

        ' Grouping on PageID with a page break before each group starts every PageID on a new
        ' postcard.
        GroupHeader1.DataField = "PageID"
        GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

        ' Binds the text boxes to TmpMfCustomer columns by name; Detail_BeforePrint reads these
        ' text boxes, so the column names must match exactly, including the spellings Adress and
        ' CutomerName.
        txtCustomerCD.DataField = "CustomerCD"
        txtPostNo.DataField = "PostNo"
        txtAdress1.DataField = "Adress1"
        txtAdress2.DataField = "Adress2"
        txtAdress3.DataField = "Adress3"
        txtAdress4.DataField = "Adress4"
        txtAdress5.DataField = "Adress5"
        txtCutomerName1.DataField = "CutomerName1"
        txtCutomerName2.DataField = "CutomerName2"
        txtCutomerName3.DataField = "CutomerName3"
        txtCutomerName4.DataField = "CutomerName4"
        txtCutomerName5.DataField = "CutomerName5"

        '********* デモ版チェック *************
        Try
            ' In demo mode labelHyoukabanInfo01 is shown at a fixed position and size; otherwise
            ' it is hidden.
            If PubBlnDemo Then
                labelHyoukabanInfo01.Visible = True
                labelHyoukabanInfo01.Left = 0.7
                labelHyoukabanInfo01.Top = 0.5
                labelHyoukabanInfo01.Width = 2.5
                labelHyoukabanInfo01.Height = 4.5
            Else
                labelHyoukabanInfo01.Visible = False
            End If
        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try

    End Sub

#End Region

#Region "Detailイベント"
    ''' <summary>
    ''' Lays out one record. Address columns fill ControlArray from index 0, blank columns pad it up
    ''' to index 4, and then name columns follow. Each new column's Left is the previous column's
    ''' Left minus its own Width, so the columns run leftward from wherever lblAtena20_1 is placed
    ''' in the designer. IntFontSize carries the size of the latest address column forward, so that
    ''' a following address column is never printed larger than the one before it.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        Dim ControlArray() As DataDynamics.ActiveReports.Label
        Dim PnControlArray() As DataDynamics.ActiveReports.Label

        Dim Adress1Len As Integer
        Dim Adress2Len As Integer
        Dim Adress3Len As Integer
        Dim Adress4Len As Integer
        Dim Adress5Len As Integer
        Dim IntCnt1 As Integer
        Dim IntFontSize As Integer
        Dim IntCnt2 As Integer
        Dim StrAdress As String
        Dim StrForOn1Line As String
        Dim StrForOn2Line As String
        Dim StrForOn3Line As String
        Dim StrForOn1Line2 As String
        Dim StrForOn2Line2 As String
        Dim IntControlCnt As Integer
        Dim IntCutomerNameLen As Integer
        Dim IntCutomerNameLen2 As Integer
        Dim IntCutomerNameLen3 As Integer
        Dim CutomerNameFontSize As Integer
        Dim CutomerNameFontSize2 As Integer
        Dim CutomerNameFontSize3 As Integer
        Dim AdressFontSize As Integer

        ' Seven postal-code boxes, each holding one character.
        PnControlArray = {lblPn1, lblPn2, lblPn3, lblPn4, lblPn5, lblPn6, lblPn7}
        ' Thirteen column labels at indices 0 to 12; IntControlCnt is the index of the last one
        ' filled and starts at -1.
        ControlArray = {lblAtena20_1, _
                        lblAtena20_2, lblAtena20_3, lblAtena20_4, lblAtena20_5, lblAtena20_6, _
                        lblAtena20_7, lblAtena20_8, lblAtena20_9, lblAtena20_10, lblAtena20_11, _
                        lblAtena20_12, lblAtena20_13}

        '内容のクリア
        Adress1Len = Trim(txtAdress1.Value & "").Length
        Adress2Len = Trim(txtAdress2.Value & "").Length
        Adress3Len = Trim(txtAdress3.Value & "").Length
        Adress4Len = Trim(txtAdress4.Value & "").Length
        Adress5Len = Trim(txtAdress5.Value & "").Length

        ' Every label is blanked first because the same labels are reused for every record;
        ' otherwise text left from the previous postcard would print again.
        For IntCnt1 = 0 To UBound(ControlArray, 1)
            ControlArray(IntCnt1).Text = ""
        Next IntCnt1
        For IntCnt1 = 0 To UBound(PnControlArray, 1)
            PnControlArray(IntCnt1).Text = ""
        Next IntCnt1
        For IntCnt1 = 1 To 7
            ' Padding with seven spaces gives every box a character even when the code is short;
            ' with a four-character code, boxes 5 to 7 get a space.
            PnControlArray(IntCnt1 - 1).Text = P_GetStringMid(Trim(txtPostNo.Value & "") & Space(7), IntCnt1, 1)
        Next IntCnt1

        '顧客名の制御
        StrForOn1Line = ""
        StrForOn2Line = ""
        StrForOn3Line = ""
        ' CutomerName5 holds the number of name lines, 1, 2 or 3, and CutomerName4 is appended
        ' after a full-width space on the last line. Any other value leaves all three lines empty,
        ' so no name columns are placed.
        Select Case Trim(txtCutomerName5.Text & "")
            Case "1"
                StrForOn1Line = Trim(txtCutomerName1.Text & "") & StrConv(Space(1), VbStrConv.Wide) & _
                                Trim(txtCutomerName4.Text & "")
            Case "2"
                StrForOn1Line = Trim(txtCutomerName1.Text & "")
                StrForOn2Line = Trim(txtCutomerName2.Text & "") & StrConv(Space(1), VbStrConv.Wide) & _
                                Trim(txtCutomerName4.Text & "")
            Case "3"
                StrForOn1Line = Trim(txtCutomerName1.Text & "")
                StrForOn2Line = Trim(txtCutomerName2.Text & "")
                StrForOn3Line = Trim(txtCutomerName3.Text & "") & StrConv(Space(1), VbStrConv.Wide) & _
                                Trim(txtCutomerName4.Text & "")
        End Select


        '住所のセット（基本は14ptで収める）
        IntControlCnt = -1
        'まず一行に納められるか試してみる
        Select Case P_GetNeedFontSize(Trim(txtAdress1.Text & "") & Trim(txtAdress2.Text & "") & Trim(txtAdress3.Text & "") & Trim(txtAdress4.Text & ""), 14)
            Case Is >= 14
                ' 14 ならそのままセット
                IntFontSize = 14
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = Trim(txtAdress1.Value & "") & _
                                                   Trim(txtAdress2.Value & "") & _
                                                   Trim(txtAdress3.Value & "") & _
                                                   Trim(txtAdress4.Value & "")
                ' The font is replaced rather than resized, which keeps the designer's font name.
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                ' The first column keeps its designed Left; only the columns after it are
                ' positioned relative to it.
                ControlArray(IntControlCnt).Width = 0.25
            Case Else
                'Adress1とAddress2のみで一行（14）に収まるか？
                IntFontSize = P_GetNeedFontSize(Trim(txtAdress1.Text & "") & Trim(txtAdress2.Text & ""), 14)
                Select Case IntFontSize
                    Case Is >= 14  ' 14ならそのままセット
                        IntFontSize = 14
                        IntControlCnt = IntControlCnt + 1
                        ControlArray(IntControlCnt).Text = Trim(txtAdress1.Value & "") & _
                                                           Trim(txtAdress2.Value & "")
                        ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                        ControlArray(IntControlCnt).Width = 0.25
                    Case Else ' 14pt以外なら行数と文字数に応じて文字サイズを最適化
                        ' Only Adress2 is placed from here, and Adress1 is not printed on this
                        ' path. Under the 14pt cap, 12 to 14 means up to 24 characters, 10 or 11
                        ' means 25 to 29, and below 10 means 30 or more.
                        IntFontSize = P_GetNeedFontSize(Trim(txtAdress2.Text & ""), 14)
                        Select Case IntFontSize
                            Case Is >= 12
                                IntControlCnt = IntControlCnt + 1
                                ControlArray(IntControlCnt).Text = Trim(txtAdress2.Value & "")
                                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                                ControlArray(IntControlCnt).Width = 0.25
                            Case 10 To 11 '10,11は13～14程度の文字数ではあるが禁則処理されている場合があるため
                                IntControlCnt = IntControlCnt + 1
                                ControlArray(IntControlCnt).Text = Trim(txtAdress2.Value & "")
                                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                                ' The narrower 0.2 width is used for 11pt and below throughout
                                ' this method, and 0.25 is used above that.
                                ControlArray(IntControlCnt).Width = 0.2
                            Case Else
                                ' Thirty or more characters are split into two 9pt columns of up
                                ' to 32 characters each. The 32-space padding supplies the second
                                ' slice and Trim removes it, so a 40-character Adress2 gives
                                ' columns of 32 and 8 characters.
                                StrForOn1Line2 = P_GetStringLeft(Trim(txtAdress2.Value & ""), 32)
                                StrForOn2Line2 = Trim(P_GetStringMid(Trim(txtAdress2.Value & "") & Space(32), 33, 32))
                                IntFontSize = 9
                                IntControlCnt = IntControlCnt + 1
                                ControlArray(IntControlCnt).Text = StrForOn1Line2
                                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                                ControlArray(IntControlCnt).Width = 0.2
                                IntControlCnt = IntControlCnt + 1
                                ControlArray(IntControlCnt).Text = StrForOn2Line2
                                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                                ControlArray(IntControlCnt).Width = 0.2
                                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                        End Select
                End Select
                'Address3 とAddress4のみで一行（14）に収まるか？
                '問題はAddres2と一致する場合と異なる場合がある
                IntCnt2 = P_GetNeedFontSize(Trim(txtAdress3.Text & "") & Trim(txtAdress4.Text & ""), 14)
                ' If it fits at the previous column's size, it is printed at that same size so
                ' neighbouring address columns match; for example, Adress2 at 12pt and Adress3
                ' plus Adress4 needing 14 gives a 12pt column.
                If IntCnt2 >= IntFontSize Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = Trim(txtAdress3.Text & "") & Trim(txtAdress4.Text & "")
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    If IntFontSize <= 11 Then
                        ControlArray(IntControlCnt).Width = 0.2
                    Else
                        ControlArray(IntControlCnt).Width = 0.25
                    End If
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                Else
                    ' Below 10pt the joined text is split into two 9pt columns, and IntFontSize
                    ' drops to 9 for the Adress5 test that follows.
                    If IntCnt2 < 10 Then
                        StrAdress = Trim(txtAdress3.Text & "") & Trim(txtAdress4.Text & "")
                        StrForOn1Line2 = P_GetStringLeft(StrAdress, 32)
                        StrForOn2Line2 = Trim(P_GetStringMid(StrAdress & Space(32), 33, 32))
                        IntFontSize = 9
                        IntControlCnt = IntControlCnt + 1
                        ControlArray(IntControlCnt).Text = StrForOn1Line2
                        ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                        ControlArray(IntControlCnt).Width = 0.2
                        ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                        IntControlCnt = IntControlCnt + 1
                        ControlArray(IntControlCnt).Text = StrForOn2Line2
                        ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                        ControlArray(IntControlCnt).Width = 0.2
                        ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    Else
                        ' Needs 10 to 13pt, which is smaller than the previous column: the column
                        ' takes its own size and IntFontSize is lowered to match. Its width is set
                        ' on the next slot before IntControlCnt moves onto that slot.
                        If IntCnt2 <= 11 Then
                            ControlArray(IntControlCnt + 1).Width = 0.2
                        Else
                            ControlArray(IntControlCnt + 1).Width = 0.25
                        End If
                        IntFontSize = IntCnt2
                        IntControlCnt = IntControlCnt + 1
                        ControlArray(IntControlCnt).Text = Trim(txtAdress3.Text & "") & Trim(txtAdress4.Text & "")
                        ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                        ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    End If
                End If
        End Select
        'Address5のみでの一行に納まるかどうか？
        '問題はAddres3,4と一致する場合と異なる場合がある
        IntCnt2 = P_GetNeedFontSize(Trim(txtAdress5.Text & ""), 14)
        If IntCnt2 >= IntFontSize Then
            IntControlCnt = IntControlCnt + 1
            ControlArray(IntControlCnt).Text = Trim(txtAdress5.Text & "")
            ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
            If IntFontSize <= 11 Then
                ControlArray(IntControlCnt).Width = 0.2
            Else
                ControlArray(IntControlCnt).Width = 0.25
            End If
            ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
        Else
            If IntCnt2 < 10 Then
                StrAdress = Trim(txtAdress5.Text & "")
                StrForOn1Line2 = P_GetStringLeft(StrAdress, 32)
                StrForOn2Line2 = Trim(P_GetStringMid(StrAdress & Space(32), 33, 32))
                IntFontSize = 9
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = StrForOn1Line2
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                ControlArray(IntControlCnt).Width = 0.2
                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = StrForOn2Line2
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                ControlArray(IntControlCnt).Width = 0.2
                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
            Else
                If IntCnt2 <= 11 Then
                    ControlArray(IntControlCnt + 1).Width = 0.2
                Else
                    ControlArray(IntControlCnt + 1).Width = 0.25
                End If
                IntFontSize = IntCnt2
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = Trim(txtAdress5.Text & "")
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
            End If
        End If

        ' Cuts each filled address column to the character count its font allows, taken from
        ' P_GetMaxKetasu; index 0 is not part of this pass. P_GetMaxKetasu returns 0 for sizes
        ' below 9.
        For IntCnt1 = 1 To UBound(ControlArray, 1)
            If Trim(ControlArray(IntCnt1).Text & "") <> "" Then
                ControlArray(IntCnt1).Text = P_GetRightStringWide(ControlArray(IntCnt1).Text, P_GetMaxKetasu(CInt(ControlArray(IntCnt1).Font.Size)))
            End If
        Next

        ' Pads up to index 4 with empty 0.2-wide columns, so name columns start at index 5 or
        ' later; with one address column (IntControlCnt 0), indices 1 to 4 become spacers.
        If IntControlCnt <= 3 Then
            For IntCnt1 = IntControlCnt + 1 To 4
                ControlArray(IntCnt1).Width = 0.2
                ControlArray(IntCnt1).Left = ControlArray(IntCnt1 - 1).Left - ControlArray(IntCnt1).Width
            Next IntCnt1
            IntControlCnt = 4
        End If


        '-----------------------
        '顧客名の文字サイズ制御
        IntCutomerNameLen = StrForOn1Line.Length
        IntCutomerNameLen2 = StrForOn2Line.Length
        IntCutomerNameLen3 = StrForOn3Line.Length
        ' 行ごとの文字数を判定する
        If IntCutomerNameLen2 = 0 And IntCutomerNameLen3 = 0 Then
            CutomerNameFontSize = P_GetNeedFontSize(StrForOn1Line, 21)
        Else
            CutomerNameFontSize = P_GetNeedFontSize(StrForOn1Line, 14)
        End If


        If IntCutomerNameLen3 = 0 Then
            CutomerNameFontSize2 = P_GetNeedFontSize(StrForOn2Line, 21)
        Else
            CutomerNameFontSize2 = P_GetNeedFontSize(StrForOn2Line, 14)
        End If

        CutomerNameFontSize3 = P_GetNeedFontSize(StrForOn3Line, 21)

        ' Each name line is placed in turn. Below 10pt it splits into two 9pt columns of up to 32
        ' characters; otherwise it becomes one column at its own size, 0.3 wide from 17pt upward
        ' and 0.25 below.
        If IntCutomerNameLen <> 0 Then
            If CutomerNameFontSize < 10 Then             'StrForOn1Lineの方がサイズが小さい場合
                StrForOn1Line2 = P_GetStringLeft(StrForOn1Line, 32)
                StrForOn2Line2 = Trim(P_GetStringMid(StrForOn1Line & Space(32), 33, 32))
                IntFontSize = 9
                If StrForOn1Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn1Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                End If
                If StrForOn2Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn2Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    ' Only the second column of a split is cut, to the 32 characters allowed at
                    ' 9pt.
                    ControlArray(IntControlCnt).Text = P_GetRightStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                End If
            Else
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = StrForOn1Line
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, CutomerNameFontSize, FontStyle.Regular)
                If CutomerNameFontSize >= 17 Then
                    ControlArray(IntControlCnt).Width = 0.3
                Else
                    ControlArray(IntControlCnt).Width = 0.25
                End If
                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                ' When this is the only name line, it is centred to its size's character count and
                ' its Left is held to at most 1.75. For example, a previous Left of 2.5 minus a
                ' width of 0.3 gives 2.2, so the column moves to 1.75.
                If IntCutomerNameLen2 = 0 And IntCutomerNameLen3 = 0 Then
                    ControlArray(IntControlCnt).Text = P_GetCenterStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                    If ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width > 1.75 Then
                        ControlArray(IntControlCnt).Left = 1.75
                    Else
                        ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    End If
                End If
            End If
        End If
        If IntCutomerNameLen2 <> 0 Then

            If CutomerNameFontSize2 < 10 Then
                StrForOn1Line2 = P_GetStringLeft(StrForOn2Line, 32)
                ' Space(100) is only extra padding for the second slice; Trim removes it as
                ' before.
                StrForOn2Line2 = Trim(P_GetStringMid(StrForOn2Line & Space(100), 33, 32))
                IntFontSize = 9
                If StrForOn1Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn1Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                End If
                If StrForOn2Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn2Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    ControlArray(IntControlCnt).Text = P_GetRightStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                End If
            Else
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = StrForOn2Line
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, CutomerNameFontSize2, FontStyle.Regular)
                If CutomerNameFontSize2 >= 17 Then
                    ControlArray(IntControlCnt).Width = 0.3
                Else
                    ControlArray(IntControlCnt).Width = 0.25
                End If
                ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                ' As the last name line, it is centred and its Left held to at most 1.75; as a
                ' middle line after a first line, it is centred but not moved.
                If IntCutomerNameLen3 = 0 Then
                    ControlArray(IntControlCnt).Text = P_GetCenterStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                    If ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width > 1.75 Then
                        ControlArray(IntControlCnt).Left = 1.75
                    Else
                        ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    End If
                ElseIf IntCutomerNameLen > 0 Then
                    ControlArray(IntControlCnt).Text = P_GetCenterStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                End If
            End If
        End If
        If IntCutomerNameLen3 <> 0 Then
            If CutomerNameFontSize3 < 10 Then
                StrForOn1Line2 = P_GetStringLeft(StrForOn3Line, 32)
                StrForOn2Line2 = Trim(P_GetStringMid(StrForOn3Line & Space(100), 33, 32))
                IntFontSize = 9
                If StrForOn1Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn1Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                End If
                If StrForOn2Line2 <> "" Then
                    IntControlCnt = IntControlCnt + 1
                    ControlArray(IntControlCnt).Text = StrForOn2Line2
                    ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, IntFontSize, FontStyle.Regular)
                    ControlArray(IntControlCnt).Width = 0.2
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                    ControlArray(IntControlCnt).Text = P_GetRightStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))
                    ' For a split third line, only the second column's Left is held to at most
                    ' 1.75, checked against the position it was just given.
                    If ControlArray(IntControlCnt).Left > 1.75 Then
                        ControlArray(IntControlCnt).Left = 1.75
                    End If
                End If
            Else
                IntControlCnt = IntControlCnt + 1
                ControlArray(IntControlCnt).Text = StrForOn3Line
                ControlArray(IntControlCnt).Font = New Font(ControlArray(IntControlCnt).Font.Name, CutomerNameFontSize3, FontStyle.Regular)
                If CutomerNameFontSize3 >= 17 Then
                    ControlArray(IntControlCnt).Width = 0.3
                Else
                    ControlArray(IntControlCnt).Width = 0.25
                End If
                ' An unsplit third line is always the last name column, so its Left is held to at
                ' most 1.75 here.
                If ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width > 1.75 Then
                    ControlArray(IntControlCnt).Left = 1.75
                Else
                    ControlArray(IntControlCnt).Left = ControlArray(IntControlCnt - 1).Left - ControlArray(IntControlCnt).Width
                End If
            End If
            ' The third line is centred in whichever branch placed it; after a split, this applies
            ' to the last column placed, which was already cut to 32 characters.
            ControlArray(IntControlCnt).Text = P_GetCenterStringWide(ControlArray(IntControlCnt).Text, P_GetMaxKetasu(CInt(ControlArray(IntControlCnt).Font.Size)))

        End If

        ' セット後空白データのラベルは非表示にする
        '********* 20ptフォント縦書き対応へ *************
        For IntCnt1 = 0 To UBound(ControlArray, 1)
            If Trim(ControlArray(IntCnt1).Text & "") = "" Then
                ControlArray(IntCnt1).Visible = False
            Else
                ControlArray(IntCnt1).Visible = True
                ControlArray(IntCnt1).Text = P_GetTategakiString(ControlArray(IntCnt1).Text & "")
            End If
        Next

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

#End Region

#Region "文字列操作関数"
    '**********************************
    ' 文字数から必要なフォントサイズを返す関数
    Private Function P_GetNeedFontSize(ByVal InString As String, ByVal InIntMaxFontSize As Integer) As Integer

        Dim IntFontSize, IntStringLen As Integer

        IntFontSize = 0
        IntStringLen = InString.Length
        ' Maps a character count to a point size from 21 down to 6, then caps it at
        ' InIntMaxFontSize. For example, 25 characters gives 11, while 10 characters gives 21,
        ' which becomes 14 under a 14 cap. An empty string has length 0 and gets the largest size
        ' before capping.
        Select Case IntStringLen
            Case Is <= 13
                IntFontSize = 21    '21pt
            Case 14
                IntFontSize = 20    '20pt
            Case 15
                IntFontSize = 19    '19pt
            Case 16
                IntFontSize = 18    '18pt
            Case 17
                IntFontSize = 17    '17pt
            Case 18
                IntFontSize = 16    '16pt
            Case 19
                IntFontSize = 15    '15pt
            Case 20
                IntFontSize = 14    '14pt
            Case 21 To 22
                IntFontSize = 13    '13pt
            Case 23 To 24
                IntFontSize = 12    '12pt
            Case 25 To 26
                IntFontSize = 11    '11pt
            Case 27 To 29
                IntFontSize = 10    '10pt
            Case 30 To 32
                IntFontSize = 9     '9pt
            Case 33 To 36
                IntFontSize = 8     '8pt
            Case 37 To 41
                IntFontSize = 7     '7pt
            Case Else
                IntFontSize = 6     '6pt
        End Select
        'フォントサイズの限界値を越える場合は限界値を使用
        If InIntMaxFontSize < IntFontSize Then
            IntFontSize = InIntMaxFontSize
        End If
        P_GetNeedFontSize = IntFontSize
    End Function

    '**********************************
    ' 指定した文字サイズで印字できる最大ケタ数を返す関数
    Private Function P_GetMaxKetasu(ByVal InIntFontSize As Integer) As Integer

        '   各文字数を設定
        P_GetMaxKetasu = 0
        ' Roughly the inverse of P_GetNeedFontSize: the most characters a column holds at a given
        ' size, from 13 at 21pt and above to 32 at 9pt. 10pt allows 30, although P_GetNeedFontSize
        ' chooses 10 only for 27 to 29 characters. Sizes below 9 match no case and return 0.
        Select Case InIntFontSize
            Case Is >= 21                   '21ポイント
                P_GetMaxKetasu = 13
            Case 20                         '20ポイント
                P_GetMaxKetasu = 14
            Case 19                         '19ポイント
                P_GetMaxKetasu = 15
            Case 18                         '18ポイント
                P_GetMaxKetasu = 16
            Case 17                         '17ポイント
                P_GetMaxKetasu = 17
            Case 16                         '16ポイント
                P_GetMaxKetasu = 18
            Case 15                         '15ポイント
                P_GetMaxKetasu = 19
            Case 14                         '14ポイント
                P_GetMaxKetasu = 20
            Case 13                         '13ポイント
                P_GetMaxKetasu = 22
            Case 12                         '12ポイント
                P_GetMaxKetasu = 24
            Case 11                         '11ポイント
                P_GetMaxKetasu = 26
            Case 10                         '10ポイント
                P_GetMaxKetasu = 30
            Case 9                          ' 9ポイント
                P_GetMaxKetasu = 32
        End Select
    End Function

#End Region

End Class
