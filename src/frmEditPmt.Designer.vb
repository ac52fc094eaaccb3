<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditPmt
    Inherits frmEditRec

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmEditPmt
        '
        Me.Name = "frmEditPmt"
        Me.Text = "تعديل سند صرف"
        Me.ResumeLayout(False)

    End Sub

End Class
