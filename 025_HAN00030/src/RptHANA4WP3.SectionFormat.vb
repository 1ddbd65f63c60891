' Formats three sections of this ActiveReports report: the page footer, each detail row and the
' first group footer. The page footer fills its bottom block and totals on the last page only, and
' shows a "continued" marker on every other page. For paper types 11–13 and 31–33, it replaces
' that block on page 1 with the notes text. P_NoteEditString wraps the notes and picks the largest
' font size from 10 down to 6 at which the wrapped rows fit. The detail handler shades rows
' alternately using the shared counter ObjIntLineCnt. Option Strict Off is relied on, for example
' where objBaseKwd is a String holding numbers.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    '''  Page Footer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        Dim strTmp As String                    'テンポラリテキスト　2009-08-11

        Dim Cnt As Integer                      '汎用カウンタ　2009-08-11
        Dim intNoteSize As Integer              '下欄印字サイズ　2009-08-11
        Dim strNoteString() As String           '下欄加工データ用　2009-08-11

        '各帳票パターンによる作成・・・2009/02/27
        If (txtPagesPH.Value = txtMaxPagesPH.Value) Then
            ' The page field matching the max-pages field marks the last page. Only that page
            ' receives the transfer lines, memos and real totals.
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            strTmp = ""
            '振込先行第1
            If Trim(txtFurikomi1.Value & "") <> "" Then
                If strTmp = "" Then
                    strTmp = txtFurikomi1.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtFurikomi1.Value
                End If
            End If
            '振込先行第2
            If Trim(txtFurikomi2.Value & "") <> "" Then
                If strTmp = "" Then
                    strTmp = txtFurikomi2.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtFurikomi2.Value
                End If
            End If
            '振込先行第3
            If Trim(txtFurikomi3.Value & "") <> "" Then
                If strTmp = "" Then
                    strTmp = txtFurikomi3.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtFurikomi3.Value
                End If
            End If
            '振込先行第4
            If Trim(txtFurikomi4.Value & "") <> "" Then
                If strTmp = "" Then
                    strTmp = txtFurikomi4.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtFurikomi4.Value
                End If
            End If
            '振込先行第5
            If Trim(txtFurikomi5.Value & "") <> "" Then
                If strTmp = "" Then
                    strTmp = txtFurikomi5.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtFurikomi5.Value
                End If
            End If

            '余白メモ欄１　2008.12.04　新規追加　***************************************************
            '（2011年3月時点において、余白メモが２行目以降の利用分については使用予定なし）　2011.03.02
            '*******************************************************************************
            If Trim(txtYobiMemo1.Value & "") <> "" Then
                ' Memo 1 does not join strTmp. It fills the deposit amount field, and its caption
                ' is set only when the memo is present, so a blank memo clears both together.
                txtTotalNyukinGaku.Text = txtYobiMemo1.Value & ""
                lblTotalNyukinGaku.Text = "既入金額"
            Else
                txtTotalNyukinGaku.Text = ""
                lblTotalNyukinGaku.Text = ""
            End If

            '余白欄Ａ　2009.09.17　新規追加
            '（2011年3月時点において、余白メモAが２行目以降の利用分については使用予定なし）　2011.03.02
            '*******************************************************************************
            If Trim(txtYobiMemoA.Value & "") <> "" Then
                ' Memo A is appended after the five transfer lines, so it always prints as the
                ' last row of the block.
                If strTmp = "" Then
                    strTmp = txtYobiMemoA.Value & ""
                Else
                    strTmp = strTmp & vbCrLf & txtYobiMemoA.Value
                End If
            End If

            ' The label is assigned once, after every part has been gathered.
            lblFurikomiInfo.Text = strTmp

            ' The visible total fields are copies of the hidden source fields. Other pages blank
            ' them instead.
            txtKazeiTotalView.Value = txtKazeiTotal.Value
            txtHikazeiTotalView.Value = txtHikazeiTotal.Value
            txtTotalMoneyView.Value = txtTotalMoney.Value               '前項目の末尾に追加　2008.11.27　受注
            txtShohizeiMoneyView.Value = txtShohizeiMoney.Value         '前項目の末尾に追加　2008.11.27　受注

        Else
            ' On a non-last page, the block holds only two line breaks, and the total field shows
            ' the "next page" text in place of an amount.
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            lblFurikomiInfo.Text = vbCrLf & vbCrLf
            txtKazeiTotalView.Value = ""
            txtHikazeiTotalView.Value = ""
            txtTotalMoneyView.Value = "次ページへ"
            txtShohizeiMoneyView.Value = ""
            '余白欄Ａ　帳票最終ページ以外はクリア　2009.09.17
            txtTotalNyukinGaku.Text = ""
            lblTotalNyukinGaku.Text = ""
        End If
        ' The tax note is copied on every page, whichever branch ran above.
        lblFooterTaxInfo.Text = txtTaxInfo.Value
        ' Paper types come in groups of three codes. Each group chooses the caption of the total
        ' amount, and any other code leaves that caption empty.
        Select Case ObjIntPaperType
            Case 11, 12, 13
                ' This discards the transfer text built above. For these codes, the block shows
                ' the notes on page 1 and nothing on later pages.
                lblTotalMoneyInfo.Text = "御見積金額"
                '見積書のみ「摘要欄」を下欄に印字
                lblFurikomiInfo.Text = ""
                If Trim(txtPagesPH.Value & "") = "1" Then
                    '備考欄の変更に伴う品名連の禁則処理の判断ロジック　2009-08-11
                    ReDim strNoteString(0)
                    intNoteSize = P_NoteEditString(txtNotes.Value & "", strNoteString)   '備考の編集

                    ' Rows start at index 1 because element 0 is always left empty. A vbCrLf goes
                    ' between rows but not after the last one, so notes "A" and "B" print as "A" &
                    ' vbCrLf & "B". If the array holds only element 0, the loop runs zero times.
                    For Cnt = 1 To UBound(strNoteString)         '配列の２番目から順に配列の要素数分処理
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & strNoteString(Cnt)
                        If Cnt < UBound(strNoteString) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbCrLf
                        End If
                    Next   'NEXTのところに来たら上に戻る
                    ' The size returned by P_NoteEditString, from 10 down to 6, shrinks the font
                    ' so the wrapped rows fit the block.
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", intNoteSize, System.Drawing.FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left     'テキストを左寄せに指定
                Else
                    lblFurikomiInfo.Text = ""
                End If

            Case 21, 22, 23
                ' Paper types 21–23 only set the caption, so the transfer text built above stays
                ' visible.
                lblTotalMoneyInfo.Text = "御請求金額"
            Case 31, 32, 33
                ' Same notes handling as codes 11–13: it overwrites the block on page 1 and clears
                ' it elsewhere.
                lblTotalMoneyInfo.Text = "今回納品額"
                '納品書のみ「摘要欄」を下欄に印字
                lblFurikomiInfo.Text = ""
                If Trim(txtPagesPH.Value & "") = "1" Then
                    '備考欄の変更に伴う品名連の禁則処理の判断ロジック　2009-08-11
                    ReDim strNoteString(0)
                    intNoteSize = P_NoteEditString(txtNotes.Value & "", strNoteString)   '備考の編集

                    For Cnt = 1 To UBound(strNoteString)         '配列の２番目から順に配列の要素数分処理
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & strNoteString(Cnt)
                        If Cnt < UBound(strNoteString) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbCrLf
                        End If
                    Next   'NEXTのところに来たら上に戻る
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", intNoteSize, System.Drawing.FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left     'テキストを左寄せに指定
                Else
                    lblFurikomiInfo.Text = ""
                End If
            Case Else
                lblTotalMoneyInfo.Text = ""
        End Select

        '評価版使用時「評価版使用中」をプリントアウトする
        If PubBlnDemo = True Then
            ' PubBlnDemo is a shared flag. When it is set, the label is shown at a fixed position
            ' and size in the report's layout units.
            labelHyoukabanInfoPF.Visible = True
            labelHyoukabanInfoPF.Top = 0.1
            labelHyoukabanInfoPF.Left = 0.1
            labelHyoukabanInfoPF.Width = 6.7
            labelHyoukabanInfoPF.Height = 0.9
        Else
            labelHyoukabanInfoPF.Visible = False
        End If

    End Sub

    '明細行の背景色を交互に設定する。
    Private Sub Detail_Format(ByVal sender As Object, ByVal eArgs As EventArgs) Handles Detail.Format
        ' The counter is increased before the test, and nothing in this file resets it. When
        ' P_GetNumJudgeGusuKisu returns 1 the row is white; any other result gives Gainsboro, so
        ' adjacent rows alternate.
        ObjIntLineCnt = ObjIntLineCnt + 1

        If P_GetNumJudgeGusuKisu(ObjIntLineCnt) = 1 Then
            txtNaiyo.BackColor = System.Drawing.Color.White
            txtSuryo.BackColor = System.Drawing.Color.White
            txtPrice.BackColor = System.Drawing.Color.White
            txtLineTotalMoney.BackColor = System.Drawing.Color.White
            txtTax.BackColor = System.Drawing.Color.White
        Else
            txtNaiyo.BackColor = System.Drawing.Color.Gainsboro
            txtSuryo.BackColor = System.Drawing.Color.Gainsboro
            txtPrice.BackColor = System.Drawing.Color.Gainsboro
            txtLineTotalMoney.BackColor = System.Drawing.Color.Gainsboro
            txtTax.BackColor = System.Drawing.Color.Gainsboro
        End If

    End Sub

    'G/F1
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal eArgs As EventArgs) Handles GroupFooter1.Format
        ' The same fixed note about taxable marks is set on every group footer.
        lblTaxInfo.Text = "※［税］の * 印は課税対象です。"
    End Sub

    ''' <summary>
    ''' 基本情報編集　2008.09.22
    ''' </summary>
    ''' <param name="InString">原文</param>
    ''' <param name="OutStrTbl">配列</param>
    ''' <returns>印字フォントサイズ</returns>
    ''' <remarks></remarks>
    Private Function P_NoteEditString(ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        ' Splits the notes at CR and wraps each line by byte width. It tries (width, max rows,
        ' font size) tiers of (52, 7, 10), (57, 8, 9), (65, 9, 8) and (74, 10, 7), keeping the
        ' first tier whose row count fits. Otherwise it uses width 86 at size 6 with no row check.
        ' Rows go into OutStrTbl(1..OutCount).
        Dim OutCount As Integer                                 ' out用カウンター
        Dim objWKStr As String                                  '加工文字列保存
        Dim boolFlgEnd As Boolean                               '終了フラグ
        Dim intLoop As Integer                                  'ループカウンタ
        Dim sngWkKwd() As String                                '加工データ保存
        Dim lngDataCount As Integer                             '編集対象データ数
        Dim objBaseKwd As String                                'パラメタセット版')
        Dim sngResultDataCount As Integer                       '編集後データ数
        Dim SngResultFontSize As Integer = 10                   '変数がわからないために追加済み  2012/11/08

        ReDim OutStrTbl(0)
        ' For blank input, the function returns size 10 with only an empty element 0, so the
        ' caller's loop adds no rows.
        If Trim(InString & "") = "" Then
            Return (10)
        End If

        ' Splitting at CR leaves the LF of each CRLF at the start of the next piece, and the
        ' replaces strip it. "A" & vbCrLf & "B" becomes "A" and "B". A lone LF is removed without
        ' splitting, which joins the text on both sides into one line.
        sngWkKwd = InString.Split(CChar(vbCr))
        For intLoop = 0 To UBound(sngWkKwd)
            sngWkKwd(intLoop) = sngWkKwd(intLoop).Replace(vbCr, "")
            sngWkKwd(intLoop) = sngWkKwd(intLoop).Replace(vbLf, "")
        Next
        lngDataCount = UBound(sngWkKwd) + 1

        ' objBaseKwd is a String holding the width, so CLng converts it for each comparison.
        ' Widths are measured with P_LenB.
        objBaseKwd = 52
        sngResultDataCount = 7

        OutCount = 0
        ReDim OutStrTbl(OutCount)
        For intLoop = 0 To UBound(sngWkKwd)
            ' A line that fits takes one row as it is, and an empty line still takes a row.
            If P_LenB(sngWkKwd(intLoop)) <= CLng(objBaseKwd) Then
                OutCount = OutCount + 1
                ReDim Preserve OutStrTbl(OutCount)
                OutStrTbl(OutCount) = sngWkKwd(intLoop)
            Else
                boolFlgEnd = False
                ' P_GetStringLeftBandAmari returns the leading part that fits the width. The loop
                ' ends only when the call leaves objWKStr empty, so it depends on the remainder
                ' coming back through the third argument.
                objWKStr = sngWkKwd(intLoop)
                Do Until boolFlgEnd
                    OutCount = OutCount + 1
                    ReDim Preserve OutStrTbl(OutCount)
                    OutStrTbl(OutCount) = P_GetStringLeftBandAmari(objWKStr, objBaseKwd, objWKStr)
                    If objWKStr = "" Then
                        boolFlgEnd = True
                    End If
                Loop
            End If
        Next

        ' Here the first tier wins. For example, 8 wrapped rows exceed 7, so the next tier retries
        ' at width 57 with an 8-row limit.
        If sngResultDataCount >= OutCount Then
            SngResultFontSize = 10
        Else
            objBaseKwd = 57
            sngResultDataCount = 8

            ' Each retry rebuilds OutStrTbl from scratch from the already cleaned lines, so no
            ' rows from a failed tier remain.
            OutCount = 0
            ReDim OutStrTbl(OutCount)
            For intLoop = 0 To UBound(sngWkKwd)
                If P_LenB(sngWkKwd(intLoop)) <= CLng(objBaseKwd) Then
                    OutCount = OutCount + 1
                    ReDim Preserve OutStrTbl(OutCount)
                    OutStrTbl(OutCount) = sngWkKwd(intLoop)
                Else
                    boolFlgEnd = False
                    objWKStr = sngWkKwd(intLoop)
                    Do Until boolFlgEnd
                        OutCount = OutCount + 1
                        ReDim Preserve OutStrTbl(OutCount)
                        OutStrTbl(OutCount) = P_GetStringLeftBandAmari(objWKStr, objBaseKwd, objWKStr)
                        If objWKStr = "" Then
                            boolFlgEnd = True
                        End If
                    Loop
                End If
            Next

            ' Fitting within 8 rows at width 57 gives size 9.
            If sngResultDataCount >= OutCount Then
                SngResultFontSize = 9
            Else
                objBaseKwd = 65
                sngResultDataCount = 9

                OutCount = 0
                ReDim OutStrTbl(OutCount)
                For intLoop = 0 To UBound(sngWkKwd)
                    If P_LenB(sngWkKwd(intLoop)) <= CLng(objBaseKwd) Then
                        OutCount = OutCount + 1
                        ReDim Preserve OutStrTbl(OutCount)
                        OutStrTbl(OutCount) = sngWkKwd(intLoop)
                    Else
                        boolFlgEnd = False
                        objWKStr = sngWkKwd(intLoop)
                        Do Until boolFlgEnd
                            OutCount = OutCount + 1
                            ReDim Preserve OutStrTbl(OutCount)
                            OutStrTbl(OutCount) = P_GetStringLeftBandAmari(objWKStr, objBaseKwd, objWKStr)
                            If objWKStr = "" Then
                                boolFlgEnd = True
                            End If
                        Loop
                    End If
                Next

                ' Fitting within 9 rows at width 65 gives size 8.
                If sngResultDataCount >= OutCount Then
                    SngResultFontSize = 8
                Else
                    objBaseKwd = 74
                    sngResultDataCount = 10

                    OutCount = 0
                    ReDim OutStrTbl(OutCount)
                    For intLoop = 0 To UBound(sngWkKwd)
                        If P_LenB(sngWkKwd(intLoop)) <= CLng(objBaseKwd) Then
                            OutCount = OutCount + 1
                            ReDim Preserve OutStrTbl(OutCount)
                            OutStrTbl(OutCount) = sngWkKwd(intLoop)
                        Else
                            boolFlgEnd = False
                            objWKStr = sngWkKwd(intLoop)
                            Do Until boolFlgEnd
                                OutCount = OutCount + 1
                                ReDim Preserve OutStrTbl(OutCount)
                                OutStrTbl(OutCount) = P_GetStringLeftBandAmari(objWKStr, objBaseKwd, objWKStr)
                                If objWKStr = "" Then
                                    boolFlgEnd = True
                                End If
                            Loop
                        End If
                    Next

                    ' Fitting within 10 rows at width 74 gives size 7.
                    If sngResultDataCount >= OutCount Then
                        SngResultFontSize = 7
                    Else
                        objBaseKwd = 86
                        sngResultDataCount = 12

                        OutCount = 0
                        ReDim OutStrTbl(OutCount)
                        For intLoop = 0 To UBound(sngWkKwd)
                            If P_LenB(sngWkKwd(intLoop)) <= CLng(objBaseKwd) Then
                                OutCount = OutCount + 1
                                ReDim Preserve OutStrTbl(OutCount)
                                OutStrTbl(OutCount) = sngWkKwd(intLoop)
                            Else
                                boolFlgEnd = False
                                objWKStr = sngWkKwd(intLoop)
                                Do Until boolFlgEnd
                                    OutCount = OutCount + 1
                                    ReDim Preserve OutStrTbl(OutCount)
                                    OutStrTbl(OutCount) = P_GetStringLeftBandAmari(objWKStr, objBaseKwd, objWKStr)
                                    If objWKStr = "" Then
                                        boolFlgEnd = True
                                    End If
                                Loop
                            End If
                        Next

                        ' The last tier has no row check, so its result may exceed 12 rows, and
                        ' size 6 is returned regardless.
                        SngResultFontSize = 6
                    End If
                End If
            End If
        End If

        Return (SngResultFontSize)

    End Function

End Class
