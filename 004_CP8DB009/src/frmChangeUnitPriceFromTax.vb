''' <summary>
''' A form that rewrites the three price columns SalePrice, SalePrice2 and SeibiHiyo, and the
''' derived CarPrice, of every TblDtZaikoCarNew row whose DeleteFlg is '0', converting between
''' tax-inclusive and tax-exclusive prices and between the 5% and 8% rates. Load presets the before
''' and after combos, rate buttons and rounding buttons from the shared values PubDblTaxRitsu,
''' PubIntZeiShori and PubIntHasuShori. The Go button runs P_DataCheck and then S_GoUpdate.
''' S_GoUpdate asks for confirmation, reads every row and builds one UPDATE per row, closes the
''' reader, and then runs all the statements in one transaction on PubCnDat. The form closes after
''' S_GoUpdate returns, whether it committed, rolled back or was cancelled.
''' </summary>
Public Class frmChangeUnitPriceFromTax

#Region "DECLARE"
    ''' <summary>
    ''' Help page opened by BtnHelp; Btn_Click ignores any failure to open it.
    ''' </summary>
    Const ObjCnStrOnLineHelpURL As String = "http://www.helpsite.example/helpcp8db/cp8dbhelp0001-11.html"
#End Region

    ''' <summary>
    ''' フォームクローズ時処理
    ''' </summary>
    Private Sub frmChangeUnitPriceFromTax_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' After Dispose this instance cannot be shown again, so each use needs a new instance,
        ' which runs Load again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' 税処理を表示する。
    ''' </summary>
    Private Sub frmChangeUnitPriceFromTax_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "販売価格・販売価格2・整備費用 一括変更"

        Me.lblTitle.Text = "税処理変更による 販売価格・販売価格2・整備費用 の一括変換"

        ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ（インターネット接続環境下で利用できます。）")
        ToolTip1.SetToolTip(Me.BtnGo, "処理を開始します。")
        ToolTip1.SetToolTip(Me.BtnExit, "処理中止して前画面に戻ります。")

    '画面初期化
        Dim ctlTabIndex As Integer = 0

        ' Only these four controls get a tab order, numbered 0 to 3 in sequence; the other
        ' controls keep their designer order.
        Me.CmbTaxHoho1.TabIndex = ctlTabIndex ' 1
        ctlTabIndex += 1
        Me.Rbtn1_5.TabIndex = ctlTabIndex
        ctlTabIndex += 1
        Me.CmbTaxHoho2.TabIndex = ctlTabIndex
        ctlTabIndex += 1
        Me.Rbtn2_5.TabIndex = ctlTabIndex

        ' Both combos get the same list. Elsewhere index 0 means tax-exclusive prices and index 1
        ' means tax-inclusive prices, as the validation and confirmation messages show.
        S_SetComboBox_ConstTaxHoho(Me.CmbTaxHoho1)
        S_SetComboBox_ConstTaxHoho(Me.CmbTaxHoho2)

        ' The current rate is preset as the after rate: PubDblTaxRitsu 8 presets 5 to 8, and any
        ' other value presets 8 to 5.
        If PubDblTaxRitsu = 8 Then
            Rbtn1_5.Checked = True
            Rbtn2_8.Checked = True
        Else
            Rbtn1_8.Checked = True
            Rbtn2_5.Checked = True
        End If

        ' PubIntZeiShori 0 presets before index 1 and after index 0; any other value presets the
        ' reverse.
        If PubIntZeiShori = 0 Then
            CmbTaxHoho1.SelectedIndex = 1
            CmbTaxHoho2.SelectedIndex = 0
        Else
            CmbTaxHoho1.SelectedIndex = 0
            CmbTaxHoho2.SelectedIndex = 1
        End If

        ' PubIntHasuShori 0 and 1 select their own buttons, and any other value selects the third
        ' button; S_GoUpdate reads these back as codes 0, 1 and 2.
        If PubIntHasuShori = 0 Then
            RbtnTaxHasuSute2_0.Checked = True
        ElseIf PubIntHasuShori = 1 Then
            RbtnTaxHasuRound2_1.Checked = True
        Else
            RbtnTaxHasuAge2_2.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' ボタンクリック時処理
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BtnGo.Click _
                , BtnHelp.Click _
                , BtnExit.Click

        ' All three buttons share this handler and are told apart by the sender's Name.
        Select Case CType(sender, Button).Name
            Case Me.BtnGo.Name
                '入力内容のチェック
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                Cursor = Cursors.WaitCursor
                S_GoUpdate()
                Cursor = Cursors.Default
                ' Close runs even when the user answered No in S_GoUpdate's prompt or the
                ' transaction was rolled back, because S_GoUpdate returns no result.
                Me.Close()

            Case Me.BtnExit.Name
                Me.Close()

            Case Me.BtnHelp.Name
                ' On Error Resume Next swallows any failure to start the help page, for example
                ' when no browser or network is available.
                On Error Resume Next
                System.Diagnostics.Process.Start(ObjCnStrOnLineHelpURL)
                On Error GoTo 0

        End Select

    End Sub

    ''' <summary>
    ''' 単価変更　入力内容チェック
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim ErrMessage As String
        Dim ErrPrefix As String
        Dim ErrLevel As Integer

        ' BlnReturn stays False if any check fails. The checks reject an empty combo, exclusive to
        ' exclusive, and inclusive to inclusive at the same rate. Inclusive to inclusive from 5 to
        ' 8 passes, and so does any change of tax method, even at the same rate.
        Dim BlnReturn As Boolean = False

        'チェック 6/29 追加
        If Trim(Me.CmbTaxHoho1.Text & "") = "" Or Trim(Me.CmbTaxHoho2.Text & "") = "" Then
            ErrMessage = "税処理は必ず設定して下さい。"
            ErrPrefix = "S"
            ErrLevel = 1
            ComMjMsgBox.S_MsgBox(ErrMessage, ErrPrefix, ErrLevel)
            Me.CmbTaxHoho1.Focus()
        ElseIf Me.CmbTaxHoho1.SelectedIndex = 0 And Me.CmbTaxHoho2.SelectedIndex = 0 Then
            ' Here and in the next branch the message text is held in ErrPrefix and "S" in
            ' ErrMessage. They are passed in the same positions as in the first branch, so
            ' S_MsgBox still gets the text first.
            ErrPrefix = "外税から外税への単価変更は変更箇所がありません。"

            ErrMessage = "S"
            ErrLevel = 1
            ComMjMsgBox.S_MsgBox(ErrPrefix, ErrMessage, ErrLevel)
            Me.CmbTaxHoho1.Focus()
        ElseIf Me.CmbTaxHoho1.SelectedIndex = 1 And Me.CmbTaxHoho2.SelectedIndex = 1 AndAlso ((Me.Rbtn1_5.Checked = True And Me.Rbtn2_5.Checked = True) Or (Me.Rbtn1_8.Checked = True And Me.Rbtn2_8.Checked = True)) Then
            ErrPrefix = "税処理も税率も変更前、変更後が同じです。"

            ErrMessage = "S"
            ErrLevel = 1
            ComMjMsgBox.S_MsgBox(ErrPrefix, ErrMessage, ErrLevel)
            Me.CmbTaxHoho1.Focus()
        Else
            BlnReturn = True
        End If

        Return BlnReturn

    End Function

    ''' <summary>
    ''' 単価変更処理
    ''' </summary>
    Private Sub S_GoUpdate()
        Dim BlnErrFlg As Boolean
        Dim strSQL As String
        Dim cmd As OleDb.OleDbCommand
        Dim GoukeiToTei As Double
        Dim GoukeiToSonota As Double
        Dim GoukeiToSeibi As Double
        Dim rd As OleDb.OleDbDataReader
        Dim i As Integer

        Dim intTaxShori2 As Integer
        Dim intTaxHasuShori As Integer
        Dim StrUpdata() As String
        Dim ErrMessage As String
        Dim ErrPrefix As String
        Dim ErrLevel As Integer

        Dim taxRitsu1 As Integer
        Dim taxRitsu2 As Integer
        Dim GoukeiNaito As Double

        ' Each rate is read as 5 when its 5% button is checked and as 8 otherwise.
        If Rbtn1_5.Checked Then
            taxRitsu1 = 5
        Else
            taxRitsu1 = 8
        End If

        If Rbtn2_5.Checked Then
            taxRitsu2 = 5
        Else
            taxRitsu2 = 8
        End If
        ' Passed as the fourth argument of the first leg of an inclusive-to-inclusive conversion
        ' in place of the chosen rounding code, so the user's rounding code reaches only the
        ' second leg.
        intTaxShori2 = 3 '内税固定
        If RbtnTaxHasuSute2_0.Checked Then
            intTaxHasuShori = 0
        ElseIf RbtnTaxHasuRound2_1.Checked Then
            intTaxHasuShori = 1
        Else
            intTaxHasuShori = 2
        End If

        ErrMessage = "" & _
                     "現在の 販売価格・販売価格2・整備費用 の設定が " & vbNewLine & _
                      Me.CmbTaxHoho1.Text & " "

        If Me.CmbTaxHoho1.SelectedIndex = 1 Then
            ErrMessage = ErrMessage & _
                         "で 税率が " & taxRitsu1 & " % の税込金額で設定されているとして" & vbNewLine
        Else
            ErrMessage = ErrMessage & _
                         "で 税抜金額で設定されているデータを" & vbNewLine
        End If
        ErrMessage = ErrMessage & vbNewLine & vbNewLine

        ErrMessage = ErrMessage & _
                      "新たに " & Me.CmbTaxHoho2.Text
        If Me.CmbTaxHoho2.SelectedIndex = 1 Then
            ErrMessage = ErrMessage & _
                         "で 税率が " & taxRitsu2 & " % の税込金額で設定された価格に"
        Else
            ErrMessage = ErrMessage & _
                         "で 税抜金額で設定された価格に"
        End If
        ErrMessage = ErrMessage & _
                      "一括変換します。" & vbNewLine & vbNewLine
        ErrMessage = ErrMessage & _
                     "開始して宜しいですか？" & vbNewLine & vbNewLine & vbNewLine
        ErrMessage = ErrMessage & _
                     "他のユーザがシステムを利用している場合、変換に失敗する場合がありますので、" & vbNewLine
        ErrMessage = ErrMessage & _
                     "他のユーザがシステムを利用していない事を確認して下さい。" & vbNewLine & vbNewLine & vbNewLine & _
                     "[はい]：開始します。" & vbNewLine & vbNewLine & _
                     "[いいえ]：中止します。" & vbNewLine

        ' Answering No returns before any database access, so nothing is read or changed.
        If ComMjMsgBox.P_MsgYorN(ErrMessage, 1, 1) = False Then
            Exit Sub
        End If

        strSQL = _
            "SELECT TblDtZaikoCarNew.* " & _
            " FROM TblDtZaikoCarNew " & _
            " WHERE (DeleteFlg='0') "
        ' StrUpdata(0) stays unused and row n's UPDATE goes at index n, so after the loop both i
        ' and UBound(StrUpdata) equal the number of rows read.
        i = 0
        ReDim StrUpdata(i)
        cmd = New OleDb.OleDbCommand(strSQL, PubCnDat)
        ' Statements are built while the reader is open and run only after it is closed, because
        ' an ADO.NET connection cannot run other commands while a data reader on it is open.
        rd = cmd.ExecuteReader

        Try
            While rd.Read
                i = i + 1
                ReDim Preserve StrUpdata(i)
                StrUpdata(i) = "UPDATE TblDtZaikoCarNew "
                StrUpdata(i) = StrUpdata(i) + "SET "

                ' There are four paths. Inclusive to exclusive uses mode 0 at the old rate.
                ' Inclusive to inclusive converts with mode 0 at the old rate and then with mode 1
                ' at the new rate. Exclusive to exclusive keeps the values. Exclusive to inclusive
                ' uses mode 1 at the new rate.
                If Me.CmbTaxHoho1.SelectedIndex = 1 Then
                    If Me.CmbTaxHoho2.SelectedIndex = 0 Then
                        '内税から外税への変換

                        GoukeiToTei = CDbl(P_GetShohizeiChangeHoho(0, rd("SalePrice").ToString, taxRitsu1, intTaxHasuShori))
                        GoukeiToSonota = CDbl(P_GetShohizeiChangeHoho(0, rd("SalePrice2").ToString, taxRitsu1, intTaxHasuShori))
                        GoukeiToSeibi = CDbl(P_GetShohizeiChangeHoho(0, rd("SeibiHiyo").ToString, taxRitsu1, intTaxHasuShori))

                    Else

                        '内税から内税への変換で合って内の操作
                        '内の税率・端数処理が違えば
                        '内から外にして
                        '外から内へ（新しい設定）
                        '内税から外税への変換

                        GoukeiToTei = CDbl(P_GetShohizeiChangeHoho(0, rd("SalePrice").ToString, taxRitsu1, intTaxShori2))
                        GoukeiToSonota = CDbl(P_GetShohizeiChangeHoho(0, rd("SalePrice2").ToString, taxRitsu1, intTaxShori2))
                        GoukeiToSeibi = CDbl(P_GetShohizeiChangeHoho(0, rd("SeibiHiyo").ToString, taxRitsu1, intTaxShori2))

                        '外税から内税への変換
                        GoukeiToTei = CDbl(P_GetShohizeiChangeHoho(1, GoukeiToTei, taxRitsu2, intTaxHasuShori))
                        GoukeiToSonota = CDbl(P_GetShohizeiChangeHoho(1, GoukeiToSonota, taxRitsu2, intTaxHasuShori))
                        GoukeiToSeibi = CDbl(P_GetShohizeiChangeHoho(1, GoukeiToSeibi, taxRitsu2, intTaxHasuShori))

                    End If

                Else
                    If Me.CmbTaxHoho2.SelectedIndex = 0 Then
                        '外税から外税への変換で有るため金額そのまま
                        GoukeiToTei = rd("SalePrice").ToString
                        GoukeiToSonota = rd("SalePrice2").ToString
                        GoukeiToSeibi = rd("SeibiHiyo").ToString
                    Else
                        '外税から内税への変換
                        GoukeiToTei = CDbl(P_GetShohizeiChangeHoho(1, rd("SalePrice").ToString, taxRitsu2, intTaxHasuShori))
                        GoukeiToSonota = CDbl(P_GetShohizeiChangeHoho(1, rd("SalePrice2").ToString, taxRitsu2, intTaxHasuShori))
                        GoukeiToSeibi = CDbl(P_GetShohizeiChangeHoho(1, rd("SeibiHiyo").ToString, taxRitsu2, intTaxHasuShori))

                    End If
                End If

                ' When CarPriceKbn is '0', CarPrice is SalePrice plus SeibiHiyo, for example
                ' 100000 + 20000 = 120000; any other value gives SalePrice alone. SalePrice2 never
                ' enters CarPrice.
                If Trim(rd("CarPriceKbn").ToString & "") = "0" Then
                    GoukeiNaito = GoukeiToTei + GoukeiToSeibi
                Else
                    GoukeiNaito = GoukeiToTei
                End If

                StrUpdata(i) = StrUpdata(i) + "SalePrice=" & CStr(GoukeiToTei) & ", "
                StrUpdata(i) = StrUpdata(i) + "SalePrice2=" & CStr(GoukeiToSonota) & ", "
                StrUpdata(i) = StrUpdata(i) + "SeibiHiyo=" & CStr(GoukeiToSeibi) & ", "
                StrUpdata(i) = StrUpdata(i) + "CarPrice=" & CStr(GoukeiNaito) & ", "
                StrUpdata(i) = StrUpdata(i) + "UpdateDay='" & P_GetDayOfNow(1) & "', "
                ' Appending Space(1) before Trim turns a Nothing user id into an empty string
                ' instead of failing.
                StrUpdata(i) = StrUpdata(i) + "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                ' The key is written without quotes, so it goes into the statement as a numeric
                ' literal.
                StrUpdata(i) = StrUpdata(i) + "WHERE CustCarIdKey= " & rd("CustCarIdKey").ToString & " "
            End While
        Catch ex As Exception
            ' An error while reading ends the method before any UPDATE has run, so no row has
            ' changed.
            ErrMessage = ex.Message.ToString & vbNewLine & _
                         "S_GorUpdate 1"
            ErrPrefix = "S"
            ErrLevel = 1
            ComMjMsgBox.S_MsgBox(ErrMessage, ErrPrefix, ErrLevel)
            rd.Close()
            cmd.Dispose()
            Exit Sub
        End Try

        rd.Close()
        cmd.Dispose()

        ' i is zero only when the query returned no rows.
        If i > 0 Then
            BlnErrFlg = False

            Dim myTrn As OleDb.OleDbTransaction
            ' トランザクションを開始する
            myTrn = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            ' Every UPDATE runs in the same transaction. The first failure rolls back all earlier
            ' updates and stops the loop, so either every row is converted or none is.
            For i = 1 To UBound(StrUpdata)
                Try
                    Dim cmdMdb1 As New OleDb.OleDbCommand(StrUpdata(i), PubCnDat)
                    cmdMdb1.Transaction = myTrn
                    cmdMdb1.ExecuteNonQuery()
                    cmdMdb1.Dispose()
                Catch ex As Exception
                    myTrn.Rollback()
                    ErrPrefix = ex.Message.ToString & vbNewLine & _
                                "S_GorUpdate 2 Error cmdMdb1" & vbNewLine & _
                                StrUpdata(i)
                    ErrMessage = "S"
                    ErrLevel = 1
                    ComMjMsgBox.S_MsgBox(ErrPrefix, ErrMessage, ErrLevel)
                    S_DebugPrintCommon(ex.Message.ToString & "S_GorUpdate 2 Error cmdMdb1" & vbNewLine & _
                                        StrUpdata(i))
                    BlnErrFlg = True
                    Exit For
                End Try
            Next

            If BlnErrFlg = False Then
                ' 変更を有効にする
                myTrn.Commit()

                ' The reported count is UBound(StrUpdata), which is the number of rows read and
                ' updated.
                ErrMessage = UBound(StrUpdata) & " 件 変換しました。" & vbNewLine & vbNewLine & _
                               "端数処理により差額が発生する場合があります。" & vbNewLine & _
                               "変換結果は必ずご確認下さい。"
                ErrPrefix = "I"
            Else
                ErrMessage = "変換に失敗しました。"
                ErrPrefix = "s"
            End If
        Else
            ErrMessage = "対象件数は ０ 件でした。"
            ErrPrefix = "I"
        End If

        ErrLevel = 1
        ' One message box reports every outcome: success, failure after rollback, or zero rows.
        ComMjMsgBox.S_MsgBox(ErrMessage, ErrPrefix, ErrLevel)
    End Sub

End Class
