Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'测试用：做加密图纸，调用组件，关闭弹出的消息框和对话框
Friend Module TestDrawings
    ''' <summary>
    ''' Longer than 8 bytes, so the encrypted body spans more than one DES block.
    ''' </summary>
    Public ReadOnly Body() As Byte = Encoding.ASCII.GetBytes("AC1018 drawing body, longer than one DES block.")

    '功能：做一个加密图纸：设置头（每项一行"名称=值"）和以 password 加密的正文
    Public Function MakeDrawing(ByVal password As String, ByVal ParamArray settings() As String) As String
        ' Header lines are joined with LF only; the rest of the 544 bytes stays zero, which
        ' readJmSetting trims.
        Dim head() As Byte = Encoding.ASCII.GetBytes("JMSetting" & vbLf & Join(settings, vbLf))
        Dim key(7) As Byte
        ' The DES key is the first 8 bytes of the SHA-1 of the ASCII password; with the fixed IV
        ' below, the component has to derive the same key to decrypt.
        Array.Copy(New SHA1CryptoServiceProvider().ComputeHash(Encoding.ASCII.GetBytes(password)), key, 8)
        Dim des As New DESCryptoServiceProvider
        ' The default CBC mode with PKCS7 padding turns the 47-byte body into 48 encrypted bytes.
        Dim enc() As Byte = des.CreateEncryptor(key, New Byte() {1, 2, 3, 4, 5, 6, 7, 8}).TransformFinalBlock(Body, 0, Body.Length)
        Dim fileIn As String = Path.GetTempFileName()
        ' An upper bound of 543+n gives 544+n bytes: the header area, then the ciphertext at
        ' offset 544.
        Dim all(543 + enc.Length) As Byte
        Array.Copy(head, all, head.Length)
        Array.Copy(enc, 0, all, 544, enc.Length)
        File.WriteAllBytes(fileIn, all)
        Return fileIn
    End Function

    Public Class Result
        Public Ok As Boolean
        Public FileOut As String
        Public DWGpassword As String = ""
        Public NoPlot As Boolean
        Public NoMeasure As Boolean
        Public ACADVER As Int16
        '弹出的消息框的文本
        Public Messages As New List(Of String)
        '弹出过的对话框
        Public Dialogs As New List(Of String)
    End Class

    '功能：像读图程序那样创建组件并调用 do_fileDecrypt；
    '弹出的消息框记下文本后关闭，其他对话框交给 answer 处理
    Public Function Decrypt(ByVal passwordInput As Boolean, ByVal password As String, ByVal fileIn As String, Optional ByVal answer As Action(Of Form) = Nothing) As Result
        Dim r As New Result
        ' A fresh GUID name in the temp folder, so tests can check afterwards that no output file
        ' was left.
        r.FileOut = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".dwg")
        ' A WinForms timer fires only while this thread's messages are pumped, as they are during
        ' a modal box the component shows, which lets it close that box.
        Dim timer As New Timer
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   ' A copy of OpenForms is looped over because closing a form
                                   ' changes the collection.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' A form with a private msgbox_text field is treated as the
                                       ' component's message box: its text is recorded and the
                                       ' form is closed.
                                       Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If text IsNot Nothing Then
                                           r.Messages.Add(text.GetValue(f))
                                           f.Close()
                                       ElseIf f.Visible And answer IsNot Nothing Then
                                           r.Dialogs.Add(f.Name)
                                           answer(f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Dim lock As Object = CreateObject("SmartLock_CDLL.SmartLockCComClass1")
            ' Fields of r are passed to the late-bound call so the component's output arguments
            ' land in the result.
            r.Ok = lock.do_fileDecrypt(passwordInput, password, fileIn, r.FileOut, r.DWGpassword, r.NoPlot, r.NoMeasure, r.ACADVER)
        Finally
            ' Disposing the timer stops it even when the call throws.
            timer.Dispose()
        End Try
        Return r
    End Function

    '功能：在对话框的文本框里填字
    Public Sub Type(ByVal f As Form, ByVal name As String, ByVal text As String)
        ' Searches child controls recursively and takes the first match; a name that is not found
        ' throws on the index.
        f.Controls.Find(name, True)(0).Text = text
    End Sub
End Module
