''' <summary>
''' Builds and previews a ComRptCustomer12 report from a temp table of customer codes laid out
''' twelve to a page, and lets the user choose which of the twelve positions on the first page the
''' first code goes into. Load reads the caller's SELECT, FROM, WHERE and order parts from
''' ComMjVariable.PubStrCtrl001–004 and opens the data database if it is not already open. It then
''' sets CmbStartSheet, which fires its change handler. That handler calls P_MakeTmpMfCustomer12 to
''' rebuild TmpMfCustomer12, then binds a new report to Viewer1 and runs it; Button1 reruns the same
''' handler after its dialogs. When printing ends, onEndPrint raises blnCloseFlg and the next
''' Activated closes the form. FormClosed then restores the default printer and closes the data
''' database only if this form opened it.
''' </summary>
Public Class ComRptFrmCustomerA4
    ' クラス内共通変数定義
    Private blnCloseFlg As Boolean
    ''' <summary>
    ''' Set True only in Load, when this form opened the data database itself; FormClosed closes
    ''' that database only then, so a database the caller already had open stays open.
    ''' </summary>
    Private ObjBlnMyDoOpenDB As Boolean         ' フォーム(モジュール)内Databaseオープンフラグ
    ''' <summary>
    ''' SELECT, FROM and WHERE parts are copied verbatim from PubStrCtrl001–003 and joined with
    ''' nothing between them in P_MakeTmpMfCustomer12, so each part must carry its own keyword and
    ''' spacing.
    ''' </summary>
    Private ObjStrSel As String                 ' SELECT句
    Private ObjStrFrm As String                 ' FROM句
    Private ObjStrWhr As String                 ' WHERE句
    ''' <summary>
    ''' Never appended to the SQL; P_MakeTmpMfCustomer12 only tests it: "2" selects kana/name order,
    ''' and any other value selects customer-code order.
    ''' </summary>
    Private ObjStrOdr As String                 ' ORDER BY句
    Private ObjStrPageID As String              ' WHERE用
    Private ObjStrSortID As String              ' WHERE用
    Private ObjStrStartID As String             ' WHERE用
    Private ObjStrCustomerCD As String
    Private ObjStrPostNo As String
    Private ObjStrAdress1 As String
    Private ObjStrAdress2 As String
    Private ObjStrAdress3 As String
    Private ObjStrAdress4 As String
    Private ObjStrAdress5 As String
    Private ObjStrCutomerName1 As String
    Private ObjStrCutomerName2 As String
    Private ObjStrCutomerName3 As String
    Private ObjStrCutomerName4 As String
    Private ObjStrCutomerName5 As String
    Private ObjStrFootNotes As String
    Private ObjStrYobiMemo1 As String
    Private ObjStrYobiMemo2 As String
    Private ObjStrYobiMemo3 As String
    Private ObjStrYobiMemo4 As String
    Private ObjStrYobiMemo5 As String

    '定数定義
    Const ObjCnIntMaxSheet As Integer = 12      ' 最大行数12行

    ''' <summary>
    ''' Closes the form once onEndPrint has set blnCloseFlg, so the form shuts itself when it is
    ''' next activated after a print job finishes.
    ''' </summary>
    Private Sub ComRptFrmCustomerA4_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnCloseFlg Then
            Me.Close()
        End If
    End Sub

    Private Sub ComRptFrmCustomerA4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' 開始処理*****************************************************************************************
        ' FormClosedイベントについて ----------------------------------------------------------------------------
        Dim strMsgText As String
        Dim strMsgTitle As String
        Dim intDefButton As Integer
        ' プリンタを通常使うプリンタに設定しないと一部で問題あり
        If ComMjVariable.PubStrUsingPrinter <> "" And ComMjVariable.PubStrDefaultPrinter <> "" Then
            If Not MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrDefaultPrinter) Then
                strMsgText = "通常使うプリンタへの戻し設定失敗" & vbNewLine & "現在使用中のプリンタで処理を継続します。"
                strMsgTitle = "S"           ' 警告メッセージ
                intDefButton = 1            ' デフォルト
                Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            End If
        End If

        ' Closes the data database only when Load opened it here, leaving a connection opened by
        ' the caller untouched.
        If ObjBlnMyDoOpenDB Then
            Call S_JetMdbCloseDataMdb()
        End If
        Me.Dispose()
    End Sub

    Private Sub ComRptFrmCustomerA4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCtrl As Short
        Dim intKeyCode As Short = CType(e.KeyCode, Short)
        ' KeyData holds the modifier bits above the low 16 bits, so dividing by &H10000 gives zero
        ' only with no Shift, Ctrl or Alt held; Shift+F12 (&H1007B) gives 1, for example.
        Dim intKeyShift As Short = CType(e.KeyData \ &H10000, Short)
        ' Modifiers must equal Control exactly, but any Ctrl combination already makes intKeyShift
        ' non-zero, so the function keys act only when pressed alone.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            intKeyCtrl = 1
        Else
            intKeyCtrl = 0
        End If

        ' F1〜F12で有効なイベント内で動作
        If intKeyCtrl = 0 And intKeyShift = 0 Then
            ' F1–F11 are matched and ignored, and only F12 acts; the form sees these keys before
            ' its controls because Load turns on KeyPreview.
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.F1
                Case System.Windows.Forms.Keys.F2
                Case System.Windows.Forms.Keys.F3
                Case System.Windows.Forms.Keys.F4
                Case System.Windows.Forms.Keys.F5
                Case System.Windows.Forms.Keys.F6
                Case System.Windows.Forms.Keys.F7
                Case System.Windows.Forms.Keys.F8
                Case System.Windows.Forms.Keys.F9
                Case System.Windows.Forms.Keys.F10
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12     ' F12 画面を閉じる
                    ' Declining the confirmation leaves the form open.
                    If Not ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 1, 1) Then
                        Exit Sub
                    Else
                        Me.Close()
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Validates the four query parts, opens the data database if needed, and then starts the first
    ''' preview by selecting the first start position.
    ''' </summary>
    Private Sub ComRptFrmCustomerA4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 開始処理*****************************************************************************************
        ' Loadイベントについて ----------------------------------------------------------------------------
        Dim intReturn As Integer            ' 戻り値(プロシージャ受け取り)
        Dim strMsgText As String
        Dim strMsgTitle As String
        Dim intDefButton As Integer

        ' パラメタチェック*********************************************************************************
        ' 呼出し元が PubStrCtrl001～004 に渡した値を使う。ここでコマンドライン分割をすると起動引数（PubStrCtrl001～010 ほか）が上書きされるため行わない
        'intReturn = MjComStringProc.P_GetCommandLineSplit(ComMjVariable.PubStrCtrl002)
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            strMsgText = "引数エラー 2"
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1（Yes:0 No:1）
            Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            Me.Close()
            Exit Sub
        End If
        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            strMsgText = "引数エラー 3"
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1（Yes:0 No:1）
            Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            Me.Close()
            Exit Sub
        End If
        If Trim(ComMjVariable.PubStrCtrl003 & Space(1)) = "" Then
            strMsgText = "引数エラー 4"
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1（Yes:0 No:1）
            Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            Me.Close()
            Exit Sub
        End If
        If Trim(ComMjVariable.PubStrCtrl004 & Space(1)) = "" Then
            strMsgText = "引数エラー 5"
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1（Yes:0 No:1）
            Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            Me.Close()
            Exit Sub
        End If
        ' The parts are copied only after all four checks pass.
        ObjStrSel = ComMjVariable.PubStrCtrl001
        ObjStrFrm = ComMjVariable.PubStrCtrl002
        ObjStrWhr = ComMjVariable.PubStrCtrl003
        ObjStrOdr = ComMjVariable.PubStrCtrl004

        ' 変数初期化
        blnCloseFlg = False         ' フォーム共通終了フラグ
        ' Reset before the open attempt so that a form which did not open the database never
        ' closes it.
        ObjBlnMyDoOpenDB = False    ' Database直接オープンフラグ(Templateオープン時使用）

        ' DB接続処理開始***********************************************************************************
        ' DBのオープン（DataMaster）("PubBlnOpenModeData")
        If Not PubBlnOpenModeData Then
            ' データベースがOPENしていないとき
            If Not P_JetMdbOpenDataMDB() Then
                ' 当処理が失敗した時の処理
                ' 【エラー処理】**********************************************************************************************
                strMsgText = "データベース OPENエラー" & vbNewLine & "処理を継続できません。"
                strMsgTitle = "S"           ' 警告メッセージ
                intDefButton = 1            ' デフォルト戻り値1
                Call ComMjMsgBox.S_MsgBox(strMsgText, strMsgTitle, intDefButton)
                ' Returns without selecting a start position, so no temp table or report is built.
                Exit Sub
            End If
            ObjBlnMyDoOpenDB = True
        End If


        ' フォームプロパティの設定
        Me.KeyPreview = True
        Me.Text = "Preview"

        Me.WindowState = FormWindowState.Maximized

        ' Moving the index from its initial -1 to 0 fires CmbStartSheet_SelectedIndexChanged,
        ' which builds the first preview; that handler needs the database opened above.
        CmbStartSheet.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Wired to each report's EndPrint in CmbStartSheet_SelectedIndexChanged; flags the form to
    ''' close on its next Activated and sets the shared PubBlnPrintFlg.
    ''' </summary>
    Private Sub onEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        blnCloseFlg = True
        PubBlnPrintFlg = True
    End Sub

    Private Sub ComRptFrmCustomerA4_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the viewer filling the form, less a 40-pixel height and 10-pixel width margin.
        Viewer1.Height = Me.Height - 40
        Viewer1.Width = Me.Width - 10
    End Sub

    ''' <summary>
    ''' Rebuilds the temp table for the chosen start position and then regenerates the preview;
    ''' Button1 also calls it directly.
    ''' </summary>
    Private Sub CmbStartSheet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStartSheet.SelectedIndexChanged

        Dim rpt As ComRptCustomer12

        ' カーソルをビジー状態にする
        Me.Enabled = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim intReturn As Integer
        ' The combo text is converted to the Integer start position; a result of 0 means either no
        ' matching rows or a failure, and in both cases the form closes.
        intReturn = P_MakeTmpMfCustomer12(CmbStartSheet.Text)
        If intReturn <= 0 Then

            ' カーソルを元に戻す
            Me.Enabled = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Close()
            Exit Sub
        End If


        ' カーソルを元に戻す
        Me.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Lets the restored cursor and enabled state repaint before the report runs.
        Application.DoEvents()

        ' データレポートの生成
        Try

            ' A new report object and a new EndPrint handler are created on every call, so each
            ' start-position or margin change produces a fresh report.
            rpt = New ComRptCustomer12

            ' プレビューのセット
            Viewer1.Document = rpt.Document

            ' 印刷終了イベント
            AddHandler rpt.Document.Printer.EndPrint, AddressOf onEndPrint

            ' データレポートの表示
            rpt.Run(True)

            Viewer1.ReportViewer.Zoom = -2
        Catch ex As Exception
            ' Report errors are shown with the handler and form name, and the form stays open.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString() & vbNewLine & "CmbStartSheet_SelectedIndexChanged " & Me.Name, "S", 1)
        End Try

    End Sub


    ''' <summary>
    ''' Passes 99 and 301 through PubIntArg0/PubIntArg1 to the margin dialog, then reruns the
    ''' preview handler so the new settings are applied.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PubIntArg0 = 99
        PubIntArg1 = 301
        ComFrmSetMargine.ShowDialog()

        ' Dummy
        ComFrmMsgDummy.ShowDialog()

        Me.Activate()
        ' Calls the handler directly with the button's arguments, which rebuilds the temp table
        ' and the report for the current start position.
        Me.CmbStartSheet_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Reads the customer query and queues one TmpMfCustomer12 INSERT per page of twelve codes. It
    ''' then runs all the inserts in one Temp1 transaction and returns the page count. It returns 0
    ''' when there are no rows, when Temp1 cannot be opened or cleared, or when any read or insert
    ''' fails.
    ''' </summary>
    Private Function P_MakeTmpMfCustomer12(ByVal InIntStartLabel As Integer) As Integer

        '機能：パラメータで渡されたアクセス条件で .
        '戻値：0     = 該当データなし 1以上    = 正常終了

        '***************************************************
        '** ＴＥＭＰ用テーブルへの書込み処理     ***********
        '***************************************************

        '***** 開始
        System.Windows.Forms.Application.DoEvents()
        ' システム領域
        Dim ComcmdSkip As OleDb.OleDbCommand            ' DataReader
        Dim ComdtrSkip As OleDb.OleDbDataReader         ' DB読み込み用データリーダー

        Dim intXa As Integer

        Dim intZa As Integer
        Dim intUBoundSk As Integer

        ' 戻り値
        P_MakeTmpMfCustomer12 = 0
        ' True only when this function opened Temp1 itself, so only then is Temp1 closed at the
        ' end or after a delete failure.
        Dim intTempDaoCloseFlg As Boolean = False       ' Database直接オープンフラグ
        Dim intDtlRowCnt As Integer
        Dim intTempRowCnt As Integer
        Dim intPageCnt As Integer

        Dim intMstPeaceCnt As Integer

        Dim StrPeaceCode() As String
        Dim StrPeaceName() As String
        Dim StrPeaceClass As String
        Dim StrSearchCode As String
        Dim StrOrder As String
        Dim StrSelect As String
        Dim StrFrom As String
        Dim StrWHERE As String
        Dim IntTmpMfCustomer() As Integer
        Dim StrTmpPageID As String
        Dim StrTmpComCustomerCD As String
        Dim StrTmpComCustomerName As String
        Dim StrTmpComStaffCD As String
        Dim StrTmpComStaffName As String

        Dim StrTmpProductCD As String
        Dim StrTmpProductName As String
        Dim StrTmpPackagingCD As String
        Dim StrTmpPackagingName As String


        Dim IntPageID As Integer
        Dim intArrayCnt As Integer
        Dim Cst001CommandArr() As String
        Dim Cst001CommandStr As String
        Dim intCommandArrayCnt As Integer
        Dim EdiCommandStr As String
        Dim intCtlNo As Integer         ' Ver.0.1 流用
        Dim objMsgBox As Object         ' Ver.0.1 流用
        Dim objReturn As DialogResult   ' Ver.0.1 流用

        Dim intErrCnt As Integer        ' Ver.0.1 流用
        Dim objTransaction As OleDb.OleDbTransaction    ' トランザクション
        Dim intRollBackFlg As Integer   ' Ver.0.1 流用      ' エラーフラグ
        Dim strMsgText As String        ' Ver.0.1 追加、流用
        Dim strMsgTitle As String       ' Ver.0.1 追加、流用
        Dim intDefButton As Integer     ' Ver.0.1 追加

        ' Temp databaseをオープン（Temp1）("PubBlnOpenModeTemp1")
        If Not PubBlnOpenModeTemp1 Then
            ' データベースがOPENしていないとき
            If Not P_JetMdbOpenTempMdb1() Then
                ' 当処理が失敗した時の処理
                ' 【エラー処理】**********************************************************************************************
                strMsgText = "TEMP データベース OPEN エラー" & vbNewLine & "処理を継続できません。"
                strMsgTitle = "S"           ' 警告メッセージ
                intDefButton = 1            ' デフォルト戻り値1
                Call S_MsgBox(strMsgText, strMsgTitle, intDefButton)
                ' Jumps to the exit label with the return value still 0.
                GoTo P_MakeTmpMfCustomerA4_Exit
            End If
            intTempDaoCloseFlg = True
        End If


        ' テーブル削除クエリー（Temp1）
        If Not P_JetTempMdb1TableDelete("TmpMfCustomer12") Then
            ' 当処理が失敗した時の処理
            ' 【エラー処理】**********************************************************************************************
            strMsgText = "TEMP TABLE DELETE エラー" & vbNewLine & "処理を継続できません。"
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1
            Call S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            ' Closes Temp1 only if this function opened it.
            If intTempDaoCloseFlg Then
                Call S_JetMdbCloseTempMdb1()
            End If
            GoTo P_MakeTmpMfCustomerA4_Exit
        End If

        '***************************************
        '* ORDER BY 項目
        '***************************************
        Select Case ObjStrOdr
            ' Order "2" sorts by kana, name, group, staff and then code; any other value sorts by
            ' customer code alone.
            Case "2"
                StrOrder = " ORDER BY TblMfCustomer.CustomerKana, TblMfCustomer.CutomerName, TblMfCustomer.CustomerGroupName, TblMfCustomer.CustomerStaffName, TblMfCustomer.CustomerCd"
            Case Else
                StrOrder = " ORDER BY TblMfCustomer.CustomerCd "
        End Select
        ' The reader runs on the data connection PubCnDat, while the inserts later go to
        ' PubCnectTemp1, so the reader can be closed before the Temp1 transaction starts.
        ComcmdSkip = New OleDb.OleDbCommand(ObjStrSel & ObjStrFrm & ObjStrWhr & StrOrder, PubCnDat)         ' インスタンス作成    ' 2015.07.29
        ComdtrSkip = ComcmdSkip.ExecuteReader()

        '''''変数初期化
        intCommandArrayCnt = 0   'INSERT文の配列カウント
        ' Index 0 is never used, and statements are stored from index 1, so UBound > 0 later means
        ' at least one page was queued.
        ReDim Cst001CommandArr(intCommandArrayCnt)
        intPageCnt = 0           '12件ごとのリレーションカウント
        intDtlRowCnt = 0         '取引先コードのカウント
        intTempRowCnt = 0
        ' Slots 1–12 hold one page of codes and slot 0 is unused; assigning CustomerCd converts it
        ' to Integer.
        ReDim IntTmpMfCustomer(12)

        '各項目の値の検索
        Try

            While (ComdtrSkip.Read())

                intDtlRowCnt += 1
                '取引先コードのカウント

                If intTempRowCnt = 0 Then
                    ' At the start of each page, all twelve slots are zeroed and the page number
                    ' advances, so unfilled positions are written as 0.
                    ReDim IntTmpMfCustomer(12)
                    For intXa = 1 To 12
                        IntTmpMfCustomer(intXa) = 0
                    Next
                    intPageCnt = intPageCnt + 1
                End If

                ' Only the first row honours the start position: with start 5, intTempRowCnt
                ' becomes 4 and then 5, so slots 1–4 of page 1 stay 0.
                If intDtlRowCnt = 1 And InIntStartLabel > 1 Then
                    intTempRowCnt = InIntStartLabel - 1
                End If

                intTempRowCnt = intTempRowCnt + 1
                '取引先コード
                IntTmpMfCustomer(intTempRowCnt) = ComdtrSkip("CustomerCd").ToString()
                ' A full page is turned into one INSERT and the slot counter resets, which opens a
                ' new page on the next row.
                If intTempRowCnt = 12 Then
                    'データをTMPテーブルに書き込み
                    EdiCommandStr = "INSERT INTO TmpMfCustomer12"
                    EdiCommandStr += " (PageID, CustomerCd01, CustomerCd02, CustomerCd03, CustomerCd04, CustomerCd05, CustomerCd06, CustomerCd07, CustomerCd08, CustomerCd09, CustomerCd10, CustomerCd11, CustomerCd12) "
                    EdiCommandStr += "values ("
                    ' PageID is the 1-based page number, followed by the twelve slot values in
                    ' order.
                    EdiCommandStr += (intPageCnt) & ", "

                    For intXa = 1 To 12
                        If intXa = 12 Then
                            EdiCommandStr += IntTmpMfCustomer(intXa) & ") "
                        Else
                            EdiCommandStr += IntTmpMfCustomer(intXa) & ", "
                        End If
                    Next intXa

                    'コマンドの配列に値を入れて、カウントをインクリメント
                    intCommandArrayCnt = intCommandArrayCnt + 1

                    'コマンドをためておく配列の再定義（＋１）
                    ReDim Preserve Cst001CommandArr(intCommandArrayCnt)
                    ' Statements are only queued here; they run after the reader is closed, inside
                    ' a single transaction.
                    Cst001CommandArr(intCommandArrayCnt) = EdiCommandStr

                    '明細件数のカウントをクリアする
                    intTempRowCnt = 0
                End If
            End While

            ' Writes the last partial page: 15 rows from start 5 fill slots 5–12 of page 1 with
            ' rows 1–8, then slots 1–7 of page 2 with rows 9–15, leaving slots 8–12 at 0.
            If intTempRowCnt > 0 And intTempRowCnt < 12 Then
                'データをTMPテーブルに書き込み
                EdiCommandStr = "INSERT INTO TmpMfCustomer12"
                EdiCommandStr += " (PageID, CustomerCd01, CustomerCd02, CustomerCd03, CustomerCd04, CustomerCd05, CustomerCd06, CustomerCd07, CustomerCd08, CustomerCd09, CustomerCd10, CustomerCd11, CustomerCd12) "
                EdiCommandStr += "values ("
                EdiCommandStr += (intPageCnt) & ", "

                For intXa = 1 To 12
                    If intXa = 12 Then
                        EdiCommandStr += IntTmpMfCustomer(intXa) & ") "
                    Else
                        EdiCommandStr += IntTmpMfCustomer(intXa) & ", "
                    End If
                Next intXa

                'コマンドの配列に値を入れて、カウントをインクリメント
                intCommandArrayCnt = intCommandArrayCnt + 1

                'コマンドをためておく配列の再定義（＋１）
                ReDim Preserve Cst001CommandArr(intCommandArrayCnt)
                Cst001CommandArr(intCommandArrayCnt) = EdiCommandStr

                '明細件数のカウントをクリアする
                intTempRowCnt = 0
            End If

        Catch ex As Exception
            ' A read or conversion failure is reported and sets the rollback flag, so any queued
            ' pages are rolled back and the function returns 0.
            strMsgText = ex.Message.ToString() & vbNewLine & "P_MakeTmpMfCustomerA4 2 " & My.Application.Info.AssemblyName & " " & Me.Name
            strMsgTitle = "S"           ' 警告メッセージ
            intDefButton = 1            ' デフォルト戻り値1
            Call S_MsgBox(strMsgText, strMsgTitle, intDefButton)
            intRollBackFlg = 1
        End Try

        ' クエリーを閉じて後始末
        ComdtrSkip.Close()
        ComcmdSkip.Dispose()

        ' The error count starts from the read-phase flag, so a read failure alone forces the
        ' rollback below.
        intErrCnt = intRollBackFlg

        ' With no rows, no transaction is started and the function returns the page count of 0.
        If UBound(Cst001CommandArr) > 0 Then                        ' Ver.0.1 追加

            ' トランザクション開始
            objTransaction = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            ' 処理行の処理
            For intArrayCnt = 1 To UBound(Cst001CommandArr)
                Dim cmdWrite As OleDb.OleDbCommand
                Try
                    ' Blank entries are skipped.
                    If Trim(Cst001CommandArr(intArrayCnt) & Space(1)) <> "" Then

                        cmdWrite = New OleDb.OleDbCommand(Cst001CommandArr(intArrayCnt), PubCnectTemp1)          ' 2015.07.29
                        cmdWrite.Transaction = objTransaction
                        cmdWrite.ExecuteNonQuery()
                        cmdWrite.Dispose()

                    End If

                Catch ex As Exception
                    strMsgText = ex.Message.ToString() & vbNewLine & "P_MakeTmpMfCustomerA4 Error" & vbNewLine & Cst001CommandArr(intArrayCnt)
                    strMsgTitle = "S"           ' 警告メッセージ
                    intDefButton = 1            ' デフォルト戻り値1
                    Call S_MsgBox(strMsgText, strMsgTitle, intDefButton)
                    ' A failing INSERT is reported and counted, but the loop continues, so every
                    ' statement is attempted before the single commit-or-rollback decision.
                    intErrCnt = intErrCnt + 1
                End Try
            Next

            ' All pages are committed together or none are.
            If intErrCnt = 0 Then
                ' コミット
                objTransaction.Commit()
            Else
                ' ロールバック
                objTransaction.Rollback()
            End If

        End If

        ' Closes Temp1 only if this function opened it.
        If intTempDaoCloseFlg Then
            Call S_JetMdbCloseTempMdb1()                      ' 2015.07.29 2012.05.11
        End If

        ' The page count is returned only when nothing failed; otherwise the return stays 0, which
        ' makes the caller close the form.
        If intErrCnt = 0 Then
            P_MakeTmpMfCustomer12 = intPageCnt
        End If

P_MakeTmpMfCustomerA4_Exit:
        Exit Function

    End Function

    Private Sub S_CmdF10KeyRun()
    End Sub

    ''' <summary>
    ''' F10 is consumed here by returning True, so the base class never processes it; all other keys
    ''' go to the base, which lets KeyDown handle F12.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' キー操作をキャッチしてファンクションキー処理を呼び出す
        If keyData = Keys.F10 Then
            ' F10キーが押された場合
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)     ' その他のキーの場合
    End Function

End Class
