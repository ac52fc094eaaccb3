<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressBookE
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents tabAll As System.Windows.Forms.TabPage
	Friend WithEvents dgAll As System.Windows.Forms.DataGrid
	Friend WithEvents tabName As System.Windows.Forms.TabPage
	Friend WithEvents dgName As System.Windows.Forms.DataGrid
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents lblBank As System.Windows.Forms.Label
	Friend WithEvents tabTel As System.Windows.Forms.TabPage
	Friend WithEvents dgTel As System.Windows.Forms.DataGrid
	Friend WithEvents txtTel As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddressBookE))
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.tabAll = New System.Windows.Forms.TabPage
		Me.dgAll = New System.Windows.Forms.DataGrid
		Me.tabName = New System.Windows.Forms.TabPage
		Me.dgName = New System.Windows.Forms.DataGrid
		Me.txtName = New System.Windows.Forms.TextBox
		Me.lblBank = New System.Windows.Forms.Label
		Me.tabTel = New System.Windows.Forms.TabPage
		Me.dgTel = New System.Windows.Forms.DataGrid
		Me.txtTel = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.TabControl1.SuspendLayout()
		Me.tabAll.SuspendLayout()
		CType(Me.dgAll, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabName.SuspendLayout()
		CType(Me.dgName, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabTel.SuspendLayout()
		CType(Me.dgTel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TabControl1
		'
		Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.TabControl1.Controls.Add(Me.tabAll)
		Me.TabControl1.Controls.Add(Me.tabName)
		Me.TabControl1.Controls.Add(Me.tabTel)
		Me.TabControl1.Location = New System.Drawing.Point(16, 8)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(816, 520)
		Me.TabControl1.TabIndex = 1
		'
		'tabAll
		'
		Me.tabAll.BackColor = System.Drawing.Color.Lavender
		Me.tabAll.Controls.Add(Me.dgAll)
		Me.tabAll.Location = New System.Drawing.Point(4, 25)
		Me.tabAll.Name = "tabAll"
		Me.tabAll.Size = New System.Drawing.Size(808, 491)
		Me.tabAll.TabIndex = 0
		Me.tabAll.Text = "Show All"
		'
		'dgAll
		'
		Me.dgAll.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dgAll.CaptionVisible = False
		Me.dgAll.DataMember = ""
		Me.dgAll.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgAll.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dgAll.Location = New System.Drawing.Point(0, 0)
		Me.dgAll.Name = "dgAll"
		Me.dgAll.Size = New System.Drawing.Size(808, 491)
		Me.dgAll.TabIndex = 0
		'
		'tabName
		'
		Me.tabName.BackColor = System.Drawing.Color.Lavender
		Me.tabName.Controls.Add(Me.dgName)
		Me.tabName.Controls.Add(Me.txtName)
		Me.tabName.Controls.Add(Me.lblBank)
		Me.tabName.Location = New System.Drawing.Point(4, 25)
		Me.tabName.Name = "tabName"
		Me.tabName.Size = New System.Drawing.Size(808, 491)
		Me.tabName.TabIndex = 1
		Me.tabName.Text = "Search By Name"
		Me.tabName.Visible = False
		'
		'dgName
		'
		Me.dgName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dgName.CaptionVisible = False
		Me.dgName.DataMember = ""
		Me.dgName.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dgName.Location = New System.Drawing.Point(8, 64)
		Me.dgName.Name = "dgName"
		Me.dgName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dgName.Size = New System.Drawing.Size(792, 416)
		Me.dgName.TabIndex = 110
		'
		'txtName
		'
		Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtName.Location = New System.Drawing.Point(136, 8)
		Me.txtName.MaxLength = 120
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(240, 23)
		Me.txtName.TabIndex = 108
		Me.txtName.Text = ""
		'
		'lblBank
		'
		Me.lblBank.BackColor = System.Drawing.Color.Lavender
		Me.lblBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblBank.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblBank.ForeColor = System.Drawing.Color.Black
		Me.lblBank.Location = New System.Drawing.Point(8, 8)
		Me.lblBank.Name = "lblBank"
		Me.lblBank.Size = New System.Drawing.Size(120, 24)
		Me.lblBank.TabIndex = 109
		Me.lblBank.Text = "Customer Name"
		Me.lblBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'tabTel
		'
		Me.tabTel.BackColor = System.Drawing.Color.Lavender
		Me.tabTel.Controls.Add(Me.dgTel)
		Me.tabTel.Controls.Add(Me.txtTel)
		Me.tabTel.Controls.Add(Me.Label1)
		Me.tabTel.Location = New System.Drawing.Point(4, 25)
		Me.tabTel.Name = "tabTel"
		Me.tabTel.Size = New System.Drawing.Size(808, 491)
		Me.tabTel.TabIndex = 2
		Me.tabTel.Text = "Search By Telephone"
		Me.tabTel.Visible = False
		'
		'dgTel
		'
		Me.dgTel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dgTel.CaptionVisible = False
		Me.dgTel.DataMember = ""
		Me.dgTel.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dgTel.Location = New System.Drawing.Point(8, 61)
		Me.dgTel.Name = "dgTel"
		Me.dgTel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dgTel.Size = New System.Drawing.Size(792, 416)
		Me.dgTel.TabIndex = 113
		'
		'txtTel
		'
		Me.txtTel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtTel.Location = New System.Drawing.Point(112, 8)
		Me.txtTel.MaxLength = 120
		Me.txtTel.Name = "txtTel"
		Me.txtTel.Size = New System.Drawing.Size(240, 23)
		Me.txtTel.TabIndex = 111
		Me.txtTel.Text = ""
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Lavender
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(96, 24)
		Me.Label1.TabIndex = 112
		Me.Label1.Text = "Telephone No."
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'frmAddressBookE
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.Lavender
		Me.ClientSize = New System.Drawing.Size(848, 557)
		Me.Controls.Add(Me.TabControl1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "frmAddressBookE"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Address Book"
		Me.TabControl1.ResumeLayout(False)
		Me.tabAll.ResumeLayout(False)
		CType(Me.dgAll, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabName.ResumeLayout(False)
		CType(Me.dgName, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabTel.ResumeLayout(False)
		CType(Me.dgTel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
