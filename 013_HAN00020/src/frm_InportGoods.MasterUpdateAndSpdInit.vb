' Registers new master records gathered from the import grid and lays out that grid. P_UpdateGrp2
' and P_UpdateUnit both walk FpSpread1's rows, keep only rows whose column 25 holds "1", and
' collect distinct names: category 2 names from column 4 and units from column 11. Category 2
' names are inserted into TblMfGrp2 inside one transaction, while units go through
' P_AddNewTblMfCarEtc one at a time. Both open the data database only when PubBlnOpenModeData
' shows it is closed, close it again only in that case, and move ProgressBar1 forward from its
' current value. S_SpdInit defines the 28 columns those indexes refer to and empties the grid, so
' it must run before rows are loaded.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

#Region "マスタ更新"
    '************************************************************************************
    '*  機能　：　マスタ更新（在庫分類２マスタ）
    '*
    '*　戻り値：　登録件数
    '*　備考　：
    '*
    '************************************************************************************
    Private Function P_UpdateGrp2() As Integer
        Dim strSQL As String
        Dim strInsSQL As String
        Dim strbuf As String

        Dim intCnt As Integer
        Dim bytRet As Integer
        Dim i As Integer
        Dim j As Integer
        Dim value As Integer
        Dim bln As Boolean
        Dim blnFind As Boolean
        Dim blnRollBack As Boolean

        Dim strInGrpName() As String
        ReDim strInGrpName(0)
        Dim intInGrp As Integer

        Dim objTran As System.Data.OleDb.OleDbTransaction
        Dim objCom As System.Data.OleDb.OleDbCommand

        intCnt = 0
        value = ProgressBar1.Value

        ' bln records whether this call opened the database itself, so that only a connection it
        ' opened gets closed. If opening fails, GoTo skips the return assignment and the function
        ' returns 0.
        bln = False
        '****** ｵｰﾌﾟﾝ処理
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                       "処理を中止します。", "S", 1)
                GoTo ExitSub
            Else
                bln = True
            End If
        End If

        '   分類マスタに新規レコードを追加

        '************インサート文を編集
        strSQL = "INSERT INTO TblMfGrp2"
        ' Only the column list is built here. The VALUES part is appended separately for each
        ' name, because each name gets its own command.
        strSQL = strSQL & " ("
        strSQL = strSQL & "GrpName, "
        strSQL = strSQL & "OldName, "
        strSQL = strSQL & "SortId, "
        strSQL = strSQL & "CreateDay, "
        strSQL = strSQL & "CreateUser, "
        strSQL = strSQL & "UpdateDay, "
        strSQL = strSQL & "UpdateUser, "
        strSQL = strSQL & "DeleteFlg) "
        strSQL = strSQL & "values ("

        ' Slot 0 of strInGrpName stays empty and names are stored from index 1. UBound therefore
        ' equals the number collected, and UBound > 0 means at least one name was found.
        intInGrp = 0
        ReDim strInGrpName(intInGrp)


        For i = 0 To FpSpread1.ActiveSheet.RowCount - 1

            ' Only rows marked "1" in column 25 are considered. All other rows are skipped but
            ' still advance the progress bar.
            If FpSpread1.ActiveSheet.Cells(i, 25).Value = "1" Then
                '抽出分類２ の中で重複を除く
                If Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & "") <> "" Then
                    ' A non-empty result from P_GetTransTblMfGrp means the name already exists in
                    ' the category 2 master, so only names missing from the master are inserted.
                    If P_GetTransTblMfGrp(2, 0, Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & "")) = "" Then
                        '存在しない
                        blnFind = False
                        For j = 1 To UBound(strInGrpName)
                            ' Both sides are converted to full-width before comparing, so "ABC"
                            ' and "ＡＢＣ" count as one name and the first spelling met is the one
                            ' stored. No Exit For is used, so the rest of the list is still
                            ' scanned after a match.
                            If StrConv(strInGrpName(j), Microsoft.VisualBasic.VbStrConv.Wide) = StrConv(Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & ""), Microsoft.VisualBasic.VbStrConv.Wide) Then
                                blnFind = True
                            End If
                        Next
                        ' 同一分類名がない場合に格納
                        If blnFind = False Then
                            intInGrp = intInGrp + 1
                            ReDim Preserve strInGrpName(intInGrp)
                            strInGrpName(intInGrp) = Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & "")
                        End If
                    End If
                End If
            End If

            ' The bar advances by the row index from its starting value. Setting Value above
            ' Maximum throws ArgumentOutOfRangeException, so Maximum must cover the start value
            ' plus the row count and the later insert pass.
            ProgressBar1.Value = value + i
        Next

        ' The insert pass continues from wherever the scan left the bar.
        value = ProgressBar1.Value

        bytRet = 0
        ' All inserts share one ReadCommitted transaction on PubCnDat, so either every new name is
        ' committed or none is.
        If UBound(strInGrpName) > 0 Then
            '分類マスタに書き込み
            objTran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
            For i = 1 To UBound(strInGrpName)
                strbuf = ""
                ' OleDb fills the two ? placeholders by position in the order the parameters are
                ' added, GrpName then OldName, not by their @ names. Both get the same text,
                ' SortId is fixed at 0 and DeleteFlg at '0', and creation and update columns get
                ' the same day and user.
                strbuf = strbuf & "?, "
                strbuf = strbuf & "?, "
                strbuf = strbuf & "0, "
                strbuf = strbuf & "'" & P_GetDayOfNow(1) & "',"
                strbuf = strbuf & "'" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "',"
                strbuf = strbuf & "'" & P_GetDayOfNow(1) & "',"
                strbuf = strbuf & "'" & P_GetForDbSetString(Trim(PubStrUserId + Space(1))) & "',"
                strbuf = strbuf & "'0'"
                strbuf = strbuf & ")"

                strInsSQL = strSQL & strbuf

                Try
                    ' The counter goes up before execution, but it is copied to intCnt only after
                    ' Commit. A failed batch therefore returns 0 rather than a partial count.
                    bytRet = bytRet + 1  '登録件数

                    '***** コマンドオブジェクトのインスタンスを生成
                    objCom = New System.Data.OleDb.OleDbCommand(strInsSQL, PubCnDat)
                    objCom.Parameters.AddWithValue("@GrpName", strInGrpName(i))
                    objCom.Parameters.AddWithValue("@OldName", strInGrpName(i))

                    '*トランザクションオブジェクトの関連付け
                    objCom.Transaction = objTran

                    objCom.ExecuteNonQuery()

                    '***** 後処理
                    objCom.Dispose()
                Catch objException As Exception
                    ' After an error, the message and the SQL are shown and logged, the loop
                    ' stops, and the flag set below makes the whole batch roll back.
                    If Not objCom Is Nothing Then
                        objCom.Dispose()
                    End If
                    S_MsgBox(objException.Message.ToString & vbCrLf & _
                                "P_UpdateGrp2 Error" & vbCrLf & strInsSQL, "S", 1)
                    S_DebugPrintCommon(objException.Message.ToString & "P_UpdateGrp2 Error" & vbCrLf & strInsSQL)
                    blnRollBack = True
                    Exit For
                End Try

                ProgressBar1.Value = value + i
            Next

            If Not blnRollBack Then
                objTran.Commit()
                intCnt = bytRet
            Else
                objTran.Rollback()
            End If

        End If

        '****** クローズ処理
        If bln = True Then
            ' The connection is closed only when this call opened it, so a connection the caller
            ' opened stays open.
            S_JetMdbCloseDataMdb()
        End If


        '****** 戻り値設定
        P_UpdateGrp2 = intCnt

