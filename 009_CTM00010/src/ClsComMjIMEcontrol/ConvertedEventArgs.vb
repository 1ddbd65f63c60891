' Event data carrying two strings fixed at construction: the entered input text and its conversion
' result, exposed read-only through FuriganaString and ResultString.
Namespace ClsComMjIMEcontrol
    Public Class ConvertedEventArgs
        Inherits EventArgs

        Dim m_Furigana As String
        Dim m_Result As String
        Public Sub New(ByVal f As String, ByVal r As String)
            m_Furigana = f
            m_Result = r
        End Sub

        '入力された文字列
        Public ReadOnly Property FuriganaString() As String
            Get
                Return m_Furigana
            End Get
        End Property

        '変換結果
        Public ReadOnly Property ResultString() As String
            Get
                Return m_Result
            End Get
        End Property

    End Class


End Namespace
