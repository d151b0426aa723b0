' Derives a short machine identifier from a USB drive serial number, and separately gathers a
' hardware report for testing. getMid_Udisk takes the serial from GetOneUdiskID, appends a fixed
' suffix, hashes it through CDLLGlobalVar.MD5 and keeps the first 10 characters. GetHardInfo
' queries WMI for baseboard, disk drive, logical disk, processor and BIOS objects, concatenates
' their properties into one text block, shows it and appends it to a text file.
Imports System.Management

Partial Module MachineInfo
    Public Function getMid_Udisk() As String
        '根据获取到的U盘序列号计算md5，取其前10位作为机器唯一编号
        Dim mid As String, md5Code As String
        mid = GetOneUdiskID()
        ' An empty or missing serial yields Nothing rather than an identifier, so callers must
        ' handle a null result.
        If mid = "" Or mid Is Nothing Then
            Return Nothing
        Else
            md5Code = CDLLGlobalVar.MD5(mid & "SmartSignSafety1.0", 16)
            ' Substring(0, 10) needs the hash string to hold at least 10 characters; the result
            ' depends only on the serial, since the suffix is constant.
            getMid_Udisk = md5Code.Substring(0, 10)
            Exit Function
        End If
    End Function
    '测试获取硬件信息用
    Public Sub GetHardInfo()
        Dim strPro As String    '记录硬件信息
        Dim path As String, usbpath As String
        strPro = ""
        '获取主板序列号等主板信息
        Dim wmi As New ManagementObjectSearcher("select * from Win32_baseboard")
        Dim dbinfo As ManagementObject
        For Each dbinfo In wmi.Get
            strPro &= "主板序列号：" & dbinfo("SerialNumber")
            strPro &= vbCrLf & "主板制造商：" & dbinfo("Manufacturer")
            strPro &= vbCrLf & "主板型号：" & dbinfo("Product")
        Next
        '获取硬盘序列号
        wmi = New ManagementObjectSearcher("select * from Win32_DiskDrive")
        For Each dbinfo In wmi.Get
            strPro &= vbCrLf & "硬盘序列号：" & dbinfo("PNPDeviceID")
            strPro &= vbCrLf & "硬盘标记：" & dbinfo("Signature")
            strPro &= vbCrLf & "硬盘大小：" & dbinfo("Size")
            strPro &= vbCrLf & "硬盘分区数：" & dbinfo("Partitions")
            strPro &= vbCrLf & "Caption：" & dbinfo("Caption")
            strPro &= vbCrLf & "Description：" & dbinfo("Description")
            strPro &= vbCrLf & "DeviceID：" & dbinfo("DeviceID")
            strPro &= vbCrLf & "MediaType：" & dbinfo("MediaType")
            strPro &= vbCrLf & "Name：" & dbinfo("Name")
            strPro &= vbCrLf & "SystemName：" & dbinfo("SystemName")
        Next
        '获取分区信息、ramdisk设备号
        wmi = New ManagementObjectSearcher("select * from Win32_LogicalDisk")
        path = ""
        usbpath = ""
        For Each dbinfo In wmi.Get
            '磁盘信息
            If path <> "" Then path = path & "|"
            path &= vbCrLf & "编号：" & dbinfo("DeviceID") & "/" & "描述：" & dbinfo("Description") & "/" & "类型：" & dbinfo("DriveType")
            ' DriveType 3 marks a local fixed disk; only these add a volume name, and those
            ' labeled RamDisk have their drive letters collected into usbpath, joined by '|'.
            If dbinfo("DriveType") = "3" Then
                path &= "/名称：" & dbinfo("VolumeName")
                '是否是RamDisk
                If dbinfo("VolumeName") = "RamDisk" Then
                    If usbpath <> "" Then usbpath = usbpath & "|"
                    usbpath &= dbinfo("DeviceID")
                End If
            End If
        Next

        strPro = strPro & vbCrLf & path
        strPro = strPro & vbCrLf & usbpath
        '获取CPU序列号等处理器信息
        wmi = New ManagementObjectSearcher("select * from Win32_Processor")
        For Each dbinfo In wmi.Get
            strPro &= vbCrLf & "cpu序列号：" & dbinfo("ProcessorId")
            strPro &= vbCrLf & "cpu名称：" & Trim(dbinfo("Name"))
        Next

        '获取bios信息
        wmi = New ManagementObjectSearcher("select * from Win32_bios")
        For Each dbinfo In wmi.Get
            strPro &= vbCrLf & "名称：" & dbinfo("Name")
            strPro &= vbCrLf & "制造商：" & dbinfo("Manufacturer")
            ' GetText(TextFormat.Mof) appends the whole BIOS object as MOF text.
            strPro &= vbCrLf & dbinfo.GetText(TextFormat.Mof)
        Next
        MsgBox(strPro)
        '记录信息
        Try
            ' Append mode keeps earlier runs' output; an error while opening or writing is
            ' reported in a message box instead of being thrown.
            FileOpen(1, "e:\1\HardInfo.txt", OpenMode.Append)
            Print(1, strPro)
            FileClose(1)
        Catch e As Exception
            MsgBox("记录硬件信息错误" & vbCrLf & e.Message)
        End Try
    End Sub
End Module
