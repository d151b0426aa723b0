Imports System.IO
Imports System.Security.Cryptography


Module CFileDecryptCommon
    ''' <summary>
    ''' Decrypts fileIn into fileOut with DES in CBC mode. The key is the first 8 bytes of SHA-1
    ''' over the ASCII password, the IV is fixed, and the first HeaderLength bytes of fileIn are
    ''' skipped. On failure it shows a message and returns False.
    ''' </summary>
    Public Function do_fileDecrypt2(ByVal password As String, _
                            ByVal fileIn As String, _
                            ByVal fileOut As String) As Boolean
        Dim TdesKey() As Byte, TdesIV() As Byte

        Dim TmpBytes() As Byte
        Dim szPassword() As Byte = System.Text.Encoding.ASCII.GetBytes(password)
        Dim sha As New SHA1CryptoServiceProvider
        ' This is one implementation of the abstract class SHA1.
        TmpBytes = sha.ComputeHash(szPassword)
        ReDim TdesKey(7)
        For i = 0 To 7
            TdesKey(i) = TmpBytes(i)
        Next

        TdesIV = New Byte(7) {1, 2, 3, 4, 5, 6, 7, 8}
        Dim src As FileStream
        Dim dest As FileStream
        Dim decStream As CryptoStream

        Try
            src = New FileStream(fileIn, FileMode.Open, FileAccess.Read)
            dest = New FileStream(fileOut, FileMode.OpenOrCreate, FileAccess.Write)
            Dim des As New DESCryptoServiceProvider
            ' OpenOrCreate keeps existing content, so truncating here stops bytes of a longer
            ' earlier file from remaining after the plaintext.
            dest.SetLength(0)
            Dim buf As Byte() = New Byte(1024) {}

            Dim byteCount As Integer
            Dim Totalbytes As Long

            Totalbytes = 0
            Dim bytes As Long = src.Length
            decStream = New CryptoStream( _
            dest, _
            des.CreateDecryptor(TdesKey, TdesIV), _
            CryptoStreamMode.Write)
            ' Read from the encrypted file, decrypt it, and write it to dest.
            src.Seek(HeaderLength, SeekOrigin.Begin)
            Totalbytes = HeaderLength
            While (Totalbytes < bytes)
                ' Reads at most 1024 bytes per pass, and Totalbytes ends the loop once it reaches
                ' src.Length.
                byteCount = src.Read(buf, 0, 1024)
                decStream.Write(buf, 0, byteCount)
                Totalbytes = Totalbytes + byteCount
            End While
        Catch e As Exception
            MsgBox("打开加密的文档错误[301]。")
            Return False
        End Try
        Try
            ' Closing decStream writes the final block and checks its padding. A wrong password
            ' therefore usually fails here rather than in the loop, and the partial plaintext is
            ' then deleted.
            decStream.Close()
            dest.Close()
            src.Close()
        Catch e As Exception
            dest.Close()
            src.Close()
            killFile(fileOut)
            MsgBox("密码错误[303]。")
            Return False
        End Try
        Return True
    End Function

End Module
