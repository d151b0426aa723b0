Imports System.Management

Partial Module MachineInfo
    '功能：取一个U盘的序列号，没有U盘时返回""
    Public Function GetOneUdiskID() As String
        ' The order is the order in which WMI enumerates the disks, so with several USB disks this
        ' code does not fix which one is returned.
        Dim serials As List(Of String) = GetUdiskSerials()
        If serials.Count = 0 Then
            Return ""
        End If
        Return serials(0)
    End Function

    '功能：取所有U盘的编号，以空格分隔，没有U盘时返回""
    Public Function getMid_AllUdisk() As String
        Dim ids As New List(Of String)
        For Each serial As String In GetUdiskSerials()
            ' Each serial is hashed together with the same fixed suffix through CDLLGlobalVar.MD5,
            ' so a given disk always yields the same ID.
            ids.Add(CDLLGlobalVar.MD5(serial & "SmartSignSafety1.0", 16))
        Next
        ' Joining an empty array gives "", which matches the no-disk case.
        Return Join(ids.ToArray(), " ")
    End Function

    '功能：通过WMI查找USB接口的磁盘，取其序列号；WMI出错时当作没有U盘
    Private Function GetUdiskSerials() As List(Of String)
        Dim serials As New List(Of String)
        Try
            Dim wmi As New ManagementObjectSearcher("select * from Win32_DiskDrive where InterfaceType='USB'")
            Dim dbinfo As ManagementObject
            For Each dbinfo In wmi.Get
                ' Appending "" turns a missing SerialNumber into an empty string before trimming,
                ' and blank serials are skipped.
                Dim serial As String = Trim(dbinfo("SerialNumber") & "")
                If serial <> "" Then serials.Add(serial)
            Next
        Catch e As Exception
        End Try
        ' If WMI fails partway, the disks already found are still returned.
        Return serials
    End Function
End Module
