' Loads a tab-separated product list from a stream into the FpSpread1 grid, checking each value
' and colouring its cell so the user can see which rows can be imported. P_ReadFile decodes the
' bytes with the character set named by JudgeCode and splits the text into lines. The first
' non-blank line with at least four fields builds the class-level arrays ObjIntTblID and
' ObjBlnYukoCol. These map each file field to a grid column by comparing it with the header names
' in ObjstrTblHD. Each following data line becomes one grid row: column 0 collects messages,
' column 25 holds the import flag, and column 24 holds the category 1 code that later sets the
' default values of columns 14 and 16. The function returns the number of grid rows it added, or 0
' when the text is empty or a required column is missing.
Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ファイル参照
    ''' </summary>
    ''' <remarks>ファイル読み込み処理</remarks>
    Private Function P_ReadFile(ByVal InStrFileName As String, ByVal InIoStreame As IO.Stream) As Integer
        Dim ObjUniFalg As Boolean
        Dim objBr As System.IO.BinaryReader
        Dim bufArray As Byte()
        Dim wOrgStr As String
        Dim wZeiRitu As Double
        Dim ColumnCount As Integer
        Dim ZeiKubun As Integer
        Dim FigValue As String

        ' Both arrays get one slot per header name in ObjstrTblHD and are rebuilt on every call,
        ' so a mapping from an earlier file never carries over. The index is a field's position in
        ' a file line, and ObjIntTblID holds the grid column for that field.
        ReDim ObjIntTblID(UBound(ObjstrTblHD))
        ReDim ObjBlnYukoCol(UBound(ObjstrTblHD))                        '有効項目判断用配列

        ' Every field starts unmapped (-1). This lets the required-column check later find any of
        ' grid columns 2 to 5 that no field reached.
        For ColumnCount = 0 To UBound(ObjIntTblID)
            ObjBlnYukoCol(ColumnCount) = False
            ObjIntTblID(ColumnCount) = -1
        Next ColumnCount

        Dim strCode As String       '文字コード
        Dim SepLine() As String     '分割データ
        '---------------------------------------------------------------
        '   ファイルセット
        '---------------------------------------------------------------
        Dim wMoji As Integer
        Dim CurRowIdx As Integer

        Dim K As Integer
        Dim Topst As Boolean
        Dim WorkCode As String
        Dim LINES() As String

        Dim Row As Integer
        Dim Col As Integer

        P_ReadFile = 0
        wZeiRitu = MjComTranslator.P_GetZeiritu(1, PubIntZeiShori, PubIntHasuShori)
        objBr = New System.IO.BinaryReader(InIoStreame)
        ReDim bufArray(InStrFileName.Length - 1)
        ' The whole stream is read into memory in one call, and JudgeCode then works on the
        ' complete byte array.
        bufArray = objBr.ReadBytes(CInt(InIoStreame.Length))
        ' Closing the reader also closes the caller's stream, so the caller cannot read from it
        ' after this call.
        objBr.Close()
        InIoStreame.Close()

        ' The returned name selects the decoder below. A name that is not listed leaves the text
        ' empty, and the function then returns 0 without touching the grid.
        strCode = JudgeCode(bufArray)
        wOrgStr = ""
        Select Case strCode
            Case "SJIS"
                wOrgStr = System.Text.Encoding.GetEncoding("SHIFT-JIS").GetString(bufArray)
            Case "JIS"
                wOrgStr = System.Text.Encoding.GetEncoding("ISO-2022-JP").GetString(bufArray)
            Case "EUC"
                wOrgStr = System.Text.Encoding.GetEncoding("EUC-JP").GetString(bufArray)
            Case "UNICODE"
                ' Encoding.GetString does not remove a byte order mark, so the mark would arrive
                ' as an extra first character. A byte of 254 or 255 at offset 0 or 2 among the
                ' first few bytes is taken as that mark, and the first decoded character is
                ' dropped.
                ObjUniFalg = False
                For Row = 0 To UBound(bufArray)
                    If (Row = 0 Or Row = 2) And bufArray(Row) >= 254 Then
                        ObjUniFalg = True
                        Exit For
                    End If
                    If Row > 3 Then
                        Exit For
                    End If
                Next
                wOrgStr = System.Text.Encoding.GetEncoding("UNICODE").GetString(bufArray)
                If ObjUniFalg = True Then
                    wOrgStr = MjComStringProc.P_GetStringRight(wOrgStr, wOrgStr.Length - 1)
                End If
            Case "UTF7"
                wOrgStr = System.Text.Encoding.GetEncoding("UTF-7").GetString(bufArray)
            Case "UTF8"
                ' Only the full UTF-8 mark EF BB BF counts, so the leading
                ' mark character is not imported as part of the first field.
                ObjUniFalg = False
                For Row = 0 To UBound(bufArray)
                    ' The test runs only when Row reaches 2, so a buffer shorter than three bytes
                    ' never counts as marked.
                    If Row = 2 AndAlso bufArray(0) = 239 AndAlso bufArray(1) = 187 AndAlso bufArray(2) = 191 Then
                        ObjUniFalg = True
                        Exit For
                    End If
                    If Row > 3 Then
                        Exit For
                    End If
                Next
                wOrgStr = System.Text.Encoding.GetEncoding("UTF-8").GetString(bufArray)
                If ObjUniFalg = True Then
                    wOrgStr = MjComStringProc.P_GetStringRight(wOrgStr, wOrgStr.Length - 1)
                End If
            Case "UTF16"
                wOrgStr = System.Text.Encoding.GetEncoding("UTF-16").GetString(bufArray)
            Case "UTF32"
                wOrgStr = System.Text.Encoding.GetEncoding("UTF-32").GetString(bufArray)
            Case "UNICODEBIG"
                ' The mark is handled as in the little-endian case. Big-endian UTF-16 begins with
                ' bytes 254 then 255, so byte 0 alone triggers removal of the first character.
                ObjUniFalg = False
                For Row = 0 To UBound(bufArray)
                    If (Row = 0 Or Row = 2) And bufArray(Row) >= 254 Then
                        ObjUniFalg = True
                        Exit For
                    End If
                    If Row > 3 Then
                        Exit For
                    End If
                Next
                wOrgStr = System.Text.Encoding.GetEncoding("unicodeFFFE").GetString(bufArray)
                If ObjUniFalg = True Then
                    wOrgStr = MjComStringProc.P_GetStringRight(wOrgStr, wOrgStr.Length - 1)
                End If
        End Select

        ' Blank or whitespace-only text ends the call here with 0, before S_SpdInit runs, so rows
        ' already in the grid stay as they were.
        If Trim(wOrgStr & "") <> "" Then
            ' Lines are cut at CR only. In a CR LF file, each piece after the first begins with
            ' the LF, which the Replace calls below remove.
            LINES = wOrgStr.Split(vbCr)
            ProgressBar1.Minimum = 0
            ' The maximum is the number of physical lines, while the value is later set to the
            ' count of grid rows added. That count can never exceed the line count, so skipped
            ' lines simply leave the bar short of full.
            ProgressBar1.Maximum = UBound(LINES) + 1

            ProgressBar1.Value = 0

            '画面項目設定
            S_SpdInit()

            'スプレッド初期化
            CurRowIdx = 0
            ' Setting the row count to 0 discards every row from an earlier import; new rows are
            ' then appended one at a time.
            FpSpread1.ActiveSheet.RowCount = CurRowIdx

            ' Topst stays True until a line with at least four fields has been used to build the
            ' field mapping. Blank or short lines before that line do not end the search.
            Topst = True

            ''スプレッドに設定
            For wMoji = 0 To UBound(LINES)

                '改行除去
                LINES(wMoji) = LINES(wMoji).Replace(Chr(13) & Chr(10), "")
                LINES(wMoji) = LINES(wMoji).Replace(Chr(13), "")
                LINES(wMoji) = LINES(wMoji).Replace(Chr(10), "")

                ' With the box ticked, the first physical line is blanked and skipped, so the
                ' mapping is built from the next line with four or more fields.
                If wMoji = 0 And ChkTopRowNonGet.Checked = True Then
                    LINES(wMoji) = ""
                End If
                ' Blank lines jump straight to the progress update and add no grid row.
                If Trim(LINES(wMoji) & "") = "" Then
                    GoTo ERR_LINE
                End If
                '区切文字は、タブ
                SepLine = LINES(wMoji).Split(vbTab)


                ' K is the last field index, so K >= 3 means at least four fields. Lines with
                ' fewer fields are skipped without a message.
                K = UBound(SepLine)
                Col = 0
                If K >= 3 Then

                    ' TopLine decides whether this line becomes a grid row. It stays False only
                    ' for a line used as the header.
                    Dim TopLine As Boolean = False

                    If Topst = True Then 'トップ行?
                        'スプレッド配置判断
                        If Trim(SepLine(0) & "") = ObjstrTblHD(2) And Trim(SepLine(1) & "") = ObjstrTblHD(3) And Trim(SepLine(2) & "") = ObjstrTblHD(4) And Trim(SepLine(3) & "") = ObjstrTblHD(5) Then
                            For Row = 0 To UBound(SepLine)
                                For Col = 0 To UBound(ObjstrTblHD)
                                    If Trim(SepLine(Row) & "") = ObjstrTblHD(Col) Then
                                        ObjBlnYukoCol(Row) = True   'データは有効
                                        ObjIntTblID(Row) = Col      'データの場所
                                        Exit For
                                    End If
                                Next
                            Next

                        Else
                            ' Without a header, fields are taken in a fixed order: field 0 goes to
                            ' grid column 2, field 1 to column 3, and so on. This first line is
                            ' then imported as data.
                            For Col = 0 To UBound(ObjstrTblHD)
                                ObjBlnYukoCol(Col) = True           'データは有効
                                ObjIntTblID(Col) = Col + 2          'データの場所
                            Next
                            TopLine = True
                        End If

                        ' A grid column 2 to 5 that no field maps to stops the whole import. No grid row
                        ' has been added yet, so 0 is returned.
                        If Array.IndexOf(ObjIntTblID, 2) = -1 Or Array.IndexOf(ObjIntTblID, 3) = -1 Or _
                             Array.IndexOf(ObjIntTblID, 4) = -1 Or Array.IndexOf(ObjIntTblID, 5) = -1 Then
                            ' Each missing grid column adds its own line, with its name and header
                            ' code, to the message shown by S_MsgBox.
                            wOrgStr = "下記の必須項目がありません。" & Chr(13) & Chr(10) & _
                                      "処理を継続できません。" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            If Array.IndexOf(ObjIntTblID, 2) = -1 Then
                                wOrgStr = wOrgStr & "　販売品マスタのコード(H001)" & Chr(13) & Chr(10)
                            End If
                            If Array.IndexOf(ObjIntTblID, 3) = -1 Then
                                wOrgStr = wOrgStr & "　分類1(H002)" & Chr(13) & Chr(10)
                            End If
                            If Array.IndexOf(ObjIntTblID, 4) = -1 Then
                                wOrgStr = wOrgStr & "　分類2(H003)" & Chr(13) & Chr(10)
                            End If
                            If Array.IndexOf(ObjIntTblID, 5) = -1 Then
                                wOrgStr = wOrgStr & "　品名(H004)" & Chr(13) & Chr(10)
                            End If
                            Call ComMjMsgBox.S_MsgBox(wOrgStr, "S", 1)
                            Exit For
                        End If
                        ' Once a mapping has passed the check, it is kept for the rest of the
                        ' file.
                        Topst = False
                    Else
                        ' Every line after the mapping line is data.
                        TopLine = True
                    End If
                    If TopLine = True Then 'トップ行?
                        ' The row header shows 1-based numbers, while cell indexes use CurRowIdx -
                        ' 1. Column 25 starts at "0", and only a non-blank product name sets it to
                        ' "1". Column 0 is cleared so it can collect this row's messages, and its
                        ' colour is copied from column 26, the row's normal background.
                        CurRowIdx = CurRowIdx + 1
                        FpSpread1.ActiveSheet.RowCount = CurRowIdx
                        FpSpread1.ActiveSheet.RowHeader.Cells(CurRowIdx - 1, 0).Value = CurRowIdx

                        '業務フラグ初期化
                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 25).Value = "0" 'データ取込

                        '行訂正の時に後で訂正
                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = "" '正常結果

                        '初期背景色設定
                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor

                        ' Each field is written to the grid column its mapping gives. Every
                        ' message below is appended to column 0 with a line break, so one row can
                        ' collect several messages.
                        For Col = 0 To UBound(SepLine)

                            ' A field whose index lies past the grid's last column gets an empty
                            ' value, and so does any unmapped field.
                            If Col > FpSpread1.ActiveSheet.Columns.Count - 1 Then
                                WorkCode = ""
                            Else
                                If ObjIntTblID(Col) <> -1 Then
                                    WorkCode = Trim(SepLine(Col) & "")
                                Else
                                    WorkCode = ""
                                End If
                            End If
                            ' Most branches first reset the cell to column 26's colour. They then
                            ' turn it yellow when a value was replaced or cut but the row is kept,
                            ' or red when the value cannot be imported. Because the Select is the
                            ' loop's last statement, Continue For simply moves on to the next
                            ' field.
                            Select Case ObjIntTblID(Col)
                                Case 2                  ''販売品番号1
                                    ' The product code cell starts with lblCode1Ok's colour, and
                                    ' the raw code is also copied to column 26. Each failed check
                                    ' below replaces the colour and skips the remaining checks.
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = lblCode1Ok.BackColor
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).Value = WorkCode
                                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value)) = False Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = lblCode2Out.BackColor
                                        Continue For
                                    End If
                                    ' WorkCode is a string compared with numbers, so it is
                                    ' converted to a number for these tests. It is already known
                                    ' to be numeric at this point.
                                    If WorkCode < 1 Or WorkCode > 999999999 Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = lblCode2Out.BackColor
                                        Continue For
                                    End If
                                    ' Example: "12.4" passes the numeric and range tests, but CLng
                                    ' gives 12, and 12.4 <> 12 marks the cell with lblCode2Out's
                                    ' colour.
                                    If WorkCode <> CLng(WorkCode) Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = lblCode2Out.BackColor
                                        Continue For
                                    End If
                                    ' Any result other than "0" from P_GetTransTblMfShohinNew
                                    ' gives the cell lblCode3DblMf's colour. Product code problems
                                    ' only change the colour: no message goes to column 0 and
                                    ' column 25 is left alone.
                                    If MjComTranslator.P_GetTransTblMfShohinNew(WorkCode, 100, 0) <> "0" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = lblCode3DblMf.BackColor
                                        Continue For
                                    End If

                                Case 3                  '分類1
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' P_GetTransTblMfGrp returns the name for the code, which is
                                    ' shown in column 3. The code itself goes to column 24, where
                                    ' it later sets the defaults for columns 14 and 16.
                                    wOrgStr = MjComTranslator.P_GetTransTblMfGrp(1, 1, WorkCode)
                                    If wOrgStr <> "" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = wOrgStr    '分類1
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 24).Value = WorkCode                 '分類1コード
                                    Else
                                        ' An unknown code is replaced by code "40" and the name
                                        ' looked up for it, so column 24 always holds a code once
                                        ' this field has been read.
                                        wOrgStr = MjComTranslator.P_GetTransTblMfGrp(1, 1, "40")                        '「その他」を取得する
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 24).Value = "40" '分類コード
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = wOrgStr    '分類1
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "分類1が範囲外の為、「その他」を設定しました。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 5, 7, 8                    ''品名、社内名称、備考
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    '品名は未入力なら取込不可
                                    If ObjIntTblID(Col) = 5 And Trim(WorkCode & "") = "" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "品名が未設定の為、取込出来ません。" & ControlChars.CrLf
                                        Continue For

                                    Else
                                        '取込対象とするのは品名のある行だけ（社内名称・備考では取込不可を覆さない）
                                        If ObjIntTblID(Col) = 5 Then FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 25).Value = "1" 'データ取込新規登録
                                        ' Values longer than 125 characters are cut to 125 and
                                        ' kept, with a yellow cell. wOrgStr is reused only as the
                                        ' field label for the message.
                                        If WorkCode.Length > 125 Then   '文字列超過?
                                            Select Case ObjIntTblID(Col)
                                                Case 5  ''品名
                                                    wOrgStr = "品名"
                                                Case 7  ''社内名称
                                                    wOrgStr = "社内名称"
                                                Case 8  ''備考
                                                    wOrgStr = "備考"
                                                Case Else
                                                    wOrgStr = ""
                                            End Select
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = MjComStringProc.P_GetStringLeft(WorkCode, 125)
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & wOrgStr & "の許容文字数が超過した為、文字を切捨てました。" & ControlChars.CrLf
                                        Else
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                        End If
                                        Continue For
                                    End If

                                Case 6  '品名カナ
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' The 25-character limit is checked before the value is
                                    ' trimmed and converted to full-width characters with StrConv
                                    ' on the line below.
                                    If WorkCode.Length > 25 Then   '文字列超過?
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = MjComStringProc.P_GetStringLeft(WorkCode, 25)
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "品名カナの許容文字数が超過した為、文字を切捨てました。" & ControlChars.CrLf
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    End If
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = StrConv(Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value & ""), vbWide)

                                Case 9, 10    ''単価、原価
                                    ' P_CheckNumeric is given the bounds 999999999 and -999999999.
                                    ' A passing value is stored using the "#,##0" pattern; a
                                    ' failing one becomes "0" with a yellow cell and a message
                                    ' naming the field.
                                    If MjComStringProc.P_CheckNumeric(WorkCode, 999999999, -999999999, 0, 0, "") = True Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = MjComStringProc.P_NumFormatVB(WorkCode, "#,##0")
                                    Else
                                        Select Case ObjIntTblID(Col)
                                            Case 9    ''tanka
                                                wOrgStr = "単価"
                                            Case 10    ''原価
                                                wOrgStr = "原価"
                                            Case Else
                                                wOrgStr = ""
                                        End Select
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = "0"
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & wOrgStr & "が範囲外です。0を設定します。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 11     '単位
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' A unit keeps at most 5 characters; a longer value is cut and
                                    ' its cell turns yellow.
                                    If WorkCode.Length > 5 Then   '文字列超過?
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = MjComStringProc.P_GetStringLeft(WorkCode, 5)
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "単位の許容文字数が超過した為、文字を切捨てました。" & ControlChars.CrLf
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    End If

                                Case 12, 17  '最低出荷数量,手口在庫数
                                    '初期値０設定
                                    If IsNumeric(WorkCode) = True Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = "0"
                                    End If

                                Case 13     '数量小数桁指定条件
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' Only the exact strings "0" to "3" are accepted, so "2.0" is
                                    ' rejected because the comparison is on text. This value later
                                    ' sets ZeiKubun, the decimal setting used for column 12.
                                    If WorkCode = "0" Or _
                                       WorkCode = "1" Or _
                                       WorkCode = "2" Or _
                                       WorkCode = "3" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = "0"
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "数量の小数桁が範囲外です。0を設定します。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 14     '課税区分
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' A rejected value is left blank rather than set to zero, so
                                    ' the defaulting step after the field loop fills it from the
                                    ' category code in column 24.
                                    If WorkCode = "0" Or _
                                       WorkCode = "1" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = ""
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "課税区分が範囲外です。推定値を設定します。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 15     '単価、原価の内外税区分
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' A blank here is also filled after the loop: "2" when column
                                    ' 14 is "0", otherwise PubIntZeiShori.
                                    If WorkCode = "0" Or _
                                       WorkCode = "1" Or _
                                       WorkCode = "2" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = ""
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "データの単価,原価の内外税の別が範囲外です。推定値を設定します。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 16     '在庫管理区分
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    ' A blank here is filled after the loop: "1" for category code
                                    ' "30", otherwise "0".
                                    If WorkCode = "0" Or _
                                       WorkCode = "1" Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = ""
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Yellow
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "在庫管理区分が範囲外です。推定値を設定します。" & ControlChars.CrLf
                                        Continue For
                                    End If

                                Case 18, 19, 20, 21, 22  '画像ファイル
                                    ' wOrgStr holds the image slot number, 1 to 5, for the
                                    ' messages below. An empty value leaves the slot empty with no
                                    ' message.
                                    Select Case ObjIntTblID(Col)
                                        Case 18
                                            wOrgStr = "1"
                                        Case 19
                                            wOrgStr = "2"
                                        Case 20
                                            wOrgStr = "3"
                                        Case 21
                                            wOrgStr = "4"
                                        Case 22
                                            wOrgStr = "5"
                                    End Select
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    If WorkCode = "" Then
                                        Continue For
                                    End If
                                    ' Names of up to 250 characters are written to the cell and
                                    ' checked with Dir, which returns an empty string when no such
                                    ' file exists. Longer names are never written to the cell.
                                    If WorkCode.Length <= 250 Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                        If Dir(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value) <> "" Then
                                            ' wOrgStr now holds the extension, so the
                                            ' unsupported-type message names the extension. The
                                            ' unreadable and too-long messages name the slot
                                            ' number instead.
                                            wOrgStr = MjComStringProc.P_GetFileExtMark(WorkCode)
                                            'サポートする画像ファイル
                                            'JPG,jpeg,gif,bmp,wmf,emf,png,tif
                                            Select Case StrConv(wOrgStr, VbStrConv.Uppercase)
                                                ' The empty Case keeps the listed types with the
                                                ' normal colour. The extension is upper-cased first,
                                                ' so "jpg" and "Jpg" both match.
                                                Case "JPG", "JPEG", "GIF", "BMP", "PNG", "WMF", "EMF", "TIF"
                                                Case Else
                                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "画像" & wOrgStr & "は未対応画像種類です。 " & ControlChars.CrLf
                                            End Select
                                        Else
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "画像" & wOrgStr & "が読み取れません。" & ControlChars.CrLf
                                        End If
                                    Else
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "画像" & wOrgStr & "のファイル名がサポート対象外の長さです。" & ControlChars.CrLf
                                    End If

                                Case 23     ''バーコード値
                                    '初期背景色設定
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 26).BackColor
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                                    ' An empty barcode is allowed and skipped without a message.
                                    If Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value & "") = "" Then
                                        Continue For
                                    End If
                                    ' The value is checked first with P_CheckCode39Char, then
                                    ' against the 30-character limit, then with
                                    ' P_GetTransTblMfShohinCountBarCode, where a count above 0
                                    ' means the barcode already exists. Each failure turns the
                                    ' cell red and adds its own message.
                                    If MjComFunc.P_CheckCode39Char(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value, False) = False Then
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "バーコード値が未対応の文字です。" & ControlChars.CrLf
                                    Else
                                        If FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value.ToString.Length <= 30 Then
                                            If MjComTranslator.P_GetTransTblMfShohinCountBarCode(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 23).Value, "") > 0 Then
                                                FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                                FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "既存のバーコード値です。" & ControlChars.CrLf
                                            End If
                                        Else
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).BackColor = System.Drawing.Color.Red
                                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "バーコード値が未対応の長さです。" & ControlChars.CrLf
                                        End If
                                    End If

                                Case Else
                                    ' Mapped columns without their own branch, such as column 4,
                                    ' receive the value unchanged.
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, ObjIntTblID(Col)).Value = WorkCode
                            End Select
                        Next
                        'ファイルに無い数値項目は、空欄の項目と同じく 0 とする
                        For Each Col In New Integer() {9, 10, 12, 13, 17}
                            If Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, Col).Value & "") = "" Then FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, Col).Value = "0"
                        Next
                        ' These defaults run after all fields, so they also fill columns whose
                        ' field is missing from the file. Column 14 must be set before column 15,
                        ' because column 15's default reads it. Example: category code "10" or
                        ' "50" gives column 14 "0" and then column 15 "2"; code "20" gives "1" and
                        ' then PubIntZeiShori.
                        If FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 14).Value = "" Then
                            Select Case Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 24).Value & "")
                                Case "10", "50"
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 14).Value = "0"
                                Case Else
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 14).Value = "1"
                            End Select
                        End If
                        '単価, 原価の内外税の別
                        If FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 15).Value = "" Then
                            If (FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 14).Value = "0") Then
                                FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 15).Value = "2" '非課税
                            Else
                                FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 15).Value = PubIntZeiShori.ToString
                            End If
                        End If
                        If FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 16).Value = "" Then
                            Select Case Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 24).Value & "")
                                Case "30"
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 16).Value = "1"
                                Case Else
                                    FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 16).Value = "0"
                            End Select
                        End If
                        ' By this point column 13 holds only "0" to "3", because both its field
                        ' branch and the blank fill above leave only those strings. ZeiKubun is
                        ' therefore set afresh for every row, even though it is declared once for
                        ' the whole call.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 13).Value & "")) = True Then
                            ZeiKubun = CInt(Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 13).Value & ""))
                        End If

                        ' The minimum quantity in column 12 is reformatted with "0" plus the
                        ' decimal pattern that P_GetNumFormatShosu returns for ZeiKubun, before
                        ' the range test below.
                        FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).Value & ""), "0" & MjComStringProc.P_GetNumFormatShosu(ZeiKubun))
                        ' FigValue is the bound for column 12 at each decimal setting. For
                        ' ZeiKubun 2 the allowed range is -999999998.99 to 999999998.99; for 0 or
                        ' any other value it is ±999999999.
                        Select Case ZeiKubun
                            Case 1
                                FigValue = "999999998.9"
                            Case 2
                                FigValue = "999999998.99"
                            Case 3
                                FigValue = "999999998.999"
                            Case Else
                                FigValue = "999999999"
                        End Select

                        ' A value that P_CheckNumeric rejects for these bounds and ZeiKubun is
                        ' replaced by zero in the same format. The message quotes that new value.
                        If MjComStringProc.P_CheckNumeric(FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).Value, CDbl(FigValue), (CDbl(FigValue) * -1), ZeiKubun, 0, "") = False Then
                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).Value = MjComStringProc.P_NumFormatVB("0", "0" & MjComStringProc.P_GetNumFormatShosu(ZeiKubun))
                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).BackColor = System.Drawing.Color.Yellow
                            FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value = FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 0).Value & "最小販売数量が範囲外の為、" & FpSpread1.ActiveSheet.Cells(CurRowIdx - 1, 12).Value & " を設定しました " & ControlChars.CrLf
                        End If

                    End If

                End If

ERR_LINE:
                ' The bar follows the count of grid rows added, not the line index, so it only
                ' moves on data lines.
                ProgressBar1.Value = CurRowIdx
            Next

            ' This is reached after the last line or after the required-column stop. The result is
            ' the number of grid rows added, never counting the header line.
            P_ReadFile = CurRowIdx
        End If
    End Function
End Class
