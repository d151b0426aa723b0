Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Text

Public Class PhysicalDrive
#Region "DeviceIoControl常数"
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000

    Private Const FILE_SHARE_READ As Integer = 1
    Private Const FILE_SHARE_WRITE As Integer = 2

    Private Const OPEN_EXISTING As Integer = 3

    Private Const INVALID_HANDLE_VALUE As Integer = (-1)

    Private Const DFP_GET_VERSION As Integer = &H74080

    Private Const IDE_ATAPI_IDENTIFY As Integer = &HA1 '  Returns ID sector for ATAPI.
    Private Const IDE_ATA_IDENTIFY As Integer = &HEC  '  Returns ID sector for ATA.
    Private Const IDENTIFY_BUFFER_SIZE As Integer = 512
    Private Const DFP_RECEIVE_DRIVE_DATA As Integer = &H7C088

#End Region

#Region "DeviceIoControl相关结构"
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure GETVERSIONOUTPARAMS
        Dim bVersion As Byte      ' Binary driver version.
        Dim bRevision As Byte     ' Binary driver revision.
        Dim bReserved As Byte     ' Not used.
        Dim bIDEDeviceMap As Byte   ' Bit map of IDE devices.
        Dim fCapabilities As Integer  ' Bit mask of driver capabilities.
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim dwReserved() As Integer ' For future use.
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure IDEREGS
        Dim bFeaturesReg As Byte       ' Used for specifying SMART "commands".
        Dim bSectorCountReg As Byte    ' IDE sector count register
        Dim bSectorNumberReg As Byte   ' IDE sector number register
        Dim bCylLowReg As Byte         ' IDE low order cylinder value
        Dim bCylHighReg As Byte        ' IDE high order cylinder value
        Dim bDriveHeadReg As Byte      ' IDE drive/head register
        Dim bCommandReg As Byte        ' Actual IDE command.
        Dim bReserved As Byte          ' reserved for future use.  Must be zero.
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure SENDCMDINPARAMS
        Dim cBufferSize As Integer         ' Buffer size in bytes
        Dim irDriveRegs As IDEREGS   ' Structure with drive register values.
        Dim bDriveNumber As Byte     ' Physical drive number to send command to (0,1,2,3).
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Dim bReserved() As Byte ' Bytes reserved
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim dwReserved() As Integer ' DWORDS reserved
        Dim bBuffer As Byte          ' Input buffer.
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure DRIVERSTATUS
        Dim bDriverError As Byte   ' Error code from driver, or 0 if no error.
        Dim bIDEStatus As Byte     ' Contents of IDE Error register. Only valid when bDriverError is SMART_IDE_ERROR.
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim bReserved() As Byte   ' Reserved for future expansion.
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim dwReserved() As Integer  ' Reserved for future expansion.
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure SENDCMDOUTPARAMS
        Dim cBufferSize As Integer       ' Size of bBuffer in bytes
        Dim DriverStatus As DRIVERSTATUS  ' Driver status structure.
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=IDENTIFY_BUFFER_SIZE + 1)> Dim bBuffer() As Byte  ' Buffer of arbitrary length in which to store the data read from the    drive.
    End Structure

#End Region

#Region "DeviceIoControl"
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function CloseHandle(ByVal hObject As Integer) As Integer
    End Function
    <DllImport("kernel32.dll")> _
    Private Shared Function DeviceIoControl(ByVal hDevice As Integer, _
                                        ByVal dwIoControlCode As Integer, _
                                        ByRef lpInBuffer As SENDCMDINPARAMS, _
                                        ByVal nInBufferSize As Integer, _
                                        ByRef lpOutBuffer As SENDCMDOUTPARAMS, _
                                        ByVal nOutBufferSize As Integer, _
                                        ByRef lpbytesReturned As Integer, _
                                        ByVal lpOverlapped As Integer) As Integer
    End Function
    <DllImport("kernel32.dll")> _
    Private Shared Function DeviceIoControl(ByVal hDevice As Integer, _
                                   ByVal dwIoControlCode As Integer, _
                                   ByVal lpInBuffer As Integer, _
                                   ByVal nInBufferSize As Integer, _
                                   ByRef lpOutBuffer As GETVERSIONOUTPARAMS, _
                                   ByVal nOutBufferSize As Integer, _
                                   ByRef lpbytesReturned As Integer, _
                                   ByVal lpOverlapped As Integer) As Integer
    End Function
    <DllImport("kernel32.dll")> _
    Private Shared Function CreateFile(ByVal lpFileName As String, _
                                       ByVal dwDesiredAccess As Integer, _
                                       ByVal dwShareMode As Integer, _
                                       ByVal lpSecurityAttributes As Integer, _
                                       ByVal dwCreationDisposition As Integer, _
                                       ByVal dwFlagsAndAttributes As Integer, _
                                       ByVal hTemplateFile As Integer) As Integer
    End Function
