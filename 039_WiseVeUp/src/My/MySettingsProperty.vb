'------------------------------------------------------------------------------
' My.Settings の入口（元の MySettings.Designer.vb に無い部分。自動保存の処理が My.Settings を名指しする）
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings rather than the module name; the getter just
    ''' hands back MySettings.Default.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.WiseVeUp.My.MySettings
            Get
                Return Global.WiseVeUp.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