ExitSub:

    End Function

    '************************************************************************************
    '*  機能　：　マスタ更新（単位）
    '*
    '*　戻り値：　登録件数
    '*　備考　：
    '*
    '************************************************************************************
    Private Function P_UpdateUnit() As Integer

        Dim dbl As Double
        Dim blnFind As Boolean
        Dim bln As Boolean

        Dim intCnt As Integer

        Dim i As Integer
        Dim j As Integer
        Dim value As Integer

        Dim intInGrp As Integer
        Dim strInGrpName() As String
        ReDim strInGrpName(0)

        dbl = P_GetZeiritu(1, PubIntZeiShori, PubIntHasuShori)

        intInGrp = 0
        ReDim strInGrpName(intInGrp)


        bln = False
        '****** ｵｰﾌﾟﾝ処理
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                       "処理を中止します。", "S", 1)
                GoTo ExitSub
            Else
                bln = True
            End If
        End If

        value = ProgressBar1.Value

        intInGrp = 0
        ReDim strInGrpName(intInGrp)


        ' This scan matches the one in P_UpdateGrp2 but reads column 11. It does not look up the
        ' existing master first, so duplicates are removed only within the grid. Exit For ends the
        ' check at the first full-width match.
        For i = 0 To FpSpread1.ActiveSheet.RowCount - 1

            If FpSpread1.ActiveSheet.Cells(i, 25).Value = "1" Then
                '単位 の中で重複を除く
                If Trim(FpSpread1.ActiveSheet.Cells(i, 11).Value & "") <> "" Then
                    blnFind = False
                    For j = 1 To UBound(strInGrpName)
                        If StrConv(strInGrpName(j), Microsoft.VisualBasic.VbStrConv.Wide) = StrConv(Trim(FpSpread1.ActiveSheet.Cells(i, 11).Value & ""), Microsoft.VisualBasic.VbStrConv.Wide) Then
                            blnFind = True
                            Exit For
                        End If
                    Next
                    ' 同一単位がない場合に格納
                    If blnFind = False Then
                        intInGrp = intInGrp + 1
                        ReDim Preserve strInGrpName(intInGrp)
                        strInGrpName(intInGrp) = Trim(FpSpread1.ActiveSheet.Cells(i, 11).Value & "")
                    End If
                End If
            End If

            ProgressBar1.Value = value + i
        Next

        value = ProgressBar1.Value

        intCnt = 0
        If UBound(strInGrpName) > 0 Then
            For j = 1 To UBound(strInGrpName)
                ' Each distinct unit is passed to P_AddNewTblMfCarEtc with "9", and only calls
                ' returning True are counted. No transaction wraps these calls, so one failure
                ' does not undo units already added.
                If P_AddNewTblMfCarEtc("9", strInGrpName(j)) = True Then

                    intCnt = intCnt + 1
                End If

                ' The progress bar again continues from the value the scan reached, one step per
                ' unit.
                ProgressBar1.Value = value + j
            Next
        End If
        '****** クローズ処理
        If bln = True Then
            S_JetMdbCloseDataMdb()
        End If

        '****** 戻り値設定
        P_UpdateUnit = intCnt

