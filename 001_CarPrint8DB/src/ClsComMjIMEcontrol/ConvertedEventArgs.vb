' Event arguments that carry two strings to a handler; the constructor stores both once, and two
' read-only properties return them unchanged.
Namespace ClsComMjIMEcontrol

#Region "イベントを定義"

Public Class ConvertedEventArgs
    Inherits System.EventArgs

    Public Sub New(ByVal f As String, ByVal r As String)
        MyBase.New()
        m_Furigana = f
        m_Result = r
    End Sub


    ''' <summary>
    ''' Set only by the constructor and never changed, so the properties always return the strings
    ''' passed at construction.
    ''' </summary>
    Private m_Furigana As String
    Private m_Result As String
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
#End Region

End Namespace
