<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAddressBook
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabAll As System.Windows.Forms.TabPage
    Friend WithEvents dgAll As System.Windows.Forms.DataGrid
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents dgName As System.Windows.Forms.DataGrid
    Friend WithEvents tabName As System.Windows.Forms.TabPage
    Friend WithEvents tabTel As System.Windows.Forms.TabPage
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgTel As System.Windows.Forms.DataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddressBook))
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
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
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
        Me.TabControl1.Location = New System.Drawing.Point(16, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(816, 520)
        Me.TabControl1.TabIndex = 0
        '
        'tabAll
        '
        Me.tabAll.BackColor = System.Drawing.Color.Lavender
        Me.tabAll.Controls.Add(Me.dgAll)
        Me.tabAll.Location = New System.Drawing.Point(4, 25)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.Size = New System.Drawing.Size(808, 491)
        Me.tabAll.TabIndex = 0
        Me.tabAll.Text = "اظهار الكل"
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
        Me.dgAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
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
        Me.tabName.Text = "البحث حسب الاسم"
        '
        'dgName
        '
        Me.dgName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgName.CaptionVisible = False
        Me.dgName.DataMember = ""
        Me.dgName.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgName.Location = New System.Drawing.Point(8, 64)
        Me.dgName.Name = "dgName"
        Me.dgName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dgName.Size = New System.Drawing.Size(792, 416)
        Me.dgName.TabIndex = 110
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtName.Location = New System.Drawing.Point(456, 16)
        Me.txtName.MaxLength = 120
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 23)
        Me.txtName.TabIndex = 108
        Me.txtName.Text = ""
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBank
        '
        Me.lblBank.BackColor = System.Drawing.Color.Lavender
        Me.lblBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBank.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBank.ForeColor = System.Drawing.Color.Black
        Me.lblBank.Location = New System.Drawing.Point(704, 16)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(96, 24)
        Me.lblBank.TabIndex = 109
        Me.lblBank.Text = "اسم العميل"
        Me.lblBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.tabTel.Text = "البحث حسب رقم الهاتف"
        '
        'dgTel
        '
        Me.dgTel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTel.CaptionVisible = False
        Me.dgTel.DataMember = ""
        Me.dgTel.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgTel.Location = New System.Drawing.Point(8, 61)
        Me.dgTel.Name = "dgTel"
        Me.dgTel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dgTel.Size = New System.Drawing.Size(792, 416)
        Me.dgTel.TabIndex = 113
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTel.Location = New System.Drawing.Point(456, 13)
        Me.txtTel.MaxLength = 120
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(240, 23)
        Me.txtTel.TabIndex = 111
        Me.txtTel.Text = ""
        Me.txtTel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(704, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 24)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "رقم الهاتف"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(848, 296)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 130
        Me.Label10.Text = "تعديل"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(848, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "حفظ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(848, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 128
        Me.Label12.Text = "اضافة"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.Transparent
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnDel.ForeColor = System.Drawing.Color.Transparent
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDel.Location = New System.Drawing.Point(848, 320)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(56, 64)
        Me.btnDel.TabIndex = 127
        Me.btnDel.TabStop = False
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Transparent
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(848, 240)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(56, 64)
        Me.btnEdit.TabIndex = 126
        Me.btnEdit.TabStop = False
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Transparent
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(848, 160)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 64)
        Me.btnSave.TabIndex = 125
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Transparent
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.Location = New System.Drawing.Point(848, 80)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 64)
        Me.btnAdd.TabIndex = 124
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmAddressBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(850, 559)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddressBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دفتر العناوين"
        Me.TabControl1.ResumeLayout(False)
        Me.tabAll.ResumeLayout(False)
        CType(Me.dgAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabName.ResumeLayout(False)
        CType(Me.dgName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTel.ResumeLayout(False)
        CType(Me.dgTel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
