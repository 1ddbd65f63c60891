'------------------------------------------------------------------------------
' My.Settings の入口（元のファイルには無い）: MySettings.Designer.vb の既定インスタンスを返す
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.CP8DB015.My.MySettings
            Get
                Return Global.CP8DB015.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
