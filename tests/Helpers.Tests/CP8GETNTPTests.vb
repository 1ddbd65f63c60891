Imports System.Net
Imports System.Net.Sockets
Imports Xunit

Public Class CP8GETNTPTests
    Implements IDisposable

    Private ReadOnly ObjStrDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "HelpersTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(ObjStrDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(ObjStrDir, True)
    End Sub

    ' Environ.ini の [CP8GETNTP] NtpServer をこの機械のポートに向けた Class1
    Private Function P_Client(ByVal InIntPort As Integer) As CP8GETNTP.Class1
        Dim strIni As String = IO.Path.Combine(ObjStrDir, "Environ.ini")
        IO.File.WriteAllText(strIni, "[SystemKbRL_Japan]" & vbCrLf & "N0P5=1" & vbCrLf & "[CP8GETNTP]" & vbCrLf & "NtpServer=127.0.0.1:" & InIntPort & vbCrLf)
        Return New CP8GETNTP.Class1(strIni)
    End Function

    ' この機械の UDP サーバ：要求（48バイト, Mode 3）に InDtUtc を送信時刻とした応答（Mode 4, stratum 2）を1回返す
    Private Shared Function P_StartServer(ByVal server As UdpClient, ByVal InDtUtc As Date) As Threading.Tasks.Task(Of Byte())
        ' The server runs on a worker task because the client call blocks the test thread; the
        ' task returns the raw request so it can be checked afterwards.
        Return Threading.Tasks.Task.Run(Function()
                                            Dim remote As New IPEndPoint(IPAddress.Any, 0)
                                            ' Receive blocks until one datagram arrives or
                                            ' ReceiveTimeout runs out; a timeout surfaces as an
                                            ' exception when task.Result is read.
                                            Dim request() As Byte = server.Receive(remote)
                                            Dim reply(47) As Byte
                                            reply(0) = &H1C   'LI=0 VN=3 Mode=4
                                            reply(1) = 2
                                            ' Seconds since 1900-01-01 UTC; for 2030 this is about
                                            ' 4.1e9, below 2^32, so it fits the 32-bit seconds
                                            ' field. The four fraction bytes after it stay zero.
                                            Dim secs As ULong = CULng((InDtUtc - New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
                                            For i As Integer = 0 To 3
                                                ' Writes the seconds big-endian into bytes 40 to 43,
                                                ' the transmit timestamp; i = 0 shifts by 24 and
                                                ' takes the top byte.
                                                reply(40 + i) = CByte((secs >> (8 * (3 - i))) And &HFFUL)
                                            Next
                                            server.Send(reply, reply.Length, remote)
                                            Return request
                                        End Function)
    End Function

    ' NTP サーバ（この機械）から時刻を取り、この機械の時間帯の "yyyy/MM/dd HH:mm:ss" で返す。
    <Fact>
    Public Sub GetsTimeFromNtpServer()
        Dim utc As New Date(2030, 1, 2, 3, 4, 5, DateTimeKind.Utc)
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            server.Client.ReceiveTimeout = 5000
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim task = P_StartServer(server, utc)
            Dim result As String = P_Client(port).GetNtpDateTime()
            ' The expected text is the UTC instant in local time, formatted with the invariant
            ' culture so that the date separator is always '/'.
            Assert.Equal(utc.ToLocalTime().ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), result)
            Dim request() As Byte = task.Result
            Assert.Equal(48, request.Length)
            Assert.Equal(&H1B, CInt(request(0)))   'LI=0 VN=3 Mode=3（クライアント）
        End Using
    End Sub

    ' 応答の無いアドレスでは、待ったのちタイムアウトのコード "10"（日付でない）を返す。
    ' 拒否されれば "11"。どちらも呼び出し側では InterNetError / 取得失敗。
    <Fact>
    Public Sub NoAnswerFailsWithCode()
        ' This socket is bound but never read, so the client's request gets no answer until the
        ' client's timeout.
        Using silent As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(silent.Client.LocalEndPoint, IPEndPoint).Port
            Dim sw = Diagnostics.Stopwatch.StartNew()
            Dim result As String = P_Client(port).GetNt2DateTime()
            Assert.Equal("10", result)
            Assert.False(IsDate(result))
            ' An elapsed time between 1.5 and 10 seconds shows the client waited before returning,
            ' rather than failing at once.
            Assert.InRange(sw.ElapsedMilliseconds, 1500L, 10000L)
        End Using
        Dim freePort As Integer
        ' Binding a socket and then disposing it yields a loopback port with nothing listening, so
        ' the next request to it is refused.
        Using probe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            freePort = CType(probe.Client.LocalEndPoint, IPEndPoint).Port
        End Using
        Assert.Equal("11", P_Client(freePort).GetNtpDateTime())
    End Sub

End Class
