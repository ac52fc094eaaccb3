<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmQPmt
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents gbCus As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCus As System.Windows.Forms.ComboBox
    Friend WithEvents lvRec As System.Windows.Forms.ListView
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents lblM As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gbNr As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents btnNr As System.Windows.Forms.Button
    Friend WithEvents gbUser As System.Windows.Forms.GroupBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblCus As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNumber As System.Windows.Forms.Button
    Friend WithEvents btnUser As System.Windows.Forms.Button
    Friend WithEvents btnCus As System.Windows.Forms.Button
    Friend WithEvents btnDate As System.Windows.Forms.Button
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents btnPrintCus As System.Windows.Forms.Button
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdCus As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintU As System.Windows.Forms.Button
    Friend WithEvents pdUser As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdMonth As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintM As System.Windows.Forms.Button
    Friend WithEvents pdNr As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintNr As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGrid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQPmt))
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.gbCus = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCus = New System.Windows.Forms.ComboBox
        Me.lvRec = New System.Windows.Forms.ListView
        Me.gbDate = New System.Windows.Forms.GroupBox
        Me.lblM = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.gbNr = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.btnNr = New System.Windows.Forms.Button
        Me.gbUser = New System.Windows.Forms.GroupBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.cboUser = New System.Windows.Forms.ComboBox
        Me.lblNr = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblCus = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNumber = New System.Windows.Forms.Button
        Me.btnUser = New System.Windows.Forms.Button
        Me.btnCus = New System.Windows.Forms.Button
        Me.btnDate = New System.Windows.Forms.Button
        Me.lblNo = New System.Windows.Forms.Label
        Me.btnPrintCus = New System.Windows.Forms.Button
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog
        Me.pdCus = New System.Drawing.Printing.PrintDocument
        Me.btnPrintU = New System.Windows.Forms.Button
        Me.pdUser = New System.Drawing.Printing.PrintDocument
        Me.pdMonth = New System.Drawing.Printing.PrintDocument
        Me.btnPrintM = New System.Windows.Forms.Button
        Me.pdNr = New System.Drawing.Printing.PrintDocument
        Me.btnPrintNr = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dg = New System.Windows.Forms.DataGrid
        Me.gbCus.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.gbNr.SuspendLayout()
        Me.gbUser.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(640, 496)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 24)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "عدد السندات"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCount.Location = New System.Drawing.Point(528, 496)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(112, 24)
        Me.lblCount.TabIndex = 46
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(376, 496)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 24)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "المبلغ الاجمالي"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.White
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(200, 496)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(176, 24)
        Me.lblTotal.TabIndex = 44
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbCus
        '
        Me.gbCus.Controls.Add(Me.Label7)
        Me.gbCus.Controls.Add(Me.cboCus)
        Me.gbCus.Location = New System.Drawing.Point(8, 8)
        Me.gbCus.Name = "gbCus"
        Me.gbCus.Size = New System.Drawing.Size(296, 72)
        Me.gbCus.TabIndex = 41
        Me.gbCus.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(256, 24)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "يرجى اختيار اسم العميل"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCus
        '
        Me.cboCus.Location = New System.Drawing.Point(32, 40)
        Me.cboCus.Name = "cboCus"
        Me.cboCus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboCus.Size = New System.Drawing.Size(256, 21)
        Me.cboCus.TabIndex = 12
        '
        'lvRec
        '
        Me.lvRec.AllowColumnReorder = True
        Me.lvRec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvRec.FullRowSelect = True
        Me.lvRec.GridLines = True
        Me.lvRec.Location = New System.Drawing.Point(8, 416)
        Me.lvRec.Name = "lvRec"
        Me.lvRec.Size = New System.Drawing.Size(448, 72)
        Me.lvRec.TabIndex = 43
        Me.lvRec.View = System.Windows.Forms.View.Details
        Me.lvRec.Visible = False
        '
        'gbDate
        '
        Me.gbDate.Controls.Add(Me.lblM)
        Me.gbDate.Controls.Add(Me.cboMonth)
        Me.gbDate.Controls.Add(Me.Label10)
        Me.gbDate.Location = New System.Drawing.Point(8, 8)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(296, 72)
        Me.gbDate.TabIndex = 42
        Me.gbDate.TabStop = False
        Me.gbDate.Visible = False
        '
        'lblM
        '
        Me.lblM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblM.ForeColor = System.Drawing.Color.Blue
        Me.lblM.Location = New System.Drawing.Point(48, 40)
        Me.lblM.Name = "lblM"
        Me.lblM.Size = New System.Drawing.Size(128, 16)
        Me.lblM.TabIndex = 26
        Me.lblM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboMonth.Location = New System.Drawing.Point(184, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(104, 21)
        Me.cboMonth.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(168, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "يرجى تحديد الشهر"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbNr
        '
        Me.gbNr.Controls.Add(Me.Label6)
        Me.gbNr.Controls.Add(Me.Label5)
        Me.gbNr.Controls.Add(Me.Label3)
        Me.gbNr.Controls.Add(Me.txtFrom)
        Me.gbNr.Controls.Add(Me.txtTo)
        Me.gbNr.Controls.Add(Me.btnNr)
        Me.gbNr.Location = New System.Drawing.Point(8, 8)
        Me.gbNr.Name = "gbNr"
        Me.gbNr.Size = New System.Drawing.Size(296, 72)
        Me.gbNr.TabIndex = 40
        Me.gbNr.TabStop = False
        Me.gbNr.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(160, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "الى"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(264, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "من"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(128, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "يرجى تحديد ارقام سندات القبض"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFrom
        '
        Me.txtFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFrom.Location = New System.Drawing.Point(192, 40)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(72, 23)
        Me.txtFrom.TabIndex = 19
        Me.txtFrom.Text = ""
        Me.txtFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTo
        '
        Me.txtTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTo.Location = New System.Drawing.Point(88, 40)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(72, 23)
        Me.txtTo.TabIndex = 20
        Me.txtTo.Text = ""
        Me.txtTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNr
        '
        Me.btnNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNr.ForeColor = System.Drawing.Color.Transparent
        Me.btnNr.Image = CType(resources.GetObject("btnNr.Image"), System.Drawing.Image)
        Me.btnNr.Location = New System.Drawing.Point(24, 32)
        Me.btnNr.Name = "btnNr"
        Me.btnNr.Size = New System.Drawing.Size(48, 32)
        Me.btnNr.TabIndex = 8
        '
        'gbUser
        '
        Me.gbUser.Controls.Add(Me.lblStat)
        Me.gbUser.Controls.Add(Me.cboUser)
        Me.gbUser.Location = New System.Drawing.Point(8, 8)
        Me.gbUser.Name = "gbUser"
        Me.gbUser.Size = New System.Drawing.Size(296, 72)
        Me.gbUser.TabIndex = 39
        Me.gbUser.TabStop = False
        Me.gbUser.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(32, 16)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(256, 24)
        Me.lblStat.TabIndex = 17
        Me.lblStat.Text = "يرجى اختيار اسم المستخدم"
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboUser
        '
        Me.cboUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUser.Location = New System.Drawing.Point(160, 40)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboUser.Size = New System.Drawing.Size(128, 21)
        Me.cboUser.TabIndex = 11
        '
        'lblNr
        '
        Me.lblNr.Location = New System.Drawing.Point(312, 72)
        Me.lblNr.Name = "lblNr"
        Me.lblNr.Size = New System.Drawing.Size(112, 16)
        Me.lblNr.TabIndex = 38
        Me.lblNr.Text = "البحث حسب الرقم"
        Me.lblNr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(536, 72)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 16)
        Me.lblUser.TabIndex = 37
        Me.lblUser.Text = "البحث حسب المستخدم"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCus
        '
        Me.lblCus.Location = New System.Drawing.Point(656, 72)
        Me.lblCus.Name = "lblCus"
        Me.lblCus.Size = New System.Drawing.Size(112, 16)
        Me.lblCus.TabIndex = 36
        Me.lblCus.Text = "البحث حسب العميل"
        Me.lblCus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(424, 72)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(112, 16)
        Me.lblDate.TabIndex = 35
        Me.lblDate.Text = "البحث حسب الشهر"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Location = New System.Drawing.Point(-8, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(824, 4)
        Me.Panel1.TabIndex = 34
        '
        'btnNumber
        '
        Me.btnNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumber.Font = New System.Drawing.Font("Times New Roman", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNumber.Location = New System.Drawing.Point(312, 16)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(112, 56)
        Me.btnNumber.TabIndex = 33
        Me.btnNumber.Text = "1234"
        '
        'btnUser
        '
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Image = CType(resources.GetObject("btnUser.Image"), System.Drawing.Image)
        Me.btnUser.Location = New System.Drawing.Point(536, 16)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(120, 56)
        Me.btnUser.TabIndex = 32
        '
        'btnCus
        '
        Me.btnCus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCus.Image = CType(resources.GetObject("btnCus.Image"), System.Drawing.Image)
        Me.btnCus.Location = New System.Drawing.Point(656, 16)
        Me.btnCus.Name = "btnCus"
        Me.btnCus.Size = New System.Drawing.Size(112, 56)
        Me.btnCus.TabIndex = 31
        '
        'btnDate
        '
        Me.btnDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDate.Image = CType(resources.GetObject("btnDate.Image"), System.Drawing.Image)
        Me.btnDate.Location = New System.Drawing.Point(424, 16)
        Me.btnDate.Name = "btnDate"
        Me.btnDate.Size = New System.Drawing.Size(112, 56)
        Me.btnDate.TabIndex = 30
        '
        'lblNo
        '
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Location = New System.Drawing.Point(800, 128)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(80, 24)
        Me.lblNo.TabIndex = 48
        '
        'btnPrintCus
        '
        Me.btnPrintCus.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintCus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintCus.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(192, Byte))
        Me.btnPrintCus.Location = New System.Drawing.Point(72, 496)
        Me.btnPrintCus.Name = "btnPrintCus"
        Me.btnPrintCus.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintCus.TabIndex = 49
        Me.btnPrintCus.Text = "طباعة"
        '
        'ppd
        '
        Me.ppd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd.Document = Me.pdCus
        Me.ppd.Enabled = True
        Me.ppd.Icon = CType(resources.GetObject("ppd.Icon"), System.Drawing.Icon)
        Me.ppd.Location = New System.Drawing.Point(37, 27)
        Me.ppd.MinimumSize = New System.Drawing.Size(375, 250)
        Me.ppd.Name = "ppd"
        Me.ppd.TransparencyKey = System.Drawing.Color.Empty
        Me.ppd.Visible = False
        '
        'btnPrintU
        '
        Me.btnPrintU.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintU.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(192, Byte))
        Me.btnPrintU.Location = New System.Drawing.Point(72, 496)
        Me.btnPrintU.Name = "btnPrintU"
        Me.btnPrintU.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintU.TabIndex = 50
        Me.btnPrintU.Text = "طباعة"
        '
        'btnPrintM
        '
        Me.btnPrintM.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintM.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(192, Byte))
        Me.btnPrintM.Location = New System.Drawing.Point(72, 496)
        Me.btnPrintM.Name = "btnPrintM"
        Me.btnPrintM.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintM.TabIndex = 51
        Me.btnPrintM.Text = "طباعة"
        '
        'btnPrintNr
        '
        Me.btnPrintNr.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintNr.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(192, Byte))
        Me.btnPrintNr.Location = New System.Drawing.Point(72, 496)
        Me.btnPrintNr.Name = "btnPrintNr"
        Me.btnPrintNr.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintNr.TabIndex = 52
        Me.btnPrintNr.Text = "طباعة"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(192, Byte))
        Me.btnClose.Location = New System.Drawing.Point(8, 496)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 24)
        Me.btnClose.TabIndex = 53
        Me.btnClose.Text = "اغلاق"
        '
        'dg
        '
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 112)
        Me.dg.Name = "dg"
        Me.dg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dg.Size = New System.Drawing.Size(768, 376)
        Me.dg.TabIndex = 54
        '
        'frmQPmt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(786, 543)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintNr)
        Me.Controls.Add(Me.btnPrintM)
        Me.Controls.Add(Me.btnPrintU)
        Me.Controls.Add(Me.btnPrintCus)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.gbCus)
        Me.Controls.Add(Me.gbDate)
        Me.Controls.Add(Me.gbNr)
        Me.Controls.Add(Me.gbUser)
        Me.Controls.Add(Me.lblNr)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblCus)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNumber)
        Me.Controls.Add(Me.btnUser)
        Me.Controls.Add(Me.btnCus)
        Me.Controls.Add(Me.btnDate)
        Me.Controls.Add(Me.lvRec)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmQPmt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استعلام سندات الصرف للسنة الحالية"
        Me.gbCus.ResumeLayout(False)
        Me.gbDate.ResumeLayout(False)
        Me.gbNr.ResumeLayout(False)
        Me.gbUser.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
