' Fills the trade-in vehicle form from element 1 of shared module-level arrays, and later tells
' whether the user has edited any of those values. P_FormSet copies each stored value into its
' text box, label or combo box, formatting dates and amounts on the way, and normalizes the stored
' taxable-business code in the array itself. P_CheckChenge walks the same controls in much the
' same order and compares each one back to the same array element. It returns True at the first
' difference or non-numeric amount. Option Compare Text makes every string comparison here
' case-insensitive, and Option Strict Off allows the implicit text-to-number conversions both
' methods rely on.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fTradein
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every control was filled; any runtime error jumps to P_FormSet_Err
    ''' and returns False, leaving the controls set before the error with their new values and the
    ''' rest unchanged.
    ''' </summary>
    Private Function P_FormSet() As Boolean

        P_FormSet = False

        On Error GoTo P_FormSet_Err

        With Me

            ' Appending a space and trimming turns a Nothing element into "" before the date test;
            ' an invalid or empty date clears the box instead of showing raw text.
            If MjComStringProc.P_IsDate(Trim(PubStr下取車査定日(1) & Space(1))) = True Then
                txtShitadoriCarSateiDay.Text = MjComStringProc.P_DateFormat(4, PubStr下取車査定日(1))
            Else
                txtShitadoriCarSateiDay.Text = ""
            End If
            .txtShitadoriCarSateiryokin.Text = MjComStringProc.P_NumFormatVB(PubDecShitadoriSateiryo(1), "#,##0")
            .txtShitadoriCarDaikoHiyo.Text = MjComStringProc.P_NumFormatVB(PubDecShitadorishaDaikoHiyo(1), "#,##0")
            .txtShitadoriCarAzukariHoteiHiyo.Text = MjComStringProc.P_NumFormatVB(PubDec下取車預法定費用(1), "#,##0")
            .txtKatashikiNo.Text = PubStr下取車型式指定番号(1)
            .txtRuibetsuNo.Text = PubStr下取車類別(1)
            .txtShidaroriCarShamei.Text = PubStr下取車名(1)
            .txtShidaroriCarShashu.Text = PubStr下取車種(1)
            ' A numeric era code is used directly as the combo index, so "2" selects entry 2; an
            ' index beyond the list raises an error and ends the fill through the error handler.
            If IsNumeric(Trim(PubStr下取車年式元号(1) & Space(1))) Then
                .CmbShitadoriCarGengo.SelectedIndex = Fix(Trim(PubStr下取車年式元号(1) & Space(1)))
            Else
                ' Under Option Compare Text the lowercase letters "s" and "h" also match here; any
                ' other non-numeric code selects entry 0.
                Select Case PubStr下取車年式元号(1)
                    Case "S"
                        .CmbShitadoriCarGengo.SelectedIndex = 1
                    Case "H"
                        .CmbShitadoriCarGengo.SelectedIndex = 2
                    Case Else
                        .CmbShitadoriCarGengo.SelectedIndex = 0
                End Select
            End If
            .CmbShitadoriNenshikiMM.SelectedIndex = ComMjComboBox.P_SearchComboText(.CmbShitadoriNenshikiMM, PubStrShitadoriNenshikiMM(1))
            If MjComStringProc.P_IsDate(Trim(PubStrShitadoriDateToroku(1) & Space(1))) = True Then
                .txtShitadoriDateToroku.Text = MjComStringProc.P_DateFormat(4, PubStrShitadoriDateToroku(1))
            Else
                .txtShitadoriDateToroku.Text = ""
            End If
            .txtShitadoriCarNenshiki.Text = PubStr下取車年式(1)
            .txtShitadoriCarKatashiki.Text = PubStr下取車型式(1)
            .CmbShitadoriCarNoRikuun.Text = PubStr下取車陸運局(1) & ""
            .txtShitadoriCarNo1.Text = PubStr下取車番号1(1)
            .txtShitadoriCarNoKigo.Text = PubStr下取車記号(1)
            .txtShitadoriCarNo2.Text = PubStr下取車番号2(1)
            .txtShitadoriCarShdaiNo.Text = PubStr下取車車台番号(1)
            .txtShitadoriCarSokoKyori.Text = MjComStringProc.P_NumFormatVB(PubInt下取車走行距離(1), "#,##0")
            If MjComStringProc.P_IsDate(Trim(PubStr下取車車検満了日(1) & Space(1))) = True Then
                .txtShitadoriCarShakenDay.Text = MjComStringProc.P_DateFormat(4, PubStr下取車車検満了日(1))
            Else
                .txtShitadoriCarShakenDay.Text = ""
            End If
            .txtShitadoriCarJibaisekiZan.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車自賠責未経過額(1), "#,##0")
            .txtShitadoriRecycleKin.Text = MjComStringProc.P_NumFormatVB(PubDecShitadoriRecycleKin(1), "#,##0")
            .txtShitadoriCarJidoshaZeiZan.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車自動車税未経過額(1), "#,##0")
            ' The label shows the sum of the unexpired compulsory insurance, unexpired vehicle tax
            ' and recycle fee, e.g. 12,000 + 8,000 + 10,000 gives "30,000".
            .lblShitadoriCarZanTotal.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車自賠責未経過額(1) + PubDecW下取車自動車税未経過額(1) + PubDecShitadoriRecycleKin(1), "#,##0")
            .txtShitadoriCarSateigaku.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車査定額(1), "#,##0")
            .txtShitadoriCarZansaigaku.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車残債額(1), "#,##0")
            .txtShitadoriCarZansaiPayHoho.Text = PubStrW下取車残債支払方法(1)
            .lblShitadoriCarKakaku.Text = MjComStringProc.P_NumFormatVB(PubDecW下取車価格(1), "#,##0")
            ' Forces a number into the recycle box so that the subtraction below cannot fail on
            ' non-numeric text.
            If IsNumeric(Trim(.txtShitadoriRecycleKin.Text & "")) = False Then
                .txtShitadoriRecycleKin.Text = 0
            End If

            ' Option Strict Off converts both text values to numbers before subtracting, e.g. an
            ' assessed "500,000" minus a recycle fee of "10,000" shows "490,000".
            .lblShitadoriCarKakaku2.Text = MjComStringProc.P_NumFormatVB(.txtShitadoriCarSateigaku.Text - Trim(.txtShitadoriRecycleKin.Text & ""), "#,##0")

            ' The stored code is rewritten to "0" when empty or anything other than "0" or "1",
            ' e.g. "5" becomes "0", so the index below is always 0 or 1 and P_CheckChenge later
            ' compares against the normalized value.
            If Trim(PubStr課税事業者区分(1) & Space(1)) = "" Then
                PubStr課税事業者区分(1) = "0"
            ElseIf PubStr課税事業者区分(1) <> "0" And PubStr課税事業者区分(1) <> "1" Then
                PubStr課税事業者区分(1) = "0"
            End If

            .CmbKazeiJigyoshaKbn.SelectedIndex = Fix(PubStr課税事業者区分(1))

            ' Index 0 disables the trade-in tax box and any other index enables it.
            If .CmbKazeiJigyoshaKbn.SelectedIndex = 0 Then
                .txtShitadoriCarTax.Enabled = False
            Else
                .txtShitadoriCarTax.Enabled = True
            End If

            .txtShitadoriCarTax.Text = MjComStringProc.P_NumFormatVB(PubDecShitadorishaTaxKin(1), "#,##0")
            .txtShiadoriCustCarIdKey.Text = PubLngShiadoriCustCarIdKey(1)
            .txtShitadoriCarTaxRitsu.Text = MjComStringProc.P_NumFormatVB(PubDblShitadoriTaxRitsu(1), "#,##0.0")
            .txtShitadoriCarShoyusha.Text = PubStrW下取車所有者名(1)
            .txtShitadoriCarShiyosha.Text = PubStrW下取車使用者名(1)
            .txtShitadoriOwnewAddress.Text = PubStrShitadoriOwnewAddress(1)
            .txtShitadoriOperatorAddress.Text = PubStrShitadoriOperatorAddress(1)
        End With

        ' Reached only when no assignment raised an error.
        P_FormSet = True
        Exit Function

        'エラー
P_FormSet_Err:

        Exit Function

    End Function
    ''' <summary>
    ''' Returns True when any control differs from its stored value. The result starts as True, so
    ''' each early Exit Function reports a change, and only a pass through every check reaches the
    ''' False at the end. An amount box that is empty or holds non-numeric text also counts as a
    ''' change.
    ''' </summary>
    Private Function P_CheckChenge() As Boolean
        P_CheckChenge = True

        ' Dates and plain text fields are compared as strings, case-insensitively under Option
        ' Compare Text.
        If PubStr下取車査定日(1) <> txtShitadoriCarSateiDay.Text Then
            Exit Function
        End If
        ' Amounts are compared as Decimal values, so "1,000" in the box matches a stored 1000
        ' regardless of separators.
        If IsNumeric(txtShitadoriCarSateiryokin.Text) Then
            If PubDecShitadoriSateiryo(1) <> CDec(txtShitadoriCarSateiryokin.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarDaikoHiyo.Text) Then
            If PubDecShitadorishaDaikoHiyo(1) <> CDec(txtShitadoriCarDaikoHiyo.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarAzukariHoteiHiyo.Text) Then
            If PubDec下取車預法定費用(1) <> CDec(txtShitadoriCarAzukariHoteiHiyo.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If PubStr下取車型式指定番号(1) <> txtKatashikiNo.Text Then
            Exit Function
        End If
        If PubStr下取車類別(1) <> txtRuibetsuNo.Text Then
            Exit Function
        End If
        If PubStr下取車名(1) <> txtShidaroriCarShamei.Text Then
            Exit Function
        End If
        If PubStr下取車種(1) <> txtShidaroriCarShashu.Text Then
            Exit Function
        End If
        ' The stored era code is compared with the selected index as text, the letter codes "S" and
        ' "H" being read as the index the fill selects for them.
        Dim strGengoIdx As String = PubStr下取車年式元号(1)
        Select Case strGengoIdx
            Case "S"
                strGengoIdx = "1"
            Case "H"
                strGengoIdx = "2"
        End Select
        ' The comparison is done on text, so a stored "2" matches a selected index of 2.
        If strGengoIdx <> CStr(CmbShitadoriCarGengo.SelectedIndex) Then
            Exit Function
        End If
        If PubStr下取車年式(1) <> txtShitadoriCarNenshiki.Text Then
            Exit Function
        End If
        ' The month combo is compared by its displayed text, not by its index.
        If PubStrShitadoriNenshikiMM(1) <> CmbShitadoriNenshikiMM.Text Then
            Exit Function
        End If
        If PubStrShitadoriDateToroku(1) <> txtShitadoriDateToroku.Text Then
            Exit Function
        End If
        If PubStr下取車型式(1) <> txtShitadoriCarKatashiki.Text Then
            Exit Function
        End If
        If PubStr下取車陸運局(1) <> CmbShitadoriCarNoRikuun.Text Then
            Exit Function
        End If
        If PubStr下取車番号1(1) <> txtShitadoriCarNo1.Text Then
            Exit Function
        End If
        If PubStr下取車記号(1) <> txtShitadoriCarNoKigo.Text Then
            Exit Function
        End If
        If PubStr下取車番号2(1) <> txtShitadoriCarNo2.Text Then
            Exit Function
        End If
        If PubStr下取車車台番号(1) <> txtShitadoriCarShdaiNo.Text Then
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarSokoKyori.Text) Then
            ' The mileage text is passed through MjComStringProc.P_Kirisute before it is compared
            ' with the stored integer.
            If PubInt下取車走行距離(1) <> MjComStringProc.P_Kirisute(txtShitadoriCarSokoKyori.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        ' Appending "" turns a Nothing Text into "" so an empty box matches an empty stored value.
        If PubStr下取車車検満了日(1) <> txtShitadoriCarShakenDay.Text & "" Then
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarJibaisekiZan.Text) Then
            If PubDecW下取車自賠責未経過額(1) <> CDec(txtShitadoriCarJibaisekiZan.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriRecycleKin.Text) Then
            If PubDecShitadoriRecycleKin(1) <> CDec(txtShitadoriRecycleKin.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarJidoshaZeiZan.Text) Then
            If PubDecW下取車自動車税未経過額(1) <> CDec(txtShitadoriCarJidoshaZeiZan.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarSateigaku.Text) Then
            If PubDecW下取車査定額(1) <> CDec(txtShitadoriCarSateigaku.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarZansaigaku.Text) Then
            If PubDecW下取車残債額(1) <> CDec(txtShitadoriCarZansaigaku.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If PubStrW下取車残債支払方法(1) <> txtShitadoriCarZansaiPayHoho.Text & "" Then
            Exit Function
        End If
        If IsNumeric(lblShitadoriCarKakaku.Text) Then
            If PubDecW下取車価格(1) <> CDec(lblShitadoriCarKakaku.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        ' The stored code was normalized to "0" or "1" by P_FormSet, so it is compared with the
        ' selected index as text.
        If PubStr課税事業者区分(1) <> CStr(CmbKazeiJigyoshaKbn.SelectedIndex) Then
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarTaxRitsu.Text) Then
            ' With Option Strict Off the text is converted to a number for this Double comparison,
            ' so "10.0" in the box equals a stored 10.
            If PubDblShitadoriTaxRitsu(1) <> txtShitadoriCarTaxRitsu.Text Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If IsNumeric(txtShitadoriCarTax.Text) Then
            If PubDecShitadorishaTaxKin(1) <> CDec(txtShitadoriCarTax.Text) Then
                Exit Function
            End If
        Else
            Exit Function
        End If
        If PubStrW下取車所有者名(1) <> txtShitadoriCarShoyusha.Text & "" Then
            Exit Function
        End If
        If PubStrW下取車使用者名(1) <> txtShitadoriCarShiyosha.Text & "" Then
            Exit Function
        End If
        If PubStrShitadoriOwnewAddress(1) <> txtShitadoriOwnewAddress.Text & "" Then
            Exit Function
        End If
        If PubStrShitadoriOperatorAddress(1) <> txtShitadoriOperatorAddress.Text & "" Then
            Exit Function
        End If
        ' Every control matched its stored value, so no change is reported.
        P_CheckChenge = False
    End Function
End Class
