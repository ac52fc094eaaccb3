' Shows archived receipts and payments by year in two read-only grids. On load, each grid is bound
' to a DataSet filled from its query (QRecYear for dg, QPmtYear for dgP) with the current year as
' the fldY parameter, and a table style sets headers, widths and alignment and hides the seventh
' column. Two combo boxes list the current year and the nine before it. Choosing a year in either
' one re-runs that grid's query into the DataSet the grid is already bound to. The load handler
' must run before either selection handler, because those handlers read the DataSet back from the
' grid's DataSource.
Partial Public Class frmArchive

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmArchive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get archived receipts of the current year
        Dim tmpCmd As New OleDb.OleDbCommand
        ' The ? is a positional OleDb placeholder, so the parameter added below fills it by order,
        ' not by its name.
        tmpCmd.CommandText = "SELECT * FROM QRecYear WHERE fldY = ?"
        tmpCmd.Parameters.Add("fldY", OleDb.OleDbType.Integer).Value = Now.Year
        tmpCmd.Connection = Conn
        Dim tmpDa As New OleDb.OleDbDataAdapter
        tmpDa.SelectCommand = tmpCmd
        Dim tmpDS As New DataSet
        ' Fill opens Conn if it is closed and returns it to its prior state afterward. Naming the
        ' table QRecYear lets DataMember and the style's MappingName find it.
        tmpDa.Fill(tmpDS, "QRecYear")

        dg.DataSource = tmpDS
        dg.DataMember = "QRecYear"

        ' Both combos get the same ten entries, newest first. If the current year is Y, the list
        ' runs Y, Y-1, down to Y-9, so no older year can be picked. The items are integers, which
        ' is why CInt of the combo text in the selection handlers yields a year.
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

        cboYearP.Items.Add(Now.AddYears(-0).Year)
        cboYearP.Items.Add(Now.AddYears(-1).Year)
        cboYearP.Items.Add(Now.AddYears(-2).Year)
        cboYearP.Items.Add(Now.AddYears(-3).Year)
        cboYearP.Items.Add(Now.AddYears(-4).Year)
        cboYearP.Items.Add(Now.AddYears(-5).Year)
        cboYearP.Items.Add(Now.AddYears(-6).Year)
        cboYearP.Items.Add(Now.AddYears(-7).Year)
        cboYearP.Items.Add(Now.AddYears(-8).Year)
        cboYearP.Items.Add(Now.AddYears(-9).Year)
        dg.TableStyles.Clear()
        Dim dgStyle As New DataGridTableStyle
        dgStyle.AlternatingBackColor = Color.LightBlue
        dgStyle.GridLineStyle = DataGridLineStyle.Solid
        dgStyle.GridLineColor = Color.Navy
        dgStyle.ReadOnly = True

        ' MappingName must equal the bound table's name, or the grid ignores this style and shows
        ' default columns.
        dgStyle.MappingName = tmpDS.Tables(0).TableName


        ' Adding the style to the already bound grid is what fills GridColumnStyles from the
        ' table's columns. Indexing them before this line would find an empty collection. The
        ' query must also return at least seven columns, or the indexes below fail.
        dg.TableStyles.Add(dgStyle)
        dgStyle.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        dgStyle.GridColumnStyles(0).HeaderText = "رقم السند"
        dgStyle.GridColumnStyles(0).Width = 90
        dgStyle.GridColumnStyles(0).NullText = ""

        dgStyle.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        dgStyle.GridColumnStyles(1).HeaderText = "رقم العميل"
        dgStyle.GridColumnStyles(1).Width = 90
        dgStyle.GridColumnStyles(1).NullText = ""

        dgStyle.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        dgStyle.GridColumnStyles(2).HeaderText = "اسم العميل"
        dgStyle.GridColumnStyles(2).Width = 210
        dgStyle.GridColumnStyles(2).NullText = ""

        dgStyle.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        dgStyle.GridColumnStyles(3).HeaderText = "التاريخ"
        dgStyle.GridColumnStyles(3).Width = 90
        dgStyle.GridColumnStyles(3).NullText = ""

        dgStyle.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        dgStyle.GridColumnStyles(4).HeaderText = "المبلغ"
        dgStyle.GridColumnStyles(4).Width = 110
        dgStyle.GridColumnStyles(4).NullText = ""

        dgStyle.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        dgStyle.GridColumnStyles(5).HeaderText = "المستخدم"
        dgStyle.GridColumnStyles(5).Width = 100
        dgStyle.GridColumnStyles(5).NullText = ""

        ' A width of zero hides the seventh column while it stays in the bound data.
        dgStyle.GridColumnStyles(6).Width = 0
        '---------------------------------------------------------------

        Dim tmpCmdP As New OleDb.OleDbCommand
        ' Same steps as for receipts, but against QPmtYear and into a separate DataSet bound to
        ' dgP.
        tmpCmdP.CommandText = "SELECT * FROM QPmtYear WHERE fldY = ?"
        tmpCmdP.Parameters.Add("fldY", OleDb.OleDbType.Integer).Value = Now.Year

        tmpCmdP.Connection = Conn
        Dim tmpdaP As New OleDb.OleDbDataAdapter
        tmpdaP.SelectCommand = tmpCmdP
        Dim tmpdsP As New DataSet
        tmpdaP.Fill(tmpdsP, "QPmtYear")

        dgP.DataSource = tmpdsP
        dgP.DataMember = "QPmtYear"

        dgP.TableStyles.Clear()
        Dim dgPStyle As New DataGridTableStyle
        dgPStyle.AlternatingBackColor = Color.LightBlue
        dgPStyle.GridLineStyle = DataGridLineStyle.Solid
        dgPStyle.GridLineColor = Color.Navy
        dgPStyle.ReadOnly = True

        dgPStyle.MappingName = tmpdsP.Tables(0).TableName


        dgP.TableStyles.Add(dgPStyle)
        dgPStyle.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        dgPStyle.GridColumnStyles(0).HeaderText = "رقم السند"
        dgPStyle.GridColumnStyles(0).Width = 90
        dgPStyle.GridColumnStyles(0).NullText = ""

        dgPStyle.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        dgPStyle.GridColumnStyles(1).HeaderText = "رقم العميل"
        dgPStyle.GridColumnStyles(1).Width = 90
        dgPStyle.GridColumnStyles(1).NullText = ""

        dgPStyle.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        dgPStyle.GridColumnStyles(2).HeaderText = "اسم العميل"
        dgPStyle.GridColumnStyles(2).Width = 210
        dgPStyle.GridColumnStyles(2).NullText = ""

        dgPStyle.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        dgPStyle.GridColumnStyles(3).HeaderText = "التاريخ"
        dgPStyle.GridColumnStyles(3).Width = 90
        dgPStyle.GridColumnStyles(3).NullText = ""

        dgPStyle.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        dgPStyle.GridColumnStyles(4).HeaderText = "المبلغ"
        dgPStyle.GridColumnStyles(4).Width = 110
        dgPStyle.GridColumnStyles(4).NullText = ""

        dgPStyle.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        dgPStyle.GridColumnStyles(5).HeaderText = "المستخدم"
        dgPStyle.GridColumnStyles(5).Width = 100
        dgPStyle.GridColumnStyles(5).NullText = ""

        dgPStyle.GridColumnStyles(6).Width = 0

    End Sub

    Private Sub cboYearR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYearR.SelectedIndexChanged

        'Get arvhived Receipt information based on selected year
        Dim tmpCmd2 As New OleDb.OleDbCommand
        tmpCmd2.CommandText = "SELECT * FROM QRecYear WHERE fldY = ?"
        ' The text is one of the integer years added at load, since this handler follows a pick
        ' from the list.
        tmpCmd2.Parameters.Add("fldY", OleDb.OleDbType.Integer).Value = CInt(cboYearR.Text)
        tmpCmd2.Connection = Conn
        Dim tmpDa As New OleDb.OleDbDataAdapter
        tmpDa.SelectCommand = tmpCmd2
        ' The cast works only because the load handler bound dg to a DataSet. It returns that same
        ' object, not a copy.
        Dim tmpDS As DataSet = dg.DataSource
        ' Clear empties the rows but keeps the table and its schema. As a result, Fill below
        ' replaces the shown year instead of appending its rows to the previous year's.
        tmpDS.Clear()
        tmpDa.Fill(tmpDS, "QRecYear")

        ' The grid's own DataSet is filled again, so the style set up at load still applies: under
        ' Mono binding the grid anew loses it, as renaming the table in Fill would.


    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub cboYearP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYearP.SelectedIndexChanged
        'Get arvhived payment information based on selected year

        Dim tmpCmd2 As New OleDb.OleDbCommand
        tmpCmd2.CommandText = "SELECT * FROM QPmtYear WHERE fldY = ?"
        ' Mirrors the receipt handler: the chosen year goes into the query, and dgP's bound
        ' DataSet is cleared and refilled in place so its table style keeps applying.
        tmpCmd2.Parameters.Add("fldY", OleDb.OleDbType.Integer).Value = CInt(cboYearP.Text)
        tmpCmd2.Connection = Conn
        Dim tmpDa As New OleDb.OleDbDataAdapter
        tmpDa.SelectCommand = tmpCmd2
        Dim tmpDS As DataSet = dgP.DataSource
        tmpDS.Clear()
        tmpDa.Fill(tmpDS, "QPmtYear")



    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    Private Sub dgP_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgP.Navigate

    End Sub

    Private Sub dg_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dg.Navigate

    End Sub

End Class
