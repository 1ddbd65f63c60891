' Event data holding two strings that are set once through the constructor and exposed only
' through read-only properties, so handlers cannot change them.
Namespace ClsComMjIMEcontrol
Public Class ConvertedEventArgs
    Inherits EventArgs

    Private m_Furigana As String
    Private m_Result As String

    Public ReadOnly Property FuriganaString() As String
        Get
            Return m_Furigana
        End Get
    End Property
    Public ReadOnly Property ResultString() As String
        Get
            Return m_Result
        End Get
    End Property

    Public Sub New(ByVal f As String, ByVal r As String)
        m_Furigana = f
        m_Result = r
    End Sub

End Class

End Namespace
