' Reads the operating system's caption and version through the WMI Win32_OperatingSystem class and
' returns them as one shortened "caption:version" string, or an empty string if the query fails.
Option Compare Text
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Module ComMjSysMng
	
	'**********************************************************************************
	'*
	'* 概要:WinのOSバージョンを取得する
	'* 
    '* パラメータ:
    '*          なし
    '**********************************************************************************
    Public Function P_GetWindowsVersionWMI() As String
        ' Returned unchanged when WMI yields no instance or throws, because the Catch swallows
        ' every error.
        Dim ver As String = ""
        Dim verstr As String

        '名前空間（Win32_OperatingSystem）クラスのオブジェクトを取得
        Dim objClass As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim objInstances As System.Management.ManagementObjectCollection
        Try

            'オブジェクトのコレクションを取得
            objInstances = _
                objClass.GetInstances
            'コレクション内のオブジェクトを順に取得
            Dim objInstance As System.Management.ManagementObject
            ' Each instance overwrites ver, so with several the last one wins.
            For Each objInstance In objInstances
                verstr = CType(objInstance.Item("Caption"), String)
                verstr = Replace(verstr, "Microsoft Windows", "MsWin")
                verstr = Replace(verstr, "Professional", "Pro")

                ' For example, a caption "Microsoft Windows 10 Professional" with version
                ' "10.0.19045" gives "MsWin 10 Pro:10.0.19045".
                verstr = verstr & ":" & objInstance.Item("Version")

                ver = verstr

            Next
        Catch e As Exception
        Finally
            'オブジェクトのコレクションを破棄
            If Not objInstances Is Nothing Then objInstances.Dispose()
            'オブジェクトを破棄
            If Not objClass Is Nothing Then objClass.Dispose()
        End Try

        Return ver

    End Function

End Module
