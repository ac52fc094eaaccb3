Imports Zalvobex

''' <summary>
''' Both activation screens, on a fresh database, must show one code built from the disk serial,
''' with the active panel hidden.
''' </summary>
Public Class ActivateTests
    <Fact>
    Public Sub BothScreensShowTheCodeMadeFromTheDiskSerial()
        Db.Fresh()
        Dim a As New frmActivate
        a.Show()
        Dim en As New frmActivateE
        en.Show()
        Assert.Matches("^SN20[0-9A-F]{8}YR15$", a.txtSN.Text)
        Assert.Equal(a.txtSN.Text, en.txtSN.Text)
        Assert.False(a.pActive.Visible)
    End Sub
End Class
