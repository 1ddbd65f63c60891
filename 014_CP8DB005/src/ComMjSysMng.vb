' Reads the operating system's caption and version through WMI and returns them as one short
' string, abbreviating two phrases in the caption. Any failure is swallowed, so the caller gets
' either an empty string or the last value built before the error.
Option Compare Text

Imports System.Management.ManagementClass
Imports System.Drawing.Imaging

Module ComMjSysMng

    '*** 概要 ***************************************************************************************
    'Namespace :共通Module
    'Module    :システム管理
    '**************************************************************************************************
#Region "OS情報"

#End Region

    '--------------------------------------------------------------------------------
    Function P_GetWindowsVersionWMI() As String
        '機能      :「コントロール パネル」-「システム」で見えるOSの名前を返す
        '返り値    :OSの名前
        '機能説明  :
        '備考      :Win98では実行できないため、WMIに戻した[Update in JPN-XP3]
        Dim Product As String = ""
        Dim strOSName As String
        Dim objWMIService As Management.ManagementClass
        Dim objItems As Management.ManagementObjectCollection
        Dim objItem As Management.ManagementObject
        Dim exError As Exception

        Try
            objWMIService = New Management.ManagementClass("Win32_OperatingSystem")

            ' Each instance overwrites Product, so if several are returned only the last one is
            ' kept.
            objItems = objWMIService.GetInstances
            For Each objItem In objItems
                strOSName = objItem("Caption")

                ' Replaces every match, ignoring case; for example "Microsoft Windows XP
                ' Professional" with version "5.1.2600" becomes "MsWin XP Pro:5.1.2600".
                strOSName = Replace(strOSName, "Microsoft Windows", "MsWin", 1, -1, CompareMethod.Text)
                strOSName = Replace(strOSName, "Professional", "Pro", 1, -1, CompareMethod.Text)
                strOSName = strOSName & ":" & objItem("Version")

                Product = strOSName
            Next

        Catch exError
            '名前取得に失敗した場合
        Finally
            ' The Nothing checks cover a failure before either object was assigned.
            If Not objItems Is Nothing Then objItems.Dispose()
            If Not objWMIService Is Nothing Then objWMIService.Dispose()
        End Try

        ' Empty when WMI returned no instances or failed before the first was built.
        Return Product
    End Function

End Module
