' A stand-in for the Windows Script Runtime's Scripting.FileSystemObject for this project.
' CreateObject finds it by its ProgId in this DLL beside the exe. Only what Common.GetDriveSerialNumber
' calls: GetDrive(path) with IsReady and SerialNumber of the file system that holds the path.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function GetDrive(ByVal path As String) As Drive
        Return New Drive(path)
    End Function
End Class

Public Class Drive
    <DllImport("libc", CharSet:=CharSet.Ansi)>
    Private Shared Function statvfs(ByVal path As String, <Out> ByVal buf As Long()) As Integer
    End Function

    ' struct statvfs of 64-bit Linux: eleven 8-byte fields, then int[6]; f_fsid is the ninth.
    Private buf(13) As Long

    Public ReadOnly Property IsReady As Boolean

    Public Sub New(ByVal path As String)
        ' Linux has no SystemDrive variable: an empty drive name means the root file system.
        IsReady = statvfs(If(path = "", "/", path), buf) = 0
    End Sub

    Public ReadOnly Property SerialNumber As Long
        Get
            Return buf(8)
        End Get
    End Property
End Class
