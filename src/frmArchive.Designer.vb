Partial Public Class frmArchive
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboYearR As System.Windows.Forms.ComboBox
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents dgP As System.Windows.Forms.DataGrid
    Friend WithEvents cboYearP As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArchive))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.dg = New System.Windows.Forms.DataGrid
        Me.cboYearR = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgP = New System.Windows.Forms.DataGrid
        Me.cboYearP = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(16, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(770, 519)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.dg)
        Me.TabPage1.Controls.Add(Me.cboYearR)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(762, 490)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ارشيف سندات القبض"
        '
        'dg
        '
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 40)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(752, 448)
        Me.dg.TabIndex = 2
        '
        'cboYearR
        '
        Me.cboYearR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYearR.Location = New System.Drawing.Point(480, 8)
        Me.cboYearR.Name = "cboYearR"
        Me.cboYearR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboYearR.Size = New System.Drawing.Size(112, 21)
        Me.cboYearR.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(592, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كشف سندات القبض عن سنة"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.dgP)
        Me.TabPage2.Controls.Add(Me.cboYearP)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(762, 490)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ارشيف سندات الصرف"
        '
        'dgP
        '
        Me.dgP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgP.CaptionVisible = False
        Me.dgP.DataMember = ""
        Me.dgP.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgP.Location = New System.Drawing.Point(8, 40)
        Me.dgP.Name = "dgP"
        Me.dgP.Size = New System.Drawing.Size(744, 440)
        Me.dgP.TabIndex = 5
        '
        'cboYearP
        '
        Me.cboYearP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYearP.Location = New System.Drawing.Point(480, 8)
        Me.cboYearP.Name = "cboYearP"
        Me.cboYearP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboYearP.Size = New System.Drawing.Size(112, 21)
        Me.cboYearP.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(592, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "كشف سندات الصرف عن سنة"
        '
        'frmArchive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(802, 543)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmArchive"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارشيف سندات القبض و الصرف"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
