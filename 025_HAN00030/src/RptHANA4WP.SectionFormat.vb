' Formats the sections of an ActiveReports document as each one renders. Every detail row gets a
' background color from a running row counter, and the group footer gets a fixed tax note. The
' page footer shows the real totals and the text built from the txtFurikomi and txtYobiMemoA
' fields only when the page number equals the page count; earlier pages get blanks and a next-page
' marker. Afterwards ObjIntPaperType picks the total caption, and for types 12 and 32 the footer
' text is replaced on page 1 by txtNotes, which P_NoteEditString wraps into lines and pairs with a
' font size.
Partial Public Class RptHANA4WP
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Order matters: the last-page block builds lblFurikomiInfo first, then the paper-type Select
    ''' can overwrite its text, alignment and font, so type 22 keeps the built text while 12 and 32
    ''' replace it.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        Dim strWork As String
        ' Only when the page counter equals the total-pages field do the real totals and footer
        ' text appear; on page 2 of 3, for example, the Else branch runs instead.
        If txtPagesPH.Value = txtMaxPagesPH.Value Then '2015.07.21 全ページ時
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            strWork = ""
            ' Each txtFurikomi field is added only if non-blank after Trim, so blank fields leave
            ' no empty lines; the first kept value starts strWork and later ones are joined with
            ' vbNewLine. If field 1 is blank and fields 2 and 3 are filled, the result is two
            ' lines. Appending "" turns a Nothing value into an empty string before CStr.
            If Trim$(CStr(txtFurikomi1.Value & "")) <> "" Then
                If strWork = "" Then
                    strWork = CStr(txtFurikomi1.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtFurikomi1.Value
                End If
            End If
            If Trim$(CStr(txtFurikomi2.Value & "")) <> "" Then
                If strWork = "" Then
                    strWork = CStr(txtFurikomi2.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtFurikomi2.Value
                End If
            End If
            If Trim$(CStr(txtFurikomi3.Value & "")) <> "" Then
                If strWork = "" Then
                    strWork = CStr(txtFurikomi3.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtFurikomi3.Value
                End If
            End If
            If Trim$(CStr(txtFurikomi4.Value & "")) <> "" Then
                If strWork = "" Then
                    strWork = CStr(txtFurikomi4.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtFurikomi4.Value
                End If
            End If
            If Trim$(CStr(txtFurikomi5.Value & "")) <> "" Then
                If strWork = "" Then
                    strWork = CStr(txtFurikomi5.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtFurikomi5.Value
                End If
            End If

            ' 2017.08.18 既入金 ST
            If Trim$(CStr(txtYobiMemo1.Value & "")) <> "" Then
                ' A non-blank txtYobiMemo1 is shown as-is as the amount, with its caption, and
                ' LineTotalV runs from 0.4 to 1.0; otherwise both are blanked and the line runs
                ' from 0.6 to 1.0.
                txtTotalNyukinGaku.Text = CStr(txtYobiMemo1.Value & "")
                lblTotalNyukinGaku.Text = "既入金額"
                lblTotalNyukinGaku.Visible = True
                LineTotalV.Y1 = 0.4F
                LineTotalV.Y2 = 1.0F
            Else
                txtTotalNyukinGaku.Text = ""
                lblTotalNyukinGaku.Text = ""
                lblTotalNyukinGaku.Visible = False
                LineTotalV.Y1 = 0.6F
                LineTotalV.Y2 = 1.0F
            End If
            ' 2017.08.18 既入金 ED

            If Trim$(CStr(txtYobiMemoA.Value & "")) <> "" Then 'インボイス番号 2015.10.15
                ' txtYobiMemoA is appended last, after the txtFurikomi lines, with the same
                ' skip-if-blank rule.
                If strWork = "" Then
                    strWork = CStr(txtYobiMemoA.Value & "")
                Else
                    strWork = strWork & vbNewLine & txtYobiMemoA.Value
                End If
            End If
            ' Assigned even when strWork is empty, so text from an earlier page does not carry
            ' over.
            lblFurikomiInfo.Text = strWork
            ' The hidden totals are copied into the visible View fields only in this branch, so
            ' those fields stay blank on earlier pages.
            txtBuhinMoneyTotalView.Value = txtBuhinMoneyTotal.Value
            txtGijutsuMoneyTotalView.Value = txtGijutsuMoneyTotal.Value
            txtShohiyoMoneyTotalView.Value = txtShohiyoMoneyTotal.Value
            txtKazeiTotalView.Value = txtKazeiTotal.Value
            txtHikazeiTotalView.Value = txtHikazeiTotal.Value
            txtTotalMoneyView.Value = txtTotalMoney.Value
            txtShohizeiMoneyView.Value = txtShohizeiMoney.Value
        Else
            '2015.07.21 全ページ以外
            ' 2017.08.18 既入金 ST
            txtTotalNyukinGaku.Text = ""
            ' Same hidden state as the blank-memo case on the last page, so LineTotalV always runs
            ' from 0.6 to 1.0 before the last page.
            lblTotalNyukinGaku.Text = ""
            lblTotalNyukinGaku.Visible = False
            LineTotalV.Y1 = 0.6F
            LineTotalV.Y2 = 1.0F
            ' 2017.08.18 既入金 ED


            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            ' Pages before the last get two blank lines, right-aligned, in lblFurikomiInfo, and
            ' only txtTotalMoneyView shows the 次ページへ marker; the other totals are emptied.
            lblFurikomiInfo.Text = vbNewLine & vbNewLine
            txtBuhinMoneyTotalView.Value = ""
            txtGijutsuMoneyTotalView.Value = ""
            txtShohiyoMoneyTotalView.Value = ""
            txtKazeiTotalView.Value = ""
            txtHikazeiTotalView.Value = ""
            txtTotalMoneyView.Value = "次ページへ"
            txtShohizeiMoneyView.Value = ""
        End If
        ' Set on every page, outside the last-page test.
        lblFooterTaxInfo.Text = CStr(txtTaxInfo.Value)

        ' Type 22 keeps the text built above. Types 12 and 32 discard it and refill it from
        ' txtNotes on page 1 only. Any other type blanks the caption but leaves the built text in
        ' place.
        Select Case ObjIntPaperType
            Case 12 '見積書(12)
                lblTotalMoneyInfo.Text = "御見積金額"
                lblFurikomiInfo.Text = ""
                ' The page test is a trimmed string comparison with "1", so only the first page
                ' shows notes; the other pages of this type end with empty text.
                If Trim$(CStr(txtPagesPH.Value & "")) = "1" Then
                    Dim strOutString() As String
                    ReDim strOutString(0)
                    Dim intFontSize As Integer
                    ' P_NoteEditString fills strOutString from index 1 and returns a font size;
                    ' index 0 is never filled, so the loop starts at 1. It puts vbNewLine between
                    ' entries but not after the last. Empty notes leave UBound at 0, so nothing is
                    ' added.
                    intFontSize = P_NoteEditString(CStr(txtNotes.Value & ""), strOutString)
                    Dim intIndex As Integer
                    For intIndex = 1 To UBound(strOutString)
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & strOutString(intIndex)
                        If intIndex < UBound(strOutString) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbNewLine
                        End If
                    Next intIndex
                    ' The font changes only on page 1 for this type, using the returned size;
                    ' eight short note lines, for example, give size 8.
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", intFontSize, System.Drawing.FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    lblFurikomiInfo.Text = ""
                End If
            Case 22 '請求書(22)
                lblTotalMoneyInfo.Text = "御請求金額"
            Case 32 '納品書(32)
                lblTotalMoneyInfo.Text = "今回納品額"
                lblFurikomiInfo.Text = ""
                ' Same page-1 note layout as type 12, with its own caption.
                If Trim$(CStr(txtPagesPH.Value & "")) = "1" Then
                    Dim strOutString() As String
                    ReDim strOutString(0)
                    Dim intFontSize As Integer
                    intFontSize = P_NoteEditString(CStr(txtNotes.Value & ""), strOutString)
                    Dim intIndex As Integer
                    For intIndex = 1 To UBound(strOutString)
                        lblFurikomiInfo.Text = lblFurikomiInfo.Text & strOutString(intIndex)
                        If intIndex < UBound(strOutString) Then
                            lblFurikomiInfo.Text = lblFurikomiInfo.Text & vbNewLine
                        End If
                    Next intIndex
                    lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", intFontSize, System.Drawing.FontStyle.Regular)
                    lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    lblFurikomiInfo.Text = ""
                End If
            Case Else
                lblTotalMoneyInfo.Text = ""
        End Select

        ' With the demo flag set, the overlay label is shown at 0.1, 0.1 with size 6 by 0.8;
        ' otherwise it is hidden on each page.
        If ComMjVariable.PubBlnDemo Then
            labelHyoukabanInfoPF.Visible = True
            labelHyoukabanInfoPF.Top = 1 / 10
            labelHyoukabanInfoPF.Left = 1 / 10
            labelHyoukabanInfoPF.Width = 6
            labelHyoukabanInfoPF.Height = 0.8
        Else
            labelHyoukabanInfoPF.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Counts every formatted detail row in ObjIntLineCnt. Rows for which P_GetNumJudgeGusuKisu
    ''' returns 1 get a white background on the six columns, and all other rows get Gainsboro. The
    ''' counter is not reset in this handler, so the color follows the running count.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ObjIntLineCnt = ObjIntLineCnt + 1
        If MjComStringProc.P_GetNumJudgeGusuKisu(ObjIntLineCnt) = 1 Then ' 2015.06.20明細ボディ列
            txtNaiyo.BackColor = Color.White
            txtSuryo.BackColor = Color.White
            txtBuhinMoney.BackColor = Color.White
            txtGijutsuMoney.BackColor = Color.White
            txtShohiyoMoney.BackColor = Color.White
            txtTax.BackColor = Color.White
        Else
            txtNaiyo.BackColor = Color.Gainsboro
            txtSuryo.BackColor = Color.Gainsboro
            txtBuhinMoney.BackColor = Color.Gainsboro
            txtGijutsuMoney.BackColor = Color.Gainsboro
            txtShohiyoMoney.BackColor = Color.Gainsboro
            txtTax.BackColor = Color.Gainsboro
        End If

    End Sub
    ''' <summary>
    ''' Sets the same fixed tax note each time the group footer formats.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        lblTaxInfo.Text = "※［税］の * 印は課税対象です。"
    End Sub

    ''' <summary>
    ''' Tries widths 43, 48, 54, 62 and 72 in turn, with IntFontSize as the line cap for each try (6
    ''' to 10). The first try whose line count k fits the cap returns 10, 9, 8 or 7. The 72 try
    ''' returns 6 without any check. Example: eight short lines give 8 &gt; 6, then 8 &gt; 7, then 8
    ''' &lt;= 8, so it returns 8 with eight entries.
    ''' </summary>
    Private Function P_NoteEditString(ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        'InString:編集対象文字列
        'OutStrTbl:編集後文字列格納用配列
        '戻り値: Integer であれば復帰コード, 文字列サイズ設定値
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer '出力文字列配列カウンタ用
        Dim wn_counter As Integer '汎用カウンタ
        Dim StrLeng As Long '文字列のサイズ
        Dim SbjStrLeng As String 'サイズ検査用変数
        Dim EndFlg As Boolean
        Dim SbjStr As String 'サイズ検査中の文字列値
        Dim StrTb() As String '文字列配列用文字列カウンタ用
        Dim LineCount As Integer '行数取得用

        Dim IntFontSize As Integer
        ' Empty or blank input returns 10, with OutStrTbl holding only an empty index 0.
        P_NoteEditString = 10

        ReDim OutStrTbl(0)

        '空文字指定判定
        If Trim$(InString & "") = "" Then Exit Function
        '改行文字で分割する
        StrTb = InString.Split(Microsoft.VisualBasic.vbCrLf)

        'Split後の配列値に\r\nがある場合削除処理をする
        For wn_counter = 0 To UBound(StrTb)
            ' Strips any CR or LF left in a piece after Split, so the lengths measured by P_LenB
            ' exclude line-break characters.
            StrTb(wn_counter) = StrTb(wn_counter).Replace(Microsoft.VisualBasic.vbCr, "")
            StrTb(wn_counter) = StrTb(wn_counter).Replace(Microsoft.VisualBasic.vbLf, "")
        Next

        '行数取得する
        LineCount = UBound(StrTb) + 1

        'サイズ設定している 43文字
        SbjStrLeng = CStr(43)
        ' Here IntFontSize is the line limit for this width, not the size that is returned.
        IntFontSize = 6
        k = 0
        ' Each try resets OutStrTbl to one slot and k to 0, so entries from a failed try don't
        ' remain and UBound(OutStrTbl) equals k afterwards.
        ReDim OutStrTbl(k)
        For i = 0 To UBound(StrTb)
            ' A line whose P_LenB is within the width is kept whole as one entry; a longer line is
            ' split into as many entries as needed.
            StrLeng = MjComStringProc.P_LenB(StrTb(i))
            If StrLeng <= CLng(SbjStrLeng) Then
                'サイズより小さい場合そのまま採用
                k += 1
                ReDim Preserve OutStrTbl(k)
                OutStrTbl(k) = StrTb(i)
            Else
                'サイズより大きい場合分割して採用
                EndFlg = False
                SbjStr = StrTb(i)
                Do Until EndFlg
                    k += 1
                    ReDim Preserve OutStrTbl(k)
                    ' The loop relies on P_GetStringLeftBandAmari returning the next chunk and
                    ' writing the remainder back into SbjStr; it ends only once SbjStr is empty.
                    OutStrTbl(k) = MjComStringProc.P_GetStringLeftBandAmari(SbjStr, CInt(SbjStrLeng), SbjStr)
                    If SbjStr = "" Then
                        EndFlg = True
                    End If
                Loop
            End If
        Next

        '行数比較
        If IntFontSize >= k Then
            'OutStrTblに設定したk数が採用行数以内ならば採用
            P_NoteEditString = 10
            ' k counts output lines, so five lines each within 43 give k = 5 <= 6 and size 10.
            Exit Function
        End If

        'サイズ設定している 48文字
        SbjStrLeng = CStr(48)
        ' Second try, width 48 with a 7-line cap; returns 9 if the lines fit.
        IntFontSize = 7
        k = 0
        ReDim OutStrTbl(k)
        For i = 0 To UBound(StrTb)
            StrLeng = MjComStringProc.P_LenB(StrTb(i))
            If StrLeng <= CLng(SbjStrLeng) Then
                'サイズより小さい場合そのまま採用
                k += 1
                ReDim Preserve OutStrTbl(k)
                OutStrTbl(k) = StrTb(i)
            Else
                'サイズより大きい場合分割して採用
                EndFlg = False
                SbjStr = StrTb(i)
                Do Until EndFlg
                    k += 1
                    ReDim Preserve OutStrTbl(k)
                    OutStrTbl(k) = MjComStringProc.P_GetStringLeftBandAmari(SbjStr, CInt(SbjStrLeng), SbjStr)
                    If SbjStr = "" Then
                        EndFlg = True
                    End If
                Loop
            End If
        Next

        '行数比較
        If IntFontSize >= k Then
            'OutStrTblに設定したk数が採用行数以内ならば採用
            P_NoteEditString = 9
            Exit Function
        End If

        'サイズ設定している 54文字
        SbjStrLeng = CStr(54)
        ' Third try, width 54 with an 8-line cap; returns 8 if the lines fit.
        IntFontSize = 8
        k = 0
        ReDim OutStrTbl(k)
        For i = 0 To UBound(StrTb)
            StrLeng = MjComStringProc.P_LenB(StrTb(i))
            If StrLeng <= CLng(SbjStrLeng) Then
                'サイズより小さい場合そのまま採用
                k += 1
                ReDim Preserve OutStrTbl(k)
                OutStrTbl(k) = StrTb(i)
            Else
                'サイズより大きい場合分割して採用
                EndFlg = False
                SbjStr = StrTb(i)
                Do Until EndFlg
                    k += 1
                    ReDim Preserve OutStrTbl(k)
                    OutStrTbl(k) = MjComStringProc.P_GetStringLeftBandAmari(SbjStr, CInt(SbjStrLeng), SbjStr)
                    If SbjStr = "" Then
                        EndFlg = True
                    End If
                Loop
            End If
        Next

        '行数比較
        If IntFontSize >= k Then
            'OutStrTblに設定したk数が採用行数以内ならば採用
            P_NoteEditString = 8
            Exit Function
        End If

        'サイズ設定している 62文字
        SbjStrLeng = CStr(62)
        ' Fourth try, width 62 with a 9-line cap; returns 7 if the lines fit.
        IntFontSize = 9
        k = 0
        ReDim OutStrTbl(k)
        For i = 0 To UBound(StrTb)
            StrLeng = MjComStringProc.P_LenB(StrTb(i))
            If StrLeng <= CLng(SbjStrLeng) Then
                'サイズより小さい場合そのまま採用
                k += 1
                ReDim Preserve OutStrTbl(k)
                OutStrTbl(k) = StrTb(i)
            Else
                'サイズより大きい場合分割して採用
                EndFlg = False
                SbjStr = StrTb(i)
                Do Until EndFlg
                    k += 1
                    ReDim Preserve OutStrTbl(k)
                    OutStrTbl(k) = MjComStringProc.P_GetStringLeftBandAmari(SbjStr, CInt(SbjStrLeng), SbjStr)
                    If SbjStr = "" Then
                        EndFlg = True
                    End If
                Loop
            End If
        Next

        '行数比較
        If IntFontSize >= k Then
            'OutStrTblに設定したk数が採用行数以内ならば採用
            P_NoteEditString = 7
            Exit Function
        End If

        'サイズ設定している 72文字
        SbjStrLeng = CStr(72)
        ' Final try at width 72; no count check follows, so OutStrTbl keeps this wrapping even if
        ' it has more than 10 lines.
        IntFontSize = 10
        k = 0
        ReDim OutStrTbl(k)
        For i = 0 To UBound(StrTb)
            StrLeng = MjComStringProc.P_LenB(StrTb(i))
            If StrLeng <= CLng(SbjStrLeng) Then
                'サイズより小さい場合そのまま採用
                k += 1
                ReDim Preserve OutStrTbl(k)
                OutStrTbl(k) = StrTb(i)
            Else
                'サイズより大きい場合分割して採用
                EndFlg = False
                SbjStr = StrTb(i)
                Do Until EndFlg
                    k += 1
                    ReDim Preserve OutStrTbl(k)
                    OutStrTbl(k) = MjComStringProc.P_GetStringLeftBandAmari(SbjStr, CInt(SbjStrLeng), SbjStr)
                    If SbjStr = "" Then
                        EndFlg = True
                    End If
                Loop
            End If
        Next

        ' Reached only when all four earlier tries overflowed their caps.
        P_NoteEditString = 6

    End Function

End Class
