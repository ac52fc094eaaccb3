''' <summary>
''' Builds an activation code from the value GetHDSerialNo returns for "C", then shows it in both
''' txtSN and Label6 next to strID; pActive becomes visible only when blnActive is set.
''' </summary>
Public Class frmActivate
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmActivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Resume Next, any failed step is skipped without an error, so fields can stay
        ' unfilled.
        On Error Resume Next

        Dim sn As String
        Dim strSN As String
        sn = GetHDSerialNo("C")
        ' The code wraps sn in fixed text, e.g. sn "ABC" gives "SN20ABCYR15".
        strSN = "SN" & "20" & sn & "YR" & "15"
        txtSN.Text = strSN
        lblID.Text = strID
        Label6.Text = strSN

        If blnActive Then
            pActive.Visible = True
        Else
            pActive.Visible = False
        End If

    End Sub

    Private Sub lblWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWeb.Click
        On Error Resume Next
        ' Any failure to start the browser is ignored without a message.
        System.Diagnostics.Process.Start("IExplore.exe", "https://vendor-site.example/main")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub
End Class
