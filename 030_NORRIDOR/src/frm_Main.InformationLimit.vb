' Decides how close the usage expiry date is and warns the user on the main form.
' S_InformationLimit compares the caller's current date string with the stored limit date through
' P_GetDateDiff and picks a band from the resulting day count. Each band rewrites the
' lblLicenseInfo text, one character per line, and its colours, and may build a message for
' ComMjMsgBox.S_MsgBoxAutoClose. The two farthest bands record the date in Environ.ini so their
' popup appears once per date string, while the nearer bands set a message on every call. A
' negative count also switches on trial-version mode.
Imports CP8GETNTP.MjComConst
Imports CP8GETNTP.MjComDataAccess
Imports CP8GETNTP.MjComSystem
Imports CP8GETNTP.MjComStringProc
Imports CP8GETNTP.MjComAPI
Imports System.Data.Odbc
Imports CP8GETNTP.MjComMsgBox

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InStrNowDateString must be a date string; it is both compared with the limit date and stored
    ''' in the INI file as the "already shown" marker.
    ''' </summary>
    Private Sub S_InformationLimit(ByVal InStrNowDateString As String)

        Dim StrDiff As String
        Dim StrChekDate As String
        Dim StrYukoKigen As String

        Dim IntMsgTime As Integer
        Dim StrMsgBox As String = ""
        Dim StrKind As String

        ' In demo mode the label and INI file are left untouched and no message appears.
        If ComMjVariable.PubBlnDemo = True Then
            Exit Sub
        End If

        IntMsgTime = 0

        ' Appending a space before trimming turns a Nothing argument into an empty string, so
        ' IsDate returns False instead of failing.
        If IsDate(Trim$(InStrNowDateString & Space(1))) = False Then
            Exit Sub
        End If

        StrYukoKigen = ComMjVariable.PubStrLimitMaxDate

        ' A missing or unparsable limit date ends the check silently, leaving the label as it was.
        If IsDate(Trim$(StrYukoKigen & Space(1))) = False Then
            Exit Sub
        End If

        ' The day count comes back as a string and is checked before CDbl so a non-numeric result
        ' exits instead of throwing.
        StrDiff = P_GetDateDiff("d", StrYukoKigen, InStrNowDateString)

        If IsNumeric(StrDiff) = False Then
            Exit Sub
        End If

        StrChekDate = ""
        IntMsgTime = 0
        StrKind = ""

        ' Select Case takes the first matching clause, so a count of 21 lands in the 21 To 30
        ' band, not 8 To 21. A count above 60 matches nothing: no message, and the label keeps its
        ' previous text and colours.
        Select Case CDbl(StrDiff)
            Case 31 To 60

                ' The section name is a fixed prefix joined to PubStrRegKey2; an absent key reads
                ' as an empty string, so the first check always shows the popup.
                StrChekDate = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & ComMjConst.PubStrRegKey2, "YUKOKIGENINFO", "")

                ' The comparison is textual, so a later call with the same date string skips the
                ' popup. Only the label is refreshed. The INI value is written before the message
                ' is built.
                If StrChekDate <> InStrNowDateString Then
                    Call ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & ComMjConst.PubStrRegKey2, "YUKOKIGENINFO", InStrNowDateString)

                    StrMsgBox = "ご利用有効期限終了まで６０日以内になりました。" & vbCrLf & _
                                "ご利用期間の延長手続をお受けしますので延長手続を行って" & vbCrLf & _
                                "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & _
                                vbCrLf & _
                                "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate

                    IntMsgTime = 4000
                    StrKind = "I"

                End If

                lblLicenseInfo.Text = "有" & vbCrLf & _
                        "効" & vbCrLf & _
                        "期" & vbCrLf & _
                        "限" & vbCrLf & _
                        "終" & vbCrLf & _
                        "了" & vbCrLf & _
                        "ま" & vbCrLf & _
                        "で" & vbCrLf & _
                        "６" & vbCrLf & _
                        "０" & vbCrLf & _
                        "日" & vbCrLf & _
                        "以" & vbCrLf & _
                        "内"

                ' Only ForeColor is set here, so any BackColor left from an earlier band stays in
                ' place.
                lblLicenseInfo.ForeColor = System.Drawing.Color.Blue


            Case 21 To 30

                ' Same once-per-date INI gate as the 31 To 60 band, sharing the same key, so
                ' moving between the two bands on one date shows no second popup.
                StrChekDate = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & ComMjConst.PubStrRegKey2, "YUKOKIGENINFO", "")

                If StrChekDate <> InStrNowDateString Then
                    Call ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan" & ComMjConst.PubStrRegKey2, "YUKOKIGENINFO", InStrNowDateString)

                    StrMsgBox = "ご利用有効期限終了まで一ヶ月以内になりました。" & vbCrLf & _
                                "ご利用期間を延長手続を行って" & vbCrLf & _
                                "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & _
                                vbCrLf & _
                                "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate

                    IntMsgTime = 5000
                    StrKind = "I"

                End If

                lblLicenseInfo.Text = "有" & vbCrLf & _
                        "効" & vbCrLf & _
                        "期" & vbCrLf & _
                        "限" & vbCrLf & _
                        "終" & vbCrLf & _
                        "了" & vbCrLf & _
                        "ま" & vbCrLf & _
                        "で" & vbCrLf & _
                        "一" & vbCrLf & _
                        "ヶ" & vbCrLf & _
                        "月" & vbCrLf & _
                        "以" & vbCrLf & _
                        "内"

                lblLicenseInfo.ForeColor = System.Drawing.Color.Yellow
                lblLicenseInfo.BackColor = System.Drawing.Color.Navy

            ' From this band downward there is no INI gate, and StrMsgBox is set on every call
            ' that reaches it.
            Case 8 To 21


                StrMsgBox = "間もなくご利用有効期限が終了します。" & vbCrLf & _
                            "ご利用期間を延長手続を行って" & vbCrLf & _
                            "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & _
                            vbCrLf & _
                            "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate
                IntMsgTime = 7000
                StrKind = "S"

                lblLicenseInfo.Text = "間" & vbCrLf & _
                        "も" & vbCrLf & _
                        "な" & vbCrLf & _
                        "く" & vbCrLf & _
                        vbCrLf & _
                        "ご" & vbCrLf & _
                        "利" & vbCrLf & _
                        "用" & vbCrLf & _
                        "有" & vbCrLf & _
                        "効" & vbCrLf & _
                        "期" & vbCrLf & _
                        "限" & vbCrLf & _
                        vbCrLf & _
                        "終" & vbCrLf & _
                        "了"

                lblLicenseInfo.ForeColor = System.Drawing.Color.Red


            Case 1 To 7


                StrMsgBox = "有効期限終了まで一週間以内です。" & vbCrLf & _
                            "ご利用期間を延長手続を行って" & vbCrLf & _
                            "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & _
                            vbCrLf & _
                            "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate
                IntMsgTime = 10000
                StrKind = "S"

                lblLicenseInfo.Text = "有" & vbCrLf & _
                        "効" & vbCrLf & _
                        "期" & vbCrLf & _
                        "限" & vbCrLf & _
                        "終" & vbCrLf & _
                        "了" & vbCrLf & _
                        "ま" & vbCrLf & _
                        "で" & vbCrLf & _
                        vbCrLf & _
                        "一" & vbCrLf & _
                        "週" & vbCrLf & _
                        "間" & vbCrLf & _
                        "以" & vbCrLf & _
                        "内"

                lblLicenseInfo.ForeColor = System.Drawing.Color.Black
                lblLicenseInfo.BackColor = System.Drawing.Color.Red


            ' A count of exactly zero means the limit date and the current date are the same day.
            Case Is = 0

                StrMsgBox = "本日でご利用有効期限が終了します。" & vbCrLf & _
                            "ご利用期間を延長手続を行って" & vbCrLf & _
                            "引き続きご利用頂けますようお願い申し上げます。" & vbCrLf & _
                            vbCrLf & _
                            "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate

                IntMsgTime = 0
                StrKind = "S"

                lblLicenseInfo.Text = "本" & vbCrLf & _
                        "日" & vbCrLf & _
                        "で" & vbCrLf & _
                        vbCrLf & _
                        "ご" & vbCrLf & _
                        "利" & vbCrLf & _
                        "用" & vbCrLf & _
                        "有" & vbCrLf & _
                        "効" & vbCrLf & _
                        "期" & vbCrLf & _
                        "限" & vbCrLf & _
                        vbCrLf & _
                        "終" & vbCrLf & _
                        "了"

                lblLicenseInfo.ForeColor = System.Drawing.Color.Black
                lblLicenseInfo.BackColor = System.Drawing.Color.Red

            Case Is < 0
                StrMsgBox = "ご利用有効期限が終了しています。" & vbCrLf & _
                            "ご利用期間を延長手続を行って" & vbCrLf & _
                            "再度、ご利用頂けますようお願い申し上げます。" & vbCrLf & _
                            vbCrLf & _
                            "ご利用期間終了日：" & ComMjVariable.PubStrLimitMaxDate

                ' Trial-version mode is switched on each time a negative count is seen, before the
                ' message appears.
                Call ComMjRegistEtc.S_SetTrialVersion(True)

                IntMsgTime = 0
                StrKind = "S"

                lblLicenseInfo.Text = _
                        "評" & vbCrLf & vbCrLf & _
                        "価" & vbCrLf & vbCrLf & _
                        "版" & vbCrLf & vbCrLf & _
                        "で" & vbCrLf & vbCrLf & _
                        "す"

                lblLicenseInfo.ForeColor = System.Drawing.Color.Yellow
                lblLicenseInfo.BackColor = System.Drawing.Color.Navy

        End Select

        ' StrMsgBox stays empty when a gated band already showed its popup for this date or no
        ' band matched, so no box is opened. StrKind and IntMsgTime are passed through as set by
        ' the chosen band.
        If StrMsgBox <> "" Then
            Call ComMjMsgBox.S_MsgBoxAutoClose(StrMsgBox, StrKind, 1, IntMsgTime)
        End If


    End Sub

End Class
