' Shows a print preview of barcode label sheets and lets the user pick the label position on the
' first sheet where printing starts. Load picks the sheet layout from a layout code and fills the
' start-label list, and selecting its first entry fires the change handler. That handler rewrites
' the temp table TmpShohinBarCode45 so earlier positions are blank, then runs the report into the
' viewer. Printing raises EndPrint, which sets the close flag so the next Activated closes the
' form, and FormClosed puts back the default printer.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class ComRptShohinBarCodeForm
    Inherits System.Windows.Forms.Form

    '呼び出し元から設定される値
    Dim blnCloseFlg As Boolean      '呼び出し元のFORM CLOSE用

    'ActiveReportフォームヘッダー部に渡したい変数を定義
    Public PubObjIntMaxSheet As Integer
    Public PubObjIntMaxCols As Integer
    Public PubObjIntMaxRows As Integer
    Public PubObjDblLabelWidth As Double
    Public PubObjDblLabelHeight As Double

    ''' <summary>
    ''' Closes the form the next time it is activated once onEndPrint has set blnCloseFlg, so a
    ''' finished print ends the preview.
    ''' </summary>
    Private Sub ComRptShohinBarCodeForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If blnCloseFlg = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A printer switch is undone only when both the in-use and default printer names are set; a
    ''' failed switch back is reported, and the form is disposed either way.
    ''' </summary>
    Private Sub ComRptShohinBarCodeForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '通常使うプリンタ→選択したプリンタ→通常使うプリンタ
        If ComMjVariable.PubStrUsingPrinter <> "" And ComMjVariable.PubStrDefaultPrinter <> "" Then
            If Not MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrDefaultPrinter) Then
                Call ComMjMsgBox.S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbCrLf & "現在使用中のプリンタで処理を継続します。", "S", 1)
            End If
        End If

        Dispose()
    End Sub

    Private Sub ComRptShohinBarCodeForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intCtrlFlg As Int16
        Dim intKey As Int16
        Dim intShift As Int16

        intKey = e.KeyCode
        ' KeyData keeps the modifier flags in its upper 16 bits, so integer division by &H10000
        ' leaves only them; any Shift, Control or Alt makes this nonzero and the function keys
        ' below are ignored.
        intShift = e.KeyData \ &H10000

        If e.Modifiers = Keys.Control = True Then
            intCtrlFlg = 1
        Else
            intCtrlFlg = 0
        End If

        '随時処理内容の記述
        If intCtrlFlg = 0 And intShift = 0 Then
            Select Case intKey
                Case Keys.F1 'F1キー

                Case Keys.F2 'F2キー

                Case Keys.F3 'F3キー

                Case Keys.F4 'F4キー

                Case Keys.F5 'F5キー

                Case Keys.F6 'F6キー

                Case Keys.F7 'F7キー

                Case Keys.F8 'F8キー

                Case Keys.F9 'F9キー

                Case Keys.F10 'F10キー

                Case Keys.F11 'F11キー

                ' Only an unmodified F12 acts, and only after the user confirms. F10 never arrives
                ' here because ProcessCmdKey consumes it first.
                Case Keys.F12 'F12キー
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) = False Then
                        Exit Sub
                    End If

                    Me.Close()
                    Exit Sub

            End Select
        End If
    End Sub

    Private Sub ComRptShohinBarCodeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IntLabelNo As Integer
        Dim StrMsg As String
        Dim strRet As String

        ' Without a layout code the form reports an error and closes before any layout or preview
        ' is set up.
        If Trim(ComMjVariable.PubIntCtrl002 & Space(1)) = "" Then
            StrMsg = "引数エラー 1"
            strRet = "S"
            Call ComMjMsgBox.S_MsgBox(StrMsg, strRet, 1)
            Me.Close()
            Exit Sub
        End If

        blnCloseFlg = False
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = FormWindowState.Maximized

        ' Each layout sets the labels per sheet equal to columns times rows, for example 401 gives
        ' 3 x 10 = 30. Any other code falls back to 2 x 6 = 12.
        Select Case ComMjVariable.PubIntCtrl002
            Case 401
                PubObjIntMaxSheet = 30

                PubObjIntMaxCols = 3
                PubObjIntMaxRows = 10

                PubObjDblLabelWidth = 2.248027
                PubObjDblLabelHeight = 0.999998
            Case 402
                PubObjIntMaxSheet = 24

                PubObjIntMaxCols = 2
                PubObjIntMaxRows = 12

                PubObjDblLabelWidth = 3.374009
                PubObjDblLabelHeight = 0.834644
            Case 403
                PubObjIntMaxSheet = 14

                PubObjIntMaxCols = 2
                PubObjIntMaxRows = 7

                PubObjDblLabelWidth = 3.30708
                PubObjDblLabelHeight = 1.41732
            Case Else
                PubObjIntMaxSheet = 12

                PubObjIntMaxCols = 2
                PubObjIntMaxRows = 6

                PubObjDblLabelWidth = 3.34645
                PubObjDblLabelHeight = 1.65354
        End Select

        lblStaSheet.Text = "開始ラベル(1～" & PubObjIntMaxSheet & ")"

        CmbStartSheet.DropDownStyle = ComboBoxStyle.DropDownList
        CmbStartSheet.Items.Clear()
        For IntLabelNo = 1 To PubObjIntMaxSheet
            ' Entries are two-digit text such as "05". The change handler passes this text to an
            ' Integer parameter, which converts it to 5.
            CmbStartSheet.Items.Add(MjComStringProc.P_NumFormatVB(IntLabelNo.ToString, "00"))
        Next IntLabelNo

        ' Selecting the first entry raises SelectedIndexChanged, which builds the temp table and
        ' the first preview with printing starting at label 1.
        CmbStartSheet.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs after the report's print job ends: it marks the form for closing on next activation and
    ''' records that printing happened.
    ''' </summary>
    Private Sub onEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        Me.blnCloseFlg = True
        ComMjVariable.PubBlnPrintFlg = True
    End Sub

    Private Sub ComRptShohinBarCodeForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the viewer filling the form, less fixed margins for the controls above it and the
        ' border.
        Viewer1.Height = Me.Height - 70
        Viewer1.Width = Me.Width - 10
    End Sub

    Private Sub CmbStartSheet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStartSheet.SelectedIndexChanged
        ' The form stays disabled while the temp table is rewritten, so the start label cannot
        ' change mid-rebuild.
        Me.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        Call S_MakeTmpHeadSpace(CmbStartSheet.Text)

        Me.Enabled = True
        Cursor.Current = Cursors.Default
        Application.DoEvents()

        ' From here, any error in building or running the report is shown in a message.
        Try
            Dim rpt As ComRptShohinBarCode30
            rpt = New ComRptShohinBarCode30
            Viewer1.Document = rpt.Document
            ' A new report and print document are created on every selection, and each one gets
            ' its own EndPrint hook.
            AddHandler DirectCast(rpt.Document.Printer, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.onEndPrint
            rpt.Run()
            Viewer1.ReportViewer.Zoom = -2.0
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString() & vbCrLf & "CmbStartSheet_SelectedIndexChanged", "S", 1)
        End Try

    End Sub


    '='========================================================
    '   処理内容  : 開始ラベル位置に合わせて一時テーブルを作り直す
    '   引数      : InIntStartLabel : 開始ラベル
    '--------------------------------------------------------
    Private Sub S_MakeTmpHeadSpace(ByVal InIntStartLabel As Integer)

        Application.DoEvents()
        
        Dim blnTempCloseFlg As Boolean = False
        ' Opens the temp database only if it is not already open, and closes it at the end only in
        ' that case. A connection opened by the caller is left open.
        If ComMjOLE.PubBlnOpenModeTemp1 = False Then
            If ComMjOLE.P_JetMdbOpenTempMdb1() = False Then
                Call ComMjMsgBox.S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。", "S", 1)
                Exit Sub
            End If

            blnTempCloseFlg = True
        End If

        Dim ii001 As Integer

        Dim ii002 As Integer

        Dim iCntSheet As Integer
        Dim iRowSheet As Integer

        Dim strSFrom As String          'Select Chr  From句
        Dim strSWhere As String         'Select Chr Where句
        Dim strSOrder As String         'Select Chr Order by句
        Dim strOFrom As String          'Insert Chr  From句
        Dim strSELECT As String         'SQL文
        Dim strINSERT As String         'SQL文


        Dim strPainter(-1) As String
        Dim strNote(-1) As String

        Dim cmmTmpd As System.Data.OleDb.OleDbCommand
        Dim DtrTmpd As System.Data.OleDb.OleDbDataReader

        Dim intPainter As Integer
        Dim blnEnd As Boolean

        Dim ii003 As Integer

        '選択内容（メイン）取得
        ii001 = 0
        ' Slot 0 is an unused placeholder, so labels sit at indexes 1 to n and UBound equals the
        ' label count.
        ReDim Preserve strPainter(ii001)
        ReDim Preserve strNote(ii001)

        strSFrom = "SELECT TmpShohinBarCode45.* "
        strOFrom = "FROM TmpShohinBarCode45 "
        strSWhere = ""
        strSOrder = "ORDER BY SortId;"

        strSELECT = strSFrom & strOFrom & strSWhere & strSOrder
        cmmTmpd = New System.Data.OleDb.OleDbCommand(strSELECT, PubCnectTemp1)
        DtrTmpd = cmmTmpd.ExecuteReader

        Try

            Do Until DtrTmpd.Read = False

                ' Reads all 45 barcode/note pairs of every row in SortId order and skips blank
                ' barcodes. The lists therefore hold only real labels, so blank padding from an
                ' earlier start label is dropped on each rebuild.
                For ii002 = 1 To 45

                    If Trim(DtrTmpd.Item("BarCode" & MjComStringProc.P_NumFormatVB(ii002, "00")).ToString & "") <> "" Then
                        ii001 += 1
                        ReDim Preserve strPainter(ii001)
                        ReDim Preserve strNote(ii001)

                        strPainter(ii001) = Trim(DtrTmpd.Item("BarCode" & MjComStringProc.P_NumFormatVB(ii002, "00")).ToString() & "")
                        strNote(ii001) = Trim(DtrTmpd.Item("Note" & MjComStringProc.P_NumFormatVB(ii002, "00")).ToString() & "")
                    End If

                Next ii002

            Loop

        Catch ex As Exception
            ' A read error is shown and the rewrite still goes ahead with the labels gathered so
            ' far.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString() & vbCrLf & "S_MakeTmpHeadSpace", "S", 1)
        End Try

        ' The reader is closed before the DELETE and INSERTs run on the same connection.
        DtrTmpd.Close()
        cmmTmpd.Dispose()

        'テーブル削除 (INSERT と同じトランザクションで実行)


        'INSERT文の定義
        strINSERT = "INSERT INTO TmpShohinBarCode45 "
        strINSERT = strINSERT & " (SortID"
        ' Only the first PubObjIntMaxSheet pairs are named in the column list; higher-numbered
        ' columns get no value.
        For ii002 = 1 To PubObjIntMaxSheet
            strINSERT = strINSERT & ", BarCode" & MjComStringProc.P_NumFormatVB(ii002, "00")
            strINSERT = strINSERT & ", Note" & MjComStringProc.P_NumFormatVB(ii002, "00")
        Next ii002
        strINSERT = strINSERT & ") "
        strINSERT = strINSERT & "values ("

        iCntSheet = 0

        Dim strSQL(-1) As String

        'INSERT文の作成
        ReDim Preserve strSQL(0)
        ' Statement 0 clears the table. Each INSERT's SortID equals its index in strSQL, so sheets
        ' keep their order.
        strSQL(0) = "DELETE FROM TmpShohinBarCode45"
        iCntSheet += 1
        ReDim Preserve strSQL(iCntSheet)
        strSQL(iCntSheet) = strINSERT
        strSQL(iCntSheet) &= iCntSheet

        ' The two loops add 2 x (start - 1) empty strings, one per barcode and note column before
        ' the start label. ii003 ends at start - 1, so filling resumes at the start position.
        If InIntStartLabel > 1 Then
            ii003 = 0
            For ii002 = 1 To InIntStartLabel - 1
                ii003 += 1
                strSQL(iCntSheet) += ", ''"
            Next ii002

            For ii002 = 1 To InIntStartLabel - 1
                strSQL(iCntSheet) += ", ''"
            Next ii002
        End If

        iRowSheet = 0
        ' Example: with 30 per sheet, start 5 and 40 labels, sheet 1 gets 4 blank pairs and then
        ' labels 1 to 26. Since 26 < 40, sheet 2 takes labels 27 to 40 plus 16 blank pairs.
        For ii002 = ii003 + 1 To PubObjIntMaxSheet
            iRowSheet += 1

            If iRowSheet <= UBound(strPainter) Then
                ' Single quotes are doubled so barcode and note text stay inside the SQL string
                ' literal.
                strSQL(iCntSheet) += ", '" & Replace(strPainter(iRowSheet), "'", "''") & "'"
                strSQL(iCntSheet) += ", '" & Replace(strNote(iRowSheet), "'", "''") & "'"
            Else
                strSQL(iCntSheet) += ", ''"
                strSQL(iCntSheet) += ", ''"
            End If
        Next ii002

        strSQL(iCntSheet) += ") "

        ' Labels left after the first sheet spill onto further INSERTs, each holding
        ' PubObjIntMaxSheet pairs. The last sheet is padded with blank pairs.
        If iRowSheet < UBound(strPainter) Then

            iCntSheet += 1
            ReDim Preserve strSQL(iCntSheet)
            strSQL(iCntSheet) = strINSERT
            strSQL(iCntSheet) &= iCntSheet

            intPainter = 0
            blnEnd = False
            Do Until blnEnd
                iRowSheet += 1

                intPainter += 1
                ' When a sheet is full its statement is closed. A new one is opened only if labels
                ' remain; otherwise the loop ends on a complete row.
                If intPainter > PubObjIntMaxSheet Then
                    strSQL(iCntSheet) += ") "

                    If iRowSheet <= UBound(strPainter) Then
                        intPainter = 1
                        iCntSheet += 1
                        ReDim Preserve strSQL(iCntSheet)
                        strSQL(iCntSheet) = strINSERT
                        strSQL(iCntSheet) &= iCntSheet
                    Else
                        blnEnd = True
                        Exit Do
                    End If

                End If

                If iRowSheet <= UBound(strPainter) Then
                    strSQL(iCntSheet) += ", '" & Replace(strPainter(iRowSheet), "'", "''") & "'"
                    strSQL(iCntSheet) += ", '" & Replace(strNote(iRowSheet), "'", "''") & "'"
                Else
                    strSQL(iCntSheet) += ", ''"
                    strSQL(iCntSheet) += ", ''"
                End If
            Loop

        End If

        'INSERT実行
        ii003 = 0
        Dim TrnTmpd As System.Data.OleDb.OleDbTransaction
        Dim cmmInst As System.Data.OleDb.OleDbCommand
        Dim strErrMsgID As String
        ' The table delete and all inserts share one transaction, and any failed statement rolls
        ' back every one of them.
        TrnTmpd = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

        ' Every statement is attempted even after a failure, and the failures are counted in ii003
        ' to decide between commit and rollback.
        For ii001 = 0 To UBound(strSQL)
            Try
                cmmInst = New OleDb.OleDbCommand(strSQL(ii001), PubCnectTemp1)
                cmmInst.Transaction = TrnTmpd
                cmmInst.ExecuteNonQuery()
                cmmInst.Dispose()
            Catch ex As Exception
                strErrMsgID = ex.Message.ToString() & vbCrLf & "S_MakeTmpHeadSpace Error" & vbCrLf & strINSERT
                Call ComMjMsgBox.S_MsgBox(strErrMsgID, "S", 1)
                ii003 += 1
            End Try

        Next ii001

        If ii003 = 0 Then
            TrnTmpd.Commit()
        Else
            TrnTmpd.Rollback()
        End If

        TrnTmpd.Dispose()

        If blnTempCloseFlg = True Then
            Call ComMjOLE.S_JetMdbCloseTempMdb1()
        End If

    End Sub

    Private Sub S_CmdF10KeyRun()

    End Sub

    ''' <summary>
    ''' Opens the dialog modally with argument 99 and the current layout code. It then re-runs the
    ''' start-label handler so the table and preview are rebuilt after the dialog closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        PubIntArg0 = 99
        PubIntArg1 = PubIntCtrl002
        ComFrmSetMargine.ShowDialog()

        CmbStartSheet_SelectedIndexChanged(sender, e)


    End Sub

    '=========================================
    '   処理内容  : キーが押された時の処理
    '   引数      : keyData : 押されたキー
    '----------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Only a bare F10 matches, because keyData includes modifiers. Returning True marks the
        ' key as handled, so it goes no further to KeyDown or menu activation.
        If keyData = System.Windows.Forms.Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
