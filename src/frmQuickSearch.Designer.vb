Partial Class frmQuickSearch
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbRec As System.Windows.Forms.RadioButton
    Friend WithEvents rbPmt As System.Windows.Forms.RadioButton
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnRec As System.Windows.Forms.Button
    Friend WithEvents btnPmt As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbType As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblCus As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LB As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.PictureBox
    Friend WithEvents btnDetailsRec As System.Windows.Forms.Button
    Friend WithEvents btnDetailsPmt As System.Windows.Forms.Button
    Friend WithEvents btnPrintRec As System.Windows.Forms.Button
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdS As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdM As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintPmt As System.Windows.Forms.Button
    Friend WithEvents pdSP As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdMP As System.Drawing.Printing.PrintDocument
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQuickSearch))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnPmt = New System.Windows.Forms.Button
        Me.btnRec = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.rbPmt = New System.Windows.Forms.RadioButton
        Me.rbRec = New System.Windows.Forms.RadioButton
        Me.lbType = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblCus = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.btnPrintRec = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LB = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.P = New System.Windows.Forms.PictureBox
        Me.btnDetailsRec = New System.Windows.Forms.Button
        Me.btnDetailsPmt = New System.Windows.Forms.Button
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog
        Me.pdS = New System.Drawing.Printing.PrintDocument
        Me.pdM = New System.Drawing.Printing.PrintDocument
        Me.btnPrintPmt = New System.Windows.Forms.Button
        Me.pdSP = New System.Drawing.Printing.PrintDocument
        Me.pdMP = New System.Drawing.Printing.PrintDocument
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnPmt)
        Me.Panel1.Controls.Add(Me.btnRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtFind)
        Me.Panel1.Controls.Add(Me.rbPmt)
        Me.Panel1.Controls.Add(Me.rbRec)
        Me.Panel1.Controls.Add(Me.lbType)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 56)
        Me.Panel1.TabIndex = 0
        '
        'btnPmt
        '
        Me.btnPmt.Image = CType(resources.GetObject("btnPmt.Image"), System.Drawing.Image)
        Me.btnPmt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPmt.Location = New System.Drawing.Point(40, 8)
        Me.btnPmt.Name = "btnPmt"
        Me.btnPmt.Size = New System.Drawing.Size(104, 40)
        Me.btnPmt.TabIndex = 214
        Me.btnPmt.Text = "موافق"
        Me.btnPmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRec
        '
        Me.btnRec.Image = CType(resources.GetObject("btnRec.Image"), System.Drawing.Image)
        Me.btnRec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRec.Location = New System.Drawing.Point(40, 8)
        Me.btnRec.Name = "btnRec"
        Me.btnRec.Size = New System.Drawing.Size(104, 40)
        Me.btnRec.TabIndex = 213
        Me.btnRec.Text = "موافق"
        Me.btnRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(299, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 212
        Me.Label1.Text = "رقم السند"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFind
        '
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFind.Location = New System.Drawing.Point(160, 16)
        Me.txtFind.MaxLength = 35
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(136, 23)
        Me.txtFind.TabIndex = 211
        Me.txtFind.Text = ""
        Me.txtFind.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbPmt
        '
        Me.rbPmt.Location = New System.Drawing.Point(408, 16)
        Me.rbPmt.Name = "rbPmt"
        Me.rbPmt.Size = New System.Drawing.Size(77, 24)
        Me.rbPmt.TabIndex = 210
        Me.rbPmt.Text = "سند صرف"
        '
        'rbRec
        '
        Me.rbRec.Location = New System.Drawing.Point(504, 16)
        Me.rbRec.Name = "rbRec"
        Me.rbRec.Size = New System.Drawing.Size(80, 24)
        Me.rbRec.TabIndex = 209
        Me.rbRec.Text = "سند قبض"
        '
        'lbType
        '
        Me.lbType.BackColor = System.Drawing.Color.Lavender
        Me.lbType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbType.ForeColor = System.Drawing.Color.Black
        Me.lbType.Location = New System.Drawing.Point(592, 16)
        Me.lbType.Name = "lbType"
        Me.lbType.Size = New System.Drawing.Size(72, 24)
        Me.lbType.TabIndex = 208
        Me.lbType.Text = "نوع السند"
        Me.lbType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(584, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "رقم السند"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNo
        '
        Me.lblNo.BackColor = System.Drawing.Color.White
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNo.ForeColor = System.Drawing.Color.Blue
        Me.lblNo.Location = New System.Drawing.Point(472, 80)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(112, 24)
        Me.lblNo.TabIndex = 34
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(352, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "تاريخ السند"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDate.Location = New System.Drawing.Point(240, 80)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(112, 24)
        Me.lblDate.TabIndex = 36
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(120, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 24)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "اسم المستخدم"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.White
        Me.lblUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblUser.Location = New System.Drawing.Point(8, 80)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(112, 24)
        Me.lblUser.TabIndex = 38
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(584, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 24)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "رقم العميل"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCus
        '
        Me.lblCus.BackColor = System.Drawing.Color.White
        Me.lblCus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCus.Location = New System.Drawing.Point(472, 112)
        Me.lblCus.Name = "lblCus"
        Me.lblCus.Size = New System.Drawing.Size(112, 24)
        Me.lblCus.TabIndex = 40
        Me.lblCus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(584, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 24)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "اسم العميل"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.White
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblName.Location = New System.Drawing.Point(120, 144)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(464, 24)
        Me.lblName.TabIndex = 42
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.Location = New System.Drawing.Point(584, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 24)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "مبلغ السند"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.White
        Me.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.Red
        Me.lblAmount.Location = New System.Drawing.Point(344, 176)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(240, 24)
        Me.lblAmount.TabIndex = 44
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrintRec
        '
        Me.btnPrintRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintRec.ForeColor = System.Drawing.Color.Transparent
        Me.btnPrintRec.Image = CType(resources.GetObject("btnPrintRec.Image"), System.Drawing.Image)
        Me.btnPrintRec.Location = New System.Drawing.Point(608, 216)
        Me.btnPrintRec.Name = "btnPrintRec"
        Me.btnPrintRec.Size = New System.Drawing.Size(64, 56)
        Me.btnPrintRec.TabIndex = 46
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.Transparent
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(528, 216)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 56)
        Me.btnClose.TabIndex = 47
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(528, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = "اغلاق"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(608, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 207
        Me.Label6.Text = "طباعة"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB
        '
        Me.LB.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LB.ForeColor = System.Drawing.Color.Red
        Me.LB.Location = New System.Drawing.Point(96, 224)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(160, 32)
        Me.LB.TabIndex = 208
        Me.LB.Text = "السند غير متوفر"
        Me.LB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LB.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'P
        '
        Me.P.Image = CType(resources.GetObject("P.Image"), System.Drawing.Image)
        Me.P.Location = New System.Drawing.Point(48, 216)
        Me.P.Name = "P"
        Me.P.Size = New System.Drawing.Size(48, 48)
        Me.P.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P.TabIndex = 209
        Me.P.TabStop = False
        Me.P.Visible = False
        '
        'btnDetailsRec
        '
        Me.btnDetailsRec.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnDetailsRec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDetailsRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetailsRec.Location = New System.Drawing.Point(264, 176)
        Me.btnDetailsRec.Name = "btnDetailsRec"
        Me.btnDetailsRec.Size = New System.Drawing.Size(72, 24)
        Me.btnDetailsRec.TabIndex = 210
        Me.btnDetailsRec.TabStop = False
        Me.btnDetailsRec.Text = "التفاصيل"
        '
        'btnDetailsPmt
        '
        Me.btnDetailsPmt.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnDetailsPmt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDetailsPmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetailsPmt.Location = New System.Drawing.Point(264, 176)
        Me.btnDetailsPmt.Name = "btnDetailsPmt"
        Me.btnDetailsPmt.Size = New System.Drawing.Size(72, 24)
        Me.btnDetailsPmt.TabIndex = 211
        Me.btnDetailsPmt.TabStop = False
        Me.btnDetailsPmt.Text = "التفاصيل"
        '
        'ppd
        '
        Me.ppd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd.Enabled = True
        Me.ppd.Icon = CType(resources.GetObject("ppd.Icon"), System.Drawing.Icon)
        Me.ppd.Location = New System.Drawing.Point(294, 22)
        Me.ppd.MinimumSize = New System.Drawing.Size(375, 250)
        Me.ppd.Name = "ppd"
        Me.ppd.TransparencyKey = System.Drawing.Color.Empty
        Me.ppd.Visible = False
        '
        'pdS
        '
        '
        'pdM
        '
        '
        'btnPrintPmt
        '
        Me.btnPrintPmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPmt.ForeColor = System.Drawing.Color.Transparent
        Me.btnPrintPmt.Image = CType(resources.GetObject("btnPrintPmt.Image"), System.Drawing.Image)
        Me.btnPrintPmt.Location = New System.Drawing.Point(608, 216)
        Me.btnPrintPmt.Name = "btnPrintPmt"
        Me.btnPrintPmt.Size = New System.Drawing.Size(64, 56)
        Me.btnPrintPmt.TabIndex = 212
        '
        'pdSP
        '
        '
        'pdMP
        '
        '
        'frmQuickSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(706, 327)
        Me.Controls.Add(Me.btnPrintPmt)
        Me.Controls.Add(Me.btnDetailsRec)
        Me.Controls.Add(Me.btnDetailsPmt)
        Me.Controls.Add(Me.P)
        Me.Controls.Add(Me.LB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintRec)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCus)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmQuickSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "بحث سريع"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
