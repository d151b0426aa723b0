Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

'替身：网络授时网页（本机连不上它的主机）。
'它当作HTTP代理来用，所以调用方的网址不变：对任何GET都回答 getTimeFromNet1 解析的文本，
'时间取自本机时钟，再加上启动时给的天数。
'用法：TimePage.exe 端口 [天数]
Public Class TimePageServer
    Private listener As TcpListener
    Private days As Integer

    Public Sub New(ByVal port As Integer, ByVal days As Integer)
        Me.days = days
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub Serve()
        Try
            Do
                Dim client As TcpClient = listener.AcceptTcpClient()
                Try
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Do While reader.ReadLine() <> ""
                    Loop
                    Dim body() As Byte = Encoding.ASCII.GetBytes(PageText(Now.AddDays(days)))
                    Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                Catch e As IOException
                End Try
                client.Close()
            Loop
        Catch e As SocketException
        Catch e As ObjectDisposedException
        End Try
    End Sub

    Private Shared Function PageText(ByVal t As Date) As String
        Return "<time><year>" & t.Year & "</year><month>" & t.Month & "</month><day>" & t.Day & "</day><week>" & CInt(t.DayOfWeek) & "</week><hour>" & t.Hour & "</hour><minite>" & t.Minute & "</minite><second>" & t.Second & "</second></time>"
    End Function
End Class

Module Program
    Sub Main(ByVal args() As String)
        Dim port As Integer = CInt(args(0))
        Dim days As Integer = 0
        If args.Length > 1 Then days = CInt(args(1))
        Dim server As New TimePageServer(port, days)
        Console.WriteLine("授时网页替身：127.0.0.1:" & port & "，时间 " & Now.AddDays(days))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
