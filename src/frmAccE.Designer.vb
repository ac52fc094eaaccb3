Partial Public Class frmAccE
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents lvRec As System.Windows.Forms.ListView
    Friend WithEvents lblTPmt As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTRec As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAccE))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblD = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblNo = New System.Windows.Forms.Label
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.lvRec = New System.Windows.Forms.ListView
        Me.lblTPmt = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTRec = New System.Windows.Forms.Label
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblD)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.lblNo)
        Me.GroupBox1.Controls.Add(Me.cboName)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 112)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(400, 64)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(64, 40)
        Me.btnPrint.TabIndex = 185
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 24)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Customer No."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblD
        '
        Me.lblD.BackColor = System.Drawing.Color.Lavender
        Me.lblD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblD.ForeColor = System.Drawing.Color.Black
        Me.lblD.Location = New System.Drawing.Point(8, 24)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(104, 24)
        Me.lblD.TabIndex = 182
        Me.lblD.Text = "Customer Name"
        Me.lblD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(400, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 40)
        Me.Button1.TabIndex = 2
        '
        'lblNo
        '
        Me.lblNo.BackColor = System.Drawing.Color.White
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNo.Location = New System.Drawing.Point(120, 64)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(112, 24)
        Me.lblNo.TabIndex = 1
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(120, 24)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(248, 21)
        Me.cboName.TabIndex = 0
        '
        'lvRec
        '
        Me.lvRec.AllowColumnReorder = True
        Me.lvRec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvRec.FullRowSelect = True
        Me.lvRec.GridLines = True
        Me.lvRec.Location = New System.Drawing.Point(9, 128)
        Me.lvRec.Name = "lvRec"
        Me.lvRec.Size = New System.Drawing.Size(480, 328)
        Me.lvRec.TabIndex = 28
        Me.lvRec.View = System.Windows.Forms.View.Details
        '
        'lblTPmt
        '
        Me.lblTPmt.BackColor = System.Drawing.Color.White
        Me.lblTPmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTPmt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTPmt.Location = New System.Drawing.Point(216, 496)
        Me.lblTPmt.Name = "lblTPmt"
        Me.lblTPmt.Size = New System.Drawing.Size(272, 24)
        Me.lblTPmt.TabIndex = 191
        Me.lblTPmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Lavender
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 496)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 24)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "P.V. Total Amount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Lavender
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 464)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 24)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "R.V. Total Amount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTRec
        '
        Me.lblTRec.BackColor = System.Drawing.Color.White
        Me.lblTRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTRec.Location = New System.Drawing.Point(216, 464)
        Me.lblTRec.Name = "lblTRec"
        Me.lblTRec.Size = New System.Drawing.Size(272, 24)
        Me.lblTRec.TabIndex = 188
        Me.lblTRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ppd
        '
        Me.ppd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd.Document = Me.pd
        Me.ppd.Enabled = True
        Me.ppd.Icon = CType(resources.GetObject("ppd.Icon"), System.Drawing.Icon)
        Me.ppd.Location = New System.Drawing.Point(22, 22)
        Me.ppd.MinimumSize = New System.Drawing.Size(375, 250)
        Me.ppd.Name = "ppd"
        Me.ppd.TransparencyKey = System.Drawing.Color.Empty
        Me.ppd.Visible = False
        '
        'frmAccE
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(498, 527)
        Me.Controls.Add(Me.lblTPmt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTRec)
        Me.Controls.Add(Me.lvRec)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAccE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Account"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
