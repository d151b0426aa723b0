'功能：代替读图程序调用组件：Example.exe 加密图纸 解密后文件 [密码]
Module Program
    Sub Main(ByVal args() As String)
        If args.Length < 2 Then
            Console.WriteLine("用法：Example.exe 加密图纸 解密后文件 [密码]")
            Return
        End If
        ' Late-bound COM object created by ProgID, so every member call below is resolved at run
        ' time and the component must be registered on this machine.
        Dim lock As Object = CreateObject("SmartLock_CDLL.SmartLockCComClass1")
        Console.WriteLine("testCall(2, 3) = " & lock.testCall(2, 3))

        ' These variables receive the outputs of do_fileDecrypt, which the late-bound call passes
        ' by reference.
        Dim DWGpassword As String = ""
        Dim NoPlot As Boolean, NoMeasure As Boolean
        Dim ACADVER As Int16
        Dim password As String = ""
        ' A third argument both supplies the password and sets the first argument of
        ' do_fileDecrypt to True; with two arguments an empty password goes in with False, and the
        ' tests show the header or a password dialog then decides.
        If args.Length > 2 Then password = args(2)
        Dim ok As Boolean = lock.do_fileDecrypt(args.Length > 2, password, args(0), args(1), DWGpassword, NoPlot, NoMeasure, ACADVER)
        Console.WriteLine("do_fileDecrypt = " & ok)
        Console.WriteLine("DWGpassword = " & DWGpassword)
        Console.WriteLine("NoPlot = " & NoPlot)
        Console.WriteLine("NoMeasure = " & NoMeasure)
        Console.WriteLine("ACADVER = " & ACADVER)
    End Sub
End Module
