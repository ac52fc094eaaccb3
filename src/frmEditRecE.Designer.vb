<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditRecE
    Inherits frmEditRec

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'lblNoC
        '
        Me.lblNoC.Location = New System.Drawing.Point(10, 17)
        Me.lblNoC.Text = "Voucher No."
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(110, 15)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(230, 13)
        Me.btnFind.Text = "Show"
        '
        'lblNameC
        '
        Me.lblNameC.Location = New System.Drawing.Point(10, 47)
        Me.lblNameC.Text = "Customer"
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(110, 45)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(10, 77)
        Me.lblDate.Text = "Date"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(110, 75)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(110, 300)
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(200, 300)
        Me.btnClose.Text = "Close"
        '
        'frmEditRecE
        '
        Me.Name = "frmEditRecE"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Edit Receipt Voucher"
        Me.ResumeLayout(False)

    End Sub

End Class
