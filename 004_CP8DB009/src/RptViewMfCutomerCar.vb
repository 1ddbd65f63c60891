' Declares a designer-generated partial report class derived from ActiveReports3, laid out as a
' page header, a detail section and a page footer filled with label and line controls. Every
' control is held in a WithEvents field, so Handles clauses anywhere in the class can bind to its
' events. Next to the controls, the class keeps per-instance state: a string array, several
' integer counters, four name strings, a boolean flag and an OleDb connection. That state lives as
' long as the report object and is visible to every member of the class.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptViewMfCutomerCar
    Inherits DataDynamics.ActiveReports.ActiveReport3


    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until something assigns or ReDims it.
    ''' Indexing it or reading its Length before then throws a NullReferenceException.
    ''' </summary>
    Dim ObjStrTbl() As String
    ''' <summary>
    ''' Integer fields start at 0 for each new report instance. If one instance is run more than
    ''' once, counters left from the earlier run stay unless code resets them.
    ''' </summary>
    Dim intBrakePageCnt As Integer
    Dim intNow_NEW_HASSO_NO As Integer
    Dim strIraiDantaiNm As String '依頼先でゆー事のとこの
    ''' <summary>
    ''' Like the string field above, these start as Nothing rather than an empty string.
    ''' Concatenating with &amp; treats Nothing as empty, but calling a method such as Trim or
    ''' Length on it throws.
    ''' </summary>
    Dim strIraiShozokuNm As String
    Dim strIraiTantoNm As String
    Dim strHdIraiName As String
    ''' <summary>
    ''' Another per-instance integer that starts at 0. No member shown here reads or writes it, so
    ''' its meaning comes only from the code that sets it.
    ''' </summary>
    Dim IntTotalPages As Integer
    Dim IntBreakeCnts As Integer
    Dim intBreakeMeisaiPagesCnt As Integer
    ''' <summary>
    ''' Declaring the field creates and opens no connection. Dispose below only forwards to the base
    ''' class, so this reference is not closed or released when the report is disposed. Whoever
    ''' assigns an open connection here keeps responsibility for closing it.
    ''' </summary>
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' A Boolean field defaults to False, so any logic that depends on it starts from the False
    ''' case on a fresh instance.
    ''' </summary>
    Dim ObjblnTopStringUmu As Boolean
    ''' <summary>
    ''' A compile-time constant of 7 shared by all instances, unlike the per-instance fields above.
    ''' Because Const values are substituted where they are used, changing it means recompiling. It
    ''' cannot be adjusted per report at run time.
    ''' </summary>
    Private Const CnPageMaxLine As Integer = 7

#Region " ActiveReports デザイナで生成されたコード "

    ''' <summary>
    ''' Overrides the component's Dispose(Boolean) and only forwards to the base class. It adds no
    ''' cleanup of its own for the connection, array or strings declared above. The flag is passed
    ''' through unchanged, so base behaviour stays the same whether the call comes from explicit
    ''' disposal or from finalization.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' These three fields hold the report's sections. As WithEvents fields, assigning a new section
    ''' object to one moves every Handles-bound handler over to the new instance. Each field is
    ''' Nothing until it is assigned.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Labels whose names follow vehicle and owner data items, such as grade, colour, inspection
    ''' date and mileage. Their text is set through these field references, so renaming one means
    ''' updating every member that refers to it.
    ''' </summary>
    Private WithEvents lblHensokuki As DataDynamics.ActiveReports.Label
    Private WithEvents lblGrade As DataDynamics.ActiveReports.Label
    Private WithEvents lblShakenbi As DataDynamics.ActiveReports.Label
    Private WithEvents lblColor As DataDynamics.ActiveReports.Label
    Private WithEvents lblSokoKyori As DataDynamics.ActiveReports.Label
    Private WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Numbered labels sit alongside the named ones. Their numbers carry no meaning and are not in
    ''' order, so find the right control by its place in the layout, not by its number.
    ''' </summary>
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' More data labels for the registration-related items, named after their fields. As with every
    ''' control here, a field stays Nothing if no instance is assigned to it, and using it then
    ''' throws.
    ''' </summary>
    Private WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblTorokuDate As DataDynamics.ActiveReports.Label
    Private WithEvents lblHatuTorokuYYMM As DataDynamics.ActiveReports.Label
    Private WithEvents lblYoto As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaShubetsu As DataDynamics.ActiveReports.Label
    Private WithEvents lblShataiKeijyo As DataDynamics.ActiveReports.Label
    Private WithEvents lblJiJiKbn As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents Label22 As DataDynamics.ActiveReports.Label
    Private WithEvents Label23 As DataDynamics.ActiveReports.Label
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents Label25 As DataDynamics.ActiveReports.Label
    Private WithEvents Label26 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Private WithEvents lblJoshaTeiin As DataDynamics.ActiveReports.Label
    Private WithEvents lblSoJuryo As DataDynamics.ActiveReports.Label
    Private WithEvents lblJyuryo As DataDynamics.ActiveReports.Label
    Private WithEvents lblSaiaiSekisaiRyo As DataDynamics.ActiveReports.Label
    Private WithEvents lblMaeAtoJikuJu As DataDynamics.ActiveReports.Label
    Private WithEvents lblMaeMaeJikuJu As DataDynamics.ActiveReports.Label
    Private WithEvents Label27 As DataDynamics.ActiveReports.Label
    Private WithEvents Label28 As DataDynamics.ActiveReports.Label
    Private WithEvents Label29 As DataDynamics.ActiveReports.Label
    Private WithEvents Label30 As DataDynamics.ActiveReports.Label
    Private WithEvents Label31 As DataDynamics.ActiveReports.Label
    Private WithEvents Label34 As DataDynamics.ActiveReports.Label
    Private WithEvents Label35 As DataDynamics.ActiveReports.Label
    Private WithEvents Label36 As DataDynamics.ActiveReports.Label
    Private WithEvents Label37 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    Private WithEvents lblNagasa As DataDynamics.ActiveReports.Label
    Private WithEvents lblAtoMaeJikuJu As DataDynamics.ActiveReports.Label
    Private WithEvents lblTakasa As DataDynamics.ActiveReports.Label
    Private WithEvents lblHaba As DataDynamics.ActiveReports.Label
    Private WithEvents Label43 As DataDynamics.ActiveReports.Label
    Private WithEvents Label44 As DataDynamics.ActiveReports.Label
    Private WithEvents Label45 As DataDynamics.ActiveReports.Label
    Private WithEvents Label46 As DataDynamics.ActiveReports.Label
    Private WithEvents Label47 As DataDynamics.ActiveReports.Label
    Private WithEvents lblAtoAtoJikuJu As DataDynamics.ActiveReports.Label
    Private WithEvents Label49 As DataDynamics.ActiveReports.Label
    Private WithEvents Label32 As DataDynamics.ActiveReports.Label
    Private WithEvents Label33 As DataDynamics.ActiveReports.Label
    Private WithEvents Label38 As DataDynamics.ActiveReports.Label
    Private WithEvents lblRuibetsuNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblKatashikiNo As DataDynamics.ActiveReports.Label
    Private WithEvents Label42 As DataDynamics.ActiveReports.Label
    Private WithEvents Label48 As DataDynamics.ActiveReports.Label
    Private WithEvents Label50 As DataDynamics.ActiveReports.Label
    Private WithEvents Label51 As DataDynamics.ActiveReports.Label
    Private WithEvents Label52 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblGendokiKatashiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblNenryoSHurui As DataDynamics.ActiveReports.Label
    Private WithEvents lblHaikiryo As DataDynamics.ActiveReports.Label
    Private WithEvents Label40 As DataDynamics.ActiveReports.Label
    Private WithEvents Label41 As DataDynamics.ActiveReports.Label
    Private WithEvents Label53 As DataDynamics.ActiveReports.Label
    Private WithEvents Label54 As DataDynamics.ActiveReports.Label
    Private WithEvents Label56 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Labels for the owner and operator names and addresses, the place of use and the car ID. Each
    ''' is reached only through its field, so long text placed in one follows that label's own size
    ''' and wrapping settings.
    ''' </summary>
    Private WithEvents lblOwnerName As DataDynamics.ActiveReports.Label
    Private WithEvents lblOwnerAddress As DataDynamics.ActiveReports.Label
    Private WithEvents lblOperaterName As DataDynamics.ActiveReports.Label
    Private WithEvents lblOperaterAddress As DataDynamics.ActiveReports.Label
    Private WithEvents lblSiyoHonkyoti As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label39 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCarID As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line shapes Line1 through Line41 draw the form's rules and boxes. They are declared as
    ''' WithEvents like the labels, but they hold no data.
    ''' </summary>
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents Line9 As DataDynamics.ActiveReports.Line
    Private WithEvents Line10 As DataDynamics.ActiveReports.Line
    Private WithEvents Line11 As DataDynamics.ActiveReports.Line
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents Line13 As DataDynamics.ActiveReports.Line
    Private WithEvents Line14 As DataDynamics.ActiveReports.Line
    Private WithEvents Line15 As DataDynamics.ActiveReports.Line
    Private WithEvents Line16 As DataDynamics.ActiveReports.Line
    Private WithEvents Line17 As DataDynamics.ActiveReports.Line
    Private WithEvents Line18 As DataDynamics.ActiveReports.Line
    Private WithEvents Line19 As DataDynamics.ActiveReports.Line
    Private WithEvents Line20 As DataDynamics.ActiveReports.Line
    Private WithEvents Line21 As DataDynamics.ActiveReports.Line
    Private WithEvents Line22 As DataDynamics.ActiveReports.Line
    Private WithEvents Line23 As DataDynamics.ActiveReports.Line
    Private WithEvents Line24 As DataDynamics.ActiveReports.Line
    Private WithEvents Line25 As DataDynamics.ActiveReports.Line
    Private WithEvents Line26 As DataDynamics.ActiveReports.Line
    Private WithEvents Line27 As DataDynamics.ActiveReports.Line
    Private WithEvents Line28 As DataDynamics.ActiveReports.Line
    Private WithEvents Line29 As DataDynamics.ActiveReports.Line
    Private WithEvents Line30 As DataDynamics.ActiveReports.Line
    Private WithEvents Line31 As DataDynamics.ActiveReports.Line
    Private WithEvents Line32 As DataDynamics.ActiveReports.Line
    Private WithEvents Line33 As DataDynamics.ActiveReports.Line
    Private WithEvents Line34 As DataDynamics.ActiveReports.Line
    Private WithEvents Line35 As DataDynamics.ActiveReports.Line
    Private WithEvents Line36 As DataDynamics.ActiveReports.Line
    Private WithEvents Line37 As DataDynamics.ActiveReports.Line
    Private WithEvents Line38 As DataDynamics.ActiveReports.Line
    Private WithEvents Line39 As DataDynamics.ActiveReports.Line
    Private WithEvents Line40 As DataDynamics.ActiveReports.Line
    Private WithEvents Line41 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' The last control field. It comes after the line shapes, so the order of declarations does
    ''' not match the order of the numbers.
    ''' </summary>
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
#End Region

End Class
