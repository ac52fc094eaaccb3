Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same settings as frmMain_Load, so the first query finds dbS.mdb in the working folder.
        Path = IO.Directory.GetCurrentDirectory
        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path & "\dbS.mdb"
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path & "\dbS.mdb"
        strUser = "Admin "
        strCur = "AED"
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        tmr.Stop()
        Me.Close()
    End Sub

End Class
