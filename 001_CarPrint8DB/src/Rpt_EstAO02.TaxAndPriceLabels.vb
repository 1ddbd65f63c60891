Partial Public Class Rpt_EstAO02

    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "コントロール作成"

#Region "作成したコントロールの定義示"


#Region "テキストボックス"



    ''' <summary>
    ''' 自動車税テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblJisoshaZei As DataDynamics.ActiveReports.Label


    ''' <summary>
    ''' 自動車取得税テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblJidoshaShutokuZei As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 自動車重量税テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblJidoshaJuryoZei As DataDynamics.ActiveReports.Label


    ''' <summary>
    ''' 下取り諸費用テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblShitadoriMinouZei As DataDynamics.ActiveReports.Label


    ''' <summary>
    ''' 車両本体価格テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblSharyoHontaiKakaku As DataDynamics.ActiveReports.Label



#Region "非課税"

    ''' <summary>
    ''' 本体値引テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblHontaiNebiki As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 課税対象額テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKazeiTaishoGaku As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 付属品テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblFuzokuhin As DataDynamics.ActiveReports.Label


    ''' <summary>
    ''' 特別仕様テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblTokubetsu As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 本体予備金額テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblHontaiYobiMoney As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 本体合計テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblHontaiTotal As DataDynamics.ActiveReports.Label


    ''' <summary>
    ''' 検査登録費用テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKensaTorokuHiyou As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 車庫証明テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblShakoShomei As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' のし代テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblNoshahiyou As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 下取り手続代行手数料テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblShitadoritetuduki As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 下取り諸費用テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblShitadorisateiryou As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 消費税課題対象外予備名１テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKazeiYobiM1 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 消費税課題対象外予備名２テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKazeiYobiM2 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 消費税課題対象外予備名３テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKazeiYobiM3 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' 消費税課題対象外予備名４テキストボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblKazeiYobiM4 As DataDynamics.ActiveReports.Label

#End Region


#Region "課税"

    ''' <summary>
    ''' 本体価格予備手数料テキストボックス(課税)
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents lblHontaiYobiMoneyTax As DataDynamics.ActiveReports.Label

#End Region

#End Region

#End Region

#End Region


End Class
