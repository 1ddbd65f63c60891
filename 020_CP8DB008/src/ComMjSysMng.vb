' Reads the operating system caption and version through WMI and returns them as one shortened
' string, or an empty string when the query fails.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Management


Module ComMjSysMng

    ' WMIで真にOSバージョンを取得

    '機能      :WMIで真にOSバージョン取得
    '返り値    :String
    '機能説明  :
    '査証
    '変更履歴  :

    Public Function P_GetWindowsVersionWMI() As String


        '-- Initialize --
        P_GetWindowsVersionWMI = ""

        '-- Set variables --
        Dim osName As String
        Dim wmiService As ManagementClass
        Dim wmiClass As ManagementObjectCollection
        Dim wmiObject As ManagementObject

        ' Any failure is swallowed and the empty string set above is returned; if several
        ' instances come back, the last one's text wins.
        Try
            ' Win32_OperatingSystem オブジェクトを生成する
            wmiService = New ManagementClass("Win32_OperatingSystem")

            ' WMI（Win32_OperatingSystem）にアクセスし、オブジェクトのコレクションを取得
            wmiClass = wmiService.GetInstances

            ' オブジェクトの数だけループ処理
            For Each wmiObject In wmiClass

                ' OS名称（'Microsoft Windows 2000 Advanced Server'）を取得
                osName = CStr(wmiObject.Item("Caption"))

                ' OSの名称に含まれるキーワードを変換
                osName = Replace(osName, "Microsoft Windows", "MsWin")
                osName = Replace(osName, "Professional", "Pro")
                ' For example, 'Microsoft Windows 2000 Advanced Server' becomes 'MsWin 2000
                ' Advanced Server:' followed by the Version property.
                osName = osName & ":" & wmiObject.Item("Version")

                ' OSの名称を返す
                P_GetWindowsVersionWMI = osName

            Next

        Catch ex As Exception

        Finally
            ' These checks cover the case where the constructor or GetInstances threw before the
            ' variable was assigned.
            If Not wmiClass Is Nothing Then wmiClass.Dispose()
            If Not wmiService Is Nothing Then wmiService.Dispose()
        End Try

    End Function

End Module
