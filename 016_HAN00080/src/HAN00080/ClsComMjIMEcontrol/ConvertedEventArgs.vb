' Carries a FuriganaString and a ResultString as event data; the constructor sets both once and
' the read-only properties return them unchanged, with no checks for Nothing.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace HAN00080.ClsComMjIMEcontrol
Public Class ConvertedEventArgs
    Inherits EventArgs
    Private m_Furigana As String
    Private m_Result As String

    Public Sub New(ByVal f As String, ByVal r As String)
        m_Furigana = f
        m_Result = r
    End Sub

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
End Class
End Namespace
