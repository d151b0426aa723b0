Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports TimePage

''' <summary>
''' Each test builds an encrypted drawing with MakeDrawing, calls the registered component through
''' Decrypt, then checks the result and the message boxes and dialogs that Decrypt recorded.
''' </summary>
Public Class DecryptTests
    Private Shared Function Future() As String
        ' Thirty days ahead keeps a drawing unexpired on the local clock; the remote-date test
        ' moves the network time past it.
        Return "ExpireDate=" & Today.AddDays(30).ToString("yyyy-MM-dd")
    End Function

    <Fact>
    Public Sub CallersPasswordOpensTheDrawing()
        Dim fileIn As String = MakeDrawing("secret", "JmType=1", Future(), "MidPassword=M1", "NoPlot=True", "NoMeasure=False", "ACADVER=2004")
        Dim r As Result = Decrypt(True, "secret", fileIn)

        Assert.True(r.Ok)
        Assert.Equal(Body, File.ReadAllBytes(r.FileOut))
        ' The expected drawing password is the MD5 of MidPassword followed by the caller's
        ' password, taking bytes 4 to 11 as 16 uppercase hex digits.
        Dim hash() As Byte = MD5.Create().ComputeHash(Encoding.ASCII.GetBytes("M1secret"))
        Assert.Equal(BitConverter.ToString(hash, 4, 8).Replace("-", ""), r.DWGpassword)
        Assert.True(r.NoPlot)
        Assert.False(r.NoMeasure)
        Assert.Equal(2004S, r.ACADVER)
        Assert.Empty(r.Messages)
    End Sub

    <Fact>
    Public Sub DefaultPasswordWhenTheHeaderSaysSo()
        Dim fileIn As String = MakeDrawing("888888", "DESusingDefaultPassword=True", Future())
        ' No password and a False flag: the header flag alone must let the component open it, and
        ' no dialog may appear.
        Dim r As Result = Decrypt(False, "", fileIn)

        Assert.True(r.Ok)
        Assert.Equal(Body, File.ReadAllBytes(r.FileOut))
        Assert.Empty(r.Dialogs)
    End Sub

    <Theory>
    <InlineData("wrong")>
    <InlineData("")>
    Public Sub WrongOrEmptyPasswordIsRefused(ByVal password As String)
        Dim fileIn As String = MakeDrawing("secret", Future())
        Dim r As Result = Decrypt(True, password, fileIn)

        Assert.False(r.Ok)
        ' A wrong password and an empty one give the same message.
        Assert.Equal({"密码错误[303]。"}, r.Messages)
        '解密失败后图纸不再被占用，也不留下解密了一半的文件
        File.Open(fileIn, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        Assert.False(File.Exists(r.FileOut))
    End Sub

    <Fact>
    Public Sub FileWithoutHeaderIsRefused()
        Dim noHeader As String = Path.GetTempFileName()
        ' 1024 zero bytes are long enough, but their first line is not JMSetting.
        File.WriteAllBytes(noHeader, New Byte(1023) {})
        Dim shortFile As String = Path.GetTempFileName()
        ' This file starts correctly but is shorter than HeaderLength.
        File.WriteAllText(shortFile, "JMSetting" & vbLf & Future())

        ' A path that does not exist fails the same way, so all three cases share one message.
        For Each fileIn As String In {noHeader, shortFile, noHeader & ".missing"}
            Dim r As Result = Decrypt(True, "secret", fileIn)
            Assert.False(r.Ok)
            Assert.Equal({"打开加密的文档错误[201]。"}, r.Messages)
        Next
    End Sub

    <Fact>
    Public Sub ExpiredDrawingIsRefused()
        ' Expired yesterday, so the local clock alone refuses it.
        Dim fileIn As String = MakeDrawing("secret", "ExpireDate=" & Today.AddDays(-1).ToString("yyyy-MM-dd"))
        Dim r As Result = Decrypt(True, "secret", fileIn)

        Assert.False(r.Ok)
        Assert.Equal({"图纸过期。"}, r.Messages)
        Assert.False(File.Exists(r.FileOut))
    End Sub

    <Fact>
    Public Sub RemoteDateDecidesWhenItIsLater()
        Dim fileIn As String = MakeDrawing("secret", Future(), "DateByRemote=True")
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        ' The local page reports a time 40 days ahead, past the 30-day expiry set by Future.
        Dim server As New TimePageServer(18431, 40)
        Dim r, r2 As Result
        ' Sending all default-proxy requests to the local server lets GetHtml2 reach it without
        ' changing its URL.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:18431")
        Try
            r = Decrypt(True, "secret", fileIn)
            '授时网页连不上时以本机时钟为准
            server.Stop()
            ' The same drawing is still within its 30 days, so this call must open it.
            r2 = Decrypt(True, "secret", fileIn)
        Finally
            ' Stop is repeated here so the listener is closed even if the first Decrypt throws,
            ' and the proxy is restored for the tests that follow.
            server.Stop()
            WebRequest.DefaultWebProxy = proxy
        End Try

        Assert.False(r.Ok)
        Assert.Equal({"图纸过期。"}, r.Messages)
        Assert.False(File.Exists(r.FileOut))
        Assert.True(r2.Ok)
        Assert.Equal(Body, File.ReadAllBytes(r2.FileOut))
    End Sub

    <Fact>
    Public Sub PasswordDialogAsksForThePassword()
        Dim fileIn As String = MakeDrawing("secret", Future())
        ' Decrypt's timer hands the visible dialog to this callback, which fills the password box
        ' and confirms.
        Dim r As Result = Decrypt(False, "", fileIn, Sub(f)
                                                         Type(f, "TextBox_ps", "secret")
                                                         f.AcceptButton.PerformClick()
                                                     End Sub)
        Assert.Equal({"CDLLpassword"}, r.Dialogs)
        Assert.True(r.Ok)
        Assert.Equal(Body, File.ReadAllBytes(r.FileOut))

        ' Cancelling the dialog must fail and leave no output file.
        r = Decrypt(False, "", fileIn, Sub(f) f.CancelButton.PerformClick())
        Assert.Equal({"CDLLpassword"}, r.Dialogs)
        Assert.False(r.Ok)
        Assert.False(File.Exists(r.FileOut))
    End Sub

    <Fact>
    Public Sub UsbBoundDrawingNeedsItsDisk()
        ' The test expects a refusal asking for the USB disk, so it relies on no disk matching
        ' TZM1 being attached.
        Dim fileIn As String = MakeDrawing("secret", "JmType=5", Future(), "TZM1=0123456789")
        Dim r As Result = Decrypt(True, "secret", fileIn)

        Assert.False(r.Ok)
        Assert.Equal({"请插入承载本图纸的U盘。"}, r.Messages)
        Assert.False(File.Exists(r.FileOut))
    End Sub
End Class
