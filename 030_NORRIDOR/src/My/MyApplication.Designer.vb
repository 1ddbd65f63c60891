Namespace My
    
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' Mono: open WinForms' X connection (XplatUI) before anything starts GDI+. With visual styles off, the
            ' single-instance listener's first control starts GDI+ first, whose short DPI connection to the X server
            ' closes just before XplatUI connects; on an Xvfb with no other client that resets the server and drops
            ' XplatUI's connection ("Could not open display"). Control.MouseButtons asks XplatUI directly.
            Dim btnMouse As Global.System.Windows.Forms.MouseButtons = Global.System.Windows.Forms.Control.MouseButtons
            Me.IsSingleInstance = true
            Me.EnableVisualStyles = false
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NORRIDOR.frm_Main
        End Sub
    End Class
End Namespace
