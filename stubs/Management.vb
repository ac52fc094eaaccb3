' Stand-in for WMI (System.Management), which Mono does not implement. It answers the one query the
' program makes, a drive's VolumeSerialNumber, with the id of this machine's root filesystem as
' 8 hex digits. Only the members Module2.GetHDSerialNo calls are here.
Imports Mono.Unix.Native

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly path As String
        Private serial As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        ' Reads the object's properties; every drive maps to the root filesystem.
        Public Sub [Get]()
            Dim buf As Statvfs
            If Syscall.statvfs("/", buf) <> 0 Then Throw New IO.IOException("statvfs failed for " & path)
            serial = (buf.f_fsid And &HFFFFFFFFUL).ToString("X8")
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return If(name = "VolumeSerialNumber", serial, Nothing)
            End Get
        End Property
    End Class

End Namespace