ExitSub:

    End Function

#End Region

#Region "スプレッドの初期設定"
    '************************************************************************************
    '*  機能　：　スプレッドの初期設定
    '*
    '*　備考　：
    '*
    '************************************************************************************
    Private Sub S_SpdInit()

        ' The header names are split on commas, and each position is the column number, for
        ' example 4 is 分類2 and 11 is 単位. The loops stop at 27, so only the first 28 names are
        ' used.
        Dim SkkSubHD As String = "メッセージ,出力,販売品CD,分類1,分類2,品名,品名カナ,社内名称,備考,単価,原価,単位," & _
            "最小販売数,数量小数桁,課税区分,内外税の別,在庫管理,並び," & _
            "画像1のファイル名,画像2のファイル名,画像3のファイル名,画像4のファイル名,画像5のファイル名," & _
            "バーコード,ConvertMemo,Grp1CD,ShoriKbn,IdKeyOriginal,FinalJudge"
        Dim HD() As String
        Dim i As Integer
        Dim SC As FarPoint.Win.Spread.StyleInfo = New FarPoint.Win.Spread.StyleInfo
        Dim nsData As FarPoint.Win.Spread.NamedStyle
        Dim txt1 As FarPoint.Win.Spread.CellType.TextCellType
        Dim chk1 As FarPoint.Win.Spread.CellType.CheckBoxCellType

        HD = SkkSubHD.Split(CChar(","))


        '列数を設定する
        FpSpread1.ActiveSheet.ColumnCount = 28
        '行数を設定する
        FpSpread1.ActiveSheet.RowCount = 0

        For i = 0 To 27
            ' A True flag in ObjBlnYukoCol gives the column width 100. A False flag gives the
            ' fixed default below, and columns beyond the array get 0. For example, column 25 with
            ' a False flag falls to Case Else, gets width 0, and is hidden by the next loop, while
            ' a True flag keeps it visible at 100.
            If i <= UBound(ObjBlnYukoCol) Then
                If ObjBlnYukoCol(i) = True Then
                    FpSpread1.ActiveSheet.SetColumnWidth(i, 100)
                Else
                    Select Case i
                        Case 1, 27
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 50)
                        Case 2
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 60)
                        Case 3, 4
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 50)
                        Case 6, 9 To 17
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 100)
                        Case 5, 7, 8, 23
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 150)
                        Case 18 To 22
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 200)
                        Case 0
                            FpSpread1.ActiveSheet.SetColumnWidth(i, 200)
                        Case Else

                            FpSpread1.ActiveSheet.SetColumnWidth(i, 0)

                    End Select
                End If
            Else
                FpSpread1.ActiveSheet.SetColumnWidth(i, 0)
            End If


        Next

        '1行おきに色指定
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        'タイトル行の高さを指定
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Height = 30

        '非表示列の設定（ColumnWidth=0)
        For i = 0 To 27
            ' Visibility is derived only from width, so this loop must come after the width loop.
            If FpSpread1.ActiveSheet.Columns(i).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(i).Visible = False
            End If
        Next


        For i = 0 To 27
            If i <= UBound(HD) Then
                If i <= UBound(ObjstrTblHD) Then
                    ' Header text is two lines when ObjstrTblHD has an entry, for example "分類2"
                    ' then ObjstrTblHD(4) for column 4. The 30-pixel header height leaves room for
                    ' both lines.
                    FpSpread1.ActiveSheet.ColumnHeader.Cells(0, i).Text = HD(i) & vbCrLf & ObjstrTblHD(i)
                Else
                    FpSpread1.ActiveSheet.ColumnHeader.Cells(0, i).Text = HD(i)
                End If
            Else
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, i).Text = CStr(i)
            End If
        Next


        ' The StyleData named style inherits DataAreaDefault and overrides only the font. It
        ' becomes the parent of the sheet's default style.
        nsData = New FarPoint.Win.Spread.NamedStyle("StyleData")
        nsData.Font = New Font("ＭＳ Ｐゴシック", 9)
        nsData.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"

        FpSpread1.NamedStyles.Add(nsData)

        ' Row index -1 addresses column 0 as a whole, so the message column gets the same 9-point
        ' font explicitly.
        SC = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        SC.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, SC)

        'スプレッドに行ヘッダーを表示
        FpSpread1.ActiveSheet.RowHeader.Visible = True
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Width = 25
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

        'チェックボックス
        chk1 = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        chk1.Caption = "出"
        chk1.TextAlign = FarPoint.Win.ButtonTextAlign.TextRightPictLeft

        'テキストセルタイプ
        txt1 = New FarPoint.Win.Spread.CellType.TextCellType
        ' 複数行とする
        txt1.Multiline = True
        ' 行内で折り返さない
        txt1.WordWrap = False
        ' 入力不可とする
        txt1.ReadOnly = True

        '各列のセル スタイル
        For i = 0 To 26
            ' Column 1 becomes the "出" check box, and columns 0 and 2 to 26 become read-only
            ' multi-line text without wrapping. Column 27 is outside this loop and keeps the
            ' default cell type.
            Select Case i
                Case 1
                    FpSpread1.ActiveSheet.Columns(i).CellType = chk1
                Case Else
                    FpSpread1.ActiveSheet.Columns(i).CellType = txt1
            End Select
        Next

        ' 列ごとの詳細指定
        For i = 0 To 27
            'すべてのセルの垂直方向の位置を設定
            FpSpread1.ActiveSheet.Columns(i).VerticalAlignment = CellVerticalAlignment.Center
            'すべてのセルの水平位置を設定
            Select Case i
                ' Price, cost, product code and sort order are right-aligned. The check box and
                ' the quantity, tax and stock settings in columns 12 to 16 are centred.
                Case 2, 9, 10, 17
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Right
                Case 1, 12 To 16
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select
        Next

        'グラデーション設定
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        ' gc1 to gc3 and lBorder1 to lBorder3 are form fields rather than locals, so the renderers
        ' and borders stay referenced by the form after this method returns.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        ' Apply the ‘Silver’ colored border to sheet’s column headers. 
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        ' Set the cell renderer for the sheet’s row header. 
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        ' Apply the ‘Silver’ colored border to sheet’s row headers. 
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        ' Set the cell renderer for the sheet corner. 
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        'Apply the ‘Silver’ colored border to the sheet corner. 
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
        'ヘッダーの色を設定
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(FarPoint.Win.Spread.GridLineType.None)

        '列の固定
        FpSpread1.ActiveSheet.FrozenColumnCount = 3
        ' Freezing three columns keeps the message, the output check box and the product code
        ' visible while scrolling sideways.
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        FpSpread1.ActiveSheet.Rows.Default.Resizable = True

        ' Cells do not wrap, so floating text tips are the way to read text cut off by a narrow
        ' column.
        FpSpread1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating


    End Sub


#End Region

End Class
