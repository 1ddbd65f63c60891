Option Strict On
Option Explicit On

'******************************************************************************
' 代替：App.Hosting.MyServices2（DateHelpers.GetVersionLabel が読む。どこにも無い）
'       呼ばれるのは Application.Info（Title, DirectoryPath, AssemblyName）だけ。
'******************************************************************************
Namespace App.Hosting
Module MyServices2

    ''' <summary>
    ''' The getter creates nothing of its own and hands back Global.My.MyProject.Application on each
    ''' read, typed as ApplicationBase.
    ''' </summary>
    Public ReadOnly Property Application() As Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
        Get
            Return Global.My.MyProject.Application
        End Get
    End Property

End Module
End Namespace
