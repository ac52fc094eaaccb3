<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPmt
    Inherits frmRec

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmPmt
        '
        Me.Name = "frmPmt"
        Me.Text = "سند صرف قياسي"
        Me.ResumeLayout(False)

    End Sub

End Class
