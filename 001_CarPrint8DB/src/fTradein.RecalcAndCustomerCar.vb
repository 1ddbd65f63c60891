' Derives the trade-in vehicle's display amounts and tax from its input boxes, switches that group
' of inputs on or off together, and fills the vehicle and owner fields from one tab-separated
' customer-car record. S_ReCalc reads the text boxes and writes the summary labels, then
' optionally the tax box, which it bases on one of those labels. S_GetCustomerCar writes into the
' same text boxes that S_ReCalc reads. Option Strict Off allows the implicit string-to-number
' conversions used in the arithmetic below.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Math

Partial Friend Class fTradein
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each amount is parsed only after IsNumeric accepts it; appending Space(1) before Trim turns
    ''' an empty box into "", which IsNumeric rejects. InBlnDoCalcShitadoriCarTax decides whether
    ''' the tax box is recomputed or left as typed.
    ''' </summary>
    Private Sub S_ReCalc(ByVal InBlnDoCalcShitadoriCarTax As Boolean)

        If (IsNumeric(Trim(Me.txtShitadoriCarJibaisekiZan.Text & Space(1))) = True) And (IsNumeric(Trim(Me.txtShitadoriCarJidoshaZeiZan.Text & Space(1))) = True) And
            IsNumeric(Trim(Me.txtShitadoriRecycleKin.Text & Space(1))) = True Then

            ' Adds the remaining balance, the remaining tax and the recycle fee, e.g. 10,000 +
            ' 20,000 + 5,000 gives "35,000". With no Else, one non-numeric box leaves the label's
            ' previous text.
            Me.lblShitadoriCarZanTotal.Text = P_NumFormatVB(CStr(CDbl(Trim(Me.txtShitadoriCarJibaisekiZan.Text & Space(1))) +
                                                            CDbl(Trim(Me.txtShitadoriCarJidoshaZeiZan.Text & Space(1))) +
                                                            CDbl(Trim(Me.txtShitadoriRecycleKin.Text & Space(1)))), "#,##0")
        End If

        If (IsNumeric(Trim(Me.txtShitadoriCarSateigaku.Text & Space(1))) = True) And (IsNumeric(Trim(Me.txtShitadoriCarZansaigaku.Text & Space(1))) = True) Then

            ' Subtracting two strings works only through implicit conversion to Double, e.g.
            ' 500,000 − 200,000 gives "300,000".
            Me.lblShitadoriCarKakaku.Text = P_NumFormatVB((Trim(Me.txtShitadoriCarSateigaku.Text & Space(1)) - Trim(Me.txtShitadoriCarZansaigaku.Text & Space(1))), "#,##0")
        Else
            Me.lblShitadoriCarKakaku.Text = 0
        End If

        ' A blank or non-numeric recycle fee is set to 0 here so the CDbl below cannot fail.
        ' Because this runs after the total above, that total is not refreshed with the new 0.
        If (IsNumeric(Trim(Me.txtShitadoriRecycleKin.Text & ""))) = False Then
            Me.txtShitadoriRecycleKin.Text = 0
        End If

        If IsNumeric(Trim(Me.txtShitadoriCarSateigaku.Text & Space(1))) = True Then
            ' Assessed value minus recycle fee, e.g. 300,000 − 10,000 gives "290,000". This label,
            ' not the one above, is the base for the tax.
            Me.lblShitadoriCarKakaku2.Text = P_NumFormatVB((CDbl(Me.txtShitadoriCarSateigaku.Text) - CDbl(Trim(Me.txtShitadoriRecycleKin.Text & ""))).ToString, "#,##0")
        Else
            Me.lblShitadoriCarKakaku2.Text = 0
        End If
        ' With the first entry selected, tax is forced to 0 and the method returns whatever the
        ' flag says.
        If Me.CmbKazeiJigyoshaKbn.SelectedIndex = 0 Then
            Me.txtShitadoriCarTax.Text = 0
            Exit Sub
        Else
            If InBlnDoCalcShitadoriCarTax = True Then
                If (IsNumeric(Trim(Me.txtShitadoriRecycleKin.Text & ""))) = True Then
                    ' The tax is computed from the comma-formatted label text, the rate box, and
                    ' element 1 of the rounding and tax-handling setting arrays, then formatted
                    ' with thousands separators.
                    Me.txtShitadoriCarTax.Text = P_NumFormatVB(CStr(P_GetShohizeigaku(Trim(Me.lblShitadoriCarKakaku2.Text & ""),
                                                                                      Me.txtShitadoriCarTaxRitsu.Text, CStr(PubInt端数処理(1)), CStr(PubInt税処理(1)))), "#,##0")


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies one flag to every trade-in input and button. Disabling also hides the cancel button,
    ''' but enabling does not show it again.
    ''' </summary>
    Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)

        Me.CmdGetShadaiHead.Enabled = InBlnEnabled
        Me.CmdSateiryo1.Enabled = InBlnEnabled
        Me.CmdSateiryo2.Enabled = InBlnEnabled
        Me.CmdShitadoriDaiko1.Enabled = InBlnEnabled
        Me.CmdShitadoriDaiko2.Enabled = InBlnEnabled
        Me.CmdShitadoriHoteiHiyo1.Enabled = InBlnEnabled
        Me.CmdShitadoriHoteiHiyo2.Enabled = InBlnEnabled
        Me.txtShitadoriCarSateiDay.Enabled = InBlnEnabled
        Me.txtShitadoriCarSateiryokin.Enabled = InBlnEnabled
        Me.txtShitadoriCarDaikoHiyo.Enabled = InBlnEnabled
        Me.txtShitadoriCarAzukariHoteiHiyo.Enabled = InBlnEnabled
        Me.txtKatashikiNo.Enabled = InBlnEnabled
        Me.txtRuibetsuNo.Enabled = InBlnEnabled
        Me.txtShidaroriCarShamei.Enabled = InBlnEnabled
        Me.txtShidaroriCarShashu.Enabled = InBlnEnabled
        Me.CmbShitadoriCarGengo.Enabled = InBlnEnabled
        Me.txtShitadoriCarNenshiki.Enabled = InBlnEnabled
        Me.CmbShitadoriNenshikiMM.Enabled = InBlnEnabled
        Me.txtShitadoriDateToroku.Enabled = InBlnEnabled
        Me.txtShitadoriCarKatashiki.Enabled = InBlnEnabled
        Me.CmbShitadoriCarNoRikuun.Enabled = InBlnEnabled
        Me.txtShitadoriCarNo1.Enabled = InBlnEnabled
        Me.txtShitadoriCarNoKigo.Enabled = InBlnEnabled
        Me.txtShitadoriCarNo2.Enabled = InBlnEnabled
        Me.txtShitadoriCarShdaiNo.Enabled = InBlnEnabled
        Me.txtShitadoriCarSokoKyori.Enabled = InBlnEnabled
        Me.txtShitadoriCarShakenDay.Enabled = InBlnEnabled
        Me.txtShitadoriCarJibaisekiZan.Enabled = InBlnEnabled
        Me.txtShitadoriCarJidoshaZeiZan.Enabled = InBlnEnabled
        Me.txtShitadoriRecycleKin.Enabled = InBlnEnabled
        Me.txtShitadoriCarSateigaku.Enabled = InBlnEnabled
        Me.txtShitadoriCarZansaigaku.Enabled = InBlnEnabled
        Me.txtShitadoriCarZansaiPayHoho.Enabled = InBlnEnabled
        Me.CmbKazeiJigyoshaKbn.Enabled = InBlnEnabled
        Me.txtShitadoriCarTax.Enabled = InBlnEnabled

        Me.txtShitadoriCarShoyusha.Enabled = InBlnEnabled
        Me.txtShitadoriCarShiyosha.Enabled = InBlnEnabled
        Me.txtShitadoriOwnewAddress.Enabled = InBlnEnabled
        Me.txtShitadoriOperatorAddress.Enabled = InBlnEnabled

        Me.txtShitadoriCarTaxRitsu.Enabled = InBlnEnabled

        If InBlnEnabled = False Then
            Me.CmdCancel.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Fetches the record for InStrIndex with type argument 4 and splits it on tabs. Fields are
    ''' read by fixed position up to index 20, so a record with fewer fields raises an index error.
    ''' </summary>
    Private Sub S_GetCustomerCar(ByVal InStrIndex As String)
        Dim WorSplit() As String
        Dim WorStrGetData As String

        WorStrGetData = P_GetTransCustomerCar(InStrIndex, 4)
        If Trim(WorStrGetData & Space(1)) <> "" Then
            WorSplit = WorStrGetData.Split(CChar(vbTab))
            Me.txtKatashikiNo.Text = WorSplit(0)                '型式(後)
            Me.txtRuibetsuNo.Text = WorSplit(1)                 '類別記号
            ' Field 7 is truncated with Int and used directly as the era combo index; a
            ' non-numeric value selects the first era.
            If IsNumeric(WorSplit(7)) = True Then
                Me.CmbShitadoriCarGengo.SelectedIndex = CInt(Int(WorSplit(7)))                     '年式-元号
            Else
                Me.CmbShitadoriCarGengo.SelectedIndex = 0
            End If
            Me.txtShitadoriCarNenshiki.Text = WorSplit(8)       '年式
            ' The month entry is chosen by matching its text rather than by index.
            Me.CmbShitadoriNenshikiMM.SelectedIndex = P_SearchComboText(Me.CmbShitadoriNenshikiMM, Trim(WorSplit(9) & ""))  '年式-月

            Me.txtShitadoriDateToroku.Text = P_DateFormat2(Trim(WorSplit(6) & ""), 2)  '登録年月

            Me.txtShidaroriCarShamei.Text = WorSplit(10)        '車名
            Me.txtShidaroriCarShashu.Text = WorSplit(11)        '車種
            Me.txtShitadoriCarKatashiki.Text = WorSplit(13)     '型式(前)
            ' A blank field 2 leaves the current transport-bureau selection unchanged.
            If Trim(WorSplit(2) & Space(1)) <> "" Then
                Me.CmbShitadoriCarNoRikuun.SelectedIndex = P_SearchComboTextDelCode9(Me.CmbShitadoriCarNoRikuun, WorSplit(2))  '車No-陸運局
            End If
            Me.txtShitadoriCarNo1.Text = WorSplit(3)            '車No-分類
            Me.txtShitadoriCarNoKigo.Text = WorSplit(4)         '車No-記号
            Me.txtShitadoriCarNo2.Text = WorSplit(5)            '車No-一連指定
            Me.txtShitadoriCarShdaiNo.Text = WorSplit(12)       '車台NO

            ' Mileage gets thousands separators when numeric; otherwise it shows "0".
            If IsNumeric(Trim(WorSplit(16) & Space(1))) = True Then
                Me.txtShitadoriCarSokoKyori.Text = P_NumFormatVB(Trim(WorSplit(16) & Space(1)), "#,##0")  '走行距離

            Else
                Me.txtShitadoriCarSokoKyori.Text = "0"

            End If



            Me.txtShitadoriCarShakenDay.Text = P_DateFormat2(WorSplit(15), 2)  '車検期限満了年月日

            ' Owner and user names are cut to 30 characters and their addresses to 100.
            Me.txtShitadoriCarShoyusha.Text = P_GetStringLeft(Trim((WorSplit(17) & "")), 30)       '所有者
            Me.txtShitadoriOwnewAddress.Text = P_GetStringLeft(Trim((WorSplit(18) & "")), 100)       '所有者住所

            Me.txtShitadoriCarShiyosha.Text = P_GetStringLeft(Trim((WorSplit(19) & "")), 30)       '使用者
            Me.txtShitadoriOperatorAddress.Text = P_GetStringLeft(Trim((WorSplit(20) & "")), 100)       '使用者住所

            ' The key is stored only after a successful load, so a failed lookup keeps any earlier
            ' key.
            Me.txtShiadoriCustCarIdKey.Text = InStrIndex

        Else
            ' On an empty result the message shows the requested key, and no field is changed.
            S_MsgBox("顧客車両データ取得に失敗しました。CD=" + InStrIndex, "S", 1)
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' The handler is empty, so changing this selection does not recalculate the tax by itself.
    ''' </summary>
    Private Sub CmbKazeiJigyoshaKbn_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles CmbKazeiJigyoshaKbn.SelectedIndexChanged

    End Sub
End Class
