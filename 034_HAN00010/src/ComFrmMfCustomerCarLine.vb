' A Windows Forms search form for customer vehicles. It has text boxes for date ranges,
' registration plate, chassis number, names, address and codes, a mode combo box (CmbDateType),
' and a FarPoint spread that lists the results. Focus handlers switch the IME per field. Leave
' handlers normalise date text and derive end dates from start dates. S_SpdInit lays out the
' 20-column grid, whose column 0 and column 7 buttons route to S_Selected. P_DataCheck validates
' the criteria through the positional ObjSelectStringBox array, so that array's order must match
' the indexes P_DataCheck uses.
Partial Public Class ComFrmMfCustomerCarLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents txtDateSta As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateNoshaEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateNoshaSta As System.Windows.Forms.TextBox
    Friend WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Friend WithEvents txtNameOfCar As System.Windows.Forms.TextBox
    Friend WithEvents txtNumPlateR As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerCd As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtNumPlate4N As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCarIdKey As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerAdress As System.Windows.Forms.TextBox
    Friend WithEvents txtNiniHokenEndEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtNiniHokenEndSta As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the long form of each date box's value, refreshed whenever Control_Leave rewrites a
    ''' date box, so the tip always follows the box's text.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' SelectedIndex 1 and 2 switch on the inspection-date rules: Control_Leave always recomputes
    ''' txtDateEnd and P_DataCheck demands a bounded start/end pair.
    ''' </summary>
    Friend WithEvents CmbDateType As System.Windows.Forms.ComboBox

#Region "ピッカー"
    ''' <summary>
    ''' Positional list of criteria boxes; P_DataCheck treats elements 0 and 1 as a start/end date
    ''' pair and elements 12 and 13 as numeric codes, so reordering it changes which boxes get which
    ''' checks.
    ''' </summary>
    Private ObjSelectStringBox() As TextBox

    ''' <summary>
    ''' Header renderers and borders are kept as fields and are assigned only in S_SpdInit.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer

    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>
    ''' Has no Handles clause, so it runs only for controls attached to it with AddHandler; controls
    ''' whose names match no case keep their current IME mode.
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim SenderType As String
        Dim Obj_Combo As ComboBox
        Dim Obj_Text As TextBox

        ' GetType().Name is the exact runtime class name, so a control derived from TextBox or
        ' ComboBox matches neither branch and is left unchanged.
        SenderType = sender.GetType().Name
        If SenderType = "ComboBox" Then
            If DirectCast(sender, ComboBox).Name _
            = CmbDateType.Name Then
                Obj_Combo = DirectCast(sender, ComboBox)
                Obj_Combo.ImeMode = System.Windows.Forms.ImeMode.Disable
            End If
        ElseIf SenderType = "TextBox" Then
            '数字の項目
            Select Case DirectCast(sender, TextBox).Name
                Case txtDateSta.Name, txtDateEnd.Name, txtDateNoshaSta.Name, txtDateNoshaEnd.Name, _
                    txtNumPlate4N.Name, txtCustCarIdKey.Name, txtCustomerCd.Name, txtNiniHokenEndSta.Name, _
                    txtNiniHokenEndEnd.Name
                    Obj_Text = DirectCast(sender, TextBox)
                    ' Numeric and date fields get Disable, which blocks IME input altogether,
                    ' while the chassis number below gets Off, which the user can still switch on.
                    Obj_Text.ImeMode = System.Windows.Forms.ImeMode.Disable

                Case txtNameOfCar.Name, _
                     txtNumPlateR.Name, _
                     txtCustomerName.Name, _
                     txtCustomerAdress.Name
                    Obj_Text = DirectCast(sender, TextBox)
                    Obj_Text.ImeMode = System.Windows.Forms.ImeMode.Hiragana

                Case txtShadaiBango.Name
                    Obj_Text = DirectCast(sender, TextBox)
                    Obj_Text.ImeMode = System.Windows.Forms.ImeMode.Off

            End Select
        End If
    End Sub
    ''' <summary>
    ''' ロストフォーカス制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Control_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim obj_Text As System.Windows.Forms.TextBox

        ' DirectCast throws InvalidCastException if this handler is ever attached to anything
        ' other than a TextBox.
        obj_Text = DirectCast(sender, System.Windows.Forms.TextBox)
        Select Case obj_Text.Name
            '日付項目はここ
            Case txtDateSta.Name, txtDateNoshaSta.Name, txtDateEnd.Name, txtDateNoshaEnd.Name, txtNiniHokenEndSta.Name, txtNiniHokenEndEnd.Name
                ' Appending a space before Trim lets a Nothing Text compare as blank instead of
                ' failing; a blank or whitespace-only box is reset to an empty string and its
                ' tooltip is left as it was.
                If Trim(obj_Text.Text + Space(1)) = "" Then
                    obj_Text.Text = ""
                Else
                    ' The box is rewritten in format 0, and the tooltip is then built in format 2
                    ' from that rewritten text, not from what the user typed.
                    obj_Text.Text = MjComStringProc.P_DateFormat2(obj_Text.Text, 0)
                    ToolTip1.SetToolTip(obj_Text, MjComStringProc.P_DateFormat2(obj_Text.Text, 2))
                End If
        End Select

        '点検関係の日付は２ヵ月固定
        '終了日付を自動表示　開始日付をセットしたら、その前の月の月末
        If (obj_Text.Name = txtDateSta.Name) Then
            ' Fills the end date only when it is blank and the start parses as a date, so a typed
            ' end date survives in ordinary modes.
            If (Trim(txtDateEnd.Text + Space(1)) = "") And MjComStringProc.P_IsDate(Trim(txtDateSta.Text + Space(1))) = True Then
                txtDateEnd.Text = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateMonthBeforeDay(1, txtDateSta.Text), 0)
                ToolTip1.SetToolTip(txtDateEnd, MjComStringProc.P_DateFormat2(txtDateEnd.Text, 2))
            ElseIf CmbDateType.SelectedIndex = 1 Or CmbDateType.SelectedIndex = 2 Then
                txtDateEnd.Text = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateMonthBeforeDay(1, txtDateSta.Text), 0)
                ToolTip1.SetToolTip(txtDateEnd, MjComStringProc.P_DateFormat2(txtDateEnd.Text, 2))
            End If
        End If

        ' The delivery-date pair only fills a blank end box and never overwrites it, whatever the
        ' combo mode.
        If (obj_Text.Name = txtDateNoshaSta.Name) Then
            If (Trim(txtDateNoshaEnd.Text + Space(1)) = "") And MjComStringProc.P_IsDate(Trim(txtDateNoshaSta.Text + Space(1))) = True Then
                txtDateNoshaEnd.Text = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateMonthBeforeDay(1, txtDateNoshaSta.Text), 0)
                ToolTip1.SetToolTip(txtDateNoshaEnd, MjComStringProc.P_DateFormat2(txtDateNoshaEnd.Text, 2))
            End If
        End If

        ' Same blank-only auto-fill as the delivery pair, applied to the optional-insurance
        ' end-date range.
        If (obj_Text.Name = txtNiniHokenEndSta.Name) Then
            If (Trim(txtNiniHokenEndEnd.Text + Space(1)) = "") And MjComStringProc.P_IsDate(Trim(txtNiniHokenEndSta.Text + Space(1))) = True Then
                txtNiniHokenEndEnd.Text = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateMonthBeforeDay(1, txtNiniHokenEndSta.Text), 0)
                ToolTip1.SetToolTip(txtNiniHokenEndEnd, MjComStringProc.P_DateFormat2(txtNiniHokenEndEnd.Text, 2))
            End If
        End If

    End Sub
