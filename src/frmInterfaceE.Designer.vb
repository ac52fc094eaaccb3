<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterfaceE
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
        Me.btnQRec = New System.Windows.Forms.Button
        Me.btnQPmt = New System.Windows.Forms.Button
        Me.btnQuickSearch = New System.Windows.Forms.Button
        Me.btnAcc = New System.Windows.Forms.Button
        Me.btnAddressBook = New System.Windows.Forms.Button
        Me.btnArchive = New System.Windows.Forms.Button
        Me.btnCalc = New System.Windows.Forms.Button
        Me.btnQDetailed = New System.Windows.Forms.Button
        Me.btnQDetailedPmt = New System.Windows.Forms.Button
        Me.btnEditRec = New System.Windows.Forms.Button
        Me.btnEditPmt = New System.Windows.Forms.Button
        Me.btnActivate = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnQRec
        '
        Me.btnQRec.Location = New System.Drawing.Point(20, 20)
        Me.btnQRec.Name = "btnQRec"
        Me.btnQRec.Size = New System.Drawing.Size(180, 40)
        Me.btnQRec.TabIndex = 0
        Me.btnQRec.Text = "Receipts Query"
        '
        'btnQPmt
        '
        Me.btnQPmt.Location = New System.Drawing.Point(220, 20)
        Me.btnQPmt.Name = "btnQPmt"
        Me.btnQPmt.Size = New System.Drawing.Size(180, 40)
        Me.btnQPmt.TabIndex = 1
        Me.btnQPmt.Text = "Payments Query"
        '
        'btnQuickSearch
        '
        Me.btnQuickSearch.Location = New System.Drawing.Point(420, 20)
        Me.btnQuickSearch.Name = "btnQuickSearch"
        Me.btnQuickSearch.Size = New System.Drawing.Size(180, 40)
        Me.btnQuickSearch.TabIndex = 2
        Me.btnQuickSearch.Text = "Quick Search"
        '
        'btnAcc
        '
        Me.btnAcc.Location = New System.Drawing.Point(20, 70)
        Me.btnAcc.Name = "btnAcc"
        Me.btnAcc.Size = New System.Drawing.Size(180, 40)
        Me.btnAcc.TabIndex = 3
        Me.btnAcc.Text = "Customer Statement"
        '
        'btnAddressBook
        '
        Me.btnAddressBook.Location = New System.Drawing.Point(220, 70)
        Me.btnAddressBook.Name = "btnAddressBook"
        Me.btnAddressBook.Size = New System.Drawing.Size(180, 40)
        Me.btnAddressBook.TabIndex = 4
        Me.btnAddressBook.Text = "Address Book"
        '
        'btnArchive
        '
        Me.btnArchive.Location = New System.Drawing.Point(420, 70)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(180, 40)
        Me.btnArchive.TabIndex = 5
        Me.btnArchive.Text = "Archive"
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(20, 120)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(180, 40)
        Me.btnCalc.TabIndex = 6
        Me.btnCalc.Text = "Payment Calculator"
        '
        'btnQDetailed
        '
        Me.btnQDetailed.Location = New System.Drawing.Point(220, 120)
        Me.btnQDetailed.Name = "btnQDetailed"
        Me.btnQDetailed.Size = New System.Drawing.Size(180, 40)
        Me.btnQDetailed.TabIndex = 7
        Me.btnQDetailed.Text = "Detailed Receipts"
        '
        'btnQDetailedPmt
        '
        Me.btnQDetailedPmt.Location = New System.Drawing.Point(420, 120)
        Me.btnQDetailedPmt.Name = "btnQDetailedPmt"
        Me.btnQDetailedPmt.Size = New System.Drawing.Size(180, 40)
        Me.btnQDetailedPmt.TabIndex = 8
        Me.btnQDetailedPmt.Text = "Detailed Payments"
        '
        'btnEditRec
        '
        Me.btnEditRec.Location = New System.Drawing.Point(20, 170)
        Me.btnEditRec.Name = "btnEditRec"
        Me.btnEditRec.Size = New System.Drawing.Size(180, 40)
        Me.btnEditRec.TabIndex = 9
        Me.btnEditRec.Text = "Edit Receipt"
        '
        'btnEditPmt
        '
        Me.btnEditPmt.Location = New System.Drawing.Point(220, 170)
        Me.btnEditPmt.Name = "btnEditPmt"
        Me.btnEditPmt.Size = New System.Drawing.Size(180, 40)
        Me.btnEditPmt.TabIndex = 10
        Me.btnEditPmt.Text = "Edit Payment"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(420, 170)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(180, 40)
        Me.btnActivate.TabIndex = 11
        Me.btnActivate.Text = "Activation"
        '
        'frmInterfaceE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(620, 230)
        Me.Controls.Add(Me.btnQRec)
        Me.Controls.Add(Me.btnQPmt)
        Me.Controls.Add(Me.btnQuickSearch)
        Me.Controls.Add(Me.btnAcc)
        Me.Controls.Add(Me.btnAddressBook)
        Me.Controls.Add(Me.btnArchive)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.btnQDetailed)
        Me.Controls.Add(Me.btnQDetailedPmt)
        Me.Controls.Add(Me.btnEditRec)
        Me.Controls.Add(Me.btnEditPmt)
        Me.Controls.Add(Me.btnActivate)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Name = "frmInterfaceE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vouchers Version 2.0"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnQRec As System.Windows.Forms.Button
    Friend WithEvents btnQPmt As System.Windows.Forms.Button
    Friend WithEvents btnQuickSearch As System.Windows.Forms.Button
    Friend WithEvents btnAcc As System.Windows.Forms.Button
    Friend WithEvents btnAddressBook As System.Windows.Forms.Button
    Friend WithEvents btnArchive As System.Windows.Forms.Button
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents btnQDetailed As System.Windows.Forms.Button
    Friend WithEvents btnQDetailedPmt As System.Windows.Forms.Button
    Friend WithEvents btnEditRec As System.Windows.Forms.Button
    Friend WithEvents btnEditPmt As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button

End Class
