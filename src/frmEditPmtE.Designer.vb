<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditPmtE
    Inherits frmEditRecE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmEditPmtE
        '
        Me.Name = "frmEditPmtE"
        Me.Text = "Edit Payment Voucher"
        Me.ResumeLayout(False)

    End Sub

End Class
