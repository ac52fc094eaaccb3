<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListAll
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lvRec As System.Windows.Forms.ListView

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmListAll))
        Me.lvRec = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'lvRec
        '
        Me.lvRec.AllowColumnReorder = True
        Me.lvRec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvRec.FullRowSelect = True
        Me.lvRec.GridLines = True
        Me.lvRec.Location = New System.Drawing.Point(8, 8)
        Me.lvRec.Name = "lvRec"
        Me.lvRec.Size = New System.Drawing.Size(760, 488)
        Me.lvRec.TabIndex = 26
        Me.lvRec.View = System.Windows.Forms.View.Details
        '
        'frmListAll
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(778, 503)
        Me.Controls.Add(Me.lvRec)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmListAll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "قائمة سندات القبض و الصرف"
        Me.ResumeLayout(False)

    End Sub
End Class
