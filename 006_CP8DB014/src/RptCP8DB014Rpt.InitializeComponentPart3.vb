Imports System.Text
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document


Partial Public Class RptCP8DB014Rpt
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptCP8DB014Rpt))
        '
        'txtBoughtName1S
        '
        Me.txtBoughtName1S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtName1S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName1S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtName1S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName1S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtName1S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName1S.DataField = "BoughtName1"
        Me.txtBoughtName1S.Height = 0.2!
        Me.txtBoughtName1S.Left = 0.6875!
        Me.txtBoughtName1S.Name = "txtBoughtName1S"
        Me.txtBoughtName1S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtName1S.Text = "gee/mm/dd"
        Me.txtBoughtName1S.Top = 0.0625!
        Me.txtBoughtName1S.Visible = False
        Me.txtBoughtName1S.Width = 0.2!
        '
        'txtBoughtKbnS
        '
        Me.txtBoughtKbnS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtKbnS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtKbnS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtKbnS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtKbnS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnS.DataField = "BoughtKbn"
        Me.txtBoughtKbnS.Height = 0.2!
        Me.txtBoughtKbnS.Left = 0.4375!
        Me.txtBoughtKbnS.Name = "txtBoughtKbnS"
        Me.txtBoughtKbnS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtKbnS.Text = "gee/mm/dd"
        Me.txtBoughtKbnS.Top = 0.0625!
        Me.txtBoughtKbnS.Visible = False
        Me.txtBoughtKbnS.Width = 0.2!
        '
        'txtBoughtDate
        '
        Me.txtBoughtDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtDate.CanGrow = False
        Me.txtBoughtDate.Height = 0.6!
        Me.txtBoughtDate.Left = 0.0!
        Me.txtBoughtDate.Name = "txtBoughtDate"
        Me.txtBoughtDate.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtBoughtDate.Text = "gee/mm/dd"
        Me.txtBoughtDate.Top = 0.0!
        Me.txtBoughtDate.Width = 0.3!
        '
        'txtBoughtKbn
        '
        Me.txtBoughtKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKbn.CanGrow = False
        Me.txtBoughtKbn.Height = 0.6!
        Me.txtBoughtKbn.Left = 0.3!
        Me.txtBoughtKbn.Name = "txtBoughtKbn"
        Me.txtBoughtKbn.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtBoughtKbn.Text = "買受"
        Me.txtBoughtKbn.Top = 0.0!
        Me.txtBoughtKbn.Width = 0.3!
        '
        'txtBoughtName1
        '
        Me.txtBoughtName1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtName1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtName1.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName1.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtName1.CanGrow = False
        Me.txtBoughtName1.Height = 0.6!
        Me.txtBoughtName1.Left = 0.6!
        Me.txtBoughtName1.Name = "txtBoughtName1"
        Me.txtBoughtName1.Style = "text-align: left; font-size: 5pt; font-family: ＭＳ ゴシック; vertical-align: to" & _
            "p; "
        Me.txtBoughtName1.Text = resources.GetString("txtBoughtName1.Text")
        Me.txtBoughtName1.Top = 0.0!
        Me.txtBoughtName1.Width = 1.1!
        '
        'txtBoushtNotes1
        '
        Me.txtBoushtNotes1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoushtNotes1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoushtNotes1.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes1.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoushtNotes1.CanGrow = False
        Me.txtBoushtNotes1.Height = 0.6!
        Me.txtBoushtNotes1.Left = 1.7!
        Me.txtBoushtNotes1.Name = "txtBoushtNotes1"
        Me.txtBoushtNotes1.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; white-space: nowra" & _
            "p; vertical-align: top; "
        Me.txtBoushtNotes1.Text = resources.GetString("txtBoushtNotes1.Text")
        Me.txtBoushtNotes1.Top = 0.0!
        Me.txtBoushtNotes1.Width = 1.4!
        '
        'txtSuryo
        '
        Me.txtSuryo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSuryo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSuryo.Border.RightColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.TopColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSuryo.CanGrow = False
        Me.txtSuryo.Height = 0.6!
        Me.txtSuryo.Left = 3.1!
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtSuryo.Text = "1"
        Me.txtSuryo.Top = 0.0!
        Me.txtSuryo.Width = 0.2!
        '
        'txtBoughtPrice
        '
        Me.txtBoughtPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtPrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtPrice.CanGrow = False
        Me.txtBoughtPrice.Height = 0.6!
        Me.txtBoughtPrice.Left = 3.3!
        Me.txtBoughtPrice.Name = "txtBoughtPrice"
        Me.txtBoughtPrice.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtBoughtPrice.Text = "\91,234,567"
        Me.txtBoughtPrice.Top = 0.0!
        Me.txtBoughtPrice.Width = 0.6!
        '
        'txtKakuninMethod
        '
        Me.txtKakuninMethod.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKakuninMethod.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtKakuninMethod.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKakuninMethod.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtKakuninMethod.Border.RightColor = System.Drawing.Color.Black
        Me.txtKakuninMethod.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod.Border.TopColor = System.Drawing.Color.Black
        Me.txtKakuninMethod.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtKakuninMethod.CanGrow = False
        Me.txtKakuninMethod.Height = 0.6!
        Me.txtKakuninMethod.Left = 3.9!
        Me.txtKakuninMethod.Name = "txtKakuninMethod"
        Me.txtKakuninMethod.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.txtKakuninMethod.Text = "\1,234,567"
        Me.txtKakuninMethod.Top = 0.0!
        Me.txtKakuninMethod.Width = 0.7!
        '
        'txtBoughtCutomerAdrs
        '
        Me.txtBoughtCutomerAdrs.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerAdrs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerAdrs.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerAdrs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerAdrs.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerAdrs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerAdrs.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerAdrs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerAdrs.CanGrow = False
        Me.txtBoughtCutomerAdrs.Height = 0.6!
        Me.txtBoughtCutomerAdrs.Left = 4.6!
        Me.txtBoughtCutomerAdrs.Name = "txtBoughtCutomerAdrs"
        Me.txtBoughtCutomerAdrs.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: to" & _
            "p; "
        Me.txtBoughtCutomerAdrs.Text = "\1,234,567"
        Me.txtBoughtCutomerAdrs.Top = 0.0!
        Me.txtBoughtCutomerAdrs.Width = 1.6!
        '
        'txtBoughtCutomerName
        '
        Me.txtBoughtCutomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerName.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerName.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtCutomerName.CanGrow = False
        Me.txtBoughtCutomerName.Height = 0.6!
        Me.txtBoughtCutomerName.Left = 6.2!
        Me.txtBoughtCutomerName.Name = "txtBoughtCutomerName"
        Me.txtBoughtCutomerName.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: to" & _
            "p; "
        Me.txtBoughtCutomerName.Text = "\1,234,567"
        Me.txtBoughtCutomerName.Top = 0.0!
        Me.txtBoughtCutomerName.Width = 0.8!
        '
        'txtBoughtAge
        '
        Me.txtBoughtAge.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtAge.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtAge.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtAge.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtAge.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtAge.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtAge.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtAge.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtAge.CanGrow = False
        Me.txtBoughtAge.Height = 0.6!
        Me.txtBoughtAge.Left = 7.0!
        Me.txtBoughtAge.Name = "txtBoughtAge"
        Me.txtBoughtAge.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtBoughtAge.Text = "\1,234,567"
        Me.txtBoughtAge.Top = 0.0!
        Me.txtBoughtAge.Width = 0.2!
        '
        'txtBoughtKindOfWork
        '
        Me.txtBoughtKindOfWork.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWork.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKindOfWork.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWork.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKindOfWork.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWork.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKindOfWork.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWork.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBoughtKindOfWork.CanGrow = False
        Me.txtBoughtKindOfWork.Height = 0.6!
        Me.txtBoughtKindOfWork.Left = 7.2!
        Me.txtBoughtKindOfWork.Name = "txtBoughtKindOfWork"
        Me.txtBoughtKindOfWork.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.txtBoughtKindOfWork.Text = "\1,234,567"
        Me.txtBoughtKindOfWork.Top = 0.0!
        Me.txtBoughtKindOfWork.Width = 0.7!
        '
        'txtSaledDate
        '
        Me.txtSaledDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledDate.CanGrow = False
        Me.txtSaledDate.Height = 0.6!
        Me.txtSaledDate.Left = 7.9!
        Me.txtSaledDate.Name = "txtSaledDate"
        Me.txtSaledDate.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.txtSaledDate.Text = "gee/mm/dd"
        Me.txtSaledDate.Top = 0.0!
        Me.txtSaledDate.Width = 0.3!
        '
        'txtBoughtDateS
        '
        Me.txtBoughtDateS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtDateS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtDateS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtDateS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtDateS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtDateS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtDateS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtDateS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtDateS.DataField = "BoughtDate"
        Me.txtBoughtDateS.Height = 0.2!
        Me.txtBoughtDateS.Left = 0.1875!
        Me.txtBoughtDateS.Name = "txtBoughtDateS"
        Me.txtBoughtDateS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtDateS.Text = "gee/mm/dd"
        Me.txtBoughtDateS.Top = 0.0625!
        Me.txtBoughtDateS.Visible = False
        Me.txtBoughtDateS.Width = 0.2!
        '
        'txtBoushtNotes1S
        '
        Me.txtBoushtNotes1S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes1S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes1S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes1S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes1S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes1S.Height = 0.2!
        Me.txtBoushtNotes1S.Left = 1.6875!
        Me.txtBoushtNotes1S.Name = "txtBoushtNotes1S"
        Me.txtBoushtNotes1S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoushtNotes1S.Text = "gee/mm/dd"
        Me.txtBoushtNotes1S.Top = 0.0625!
        Me.txtBoushtNotes1S.Visible = False
        Me.txtBoushtNotes1S.Width = 0.2!
        '
        'txtKakuninMethod2S
        '
        Me.txtKakuninMethod2S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKakuninMethod2S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod2S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKakuninMethod2S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod2S.Border.RightColor = System.Drawing.Color.Black
        Me.txtKakuninMethod2S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod2S.Border.TopColor = System.Drawing.Color.Black
        Me.txtKakuninMethod2S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod2S.DataField = "KakuninMethod2"
        Me.txtKakuninMethod2S.Height = 0.2!
        Me.txtKakuninMethod2S.Left = 5.4375!
        Me.txtKakuninMethod2S.Name = "txtKakuninMethod2S"
        Me.txtKakuninMethod2S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtKakuninMethod2S.Text = "gee/mm/dd"
        Me.txtKakuninMethod2S.Top = 0.0625!
        Me.txtKakuninMethod2S.Visible = False
        Me.txtKakuninMethod2S.Width = 0.2!
        '
        'txtBoughtCustomerCd
        '
        Me.txtBoughtCustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerCd.Height = 0.2!
        Me.txtBoughtCustomerCd.Left = 5.6875!
        Me.txtBoughtCustomerCd.Name = "txtBoughtCustomerCd"
        Me.txtBoughtCustomerCd.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtCustomerCd.Text = "gee/mm/dd"
        Me.txtBoughtCustomerCd.Top = 0.0625!
        Me.txtBoughtCustomerCd.Visible = False
        Me.txtBoughtCustomerCd.Width = 0.2!
        '
        'txtBoughtPrefNameS
        '
        Me.txtBoughtPrefNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtPrefNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPrefNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtPrefNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPrefNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtPrefNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPrefNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtPrefNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPrefNameS.CanGrow = False
        Me.txtBoughtPrefNameS.Height = 0.2!
        Me.txtBoughtPrefNameS.Left = 7.1875!
        Me.txtBoughtPrefNameS.Name = "txtBoughtPrefNameS"
        Me.txtBoughtPrefNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtPrefNameS.Text = "gee/mm/dd"
        Me.txtBoughtPrefNameS.Top = 0.0625!
        Me.txtBoughtPrefNameS.Visible = False
        Me.txtBoughtPrefNameS.Width = 0.2!
        '
        'txtBoughtCityNameS
        '
        Me.txtBoughtCityNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCityNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCityNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCityNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCityNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCityNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCityNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCityNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCityNameS.CanGrow = False
        Me.txtBoughtCityNameS.Height = 0.2!
        Me.txtBoughtCityNameS.Left = 7.4375!
        Me.txtBoughtCityNameS.Name = "txtBoughtCityNameS"
        Me.txtBoughtCityNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtCityNameS.Text = "gee/mm/dd"
        Me.txtBoughtCityNameS.Top = 0.0625!
        Me.txtBoughtCityNameS.Visible = False
        Me.txtBoughtCityNameS.Width = 0.2!
        '
        'txtBoughtChoikiNameS
        '
        Me.txtBoughtChoikiNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtChoikiNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtChoikiNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtChoikiNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtChoikiNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtChoikiNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtChoikiNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtChoikiNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtChoikiNameS.CanGrow = False
        Me.txtBoughtChoikiNameS.Height = 0.2!
        Me.txtBoughtChoikiNameS.Left = 7.6875!
        Me.txtBoughtChoikiNameS.Name = "txtBoughtChoikiNameS"
        Me.txtBoughtChoikiNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtChoikiNameS.Text = "gee/mm/dd"
        Me.txtBoughtChoikiNameS.Top = 0.0625!
        Me.txtBoughtChoikiNameS.Visible = False
        Me.txtBoughtChoikiNameS.Width = 0.2!
        '
        'txtBoughtBanchiS
        '
        Me.txtBoughtBanchiS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtBanchiS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBanchiS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtBanchiS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBanchiS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtBanchiS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBanchiS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtBanchiS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBanchiS.CanGrow = False
        Me.txtBoughtBanchiS.Height = 0.2!
        Me.txtBoughtBanchiS.Left = 7.9375!
        Me.txtBoughtBanchiS.Name = "txtBoughtBanchiS"
        Me.txtBoughtBanchiS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtBanchiS.Text = "gee/mm/dd"
        Me.txtBoughtBanchiS.Top = 0.0625!
        Me.txtBoughtBanchiS.Visible = False
        Me.txtBoughtBanchiS.Width = 0.2!
        '
        'txtoughtBuillNameS
        '
        Me.txtoughtBuillNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtoughtBuillNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtoughtBuillNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtoughtBuillNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtoughtBuillNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtoughtBuillNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtoughtBuillNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtoughtBuillNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtoughtBuillNameS.CanGrow = False
        Me.txtoughtBuillNameS.Height = 0.2!
        Me.txtoughtBuillNameS.Left = 0.1875!
        Me.txtoughtBuillNameS.Name = "txtoughtBuillNameS"
        Me.txtoughtBuillNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtoughtBuillNameS.Text = "gee/mm/dd"
        Me.txtoughtBuillNameS.Top = 0.25!
        Me.txtoughtBuillNameS.Visible = False
        Me.txtoughtBuillNameS.Width = 0.2!
        '
        'txtBoughtRoomNoS
        '
        Me.txtBoughtRoomNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtRoomNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtRoomNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtRoomNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtRoomNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtRoomNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtRoomNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtRoomNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtRoomNoS.CanGrow = False
        Me.txtBoughtRoomNoS.Height = 0.2!
        Me.txtBoughtRoomNoS.Left = 0.4375!
        Me.txtBoughtRoomNoS.Name = "txtBoughtRoomNoS"
        Me.txtBoughtRoomNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtRoomNoS.Text = "gee/mm/dd"
        Me.txtBoughtRoomNoS.Top = 0.25!
        Me.txtBoughtRoomNoS.Visible = False
        Me.txtBoughtRoomNoS.Width = 0.2!
        '
        'txtBoughtTelNoS
        '
        Me.txtBoughtTelNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtTelNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTelNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtTelNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTelNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtTelNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTelNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtTelNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTelNoS.CanGrow = False
        Me.txtBoughtTelNoS.Height = 0.2!
        Me.txtBoughtTelNoS.Left = 0.6875!
        Me.txtBoughtTelNoS.Name = "txtBoughtTelNoS"
        Me.txtBoughtTelNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtTelNoS.Text = "gee/mm/dd"
        Me.txtBoughtTelNoS.Top = 0.25!
        Me.txtBoughtTelNoS.Visible = False
        Me.txtBoughtTelNoS.Width = 0.2!
        '
        'txtBoughtTel_InSideNoS
        '
        Me.txtBoughtTel_InSideNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtTel_InSideNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_InSideNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtTel_InSideNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_InSideNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtTel_InSideNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_InSideNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtTel_InSideNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_InSideNoS.CanGrow = False
        Me.txtBoughtTel_InSideNoS.Height = 0.2!
        Me.txtBoughtTel_InSideNoS.Left = 0.9375!
        Me.txtBoughtTel_InSideNoS.Name = "txtBoughtTel_InSideNoS"
        Me.txtBoughtTel_InSideNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtTel_InSideNoS.Text = "gee/mm/dd"
        Me.txtBoughtTel_InSideNoS.Top = 0.25!
        Me.txtBoughtTel_InSideNoS.Visible = False
        Me.txtBoughtTel_InSideNoS.Width = 0.2!
        '
        'txtBoughtTel_FaxNoS
        '
        Me.txtBoughtTel_FaxNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtTel_FaxNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_FaxNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtTel_FaxNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_FaxNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtTel_FaxNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_FaxNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtTel_FaxNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_FaxNoS.CanGrow = False
        Me.txtBoughtTel_FaxNoS.Height = 0.2!
        Me.txtBoughtTel_FaxNoS.Left = 1.4375!
        Me.txtBoughtTel_FaxNoS.Name = "txtBoughtTel_FaxNoS"
        Me.txtBoughtTel_FaxNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtTel_FaxNoS.Text = "gee/mm/dd"
        Me.txtBoughtTel_FaxNoS.Top = 0.25!
        Me.txtBoughtTel_FaxNoS.Visible = False
        Me.txtBoughtTel_FaxNoS.Width = 0.2!
        '
        'txtBoughtKindOfWorkS
        '
        Me.txtBoughtKindOfWorkS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWorkS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKindOfWorkS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWorkS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKindOfWorkS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWorkS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKindOfWorkS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtKindOfWorkS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKindOfWorkS.CanGrow = False
        Me.txtBoughtKindOfWorkS.Height = 0.2!
        Me.txtBoughtKindOfWorkS.Left = 1.6875!
        Me.txtBoughtKindOfWorkS.Name = "txtBoughtKindOfWorkS"
        Me.txtBoughtKindOfWorkS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtKindOfWorkS.Text = "gee/mm/dd"
        Me.txtBoughtKindOfWorkS.Top = 0.25!
        Me.txtBoughtKindOfWorkS.Visible = False
        Me.txtBoughtKindOfWorkS.Width = 0.2!
        '
        'txtBoughtAgeS
        '
        Me.txtBoughtAgeS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtAgeS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtAgeS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtAgeS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtAgeS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtAgeS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtAgeS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtAgeS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtAgeS.CanGrow = False
        Me.txtBoughtAgeS.Height = 0.2!
        Me.txtBoughtAgeS.Left = 1.9375!
        Me.txtBoughtAgeS.Name = "txtBoughtAgeS"
        Me.txtBoughtAgeS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtBoughtAgeS.Text = "gee/mm/dd"
        Me.txtBoughtAgeS.Top = 0.25!
        Me.txtBoughtAgeS.Visible = False
        Me.txtBoughtAgeS.Width = 0.2!
        '
        'txtSaledKbnCustomerS
        '
        Me.txtSaledKbnCustomerS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledKbnCustomerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnCustomerS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledKbnCustomerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnCustomerS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledKbnCustomerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnCustomerS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledKbnCustomerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnCustomerS.CanGrow = False
        Me.txtSaledKbnCustomerS.Height = 0.2!
        Me.txtSaledKbnCustomerS.Left = 3.1875!
        Me.txtSaledKbnCustomerS.Name = "txtSaledKbnCustomerS"
        Me.txtSaledKbnCustomerS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtSaledKbnCustomerS.Text = "gee/mm/dd"
        Me.txtSaledKbnCustomerS.Top = 0.25!
        Me.txtSaledKbnCustomerS.Visible = False
        Me.txtSaledKbnCustomerS.Width = 0.2!
        '
        'txtSaledCutomerNameS
        '
        Me.txtSaledCutomerNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCutomerNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCutomerNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCutomerNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCutomerNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCutomerNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCutomerNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCutomerNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCutomerNameS.CanGrow = False
        Me.txtSaledCutomerNameS.Height = 0.2!
        Me.txtSaledCutomerNameS.Left = 3.4375!
        Me.txtSaledCutomerNameS.Name = "txtSaledCutomerNameS"
        Me.txtSaledCutomerNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtSaledCutomerNameS.Text = "gee/mm/dd"
        Me.txtSaledCutomerNameS.Top = 0.25!
        Me.txtSaledCutomerNameS.Visible = False
        Me.txtSaledCutomerNameS.Width = 0.2!
        '
        'txtSaledPrefNameS
        '
        Me.txtSaledPrefNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledPrefNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPrefNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledPrefNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPrefNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledPrefNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPrefNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledPrefNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPrefNameS.CanGrow = False
        Me.txtSaledPrefNameS.Height = 0.2!
        Me.txtSaledPrefNameS.Left = 4.4375!
        Me.txtSaledPrefNameS.Name = "txtSaledPrefNameS"
        Me.txtSaledPrefNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtSaledPrefNameS.Text = "gee/mm/dd"
        Me.txtSaledPrefNameS.Top = 0.25!
        Me.txtSaledPrefNameS.Visible = False
        Me.txtSaledPrefNameS.Width = 0.2!
        '
        'txtSaledCityNameS
        '
        Me.txtSaledCityNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCityNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCityNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCityNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCityNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCityNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCityNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCityNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCityNameS.CanGrow = False
        Me.txtSaledCityNameS.Height = 0.2!
        Me.txtSaledCityNameS.Left = 4.6875!
        Me.txtSaledCityNameS.Name = "txtSaledCityNameS"
        Me.txtSaledCityNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ver" & _
            "tical-align: middle; "
        Me.txtSaledCityNameS.Text = "gee/mm/dd"
        Me.txtSaledCityNameS.Top = 0.25!
        Me.txtSaledCityNameS.Visible = False
        Me.txtSaledCityNameS.Width = 0.2!

    End Sub

End Class
