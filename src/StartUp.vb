''' <summary>
''' Shows frmSplash modally, then frmInterfaceA once it closes; frmInterfaceE is created but not
''' shown.
''' </summary>
Module StartUp
    Public Sub Main()
        Dim frmSplash As New frmSplash
        Dim frmInterfaceA As New frmInterfaceA
        Dim frmInterfaceE As New frmInterfaceE
        frmSplash.ShowDialog()
        frmInterfaceA.ShowDialog()
    End Sub
End Module
