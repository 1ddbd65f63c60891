' Fills in an ActiveReports page footer, detail rows and group footer as each section is
' formatted. On the last page, the footer shows the transfer details, the received amount and the
' totals. Every other page shows blank totals with "次ページへ". The footer caption then depends on
' ObjIntPaperType, and for some types the notes replace the transfer text, sized by
' P_NoteEditString. Detail rows get alternating background colours from the running counter
' ObjIntLineCnt. PubBlnDemo controls an overlay label on every page.
Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "ローカル変数"

    '======================================================
    'ローカル変数
    '======================================================
#End Region

    ''' <summary>
    ''' PageFooter Format時のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Loop index for joining the wrapped note lines in both notes branches below.
        Dim I As Integer
        '最終ページかの判定
        If (txtPagesPH.Value = txtMaxPagesPH.Value) Then
            ' Alignment is set on every pass because the other branch switches it to Right, and
            ' the control keeps that value onto the next page.
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            '御振込先の編集
            Dim StrFurikomiInfo As String = ""
            '振込先
            If Trim(txtFurikomi1.Value & "") <> "" Then
                ' Each non-blank transfer line is appended with a CRLF only when text already
                ' exists, so blank fields leave no gaps. If fields 1 and 3 are blank and fields 2
                ' and 4 hold "A" and "B", the result is "A" CRLF "B".
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtFurikomi1.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtFurikomi1.Value
                End If
            End If
            If Trim(txtFurikomi2.Value & "") <> "" Then
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtFurikomi2.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtFurikomi2.Value
                End If
            End If
            If Trim(txtFurikomi3.Value & "") <> "" Then
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtFurikomi3.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtFurikomi3.Value
                End If
            End If
            If Trim(txtFurikomi4.Value & "") <> "" Then
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtFurikomi4.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtFurikomi4.Value
                End If
            End If
            If Trim(txtFurikomi5.Value & "") <> "" Then
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtFurikomi5.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtFurikomi5.Value
                End If
            End If

            '既入金額
            If Trim(txtYobiMemo1.Value & "") <> "" Then
                ' The already-received amount and its caption appear only when the first spare
                ' memo has text. Otherwise both are cleared, so no bare caption is printed.
                txtTotalNyukinGaku.Text = txtYobiMemo1.Value & ""
                lblTotalNyukinGaku.Text = "既入金額"
            Else
                txtTotalNyukinGaku.Text = ""
                lblTotalNyukinGaku.Text = ""
            End If

            '金融機関備考
            If Trim(txtYobiMemoA.Value & "") <> "" Then
                ' The bank remark follows the same join rule, so it always comes after the
                ' transfer lines.
                If StrFurikomiInfo = "" Then
                    StrFurikomiInfo = txtYobiMemoA.Value & ""
                Else
                    StrFurikomiInfo = StrFurikomiInfo & vbCrLf & txtYobiMemoA.Value
                End If
            End If

            ' For paper types 11, 12, 31 and 32, this text is overwritten by the Select Case
            ' below.
            lblFurikomiInfo.Text = StrFurikomiInfo

            ' The visible total boxes copy the bound totals only on the last page. Earlier pages
            ' blank them, so a partial sum is never shown.
            txtKazeiTotalView.Value = txtKazeiTotal.Value
            txtHikazeiTotalView.Value = txtHikazeiTotal.Value
            txtTotalMoneyView.Value = txtTotalMoney.Value
            txtShohizeiMoneyView.Value = txtShohizeiMoney.Value
        Else
            '御振込先に次ページへのメッセージをセットする
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            ' Three empty lines separated by CRLFs, right-aligned, stand in for the transfer block
            ' on non-last pages.
            lblFurikomiInfo.Text = "" & vbCrLf & "" & vbCrLf & ""

            txtKazeiTotalView.Value = ""
            txtHikazeiTotalView.Value = ""
            ' The grand-total box carries the continuation text instead of an amount.
            txtTotalMoneyView.Value = "次ページへ"
            txtShohizeiMoneyView.Value = ""

            ' Both boxes are cleared explicitly because their values would otherwise carry over
            ' from the previous page's format.
            txtTotalNyukinGaku.Text = ""
            lblTotalNyukinGaku.Text = ""
        End If

        'フッダー税区分
        lblFooterTaxInfo.Text = CStr(txtTaxInfo.Value)

        ' The paper-type pairs choose the total caption. 11/12 and 31/32 also replace the transfer
        ' text with the notes. 21/22 keep the transfer text built above. Any other value blanks
        ' the caption.
        Select Case ObjIntPaperType
            Case 11, 12
                '御見積金額
                lblTotalMoneyInfo.Text = "御見積金額"
                lblFurikomiInfo.Text = ""
                ' Notes print only on page 1; on later pages the block is empty. The page number
                ' is compared as the string "1".
                If Trim(txtPagesPH.Value & "") = "1" Then
                    '備考
                    Dim StrAryNotes(0) As String
                    Dim NotesFontSize As Integer
                    NotesFontSize = P_NoteEditString(txtNotes.Value & "", StrAryNotes)
                    ' P_NoteEditString leaves element 0 empty, so the join starts at index 1. A
                    ' CRLF goes between lines but not after the last one. With blank notes, UBound
                    ' is 0 and the loop is skipped.
                    For I = 1 To UBound(StrAryNotes)
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & StrAryNotes(I)
                        If I < UBound(StrAryNotes) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbCrLf
                        End If
                    Next
                    ' The font size returned by P_NoteEditString is what lets the wrapped lines
                    ' fit the block.
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", NotesFontSize, FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    lblFurikomiInfo.Text = ""
                End If
            Case 21, 22
                '御請求金額
                lblTotalMoneyInfo.Text = "御請求金額"
            Case 31, 32
                '今回納品額
                lblTotalMoneyInfo.Text = "今回納品額"
                lblFurikomiInfo.Text = ""
                ' Same notes handling as the 11/12 branch, under a different caption.
                If Trim(txtPagesPH.Value & "") = "1" Then
                    '備考
                    Dim StrAryNotes(0) As String
                    Dim NotesFontSize As Integer
                    NotesFontSize = P_NoteEditString(txtNotes.Value & "", StrAryNotes)
                    For I = 1 To UBound(StrAryNotes)
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & StrAryNotes(I)
                        If I < UBound(StrAryNotes) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbCrLf
                        End If
                    Next
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", NotesFontSize, FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    lblFurikomiInfo.Text = ""
                End If
            Case Else
                lblTotalMoneyInfo.Text = ""
        End Select

        'デモ帳票の場合の標示
        If PubBlnDemo = True Then
            ' In demo mode the overlay label is shown and given a fixed position and size in the
            ' report's units on every page.
            labelHyoukabanInfoPF.Visible = True
            labelHyoukabanInfoPF.Top = 0.1
            labelHyoukabanInfoPF.Left = 0.1
            labelHyoukabanInfoPF.Width = 6.7
            labelHyoukabanInfoPF.Height = 0.9
        Else
            labelHyoukabanInfoPF.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Detail Format時のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '変数をプラス１
        ObjIntLineCnt = ObjIntLineCnt + 1
        '判定
        If MjComStringProc.P_GetNumJudgeGusuKisu(ObjIntLineCnt) = 1 Then
            '白色
            txtNaiyo.BackColor = System.Drawing.Color.White
            ' ObjIntLineCnt is never reset here, so the colour alternation runs on across page
            ' breaks. A result of 1 from P_GetNumJudgeGusuKisu gives white; anything else gives
            ' grey.
            txtSuryo.BackColor = System.Drawing.Color.White
            txtPrice.BackColor = System.Drawing.Color.White
            txtLineTotalMoney.BackColor = System.Drawing.Color.White
            txtTax.BackColor = System.Drawing.Color.White
        Else
            'ねずみ色
            txtNaiyo.BackColor = System.Drawing.Color.Gainsboro
            txtSuryo.BackColor = System.Drawing.Color.Gainsboro
            txtPrice.BackColor = System.Drawing.Color.Gainsboro
            txtLineTotalMoney.BackColor = System.Drawing.Color.Gainsboro
            txtTax.BackColor = System.Drawing.Color.Gainsboro
        End If
    End Sub
    ''' <summary>
    ''' GroupFooter Format時のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Fixed legend explaining that an asterisk in the tax column marks taxable lines.
        lblTaxInfo.Text = "※［税］の * 印は課税対象です。"
    End Sub

    ''' <summary>
    ''' 備考の編集
    ''' </summary>
    ''' <param name="InString">備考テキスト</param>
    ''' <param name="OutStrTbl">分割テキスト格納配列</param>
    ''' <returns>Integer</returns>
    Private Function P_NoteEditString(ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        ' Splits the notes text into display lines and picks the largest font from 10 down to 6 at
        ' which they fit. Each tier wraps to a width limit and a line budget: 52/7 at 10pt, 57/8
        ' at 9pt, 65/9 at 8pt, 74/10 at 7pt, and 86 at 6pt. The lines are returned 1-based in
        ' OutStrTbl with element 0 empty.
        Dim blnFlg As Boolean
        Dim i As Integer
        Dim LenMax As String
        Dim TextSize As Integer = 10
        ' Ensures the caller gets a one-element array even when the input is blank.
        ReDim OutStrTbl(0)

        If Trim(InString & "") = "" Then
            ' Blank or whitespace-only notes return size 10 with no lines.
            Return TextSize
        End If

        '該当データの改行コードで区切って配列に格納する
        Dim StrAryInString() As String
        ' Splitting on CR alone leaves the LF of each CRLF at the start of the next piece. The
        ' loop below strips stray CR and LF characters.
        StrAryInString = InString.Split(ControlChars.Cr)

        Dim StrIncludeChar As Integer
        Dim actLine As Integer

        '改行ごとに改行コードを削除
        For i = 0 To UBound(StrAryInString)
            StrAryInString(i) = StrAryInString(i).Replace(vbCr, "")
            StrAryInString(i) = StrAryInString(i).Replace(vbLf, "")
        Next

        actLine = UBound(StrAryInString) + 1

        '一行の文字数ＭＡＸを設定
        LenMax = 52     'TextSize=10
        ' Line budget for 10pt. A tier is accepted when the number of wrapped lines is less than
        ' or equal to this value.
        StrIncludeChar = 7  '行数
        '配列へ格納する値を一旦待避
        Dim tmpId_s As Integer
        tmpId_s = 0
        ' Each tier rebuilds OutStrTbl from index 0, so lines from a rejected tier are discarded.
        ReDim OutStrTbl(tmpId_s)
        For i = 0 To UBound(StrAryInString)
            Dim intDataLen As Long
            '文字数をカウント
            intDataLen = P_LenB(StrAryInString(i))

            If intDataLen <= LenMax Then
                '文字数ＭＡＸ以下なら、ローカル配列へ格納


                tmpId_s = tmpId_s + 1
                ' A line that fits is kept whole as the next entry.
                ReDim Preserve OutStrTbl(tmpId_s)
                OutStrTbl(tmpId_s) = StrAryInString(i)

            Else
                '文字数ＭＡＸを超える場合

                '予約文字数以下になるまでループ
                blnFlg = False
                Dim strtmpData As String
                strtmpData = StrAryInString(i)
                ' A long line is cut repeatedly. P_GetStringLeftBandAmari returns the leading
                ' piece and writes the remainder back into strtmpData. The loop stops only when
                ' that remainder is empty, and each piece adds one to the line count.
                While blnFlg = False
                    '文字数オーバー時
                    tmpId_s = tmpId_s + 1
                    ReDim Preserve OutStrTbl(tmpId_s)
                    OutStrTbl(tmpId_s) = P_GetStringLeftBandAmari(strtmpData, LenMax, strtmpData)

                    '残りのデータがない場合は終了
                    If strtmpData = "" Then
                        blnFlg = True
                    End If
                End While
            End If

        Next

        ' tmpId_s equals the number of wrapped lines. For example, nine short lines give 9, which
        ' exceeds 7 at 10pt and 8 at 9pt but fits the 9 allowed at 8pt, so the result is 8.
        If StrIncludeChar >= tmpId_s Then
            '行数が収まるならフォント10を設定
            TextSize = 10
        Else

            ' Second attempt at 9pt, allowing wider lines and one more line.
            LenMax = 57     'TextSize=9
            StrIncludeChar = 8  'TextSize=9の時行数

            '配列へ格納する値を一旦待避
            tmpId_s = 0
            ReDim OutStrTbl(tmpId_s)
            ' Same wrapping pass as the 10pt tier, using the 9pt limits.
            For i = 0 To UBound(StrAryInString)
                Dim intDataLen As Long
                '文字数をカウント
                intDataLen = P_LenB(StrAryInString(i))

                If intDataLen <= LenMax Then
                    '文字数ＭＡＸ以下なら、ローカル配列へ格納


                    tmpId_s = tmpId_s + 1
                    ReDim Preserve OutStrTbl(tmpId_s)
                    OutStrTbl(tmpId_s) = StrAryInString(i)

                Else
                    '文字数ＭＡＸを超える場合

                    '予約文字数以下になるまでループ
                    blnFlg = False
                    Dim strtmpData As String
                    strtmpData = StrAryInString(i)
                    While blnFlg = False
                        '文字数オーバー時
                        tmpId_s = tmpId_s + 1
                        ReDim Preserve OutStrTbl(tmpId_s)
                        OutStrTbl(tmpId_s) = P_GetStringLeftBandAmari(strtmpData, LenMax, strtmpData)

                        '残りのデータがない場合は終了
                        If strtmpData = "" Then
                            blnFlg = True
                        End If
                    End While
                End If

            Next

            ' Returns 9 when the 9pt wrap fits within eight lines; otherwise falls through to 8pt.
            If StrIncludeChar >= tmpId_s Then
                '行数が収まるならフォント9を設定
                TextSize = 9
            Else
                ' Third attempt at 8pt.
                LenMax = 65     'TextSize=8
                StrIncludeChar = 9  'TextSize=8の時行数

                '配列へ格納する値を一旦待避
                tmpId_s = 0
                ReDim OutStrTbl(tmpId_s)
                For i = 0 To UBound(StrAryInString)
                    Dim intDataLen As Long
                    '文字数をカウント
                    intDataLen = P_LenB(StrAryInString(i))

                    If intDataLen <= LenMax Then
                        '文字数ＭＡＸ以下なら、ローカル配列へ格納


                        tmpId_s = tmpId_s + 1
                        ReDim Preserve OutStrTbl(tmpId_s)
                        OutStrTbl(tmpId_s) = StrAryInString(i)

                    Else
                        '文字数ＭＡＸを超える場合

                        '予約文字数以下になるまでループ
                        blnFlg = False
                        Dim strtmpData As String
                        strtmpData = StrAryInString(i)
                        While blnFlg = False
                            '文字数オーバー時
                            tmpId_s = tmpId_s + 1
                            ReDim Preserve OutStrTbl(tmpId_s)
                            OutStrTbl(tmpId_s) = P_GetStringLeftBandAmari(strtmpData, LenMax, strtmpData)

                            '残りのデータがない場合は終了
                            If strtmpData = "" Then
                                blnFlg = True
                            End If
                        End While
                    End If

                Next

                ' Accepts 8pt when the wrap fits within nine lines.
                If StrIncludeChar >= tmpId_s Then
                    '行数が収まるならフォント8を設定
                    TextSize = 8
                Else
                    ' Fourth attempt at 7pt.
                    LenMax = 74     'TextSize=7
                    StrIncludeChar = 10  'TextSize=7の時行数

                    '配列へ格納する値を一旦待避
                    tmpId_s = 0
                    ReDim OutStrTbl(tmpId_s)
                    For i = 0 To UBound(StrAryInString)
                        Dim intDataLen As Long
                        '文字数をカウント
                        intDataLen = P_LenB(StrAryInString(i))

                        If intDataLen <= LenMax Then
                            '文字数ＭＡＸ以下なら、ローカル配列へ格納


                            tmpId_s = tmpId_s + 1
                            ReDim Preserve OutStrTbl(tmpId_s)
                            OutStrTbl(tmpId_s) = StrAryInString(i)

                        Else
                            '文字数ＭＡＸを超える場合

                            '予約文字数以下になるまでループ
                            blnFlg = False
                            Dim strtmpData As String
                            strtmpData = StrAryInString(i)
                            While blnFlg = False
                                '文字数オーバー時
                                tmpId_s = tmpId_s + 1
                                ReDim Preserve OutStrTbl(tmpId_s)
                                OutStrTbl(tmpId_s) = P_GetStringLeftBandAmari(strtmpData, LenMax, strtmpData)

                                '残りのデータがない場合は終了
                                If strtmpData = "" Then
                                    blnFlg = True
                                End If
                            End While
                        End If

                    Next

                    ' Accepts 7pt when the wrap fits within ten lines.
                    If StrIncludeChar >= tmpId_s Then
                        '行数が収まるならフォント7を設定
                        TextSize = 7
                    Else

                        ' Last tier. Its line budget of 12 is set but never compared, so 6pt is
                        ' returned even if more lines result.
                        LenMax = 86     'TextSize=6
                        StrIncludeChar = 12  'TextSize=6の時行数

                        '配列へ格納する値を一旦待避
                        tmpId_s = 0
                        ' The final wrap at 86 units is left in OutStrTbl for the caller.
                        ReDim OutStrTbl(tmpId_s)
                        For i = 0 To UBound(StrAryInString)
                            Dim intDataLen As Long
                            '文字数をカウント
                            intDataLen = P_LenB(StrAryInString(i))

                            If intDataLen <= LenMax Then
                                '文字数ＭＡＸ以下なら、ローカル配列へ格納


                                tmpId_s = tmpId_s + 1
                                ReDim Preserve OutStrTbl(tmpId_s)
                                OutStrTbl(tmpId_s) = StrAryInString(i)

                            Else
                                '文字数ＭＡＸを超える場合

                                '予約文字数以下になるまでループ
                                blnFlg = False
                                Dim strtmpData As String
                                strtmpData = StrAryInString(i)
                                While blnFlg = False
                                    '文字数オーバー時
                                    tmpId_s = tmpId_s + 1
                                    ReDim Preserve OutStrTbl(tmpId_s)
                                    OutStrTbl(tmpId_s) = P_GetStringLeftBandAmari(strtmpData, LenMax, strtmpData)

                                    '残りのデータがない場合は終了
                                    If strtmpData = "" Then
                                        blnFlg = True
                                    End If
                                End While
                            End If

                        Next

                        'フォント6を設定
                        TextSize = 6


                    End If

                End If
            End If
        End If
        ' The caller uses this size to build the label font that displays the returned lines.
        Return TextSize
    End Function

End Class
