Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices

'功能：定义类与组件的接口

<ComClass(SmartLockCComClass1.ClassId, SmartLockCComClass1.InterfaceId, SmartLockCComClass1.EventsId)> _
Public Class SmartLockCComClass1
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "42986a9d-138a-429d-bf9b-0f4856fdf9b6"
    Public Const InterfaceId As String = "28cdb96f-d8e8-46e3-bd2f-93f62b98dec9"
    Public Const EventsId As String = "d6455aa0-12c6-45e2-8ae5-eee2a3b10ec1"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    '功能：新建一个组件
    Public Sub New()
        MyBase.New()
    End Sub

    '功能：测试COM组件是否可用
    '参数：a  第一个加数
    '参数：b  第二个加数
    '返回：a和b的加法运算结果
    Public Function testCall(ByVal a As Int32, ByVal b As Int32) As Int32
        ' VB checks integer overflow by default, so a sum outside the Int32 range raises
        ' OverflowException rather than wrapping.
        Return a + b
    End Function


    '功能：解密文件函数
    '参数：passwordInput 是否允许弹出输密码的对话框
    '参数：password 解密图纸的密码
    '参数：fileIn 要解密文件的物理路径
    '参数：fileOut 解密后文件的物理路径
    '返回：解密是否成功
    Public Function do_fileDecrypt(ByVal passwordInput As Boolean, ByVal password As String, ByVal fileIn As String, ByVal fileOut As String, ByRef DWGpassword As String, ByRef NoPlot As Boolean, ByRef NoMeasure As Boolean, ByRef ACADVER As Int16) As Boolean
        ' The steps run in a fixed order: read the settings from fileIn, reject an expired file,
        ' choose the password, fill the ByRef outputs, apply the JmType binding check, then
        ' decrypt. The ByRef outputs are already set when a later binding check returns False.
        Dim pw As String
        Dim js As JMSettingCommon.JmSetting
        js = New JMSettingCommon.JmSetting

        If JMSettingCommon.readJmSetting(fileIn, js) = False Then
            MsgBox("打开加密的文档错误[201]。")
            Return False
        End If

        If CheckExpired.Do_CheckExpired(js.ExpireDate, js.DateByRemote) Then
            MsgBox("图纸过期。")

            Return False
        End If


        ' With passwordInput True, the supplied password is used as is; otherwise the file's
        ' default-password flag decides between a fixed value and the password dialog, and
        ' cancelling the dialog returns False.
        If passwordInput Then
            pw = password
        Else

            If js.DESusingDefaultPassword Then
                pw = "888888"
            Else
                Dim g As CDLLpassword
                g = New CDLLpassword
                g.ShowDialog()
                If g.DialogResult = Windows.Forms.DialogResult.OK Then
                    pw = g.TextBox_ps.Text
                Else
                    Return False
                End If
            End If
        End If
        '计算DWG文档密码

        DWGpassword = UCase(MD5(js.MidPassword + pw, 16))
        NoPlot = js.NoPlot
        NoMeasure = js.NoMeasure
        ACADVER = js.ACADVER

        ' JmType 2 allows only the machine whose id equals TZM1; types 3 and 4 accept any of TZM1
        ' to TZM10, type 5 checks USB drives, and any other value skips binding.
        If js.JmType = 2 Then
            'GET Mid
            Dim mid As String = getMid()

            If mid <> js.TZM1 Then
                MsgBox("本机没有阅读权限202")
                Return False
            End If
        End If
        If js.JmType = 3 Then
            'GET Mid
            Dim mid As String = getMid()

            If mid <> js.TZM1 And mid <> js.TZM2 And mid <> js.TZM3 And mid <> js.TZM4 And mid <> js.TZM5 And mid <> js.TZM6 And mid <> js.TZM7 And mid <> js.TZM8 And mid <> js.TZM9 And mid <> js.TZM10 Then
                MsgBox("本机没有阅读权限203")
                Return False
            End If
        End If
        If js.JmType = 4 Then
            'GET Mid
            Dim mid As String = getMid()

            If mid <> js.TZM1 And mid <> js.TZM2 And mid <> js.TZM3 And mid <> js.TZM4 And mid <> js.TZM5 And mid <> js.TZM6 And mid <> js.TZM7 And mid <> js.TZM8 And mid <> js.TZM9 And mid <> js.TZM10 Then
                Dim g2 As XlaterBind
                g2 = New XlaterBind
                ' Instead of refusing an unlisted machine, type 4 shows a request code built from
                ' C-, PCDH and mid, upper-cased. It accepts the trimmed reply only if it equals
                ' CalSQM of the text in TextBox1.
                Dim tmp As String = "C-" + js.PCDH + mid
                g2.TextBox1.Text = tmp.ToUpper()
                If g2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim mpass As String = g2.TextBox2.Text.Trim()
                    If mpass <> CalSQM(g2.TextBox1.Text) Then
                        MsgBox("授权码错误！204")
                        Return False
                    End If
                Else
                    MsgBox("本机没有阅读权限")
                    Return False
                End If

            End If
        End If

        If js.JmType = 5 Then
            Dim mid As String
            Dim bHave As Boolean = False
            mid = getMid_AllUdisk()
            If mid = "" Then
                bHave = False
            Else
                ' getMid_AllUdisk gives space-separated ids, and only the first 10 characters of
                ' each are compared with TZM1. A token shorter than 10 characters, such as an
                ' empty one from two adjacent spaces, makes Substring throw
                ' ArgumentOutOfRangeException.
                Dim usbs() As String = Split(mid, " ")
                Dim i As Integer

                For i = 0 To UBound(usbs)
                    Dim mm As String = usbs(i).Substring(0, 10)
                    If mm = js.TZM1 Then
                        bHave = True
                        Exit For
                    End If
                Next
            End If


            If bHave = False Then

                MsgBox("请插入承载本图纸的U盘。")
                Return False
            End If
        End If

        ' This is reached only once every check has passed; the result is that of do_fileDecrypt2
        ' with the chosen password.
        If do_fileDecrypt2(pw, fileIn, fileOut) = True Then
            Return True
        Else


            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns ERROR for an empty code or one without the C- prefix, checked case-insensitively; a
    ''' one-character code makes Substring(0, 2) throw.
    ''' </summary>
    Private Function CalSQM(ByVal TZM As String)


        If String.IsNullOrEmpty(TZM) Then
            Return "ERROR"
        End If
        If TZM.ToUpper().Substring(0, 2) <> "C-" Then
            Return "ERROR"
        End If
        Dim result As String = CDLLGlobalVar.MD5(TZM.ToUpper() + "", 16)

        Dim i As Integer
        Dim one As String
        Dim c As Char
        Dim s As String
        Dim retPass As String
        retPass = "C-"
        For i = 0 To result.Length - 1

            one = result.Substring(i, 1)

            c = CType(one, Char)
            ' Each hash character becomes the last decimal digit of its character code: 'a' is 97
            ' and gives 7, and '0' is 48 and gives 8.
            s = Asc(c).ToString()
            retPass = retPass + s.Substring(s.Length - 1, 1)
            ' A dash follows positions 3, 7 and 11, and i < 15 drops the one after position 15, so
            ' a 16-character hash yields C- followed by four dash-separated groups of four digits.
            If (i Mod 4 = 3) And i < 15 Then
                retPass = retPass + "-"
            End If
        Next
        Return retPass

    End Function
End Class
