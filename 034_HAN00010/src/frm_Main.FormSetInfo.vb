' Builds the text of two form labels from shared public values. One label shows the tax rate, the
' tax-handling mode and the rounding mode, and the other summarizes the vehicle. Both methods only
' read those public fields and write label text, so they must run after the fields are filled.
' Each one rebuilds its label from scratch and can be called again to refresh it.
Option Strict Off
Option Explicit On


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Private Sub S_FormSetInfoTax()
        ' Assigning here instead of appending resets the label, so the later steps can safely
        ' append.
        Me.lblTaxInfo.Text = "消費税率：" & PubMyPrjDblZeiritsu & "%"

        '*****************************
        '税処理方法表示
        '*****************************
        If PubMyPrjIntZeishori = 0 Then
            Me.lblTotalTaxGakuLabel.Text = "消費税額"
            Me.lblTaxInfo.Text = Me.lblTaxInfo.Text & "　税処理方法：外税"
        Else
            Me.lblTotalTaxGakuLabel.Text = "内費税額"
            Me.lblTaxInfo.Text = Me.lblTaxInfo.Text & "　税処理方法：内税"
        End If


        '*****************************
        '端数処理方法
        '*****************************
        Select Case PubMyPrjIntHasuShori
            Case 0 '切り捨て
                Me.lblTaxInfo.Text = Me.lblTaxInfo.Text & "　端数処理方法：切捨て"
            Case 1 '四捨五入
                Me.lblTaxInfo.Text = Me.lblTaxInfo.Text & "　端数処理方法：四捨五入"
            Case 2 '切り上げ
                Me.lblTaxInfo.Text = Me.lblTaxInfo.Text & "　端数処理方法：切上げ"
        End Select
    End Sub

    Private Sub S_FormSetInfoCar()

        ' The label is cleared first because each later part checks whether it is still empty to
        ' decide on the separator.
        Me.lblInfoCar.Text = ""

        '----- フォーム情報引継ぎ ---------------------------

        If Trim(PubStr車名 & Space(1)) <> "" Then
            If Trim(PubStr車種 & Space(1)) <> "" Then
                Me.lblInfoCar.Text = PubStr車名 & Space(1) & PubStr車種
            Else
                Me.lblInfoCar.Text = PubStr車名
            End If
        Else
            If Trim(PubStr車種 & Space(1)) <> "" Then
                Me.lblInfoCar.Text = PubStr車種
            End If
        End If
        ' A part is prefixed with a full-width space only when earlier text exists. For example,
        ' with no name or model the label starts directly with "型式：".
        If Trim(PubStr型式 & Space(1)) <> "" Then
            If Trim(Me.lblInfoCar.Text & Space(1)) <> "" Then
                Me.lblInfoCar.Text = Me.lblInfoCar.Text & "　型式：" & PubStr型式
            Else
                Me.lblInfoCar.Text = "型式：" & PubStr型式
            End If
        End If

        ' Only the office field decides whether the registration number is shown. The number and
        ' symbol fields are joined without any check.
        If Trim(PubStr陸運局 & Space(1)) <> "" Then
            If Trim(Me.lblInfoCar.Text & Space(1)) <> "" Then
                Me.lblInfoCar.Text = Me.lblInfoCar.Text & "　登録番号：" &
                PubStr陸運局 & Space(1) &
                PubStr番号1 & PubStr記号 & Space(1) & PubStr番号2
            Else
                Me.lblInfoCar.Text = "登録番号：" &
                PubStr陸運局 & Space(1) &
                PubStr番号1 & PubStr記号 & Space(1) & PubStr番号2
            End If
        End If

        If Trim(PubStr車台番号 & Space(1)) <> "" Then
            If Trim(Me.lblInfoCar.Text & Space(1)) <> "" Then
                Me.lblInfoCar.Text = Me.lblInfoCar.Text & "　車台番号：" & PubStr車台番号
            Else
                Me.lblInfoCar.Text = "車台番号：" & PubStr車台番号
            End If
        End If

        ' Mileage appears only when the value is numeric, and it is passed with the "#,##0"
        ' pattern.
        If IsNumeric(Trim(PubStrSokoKyori & Space(1))) = True Then
            If Trim(Me.lblInfoCar.Text & Space(1)) <> "" Then
                Me.lblInfoCar.Text = Me.lblInfoCar.Text & "　走行距離：" & P_NumFormatVB(PubStrSokoKyori, "#,##0")
            Else
                Me.lblInfoCar.Text = "走行距離：" & P_NumFormatVB(PubStrSokoKyori, "#,##0")
            End If
        End If

    End Sub

End Class
