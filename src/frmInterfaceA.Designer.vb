<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterfaceA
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
        Me.btnMain = New System.Windows.Forms.Button
        Me.btnQRec = New System.Windows.Forms.Button
        Me.btnQPmt = New System.Windows.Forms.Button
        Me.btnQuickSearch = New System.Windows.Forms.Button
        Me.btnAcc = New System.Windows.Forms.Button
        Me.btnListAll = New System.Windows.Forms.Button
        Me.btnAddressBook = New System.Windows.Forms.Button
        Me.btnArchive = New System.Windows.Forms.Button
        Me.btnCalc = New System.Windows.Forms.Button
        Me.btnEditRec = New System.Windows.Forms.Button
        Me.btnEditPmt = New System.Windows.Forms.Button
        Me.btnActivate = New System.Windows.Forms.Button
        Me.btnEnglish = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnMain
        '
        Me.btnMain.Location = New System.Drawing.Point(420, 20)
        Me.btnMain.Name = "btnMain"
        Me.btnMain.Size = New System.Drawing.Size(180, 40)
        Me.btnMain.TabIndex = 0
        Me.btnMain.Text = "ادخال السندات"
        '
        'btnQRec
        '
        Me.btnQRec.Location = New System.Drawing.Point(220, 20)
        Me.btnQRec.Name = "btnQRec"
        Me.btnQRec.Size = New System.Drawing.Size(180, 40)
        Me.btnQRec.TabIndex = 1
        Me.btnQRec.Text = "استعلام سندات القبض"
        '
        'btnQPmt
        '
        Me.btnQPmt.Location = New System.Drawing.Point(20, 20)
        Me.btnQPmt.Name = "btnQPmt"
        Me.btnQPmt.Size = New System.Drawing.Size(180, 40)
        Me.btnQPmt.TabIndex = 2
        Me.btnQPmt.Text = "استعلام سندات الصرف"
        '
        'btnQuickSearch
        '
        Me.btnQuickSearch.Location = New System.Drawing.Point(420, 70)
        Me.btnQuickSearch.Name = "btnQuickSearch"
        Me.btnQuickSearch.Size = New System.Drawing.Size(180, 40)
        Me.btnQuickSearch.TabIndex = 3
        Me.btnQuickSearch.Text = "بحث سريع"
        '
        'btnAcc
        '
        Me.btnAcc.Location = New System.Drawing.Point(220, 70)
        Me.btnAcc.Name = "btnAcc"
        Me.btnAcc.Size = New System.Drawing.Size(180, 40)
        Me.btnAcc.TabIndex = 4
        Me.btnAcc.Text = "كشف حساب عميل"
        '
        'btnListAll
        '
        Me.btnListAll.Location = New System.Drawing.Point(20, 70)
        Me.btnListAll.Name = "btnListAll"
        Me.btnListAll.Size = New System.Drawing.Size(180, 40)
        Me.btnListAll.TabIndex = 5
        Me.btnListAll.Text = "جميع السندات"
        '
        'btnAddressBook
        '
        Me.btnAddressBook.Location = New System.Drawing.Point(420, 120)
        Me.btnAddressBook.Name = "btnAddressBook"
        Me.btnAddressBook.Size = New System.Drawing.Size(180, 40)
        Me.btnAddressBook.TabIndex = 6
        Me.btnAddressBook.Text = "دفتر العناوين"
        '
        'btnArchive
        '
        Me.btnArchive.Location = New System.Drawing.Point(220, 120)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(180, 40)
        Me.btnArchive.TabIndex = 7
        Me.btnArchive.Text = "الارشيف"
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(20, 120)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(180, 40)
        Me.btnCalc.TabIndex = 8
        Me.btnCalc.Text = "احتساب الدفعات"
        '
        'btnEditRec
        '
        Me.btnEditRec.Location = New System.Drawing.Point(420, 170)
        Me.btnEditRec.Name = "btnEditRec"
        Me.btnEditRec.Size = New System.Drawing.Size(180, 40)
        Me.btnEditRec.TabIndex = 9
        Me.btnEditRec.Text = "تعديل سند قبض"
        '
        'btnEditPmt
        '
        Me.btnEditPmt.Location = New System.Drawing.Point(220, 170)
        Me.btnEditPmt.Name = "btnEditPmt"
        Me.btnEditPmt.Size = New System.Drawing.Size(180, 40)
        Me.btnEditPmt.TabIndex = 10
        Me.btnEditPmt.Text = "تعديل سند صرف"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(20, 170)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(180, 40)
        Me.btnActivate.TabIndex = 11
        Me.btnActivate.Text = "تفعيل البرنامج"
        '
        'btnEnglish
        '
        Me.btnEnglish.Location = New System.Drawing.Point(420, 220)
        Me.btnEnglish.Name = "btnEnglish"
        Me.btnEnglish.Size = New System.Drawing.Size(180, 40)
        Me.btnEnglish.TabIndex = 12
        Me.btnEnglish.Text = "English"
        '
        'frmInterfaceA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(620, 280)
        Me.Controls.Add(Me.btnMain)
        Me.Controls.Add(Me.btnQRec)
        Me.Controls.Add(Me.btnQPmt)
        Me.Controls.Add(Me.btnQuickSearch)
        Me.Controls.Add(Me.btnAcc)
        Me.Controls.Add(Me.btnListAll)
        Me.Controls.Add(Me.btnAddressBook)
        Me.Controls.Add(Me.btnArchive)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.btnEditRec)
        Me.Controls.Add(Me.btnEditPmt)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnEnglish)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Name = "frmInterfaceA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "برنامج سند  الاصدارة 2.0"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnMain As System.Windows.Forms.Button
    Friend WithEvents btnQRec As System.Windows.Forms.Button
    Friend WithEvents btnQPmt As System.Windows.Forms.Button
    Friend WithEvents btnQuickSearch As System.Windows.Forms.Button
    Friend WithEvents btnAcc As System.Windows.Forms.Button
    Friend WithEvents btnListAll As System.Windows.Forms.Button
    Friend WithEvents btnAddressBook As System.Windows.Forms.Button
    Friend WithEvents btnArchive As System.Windows.Forms.Button
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents btnEditRec As System.Windows.Forms.Button
    Friend WithEvents btnEditPmt As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents btnEnglish As System.Windows.Forms.Button

End Class
