''' <summary>
''' Start-up form that hands control to the main program. On load, it passes its auto-scale width to
''' the shared DPI setting, hides itself, and calls MjMyPrj.S_MainRoutin. Closing it ends the whole
''' process. F10 is taken over and does nothing.
''' </summary>
Public Class frm_Start

    '***************************************************************************************
    '* モジュール名 : frm_Start
    '***************************************************************************************

    Private Sub frm_Start_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing the form and then calling End stops the application as soon as this form
        ' closes, including any other forms that are still open.
        Me.Dispose()
        End
    End Sub

    ' ************************************************************************************
    '*　処理概要：　Loadイベント処理
    '* 　関数名  ：　frm_Start_Load
    '* 　戻り値  :　なし
    '* 　機能    :　初期処理
    ' *************************************************************************************
    Private Sub frm_Start_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'DPI設定調整のため追加
        ComMjVariable.S_SetDpiAdjustmentFactor(CurrentAutoScaleDimensions.Width.ToString)

        '// 理由：Load時に当フォームが表示されると、後続処理で表示されるフォームの前に
        '//       当フォームがダイアログ的に表示されるため。後続処理の終了時に表示し
        '//       直している。
        ' #10878 2013.06.13 START
        Me.Hide()
        ' #10878 2013.06.13 END
        Call MjMyPrj.S_MainRoutin()

    End Sub

    ' ************************************************************************************
    '*　処理概要：　F10キー処理
    '* 　関数名  ：　S_CmdF10KeyRun
    '* 　戻り値  :　なし
    ' *************************************************************************************
    Private Sub S_CmdF10KeyRun()
    End Sub

    ' ************************************************************************************
    '*　処理概要：　各キーイベント処理
    '* 　関数名  ：　ProcessCmdKey
    '* 　戻り値  :　なし
    '* 　機能    :　ファンクションキー処理
    '*　備考    :OnSQ2009019
    ' *************************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            ' F10 is routed to the empty S_CmdF10KeyRun, and True is returned so the base form
            ' never acts on that key.
            Return True
        End If

        ' Every other key goes to the standard handling.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
