''' <summary>
''' Shows yearly receipt and payment records side by side, each in a read-only grid filled from a
''' parameterised OleDb query over the shared connection Conn. Load fills both grids for the current
''' year, fills both year combos and builds one table style per grid. Choosing a year in a combo
''' then refills that grid's own DataSet in place. The selection handlers rely on Load having set
''' each grid's DataSource to a DataSet whose table name matches the style's MappingName.
''' </summary>
Public Class frmArchiveE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates dg, dgP and the two combos, so it has to run before Load touches
    ''' them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmArchiveE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmr As New OleDb.OleDbCommand
        ' OleDb binds parameters by position, so "?" is only a placeholder; the single value
        ' limits fldY to the current year.
        cmr.CommandText = "SELECT * FROM QRecYear WHERE fldY = ?"
        cmr.Parameters.AddWithValue("?", Now.Year)
        cmr.Connection = Conn
        Dim dar As New OleDb.OleDbDataAdapter
        dar.SelectCommand = cmr
        Dim ds As New DataSet
        ' Fill creates a table named QRecYear inside ds, and both the grid binding and the table
        ' style below find it by that name.
        dar.Fill(ds, "QRecYear")
        Me.dg.DataSource = ds
        Me.dg.DataMember = "QRecYear"
        ' Each combo lists ten years, newest first: for current year Y the items run Y, Y-1 down
        ' to Y-9. Adding items does not select one, so SelectedIndexChanged does not fire here and
        ' the combo starts blank while the grid shows year Y.
        cboYearR.Items.Add(Now.Year)
        cboYearR.Items.Add(Now.AddYears(-1).Year)
        cboYearR.Items.Add(Now.AddYears(-2).Year)
        cboYearR.Items.Add(Now.AddYears(-3).Year)
        cboYearR.Items.Add(Now.AddYears(-4).Year)
        cboYearR.Items.Add(Now.AddYears(-5).Year)
        cboYearR.Items.Add(Now.AddYears(-6).Year)
        cboYearR.Items.Add(Now.AddYears(-7).Year)
        cboYearR.Items.Add(Now.AddYears(-8).Year)
        cboYearR.Items.Add(Now.AddYears(-9).Year)

        cboYearP.Items.Add(Now.Year)
        cboYearP.Items.Add(Now.AddYears(-1).Year)
        cboYearP.Items.Add(Now.AddYears(-2).Year)
        cboYearP.Items.Add(Now.AddYears(-3).Year)
        cboYearP.Items.Add(Now.AddYears(-4).Year)
        cboYearP.Items.Add(Now.AddYears(-5).Year)
        cboYearP.Items.Add(Now.AddYears(-6).Year)
        cboYearP.Items.Add(Now.AddYears(-7).Year)
        cboYearP.Items.Add(Now.AddYears(-8).Year)
        cboYearP.Items.Add(Now.AddYears(-9).Year)

        ' Clearing first leaves the style added below as the only one mapped to this table.
        Me.dg.TableStyles.Clear()
        Dim DataGridRecTableStyle As New DataGridTableStyle
        DataGridRecTableStyle.AlternatingBackColor = Color.LightBlue
        DataGridRecTableStyle.GridLineStyle = DataGridLineStyle.Solid
        DataGridRecTableStyle.GridLineColor = Color.Navy
        DataGridRecTableStyle.ReadOnly = True
        ' The mapping name must equal the bound table's name. Because the grid is already bound
        ' when the style is added, the grid generates one column style per table column, which is
        ' why GridColumnStyles can be indexed right after Add.
        DataGridRecTableStyle.MappingName = ds.Tables(0).TableName
        Me.dg.TableStyles.Add(DataGridRecTableStyle)

        ' These indexes follow the query's column order, so the settings assume QRecYear returns
        ' at least seven columns in this order. An empty NullText shows DBNull cells as blank.
        DataGridRecTableStyle.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyle.GridColumnStyles(0).HeaderText = "R.Voucher"
        DataGridRecTableStyle.GridColumnStyles(0).Width = 90
        DataGridRecTableStyle.GridColumnStyles(0).NullText = ""
        DataGridRecTableStyle.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyle.GridColumnStyles(1).HeaderText = "Customer No."
        DataGridRecTableStyle.GridColumnStyles(1).Width = 90
        DataGridRecTableStyle.GridColumnStyles(1).NullText = ""
        DataGridRecTableStyle.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        DataGridRecTableStyle.GridColumnStyles(2).HeaderText = "Customer Name"
        DataGridRecTableStyle.GridColumnStyles(2).Width = 210
        DataGridRecTableStyle.GridColumnStyles(2).NullText = ""
        DataGridRecTableStyle.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyle.GridColumnStyles(3).HeaderText = "Date"
        DataGridRecTableStyle.GridColumnStyles(3).Width = 90
        DataGridRecTableStyle.GridColumnStyles(3).NullText = ""
        DataGridRecTableStyle.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        DataGridRecTableStyle.GridColumnStyles(4).HeaderText = "Amount"
        DataGridRecTableStyle.GridColumnStyles(4).Width = 110
        DataGridRecTableStyle.GridColumnStyles(4).NullText = ""
        DataGridRecTableStyle.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyle.GridColumnStyles(5).HeaderText = "User"
        DataGridRecTableStyle.GridColumnStyles(5).Width = 100
        DataGridRecTableStyle.GridColumnStyles(5).NullText = ""
        ' A width of zero hides the seventh column while it stays in the bound data.
        DataGridRecTableStyle.GridColumnStyles(6).Width = 0

        ' The payments grid repeats the receipts setup step for step against QPmtYear; only the
        ' first header text differs.
        Dim cmp As New OleDb.OleDbCommand
        cmp.CommandText = "SELECT * FROM QPmtYear WHERE fldY = ?"
        cmp.Parameters.AddWithValue("?", Now.Year)
        cmp.Connection = Conn
        Dim darp As New OleDb.OleDbDataAdapter
        darp.SelectCommand = cmp
        Dim dsP As New DataSet
        darp.Fill(dsP, "QPmtYear")
        Me.dgP.DataSource = dsP
        Me.dgP.DataMember = "QPmtYear"
        Me.dgP.TableStyles.Clear()
        Dim DataGridRecTableStyleP As New DataGridTableStyle
        DataGridRecTableStyleP.AlternatingBackColor = Color.LightBlue
        DataGridRecTableStyleP.GridLineStyle = DataGridLineStyle.Solid
        DataGridRecTableStyleP.GridLineColor = Color.Navy
        DataGridRecTableStyleP.ReadOnly = True
        DataGridRecTableStyleP.MappingName = dsP.Tables(0).TableName
        Me.dgP.TableStyles.Add(DataGridRecTableStyleP)

        DataGridRecTableStyleP.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyleP.GridColumnStyles(0).HeaderText = "P.Voucher"
        DataGridRecTableStyleP.GridColumnStyles(0).Width = 90
        DataGridRecTableStyleP.GridColumnStyles(0).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyleP.GridColumnStyles(1).HeaderText = "Customer No."
        DataGridRecTableStyleP.GridColumnStyles(1).Width = 90
        DataGridRecTableStyleP.GridColumnStyles(1).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        DataGridRecTableStyleP.GridColumnStyles(2).HeaderText = "Customer Name"
        DataGridRecTableStyleP.GridColumnStyles(2).Width = 210
        DataGridRecTableStyleP.GridColumnStyles(2).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyleP.GridColumnStyles(3).HeaderText = "Date"
        DataGridRecTableStyleP.GridColumnStyles(3).Width = 90
        DataGridRecTableStyleP.GridColumnStyles(3).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        DataGridRecTableStyleP.GridColumnStyles(4).HeaderText = "Amount"
        DataGridRecTableStyleP.GridColumnStyles(4).Width = 110
        DataGridRecTableStyleP.GridColumnStyles(4).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        DataGridRecTableStyleP.GridColumnStyles(5).HeaderText = "User"
        DataGridRecTableStyleP.GridColumnStyles(5).Width = 100
        DataGridRecTableStyleP.GridColumnStyles(5).NullText = ""
        DataGridRecTableStyleP.GridColumnStyles(6).Width = 0
    End Sub

    Private Sub cboYearR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYearR.SelectedIndexChanged
        Dim cmr As New OleDb.OleDbCommand
        cmr.CommandText = "SELECT * FROM QRecYear WHERE fldY = ?"
        ' SelectedItem is the boxed year added at Load, so the parameter gets the same integer
        ' value type as the load query.
        cmr.Parameters.AddWithValue("?", cboYearR.SelectedItem)
        cmr.Connection = Conn
        Dim dar As New OleDb.OleDbDataAdapter
        dar.SelectCommand = cmr
        ' This reads back the DataSet created at Load, so the handler depends on Load having run
        ' first.
        Dim ds As DataSet = Me.dg.DataSource
        ' Clear removes the rows but keeps the QRecYear table and its columns. Without it, the
        ' previous year's rows would stay next to the new ones, because Fill appends when the
        ' table has no primary key.
        ds.Clear()
        dar.Fill(ds, "QRecYear")
        ' Each year refills the grid's own DataSet, so the style set at load still applies and
        ' headers and widths survive the change; under Mono binding the grid anew loses them.

    End Sub

    Private Sub cboYearP_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYearP.RightToLeftChanged

    End Sub

    Private Sub cboYearP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYearP.SelectedIndexChanged
        Dim cmp As New OleDb.OleDbCommand
        cmp.CommandText = "SELECT * FROM QPmtYear WHERE fldY = ?"
        cmp.Parameters.AddWithValue("?", cboYearP.SelectedItem)
        cmp.Connection = Conn
        Dim darp As New OleDb.OleDbDataAdapter
        darp.SelectCommand = cmp
        ' As with receipts, this reuses the DataSet bound at Load, and Clear empties it so only
        ' the chosen year's payments remain after Fill.
        Dim dsP As DataSet = Me.dgP.DataSource
        dsP.Clear()
        darp.Fill(dsP, "QPmtYear")
    End Sub
End Class
