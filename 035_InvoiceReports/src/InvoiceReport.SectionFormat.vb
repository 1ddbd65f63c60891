' Lays out the invoice report's page footer, detail rows and group footer as each section is
' formatted. Detail rows keep a row counter in ObjIntLineCnt. The counter restarts whenever the
' trimmed group-break text, kept in ObjStrGH_BrakeOld, changes, and it picks white or Gainsboro
' shading for five row cells. The demo banner is shown on each row while ComMjVariable.PubBlnDemo
' is True. The page footer fills lblFurikomiInfo only when txtPagesPH holds 1: paper types 101 and
' 104 show txtPF_Notes fitted by P_NoteEditString, which returns split lines plus a font size, and
' every other type shows the non-blank transfer and memo fields one per line.
Partial Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "メンバー定義"

#End Region

#Region "メンバ関数"
    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
    End Sub
#End Region

    ''' <summary>
    ''' The paper type decides what lblFurikomiInfo shows. The first Select builds transfer text for
    ''' every type except 101 and 104. The second Select sends every type except 101 and 104 to the
    ''' exit label, so only those two reach the note-fitting code.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Any value other than 1 takes the Else branch, which blanks the label, so the footer info
        ' text appears only when txtPagesPH is 1.
        If txtPagesPH.Value = 1 Then

            '情報 --------------------------------------------------------------------
            Select Case ObjIntPaperType
                ' Types 101 and 104 do nothing here; their label content comes from the
                ' note-fitting code further down.
                Case 101
                Case 104
                Case Else
                    ' strInfo starts empty, so the first non-blank field is taken as is and each
                    ' later one is prefixed with vbCrLf. Blank or whitespace-only fields are
                    ' skipped: Furikomi1 "A", Furikomi2 " ", Furikomi3 "B" gives "A", CRLF, "B".
                    ' Appending "" turns a Nothing Value into an empty string before Trim.
                    Dim strInfo As String = ""
                    If Not (Trim(txtFurikomi1.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtFurikomi1.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtFurikomi1.Value
                        End If
                    End If
                    If Not (Trim(txtFurikomi2.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtFurikomi2.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtFurikomi2.Value
                        End If
                    End If
                    If Not (Trim(txtFurikomi3.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtFurikomi3.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtFurikomi3.Value
                        End If
                    End If
                    If Not (Trim(txtFurikomi4.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtFurikomi4.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtFurikomi4.Value
                        End If
                    End If
                    If Not (Trim(txtFurikomi5.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtFurikomi5.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtFurikomi5.Value
                        End If
                    End If
                    If Not (Trim(txtYobiMemoA.Value & "") = "") Then
                        If strInfo = "" Then
                            strInfo = txtYobiMemoA.Value & ""
                        Else
                            strInfo = strInfo + vbCrLf & txtYobiMemoA.Value
                        End If
                    End If
                    ' For types 102, 103 and any other type except 101 and 104, this text stays as
                    ' the final label content because the next Select jumps straight to the exit
                    ' label.
                    lblFurikomiInfo.Text = strInfo
            End Select
            ' Types 101 and 104 fall through to the note fitting, while every other type jumps
            ' past it and keeps the transfer text built above.
            Select Case ObjIntPaperType
                Case 101
                Case 102, 103
                    GoTo PageFooter_Format_Exit
                Case 104
                Case Else
                    GoTo PageFooter_Format_Exit
            End Select
            ' The label is cleared first because the loop below builds its text by appending.
            lblFurikomiInfo.Text = ""
            '文字を一旦チェックしてゆとりがあればビックフォントに設定する。
            Dim ii As Integer
            Dim FontSize As Integer
            Dim TmpP_NoteEditString(0) As String
            ' TmpP_NoteEditString is replaced inside P_NoteEditString, with lines stored from
            ' index 1 and index 0 left empty. The returned value is the font size that lets those
            ' lines fit.
            FontSize = P_NoteEditString(txtPF_Notes.Value & "", TmpP_NoteEditString)
            ' Lines are joined with vbCrLf between them but not after the last one. For blank
            ' notes UBound is 0, so the loop does not run and the label stays empty at the size-10
            ' font that P_NoteEditString returns for blank input.
            For ii = 1 To UBound(TmpP_NoteEditString)
                lblFurikomiInfo.Text = lblFurikomiInfo.Text + TmpP_NoteEditString(ii)
                If ii < UBound(TmpP_NoteEditString) Then
                    lblFurikomiInfo.Text = lblFurikomiInfo.Text + vbCrLf
                End If
            Next
            ' Only this path changes the font and alignment; the transfer-text path keeps whatever
            ' the label already had.
            lblFurikomiInfo.Font = New System.Drawing.Font("ＭＳ 明朝", CSng(FontSize), System.Drawing.FontStyle.Regular)    '情報フォントの設定
            lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left           '左揃え
PageFooter_Format_Exit:
        Else
            ' Pages where txtPagesPH is not 1 get an empty info label.
            lblFurikomiInfo.Text = ""    '情報設定
        End If

    End Sub

    ''' <summary>
    ''' Runs once per detail row and relies on ObjIntLineCnt and ObjStrGH_BrakeOld keeping their
    ''' values between rows.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '<<<<< グループコントロールの初期化 >>>>>'
        'グループブレーク対象が変わったときは行カウントをリセット
        If Trim(txtDtlGhBrake.Value & "") <> ObjStrGH_BrakeOld Then
            ' A change in the trimmed break text restarts numbering, so the shading pattern begins
            ' again with each new group.
            ObjIntLineCnt = 0
            ObjStrGH_BrakeOld = Trim(txtDtlGhBrake.Value & "")
        End If

        '行数カウント
        ObjIntLineCnt = ObjIntLineCnt + 1
        '交互背景色設定
        If MjComStringProc.P_GetNumJudgeGusuKisu(Me.ObjIntLineCnt) = 1 Then
            ' The helper's result for the current count picks the colour: 1 gives white to the
            ' five cells, anything else gives Gainsboro, and the count alternates row by row
            ' within a group.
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

        'デモ文字印字判定()
        If ComMjVariable.PubBlnDemo = True Then
            ' The banner is repositioned and resized on every row while demo mode is on; otherwise
            ' it is only hidden.
            Me.labelHyoukabanInfoDtl.Visible = True
            Me.labelHyoukabanInfoDtl.Left = 0.2
            Me.labelHyoukabanInfoDtl.Top = 0.0
            Me.labelHyoukabanInfoDtl.Width = 6.6
            Me.labelHyoukabanInfoDtl.Height = 0.2
        Else
            Me.labelHyoukabanInfoDtl.Visible = False
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The same fixed tax note text is written each time the group footer is formatted.
        Me.lblTaxInfo.Text = "※税：「*」印は課税対象です。"
    End Sub

#Region "文字列編集処理"
    '機能説明
    '   変換対象の文字列データを渡して、行ごとに分割した文字列と使用するフォントサイズを返す。
    '   編集後の行が規定行数以内ならサイズが大きいフォントを選択。
    '入力:  InString            変更する文字列
    '出力:  OutStrTbl           編集後の行配列(1 から格納)
    '戻り値 Integer     フォントサイズ
    Private Function P_NoteEditString(ByVal InString As String, ByRef OutStrTbl() As String) As Integer
        ' Splits InString into display lines and wraps any line longer than the current width
        ' limit. It tries five tiers in turn until the line count fits: limit 97 with 6 lines
        ' gives size 10, 108 with 7 gives 9, 121 with 8 gives 8, 139 with 10 gives 7, and 162 with
        ' no line check gives 6.
        Dim SyouriOK As Boolean            ' 処理終了フラグ
        Dim ii As Integer

        Dim wkStr1 As String
        Dim wkStr2 As String
        Dim StringLen As Long
        Dim DefMojinum As Integer
        Dim DefFontSize As Integer

        Dim tKazu As Integer

        DefFontSize = 10            '規定のフォントサイズの設定
        ' Blank input leaves only the empty index 0, so the caller gets no lines and the function
        ' returns the default 10.
        ReDim OutStrTbl(0)
        ' 情報 --------------------------------------------------------------------
        If Trim(InString & "") <> "" Then
            '------------------------
            ' 改行コードで分割する
            wkStr1 = InString
            Dim TmpStrNotes() As String
            ' The split uses CR only, and CR and LF are then stripped from each piece. This drops
            ' the LF of each CRLF pair, but a lone LF is not a break: "a" & vbLf & "b" becomes the
            ' single line "ab".
            TmpStrNotes = wkStr1.Split(CChar(vbCr))
            For ii = 0 To UBound(TmpStrNotes)
                TmpStrNotes(ii) = TmpStrNotes(ii).Replace(vbCr, "")
                TmpStrNotes(ii) = TmpStrNotes(ii).Replace(vbLf, "")
            Next

            ' 回数カウント
            Dim lineWk As Integer
            lineWk = UBound(TmpStrNotes) + 1
            Dim CompareFontSize As String '1行の最大バイト数

            ' First tier: lines whose P_LenB length is at most 97 are kept whole, and at most 6
            ' output lines are allowed for size 10.
            CompareFontSize = 97
            DefMojinum = 6
            tKazu = 0

            ' tKazu counts output lines and is also the last index used, since index 0 stays
            ' empty.
            ReDim OutStrTbl(tKazu)
            For ii = 0 To UBound(TmpStrNotes)
                '文字の長さ(バイト数)を取得
                StringLen = MjComStringProc.P_LenB(TmpStrNotes(ii))
                ' A line at or under the limit fills one output line, and a longer line is broken
                ' into several output lines.
                If StringLen <= CompareFontSize Then
                    tKazu = tKazu + 1
                    ReDim Preserve OutStrTbl(tKazu)
                    OutStrTbl(tKazu) = TmpStrNotes(ii)
                Else
                    SyouriOK = False
                    wkStr2 = TmpStrNotes(ii)
                    Do Until SyouriOK
                        tKazu = tKazu + 1
                        ReDim Preserve OutStrTbl(tKazu)
                        ' Each call returns the next piece no longer than the limit and writes
                        ' what is left back into wkStr2. The loop ends once the remainder is an
                        ' empty string.
                        OutStrTbl(tKazu) = MjComStringProc.P_GetStringLeftBandAmari(wkStr2, CompareFontSize, wkStr2)
                        If wkStr2 = "" Then SyouriOK = True
                    Loop
                End If
            Next
            ' Example: seven 50-byte lines give 7 output lines here, more than 6, so the next tier
            ' runs. There, 7 is within its limit of 7 lines, so the result is size 9.
            If DefMojinum >= tKazu Then  '行数が規定行数以下ならこのフォントサイズを使用する
                DefFontSize = 10
            Else
                ' Each retry rebuilds OutStrTbl from index 0 with a wider limit, so no lines from
                ' the failed tier remain.
                CompareFontSize = 108                '小さいフォント用の文字数
                DefMojinum = 7
                '
                tKazu = 0
                ReDim OutStrTbl(tKazu)
                For ii = 0 To UBound(TmpStrNotes)
                    '文字の長さ(バイト数)を取得
                    StringLen = MjComStringProc.P_LenB(TmpStrNotes(ii))
                    If StringLen <= CompareFontSize Then
                        tKazu = tKazu + 1
                        ReDim Preserve OutStrTbl(tKazu)
                        OutStrTbl(tKazu) = TmpStrNotes(ii)
                    Else
                        SyouriOK = False
                        wkStr2 = TmpStrNotes(ii)
                        Do Until SyouriOK
                            tKazu = tKazu + 1
                            ReDim Preserve OutStrTbl(tKazu)
                            OutStrTbl(tKazu) = MjComStringProc.P_GetStringLeftBandAmari(wkStr2, CompareFontSize, wkStr2)
                            If wkStr2 = "" Then SyouriOK = True
                        Loop
                    End If
                Next
                If DefMojinum >= tKazu Then  '行数が規定行数以下ならこのフォントサイズを使用する
                    DefFontSize = 9
                Else
                    ' Third tier: limit 121 and up to 8 lines for size 8.
                    CompareFontSize = 121                '小さいフォント用の文字数
                    DefMojinum = 8
                    '
                    tKazu = 0
                    ReDim OutStrTbl(tKazu)
                    For ii = 0 To UBound(TmpStrNotes)
                        '文字の長さ(バイト数)を取得
                        StringLen = MjComStringProc.P_LenB(TmpStrNotes(ii))
                        If StringLen <= CompareFontSize Then
                            tKazu = tKazu + 1
                            ReDim Preserve OutStrTbl(tKazu)
                            OutStrTbl(tKazu) = TmpStrNotes(ii)
                        Else
                            SyouriOK = False
                            wkStr2 = TmpStrNotes(ii)
                            Do Until SyouriOK
                                tKazu = tKazu + 1
                                ReDim Preserve OutStrTbl(tKazu)
                                OutStrTbl(tKazu) = MjComStringProc.P_GetStringLeftBandAmari(wkStr2, CompareFontSize, wkStr2)
                                If wkStr2 = "" Then SyouriOK = True
                            Loop
                        End If
                    Next
                    If DefMojinum >= tKazu Then  '行数が規定行数以下ならこのフォントサイズを使用する
                        DefFontSize = 8
                    Else
                        ' Fourth tier: limit 139 and up to 10 lines for size 7.
                        CompareFontSize = 139                '小さいフォント用の文字数
                        DefMojinum = 10
                        '
                        tKazu = 0
                        ReDim OutStrTbl(tKazu)
                        For ii = 0 To UBound(TmpStrNotes)
                            '文字の長さ(バイト数)を取得
                            StringLen = MjComStringProc.P_LenB(TmpStrNotes(ii))
                            If StringLen <= CompareFontSize Then
                                tKazu = tKazu + 1
                                ReDim Preserve OutStrTbl(tKazu)
                                OutStrTbl(tKazu) = TmpStrNotes(ii)
                            Else
                                SyouriOK = False
                                wkStr2 = TmpStrNotes(ii)
                                Do Until SyouriOK
                                    tKazu = tKazu + 1
                                    ReDim Preserve OutStrTbl(tKazu)
                                    OutStrTbl(tKazu) = MjComStringProc.P_GetStringLeftBandAmari(wkStr2, CompareFontSize, wkStr2)
                                    If wkStr2 = "" Then SyouriOK = True
                                Loop
                            End If
                        Next
                        If DefMojinum >= tKazu Then  '行数が規定行数以下ならこのフォントサイズを使用する
                            DefFontSize = 7
                        Else
                            ' Last tier: limit 162. It is used regardless of how many lines
                            ' result.
                            CompareFontSize = 162                '小さいフォント用の文字数
                            DefMojinum = 10
                            '
                            tKazu = 0
                            ReDim OutStrTbl(tKazu)
                            For ii = 0 To UBound(TmpStrNotes)
                                '文字の長さ(バイト数)を取得
                                StringLen = MjComStringProc.P_LenB(TmpStrNotes(ii))
                                If StringLen <= CompareFontSize Then
                                    tKazu = tKazu + 1
                                    ReDim Preserve OutStrTbl(tKazu)
                                    OutStrTbl(tKazu) = TmpStrNotes(ii)
                                Else
                                    SyouriOK = False
                                    wkStr2 = TmpStrNotes(ii)
                                    Do Until SyouriOK
                                        tKazu = tKazu + 1
                                        ReDim Preserve OutStrTbl(tKazu)
                                        OutStrTbl(tKazu) = MjComStringProc.P_GetStringLeftBandAmari(wkStr2, CompareFontSize, wkStr2)
                                        If wkStr2 = "" Then SyouriOK = True
                                    Loop
                                End If
                            Next
                            ' There is no further fallback, so long notes get size 6 even when
                            ' they exceed 10 lines.
                            DefFontSize = 6
                        End If
                    End If
                End If
            End If
        Else
            ' なにもしない
        End If
        ' Returns the chosen size, which is 10 when the input was blank or the first tier fit.
        P_NoteEditString = DefFontSize
    End Function
#End Region

End Class
