''' <summary>
''' Returns the serial number of volume C:\ as decimal text by calling the ANSI GetVolumeInformation
''' from kernel32 with 255-character, zero-filled name buffers. getMid falls back to it when the
''' drive-0 serial is empty.
''' </summary>
Public Class LogicalHDSerialNo

    Private Const MAX_PATH = 255

    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" _
    (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, _
    ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Long, _
    ByVal lpMaximumComponentLength As Integer, ByVal lpFileSystemFlags As Integer, _
    ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) _
    As Integer

    Public Shared Function GetLogicalSerialNumber() As String

        Dim VSNumber As Long
        Dim MCLength As Integer
        Dim FSFlags As Integer
        Dim VolumeName As String = New String(Chr(0), MAX_PATH)
        Dim FileSysName As String = New String(Chr(0), MAX_PATH)
        Dim sRootPathName As String = "C:\"
        ' The Integer result of the call is not checked; only VSNumber is used.
        GetVolumeInformation(sRootPathName, VolumeName, MAX_PATH + 1, VSNumber, MCLength, FSFlags, FileSysName, MAX_PATH + 1)
        Return VSNumber.ToString

    End Function
End Class
