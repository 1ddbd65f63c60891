' Formats the estimate report's bands at render time through ActiveReports Format event handlers.
' On page one the footer label shows either the non-blank lines of six footer fields or, for paper
' types 101 and 104, the note text. For those two types the note is wrapped by P_NoteEditString
' and set in the largest of five font sizes whose line limit it meets, or in the smallest size
' otherwise. Detail rows are shaded from a row counter that restarts whenever the break value
' changes, and a demo label is laid over each row when the demo flag is set. The group footer gets
' a fixed note on the tax mark.
Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "メンバー変数"
#End Region

#Region "ActiveReports Designerで生成されたコード"
#End Region

#Region "フッター情報/付属情報Format処理 <PageFooter_Format>"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' フッター情報/付属情報Format処理
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' --------------------------------------------------------------------------------
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Footer content only appears when the page value is 1; any other page gets an empty label
        ' in the Else branch.
        If txtPagesPH.Value = 1 Then

            Me.lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left

            ' Paper types 101 and 104 skip the field list here and get the note from the second
            ' Select below; every other type keeps the list built here, because the second Select
            ' does nothing for them.
            Select Case ObjIntPaperType
                Case 101 _
                    , 104
                    '単行項目は表示しない

                Case Else

                    '振込情報の行に空白がある場合は詰めるための編集処理
                    Dim strFurikomi As String = ""

                    ' Each of the six fields below is appended only if it is not blank after
                    ' trimming, with CrLf inserted only between entries, so blank fields leave no
                    ' empty line; e.g. only fields 1 and 3 filled gives field1 CrLf field3. The &
                    ' "" turns a Nothing value into an empty string before Trim.
                    If Trim(txtFurikomi1.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtFurikomi1.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtFurikomi1.Value
                        End If
                    End If

                    If Trim(txtFurikomi2.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtFurikomi2.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtFurikomi2.Value
                        End If
                    End If

                    If Trim(txtFurikomi3.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtFurikomi3.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtFurikomi3.Value
                        End If
                    End If

                    If Trim(txtFurikomi4.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtFurikomi4.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtFurikomi4.Value
                        End If
                    End If

                    If Trim(txtFurikomi5.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtFurikomi5.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtFurikomi5.Value
                        End If
                    End If

                    If Trim(txtYobiMemoA.Value & "") <> "" Then
                        If strFurikomi = "" Then
                            strFurikomi = txtYobiMemoA.Value & ""
                        Else
                            strFurikomi = strFurikomi & vbCrLf & txtYobiMemoA.Value
                        End If
                    End If
                    ' If all six fields are blank the label is set to an empty string.
                    Me.lblFurikomiInfo.Text = strFurikomi

            End Select

            Select Case ObjIntPaperType
                Case 101 _
                    , 104
                    ' Cleared first because the note lines are appended to the label's current
                    ' text.
                    Me.lblFurikomiInfo.Text = ""

                    '備考をセットします。
                    Dim intLoopCnt As Integer
                    Dim strOutString(0) As String
                    Dim intKETA As Integer

                    ' P_NoteEditString fills strOutString with wrapped lines starting at index 1
                    ' and returns the point size they were wrapped for; for a blank note the array
                    ' has only index 0, the loop does not run and the label stays empty.
                    intKETA = P_NoteEditString(txtPF_Notes.Value & "", strOutString)
                    For intLoopCnt = 1 To UBound(strOutString)
                        Me.lblFurikomiInfo.Text = Me.lblFurikomiInfo.Text & strOutString(intLoopCnt)
                        ' CrLf goes only between lines, so the text has no trailing line break.
                        If intLoopCnt < UBound(strOutString) Then
                            Me.lblFurikomiInfo.Text = Me.lblFurikomiInfo.Text & vbCrLf
                        End If
                    Next
                    ' The font size has to match the returned value, since the wrapping width was
                    ' chosen for that size.
                    Me.lblFurikomiInfo.Font = New Font("ＭＳ 明朝", intKETA, FontStyle.Regular)
                    Me.lblFurikomiInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left

                Case Else

            End Select

        Else
            Me.lblFurikomiInfo.Text = ""
        End If

    End Sub
#End Region

#Region "ページフッター：備考の大きさを求める関数 <P_NoteEditString>"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' ページフッター：備考の大きさを求める関数
    ''' </summary>
    ''' <param name="InString">入力文字列</param>
    ''' <param name="OutStrTbl">出力文字列配列(One origin)</param>
    ''' <returns>文字サイズ</returns>
    ''' --------------------------------------------------------------------------------
    Private Function P_NoteEditString(ByVal InString As String, ByRef OutStrTbl() As String) As Integer

        Dim blnEndFlg As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim varEditKeta As String
        Dim intEditCnt As Integer
        Dim strInString As String

        Dim varLenB As Long

        Dim intKETA As Integer
        Dim intMaxLine As Integer

        ' 10 is returned for blank input, with OutStrTbl holding only the unused index 0.
        intKETA = 10
        ReDim OutStrTbl(0)

        '入力文字がない場合
        If Trim(InString & "") = "" Then
            Return intKETA
        End If

        '入力文字列を配列に格納します。
        Dim v As String() = InString.Split(vbCrLf)
        ' Any CR or LF left in a piece after the split is removed, so neither counts toward a
        ' line's length.
        For i = 0 To UBound(v)
            v(i) = v(i).Replace(vbCr, "")
            v(i) = v(i).Replace(vbLf, "")
        Next
        intEditCnt = UBound(v) + 1

        '10ポイントの場合最大6行
        varEditKeta = 97
        ' Five passes follow, one per font size: 10pt wraps at 97, 9pt at 108, 8pt at 121, 7pt at
        ' 139 and 6pt at 162, with line limits 6, 7, 8, 10 and 10. Each pass rebuilds OutStrTbl
        ' from index 1 and returns as soon as its line count j is within its limit, so the largest
        ' fitting size wins.
        intMaxLine = 6
        intKETA = 10
        j = 0
        ReDim OutStrTbl(j)
        For i = 0 To UBound(v)
            ' A line whose P_LenB length is within the width goes in as one entry; a longer one is
            ' cut into several entries.
            varLenB = MjComStringProc.P_LenB(v(i))
            If varLenB <= CLng(varEditKeta) Then
                j = j + 1
                ReDim Preserve OutStrTbl(j)
                OutStrTbl(j) = v(i)
            Else
                blnEndFlg = False
                strInString = v(i)
                ' Each call returns the next piece and writes the remainder back into strInString;
                ' the loop ends only once that remainder is empty.
                Do While blnEndFlg = False
                    j = j + 1
                    ReDim Preserve OutStrTbl(j)
                    OutStrTbl(j) = MjComStringProc.P_GetStringLeftBandAmari(strInString, CInt(varEditKeta), strInString)
                    If strInString = "" Then
                        blnEndFlg = True
                    End If
                Loop
            End If
        Next

        ' Example: seven short lines give j = 7, over the limit of 6 here, so the 9pt pass runs
        ' and returns 9 because 7 <= 7.
        If intMaxLine >= j Then
            Return intKETA
        End If

        '９ポイントの場合最大７行
        varEditKeta = 108
        ' Same pass with a wider line, so long lines need fewer cuts and the count can drop below
        ' the new limit.
        intMaxLine = 7
        intKETA = 9
        j = 0
        ReDim OutStrTbl(j)
        For i = 0 To UBound(v)
            varLenB = MjComStringProc.P_LenB(v(i))
            If varLenB <= CLng(varEditKeta) Then
                j = j + 1
                ReDim Preserve OutStrTbl(j)
                OutStrTbl(j) = v(i)
            Else
                blnEndFlg = False
                strInString = v(i)
                Do While blnEndFlg = False
                    j = j + 1
                    ReDim Preserve OutStrTbl(j)
                    OutStrTbl(j) = MjComStringProc.P_GetStringLeftBandAmari(strInString, CInt(varEditKeta), strInString)
                    If strInString = "" Then
                        blnEndFlg = True
                    End If
                Loop
            End If
        Next

        If intMaxLine >= j Then
            Return intKETA
        End If

        '８ポイントの場合最大8行
        varEditKeta = 121
        intMaxLine = 8
        intKETA = 8
        j = 0
        ReDim OutStrTbl(j)
        For i = 0 To UBound(v)
            varLenB = MjComStringProc.P_LenB(v(i))
            If varLenB <= CLng(varEditKeta) Then
                j = j + 1
                ReDim Preserve OutStrTbl(j)
                OutStrTbl(j) = v(i)
            Else
                blnEndFlg = False
                strInString = v(i)
                Do While blnEndFlg = False
                    j = j + 1
                    ReDim Preserve OutStrTbl(j)
                    OutStrTbl(j) = MjComStringProc.P_GetStringLeftBandAmari(strInString, CInt(varEditKeta), strInString)
                    If strInString = "" Then
                        blnEndFlg = True
                    End If
                Loop
            End If
        Next

        If intMaxLine >= j Then
            Return intKETA
        End If

        '７ポイントの場合最大10行
        varEditKeta = 139
        intMaxLine = 10
        intKETA = 7
        j = 0
        ReDim OutStrTbl(j)
        For i = 0 To UBound(v)
            varLenB = MjComStringProc.P_LenB(v(i))
            If varLenB <= CLng(varEditKeta) Then
                j = j + 1
                ReDim Preserve OutStrTbl(j)
                OutStrTbl(j) = v(i)
            Else
                blnEndFlg = False
                strInString = v(i)
                Do While blnEndFlg = False
                    j = j + 1
                    ReDim Preserve OutStrTbl(j)
                    OutStrTbl(j) = MjComStringProc.P_GetStringLeftBandAmari(strInString, CInt(varEditKeta), strInString)
                    If strInString = "" Then
                        blnEndFlg = True
                    End If
                Loop
            End If
        Next

        If intMaxLine >= j Then
            Return intKETA
        End If

        '６ポイントの場合最大10行
        varEditKeta = 162
        ' The 6pt pass has no line check: its size is returned however many lines it yields, so
        ' the caller may receive more than 10 lines.
        intMaxLine = 10
        intKETA = 6
        j = 0
        ReDim OutStrTbl(j)
        For i = 0 To UBound(v)
            varLenB = MjComStringProc.P_LenB(v(i))
            If varLenB <= CLng(varEditKeta) Then
                j = j + 1
                ReDim Preserve OutStrTbl(j)
                OutStrTbl(j) = v(i)
            Else
                blnEndFlg = False
                strInString = v(i)
                Do While blnEndFlg = False
                    j = j + 1
                    ReDim Preserve OutStrTbl(j)
                    OutStrTbl(j) = MjComStringProc.P_GetStringLeftBandAmari(strInString, CInt(varEditKeta), strInString)
                    If strInString = "" Then
                        blnEndFlg = True
                    End If
                Loop
            End If
        Next

        Return intKETA

    End Function
#End Region

#Region "ディティールFormat処理 <Detail_Format>"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' ディティールFormat処理
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' --------------------------------------------------------------------------------
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        'ブレーク値が前行と異なればブレーク処理実行
        If Trim(txtDtlGhBrake.Value & "") <> ObjStrGH_BrakeOld Then
            ' A new break value restarts the row counter, so shading restarts with each group; the
            ' stored value is trimmed so it compares the same way as the trimmed test above.
            ObjIntLineCnt = 0
            ObjStrGH_BrakeOld = Trim(txtDtlGhBrake.Value & "")
        End If

        ObjIntLineCnt = ObjIntLineCnt + 1
        ' A result of 1 from P_GetNumJudgeGusuKisu on the counter makes the five cells white and
        ' any other result makes them Gainsboro, so the shading depends only on the row's position
        ' within its current group.
        If MjComStringProc.P_GetNumJudgeGusuKisu(ObjIntLineCnt) = 1 Then
            Me.ItemDescriptionBox.BackColor = Color.White
            Me.txtSuryo.BackColor = Color.White
            Me.txtPrice.BackColor = Color.White
            Me.txtLineTotalMoney.BackColor = Color.White
            Me.txtTax.BackColor = Color.White
        Else
            Me.ItemDescriptionBox.BackColor = Color.Gainsboro
            Me.txtSuryo.BackColor = Color.Gainsboro
            Me.txtPrice.BackColor = Color.Gainsboro
            Me.txtLineTotalMoney.BackColor = Color.Gainsboro
            Me.txtTax.BackColor = Color.Gainsboro
        End If

        ' In demo mode the label is placed at the top of every detail row, spanning most of its
        ' width; otherwise it is hidden so it does not print.
        If ComMjVariable.PubBlnDemo = True Then
            Me.labelHyoukabanInfoDtl.Visible = True

            Me.labelHyoukabanInfoDtl.Left = 0.2F
            Me.labelHyoukabanInfoDtl.Top = 0
            Me.labelHyoukabanInfoDtl.Width = 6.6F
            Me.labelHyoukabanInfoDtl.Height = 0.2F

        Else
            Me.labelHyoukabanInfoDtl.Visible = False
        End If

    End Sub
#End Region

#Region "課税対象の記号を表示 <GroupFooter1_Format>"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' 課税対象の記号を表示
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' --------------------------------------------------------------------------------
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The text says that items marked with "*" are taxable; it is set each time the group
        ' footer is formatted.
        lblTaxInfo.Text = "※税：「*」印は課税対象です。"
    End Sub
#End Region
End Class
