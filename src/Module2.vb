''' <summary>
''' Returns a logical disk's volume serial number from WMI's Win32_LogicalDisk, using drive C when
''' the letter is empty.
''' </summary>
Module Module2
    Public blnActive As Boolean
    Public Function GetHDSerialNo(ByVal strDrive As String) As String
        If strDrive = "" Then strDrive = "C"
        Dim drive As New System.Management.ManagementObject("Win32_LogicalDisk.DeviceID=""" & strDrive & ":""")
        drive.Get()

        Return drive("VolumeSerialNumber").ToString()
    End Function
End Module
