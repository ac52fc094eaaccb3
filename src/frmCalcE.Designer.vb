Partial Public Class frmCalcE
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblAmt4 As System.Windows.Forms.Label
    Friend WithEvents lblAmt3 As System.Windows.Forms.Label
    Friend WithEvents lblAmt2 As System.Windows.Forms.Label
    Friend WithEvents lblAmt1 As System.Windows.Forms.Label
    Friend WithEvents lblNo4 As System.Windows.Forms.Label
    Friend WithEvents lblNo1 As System.Windows.Forms.Label
    Friend WithEvents lblNo3 As System.Windows.Forms.Label
    Friend WithEvents lblNo2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCalcE))
        Me.btnCount = New System.Windows.Forms.Button
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDate4 = New System.Windows.Forms.Label
        Me.lblDate3 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblAmt4 = New System.Windows.Forms.Label
        Me.lblAmt3 = New System.Windows.Forms.Label
        Me.lblAmt2 = New System.Windows.Forms.Label
        Me.lblAmt1 = New System.Windows.Forms.Label
        Me.lblNo4 = New System.Windows.Forms.Label
        Me.lblNo1 = New System.Windows.Forms.Label
        Me.lblNo3 = New System.Windows.Forms.Label
        Me.lblNo2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPmt = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCount
        '
        Me.btnCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCount.ForeColor = System.Drawing.Color.Transparent
        Me.btnCount.Image = CType(resources.GetObject("btnCount.Image"), System.Drawing.Image)
        Me.btnCount.Location = New System.Drawing.Point(360, 32)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(64, 64)
        Me.btnCount.TabIndex = 3
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(160, 16)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtAmount.TabIndex = 0
        Me.txtAmount.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 24)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Total Amount"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDate4)
        Me.GroupBox1.Controls.Add(Me.lblDate3)
        Me.GroupBox1.Controls.Add(Me.lblDate2)
        Me.GroupBox1.Controls.Add(Me.lblDate1)
        Me.GroupBox1.Controls.Add(Me.lblAmt4)
        Me.GroupBox1.Controls.Add(Me.lblAmt3)
        Me.GroupBox1.Controls.Add(Me.lblAmt2)
        Me.GroupBox1.Controls.Add(Me.lblAmt1)
        Me.GroupBox1.Controls.Add(Me.lblNo4)
        Me.GroupBox1.Controls.Add(Me.lblNo1)
        Me.GroupBox1.Controls.Add(Me.lblNo3)
        Me.GroupBox1.Controls.Add(Me.lblNo2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 216)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'lblDate4
        '
        Me.lblDate4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate4.Location = New System.Drawing.Point(312, 168)
        Me.lblDate4.Name = "lblDate4"
        Me.lblDate4.Size = New System.Drawing.Size(128, 24)
        Me.lblDate4.TabIndex = 17
        Me.lblDate4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate3
        '
        Me.lblDate3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate3.Location = New System.Drawing.Point(312, 136)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(128, 24)
        Me.lblDate3.TabIndex = 16
        Me.lblDate3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate2
        '
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate2.Location = New System.Drawing.Point(312, 104)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(128, 24)
        Me.lblDate2.TabIndex = 15
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate1
        '
        Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate1.Location = New System.Drawing.Point(312, 72)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(128, 24)
        Me.lblDate1.TabIndex = 14
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmt4
        '
        Me.lblAmt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmt4.Location = New System.Drawing.Point(136, 168)
        Me.lblAmt4.Name = "lblAmt4"
        Me.lblAmt4.Size = New System.Drawing.Size(144, 24)
        Me.lblAmt4.TabIndex = 13
        Me.lblAmt4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmt3
        '
        Me.lblAmt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmt3.Location = New System.Drawing.Point(136, 136)
        Me.lblAmt3.Name = "lblAmt3"
        Me.lblAmt3.Size = New System.Drawing.Size(144, 24)
        Me.lblAmt3.TabIndex = 12
        Me.lblAmt3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmt2
        '
        Me.lblAmt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmt2.Location = New System.Drawing.Point(136, 104)
        Me.lblAmt2.Name = "lblAmt2"
        Me.lblAmt2.Size = New System.Drawing.Size(144, 24)
        Me.lblAmt2.TabIndex = 11
        Me.lblAmt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmt1
        '
        Me.lblAmt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmt1.Location = New System.Drawing.Point(136, 72)
        Me.lblAmt1.Name = "lblAmt1"
        Me.lblAmt1.Size = New System.Drawing.Size(144, 24)
        Me.lblAmt1.TabIndex = 10
        Me.lblAmt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNo4
        '
        Me.lblNo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo4.Location = New System.Drawing.Point(16, 168)
        Me.lblNo4.Name = "lblNo4"
        Me.lblNo4.Size = New System.Drawing.Size(88, 24)
        Me.lblNo4.TabIndex = 9
        Me.lblNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNo1
        '
        Me.lblNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo1.Location = New System.Drawing.Point(16, 72)
        Me.lblNo1.Name = "lblNo1"
        Me.lblNo1.Size = New System.Drawing.Size(88, 24)
        Me.lblNo1.TabIndex = 8
        Me.lblNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNo3
        '
        Me.lblNo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo3.Location = New System.Drawing.Point(16, 136)
        Me.lblNo3.Name = "lblNo3"
        Me.lblNo3.Size = New System.Drawing.Size(88, 24)
        Me.lblNo3.TabIndex = 7
        Me.lblNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNo2
        '
        Me.lblNo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo2.Location = New System.Drawing.Point(16, 104)
        Me.lblNo2.Name = "lblNo2"
        Me.lblNo2.Size = New System.Drawing.Size(88, 24)
        Me.lblNo2.TabIndex = 6
        Me.lblNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(312, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Payment Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(136, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(16, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Payment Nr."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(160, 80)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpDate.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 24)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "1st Payment Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPmt
        '
        Me.cboPmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPmt.Items.AddRange(New Object() {"2 Payments ", "3 Payments ", "4 Payments "})
        Me.cboPmt.Location = New System.Drawing.Point(160, 48)
        Me.cboPmt.Name = "cboPmt"
        Me.cboPmt.Size = New System.Drawing.Size(120, 21)
        Me.cboPmt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Number of Payments"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCalcE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(504, 379)
        Me.Controls.Add(Me.btnCount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboPmt)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCalcE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payments Calc."
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
