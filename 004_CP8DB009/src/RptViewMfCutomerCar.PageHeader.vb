' Fills the report's page header from the shared string array PubStrArgTable1, where each slot
' feeds one label or one part of a label. Dates go through P_IsDate and P_DateFormat, numbers
' through IsNumeric and P_NumFormatVB, and measurement-style fields are blanked when they are
' empty or "0". The PubBlnDemo flag decides whether an overlay label is shown.
' S_GetNoteStringTable works on its own: it splits a string into pieces that fit a pixel width
' measured with TextRenderer and leaves them in ObjStrTbl from index 1 on.
Partial Public Class RptViewMfCutomerCar
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Runs on each Format event of the page header, so every label is rewritten from
    ''' PubStrArgTable1 each time; the array must reach at least index 53, the highest slot read
    ''' here.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format

        ''''ヘッダー情報セット
        lblCarID.Text = MjComStringProc.P_GetDayOfNow(1) + " " + "管理CD=" + " " + PubStrArgTable1(0) + StrConv(Space(1), VbStrConv.Wide)
        lblTorokuNo.Text = PubStrArgTable1(2) + Space(1) + PubStrArgTable1(3) + Space(1) + PubStrArgTable1(4) + Space(1) + PubStrArgTable1(5)
        ' Slot 6 is printed in P_DateFormat style 12 only when P_IsDate accepts it; anything else
        ' leaves the label blank instead of printing the raw text.
        If MjComStringProc.P_IsDate(PubStrArgTable1(6)) Then
            lblTorokuDate.Text = MjComStringProc.P_DateFormat(12, PubStrArgTable1(6))
        Else
            lblTorokuDate.Text = ""

        End If

        ' First-registration year/month is built from up to three parts, each appended only when
        ' non-blank: the era from slot 7 via P_TransComboConst_Gengo mode 2, the year from slot 8
        ' and the month from slot 9. With a blank era, year "5" and month "4", the label reads "5
        ' 年 4 月 ".
        lblHatuTorokuYYMM.Text = ""
        ' Appending "" turns a Nothing slot into an empty string before Trim, a guard repeated
        ' throughout this method.
        If Trim(PubStrArgTable1(7) & "") <> "" Then
            lblHatuTorokuYYMM.Text = ComMjComboBox.P_TransComboConst_Gengo(Trim(PubStrArgTable1(7) & ""), 2) + Space(1)
        End If
        If Trim(PubStrArgTable1(8) & "") <> "" Then
            lblHatuTorokuYYMM.Text = lblHatuTorokuYYMM.Text + Trim(PubStrArgTable1(8) & "") + " " + "年" + Space(1)
        End If
        If Trim(PubStrArgTable1(9) & "") <> "" Then
            lblHatuTorokuYYMM.Text = lblHatuTorokuYYMM.Text + Trim(PubStrArgTable1(9) & "") + " " + "月" + Space(1)
        End If

        lblJidoshaShubetsu.Text = PubStrArgTable1(10) & ""
        lblYoto.Text = PubStrArgTable1(11) & ""
        lblJiJiKbn.Text = PubStrArgTable1(12) & ""
        ' Body shape comes from slot 53, out of sequence with the neighbouring slots 10 to 12.
        lblShataiKeijyo.Text = PubStrArgTable1(53) & ""
        lblCarName.Text = PubStrArgTable1(14) + Space(1) + PubStrArgTable1(15) & ""

        ' Capacity shows slot 17 and then slot 18 in parentheses, each skipped when blank or "0".
        ' For example "5" and "2" give "5 (2)", while a blank slot 17 with "2" gives " (2)".
        lblJoshaTeiin.Text = ""

        ' The test compares text only, so a value such as "00" is not treated as zero and is
        ' printed.
        If (Trim(PubStrArgTable1(17) & "") = "") = False And (Trim(PubStrArgTable1(17) & "") = "0") = False Then
            lblJoshaTeiin.Text = PubStrArgTable1(17)
        End If

        If (Trim(PubStrArgTable1(18) & "") = "") = False And (Trim(PubStrArgTable1(18) & "") = "0") = False Then
            lblJoshaTeiin.Text = lblJoshaTeiin.Text + " (" + PubStrArgTable1(18) + ")"
        End If

        ' The same zero-suppression rule applies here and to the weight labels below, with the
        ' second slot added in parentheses.
        lblSaiaiSekisaiRyo.Text = ""

        If (Trim(PubStrArgTable1(19) & "") = "") = False And (Trim(PubStrArgTable1(19) & "") = "0") = False Then
            lblSaiaiSekisaiRyo.Text = PubStrArgTable1(19)
        End If

        If (Trim(PubStrArgTable1(20) & "") = "") = False And (Trim(PubStrArgTable1(20) & "") = "0") = False Then
            lblSaiaiSekisaiRyo.Text = lblSaiaiSekisaiRyo.Text + " (" + PubStrArgTable1(20) + ")"
        End If

        lblJyuryo.Text = ""

        If (Trim(PubStrArgTable1(21) & "") = "") = False And (Trim(PubStrArgTable1(21) & "") = "0") = False Then
            lblJyuryo.Text = PubStrArgTable1(21)
        End If

        lblSoJuryo.Text = ""

        If (Trim(PubStrArgTable1(22) & "") = "") = False And (Trim(PubStrArgTable1(22) & "") = "0") = False Then
            lblSoJuryo.Text = PubStrArgTable1(22)
        End If

        If (Trim(PubStrArgTable1(23) & "") = "") = False And (Trim(PubStrArgTable1(23) & "") = "0") = False Then
            lblSoJuryo.Text = lblSoJuryo.Text + " (" + PubStrArgTable1(23) + ")"
        End If

        lblShadaiBango.Text = PubStrArgTable1(24) & ""

        ' Dimensions and the four axle weights each take a single slot and use the same rule as
        ' above, without a bracketed second value.
        lblNagasa.Text = ""
        If (Trim(PubStrArgTable1(25) & "") = "") = False And (Trim(PubStrArgTable1(25) & "") = "0") = False Then
            lblNagasa.Text = PubStrArgTable1(25)
        End If

        lblHaba.Text = ""
        If (Trim(PubStrArgTable1(26) & "") = "") = False And (Trim(PubStrArgTable1(26) & "") = "0") = False Then
            lblHaba.Text = PubStrArgTable1(26)
        End If

        lblTakasa.Text = ""
        If (Trim(PubStrArgTable1(27) & "") = "") = False And (Trim(PubStrArgTable1(27) & "") = "0") = False Then
            lblTakasa.Text = PubStrArgTable1(27)
        End If

        lblMaeMaeJikuJu.Text = ""
        If (Trim(PubStrArgTable1(28) & "") = "") = False And (Trim(PubStrArgTable1(28) & "") = "0") = False Then
            lblMaeMaeJikuJu.Text = PubStrArgTable1(28)
        End If

        lblMaeAtoJikuJu.Text = ""
        If (Trim(PubStrArgTable1(29) & "") = "") = False And (Trim(PubStrArgTable1(29) & "") = "0") = False Then
            lblMaeAtoJikuJu.Text = PubStrArgTable1(29)
        End If

        lblAtoMaeJikuJu.Text = ""
        If (Trim(PubStrArgTable1(30) & "") = "") = False And (Trim(PubStrArgTable1(30) & "") = "0") = False Then
            lblAtoMaeJikuJu.Text = PubStrArgTable1(30)
        End If

        lblAtoAtoJikuJu.Text = ""
        If (Trim(PubStrArgTable1(31) & "") = "") = False And (Trim(PubStrArgTable1(31) & "") = "0") = False Then
            lblAtoAtoJikuJu.Text = PubStrArgTable1(31)
        End If

        lblKatashiki.Text = PubStrArgTable1(50) & ""
        lblGendokiKatashiki.Text = PubStrArgTable1(51) & ""

        ' Displacement joins slots 32 and 33; the pair from slots 34 and 35 is added on a new line
        ' only when slot 34 is non-blank.
        lblHaikiryo.Text = PubStrArgTable1(32) + Space(1) + PubStrArgTable1(33) & ""
        If Trim(PubStrArgTable1(34) & "") <> "" Then
            lblHaikiryo.Text = lblHaikiryo.Text + vbNewLine + PubStrArgTable1(34) + Space(1) + PubStrArgTable1(35) & ""
        End If

        lblNenryoSHurui.Text = PubStrArgTable1(37) & ""

        ' Numeric text in slots 38 and 39 is reformatted with the "#" pattern; other text is
        ' printed as it stands.
        If IsNumeric(Trim(PubStrArgTable1(38) & "")) Then
            lblKatashikiNo.Text = MjComStringProc.P_NumFormatVB(Trim(PubStrArgTable1(38) & ""), "#")
        Else
            lblKatashikiNo.Text = PubStrArgTable1(38) & ""
        End If

        If IsNumeric(Trim(PubStrArgTable1(39) & "")) Then
            lblRuibetsuNo.Text = MjComStringProc.P_NumFormatVB(Trim(PubStrArgTable1(39) & ""), "#")
        Else
            lblRuibetsuNo.Text = PubStrArgTable1(39) & ""
        End If

        lblOwnerName.Text = PubStrArgTable1(40) & ""
        lblOwnerAddress.Text = PubStrArgTable1(41) & ""
        lblOperaterName.Text = PubStrArgTable1(42) & ""
        lblOperaterAddress.Text = PubStrArgTable1(43) & ""
        lblSiyoHonkyoti.Text = PubStrArgTable1(44) & ""

        If MjComStringProc.P_IsDate(PubStrArgTable1(45)) Then
            lblShakenbi.Text = MjComStringProc.P_DateFormat(12, PubStrArgTable1(45))
        Else
            lblShakenbi.Text = ""
        End If


        lblGrade.Text = PubStrArgTable1(16) & ""

        lblHensokuki.Text = PubStrArgTable1(36) & ""
        lblColor.Text = PubStrArgTable1(52) & ""


        ' Unlike slots 38 and 39, non-numeric mileage is blanked rather than printed raw, and
        ' numeric values other than "0" get "#,###" grouping.
        If (IsNumeric(Trim(PubStrArgTable1(46) & ""))) And (Trim(PubStrArgTable1(46) & "") = "0") = False Then
            lblSokoKyori.Text = MjComStringProc.P_NumFormatVB(Trim(PubStrArgTable1(46) & ""), "#,###")
        Else
            lblSokoKyori.Text = ""
        End If

        ' The note stacks up to three headed sections in a fixed order: equipment (slot 48),
        ' remarks (slot 47), then detailed remarks (slot 49). A blank slot adds neither its
        ' heading nor its text.
        lblNote.Text = ""
        If Trim(PubStrArgTable1(48) & "") <> "" Then
            lblNote.Text = lblNote.Text + "(装備品)" + vbNewLine
            lblNote.Text = lblNote.Text + Trim(PubStrArgTable1(48) & "") + vbNewLine
        End If
        If Trim(PubStrArgTable1(47) & "") <> "" Then
            lblNote.Text = lblNote.Text + "(備考)" + vbNewLine
            lblNote.Text = lblNote.Text + Trim(PubStrArgTable1(47) & "") + vbNewLine
        End If
        If Trim(PubStrArgTable1(49) & "") <> "" Then
            lblNote.Text = lblNote.Text + "(詳細備考)" + vbNewLine
            lblNote.Text = lblNote.Text + Trim(PubStrArgTable1(49) & "") + vbNewLine
        End If

        ' In demo mode the overlay label is moved and resized to cover the header area in the
        ' report's units; otherwise it stays hidden.
        If PubBlnDemo = True Then
            labelHyoukabanInfo.Visible = True
            labelHyoukabanInfo.Top = 0.3
            labelHyoukabanInfo.Left = 0.0
            labelHyoukabanInfo.Width = 10
            labelHyoukabanInfo.Height = 4.5
        Else
            labelHyoukabanInfo.Visible = False
        End If

    End Sub

#Region " 取得文字列編集処理 " 
    '   機能      :  文字列を切り出し配列に格納し、取得する
    '   返り値    :  なし
    '   機能説明  :  渡された引数のサイズ毎に配列に格納する
    Private Sub S_GetNoteStringTable(ByVal InIntTargetField As Integer, ByVal InStrFontName As String, ByVal InStrFontSize As String, ByVal InString As String)
        Dim WkPointX As Double
        Dim WkPageWidth As Double
        Dim WkStringLen As Integer
        Dim WkPoint As Double
        Dim Ret As Boolean
        Dim WkStr As String
        Dim WkCnt As Integer
        Dim i As Integer


        ' These are pixel limits compared with TextRenderer widths: 650 when the target field is
        ' 1, and 690 for any other value.
        WkPointX = 650
        WkPageWidth = 690
        i = 0

        ' The table is reset to a single element; index 0 is never filled, so pieces start at
        ' index 1 and UBound gives the piece count.
        ReDim ObjStrTbl(i)

        ' Appending a space first makes a Nothing argument trim to "", so null or blank input
        ' returns with only the empty element.
        If RTrim(InString & Space(1)) = "" Then
            Exit Sub
        End If

        InString = RTrim(InString & Space(1))

        If InIntTargetField = 1 Then
            WkPoint = WkPointX
        Else
            WkPoint = WkPageWidth
        End If
        Ret = False
        WkStr = ""
        WkStringLen = InString.Length
        WkCnt = 0
        ' Adds one character per pass and measures the growing text. When it is wider than the
        ' limit, the text minus its last character is stored and WkCnt steps back, so that
        ' character starts the next piece.
        While Ret = False
            WkCnt = WkCnt + 1
            WkStr = WkStr & MjComStringProc.P_GetStringMid(InString, WkCnt, 1)

            ' 日本語テロップ用に文字幅とデータ数値の大小比較を行う
            Dim Graph As System.Drawing.Graphics = My.Forms.ComRptFrmViewDtlShiireCar.PictureBox1.CreateGraphics
            ' Int truncates the size string, so "10.5" gives a 10-point font.
            Dim Font As New System.Drawing.Font(InStrFontName, CSng(Int(InStrFontSize)))

            System.Windows.Forms.TextRenderer.DrawText(Graph, WkStr, Font, New System.Drawing.Point(0, 0), System.Drawing.Color.Black)
            Dim Size As System.Drawing.Size = System.Windows.Forms.TextRenderer.MeasureText(Graph, WkStr, Font)
            If WkPoint < Size.Width Then
                i = i + 1
                ReDim Preserve ObjStrTbl(i)
                ObjStrTbl(i) = MjComStringProc.P_GetStringLeft(WkStr, WkStr.Length - 1)
                WkCnt = WkCnt - 1
                WkStr = ""
            End If
            Font.Dispose()
            Graph.Dispose()
            ' The loop ends once the counter reaches the trimmed length.
            If WkStringLen <= WkCnt Then
                Ret = True
            End If
        End While
        ' Any remaining text that stayed within the limit becomes the last piece.
        If WkStr <> "" Then
            i = i + 1
            ReDim Preserve ObjStrTbl(i)
            ObjStrTbl(i) = WkStr
        End If
    End Sub
#End Region

End Class
