Partial Public Class frmRec
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent runs right after the base constructor, so every control below exists
    ''' before any event handler can touch it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Frees the designer's component container only on an explicit Dispose, not during
    ''' finalization. The base call runs even when components is Nothing, so the form's own controls
    ''' are still released.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the form has no container-tracked components, so the null
        ' check must stay ahead of the call.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.gbCus = New System.Windows.Forms.GroupBox
        Me.lblNameC = New System.Windows.Forms.Label
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.lblNo = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.lblRec = New System.Windows.Forms.Label
        Me.cboRec = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblMethod = New System.Windows.Forms.Label
        Me.cboMethod = New System.Windows.Forms.ComboBox
        Me.lblChq = New System.Windows.Forms.Label
        Me.txtChq = New System.Windows.Forms.TextBox
        Me.lblChqDate = New System.Windows.Forms.Label
        Me.txtChqDate = New System.Windows.Forms.TextBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.lblFor = New System.Windows.Forms.Label
        Me.txtFor = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.gbCustomer = New System.Windows.Forms.GroupBox
        Me.dgCus = New System.Windows.Forms.DataGrid
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblCell = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblAdd = New System.Windows.Forms.Label
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.btnUpdateCus = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnCloseCus = New System.Windows.Forms.Button
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.DsRecA1 = New Zalvobex.dsRecE
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog
        CType(Me.dgCus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCus.SuspendLayout()
        Me.gbCustomer.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCus
        '
        Me.gbCus.Controls.Add(Me.lblNameC)
        Me.gbCus.Controls.Add(Me.cboName)
        Me.gbCus.Controls.Add(Me.lblNo)
        Me.gbCus.Controls.Add(Me.btnFind)
        Me.gbCus.Location = New System.Drawing.Point(10, 5)
        Me.gbCus.Name = "gbCus"
        Me.gbCus.Size = New System.Drawing.Size(620, 55)
        Me.gbCus.Text = "العميل"
        '
        'lblNameC
        '
        Me.lblNameC.Location = New System.Drawing.Point(530, 22)
        Me.lblNameC.Name = "lblNameC"
        Me.lblNameC.Size = New System.Drawing.Size(80, 20)
        Me.lblNameC.Text = "اسم العميل"
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(250, 20)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(270, 21)
        '
        'lblNo
        '
        Me.lblNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNo.Location = New System.Drawing.Point(170, 22)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(70, 20)
        Me.lblNo.Text = ""
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(20, 18)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(130, 25)
        Me.btnFind.Text = "عميل جديد"
        '
        'lblRec
        '
        Me.lblRec.Location = New System.Drawing.Point(540, 72)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(80, 20)
        Me.lblRec.Text = "رقم السند"
        '
        'cboRec
        '
        Me.cboRec.Location = New System.Drawing.Point(400, 70)
        Me.cboRec.Name = "cboRec"
        Me.cboRec.Size = New System.Drawing.Size(130, 21)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(300, 72)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 20)
        Me.lblDate.Text = "التاريخ"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(170, 70)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(120, 21)
        Me.txtDate.Text = ""
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(20, 72)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(140, 20)
        Me.lblUser.Text = ""
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(540, 102)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 20)
        Me.lblAmount.Text = "المبلغ"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(400, 100)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(130, 21)
        Me.txtAmount.Text = ""
        '
        'lblMethod
        '
        Me.lblMethod.Location = New System.Drawing.Point(300, 102)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(80, 20)
        Me.lblMethod.Text = "طريقة الدفع"
        '
        'cboMethod
        '
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.Location = New System.Drawing.Point(170, 100)
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.Size = New System.Drawing.Size(120, 21)
        '
        'lblChq
        '
        Me.lblChq.Location = New System.Drawing.Point(540, 132)
        Me.lblChq.Name = "lblChq"
        Me.lblChq.Size = New System.Drawing.Size(80, 20)
        Me.lblChq.Text = "رقم الشيك"
        '
        'txtChq
        '
        Me.txtChq.Location = New System.Drawing.Point(400, 130)
        Me.txtChq.Name = "txtChq"
        Me.txtChq.Size = New System.Drawing.Size(130, 21)
        Me.txtChq.Text = ""
        '
        'lblChqDate
        '
        Me.lblChqDate.Location = New System.Drawing.Point(300, 132)
        Me.lblChqDate.Name = "lblChqDate"
        Me.lblChqDate.Size = New System.Drawing.Size(80, 20)
        Me.lblChqDate.Text = "تاريخ الشيك"
        '
        'txtChqDate
        '
        Me.txtChqDate.Location = New System.Drawing.Point(170, 130)
        Me.txtChqDate.Name = "txtChqDate"
        Me.txtChqDate.Size = New System.Drawing.Size(120, 21)
        Me.txtChqDate.Text = ""
        '
        'lblBank
        '
        Me.lblBank.Location = New System.Drawing.Point(540, 162)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(80, 20)
        Me.lblBank.Text = "البنك"
        '
        'txtBank
        '
        Me.txtBank.Location = New System.Drawing.Point(170, 160)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(360, 21)
        Me.txtBank.Text = ""
        '
        'lblFor
        '
        Me.lblFor.Location = New System.Drawing.Point(540, 192)
        Me.lblFor.Name = "lblFor"
        Me.lblFor.Size = New System.Drawing.Size(80, 20)
        Me.lblFor.Text = "وذلك عن"
        '
        'txtFor
        '
        Me.txtFor.Location = New System.Drawing.Point(170, 190)
        Me.txtFor.Name = "txtFor"
        Me.txtFor.Size = New System.Drawing.Size(360, 21)
        Me.txtFor.Text = ""
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(450, 230)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.Text = "حفظ"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(360, 230)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 30)
        Me.btnPrint.Text = "طباعة"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(270, 230)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.Text = "اغلاق"
        '
        'gbCustomer
        '
        Me.gbCustomer.Controls.Add(Me.dgCus)
        Me.gbCustomer.Controls.Add(Me.lblName)
        Me.gbCustomer.Controls.Add(Me.txtName)
        Me.gbCustomer.Controls.Add(Me.lblTel)
        Me.gbCustomer.Controls.Add(Me.txtTel)
        Me.gbCustomer.Controls.Add(Me.lblFax)
        Me.gbCustomer.Controls.Add(Me.txtFax)
        Me.gbCustomer.Controls.Add(Me.lblCell)
        Me.gbCustomer.Controls.Add(Me.txtMobile)
        Me.gbCustomer.Controls.Add(Me.lblEmail)
        Me.gbCustomer.Controls.Add(Me.txtEmail)
        Me.gbCustomer.Controls.Add(Me.lblAdd)
        Me.gbCustomer.Controls.Add(Me.txtAdd)
        Me.gbCustomer.Controls.Add(Me.btnUpdateCus)
        Me.gbCustomer.Controls.Add(Me.btnRefresh)
        Me.gbCustomer.Controls.Add(Me.btnCloseCus)
        Me.gbCustomer.Visible = False
        Me.gbCustomer.Location = New System.Drawing.Point(10, 265)
        Me.gbCustomer.Name = "gbCustomer"
        Me.gbCustomer.Size = New System.Drawing.Size(620, 182)
        Me.gbCustomer.Text = "اضافة عميل"
        '
        'dgCus
        '
        Me.dgCus.DataMember = ""
        Me.dgCus.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCus.ReadOnly = True
        Me.dgCus.Location = New System.Drawing.Point(10, 20)
        Me.dgCus.Name = "dgCus"
        Me.dgCus.Size = New System.Drawing.Size(300, 155)
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(540, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(70, 20)
        Me.lblName.Text = "الاسم"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(320, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(210, 21)
        Me.txtName.Text = ""
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(540, 42)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(70, 20)
        Me.lblTel.Text = "هاتف"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(320, 40)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(210, 21)
        Me.txtTel.Text = ""
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(540, 64)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(70, 20)
        Me.lblFax.Text = "فاكس"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(320, 62)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(210, 21)
        Me.txtFax.Text = ""
        '
        'lblCell
        '
        Me.lblCell.Location = New System.Drawing.Point(540, 86)
        Me.lblCell.Name = "lblCell"
        Me.lblCell.Size = New System.Drawing.Size(70, 20)
        Me.lblCell.Text = "موبايل"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(320, 84)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(210, 21)
        Me.txtMobile.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(540, 108)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(70, 20)
        Me.lblEmail.Text = "ايميل"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(320, 106)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(210, 21)
        Me.txtEmail.Text = ""
        '
        'lblAdd
        '
        Me.lblAdd.Location = New System.Drawing.Point(540, 130)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(70, 20)
        Me.lblAdd.Text = "العنوان"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(320, 128)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(210, 21)
        Me.txtAdd.Text = ""
        '
        'btnUpdateCus
        '
        Me.btnUpdateCus.Location = New System.Drawing.Point(460, 152)
        Me.btnUpdateCus.Name = "btnUpdateCus"
        Me.btnUpdateCus.Size = New System.Drawing.Size(70, 25)
        Me.btnUpdateCus.Text = "اضافة"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(385, 152)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(70, 25)
        Me.btnRefresh.Text = "تحديث"
        '
        'btnCloseCus
        '
        Me.btnCloseCus.Location = New System.Drawing.Point(320, 152)
        Me.btnCloseCus.Name = "btnCloseCus"
        Me.btnCloseCus.Size = New System.Drawing.Size(60, 25)
        Me.btnCloseCus.Text = "اغلاق"
        '
        'pd
        '
        Me.pd.DocumentName = "سند قبض"
        '
        'ppd
        '
        Me.ppd.ClientSize = New System.Drawing.Size(800, 600)
        Me.ppd.Document = Me.pd
        Me.ppd.Name = "ppd"
        '
        'frmRec
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(640, 455)
        Me.Controls.Add(Me.gbCus)
        Me.Controls.Add(Me.lblRec)
        Me.Controls.Add(Me.cboRec)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.cboMethod)
        Me.Controls.Add(Me.lblChq)
        Me.Controls.Add(Me.txtChq)
        Me.Controls.Add(Me.lblChqDate)
        Me.Controls.Add(Me.txtChqDate)
        Me.Controls.Add(Me.lblBank)
        Me.Controls.Add(Me.txtBank)
        Me.Controls.Add(Me.lblFor)
        Me.Controls.Add(Me.txtFor)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbCustomer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmRec"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "سند قبض قياسي"
        CType(Me.dgCus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCus.ResumeLayout(False)
        Me.gbCustomer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and Friend exposes
    ''' them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblRec1 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblNameC As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents gbCus As System.Windows.Forms.GroupBox
    Friend WithEvents lblLineDate As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents gbCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents dgCus As System.Windows.Forms.DataGrid
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboRec As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtFor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' pd is WithEvents so a PrintPage handler can attach to it; ppd previews the same kind of
    ''' document.
    ''' </summary>
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents txtChqDate As System.Windows.Forms.TextBox
    Friend WithEvents txtChq As System.Windows.Forms.TextBox
    Friend WithEvents lblFor As System.Windows.Forms.Label
    Friend WithEvents lblChqDate As System.Windows.Forms.Label
    Friend WithEvents lblChq As System.Windows.Forms.Label
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblMethod As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents dbdaRec As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblCell As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dbdaLine As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCus is declared as a Label despite its prefix, so it shows text but takes no typing.
    ''' </summary>
    Friend WithEvents txtCus As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents btnCloseCus As System.Windows.Forms.Button
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdateCus As System.Windows.Forms.Button
    Friend WithEvents lblRec As System.Windows.Forms.Label
    ''' <summary>
    ''' Created in InitializeComponent and filled by GetReceipts, its tblRec rows stay in the same
    ''' order as cboRec's items, so cboRec_SelectedIndexChanged can index tblRec with the combo's
    ''' SelectedIndex.
    ''' </summary>
    Friend WithEvents DsRecA1 As Zalvobex.dsRecE
    Friend WithEvents DsLineA21 As Zalvobex.dsLineA2
