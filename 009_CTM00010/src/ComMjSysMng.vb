' Reads the operating system's caption and version through WMI's Win32_OperatingSystem class and
' returns them as one shortened "caption:version" string, or an empty string when the query fails.
Option Compare Text
Option Explicit On

Imports System.Management

Module ComMjSysMng

    '========================================================================================
    '   Class Module  : COMMJSYSMNG(PRG)
    ' 　Description  ：システム管理用共通関数
    '========================================================================================

    '========================================================================================
    '   パブリック関数定義
    '========================================================================================
    '****************************************************************************************
    '* 機能       ： OSバージョンを取得する（WMI：Windows Management Instrumentation）
    '* 引数       ：
    '* 戻り値     ： OSバージョン　エラー時：空文字列
    '****************************************************************************************
    Public Function P_GetWindowsVersionWMI() As String

        Dim wstrRet As String = ""

        Dim wMn As New ManagementClass("Win32_OperatingSystem")
        Dim wMnObj As ManagementObjectCollection
        Try
            Dim wstrTmp As String
            wMnObj = wMn.GetInstances()

            For Each rObj As ManagementObject In wMnObj
                wstrTmp = CStr(rObj.Item("Caption"))
                ' The replacements ignore case; for example, caption "Microsoft Windows 10
                ' Professional" with version "10.0.19045" becomes "MsWin 10 Pro:10.0.19045".
                wstrTmp = Replace(wstrTmp, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                wstrTmp = Replace(wstrTmp, "Professional", "Pro", , , CompareMethod.Text)
                wstrTmp = wstrTmp & ":" & rObj.Item("Version")
                ' If several instances come back, each one overwrites the previous result, so the
                ' last one is returned.
                wstrRet = wstrTmp
            Next

        Catch ex As Exception

        Finally
            ' wMnObj stays Nothing if GetInstances threw, so the check skips disposing it.
            If Not wMnObj Is Nothing Then wMnObj.Dispose()
            If Not wMn Is Nothing Then wMn.Dispose()
        End Try

        ' Exceptions are swallowed, so a failure before any instance is read returns the initial
        ' empty string.
        Return wstrRet

    End Function

End Module
