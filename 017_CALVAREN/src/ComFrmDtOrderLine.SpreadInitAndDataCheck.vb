' Sets up the FarPoint Spread grid that lists order records and checks the form's search criteria.
' S_SpdInit sets the column count, widths, headers, cell types, styles and visibility. These
' depend on the form field ObjIntMode and two shared settings in ComMjVariable. S_SpdInit sets
' RowCount to 0, so it clears any rows already shown. P_DataCheck validates the date range and the
' two numeric filter boxes. It rewrites those boxes in place with normalized text, and returns
' True only when every check passes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.ComponentModel
Imports Common
Imports CASTCommon
Imports CAstReportClass
Imports System.Drawing
Imports JRO
Imports System.Runtime.InteropServices
Imports ShrWork

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form


#Region "スプレッド関連処理"

	Private Sub S_SpdInit()

		Dim ObjSpdButton As FarPoint.Win.Spread.CellType.ButtonCellType '選択ボタン用
		Dim ObjSpdCheck As FarPoint.Win.Spread.CellType.CheckBoxCellType 'チェックボックス用
		Dim ObjSpdStyle As New FarPoint.Win.Spread.StyleInfo 'スプレッドのスタイル用
		Dim DataStyle As FarPoint.Win.Spread.NamedStyle

		Dim TextCellType As FarPoint.Win.Spread.CellType.TextCellType

		'列数設定
		FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax

		'ヘッダーのToolTip設定（0.1秒)
		FpSpread1.TextTipDelay = 100

		'行数設定
		FpSpread1.ActiveSheet.RowCount = 0


		'列の幅設定
		If ObjIntMode < 100 Or ObjIntMode = 501 Or ObjIntMode = 505 Or ObjIntMode = 506 Or ObjIntMode = 511 Or ObjIntMode = 515 Then
			' Column 0 is the button column and column 1 is the check box column. A width of 0
			' hides a column. Modes below 100 and modes 501, 505, 506, 511 and 515 give the button
			' column 40 pixels. Modes 101 to 411 give the check box column 40 pixels. Any other
			' mode gives both columns 0. For example, mode 7 shows a 40-pixel button column, and
			' mode 121 shows a 40-pixel check box column.
			FpSpread1.ActiveSheet.SetColumnWidth(0, 40)
			FpSpread1.ActiveSheet.SetColumnWidth(1, 0)
		ElseIf ObjIntMode >= 101 And ObjIntMode <= 411 Then
			FpSpread1.ActiveSheet.SetColumnWidth(0, 0)
			FpSpread1.ActiveSheet.SetColumnWidth(1, 40)
		Else
			FpSpread1.ActiveSheet.SetColumnWidth(0, 0)
			FpSpread1.ActiveSheet.SetColumnWidth(1, 0)
		End If
		' Columns are addressed only by index. Widths, header texts, cell types and alignments
		' below must use the same index for the same data, or a label will sit over the wrong
		' values.
		FpSpread1.ActiveSheet.SetColumnWidth(2, 70) 'No.
		FpSpread1.ActiveSheet.SetColumnWidth(3, 150) '顧客名
		FpSpread1.ActiveSheet.SetColumnWidth(4, 150) '対象車種

		'見積日を表示
		Select Case ObjIntMode
			' Every branch of this Select currently sets the same 70-pixel widths for columns 6,
			' 7, 8, 10, 11 and 12. The mode only changes the result here if one branch is edited.
			Case 101, 121, 111, 131
				FpSpread1.ActiveSheet.SetColumnWidth(6, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(10, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(7, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(8, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(11, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(12, 70)
			Case 102, 103, 105, 106, 122, 125, 401, 112, 113, 115, 116, 132, 135, 411
				FpSpread1.ActiveSheet.SetColumnWidth(6, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(10, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(7, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(8, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(11, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(12, 70)
			Case 104, 124, 114, 134
				FpSpread1.ActiveSheet.SetColumnWidth(6, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(10, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(7, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(8, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(11, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(12, 70)
			Case Else
				FpSpread1.ActiveSheet.SetColumnWidth(6, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(10, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(7, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(8, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(11, 70)
				FpSpread1.ActiveSheet.SetColumnWidth(12, 70)
		End Select

		FpSpread1.ActiveSheet.SetColumnWidth(9, 70)

		FpSpread1.ActiveSheet.SetColumnWidth(13, 70)

		' Both branches give column 14 a width of 100, so modes 7, 8, 102 and 112 get the same
		' width as all others.
		If ObjIntMode = 102 Or ObjIntMode = 7 Or ObjIntMode = 8 Or ObjIntMode = 112 Then
			FpSpread1.ActiveSheet.SetColumnWidth(14, 100)
		Else
			FpSpread1.ActiveSheet.SetColumnWidth(14, 100)
		End If

		FpSpread1.ActiveSheet.SetColumnWidth(15, 100)
		FpSpread1.ActiveSheet.SetColumnWidth(16, 80)
		FpSpread1.ActiveSheet.SetColumnWidth(17, 200)
		FpSpread1.ActiveSheet.SetColumnWidth(18, 100)
		FpSpread1.ActiveSheet.SetColumnWidth(19, 100)
		FpSpread1.ActiveSheet.SetColumnWidth(5, 100)
		FpSpread1.ActiveSheet.SetColumnWidth(20, 200) '備考
		FpSpread1.ActiveSheet.SetColumnWidth(21, 200) '社外秘備考
		FpSpread1.ActiveSheet.SetColumnWidth(22, 120) '請求区分
		FpSpread1.ActiveSheet.SetColumnWidth(23, 120) '請求先cd
		FpSpread1.ActiveSheet.SetColumnWidth(24, 120) '請求区分(請求先)
        FpSpread1.ActiveSheet.SetColumnWidth(25, 200) '明細１行目 2017/10/30 MODIFY
        FpSpread1.ActiveSheet.SetColumnWidth(26, 100) '顧客CD 2018/01/16 ADD

		'INS 2011/11/25
		With FpSpread1.ActiveSheet.AlternatingRows(0)
			' Colours the first alternating row style light cyan, so the data rows are banded.
			.BackColor = Color.LightCyan
		End With
		'INS 2011/11/25

		'スプレッドの表示
		'行列見出し，選択行・列，行列見出しの変更
		'枠取り，最終行背景の設定
		'※項目名称&項目セット：初期処理（Sub Form_Load）

		'スプレッド関連の設定を行う
		FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

		' Only the header of the column this mode uses gets text. Modes 101 to 199, 401 and 411 label
		' the check box column, and all others label the button column.
		If (ObjIntMode >= 101 And ObjIntMode < 200) Or ObjIntMode = 401 Or ObjIntMode = 411 Then
			FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 1).Text = "印刷"
		Else
			FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 0).Text = "選択"
		End If
		' Header cells are set by fixed index in row 0 of the column header. AutoText was set to
		' Blank above, so any column not named here has an empty header.
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 2).Text = "No."
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 3).Text = "顧客名"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 4).Text = "対象車種"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 6).Text = "見積日"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 10).Text = "見積書印刷"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 7).Text = "希望納期"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 8).Text = "受注日" 'ADD 2012/12/22
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 9).Text = "売上計上日"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 11).Text = "請求印刷"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 12).Text = "納品書印刷"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 13).Text = "入金完了日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 14).Text = "入金累計額"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 15).Text = "車台番号"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 16).Text = "登録NO"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 17).Text = "顧客住所"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 18).Text = "TEL"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 19).Text = "携帯TEL"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 5).Text = "合計金額"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 20).Text = "備考"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 21).Text = "社外秘備考"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 22).Text = "請求区分"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 23).Text = "請求先CD"
		FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 24).Text = "請求区分(請求先)"
        '2017/10/30 ADD START
        If ComMjVariable.PubIntProductOfKind = 2 Then
            ' A PubIntProductOfKind value of 2 selects the longer label for column 25. Every other
            ' value gets the short label.
            FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 25).Text = "明細１行目出力文字"
        Else
            FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 25).Text = "明細１行目"
        End If
        '2017/10/30 ADD E N D
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 26).Text = "顧客CD" 'ADD 2018/01/16 

        'データ（クリア）
        DataStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        ' A named style "StyleData" is built on "DataAreaDefault" and made the parent of the
        ' sheet's default style, so data cells use a 9 point font. The name is used as the parent
        ' before the style is added to NamedStyles.
        DataStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        DataStyle.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(DataStyle)

		' Row -1 addresses the whole of column 0. Its style is read, given a regular 9 point font,
		' and written back with SetStyleInfo.
		ObjSpdStyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        ObjSpdStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, System.Drawing.FontStyle.Regular)

        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, ObjSpdStyle)

		FpSpread1.ActiveSheet.RowHeader.Visible = False


        'ボタンセルタイプを設定（行番号ヘッダ用）
        ObjSpdButton = New FarPoint.Win.Spread.CellType.ButtonCellType
		' The button shows "選択" normally and "選択!" while pressed.
		ObjSpdButton.Text = "選択"
		ObjSpdButton.TextDown = "選択!"
		FpSpread1.ActiveSheet.Columns(0).CellType = ObjSpdButton

		'チェックボックスセルタイプを設定
		ObjSpdCheck = New FarPoint.Win.Spread.CellType.CheckBoxCellType
		' An empty caption leaves only the box itself in each check box cell. The column is then
		' centred below.
		ObjSpdCheck.Caption = ""
		FpSpread1.ActiveSheet.Columns(1).CellType = ObjSpdCheck

		'テキストボックスセルタイプ（選択ボタン列）
		FpSpread1.ActiveSheet.Columns(1).HorizontalAlignment = CellHorizontalAlignment.Center

		'テキストボックスセルタイプを設定（表示のみ）
		TextCellType = New FarPoint.Win.Spread.CellType.TextCellType

		' A single TextCellType instance is shared by every text column below. Changing one of its
		' properties, such as ReadOnly, changes all of those columns at once. Single-line and
		' read-only make these cells display-only.
		TextCellType.Multiline = False
		TextCellType.WordWrap = False
		TextCellType.ReadOnly = True

        FpSpread1.ActiveSheet.Columns(2).CellType = TextCellType
        ' Alignment follows the content. Numeric columns (2, 5, 14, 23, 26) are right-aligned.
        ' Dates, print flags and billing types are centred. Names, addresses, phone numbers and
        ' notes are left-aligned.
        FpSpread1.ActiveSheet.Columns(2).HorizontalAlignment = CellHorizontalAlignment.Right

		FpSpread1.ActiveSheet.Columns(3).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(3).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(4).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(4).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(6).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(6).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(10).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(10).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(7).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(7).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(8).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(8).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(9).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(9).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(11).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(11).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(12).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(12).HorizontalAlignment = CellHorizontalAlignment.Center
        FpSpread1.ActiveSheet.Columns(13).CellType = TextCellType
        FpSpread1.ActiveSheet.Columns(13).HorizontalAlignment = CellHorizontalAlignment.Center
        FpSpread1.ActiveSheet.Columns(14).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(14).HorizontalAlignment = CellHorizontalAlignment.Right

		FpSpread1.ActiveSheet.Columns(15).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(15).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(16).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(16).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(17).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(17).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(18).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(18).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(19).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(19).HorizontalAlignment = CellHorizontalAlignment.Left

		FpSpread1.ActiveSheet.Columns(5).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(5).HorizontalAlignment = CellHorizontalAlignment.Right
		FpSpread1.ActiveSheet.Columns(20).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(20).HorizontalAlignment = CellHorizontalAlignment.Left
		FpSpread1.ActiveSheet.Columns(21).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(21).HorizontalAlignment = CellHorizontalAlignment.Left

		FpSpread1.ActiveSheet.Columns(22).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(22).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(23).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(23).HorizontalAlignment = CellHorizontalAlignment.Right
		FpSpread1.ActiveSheet.Columns(24).CellType = TextCellType
		FpSpread1.ActiveSheet.Columns(24).HorizontalAlignment = CellHorizontalAlignment.Center
		FpSpread1.ActiveSheet.Columns(25).CellType = TextCellType
        FpSpread1.ActiveSheet.Columns(25).HorizontalAlignment = CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(26).CellType = TextCellType
        FpSpread1.ActiveSheet.Columns(26).HorizontalAlignment = CellHorizontalAlignment.Right 'ADD 2018/01/16 

		' This hides one of the two selection columns to match the widths chosen above. Modes
		' 101–134 listed here, plus 401 and 411, hide the button column. Modes 7 and 8, and every
		' other mode, hide the check box column. For example, mode 501 keeps its 40-pixel button
		' column, while mode 112 keeps only the check box column.
		Select Case ObjIntMode
			Case 7, 8
				FpSpread1.ActiveSheet.Columns(1).Visible = False

			Case 101, 121, 111, 131
				FpSpread1.ActiveSheet.Columns(0).Visible = False

			Case 102, 103, 105, 106, 122, 125, 401, 112, 113, 115, 116, 132, 135, 411
				FpSpread1.ActiveSheet.Columns(0).Visible = False

			Case 104, 124, 114, 134
				FpSpread1.ActiveSheet.Columns(0).Visible = False

			Case Else
				FpSpread1.ActiveSheet.Columns(1).Visible = False

		End Select

		'多段見出しのレンダラーを設定
		gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
		Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)

		' Gradient renderers and silver borders are built for the column header, the row header
		' and the sheet corner. They are kept in form fields gc1–gc3 and lBorder1–lBorder3. The
		' LineBorder flags run left, top, right, bottom. So the column header gets a right edge,
		' the row header a bottom edge, and the corner both.
		FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1

		lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
		FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

		gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
		Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

		' The row header was hidden above. This renderer and border only take effect if the row
		' header is made visible again.
		FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2

		lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
		FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

		gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, _
		Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

		FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3

		lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
		FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3


		' Header text in both the column and row headers is drawn in royal blue. The corner
		' gridlines are removed so the corner's gradient shows unbroken.
		FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
		FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
		FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
		FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        ' The first four columns stay fixed while the user scrolls sideways: the button, the check
        ' box, No. and customer name.
        FpSpread1.ActiveSheet.FrozenColumnCount = 4 'ADD 2018/01/16


		'受注モード以外は車両メーカ・車台番号・登録番号は非表示
		Select Case ComMjVariable.PubIntJobModeHAN00010
			' Only a job mode value of 1 keeps columns 4, 15 and 16. Any other value hides them,
			' whatever width they were given above.
			Case 1
				'何もしない
			Case Else
				'車両メーカ・車台番号・登録番号
				FpSpread1.ActiveSheet.Columns(4).Visible = False
				FpSpread1.ActiveSheet.Columns(15).Visible = False
				FpSpread1.ActiveSheet.Columns(16).Visible = False
		End Select


		'スプレッドの境界線
		FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

		'コラムサイズ変更可
		FpSpread1.ActiveSheet.Columns.Default.Resizable = True

		'行サイズ変更不可
		FpSpread1.ActiveSheet.Rows.Default.Resizable = False


	End Sub

