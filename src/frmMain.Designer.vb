Option Strict Off
Option Explicit On
Partial Class frmMain
#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.m = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mCus = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mRec = New System.Windows.Forms.MenuItem
        Me.mRecMulti = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mPmt = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mExit = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mEditRec = New System.Windows.Forms.MenuItem
        Me.mTools = New System.Windows.Forms.MenuItem
        Me.mSB = New System.Windows.Forms.MenuItem
        Me.mPanel = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnEdit = New System.Windows.Forms.Button
        Me.SB = New System.Windows.Forms.StatusBar
        Me.sbCo = New System.Windows.Forms.StatusBarPanel
        Me.sbDate = New System.Windows.Forms.StatusBarPanel
        Me.sbUser = New System.Windows.Forms.StatusBarPanel
        Me.mCalcPmt = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        CType(Me.sbCo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm
        '
        Me.m.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.mTools})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mCus, Me.MenuItem6, Me.mRec, Me.mRecMulti, Me.MenuItem2, Me.mPmt, Me.MenuItem4, Me.mExit})
        Me.MenuItem1.Text = "الرئيسية"
        '
        'mCus
        '
        Me.mCus.Index = 0
        Me.mCus.Text = "اضافة عميل "
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "-"
        '
        'mRec
        '
        Me.mRec.Index = 2
        Me.mRec.Text = "سند قبض قياسي"
        '
        'mRecMulti
        '
        Me.mRecMulti.Index = 3
        Me.mRecMulti.Text = "سند قبض متعدد"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'mPmt
        '
        Me.mPmt.Index = 5
        Me.mPmt.Text = "سند صرف قياسي"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "سند صرف متعدد"
        '
        'mExit
        '
        Me.mExit.Index = 7
        Me.mExit.Text = "خروج"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mEditRec})
        Me.MenuItem5.Text = "تعديل"
        '
        'mEditRec
        '
        Me.mEditRec.Index = 0
        Me.mEditRec.Text = "تعديل سند قبض"
        '
        'mTools
        '
        Me.mTools.Index = 2
        Me.mTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mSB, Me.mPanel, Me.mCalcPmt})
        Me.mTools.Text = "ادوات"
        '
        'mSB
        '
        Me.mSB.Index = 0
        Me.mSB.Text = "شريط الحالة"
        '
        'mPanel
        '
        Me.mPanel.Index = 1
        Me.mPanel.Text = "لوحة الاختصارات"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.btnEdit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(696, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(104, 465)
        Me.Panel1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(8, 272)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 64)
        Me.Button2.TabIndex = 169
        Me.Button2.Text = "Button2"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(8, 184)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 64)
        Me.Button1.TabIndex = 168
        Me.Button1.Text = "Button1"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(24, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "تعديل"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Transparent
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(24, 24)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(56, 64)
        Me.btnEdit.TabIndex = 166
        Me.btnEdit.TabStop = False
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'SB
        '
        Me.SB.Location = New System.Drawing.Point(0, 449)
        Me.SB.Name = "SB"
        Me.SB.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbCo, Me.sbDate, Me.sbUser})
        Me.SB.ShowPanels = True
        Me.SB.Size = New System.Drawing.Size(696, 16)
        Me.SB.TabIndex = 3
        '
        'sbCo
        '
        Me.sbCo.Text = "مؤسسة المثال للبرمجيات"
        Me.sbCo.Width = 270
        '
        'sbDate
        '
        Me.sbDate.Text = "04/04/2012"
        Me.sbDate.Width = 120
        '
        'sbUser
        '
        Me.sbUser.Text = "User: Admin"
        Me.sbUser.Width = 130
        '
        'mCalcPmt
        '
        Me.mCalcPmt.Index = 2
        Me.mCalcPmt.Text = "احتساب الدفعات"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 465)
        Me.Controls.Add(Me.SB)
        Me.Controls.Add(Me.Panel1)
        Me.IsMdiContainer = True
        Me.Menu = Me.m
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "برنامج سند  الاصدارة 2.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.sbCo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents m As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mRec As System.Windows.Forms.MenuItem
    Friend WithEvents mRecMulti As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sbDate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbUser As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbCo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SB As System.Windows.Forms.StatusBar
    Friend WithEvents mTools As System.Windows.Forms.MenuItem
    Friend WithEvents mSB As System.Windows.Forms.MenuItem
    Friend WithEvents mCus As System.Windows.Forms.MenuItem
    Friend WithEvents mPanel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mEditRec As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mExit As System.Windows.Forms.MenuItem
    Friend WithEvents mPmt As System.Windows.Forms.MenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents mCalcPmt As System.Windows.Forms.MenuItem

#End Region
End Class
