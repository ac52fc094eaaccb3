' Main MDI window of the application. Its menu items and buttons each create a new child form and
' show it inside this window, and two items toggle the status bar and a side panel. On load it
' sets shared values not declared in this class: the working directory, the connection strings,
' the user name and the currency code.
Option Strict Off
Option Explicit On
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub mRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mRec.Click
        ' With On Error Resume Next, a failure while creating or showing the child is skipped
        ' silently, so no window opens and no message appears.
        On Error Resume Next
        Dim dlg As New frmRec
        ' Setting MdiParent keeps the child inside this window's client area, which needs this
        ' form to be an MDI container.
        dlg.MdiParent = Me
        dlg.Show()


    End Sub

    Private Sub mRecMulti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mRecMulti.Click
        On Error Resume Next
        Dim dlg As New frmRecMulti
        dlg.MdiParent = Me
        dlg.Show()

    End Sub
    Private Sub mSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSB.Click
        On Error Resume Next
        ' The ElseIf acts as a plain Else, so each click flips the status bar's visibility.
        If SB.Visible = True Then
            SB.Visible = False
        ElseIf SB.Visible = False Then
            SB.Visible = True
        End If

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is the process working directory, not necessarily the executable's folder, so
        ' dbS.mdb is looked for wherever the program was started.
        Path = IO.Directory.GetCurrentDirectory
        ' Conn and strConn carry the same string, so change both together. Jet 4.0 runs only in
        ' 32-bit processes.
        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path & "\dbS.mdb"
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path & "\dbS.mdb"

        ' The value keeps its trailing space, so any comparison against it must include that
        ' space.
        strUser = "Admin "
        strCur = "AED"

    End Sub


    Private Sub mCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mCus.Click
        On Error Resume Next
        Dim dlg As New frmCustomer
        dlg.MdiParent = Me
        dlg.Show()

    End Sub

    Private Sub mPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPanel.Click
        On Error Resume Next
        If Panel1.Visible = True Then
            Panel1.Visible = False
        ElseIf Panel1.Visible = False Then
            Panel1.Visible = True
        End If
    End Sub

    Private Sub mEditRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditRec.Click
        On Error Resume Next
        Dim dlg As New frmEditRec
        dlg.MdiParent = Me
        dlg.Show()
    End Sub

    Private Sub mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExit.Click
        On Error Resume Next
        End

    End Sub

    Private Sub mPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPmt.Click
        On Error Resume Next
        Dim dlg As New frmPmt
        dlg.MdiParent = Me
        dlg.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Unlike the other handlers, no MdiParent or error trap is set here, so this form opens as
        ' a separate top-level window and errors propagate.
        Dim f As New frmInterfaceA
        f.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim dlg As New frmInterfaceE
        dlg.MdiParent = Me
        dlg.Show()
    End Sub

    Private Sub mCalcPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mCalcPmt.Click
        On Error Resume Next
        Dim dlg As New frmCalc
        dlg.MdiParent = Me
        dlg.Show()
    End Sub

End Class
