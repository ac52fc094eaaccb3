<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditRec
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNoC = New System.Windows.Forms.Label
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.lblNameC = New System.Windows.Forms.Label
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.dg = New System.Windows.Forms.DataGrid
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNoC
        '
        Me.lblNoC.Location = New System.Drawing.Point(420, 17)
        Me.lblNoC.Name = "lblNoC"
        Me.lblNoC.Size = New System.Drawing.Size(90, 20)
        Me.lblNoC.Text = "رقم السند"
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(300, 15)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(110, 21)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(200, 13)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(90, 25)
        Me.btnFind.Text = "عرض"
        '
        'lblNameC
        '
        Me.lblNameC.Location = New System.Drawing.Point(420, 47)
        Me.lblNameC.Name = "lblNameC"
        Me.lblNameC.Size = New System.Drawing.Size(90, 20)
        Me.lblNameC.Text = "اسم العميل"
        '
        'cboName
        '
        Me.cboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboName.Location = New System.Drawing.Point(150, 45)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(260, 21)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(420, 77)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(90, 20)
        Me.lblDate.Text = "التاريخ"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(290, 75)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(120, 21)
        '
        'dg
        '
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(10, 110)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(500, 180)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(330, 300)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.Text = "حفظ"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(240, 300)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.Text = "اغلاق"
        '
        'frmEditRec
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(520, 340)
        Me.Controls.Add(Me.lblNoC)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.lblNameC)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmEditRec"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "تعديل سند قبض"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblNoC As System.Windows.Forms.Label
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lblNameC As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