#End Region

#Region "スプレッドイベント"

    ''' <summary>
    ''' スプレッドスパーク押下時
    ''' スプレッドにButtonCellTypeでないコントロールを設定している場合でも発生する
    ''' </summary>
    ''' <param name="sender">コントロールのインスタンス</param>
    ''' <param name="e">FpSpreadデフォルトイベントパラメータ</param>
    ''' <remarks></remarks>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        'DoubleClickイベントの場合Row, Colは負の値は返されない。-1, -1が返される
        If e.Column = 0 Then
            ' The row check keeps header clicks away from S_Selected; column 0 (選択) passes mode 1
            ' and column 7 (Map) passes mode 2, matching the button columns set up in S_SpdInit.
            If e.Row >= 0 Then
                S_Selected(e.Row, 1)
            End If
        ElseIf e.Column = 7 Then
            If e.Row >= 0 Then
                S_Selected(e.Row, 2)
            End If
        End If
    End Sub

#End Region

#Region " F10ファンクションボタンイベント "
    ''' <summary>
    ''' F10ボタン押下可能で場合処理実行
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_CmdF10KeyRun()

        '使用可能で場合実行する
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim("" + CmdFkey10.Text + "") = "" Then
            Exit Sub
        End If

    End Sub


    'プロセスキー
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is consumed here and reports handled even when S_CmdF10KeyRun returns at once, so
        ' neither the focused control nor the default key processing ever receives F10.
        If keyData = Keys.F10 Then
            '主 ファンクション F10
            S_CmdF10KeyRun()
            Return True

        End If

        ' Every other key takes the normal path.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

#End Region

#Region "スプレッド初期化"
    Private Sub S_SpdInit()
        Dim spIndex As Integer
        Dim obbtnCell As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim styleinfo As New FarPoint.Win.Spread.StyleInfo
        Dim txtCell As FarPoint.Win.Spread.CellType.TextCellType

        With FpSpread1.ActiveSheet

            ' Freezing two columns keeps the select button and chassis number in view while
            ' scrolling; RowCount 0 drops any rows from an earlier search.
            .ColumnCount = 20
            .FrozenColumnCount = 2
            .RowCount = 0

            .SetColumnWidth(0, 45)
            .SetColumnWidth(1, 130)
            .SetColumnWidth(2, 120)
            .SetColumnWidth(3, 150)
            .SetColumnWidth(4, 90)
            .SetColumnWidth(5, 200)
            .SetColumnWidth(6, 200)
            .SetColumnWidth(7, 40)
            .SetColumnWidth(8, 90)
            .SetColumnWidth(9, 90)
            ' Column 10 is set after 11 and 12 here and in the header and cell-type blocks; each
            ' call is keyed by index, so the order has no effect.
            .SetColumnWidth(11, 100)
            .SetColumnWidth(12, 150)
            .SetColumnWidth(10, 150)
            .SetColumnWidth(13, 100)
            .SetColumnWidth(14, 100)
            .SetColumnWidth(15, 100)
            .SetColumnWidth(16, 100)
            .SetColumnWidth(17, 100)
            .SetColumnWidth(18, 90)
            ' Zero width hides the END_COL marker column while it still counts toward ColumnCount
            ' and stays sortable.
            .SetColumnWidth(19, 0)

            .AlternatingRows(0).BackColor = Color.LightCyan
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank   '自動のテキストセット
            .ColumnHeader.Cells(0, 0).Text = "選択"
            .ColumnHeader.Cells(0, 1).Text = "車台番号"
            .ColumnHeader.Cells(0, 2).Text = "登録番号"
            .ColumnHeader.Cells(0, 3).Text = "車名・車種"
            .ColumnHeader.Cells(0, 4).Text = "車検満了日"
            .ColumnHeader.Cells(0, 5).Text = "顧客名"
            .ColumnHeader.Cells(0, 6).Text = "顧客住所"
            .ColumnHeader.Cells(0, 7).Text = "Map"
            .ColumnHeader.Cells(0, 8).Text = "納車日"
            .ColumnHeader.Cells(0, 9).Text = "任意終了"     '短縮を無くす
            .ColumnHeader.Cells(0, 11).Text = "納車区分"
            .ColumnHeader.Cells(0, 12).Text = "型式"
            .ColumnHeader.Cells(0, 10).Text = "原動機"
            .ColumnHeader.Cells(0, 13).Text = "塗色"
            .ColumnHeader.Cells(0, 14).Text = "グレード"
            .ColumnHeader.Cells(0, 15).Text = "顧客TEL"
            .ColumnHeader.Cells(0, 16).Text = "車CD"
            .ColumnHeader.Cells(0, 17).Text = "顧客CD"
            .ColumnHeader.Cells(0, 18).Text = "登録交付日"
            .ColumnHeader.Cells(0, 19).Text = "END_COL"

            'NamedStyleを追加する
            Dim namedStyle As FarPoint.Win.Spread.NamedStyle
            ' The sheet default style inherits from StyleData, which in turn inherits
            ' DataAreaDefault, so data cells use the 9-point font unless a column overrides it.
            namedStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
            namedStyle.Font = New Font("ＭＳ Ｐゴシック", 9.0F)
            namedStyle.Parent = "DataAreaDefault"
            .DefaultStyle.Parent = "StyleData"

            FpSpread1.NamedStyles.Add(namedStyle)

            styleinfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
            styleinfo.Font = New Font("ＭＳ Ｐゴシック", 9.0F, FontStyle.Regular)
            FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styleinfo)

            '行ヘッダーの非表示
            .RowHeader.Visible = False

            'ソート可能なカラムの設定　スプレッドの初期化にて行う

            obbtnCell = New FarPoint.Win.Spread.CellType.ButtonCellType
            obbtnCell.Text = "選択"
            obbtnCell.TextDown = "選択!"
            obbtnCell.TextColor = System.Drawing.Color.Blue
            ' The same ButtonCellType object is reused by nothing else; the variable is reassigned
            ' below for the Map button, so column 0 keeps the blue 選択 button.
            FpSpread1.ActiveSheet.Columns(0).CellType = obbtnCell

            obbtnCell = New FarPoint.Win.Spread.CellType.ButtonCellType
            obbtnCell.Text = "Map"
            obbtnCell.TextDown = "Map"
            obbtnCell.TextColor = System.Drawing.Color.Green

            ' A single TextCellType instance is shared by every read-only text column, so changing
            ' its properties later affects all of them at once.
            txtCell = New FarPoint.Win.Spread.CellType.TextCellType
            txtCell.Multiline = False
            txtCell.WordWrap = False
            txtCell.ReadOnly = True
            FpSpread1.ActiveSheet.Columns(1).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(2).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(3).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(4).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            FpSpread1.ActiveSheet.Columns(5).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(6).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            ' Column 7 gets the green Map button created above, which is what sends column-7
            ' clicks to S_Selected with mode 2.
            FpSpread1.ActiveSheet.Columns(7).CellType = obbtnCell
            FpSpread1.ActiveSheet.Columns(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            FpSpread1.ActiveSheet.Columns(8).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            FpSpread1.ActiveSheet.Columns(9).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            FpSpread1.ActiveSheet.Columns(11).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            FpSpread1.ActiveSheet.Columns(12).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(10).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(13).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(14).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(15).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

            FpSpread1.ActiveSheet.Columns(16).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

            FpSpread1.ActiveSheet.Columns(17).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

            FpSpread1.ActiveSheet.Columns(18).CellType = txtCell
            FpSpread1.ActiveSheet.Columns(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            ' All three renderers use the same colours; the column header gradient runs
            ' vertically, while the row header and corner gradients run horizontally.
            Me.gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, Color.FromArgb(&HFF, &H50, 0), Color.FromArgb(&HFF, &HC8, 0), Drawing2D.LinearGradientMode.Vertical)
            .ColumnHeader.Rows(0).Renderer = gc1

            Me.lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
            .ColumnHeader.Rows(0).Border = lBorder1

            Me.gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, Color.FromArgb(&HFF, &H50, 0), Color.FromArgb(&HFF, &HC8, 0), Drawing2D.LinearGradientMode.Horizontal)
            ' The row header was hidden above, so this renderer and border only show if the row
            ' header is made visible again.
            .RowHeader.Columns(0).Renderer = gc2

            Me.lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
            .RowHeader.Columns(0).Border = lBorder2

            Me.gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, Color.FromArgb(&HFF, &H50, 0), Color.FromArgb(&HFF, &HC8, 0), Drawing2D.LinearGradientMode.Horizontal)
            .SheetCornerStyle.Renderer = gc3

            Me.lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
            .SheetCornerStyle.Border = lBorder3

            .ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
            .RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue

            .SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

            FpSpread1.BorderStyle = BorderStyle.Fixed3D

            .Columns.Default.Resizable = True
            .Rows.Default.Resizable = False
            ' Auto-sort is enabled on columns 1 through 19 except 7; column 0 is excluded because
            ' the loop starts at 1, so neither button column sorts.
            For spIndex = 1 To 19
                If spIndex <> 7 Then
                    .Columns(spIndex).AllowAutoSort = True
                End If
            Next

        End With
    End Sub
#End Region

#Region "データチェック"

    ''' <summary>
    ''' データチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean
        Dim i As Integer
        Dim rValue As Boolean = False
        Dim kCnt As Integer

        kCnt = 0
        For i = 0 To UBound(ObjSelectStringBox, 1)
            If Trim(ObjSelectStringBox(i).Text + Space(1)) <> "" Then
                kCnt = kCnt + 1
            End If
        Next

        If kCnt = 0 Then
        End If

        ' Both date boxes are checked independently, so a single filled box is accepted as long as
        ' it parses.
        For i = 0 To 1
            If Trim(ObjSelectStringBox(i).Text + Space(1)) <> "" Then
                If MjComStringProc.P_IsDate(Trim(ObjSelectStringBox(i).Text + Space(1))) = False Then
                    Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", _
                                           "S", _
                                           1)
                    ObjSelectStringBox(i).Focus()
                    Exit Function
                End If
            End If
        Next

        ' Runs only when both boxes are filled; the comparison is between the strings returned for
        ' format 201, not between Date values.
        If Not (Trim(ObjSelectStringBox(0).Text + Space(1)) = "") And Not (Trim(ObjSelectStringBox(1).Text + Space(1)) = "") _
            AndAlso MjComStringProc.P_DateFormat2(ObjSelectStringBox(0).Text, 201) > MjComStringProc.P_DateFormat2(ObjSelectStringBox(1).Text, 201) Then
            Call ComMjMsgBox.S_MsgBox("日付範囲は左側に開始日を右側に終了日を設定して下さい。", _
                                        "S", _
                                        1)
            ObjSelectStringBox(0).Focus()
            Exit Function
        End If

        ' Inspection modes accept both boxes blank, reject exactly one blank (*1), and with both
        ' filled reject an end later than the start advanced by P_GetDateMonthBeforeDay(2, start),
        ' compared as format-0 strings (*2).
        Select Case CmbDateType.SelectedIndex
            Case 1, 2
                If (Trim(txtDateSta.Text + Space(1)) = "" And Trim(txtDateEnd.Text + Space(1)) = "") Then
                ElseIf (Trim(txtDateSta.Text + Space(1)) = "" Or Trim(txtDateEnd.Text + Space(1)) = "") Then
                    Call ComMjMsgBox.S_MsgBox("点検関係の日付は開始日付と終了日付を設定して下さい。*1", _
                                    "S", _
                                    1)
                    txtDateSta.Focus()
                    Exit Function
                ElseIf (Trim(txtDateSta.Text + Space(1)) <> "" And Trim(txtDateEnd.Text + Space(1)) <> "") Then
                    If MjComStringProc.P_DateFormat2(Trim(txtDateEnd.Text + Space(1)), 0) > MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateMonthBeforeDay(2, txtDateSta.Text), 0) Then
                        Call ComMjMsgBox.S_MsgBox("点検関係の日付は２ケ月以内の期間で開始日付と終了日付を設定して下さい。*2", _
                                    "S", _
                                    1)
                        txtDateSta.Focus()
                        Exit Function
                    End If
                End If
            ' Other combo modes put no extra limit on the txtDateSta/txtDateEnd pair.
            Case Else
        End Select

        '数字入力項目チェック
        For i = 12 To 13
            If Trim(ObjSelectStringBox(i).Text + Space(1)) <> "" Then
                If IsNumeric(Trim(ObjSelectStringBox(i).Text + Space(1))) = False Then
                    Call ComMjMsgBox.S_MsgBox("コードは数値を設定して下さい。", _
                                            "S", _
                                            1)
                    ObjSelectStringBox(i).Focus()
                    Exit Function
                End If

                ' Values above 1,000,000,000 are rejected, and exactly 1,000,000,000 passes.
                ' Negative input below the Integer range is rejected too, since P_FormSet converts
                ' the code with CInt. Other negative or decimal input is not rejected here.
                If CDbl(ObjSelectStringBox(i).Text) > 1000000000 OrElse CDbl(ObjSelectStringBox(i).Text) < Integer.MinValue Then
                    Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", _
                                           "S", _
                                           1)
                    ObjSelectStringBox(i).Focus()
                    Exit Function

                End If
            End If
        Next

        ' Reached only after the date checks, the inspection-range check and both code checks have
        ' all passed.
        rValue = True

        Return rValue

    End Function
#End Region

End Class
