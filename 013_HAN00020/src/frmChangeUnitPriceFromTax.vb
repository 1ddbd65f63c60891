' Converts the stored selling prices (PRICE, SP_PRICE1, SP_PRICE2) and cost (GENKA) of master rows
' in the table named by frm_Main.ObjStrTargetMaster from one tax handling and rate to another. The
' load handler preselects before and after settings that are the reverse of the current global tax
' handling and rate. P_DataCheck rejects combinations that would change nothing. S_GoUpdate then
' asks for confirmation, reads the matching rows, builds one UPDATE per row and applies them all
' in a single transaction. The combo index also serves as the TaxHoho column value (0 for
' exclusive tax, 1 for inclusive), so it drives both the row filter and the value written back.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class frmChangeUnitPriceFromTax

    ''' <summary>
    ''' Opened through Process.Start when the help button is pressed.
    ''' </summary>
    Private Const ObjCnStrOnLineHelpURL As String = "http://www.helpdesk.example/helpcp8db/cp8dbhelp0001-12.html"

    Private Sub frmChangeUnitPriceFromTax_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmChangeUnitPriceFromTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Me.Text = "販売単価・原価 一括変更"
        Me.lblTitle.Text = "税処理変更による 販売単価・原価 の一括変換"

        Me.ToolTip1.SetToolTip(Me.BtnHelp, "オンラインヘルプ（インターネット接続環境下で利用できます。）")
        Me.ToolTip1.SetToolTip(Me.BtnGo, "処理を開始します。")
        Me.ToolTip1.SetToolTip(Me.BtnExit, "処理中止して前画面に戻ります。")

        ' Sets the keyboard order to before combo, before rate, after combo, after rate, starting
        ' at 0.
        i = 0
        CmbTaxHoho1.TabIndex = i
        i = i + 1
        Rbtn1_5.TabIndex = i
        i = i + 1
        CmbTaxHoho2.TabIndex = i
        i = i + 1
        Rbtn2_5.TabIndex = i

        ' Both combos are filled from the same list, so an index means the same tax handling in
        ' either one and can be compared directly in P_DataCheck.
        Call ComMjComboBox.S_SetComboBox_ConstTaxHoho(CmbTaxHoho1)
        Call ComMjComboBox.S_SetComboBox_ConstTaxHoho(CmbTaxHoho2)
        ' Presets the rates as a switch away from the current global rate: with 8 the before rate
        ' is 5 and the after rate is 8; with any other value the before rate is 8 and the after
        ' rate is 5.
        If PubDblZeiritsu = 8 Then
            Rbtn1_5.Checked = True
            Rbtn2_8.Checked = True
        Else
            Rbtn1_8.Checked = True
            Rbtn2_5.Checked = True
        End If

        ' Presets the reverse of the current handling: with PubIntZeiShori 0 the before combo gets
        ' index 1 (inclusive) and the after combo gets index 0 (exclusive).
        If ComMjVariable.PubIntZeiShori = 0 Then        '外税
            CmbTaxHoho1.SelectedIndex = 1
            CmbTaxHoho2.SelectedIndex = 0
        Else                                            '内税
            CmbTaxHoho1.SelectedIndex = 0
            CmbTaxHoho2.SelectedIndex = 1
        End If
        ' The after-side rounding radio mirrors the global PubIntHasuShori; any value other than 0
        ' or 1 falls through to the round-up option.
        If ComMjVariable.PubIntHasuShori = 0 Then       '切捨て
            RbtnTaxHasuSute2_0.Checked = True
        ElseIf ComMjVariable.PubIntHasuShori = 1 Then   '四捨五入
            RbtnTaxHasuRound2_1.Checked = True
        Else                                            '切上げ
            RbtnTaxHasuAge2_2.Checked = True
        End If
    End Sub
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGo.Click, BtnExit.Click, BtnHelp.Click
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case Me.BtnGo.Name
                ' The form closes after S_GoUpdate returns, including when the user answers No at
                ' its confirmation prompt.
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Call S_GoUpdate()
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Me.Close()
            Case Me.BtnExit.Name
                Me.Close()
            Case Me.BtnHelp.Name
                'オンラインヘルプ
                On Error Resume Next
                System.Diagnostics.Process.Start(ObjCnStrOnLineHelpURL)
                On Error GoTo 0

        End Select
    End Sub
    ''' <summary>
    ''' Returns True only when both combos have a value and the pair would change something.
    ''' Exclusive to exclusive is always rejected, and inclusive to inclusive is accepted only when
    ''' the two rates differ. Focus returns to the before combo on each rejection.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim p_errCode As Boolean = False
        If Trim(CmbTaxHoho1.Text & "") = "" Or Trim(CmbTaxHoho2.Text & "") = "" Then
            Call ComMjMsgBox.S_MsgBox("税処理は必ず設定して下さい。", "S", 1)
            CmbTaxHoho1.Focus()
        ElseIf CmbTaxHoho1.SelectedIndex = 0 And CmbTaxHoho2.SelectedIndex = 0 Then
            '外税と外税の場合
            Call ComMjMsgBox.S_MsgBox("外税から外税への単価変更は変更箇所がありません。", "S", 1)
            CmbTaxHoho1.Focus()
        ElseIf CmbTaxHoho1.SelectedIndex = 1 And CmbTaxHoho2.SelectedIndex = 1 Then
            If Rbtn1_5.Checked = True And Rbtn2_5.Checked = True Then
                Call ComMjMsgBox.S_MsgBox("税処理も税率も変更前、変更後が同じです。", "S", 1)
                CmbTaxHoho1.Focus()
            ElseIf Rbtn1_8.Checked = True And Rbtn2_8.Checked = True Then
                Call ComMjMsgBox.S_MsgBox("税処理も税率も変更前、変更後が同じです。", "S", 1)
                CmbTaxHoho1.Focus()
            Else
                p_errCode = True
            End If
        Else
            p_errCode = True
        End If
        Return p_errCode
    End Function
    Private Sub S_GoUpdate()
        Dim p_intHasu1, p_intHasu2, p_zeiritu1, p_zeiritu2 As Integer
        Dim p_strUpdate() As String
        Dim p_strBuf As String
        Dim p_strWk As String
        Dim p_strFrom1 As String
        Dim p_strWhere1 As String
        Dim cmd As OleDbCommand
        Dim ResultSet As OleDbDataReader
        Dim p_intNum As Integer
        Dim p_dblG As Double
        Dim p_dblP As Double
        Dim p_dblS1 As Double
        Dim p_dblS2 As Double
        Dim p_strMsg As String
        Dim p_strMsgKind As String
        Dim p_intAns As Integer
        Dim p_strSql As String
        Dim blnErr As Boolean
        Dim cnt As Integer
        Dim ct As OleDbCommand
        Dim objOldTransaction As OleDbTransaction

        ' Only the 5 % radios are tested, so an unchecked 5 % radio means 8 %.
        If Rbtn1_5.Checked = True Then
            p_zeiritu1 = 5
        Else
            p_zeiritu1 = 8
        End If
        If Rbtn2_5.Checked = True Then
            p_zeiritu2 = 5
        Else
            p_zeiritu2 = 8
        End If
        ' p_intHasu2 is a fixed 1 used only for the first step of an inclusive-to-inclusive
        ' change, while p_intHasu1 comes from the after-side rounding radios and is used for the
        ' final result.
        p_intHasu2 = 1
        If RbtnTaxHasuSute2_0.Checked = True Then
            p_intHasu1 = 0
        ElseIf RbtnTaxHasuRound2_1.Checked = True Then
            p_intHasu1 = 1
        Else
            p_intHasu1 = 2
        End If

        ' Builds a confirmation text describing the before and after settings. A rate is mentioned
        ' only on the inclusive side.
        p_strMsg = "現在の単価設定が "
        p_strMsg = p_strMsg & CmbTaxHoho1.Text & " "

        If CmbTaxHoho1.SelectedIndex = 1 Then
            p_strMsg = p_strMsg & "で 設定されているデータを " & p_zeiritu1 & " % の税込金額で設定されているとして"
        Else
            p_strMsg = p_strMsg & "で 税抜金額で設定されているデータを"
        End If
        p_strMsg = p_strMsg & vbCrLf & vbCrLf

        p_strMsg = p_strMsg & "新たに " & CmbTaxHoho2.Text
        If CmbTaxHoho2.SelectedIndex = 1 Then
            p_strMsg = p_strMsg & "で 税率が " & p_zeiritu2 & " % の税込金額で設定された単価に"
        Else
            p_strMsg = p_strMsg & "で 税抜金額で設定された単価に"
        End If

        p_strMsg = p_strMsg & "一括変換します。"
        p_strMsg = p_strMsg & vbCrLf & vbCrLf

        p_strMsg = p_strMsg & "開始して宜しいですか？" & vbCrLf & vbCrLf
        p_strMsg = p_strMsg & vbCrLf

        p_strMsg = p_strMsg & "他のユーザがシステムを利用している場合、変換に失敗する場合がありますので、" & vbCrLf
        p_strMsg = p_strMsg & "他のユーザがシステムを利用していない事を確認して下さい。" & vbCrLf & vbCrLf
        p_strMsg = p_strMsg & vbCrLf

        p_strMsg = p_strMsg & "[はい]：開始します。" & vbCrLf & vbCrLf
        p_strMsg = p_strMsg & "[いいえ]：中止します。" & vbCrLf

        ' Answering No leaves the database untouched.
        If ComMjMsgBox.P_MsgYorN(p_strMsg, 1, 1) = False Then
            Exit Sub
        End If

        ' Selects taxable rows (KazeiKbn=1), excluding the title group, whose TaxHoho equals the
        ' before combo index.
        p_strBuf = "SELECT " & frm_Main.ObjStrTargetMaster & ".* "
        p_strFrom1 = " FROM " & frm_Main.ObjStrTargetMaster & " "
        p_strWhere1 = " WHERE (Grp1<>'タイトル') and (KazeiKbn=1) "
        p_strWhere1 = p_strWhere1 & " AND (TaxHoho=" & CmbTaxHoho1.SelectedIndex & ") "
        p_strSql = p_strBuf & p_strFrom1 & p_strWhere1
        p_intNum = 0
        ' Element 0 stays empty and statements start at index 1, so UBound later equals the number
        ' of rows read.
        ReDim Preserve p_strUpdate(p_intNum)
        ' The UPDATE statements are only collected while the reader is open on PubCnDat. They run
        ' after it is closed, because an OleDb connection cannot execute another command while a
        ' reader is still open on it.
        cmd = New OleDbCommand(p_strSql, PubCnDat)
        ResultSet = cmd.ExecuteReader
        Try
            Do While ResultSet.Read
                p_intNum = p_intNum + 1
                ReDim Preserve p_strUpdate(p_intNum)
                p_strUpdate(p_intNum) = "UPDATE " & frm_Main.ObjStrTargetMaster & " "
                p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SET "
                ' Picks one of four conversions from the before and after combo indexes. Each one
                ' writes the four price columns, then TaxHoho and TaxRitsu, where TaxRitsu is
                ' always the after rate.
                If CmbTaxHoho1.SelectedIndex = 1 Then
                    '従来単価が内税の場合
                    If CmbTaxHoho2.SelectedIndex = 0 Then
                        '変更単価が外税の場合
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("PRICE").ToString, p_zeiritu1, p_intHasu1)
                        p_dblP = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("SP_PRICE1").ToString, p_zeiritu1, p_intHasu1)
                        p_dblS1 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("SP_PRICE2").ToString, p_zeiritu1, p_intHasu1)
                        p_dblS2 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("GENKA").ToString, p_zeiritu1, p_intHasu1)
                        p_dblG = CDbl(p_strWk)
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "PRICE=" & p_dblP & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE1=" & p_dblS1 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE2=" & p_dblS2 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "GENKA=" & p_dblG & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxHoho=0, "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxRitsu=" & p_zeiritu2 & ", "

                    Else
                        '変更単価が内税の場合
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("PRICE").ToString, p_zeiritu1, p_intHasu2)
                        p_dblP = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("SP_PRICE1").ToString, p_zeiritu1, p_intHasu2)
                        p_dblS1 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("SP_PRICE2").ToString, p_zeiritu1, p_intHasu2)
                        p_dblS2 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(0, ResultSet("GENKA").ToString, p_zeiritu1, p_intHasu2)
                        p_dblG = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, p_dblP, p_zeiritu2, p_intHasu1)
                        p_dblP = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, p_dblS1, p_zeiritu2, p_intHasu1)
                        p_dblS1 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, p_dblS2, p_zeiritu2, p_intHasu1)
                        p_dblS2 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, p_dblG, p_zeiritu2, p_intHasu1)
                        p_dblG = CDbl(p_strWk)
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "PRICE=" & p_dblP & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE1=" & p_dblS1 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE2=" & p_dblS2 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "GENKA=" & p_dblG & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxHoho=1, "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxRitsu=" & p_zeiritu2 & ", "
                    End If
                Else
                    If CmbTaxHoho2.SelectedIndex = 0 Then
                        '変更単価が外税の場合
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "PRICE=" & ResultSet("PRICE").ToString & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE1=" & ResultSet("SP_PRICE1").ToString & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE2=" & ResultSet("SP_PRICE2").ToString & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "GENKA=" & ResultSet("GENKA").ToString & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxHoho=0, "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxRitsu=" & p_zeiritu2 & ", "
                    Else
                        '変更単価が内税の場合
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, ResultSet("PRICE").ToString, p_zeiritu2, p_intHasu1)
                        p_dblP = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, ResultSet("SP_PRICE1").ToString, p_zeiritu2, p_intHasu1)
                        p_dblS1 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, ResultSet("SP_PRICE2").ToString, p_zeiritu2, p_intHasu1)
                        p_dblS2 = CDbl(p_strWk)
                        p_strWk = MjComFunc.P_GetShohizeiChangeHoho(1, ResultSet("GENKA").ToString, p_zeiritu2, p_intHasu1)
                        p_dblG = CDbl(p_strWk)
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "PRICE=" & p_dblP & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE1=" & p_dblS1 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "SP_PRICE2=" & p_dblS2 & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "GENKA=" & p_dblG & ", "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxHoho=1, "
                        p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "TaxRitsu=" & p_zeiritu2 & ", "
                    End If
                End If
                ' Every statement also stamps the update date and the trimmed current user ID.
                p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
                ' Each UPDATE targets exactly the row it was computed from, by its IdKey.
                p_strUpdate(p_intNum) = p_strUpdate(p_intNum) & "WHERE IdKey= " & ResultSet("IdKey").ToString & " "
            Loop
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "S_GorUpdate 1", "S", 1)
        End Try
        ResultSet.Close()
        cmd.Dispose()

        If p_intNum > 0 Then
            blnErr = False
            ' All statements share one ReadCommitted transaction, so either every row is converted
            ' or none is.
            objOldTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
            For cnt = 1 To UBound(p_strUpdate)
                Try
                    ct = New OleDbCommand(p_strUpdate(cnt), PubCnDat)
                    ct.Transaction = objOldTransaction
                    ct.ExecuteNonQuery()
                    ct.Dispose()
                Catch ex As Exception
                    ' The first failing statement rolls back everything done so far, shows the
                    ' statement text, and stops the loop.
                    objOldTransaction.Rollback()
                    p_strMsg = ex.Message.ToString & vbCrLf & "S_GorUpdate 2 Error cmdMdb1" & vbCrLf & p_strUpdate(cnt)
                    p_strMsgKind = "S"
                    p_intAns = 1
                    Call ComMjMsgBox.S_MsgBox(p_strMsg, p_strMsgKind, p_intAns)
                    Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "S_GorUpdate 2 Error cmdMdb1" & vbCrLf & p_strUpdate(cnt))
                    blnErr = True
                    Exit For
                End Try
            Next
            If blnErr = False Then
                objOldTransaction.Commit()
                ' Example: three rows read give array indexes 1 to 3, so UBound is 3 and the
                ' message reports 3 rows converted.
                p_strMsg = UBound(p_strUpdate) & " 件 変換しました。" & vbCrLf & vbCrLf
                p_strMsg = p_strMsg & "端数処理により差額が発生する場合があります。" & vbCrLf
                p_strMsg = p_strMsg & "変換結果は必ずご確認下さい。"
                p_strMsgKind = "I"
            Else
                p_strMsg = "変換に失敗しました。"
                p_strMsgKind = "s"
            End If
        Else
            p_strMsg = "対象件数は ０ 件でした。"
            p_strMsgKind = "I"
        End If
        p_intAns = 1
        Call ComMjMsgBox.S_MsgBox(p_strMsg, p_strMsgKind, p_intAns)
    End Sub
End Class
