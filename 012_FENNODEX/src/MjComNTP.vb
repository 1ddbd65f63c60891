' Fetches a time string into the shared PubStrNtpDateTime and reports whether P_IsDate accepts it
' as a date. P_GetNtpDayTime shows ComFrmNTP and polls that field once a second until it is filled
' or the wait runs out. P_GetNt2DayTime reads the string straight from the CP8GETNTP object.
' Callers read the time from PubStrNtpDateTime afterwards.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CP8GETNTP

Module MjComNTP
    ' CP8GETNTP.dll
    Public PubStrNtpDateTime As String

    Public Function P_GetNtpDayTime(ByVal InIntWaitSeconds As Integer) As Boolean
        Dim WinNtp As New CP8GETNTP.Class1

        Dim WorkInt As Long
        Dim RetDate As Boolean

        RetDate = False
        PubStrNtpDateTime = ""

        ComFrmNTP.Show()
        WorkInt = 0

        ' Wait until Get the NTP's time
        Do While PubStrNtpDateTime = ""
            System.Threading.Thread.Sleep(1000)
            WorkInt += 1
            ' For example, InIntWaitSeconds = 3 ends the loop after three one-second sleeps, and
            ' zero or less ends it after the first. The marker string that ends the loop then
            ' fails the date check below.
            If WorkInt >= InIntWaitSeconds Then
                PubStrNtpDateTime = "OverTimeError"
            End If
        Loop

        If P_IsDate(Trim(PubStrNtpDateTime & Space(1))) Then
            RetDate = True
        End If

        P_GetNtpDayTime = RetDate
    End Function

    ''' <summary>
    ''' Runs synchronously, with no form and no wait loop.
    ''' </summary>
    Public Function P_GetNt2DayTime() As Boolean
        ' CP8GETNTP.dll
        Dim WinNtp As New CP8GETNTP.Class1
        Dim RetDate As Boolean

        RetDate = False
        PubStrNtpDateTime = ""

        ' Main Process
        PubStrNtpDateTime = WinNtp.GetNt2DateTime

        If P_IsDate(Trim(PubStrNtpDateTime & Space(1))) Then
            RetDate = True
        End If

        P_GetNt2DayTime = RetDate
    End Function


End Module
