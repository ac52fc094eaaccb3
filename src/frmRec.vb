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
    Friend WithEvents DsRecA1 As Zalvobex.dsRecA
    Friend WithEvents DsLineA21 As Zalvobex.dsLineA2
#End Region
    ''' <summary>
    ''' These untyped DataSets belong to this form instance and are separate from the typed DsRecA1
    ''' and DsLineA21 fields.
    ''' </summary>
    Dim dsCo As New DataSet
    Dim dsPrint As New DataSet
    Dim dsCus As New DataSet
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
End Class
