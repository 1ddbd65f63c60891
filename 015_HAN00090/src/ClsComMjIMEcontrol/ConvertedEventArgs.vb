' Event data holding two strings fixed at construction, the furigana and the result string,
' exposed only through read-only properties.
Imports System.Windows.Forms

Namespace ClsComMjIMEcontrol
Public Class ConvertedEventArgs
    Inherits EventArgs


    Private m_Furigana, m_Result As String

    Sub New(ByVal f As String, ByVal r As String)
        m_Furigana = f
        m_Result = r
    End Sub

    ReadOnly Property FuriganaString() As String
        Get
            Return m_Furigana
        End Get
    End Property

    ReadOnly Property ResultString() As String
        Get
            Return m_Result
        End Get
    End Property
End Class
End Namespace
