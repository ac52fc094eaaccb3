''' <summary>
''' On load, the form builds a serial from the value GetHDSerialNo returns for "C", shows it and
''' strID, and shows pActive only when blnActive is set; clicking lblWeb opens a web page.
''' </summary>
Public Class frmActivateE

    Private Sub frmActivateE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim strSN, strHD As String
        strHD = GetHDSerialNo("C")
        ' For example, a drive value of "ABC" gives "SN20ABCYR15".
        strSN = "SN" & "20" & strHD & "YR15"
        txtSN.Text = strSN
        lblID.Text = strID
        Label6.Text = strSN

        If (blnActive) Then
            pActive.Visible = True
        Else
            pActive.Visible = False
        End If
    End Sub

    Private Sub lblWeb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWeb.Click
        ' Errors are skipped, so a failed launch does nothing visible.
        On Error Resume Next
        System.Diagnostics.Process.Start("IExplore.exe", "https://www.vendor.example/main")
    End Sub
End Class
