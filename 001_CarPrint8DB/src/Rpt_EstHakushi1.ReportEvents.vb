'-----------------------------------------------------------------------------------------------------------
'   帳票名　：保険見積書
'   処理概要：なし
'-----------------------------------------------------------------------------------------------------------
Option Explicit On 

Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document 

Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Sets up and tears down one ActiveReports page layout: the declared labels are report
    ''' controls that the designer part of the class builds, and the two report events bracket the
    ''' rendering run. ReportStart first loads the printer settings, switches to the configured
    ''' printer when one is set, then reads the margin information and fixes the paper, orientation
    ''' and margins. ReportEnd undoes the one viewer change made at start. The shared state lives in
    ''' ComMjVariable: the chosen printer name, the previous default printer and the top and left
    ''' margins, all read or written here.
    ''' </summary>
    Private WithEvents lblBottomBiko2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin As DataDynamics.ActiveReports.Label
    Private WithEvents Label58 As DataDynamics.ActiveReports.Label
    Private WithEvents lblAtamakin As DataDynamics.ActiveReports.Label
    Private WithEvents lblKappuGankin As DataDynamics.ActiveReports.Label
    Private WithEvents lblShiharaiGokeikin As DataDynamics.ActiveReports.Label
    Private WithEvents lblSagaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label93 As DataDynamics.ActiveReports.Label
    Private WithEvents Label110 As DataDynamics.ActiveReports.Label
    Private WithEvents Label111 As DataDynamics.ActiveReports.Label

#End Region

    ''' <summary>
    ''' InitializeComponent builds the declared label controls and wires their events, so it has to
    ''' run before the report starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '*******************************************************************************
    '機能     : ページヘッダーが書式設定された時
    '
    '引数     : なし
    '
    '戻り値   : なし
    '
    '備考     : なし                                                       
    '******************************************************************************
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format

    End Sub

    '*******************************************************************************
    '機能     : 帳票終了時
    '               フォームロード時の設定を復帰
    '  
    '   
    '引数     : なし
    '
    '戻り値   : なし
    '
    '備考     : なし                                                       
    '******************************************************************************
    Private Sub Rpt_E00010_2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        ' Re-enables the viewer toolbar that ReportStart turns off, so the viewer is usable again
        ' once rendering has finished.
        RptForm.Viewer1.Toolbar.Enabled = True

    End Sub

    '*******************************************************************************
    '機能     : 帳票開始時
    '               フォーム情報設定
    '  
    '   
    '引数     : なし
    '
    '戻り値   : なし
    '
    '備考     : なし                                                       
    '******************************************************************************
    Private Sub Rpt_E00010_2_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        'プリンタの情報を読込む
        MjComPrinter.P_PrinterGetOfSetting("51", False)

        Dim MsgTitle As String
        Dim MsgZengamen As String

        ' An empty printer name means no specific printer was chosen, and the current default is
        ' used without any switch.
        If ComMjVariable.PubStrUsingPrinter <> "" Then
            ' Records the current printer before switching to the configured one, so the previous
            ' value is available in shared state.
            ComMjVariable.PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing()

            If ComMjVariable.PubStrDefaultPrinter <> "" Then
                ' If the switch fails, the user is told, and the configured name is cleared so
                ' that later steps use the normal printer instead of retrying the missing one.
                If MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrUsingPrinter) = False Then
                    MsgZengamen = "プリンタ設定失敗" + vbCrLf + _
                                  "設定したプリンタの電源が切断されているか無くなっている等が原因と考えられます。" + vbCrLf + _
                                  "通常使うプリンタで処理を継続します。"
                    MsgTitle = "S"
                    ComMjMsgBox.S_MsgBox(MsgZengamen, MsgTitle, 1)
                    ComMjVariable.PubStrUsingPrinter = ""
                End If
            End If
        End If


        '余白情報の読込み
        Dim strPrintMarginInfo As String
        ' Margin information arrives as one tab-separated string.
        strPrintMarginInfo = MjComTranslator.P_GetPrintMarginInfo(1)

        ' Splits the string into fields at each tab. For example, "a\tb\t" gives three entries,
        ' the last one empty, and an empty string gives a single empty entry.
        Me.ObjstrTbl = strPrintMarginInfo.Split(vbTab)

        '用紙を定義（PrintDocument）
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4

        '向きを定義 ActiveReports OR
        Me.PageSettings.Orientation = PageOrientation.Portrait

        'ツールバーを表示しない。
        RptForm.Viewer1.Toolbar.Enabled = False

        'マージンを設定
        '上
        PageSettings.Margins.Top = 0.03937 * ComMjVariable.PubDblTopMargine
        '左
        PageSettings.Margins.Left = 0.03937 * ComMjVariable.PubDblLeftMargine
        '下
        PageSettings.Margins.Bottom = 0
        '右
        PageSettings.Margins.Right = 0

    End Sub

End Class
