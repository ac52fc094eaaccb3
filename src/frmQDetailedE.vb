' Shows one customer's receipts and the lines of a chosen receipt. Loading the form fills the
' customer combo from tblCustomer. Picking a customer loads that customer's tblRec rows into the
' receipt combo. Picking a receipt loads its QDRec lines into the grid and totals their amounts.
' The three form-level datasets let each handler look up rows by the combo's SelectedIndex, so a
' receipt can only be shown after its customer has been picked.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class frmQDetailedE
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The rows keep the same order as cboName's bound items, so cboName.SelectedIndex can be used
    ''' directly as a row index.
    ''' </summary>
    Dim dsCus As New DataSet
    Dim dsR As New DataSet
    Dim dsLines As New DataSet
    Private Sub frmQDetailedE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the query fails, the combo simply stays empty and no error is shown.
        On Error Resume Next
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM tblCustomer ORDER BY fldName ASC"
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        da.Fill(dsCus, "tblCustomer")
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged
        On Error Resume Next
        ' With no selection, SelectedIndex is -1 and these row lookups fail; Resume Next skips
        ' each failing statement, so the receipt query finds nothing.
        lblCus.Text = dsCus.Tables(0).Rows(cboName.SelectedIndex)("fldCus")
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM tblRec WHERE fldCus = ?"
        ' OleDb matches ? placeholders by position, so the parameter name is ignored and only the
        ' order of Add calls matters.
        cmd.Parameters.AddWithValue("?", dsCus.Tables(0).Rows(cboName.SelectedIndex)("fldCus"))
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        ' Clears the previous receipt's lines, date, user and total when another customer is
        ' picked, before the bound combo shows the first receipt's.
        dsLines.Clear()
        lblDate.Text = ""
        lblUser.Text = ""
        lblTotal.Text = ""
        ' Fill adds to existing rows, so the previous customer's receipts are cleared first, with
        ' the combo off the table: Mono's bound combo drops its choice while the rows are added.
        cboRec.DataSource = Nothing
        dsR.Clear()
        da.Fill(dsR, "tblRec")
        ' Rebinding makes cboRec select a row, and its SelectedIndexChanged handler then loads
        ' that receipt's lines.
        cboRec.DataSource = dsR.Tables("tblRec")
        cboRec.DisplayMember = "fldRec"
    End Sub

    Private Sub cboRec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRec.SelectedIndexChanged
        On Error Resume Next
        Dim n As Integer
        Dim cmd As New OleDbCommand
        Dim myTotal As Decimal
        ' Fill appends rows, so the old lines are removed first or they would be mixed into the
        ' new total.
        dsLines.Clear()
        lblDate.Text = dsR.Tables(0).Rows(cboRec.SelectedIndex)("fldDate")
        lblUser.Text = dsR.Tables(0).Rows(cboRec.SelectedIndex)("fldUser")
        cmd.CommandText = "SELECT * FROM QDRec WHERE fldRec = ?"
        cmd.Parameters.AddWithValue("?", dsR.Tables(0).Rows(cboRec.SelectedIndex)("fldRec"))
        cmd.Connection = Conn
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        da.Fill(dsLines, "QDRec")
        ' Sums fldAmount over all lines; for example, 100.00 and 50.50 give 150.50. A null amount
        ' makes that addition fail, and Resume Next skips it, so the line adds nothing.
        For n = 0 To dsLines.Tables(0).Rows.Count - 1
            myTotal = myTotal + dsLines.Tables(0).Rows(n)("fldAmount")
        Next
        ' The pattern prefixes strCur and groups thousands, so 1234.5 becomes "strCur 1,234.50";
        ' amounts below one show no leading zero, as in ".50".
        lblTotal.Text = myTotal.ToString(strCur & " ###,###,###.00")
        dg.DataSource = dsLines
        dg.DataMember = "QDRec"
        ' Clearing stops styles from piling up on repeated selections, and MappingName must equal
        ' the table name for the style to apply.
        dg.TableStyles.Clear()
        Dim ts As New DataGridTableStyle
        ts.AlternatingBackColor = Color.LightBlue
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.GridLineColor = Color.Navy
        ts.RowHeadersVisible = False
        ts.ReadOnly = True
        ts.MappingName = dsLines.Tables(0).TableName
        ' Column styles are generated only once the style is added to the bound grid, so the
        ' indexed settings below must come after Add; they assume QDRec returns at least seven
        ' columns in this order.
        dg.TableStyles.Add(ts)
        ts.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(0).HeaderText = "Receipt"
        ts.GridColumnStyles(0).Width = 80
        ts.GridColumnStyles(0).NullText = ""
        ts.GridColumnStyles(1).Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles(1).HeaderText = "Amount"
        ts.GridColumnStyles(1).Width = 80
        ts.GridColumnStyles(1).NullText = ""
        ts.GridColumnStyles(2).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(2).HeaderText = "Cash/Chq. No."
        ts.GridColumnStyles(2).Width = 100
        ts.GridColumnStyles(2).NullText = ""
        ts.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(3).HeaderText = "Chq. Date"
        ts.GridColumnStyles(3).Width = 90
        ts.GridColumnStyles(3).NullText = ""
        ts.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(4).HeaderText = "Bank"
        ts.GridColumnStyles(4).Width = 120
        ts.GridColumnStyles(4).NullText = ""
        ts.GridColumnStyles(5).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(5).HeaderText = "Details"
        ts.GridColumnStyles(5).Width = 180
        ts.GridColumnStyles(5).NullText = ""
        ts.GridColumnStyles(6).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(6).HeaderText = "User"
        ts.GridColumnStyles(6).Width = 100
        ts.GridColumnStyles(6).NullText = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
