''' <summary>
''' Searches receipt vouchers in QRecTotal by customer, user, month or voucher-number range, lists
''' the hits in dg with a total and count, and prints them as a paged statement through ppd. A mode
''' button picks the criterion: it clears all four result sets, shows that mode's inputs and print
''' button, and points ppd at that mode's document. A combo selection, or btnNr for the range, runs
''' the query and sets the flag its print button checks. The print button resets the paging fields
''' and opens the preview, whose PrintPage handler draws the heading and up to 38 rows per page,
''' resuming from SN.
''' </summary>
Public Class frmQRec
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Customer list from tblCustomer sorted by name and bound to cboCus, so its row order is the
    ''' combo's item order. cboCus_SelectedIndexChanged relies on that to turn SelectedIndex into
    ''' fldCus, and btnPrint_Click searches it by number for the name printed in the heading.
    ''' </summary>
    Dim dsCus As New DataSet
    ''' <summary>
    ''' One result set per search mode, each filled into a table named QRecTotal. The screen binds
    ''' to it, and the user, month and number print handlers page through it directly. Every mode
    ''' button clears all four.
    ''' </summary>
    Dim dsByCus As New DataSet
    Dim dsByUser As New DataSet
    Dim dsByDate As New DataSet
    Dim dsByNr As New DataSet
    ''' <summary>
    ''' Company details from tblCo. Every heading routine reads row 0 for the logo path, names,
    ''' address, phone, fax and email; with no rows, each of those reads fails and its drawing
    ''' statement is skipped.
    ''' </summary>
    Dim dsCo As New DataSet
    Dim msngCurrentPage As Single
    Dim msngPages As Single
    Dim myLine As Integer
    ''' <summary>
    ''' Separate copy of one customer's vouchers, refilled by btnPrint_Click and paged by
    ''' pd_PrintPage, so the customer statement prints from a fresh query rather than from dsByCus.
    ''' </summary>
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' Print state kept across PrintPage calls, since each page is a separate event. SN is the
    ''' running serial (row SN - 1 prints next), CurAmount the sum printed so far, TotalAmount the
    ''' sum of all rows and tRec the total printed at the end. The print buttons reset them before each preview.
    ''' </summary>
    Dim SN As Integer
    Dim tRec As Decimal
    Dim CurAmount As Single
    Dim TotalAmount As Single
    ''' <summary>
    ''' Customer number and name for the customer heading; btnPrint_Click sets both before the
    ''' preview opens, so every page of one preview shows the same pair.
    ''' </summary>
    Dim strNo As String
    Dim strName As String
    ''' <summary>
    ''' Caption given to the preview window; Load and each mode button set it to the text for their
    ''' criterion.
    ''' </summary>
    Dim strCri As String
    Dim strCriE As String
    ''' <summary>
    ''' Set to True when the matching combo loses focus, blnCus, blnUser and blnMonth also when their
    ''' choice is made, and never cleared after Load. The print buttons refuse to preview until it is
    ''' True.
    ''' </summary>
    Dim blnCus As Boolean
    Dim blnUser As Boolean
    Dim blnMonth As Boolean
    Dim blnNr As Boolean

    ''' <summary>
    ''' Switches the form to search-by-user. Like the other mode buttons it highlights only its own
    ''' button and label, clears all four result sets so a previous mode's rows are not left behind,
    ''' and leaves blnUser as it was. After a user was chosen once, returning to this mode keeps
    ''' btnPrintU's check passing while dsByUser is empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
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

        ' One print button is visible per mode; each checks its own flag and prints its own result
        ' set.
        btnPrint.Visible = False
        btnPrintU.Visible = True
        btnPrintM.Visible = False
        btnPrintNr.Visible = False

        strCri = "طباعة كشف سندات القبض حسب المستخدم"
        ' ppd previews whichever document is assigned here, so pdUser_PrintPage is the handler
        ' that runs until another mode button reassigns it.
        ppd.Document = pdUser


    End Sub

    ''' <summary>
    ''' Switches to search-by-month. No query runs here; it runs when cboMonth's selection changes,
    ''' and printing goes through pdMonth.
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

        ' DataSet.Clear drops the rows but keeps the QRecTotal table and its columns, so the next
        ' Fill into the same set reuses that table.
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

        btnPrint.Visible = False
        btnPrintU.Visible = False
        btnPrintM.Visible = True
        btnPrintNr.Visible = False

        strCri = "طباعة كشف سندات القبض حسب الشهر"
        ppd.Document = pdMonth

    End Sub

    ''' <summary>
    ''' Loads company details and both lookup lists, binds the two combos and opens in customer
    ''' mode. The result sets and flags are cleared only after both bindings, because the searches
    ''' those bindings start would otherwise refill them and set the flags again.
    ''' </summary>
    Private Sub frmQRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim cmCo As New OleDb.OleDbCommand
        ' SELECT * brings every company column; the heading routines read fldLogo, fldNameE,
        ' fldNameA, fldAddE, fldAddA, fldTel, fldFax and fldEmail by name.
        cmCo.CommandText = "SELECT * FROM tblCo"
        cmCo.Connection = Conn
        Dim daCo As New OleDb.OleDbDataAdapter()
        daCo.SelectCommand = cmCo
        daCo.Fill(dsCo, "tblCo")

        Dim cmRecMch As New OleDb.OleDbCommand
        ' ORDER BY fldName makes combo item n the same as row n of dsCus.Tables(0); without it the
        ' index lookup in cboCus_SelectedIndexChanged could pick another customer's number.
        cmRecMch.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        cmRecMch.Connection = Conn
        Dim daRecMch As New OleDb.OleDbDataAdapter()
        daRecMch.SelectCommand = cmRecMch
        daRecMch.Fill(dsCus, "tblCustomer")

        ' Only fldName is displayed and no ValueMember is set; the customer number is fetched by
        ' index from dsCus instead.
        cboCus.DataSource = dsCus.Tables("tblCustomer")
        cboCus.DisplayMember = "fldName"

        Dim cmU As New OleDb.OleDbCommand
        cmU.CommandText = "SELECT fldUser FROM tblUser "
        cmU.Connection = Conn
        Dim daU As New OleDb.OleDbDataAdapter()
        daU.SelectCommand = cmU
        ' dsU is local, but its table stays reachable through cboUser.DataSource after Load
        ' returns.
        Dim dsU As New DataSet
        daU.Fill(dsU, "tblUser")

        cboUser.DataSource = dsU.Tables("tblUser")
        cboUser.DisplayMember = "fldUser"


        dsByCus.Clear()
        blnCus = False ' The binding above ran the customer search; no customer is chosen yet.
        dsByUser.Clear()
        blnUser = False ' The binding above ran the user search; no user is chosen yet.
        dsByDate.Clear()
        dsByNr.Clear()

        ' Load gives customer mode its highlight and caption but does not change the group boxes,
        ' the print buttons or ppd.Document.
        btnCus.BackColor = Color.LightBlue
        lblCus.ForeColor = Color.Red
        strCri = "طباعة كشف سندات القبض حسب العميل"

        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""

    End Sub

    ''' <summary>
    ''' Runs the user search on each selection change, including the one raised by the binding in
    ''' Load, then rebinds dg, styles the columns and writes the total and count.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        ' Each failing statement is skipped and the next one runs, so a failed Fill still leads to
        ' rebinding and to a total and count over the cleared table, shown as .00 and 0 once the
        ' table exists.
        On Error Resume Next
        blnUser = True

        lblTotal.Text = ""
        lblCount.Text = ""
        Dim cmRecTable As New OleDb.OleDbCommand
        ' OleDb parameters are positional: the ? takes the first added parameter and the name
        ' @fldUser plays no part. With no wildcard in the combo text, LIKE matches the user name
        ' as written; a wildcard character inside it would widen the match.
        cmRecTable.CommandText = "SELECT * FROM QRecTotal WHERE  fldUser LIKE ?"
        cmRecTable.Parameters.AddWithValue("@fldUser", cboUser.Text)
        cmRecTable.Connection = Conn
        Dim daRecTable As New OleDb.OleDbDataAdapter()
        daRecTable.SelectCommand = cmRecTable
        ' Cleared before Fill because Fill adds to the rows already in the table; without it each
        ' selection would stack the new user's rows on the previous ones.
        dsByUser.Clear()
        daRecTable.Fill(dsByUser, "QRecTotal")
        ' dg is unbound and its styles cleared before rebinding, since a second table style with
        ' the same MappingName could not be added beside the old one.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()

        dg.DataSource = dsByUser
        dg.DataMember = "QRecTotal"

        Dim MyTableStyle As New DataGridTableStyle
        MyTableStyle.AlternatingBackColor = Color.LightBlue
        MyTableStyle.GridLineStyle = DataGridLineStyle.Solid 'Setting the grid line style
        MyTableStyle.GridLineColor = Color.Navy 'Setting the grid line color
        MyTableStyle.ReadOnly = True
        ' MappingName has to equal the filled table's name, QRecTotal, for the style to apply to
        ' that table.
        MyTableStyle.MappingName = dsByUser.Tables(0).TableName
        ' Item(0) to Item(6) are read only after the style is added to dg.TableStyles. The indexes
        ' follow the column order of SELECT * from QRecTotal, and an index with no column raises
        ' an error that is skipped.
        dg.TableStyles.Add(MyTableStyle)

        MyTableStyle.GridColumnStyles.Item(0).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(0).HeaderText = "رقم السند"
        MyTableStyle.GridColumnStyles.Item(0).NullText = ""
        MyTableStyle.GridColumnStyles.Item(0).Width = 100
        MyTableStyle.GridColumnStyles.Item(1).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(1).HeaderText = "رقم العميل"
        MyTableStyle.GridColumnStyles.Item(1).NullText = ""
        MyTableStyle.GridColumnStyles.Item(1).Width = 80
        MyTableStyle.GridColumnStyles.Item(2).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(2).HeaderText = "اسم العميل"
        MyTableStyle.GridColumnStyles.Item(2).NullText = ""
        MyTableStyle.GridColumnStyles.Item(2).Width = 200
        MyTableStyle.GridColumnStyles.Item(3).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(3).HeaderText = "تاريخ السند"
        MyTableStyle.GridColumnStyles.Item(3).NullText = ""
        MyTableStyle.GridColumnStyles.Item(3).Width = 100
        MyTableStyle.GridColumnStyles.Item(4).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(4).HeaderText = "مبلغ السند"
        MyTableStyle.GridColumnStyles.Item(4).NullText = ""
        MyTableStyle.GridColumnStyles.Item(4).Width = 100
        MyTableStyle.GridColumnStyles.Item(5).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(5).HeaderText = "المستخدم"
        MyTableStyle.GridColumnStyles.Item(5).NullText = ""
        MyTableStyle.GridColumnStyles.Item(5).Width = 90
        ' The seventh column gets zero width, so it stays in the table but takes no room when
        ' shown.
        MyTableStyle.GridColumnStyles.Item(6).Width = 0

        Dim Total As Decimal
        Dim i As Integer
        ' Sums SumOffldAmount over every row as Decimal. After the loop i equals the row count:
        ' with 3 rows it runs 0 to 2 and exits at 3; with no rows the body never runs and i stays
        ' 0.
        For i = 0 To dsByUser.Tables(0).Rows.Count - 1
            Total += dsByUser.Tables(0).Rows(i).Item("SumOffldAmount")
        Next
        ' strCur is joined in front of the format pattern. The pattern groups thousands and keeps
        ' two decimals but writes no digit before the point, so 1234.5 gives 1,234.50 and 0.5
        ' gives .50.
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")


        lblCount.Text = i
    End Sub

    ''' <summary>
    ''' Runs the customer search: maps the selected index to fldCus through dsCus, writes it to
    ''' lblNo, queries QRecTotal for that number and rebinds dg with the same column styles as the
    ''' other searches. Load's binding reaches it too.
    ''' </summary>
    Private Sub cboCus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCus.SelectedIndexChanged
        On Error Resume Next
        blnCus = True
        ' cboCus also accepts typed text. With SelectedIndex -1, this lookup fails, the error is
        ' skipped and lblNo stays empty, so no customer's vouchers are shown or printed.
        lblNo.Text = ""
        lblNo.Text = dsCus.Tables(0).Rows(cboCus.SelectedIndex).Item("fldCus")
        lblTotal.Text = ""
        lblCount.Text = ""
        Dim cmRecTable As New OleDb.OleDbCommand
        cmRecTable.CommandText = "SELECT * FROM QRecTotal WHERE  fldCus =" & lblNo.Text
        cmRecTable.Connection = Conn
        Dim daRecTable As New OleDb.OleDbDataAdapter()
        daRecTable.SelectCommand = cmRecTable
        dsByCus.Clear()
        daRecTable.Fill(dsByCus, "QRecTotal")
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByCus
        ' DataSource is the whole DataSet, so DataMember names the table inside it to show.
        dg.DataMember = "QRecTotal"


        Dim MyTableStyle As New DataGridTableStyle
        MyTableStyle.AlternatingBackColor = Color.LightBlue
        MyTableStyle.GridLineStyle = DataGridLineStyle.Solid 'Setting the grid line style
        MyTableStyle.GridLineColor = Color.Navy 'Setting the grid line color
        MyTableStyle.ReadOnly = True
        MyTableStyle.MappingName = dsByCus.Tables(0).TableName
        dg.TableStyles.Add(MyTableStyle)

        MyTableStyle.GridColumnStyles.Item(0).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(0).HeaderText = "رقم السند"
        MyTableStyle.GridColumnStyles.Item(0).NullText = ""
        MyTableStyle.GridColumnStyles.Item(0).Width = 100
        MyTableStyle.GridColumnStyles.Item(1).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(1).HeaderText = "رقم العميل"
        MyTableStyle.GridColumnStyles.Item(1).NullText = ""
        MyTableStyle.GridColumnStyles.Item(1).Width = 80
        MyTableStyle.GridColumnStyles.Item(2).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(2).HeaderText = "اسم العميل"
        MyTableStyle.GridColumnStyles.Item(2).NullText = ""
        MyTableStyle.GridColumnStyles.Item(2).Width = 200
        MyTableStyle.GridColumnStyles.Item(3).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(3).HeaderText = "تاريخ السند"
        MyTableStyle.GridColumnStyles.Item(3).NullText = ""
        MyTableStyle.GridColumnStyles.Item(3).Width = 100
        MyTableStyle.GridColumnStyles.Item(4).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(4).HeaderText = "مبلغ السند"
        MyTableStyle.GridColumnStyles.Item(4).NullText = ""
        MyTableStyle.GridColumnStyles.Item(4).Width = 100
        MyTableStyle.GridColumnStyles.Item(5).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(5).HeaderText = "المستخدم"
        MyTableStyle.GridColumnStyles.Item(5).NullText = ""
        MyTableStyle.GridColumnStyles.Item(5).Width = 90
        MyTableStyle.GridColumnStyles.Item(6).Width = 0

        Dim Total As Decimal
        Dim i As Integer
        For i = 0 To dsByCus.Tables(0).Rows.Count - 1
            Total += dsByCus.Tables(0).Rows(i).Item("SumOffldAmount")
        Next
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")


        lblCount.Text = i

    End Sub

    ''' <summary>
    ''' Runs the voucher-number range search. Input passes three gates: both boxes filled, From not
    ''' above To as read by Val, then Convert.ToInt32 on each. The query runs only when both
    ''' convert.
    ''' </summary>
    Private Sub btnNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNr.Click
        If txtFrom.Text = "" Or txtTo.Text = "" Then
            MessageBox.Show("يرجى حديد ارقام السندات", "تحديد الارقام", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf Val(txtFrom.Text) > Val(txtTo.Text) Then
            MessageBox.Show("الارقام المدخلة غير متوافقة مع طريقة البحث", "خطأ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim intFrom, IntTo As Integer
        Try
            ' These conversions reject text Val let through, such as "12a", by throwing
            ' FormatException to the Catch below before any query runs. The query then uses the
            ' box text that passed this gate.
            intFrom = Convert.ToInt32(txtFrom.Text)
            IntTo = Convert.ToInt32(txtTo.Text)

            Dim cmRecTable As New OleDb.OleDbCommand
            ' Both ends are inclusive: From 10 and To 12 return whichever of vouchers 10, 11 and
            ' 12 exist in QRecTotal.
            cmRecTable.CommandText = "SELECT * FROM QRecTotal WHERE  fldRec >= " & txtFrom.Text & " AND fldRec <= " & txtTo.Text & ""
            cmRecTable.Connection = Conn
            Dim daRecTable As New OleDb.OleDbDataAdapter()
            daRecTable.SelectCommand = cmRecTable
            dsByNr.Clear()
            daRecTable.Fill(dsByNr, "QRecTotal")
            dg.DataSource = Nothing
            dg.TableStyles.Clear()
            dg.DataSource = dsByNr
            dg.DataMember = "QRecTotal"


            Dim MyTableStyle As New DataGridTableStyle
            MyTableStyle.AlternatingBackColor = Color.LightBlue
            MyTableStyle.GridLineStyle = DataGridLineStyle.Solid 'Setting the grid line style
            MyTableStyle.GridLineColor = Color.Navy 'Setting the grid line color
            MyTableStyle.ReadOnly = True
            MyTableStyle.MappingName = dsByNr.Tables(0).TableName
            dg.TableStyles.Add(MyTableStyle)

            MyTableStyle.GridColumnStyles.Item(0).Alignment = HorizontalAlignment.Center
            MyTableStyle.GridColumnStyles.Item(0).HeaderText = "رقم السند"
            MyTableStyle.GridColumnStyles.Item(0).NullText = ""
            MyTableStyle.GridColumnStyles.Item(0).Width = 100
            MyTableStyle.GridColumnStyles.Item(1).Alignment = HorizontalAlignment.Center
            MyTableStyle.GridColumnStyles.Item(1).HeaderText = "رقم العميل"
            MyTableStyle.GridColumnStyles.Item(1).NullText = ""
            MyTableStyle.GridColumnStyles.Item(1).Width = 80
            MyTableStyle.GridColumnStyles.Item(2).Alignment = HorizontalAlignment.Left
            MyTableStyle.GridColumnStyles.Item(2).HeaderText = "اسم العميل"
            MyTableStyle.GridColumnStyles.Item(2).NullText = ""
            MyTableStyle.GridColumnStyles.Item(2).Width = 200
            MyTableStyle.GridColumnStyles.Item(3).Alignment = HorizontalAlignment.Center
            MyTableStyle.GridColumnStyles.Item(3).HeaderText = "تاريخ السند"
            MyTableStyle.GridColumnStyles.Item(3).NullText = ""
            MyTableStyle.GridColumnStyles.Item(3).Width = 100
            MyTableStyle.GridColumnStyles.Item(4).Alignment = HorizontalAlignment.Left
            MyTableStyle.GridColumnStyles.Item(4).HeaderText = "مبلغ السند"
            MyTableStyle.GridColumnStyles.Item(4).NullText = ""
            MyTableStyle.GridColumnStyles.Item(4).Width = 100
            MyTableStyle.GridColumnStyles.Item(5).Alignment = HorizontalAlignment.Center
            MyTableStyle.GridColumnStyles.Item(5).HeaderText = "المستخدم"
            MyTableStyle.GridColumnStyles.Item(5).NullText = ""
            MyTableStyle.GridColumnStyles.Item(5).Width = 90
            MyTableStyle.GridColumnStyles.Item(6).Width = 0


            Dim Total As Decimal

            Dim IntC As Integer
            ' IntC ends equal to the row count, as the counters do in the other searches, and
            ' becomes the count label.
            For IntC = 0 To dsByNr.Tables(0).Rows.Count - 1
                Total += dsByNr.Tables(0).Rows(IntC).Item("SumOffldAmount")
            Next
            lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")


            lblCount.Text = IntC
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Set after the Try in both the success and the failure case; btnPrintNr then pages
        ' through dsByNr as it stands.
        blnNr = True

    End Sub

    Private Sub lblNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNo.Click

    End Sub

    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnDate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Switches to the number-range search. Unlike the combo modes nothing is queried until btnNr
    ''' is pressed, and printing goes through pdNr.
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

        btnPrint.Visible = False
        btnPrintU.Visible = False
        btnPrintM.Visible = False
        btnPrintNr.Visible = True

        strCri = "طباعة كشف سندات القبض حسب رقم السند"
        ppd.Document = pdNr

    End Sub

    ''' <summary>
    ''' Switches back to customer search. The document it assigns, pd, is the one whose handler
    ''' prints from dsPrint rather than from the set shown on screen.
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

        btnPrint.Visible = True
        btnPrintU.Visible = False
        btnPrintM.Visible = False
        btnPrintNr.Visible = False


        strCri = "طباعة كشف سندات القبض حسب العميل"
        ppd.Document = pd

    End Sub

    Private Sub gbDate_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbDate.Enter

    End Sub

    ''' <summary>
    ''' Runs the month search on fldD equal to the combo text, rebinds dg with the shared column
    ''' styles, and sets lblM from the selected index.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        On Error Resume Next
        blnMonth = True
        Dim cmRecTable As New OleDb.OleDbCommand
        ' cboMonth.Text is joined unquoted into the comparison with fldD; if the statement fails,
        ' Fill's error is skipped and dsByDate stays as cleared below.
        cmRecTable.CommandText = "SELECT * FROM QRecTotal WHERE  fldD =" & cboMonth.Text
        cmRecTable.Connection = Conn
        Dim daRecTable As New OleDb.OleDbDataAdapter()
        daRecTable.SelectCommand = cmRecTable
        dsByDate.Clear()
        daRecTable.Fill(dsByDate, "QRecTotal")
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByDate
        dg.DataMember = "QRecTotal"


        Dim MyTableStyle As New DataGridTableStyle
        MyTableStyle.AlternatingBackColor = Color.LightBlue
        MyTableStyle.GridLineStyle = DataGridLineStyle.Solid 'Setting the grid line style
        MyTableStyle.GridLineColor = Color.Navy 'Setting the grid line color
        MyTableStyle.ReadOnly = True
        MyTableStyle.MappingName = dsByDate.Tables(0).TableName
        dg.TableStyles.Add(MyTableStyle)

        MyTableStyle.GridColumnStyles.Item(0).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(0).HeaderText = "رقم السند"
        MyTableStyle.GridColumnStyles.Item(0).NullText = ""
        MyTableStyle.GridColumnStyles.Item(0).Width = 100
        MyTableStyle.GridColumnStyles.Item(1).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(1).HeaderText = "رقم العميل"
        MyTableStyle.GridColumnStyles.Item(1).NullText = ""
        MyTableStyle.GridColumnStyles.Item(1).Width = 80
        MyTableStyle.GridColumnStyles.Item(2).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(2).HeaderText = "اسم العميل"
        MyTableStyle.GridColumnStyles.Item(2).NullText = ""
        MyTableStyle.GridColumnStyles.Item(2).Width = 200
        MyTableStyle.GridColumnStyles.Item(3).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(3).HeaderText = "تاريخ السند"
        MyTableStyle.GridColumnStyles.Item(3).NullText = ""
        MyTableStyle.GridColumnStyles.Item(3).Width = 100
        MyTableStyle.GridColumnStyles.Item(4).Alignment = HorizontalAlignment.Left
        MyTableStyle.GridColumnStyles.Item(4).HeaderText = "مبلغ السند"
        MyTableStyle.GridColumnStyles.Item(4).NullText = ""
        MyTableStyle.GridColumnStyles.Item(4).Width = 100
        MyTableStyle.GridColumnStyles.Item(5).Alignment = HorizontalAlignment.Center
        MyTableStyle.GridColumnStyles.Item(5).HeaderText = "المستخدم"
        MyTableStyle.GridColumnStyles.Item(5).NullText = ""
        MyTableStyle.GridColumnStyles.Item(5).Width = 90
        MyTableStyle.GridColumnStyles.Item(6).Width = 0

        Dim Total As Decimal
        Dim i As Integer
        For i = 0 To dsByDate.Tables(0).Rows.Count - 1
            Total += dsByDate.Tables(0).Rows(i).Item("SumOffldAmount")
        Next
        lblTotal.Text = Total.ToString(strCur & " ###,###,###.00")


        lblCount.Text = i

        ' Maps index 0 to 11 onto month names in lblM, which PrintPageTitlesMonth prints after the
        ' combo text. Index -1, as when text is typed, matches no case and leaves lblM with the
        ' previous name.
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
    ''' Prepares and opens the customer statement preview. It resets the paging fields, refetches
    ''' the customer's vouchers into dsPrint, totals them into tRec, stores the heading's number and
    ''' name, then shows ppd, which calls pd_PrintPage once per page.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        On Error Resume Next

        If blnCus = False Then
            MessageBox.Show("يرجى تحديد العميل أولاََ", "تحديد العميل", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If blnCus = True Then
            ' lblNo converts implicitly to Integer; if it is empty the conversion error is skipped
            ' and intNo keeps its default 0, so the query below asks for fldCus = 0.
            Dim intNo As Integer = lblNo.Text

            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            ' SN starts at 1 so the first page begins at row SN - 1 = 0; it has to be reset before
            ' each preview because pd_PrintPage keeps advancing it from page to page.
            SN = 1



            ' Cleared before Fill so rows from a previously printed customer are not kept beside
            ' the new ones.
            dsPrint.Clear()
            Dim daPrint As New OleDb.OleDbDataAdapter()

            Dim cmPrint As New OleDb.OleDbCommand
            cmPrint.CommandText = "SELECT * FROM QRecTotal WHERE fldCus =" & intNo
            cmPrint.Connection = Conn

            daPrint.SelectCommand = cmPrint

            daPrint.Fill(dsPrint, "QRecTotal")

            Dim tRow, i As Integer
            ' tRec and TotalAmount hold the same sum; tRec is printed.
            For tRow = 0 To dsPrint.Tables(0).Rows.Count - 1
                tRec = tRec + dsPrint.Tables(0).Rows(tRow).Item("SumOffldAmount")
            Next


            ' Blanked first so that a failed lookup below cannot leave a name from an earlier
            ' print in the heading.
            strNo = Nothing
            strName = Nothing

            ' Read by PrintPageTitles for the customer number and name in the heading. The name is
            ' the printed customer's, not a name typed into the combo.
            strNo = lblNo.Text
            ' DataTable.Select filters dsCus on the number and (0) takes the first match. With no
            ' match the index fails, the error is skipped and strName stays Nothing for the
            ' heading.
            strName = dsCus.Tables(0).Select("fldCus = " & intNo)(0)("fldName")

            myLine = dsPrint.Tables(0).Rows.Count - 1

            Dim Row As Integer
            For Row = 0 To dsPrint.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsPrint.Tables(0).Rows(Row).Item("SumOffldAmount")
            Next


            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview closes; the preview builds its pages by raising
            ' PrintPage again while HasMorePages is True.
            ppd.ShowDialog()
        End If


    End Sub

    Private Sub ppd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ppd.Load

    End Sub

    ''' <summary>
    ''' Draws one page of the customer statement. Each call redraws the heading, then prints rows
    ''' from SN - 1 onward, 20 units apart from y 310, just below the column-header boxes that end
    ''' at 306. It ends the document at the last row by printing tRec, or asks for another page
    ''' after a full one.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        On Error Resume Next
        Call PrintPageTitles(e)
        Dim intRow, intRows, intMaxRows As Integer
        Dim fntArial10Reg As Font
        Dim intY As Integer
        Dim sngTotal As Single
        ' With the loop running from SN - 1 to SN - 1 + 37, a full page holds 38 rows. For 50
        ' rows, page one prints rows 0 to 37 (S.N. 1 to 38) and asks for another page; page two
        ' starts at row 38 and stops at row 49, the last.
        intMaxRows = 37
        intRows = dsPrint.Tables(0).Rows.Count - 1

        intY = 310
        ' Recomputed on each page from the row count with floating division: 50 rows give 49 / 37
        ' + 1, about 2.32.
        msngPages = Convert.ToSingle(intRows / intMaxRows + 1)
        fntArial10Reg = New Font("Arial", 10, FontStyle.Regular)

        ' Holds while msngCurrentPage is 0; the end of printing is decided by the last-row check
        ' below.
        If msngCurrentPage <= msngPages Then
            Dim Amount As Decimal

            For intRow = SN - 1 To SN - 1 + intMaxRows
                ' Each cell sits inside the header boxes drawn by PrintPageTitles: S.N. at 682,
                ' voucher number at 572, date at 432, amount at 300 and user at 62, each with the
                ' width of its box less a margin.
                BoxCenter(e, 682, intY, 90, 19, SN, fntArial10Reg)
                BoxCenter(e, 572, intY, 100, 19, dsPrint.Tables(0).Rows(intRow).Item("fldRec"), fntArial10Reg)
                BoxCenter(e, 432, intY, 120, 19, dsPrint.Tables(0).Rows(intRow).Item("fldDate"), fntArial10Reg)
                Amount = dsPrint.Tables(0).Rows(intRow).Item("SumOffldAmount")
                ' Amount is Decimal, written with thousands grouping and two decimals, so 1500
                ' prints as 1,500.00.
                BoxAR(e, 300, intY, 120, 19, Amount.ToString("###,###,###.00"), fntArial10Reg)
                BoxCenter(e, 62, intY, 222, 19, dsPrint.Tables(0).Rows(intRow).Item("fldUser"), fntArial10Reg)
                CurAmount = CurAmount + dsPrint.Tables(0).Rows(intRow).Item("SumOffldAmount")
                intY = intY + 20
                ' SN is both the printed serial and one past the next row to print, which is how
                ' the next PrintPage call knows where to resume.
                SN = SN + 1
                myLine = myLine - 1
                ' Printing stops at the last row, whatever its amount. With no rows, the row reads
                ' fail and are skipped, and row 0 is past the last (-1). The page then shows the
                ' headings and a total of .00.
                If intRow >= intRows Then
                    BoxAR(e, 630, intY + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntArial10Reg)
                    BoxEN(e, 40, intY + 40, 175, 19, "Receipt Vouchers Amount: ", fntArial10Reg)
                    fntArial10Reg = New Font("Arial", 10, FontStyle.Bold)
                    ' The total drawn is tRec, summed by the print button before the preview
                    ' opened, not CurAmount. Its y is 40 below the slot after the last row: 12
                    ' rows end with intY at 550, so the total sits at 590.
                    BoxAR(e, 320, intY + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntArial10Reg)
                    ' Reset so a second render from the same preview, such as printing it, starts
                    ' its running sum from zero and its rows from the first.
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            ' Reached only after a full page of rows without reaching the last.
            e.HasMorePages = True
        End If
        ' Reached only on a page that ended full, since the last-row branch exits first. When
        ' blnActive is False, sTrial is called with the page event and 900.
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Draws the customer statement heading on every page: logo and company details from dsCo row 0
    ''' in English on the left and Arabic on the right, the title, the customer number and name, a
    ''' rule, and the two-row column-header boxes that pd_PrintPage fills beneath.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim fntArial14Bold, fntArial12Bold As Font
        Dim objPen As Pen

        Dim strPictureFile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")

        ' FromFile runs on every page, and the image is released once drawn. If the logo path is
        ' missing or unreadable, the exception skips the drawing and the page prints without a logo.
        Using imgLogo As Image = Image.FromFile(strPictureFile)
            ' DrawImage with a width and height scales the logo into a fixed 100 by 100 box at
            ' (360, 55), whatever the file's own size.
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fntArial14Bold = New Font("Arial", 14, FontStyle.Bold)
        ' English lines start 30 right of PageBounds.Left; Arabic lines start further right at
        ' fixed offsets, each box sized to the font height plus 5.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Regular)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Bold)
        ' The title offsets are set by hand for this caption's width; the other heading routines
        ' use their own offsets for their captions.
        BoxCenter(ev, ev.PageBounds.Left + 260, ev.PageBounds.Top + 170, 320, fntArial14Bold.Height + 5, "كشف سندات القبض حسب العميل ", fntArial14Bold)
        BoxCenter(ev, ev.PageBounds.Left + 240, ev.PageBounds.Top + 187, 360, fntArial14Bold.Height + 5, "Receipt Vouchers Statement By Customer", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, fntArial14Bold.Height + 5, ":رقم العميل", fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, fntArial14Bold.Height + 5, "Customer No.:", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, fntArial14Bold.Height + 5, ":اسم العميل", fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, fntArial14Bold.Height + 5, "Customer Name:", fntArial14Bold)


        fntArial14Bold = New Font("Arial", 10, FontStyle.Bold)
        BoxAR(ev, ev.PageBounds.Left + 637, ev.PageBounds.Top + 215, 70, fntArial14Bold.Height + 5, strNo, fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 307, ev.PageBounds.Top + 235, 400, fntArial14Bold.Height + 5, strName, fntArial14Bold)

        objPen = New Pen(Color.Black)
        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        ' The rule's y follows the page's top margin, while the rest of the heading uses
        ' PageBounds offsets or fixed coordinates.
        ev.Graphics.DrawLine(objPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim R As Rectangle
        ' Each column header is two stacked boxes, 260 to 283 and 283 to 306, with the Arabic
        ' caption in the upper box and the English one below.
        R = New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", fntArial14Bold)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", fntArial14Bold)

        R = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 571, 262, 100, 19, "رقم السند", fntArial14Bold)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher No.", fntArial14Bold)

        R = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 429, 262, 130, 19, "تاريخ السند", fntArial14Bold)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher Date", fntArial14Bold)

        R = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 300, 262, 120, 19, "مبلغ السند", fntArial14Bold)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Amount", fntArial14Bold)

        R = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 63, 262, 222, 19, "المستخدم", fntArial14Bold)
        BoxCenter(ev, 63, 285, 222, 19, "User", fntArial14Bold)

    End Sub

    ''' <summary>
    ''' Same paging as pd_PrintPage, but it reads dsByUser, the set shown on screen, with no
    ''' refetch, and puts fldName in the last column in place of the user, matching
    ''' PrintPageTitlesUser.
    ''' </summary>
    Private Sub pdUser_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdUser.PrintPage
        On Error Resume Next

        Call PrintPageTitlesUser(e)

        Dim intRow, intRows, intMaxRows As Integer
        Dim fntArial10Reg As Font
        Dim intY As Integer
        Dim sngTotal As Single
        intMaxRows = 37
        intRows = dsByUser.Tables(0).Rows.Count - 1

        intY = 310
        msngPages = Convert.ToSingle(intRows / intMaxRows + 1)
        fntArial10Reg = New Font("Arial", 10, FontStyle.Regular)


        If msngCurrentPage <= msngPages Then
            Dim Amount As Decimal

            For intRow = SN - 1 To SN - 1 + intMaxRows
                BoxCenter(e, 682, intY, 90, 19, SN, fntArial10Reg)
                BoxCenter(e, 572, intY, 100, 19, dsByUser.Tables(0).Rows(intRow).Item("fldRec"), fntArial10Reg)
                BoxCenter(e, 432, intY, 120, 19, dsByUser.Tables(0).Rows(intRow).Item("fldDate"), fntArial10Reg)
                Amount = dsByUser.Tables(0).Rows(intRow).Item("SumOffldAmount")
                BoxAR(e, 300, intY, 120, 19, Amount.ToString("###,###,###.00"), fntArial10Reg)
                BoxCenter(e, 62, intY, 222, 19, dsByUser.Tables(0).Rows(intRow).Item("fldName"), fntArial10Reg)
                CurAmount = CurAmount + dsByUser.Tables(0).Rows(intRow).Item("SumOffldAmount")
                intY = intY + 20
                SN = SN + 1
                myLine = myLine - 1
                If intRow >= intRows Then
                    BoxAR(e, 630, intY + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntArial10Reg)
                    BoxEN(e, 40, intY + 40, 175, 19, "Receipt Vouchers Amount: ", fntArial10Reg)
                    fntArial10Reg = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, intY + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntArial10Reg)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Draws the by-user heading. It differs from PrintPageTitles in its title, in a single
    ''' user-name line, and in the last column's caption, which names the customer.
    ''' </summary>
    Private Sub PrintPageTitlesUser(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim fntArial14Bold, fntArial12Bold As Font
        Dim objPen As Pen

        Dim strPictureFile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")

        Using imgLogo As Image = Image.FromFile(strPictureFile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fntArial14Bold = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Regular)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 270, ev.PageBounds.Top + 170, 270, fntArial14Bold.Height + 5, "كشف سندات القبض حسب المستخدم ", fntArial14Bold)
        BoxCenter(ev, ev.PageBounds.Left + 225, ev.PageBounds.Top + 187, 360, fntArial14Bold.Height + 5, "Receipt Vouchers Statement By User", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 225, 70, fntArial14Bold.Height + 5, ":اسم المستخدم", fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 225, 120, fntArial14Bold.Height + 5, "User Name:", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Bold)

        ' cboUser.Text is read when each page is drawn; btnPrintU_Click stores no copy of it.
        BoxAR(ev, ev.PageBounds.Left + 587, ev.PageBounds.Top + 225, 120, fntArial14Bold.Height + 5, cboUser.Text, fntArial14Bold)

        objPen = New Pen(Color.Black)
        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(objPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim R As Rectangle
        R = New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", fntArial14Bold)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", fntArial14Bold)

        R = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 571, 262, 100, 19, "رقم السند", fntArial14Bold)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher No.", fntArial14Bold)

        R = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 429, 262, 130, 19, "تاريخ السند", fntArial14Bold)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher Date", fntArial14Bold)

        R = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 300, 262, 120, 19, "مبلغ السند", fntArial14Bold)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Amount", fntArial14Bold)

        R = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 63, 262, 222, 19, "اسم العميل", fntArial14Bold)
        BoxCenter(ev, 63, 285, 222, 19, "Customer Name", fntArial14Bold)

    End Sub

    ''' <summary>
    ''' Opens the by-user preview. Unlike btnPrint_Click it runs no query: it resets SN, CurAmount
    ''' and tRec, sums tRec over dsByUser and shows ppd, whose document was set to pdUser by the
    ''' mode button.
    ''' </summary>
    Private Sub btnPrintU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintU.Click

        On Error Resume Next

        If blnUser = False Then
            MessageBox.Show("يرجى تحديد اسم المستخدم أولاََ", "تحديد المستخدم", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If blnUser = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim tRow, i As Integer
            For tRow = 0 To dsByUser.Tables(0).Rows.Count - 1
                tRec = tRec + dsByUser.Tables(0).Rows(tRow).Item("SumOffldAmount")
            Next


            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByUser.Tables(0).Rows.Count - 1

            Dim Row As Integer
            For Row = 0 To dsByUser.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByUser.Tables(0).Rows(Row).Item("SumOffldAmount")
            Next


            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Draws the by-month heading with six column boxes instead of five, adding a user column on
    ''' the left; pdMonth_PrintPage places its cells at the same x positions (704, 606, 501, 375,
    ''' 142, 50).
    ''' </summary>
    Private Sub PrintPageTitlesMonth(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim fntArial14Bold, fntArial12Bold As Font
        Dim objPen As Pen

        Dim strPictureFile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")

        Using imgLogo As Image = Image.FromFile(strPictureFile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fntArial14Bold = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Regular)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fntArial14Bold.Height + 5, "كشف سندات القبض حسب الشهر ", fntArial14Bold)
        BoxCenter(ev, ev.PageBounds.Left + 250, ev.PageBounds.Top + 187, 320, fntArial14Bold.Height + 5, "Receipt Voucher Statement By Month", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, fntArial14Bold.Height + 5, ":عن شهر", fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 130, fntArial14Bold.Height + 5, "For The Month Of:", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Bold)

        ' Prints the combo text followed by the name lblM got from the selected index.
        BoxAR(ev, ev.PageBounds.Left + 637, ev.PageBounds.Top + 215, 70, fntArial14Bold.Height + 5, cboMonth.Text & "  " & lblM.Text, fntArial14Bold)

        objPen = New Pen(Color.Black)
        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(objPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim R As Rectangle
        ' Narrower S.N., number and date boxes than the customer layout leave room for the user
        ' column from 45 to 135.
        R = New Rectangle(700, 260, 80, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(700, 283, 80, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 704, 262, 70, 19, "تسلسل", fntArial14Bold)
        BoxCenter(ev, 704, 285, 70, 19, "S.N.", fntArial14Bold)

        R = New Rectangle(602, 260, 95, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(602, 283, 95, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 606, 262, 85, 19, "رقم السند", fntArial14Bold)
        BoxCenter(ev, 606, 285, 85, 19, "Voucher No.", fntArial14Bold)

        R = New Rectangle(498, 260, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(498, 283, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 501, 262, 92, 19, "تاريخ السند", fntArial14Bold)
        BoxCenter(ev, 501, 285, 92, 19, " Date", fntArial14Bold)


        R = New Rectangle(371, 260, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(371, 283, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 375, 262, 115, 19, "مبلغ السند", fntArial14Bold)
        BoxCenter(ev, 375, 285, 115, 19, "Voucher Amount", fntArial14Bold)

        R = New Rectangle(138, 260, 230, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(138, 283, 230, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 142, 262, 220, 19, "اسم العميل ", fntArial14Bold)
        BoxCenter(ev, 142, 285, 220, 19, "Customer Name", fntArial14Bold)

        R = New Rectangle(45, 260, 90, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(45, 283, 90, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 50, 262, 80, 19, "المستخدم", fntArial14Bold)
        BoxCenter(ev, 50, 285, 80, 19, "User", fntArial14Bold)

    End Sub

    ''' <summary>
    ''' Opens the by-month preview from dsByDate as it stands, after the same field reset and tRec
    ''' sum as the other print buttons.
    ''' </summary>
    Private Sub btnPrintM_Click(sender As Object, e As EventArgs) Handles btnPrintM.Click
        On Error Resume Next

        If blnMonth = False Then
            MessageBox.Show("يرجى تحديد الشهر أولاََ", "تحديد الشهر", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If blnMonth = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim tRow, i As Integer
            For tRow = 0 To dsByDate.Tables(0).Rows.Count - 1
                ' tRec sums the same SumOffldAmount values that set lblTotal, so the printed total
                ' matches the screen for the same set.
                tRec = tRec + dsByDate.Tables(0).Rows(tRow).Item("SumOffldAmount")
            Next


            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByDate.Tables(0).Rows.Count - 1

            Dim Row As Integer
            For Row = 0 To dsByDate.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByDate.Tables(0).Rows(Row).Item("SumOffldAmount")
            Next


            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Pages through dsByDate up to 38 rows at a time like the other handlers, drawing six cells
    ''' per row including fldName and fldUser.
    ''' </summary>
    Private Sub pdMonth_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMonth.PrintPage
        On Error Resume Next

        Call PrintPageTitlesMonth(e)
        Dim intRow, intRows, intMaxRows As Integer
        Dim fntArial10Reg As Font
        Dim intY As Integer
        Dim sngTotal As Single
        intMaxRows = 37
        intRows = dsByDate.Tables(0).Rows.Count - 1

        intY = 310
        msngPages = Convert.ToSingle(intRows / intMaxRows + 1)
        fntArial10Reg = New Font("Arial", 10, FontStyle.Regular)

        If msngCurrentPage <= msngPages Then
            Dim Amount As Decimal

            ' With exactly 38 rows, intRows is 37 and the last pass meets the last-row check, so
            ' one page holds them all with the total. With 39, page one asks for more and page two
            ' prints row 38 alone, then the total.
            For intRow = SN - 1 To SN - 1 + intMaxRows
                BoxCenter(e, 704, intY, 70, 19, SN, fntArial10Reg)
                BoxCenter(e, 606, intY, 90, 19, dsByDate.Tables(0).Rows(intRow).Item("fldRec"), fntArial10Reg)
                BoxCenter(e, 501, intY, 92, 19, dsByDate.Tables(0).Rows(intRow).Item("fldDate"), fntArial10Reg)
                Amount = dsByDate.Tables(0).Rows(intRow).Item("SumOffldAmount")
                BoxAR(e, 375, intY, 115, 19, Amount.ToString("###,###,###.00"), fntArial10Reg)
                BoxCenter(e, 142, intY, 220, 19, dsByDate.Tables(0).Rows(intRow).Item("fldName"), fntArial10Reg)
                ' fldUser goes into the 80-wide box at x 50, under the User caption of
                ' PrintPageTitlesMonth.
                BoxCenter(e, 50, intY, 80, 19, dsByDate.Tables(0).Rows(intRow).Item("fldUser"), fntArial10Reg)
                CurAmount = CurAmount + dsByDate.Tables(0).Rows(intRow).Item("SumOffldAmount")
                intY = intY + 20
                SN = SN + 1
                myLine = myLine - 1
                If intRow >= intRows Then
                    BoxAR(e, 630, intY + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntArial10Reg)
                    BoxEN(e, 40, intY + 40, 175, 19, "Receipt Vouchers Amount: ", fntArial10Reg)
                    fntArial10Reg = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, intY + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntArial10Reg)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    ''' <summary>
    ''' Opens the by-number preview from dsByNr. blnNr is set by btnNr_Click, not by a combo, so
    ''' pressing btnNr once is what lets this button through.
    ''' </summary>
    Private Sub btnPrintNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNr.Click
        On Error Resume Next

        If blnNr = False Then
            MessageBox.Show("يرجى تحديد أرقام السندات أولاََ", "تحديد ارقام السندات", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If blnNr = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            Dim tRow, i As Integer
            For tRow = 0 To dsByNr.Tables(0).Rows.Count - 1
                tRec = tRec + dsByNr.Tables(0).Rows(tRow).Item("SumOffldAmount")
            Next


            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = dsByNr.Tables(0).Rows.Count - 1

            Dim Row As Integer
            For Row = 0 To dsByNr.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByNr.Tables(0).Rows(Row).Item("SumOffldAmount")
            Next


            ppd.Text = strCri
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Draws the by-number heading: the same company block and six-column layout as the month
    ''' heading, with a range line built from txtFrom and txtTo.
    ''' </summary>
    Private Sub PrintPageTitlesNr(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim fntArial14Bold, fntArial12Bold As Font
        Dim objPen As Pen

        Dim strPictureFile As String = dsCo.Tables(0).Rows(0).Item("fldLogo")

        Using imgLogo As Image = Image.FromFile(strPictureFile)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fntArial14Bold = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Regular)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, fntArial14Bold.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, fntArial14Bold.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fntArial14Bold)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fntArial14Bold)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, fntArial14Bold.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fntArial14Bold.Height + 5, "كشف سندات القبض حسب الرقم ", fntArial14Bold)
        BoxCenter(ev, ev.PageBounds.Left + 230, ev.PageBounds.Top + 187, 370, fntArial14Bold.Height + 5, "Receipt Voucher Statement By Number", fntArial14Bold)

        fntArial14Bold = New Font("Arial", 10, FontStyle.Bold)

        ' Read from the text boxes when the page is drawn, so the line shows their current
        ' contents, which match the last search only if they were left unchanged since.
        BoxAR(ev, ev.PageBounds.Left + 505, ev.PageBounds.Top + 232, 270, fntArial14Bold.Height + 5, "من رقم " & txtFrom.Text & "  الى رقم " & txtTo.Text, fntArial14Bold)

        objPen = New Pen(Color.Black)
        fntArial14Bold = New Font("Arial", 10, FontStyle.Regular)

        ev.Graphics.DrawLine(objPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim R As Rectangle
        R = New Rectangle(700, 260, 80, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(700, 283, 80, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 704, 262, 70, 19, "تسلسل", fntArial14Bold)
        BoxCenter(ev, 704, 285, 70, 19, "S.N.", fntArial14Bold)

        R = New Rectangle(602, 260, 95, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(602, 283, 95, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 606, 262, 85, 19, "رقم السند", fntArial14Bold)
        BoxCenter(ev, 606, 285, 85, 19, "Voucher No.", fntArial14Bold)

        R = New Rectangle(498, 260, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(498, 283, 100, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 501, 262, 92, 19, "تاريخ السند", fntArial14Bold)
        BoxCenter(ev, 501, 285, 92, 19, "Date", fntArial14Bold)


        R = New Rectangle(371, 260, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(371, 283, 123, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 375, 262, 115, 19, "مبلغ السند", fntArial14Bold)
        BoxCenter(ev, 375, 285, 115, 19, "Voucher Amount", fntArial14Bold)

        R = New Rectangle(138, 260, 230, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(138, 283, 230, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 142, 262, 220, 19, "اسم العميل ", fntArial14Bold)
        BoxCenter(ev, 142, 285, 220, 19, "Customer Name", fntArial14Bold)

        R = New Rectangle(45, 260, 90, 23)
        ev.Graphics.DrawRectangle(objPen, R)
        R = New Rectangle(45, 283, 90, 23)
        ev.Graphics.DrawRectangle(objPen, R)

        BoxCenter(ev, 50, 262, 80, 19, "المستخدم", fntArial14Bold)
        BoxCenter(ev, 50, 285, 80, 19, "User", fntArial14Bold)

    End Sub

    ''' <summary>
    ''' Pages through dsByNr in the six-column layout; rows print in the order QRecTotal returned
    ''' them, since the range query has no ORDER BY.
    ''' </summary>
    Private Sub pdNr_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdNr.PrintPage
        On Error Resume Next

        Call PrintPageTitlesNr(e)
        Dim intRow, intRows, intMaxRows As Integer
        Dim fntArial10Reg As Font
        Dim intY As Integer
        Dim sngTotal As Single
        intMaxRows = 37
        intRows = dsByNr.Tables(0).Rows.Count - 1

        intY = 310
        msngPages = Convert.ToSingle(intRows / intMaxRows + 1)
        fntArial10Reg = New Font("Arial", 10, FontStyle.Regular)

        If msngCurrentPage <= msngPages Then
            Dim Amount As Decimal

            For intRow = SN - 1 To SN - 1 + intMaxRows
                BoxCenter(e, 704, intY, 70, 19, SN, fntArial10Reg)
                BoxCenter(e, 606, intY, 90, 19, dsByNr.Tables(0).Rows(intRow).Item("fldRec"), fntArial10Reg)
                BoxCenter(e, 501, intY, 92, 19, dsByNr.Tables(0).Rows(intRow).Item("fldDate"), fntArial10Reg)
                Amount = dsByNr.Tables(0).Rows(intRow).Item("SumOffldAmount")
                BoxAR(e, 375, intY, 115, 19, Amount.ToString("###,###,###.00"), fntArial10Reg)
                BoxCenter(e, 142, intY, 220, 19, dsByNr.Tables(0).Rows(intRow).Item("fldName"), fntArial10Reg)
                BoxCenter(e, 50, intY, 80, 19, dsByNr.Tables(0).Rows(intRow).Item("fldUser"), fntArial10Reg)
                CurAmount = CurAmount + dsByNr.Tables(0).Rows(intRow).Item("SumOffldAmount")
                intY = intY + 20
                SN = SN + 1
                myLine = myLine - 1
                If intRow >= intRows Then
                    BoxAR(e, 630, intY + 40, 145, 19, " :اجمالي قيمة سندات القبض", fntArial10Reg)
                    BoxEN(e, 40, intY + 40, 175, 19, "Receipt Vouchers Amount: ", fntArial10Reg)
                    fntArial10Reg = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, intY + 40, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), fntArial10Reg)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If
        If blnActive = False Then
            sTrial(e, 900)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the combo sets blnCus even when no search ran, so btnPrint then converts whatever
    ''' lblNo holds, an empty one giving 0.
    ''' </summary>
    Private Sub cboCus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCus.LostFocus
        On Error Resume Next
        blnCus = True
    End Sub

    Private Sub cboUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.LostFocus
        On Error Resume Next
        blnUser = True
    End Sub

    ''' <summary>
    ''' Leaving cboMonth sets blnMonth without running a search, so btnPrintM then pages through
    ''' dsByDate as it stands.
    ''' </summary>
    Private Sub cboMonth_LostFocus(sender As Object, e As EventArgs) Handles cboMonth.LostFocus
        On Error Resume Next
        blnMonth = True
    End Sub

    Private Sub cboMonth_Click(sender As Object, e As EventArgs) Handles cboMonth.Click

    End Sub

End Class
