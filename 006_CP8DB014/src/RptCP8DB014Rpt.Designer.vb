Partial Public Class RptCP8DB014Rpt
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'デザイナを使用して変更できます。 
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.txtIdKey.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKey.Border.TopColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKey.Height = 0.2!
        Me.txtIdKey.Left = 8.1875!
        Me.txtIdKey.Name = "txtIdKey"
        Me.txtIdKey.Style = "color: Yellow; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; ve" & _
            "rtical-align: middle; "
        Me.txtIdKey.Text = "gee/mm/dd"
        Me.txtIdKey.Top = 0.1875!
        Me.txtIdKey.Visible = False
        Me.txtIdKey.Width = 0.2!
        '
        'txtBoughtPostNoS
        '
        Me.txtBoughtPostNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtPostNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPostNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtPostNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPostNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtPostNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPostNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtPostNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPostNoS.CanGrow = False
        Me.txtBoughtPostNoS.Height = 0.2!
        Me.txtBoughtPostNoS.Left = 6.9375!
        Me.txtBoughtPostNoS.Name = "txtBoughtPostNoS"
        Me.txtBoughtPostNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtPostNoS.Text = "gee/mm/dd"
        Me.txtBoughtPostNoS.Top = 0.0625!
        Me.txtBoughtPostNoS.Visible = False
        Me.txtBoughtPostNoS.Width = 0.2!
        '
        'txtSaledTel_CellNoS
        '
        Me.txtSaledTel_CellNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledTel_CellNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_CellNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledTel_CellNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_CellNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledTel_CellNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_CellNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledTel_CellNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledTel_CellNoS.CanGrow = False
        Me.txtSaledTel_CellNoS.Height = 0.2!
        Me.txtSaledTel_CellNoS.Left = 6.4375!
        Me.txtSaledTel_CellNoS.Name = "txtSaledTel_CellNoS"
        Me.txtSaledTel_CellNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vert" & _
            "ical-align: middle; "
        Me.txtSaledTel_CellNoS.Text = "gee/mm/dd"
        Me.txtSaledTel_CellNoS.Top = 0.25!
        Me.txtSaledTel_CellNoS.Visible = False
        Me.txtSaledTel_CellNoS.Width = 0.2!
        '
        'txtBoughtCustomerStaffNameS
        '
        Me.txtBoughtCustomerStaffNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerStaffNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerStaffNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerStaffNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerStaffNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerStaffNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerStaffNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerStaffNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerStaffNameS.CanGrow = False
        Me.txtBoughtCustomerStaffNameS.Height = 0.2!
        Me.txtBoughtCustomerStaffNameS.Left = 6.6875!
        Me.txtBoughtCustomerStaffNameS.Name = "txtBoughtCustomerStaffNameS"
        Me.txtBoughtCustomerStaffNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtCustomerStaffNameS.Text = "gee/mm/dd"
        Me.txtBoughtCustomerStaffNameS.Top = 0.0625!
        Me.txtBoughtCustomerStaffNameS.Visible = False
        Me.txtBoughtCustomerStaffNameS.Width = 0.2!
        '
        'txtBoughtTel_CellNoS
        '
        Me.txtBoughtTel_CellNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtTel_CellNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_CellNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtTel_CellNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_CellNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtTel_CellNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_CellNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtTel_CellNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtTel_CellNoS.CanGrow = False
        Me.txtBoughtTel_CellNoS.Height = 0.2!
        Me.txtBoughtTel_CellNoS.Left = 1.1875!
        Me.txtBoughtTel_CellNoS.Name = "txtBoughtTel_CellNoS"
        Me.txtBoughtTel_CellNoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtTel_CellNoS.Text = "gee/mm/dd"
        Me.txtBoughtTel_CellNoS.Top = 0.1875!
        Me.txtBoughtTel_CellNoS.Visible = False
        Me.txtBoughtTel_CellNoS.Width = 0.2!
        '
        'txtBoughtCustomerGroupNameS
        '
        Me.txtBoughtCustomerGroupNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerGroupNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerGroupNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerGroupNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerGroupNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerGroupNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerGroupNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCustomerGroupNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCustomerGroupNameS.Height = 0.2!
        Me.txtBoughtCustomerGroupNameS.Left = 6.4375!
        Me.txtBoughtCustomerGroupNameS.Name = "txtBoughtCustomerGroupNameS"
        Me.txtBoughtCustomerGroupNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtCustomerGroupNameS.Text = "gee/mm/dd"
        Me.txtBoughtCustomerGroupNameS.Top = 0.0625!
        Me.txtBoughtCustomerGroupNameS.Visible = False
        Me.txtBoughtCustomerGroupNameS.Width = 0.2!
        '
        'txtBoughtCutomerNameS
        '
        Me.txtBoughtCutomerNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtCutomerNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtCutomerNameS.Height = 0.2!
        Me.txtBoughtCutomerNameS.Left = 6.1875!
        Me.txtBoughtCutomerNameS.Name = "txtBoughtCutomerNameS"
        Me.txtBoughtCutomerNameS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtCutomerNameS.Text = "gee/mm/dd"
        Me.txtBoughtCutomerNameS.Top = 0.0625!
        Me.txtBoughtCutomerNameS.Visible = False
        Me.txtBoughtCutomerNameS.Width = 0.2!
        '
        'txtBoughtKbnCustomer
        '
        Me.txtBoughtKbnCustomer.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtKbnCustomer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnCustomer.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtKbnCustomer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnCustomer.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtKbnCustomer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnCustomer.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtKbnCustomer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtKbnCustomer.Height = 0.2!
        Me.txtBoughtKbnCustomer.Left = 5.9375!
        Me.txtBoughtKbnCustomer.Name = "txtBoughtKbnCustomer"
        Me.txtBoughtKbnCustomer.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtKbnCustomer.Text = "gee/mm/dd"
        Me.txtBoughtKbnCustomer.Top = 0.0625!
        Me.txtBoughtKbnCustomer.Visible = False
        Me.txtBoughtKbnCustomer.Width = 0.2!
        '
        'txtKakuninMethod1S
        '
        Me.txtKakuninMethod1S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKakuninMethod1S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod1S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKakuninMethod1S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod1S.Border.RightColor = System.Drawing.Color.Black
        Me.txtKakuninMethod1S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod1S.Border.TopColor = System.Drawing.Color.Black
        Me.txtKakuninMethod1S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKakuninMethod1S.DataField = "KakuninMethod1"
        Me.txtKakuninMethod1S.Height = 0.2!
        Me.txtKakuninMethod1S.Left = 5.1875!
        Me.txtKakuninMethod1S.Name = "txtKakuninMethod1S"
        Me.txtKakuninMethod1S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtKakuninMethod1S.Text = "gee/mm/dd"
        Me.txtKakuninMethod1S.Top = 0.0625!
        Me.txtKakuninMethod1S.Visible = False
        Me.txtKakuninMethod1S.Width = 0.2!
        '
        'txtBoughtPriceS
        '
        Me.txtBoughtPriceS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtPriceS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPriceS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtPriceS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPriceS.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtPriceS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPriceS.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtPriceS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtPriceS.DataField = "BoughtPrice"
        Me.txtBoughtPriceS.Height = 0.2!
        Me.txtBoughtPriceS.Left = 4.9375!
        Me.txtBoughtPriceS.Name = "txtBoughtPriceS"
        Me.txtBoughtPriceS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtPriceS.Text = "gee/mm/dd"
        Me.txtBoughtPriceS.Top = 0.0625!
        Me.txtBoughtPriceS.Visible = False
        Me.txtBoughtPriceS.Width = 0.2!
        '
        'txtSuryoS
        '
        Me.txtSuryoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSuryoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSuryoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSuryoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSuryoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryoS.DataField = "Suryo"
        Me.txtSuryoS.Height = 0.2!
        Me.txtSuryoS.Left = 4.6875!
        Me.txtSuryoS.Name = "txtSuryoS"
        Me.txtSuryoS.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtSuryoS.Text = "gee/mm/dd"
        Me.txtSuryoS.Top = 0.0625!
        Me.txtSuryoS.Visible = False
        Me.txtSuryoS.Width = 0.2!
        '
        'txtBoushtNotes12S
        '
        Me.txtBoushtNotes12S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes12S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes12S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes12S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes12S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes12S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes12S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes12S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes12S.DataField = "BoushtNotes12"
        Me.txtBoushtNotes12S.Height = 0.2!
        Me.txtBoushtNotes12S.Left = 4.4375!
        Me.txtBoushtNotes12S.Name = "txtBoushtNotes12S"
        Me.txtBoushtNotes12S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes12S.Text = "gee/mm/dd"
        Me.txtBoushtNotes12S.Top = 0.0625!
        Me.txtBoushtNotes12S.Visible = False
        Me.txtBoushtNotes12S.Width = 0.2!
        '
        'txtSaledPostNoS
        '
        Me.txtSaledPostNoS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledPostNoS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPostNoS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledPostNoS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPostNoS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledPostNoS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPostNoS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledPostNoS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPostNoS.CanGrow = False
        Me.txtSaledPostNoS.Height = 0.2!
        Me.txtSaledPostNoS.Left = 4.1875!
        Me.txtSaledPostNoS.Name = "txtSaledPostNoS"
        Me.txtSaledPostNoS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledPostNoS.Text = "gee/mm/dd"
        Me.txtSaledPostNoS.Top = 0.25!
        Me.txtSaledPostNoS.Visible = False
        Me.txtSaledPostNoS.Width = 0.2!
        '
        'txtSaledCustomerGroupNameS
        '
        Me.txtSaledCustomerGroupNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCustomerGroupNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerGroupNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCustomerGroupNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerGroupNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCustomerGroupNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerGroupNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCustomerGroupNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerGroupNameS.CanGrow = False
        Me.txtSaledCustomerGroupNameS.Height = 0.2!
        Me.txtSaledCustomerGroupNameS.Left = 3.6875!
        Me.txtSaledCustomerGroupNameS.Name = "txtSaledCustomerGroupNameS"
        Me.txtSaledCustomerGroupNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledCustomerGroupNameS.Text = "gee/mm/dd"
        Me.txtSaledCustomerGroupNameS.Top = 0.25!
        Me.txtSaledCustomerGroupNameS.Visible = False
        Me.txtSaledCustomerGroupNameS.Width = 0.2!
        '
        'txtSaledCustomerStaffNameS
        '
        Me.txtSaledCustomerStaffNameS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCustomerStaffNameS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerStaffNameS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCustomerStaffNameS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerStaffNameS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCustomerStaffNameS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerStaffNameS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCustomerStaffNameS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerStaffNameS.CanGrow = False
        Me.txtSaledCustomerStaffNameS.Height = 0.2!
        Me.txtSaledCustomerStaffNameS.Left = 3.9375!
        Me.txtSaledCustomerStaffNameS.Name = "txtSaledCustomerStaffNameS"
        Me.txtSaledCustomerStaffNameS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledCustomerStaffNameS.Text = "gee/mm/dd"
        Me.txtSaledCustomerStaffNameS.Top = 0.25!
        Me.txtSaledCustomerStaffNameS.Visible = False
        Me.txtSaledCustomerStaffNameS.Width = 0.2!
        '
        'txtBoushtNotes10S
        '
        Me.txtBoushtNotes10S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes10S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes10S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes10S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes10S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes10S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes10S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes10S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes10S.DataField = "BoushtNotes10"
        Me.txtBoushtNotes10S.Height = 0.2!
        Me.txtBoushtNotes10S.Left = 3.9375!
        Me.txtBoushtNotes10S.Name = "txtBoushtNotes10S"
        Me.txtBoushtNotes10S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes10S.Text = "gee/mm/dd"
        Me.txtBoushtNotes10S.Top = 0.0625!
        Me.txtBoushtNotes10S.Visible = False
        Me.txtBoushtNotes10S.Width = 0.2!
        '
        'txtBoushtNotes11S
        '
        Me.txtBoushtNotes11S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes11S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes11S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes11S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes11S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes11S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes11S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes11S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes11S.DataField = "BoushtNotes11"
        Me.txtBoushtNotes11S.Height = 0.2!
        Me.txtBoushtNotes11S.Left = 4.1875!
        Me.txtBoushtNotes11S.Name = "txtBoushtNotes11S"
        Me.txtBoushtNotes11S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes11S.Text = "gee/mm/dd"
        Me.txtBoushtNotes11S.Top = 0.0625!
        Me.txtBoushtNotes11S.Visible = False
        Me.txtBoushtNotes11S.Width = 0.2!
        '
        'txtBoushtNotes9S
        '
        Me.txtBoushtNotes9S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes9S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes9S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes9S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes9S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes9S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes9S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes9S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes9S.DataField = "BoushtNotes9"
        Me.txtBoushtNotes9S.Height = 0.2!
        Me.txtBoushtNotes9S.Left = 3.6875!
        Me.txtBoushtNotes9S.Name = "txtBoushtNotes9S"
        Me.txtBoushtNotes9S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes9S.Text = "gee/mm/dd"
        Me.txtBoushtNotes9S.Top = 0.0625!
        Me.txtBoushtNotes9S.Visible = False
        Me.txtBoushtNotes9S.Width = 0.2!
        '
        'txtBoushtNotes8S
        '
        Me.txtBoushtNotes8S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes8S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes8S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes8S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes8S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes8S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes8S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes8S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes8S.DataField = "BoushtNotes8"
        Me.txtBoushtNotes8S.Height = 0.2!
        Me.txtBoushtNotes8S.Left = 3.4375!
        Me.txtBoushtNotes8S.Name = "txtBoushtNotes8S"
        Me.txtBoushtNotes8S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes8S.Text = "gee/mm/dd"
        Me.txtBoushtNotes8S.Top = 0.0625!
        Me.txtBoushtNotes8S.Visible = False
        Me.txtBoushtNotes8S.Width = 0.2!
        '
        'txtBoushtNotes7S
        '
        Me.txtBoushtNotes7S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes7S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes7S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes7S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes7S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes7S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes7S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes7S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes7S.DataField = "BoushtNotes7"
        Me.txtBoushtNotes7S.Height = 0.2!
        Me.txtBoushtNotes7S.Left = 3.1875!
        Me.txtBoushtNotes7S.Name = "txtBoushtNotes7S"
        Me.txtBoushtNotes7S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes7S.Text = "gee/mm/dd"
        Me.txtBoushtNotes7S.Top = 0.0625!
        Me.txtBoushtNotes7S.Visible = False
        Me.txtBoushtNotes7S.Width = 0.2!
        '
        'txtSaledCustomerCdS
        '
        Me.txtSaledCustomerCdS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledCustomerCdS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerCdS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledCustomerCdS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerCdS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledCustomerCdS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerCdS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledCustomerCdS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledCustomerCdS.CanGrow = False
        Me.txtSaledCustomerCdS.Height = 0.2!
        Me.txtSaledCustomerCdS.Left = 2.9375!
        Me.txtSaledCustomerCdS.Name = "txtSaledCustomerCdS"
        Me.txtSaledCustomerCdS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledCustomerCdS.Text = "gee/mm/dd"
        Me.txtSaledCustomerCdS.Top = 0.25!
        Me.txtSaledCustomerCdS.Visible = False
        Me.txtSaledCustomerCdS.Width = 0.2!
        '
        'txtBoushtNotes6S
        '
        Me.txtBoushtNotes6S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes6S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes6S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes6S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes6S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes6S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes6S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes6S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes6S.DataField = "BoushtNotes6"
        Me.txtBoushtNotes6S.Height = 0.2!
        Me.txtBoushtNotes6S.Left = 2.9375!
        Me.txtBoushtNotes6S.Name = "txtBoushtNotes6S"
        Me.txtBoushtNotes6S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes6S.Text = "gee/mm/dd"
        Me.txtBoushtNotes6S.Top = 0.0625!
        Me.txtBoushtNotes6S.Visible = False
        Me.txtBoushtNotes6S.Width = 0.2!
        '
        'txtSaledDateS
        '
        Me.txtSaledDateS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledDateS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledDateS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledDateS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledDateS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledDateS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledDateS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledDateS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledDateS.CanGrow = False
        Me.txtSaledDateS.Height = 0.2!
        Me.txtSaledDateS.Left = 2.1875!
        Me.txtSaledDateS.Name = "txtSaledDateS"
        Me.txtSaledDateS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledDateS.Text = "gee/mm/dd"
        Me.txtSaledDateS.Top = 0.25!
        Me.txtSaledDateS.Visible = False
        Me.txtSaledDateS.Width = 0.2!
        '
        'txtSaledKbnS
        '
        Me.txtSaledKbnS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledKbnS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledKbnS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledKbnS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledKbnS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledKbnS.CanGrow = False
        Me.txtSaledKbnS.Height = 0.2!
        Me.txtSaledKbnS.Left = 2.4375!
        Me.txtSaledKbnS.Name = "txtSaledKbnS"
        Me.txtSaledKbnS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledKbnS.Text = "gee/mm/dd"
        Me.txtSaledKbnS.Top = 0.25!
        Me.txtSaledKbnS.Visible = False
        Me.txtSaledKbnS.Width = 0.2!
        '
        'txtSaledPriceS
        '
        Me.txtSaledPriceS.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSaledPriceS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPriceS.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSaledPriceS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPriceS.Border.RightColor = System.Drawing.Color.Black
        Me.txtSaledPriceS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPriceS.Border.TopColor = System.Drawing.Color.Black
        Me.txtSaledPriceS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSaledPriceS.CanGrow = False
        Me.txtSaledPriceS.Height = 0.2!
        Me.txtSaledPriceS.Left = 2.6875!
        Me.txtSaledPriceS.Name = "txtSaledPriceS"
        Me.txtSaledPriceS.Style = "color: Blue; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.txtSaledPriceS.Text = "gee/mm/dd"
        Me.txtSaledPriceS.Top = 0.25!
        Me.txtSaledPriceS.Visible = False
        Me.txtSaledPriceS.Width = 0.2!
        '
        'txtBoushtNotes5S
        '
        Me.txtBoushtNotes5S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes5S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes5S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes5S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes5S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes5S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes5S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes5S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes5S.DataField = "BoushtNotes5"
        Me.txtBoushtNotes5S.Height = 0.2!
        Me.txtBoushtNotes5S.Left = 2.6875!
        Me.txtBoushtNotes5S.Name = "txtBoushtNotes5S"
        Me.txtBoushtNotes5S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes5S.Text = "gee/mm/dd"
        Me.txtBoushtNotes5S.Top = 0.0625!
        Me.txtBoushtNotes5S.Visible = False
        Me.txtBoushtNotes5S.Width = 0.2!
        '
        'txtBoushtNotes4S
        '
        Me.txtBoushtNotes4S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes4S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes4S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes4S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes4S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes4S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes4S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes4S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes4S.Height = 0.2!
        Me.txtBoushtNotes4S.Left = 2.4375!
        Me.txtBoushtNotes4S.Name = "txtBoushtNotes4S"
        Me.txtBoushtNotes4S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes4S.Text = "gee/mm/dd"
        Me.txtBoushtNotes4S.Top = 0.0625!
        Me.txtBoushtNotes4S.Visible = False
        Me.txtBoushtNotes4S.Width = 0.2!
        '
        'txtBoushtNotes3S
        '
        Me.txtBoushtNotes3S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes3S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes3S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes3S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes3S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes3S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes3S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes3S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes3S.Height = 0.2!
        Me.txtBoushtNotes3S.Left = 2.1875!
        Me.txtBoushtNotes3S.Name = "txtBoushtNotes3S"
        Me.txtBoushtNotes3S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes3S.Text = "gee/mm/dd"
        Me.txtBoushtNotes3S.Top = 0.0625!
        Me.txtBoushtNotes3S.Visible = False
        Me.txtBoushtNotes3S.Width = 0.2!
        '
        'txtBoushtNotes2S
        '
        Me.txtBoushtNotes2S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoushtNotes2S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes2S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoushtNotes2S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes2S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoushtNotes2S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes2S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoushtNotes2S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoushtNotes2S.Height = 0.2!
        Me.txtBoushtNotes2S.Left = 1.9375!
        Me.txtBoushtNotes2S.Name = "txtBoushtNotes2S"
        Me.txtBoushtNotes2S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoushtNotes2S.Text = "gee/mm/dd"
        Me.txtBoushtNotes2S.Top = 0.0625!
        Me.txtBoushtNotes2S.Visible = False
        Me.txtBoushtNotes2S.Width = 0.2!
        '
        'txtBoughtName4S
        '
        Me.txtBoughtName4S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtName4S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName4S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtName4S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName4S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtName4S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName4S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtName4S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName4S.DataField = "BoughtName4"
        Me.txtBoughtName4S.Height = 0.2!
        Me.txtBoughtName4S.Left = 1.4375!
        Me.txtBoughtName4S.Name = "txtBoughtName4S"
        Me.txtBoughtName4S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtName4S.Text = "gee/mm/dd"
        Me.txtBoughtName4S.Top = 0.0625!
        Me.txtBoughtName4S.Visible = False
        Me.txtBoughtName4S.Width = 0.2!
        '
        'txtBoughtName3S
        '
        Me.txtBoughtName3S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtName3S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName3S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtName3S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName3S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtName3S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName3S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtName3S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName3S.DataField = "BoughtName3"
        Me.txtBoughtName3S.Height = 0.2!
        Me.txtBoughtName3S.Left = 1.1875!
        Me.txtBoughtName3S.Name = "txtBoughtName3S"
        Me.txtBoughtName3S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtName3S.Text = "gee/mm/dd"
        Me.txtBoughtName3S.Top = 0.0625!
        Me.txtBoughtName3S.Visible = False
        Me.txtBoughtName3S.Width = 0.2!
        '
        'txtBoughtName2S
        '
        Me.txtBoughtName2S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtName2S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName2S.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBoughtName2S.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName2S.Border.RightColor = System.Drawing.Color.Black
        Me.txtBoughtName2S.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName2S.Border.TopColor = System.Drawing.Color.Black
        Me.txtBoughtName2S.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBoughtName2S.DataField = "BoughtName2"
        Me.txtBoughtName2S.Height = 0.2!
        Me.txtBoughtName2S.Left = 0.9375!
        Me.txtBoughtName2S.Name = "txtBoughtName2S"
        Me.txtBoughtName2S.Style = "color: Red; text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertic" & _
            "al-align: middle; "
        Me.txtBoughtName2S.Text = "gee/mm/dd"
        Me.txtBoughtName2S.Top = 0.0625!
        Me.txtBoughtName2S.Visible = False
        Me.txtBoughtName2S.Width = 0.2!
        '
        'txtBoughtName1S
        '
        Me.txtBoughtName1S.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBoughtName1S.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub

End Class
