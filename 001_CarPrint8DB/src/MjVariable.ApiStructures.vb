' Declares two structures whose field order and types mirror Win32 API records: one for a
' file-open dialog request and one for operating-system version data.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Module MjVariable

    ''' <summary>
    ''' Keep these fields in this order and with these types, because the structure is marshaled
    ''' sequentially and its layout must match the unmanaged record.
    ''' </summary>
    Structure OPENFILENAME
        Dim IStructSize As Integer
        Dim hwndOwner As Integer
        Dim hlnstance As Integer
        Dim lpstrFilter As String
        Dim lpstrCustomFilter As String
        Dim nMaxCustFilter As Integer
        Dim nFilterIndex As Integer
        Dim IpstrFile As String
        Dim nMaxFile As Integer
        Dim IpstrFileTitle As String
        Dim nMaxFileTitle As Integer
        Dim IpstrInitalDir As String
        Dim IpstrTitle As String
        Dim flags As Integer
        Dim nFileOffset As Short
        Dim nFileExtension As Short
        Dim IpstrDefExt As Short
        Dim ICustData As Integer '32로 선언
        Dim IpfnHook As Integer
        Dim IpTemplateName As String
    End Structure

    Structure OSVERSIONINFO
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        ''' <summary>
        ''' The MarshalAs attribute places exactly 128 characters inline rather than a pointer, so
        ''' the record size stays fixed.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128), VB.VBFixedString(128)> Public szCSDVersion() As Char
    End Structure


End Module
