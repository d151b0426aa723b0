Imports System.IO
Imports System.Text


'功能：加密图纸的设置头
'加密图纸的前544个字节是设置头，其后是DES加密的图纸正文。
'设置头是ASCII文本：第一行为"JMSetting"，其后每行一项"名称=值"，余下的字节补0。
Module JMSettingCommon
    ''' <summary>
    ''' Size of the fixed header; the encrypted body starts at this byte offset, as the test
    ''' drawings built by MakeDrawing show.
    ''' </summary>
    Public Const HeaderLength As Integer = 544

    ''' <summary>
    ''' Each public field is a header key set by name in readJmSetting; a key with no matching field
    ''' makes that call throw, so the whole read returns False.
    ''' </summary>
    Public Class JmSetting
        Public JmType As Integer
        Public ExpireDate As Date
        Public DateByRemote As Boolean
        Public DESusingDefaultPassword As Boolean
        Public MidPassword As String = ""
        Public NoPlot As Boolean
        Public NoMeasure As Boolean
        Public ACADVER As Int16
        Public TZM1 As String = ""
        Public TZM2 As String = ""
        Public TZM3 As String = ""
        Public TZM4 As String = ""
        Public TZM5 As String = ""
        Public TZM6 As String = ""
        Public TZM7 As String = ""
        Public TZM8 As String = ""
        Public TZM9 As String = ""
        Public TZM10 As String = ""
        Public PCDH As String = ""
    End Class

    '功能：读取加密图纸的设置头
    '参数：fileIn 加密图纸的物理路径
    '参数：js 读出的设置
    '返回：文件不存在、短于设置头或没有设置头时返回False
    Public Function readJmSetting(ByVal fileIn As String, ByVal js As JmSetting) As Boolean
        Dim buf(HeaderLength - 1) As Byte
        Try
            Dim src As New FileStream(fileIn, FileMode.Open, FileAccess.Read)
            Dim n As Integer = src.Read(buf, 0, HeaderLength)
            src.Close()
            ' Files shorter than HeaderLength, such as a header written without its zero padding,
            ' fail here.
            If n < HeaderLength Then
                Return False
            End If

            ' Trailing zero padding is removed and CR is dropped, so both CRLF and LF line ends
            ' work; an all-zero buffer becomes one empty line and fails the check below.
            Dim lines() As String = Split(Encoding.ASCII.GetString(buf).TrimEnd(Chr(0)).Replace(vbCr, ""), vbLf)
            If lines(0) <> "JMSetting" Then
                Return False
            End If
            Dim i As Integer
            For i = 1 To UBound(lines)
                ' InStr is 1-based, so p > 1 skips lines without "=" and lines with an empty name;
                ' only the first "=" splits, so a value may itself contain "=".
                Dim p As Integer = InStr(lines(i), "=")
                If p > 1 Then
                    ' Late binding converts the text to the field's type, e.g. "ACADVER=2004" sets
                    ' the Int16 to 2004; a bad value throws and the read returns False, and a
                    ' repeated key keeps its last value.
                    CallByName(js, Left(lines(i), p - 1), CallType.Let, Mid(lines(i), p + 1))
                End If
            Next
        Catch e As Exception
            Return False
        End Try
        Return True
    End Function
End Module
