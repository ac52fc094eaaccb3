' Looks up payment-voucher rows from the QPmtTotal query by customer, by user, by month or by a
' range of voucher numbers. The matches appear in a read-only grid, with their count and summed
' amount, and can be printed as a paged, bilingual statement through a preview dialog. Four mode
' buttons each clear every result set, show one criteria group, set the preview title, attach the
' matching PrintDocument to ppd and leave only their own print button usable. Each criteria
' control fills its own DataSet and sets a flag. The print button checks that flag, totals the
' rows into tRec, resets the page state and opens the preview. The PrintPage handlers then draw a
' header from the company row in dsCo and walk the rows 38 per page, using the form field SN as
' both serial number and row cursor.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
''' <summary>
''' All search and print state lives in form fields, so values written by one handler are read by
''' later ones: flags, SN, tRec, strNo, strName, strCri and the result DataSets. The order that
''' works is mode button, then search, then print button, then the PrintPage calls the preview
''' raises.
''' </summary>
Public Class frmQPmt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Customer list ordered by name, filled once at load. It is cboCus's DataSource and also the
    ''' table btnPrintCus_Click searches for the printed name. Its row order must therefore stay the
    ''' combo's list order, because the combo index is used as a row index.
    ''' </summary>
    Dim dsCus As New DataSet
    ''' <summary>
    ''' Result of the customer search, used only for the grid. The customer statement prints from
    ''' dsPrint, which is queried again at print time.
    ''' </summary>
    Dim dsByCus As New DataSet
    ''' <summary>
    ''' Result of the user search. It is both the grid's source and the rows pdUser_PrintPage
    ''' prints, so a new user selection changes the next printout.
    ''' </summary>
    Dim dsByUser As New DataSet
    ''' <summary>
    ''' Filled by cboMonth_SelectedIndexChanged and printed as it stands by pdMonth_PrintPage.
    ''' </summary>
    Dim dsByDate As New DataSet
    ''' <summary>
    ''' Filled by btnNr_Click and printed as it stands by pdNr_PrintPage.
    ''' </summary>
    Dim dsByNr As New DataSet
    ''' <summary>
    ''' Company data read once at load. Every title routine reads only row 0 of it, for the logo
    ''' path, both names, both addresses, phone, fax and email.
    ''' </summary>
    Dim dsCo As New DataSet

    ''' <summary>
    ''' Compared with msngPages in each PrintPage handler but never assigned in this form, so it
    ''' holds its default of 0.
    ''' </summary>
    Dim msngCurrentPage As Single
    ''' <summary>
    ''' Recomputed from the row count on every PrintPage call and read only in the guard before the
    ''' row loop. Page breaks themselves come from SN and HasMorePages.
    ''' </summary>
    Dim msngPages As Single
    ''' <summary>
    ''' Set to the last row index by each print button and counted down once per printed row.
    ''' </summary>
    Dim myLine As Integer

    ''' <summary>
    ''' Private copy of one customer's vouchers, cleared and refilled by btnPrintCus_Click and read
    ''' only by pdCus_PrintPage. Printing therefore never touches the grid's dsByCus.
    ''' </summary>
    Dim dsPrint As New DataSet

    ''' <summary>
    ''' One-based serial of the next row to print; SN - 1 is that row's index in the print source.
    ''' Because it is a field, it carries the position from one PrintPage call to the next.
    ''' </summary>
    Dim SN As Integer
    ''' <summary>
    ''' Footer total, summed from the print source by the print button before the preview opens. It
    ''' is drawn only on a statement's last page.
    ''' </summary>
    Dim tRec As Decimal
    ''' <summary>
    ''' Running sum of the amounts of the rows drawn so far, cleared by each print button and again
    ''' when a statement ends.
    ''' </summary>
    Dim CurAmount As Single
    ''' <summary>
    ''' TotalAmount is the sum of the printed rows. It is referred to below as totalAmount.
    ''' </summary>
    Dim TotalAmount As Single
    ''' <summary>
    ''' Customer number drawn in the customer statement's header by PrintPageTitles, copied from
    ''' lblNo when a print button is clicked.
    ''' </summary>
    Dim strNo As String
    ''' <summary>
    ''' Customer name drawn next to strNo in the same header.
    ''' </summary>
    Dim strName As String
    ''' <summary>
    ''' Preview window title for the active mode, applied to ppd.Text just before the dialog opens.
    ''' </summary>
    Dim strCri As String
    Dim strCriE As String
    ''' <summary>
    ''' These flags are set by the LostFocus handlers, blnCus, blnUser and blnMonth also where their
    ''' combo's choice is made, and blnNr by btnNr_Click. The print buttons refuse to preview while
    ''' their flag is False.
    ''' </summary>
    Dim blnCus As Boolean
    Dim blnUser As Boolean
    Dim blnMonth As Boolean
    Dim blnNr As Boolean
    ''' <summary>
    ''' Reads the company row, then loads and binds the customer and user lists, then puts the form
    ''' into customer mode with only btnPrintCus enabled and visible. Under On Error Resume Next a
    ''' failing fill or bind is skipped and the later steps still run.
    ''' </summary>
    Private Sub frmQPmt_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim cmdCo As New OleDbCommand
        cmdCo.CommandText = "SELECT * FROM tblCo"
        cmdCo.Connection = Conn
        Dim adpCo As New OleDbDataAdapter
        adpCo.SelectCommand = cmdCo
        ' tblCo is read only here, so every header printed while this form is open uses this one
        ' snapshot.
        adpCo.Fill(dsCo, "tblCo")

        Dim cmd As New OleDbCommand
        ' The name order matters beyond display: the combo lists rows in this order, and
        ' cboCus_SelectedIndexChanged maps its SelectedIndex straight onto this table's rows.
        cmd.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dsCus, "tblCustomer")
        cboCus.DataSource = dsCus.Tables("tblCustomer")
        cboCus.DisplayMember = "fldName"

        Dim cmdUser As New OleDbCommand
        cmdUser.CommandText = "SELECT fldUser FROM tblUser "
        cmdUser.Connection = Conn
        Dim adpUser As New OleDbDataAdapter
        adpUser.SelectCommand = cmdUser
        ' dsUser is local, so the combo's DataSource is what keeps this table reachable. The user
        ' search reads cboUser.Text, not a row of this table.
        Dim dsUser As New DataSet
        adpUser.Fill(dsUser, "tblUser")
        cboUser.DataSource = dsUser.Tables("tblUser")
        cboUser.DisplayMember = "fldUser"

        ' Clearing all four result sets here empties whatever the grid was last bound to, so the
        ' form opens with an empty grid.
        dsByCus.Clear()
        blnCus = False ' The binding above ran the customer search; no customer is chosen yet.
        dsByUser.Clear()
        blnUser = False ' The binding above ran the user search; no user is chosen yet.
        dsByDate.Clear()
        dsByNr.Clear()
        ' Same highlight, title and print-button state that btnCus_Click sets, so the form opens
        ' in customer mode.
        btnCus.BackColor = Color.LightBlue
        lblCus.ForeColor = Color.Red
        strCri = "طباعة كشف سندات الصرف حسب العميل"
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""
        btnPrintCus.Enabled = True
        btnPrintU.Enabled = False
        btnPrintM.Enabled = False
        btnPrintNr.Enabled = False
        btnPrintCus.Visible = True
        btnPrintU.Visible = False
        btnPrintM.Visible = False
        btnPrintNr.Visible = False
    End Sub

    ''' <summary>
    ''' Runs the customer search. It takes the customer number from the bound table, queries
    ''' QPmtTotal for it, rebuilds the grid style for the result and shows the count and total.
    ''' Setting blnCus first means any change of selection counts as a choice for btnPrintCus_Click.
    ''' </summary>
    Private Sub cboCus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCus.SelectedIndexChanged
        On Error Resume Next
        blnCus = True
        ' SelectedIndex is used as a row index into dsCus.Tables(0). This works because cboCus is
        ' bound to that same table, so list position and row position match. lblNo then carries
        ' the customer number to this query and to btnPrintCus_Click. A typed name that is no item
        ' leaves it empty.
        lblNo.Text = ""
        lblNo.Text = dsCus.Tables(0).Rows(cboCus.SelectedIndex).Item("fldCus")
        lblTotal.Text = ""
        lblCount.Text = ""
        Dim cmd As New OleDbCommand
        ' The parameter is positional: OleDb ignores the name "?" and binds values in the order
        ' they are added to Parameters.
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldCus = ?"
        ' CInt turns the label text back into the integer that the fldCus comparison takes; the
        ' label was filled from the row value under Option Strict Off.
        cmd.Parameters.AddWithValue("?", CInt(lblNo.Text))
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        dsByCus.Clear()
        ' DataMember below and the table style's MappingName both have to name this same table,
        ' including its spelling here.
        adp.Fill(dsByCus, "QPmtotal")

        ' Unbinding and clearing the old styles before rebinding lets a fresh style be built for
        ' this result. Otherwise a style left from another search would stay in the collection.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByCus
        dg.DataMember = "QPmtotal"
        ' The style's column styles are generated from the bound table when it is added to
        ' dg.TableStyles. The indexed GridColumnStyles lines below depend on running after that
        ' Add.
        Dim tbls As New DataGridTableStyle
        tbls.AlternatingBackColor = Color.LightBlue
        tbls.GridLineStyle = DataGridLineStyle.Solid
        tbls.GridLineColor = Color.Navy
        tbls.ReadOnly = True
        ' Taking MappingName from the filled table itself keeps it equal to the DataMember set
        ' above.
        tbls.MappingName = dsByCus.Tables(0).TableName
        dg.TableStyles.Add(tbls)

        ' Indexes 0 to 6 follow the column order of the QPmtTotal result. The headers label them
        ' voucher number, customer number, customer name, voucher date, amount and user.
        tbls.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(0).HeaderText = "رقم السند"
        tbls.GridColumnStyles(0).NullText = ""
        tbls.GridColumnStyles(0).Width = 100

        tbls.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(1).HeaderText = "رقم العميل"
        tbls.GridColumnStyles(1).NullText = ""
        tbls.GridColumnStyles(1).Width = 80

        tbls.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(2).HeaderText = "اسم العميل"
        tbls.GridColumnStyles(2).NullText = ""
        tbls.GridColumnStyles(2).Width = 200

        tbls.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(3).HeaderText = "تاريخ السند"
        tbls.GridColumnStyles(3).NullText = ""
        tbls.GridColumnStyles(3).Width = 100

        tbls.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(4).HeaderText = "مبلغ السند"
        tbls.GridColumnStyles(4).NullText = ""
        tbls.GridColumnStyles(4).Width = 100

        tbls.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(5).HeaderText = "المستخدم"
        tbls.GridColumnStyles(5).NullText = ""
        tbls.GridColumnStyles(5).Width = 90

        ' The seventh column stays in the data but is hidden by a zero width.
        tbls.GridColumnStyles(6).Width = 0

        ' Total is a Decimal, so the amounts add without binary rounding. Each row's
        ' SumOffldAmount arrives as Object and is converted under Option Strict Off.
        Dim Total As Decimal
        Dim counter As Integer
        ' After the loop, counter is one past the last index, which equals the row count. With 3
        ' rows it takes 0, 1, 2 and ends at 3 for lblCount; with no rows the body never runs and
        ' counter stays 0.
        For counter = 0 To dsByCus.Tables(0).Rows.Count - 1
            Total += dsByCus.Tables(0).Rows(counter).Item("SumOffldAmount")
        Next
        ' strCur is joined into the format string, so its characters lead the pattern. The rest
        ' formats 1234567.8 as 1,234,567.80.
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")
        lblCount.Text = counter
    End Sub

    ''' <summary>
    ''' Switches to user mode. It clears every result set so no earlier search remains on screen or
    ''' in a print source, shows only the user criteria group, and points the preview at pdUser.
    ''' blnUser is left as it was.
    ''' </summary>
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        On Error Resume Next
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.LightBlue
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.Lavender
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Red
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Black
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        gbCus.Visible = False
        gbUser.Visible = True
        gbNr.Visible = False
        gbDate.Visible = False
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""
        strCri = "طباعة كشف سندات الصرف حسب المستخدم"
        ' ppd.Document decides which PrintPage handler the preview raises. btnPrintU_Click only
        ' opens the dialog, so the pairing has to be made here.
        ppd.Document = pdUser
        ' Only the mode's own print button is usable, so each print handler needs to check only
        ' its own flag.
        btnPrintCus.Enabled = False
        btnPrintU.Enabled = True
        btnPrintM.Enabled = False
        btnPrintNr.Enabled = False
        btnPrintCus.Visible = False
        btnPrintU.Visible = True
        btnPrintM.Visible = False
        btnPrintNr.Visible = False
    End Sub

    ''' <summary>
    ''' Runs the user search on the combo's current text and rebuilds the grid the same way as the
    ''' customer search. The count and total come from the same loop.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        On Error Resume Next
        blnUser = True
        lblTotal.Text = ""
        lblCount.Text = ""
        Dim cmd As New OleDbCommand
        ' The text is the whole LIKE pattern and no wildcards are added around it. It is passed as
        ' a parameter, not concatenated into the SQL.
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldUser LIKE ?"
        cmd.Parameters.AddWithValue("?", cboUser.Text)
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        dsByUser.Clear()
        ' The table name here must match the DataMember set below.
        adp.Fill(dsByUser, "QPmtTotal")

        ' Same rebinding steps as the customer search: unbind, drop the old styles, bind, then add
        ' a style whose columns are generated on Add.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByUser
        dg.DataMember = "QPmtTotal"
        Dim tbls As New DataGridTableStyle
        tbls.AlternatingBackColor = Color.LightBlue
        tbls.GridLineStyle = DataGridLineStyle.Solid
        tbls.GridLineColor = Color.Navy
        tbls.ReadOnly = True
        tbls.MappingName = dsByUser.Tables(0).TableName
        dg.TableStyles.Add(tbls)

        ' Same labels and widths as the customer grid. Every search selects all columns from
        ' QPmtTotal, so the indexes line up.
        tbls.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(0).HeaderText = "رقم السند"
        tbls.GridColumnStyles(0).NullText = ""
        tbls.GridColumnStyles(0).Width = 100

        tbls.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(1).HeaderText = "رقم العميل"
        tbls.GridColumnStyles(1).NullText = ""
        tbls.GridColumnStyles(1).Width = 80

        tbls.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(2).HeaderText = "اسم العميل"
        tbls.GridColumnStyles(2).NullText = ""
        tbls.GridColumnStyles(2).Width = 200

        tbls.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(3).HeaderText = "تاريخ السند"
        tbls.GridColumnStyles(3).NullText = ""
        tbls.GridColumnStyles(3).Width = 100

        tbls.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(4).HeaderText = "مبلغ السند"
        tbls.GridColumnStyles(4).NullText = ""
        tbls.GridColumnStyles(4).Width = 100

        tbls.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(5).HeaderText = "المستخدم"
        tbls.GridColumnStyles(5).NullText = ""
        tbls.GridColumnStyles(5).Width = 90

        tbls.GridColumnStyles(6).Width = 0

        Dim Total As Decimal
        Dim counter As Integer
        ' As in the customer search, counter finishes equal to the row count.
        For counter = 0 To dsByUser.Tables(0).Rows.Count - 1
            Total += dsByUser.Tables(0).Rows(counter).Item("SumOffldAmount")
        Next
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")
        lblCount.Text = counter
    End Sub

    ''' <summary>
    ''' Runs the month search. It matches fldD against the integer in cboMonth.Text, rebuilds the
    ''' grid, shows count and total, and puts the month's name in lblM for the month statement
    ''' header.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        On Error Resume Next
        blnMonth = True
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldD = ?"
        ' CInt parses the text shown in the box, so the query uses that text and not
        ' SelectedIndex. The name lookup below uses the index instead.
        cmd.Parameters.AddWithValue("?", CInt(cboMonth.Text))
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        dsByDate.Clear()
        adp.Fill(dsByDate, "QPmtTotal")

        ' Grid rebinding and column setup as in the other searches.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByDate
        dg.DataMember = "QPmtTotal"
        Dim tbls As New DataGridTableStyle
        tbls.AlternatingBackColor = Color.LightBlue
        tbls.GridLineStyle = DataGridLineStyle.Solid
        tbls.GridLineColor = Color.Navy
        tbls.ReadOnly = True
        tbls.MappingName = dsByDate.Tables(0).TableName
        dg.TableStyles.Add(tbls)

        tbls.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(0).HeaderText = "رقم السند"
        tbls.GridColumnStyles(0).NullText = ""
        tbls.GridColumnStyles(0).Width = 100

        tbls.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(1).HeaderText = "رقم العميل"
        tbls.GridColumnStyles(1).NullText = ""
        tbls.GridColumnStyles(1).Width = 80

        tbls.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(2).HeaderText = "اسم العميل"
        tbls.GridColumnStyles(2).NullText = ""
        tbls.GridColumnStyles(2).Width = 200

        tbls.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(3).HeaderText = "تاريخ السند"
        tbls.GridColumnStyles(3).NullText = ""
        tbls.GridColumnStyles(3).Width = 100

        tbls.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
        tbls.GridColumnStyles(4).HeaderText = "مبلغ السند"
        tbls.GridColumnStyles(4).NullText = ""
        tbls.GridColumnStyles(4).Width = 100

        tbls.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        tbls.GridColumnStyles(5).HeaderText = "المستخدم"
        tbls.GridColumnStyles(5).NullText = ""
        tbls.GridColumnStyles(5).Width = 90

        tbls.GridColumnStyles(6).Width = 0

        Dim Total As Decimal
        Dim counter As Integer
        ' counter ends equal to the row count, as in the other searches.
        For counter = 0 To dsByDate.Tables(0).Rows.Count - 1
            Total += dsByDate.Tables(0).Rows(counter).Item("SumOffldAmount")
        Next
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")
        lblCount.Text = counter

        ' Index 0 gives the first name (January) and index 11 the last (December). Any other
        ' index, including -1 when the text is typed, leaves lblM with its previous text.
        Select Case cboMonth.SelectedIndex
            Case 0
                lblM.Text = "يناير"
            Case 1
                lblM.Text = "فبراير"
            Case 2
                lblM.Text = "مارس"
            Case 3
                lblM.Text = "ابريل"
            Case 4
                lblM.Text = "مايو"
            Case 5
                lblM.Text = "يونيو"
            Case 6
                lblM.Text = "يوليو"
            Case 7
                lblM.Text = "اغسطس"
            Case 8
                lblM.Text = "سبتمبر"
            Case 9
                lblM.Text = "اكتوبر"
            Case 10
                lblM.Text = "نوفمبر"
            Case 11
                lblM.Text = "ديسمبر"
        End Select
    End Sub

    ''' <summary>
    ''' Runs the voucher-number range search after two checks and sets blnNr once both checks pass.
    ''' Parsing and querying sit in a Try block rather than On Error Resume Next, so an exception
    ''' shows its message and skips the rest of the block.
    ''' </summary>
    Private Sub btnNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNr.Click
        ' An empty box stops the search before blnNr is set. The second check uses Val, which
        ' reads the leading number and gives 0 when there is none. From "10", To "5" is rejected;
        ' "5" to "5" passes and asks for one voucher; "abc" to "3" passes as 0 ≤ 3 and fails later
        ' in Convert.ToInt32.
        If txtFrom.Text = "" Or txtTo.Text = "" Then
            MessageBox.Show("يرجى حديد ارقام السندات", "تحديد الارقام", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf Val(txtFrom.Text) > Val(txtTo.Text) Then
            MessageBox.Show("الارقام المدخلة غير متوافقة مع طريقة البحث", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim num1 As Integer
        Dim num2 As Integer

        Try
            ' Convert.ToInt32 is stricter than Val: "12a" passes the Val check but throws here,
            ' and the Catch shows the exception text.
            num1 = Convert.ToInt32(txtFrom.Text)
            num2 = Convert.ToInt32(txtTo.Text)

            Dim cmd As New OleDbCommand
            ' Both bounds are inclusive. The two positional parameters bind in the order added,
            ' num1 to the first "?" and num2 to the second.
            cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldPmt >= ? AND fldPmt <= ?"
            cmd.Parameters.AddWithValue("?", num1)
            cmd.Parameters.AddWithValue("?", num2)
            cmd.Connection = Conn
            Dim adp As New OleDbDataAdapter
            adp.SelectCommand = cmd
            dsByNr.Clear()
            adp.Fill(dsByNr, "QPmtTotal")

            ' Grid rebinding and column setup as in the other searches.
            dg.DataSource = Nothing
            dg.TableStyles.Clear()
            dg.DataSource = dsByNr
            dg.DataMember = "QPmtTotal"
            Dim tbls As New DataGridTableStyle
            tbls.AlternatingBackColor = Color.LightBlue
            tbls.GridLineStyle = DataGridLineStyle.Solid
            tbls.GridLineColor = Color.Navy
            tbls.ReadOnly = True
            tbls.MappingName = dsByNr.Tables(0).TableName
            dg.TableStyles.Add(tbls)

            tbls.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
            tbls.GridColumnStyles(0).HeaderText = "رقم السند"
            tbls.GridColumnStyles(0).NullText = ""
            tbls.GridColumnStyles(0).Width = 100

            tbls.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
            tbls.GridColumnStyles(1).HeaderText = "رقم العميل"
            tbls.GridColumnStyles(1).NullText = ""
            tbls.GridColumnStyles(1).Width = 80

            tbls.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            tbls.GridColumnStyles(2).HeaderText = "اسم العميل"
            tbls.GridColumnStyles(2).NullText = ""
            tbls.GridColumnStyles(2).Width = 200

            tbls.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
            tbls.GridColumnStyles(3).HeaderText = "تاريخ السند"
            tbls.GridColumnStyles(3).NullText = ""
            tbls.GridColumnStyles(3).Width = 100

            tbls.GridColumnStyles(4).Alignment = HorizontalAlignment.Left
            tbls.GridColumnStyles(4).HeaderText = "مبلغ السند"
            tbls.GridColumnStyles(4).NullText = ""
            tbls.GridColumnStyles(4).Width = 100

            tbls.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
            tbls.GridColumnStyles(5).HeaderText = "المستخدم"
            tbls.GridColumnStyles(5).NullText = ""
            tbls.GridColumnStyles(5).Width = 90

            tbls.GridColumnStyles(6).Width = 0

            Dim Total As Decimal
            Dim counter As Integer
            ' counter ends equal to the row count.
            For counter = 0 To dsByNr.Tables(0).Rows.Count - 1
                Total += dsByNr.Tables(0).Rows(counter).Item("SumOffldAmount")
            Next
            lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")
            lblCount.Text = counter
        Catch ex As Exception
            ' An exception from parsing, the query or the grid setup is shown as a plain message
            ' box with its own text.
            MessageBox.Show(ex.Message)
        End Try
        ' blnNr unlocks btnPrintNr_Click. Unlike the combo flags, no LostFocus handler sets it.
        blnNr = True
    End Sub

    ''' <summary>
    ''' Switches to month mode in the same pattern as btnUser_Click. It clears all results, shows
    ''' only gbDate, sets the month title, attaches pdMonth and leaves only btnPrintM usable.
    ''' </summary>
    Private Sub btnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDate.Click
        On Error Resume Next
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.LightBlue
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Red
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        gbCus.Visible = False
        gbUser.Visible = False
        gbNr.Visible = False
        gbDate.Visible = True
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""
        strCri = "طباعة كشف سندات الصرف حسب الشهر"
        ' With pdMonth attached, the preview raises pdMonth_PrintPage.
        ppd.Document = pdMonth
        btnPrintCus.Enabled = False
        btnPrintU.Enabled = False
        btnPrintM.Enabled = True
        btnPrintNr.Enabled = False
        btnPrintCus.Visible = False
        btnPrintU.Visible = False
        btnPrintM.Visible = True
        btnPrintNr.Visible = False
    End Sub

    ''' <summary>
    ''' Switches to number-range mode with gbNr, the number title, pdNr and btnPrintNr. txtFrom and
    ''' txtTo keep their text, and the range header prints whatever they hold when the page renders.
    ''' </summary>
    Private Sub btnNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        On Error Resume Next
        btnCus.BackColor = Color.Lavender
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.LightBlue
        btnDate.BackColor = Color.Lavender
        lblCus.ForeColor = Color.Black
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Red
        lblDate.ForeColor = Color.Black
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        gbCus.Visible = False
        gbUser.Visible = False
        gbNr.Visible = True
        gbDate.Visible = False
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""
        strCri = "طباعة كشف سندات الصرف حسب رقم السند"
        ppd.Document = pdNr
        btnPrintCus.Enabled = False
        btnPrintU.Enabled = False
        btnPrintM.Enabled = False
        btnPrintNr.Enabled = True
        btnPrintCus.Visible = False
        btnPrintU.Visible = False
        btnPrintM.Visible = False
        btnPrintNr.Visible = True
    End Sub

    ''' <summary>
    ''' Switches back to customer mode. dsByCus is cleared but cboCus keeps its selection, so the
    ''' grid stays empty until the selection changes again, while blnCus can still be True from the
    ''' earlier choice.
    ''' </summary>
    Private Sub btnCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCus.Click
        On Error Resume Next
        lvRec.Clear()
        btnCus.BackColor = Color.LightBlue
        btnUser.BackColor = Color.Lavender
        btnNumber.BackColor = Color.Lavender
        btnDate.BackColor = Color.Lavender
        lblCus.ForeColor = Color.Red
        lblUser.ForeColor = Color.Black
        lblNr.ForeColor = Color.Black
        lblDate.ForeColor = Color.Black
        dsByCus.Clear()
        dsByUser.Clear()
        dsByNr.Clear()
        dsByDate.Clear()
        gbCus.Visible = True
        gbUser.Visible = False
        gbNr.Visible = False
        gbDate.Visible = False
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""
        strCri = "طباعة كشف سندات الصرف حسب العميل"
        ' pdCus prints from dsPrint, which btnPrintCus_Click fills, not from the search result.
        ppd.Document = pdCus
        btnPrintCus.Enabled = True
        btnPrintU.Enabled = False
        btnPrintM.Enabled = False
        btnPrintNr.Enabled = False
        btnPrintCus.Visible = True
        btnPrintU.Visible = False
        btnPrintM.Visible = False
        btnPrintNr.Visible = False
    End Sub

    ''' <summary>
    ''' Draws the customer statement's header on a page: logo, company details in English on the
    ''' left and Arabic on the right, the bilingual title, the customer number and name, a rule and
    ''' the two-row column header. pdCus_PrintPage calls it at the top of every page, so every page
    ''' repeats it.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim ft As Font
        Dim pn As Pen
        ' fldLogo is read as a file path. Using disposes the image right after drawing, so the
        ' file is not held open between pages.
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        ' These positions are offsets from PageBounds, the whole sheet, not from the margins.
        ' English boxes start 30 units from the left edge and Arabic ones from 415 or 495, so the
        ' two languages sit on opposite sides.
        ft = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), ft)

        ft = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), ft)
        ' The same phone, fax and email values appear in both columns, each with an English or
        ' Arabic label.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, ft.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, ft.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, ft.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, ft.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, ft.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", ft)

        ft = New Font("Arial", 12, FontStyle.Bold)
        ' The Arabic title sits at 170 and the English title at 187, centered in boxes of their
        ' own widths.
        BoxCenter(ev, ev.PageBounds.Left + 260, ev.PageBounds.Top + 170, 320, ft.Height + 5, "كشف سندات الصرف حسب العميل ", ft)
        BoxCenter(ev, ev.PageBounds.Left + 240, ev.PageBounds.Top + 187, 360, ft.Height + 5, "Payment Vouchers Statement By Customer", ft)

        ft = New Font("Arial", 10, FontStyle.Regular)
        ' Arabic labels at the right edge, English labels at the left; the values follow in bold
        ' further in.
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, ft.Height + 5, ":رقم العميل", ft)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, ft.Height + 5, "Customer No.:", ft)

        ft = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, ft.Height + 5, ":اسم العميل", ft)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, ft.Height + 5, "Customer Name:", ft)

        ft = New Font("Arial", 10, FontStyle.Bold)
        ' strNo and strName are set by btnPrintCus_Click before the preview opens; this routine
        ' only reads them.
        BoxAR(ev, ev.PageBounds.Left + 637, ev.PageBounds.Top + 215, 70, ft.Height + 5, strNo, ft)

        BoxAR(ev, ev.PageBounds.Left + 307, ev.PageBounds.Top + 235, 400, ft.Height + 5, strName, ft)

        pn = New Pen(Color.Black)

        ft = New Font("Arial", 10, FontStyle.Regular)

        ' The rule is placed from MarginBounds, unlike the text above, so its height follows the
        ' page margins. With the default top margin of 100 it lies at 165.
        ev.Graphics.DrawLine(pn, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        ' Column cells use absolute coordinates: Arabic labels in the row at 260 and English
        ' labels at 283, each 23 high. Printed rows start at 310, just below 283 + 23 = 306.
        Dim rct As Rectangle
        ' Each cell's x range must stay in step with pdCus_PrintPage. The serial cell spans 680 to
        ' 780, and the row value is centered at 682 with width 90 inside it.
        rct = New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", ft)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", ft)

        rct = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 571, 262, 100, 19, "رقم السند", ft)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher No.", ft)

        rct = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 429, 262, 130, 19, "تاريخ السند", ft)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher Date", ft)

        rct = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 300, 262, 120, 19, "مبلغ السند", ft)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Amount", ft)

        ' The last cell, from 46 to 294, holds the user column. pdCus_PrintPage draws fldUser at
        ' 62 with width 222 to fit inside it.
        rct = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 63, 262, 222, 19, "المستخدم", ft)
        BoxCenter(ev, 63, 285, 222, 19, "User", ft)

    End Sub

    ''' <summary>
    ''' Same header as PrintPageTitles, but with the user-statement title and cboUser.Text where the
    ''' customer number and name go. Its last column is labelled customer name, since
    ''' pdUser_PrintPage prints fldName there.
    ''' </summary>
    Private Sub PrintPageTitlesUser(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim ft As Font
        Dim pn As Pen
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        ft = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), ft)

        ft = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, ft.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, ft.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, ft.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, ft.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, ft.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", ft)

        ft = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 270, ev.PageBounds.Top + 170, 270, ft.Height + 5, "كشف سندات الصرف حسب المستخدم ", ft)
        BoxCenter(ev, ev.PageBounds.Left + 225, ev.PageBounds.Top + 187, 360, ft.Height + 5, "Payment Vouchers Statement By User", ft)

        ft = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 225, 70, ft.Height + 5, ":اسم المستخدم", ft)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 225, 120, ft.Height + 5, "User Name:", ft)

        ft = New Font("Arial", 10, FontStyle.Bold)
        ' cboUser.Text is read when the page renders, so it shows what the combo holds at that
        ' moment.
        BoxAR(ev, ev.PageBounds.Left + 587, ev.PageBounds.Top + 225, 120, ft.Height + 5, cboUser.Text, ft)

        pn = New Pen(Color.Black)

        ft = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(pn, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim rct As Rectangle
        rct = New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", ft)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", ft)

        rct = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 571, 262, 100, 19, "رقم السند", ft)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher No.", ft)

        rct = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 429, 262, 130, 19, "تاريخ السند", ft)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher Date", ft)

        rct = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 300, 262, 120, 19, "مبلغ السند", ft)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Amount", ft)

        rct = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        ' pdUser_PrintPage draws fldName at 62 with width 222 inside this cell.
        BoxCenter(ev, 63, 262, 222, 19, "اسم العميل", ft)
        BoxCenter(ev, 63, 285, 222, 19, "Customer Name", ft)

    End Sub

    ''' <summary>
    ''' Header for the month statement. Its column grid has six narrower cells in place of five,
    ''' adding a customer-name column, and pdMonth_PrintPage draws at these x positions.
    ''' </summary>
    Private Sub PrintPageTitlesMonth(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim ft As Font
        Dim pn As Pen
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        ft = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), ft)

        ft = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, ft.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, ft.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, ft.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, ft.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, ft.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", ft)

        ft = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, ft.Height + 5, "كشف سندات الصرف حسب الشهر ", ft)
        BoxCenter(ev, ev.PageBounds.Left + 250, ev.PageBounds.Top + 187, 340, ft.Height + 5, "Payment Vouchers Statement By Month", ft)

        ft = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, ft.Height + 5, ":عن شهر", ft)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 130, ft.Height + 5, "For The Month Of:", ft)

        ft = New Font("Arial", 10, FontStyle.Bold)
        ' Shows the combo text followed by lblM's month name, both read when the page renders;
        ' lblM was last set by cboMonth_SelectedIndexChanged.
        BoxAR(ev, ev.PageBounds.Left + 637, ev.PageBounds.Top + 215, 70, ft.Height + 5, cboMonth.Text & "  " & lblM.Text, ft)

        pn = New Pen(Color.Black)

        ft = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(pn, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim rct As Rectangle
        ' Six cells from right to left: serial 700–780, voucher number 602–697, date 498–598,
        ' amount 371–494, customer 138–368, user 45–135.
        rct = New Rectangle(700, 260, 80, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(700, 283, 80, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 704, 262, 70, 19, "تسلسل", ft)
        BoxCenter(ev, 704, 285, 70, 19, "S.N.", ft)

        rct = New Rectangle(602, 260, 95, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(602, 283, 95, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 606, 262, 85, 19, "رقم السند", ft)
        BoxCenter(ev, 606, 285, 85, 19, "Voucher No.", ft)

        rct = New Rectangle(498, 260, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(498, 283, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 501, 262, 92, 19, "تاريخ السند", ft)
        BoxCenter(ev, 501, 285, 92, 19, "Voucher Date", ft)

        rct = New Rectangle(371, 260, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(371, 283, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 375, 262, 115, 19, "مبلغ السند", ft)
        BoxCenter(ev, 375, 285, 115, 19, "Voucher Amount", ft)

        rct = New Rectangle(138, 260, 230, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(138, 283, 230, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 142, 262, 220, 19, "اسم العميل ", ft)
        BoxCenter(ev, 142, 285, 220, 19, "Customer Name", ft)

        rct = New Rectangle(45, 260, 90, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(45, 283, 90, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 50, 262, 80, 19, "المستخدم", ft)
        BoxCenter(ev, 50, 285, 80, 19, "User", ft)

    End Sub

    ''' <summary>
    ''' Header for the number-range statement. It uses the same six-column grid as the month header
    ''' plus one line giving the range.
    ''' </summary>
    Private Sub PrintPageTitlesNr(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim ft As Font
        Dim pn As Pen
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        ft = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), ft)

        ft = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, ft.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, ft.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, ft.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, ft.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), ft)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, ft.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), ft)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, ft.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", ft)

        ft = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, ft.Height + 5, "كشف سندات الصرف حسب الرقم ", ft)
        BoxCenter(ev, ev.PageBounds.Left + 230, ev.PageBounds.Top + 187, 370, ft.Height + 5, "Payment Vouchers Statement By Number", ft)

        ft = New Font("Arial", 10, FontStyle.Bold)
        ' Reads the text boxes when the page renders, so an edit made after the search changes
        ' this line but not the rows in dsByNr.
        BoxAR(ev, ev.PageBounds.Left + 505, ev.PageBounds.Top + 232, 270, ft.Height + 5, "من رقم " & txtFrom.Text & "  الى رقم " & txtTo.Text, ft)

        pn = New Pen(Color.Black)

        ft = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(pn, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim rct As Rectangle
        rct = New Rectangle(700, 260, 80, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(700, 283, 80, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 704, 262, 70, 19, "تسلسل", ft)
        BoxCenter(ev, 704, 285, 70, 19, "S.N.", ft)

        rct = New Rectangle(602, 260, 95, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(602, 283, 95, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 606, 262, 85, 19, "رقم السند", ft)
        BoxCenter(ev, 606, 285, 85, 19, "Voucher No.", ft)

        rct = New Rectangle(498, 260, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(498, 283, 100, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 501, 262, 92, 19, "تاريخ السند", ft)
        BoxCenter(ev, 501, 285, 92, 19, "Voucher Date", ft)

        rct = New Rectangle(371, 260, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(371, 283, 123, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 375, 262, 115, 19, "مبلغ السند", ft)
        BoxCenter(ev, 375, 285, 115, 19, "Voucher Amount", ft)

        rct = New Rectangle(138, 260, 230, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(138, 283, 230, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 142, 262, 220, 19, "اسم العميل ", ft)
        BoxCenter(ev, 142, 285, 220, 19, "Customer Name", ft)

        rct = New Rectangle(45, 260, 90, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        rct = New Rectangle(45, 283, 90, 23)
        ev.Graphics.DrawRectangle(pn, rct)
        BoxCenter(ev, 50, 262, 80, 19, "المستخدم", ft)
        BoxCenter(ev, 50, 285, 80, 19, "User", ft)

    End Sub

    ''' <summary>
    ''' Renders one page of the customer statement from dsPrint. The preview raises it again while
    ''' HasMorePages is True, and SN carries the row position from one call to the next.
    ''' </summary>
    Private Sub pdCus_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdCus.PrintPage
        On Error Resume Next
        ' The header comes first, so the rows drawn from y = 310 land under its column cells.
        PrintPageTitles(e)

        Dim j As Integer
        Dim intBottomLine As Integer = 37
        ' LastRow is the index of the final row, or -1 when dsPrint is empty.
        Dim LastRow As Integer = dsPrint.Tables(0).Rows.Count - 1
        ' Line restarts at 310 on every page, while SN keeps counting across pages.
        Dim Line As Integer = 310

        Dim ft As Font

        ' This is the page estimate for 38 rows per page. For example, 75 rows give LastRow = 74,
        ' and 74 / 37 + 1 = 3. 10 rows give about 1.24. The "/" operator yields a fractional result,
        ' which is why msngPages is a Single.
        msngPages = LastRow / intBottomLine + 1
        ft = New Font("Arial", 10, FontStyle.Regular)

        ' Paging trace for 50 rows: the first call draws j = 0 to 37 with SN 1 to 38, leaves SN at
        ' 39 and asks for another page. The second call starts at j = 38 and stops at LastRow =
        ' 49. That row is drawn at 310 + 11 × 20 = 530, Line becomes 550, and the footer sits at
        ' 590.
        If msngCurrentPage <= msngPages Then

            ' j runs from SN - 1 to SN - 1 + 37, which is at most 38 rows per page. Rows start at y = 310 and
            ' step by 20, so the 38th row sits at 310 + 37 × 20 = 1050.
            For j = SN - 1 To SN - 1 + intBottomLine
                BoxCenter(e, 682, Line, 90, 19, SN, ft)
                ' Rows are read by index j, and j equals SN - 1 throughout the loop, so the serial
                ' drawn beside each row is j + 1.
                BoxCenter(e, 572, Line, 100, 19, dsPrint.Tables(0).Rows(j).Item("fldPmt"), ft)
                BoxCenter(e, 432, Line, 120, 19, dsPrint.Tables(0).Rows(j).Item("fldDate"), ft)
                ' A Decimal formatted this way shows 1500 as "1,500.00" and 0.5 as ".50".
                Dim rowAmount As Decimal = dsPrint.Tables(0).Rows(j).Item("SumOffldAmount")
                BoxAR(e, 300, Line, 120, 19, rowAmount.ToString("###,###,###.00"), ft)
                BoxCenter(e, 62, Line, 222, 19, dsPrint.Tables(0).Rows(j).Item("fldUser"), ft)
                curAmount += dsPrint.Tables(0).Rows(j).Item("SumOffldAmount")

                Line += 20
                ' SN is a form field, so the sequence number and the row continue across pages.
                ' Each print button and the end of the statement reset it to 1.
                SN += 1
                myLine -= 1

                ' The last row ends the statement with the footer and HasMorePages = False, whatever
                ' the amounts.
                If j >= LastRow Then
                    ' The footer shows tRec, which was summed before the preview opened, not a sum
                    ' of the rows just drawn.
                    BoxAR(e, 630, Line + 40, 145, 19, " :اجمالي قيمة سندات الصرف", ft)
                    BoxEN(e, 40, Line + 40, 185, 19, "Payment Vouchers Amount: ", ft)
                    ft = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Line + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), ft)
                    ' curAmount and SN are reset so that the next rendering of this document starts
                    ' its running sum at zero and its rows at the first.
                    curAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    ' Leaving here skips the block after the loop, so the final page never reaches
                    ' the blnActive check.
                    Exit Sub
                End If
            Next j
            ' This is reached only when all 38 rows were drawn without reaching the last row. The preview then raises PrintPage again for another page.
            e.HasMorePages = True
        End If
        ' Reached on pages that end with HasMorePages = True. When blnActive is False, sTrial is
        ' called with this page's arguments and 900.
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' This queries the customer's vouchers again into dsPrint rather than reusing dsByCus. The
    ''' statement therefore reflects the database at print time. tRec is the footer total.
    ''' </summary>
    Private Sub btnPrintCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCus.Click
        On Error Resume Next

        ' blnCus stops a print before any customer is picked. Load resets it after binding;
        ' selecting or leaving the combo sets it.
        If blnCus = False Then
            MessageBox.Show("يرجى تحديد العميل أولاََ", "تحديد العميل", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnCus = True Then

            Dim Cus As Integer
            ' The customer number comes from lblNo, as the last cboCus selection left it.
            Cus = CInt(lblNo.Text)

            Dim i As Integer
            ' All page state is reset before the preview, since an earlier preview may have ended
            ' part way. SN = 1 makes the first page start at row 0.
            totalAmount = 0
            myLine = 0
            curAmount = 0
            tRec = 0
            SN = 1
            ' dsPrint keeps its table between clicks. Clear empties the rows so that Fill does not
            ' add this customer's vouchers to an earlier customer's.
            dsPrint.Clear()

            Dim cmd As New OleDbCommand
            cmd.CommandText = "SELECT * FROM QPmtTotal WHERE fldCus = ?"
            cmd.Parameters.AddWithValue("?", Cus)
            cmd.Connection = Conn

            Dim adp As New OleDbDataAdapter
            adp.SelectCommand = cmd
            adp.Fill(dsPrint, "QPmtTotal")

            For i = 0 To dsPrint.Tables(0).Rows.Count - 1
                tRec = tRec + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
            Next i

            ' strNo and strName are emptied first, so a failed name lookup leaves strName empty
            ' rather than showing the previous customer's name.
            strNo = vbNullString
            strName = vbNullString
            strNo = lblNo.Text
            ' The printed customer's name, not a name typed into the combo.
            strName = dsCus.Tables(0).Select("fldCus = " & Cus)(0)("fldName")

            myLine = dsPrint.Tables(0).Rows.Count - 1

            Dim j As Integer
            For j = 0 To dsPrint.Tables(0).Rows.Count - 1
                totalAmount = totalAmount + dsPrint.Tables(0).Rows(j).Item("SumOffldAmount")
            Next j

            ' ShowDialog blocks until the preview closes. While it is open, the preview renders
            ' ppd.Document, which btnCus_Click set to pdCus, page by page.
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    Private Sub pdUer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

    End Sub

    ''' <summary>
    ''' Same paging as pdCus_PrintPage but over dsByUser, the dataset the grid shows, with fldName
    ''' in the last column instead of fldUser.
    ''' </summary>
    Private Sub pdUser_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdUser.PrintPage
        On Error Resume Next
        PrintPageTitlesUser(e)
        Dim j As Integer
        Dim intBottomLine As Integer = 37
        Dim LastRow As Integer = dsByUser.Tables(0).Rows.Count - 1
        Dim Line As Integer = 310

        Dim ft As Font

        msngPages = LastRow / intBottomLine + 1
        ft = New Font("Arial", 10, FontStyle.Regular)

        If msngCurrentPage <= msngPages Then

            ' SN has to be 1 when the preview starts. btnPrintU_Click sets it, and the statement's
            ' last page resets it.
            For j = SN - 1 To SN - 1 + intBottomLine
                BoxCenter(e, 682, Line, 90, 19, SN, ft)
                BoxCenter(e, 572, Line, 100, 19, dsByUser.Tables(0).Rows(j).Item("fldPmt"), ft)
                BoxCenter(e, 432, Line, 120, 19, dsByUser.Tables(0).Rows(j).Item("fldDate"), ft)
                Dim rowAmount As Decimal = dsByUser.Tables(0).Rows(j).Item("SumOffldAmount")
                BoxAR(e, 300, Line, 120, 19, rowAmount.ToString("###,###,###.00"), ft)
                BoxCenter(e, 62, Line, 222, 19, dsByUser.Tables(0).Rows(j).Item("fldName"), ft)
                curAmount += dsByUser.Tables(0).Rows(j).Item("SumOffldAmount")

                Line += 20
                SN += 1
                myLine -= 1

                ' Footer with tRec and reset of curAmount and SN, as in the customer statement.
                If j >= LastRow Then
                    BoxAR(e, 630, Line + 40, 145, 19, " :اجمالي قيمة سندات الصرف", ft)
                    BoxEN(e, 40, Line + 40, 185, 19, "Payment Vouchers Amount: ", ft)
                    ft = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Line + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), ft)
                    curAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next j
            e.HasMorePages = True
        End If
        ' As in pdCus_PrintPage, only pages that continue to another page reach this check.
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Checks blnUser, resets the page state, totals dsByUser into tRec and opens the preview. It
    ''' prints the search result as it stands rather than querying again.
    ''' </summary>
    Private Sub btnPrintU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintU.Click
        On Error Resume Next
        If blnUser = False Then
            MessageBox.Show("يرجى تحديد اسم المستخدم أولاََ", "تحديد المستخدم", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If blnUser = True Then
            Dim i As Integer
            totalAmount = 0
            myLine = 0
            curAmount = 0
            tRec = 0
            SN = 1

            ' tRec sums the same rows that pdUser_PrintPage will draw, so the footer matches them.
            For i = 0 To dsByUser.Tables(0).Rows.Count - 1
                tRec = tRec + dsByUser.Tables(0).Rows(i).Item("SumOffldAmount")
            Next i

            strNo = vbNullString
            strName = vbNullString
            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByUser.Tables(0).Rows.Count - 1

            Dim j As Integer
            For j = 0 To dsByUser.Tables(0).Rows.Count - 1
                totalAmount = totalAmount + dsByUser.Tables(0).Rows(j).Item("SumOffldAmount")
            Next j

            ' ppd.Document was set to pdUser by btnUser_Click.
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Month statement page, with the same row cursor and footer as the other statements and six
    ''' columns at the x positions of PrintPageTitlesMonth.
    ''' </summary>
    Private Sub pdMonth_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMonth.PrintPage
        On Error Resume Next
        PrintPageTitlesMonth(e)
        Dim j As Integer
        Dim intBottomLine As Integer = 37
        Dim LastRow As Integer = dsByDate.Tables(0).Rows.Count - 1
        Dim Line As Integer = 310

        Dim ft As Font

        msngPages = LastRow / intBottomLine + 1
        ft = New Font("Arial", 10, FontStyle.Regular)

        If msngCurrentPage <= msngPages Then

            For j = SN - 1 To SN - 1 + intBottomLine
                ' The values centered at 704, 606 and 501 fall inside the header cells that start
                ' at 700, 602 and 498.
                BoxCenter(e, 704, Line, 70, 19, SN, ft)
                BoxCenter(e, 606, Line, 90, 19, dsByDate.Tables(0).Rows(j).Item("fldPmt"), ft)
                BoxCenter(e, 501, Line, 92, 19, dsByDate.Tables(0).Rows(j).Item("fldDate"), ft)
                Dim rowAmount As Decimal = dsByDate.Tables(0).Rows(j).Item("SumOffldAmount")
                BoxAR(e, 375, Line, 115, 19, rowAmount.ToString("###,###,###.00"), ft)
                BoxCenter(e, 142, Line, 220, 19, dsByDate.Tables(0).Rows(j).Item("fldName"), ft)
                BoxCenter(e, 50, Line, 80, 19, dsByDate.Tables(0).Rows(j).Item("fldUser"), ft)
                curAmount += dsByDate.Tables(0).Rows(j).Item("SumOffldAmount")

                Line += 20
                SN += 1
                myLine -= 1

                ' The last row draws the footer and resets SN, so a second rendering of the
                ' preview starts again at row 0.
                If j >= LastRow Then
                    BoxAR(e, 630, Line + 40, 145, 19, " :اجمالي قيمة سندات الصرف", ft)
                    BoxEN(e, 40, Line + 40, 185, 19, "Payment Vouchers Amount: ", ft)
                    ft = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Line + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), ft)
                    curAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next j
            e.HasMorePages = True
        End If
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as btnPrintU_Click over dsByDate: check blnMonth, reset the page state, sum tRec
    ''' and open the preview with pdMonth.
    ''' </summary>
    Private Sub btnPrintM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintM.Click
        On Error Resume Next
        If blnMonth = False Then
            MessageBox.Show("يرجى تحديد الشهر أولاََ", "تحديد الشهر", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnMonth = True Then
            Dim i As Integer
            totalAmount = 0
            myLine = 0
            curAmount = 0
            tRec = 0
            SN = 1

            ' tRec sums the month rows that pdMonth_PrintPage will draw.
            For i = 0 To dsByDate.Tables(0).Rows.Count - 1
                tRec = tRec + dsByDate.Tables(0).Rows(i).Item("SumOffldAmount")
            Next i

            strNo = vbNullString
            strName = vbNullString
            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByDate.Tables(0).Rows.Count - 1

            Dim j As Integer
            For j = 0 To dsByDate.Tables(0).Rows.Count - 1
                totalAmount = totalAmount + dsByDate.Tables(0).Rows(j).Item("SumOffldAmount")
            Next j

            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Number-range page, laid out like the month statement but reading dsByNr.
    ''' </summary>
    Private Sub pdNr_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdNr.PrintPage
        On Error Resume Next
        PrintPageTitlesNr(e)
        Dim j As Integer
        Dim intBottomLine As Integer = 37
        Dim LastRow As Integer = dsByNr.Tables(0).Rows.Count - 1
        Dim Line As Integer = 310

        Dim ft As Font

        msngPages = LastRow / intBottomLine + 1
        ft = New Font("Arial", 10, FontStyle.Regular)

        If msngCurrentPage <= msngPages Then

            ' j starts at SN - 1, so each call continues from where the previous page stopped.
            For j = SN - 1 To SN - 1 + intBottomLine
                BoxCenter(e, 704, Line, 70, 19, SN, ft)
                BoxCenter(e, 606, Line, 90, 19, dsByNr.Tables(0).Rows(j).Item("fldPmt"), ft)
                BoxCenter(e, 501, Line, 92, 19, dsByNr.Tables(0).Rows(j).Item("fldDate"), ft)
                Dim rowAmount As Decimal = dsByNr.Tables(0).Rows(j).Item("SumOffldAmount")
                BoxAR(e, 375, Line, 115, 19, rowAmount.ToString("###,###,###.00"), ft)
                BoxCenter(e, 142, Line, 220, 19, dsByNr.Tables(0).Rows(j).Item("fldName"), ft)
                BoxCenter(e, 50, Line, 80, 19, dsByNr.Tables(0).Rows(j).Item("fldUser"), ft)
                curAmount += dsByNr.Tables(0).Rows(j).Item("SumOffldAmount")

                Line += 20
                SN += 1
                myLine -= 1

                ' Footer and reset of SN, as in the other statements.
                If j >= LastRow Then
                    BoxAR(e, 630, Line + 40, 145, 19, " :اجمالي قيمة سندات الصرف", ft)
                    BoxEN(e, 40, Line + 40, 185, 19, "Payment Vouchers Amount: ", ft)
                    ft = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Line + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), ft)
                    curAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next j
            e.HasMorePages = True
        End If
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Checks blnNr, resets the page state, totals dsByNr into tRec and opens the preview with
    ''' pdNr, which btnNumber_Click attached.
    ''' </summary>
    Private Sub btnPrintNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNr.Click
        On Error Resume Next
        If blnNr = False Then
            MessageBox.Show("يرجى تحديد أرقام السندات أولاََ", "تحديد ارقام السندات", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If blnNr = True Then

            Dim i As Integer
            totalAmount = 0
            myLine = 0
            curAmount = 0
            tRec = 0
            SN = 1

            ' tRec sums the range rows that pdNr_PrintPage will draw.
            For i = 0 To dsByNr.Tables(0).Rows.Count - 1
                tRec = tRec + dsByNr.Tables(0).Rows(i).Item("SumOffldAmount")
            Next i

            strNo = vbNullString
            strName = vbNullString
            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByNr.Tables(0).Rows.Count - 1

            Dim j As Integer
            For j = 0 To dsByNr.Tables(0).Rows.Count - 1
                totalAmount = totalAmount + dsByNr.Tables(0).Rows(j).Item("SumOffldAmount")
            Next j

            ' The preview title comes from strCri, set by btnNumber_Click.
            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form under On Error Resume Next, so an error raised while closing is not shown.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub gbCus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbCus.LostFocus

    End Sub

    ''' <summary>
    ''' Leaving the user combo marks a user as chosen, whatever its text, even when no selection
    ''' change ran a search.
    ''' </summary>
    Private Sub cboUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.LostFocus
        blnUser = True
    End Sub

    ''' <summary>
    ''' Leaving the month combo marks a month as chosen, whatever its text.
    ''' </summary>
    Private Sub cboMonth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.LostFocus
        blnMonth = True
    End Sub

    ''' <summary>
    ''' Leaving the customer combo marks a customer as chosen, whatever its text, even if lblNo was
    ''' not refreshed by a selection.
    ''' </summary>
    Private Sub cboCus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCus.LostFocus
        blnCus = True
    End Sub
End Class
