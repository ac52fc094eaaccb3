<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomer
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
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblAdd = New System.Windows.Forms.Label
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(300, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(90, 20)
        Me.lblName.Text = "الاسم"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(20, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 21)
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(300, 52)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(90, 20)
        Me.lblTel.Text = "هاتف"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(20, 50)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(270, 21)
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(300, 82)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(90, 20)
        Me.lblFax.Text = "فاكس"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(20, 80)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(270, 21)
        '
        'lblMobile
        '
        Me.lblMobile.Location = New System.Drawing.Point(300, 112)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(90, 20)
        Me.lblMobile.Text = "موبايل"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(20, 110)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(270, 21)
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(300, 142)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(90, 20)
        Me.lblEmail.Text = "ايميل"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(20, 140)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(270, 21)
        '
        'lblAdd
        '
        Me.lblAdd.Location = New System.Drawing.Point(300, 172)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(90, 20)
        Me.lblAdd.Text = "العنوان"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(20, 170)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(270, 21)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(210, 205)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.Text = "حفظ"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(120, 205)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.Text = "اغلاق"
        '
        'frmCustomer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(410, 250)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.txtAdd)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCustomer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "اضافة عميل"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd As System.Windows.Forms.Label
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
