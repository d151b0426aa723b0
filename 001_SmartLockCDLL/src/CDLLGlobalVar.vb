Imports System.IO
Imports System.Windows.Forms
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports System.Text
Imports System.Drawing


Module CDLLGlobalVar

    Public GSName As String = "www.vendor.example"
    Public Chinese_version As Boolean = True
    Public SmartSignSafetyPassword As String
    ''' <summary>
    ''' Overwrites the file with zeros from its start, then deletes it. The inclusive loop writes
    ''' BufLen + 1 bytes, so a 3-byte file gets 4 zeros. Any exception is swallowed, so a locked or
    ''' missing file fails silently.
    ''' </summary>
    Public Sub killFile(ByVal filename As String)
        Try
            Dim fs As New FileStream(filename, FileMode.OpenOrCreate, FileAccess.Write)
            Dim BufLen As Long
            Dim n As Long
            BufLen = fs.Length
            fs.Seek(0, SeekOrigin.Begin)
            For n = 0 To BufLen
                fs.WriteByte(0)
            Next
            fs.Flush(True)
            fs.Close()
            My.Computer.FileSystem.DeleteFile(filename)
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads a value under HKLM\SOFTWARE\SmartLock_C, read-only, and trims it. Both a missing key
    ''' and a missing value return "". A missing key throws inside the Try. A missing value gives
    ''' Nothing, which Trim turns into "".
    ''' </summary>
    Public Function readRegStr(ByVal item As String) As String
        Dim reg As RegistryKey
        reg = Registry.LocalMachine
        Dim Root As RegistryKey = reg
        Dim Software As RegistryKey
        Dim regKey As RegistryKey

        Try
            Software = Root.OpenSubKey("SOFTWARE")
            regKey = Software.OpenSubKey("SmartLock_C")
            readRegStr = Trim(regKey.GetValue(item))
        Catch e As Exception
            readRegStr = ""
        End Try

    End Function

    ''' <summary>
    ''' KeyName is a path below HKLM, and backslashes are allowed. Failures give "", as in
    ''' readRegStr.
    ''' </summary>
    Public Function readRegStrFromLocalMachine(ByVal KeyName As String, ByVal item As String) As String
        Dim reg As RegistryKey
        reg = Registry.LocalMachine

        Dim Root As RegistryKey = reg
        Dim Software As RegistryKey
        Dim regKey As RegistryKey
        Try
            Software = Root.OpenSubKey(KeyName)
            regKey = Software
            readRegStrFromLocalMachine = Trim(regKey.GetValue(item))
        Catch e As Exception
            readRegStrFromLocalMachine = ""
        End Try

    End Function
    ''' <summary>
    ''' Same lookup, but rooted at HKEY_CURRENT_USER, so each Windows user reads their own value.
    ''' </summary>
    Public Function readRegStrFromCurrentUser(ByVal KeyName As String, ByVal item As String) As String
        Dim reg As RegistryKey
        reg = Registry.CurrentUser

        Dim Root As RegistryKey = reg
        Dim Software As RegistryKey
        Dim regKey As RegistryKey
        Try
            Software = Root.OpenSubKey(KeyName)
            regKey = Software

            readRegStrFromCurrentUser = Trim(regKey.GetValue(item))
        Catch e As Exception
            readRegStrFromCurrentUser = ""
        End Try

    End Function


    ''' <summary>
    ''' Creates SmartLock_C when it is absent; this is the key that readRegStr reads. Writing under
    ''' HKLM usually needs administrator rights, and a failure shows error 507 instead of throwing.
    ''' </summary>
    Public Sub writeRegStr(ByVal item As String, ByVal strValue As String)

        Try
            Dim reg As RegistryKey
            reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            reg = reg.CreateSubKey("SmartLock_C")

            reg.SetValue(item, strValue)

        Catch e As Exception
            MsgBox("Error:507 写注册表错误" & vbCrLf & e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Produces 10 lowercase hex characters. It takes the drive-0 serial, or the C: volume serial
    ''' when that is empty, appends a fixed salt, hashes it in 16-character mode and keeps the first
    ''' 10 characters.
    ''' </summary>
    Public Function getMid() As String
        Dim Mid As String
        Mid = PhysicalDrive.GetHardSerialNumber(0)
        If Mid = "" Or Mid Is Nothing Then
            Mid = LogicalHDSerialNo.GetLogicalSerialNumber
        End If
        getMid = MD5(Mid & "SmartSignSafety1.0", 16).Substring(0, 10)
    End Function

    ''' <summary>
    ''' Returns width over height as a Double, so 640x480 gives 1.333. Any load error returns 1.
    ''' </summary>
    Public Function askBMP_aspection(ByVal FileName) As Double
        Try
            Dim im As Image
            im = System.Drawing.Image.FromFile(FileName)
            askBMP_aspection = im.Width / im.Height
            im.Dispose()
        Catch

            askBMP_aspection = 1
        End Try
    End Function

    ''' <summary>
    ''' Hashes the ASCII bytes of the input, so any non-ASCII character becomes '?' before hashing.
    ''' Code 16 keeps digest bytes 4 to 11, which are the middle 16 of the 32 hex characters; any
    ''' other code returns all 32.
    ''' </summary>
    Public Function MD5(ByVal strSource As String, ByVal Code As Short) As String
        Dim barrInput As Byte() = New System.Text.ASCIIEncoding().GetBytes(strSource)
        Dim barrOutput As Byte() = System.Security.Cryptography.CryptoConfig.CreateFromName("MD5").ComputeHash(barrInput)
        MD5 = ""
        Select Case Code
            Case 16
                For i As Integer = 4 To 11
                    ' Hex(10) is "A", which PadLeft and ToLower turn into "0a".
                    MD5 = MD5 & Hex(barrOutput(i)).PadLeft(2, "0").ToLower
                Next
            Case 32
                For i As Integer = 0 To 15
                    MD5 = MD5 & Hex(barrOutput(i)).PadLeft(2, "0").ToLower
                Next
            Case Else
                For i As Integer = 0 To 15
                    MD5 = MD5 & Hex(barrOutput(i)).PadLeft(2, "0").ToLower
                Next
        End Select
    End Function


    Public Function min(ByVal a, ByVal b)
        If a > b Then min = b Else min = a
    End Function
End Module
