Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Partial Public Class RptCP8DB014Rpt
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart4()
        '''デザイナーサポートに必要なメソッドです。
        '''コード エディターを使用して変更しないでください。
        Me.txtSaledChoikiNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledChoikiNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledChoikiNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledChoikiNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledChoikiNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledChoikiNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledChoikiNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledChoikiNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledChoikiNameS.CanGrow = False
        Me.txtSaledChoikiNameS.Height = 0.2!
        Me.txtSaledChoikiNameS.Left = 4.9375!
        Me.txtSaledChoikiNameS.Name = "txtSaledChoikiNameS"
        Me.txtSaledChoikiNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledChoikiNameS.Text = "gee/mm/dd"
        Me.txtSaledChoikiNameS.Top = 0.25!
        Me.txtSaledChoikiNameS.Visible = False
        Me.txtSaledChoikiNameS.Width = 0.2!
        '
        'txtSaledBanchiS
        '
        Me.txtSaledBanchiS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledBanchiS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBanchiS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledBanchiS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBanchiS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledBanchiS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBanchiS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledBanchiS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBanchiS.CanGrow = False
        Me.txtSaledBanchiS.Height = 0.2!
        Me.txtSaledBanchiS.Left = 5.1875!
        Me.txtSaledBanchiS.Name = "txtSaledBanchiS"
        Me.txtSaledBanchiS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledBanchiS.Text = "gee/mm/dd"
        Me.txtSaledBanchiS.Top = 0.25!
        Me.txtSaledBanchiS.Visible = False
        Me.txtSaledBanchiS.Width = 0.2!
        '
        'txtSaledBuillNameS
        '
        Me.txtSaledBuillNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledBuillNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBuillNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledBuillNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBuillNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledBuillNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBuillNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledBuillNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledBuillNameS.CanGrow = False
        Me.txtSaledBuillNameS.Height = 0.2!
        Me.txtSaledBuillNameS.Left = 5.4375!
        Me.txtSaledBuillNameS.Name = "txtSaledBuillNameS"
        Me.txtSaledBuillNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledBuillNameS.Text = "gee/mm/dd"
        Me.txtSaledBuillNameS.Top = 0.25!
        Me.txtSaledBuillNameS.Visible = False
        Me.txtSaledBuillNameS.Width = 0.2!
        '
        'txtSaledRoomNoS
        '
        Me.txtSaledRoomNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledRoomNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledRoomNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledRoomNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledRoomNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledRoomNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledRoomNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledRoomNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledRoomNoS.CanGrow = False
        Me.txtSaledRoomNoS.Height = 0.2!
        Me.txtSaledRoomNoS.Left = 5.6875!
        Me.txtSaledRoomNoS.Name = "txtSaledRoomNoS"
        Me.txtSaledRoomNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledRoomNoS.Text = "gee/mm/dd"
        Me.txtSaledRoomNoS.Top = 0.25!
        Me.txtSaledRoomNoS.Visible = False
        Me.txtSaledRoomNoS.Width = 0.2!
        '
        'txtSaledTelNoS
        '
        Me.txtSaledTelNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledTelNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTelNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledTelNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTelNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledTelNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTelNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledTelNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTelNoS.CanGrow = False
        Me.txtSaledTelNoS.Height = 0.2!
        Me.txtSaledTelNoS.Left = 5.9375!
        Me.txtSaledTelNoS.Name = "txtSaledTelNoS"
        Me.txtSaledTelNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledTelNoS.Text = "gee/mm/dd"
        Me.txtSaledTelNoS.Top = 0.25!
        Me.txtSaledTelNoS.Visible = False
        Me.txtSaledTelNoS.Width = 0.2!
        '
        'txtSaledTel_InSideNoS
        '
        Me.txtSaledTel_InSideNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledTel_InSideNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_InSideNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledTel_InSideNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_InSideNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledTel_InSideNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_InSideNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledTel_InSideNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_InSideNoS.CanGrow = False
        Me.txtSaledTel_InSideNoS.Height = 0.2!
        Me.txtSaledTel_InSideNoS.Left = 6.1875!
        Me.txtSaledTel_InSideNoS.Name = "txtSaledTel_InSideNoS"
        Me.txtSaledTel_InSideNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledTel_InSideNoS.Text = "gee/mm/dd"
        Me.txtSaledTel_InSideNoS.Top = 0.25!
        Me.txtSaledTel_InSideNoS.Visible = False
        Me.txtSaledTel_InSideNoS.Width = 0.2!
        '
        'txtSaledTel_FaxNoS
        '
        Me.txtSaledTel_FaxNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledTel_FaxNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_FaxNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledTel_FaxNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_FaxNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledTel_FaxNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_FaxNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledTel_FaxNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_FaxNoS.CanGrow = False
        Me.txtSaledTel_FaxNoS.Height = 0.2!
        Me.txtSaledTel_FaxNoS.Left = 6.6875!
        Me.txtSaledTel_FaxNoS.Name = "txtSaledTel_FaxNoS"
        Me.txtSaledTel_FaxNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtSaledTel_FaxNoS.Text = "gee/mm/dd"
        Me.txtSaledTel_FaxNoS.Top = 0.25!
        Me.txtSaledTel_FaxNoS.Visible = False
        Me.txtSaledTel_FaxNoS.Width = 0.2!
        '
        'lblDemo
        '
        Me.lblDemo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDemo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDemo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.RightColor = System.Drawing.Color.Black
        Me.lblDemo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.TopColor = System.Drawing.Color.Black
        Me.lblDemo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Height = 0.2!
        Me.lblDemo.HyperLink = Nothing
        Me.lblDemo.Left = 0!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Red; text-align: center; font-weight: bold; font-size: 12pt; font-family: ＭＳ" & _
            " ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　" & _
            "　評　価　版　　評　価　版"
        Me.lblDemo.Top = 0!
        Me.lblDemo.Visible = False
        Me.lblDemo.Width = 0.2!
        '
        'txtBoughtBuillNameS
        '
        Me.txtBoughtBuillNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtBuillNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBuillNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtBuillNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBuillNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtBuillNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBuillNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtBuillNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtBuillNameS.CanGrow = False
        Me.txtBoughtBuillNameS.Height = 0.2!
        Me.txtBoughtBuillNameS.Left = 8.1875!
        Me.txtBoughtBuillNameS.Name = "txtBoughtBuillNameS"
        Me.txtBoughtBuillNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align:" & _
            " middle; "
        Me.txtBoughtBuillNameS.Text = "gee/mm/dd"
        Me.txtBoughtBuillNameS.Top = 0.0625!
        Me.txtBoughtBuillNameS.Visible = False
        Me.txtBoughtBuillNameS.Width = 0.2!
        '
        'txtSaledKbn
        '
        Me.txtSaledKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledKbn.CanGrow = False
        Me.txtSaledKbn.Height = 0.6!
        Me.txtSaledKbn.Left = 8.2!
        Me.txtSaledKbn.Name = "txtSaledKbn"
        Me.txtSaledKbn.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: middle;" & _
            " "
        Me.txtSaledKbn.Text = "買受"
        Me.txtSaledKbn.Top = 0!
        Me.txtSaledKbn.Width = 0.3!
        '
        'txtSaledPrice
        '
        Me.txtSaledPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledPrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledPrice.CanGrow = False
        Me.txtSaledPrice.Height = 0.6!
        Me.txtSaledPrice.Left = 8.5!
        Me.txtSaledPrice.Name = "txtSaledPrice"
        Me.txtSaledPrice.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: middle;" & _
            " "
        Me.txtSaledPrice.Text = "\91,234,567"
        Me.txtSaledPrice.Top = 0!
        Me.txtSaledPrice.Width = 0.6!
        '
        'txtSaledCutomerAdrs
        '
        Me.txtSaledCutomerAdrs.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCutomerAdrs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerAdrs.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCutomerAdrs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerAdrs.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCutomerAdrs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCutomerAdrs.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCutomerAdrs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerAdrs.CanGrow = False
        Me.txtSaledCutomerAdrs.Height = 0.6!
        Me.txtSaledCutomerAdrs.Left = 9.1!
        Me.txtSaledCutomerAdrs.Name = "txtSaledCutomerAdrs"
        Me.txtSaledCutomerAdrs.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.txtSaledCutomerAdrs.Text = "\1,234,567"
        Me.txtSaledCutomerAdrs.Top = 0!
        Me.txtSaledCutomerAdrs.Width = 1.3!
        '
        'txtSaledCutomerName
        '
        Me.txtSaledCutomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCutomerName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCutomerName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerName.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCutomerName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerName.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCutomerName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSaledCutomerName.CanGrow = False
        Me.txtSaledCutomerName.Height = 0.6!
        Me.txtSaledCutomerName.Left = 10.4!
        Me.txtSaledCutomerName.Name = "txtSaledCutomerName"
        Me.txtSaledCutomerName.Style = "text-align: left; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.txtSaledCutomerName.Text = "\1,234,567"
        Me.txtSaledCutomerName.Top = 0!
        Me.txtSaledCutomerName.Width = 0.7!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'ReportInfo
        '
        Me.ReportInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.RightColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.TopColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.FormatString = "P.{PageNumber} / {PageCount}"
        Me.ReportInfo.Height = 0.2!
        Me.ReportInfo.Left = 8.0!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-decoration: underline; text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0!
        Me.ReportInfo.Width = 3.0!
        '
        'lblInfo
        '
        Me.lblInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblInfo.Height = 0.2!
        Me.lblInfo.HyperLink = Nothing
        Me.lblInfo.Left = 0!
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Style = "text-decoration: underline; text-align: left; font-weight: normal; font-size: 9pt; f" & _
            "ont-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblInfo.Text = "yyyy/mm/dd hh:mm:ss"
        Me.lblInfo.Top = 0!
        Me.lblInfo.Width = 2.0!
        '
        'RptCP8DB014Rpt
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.12!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: " & _
                    "Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBoughtDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label20,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label22,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label24,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label26,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSaledDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label61,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label62,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label65,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label67,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label66,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtIdKey,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtPostNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledTel_CellNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCustomerStaffNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtTel_CellNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCustomerGroupNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCutomerNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtKbnCustomer,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKakuninMethod1S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtPriceS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSuryoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes12S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledPostNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCustomerGroupNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCustomerStaffNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes10S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes11S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes9S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes8S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes7S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCustomerCdS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes6S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledDateS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledKbnS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledPriceS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes5S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes4S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes3S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes2S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtName4S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtName3S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtName2S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtName1S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtKbnS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtKbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtName1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSuryo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtPrice,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKakuninMethod,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCutomerAdrs,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCutomerName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtAge,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtKindOfWork,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtDateS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoushtNotes1S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKakuninMethod2S,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCustomerCd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtPrefNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtCityNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtChoikiNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtBanchiS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtoughtBuillNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtRoomNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtTelNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtTel_InSideNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtTel_FaxNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtKindOfWorkS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtAgeS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledKbnCustomerS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCutomerNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledPrefNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCityNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledChoikiNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledBanchiS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledBuillNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledRoomNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledTelNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledTel_InSideNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledTel_FaxNoS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDemo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBoughtBuillNameS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledKbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledPrice,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCutomerAdrs,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSaledCutomerName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ReportInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

	End Sub
End Class
