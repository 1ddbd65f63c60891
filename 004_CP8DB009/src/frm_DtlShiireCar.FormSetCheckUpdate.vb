Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' frm_DtlShiireCar（仕入車両メンテ詳細）の欠けていた部分: P_FormSet / P_DataCheck / P_Update
'   frm_Main とは MjMyPrj の Pub* 値で受け渡す（frm_Main.P_UpdateTblDtZaikoCar がそれを
'   TblDtZaikoCarNew / TblDtZaikoCarNewSub に書き、P_FormSetTblDtZaikoCar が読み戻す）。
'   コンボの Pub* 値は SelectedIndex（frm_Main.S_FormClear の初期値と同じ）、担当者はコードと名称。
'   画像は Pub*Picture*(1～5) が画面の 0～4。
'----------------------------------------------------------------------
Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the record from the shared Pub* values into the controls. Combo values are stored as
    ''' index strings, so Val turns a blank into 0 and selects the first item, while "2" selects the
    ''' third; an index past the item count makes the SelectedIndex setter throw. No path here
    ''' returns False.
    ''' </summary>
    Private Function P_FormSet() As Boolean
        Dim I As Integer

        lblShiresakiCd.Text = PubStrLblShiresakiCd
        lblShiresakiName.Text = PubStrLblShiresakiName
        txtSokoKyoriShiire.Text = PubStrTxtSokoKyoriShiire
        CmbTenkenboUmu.SelectedIndex = CInt(Val(PubStrCmbTenkenboUmu))
        CmbShuriRekiUmu.SelectedIndex = CInt(Val(PubStrCmbShuriRekiUmu))
        CmbManualUmu.SelectedIndex = CInt(Val(PubStrCmbManualUmu))
        CmbHoshoDocUmu.SelectedIndex = CInt(Val(PubStrCmbHoshoDocUmu))
        txtSecretNotes.Text = PubStrSecretNotes
        txtShireTaxRitsu.Text = PubStrTxtShireTaxRitsu
        CmbShireKbn.SelectedIndex = CInt(Val(PubStrCmbShireKbn))
        txtHontaiShirePrice.Text = PubStrTxtHontaiShirePrice
        CmbHontaiPriceTaxKbn.SelectedIndex = CInt(Val(PubStrCmbHontaiPriceTaxKbn))
        txtUnpanHiyo.Text = PubStrTxtUnpanHiyo
        CmbUnpanHiyoTaxKbn.SelectedIndex = CInt(Val(PubStrCmbUnpanHiyoTaxKbn))
        txtRakusatsuRyo.Text = PubStrTxtRakusatsuRyo
        CmbRakusatsuRyoTaxKbn.SelectedIndex = CInt(Val(PubStrCmbRakusatsuRyoTaxKbn))
        txtMichokaJidoshaZei.Text = PubStrTxtMichokaJidoshaZei
        txtHokenRyo.Text = PubStrTxtHokenRyo
        txtRecycleDepoMoney.Text = PubStrTxtRecycleDepoMoney
        txtSalePrice.Text = PubStrTxtSalePrice
        txtSalePrice2.Text = PubStrTxtSalePrice2
        txtJidoshaShutokuZei.Text = PubStrTxtJidoshaShutokuZei
        CmbShiyoKbn.SelectedIndex = CInt(Val(PubStrCmbShiyoKbn))
        CmbCarPrice.SelectedIndex = CInt(Val(PubStrCmbCarPrice))
        txtSeibiHiyo.Text = PubStrTxtSeibiHiyo
        txtDateEstimate.Text = PubStrTxtDateEstimate
        txtDateOrder.Text = PubStrTxtDateOrder
        txtDateSaled.Text = PubStrTxtDateSaled
        txtOrderNo.Text = PubStrOrderNo

        ' The loop bound comes from ObjtxtTaShireDate alone, so the five other row arrays must be
        ' at least as long or this throws.
        For I = 0 To UBound(ObjtxtTaShireDate)
            ObjtxtTaShireDate(I).Text = PubStrTxtTaShireDate(I)
            ObjlblTaShiresakiCd(I).Text = PubStrLblTaShiresakiCd(I)
            ObjlblTaShiresakiName(I).Text = PubStrLblTaShiresakiName(I)
            ' The content combo is a free-text DropDown, so its Text is copied rather than an
            ' index; a value not in the list still shows.
            ObjCmbTaShireNaiyo(I).Text = PubStrCmbTaShireNaiyo(I)
            ObjtxtTaShireMoney(I).Text = PubStrTxtTaShireMoney(I)
            ObjCmbTaShireTaxKbn(I).SelectedIndex = CInt(Val(PubStrCmbTaShireTaxKbn(I)))
        Next

        ' A blank or zero staff code leaves the combo as S_FormClear set it; otherwise
        ' P_SearchComboCode looks up the item index for that code.
        If CInt(Val(PubStrCmbStaffCd)) <> 0 Then
            CmbStaffName.SelectedIndex = ComMjComboBox.P_SearchComboCode(CInt(Val(PubStrCmbStaffCd)), CmbStaffName)
        End If
        CmbConfirmDoc.Text = PubStrCmbConfirmDoc
        CmbHoshoKbn.SelectedIndex = CInt(Val(PubStrHoshoKbn))
        txtHoshoMonths.Text = PubStrHoshoMonths
        txtHoshoKyori.Text = PubStrHoshoKyori

        For I = 0 To UBound(ObjPicImage)
            ' Appending a space before Trim makes Nothing and blank behave the same, so both clear
            ' the slot. The Pub* picture arrays start at 1 while screen slots start at 0: slot 0
            ' reads element 1.
            If Trim(PubStrPictureNameNEW(I + 1) & Space(1)) <> "" Then
                Call S_PicControlChange(2, I, PubStrPictureDirNEW(I + 1) & PubStrPictureNameNEW(I + 1))
                ' These copies read ObjStrPicDir and ObjStrPicFileName after S_PicControlChange,
                ' so the Old values hold whatever that call left there.
                ObjStrPicDirOld(I) = ObjStrPicDir(I)
                ObjStrPicFileNamOld(I) = ObjStrPicFileName(I)
            Else
                Call S_PicControlChange(1, I, "")
            End If
        Next

        ' Runs only after every price field and tax combo is set, so the derived amounts reflect
        ' the loaded record and not the cleared form.
        Call S_ReCalcShiirePrice()
        P_FormSet = True
    End Function

    '日付項目は空欄か日付であること
    Private Function P_DataCheck() As Boolean
        Dim ObjTxtBad As System.Windows.Forms.TextBox

        P_DataCheck = False
        ' The three header dates and all row dates are checked together; a non-Nothing result is a
        ' box that is neither blank nor a date.
        ObjTxtBad = frm_Main.P_GetBadDateTextBox(New System.Windows.Forms.TextBox() {txtDateEstimate, txtDateOrder, txtDateSaled}, ObjtxtTaShireDate)
        If Not ObjTxtBad Is Nothing Then
            Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", "S", 1)
            ' Focus moves to the offending box and the function returns False, leaving the Pub*
            ' values untouched.
            ObjTxtBad.Focus()
            Exit Function
        End If
        P_DataCheck = True
    End Function

    '画面の値を frm_Main の更新用 Pub* 値へ戻す
    Private Function P_Update() As Boolean
        Dim I As Integer

        ' Recalculating first makes lblShirePrice and lblShireTax match the current inputs before
        ' they are copied. P_FormSet never loads those two labels, so they only flow outward.
        Call S_ReCalcShiirePrice()

        PubStrLblShiresakiCd = lblShiresakiCd.Text
        PubStrLblShiresakiName = lblShiresakiName.Text
        PubStrTxtSokoKyoriShiire = txtSokoKyoriShiire.Text
        ' With nothing selected, SelectedIndex is -1 and "-1" is stored; on the next P_FormSet,
        ' Val gives -1 and the combo comes back with no selection.
        PubStrCmbTenkenboUmu = CStr(CmbTenkenboUmu.SelectedIndex)
        PubStrCmbShuriRekiUmu = CStr(CmbShuriRekiUmu.SelectedIndex)
        PubStrCmbManualUmu = CStr(CmbManualUmu.SelectedIndex)
        PubStrCmbHoshoDocUmu = CStr(CmbHoshoDocUmu.SelectedIndex)
        PubStrSecretNotes = txtSecretNotes.Text
        PubStrLblShirePrice = lblShirePrice.Text
        PubStrLblShireTax = lblShireTax.Text
        PubStrTxtShireTaxRitsu = txtShireTaxRitsu.Text
        PubStrCmbShireKbn = CStr(CmbShireKbn.SelectedIndex)
        PubStrTxtHontaiShirePrice = txtHontaiShirePrice.Text
        PubStrCmbHontaiPriceTaxKbn = CStr(CmbHontaiPriceTaxKbn.SelectedIndex)
        PubStrTxtUnpanHiyo = txtUnpanHiyo.Text
        PubStrCmbUnpanHiyoTaxKbn = CStr(CmbUnpanHiyoTaxKbn.SelectedIndex)
        PubStrTxtRakusatsuRyo = txtRakusatsuRyo.Text
        PubStrCmbRakusatsuRyoTaxKbn = CStr(CmbRakusatsuRyoTaxKbn.SelectedIndex)
        PubStrTxtMichokaJidoshaZei = txtMichokaJidoshaZei.Text
        PubStrTxtHokenRyo = txtHokenRyo.Text
        PubStrTxtRecycleDepoMoney = txtRecycleDepoMoney.Text
        PubStrTxtSalePrice = txtSalePrice.Text
        PubStrTxtSalePrice2 = txtSalePrice2.Text
        PubStrTxtJidoshaShutokuZei = txtJidoshaShutokuZei.Text
        PubStrCmbShiyoKbn = CStr(CmbShiyoKbn.SelectedIndex)
        PubStrCmbCarPrice = CStr(CmbCarPrice.SelectedIndex)
        PubStrTxtSeibiHiyo = txtSeibiHiyo.Text
        PubStrTxtDateEstimate = txtDateEstimate.Text
        PubStrTxtDateOrder = txtDateOrder.Text
        PubStrTxtDateSaled = txtDateSaled.Text
        PubStrOrderNo = txtOrderNo.Text

        For I = 0 To UBound(ObjtxtTaShireDate)
            PubStrTxtTaShireDate(I) = ObjtxtTaShireDate(I).Text
            PubStrLblTaShiresakiCd(I) = ObjlblTaShiresakiCd(I).Text
            PubStrLblTaShiresakiName(I) = ObjlblTaShiresakiName(I).Text
            PubStrCmbTaShireNaiyo(I) = ObjCmbTaShireNaiyo(I).Text
            PubStrTxtTaShireMoney(I) = ObjtxtTaShireMoney(I).Text
            PubStrCmbTaShireTaxKbn(I) = CStr(ObjCmbTaShireTaxKbn(I).SelectedIndex)
        Next

        ' Both the staff code and the name are parsed from the displayed text, and appending ""
        ' turns a Nothing Text into an empty string first.
        PubStrCmbStaffCd = CStr(ComMjComboBox.P_GetCodeFrmComboBox9(CmbStaffName.Text & ""))
        PubStrCmbStaffName = ComMjComboBox.P_GetTextFrmComboBox(CmbStaffName.Text & "")
        PubStrCmbConfirmDoc = CmbConfirmDoc.Text
        PubStrHoshoKbn = CStr(CmbHoshoKbn.SelectedIndex)
        PubStrHoshoMonths = txtHoshoMonths.Text
        PubStrHoshoKyori = txtHoshoKyori.Text

        ' Screen slots 0 to 4 are written back to elements 1 to 5, so element 0 of each Pub*
        ' picture array is never written here.
        For I = 0 To UBound(ObjPicImage)
            PubStrPictureDirNEW(I + 1) = ObjStrPicDir(I)
            PubStrPictureNameNEW(I + 1) = ObjStrPicFileName(I)
        Next

        ' P_Update copies the values without validating them; the date checks exist only in
        ' P_DataCheck.
        P_Update = True
    End Function

End Class
