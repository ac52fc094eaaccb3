Partial Class frmQPmtE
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
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblCus As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnNumber As System.Windows.Forms.Button
    Friend WithEvents btnUser As System.Windows.Forms.Button
    Friend WithEvents btnCus As System.Windows.Forms.Button
    Friend WithEvents btnDate As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQPmtE))
        Me.lblNr = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblCus = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.btnNumber = New System.Windows.Forms.Button
        Me.btnUser = New System.Windows.Forms.Button
        Me.btnCus = New System.Windows.Forms.Button
        Me.btnDate = New System.Windows.Forms.Button
        Me.gbCus = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCus = New System.Windows.Forms.ComboBox
        Me.gbDate = New System.Windows.Forms.GroupBox
        Me.lblM = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.gbNr = New System.Windows.Forms.GroupBox
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.btnNr = New System.Windows.Forms.Button
        Me.gbUser = New System.Windows.Forms.GroupBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.cboUser = New System.Windows.Forms.ComboBox
        Me.lvRec = New System.Windows.Forms.ListView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblNo = New System.Windows.Forms.Label
        Me.btnPrintCus = New System.Windows.Forms.Button
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog
        Me.pdCus = New System.Drawing.Printing.PrintDocument
        Me.btnPrintU = New System.Windows.Forms.Button
        Me.pdUser = New System.Drawing.Printing.PrintDocument
        Me.pdMonth = New System.Drawing.Printing.PrintDocument
        Me.btnPrintM = New System.Windows.Forms.Button
        Me.btnPrintNr = New System.Windows.Forms.Button
        Me.pdNr = New System.Drawing.Printing.PrintDocument
        Me.btnClose = New System.Windows.Forms.Button
        Me.dg = New System.Windows.Forms.DataGrid
        Me.gbCus.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.gbNr.SuspendLayout()
        Me.gbUser.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNr
        '
        Me.lblNr.Location = New System.Drawing.Point(352, 72)
        Me.lblNr.Name = "lblNr"
        Me.lblNr.Size = New System.Drawing.Size(112, 16)
        Me.lblNr.TabIndex = 32
        Me.lblNr.Text = "Search By Number"
        Me.lblNr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(120, 72)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 16)
        Me.lblUser.TabIndex = 31
        Me.lblUser.Text = "Search By User"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCus
        '
        Me.lblCus.Location = New System.Drawing.Point(8, 72)
        Me.lblCus.Name = "lblCus"
        Me.lblCus.Size = New System.Drawing.Size(112, 16)
        Me.lblCus.TabIndex = 30
        Me.lblCus.Text = "Search By Customer"
        Me.lblCus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(240, 72)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(112, 16)
        Me.lblDate.TabIndex = 29
        Me.lblDate.Text = "Search By Month"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnNumber
        '
        Me.btnNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumber.Font = New System.Drawing.Font("Times New Roman", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNumber.Location = New System.Drawing.Point(352, 16)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(112, 56)
        Me.btnNumber.TabIndex = 28
        Me.btnNumber.Text = "1234"
        '
        'btnUser
        '
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Image = CType(resources.GetObject("btnUser.Image"), System.Drawing.Image)
        Me.btnUser.Location = New System.Drawing.Point(120, 16)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(120, 56)
        Me.btnUser.TabIndex = 27
        '
        'btnCus
        '
        Me.btnCus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCus.Image = CType(resources.GetObject("btnCus.Image"), System.Drawing.Image)
        Me.btnCus.Location = New System.Drawing.Point(8, 16)
        Me.btnCus.Name = "btnCus"
        Me.btnCus.Size = New System.Drawing.Size(112, 56)
        Me.btnCus.TabIndex = 26
        '
        'btnDate
        '
        Me.btnDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDate.Image = CType(resources.GetObject("btnDate.Image"), System.Drawing.Image)
        Me.btnDate.Location = New System.Drawing.Point(240, 16)
        Me.btnDate.Name = "btnDate"
        Me.btnDate.Size = New System.Drawing.Size(112, 56)
        Me.btnDate.TabIndex = 25
        '
        'gbCus
        '
        Me.gbCus.Controls.Add(Me.Label7)
        Me.gbCus.Controls.Add(Me.cboCus)
        Me.gbCus.Location = New System.Drawing.Point(472, 8)
        Me.gbCus.Name = "gbCus"
        Me.gbCus.Size = New System.Drawing.Size(296, 72)
        Me.gbCus.TabIndex = 40
        Me.gbCus.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(256, 24)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Select Customer Name"
        '
        'cboCus
        '
        Me.cboCus.Location = New System.Drawing.Point(8, 40)
        Me.cboCus.Name = "cboCus"
        Me.cboCus.Size = New System.Drawing.Size(256, 21)
        Me.cboCus.TabIndex = 12
        '
        'gbDate
        '
        Me.gbDate.Controls.Add(Me.lblM)
        Me.gbDate.Controls.Add(Me.cboMonth)
        Me.gbDate.Controls.Add(Me.Label10)
        Me.gbDate.Location = New System.Drawing.Point(472, 8)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(296, 72)
        Me.gbDate.TabIndex = 41
        Me.gbDate.TabStop = False
        Me.gbDate.Visible = False
        '
        'lblM
        '
        Me.lblM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblM.ForeColor = System.Drawing.Color.Blue
        Me.lblM.Location = New System.Drawing.Point(136, 40)
        Me.lblM.Name = "lblM"
        Me.lblM.Size = New System.Drawing.Size(128, 16)
        Me.lblM.TabIndex = 26
        Me.lblM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboMonth.Location = New System.Drawing.Point(8, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboMonth.Size = New System.Drawing.Size(104, 21)
        Me.cboMonth.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Select Month"
        '
        'gbNr
        '
        Me.gbNr.Controls.Add(Me.txtTo)
        Me.gbNr.Controls.Add(Me.Label6)
        Me.gbNr.Controls.Add(Me.Label5)
        Me.gbNr.Controls.Add(Me.Label3)
        Me.gbNr.Controls.Add(Me.txtFrom)
        Me.gbNr.Controls.Add(Me.btnNr)
        Me.gbNr.Location = New System.Drawing.Point(472, 8)
        Me.gbNr.Name = "gbNr"
        Me.gbNr.Size = New System.Drawing.Size(296, 72)
        Me.gbNr.TabIndex = 39
        Me.gbNr.TabStop = False
        Me.gbNr.Visible = False
        '
        'txtTo
        '
        Me.txtTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTo.Location = New System.Drawing.Point(144, 40)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(72, 23)
        Me.txtTo.TabIndex = 20
        Me.txtTo.Text = ""
        Me.txtTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(120, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "To"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "From"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Vouchers Numbers"
        '
        'txtFrom
        '
        Me.txtFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFrom.Location = New System.Drawing.Point(40, 40)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(72, 23)
        Me.txtFrom.TabIndex = 19
        Me.txtFrom.Text = ""
        Me.txtFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNr
        '
        Me.btnNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNr.ForeColor = System.Drawing.Color.Transparent
        Me.btnNr.Image = CType(resources.GetObject("btnNr.Image"), System.Drawing.Image)
        Me.btnNr.Location = New System.Drawing.Point(232, 24)
        Me.btnNr.Name = "btnNr"
        Me.btnNr.Size = New System.Drawing.Size(48, 32)
        Me.btnNr.TabIndex = 8
        '
        'gbUser
        '
        Me.gbUser.Controls.Add(Me.lblStat)
        Me.gbUser.Controls.Add(Me.cboUser)
        Me.gbUser.Location = New System.Drawing.Point(472, 8)
        Me.gbUser.Name = "gbUser"
        Me.gbUser.Size = New System.Drawing.Size(296, 72)
        Me.gbUser.TabIndex = 38
        Me.gbUser.TabStop = False
        Me.gbUser.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(8, 16)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(256, 24)
        Me.lblStat.TabIndex = 17
        Me.lblStat.Text = "Select User"
        '
        'cboUser
        '
        Me.cboUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUser.Location = New System.Drawing.Point(8, 40)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(128, 21)
        Me.cboUser.TabIndex = 11
        '
        'lvRec
        '
        Me.lvRec.AllowColumnReorder = True
        Me.lvRec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvRec.FullRowSelect = True
        Me.lvRec.GridLines = True
        Me.lvRec.Location = New System.Drawing.Point(32, 344)
        Me.lvRec.Name = "lvRec"
        Me.lvRec.Size = New System.Drawing.Size(111, 136)
        Me.lvRec.TabIndex = 42
        Me.lvRec.View = System.Windows.Forms.View.Details
        Me.lvRec.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Location = New System.Drawing.Point(-16, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(824, 4)
        Me.Panel1.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 496)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 24)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Vouchers Count"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCount.Location = New System.Drawing.Point(136, 496)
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
        Me.Label1.Location = New System.Drawing.Point(280, 496)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 24)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Total Amount"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.White
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(408, 496)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(176, 24)
        Me.lblTotal.TabIndex = 44
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNo
        '
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Location = New System.Drawing.Point(680, 184)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(80, 24)
        Me.lblNo.TabIndex = 48
        '
        'btnPrintCus
        '
        Me.btnPrintCus.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintCus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintCus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintCus.Location = New System.Drawing.Point(616, 496)
        Me.btnPrintCus.Name = "btnPrintCus"
        Me.btnPrintCus.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintCus.TabIndex = 49
        Me.btnPrintCus.Text = "Print"
        '
        'ppd
        '
        Me.ppd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd.Document = Me.pdCus
        Me.ppd.Enabled = True
        Me.ppd.Icon = CType(resources.GetObject("ppd.Icon"), System.Drawing.Icon)
        Me.ppd.Location = New System.Drawing.Point(88, 88)
        Me.ppd.MinimumSize = New System.Drawing.Size(375, 250)
        Me.ppd.Name = "ppd"
        Me.ppd.TransparencyKey = System.Drawing.Color.Empty
        Me.ppd.Visible = False
        '
        'btnPrintU
        '
        Me.btnPrintU.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintU.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintU.Location = New System.Drawing.Point(616, 496)
        Me.btnPrintU.Name = "btnPrintU"
        Me.btnPrintU.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintU.TabIndex = 50
        Me.btnPrintU.Text = "Print"
        '
        'btnPrintM
        '
        Me.btnPrintM.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintM.Location = New System.Drawing.Point(616, 496)
        Me.btnPrintM.Name = "btnPrintM"
        Me.btnPrintM.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintM.TabIndex = 51
        Me.btnPrintM.Text = "Print"
        '
        'btnPrintNr
        '
        Me.btnPrintNr.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintNr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrintNr.Location = New System.Drawing.Point(616, 496)
        Me.btnPrintNr.Name = "btnPrintNr"
        Me.btnPrintNr.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintNr.TabIndex = 52
        Me.btnPrintNr.Text = "Print"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(712, 496)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 24)
        Me.btnClose.TabIndex = 55
        Me.btnClose.Text = "Close"
        '
        'dg
        '
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 112)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(768, 368)
        Me.dg.TabIndex = 56
        '
        'frmQPmtE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(786, 543)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintNr)
        Me.Controls.Add(Me.btnPrintM)
        Me.Controls.Add(Me.btnPrintU)
        Me.Controls.Add(Me.btnPrintCus)
        Me.Controls.Add(Me.lvRec)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbCus)
        Me.Controls.Add(Me.gbDate)
        Me.Controls.Add(Me.gbNr)
        Me.Controls.Add(Me.gbUser)
        Me.Controls.Add(Me.lblNr)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblCus)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnNumber)
        Me.Controls.Add(Me.btnUser)
        Me.Controls.Add(Me.btnCus)
        Me.Controls.Add(Me.btnDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmQPmtE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Vouchers Query For Current Year"
        Me.gbCus.ResumeLayout(False)
        Me.gbDate.ResumeLayout(False)
        Me.gbNr.ResumeLayout(False)
        Me.gbUser.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbCus As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCus As System.Windows.Forms.ComboBox
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents lblM As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gbNr As System.Windows.Forms.GroupBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents btnNr As System.Windows.Forms.Button
    Friend WithEvents gbUser As System.Windows.Forms.GroupBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents lvRec As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents btnPrintCus As System.Windows.Forms.Button
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdCus As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintU As System.Windows.Forms.Button
    Friend WithEvents pdUser As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdMonth As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintM As System.Windows.Forms.Button
    Friend WithEvents btnPrintNr As System.Windows.Forms.Button
    Friend WithEvents pdNr As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGrid
End Class
