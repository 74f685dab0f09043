' Stand-in for the Windows Scripting Runtime's FileSystemObject (a COM class that Mono can't create).
' CreateObject("Scripting.FileSystemObject") in IORtn.FPNrlesb finds this class by its ProgId; only
' GetDrive with DriveType and SerialNumber are called. Mono knows no drive letters and no volume
' serial numbers: a drive that Mono doesn't know has DriveType 0 (unknown), the serial number is 0.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function GetDrive(ByVal DriveSpec As String) As Drive
        Return New Drive(DriveSpec)
    End Function
End Class

Public Class Drive
    Public ReadOnly DriveType As Integer = 0
    Public ReadOnly SerialNumber As Integer = 0

    Public Sub New(ByVal DriveSpec As String)
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If d.Name = DriveSpec Then DriveType = Array.IndexOf({IO.DriveType.Unknown, IO.DriveType.Removable, IO.DriveType.Fixed, IO.DriveType.Network, IO.DriveType.CDRom, IO.DriveType.Ram}, d.DriveType)
        Next
    End Sub
End Class
