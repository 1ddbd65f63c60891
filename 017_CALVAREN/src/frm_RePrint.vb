' Lists previously printed billing batches from the printed-data table in a Spread grid and lets
' the user reprint one of them. On load the form opens the print-data database only when it is not
' already open, and it records that in a flag so that FormClosed closes only a connection this
' form opened itself. F1 checks the start year and then rebuilds the grid from a grouped query,
' and each row carries hidden year, month and closing-day columns. Choosing a row, by its button
' cell, by Enter on that column or by F5, asks for confirmation, builds the report data and then
' starts an external executable with a tab-separated parameter string. The size the form has at
' load becomes its minimum size.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frm_RePrint
	'↓↓↓V8.0.1(XX_XX_需要Preview対応) INSERT START 2010/03/08
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeigt As Integer
    ''' <summary>
    ''' True only when this form opened the print-data database itself, so that closing the form
    ''' does not close a connection that another screen still uses.
    ''' </summary>
    Private ObjBlnOpenMySelfPrinted As Boolean
	'↑↑↑V8.0.1 (XX_XX_需要Preview対応) INSERT S E 2010/03/08

	Private gc1 As GradientHeaderRenderer, gc2 As GradientHeaderRenderer, gc3 As GradientHeaderRenderer
    Private lBorder1 As LineBorder, lBorder2 As LineBorder, lBorder3 As LineBorder

	''' <summary>
	''' Grid column indices. ColEnd is itself a real column, because ColumnCount is set to ColEnd +
	''' 1, which gives eight columns numbered 0 to 7.
	''' </summary>
	Public Enum ObjSpd
		Sel_Btn = 0
		PrintedDay
		ShimeDate
		CountSu
		BillYYYY
		BillMM
		BillShimeDay
		ColEnd
	End Enum


	Private Sub frm_RePrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' The connection is closed only if Load opened it.
		If ObjBlnOpenMySelfPrinted Then
			Call S_JetMdbCloseDataMdbPrtData()
		End If
	End Sub


	Private Sub frm_RePrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.KeyPreview = True

		' The size is captured before any resize, so the starting size is also the minimum.
		ObjIntMinWidth = Me.Width
		ObjIntMinHeigt = Me.Height

		lblInfo.Text = ""
		ObjBlnOpenMySelfPrinted = False

		' When the open fails, the error shows the temp database path and Load returns before the
		' grid is set up and before the first listing.
		If PubBlnOpenModeDataPrtData = False Then
			ObjBlnOpenMySelfPrinted = True
			If P_JetMdbOpenDataMDBPrtData(False) = False Then
				Call S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
				Exit Sub
			End If
		End If

		Me.Text = P_GetVersion(0) & " 再印刷"
		ToolTip1.InitialDelay = 500
		ToolTip1.ReshowDelay = 1000
		ToolTip1.AutoPopDelay = 10000
		ToolTip1.ShowAlways = True

		Dim strMsg As String = "古いデータを表示する場合は年(西暦4桁)を" & vbCrLf & _
			"変更して[F1:再表示]をクリックします。"
		ToolTip1.SetToolTip(lblYear0, strMsg)
		ToolTip1.SetToolTip(lblYear1, strMsg)
		ToolTip1.SetToolTip(txtYYYY, strMsg)
		ToolTip1.SetToolTip(CmdFkey1, "F1:再表示　表示データを再表示します。")
		ToolTip1.SetToolTip(CmdFkey5, "F5:印刷　カレント行のデータを印刷します。")
		ToolTip1.SetToolTip(CmdFkey12, "F12:戻る　前画面に戻ります。")

		Call S_SpdInit()

		' The default start year is the first four characters of the date twelve months before
		' today, as returned by the helpers.
		txtYYYY.Text = P_GetStringLeft(P_GetDateAddMonth(-12, P_GetDayOfNow(0)), 4)
        ' The F1 handler is called directly, so the list is filled as soon as the form opens; that
        ' handler uses only the sender.
        CmdFkey_Click(CmdFkey1, eventArgs) '再表示
	End Sub

	Private Sub frm_Pre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim intKeyCode As Short = e.KeyCode
		' Shift, Control and Alt sit above bit 16 of KeyData. For example, Shift+F5 is &H10000 +
		' 116, which divided by &H10000 gives 1, so the keys below act only when no modifier is
		' held.
		Dim intShift As Short = e.KeyData \ &H10000

        '↓↓↓(2011/06/16S)番号チェック'
        Dim intAlt As Short
        If e.Modifiers = Keys.Control Then
            intAlt = 1
        Else
            intAlt = 0
        End If
        '↑↑↑(2011/06/16E)番号チェック'

        If (intAlt = 0 AndAlso intShift = 0) Then

			Select Case intKeyCode
				' Enter prints only when the grid has focus, holds rows and its active column is
				' the button column.
				Case System.Windows.Forms.Keys.Return
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                    If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub

                    If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.Sel_Btn Then
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    End If

				Case System.Windows.Forms.Keys.F1
					If CmdFkey1.Enabled = True Then
						' The KeyEventArgs is passed on as EventArgs; CmdFkey_Click chooses what
						' to do only from the sender's Name.
						Call CmdFkey_Click(CmdFkey1, e)
					End If

				' F2 to F4 and F6 to F11 are caught here and do nothing.
				Case System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4

				Case System.Windows.Forms.Keys.F5
					If CmdFkey5.Enabled = True Then
						Call CmdFkey_Click(CmdFkey5, e)
					End If

				Case System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.F10, System.Windows.Forms.Keys.F11

				Case System.Windows.Forms.Keys.F12
					If CmdFkey12.Enabled = True Then
						Call CmdFkey_Click(CmdFkey12, e)
					End If

			End Select
		End If
	End Sub

	''' <summary>
	''' Acts on the Name of the Button that was clicked, so any caller must pass one of the three
	''' buttons as sender.
	''' </summary>
	Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey5.Click, CmdFkey12.Click
		Dim IntRecCnt As Integer

		Select Case DirectCast(sender, Button).Name

			Case CmdFkey1.Name '一覧再表示
				' P_DataCheck also rewrites txtYYYY into its four-digit form, which P_FormSet then
				' reads.
				If P_DataCheck() = False Then
					Exit Sub
				End If

				Cursor.Current = Cursors.WaitCursor
				' The form is disabled while the query runs, so no second key or click can start
				' another load or a print.
				Me.Enabled = False

				IntRecCnt = P_FormSet()
				lblInfo.Text = "対象件数は " & StrConv(CStr(IntRecCnt), vbWide) & " 件です。"

				If IntRecCnt = 0 Then
					lblInfo.ForeColor = System.Drawing.Color.Red
				Else
					lblInfo.ForeColor = System.Drawing.Color.Red
				End If

				Cursor.Current = Cursors.Default '砂時計アイコンからマウスポインターに戻す
				Me.Enabled = True
				Me.Enabled = True

			Case CmdFkey5.Name '印刷
                ' F5 prints the active row, through the same confirmation path as the button cell.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                End If

			Case CmdFkey12.Name '終了
				Me.Close()

		End Select
	End Sub

	'↓↓↓V7.0.1(98_その他_F10キー動作抑止) INSERT START 2008/12/16
	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		' Returning True marks F10 as handled, so it never reaches KeyDown or the default menu
		' activation.
		If keyData = System.Windows.Forms.Keys.F10 Then
			Return True
		End If
		Return MyBase.ProcessCmdKey(msg, keyData)
	End Function
	'↑↑↑V7.0.1(98_その他_F10キー動作抑止) INSERT  E N D 2008/12/16


	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   機能：テキストボックスGOTフォーカス
	' 　引数：sender　：イベントの発生元
	'       ：e       ：イベントの状態
	' 　戻値：なし
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtYYYY.GotFocus
		Dim txtW As TextBox = sender

		' The IME is disabled for the year box, so only direct half-width input reaches it.
		Select Case DirectCast(sender, TextBox).Name
			Case txtYYYY.Name
				txtW.ImeMode = System.Windows.Forms.ImeMode.Disable
			Case Else
				txtW.ImeMode = ImeMode.Off
		End Select
	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   機能：テキストボックスフォーカス時の全選択
	' 　引数：sender　：イベントの発生元
	'       ：e       ：イベントの状態
	' 　戻値：なし
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As EventArgs) Handles txtYYYY.Enter ' TextBoxにFocusが来た場合選択状態にする
		' A ComboBox is recognised by its type name; any other sender is cast to TextBox, so this
		' handler must be attached only to those two control types.
		If sender.GetType().Name = "ComboBox" Then
			Dim ComboFocus As ComboBox = sender
			ComboFocus.SelectAll()
		Else
			Dim TextboxFocus As TextBox = sender
			TextboxFocus.SelectAll()
		End If
	End Sub

	'-------------------------------------------------------------------------------
	' 機能：テキストボックスでのエンターキーで次のコントロールにフォーカス移動
	'
	' 引数：sender　：イベントの発生元
	'     ：e        : KeyPressイベントの引数
	'
	' 戻値：なし
	'-------------------------------------------------------------------------------
	Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYYYY.KeyPress
		' Enter moves focus to the next tab stop; setting Handled stops the Enter character from
		' reaching the text box.
		If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
			Me.SelectNextControl(CType(sender, Control), True, True, True, True)
			e.Handled = True
		End If
	End Sub
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   機能：テキストボックスフォーカス喪失
	' 　引数：sender　：イベントの発生元
	'       ：e       ：イベントの状態
	' 　戻値：なし
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub TextControl_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYYYY.Leave
		Dim txtW As TextBox = sender
		Select Case DirectCast(sender, TextBox).Name

			Case txtYYYY.Name
				' The year is reformatted with the four-digit pattern as soon as focus leaves the
				' box.
				txtW.Text = P_NumFormatVB(txtW.Text, "0000")

		End Select

	End Sub

	Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

		' Column 0 is Sel_Btn. The row check skips clicks that do not belong to a data row.
		If e.Column = 0 AndAlso e.Row >= 0 Then
			Call S_Selected(e.Row)
		End If
	End Sub

	Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
		' With an empty grid, focus is sent back to the year box. On Error Resume Next ignores a
		' failed Focus call, and On Error GoTo 0 restores normal error handling.
		If FpSpread1.ActiveSheet.RowCount <= 0 Then
			'データがない場合はCtrl-Cで動かないようにコントロールフォーカス
			On Error Resume Next
            txtYYYY.Focus()
            On Error GoTo 0
        End If
	End Sub

	'-------------------------------------------------------------------------------
	' SPREAD初期設定
	'
	' 引数 : なし
	'-------------------------------------------------------------------------------
	Private Sub S_SpdInit()
		Dim buttonType As ButtonCellType
		Dim txtCell As TextCellType
		Dim objStyle_Renamed As StyleInfo = New StyleInfo

		' ColEnd + 1 columns, so the trailing ColEnd column exists and is hidden like the key
		' columns.
		FpSpread1.ActiveSheet.ColumnCount = ObjSpd.ColEnd + 1
		FpSpread1.TextTipDelay = 100
		' Clearing the rows lets this routine also reset the grid before every reload in
		' P_FormSet.
		FpSpread1.ActiveSheet.RowCount = 0

		'セルの幅の設定
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 70)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PrintedDay, 100)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShimeDate, 180)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CountSu, 80)
		' The key columns get zero width here, and the loop below hides every zero-width column;
		' their values stay readable by S_Selected.
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillYYYY, 0)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillMM, 0)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillShimeDay, 0)
		FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ColEnd, 0)

		FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

		FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

		'タイトルの設定
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "印刷"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.PrintedDay).Text = "処理日"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShimeDate).Text = "締対象日付"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CountSu).Text = "件数"

		' A named style with the grid font becomes the parent of the sheet's default style.
		Dim ns As New NamedStyle("StyleData")
		ns.Font = New Font("ＭＳ Ｐゴシック", 9)

		ns.Parent = "DataAreaDefault"
		FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
		FpSpread1.NamedStyles.Add(ns)

		' Row -1 addresses the whole of column 0, so the button column gets the same font as the
		' data cells.
		objStyle_Renamed = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
		objStyle_Renamed.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
		FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, objStyle_Renamed)

		FpSpread1.ActiveSheet.RowHeader.Visible = False

		buttonType = New ButtonCellType
		buttonType.Text = "印　刷"
		buttonType.TextDown = "印　刷!"
		buttonType.TextColor = Color.Blue


		txtCell = New TextCellType
		txtCell.Multiline = False
		txtCell.WordWrap = False
		txtCell.ReadOnly = True

		Dim i As Integer
		' The loop runs to ColEnd inclusive, so every column, the hidden ones too, gets a cell
		' type and an alignment.
		For i = 0 To ObjSpd.ColEnd
			If i = ObjSpd.Sel_Btn Then
				FpSpread1.ActiveSheet.Columns(i).CellType = buttonType
			Else
				FpSpread1.ActiveSheet.Columns(i).CellType = txtCell
			End If

			Select Case i
				Case ObjSpd.Sel_Btn, ObjSpd.PrintedDay, ObjSpd.ShimeDate
					FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
				Case ObjSpd.CountSu
					FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
				Case Else
					FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
			End Select

			' Hidden columns keep their values, because hiding does not clear cells.
			If FpSpread1.ActiveSheet.Columns(i).Width = 0 Then
				FpSpread1.ActiveSheet.Columns(i).Visible = False
			End If

		Next i


		'ヘッダの色
		gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
		' The column header gets a vertical gradient and a silver line on one side.
		Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
		lBorder1 = New LineBorder(Color.Silver, 1, False, False, True, False)
		Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

		gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
		' The row header is hidden above, but its renderer is still set here.
		Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
		lBorder2 = New LineBorder(Color.Silver, 1, False, False, False, True)
		Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

		'行側・列側のヘッダにグリッドラインを表示しない
		gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
		Me.FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
		lBorder3 = New LineBorder(Color.Silver, 1, False, False, True, True)
		Me.FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
		FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
		FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

		' Grid lines are removed from the sheet corner so it matches the gradient headers.
		Me.FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
		Me.FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

		'境界線の設定
		FpSpread1.BorderStyle = BorderStyle.Fixed3D
		' Users may widen columns but not change row heights.
		FpSpread1.ActiveSheet.Columns.Default.Resizable = True
		FpSpread1.ActiveSheet.Rows.Default.Resizable = False

	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'   機能：前処理
	' 　引数：なし
	' 　戻値：True:OK False:Error
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Function P_DataCheck() As Boolean
		Dim blnRtn As Boolean = False
		Dim strMSG As String
		' The current year from P_GetDayOfNow(10) is both the upper limit and the value shown in
		' the message.
		Dim strNowYYYY As String = P_GetDayOfNow(10)
		strMSG = "表示対象の開始年を西暦４桁で設定して下さい。" & vbCrLf & _
				 "設定可能範囲は(" & 2000 & "～" & strNowYYYY & ")です。"

		' Appending an empty string turns a Nothing Text into an empty string, which is not
		' numeric, so the message is shown.
		If IsNumeric(Trim(txtYYYY.Text & "")) = False Then
			Call S_MsgBox(strMSG, "S", 1)
			Return blnRtn
		End If

		txtYYYY.Text = P_NumFormatVB(Trim(txtYYYY.Text & ""), "0000")

		' The allowed range is 2000 up to the current year, both ends included; 1999 or a future
		' year shows the message and returns False.
		If Int(txtYYYY.Text) < 2000 Or Int(txtYYYY.Text) > Int(strNowYYYY) Then
			Call S_MsgBox(strMSG, "S", 1)
			Return blnRtn
		End If

		blnRtn = True
		Return blnRtn
	End Function

	''' <summary>
	''' Resets the grid, runs the grouped query and fills one row for each group, then returns the
	''' number of rows filled, which is 0 when nothing matches.
	''' </summary>
	Private Function P_FormSet() As Integer
		Dim IntRecCnt As Integer
		Dim cmd As OleDbCommand
		Dim dR As OleDbDataReader
		Dim StrSQL1 As String
		Dim StrSQL2 As String
		Dim StrSQL3 As String
		Dim StrSQL As String
		Dim StrMsg As String
		Dim StrYYYY As String
		Dim e As Exception

		Call S_SpdInit()
		lblInfo.Text = ""

		StrSQL1 = "SELECT BillYYYY, BillMM, BillShimeDay, PrintedDay, Count(*) AS SUM1 "
		StrSQL2 = " FROM DtPrintedUrikakeHanMain "
		StrYYYY = P_NumFormatVB(Me.txtYYYY.Text, "0000")
		' Grouping by PrintedDay as well gives one row for each print run of a billing period.
		' HAVING keeps only years at or after the entered year, and ORDER BY lists the newest
		' periods first.
		StrSQL3 = "GROUP BY BillYYYY, BillMM, BillShimeDay, PrintedDay HAVING((BillYYYY) >= ?) "
		StrSQL = "ORDER BY BillYYYY DESC , BillMM DESC , BillShimeDay DESC; "

		StrSQL = StrSQL1 & StrSQL2 & StrSQL3 & StrSQL

		cmd = New OleDbCommand(StrSQL, PubCnDatPrtData)
		Try
			' OleDb binds parameters by position to the ? marker, so the name given here has no
			' effect; the year is sent as a string.
			cmd.Parameters.AddWithValue("@BillYYYY", StrYYYY)
			dR = cmd.ExecuteReader
			IntRecCnt = 0
			Me.FpSpread1.Sheets(0).RowCount = IntRecCnt

			Dim ShimeDay As String

			While dR.Read
				IntRecCnt = IntRecCnt + 1
				' The row count grows by one for each record read, because the total is not known
				' in advance.
				Me.FpSpread1.ActiveSheet.RowCount = IntRecCnt

				' The note on the button cell appears as a tip when the pointer rests on it.
				Me.FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, ObjSpd.Sel_Btn).Note = "印刷します"
				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.PrintedDay).Value = dR("PrintedDay").ToString & ""

				'締日作成
				ShimeDay = dR("BillYYYY").ToString & "年" & dR("BillMM").ToString & "月"
				If IsNumeric(Trim(dR("BillShimeDay").ToString & "")) = True Then
					If Int(Trim(dR("BillShimeDay").ToString & "")) >= 1 And _
					   Int(Trim(dR("BillShimeDay").ToString & "")) <= 30 Then
						ShimeDay = ShimeDay & Trim(dR("BillShimeDay").ToString & "") & "日締"
					Else
						Select Case Trim(dR("BillShimeDay").ToString & "")
							Case "31"
								ShimeDay = ShimeDay & Trim(dR("BillShimeDay").ToString & "") & "末日締"
							Case "99"
								ShimeDay = ShimeDay & " 売上無し印刷"
							Case Else
								ShimeDay = ShimeDay & Trim(dR("BillShimeDay").ToString & "") & "末日締"
						End Select
					End If
				Else
					ShimeDay = ShimeDay & Trim(dR("BillShimeDay").ToString & "") & "末日締"
				End If
				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.ShimeDate).Value = ShimeDay

				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.CountSu).Value = dR("SUM1").ToString & ""
				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillYYYY).Value = dR("BillYYYY").ToString & ""
				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillMM).Value = dR("BillMM").ToString & ""
				' The hidden key keeps 1 to 31 and 99 as read; any other number or any non-numeric
				' value is stored as "31". For example, a day of 0 is labelled "0末日締" but
				' reprinted with 31.
				If IsNumeric(Trim(dR("BillShimeDay").ToString & "")) = True Then
					If Int(Trim(dR("BillShimeDay").ToString & "")) >= 1 And _
					   Int(Trim(dR("BillShimeDay").ToString & "")) <= 31 Then
						Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillShimeDay).Value = dR("BillShimeDay").ToString & ""
					Else
						If Int(Trim(dR("BillShimeDay").ToString & "")) = 99 Then
							Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillShimeDay).Value = dR("BillShimeDay").ToString & ""
						Else
							Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillShimeDay).Value = "31"
						End If
					End If
				Else
					Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.BillShimeDay).Value = "31"
				End If
				' The ColEnd column is filled with an empty value.
				Me.FpSpread1.Sheets(0).Cells(IntRecCnt - 1, ObjSpd.ColEnd).Value = ""

			End While

		Catch e
			' On error the message is shown, PubStrCtrl001 is set to "ER" and a log memo with the
			' SQL is built for P_GlobalMenuControlStart. Rows read before the failure stay in the
			' grid and are counted.
			StrMsg = e.Message.ToString & vbCrLf & "P_FormSet"
			Call S_MsgBox(StrMsg, "S", 1)

			PubStrCtrl001 = "ER"
			PubStrLogMemo = P_GetVersion(0) & " " & e.Message.ToString & " P_FormSet " & Me.Name & " SQL= " & StrSQL
			Call P_GlobalMenuControlStart("CP8DB_LOG", Me)

		End Try

		' データリーダーを閉じる
		If dR IsNot Nothing Then dR.Close()

		' コマンドオブジェクトを解放
		cmd.Dispose()

		' The count is returned even after an error, so the caller's label shows only the rows
		' that were read.
		P_FormSet = IntRecCnt
	End Function

	''' <summary>
	''' Asks the user to confirm the selected row, builds the report data from that row's hidden
	''' keys and starts the print program.
	''' </summary>
	Private Sub S_Selected(ByVal InIntRow As Integer)
		Dim StrMsg As String
		Dim IntRecCnt As Integer
		Dim BillShimeDay As String
		Dim BillMM As String
		Dim BillYYYY As String
		Dim parameter As String 'V6.0.5(99_在庫対応) INSERT 2008/07/02

		StrMsg = "処理日付：" & FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.PrintedDay).Value & " の" & vbCrLf
		' A closing day of 99 marks a run printed without sales, so the message leaves out the
		' closing date.
		If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BillShimeDay).Value & "") = "99" Then
			'中止の更新処理後に印刷した場合
			StrMsg = StrMsg & "売上無し請求書印刷の請求データを" & vbCrLf
		Else
			StrMsg = StrMsg & "締日付：" & FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ShimeDate).Value & " の請求データを" & vbCrLf
		End If

		StrMsg = StrMsg & "再印刷しますか？" & vbCrLf & vbCrLf & vbCrLf
		StrMsg = StrMsg & "[はい]：印刷を開始します。" & vbCrLf & vbCrLf
		StrMsg = StrMsg & "[いいえ]：中止します。"

		' When the user answers No, only the status label changes.
		If P_MsgYorN(StrMsg, 0, 1) = False Then
			lblInfo.Text = "中止しました。"
			lblInfo.ForeColor = System.Drawing.Color.Navy
		Else
			' The hidden cells supply the values that identify the batch, which is why the grid
			' keeps them although they are not shown.
			BillYYYY = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BillYYYY).Value
			BillMM = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BillMM).Value
			BillShimeDay = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BillShimeDay).Value
			Cursor.Current = Cursors.WaitCursor
			Me.Enabled = False

			' Both branches make the same call with the same arguments.
			Select Case PubIntProductOfKind
				Case 4 '飛鳥

					IntRecCnt = P_MakeTmpRptHHK_IkkatusRePrint(frm_Pre.PubObjIntDateMode, BillYYYY, BillMM, BillShimeDay, frm_Pre.PubObjIntReportType)
					'中止対応
				Case Else '飛鳥以外はすべて一括で打ち出し

					IntRecCnt = P_MakeTmpRptHHK_IkkatusRePrint(frm_Pre.PubObjIntDateMode, BillYYYY, BillMM, BillShimeDay, frm_Pre.PubObjIntReportType)
			End Select

			' With nothing to print, the form is re-enabled and the external program is not
			' started.
			If IntRecCnt = 0 Then
				Call S_MsgBox("出力対象件数は０件です。", "S", 1)
				Cursor.Current = Cursors.Default
				Me.Enabled = True
				Exit Sub
			End If

			'V6.0.5(99_在庫対応) UPDATE START 2008/07/09
			'V6.0.0(99_その他_請求書フォーム変更対応) UPDATE START 2008/03/25
			'V5.1.0(99_その他_再印刷対応) UPDATE START 2007/02/28
			parameter = PubStr_ProductID & vbTab
			parameter = parameter & PubStr_UserName1 & vbTab
			parameter = parameter & PubStr_UserName2 & vbTab
			parameter = parameter & PubStr_PostNo & vbTab
			parameter = parameter & PubStr_Pref & vbTab
			parameter = parameter & PubStr_City & vbTab
			' The Boolean is concatenated as its string form.
			parameter = parameter & PubBlnDemo & vbTab
			parameter = parameter & PubStrUserId & vbTab
			parameter = parameter & PubStrDataPath & ""
			parameter = parameter & vbTab & frm_Pre.PubObjIntReportType & ""
			' The date field comes right after the report type, in the order the receiving program
			' expects.
			parameter = parameter & vbTab & P_GetDayOfNow(0)        'シフトアウト
			parameter = parameter & vbTab & "10"                    'インデント
			parameter = parameter & vbTab & frm_Pre.PubObjIntPrintPages   '頁印刷
			parameter = parameter & vbTab & PubIntProductOfKind           '製品別パラメータ
			'V6.0.5(99_在庫対応) UPDATE  E N D 2008/07/09
            Call S_OtherExeStartWait("HAN00040.exe", parameter, Me)
            'V5.1.0(99_再印刷対応) UPDATE END
			'V6.0.0(99_その他_請求書フォーム変更対応) UPDATE  E N D 2008/03/25

			Cursor.Current = Cursors.Default
			' The form is re-enabled only after S_OtherExeStartWait returns.
			Me.Enabled = True

            ' Black text marks a finished print, and navy text marks a print the user cancelled.
            lblInfo.Text = "終了しました。"
            lblInfo.ForeColor = System.Drawing.Color.Black
        End If
    End Sub


	''' <summary>
	''' Any resize below the size captured in Load is pushed back to that size, separately for width
	''' and for height.
	''' </summary>
	Private Sub frm_RePrint_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 幅および高さの最小値を設定
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 幅の最小値を設定
		If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
		' 高さの最小値を設定
		If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt

	End Sub
End Class