#End Region

#Region "データ入力チェック"
	'
	'********************************************************************************
	'*  機能：入力項目のチェックを行う
	'*  　　　チェックエラーの場合にエラーメッセージを表示し、当該項目にフォーカスをセットする
	'*  返り値：True = 入力エラー無し
	'*        ：False= 入力エラー有り
	'*  備考  ：
	'********************************************************************************
	Private Function P_DataCheck() As Boolean


		' The result starts as False, so every early Exit Function after a message reports
		' failure. Only reaching the end sets True.
		P_DataCheck = False


		'**********	初期処理 ***********
		Dim TxtData1 As String
		' Every failing check uses the same pattern. It fills strMsg, strBtn and intRes, shows
		' S_MsgBox, moves focus to the offending box, and exits.
		Dim strMsg As String
		Dim strBtn As String
		Dim intRes As Integer


		' Appending a space and then trimming turns an empty or all-blank box into "". Blank text
		' therefore counts as not entered. This check fails only when both date boxes are blank.
		If Trim(txtDateSta1.Text & VB.Space(1)) = "" And Trim(txtDateEnd1.Text & VB.Space(1)) = "" Then
			strMsg = "日付範囲の条件は１つ以上設定して下さい。"
			strBtn = "S"
			intRes = 1
			Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
			txtDateSta1.Focus()
			Exit Function
		End If

		' A blank start with a filled end passes this step. It then fails the IsDate check on the
		' start box below, so in effect both boxes are required.
		If Trim(txtDateSta1.Text & VB.Space(1)) = "" Then

		Else
			If Trim(txtDateEnd1.Text & VB.Space(1)) = "" Then
				strMsg = "日付範囲は必ず開始と終了の日付を設定して下さい。"
				strBtn = "S"
				intRes = 1
				Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
				txtDateEnd1.Focus()
				Exit Function
			End If
		End If

		' IsDate is applied to the trimmed text. An empty start box, or text that is not a date,
		' stops the check here with focus on the start box.
		If IsDate(Trim(txtDateSta1.Text & VB.Space(1))) = False Then
			strMsg = "日付に誤りがあります。"
			strBtn = "S"
			intRes = 1
			Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
			txtDateSta1.Focus()
			Exit Function
		End If

		If IsDate(Trim(txtDateEnd1.Text & VB.Space(1))) = False Then
			strMsg = "日付に誤りがあります。"
			strBtn = "S"
			intRes = 1
			Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
			txtDateEnd1.Focus()
			Exit Function
		End If

		' The two dates are compared as P_DateFormat2 returns them with argument 201. If the start
		' is later than the end, the two box texts are swapped instead of raising an error, so the
		' range always runs forward.
		If MjComStringProc.P_DateFormat2(txtDateSta1.Text, 201) > MjComStringProc.P_DateFormat2(txtDateEnd1.Text, 201) Then
			'大小関係が逆の場合入れ替える
			TxtData1 = txtDateSta1.Text
			txtDateSta1.Text = txtDateEnd1.Text
			txtDateEnd1.Text = TxtData1
		End If

		' Both boxes are rewritten with P_DateFormat2 and argument 0. The method therefore changes
		' the form's text as well as checking it, and later code reads the normalized values.
		txtDateSta1.Text = MjComStringProc.P_DateFormat2(txtDateSta1.Text, 0)
		txtDateEnd1.Text = MjComStringProc.P_DateFormat2(txtDateEnd1.Text, 0)

		With txtSelIndex

			' The data No box is trimmed in place. A blank value skips every check in this block
			' and passes.
			.Text = Trim(.Text & VB.Space(1))

			'データNo（半角）
			If .Text = "" Then

			Else
				' Non-numeric text stops the check. The appended space does not change the result
				' for valid numbers, because IsNumeric accepts surrounding blanks.
				If IsNumeric(.Text & VB.Space(1)) = False Then
					strMsg = "データNoは数値を設定して下さい。"
					strBtn = "S"
					intRes = 1
					Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
					.Focus()
					Exit Function
				End If

				' 2147483647 is the largest Integer value. This check keeps the CInt conversion
				' below from overflowing on large positive or negative input.
				If CDbl(.Text) > CDbl(2147483647) Or CDbl(.Text) < CDbl(-2147483648) Then
					strMsg = "入力値が大きすぎます。"
					strBtn = "S"
					intRes = 1
					Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
					.Focus()
					Exit Function
				End If

				' Fix drops the fractional part toward zero before CInt, and the whole number is
				' written back to the box. For example, "12.7" becomes "12" and "-3.9" becomes
				' "-3". The range check above keeps CInt within Integer limits.
				.Text = CStr(CInt(Fix(.Text)))
			End If

		End With

        ' The customer CD box follows the same rules as the data No box. It is trimmed, a blank
        ' value passes, and any other value must be numeric, within Integer range, and is
        ' truncated to a whole number.
        With txtSelCustCd

			.Text = Trim(.Text & VB.Space(1))

			'顧客CD（半角）
			If .Text = "" Then

			Else
				If IsNumeric(.Text & VB.Space(1)) = False Then
					strMsg = "顧客CDは数値を設定して下さい。"
					strBtn = "S"
					intRes = 1
					Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
					.Focus()
					Exit Function
				End If

				' The same Integer range limit as the data No check applies here, so the CInt
				' conversion below cannot overflow.
				If CDbl(.Text) > CDbl(2147483647) Or CDbl(.Text) < CDbl(-2147483648) Then
					strMsg = "入力値が大きすぎます。"
					strBtn = "S"
					intRes = 1
					Call ComMjMsgBox.S_MsgBox(strMsg, strBtn, intRes)
					.Focus()
					Exit Function
				End If

				' The customer CD is written back as a whole number. For example, "0045.0" becomes
				' "45".
				.Text = CStr(CInt(Fix(.Text)))
			End If

        End With

		'**********	データチェック	***********
		P_DataCheck = True

	End Function

#End Region

End Class
