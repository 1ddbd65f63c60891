''' <summary>
''' Shows every postal-code row whose number starts with the text in txtSel_PostNo, joined with city
''' and prefecture names, and lets the user pick one. Load reads the job mode from PubStrArg0, opens
''' the postal database if it is not already open, clears the shared result fields and calls
''' P_FormSet to fill the grid. The Enter key, F5, its button and the grid's button column all lead
''' to P_Selected, which writes the chosen row into ComMjVariable and closes the form. Mode 1
''' inserts a button column at index 0, so every data column index shifts by one. FormClosed closes
''' the database only if Load opened it.
''' </summary>
Public Class ComFrmPostMultiResult
    Inherits System.Windows.Forms.Form

    '複数の郵便番号が検索された場合のForm

    Private IntMinWidth As Integer
    ''' <summary>
    ''' Minimum size, set once in Load from the scale factor; Resize never lets the form shrink
    ''' below it.
    ''' </summary>
    Private IntMinHeigt As Integer

    Private IntOldPrefCd As Integer
    Private IntOldCityCd As Integer
    ''' <summary>
    ''' Set True only when Load opened the database itself, so FormClosed leaves open a connection
    ''' that was already open before this form ran.
    ''' </summary>
    Private ObjBlnMyOpenPostNoMdb As Boolean
    ''' <summary>
    ''' Decides whether the grid has a leading button column, which changes the column indexes used
    ''' in P_FormSet and P_Selected.
    ''' </summary>
    Private ObjIntJobMode As Integer        '0:検索用(入力)モード   1:入力用モード    

    Private Sub ComFrmPostMultiResult_Activated( _
            ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.Activated

        ' In mode 0 the form does not move focus to the grid when it is activated.
        If ObjIntJobMode = 0 Then Exit Sub

        '初期処理
        If Me.DataGridPostNo.RowCount > 0 Then
            Me.DataGridPostNo.Focus()
            ' Runs on every activation, so coming back to the form resets the current cell to the
            ' first row. In mode 1 this is the button cell, which the Enter check further down
            ' needs.
            Me.DataGridPostNo.CurrentCell = Me.DataGridPostNo.Item(0, 0)
        End If

    End Sub

    Private Sub ComFrmPostMultiResult_FormClosed( _
            ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
            Handles MyBase.FormClosed

        If ObjBlnMyOpenPostNoMdb = True Then
            '郵便番号DBを使用していた場合Close処理
            Call ComMjOLE.S_JetMdbClosePostNoMdb()
        End If
        ' The form disposes itself after closing, so a caller cannot reuse the instance.
        Me.Dispose()

    End Sub

    Private Sub ComFrmPostMultiResult_KeyDown( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles Me.KeyDown

        Dim IntKeyCode As Short
        Dim IntShift As Short
        Dim IntKeyFlag As Short

        IntKeyCode = CInt(e.KeyCode)
        ' Modifier flags sit above the low 16 bits of Keys, so this is 0 for a plain key. For
        ' example, Shift+Enter gives &H10000 \ &H10000 = 1, and Alt gives 4.
        IntShift = CInt(e.KeyData) \ &H10000

        If e.Modifiers = Keys.Control Then
            IntKeyFlag = 1
        Else
            IntKeyFlag = 0
        End If

        ' Only keys pressed with no modifier are handled here.
        If IntKeyFlag = 0 And IntShift = 0 Then
            Select Case IntKeyCode
                Case System.Windows.Forms.Keys.Enter
                    If ObjIntJobMode = 0 Then Exit Sub
                    If Me.DataGridPostNo.RowCount <= 0 Then Exit Sub
                    ' Enter acts only while the grid has focus. In the search box Enter is handled
                    ' by S_EnterKeyToNextControl instead.
                    If Me.ActiveControl.Name <> Me.DataGridPostNo.Name Then Exit Sub
                    If Me.DataGridPostNo.CurrentCell.RowIndex < 0 Then Exit Sub
                    ' Only column 0 accepts Enter. In mode 1 that is the button column, and in
                    ' mode 0 it is the postal-code column.
                    If Me.DataGridPostNo.CurrentCell.ColumnIndex <> 0 Then Exit Sub
                    Call P_Selected(Me.DataGridPostNo.CurrentCell.RowIndex)

                Case Keys.F1, Keys.F2, Keys.F3, Keys.F4

                Case Keys.F5
                    ' Goes through the click handler so the button's visible, enabled and text
                    ' guards also apply to the key.
                    If CmdFkey5.Enabled = True Then Call CmdFkey_Click(Me.CmdFkey5, e)

                Case Keys.F6 To Keys.F11

                Case System.Windows.Forms.Keys.F12
                    If CmdFkey12.Enabled = True Then Call CmdFkey_Click(Me.CmdFkey12, e)

            End Select
        End If

    End Sub

    Private Sub ComFrmPostMultiResult_Load( _
            ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.Load

        '初期設定

        Dim StrWork As String
        Dim IntRtn As Integer

        Me.KeyPreview = True        '標準
        Me.StartPosition = FormStartPosition.CenterScreen

        ' Appending a space before Trim turns a missing argument into an empty string, which is
        ' not numeric and gives mode 1. Int truncates, and any numeric value other than 0 acts
        ' like mode 1, because the code only tests for 0.
        If IsNumeric(Trim(ComMjVariable.PubStrArg0 + Space(1))) Then
            ObjIntJobMode = Int(ComMjVariable.PubStrArg0)       '0:検索用(入力)モード   1:入力用モード
        Else
            ObjIntJobMode = 1
        End If
        ObjBlnMyOpenPostNoMdb = False
        ' The database is opened only when no one else has opened it. The flag set just after
        ' records that this form owns it.
        If ComMjOLE.PubBlnOpenModePostNo = False Then
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                StrWork = "POST NO デーベース OPEN エラー" + vbCrLf + "処理を中止します。"
                IntRtn = ComMjMsgBox.S_MsgBox(StrWork, "S", 1)
                ' On open failure the form closes from Load. The ownership flag is still False, so
                ' FormClosed does not try to close the database.
                Me.Close()
                Exit Sub
            End If
            ObjBlnMyOpenPostNoMdb = True
        End If

        ' For example, with an adjust factor of 1.25 the minimum is 775 by 625.
        IntMinWidth = CInt(620 * ComMjVariable.PubDblAdjustFactor)
        IntMinHeigt = CInt(500 * ComMjVariable.PubDblAdjustFactor)

        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt
        lblInfo.Text = "対象の郵便番号を持つデータが複数件あります。" & vbCrLf & "選択して下さい。"
        CmdFkey5.Text = "F5:選択"
        CmdFkey12.Text = "F12:戻る"
        Me.Text = MjComFileCtrl.P_GetVersion(0) + " 郵便番号辞書 選択"
        lblTitle.Text = "対象郵便番号一覧"
        ' The title gets the version read from PostNo.mdb under PubStrPostNoPath.
        Me.Text = Me.Text + " (" + MjComTranslator.P_GetTransPostNoVersion(0, PubStrPostNoPath & "PostNo.mdb") + "版)"
        ' The search key comes from PubStrPostNo, which the caller sets before showing the form.
        txtSel_PostNo.Text = PubStrPostNo
        ' These results stay empty if the form closes without a selection, for example through
        ' F12.
        ComMjVariable.PubStrResultPrefNm = ""       '住所 都道府県
        ComMjVariable.PubStrResultCityNm = ""       '住所 郡市区町村
        ComMjVariable.PubStrResultChoiki = ""       '住所 以降の住所
        ComMjVariable.PubStrCITY_CD = ""            '郡市区町村コード


        'リスト作成
        If P_FormSet() = 0 Then
            StrWork = "表示失敗"
            IntRtn = ComMjMsgBox.S_MsgBox(StrWork, "S", 1)
            Exit Sub
        End If

    End Sub

    Private Sub ComFrmPostMultiResult_Resize( _
            ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles Me.Resize

        Dim IntButtomAreaHeight As Integer
        Dim IntButtomAreaTMargin As Integer
        Dim IntButtomAreaLMargin As Integer
        Dim IntButtomAreaRMargin As Integer
        Dim IntButtomAreaBMargin As Integer

        IntButtomAreaHeight = CInt(33 * PubDblAdjustFactor)
        IntButtomAreaTMargin = 0                            '最小化できないため不要
        IntButtomAreaLMargin = CInt(2 * PubDblAdjustFactor)
        IntButtomAreaRMargin = CInt(14 * PubDblAdjustFactor)
        ' With a factor of 1, the panel top is Height minus 75, its left is 2 and its width is
        ' Width minus 14.
        IntButtomAreaBMargin = CInt(75 * PubDblAdjustFactor)

        ' Setting the size here raises Resize again, but the second pass finds the size within
        ' limits.
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
        If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt

        ' The grid keeps a fixed scaled margin: 30 across and 170 down.
        Me.DataGridPostNo.Width = CInt(Me.Width - 30 * PubDblAdjustFactor)
        Me.DataGridPostNo.Height = CInt(Me.Height - 170 * PubDblAdjustFactor)

        Me.Panel1.Height = IntButtomAreaHeight
        Me.Panel1.Left = IntButtomAreaLMargin
        Me.Panel1.Width = Me.Width - IntButtomAreaRMargin
        Me.Panel1.Top = Me.Height - IntButtomAreaBMargin

    End Sub

    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles CmdFkey5.Click, CmdFkey12.Click

        ''ファンクションボタン クリックイベント

        Dim StrName As String

        ' The same guards apply to mouse clicks and to the F5 and F12 keys that call this handler.
        If CType(sender, System.Windows.Forms.Button).Text = "" Or _
                CType(sender, System.Windows.Forms.Button).Visible = False Or _
                CType(sender, System.Windows.Forms.Button).Enabled = False Then Exit Sub

        StrName = CType(sender, System.Windows.Forms.Button).Name

        Select Case StrName
            Case CmdFkey5.Name
                ' Unlike Enter, F5 selects the current row whichever column holds the current
                ' cell.
                If Me.DataGridPostNo.RowCount > 0 Then
                    If Me.DataGridPostNo.CurrentCell.RowIndex >= 0 Then
                        Call P_Selected(Me.DataGridPostNo.CurrentCell.RowIndex)
                    End If
                End If

            Case CmdFkey12.Name
                Me.Close()

            Case Else

        End Select

    End Sub

    Private Sub DataGridPostNo_CellContentClick( _
            ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
            Handles DataGridPostNo.CellContentClick

        Dim getGrid As DataGridView
        Dim GetData(3) As String

        getGrid = CType(sender, DataGridView)

        ' Only the column named "Button" reacts. It exists only in mode 1, so clicking cells in
        ' mode 0 selects nothing.
        If getGrid.Columns(e.ColumnIndex).Name = "Button" Then  'イベントの起きたボタンの列を調べる
            Call P_Selected(e.RowIndex)
        End If

    End Sub

    Private Sub S_CmdF10KeyRun()

    End Sub

    Protected Overrides Function ProcessCmdKey( _
            ByRef msg As System.Windows.Forms.Message, _
            ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Only plain F10 is caught. Returning True stops it reaching KeyDown or the default menu
        ' activation, and the called routine is empty.
        If keyData = System.Windows.Forms.Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub S_SelectAllEnter( _
            ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtSel_PostNo.Enter

        Dim txtBox As System.Windows.Forms.TextBox
        txtBox = CType(sender, System.Windows.Forms.TextBox)
        ' Selecting all on focus lets a new postal code replace the old one by typing.
        txtBox.SelectAll()
    End Sub

    Private Sub S_EnterKeyToNextControl( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtSel_PostNo.KeyPress

        ''エンターキー押下時の移動処理
        If e.KeyChar = ControlChars.Cr Then
            ' フォーカスを移動する
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            ' キー入力しない
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns -1 when the grid is filled and styled, and 0 after showing the exception text. Load
    ''' relies on 0 meaning failure.
    ''' </summary>
    Private Function P_FormSet() As Integer

        Dim DataSet As System.Data.OleDb.OleDbDataAdapter = Nothing
        Dim DataTable As System.Data.DataTable = Nothing
        Dim IntRtn As Integer = 0

        ' Clearing first removes a button column inserted by an earlier call before the new table
        ' is bound.
        DataGridPostNo.Columns.Clear()                  '列のクリア

        DataGridPostNo.AutoGenerateColumns = True       '列の自動生成
        DataGridPostNo.AllowUserToAddRows = False       '行の自動生成不許可
        DataGridPostNo.MultiSelect = False              '複数選択不許可

        Dim IntI As Short
        Dim StrString As String
        Dim StrAry() As String
        Dim StrSql1 As String
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql4 As String
        Dim StrSQLAll As String

        StrSql1 = "SELECT "
        StrSql1 = StrSql1 & "POST_NO.POST_NO, "
        StrSql1 = StrSql1 & "POST_NO.CHOIKI_NM as 町域名, "
        StrSql1 = StrSql1 & "POST_NO.CITY_NM as 郡市区町村, "
        StrSql1 = StrSql1 & "CITY.PREF_NM as 都道府県名, "
        StrSql1 = StrSql1 & "POST_NO.CITY_CD, "
        StrSql1 = StrSql1 & "CITY.PREF_CD "
        StrSql2 = "FROM POST_NO "
        StrSql2 = StrSql2 & "LEFT JOIN CITY"
        StrSql2 = StrSql2 & " ON POST_NO.CITY_CD = CITY.CITY_CD "
        ' Prefix match with doubled single quotes. For example, "100" gives LIKE '100%'. An empty
        ' box gives '%', which matches every row.
        StrSql3 = "WHERE (POST_NO.POST_NO LIKE '" & Replace(Trim(Me.txtSel_PostNo.Text & ""), "'", "''") & "%') "
        ' Rows come grouped by city code, then sorted by the kana reading of the town name.
        StrSql4 = " ORDER BY POST_NO.CITY_CD, POST_NO.CHOIKI_NM_KN, POST_NO.CHOIKI_NM, POST_NO.POST_NO"
        StrSQLAll = StrSql1 & StrSql2 & StrSql3 & StrSql4

        ' The final SQL text is also left in the shared PubStrCtrl001.
        ComMjVariable.PubStrCtrl001 = StrSQLAll

        DataSet = New System.Data.OleDb.OleDbDataAdapter(StrSQLAll, ComMjOLE.PubCnectPostNo)
        DataTable = New System.Data.DataTable

        Try

            'データセットの取得
            DataSet.Fill(DataTable)

            DataGridPostNo.DataSource = DataTable
            Dim buttonColumn As DataGridViewButtonColumn
            ' In mode 0 the bound columns are, in query order, the postal code, town, city,
            ' prefecture, CITY_CD and PREF_CD. The last two are hidden.
            If ObjIntJobMode = 0 Then
                DataGridPostNo.Columns(0).Width = CInt(60 * PubDblAdjustFactor)
                DataGridPostNo.Columns(1).Width = CInt(200 * PubDblAdjustFactor)
                DataGridPostNo.Columns(2).Width = CInt(150 * PubDblAdjustFactor)
                DataGridPostNo.Columns(3).Width = CInt(100 * PubDblAdjustFactor)
                DataGridPostNo.Columns(4).Width = 0
                DataGridPostNo.Columns(5).Width = 0
                DataGridPostNo.Columns(4).Visible = False
                DataGridPostNo.Columns(5).Visible = False


                For IntI = 0 To DataGridPostNo.ColumnCount - 1
                    'ReadOnlyプロパティをTrueにする
                    DataGridPostNo.Columns(IntI).ReadOnly = True
                Next

                DataGridPostNo.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Else

                ' In mode 1 the button column goes in at index 0, so the query columns move to 1
                ' through 6, and 5 and 6 are the hidden codes.
                buttonColumn = New DataGridViewButtonColumn()       '選択ボタン用
                buttonColumn.Name = "Button"
                buttonColumn.HeaderText = "選択"            '一番上のヘッダのテキスト
                buttonColumn.Text = "選択"                  'テキスト
                buttonColumn.Width = 50
                buttonColumn.UseColumnTextForButtonValue = True
                buttonColumn.DefaultCellStyle.BackColor = Color.LightGray   'ボタンの色
                DataGridPostNo.Columns.Insert(0, buttonColumn)

                DataGridPostNo.Columns(0).Width = CInt(50 * PubDblAdjustFactor)
                DataGridPostNo.Columns(1).Width = CInt(60 * PubDblAdjustFactor)     '郵便番号
                DataGridPostNo.Columns(2).Width = CInt(200 * PubDblAdjustFactor)    '住所 町域名
                DataGridPostNo.Columns(3).Width = CInt(150 * PubDblAdjustFactor)    '住所 郡市区町村
                DataGridPostNo.Columns(4).Width = CInt(100 * PubDblAdjustFactor)    '住所 都道府県
                DataGridPostNo.Columns(5).Width = 0
                DataGridPostNo.Columns(6).Width = 0
                DataGridPostNo.Columns(5).Visible = False
                DataGridPostNo.Columns(6).Visible = False

                ' Starting at 1 leaves the button column out of the read-only loop.
                For IntI = 1 To DataGridPostNo.ColumnCount - 1
                    'ReadOnlyプロパティをTrueにする
                    DataGridPostNo.Columns(IntI).ReadOnly = True
                Next

                DataGridPostNo.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End If

            If Me.DataGridPostNo.RowCount > 0 Then
                ' Same initial focus as Activated, so Enter or F5 works right after the grid
                ' loads.
                Me.DataGridPostNo.Focus()
                Me.DataGridPostNo.CurrentCell = Me.DataGridPostNo.Item(0, 0)
            End If

            DataGridPostNo.ColumnHeadersHeightSizeMode = _
                System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            ' Header height is scaled like the other sizes and stays user-resizable.
            DataGridPostNo.ColumnHeadersHeight = CInt(25 * PubDblAdjustFactor)
            DataGridPostNo.ColumnHeadersDefaultCellStyle.Alignment = _
                System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            DataGridPostNo.RowHeadersWidth = CInt(30 * PubDblAdjustFactor)
            DataGridPostNo.RowHeadersVisible = False

            IntRtn = -1

        Catch exec As Exception
            ' The method name is appended to the exception text so the message shows where it
            ' failed.
            StrString = exec.ToString & vbCrLf & "P_FormSet"
            ComMjMsgBox.S_MsgBox(StrString, "S", 1)
            IntRtn = 0

        End Try
        Return (IntRtn)

    End Function

    ''' <summary>
    ''' Reads the query's POST_NO, CHOIKI_NM, CITY_NM, PREF_NM and CITY_CD from columns 1 to 5
    ''' when the button column sits at index 0, and from columns 0 to 4 in mode 0. A negative row,
    ''' as from a header click, is ignored and the form stays open.
    ''' </summary>
    Private Function P_Selected(ByVal InRow As Integer) As Boolean

        Dim IntCol As Integer
        ' The offset skips the button column in mode 1, so IntCol through IntCol+4 always read the
        ' postal code through CITY_CD.
        If ObjIntJobMode = 0 Then IntCol = 0 Else IntCol = 1

        If InRow >= 0 Then
            '郵便番号 取得
            ComMjVariable.PubStrPostNo = Me.DataGridPostNo.Item(IntCol, InRow).Value.ToString
            '住所 以降の住所
            ComMjVariable.PubStrResultChoiki = Me.DataGridPostNo.Item(IntCol + 1, InRow).Value.ToString
            '住所 郡市区町村
            ComMjVariable.PubStrResultCityNm = Me.DataGridPostNo.Item(IntCol + 2, InRow).Value.ToString
            '住所 都道府県
            ComMjVariable.PubStrResultPrefNm = Me.DataGridPostNo.Item(IntCol + 3, InRow).Value.ToString
            '郡市区町村コード
            ComMjVariable.PubStrCITY_CD = Me.DataGridPostNo.Item(IntCol + 4, InRow).Value.ToString

            ' This town name marks a catch-all entry, so it is cleared and the caller receives no
            ' town part.
            If ComMjVariable.PubStrResultChoiki = "以下に掲載がない場合" Then
                ComMjVariable.PubStrResultChoiki = ""
            End If
            ' Closing here returns control to the caller, which reads the values just written to
            ' ComMjVariable.
            Me.Close()
        End If

    End Function

End Class
