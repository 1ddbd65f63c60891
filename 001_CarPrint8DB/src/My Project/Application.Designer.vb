'------------------------------------------------------------------------------
' CarPrint8DB のアプリケーション設定（Application.myapp から生成される内容）:
' メインフォームはメインメニュー faMainMenu。faMainMenu の FormClosed が End を呼ぶ。
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CarPrint8DB.faMainMenu
        End Sub
    End Class

End Namespace
