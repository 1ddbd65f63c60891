Option Strict Off
Option Explicit On

'******************************************************************************
' 代替：CP8GETNTP.dll の CP8GETNTP.Class1（ソースはリポジトリに無い）
'       呼ばれるのは GetNtpDateTime（frmNTP / ComFrmNTP）と GetNt2DateTime（MjComNTP.P_GetNt2DayTime）。
'       NTPサーバ（UDP 123, 48バイト）から時刻を取り、"yyyy/MM/dd HH:mm:ss"（この機械の時間帯）を返す。
'       取れない時は日付でないコードを返す（呼び出し側 frmNTP/ComFrmNTP の区分）：
'         "00","01" … NetWorkError（"00" サーバ名が引けない、"01" 送受信の失敗）
'         "10","11","20","21" … InterNetError（"10" 応答なし(タイムアウト)、"11" 拒否、
'                                             "20" 応答がNTPでない、"21" サーバが未同期）
'       サーバは Environ.ini（このDLLのフォルダ＝呼び出し側の PubStrCurrentPath）の
'         [CP8GETNTP]
'         NtpServer=127.0.0.1        （名前かアドレス、":ポート" 付きも可。無ければ 127.0.0.1）
'******************************************************************************
Public Class Class1

    Private Const CnStrIniFileName As String = "Environ.ini"
    Private Const CnStrIniSection As String = "CP8GETNTP"
    Private Const CnStrIniKeyServer As String = "NtpServer"
    Private Const CnStrDefaultServer As String = "127.0.0.1"
    '応答待ち（ミリ秒）
    Private Const CnIntTimeOut As Integer = 2000

    ''' <summary>
    ''' Path of the ini file, set once in New. P_GetServerName rereads the file on every query, so
    ''' edits to it take effect without a new instance.
    ''' </summary>
    Private ObjStrIniFile As String

    ''' <summary>InStrIniFile を省くと、このDLLのフォルダの Environ.ini を読む。</summary>
    Public Sub New(Optional ByVal InStrIniFile As String = "")
        ' Appending a space before Trim makes Nothing, empty and all-blank arguments all equal "",
        ' which selects the Environ.ini beside this assembly's file.
        If Trim(InStrIniFile & Space(1)) = "" Then
            ObjStrIniFile = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Class1).Assembly.Location), CnStrIniFileName)
        Else
            ObjStrIniFile = InStrIniFile
        End If
    End Sub

    'NTP時刻（BackgroundWorker から呼ばれる）
    Public Function GetNtpDateTime() As String
        ' The server comes from the ini and the reply wait is 2000 ms. The result is a local
        ' date-time text or a two-digit error code, by the same path as GetNt2DateTime.
        GetNtpDateTime = clsBASNTPDate.P_GetNtpDateTime(P_GetServerName(), CnIntTimeOut)
    End Function

    'NTP時刻（そのまま待って呼ばれる）
    Public Function GetNt2DateTime() As String
        GetNt2DateTime = clsBASNTPDate.P_GetNtpDateTime(P_GetServerName(), CnIntTimeOut)
    End Function

    'Environ.ini [CP8GETNTP] NtpServer
    Private Function P_GetServerName() As String
        Dim StrServer As String
        StrServer = clsBASNTPDate.P_IniRead(ObjStrIniFile, CnStrIniSection, CnStrIniKeyServer, CnStrDefaultServer)
        ' P_IniRead gives the default only when the file, section or key is missing. A key written
        ' with an empty value comes back as "" and is replaced here.
        If Trim(StrServer & Space(1)) = "" Then
            StrServer = CnStrDefaultServer
        End If
        P_GetServerName = Trim(StrServer)
    End Function

End Class
