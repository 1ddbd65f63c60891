' Declares the buttons, insurance text boxes and menu items of this form and handles its two
' closing buttons. Cancel asks for confirmation and clears ObjBlnCheck before closing, while Exit
' closes at once and leaves that flag alone.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fShokeihi
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' These are declared WithEvents so that Handles clauses in this class, such as those on the
    ''' two click handlers below, can bind to them.
    ''' </summary>
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents txt任意搭乗者保険金 As System.Windows.Forms.TextBox
    Public WithEvents txt任意車両保険金 As System.Windows.Forms.TextBox
    Public WithEvents txt任意保険年齢 As System.Windows.Forms.TextBox
    Public WithEvents txt任意保険種類 As System.Windows.Forms.TextBox
    Public WithEvents txt任意車両種類 As System.Windows.Forms.TextBox
    Public WithEvents txt任意対物区分 As System.Windows.Forms.TextBox
    Public WithEvents txt任意対人区分 As System.Windows.Forms.TextBox
    Public WithEvents txt任意車両免責 As System.Windows.Forms.TextBox
    Public WithEvents txt任意搭乗者種類 As System.Windows.Forms.TextBox
    Public WithEvents txt任意対物種類 As System.Windows.Forms.TextBox
    Public WithEvents txt任意対人種類 As System.Windows.Forms.TextBox
    Public WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcLoan As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcStaff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcFuzoku As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcShokeihi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcJibaiSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CmdJidoshaZei As System.Windows.Forms.Button
    Public WithEvents CmdJuryoZei As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_Ta As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_Gentuki As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_KeiNirin As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_KoNirin As System.Windows.Forms.Button
#End Region 

    Private Sub CmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancel.Click
        ' A hidden cancel button does nothing, even if its Click is raised from code.
        If Not Me.CmdCancel.Visible Then Exit Sub

        Dim ret As Integer
        Dim cMsg As String = "入力値を反映せずに終了しますが、よろしいですか？"
        ret = ComMjMsgBox.P_MsgYorN2(cMsg, 1, 1, 1)

        ' Only a return of 0 from the prompt lets the close go ahead; any other value leaves the
        ' form open and ObjBlnCheck unchanged.
        If ret <> 0 Then Exit Sub
        ' The flag is cleared before Close, so it already holds False when the closing events run.
        ObjBlnCheck = False
        Me.Close()
    End Sub

    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        ' Closes with no prompt and without touching ObjBlnCheck, unlike the cancel handler.
        Close()
    End Sub
    
End Class
