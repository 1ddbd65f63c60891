Partial Class fTradein
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで必要"
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    Public WithEvents txtShitadoriCarDaikoHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarSateiryokin As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarSateiDay As System.Windows.Forms.TextBox
    Public WithEvents CmbShitadoriCarGengo As System.Windows.Forms.ComboBox
    Public WithEvents txtShitadoriCarSateigaku As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarSokoKyori As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarShakenDay As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarNenshiki As System.Windows.Forms.TextBox
    Public WithEvents txtShidaroriCarShamei As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarShoyusha As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarNo1 As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarNoKigo As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarNo2 As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarShdaiNo As System.Windows.Forms.TextBox
    Public WithEvents CmbKazeiJigyoshaKbn As System.Windows.Forms.ComboBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblShitadoriCarZanTotal As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents lblShitadoriCarKakaku As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 'Windows フォーム デザイナーで必要

End Class
