' Lets the user pick a customer and then one of that customer's payment vouchers, and shows the
' voucher's date, user, lines and total. Load fills dsCus and binds cboName. A customer change
' loads that customer's tblPmt rows into dsP and rebinds cboPmt. A voucher change fills dsLines
' from QDPmt, sums the amounts and styles the grid. Each combo's SelectedIndex is used directly as
' a row index into its own dataset, so the combo and its table must keep the same order.
Option Strict Off
Option Explicit On 
Partial Public Class frmQDetailedPmtE

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the customer rows in the same order as cboName's items.
    ''' </summary>
    Dim dsCus As New DataSet
    Dim dsP As New DataSet
    Dim dsLines As New DataSet

    Private Sub frmQDetailedPmtE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing step is skipped without a message, so a failed query leaves the combo empty.
        On Error Resume Next

        Dim cmdCus As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        cmdCus.CommandText = "SELECT * FROM tblCustomer ORDER BY fldName ASC"
        cmdCus.Connection = Conn
        Dim daCus As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        daCus.SelectCommand = cmdCus
        daCus.Fill(dsCus, "tblCustomer")
        ' The customer handler reads its row by SelectedIndex rather than by the combo text, so
        ' setting DisplayMember after DataSource does not affect it.
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"

    End Sub

    Private Sub cboPmt_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPmt.TabIndexChanged

    End Sub

    Private Sub cboPmt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPmt.SelectedIndexChanged

        On Error Resume Next

        ' Fill appends to an existing table, so without this the previous voucher's lines would
        ' stay in the grid and in the total.
        dsLines.Clear()

        ' Under Resume Next, a SelectedIndex of -1 makes these lines fail silently, and the labels
        ' keep whatever they held before.
        lblDate.Text = dsP.Tables(0).Rows(cboPmt.SelectedIndex).Item("fldDate")
        lblUser.Text = dsP.Tables(0).Rows(cboPmt.SelectedIndex).Item("fldUser")

        Dim cmdP As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        cmdP.CommandText = "SELECT * FROM QDPmt WHERE fldPmt = ?"
        ' OleDb matches ? placeholders by position, not by name. cboPmt.Text is the fldPmt value
        ' because DisplayMember is fldPmt.
        cmdP.Parameters.AddWithValue("@fldPmt", cboPmt.Text)
        cmdP.Connection = Conn
        Dim daP As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        daP.SelectCommand = cmdP
        daP.Fill(dsLines, "QDPmt")

        Dim i As Integer
        Dim Total As Decimal
        ' For example, amounts 1500 and 250.50 give 1750.50, shown after strCur as 1,750.50. With
        ' no rows the total is 0, shown as .00. A null amount makes its addition fail and be
        ' skipped.
        For i = 0 To dsLines.Tables(0).Rows.Count - 1
            Total += dsLines.Tables(0).Rows(i).Item("fldAmount")
        Next
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")
        dg.DataSource = dsLines
        dg.DataMember = "QDPmt"
        ' Only one style may map to the table name, so the old style is removed before a new one
        ' is added.
        dg.TableStyles.Clear()

        Dim grdTS As DataGridTableStyle = New DataGridTableStyle
        grdTS.AlternatingBackColor = Color.LightBlue
        grdTS.GridLineStyle = DataGridLineStyle.Solid
        grdTS.GridLineColor = Color.Navy
        grdTS.RowHeadersVisible = False
        grdTS.ReadOnly = True
        grdTS.MappingName = dsLines.Tables(0).TableName
        ' Adding a style with no columns makes the grid build column styles from the bound table,
        ' so GridColumnStyles(0) to (6) exist only after this call.
        dg.TableStyles.Add(grdTS)

        ' Indexes 0 to 6 follow QDPmt's column order. If there are fewer columns, the extra lines
        ' fail and are skipped.
        grdTS.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        grdTS.GridColumnStyles(0).HeaderText = "P.V."
        grdTS.GridColumnStyles(0).Width = 80
        grdTS.GridColumnStyles(0).NullText = ""
        grdTS.GridColumnStyles(1).Alignment = HorizontalAlignment.Right
        grdTS.GridColumnStyles(1).HeaderText = "Amount"
        grdTS.GridColumnStyles(1).Width = 80
        grdTS.GridColumnStyles(1).NullText = ""
        grdTS.GridColumnStyles(2).Alignment = HorizontalAlignment.Center
        grdTS.GridColumnStyles(2).HeaderText = "Cash/Chq. No."
        grdTS.GridColumnStyles(2).Width = 100
        grdTS.GridColumnStyles(2).NullText = ""
        grdTS.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        grdTS.GridColumnStyles(3).HeaderText = "Chq. Date"
        grdTS.GridColumnStyles(3).Width = 90
        grdTS.GridColumnStyles(3).NullText = ""
        grdTS.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        grdTS.GridColumnStyles(4).HeaderText = "Bank"
        grdTS.GridColumnStyles(4).Width = 120
        grdTS.GridColumnStyles(4).NullText = ""
        grdTS.GridColumnStyles(5).Alignment = HorizontalAlignment.Left
        grdTS.GridColumnStyles(5).HeaderText = "Details"
        grdTS.GridColumnStyles(5).Width = 180
        grdTS.GridColumnStyles(5).NullText = ""
        grdTS.GridColumnStyles(6).Alignment = HorizontalAlignment.Left
        grdTS.GridColumnStyles(6).HeaderText = "User"
        grdTS.GridColumnStyles(6).Width = 100
        grdTS.GridColumnStyles(6).NullText = ""
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged

        On Error Resume Next

        ' The customer's fldCus key goes into lblCus, and its text then becomes the query
        ' parameter.
        lblCus.Text = dsCus.Tables(0).Rows(cboName.SelectedIndex).Item("fldCus")

        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        cmd.CommandText = "SELECT * FROM tblPmt WHERE fldCus = ?"
        cmd.Parameters.AddWithValue("@fldCus", lblCus.Text)
        cmd.Connection = Conn
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        da.SelectCommand = cmd

        ' Clears the old voucher's details, since the customer's voucher list is about to be
        ' replaced.
        dsLines.Clear()
        lblDate.Text = ""
        lblUser.Text = ""
        lblTotal.Text = ""

        ' Cleared before Fill for the same reason as dsLines, so one customer's vouchers do not pile
        ' up on the next, with the combo off the table as in frmQDetailedE.
        cboPmt.DataSource = Nothing
        dsP.Clear()
        da.Fill(dsP, "tblPmt")
        ' DisplayMember first, so the first voucher is looked up by its number.
        cboPmt.DisplayMember = "fldPmt"
        cboPmt.DataSource = dsP.Tables("tblPmt")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        On Error Resume Next
        Me.Close()
    End Sub
End Class
