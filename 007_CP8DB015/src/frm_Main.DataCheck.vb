' Checks the three completion dates on the main form (cash payment, trade-in car pickup,
' instalment payment) and works out one overall completion date from them, and separately detects
' whether any of these values changed. P_DataCheck handles each section only when its flag textbox
' holds "1". It runs date checks on each section, asks the user to confirm clearing a date or
' accepting an unusual one, and writes the latest entered date into lblDateNyukinComplete.
' P_DataCheckHenkoUmu compares each date textbox and that label with their OLD counterparts. It
' therefore sees the newly derived label only when P_DataCheck has run first.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every flagged section passes or the user accepts each warning. Every
    ''' Exit Function leaves the function's default False as the result, and the focused textbox
    ''' shows the user where to correct.
    ''' </summary>
    Private Function P_DataCheck() As Boolean

        '戻り値
        Dim P_Ret As Boolean

        P_Ret = False

        Dim IntChkLoop As Integer
        Dim StrDateTmp() As String
        Dim StrMsg As String
        Dim bolChkDateOK As Boolean


        '現金入金完了≠「取消」のとき、引取日のチェック
        If Trim(txtPayGenkinFLG.Text & "") = "1" Then
            ' An empty date under a set flag means the completion is being cleared. The user is
            ' asked to confirm only when a saved date existed before (OLD is non-empty); answering
            ' No aborts the check.
            If Trim(txtDateGenkinNyukin.Text & "") = "" Then
                If Trim(txtDateGenkinNyukinOLD.Text & "") = "" Then
                Else
                    If ComMjMsgBox.P_MsgYorN("現金 入金完了 の取消になります。" & vbCrLf & "宜しいですか？", 0, 1) = False Then Exit Function
                End If
            Else
                '貸出日チェック
                If Not MjComFunc.P_GetLimitDateCheckForSubPrj(11, 1, Trim(txtDateGenkinNyukin.Text & ""), "") Then
                    ' A red background marks the field that failed the limit check. Nothing in
                    ' this method restores the colour after a later successful check.
                    txtDateGenkinNyukin.BackColor = System.Drawing.Color.Red
                    txtDateGenkinNyukin.Focus()
                    Exit Function
                End If

                ' Both dates go through P_DateFormat2 before comparing, so the order date and the
                ' entered date are compared in the same format. A date earlier than the order date
                ' is only a warning: Yes continues with the next check.
                If MjComStringProc.P_DateFormat2(Trim(txtDateGenkinNyukin.Text & ""), 0) < MjComStringProc.P_DateFormat2(Trim(txtDateOrder.Text & ""), 0) Then
                    If ComMjMsgBox.P_MsgYorN("現金 入金完了日 が ご注文日付より過去の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                        txtDateGenkinNyukin.Focus()
                        Exit Function
                    End If
                End If

                '2008/11/26追加
                '入金完了日は120日以内か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateGenkinNyukin.Text & ""), 120, 120, 1)
                    ' Any nonzero result focuses the field and aborts without a prompt from this
                    ' method, so the user cannot override this range check.
                    Case 0
                        '正常
                    Case Else
                        txtDateGenkinNyukin.Focus()
                        Exit Function
                End Select
                '入金完了日は未来の日付か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateGenkinNyukin.Text & ""), 0, 120, 0)
                    ' Unlike the check above, a nonzero result here can be accepted by the user;
                    ' only No aborts.
                    Case 0
                        '正常
                    Case Else
                        If ComMjMsgBox.P_MsgYorN("現金 入金完了日 が 未来の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                            txtDateGenkinNyukin.Focus()
                            Exit Function
                        End If
                End Select

            End If
        End If


        '下取車入金完了＝「完了」のとき、引取日
        If Trim(txtPayShitadoriCarKinFLG.Text & "") = "1" Then
            ' Same sequence as the cash section: confirm clearing, limit check, order-date
            ' warning, hard range check, then future-date warning.
            If Trim(txtDateShitadoriHikitori.Text & "") = "" Then
                If Trim(txtDateShitadoriHikitoriOLD.Text & "") = "" Then
                Else
                    If ComMjMsgBox.P_MsgYorN("下取車 引取完了 の取消になります。" & vbCrLf & "宜しいですか？", 0, 1) = False Then Exit Function
                End If
            Else
                '貸出日チェック
                If Not MjComFunc.P_GetLimitDateCheckForSubPrj(11, 1, Trim(txtDateShitadoriHikitori.Text & ""), "") Then
                    txtDateShitadoriHikitori.BackColor = System.Drawing.Color.Red
                    txtDateShitadoriHikitori.Focus()
                    Exit Function
                End If

                If MjComStringProc.P_DateFormat2(Trim(txtDateShitadoriHikitori.Text & ""), 0) < MjComStringProc.P_DateFormat2(Trim(txtDateOrder.Text & ""), 0) Then
                    If ComMjMsgBox.P_MsgYorN("下取車 引取完了日 が ご注文日付より過去の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                        txtDateShitadoriHikitori.Focus()
                        Exit Function
                    End If
                End If

                '2008/11/26追加
                '下取車引取完了日は120日以内か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateShitadoriHikitori.Text & ""), 120, 120, 1)
                    Case 0
                        '正常
                    Case Else
                        txtDateShitadoriHikitori.Focus()
                        Exit Function
                End Select
                '下取車引取完了日は未来の日付か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateShitadoriHikitori.Text & ""), 0, 120, 0)
                    Case 0
                        '正常
                    Case Else
                        If ComMjMsgBox.P_MsgYorN("下取車 引取完了日 が 未来の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                            txtDateShitadoriHikitori.Focus()
                            Exit Function
                        End If
                End Select

            End If
        End If


        '割安金入金完了等＝「完了」のとき、貸出日
        If Trim(txtPayKappuKinFLG.Text & "") = "1" Then
            ' Same sequence again for the instalment section, gated by txtPayKappuKinFLG.
            If Trim(txtDateKapuNyukin.Text & "") = "" Then
                If Trim(txtDateKapuNyukinOLD.Text & "") = "" Then
                Else
                    If ComMjMsgBox.P_MsgYorN("割賦払い 割賦金入金処理等完了 の取消になります。" & vbCrLf & "宜しいですか？", 0, 1) = False Then Exit Function
                End If
            Else
                '貸出日チェック
                If Not MjComFunc.P_GetLimitDateCheckForSubPrj(11, 1, Trim(txtDateKapuNyukin.Text & ""), "") Then
                    txtDateKapuNyukin.BackColor = System.Drawing.Color.Red
                    txtDateKapuNyukin.Focus()
                    Exit Function
                End If

                If MjComStringProc.P_DateFormat2(Trim(txtDateKapuNyukin.Text & ""), 0) < MjComStringProc.P_DateFormat2(Trim(txtDateOrder.Text & ""), 0) Then
                    If ComMjMsgBox.P_MsgYorN("割賦払い 割賦金入金処理等完了日 が ご注文日付より過去の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                        txtDateKapuNyukin.Focus()
                        Exit Function
                    End If
                End If


                '2008/11/26追加
                '割賦金入金完了等は120日以内か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateKapuNyukin.Text & ""), 120, 120, 1)
                    Case 0
                        '正常
                    Case Else
                        txtDateKapuNyukin.Focus()
                        Exit Function
                End Select
                '割賦金入金完了等は未来の日付か
                Select Case MjComFunc.P_DateRangeCheck(Trim(txtDateKapuNyukin.Text & ""), 0, 120, 0)
                    Case 0
                        '正常
                    Case Else
                        If ComMjMsgBox.P_MsgYorN("割賦払い 割賦金入金処理等完了日 が 未来の日付です。" & vbCrLf & "宜しいですか？", 1, 1) = False Then
                            txtDateKapuNyukin.Focus()
                            Exit Function
                        End If
                End Select

            End If
        End If

        ' Index 0 of StrDateTmp is kept free for the running maximum. Collected dates start at
        ' index 1, so UBound equals the number of dates collected.
        IntChkLoop = 0
        ReDim StrDateTmp(IntChkLoop)
        bolChkDateOK = True

        If Trim(txtPayGenkinFLG.Text & "") = "1" Then
            If Trim(txtDateGenkinNyukin.Text & "") = "" Then
                ' A set flag with an empty date blanks the overall completion date even when other
                ' flagged sections have dates.
                bolChkDateOK = False
            Else
                IntChkLoop = IntChkLoop + 1
                ReDim Preserve StrDateTmp(IntChkLoop)
                StrDateTmp(IntChkLoop) = MjComStringProc.P_DateFormat2(Trim(txtDateGenkinNyukin.Text & ""), 0)
            End If
        End If
        If Trim(txtPayShitadoriCarKinFLG.Text & "") = "1" Then
            If Trim(txtDateShitadoriHikitori.Text & "") = "" Then
                bolChkDateOK = False
            Else
                IntChkLoop = IntChkLoop + 1
                ReDim Preserve StrDateTmp(IntChkLoop)
                StrDateTmp(IntChkLoop) = MjComStringProc.P_DateFormat2(Trim(txtDateShitadoriHikitori.Text & ""), 0)
            End If
        End If
        If Trim(txtPayKappuKinFLG.Text & "") = "1" Then
            If Trim(txtDateKapuNyukin.Text & "") = "" Then
                bolChkDateOK = False
            Else
                IntChkLoop = IntChkLoop + 1
                ReDim Preserve StrDateTmp(IntChkLoop)
                StrDateTmp(IntChkLoop) = MjComStringProc.P_DateFormat2(Trim(txtDateKapuNyukin.Text & ""), 0)
            End If
        End If
        ' Example: cash flag "1" with 2009/01/10, trade-in flag "1" with 2009/01/15, instalment
        ' flag not "1". The array becomes ("", cash date, trade-in date), UBound is 2, and the
        ' label gets the trade-in date. When no flag is "1", UBound stays 0 and the label is
        ' cleared.
        If bolChkDateOK = True And UBound(StrDateTmp) > 0 Then
            StrDateTmp(0) = StrDateTmp(1)
            For IntChkLoop = 1 To UBound(StrDateTmp)
                ' The latest date is chosen by comparing the formatted strings, the same way the
                ' order-date check above compares them.
                If StrDateTmp(0) < StrDateTmp(IntChkLoop) Then
                    StrDateTmp(0) = StrDateTmp(IntChkLoop)
                End If
            Next IntChkLoop
            lblDateNyukinComplete.Text = StrDateTmp(0)
        Else
            lblDateNyukinComplete.Text = ""
        End If

        ' Reached only after every section has passed or been accepted; the label has already been
        ' updated at this point.
        P_Ret = True

        Return P_Ret

    End Function

    ''' <summary>
    ''' Returns True when any of the three dates or the derived completion label differs from its
    ''' OLD value after trimming. The comparison is on text, so the same date typed in a different
    ''' format counts as a change.
    ''' </summary>
    Private Function P_DataCheckHenkoUmu() As Boolean

        '戻り値
        Dim P_Ret As Boolean
        '作業用
        Dim blnHenkoUmu As Boolean

        P_Ret = False

        blnHenkoUmu = False

        ' The empty Then branch makes each If a "not equal" test. Once blnHenkoUmu is True, later
        ' comparisons cannot set it back to False.
        If Trim(txtDateGenkinNyukin.Text & "") = Trim(txtDateGenkinNyukinOLD.Text & "") Then
        Else
            blnHenkoUmu = True
        End If
        If Trim(txtDateShitadoriHikitori.Text & "") = Trim(txtDateShitadoriHikitoriOLD.Text & "") Then
        Else
            blnHenkoUmu = True
        End If
        If Trim(txtDateKapuNyukin.Text & "") = Trim(txtDateKapuNyukinOLD.Text & "") Then
        Else
            blnHenkoUmu = True
        End If
        ' Including the derived label means a change in the overall completion date counts even
        ' when the three date fields themselves match their OLD values.
        If Trim(lblDateNyukinComplete.Text & "") = Trim(lblDateNyukinCompleteOLD.Text & "") Then
        Else
            blnHenkoUmu = True
        End If

        P_Ret = blnHenkoUmu

        Return P_Ret

    End Function
End Class
