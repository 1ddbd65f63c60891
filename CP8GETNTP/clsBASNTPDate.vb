Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Net.Sockets

'******************************************************************************
' 代替：CP8GETNTP.dll の CP8GETNTP.clsBASNTPDate（012 ComFrmDtOrderLineV が Imports する）
'       NTP（SNTP, RFC 4330）のクライアント：48バイトの要求を UDP 123 に送り、応答の送信時刻を読む。
'       戻り値とコードは Class1 の説明のとおり。
'******************************************************************************
Public Class clsBASNTPDate

    Private Const CnIntNtpPort As Integer = 123
    Private Const CnIntPacketSize As Integer = 48

    ''' <summary>
    ''' InStrServer（"名前" または "名前:ポート"）に問い合わせ、この機械の時間帯の "yyyy/MM/dd HH:mm:ss" を返す。
    ''' 取れない時はコード（"00","01","10","11","20","21"）を返す。
    ''' </summary>
    Friend Shared Function P_GetNtpDateTime(ByVal InStrServer As String, ByVal InIntTimeOut As Integer) As String
        Dim StrHost As String = InStrServer
        Dim IntPort As Integer = CnIntNtpPort
        Dim IntPos As Integer
        Dim ObjAddress As IPAddress = Nothing
        Dim Packet(CnIntPacketSize - 1) As Byte
        Dim Reply() As Byte
        Dim ObjRemote As New IPEndPoint(IPAddress.Any, 0)

        '"名前:ポート"（IPv6 の生アドレスはそのまま）
        IntPos = InStrRev(StrHost, ":")
        ' A port is split off only when exactly one colon appears after the first character and
        ' the rest is numeric. For example, 'srv:1230' gives host 'srv' and port 1230, while an
        ' IPv6 text such as '::1' has several colons and stays whole on port 123.
        If IntPos > 1 AndAlso InStr(StrHost, ":") = IntPos AndAlso IsNumeric(Mid(StrHost, IntPos + 1)) Then
            IntPort = CInt(Mid(StrHost, IntPos + 1))
            StrHost = Left(StrHost, IntPos - 1)
        End If

        'サーバ名 → アドレス
        Try
            If Not IPAddress.TryParse(StrHost, ObjAddress) Then
                ' Text that is not an IP address is looked up in DNS, and the first address is
                ' used. A failed lookup, or one giving no addresses (an index error), ends in the
                ' Catch and yields "00".
                ObjAddress = Dns.GetHostAddresses(StrHost)(0)
            End If
        Catch ex As Exception
            Return "00"
        End Try

        'LI=0, VN=3, Mode=3（クライアント）
        Packet(0) = &H1B

        ' Only byte 0 of the request is set; the other 47 bytes stay zero.
        Try
            Using ObjUdp As New UdpClient(ObjAddress.AddressFamily)
                ' Without this timeout, Receive would block indefinitely. With it, a silent server
                ' ends in a SocketException (TimedOut or WouldBlock) after InIntTimeOut ms, which
                ' is mapped to "10".
                ObjUdp.Client.ReceiveTimeout = InIntTimeOut
                ObjUdp.Connect(ObjAddress, IntPort)
                ObjUdp.Send(Packet, Packet.Length)
                Reply = ObjUdp.Receive(ObjRemote)
            End Using
        Catch ex As SocketException
            Select Case ex.SocketErrorCode
                Case SocketError.TimedOut, SocketError.WouldBlock
                    Return "10"
                ' Because the UDP socket is connected, an ICMP refusal from the host can surface
                ' here. Other socket errors and non-socket exceptions give "01".
                Case SocketError.ConnectionRefused, SocketError.ConnectionReset
                    Return "11"
                Case Else
                    Return "01"
            End Select
        Catch ex As Exception
            Return "01"
        End Try

        '応答の確認：48バイト以上、Mode=4（サーバ）
        If Reply.Length < CnIntPacketSize OrElse (Reply(0) And &H7) <> 4 Then
            ' Reached for a reply shorter than 48 bytes, or one whose low three bits of byte 0
            ' (the mode) are not 4. For example, a first byte of &H24 (LI 0, version 4, mode 4)
            ' passes.
            Return "20"
        End If
        '未同期（LI=3）か Kiss-o'-Death（stratum 0）
        If (Reply(0) >> 6) = 3 OrElse Reply(1) = 0 Then
            ' Reached when the top two bits of byte 0 are 3 or byte 1, the stratum, is 0. In
            ' either case the transmit time is not used.
            Return "21"
        End If

        '送信時刻（40～47バイト目：1900/01/01 からの秒と小数部、ビッグエンディアン）
        Dim DblSeconds As Double
        Dim DblFraction As Double
        ' Double holds the full unsigned 32-bit range, so neither the seconds nor the fraction can
        ' turn negative.
        DblSeconds = P_GetUInt32(Reply, 40)
        DblFraction = P_GetUInt32(Reply, 44)
        '2036年以降（最上位ビットが 0）は次の時代
        If DblSeconds < 2147483648.0R Then
            ' A reading below 2^31 is taken as part of the next 2^32-second era. Results therefore
            ' span one 2^32-second window that starts 2^31 seconds after the 1900 epoch.
            DblSeconds = DblSeconds + 4294967296.0R
        End If

        Dim DtUtc As New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        ' The fraction counts 1/2^32 of a second, so 2147483648 (2^31) adds 500 ms. The output
        ' format drops the sub-second part anyway.
        DtUtc = DtUtc.AddSeconds(DblSeconds).AddMilliseconds(DblFraction * 1000.0R / 4294967296.0R)

        ' ToLocalTime converts with this machine's time zone. InvariantCulture keeps '/' and ':'
        ' as written, where the current culture could substitute its own separators.
        Return DtUtc.ToLocalTime().ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function P_GetUInt32(ByVal InBytes() As Byte, ByVal InIntIndex As Integer) As Double
        ' Combines four big-endian bytes, most significant first; bytes 00 00 01 02 give 258.
        P_GetUInt32 = (CDbl(InBytes(InIntIndex)) * 16777216.0R) + (CDbl(InBytes(InIntIndex + 1)) * 65536.0R) + _
                      (CDbl(InBytes(InIntIndex + 2)) * 256.0R) + CDbl(InBytes(InIntIndex + 3))
    End Function

    ''' <summary>ini ファイルの [InStrSection] InStrKey= の値。無ければ InStrDefault。</summary>
    Friend Shared Function P_IniRead(ByVal InStrFile As String, ByVal InStrSection As String, ByVal InStrKey As String, ByVal InStrDefault As String) As String
        Dim StrLine As String
        Dim BlnInSection As Boolean = False
        Dim IntPos As Integer

        ' Preset so the default is returned when the file is missing, the section is absent, or
        ' the key is not found in it.
        P_IniRead = InStrDefault
        If Not IO.File.Exists(InStrFile) Then Exit Function

        For Each StrLine In IO.File.ReadAllLines(InStrFile)
            StrLine = Trim(StrLine)
            If StrLine.StartsWith("[") AndAlso StrLine.EndsWith("]") Then
                ' Each header line switches BlnInSection. Only lines between the matching header
                ' (compared without case, brackets and outer spaces stripped) and the next header
                ' are examined.
                BlnInSection = String.Equals(Mid(StrLine, 2, Len(StrLine) - 2).Trim(), InStrSection, StringComparison.OrdinalIgnoreCase)
            ElseIf BlnInSection Then
                IntPos = InStr(StrLine, "=")
                ' The first matching key wins. Lines with no '=' or starting with '=' (IntPos 0 or
                ' 1) are skipped, and the value after the first '=' is trimmed, so 'NtpServer =
                ' srv:124' gives 'srv:124'.
                If IntPos > 1 AndAlso String.Equals(Left(StrLine, IntPos - 1).Trim(), InStrKey, StringComparison.OrdinalIgnoreCase) Then
                    Return Mid(StrLine, IntPos + 1).Trim()
                End If
            End If
        Next
    End Function

End Class
