' Normalizes the text of the form's numeric and date text boxes each time focus leaves one of the
' listed controls, then calls S_ReCalcShiirePrice. A single handler is wired to the Leave event of
' all these controls. It branches first on the sender's runtime type name and then on the
' control's Name. Numeric fields are reformatted with a pattern or reset to 0, and date fields are
' passed through MjComStringProc.P_DateFormat2. Combo boxes pass through unchanged. Every Leave,
' whatever branch it takes, ends with the same recalculation call, so that call reads the text
' only after it has been normalized.
Imports VB = Microsoft.VisualBasic

Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

#End Region

    ''''''''''''''''''''''''''''''''''''''''''''''
    '　関数名　：Control_LeaveProc
    '　機能　　：コントロールのリーブイベント用処理
    '　備考　　：
    ''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Control_LeaveProc(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtSokoKyoriShiire.Leave, _
        txtHoshoKyori.Leave, _
        txtHoshoMonths.Leave, _
        CmbHoshoKbn.Leave, _
        txtTaShireDate4.Leave, _
        txtTaShireDate3.Leave, _
        txtTaShireDate2.Leave, _
        txtTaShireDate1.Leave, _
        txtTaShireDate0.Leave, _
        txtTaShireDate9.Leave, _
        txtTaShireDate8.Leave, _
        txtTaShireDate7.Leave, _
        txtTaShireDate6.Leave, _
        txtTaShireDate5.Leave, _
        txtTaShireMoney0.Leave, _
        CmbTaShireTaxKbn0.Leave, _
        txtTaShireMoney9.Leave, _
        CmbTaShireTaxKbn9.Leave, _
        txtTaShireMoney8.Leave, _
        CmbTaShireTaxKbn8.Leave, _
        txtTaShireMoney7.Leave, _
        CmbTaShireTaxKbn7.Leave, _
        txtTaShireMoney6.Leave, _
        CmbTaShireTaxKbn6.Leave, _
        txtTaShireMoney5.Leave, _
        CmbTaShireTaxKbn5.Leave, _
        txtTaShireMoney4.Leave, _
        CmbTaShireTaxKbn4.Leave, _
        txtTaShireMoney3.Leave, _
        CmbTaShireTaxKbn3.Leave, _
        txtTaShireMoney2.Leave, _
        CmbTaShireTaxKbn2.Leave, _
        txtTaShireMoney1.Leave, _
        CmbTaShireTaxKbn1.Leave, _
        CmbTenkenboUmu.Leave, _
        CmbShuriRekiUmu.Leave, _
        CmbHoshoDocUmu.Leave, _
        CmbManualUmu.Leave, _
        txtSecretNotes.Leave, _
        txtRakusatsuRyo.Leave, _
        txtHokenRyo.Leave, _
        txtRecycleDepoMoney.Leave, _
        txtMichokaJidoshaZei.Leave, _
        txtUnpanHiyo.Leave, _
        txtSalePrice.Leave, _
        txtHontaiShirePrice.Leave, _
        CmbHontaiPriceTaxKbn.Leave, _
        CmbRakusatsuRyoTaxKbn.Leave, _
        CmbUnpanHiyoTaxKbn.Leave, _
        txtShireTaxRitsu.Leave, _
        CmbShireKbn.Leave, _
        CmbShiyoKbn.Leave, _
        txtSalePrice2.Leave, _
        txtSeibiHiyo.Leave, _
        txtJidoshaShutokuZei.Leave, _
        CmbCarPrice.Leave, _
        CmbStaffName.Leave, _
        txtDateSaled.Leave, _
        txtDateOrder.Leave, _
        txtDateEstimate.Leave, _
        txtOrderNo.Leave, _
        CmbConfirmDoc.Leave, _
        CmbTaShireNaiyo0.Leave, _
        CmbTaShireNaiyo9.Leave, _
        CmbTaShireNaiyo8.Leave, _
        CmbTaShireNaiyo7.Leave, _
        CmbTaShireNaiyo6.Leave, _
        CmbTaShireNaiyo5.Leave, _
        CmbTaShireNaiyo4.Leave, _
        CmbTaShireNaiyo3.Leave, _
        CmbTaShireNaiyo2.Leave, _
        CmbTaShireNaiyo1.Leave

        Dim objCmb As ComboBox
        Dim objTxt As TextBox
        ' The match is on the exact runtime type name, so a control whose class derives from
        ' TextBox or ComboBox would match neither case and would only reach the recalculation at
        ' the end.
        Select Case sender.GetType.Name

            '//-- コンボボックス --//
            Case "ComboBox"
                objCmb = CType(sender, ComboBox)

                ' Each listed combo box falls into a case with no statements, so leaving a combo
                ' box changes nothing in this method except through the recalculation call below.
                Select Case CType(sender, ComboBox).Name

                    Case _
                        CmbTenkenboUmu.Name, _
                        CmbShuriRekiUmu.Name, _
                        CmbManualUmu.Name, _
                        CmbHoshoDocUmu.Name, _
                        CmbShireKbn.Name, _
                        CmbHontaiPriceTaxKbn.Name, _
                        CmbUnpanHiyoTaxKbn.Name, _
                        CmbRakusatsuRyoTaxKbn.Name, _
                        CmbShiyoKbn.Name, _
                        CmbCarPrice.Name, _
                        CmbTaShireNaiyo0.Name, _
                        CmbTaShireNaiyo1.Name, _
                        CmbTaShireNaiyo2.Name, _
                        CmbTaShireNaiyo3.Name, _
                        CmbTaShireNaiyo4.Name, _
                        CmbTaShireNaiyo5.Name, _
                        CmbTaShireNaiyo6.Name, _
                        CmbTaShireNaiyo7.Name, _
                        CmbTaShireNaiyo8.Name, _
                        CmbTaShireNaiyo9.Name, _
                        CmbTaShireTaxKbn0.Name, _
                        CmbTaShireTaxKbn1.Name, _
                        CmbTaShireTaxKbn2.Name, _
                        CmbTaShireTaxKbn3.Name, _
                        CmbTaShireTaxKbn4.Name, _
                        CmbTaShireTaxKbn5.Name, _
                        CmbTaShireTaxKbn6.Name, _
                        CmbTaShireTaxKbn7.Name, _
                        CmbTaShireTaxKbn8.Name, _
                        CmbTaShireTaxKbn9.Name, _
                        CmbStaffName.Name, _
                        CmbHoshoKbn.Name
                        '何もしない

                End Select

                '//-- テキストボックス --//
            Case "TextBox"
                objTxt = CType(sender, TextBox)

                Select Case CType(sender, TextBox).Name
                    Case _
                        txtSokoKyoriShiire.Name, _
                        txtHontaiShirePrice.Name, _
                        txtUnpanHiyo.Name, _
                        txtRakusatsuRyo.Name, _
                        txtMichokaJidoshaZei.Name, _
                        txtHokenRyo.Name, _
                        txtRecycleDepoMoney.Name, _
                        txtSalePrice.Name, _
                        txtSalePrice2.Name, _
                        txtJidoshaShutokuZei.Name, _
                        txtSeibiHiyo.Name, _
                        txtTaShireMoney0.Name, _
                        txtTaShireMoney1.Name, _
                        txtTaShireMoney2.Name, _
                        txtTaShireMoney3.Name, _
                        txtTaShireMoney4.Name, _
                        txtTaShireMoney5.Name, _
                        txtTaShireMoney6.Name, _
                        txtTaShireMoney7.Name, _
                        txtTaShireMoney8.Name, _
                        txtTaShireMoney9.Name, _
                        txtHoshoMonths.Name, _
                        txtHoshoKyori.Name

                        ' IsNumeric is tested on the text with surrounding spaces removed. VB's
                        ' IsNumeric accepts thousands separators, so a value already shown as
                        ' 1,234 passes and is formatted again instead of being reset. The pattern
                        ' "#,##0" groups thousands and shows no decimals in VB format notation, so
                        ' an entry of 1234 corresponds to 1,234.
                        If IsNumeric(VB.Trim(objTxt.Text.ToString & Space(1))) Then
                            objTxt.Text = MjComStringProc.P_NumFormatVB(VB.Trim(objTxt.Text.ToString & Space(1)), "#,##0")
                        Else
                            ' Anything non-numeric, including an empty box, is replaced by the
                            ' integer 0, which becomes the text "0" through implicit conversion.
                            ' These fields are therefore never left blank or non-numeric after
                            ' Leave.
                            objTxt.Text = 0
                        End If

                    Case txtShireTaxRitsu.Name
                        ' This follows the same rule as the fields above, but the pattern
                        ' "#,##0.0" keeps one decimal place, so an entry of 8 corresponds to 8.0.
                        If IsNumeric(VB.Trim(objTxt.Text.ToString & Space(1))) Then
                            objTxt.Text = MjComStringProc.P_NumFormatVB(VB.Trim(objTxt.Text.ToString & Space(1)), "#,##0.0")
                        Else
                            objTxt.Text = 0
                        End If

                    Case txtOrderNo.Name
                        ' A numeric order number is left exactly as typed, with no separators
                        ' added. Only non-numeric or blank text is reset to 0.
                        If IsNumeric(VB.Trim(objTxt.Text.ToString & Space(1))) Then
                            '//挙動なし(formatは決まっているはず)
                        Else
                            objTxt.Text = 0
                        End If

                    Case _
                        txtTaShireDate0.Name, _
                        txtTaShireDate1.Name, _
                        txtTaShireDate2.Name, _
                        txtTaShireDate3.Name, _
                        txtTaShireDate4.Name, _
                        txtTaShireDate5.Name, _
                        txtTaShireDate6.Name, _
                        txtTaShireDate7.Name, _
                        txtTaShireDate8.Name, _
                        txtTaShireDate9.Name, _
                        txtDateEstimate.Name, _
                        txtDateOrder.Name, _
                        txtDateSaled.Name
                        ' Date fields are rewritten unconditionally, whether empty or not, through
                        ' P_DateFormat2 with the argument 2. What a blank or malformed entry
                        ' becomes is decided inside that helper.
                        objTxt.Text = MjComStringProc.P_DateFormat2(objTxt.Text.ToString, 2)

                    ' Free-text notes are left untouched and never go through the numeric or date
                    ' handling.
                    Case txtSecretNotes.Name
                    Case CmbConfirmDoc.Name

                End Select

        End Select

        ' This runs after every handled Leave, including combo boxes and unmatched controls, and
        ' always after the normalization above. Any change that must be visible to the
        ' recalculation has to happen before this line.
        Call S_ReCalcShiirePrice()    '仕入価格再計算

    End Sub

End Class