#End Region
    ''' <summary>
    ''' These untyped DataSets belong to this form instance and are separate from the typed DsRecA1
    ''' and DsLineA21 fields.
    ''' </summary>
    Dim dsCo As New DataSet
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' GetCustomers replaces this with a new DataSet on each reload rather than clearing and
    ''' refilling it, and rebinds cboName, lblNo and dgCus to the new table.
    ''' </summary>
    Dim dsCus As New DataSet
    ''' <summary>
    ''' Holds the amount in words that pd_PrintPage builds for the page being drawn.
    ''' </summary>
    Dim Words As String
    ''' <summary>
    ''' In VB.NET the single As String applies to every name in this list, so all five are String
    ''' and start as Nothing.
    ''' </summary>
    Dim DR, DRs, FL, FLs, DRE As String
    ''' <summary>
    ''' Starts as False until the form's code sets it.
    ''' </summary>
    Dim blnSave As Boolean
    ''' <summary>
    ''' A table style changes nothing until it is added to a grid's TableStyles collection.
    ''' </summary>
    Dim dgSS As New DataGridTableStyle
    ''' <summary>
    ''' The kind of voucher the form writes; frmPmt, its payment twin, sets the payment ones.
    ''' </summary>
    Protected strTable As String = "tblRec"
    ''' <summary>
    ''' The key column's name; GetReceipts renames it to fldRec in its query, so the typed tblRec
    ''' rows work whichever table strTable names.
    ''' </summary>
    Protected strNr As String = "fldRec"
    ''' <summary>
    ''' Passed to AddLine with each saved voucher.
    ''' </summary>
    Protected strType As String = "REC"
    ''' <summary>
    ''' The query that cboRec_SelectedIndexChanged reads a voucher's detail from, filtered by fldNr.
    ''' </summary>
    Protected strDetail As String = "QRecDetail"
    ''' <summary>
    ''' Used in the print preview window's title.
    ''' </summary>
    Protected strKind As String = "سند قبض"
    Protected strKindE As String = "Receipt Voucher"
    Protected strFrom As String = "Received From Mr/MS.........................................................................................استلمنا من السيد/السادة "

    Private Sub frmRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each failing statement is skipped and the next one runs, so the form still opens if a
        ' table is missing or empty; the currency fields then stay Nothing.
        On Error Resume Next
        Dim cmdCo As New OleDbCommand
        cmdCo.CommandText = "SELECT * FROM tblCo"
        cmdCo.Connection = Conn
        Dim daCo As New OleDbDataAdapter
        daCo.SelectCommand = cmdCo
        daCo.Fill(dsCo, "tblCo")
        Dim cmdCur As New OleDbCommand
        cmdCur.CommandText = "SELECT * FROM tblCur"
        cmdCur.Connection = Conn
        Dim daCur As New OleDbDataAdapter
        daCur.SelectCommand = cmdCur
        Dim dsCur As New DataSet
        daCur.Fill(dsCur, "tblCur")
        ' Only the first row of tblCur is read; these five currency names are passed to
        ' TAF.Digital when printing, and DR and DRE are printed beside the amount.
        DR = dsCur.Tables(0).Rows(0)("fldD")
        DRs = dsCur.Tables(0).Rows(0)("fldDs")
        FL = dsCur.Tables(0).Rows(0)("fldF")
        FLs = dsCur.Tables(0).Rows(0)("fldFs")
        DRE = dsCur.Tables(0).Rows(0)("fldE")

        ' The grid is bound before the style is added, and the header texts are set only after the
        ' Add; they assume the customer table's first three columns are number, name and phone, in
        ' that order.
        GetCustomers()
        dgSS.MappingName = "tblCustomer"
        dgSS.AlternatingBackColor = Color.LightBlue
        dgSS.ReadOnly = True
        dgCus.TableStyles.Add(dgSS)
        dgSS.GridColumnStyles(0).HeaderText = "الرقم"
        dgSS.GridColumnStyles(1).HeaderText = "الاسم"
        dgSS.GridColumnStyles(2).HeaderText = "هاتف"

        ' The yyyy-MM-dd text is one that IsDate accepts and CDate converts when btnSave_Click
        ' saves the voucher.
        txtDate.Text = Today.ToString("yyyy-MM-dd")
        ' The same user name is printed at the foot of the voucher.
        lblUser.Text = strUser
        ' The order matters: Method and cboRec_SelectedIndexChanged treat index 0 as cash and
        ' index 1 as cheque.
        cboMethod.Items.Add("نقدا")
        cboMethod.Items.Add("شيك")
        cboMethod.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reloads the customers, in name order, into a new dsCus and binds cboName, lblNo and dgCus
    ''' to it: Mono's bound controls do not follow a table that is cleared and filled again. They
    ''' share one position, so a row clicked in the panel's grid chooses that customer. Mono's
    ''' DataGrid cannot follow a position before it has a window, which the grid of a panel never
    ''' shown lacks, so its window is made first.
    ''' </summary>
    Private Sub GetCustomers()
        dsCus = Customers()
        ' cboName and lblNo are bound to the same table, so through the form's BindingContext they
        ' share one position, and lblNo always shows the fldCus of the chosen name.
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
        ' Adding a second binding for the Text property of the same control throws, so the old
        ' binding must be removed before each rebind.
        lblNo.DataBindings.Clear()
        lblNo.DataBindings.Add(New Binding("Text", dsCus.Tables("tblCustomer"), "fldCus"))
        Dim h As IntPtr = dgCus.Handle
        dgCus.DataSource = dsCus.Tables("tblCustomer")
    End Sub

    ''' <summary>
    ''' Lists the numbers of the chosen customer's vouchers in cboRec; DsRecA1 keeps their rows.
    ''' Another customer starts a new, unsaved voucher.
    ''' </summary>
    Private Sub GetReceipts()
        ' If the lookup or the fill fails, the error is skipped; since the clearing steps run
        ' first, DsRecA1 and cboRec are then left empty and no error is raised.
        On Error Resume Next
        DsRecA1.Clear()
        cboRec.Items.Clear()
        cboRec.Text = ""
        ' A newly chosen customer has no voucher loaded, so Save is allowed and Print is blocked
        ' until a voucher is saved or picked.
        blnSave = False
        Dim cmd As New OleDbCommand
        ' OleDb parameters are positional, and the single ? is filled by the one parameter added
        ' on the next line.
        cmd.CommandText = "SELECT " & strNr & " AS fldRec, fldDate, fldCus, fldUser FROM " & strTable & " WHERE fldCus = ?"
        ' cboName's list is built from the table's DefaultView, so its SelectedIndex points at the
        ' same row in that view; an index of -1, with nothing chosen, makes this lookup fail.
        cmd.Parameters.AddWithValue("?", dsCus.Tables(0).DefaultView(cboName.SelectedIndex)("fldCus"))
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        ' The fill always targets the typed table named tblRec, even when strTable names another
        ' table, so the typed rows are populated.
        da.Fill(DsRecA1, "tblRec")
        ' Items are added in row order, keeping cboRec index i paired with DsRecA1.tblRec(i).
        For Each r As dsRecE.tblRecRow In DsRecA1.tblRec
            cboRec.Items.Add(r.fldRec)
        Next
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged
        GetReceipts()
    End Sub

    ''' <summary>
    ''' What the voucher prints under "Cash/Chq. No.": the cash caption or the cheque number.
    ''' </summary>
    Private Function Method() As String
        ' Index 0 returns the cash caption itself; otherwise the cheque number is returned, and
        ' AddLine stores that value as fldMethod.
        If cboMethod.SelectedIndex = 0 Then Return cboMethod.Text
        Return txtChq.Text
    End Function

    Private Sub cboRec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRec.SelectedIndexChanged
        On Error Resume Next
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM " & strDetail & " WHERE fldNr = ?"
        ' The voucher number is passed as the combo's text, not as the typed row's value.
        cmd.Parameters.AddWithValue("?", cboRec.Text)
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        Dim ds As New DataSet
        da.Fill(ds, strDetail)
        ' Only the first detail row is used; if there is none, this line and every line that reads
        ' r fail and are skipped.
        Dim r As DataRow = ds.Tables(0).Rows(0)
        ' The date comes from the header row in DsRecA1, at the combo's own index, not from the
        ' detail query.
        txtDate.Text = DsRecA1.tblRec(cboRec.SelectedIndex).fldDate
        txtAmount.Text = r("fldAmount")
        ' fldMethod holds either the cash caption or a cheque number. For example, a voucher saved
        ' with cheque 1234 stores "1234", which does not equal the cash caption, so this reload
        ' selects index 1 and puts 1234 back in txtChq.
        If r("fldMethod") = cboMethod.Items(0) Then
            cboMethod.SelectedIndex = 0
            txtChq.Text = ""
        Else
            cboMethod.SelectedIndex = 1
            txtChq.Text = r("fldMethod")
        End If
        ' A null column makes the conversion to String throw; the error is skipped and the box
        ' keeps the text it had before.
        txtChqDate.Text = r("fldChqDate")
        txtBank.Text = r("fldBank")
        txtFor.Text = r("fldDetails")
        ' This must come after every assignment above, because each one raises Box_TextChanged,
        ' which resets blnSave to False.
        blnSave = True
    End Sub

    ''' <summary>
    ''' The same six controls appear in both Handles lists, and Caption maps each one to its label.
    ''' </summary>
    Private Sub Box_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRec.GotFocus, txtAmount.GotFocus, txtBank.GotFocus, txtChq.GotFocus, txtChqDate.GotFocus, txtFor.GotFocus
        Highlight(Caption(sender))
    End Sub

    Private Sub Box_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRec.LostFocus, txtAmount.LostFocus, txtBank.LostFocus, txtChq.LostFocus, txtChqDate.LostFocus, txtFor.LostFocus
        Unhighlight(Caption(sender))
    End Sub

    ''' <summary>
    ''' The caption label beside a box, lit while the box has the focus.
    ''' </summary>
    Private Function Caption(ByVal box As Object) As Label
        ' Any sender not matched here falls through to lblFor, so a control added to the Handles
        ' lists without its own branch will light lblFor.
        If box Is cboRec Then Return lblRec
        If box Is txtAmount Then Return lblAmount
        If box Is txtBank Then Return lblBank
        If box Is txtChq Then Return lblChq
        If box Is txtChqDate Then Return lblChqDate
        Return lblFor
    End Function

    ''' <summary>
    ''' Any edit marks the voucher as unsaved, so Save inserts a new voucher and Print waits for it.
    ''' cboMethod and txtDate are not in this list, so changing them alone leaves blnSave as it was.
    ''' </summary>
    Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged, txtBank.TextChanged, txtChq.TextChanged, txtChqDate.TextChanged, txtFor.TextChanged
        blnSave = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Or evaluates both sides. lblNo is empty when the bound table has no current row.
        If cboName.SelectedIndex = -1 Or lblNo.Text = "" Then
            MessageBox.Show("يرجى اختيار اسم العميل", "تحديد العميل", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If txtAmount.Text = "" Then
            MessageBox.Show("يرجى تحديد المبلغ ", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IsNumeric guards the CDbl conversion below; for example, "12a" is rejected here.
        If Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("يرجى كاتبة المبلغ بصيغة ارقام", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not IsDate(txtDate.Text) Then
            MessageBox.Show("يرجى كتابة التاريخ بصيغة صحيحة", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' True means the screen shows a voucher that was loaded or just saved and has not been
        ' edited, so saving it again would insert a duplicate.
        If blnSave Then
            MessageBox.Show("السند محفوظ", "حفظ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' AddVoucher returns the new voucher's number, which links the line written by AddLine to
        ' it and is shown to the user.
        Dim nr As Integer = AddVoucher(strTable, strNr, CDate(txtDate.Text), CInt(lblNo.Text))
        AddLine(nr, strType, CDbl(txtAmount.Text), Method(), txtChqDate.Text, txtBank.Text, txtFor.Text)
        ' Reloading clears blnSave. When nr matches one of the reloaded items, selecting it raises
        ' cboRec_SelectedIndexChanged, which reads the saved voucher back and sets blnSave,
        ' allowing Print.
        GetReceipts()
        cboRec.SelectedItem = nr
        MessageBox.Show("تم حفظ السند رقم " & nr, "حفظ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not blnSave Then
            MessageBox.Show("يرجى حفظ السند اولا", "طباعة", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ppd.Text = "طباعة " & strKind & " قياسي"
        ppd.WindowState = FormWindowState.Maximized
        ' The preview dialog renders pd, which raises pd_PrintPage for the page.
        ppd.ShowDialog()
    End Sub

    ''' <summary>
    ''' The voucher on screen over PrintPageTitles, at the places frmQuickSearch's pdS_PrintPage
    ''' uses.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' If txtAmount cannot be converted, amount stays 0 and prints as ".00"; the other lines
        ' still print.
        On Error Resume Next
        PrintPageTitles(e)
        Dim amount As Decimal = CDec(txtAmount.Text)
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        BoxRed(e, 90, 180, 80, 20, cboRec.Text, f)
        BoxCenter(e, 615, 180, 110, 20, txtDate.Text, f)
        ' The format groups thousands and keeps two decimals; for example, 1234.5 prints as
        ' "1,234.50".
        BoxCenter(e, 92, 227, 150, 25, amount.ToString("###,###,###.00"), f)
        BoxEN(e, 256, 227, 100, 20, DR, f)
        BoxAR(e, 38, 227, 45, 20, DRE, f)
        BoxAR(e, 245, 275, 390, 20, cboName.Text, f)
        ' The amount in words is built from the decimal amount and the four currency names read in
        ' frmRec_Load.
        Words = TAF.Digital(amount, DR, DRs, FL, FLs)
        BoxAR(e, 185, 305, 500, 20, Words, f)
        ' This prints the cash caption or the cheque number, the same value Save stores as
        ' fldMethod.
        BoxAR(e, 590, 340, 85, 20, Method(), f)
        BoxAR(e, 330, 340, 100, 20, txtChqDate.Text, f)
        BoxAR(e, 90, 340, 150, 20, txtBank.Text, f)
        BoxAR(e, 100, 365, 600, 20, txtFor.Text, f)
        BoxEN(e, 290, 530, 120, 20, strUser, f)
        ' sTrial draws on the page only when blnActive is False.
        If blnActive = False Then sTrial(e, 600)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' The customer panel starts hidden; btnCloseCus_Click hides it again.
        gbCustomer.Visible = True
    End Sub

    Private Sub btnUpdateCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCus.Click
        ' The name is kept before the call, so the new customer can be found by that text after
        ' the reload.
        Dim name As String = txtName.Text
        If Not frmCustomer.Add(New TextBox() {txtName, txtTel, txtFax, txtMobile, txtEmail, txtAdd}) Then Exit Sub
        GetCustomers()
        ' FindStringExact returns the first match, or -1 when the name is not found, and -1 clears
        ' the selection.
        cboName.SelectedIndex = cboName.FindStringExact(name)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' This rebuilds dsCus and rebinds all three controls, so customers added elsewhere appear
        ' in them.
        GetCustomers()
    End Sub

    Private Sub btnCloseCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseCus.Click
        gbCustomer.Visible = False
    End Sub
End Class

