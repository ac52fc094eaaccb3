<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecMulti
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
        Me.lblNameC = New System.Windows.Forms.Label
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.lblNo = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.lblRecC = New System.Windows.Forms.Label
        Me.lblRec = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGrid
        Me.lblTotalC = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNameC
        '
        Me.lblNameC.Location = New System.Drawing.Point(530, 17)
        Me.lblNameC.Name = "lblNameC"
        Me.lblNameC.Size = New System.Drawing.Size(90, 20)
        Me.lblNameC.Text = "اسم العميل"
        '
        'cboName
        '
        Me.cboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboName.Location = New System.Drawing.Point(250, 15)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(270, 21)
        '
        'lblNo
        '
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Location = New System.Drawing.Point(170, 17)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(70, 20)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(530, 47)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(90, 20)
        Me.lblDate.Text = "التاريخ"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(400, 45)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(120, 21)
        '
        'lblRecC
        '
        Me.lblRecC.Location = New System.Drawing.Point(300, 47)
        Me.lblRecC.Name = "lblRecC"
        Me.lblRecC.Size = New System.Drawing.Size(90, 20)
        Me.lblRecC.Text = "رقم السند"
        '
        'lblRec
        '
        Me.lblRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRec.Location = New System.Drawing.Point(170, 47)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(70, 20)
        '
        'dg
        '
        Me.dg.CaptionText = "سطور السند"
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(10, 80)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(620, 220)
        '
        'lblTotalC
        '
        Me.lblTotalC.Location = New System.Drawing.Point(530, 312)
        Me.lblTotalC.Name = "lblTotalC"
        Me.lblTotalC.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalC.Text = "المبلغ الاجمالي"
        '
        'lblTotal
        '
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(330, 310)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(190, 22)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(450, 345)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.Text = "حفظ"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(360, 345)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 30)
        Me.btnPrint.Text = "طباعة"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(270, 345)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.Text = "اغلاق"
        '
        'frmRecMulti
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(640, 390)
        Me.Controls.Add(Me.lblNameC)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.lblRecC)
        Me.Controls.Add(Me.lblRec)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.lblTotalC)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmRecMulti"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "سند قبض متعدد"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblNameC As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblRecC As System.Windows.Forms.Label
    Friend WithEvents lblRec As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents lblTotalC As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
