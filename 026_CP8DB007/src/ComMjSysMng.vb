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
        ' Stays empty when the lookup throws or returns no instances, so callers get "" on
        ' failure.
        Dim ver As String = ""
        Dim verstr As String

        Try

            '名前空間（Win32_OperatingSystem）クラスのオブジェクトを取得
            Dim objClass As New System.Management.ManagementClass("Win32_OperatingSystem")
            'オブジェクトのコレクションを取得
            Dim objInstances As System.Management.ManagementObjectCollection = _
                objClass.GetInstances
            'コレクション内のオブジェクトを順に取得
            Dim objInstance As System.Management.ManagementObject
            For Each objInstance In objInstances
                verstr = CType(objInstance.Item("Caption"), String)
                ' For example, "Microsoft Windows 7 Professional" with Version "6.1.7601" becomes
                ' "MsWin 7 Pro:6.1.7601".
                verstr = Replace(verstr, "Microsoft Windows", "MsWin")
                verstr = Replace(verstr, "Professional", "Pro")

                verstr = verstr & ":" & objInstance.Item("Version")

                ' Each instance overwrites the result, so the last one returned wins.
                ver = verstr

            Next
            'オブジェクトのコレクションを破棄
            objInstances.Dispose()
            'オブジェクトを破棄
            objClass.Dispose()
        Catch e As Exception
        End Try

        Return ver

    End Function

End Module