#End Region

    Public Shared Function GetHardSerialNumber(ByVal id As Byte) As String

        Dim OSversion As OperatingSystem = Environment.OSVersion

        If OSversion.Platform <> PlatformID.Win32NT Then
            Throw New NotSupportedException("仅支持2000/XP/2003")
        End If

        If OSversion.Version.Major < 5 Then
            Throw New NotSupportedException("仅支持2000/XP/2003")
        End If

        Dim serialNo As String
        serialNo = Read(id)

        Return serialNo
    End Function


#Region "读取物理硬盘序列号"
    Private Shared Function Read(ByVal drive As Byte) As String
        Dim driveName As String = "\\.\PhysicalDrive" & drive.ToString()  ' Specify the drive using its index.
        Dim bytesReturned As Integer ' unused, but API requires a reference.

        Dim hDrive As Integer = CreateFile(driveName, _
                                           GENERIC_READ Or GENERIC_WRITE, _
                                           FILE_SHARE_READ Or FILE_SHARE_WRITE, _
                                           0, OPEN_EXISTING, 0, 0)

        If hDrive = INVALID_HANDLE_VALUE Then
            Return ""
        End If

        Dim outvers As GETVERSIONOUTPARAMS = Nothing

        If DeviceIoControl(hDrive, DFP_GET_VERSION, Nothing, Nothing, outvers, Marshal.SizeOf(outvers), bytesReturned, Nothing) <> 0 Then
            If outvers.bIDEDeviceMap > 0 Then
                Dim cmdIn As SENDCMDINPARAMS = Nothing
                Dim cmdOUT As SENDCMDOUTPARAMS = Nothing

                Dim bIDCmd As Byte = IIf((outvers.bIDEDeviceMap >> drive And &H10) = 0, IDE_ATA_IDENTIFY, IDE_ATAPI_IDENTIFY)

                cmdIn.cBufferSize = IDENTIFY_BUFFER_SIZE
                cmdIn.bDriveNumber = drive
                cmdIn.irDriveRegs.bFeaturesReg = 0
                cmdIn.irDriveRegs.bSectorCountReg = 1
                cmdIn.irDriveRegs.bCylLowReg = 0
                cmdIn.irDriveRegs.bCylHighReg = 0
                cmdIn.irDriveRegs.bDriveHeadReg = &HA0 Or (((drive And 1) << 4))
                cmdIn.irDriveRegs.bCommandReg = bIDCmd

                If DeviceIoControl(hDrive, DFP_RECEIVE_DRIVE_DATA, cmdIn, Marshal.SizeOf(cmdIn), cmdOUT, Marshal.SizeOf(cmdOUT), bytesReturned, Nothing) <> 0 Then
                    Dim strBuilder As New StringBuilder()

                    For i As Integer = 20 To 38 Step 2
                        strBuilder.Append(ChrW(cmdOUT.bBuffer(i + 1)))
                        strBuilder.Append(ChrW(cmdOUT.bBuffer(i)))
                    Next

                    CloseHandle(hDrive)
                    Return strBuilder.ToString().Trim()
                End If

            End If
        End If

        CloseHandle(hDrive)
        Return ""
    End Function
#End Region

End Class
