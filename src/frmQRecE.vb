' Queries receipt vouchers from QRecTotal in four ways: by customer, by user, by a month number
' and by a voucher number range. Each result is set as dg's DataSource, with a total and a row
' count, and can be previewed as a paginated bilingual statement. Four mode buttons each clear all
' four result datasets, show one input group and one print button, and point ppd at the matching
' print document. The combo handlers and btnNr_Click then fill that mode's dataset. Each print
' button checks its gate flag, resets the shared print state (SN, tRec, CurAmount, TotalAmount,
' myLine) and opens the preview. The PrintPage handler for that mode draws the titles and up to 38
' rows per page, and the next page resumes from SN. The customer statement prints from dsPrint,
' which is re-queried at print time, while the other three print straight from dsByUser, dsByDate
' and dsByNr.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class frmQRecE
    ''' <summary>
    ''' Customer list (fldCus, fldName) in name order. cboCus is bound to this table, and both
    ''' cboCus_SelectedIndexChanged and btnPrint_Click read customer rows from it.
    ''' </summary>
    Dim dsCus As New DataSet
    ''' <summary>
    ''' Result of the latest customer search. Only the on-screen grid and totals use it, because
    ''' btnPrint_Click re-queries into dsPrint.
    ''' </summary>
    Dim dsByCus As New DataSet
    ''' <summary>
    ''' Result of the latest user search. btnPrintU_Click and pdUser_PrintPage read it directly, so
    ''' the preview shows whatever rows it holds when printing starts.
    ''' </summary>
    Dim dsByUser As New DataSet
    ''' <summary>
    ''' Result of the latest month search, read directly by btnM_Click and pdMonth_PrintPage.
    ''' </summary>
    Dim dsByDate As New DataSet
    ''' <summary>
    ''' Result of the latest number-range search, read directly by btnNrPrint_Click and
    ''' pdNr_PrintPage.
    ''' </summary>
    Dim dsByNr As New DataSet
    ''' <summary>
    ''' Company details, filled once on Load. Every title printer reads only Rows(0), so the first
    ''' row of tblCo is the one printed on every page.
    ''' </summary>
    Dim dsCo As New DataSet
    'Printing Vars
    Dim msngCurrentPage As Single
    ''' <summary>
    ''' Page estimate, rewritten by each PrintPage handler as rowcount / 37 + 1 and only compared
    ''' with msngCurrentPage. Example: 75 rows give 74 / 37 + 1 = 3.
    ''' </summary>
    Dim msngPages As Single
    ''' <summary>
    ''' Set by each print button to the row count minus one, then counted down by one for every row
    ''' drawn.
    ''' </summary>
    Dim myLine As Integer
    ''' <summary>
    ''' Rows for the customer statement, filled by btnPrint_Click and read by pd_PrintPage.
    ''' </summary>
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' Serial number printed in the first column, and also the paging cursor: a page starts drawing
    ''' at row index SN - 1. Each print button sets it to 1, and the page that draws the last row
    ''' sets it back to 1.
    ''' </summary>
    Dim SN As Integer
    ''' <summary>
    ''' Grand total printed in the statement footer. Each print button sums it from the dataset
    ''' about to be printed, before the preview opens.
    ''' </summary>
    Dim tRec As Decimal
    ''' <summary>
    ''' Running sum of the amounts drawn so far, carried from page to page and zeroed when the last
    ''' row is drawn.
    ''' </summary>
    Dim CurAmount As Single
    ''' <summary>
    ''' Sum of the same rows as tRec, computed by each print button.
    ''' </summary>
    Dim TotalAmount As Single
    ''' <summary>
    ''' Customer number shown in the customer statement titles. It is set, together with strName, by
    ''' btnPrint_Click.
    ''' </summary>
    Dim strNo As String
    Dim strName As String
    ''' <summary>
    ''' Caption given to the preview window. Each mode button sets it.
    ''' </summary>
    Dim strCri As String
    Dim strCriE As String
    ''' <summary>
    ''' Print gates. Each becomes True through a combo losing focus or a range search, blnCus,
    ''' blnUser and blnMonth also through their combo's choice, and nothing after Load sets one back
    ''' to False.
    ''' </summary>
    Dim blnCus As Boolean
    Dim blnUser As Boolean
    Dim blnMonth As Boolean
    Dim blnNr As Boolean

    ''' <summary>
    ''' The designer controls are built here, so they exist before Load binds the combos.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the customer search whenever the chosen customer changes, including the change raised
    ''' while Load binds cboCus. It takes fldCus from the chosen row, queries QRecTotal for that
    ''' number, sets dsByCus as dg's DataSource with a fixed column style, and sums SumOffldAmount
    ''' into lblTotal and lblCount.
    ''' </summary>
    Private Sub cboCus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCus.SelectedIndexChanged
        On Error Resume Next
        blnCus = True
        ' Looking up the row by SelectedIndex works only while cboCus stays bound to this same
        ' tblCustomer table in the same order. Sorting one and not the other picks the wrong
        ' customer number. A typed name that is no item leaves lblNo empty.
        lblNo.Text = ""
        lblNo.Text = dsCus.Tables(0).Rows(cboCus.SelectedIndex).Item("fldCus")
        lblTotal.Text = ""
        lblCount.Text = ""
        'Get Details From QRecTotal
        Dim sqlCov As New OleDbCommand()
        sqlCov.CommandText = "SELECT * FROM QRecTotal WHERE  fldCus = ?"
        ' OleDb binds ? placeholders by position, not by name. CInt of an empty lblNo raises, so
        ' under On Error Resume Next the parameter is never added, and the fill that follows fails
        ' and is skipped as well.
        sqlCov.Parameters.AddWithValue("?", CInt(lblNo.Text))
        sqlCov.Connection = Conn
        Dim da As New OleDbDataAdapter()
        da.SelectCommand = sqlCov
        ' Cleared before Fill so the dataset holds only this customer's rows; Fill alone would
        ' append them to the previous search's rows.
        dsByCus.Clear()
        da.Fill(dsByCus, "QRecTotal")

        ' Detaching the source and clearing TableStyles first leaves a single style mapped to
        ' QRecTotal when s1 is added below.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        ' DataMember names the table inside the DataSet, which is the same name that was passed to
        ' Fill.
        dg.DataSource = dsByCus
        dg.DataMember = "QRecTotal"
        Dim s1 As New DataGridTableStyle
        With s1
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            ' MappingName must equal the table name given to Fill, QRecTotal, or the style does
            ' not apply to this table.
            .MappingName = dsByCus.Tables(0).TableName
            'Add The Style Object To DataGrid
            dg.TableStyles.Add(s1)
            'Format Properties
            .GridColumnStyles(0).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(0).HeaderText = "R.V. No."
            .GridColumnStyles(0).NullText = ""
            .GridColumnStyles(0).Width = 100
            .GridColumnStyles(1).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(1).HeaderText = "Customer No."
            .GridColumnStyles(1).NullText = ""
            .GridColumnStyles(1).Width = 80
            .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(2).HeaderText = "Customer Name"
            .GridColumnStyles(2).NullText = ""
            .GridColumnStyles(2).Width = 200
            .GridColumnStyles(3).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(3).HeaderText = "Date"
            .GridColumnStyles(3).NullText = ""
            .GridColumnStyles(3).Width = 100
            .GridColumnStyles(4).Alignment = HorizontalAlignment.Right
            .GridColumnStyles(4).HeaderText = "Amount"
            .GridColumnStyles(4).NullText = ""
            .GridColumnStyles(4).Width = 100
            .GridColumnStyles(5).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(5).HeaderText = "User"
            .GridColumnStyles(5).NullText = ""
            .GridColumnStyles(5).Width = 90
            .GridColumnStyles(6).Width = 0
            'hide no. of Column
        End With
        'Calculte Total And Count
        Dim c As Integer
        Dim cTotal As Decimal
        ' When the loop ends, c equals the row count. With 3 rows, c takes 0, 1 and 2 and stops at
        ' 3; with no rows the body never runs and c stays 0. lblCount shows that value.
        For c = 0 To dsByCus.Tables(0).Rows.Count - 1
            ' The amount comes late-bound from an Object. A row whose amount cannot be added
            ' raises, and On Error Resume Next skips only that addition, so the total leaves that
            ' row out.
            cTotal = cTotal + dsByCus.Tables(0).Rows(c).Item("SumOffldAmount")
        Next
        ' The "###,###,###.00" part groups thousands and keeps two decimals: 1234.5 gives
        ' 1,234.50, and a zero total gives .00 because # prints no leading zero. strCur is part of
        ' the same format string.
        lblTotal.Text = cTotal.ToString(strCur & " ###,###,###.00")
        lblCount.Text = c

    End Sub

    ''' <summary>
    ''' Loads the company data and fills both combos, then resets the state those bindings disturbed
    ''' and opens in customer mode. Binding each combo raises its SelectedIndexChanged, which runs a
    ''' search and sets that mode's gate flag. That is why the clears and the False assignments
    ''' below must come after both bindings.
    ''' </summary>
    Private Sub frmQRecE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        'Get Company Data
        Dim sqlCo As New OleDbCommand()
        sqlCo.CommandText = "SELECT * FROM tblCo"
        sqlCo.Connection = Conn
        Dim da As New OleDbDataAdapter()
        da.SelectCommand = sqlCo
        ' Filled once here; the title printers read it again on every page.
        da.Fill(dsCo, "tblCo")
        'Get Customer Affairs 
        Dim sqlCov As New OleDbCommand()
        sqlCov.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        sqlCov.Connection = Conn
        Dim da1 As New OleDbDataAdapter()
        da1.SelectCommand = sqlCov
        ' dsCus is filled before cboCus gets its DataSource, because the binding raises
        ' cboCus_SelectedIndexChanged, which indexes rows of dsCus.
        da1.Fill(dsCus, "tblCustomer")
        cboCus.DataSource = dsCus.Tables("tblCustomer")
        cboCus.DisplayMember = "fldName"
        'Get Users
        Dim sqlU As New OleDbCommand()
        sqlU.CommandText = "SELECT fldUser FROM tblUser "
        sqlU.Connection = Conn
        Dim da2 As New OleDbDataAdapter()
        da2.SelectCommand = sqlU
        ' dsU is local, but its table stays reachable as cboUser's DataSource after Load returns.
        Dim dsU As New DataSet
        da2.Fill(dsU, "tblUser")
        cboUser.DataSource = dsU.Tables("tblUser")
        cboUser.DisplayMember = "fldUser"
        'Clear Data Sets
        dsByCus.Clear()
        blnCus = False ' The binding above ran the customer search; no customer is chosen yet.
        dsByUser.Clear()
        blnUser = False ' The binding above ran the user search; no user is chosen yet.
        dsByDate.Clear()
        dsByNr.Clear()
        'Display Statistics Groupbox As Default
        btnCus.BackColor = Color.LightBlue
        'Labels Font Color
        lblCus.ForeColor = Color.Red
        'clear listview
        lvRec.Clear()
        'clear lblTotal Balance 
        lblTotal.Text = ""
        lblCount.Text = ""
        'Print Button
        btnPrint.Visible = True
        btnPrint.Enabled = True
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnM.Visible = False
        btnM.Enabled = False
        btnNrPrint.Visible = False
        btnNrPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs the month search. cboMonth.Text goes through CInt and is compared with fldD. The result
    ''' is set as dg's DataSource with the same column style as the other searches, the totals are
    ''' recomputed, and lblM gets a month name chosen by SelectedIndex. Example: text "3" at index 2
    ''' queries fldD = 3 and writes March.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        On Error Resume Next
        blnMonth = True
        Dim sqlD As New OleDbCommand()
        sqlD.CommandText = "SELECT * FROM QRecTotal WHERE  fldD = ?"
        ' If CInt cannot convert the text, the command is left without a parameter, and the
        ' failing fill is skipped under On Error Resume Next.
        sqlD.Parameters.AddWithValue("?", CInt(cboMonth.Text))
        sqlD.Connection = Conn
        Dim da As New OleDbDataAdapter()
        da.SelectCommand = sqlD
        ' Clear-then-fill matters here because pdMonth_PrintPage later prints this dataset as it
        ' stands.
        dsByDate.Clear()
        da.Fill(dsByDate, "QRecTotal")
        dg.DataSource = Nothing
        dg.TableStyles.Clear()

        dg.DataSource = dsByDate
        dg.DataMember = "QRecTotal"
        Dim s1 As New DataGridTableStyle
        With s1
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .MappingName = dsByDate.Tables(0).TableName
            'Add The Style Object To DataGrid
            dg.TableStyles.Add(s1)
            'Format Properties
            .GridColumnStyles(0).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(0).HeaderText = "R.V. No."
            .GridColumnStyles(0).NullText = ""
            .GridColumnStyles(0).Width = 100
            .GridColumnStyles(1).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(1).HeaderText = "Customer No."
            .GridColumnStyles(1).NullText = ""
            .GridColumnStyles(1).Width = 80
            .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(2).HeaderText = "Customer Name"
            .GridColumnStyles(2).NullText = ""
            .GridColumnStyles(2).Width = 200
            .GridColumnStyles(3).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(3).HeaderText = "Date"
            .GridColumnStyles(3).NullText = ""
            .GridColumnStyles(3).Width = 100
            .GridColumnStyles(4).Alignment = HorizontalAlignment.Right
            .GridColumnStyles(4).HeaderText = "Amount"
            .GridColumnStyles(4).NullText = ""
            .GridColumnStyles(4).Width = 100
            .GridColumnStyles(5).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(5).HeaderText = "User"
            .GridColumnStyles(5).NullText = ""
            .GridColumnStyles(5).Width = 90
            .GridColumnStyles(6).Width = 0
            'hide no. of Column
        End With
        'Calculte Total And Count
        Dim c As Integer
        Dim cTotal As Decimal
        ' Same total and count as the customer search: c ends at the row count, and an empty
        ' result shows 0 rows and .00.
        For c = 0 To dsByDate.Tables(0).Rows.Count - 1
            cTotal = cTotal + dsByDate.Tables(0).Rows(c).Item("SumOffldAmount")
        Next
        lblTotal.Text = cTotal.ToString(strCur & " ###,###,###.00")
        lblCount.Text = c
        'Write Month Name
        Select Case cboMonth.SelectedIndex
            Case 0
                lblM.Text = "January"
            Case 1
                lblM.Text = "February"
            Case 2
                lblM.Text = "March"
            Case 3
                lblM.Text = "April"
            Case 4
                lblM.Text = "May"
            Case 5
                lblM.Text = "June"
            Case 6
                lblM.Text = "July"
            Case 7
                lblM.Text = "August"
            Case 8
                lblM.Text = "September"
            Case 9
                lblM.Text = "October"
            Case 10
                lblM.Text = "November"
            Case 11
                lblM.Text = "December"
        End Select
    End Sub

    ''' <summary>
    ''' Switches to customer mode. All four result datasets are cleared, gbCus and btnPrint are the
    ''' only group and print button shown, and ppd is pointed at pd so the preview renders through
    ''' pd_PrintPage. The gate flags are left as they are.
    ''' </summary>
    Private Sub btnCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCus.Click
        On Error Resume Next
        'clear listview
        lvRec.Clear()
        'Statistics Groupbox
        btnCus.BackColor = Color.LightBlue
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.Lavender
        'Labels Font Color
        lblCus.ForeColor = Color.Red
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Black
        'Clear Dataset ByCus
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        'display Groupbox
        gbCus.Visible = True
        gbUser.Visible = False
        gbNr.Visible = False
        gbDate.Visible = False
        'clear listview And Tolals
        lvRec.Clear()
        'clear lblTotal Balance 
        lblTotal.Text = ""
        lblCount.Text = ""
        'Print Button
        btnPrint.Visible = True
        btnPrint.Enabled = True
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnM.Visible = False
        btnM.Enabled = False
        btnNrPrint.Visible = False
        btnNrPrint.Enabled = False
        'Determine Print Preview Parameters
        strCri = "Receipt Vouchers Statement By Customer"
        ' pd's PrintPage event is handled by pd_PrintPage, so this assignment decides which layout
        ' and which dataset the preview draws.
        ppd.Document = pd
    End Sub

    ''' <summary>
    ''' Switches to user mode the same way btnCus_Click does. It shows gbUser and btnPrintU and
    ''' routes ppd to pdUser, whose handler prints straight from dsByUser.
    ''' </summary>
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        On Error Resume Next
        'Statistics Groupbox
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.LightBlue
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.Lavender
        'Labels Font Color
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Red
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Black
        'Clear Dataset ByCus
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        'display Groupbox
        gbCus.Visible = False
        gbUser.Visible = True
        gbNr.Visible = False
        gbDate.Visible = False
        'clear listview And tolals
        lvRec.Clear()
        'clear lblTotal Balance 
        lblTotal.Text = ""
        lblCount.Text = ""
        'Print Button
        btnPrint.Visible = False
        btnPrint.Enabled = False
        btnPrintU.Visible = True
        btnPrintU.Enabled = True
        btnM.Visible = False
        btnM.Enabled = False
        btnNrPrint.Visible = False
        btnNrPrint.Enabled = False
        'Determine Print Preview Parameters
        strCri = "Rceipts List By User"
        ppd.Document = pdUser
    End Sub

    ''' <summary>
    ''' Switches to month mode: gbDate and btnM are shown, and ppd is routed to pdMonth, whose
    ''' handler reads dsByDate.
    ''' </summary>
    Private Sub btnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDate.Click
        On Error Resume Next
        'Statistics Groupbox
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.LightBlue
        'Labels Font Color
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Red
        'Clear Dataset ByCus
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        'display Groupbox
        gbCus.Visible = False
        gbUser.Visible = False
        gbNr.Visible = False
        gbDate.Visible = True
        'clear listview And tolals
        lvRec.Clear()
        'clear lblTotal Balance 
        lblTotal.Text = ""
        lblCount.Text = ""
        'Print Button
        btnPrint.Visible = False
        btnPrint.Enabled = False
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnM.Visible = True
        btnM.Enabled = True
        btnNrPrint.Visible = False
        btnNrPrint.Enabled = False
        'Determine Print Preview Parameters
        strCri = "طباعة كشف سندات القبض حسب الشهر"
        ' pdMonth's PrintPage event goes to pdMonth_PrintPage, which draws the six-column month
        ' layout.
        ppd.Document = pdMonth
    End Sub

    ''' <summary>
    ''' Switches to number-range mode: gbNr and btnNrPrint are shown, and ppd is routed to pdNr,
    ''' whose handler reads dsByNr.
    ''' </summary>
    Private Sub btnNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        On Error Resume Next
        'Statistics Groupbox
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.LightBlue
        btnDate.BackColor = Color.Lavender
        'Labels Font Color
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Red
        lblDate.ForeColor = Color.Black
        'Clear Dataset ByCus
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        'display Groupbox
        gbCus.Visible = False
        gbUser.Visible = False
        gbNr.Visible = True
        gbDate.Visible = False
        'clear listview And tolals
        lvRec.Clear()
        'clear lblTotal Balance 
        lblTotal.Text = ""
        lblCount.Text = ""
        'Print Button
        btnPrint.Visible = False
        btnPrint.Enabled = False
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnM.Visible = False
        btnM.Enabled = False
        btnNrPrint.Visible = True
        btnNrPrint.Enabled = True
        'Determine Print Preview Parameters
        strCri = "Receipt Vouchers List By Number"
        ppd.Document = pdNr
    End Sub

    ''' <summary>
    ''' Runs the user search with cboUser.Text as the LIKE operand, sets dsByUser as dg's DataSource
    ''' and recomputes lblTotal and lblCount as the other searches do. It also runs once while Load
    ''' binds cboUser.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        On Error Resume Next
        blnUser = True
        lblTotal.Text = ""
        lblCount.Text = ""
        'Get Details From QRecTotal
        Dim sqlUser As New OleDbCommand()
        sqlUser.CommandText = "SELECT * FROM QRecTotal WHERE  fldUser LIKE ?"
        ' No wildcard is added around the text, so a plain user name matches only rows whose
        ' fldUser equals it, and any wildcard character in the combo text widens the match.
        sqlUser.Parameters.AddWithValue("?", cboUser.Text)
        sqlUser.Connection = Conn
        Dim da As New OleDbDataAdapter()
        da.SelectCommand = sqlUser
        ' pdUser_PrintPage reads this dataset later, so it must hold exactly the current user's
        ' rows, which is why it is cleared before Fill.
        dsByUser.Clear()
        da.Fill(dsByUser, "QRecTotal")

        dg.DataSource = Nothing
        dg.TableStyles.Clear()

        dg.DataSource = dsByUser
        dg.DataMember = "QRecTotal"
        Dim s1 As New DataGridTableStyle
        With s1
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .MappingName = dsByUser.Tables(0).TableName
            'Add The Style Object To DataGrid
            dg.TableStyles.Add(s1)
            'Format Properties
            .GridColumnStyles(0).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(0).HeaderText = "R.V. No."
            .GridColumnStyles(0).NullText = ""
            .GridColumnStyles(0).Width = 100
            .GridColumnStyles(1).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(1).HeaderText = "Customer No."
            .GridColumnStyles(1).NullText = ""
            .GridColumnStyles(1).Width = 80
            .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(2).HeaderText = "Customer Name"
            .GridColumnStyles(2).NullText = ""
            .GridColumnStyles(2).Width = 200
            .GridColumnStyles(3).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(3).HeaderText = "Date"
            .GridColumnStyles(3).NullText = ""
            .GridColumnStyles(3).Width = 100
            .GridColumnStyles(4).Alignment = HorizontalAlignment.Right
            .GridColumnStyles(4).HeaderText = "Amount"
            .GridColumnStyles(4).NullText = ""
            .GridColumnStyles(4).Width = 100
            .GridColumnStyles(5).Alignment = HorizontalAlignment.Center
            .GridColumnStyles(5).HeaderText = "User"
            .GridColumnStyles(5).NullText = ""
            .GridColumnStyles(5).Width = 90
            .GridColumnStyles(6).Width = 0
            'hide no. of Column
        End With
        'Calculte Total And Count
        Dim c As Integer
        Dim cTotal As Decimal
        For c = 0 To dsByUser.Tables(0).Rows.Count - 1
            cTotal = cTotal + dsByUser.Tables(0).Rows(c).Item("SumOffldAmount")
        Next
        lblTotal.Text = cTotal.ToString(strCur & " ###,###,###.00")
        lblCount.Text = c
    End Sub

    ''' <summary>
    ''' Validates the From and To text, queries QRecTotal for fldRec between the two numbers
    ''' inclusive, sets dsByNr as dg's DataSource and totals it. Unlike the other searches it uses
    ''' Try/Catch, so a conversion or query error shows its message box instead of being skipped
    ''' silently.
    ''' </summary>
    Private Sub btnNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNr.Click
        'If Number Not Specified
        Dim tRec As Decimal
        ' Example: From "5" with an empty To stops at the first test. From "10" to "5" stops at
        ' the range test because Val gives 10 > 5. Val gives 0 for text without leading digits, so
        ' "abc" to "5" passes both tests and fails later in Convert.ToInt32.
        If txtFrom.Text = "" Or txtTo.Text = "" Then
            MessageBox.Show("Please Specify Vouchers Range", "Vouchers Range", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf Val(txtFrom.Text) > Val(txtTo.Text) Then
            MessageBox.Show("The Number Range Entered Is Not Correct ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            ' Convert.ToInt32 accepts only whole-number text within Int32 range. "12.5" or "abc"
            ' raises FormatException, and the Catch shows its message.
            Dim intRange1 As Integer = Convert.ToInt32(txtFrom.Text)
            Dim intRange2 As Integer = Convert.ToInt32(txtTo.Text)

            Dim sqlNr As New OleDbCommand()
            ' Both ends are inclusive, so From 100 To 105 returns vouchers 100 through 105. OleDb
            ' binds the two placeholders in the order the parameters are added, so intRange1 must
            ' be added before intRange2.
            sqlNr.CommandText = "SELECT * FROM QRecTotal WHERE  fldRec >= ? AND fldRec <= ?"
            sqlNr.Parameters.AddWithValue("?", intRange1)
            sqlNr.Parameters.AddWithValue("?", intRange2)
            sqlNr.Connection = Conn
            Dim da As New OleDbDataAdapter()
            da.SelectCommand = sqlNr
            dsByNr.Clear()
            da.Fill(dsByNr, "QRecTotal")

            dg.DataSource = Nothing
            dg.TableStyles.Clear()

            dg.DataSource = dsByNr
            dg.DataMember = "QRecTotal"

            Dim s1 As New DataGridTableStyle
            With s1
                .AlternatingBackColor = Color.LightBlue
                .GridLineStyle = DataGridLineStyle.Solid
                .GridLineColor = Color.Navy
                .ReadOnly = True
                .MappingName = dsByNr.Tables(0).TableName
                'Add The Style Object To DataGrid
                dg.TableStyles.Add(s1)
                'Format Properties
                .GridColumnStyles(0).Alignment = HorizontalAlignment.Center
                .GridColumnStyles(0).HeaderText = "R.V. No."
                .GridColumnStyles(0).NullText = ""
                .GridColumnStyles(0).Width = 100
                .GridColumnStyles(1).Alignment = HorizontalAlignment.Center
                .GridColumnStyles(1).HeaderText = "Customer No."
                .GridColumnStyles(1).NullText = ""
                .GridColumnStyles(1).Width = 80
                .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
                .GridColumnStyles(2).HeaderText = "Customer Name"
                .GridColumnStyles(2).NullText = ""
                .GridColumnStyles(2).Width = 200
                .GridColumnStyles(3).Alignment = HorizontalAlignment.Center
                .GridColumnStyles(3).HeaderText = "Date"
                .GridColumnStyles(3).NullText = ""
                .GridColumnStyles(3).Width = 100
                .GridColumnStyles(4).Alignment = HorizontalAlignment.Right
                .GridColumnStyles(4).HeaderText = "Amount"
                .GridColumnStyles(4).NullText = ""
                .GridColumnStyles(4).Width = 100
                .GridColumnStyles(5).Alignment = HorizontalAlignment.Center
                .GridColumnStyles(5).HeaderText = "User"
                .GridColumnStyles(5).NullText = ""
                .GridColumnStyles(5).Width = 90
                .GridColumnStyles(6).Width = 0
                'hide no. of Column
            End With
            'Calculte Total And Count
            Dim c As Integer
            ' c ends at the row count, as in the other searches; here the sum goes into the local
            ' tRec.
            For c = 0 To dsByNr.Tables(0).Rows.Count - 1
                tRec = tRec + dsByNr.Tables(0).Rows(c).Item("SumOffldAmount")
            Next
            lblTotal.Text = tRec.ToString(strCur & " ###,###,###.00")
            lblCount.Text = c
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
        blnNr = True
    End Sub

    ''' <summary>
    ''' Draws the fixed top of each customer-statement page. That covers the logo, the company
    ''' fields with fldNameE and fldAddE through BoxEN at the left and fldNameA and fldAddA through
    ''' BoxAR to the right, the two-line title, and strNo and strName. It also draws a rule and the
    ''' two-row heading boxes for five columns. pd_PrintPage calls it at the start of every page, so
    ''' each page repeats it.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'Print Titles For The Page
        On Error Resume Next
        'Get Logo File
        Dim logofile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(logofile)
            ' A 100 × 100 box at x 360, y 55, between the left and right columns.
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        'Company Name 
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold)
        ' The name row spans x 30 to 410 on the left and 415 to 795 on the right, measured from
        ' the page edge. fntTitle.Height + 5 leaves a little room under the text.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntTitle)
        'Company Address And Contact 
        fntTitle = New Font("Arial", 12)
        ' The address and contact boxes are 300 wide: the left ones start at 30, and the right
        ' ones start at 495 and end at 795 like the name row. The rows sit at y 50, 75, 95 and
        ' 115.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntTitle)
        'Print Page Title
        fntTitle = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 260, ev.PageBounds.Top + 170, 320, fntTitle.Height + 5, "كشف سندات القبض حسب العميل ", fntTitle)
        BoxCenter(ev, ev.PageBounds.Left + 240, ev.PageBounds.Top + 187, 360, fntTitle.Height + 5, "Receipt Vouchers Statement By Customer", fntTitle)
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, fntTitle.Height + 5, ":رقم العميل", fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, fntTitle.Height + 5, "Customer No.:", fntTitle)
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, fntTitle.Height + 5, ":اسم العميل", fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, fntTitle.Height + 5, "Customer Name:", fntTitle)
        'Print Account No
        fntTitle = New Font("Arial", 10, FontStyle.Bold)
        ' strNo and strName are read when the page is drawn; btnPrint_Click sets both before it
        ' opens the preview.
        BoxEN(ev, ev.PageBounds.Left + 172, ev.PageBounds.Top + 215, 70, fntTitle.Height + 5, strNo, fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 172, ev.PageBounds.Top + 235, 400, fntTitle.Height + 5, strName, fntTitle)
        'Drawing Lines
        'Pen Object
        Dim p As Pen = New Pen(Color.Black)
        'Underscore Title
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        'print heading
        ev.Graphics.DrawLine(p, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)
        ' Each heading is two stacked boxes, 23 high, at y 260 and 283. The boxes span x 50–150,
        ' 154–264, 268–388, 392–552 and 556–786 with 4-unit gaps. Their text boxes sit 3 units
        ' inside, at the same x values pd_PrintPage uses for the row cells.
        Dim rc1 As Rectangle
        rc1 = New Rectangle(50, 260, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(50, 283, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 53, 262, 90, 19, "تسلسل", fntTitle)
        BoxCenter(ev, 53, 285, 90, 19, "S.N.", fntTitle)
        rc1 = New Rectangle(154, 260, 110, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(154, 283, 110, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 157, 262, 100, 19, "رقم السند", fntTitle)
        BoxCenter(ev, 157, 285, 100, 19, "Voucher No.", fntTitle)
        rc1 = New Rectangle(268, 260, 120, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(268, 283, 120, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 270, 262, 110, 19, "تاريخ السند", fntTitle)
        BoxCenter(ev, 270, 285, 110, 19, "Voucher Date", fntTitle)
        rc1 = New Rectangle(392, 260, 160, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(392, 283, 160, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 395, 262, 150, 19, "مبلغ السند", fntTitle)
        BoxCenter(ev, 395, 285, 150, 19, "Voucher Amount", fntTitle)
        rc1 = New Rectangle(556, 260, 230, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(556, 283, 230, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 560, 262, 220, 19, "المستخدم", fntTitle)
        BoxCenter(ev, 560, 285, 220, 19, "User", fntTitle)

    End Sub

    ''' <summary>
    ''' Prepares and opens the customer statement preview. It reads the customer number from lblNo,
    ''' re-queries QRecTotal into dsPrint, sums the rows into tRec and TotalAmount, and looks up the
    ''' name in dsCus. It then resets SN to 1 and shows ppd modally, and pd_PrintPage draws the
    ''' pages from dsPrint while the dialog is open.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        On Error Resume Next
        'If Customer Not Selected
        If blnCus = False Then
            MessageBox.Show("Please Select Customer First", "Select Customer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnCus = True Then
            Dim lngNo As Integer

            ' The label text is converted implicitly. If it is empty the conversion raises and,
            ' under On Error Resume Next, lngNo stays 0, so the query looks for fldCus = 0.
            lngNo = lblNo.Text

            ' These resets must come before ShowDialog, because pd_PrintPage starts at row SN - 1
            ' and adds to CurAmount; values left from an earlier preview would shift the rows or
            ' the sums.
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            ' Cleared so that Fill replaces the previous statement's rows instead of appending to
            ' them.
            dsPrint.Clear()
            Dim SQL As String
            SQL = "SELECT * FROM QRecTotal WHERE fldCus = ?"
            Dim sqlT As New OleDbCommand
            sqlT.CommandText = SQL
            sqlT.Parameters.AddWithValue("?", lngNo)
            sqlT.Connection = Conn
            Dim da As New OleDbDataAdapter()
            da.SelectCommand = sqlT
            da.Fill(dsPrint, "QRecTotal")


            'Calculte Total
            Dim c As Integer
            Dim dr As Integer
            ' tRec is the figure printed at the foot, and TotalAmount below sums the same rows.
            For dr = 0 To dsPrint.Tables(0).Rows.Count - 1
                tRec = tRec + dsPrint.Tables(0).Rows(dr).Item("SumOffldAmount")

            Next
            ' Both fields are set to Nothing first, so a failed name lookup leaves strName empty.
            ' A filter such as "fldCus = 17" that matches no row returns an empty array, and
            ' indexing it with (0) raises and is skipped.
            strNo = Nothing

            strName = Nothing
            strNo = lblNo.Text
            ' The printed customer's name, not a name typed into the combo.
            strName = dsCus.Tables(0).Select("fldCus = " & lngNo)(0)("fldName")

            '***********************************************************
            myLine = dsPrint.Tables(0).Rows.Count - 1
            For c = 0 To dsPrint.Tables(0).Rows.Count - 1
                'Calculte Total Amount
                TotalAmount = TotalAmount + dsPrint.Tables(0).Rows(c).Item("SumOffldAmount")

            Next
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview closes. The PrintPage events for the preview,
            ' and for any printing started from it, run during this call.
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the customer statement each time it is raised. It draws the titles first,
    ''' then rows from index SN - 1 in 20-unit steps. On the page that draws the last row it prints
    ''' the footer total from tRec, resets CurAmount and SN, and ends the document; any other page
    ''' asks for another page.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        On Error Resume Next
        PrintPageTitles(e)
        Dim i As Integer
        ' 37 is the last offset, not the row count: the loop covers offsets 0 to 37, so a page
        ' holds 38 rows.
        Dim PagelimitPS As Integer = 37
        ' Index of the last row, or -1 when the dataset is empty.
        Dim rowcount As Integer = dsPrint.Tables(0).Rows.Count - 1
        Dim fntPrint As Font
        Dim y As Integer = 310
        'Calculate Page Numbers
        msngPages = Convert.ToSingle((rowcount / PagelimitPS) + 1)
        fntPrint = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then
            ' SN - 1 to SN - 1 + PagelimitPS is 38 passes, and the next page goes on from SN. The
            ' first row sits at y 310, just under the heading boxes that end at 283 + 23 = 306.
            ' Each row steps 20 down, so the last row on a page sits at 310 + 37 × 20 = 1050.
            For i = SN - 1 To SN - 1 + PagelimitPS
                ' SN is drawn as the serial, so the serial is always the row index plus one.
                BoxCenter(e, 53, y, 90, 19, SN, fntPrint)
                BoxCenter(e, 157, y, 100, 19, dsPrint.Tables(0).Rows(i).Item("fldRec"), fntPrint)
                BoxCenter(e, 270, y, 110, 19, dsPrint.Tables(0).Rows(i).Item("fldDate"), fntPrint)
                Dim tAmount As Decimal
                tAmount = dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
                ' Row amounts are drawn without the currency prefix; only the footer total carries
                ' strCur.
                BoxAR(e, 395, y, 150, 19, tAmount.ToString("###,###,###.00"), fntPrint)
                BoxCenter(e, 560, y, 220, 19, dsPrint.Tables(0).Rows(i).Item("fldUser"), fntPrint)
                CurAmount = CurAmount + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
                y = y + 20
                SN = SN + 1
                myLine = myLine - 1
                ' The statement ends on the last row, whatever the amounts. With no rows, the row
                ' reads raise and are skipped, and row 0 is past the last (-1). The page then
                ' prints only the headings and a zero total.
                If i >= rowcount Then
                    ' The footer goes 40 below the next free row. With 75 rows, page two draws
                    ' indexes 38 to 74, which is 37 rows, leaving y at 310 + 37 × 20 = 1050 and
                    ' putting the footer at 1090.
                    BoxAR(e, 630, y + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntPrint)
                    BoxEN(e, 40, y + 40, 175, 19, "Receipt Vouchers Amount: ", fntPrint)
                    fntPrint = New Font("Arial", 10, FontStyle.Bold)
                    ' The footer shows tRec, which btnPrint_Click summed before the preview
                    ' opened, not CurAmount, which is summed while drawing.
                    BoxAR(e, 320, y + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntPrint)
                    ' Reset so that a second rendering of the same document, such as printing from
                    ' the preview window, starts its running sum at zero and its rows at the first.
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            ' Reached only when all 38 rows were drawn without meeting the last. The preview then
            ' raises PrintPage again for another page.
            e.HasMorePages = True
        End If
        'IF TRIAL VERSION THEN PRINT TRAIL
        If blnActive = False Then
            sTrialE(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Same title block as PrintPageTitles, but with the user-statement title and cboUser.Text as
    ''' the user name. Its last heading column is the customer name instead of the user.
    ''' pdUser_PrintPage calls it on every page.
    ''' </summary>
    Private Sub PrintPageTitlesUser(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'Print Titles For The Page
        On Error Resume Next
        'Get Logo File
        Dim logofile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(logofile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        'Company Name 
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntTitle)
        'Company Address And Contact 
        fntTitle = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntTitle)
        'Print Page Title
        fntTitle = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 270, ev.PageBounds.Top + 170, 270, fntTitle.Height + 5, "كشف سندات القبض حسب المستخدم ", fntTitle)
        BoxCenter(ev, ev.PageBounds.Left + 225, ev.PageBounds.Top + 187, 360, fntTitle.Height + 5, "Receipt Vouchers Statement By User", fntTitle)
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 225, 70, fntTitle.Height + 5, ":اسم المستخدم", fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 225, 85, fntTitle.Height + 5, "User Name:", fntTitle)
        'Print User Name
        fntTitle = New Font("Arial", 10, FontStyle.Bold)
        ' cboUser.Text is read when each page is drawn; the preview is shown modally, so the combo
        ' cannot be changed while the pages render.
        BoxEN(ev, ev.PageBounds.Left + 140, ev.PageBounds.Top + 225, 120, fntTitle.Height + 5, cboUser.Text, fntTitle)
        'Drawing Lines
        'Pen Object
        Dim p As Pen = New Pen(Color.Black)
        'Underscore Title
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        'print heading
        ev.Graphics.DrawLine(p, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)
        Dim rc1 As Rectangle
        rc1 = New Rectangle(50, 260, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(50, 283, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 53, 262, 90, 19, "تسلسل", fntTitle)
        BoxCenter(ev, 53, 285, 90, 19, "S.N.", fntTitle)
        rc1 = New Rectangle(154, 260, 110, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(154, 283, 110, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 157, 262, 100, 19, "رقم السند", fntTitle)
        BoxCenter(ev, 157, 285, 100, 19, "Voucher No.", fntTitle)
        rc1 = New Rectangle(268, 260, 120, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(268, 283, 120, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 270, 262, 110, 19, "تاريخ السند", fntTitle)
        BoxCenter(ev, 270, 285, 110, 19, "Voucher Date", fntTitle)
        rc1 = New Rectangle(392, 260, 160, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(392, 283, 160, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 395, 262, 150, 19, "مبلغ السند", fntTitle)
        BoxCenter(ev, 395, 285, 150, 19, "Voucher Amount", fntTitle)
        rc1 = New Rectangle(556, 260, 230, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(556, 283, 230, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        ' The last column holds the customer name, since every row in a user statement shares one
        ' user.
        BoxCenter(ev, 560, 262, 220, 19, "اسم العميل", fntTitle)
        BoxCenter(ev, 560, 285, 220, 19, "Customer Name", fntTitle)

    End Sub

    ''' <summary>
    ''' Paginates dsByUser exactly as pd_PrintPage paginates dsPrint. It draws 38 rows per page from
    ''' index SN - 1, prints the footer with tRec on the page that reaches the last row, and then
    ''' resets SN and CurAmount. The fifth cell prints fldName to match the heading drawn by
    ''' PrintPageTitlesUser.
    ''' </summary>
    Private Sub pdUser_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdUser.PrintPage
        On Error Resume Next
        PrintPageTitlesUser(e)
        Dim i As Integer
        Dim PagelimitPS As Integer = 37
        ' Reads the search dataset itself, so the previewed rows are the ones
        ' cboUser_SelectedIndexChanged last loaded.
        Dim rowcount As Integer = dsByUser.Tables(0).Rows.Count - 1
        Dim fntPrint As Font
        Dim y As Integer = 310
        'Calculate Page Numbers
        msngPages = Convert.ToSingle((rowcount / PagelimitPS) + 1)
        fntPrint = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then
            For i = SN - 1 To SN - 1 + PagelimitPS
                BoxCenter(e, 53, y, 90, 19, SN, fntPrint)
                BoxCenter(e, 157, y, 100, 19, dsByUser.Tables(0).Rows(i).Item("fldRec"), fntPrint)
                BoxCenter(e, 270, y, 110, 19, dsByUser.Tables(0).Rows(i).Item("fldDate"), fntPrint)
                Dim tAmount As Decimal
                tAmount = dsByUser.Tables(0).Rows(i).Item("SumOffldAmount")
                BoxAR(e, 395, y, 150, 19, tAmount.ToString("###,###,###.00"), fntPrint)
                BoxCenter(e, 560, y, 220, 19, dsByUser.Tables(0).Rows(i).Item("fldName"), fntPrint)
                CurAmount = CurAmount + dsByUser.Tables(0).Rows(i).Item("SumOffldAmount")
                y = y + 20
                SN = SN + 1
                myLine = myLine - 1
                ' Same end test as pd_PrintPage: the footer and the resets happen on whichever
                ' page draws index rowcount.
                If i >= rowcount Then
                    BoxAR(e, 630, y + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntPrint)
                    BoxEN(e, 40, y + 40, 185, 19, "Receipt Vouchers Amount: ", fntPrint)
                    fntPrint = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, y + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntPrint)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        'IF TRIAL VERSION THEN PRINT TRAIL
        If blnActive = False Then
            sTrialE(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the user statement: it resets the shared print state, sums dsByUser into tRec and
    ''' TotalAmount, and opens the preview. No query runs here; ppd renders through
    ''' pdUser_PrintPage, as btnUser_Click set it.
    ''' </summary>
    Private Sub btnPrintU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintU.Click
        On Error Resume Next
        'If User Not Selected
        If blnUser = False Then
            MessageBox.Show("Please Select User First", "Select User", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnUser = True Then


            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim c As Integer
            Dim dr As Integer
            ' tRec is summed from dsByUser as it stands, so the footer matches the rows
            ' pdUser_PrintPage will draw.
            For dr = 0 To dsByUser.Tables(0).Rows.Count - 1
                tRec = tRec + dsByUser.Tables(0).Rows(dr).Item("SumOffldAmount")
            Next
            strNo = Nothing

            strName = Nothing
            strNo = lblNo.Text
            strName = cboCus.Text

            '***********************************************************
            myLine = dsByUser.Tables(0).Rows.Count - 1
            For c = 0 To dsByUser.Tables(0).Rows.Count - 1
                'Calculte Total Amount
                TotalAmount = TotalAmount + dsByUser.Tables(0).Rows(c).Item("SumOffldAmount")
            Next
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the month statement the same way: it resets the print state, sums dsByDate into
    ''' tRec and TotalAmount, and opens the preview that btnDate_Click routed to pdMonth_PrintPage.
    ''' </summary>
    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        On Error Resume Next
        'If Month Not Selected
        If blnMonth = False Then
            MessageBox.Show("Please Select Month First", "Select Month", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnMonth = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim c As Integer
            Dim dr As Integer
            ' tRec is summed from dsByDate as it stands, so the footer matches the rows
            ' pdMonth_PrintPage will draw.
            For dr = 0 To dsByDate.Tables(0).Rows.Count - 1
                tRec = tRec + dsByDate.Tables(0).Rows(dr).Item("SumOffldAmount")
            Next

            strNo = Nothing

            strName = Nothing
            strNo = lblNo.Text
            strName = cboCus.Text

            '***********************************************************
            myLine = dsByDate.Tables(0).Rows.Count - 1
            For c = 0 To dsByDate.Tables(0).Rows.Count - 1
                'Calculte Total Amount
                TotalAmount = TotalAmount + dsByDate.Tables(0).Rows(c).Item("SumOffldAmount")
            Next
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Title block for the month statement. It draws the company header as the other title printers
    ''' do, the month title, and the month as cboMonth.Text followed by lblM. It then draws six
    ''' narrower heading columns so that both the customer name and the user fit.
    ''' </summary>
    Private Sub PrintPageTitlesMonth(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'Print Titles For The Page
        On Error Resume Next
        'Get Logo File
        Dim logofile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(logofile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        'Company Name 
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntTitle)
        'Company Address And Contact 
        fntTitle = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntTitle)
        'Print Page Title
        fntTitle = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fntTitle.Height + 5, "كشف سندات القبض حسب الشهر ", fntTitle)
        BoxCenter(ev, ev.PageBounds.Left + 250, ev.PageBounds.Top + 187, 320, fntTitle.Height + 5, "Receipt Voucher Statement By Month", fntTitle)
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, fntTitle.Height + 5, ":عن شهر", fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 130, fntTitle.Height + 5, "For The Month Of:", fntTitle)
        'Print Month
        fntTitle = New Font("Arial", 10, FontStyle.Bold)
        ' Example: text "3" with lblM reading March prints "3  March".
        BoxEN(ev, ev.PageBounds.Left + 185, ev.PageBounds.Top + 215, 150, fntTitle.Height + 5, cboMonth.Text & "  " & lblM.Text, fntTitle)
        'Drawing Lines
        'Pen Object
        Dim p As Pen = New Pen(Color.Black)
        'Underscore Title
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(p, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)
        'print heading
        Dim rc1 As Rectangle
        ' The six boxes span x 50–130, 134–229, 233–333, 337–460, 464–674 and 678–783, again with
        ' 4-unit gaps.
        rc1 = New Rectangle(50, 260, 80, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(50, 283, 80, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 53, 262, 70, 19, "تسلسل", fntTitle)
        BoxCenter(ev, 53, 285, 70, 19, "S.N.", fntTitle)
        rc1 = New Rectangle(134, 260, 95, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(134, 283, 95, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 137, 262, 85, 19, "رقم السند", fntTitle)
        BoxCenter(ev, 137, 285, 85, 19, "Voucher No.", fntTitle)
        rc1 = New Rectangle(233, 260, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(233, 283, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 236, 262, 92, 19, "تاريخ السند", fntTitle)
        BoxCenter(ev, 236, 285, 92, 19, "Voucher Date", fntTitle)
        rc1 = New Rectangle(337, 260, 123, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(337, 283, 123, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 339, 262, 115, 19, "مبلغ السند", fntTitle)
        BoxCenter(ev, 339, 285, 115, 19, "Voucher Amount", fntTitle)
        rc1 = New Rectangle(464, 260, 210, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(464, 283, 210, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 467, 262, 203, 19, "اسم العميل", fntTitle)
        BoxCenter(ev, 467, 285, 203, 19, "Customer Name", fntTitle)
        rc1 = New Rectangle(678, 260, 105, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(678, 283, 105, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 681, 262, 95, 19, "المستخدم", fntTitle)
        BoxCenter(ev, 681, 285, 95, 19, "User", fntTitle)

    End Sub

    ''' <summary>
    ''' Paginates dsByDate with the same 38-row paging, footer and resets as pd_PrintPage, drawing
    ''' six cells per row at the narrower positions set by PrintPageTitlesMonth.
    ''' </summary>
    Private Sub pdMonth_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMonth.PrintPage
        On Error Resume Next
        PrintPageTitlesMonth(e)
        Dim i As Integer
        Dim PagelimitPS As Integer = 37
        Dim rowcount As Integer = dsByDate.Tables(0).Rows.Count - 1
        Dim fntPrint As Font
        Dim y As Integer = 310
        'Calculate Page Numbers
        msngPages = Convert.ToSingle((rowcount / PagelimitPS) + 1)
        fntPrint = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then
            For i = SN - 1 To SN - 1 + PagelimitPS
                ' Cell x values sit 2 to 3 units inside the heading boxes; for example, 52 and 137
                ' fall inside the boxes that start at 50 and 134.
                BoxCenter(e, 52, y, 70, 19, SN, fntPrint)
                BoxCenter(e, 137, y, 90, 19, dsByDate.Tables(0).Rows(i).Item("fldRec"), fntPrint)
                BoxCenter(e, 235, y, 92, 19, dsByDate.Tables(0).Rows(i).Item("fldDate"), fntPrint)
                Dim tAmount As Decimal
                tAmount = dsByDate.Tables(0).Rows(i).Item("SumOffldAmount")
                BoxAR(e, 340, y, 115, 19, tAmount.ToString("###,###,###.00"), fntPrint)
                BoxCenter(e, 466, y, 212, 19, dsByDate.Tables(0).Rows(i).Item("fldName"), fntPrint)
                BoxCenter(e, 683, y, 92, 19, dsByDate.Tables(0).Rows(i).Item("fldUser"), fntPrint)
                CurAmount = CurAmount + dsByDate.Tables(0).Rows(i).Item("SumOffldAmount")
                y = y + 20
                SN = SN + 1
                myLine = myLine - 1
                If i >= rowcount Then
                    BoxAR(e, 630, y + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntPrint)
                    BoxEN(e, 40, y + 40, 185, 19, "Receipt Vouchers Amount: ", fntPrint)
                    fntPrint = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, y + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntPrint)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        'IF TRIAL VERSION THEN PRINT TRAIL
        If blnActive = False Then
            sTrialE(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Title block for the number-range statement. In place of a customer or month line it prints
    ''' the range from txtFrom and txtTo, then the same six heading columns as the month layout.
    ''' </summary>
    Private Sub PrintPageTitlesNr(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        'Print Titles For The Page
        On Error Resume Next
        'Get Logo File
        Dim logofile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(logofile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        'Company Name 
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntTitle)
        'Company Address And Contact 
        fntTitle = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntTitle.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntTitle.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntTitle)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntTitle)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntTitle.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntTitle)
        'Print Page Title
        fntTitle = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fntTitle.Height + 5, "كشف سندات القبض حسب الرقم ", fntTitle)
        BoxCenter(ev, ev.PageBounds.Left + 230, ev.PageBounds.Top + 187, 370, fntTitle.Height + 5, "Receipt Voucher Statement By Number", fntTitle)
        'Print Numbers Range
        fntTitle = New Font("Arial", 10, FontStyle.Bold)
        ' The range text comes from txtFrom and txtTo as they read when the page is drawn; the
        ' rows come from dsByNr as btnNr_Click last filled it.
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 232, 400, fntTitle.Height + 5, "From Number " & txtFrom.Text & "  To Number " & txtTo.Text, fntTitle)
        'Drawing Lines
        'Pen Object
        Dim p As Pen = New Pen(Color.Black)
        'Underscore Title
        fntTitle = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(p, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)
        'print heading
        Dim rc1 As Rectangle
        rc1 = New Rectangle(50, 260, 80, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(50, 283, 80, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 53, 262, 70, 19, "تسلسل", fntTitle)
        BoxCenter(ev, 53, 285, 70, 19, "S.N.", fntTitle)
        rc1 = New Rectangle(134, 260, 95, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(134, 283, 95, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 137, 262, 85, 19, "رقم السند", fntTitle)
        BoxCenter(ev, 137, 285, 85, 19, "Voucher No.", fntTitle)
        rc1 = New Rectangle(233, 260, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(233, 283, 100, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 236, 262, 92, 19, "تاريخ السند", fntTitle)
        BoxCenter(ev, 236, 285, 92, 19, "Voucher Date", fntTitle)
        rc1 = New Rectangle(337, 260, 123, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(337, 283, 123, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 339, 262, 115, 19, "مبلغ السند", fntTitle)
        BoxCenter(ev, 339, 285, 115, 19, "Voucher Amount", fntTitle)
        rc1 = New Rectangle(464, 260, 210, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(464, 283, 210, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 467, 262, 203, 19, "اسم العميل", fntTitle)
        BoxCenter(ev, 467, 285, 203, 19, "Customer Name", fntTitle)
        rc1 = New Rectangle(678, 260, 105, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        rc1 = New Rectangle(678, 283, 105, 23)
        ev.Graphics.DrawRectangle(p, rc1)
        BoxCenter(ev, 681, 262, 95, 19, "المستخدم", fntTitle)
        BoxCenter(ev, 681, 285, 95, 19, "User", fntTitle)

    End Sub

    ''' <summary>
    ''' Paginates dsByNr in the same way as pdMonth_PrintPage, with the same cell positions, footer
    ''' and resets.
    ''' </summary>
    Private Sub pdNr_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdNr.PrintPage
        On Error Resume Next
        PrintPageTitlesNr(e)
        Dim i As Integer
        Dim PagelimitPS As Integer = 37
        ' Rows are drawn in the order QRecTotal returned them, since the range query has no ORDER
        ' BY, so the serial numbers follow that order.
        Dim rowcount As Integer = dsByNr.Tables(0).Rows.Count - 1
        Dim fntPrint As Font
        Dim y As Integer = 310
        'Calculate Page Numbers
        msngPages = Convert.ToSingle((rowcount / PagelimitPS) + 1)
        fntPrint = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then
            For i = SN - 1 To SN - 1 + PagelimitPS
                BoxCenter(e, 52, y, 70, 19, SN, fntPrint)
                BoxCenter(e, 137, y, 90, 19, dsByNr.Tables(0).Rows(i).Item("fldRec"), fntPrint)
                BoxCenter(e, 235, y, 92, 19, dsByNr.Tables(0).Rows(i).Item("fldDate"), fntPrint)
                Dim tAmount As Decimal
                tAmount = dsByNr.Tables(0).Rows(i).Item("SumOffldAmount")
                BoxAR(e, 340, y, 115, 19, tAmount.ToString("###,###,###.00"), fntPrint)
                BoxCenter(e, 466, y, 212, 19, dsByNr.Tables(0).Rows(i).Item("fldName"), fntPrint)
                BoxCenter(e, 683, y, 92, 19, dsByNr.Tables(0).Rows(i).Item("fldUser"), fntPrint)
                CurAmount = CurAmount + dsByNr.Tables(0).Rows(i).Item("SumOffldAmount")
                y = y + 20
                SN = SN + 1
                myLine = myLine - 1
                ' The footer and the resets happen on the page that draws index rowcount, as in
                ' the other three handlers.
                If i >= rowcount Then
                    BoxAR(e, 630, y + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntPrint)
                    BoxEN(e, 40, y + 40, 185, 19, "Receipt Vouchers Amount: ", fntPrint)
                    fntPrint = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, y + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntPrint)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        'IF TRIAL VERSION THEN PRINT TRAIL
        If blnActive = False Then
            sTrialE(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the number-range statement from dsByNr, which btnNr_Click filled. It resets the
    ''' shared print state, sums tRec and TotalAmount, and opens the preview routed to
    ''' pdNr_PrintPage.
    ''' </summary>
    Private Sub btnNrPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNrPrint.Click
        On Error Resume Next
        'If Vouchers Range Not Selected
        If blnNr = False Then
            MessageBox.Show("Please Specify Vouchers Range", "Vouchers Range", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnNr = True Then


            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim c As Integer
            Dim dr As Integer
            ' tRec is summed from dsByNr as it stands, so the footer matches the rows
            ' pdNr_PrintPage will draw.
            For dr = 0 To dsByNr.Tables(0).Rows.Count - 1
                tRec = tRec + dsByNr.Tables(0).Rows(dr).Item("SumOffldAmount")
            Next
            strNo = Nothing

            strName = Nothing
            strNo = lblNo.Text
            strName = cboCus.Text

            '***********************************************************
            myLine = dsByNr.Tables(0).Rows.Count - 1
            For c = 0 To dsByNr.Tables(0).Rows.Count - 1
                'Calculte Total Amount
                TotalAmount = TotalAmount + dsByNr.Tables(0).Rows(c).Item("SumOffldAmount")
            Next
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub cboCus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCus.LostFocus
        On Error Resume Next
        ' The gate opens when the combo loses focus, as when an item is chosen. Tabbing through
        ' without changing the item sets it too.
        blnCus = True
    End Sub

    ''' <summary>
    ''' Opens the user print gate on focus loss, in the same way cboCus_LostFocus does for
    ''' customers.
    ''' </summary>
    Private Sub cboUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.LostFocus
        On Error Resume Next
        blnUser = True
    End Sub

    ''' <summary>
    ''' Opens the month print gate on focus loss, whether or not a month search has run.
    ''' </summary>
    Private Sub cboMonth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.LostFocus
        On Error Resume Next
        blnMonth = True
    End Sub
End Class
