' Looks up payment voucher totals from the QPmtTotal query by customer, by user, by a month value
' or by a voucher number range. It shows the matching rows in a styled grid with their sum and
' count, and prints an English and Arabic statement of them through one shared print preview. Four
' mode buttons pick the search: each clears every result set, shows one criteria group and one
' print button, and points the preview at the matching PrintDocument. Each criteria control fills
' its own DataSet and rebinds the grid. That mode's print button then totals the rows into tRec,
' resets the serial counter SN and opens the preview, whose PrintPage handler draws the header, up
' to 38 rows a page and a closing footer, carrying its place between pages in SN. Only the
' customer print re-queries, into dsPrint; the other three print the DataSet their search filled,
' so the search must run first.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class frmQPmtE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer numbers and names, loaded once at Load. cboCus is bound to this table, and both the
    ''' selection handler and btnPrintCus look customers up in it.
    ''' </summary>
    Dim dsCus As New DataSet
    ''' <summary>
    ''' One result set per search mode. Every mode button clears all four, so a print can only use
    ''' rows found since the last mode switch. pdUser, pdMonth and pdNr draw straight from their
    ''' set.
    ''' </summary>
    Dim dsByCus As New DataSet
    Dim dsByUser As New DataSet
    Dim dsByDate As New DataSet
    Dim dsByNr As New DataSet
    ''' <summary>
    ''' The company record used by every header routine; each reads row 0 only, so the company
    ''' details are taken from the first row tblCo returns.
    ''' </summary>
    Dim dsCo As New DataSet
    ''' <summary>
    ''' Page-count fields for the PrintPage handlers. msngPages is recomputed on every page from the
    ''' row count and compared with msngCurrentPage; nothing in this class assigns msngCurrentPage,
    ''' so it keeps its default of 0.
    ''' </summary>
    Private msngCurrentPage As Single
    Private msngPages As Single
    ''' <summary>
    ''' Rows left to draw: set to the last row index before the preview opens and lowered by one for
    ''' each row a PrintPage handler draws.
    ''' </summary>
    Private myLine As Integer
    ''' <summary>
    ''' Rows for the customer statement, fetched again by btnPrintCus each time its preview opens.
    ''' </summary>
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' Serial number of the next row to draw, starting at 1. The PrintPage handlers print it in the
    ''' first column and also use SN - 1 as the first row index of a page, so it must be 1 when a
    ''' preview starts.
    ''' </summary>
    Dim SN As Integer
    ''' <summary>
    ''' Sum of SumOffldAmount over the rows being printed. The print button computes it before the
    ''' preview, and the footer on the last page draws it.
    ''' </summary>
    Dim tRec As Decimal
    ''' <summary>
    ''' Running sum of amounts drawn so far in the current print, reset to 0 together with SN when
    ''' the last row is reached.
    ''' </summary>
    Dim CurAmount As Single
    ''' <summary>
    ''' Class-level total filled by the print buttons. The search handlers declare their own Decimal
    ''' TotalAmount, which hides this field inside those methods.
    ''' </summary>
    Dim TotalAmount As Single
    ''' <summary>
    ''' Customer number and name for the customer statement header. btnPrintCus sets them before the
    ''' preview opens, so every page repeats the same values.
    ''' </summary>
    Dim strNo As String
    Dim strName As String
    ''' <summary>
    ''' Title of the preview window for the active mode. The mode buttons set it and the print
    ''' buttons copy it into ppd.Text.
    ''' </summary>
    Dim strCri As String
    Dim strCriE As String
    ''' <summary>
    ''' Per-mode flags that let a print button open its preview. Selecting in the matching combo or
    ''' leaving it sets them True, and Load resets the customer and user flags after binding.
    ''' </summary>
    Dim blnCus As Boolean
    Dim blnUser As Boolean
    Dim blnMonth As Boolean
    Dim blnNr As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Switches to customer mode. It highlights this button and label, clears all four result sets
    ''' and the list view, shows only gbCus, and makes pdCus the preview's document. Only
    ''' btnPrintCus stays visible and enabled, so the print on offer always matches the criteria
    ''' shown.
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
        strCri = "Payment Vouchers By Customer"
        ' The preview dialog renders whichever PrintDocument is assigned here, so this choice
        ' decides which PrintPage handler runs when a print button calls ShowDialog.
        ppd.Document = pdCus
        btnPrintCus.Visible = True
        btnPrintCus.Enabled = True
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnPrintM.Visible = False
        btnPrintM.Enabled = False
        btnPrintNr.Visible = False
        btnPrintNr.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the company row first so the header routines have data, then fills and binds the
    ''' customer and user combos, and leaves the form in customer mode with empty results. The flag
    ''' and result-set resets come after the bindings; placed earlier, the selection events raised
    ''' by binding would leave flags set and rows in the grid totals.
    ''' </summary>
    Private Sub frmQPmtE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' tblCo fills dsCo, which every header routine reads at row 0 on every page.
        Dim cmd2 As New OleDbCommand
        cmd2.CommandText = "SELECT * FROM tblCo"
        cmd2.Connection = Conn
        Dim Da2 As OleDbDataAdapter
        Da2 = New OleDbDataAdapter
        Da2.SelectCommand = cmd2
        Da2.Fill(dsCo, "tblCo")


        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        cmd.Connection = Conn
        Dim Da As OleDbDataAdapter
        Da = New OleDbDataAdapter
        Da.SelectCommand = cmd
        Da.Fill(dsCus, "tblCustomer")
        ' Binding to the customer table with fldName as DisplayMember shows the names, and the
        ' combo's order is the query's ORDER BY fldName.
        cboCus.DataSource = dsCus.Tables("tblCustomer")
        cboCus.DisplayMember = "fldName"

        Dim cmd3 As New OleDbCommand
        ' No ORDER BY here, so the user list keeps the order the database returns.
        cmd3.CommandText = "SELECT fldUser FROM tblUser "
        cmd3.Connection = Conn
        Dim Da3 As OleDbDataAdapter
        Da3 = New OleDbDataAdapter
        Da3.SelectCommand = cmd3
        Dim ds3 As New DataSet
        Da3.Fill(ds3, "tblUser")
        ' ds3 is local, but the combo keeps a reference to its table as DataSource, so the list
        ' outlives Load.
        cboUser.DataSource = ds3.Tables("tblUser")
        cboUser.DisplayMember = "fldUser"

        dsByCus.Clear()
        blnCus = False ' The binding above ran the customer search; no customer is chosen yet.
        dsByUser.Clear()
        blnUser = False ' The binding above ran the user search; no user is chosen yet.
        dsByDate.Clear()
        dsByNr.Clear()
        ' Starts in customer mode, matching the print button settings below.
        btnCus.BackColor = Color.LightBlue
        lblCus.ForeColor = Color.Red
        lvRec.Clear()
        lblTotal.Text = ""
        lblCount.Text = ""

        btnPrintCus.Visible = True
        btnPrintCus.Enabled = True
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnPrintM.Visible = False
        btnPrintM.Enabled = False
        btnPrintNr.Visible = False
        btnPrintNr.Enabled = False

    End Sub

    ''' <summary>
    ''' Switches to user mode in the same pattern as btnCus_Click: gbUser is shown, the totals are
    ''' blanked and only btnPrintU is offered.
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

        strCri = "Payment Vouchers List By User"
        ' pdUser draws dsByUser as cboUser's search left it, so a user must be searched before
        ' btnPrintU previews anything.
        ppd.Document = pdUser

        btnPrintCus.Visible = False
        btnPrintCus.Enabled = False
        btnPrintU.Visible = True
        btnPrintU.Enabled = True
        btnPrintM.Visible = False
        btnPrintM.Enabled = False
        btnPrintNr.Visible = False
        btnPrintNr.Enabled = False

    End Sub

    ''' <summary>
    ''' Switches to month mode: gbDate is shown and the preview points at pdMonth, which draws
    ''' dsByDate from cboMonth's search.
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

        strCri = "Payment Vouchers By Month"
        ppd.Document = pdMonth

        btnPrintCus.Visible = False
        btnPrintCus.Enabled = False
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnPrintM.Visible = True
        btnPrintM.Enabled = True
        btnPrintNr.Visible = False
        btnPrintNr.Enabled = False

    End Sub

    ''' <summary>
    ''' Switches to number-range mode: gbNr is shown and the preview points at pdNr, whose rows come
    ''' from btnNr's search into dsByNr.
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

        strCri = "Payment Vouchers List By Number"
        ppd.Document = pdNr
        btnPrintCus.Visible = False
        btnPrintCus.Enabled = False
        btnPrintU.Visible = False
        btnPrintU.Enabled = False
        btnPrintM.Visible = False
        btnPrintM.Enabled = False
        btnPrintNr.Visible = True
        btnPrintNr.Enabled = True

    End Sub

    ''' <summary>
    ''' Finds the chosen customer's vouchers in QPmtTotal, binds them to the grid with fixed headers
    ''' and widths, and shows their sum and count. Everything runs under On Error Resume Next: if
    ''' lblNo is left empty, CInt raises, the parameter is never added, the fill fails, and the
    ''' later steps go on over an empty or missing result.
    ''' </summary>
    Private Sub cboCus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCus.SelectedIndexChanged
        On Error Resume Next
        blnCus = True
        ' lblNo carries the selected customer's fldCus, and the print button later reads its
        ' customer number from here. The lookup by SelectedIndex relies on the combo listing
        ' tblCustomer rows in table order, which holds because it is bound straight to dsCus. With
        ' no selection the index is -1, the lookup raises, and On Error Resume Next moves on with
        ' lblNo empty.
        lblNo.Text = ""
        lblNo.Text = dsCus.Tables(0).Rows(cboCus.SelectedIndex)("fldCus")
        lblTotal.Text = ""
        lblCount.Text = ""
        Dim cmd As New OleDbCommand
        ' OleDb binds each ? placeholder by position, not by the name passed to AddWithValue, so
        ' parameters must be added in the order their placeholders appear.
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldCus = ?"
        ' CInt turns the label text into the integer that the fldCus comparison needs.
        cmd.Parameters.AddWithValue("@fldCus", CInt(lblNo.Text))
        cmd.Connection = Conn
        Dim Da As OleDbDataAdapter
        Da = New OleDbDataAdapter
        Da.SelectCommand = cmd
        ' Clearing before Fill drops the previous customer's rows; without it the new rows would
        ' be added to the same table.
        dsByCus.Clear()
        Da.Fill(dsByCus, "QPmtTotal")

        ' Unbinding and clearing the old style first leaves only the new style mapped to
        ' QPmtTotal.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByCus
        ' DataMember selects the QPmtTotal table inside the DataSet.
        dg.DataMember = "QPmtTotal"

        Dim ts As New DataGridTableStyle
        ts.AlternatingBackColor = Color.LightBlue
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.GridLineColor = Color.Navy
        ts.ReadOnly = True
        ' MappingName must equal the table name for the grid to apply this style.
        ts.MappingName = dsByCus.Tables(0).TableName
        dg.TableStyles.Add(ts)
        ' Column styles are addressed by position, so the query's first seven columns must come in
        ' the order these headers name. If there are fewer, the missing indexes raise and those
        ' settings are skipped.
        ts.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(0).HeaderText = "P.V. No."
        ts.GridColumnStyles(0).NullText = ""
        ts.GridColumnStyles(0).Width = 100

        ts.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(1).HeaderText = "Customer No."
        ts.GridColumnStyles(1).NullText = ""
        ts.GridColumnStyles(1).Width = 80

        ts.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(2).HeaderText = "Customer Name"
        ts.GridColumnStyles(2).NullText = ""
        ts.GridColumnStyles(2).Width = 200

        ts.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(3).HeaderText = "Date"
        ts.GridColumnStyles(3).NullText = ""
        ts.GridColumnStyles(3).Width = 100

        ts.GridColumnStyles(4).Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles(4).HeaderText = "Amount"
        ts.GridColumnStyles(4).NullText = ""
        ts.GridColumnStyles(4).Width = 100

        ts.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(5).HeaderText = "User"
        ts.GridColumnStyles(5).NullText = ""
        ts.GridColumnStyles(5).Width = 90

        ' Width 0 keeps the seventh column bound but out of view.
        ts.GridColumnStyles(6).Width = 0

        Dim i As Integer
        ' This Decimal local hides the class-level Single TotalAmount, so the field is left
        ' untouched here.
        Dim TotalAmount As Decimal
        ' When a VB For loop finishes, i is one past its upper bound, so it ends equal to the row
        ' count: 5 rows run i from 0 to 4 and leave it at 5, and no rows leave it at 0. lblCount
        ' shows that value.
        For i = 0 To dsByCus.Tables(0).Rows.Count - 1
            TotalAmount = TotalAmount + dsByCus.Tables(0).Rows(i)("SumOffldAmount")
        Next

        ' The custom format puts the strCur text before grouped digits with two decimals: 1234.5
        ' becomes 1,234.50, and a zero total shows only .00 because every integer digit in the
        ' format is optional.
        lblTotal.Text = TotalAmount.ToString(strCur & " ###,###,###.00")
        lblCount.Text = i

    End Sub

    ''' <summary>
    ''' Same search, grid and totals as the customer handler, keyed on the user name shown in the
    ''' combo.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        On Error Resume Next
        blnUser = True

        lblTotal.Text = ""
        lblCount.Text = ""

        Dim cmd As New OleDbCommand
        ' LIKE uses the combo text as its pattern; a name with no wildcard characters in it acts
        ' as an equality test.
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldUser LIKE ?"
        cmd.Parameters.AddWithValue("@fldUser", cboUser.Text)
        cmd.Connection = Conn
        Dim Da As OleDbDataAdapter
        Da = New OleDbDataAdapter
        Da.SelectCommand = cmd
        ' Cleared before Fill so the rows of the previously chosen user do not remain.
        dsByUser.Clear()
        Da.Fill(dsByUser, "QPmtTotal")

        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByUser
        dg.DataMember = "QPmtTotal"

        Dim ts As New DataGridTableStyle
        ts.AlternatingBackColor = Color.LightBlue
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.GridLineColor = Color.Navy
        ts.ReadOnly = True
        ts.MappingName = dsByUser.Tables(0).TableName
        dg.TableStyles.Add(ts)
        ts.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(0).HeaderText = "P.V. No."
        ts.GridColumnStyles(0).NullText = ""
        ts.GridColumnStyles(0).Width = 100
        ts.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(1).HeaderText = "Customer No."
        ts.GridColumnStyles(1).NullText = ""
        ts.GridColumnStyles(1).Width = 80
        ts.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(2).HeaderText = "Customer Name"
        ts.GridColumnStyles(2).NullText = ""
        ts.GridColumnStyles(2).Width = 200
        ts.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(3).HeaderText = "Date"
        ts.GridColumnStyles(3).NullText = ""
        ts.GridColumnStyles(3).Width = 100
        ts.GridColumnStyles(4).Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles(4).HeaderText = "Amount"
        ts.GridColumnStyles(4).NullText = ""
        ts.GridColumnStyles(4).Width = 100
        ts.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(5).HeaderText = "User"
        ts.GridColumnStyles(5).NullText = ""
        ts.GridColumnStyles(5).Width = 90
        ts.GridColumnStyles(6).Width = 0

        Dim i As Integer
        Dim TotalAmount As Decimal

        ' Counts and sums as the customer search does; i ends equal to the row count.
        For i = 0 To dsByUser.Tables(0).Rows.Count - 1
            TotalAmount = TotalAmount + dsByUser.Tables(0).Rows(i)("SumOffldAmount")
        Next

        lblTotal.Text = TotalAmount.ToString(strCur & " ###,###,###.00")
        lblCount.Text = i

    End Sub

    ''' <summary>
    ''' Runs the voucher number range search. It uses Try/Catch rather than On Error Resume Next, so
    ''' a bad input or a query error stops the search at the failing step and shows its message
    ''' instead of running on.
    ''' </summary>
    Private Sub btnNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNr.Click

        Try
            ' Convert.ToInt32 throws FormatException on empty or non-numeric text and
            ' OverflowException outside the Integer range. Either lands in the Catch before any
            ' query runs, leaving the grid as it was.
            Dim nrFrom As Integer = Convert.ToInt32(Me.txtFrom.Text)
            Dim nrTo As Integer = Convert.ToInt32(Me.txtTo.Text)

            Dim cmd As New OleDbCommand
            ' Both ends are inclusive: From 100 and To 105 returns vouchers 100 through 105, and a
            ' From greater than To returns no rows. The two parameters are added in placeholder
            ' order.
            cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldPmt >= ? AND fldPmt <= ?"
            cmd.Parameters.AddWithValue("@nrFrom", nrFrom)
            cmd.Parameters.AddWithValue("@nrTo", nrTo)
            cmd.Connection = Conn
            Dim Da As OleDbDataAdapter
            Da = New OleDbDataAdapter
            Da.SelectCommand = cmd
            ' Cleared so the new range replaces the previous one's rows.
            dsByNr.Clear()
            Da.Fill(dsByNr, "QPmtTotal")

            dg.DataSource = Nothing
            dg.TableStyles.Clear()
            dg.DataSource = dsByNr
            dg.DataMember = "QPmtTotal"

            Dim ts As New DataGridTableStyle
            ts.AlternatingBackColor = Color.LightBlue
            ts.GridLineStyle = DataGridLineStyle.Solid
            ts.GridLineColor = Color.Navy
            ts.ReadOnly = True
            ts.MappingName = dsByNr.Tables(0).TableName
            dg.TableStyles.Add(ts)
            ts.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
            ts.GridColumnStyles(0).HeaderText = "P.V. No."
            ts.GridColumnStyles(0).NullText = ""
            ts.GridColumnStyles(0).Width = 100
            ts.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
            ts.GridColumnStyles(1).HeaderText = "Customer No."
            ts.GridColumnStyles(1).NullText = ""
            ts.GridColumnStyles(1).Width = 80
            ts.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            ts.GridColumnStyles(2).HeaderText = "Customer Name"
            ts.GridColumnStyles(2).NullText = ""
            ts.GridColumnStyles(2).Width = 200
            ts.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
            ts.GridColumnStyles(3).HeaderText = "Date"
            ts.GridColumnStyles(3).NullText = ""
            ts.GridColumnStyles(3).Width = 100
            ts.GridColumnStyles(4).Alignment = HorizontalAlignment.Right
            ts.GridColumnStyles(4).HeaderText = "Amount"
            ts.GridColumnStyles(4).NullText = ""
            ts.GridColumnStyles(4).Width = 100
            ts.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
            ts.GridColumnStyles(5).HeaderText = "User"
            ts.GridColumnStyles(5).NullText = ""
            ts.GridColumnStyles(5).Width = 90
            ts.GridColumnStyles(6).Width = 0

            Dim i As Integer
            Dim TotalAmount As Decimal

            ' Counts and sums as the other searches do; i ends equal to the row count.
            For i = 0 To dsByNr.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByNr.Tables(0).Rows(i)("SumOffldAmount")
            Next

            lblTotal.Text = TotalAmount.ToString(strCur & " ###,###,###.00")
            lblCount.Text = i

        Catch ex As Exception
            ' Only the message is shown; any steps that ran before the failure stay done.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Searches QPmtTotal for rows whose fldD equals the chosen combo value, binds and totals them
    ''' like the other searches, and then sets lblM to a month name taken from the combo's position.
    ''' PrintPageTitlesMonth prints lblM next to the value.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        On Error Resume Next
        blnMonth = True
        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QPmtTotal WHERE  fldD = ?"
        ' CInt needs numeric combo text; otherwise it raises, the parameter is skipped and the
        ' fill fails under On Error Resume Next.
        cmd.Parameters.AddWithValue("@fldD", CInt(cboMonth.Text))
        cmd.Connection = Conn
        Dim Da As OleDbDataAdapter
        Da = New OleDbDataAdapter
        Da.SelectCommand = cmd
        ' Cleared so rows from the previous month choice do not remain.
        dsByDate.Clear()
        Da.Fill(dsByDate, "QPmtTotal")

        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        dg.DataSource = dsByDate
        dg.DataMember = "QPmtTotal"

        Dim ts As New DataGridTableStyle
        ts.AlternatingBackColor = Color.LightBlue
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.GridLineColor = Color.Navy
        ts.ReadOnly = True
        ts.MappingName = dsByDate.Tables(0).TableName
        dg.TableStyles.Add(ts)
        ts.GridColumnStyles(0).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(0).HeaderText = "P.V. No."
        ts.GridColumnStyles(0).NullText = ""
        ts.GridColumnStyles(0).Width = 100
        ts.GridColumnStyles(1).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(1).HeaderText = "Customer No."
        ts.GridColumnStyles(1).NullText = ""
        ts.GridColumnStyles(1).Width = 80
        ts.GridColumnStyles(2).Alignment = HorizontalAlignment.Left
        ts.GridColumnStyles(2).HeaderText = "Customer Name"
        ts.GridColumnStyles(2).NullText = ""
        ts.GridColumnStyles(2).Width = 200
        ts.GridColumnStyles(3).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(3).HeaderText = "Date"
        ts.GridColumnStyles(3).NullText = ""
        ts.GridColumnStyles(3).Width = 100
        ts.GridColumnStyles(4).Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles(4).HeaderText = "Amount"
        ts.GridColumnStyles(4).NullText = ""
        ts.GridColumnStyles(4).Width = 100
        ts.GridColumnStyles(5).Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles(5).HeaderText = "User"
        ts.GridColumnStyles(5).NullText = ""
        ts.GridColumnStyles(5).Width = 90
        ts.GridColumnStyles(6).Width = 0

        Dim i As Integer
        Dim TotalAmount As Decimal

        For i = 0 To dsByDate.Tables(0).Rows.Count - 1
            TotalAmount = TotalAmount + dsByDate.Tables(0).Rows(i)("SumOffldAmount")
        Next

        lblTotal.Text = TotalAmount.ToString(strCur & " ###,###,###.00")
        lblCount.Text = i

        ' The name comes from SelectedIndex, not from the value, so item 0 must be the first
        ' month. An index of -1 or above 11 leaves lblM unchanged.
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
    ''' Prepares and opens the customer statement preview. It fetches the chosen customer's rows
    ''' again into dsPrint, totals them into tRec, looks up the printed name, and resets SN so pdCus
    ''' starts at the first row.
    ''' </summary>
    Private Sub btnPrintCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCus.Click
        On Error Resume Next

        ' blnCus turns True when a customer is chosen or cboCus loses focus, so the preview is
        ' refused until then.
        If Me.blnCus = False Then
            MessageBox.Show("Please Select Customer First", "Select Customer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If blnCus = True Then
            Dim i As Integer
            ' Converts lblNo.Text implicitly to Integer. If the label is empty the assignment
            ' raises, cusNr keeps 0 and the query below runs for customer number 0.
            Dim cusNr As Integer = lblNo.Text
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            ' SN must be 1 before ShowDialog, because pdCus starts drawing at row SN - 1.
            SN = 1

            ' Cleared so the Fill below replaces the previous statement's rows instead of adding
            ' to them.
            dsPrint.Clear()
            Dim cmd As New OleDbCommand
            cmd.CommandText = "SELECT * FROM QPmtTotal WHERE fldCus = ?"
            cmd.Parameters.AddWithValue("@fldCus", cusNr)
            cmd.Connection = Conn
            Dim Da As OleDbDataAdapter
            Da = New OleDbDataAdapter
            Da.SelectCommand = cmd
            Da.Fill(dsPrint, "QPmtTotal")

            ' tRec is summed once here and drawn only on the last page, so the footer shows the
            ' full total whichever page it falls on.
            For i = 0 To dsPrint.Tables(0).Rows.Count - 1
                tRec = tRec + dsPrint.Tables(0).Rows(i)("SumOffldAmount")
            Next

            '::::ZEOR THE PRINT AREA::::::
            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            ' The printed customer's name, not a name typed into the combo.
            strName = dsCus.Tables(0).Select("fldCus = " & cusNr)(0)("fldName")


            ' myLine starts at the last row index and pdCus lowers it by one for each row it
            ' draws.
            myLine = (dsPrint.Tables(0).Rows.Count - 1)
            Dim Row As Integer
            For Row = 0 To dsPrint.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsPrint.Tables(0).Rows(Row)("SumOffldAmount")
            Next

            ' The preview window shows the title set by the last mode button.
            ppd.Text = strCri

            ppd.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview closes. While it is open, the preview renders
            ' the document by calling pdCus_PrintPage once per page, and printing from it runs the
            ' handler again from SN 1.
            ppd.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the customer statement: titles, up to 38 rows from dsPrint, and the totals
    ''' footer after the last row.
    ''' </summary>
    Private Sub pdCus_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdCus.PrintPage
        On Error Resume Next
        Dim drawFont As Font

        PrintPageTitles(e)

        ' With inclusive loop bounds from SN - 1 to SN - 1 + 37, each page covers 38 rows.
        Dim LstDiv As Integer = 37
        Dim LastRow As Integer = dsPrint.Tables(0).Rows.Count - 1
        Dim i As Integer
        ' Data rows start at y 310, just below the two heading rows that PrintPageTitles draws at
        ' 260 and 283, each 23 high.
        Dim Row As Integer = 310

        ' This is a fractional page estimate recomputed on every page: 80 rows give LastRow 79,
        ' and 79 / 37 + 1 is about 3.14.
        msngPages = ((LastRow) / LstDiv) + 1

        drawFont = New Font("Arial", 10, FontStyle.Regular)


        If msngCurrentPage <= msngPages Then
            ' Each page draws rows SN - 1 to SN - 1 + 37, so up to 38 rows, and the next page goes on
            ' from SN. The first row sits at y 310 and each step adds 20, so the 38th row starts at
            ' 310 + 37 × 20 = 1050.
            For i = SN - 1 To SN - 1 + LstDiv
                'print row
                BoxCenter(e, 53, Row, 90, 19, SN, drawFont)
                ' Each cell sits 3 units inside its heading box from PrintPageTitles (box at 154,
                ' 110 wide; cell at 157, 100 wide), so the rows line up under the headings.
                BoxCenter(e, 157, Row, 100, 19, dsPrint.Tables(0).Rows(i)("fldPmt"), drawFont)
                BoxCenter(e, 270, Row, 110, 19, dsPrint.Tables(0).Rows(i)("fldDate"), drawFont)
                Dim blnceAmount As Decimal
                ' The amount is read into a Decimal so the numeric custom format applies.
                blnceAmount = dsPrint.Tables(0).Rows(i)("SumOffldAmount")
                BoxAR(e, 395, Row, 150, 19, blnceAmount.ToString("###,###,###.00"), drawFont)
                BoxCenter(e, 560, Row, 220, 19, dsPrint.Tables(0).Rows(i)("fldUser"), drawFont)
                CurAmount = CurAmount + dsPrint.Tables(0).Rows(i)("SumOffldAmount")
                Row = Row + 20
                ' SN advances with every row, so after a full page it points at the next page's
                ' first row: with 80 rows, page 1 draws rows 0–37 and leaves SN at 39, page 2
                ' draws rows 38–75, and page 3 stops at row 79.
                SN = SN + 1
                myLine = myLine - 1

                ' The page loop ends on the last row, whatever the amounts: the footer is drawn and
                ' printing stops. CurAmount and SN are reset so the next preview or print starts
                ' from the first row.
                If i >= LastRow Then
                    ' The footer sits 40 units below the next free row: with 3 rows, Row ends at
                    ' 370 and the footer is drawn at 410.
                    BoxAR(e, 630, Row + 40, 145, 19, " :اجمالي قيمة سندات الصرف", drawFont)
                    BoxEN(e, 40, Row + 40, 185, 19, "Payment Vouchers Amount: ", drawFont)
                    drawFont = New Font("Arial", 10, FontStyle.Bold)
                    ' The footer prints tRec, the sum of SumOffldAmount over the same rows.
                    BoxAR(e, 320, Row + 40, 300, 20, (strCur & tRec.ToString(" ###,###,###.00")), drawFont)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next
            ' Reached only when 38 rows were drawn without reaching the last row, so another
            ' PrintPage call is requested.
            e.HasMorePages = True
        End If

        If Not blnActive Then
            sTrialE(e, 900)
        End If

    End Sub

    ''' <summary>
    ''' Draws the customer statement header: the company logo, names and contact lines from dsCo row
    ''' 0, the report title, the customer number and name from strNo and strName, and two rows of
    ''' column heading boxes that pdCus's cells line up with. pdCus calls it at the start of every
    ''' page, so each page repeats the whole header.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim drawFont As Font

        Dim img As String
        ' fldLogo holds an image file path. If the file cannot be loaded, On Error Resume Next
        ' passes over the failure and the rest of the header still draws.
        img = dsCo.Tables(0).Rows(0)("fldLogo")
        ' Using disposes the image right after it is drawn, so the file is not held open between
        ' pages.
        Using imgLogo As Image = Image.FromFile(img)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        drawFont = New Font("Arial", 14, FontStyle.Bold)
        ' Each box height is the font's line height plus 5, so one line of that font fits.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldNameA")), drawFont)

        ' first
        drawFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddE")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddA")), drawFont)
        'second
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("Tel: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("هاتف: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        'third
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("Fax:" & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("فاكس: " & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        'fourth
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, ("Email: " & dsCo.Tables(0).Rows(0)("fldEmail")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل "), drawFont)

        drawFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 260, ev.PageBounds.Top + 170, 320, drawFont.Height + 5, "كشف سندات الصرف حسب العميل ", drawFont)
        BoxCenter(ev, ev.PageBounds.Left + 240, ev.PageBounds.Top + 187, 360, drawFont.Height + 5, "Payment Vouchers Statement By Customer", drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, drawFont.Height + 5, ":رقم العميل", drawFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, drawFont.Height + 5, ("Customer No.:"), drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, drawFont.Height + 5, ":اسم العميل", drawFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, drawFont.Height + 5, ("Customer Name:"), drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Bold)
        ' strNo and strName are read when each page draws, so they must be set before the preview
        ' opens; btnPrintCus sets them.
        BoxEN(ev, ev.PageBounds.Left + 172, ev.PageBounds.Top + 215, 70, drawFont.Height + 5, strNo, drawFont)
        BoxEN(ev, ev.PageBounds.Left + 172, ev.PageBounds.Top + 235, 400, drawFont.Height + 5, strName, drawFont)


        Dim myPen As New Pen(Color.Black)
        drawFont = New Font("Arial", 10, FontStyle.Regular)
        ' The rule under the contact block is placed from the top margin, not from the page edge
        ' like the text above it.
        ev.Graphics.DrawLine(myPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        ' Each column has two stacked boxes 23 high, at y 260 and 283, one for each heading
        ' language. The five columns run from x 50 to 786 with 4 units between them: 50 + 100 =
        ' 150, then 154; 154 + 110 = 264, then 268; and so on.
        Dim myRect As New Rectangle(50, 260, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(50, 283, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 53, 262, 90, 19, "تسلسل", drawFont)
        BoxCenter(ev, 53, 285, 90, 19, "S.N.", drawFont)

        myRect = New Rectangle(154, 260, 110, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(154, 283, 110, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 157, 262, 100, 19, "رقم السند", drawFont)
        BoxCenter(ev, 157, 285, 100, 19, "Voucher No.", drawFont)

        myRect = New Rectangle(268, 260, 120, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(268, 283, 120, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 270, 262, 110, 19, "تاريخ السند", drawFont)
        BoxCenter(ev, 270, 285, 110, 19, "Voucher Date", drawFont)

        myRect = New Rectangle(392, 260, 160, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(392, 283, 160, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 395, 262, 150, 19, "مبلغ السند", drawFont)
        BoxCenter(ev, 395, 285, 150, 19, "Voucher Amount", drawFont)

        myRect = New Rectangle(556, 260, 230, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(556, 283, 230, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 560, 262, 220, 19, "المستخدم", drawFont)
        BoxCenter(ev, 560, 285, 220, 19, "User", drawFont)

    End Sub

    ''' <summary>
    ''' Header for the user statement. It has the same company block and column boxes as
    ''' PrintPageTitles, but the title area names the user from cboUser.Text, and the last column is
    ''' headed Customer Name to match pdUser, which prints fldName there.
    ''' </summary>
    Private Sub PrintPageTitlesUser(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim drawFont As Font

        Dim img As String
        img = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(img)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        drawFont = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldNameA")), drawFont)

        ' first
        drawFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddE")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddA")), drawFont)
        'second
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("Tel: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("هاتف: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        'third
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("Fax:" & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("فاكس: " & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        'fourth
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, ("Email: " & dsCo.Tables(0).Rows(0)("fldEmail")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل "), drawFont)

        drawFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 270, ev.PageBounds.Top + 170, 270, drawFont.Height + 5, "كشف سندات الصرف حسب المستخدم ", drawFont)
        BoxCenter(ev, ev.PageBounds.Left + 225, ev.PageBounds.Top + 187, 360, drawFont.Height + 5, "Payment Vouchers Statement By User", drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 225, 70, drawFont.Height + 5, ":اسم المستخدم", drawFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 225, 85, drawFont.Height + 5, ("User Name:"), drawFont)
        drawFont = New Font("Arial", 10, FontStyle.Bold)
        ' Read from the combo when the page draws, not from a saved field.
        BoxEN(ev, ev.PageBounds.Left + 140, ev.PageBounds.Top + 225, 120, drawFont.Height + 5, cboUser.Text, drawFont)

        Dim myPen As New Pen(Color.Black)
        drawFont = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(myPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        Dim myRect As New Rectangle(50, 260, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(50, 283, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 53, 262, 90, 19, "تسلسل", drawFont)
        BoxCenter(ev, 53, 285, 90, 19, "S.N.", drawFont)

        myRect = New Rectangle(154, 260, 110, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(154, 283, 110, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 157, 262, 100, 19, "رقم السند", drawFont)
        BoxCenter(ev, 157, 285, 100, 19, "Voucher No.", drawFont)

        myRect = New Rectangle(268, 260, 120, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(268, 283, 120, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 270, 262, 110, 19, "تاريخ السند", drawFont)
        BoxCenter(ev, 270, 285, 110, 19, "Voucher Date", drawFont)

        myRect = New Rectangle(392, 260, 160, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(392, 283, 160, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 395, 262, 150, 19, "مبلغ السند", drawFont)
        BoxCenter(ev, 395, 285, 150, 19, "Voucher Amount", drawFont)

        myRect = New Rectangle(556, 260, 230, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(556, 283, 230, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 560, 262, 220, 19, "اسم العميل", drawFont)
        BoxCenter(ev, 560, 285, 220, 19, "Customer Name", drawFont)

    End Sub

    ''' <summary>
    ''' Header for the month statement, with six narrower columns so both customer name and user
    ''' fit. The box positions are the ones pdMonth places its cells in, and the period line joins
    ''' the combo value with lblM's month name.
    ''' </summary>
    Private Sub PrintPageTitlesMonth(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim drawFont As Font

        Dim img As String
        img = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(img)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        drawFont = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldNameA")), drawFont)

        ' first
        drawFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddE")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddA")), drawFont)
        'second
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("Tel: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("هاتف: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        'third
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("Fax:" & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("فاكس: " & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        'fourth
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, ("Email: " & dsCo.Tables(0).Rows(0)("fldEmail")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل "), drawFont)

        drawFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, drawFont.Height + 5, "كشف سندات الصرف حسب الشهر ", drawFont)
        BoxCenter(ev, ev.PageBounds.Left + 253, ev.PageBounds.Top + 187, 323, drawFont.Height + 5, "Payment Voucher Statement By Month", drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, drawFont.Height + 5, ":عن شهر", drawFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 130, drawFont.Height + 5, ("For The Month Of:"), drawFont)
        drawFont = New Font("Arial", 10, FontStyle.Bold)
        ' Prints cboMonth.Text, two spaces, then the month name cboMonth_SelectedIndexChanged left
        ' in lblM.
        BoxEN(ev, ev.PageBounds.Left + 185, ev.PageBounds.Top + 215, 150, drawFont.Height + 5, (cboMonth.Text & "  " & lblM.Text), drawFont)

        Dim myPen As New Pen(Color.Black)
        drawFont = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(myPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)


        ' Six boxes from x 50 to 783, again 4 units apart: 50 + 80 = 130, then 134; 134 + 95 =
        ' 229, then 233; and so on up to 678 + 105 = 783.
        Dim myRect As New Rectangle(50, 260, 80, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(50, 283, 80, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 53, 262, 70, 19, "تسلسل", drawFont)
        BoxCenter(ev, 53, 285, 70, 19, "S.N.", drawFont)

        myRect = New Rectangle(134, 260, 95, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(134, 283, 95, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 137, 262, 85, 19, "رقم السند", drawFont)
        BoxCenter(ev, 137, 285, 85, 19, "Voucher No.", drawFont)

        myRect = New Rectangle(233, 260, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(233, 283, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 236, 262, 92, 19, "تاريخ السند", drawFont)
        BoxCenter(ev, 236, 285, 92, 19, "Date", drawFont)

        myRect = New Rectangle(337, 260, 123, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(337, 283, 123, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 339, 262, 115, 19, "مبلغ السند", drawFont)
        BoxCenter(ev, 339, 285, 115, 19, "Voucher Amount", drawFont)

        myRect = New Rectangle(464, 260, 210, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(464, 283, 210, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 467, 262, 203, 19, "اسم العميل", drawFont)
        BoxCenter(ev, 467, 285, 203, 19, "Customer Name", drawFont)

        myRect = New Rectangle(678, 260, 105, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(678, 283, 105, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 681, 262, 95, 19, "المستخدم", drawFont)
        BoxCenter(ev, 681, 285, 95, 19, "User", drawFont)

    End Sub

    ''' <summary>
    ''' Header for the number-range statement. It uses the same six-column layout as the month
    ''' header, with a single line stating the range from txtFrom and txtTo.
    ''' </summary>
    Private Sub PrintPageTitlesNr(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim drawFont As Font

        Dim img As String
        img = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(img)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        drawFont = New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldNameA")), drawFont)

        ' first
        drawFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddE")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldAddA")), drawFont)
        'second
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("Tel: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, drawFont.Height + 5, ("هاتف: " & dsCo.Tables(0).Rows(0)("fldTel")), drawFont)
        'third
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("Fax:" & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, drawFont.Height + 5, ("فاكس: " & dsCo.Tables(0).Rows(0)("fldFax")), drawFont)
        'fourth
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, ("Email: " & dsCo.Tables(0).Rows(0)("fldEmail")), drawFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, drawFont.Height + 5, (dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل "), drawFont)

        drawFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, drawFont.Height + 5, "كشف سندات الصرف حسب الرقم ", drawFont)
        BoxCenter(ev, ev.PageBounds.Left + 230, ev.PageBounds.Top + 187, 370, drawFont.Height + 5, "Payment Voucher Statement By Number", drawFont)

        drawFont = New Font("Arial", 10, FontStyle.Bold)
        ' The range is read from the text boxes when the page draws. Editing them after the search
        ' changes this line but not the printed rows, which come from dsByNr.
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 232, 400, drawFont.Height + 5, ("From Number " & txtFrom.Text & "  " & "To Number " & txtTo.Text), drawFont)

        Dim myPen As New Pen(Color.Black)
        drawFont = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(myPen, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)


        Dim myRect As New Rectangle(50, 260, 80, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(50, 283, 80, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 53, 262, 70, 19, "تسلسل", drawFont)
        BoxCenter(ev, 53, 285, 70, 19, "S.N.", drawFont)

        myRect = New Rectangle(134, 260, 95, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(134, 283, 95, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 137, 262, 85, 19, "رقم السند", drawFont)
        BoxCenter(ev, 137, 285, 85, 19, "Voucher No.", drawFont)

        myRect = New Rectangle(233, 260, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(233, 283, 100, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 236, 262, 92, 19, "تاريخ السند", drawFont)
        BoxCenter(ev, 236, 285, 92, 19, "Date", drawFont)

        myRect = New Rectangle(337, 260, 123, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(337, 283, 123, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 339, 262, 115, 19, "مبلغ السند", drawFont)
        BoxCenter(ev, 339, 285, 115, 19, "Voucher Amount", drawFont)

        myRect = New Rectangle(464, 260, 210, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(464, 283, 210, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 467, 262, 203, 19, "اسم العميل", drawFont)
        BoxCenter(ev, 467, 285, 203, 19, "Customer Name", drawFont)

        myRect = New Rectangle(678, 260, 105, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        myRect = New Rectangle(678, 283, 105, 23)
        ev.Graphics.DrawRectangle(myPen, myRect)
        BoxCenter(ev, 681, 262, 95, 19, "المستخدم", drawFont)
        BoxCenter(ev, 681, 285, 95, 19, "User", drawFont)

    End Sub

    ''' <summary>
    ''' Draws one page of the user statement from dsByUser, the rows the user search left in the
    ''' grid. Paging works as in pdCus_PrintPage: 38 rows a page tracked through SN, with the tRec
    ''' footer after the last row.
    ''' </summary>
    Private Sub pdUser_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdUser.PrintPage
        On Error Resume Next
        Dim drawFont As Font

        PrintPageTitlesUser(e)

        Dim LstDiv As Integer = 37
        ' LastRow comes from dsByUser, so the document ends at the final row of the last user
        ' search.
        Dim LastRow As Integer = dsByUser.Tables(0).Rows.Count - 1
        Dim i As Integer
        Dim Row As Integer = 310

        ' The same page estimate as pdCus: 40 rows give 39 / 37 + 1, about 2.05.
        msngPages = ((LastRow) / LstDiv) + 1

        drawFont = New Font("Arial", 10, FontStyle.Regular)


        If msngCurrentPage <= msngPages Then
            ' Covers row indexes SN - 1 to SN + 36. With 40 rows, page 1 takes rows 0–37 and page
            ' 2 takes rows 38 and 39 plus the footer.
            For i = SN - 1 To SN - 1 + LstDiv
                'print row
                BoxCenter(e, 53, Row, 90, 19, SN, drawFont)
                BoxCenter(e, 157, Row, 100, 19, dsByUser.Tables(0).Rows(i)("fldPmt"), drawFont)
                BoxCenter(e, 270, Row, 110, 19, dsByUser.Tables(0).Rows(i)("fldDate"), drawFont)
                Dim blnceAmount As Decimal
                blnceAmount = dsByUser.Tables(0).Rows(i)("SumOffldAmount")
                BoxAR(e, 395, Row, 150, 19, blnceAmount.ToString("###,###,###.00"), drawFont)
                ' The last column holds the customer name, matching PrintPageTitlesUser's heading.
                BoxCenter(e, 560, Row, 220, 19, dsByUser.Tables(0).Rows(i)("fldName"), drawFont)
                CurAmount = CurAmount + dsByUser.Tables(0).Rows(i)("SumOffldAmount")
                Row = Row + 20
                SN = SN + 1
                myLine = myLine - 1

                If i >= LastRow Then
                    BoxAR(e, 630, Row + 40, 145, 19, " :اجمالي قيمة سندات الصرف", drawFont)
                    BoxEN(e, 40, Row + 40, 185, 19, "Payment Vouchers Amount: ", drawFont)
                    drawFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Row + 40, 300, 20, (strCur & tRec.ToString(" ###,###,###.00")), drawFont)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If

        If Not blnActive Then
            sTrialE(e, 900)
        End If

    End Sub

    ''' <summary>
    ''' Opens the user statement preview. It totals dsByUser into tRec and resets SN and the running
    ''' sums, but does not query again, so the preview shows exactly the rows of the last user
    ''' search.
    ''' </summary>
    Private Sub btnPrintU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintU.Click
        On Error Resume Next
        Dim i As Integer

        ' blnUser, like blnCus and blnMonth, is set True in the combo's LostFocus handler, and also
        ' where the user is chosen.
        If Me.blnUser = False Then
            MessageBox.Show("Please Select User First", "Select User", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If blnUser = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            ' tRec gets the full user total before any page is drawn.
            For i = 0 To dsByUser.Tables(0).Rows.Count - 1
                tRec = tRec + dsByUser.Tables(0).Rows(i)("SumOffldAmount")
            Next

            '::::ZEOR THE PRINT AREA::::::
            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = (dsByUser.Tables(0).Rows.Count - 1)
            Dim Row As Integer
            For Row = 0 To dsByUser.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByUser.Tables(0).Rows(Row)("SumOffldAmount")
            Next

            ppd.Text = strCri

            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the month statement from dsByDate, paged through SN like the other
    ''' PrintPage handlers, with six cells placed inside PrintPageTitlesMonth's boxes.
    ''' </summary>
    Private Sub pdMonth_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMonth.PrintPage
        On Error Resume Next
        Dim drawFont As Font

        PrintPageTitlesMonth(e)

        Dim LstDiv As Integer = 37
        Dim LastRow As Integer = dsByDate.Tables(0).Rows.Count - 1
        Dim i As Integer
        Dim Row As Integer = 310

        msngPages = ((LastRow) / LstDiv) + 1

        drawFont = New Font("Arial", 10, FontStyle.Regular)


        If msngCurrentPage <= msngPages Then
            For i = SN - 1 To SN - 1 + LstDiv
                'print row
                BoxCenter(e, 52, Row, 70, 19, SN, drawFont)
                BoxCenter(e, 137, Row, 90, 19, dsByDate.Tables(0).Rows(i)("fldPmt"), drawFont)
                BoxCenter(e, 235, Row, 92, 19, dsByDate.Tables(0).Rows(i)("fldDate"), drawFont)
                Dim blnceAmount As Decimal
                blnceAmount = dsByDate.Tables(0).Rows(i)("SumOffldAmount")
                BoxAR(e, 340, Row, 115, 19, blnceAmount.ToString("###,###,###.00"), drawFont)
                BoxCenter(e, 466, Row, 212, 19, dsByDate.Tables(0).Rows(i)("fldName"), drawFont)
                BoxCenter(e, 683, Row, 92, 19, dsByDate.Tables(0).Rows(i)("fldUser"), drawFont)
                CurAmount = CurAmount + dsByDate.Tables(0).Rows(i)("SumOffldAmount")
                Row = Row + 20
                SN = SN + 1
                myLine = myLine - 1

                ' Ends the document at the last dsByDate row; btnPrintM totalled the footer's tRec
                ' from the same rows.
                If i >= LastRow Then
                    BoxAR(e, 630, Row + 40, 145, 19, " :اجمالي قيمة سندات الصرف", drawFont)
                    BoxEN(e, 40, Row + 40, 185, 19, "Payment Vouchers Amount: ", drawFont)
                    drawFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Row + 40, 300, 20, (strCur & tRec.ToString(" ###,###,###.00")), drawFont)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If

        If Not blnActive Then
            sTrialE(e, 900)
        End If

    End Sub

    ''' <summary>
    ''' Opens the month statement preview over dsByDate after the blnMonth check, with the same
    ''' resets and tRec total as btnPrintU.
    ''' </summary>
    Private Sub btnPrintM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintM.Click
        On Error Resume Next
        Dim i As Integer
        If Me.blnMonth = False Then
            MessageBox.Show("Please Select Month First", "Select Month", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If blnMonth = True Then
            TotalAmount = 0
            myLine = 0
            CurAmount = 0
            tRec = 0
            SN = 1

            ' Sums the whole month result into tRec before the preview draws any page.
            For i = 0 To dsByDate.Tables(0).Rows.Count - 1
                tRec = tRec + dsByDate.Tables(0).Rows(i)("SumOffldAmount")
            Next

            '::::ZEOR THE PRINT AREA::::::
            strNo = Nothing
            strName = Nothing

            strNo = lblNo.Text
            strName = cboCus.Text

            myLine = (dsByDate.Tables(0).Rows.Count - 1)
            Dim Row As Integer
            For Row = 0 To dsByDate.Tables(0).Rows.Count - 1
                TotalAmount = TotalAmount + dsByDate.Tables(0).Rows(Row)("SumOffldAmount")
            Next

            ppd.Text = strCri

            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the number-range statement from dsByNr, with the same cell layout as
    ''' pdMonth_PrintPage and the same SN-driven paging.
    ''' </summary>
    Private Sub pdNr_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdNr.PrintPage
        On Error Resume Next
        Dim drawFont As Font

        PrintPageTitlesNr(e)

        Dim LstDiv As Integer = 37
        Dim LastRow As Integer = dsByNr.Tables(0).Rows.Count - 1
        Dim i As Integer
        Dim Row As Integer = 310

        msngPages = ((LastRow) / LstDiv) + 1

        drawFont = New Font("Arial", 10, FontStyle.Regular)


        If msngCurrentPage <= msngPages Then
            ' As in the other handlers, the page covers row indexes SN - 1 through SN + 36.
            For i = SN - 1 To SN - 1 + LstDiv
                'print row
                BoxCenter(e, 52, Row, 70, 19, SN, drawFont)
                BoxCenter(e, 137, Row, 90, 19, dsByNr.Tables(0).Rows(i)("fldPmt"), drawFont)
                BoxCenter(e, 235, Row, 92, 19, dsByNr.Tables(0).Rows(i)("fldDate"), drawFont)
                Dim blnceAmount As Decimal
                blnceAmount = dsByNr.Tables(0).Rows(i)("SumOffldAmount")
                BoxAR(e, 340, Row, 115, 19, blnceAmount.ToString("###,###,###.00"), drawFont)
                BoxCenter(e, 466, Row, 212, 19, dsByNr.Tables(0).Rows(i)("fldName"), drawFont)
                BoxCenter(e, 683, Row, 92, 19, dsByNr.Tables(0).Rows(i)("fldUser"), drawFont)
                CurAmount = CurAmount + dsByNr.Tables(0).Rows(i)("SumOffldAmount")
                Row = Row + 20
                SN = SN + 1
                myLine = myLine - 1

                ' Ends the document at the last dsByNr row; btnPrintNr totalled the footer's tRec
                ' from the same rows.
                If i >= LastRow Then
                    BoxAR(e, 630, Row + 40, 145, 19, " :اجمالي قيمة سندات الصرف", drawFont)
                    BoxEN(e, 40, Row + 40, 185, 19, "Payment Vouchers Amount: ", drawFont)
                    drawFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, Row + 40, 300, 20, (strCur & tRec.ToString(" ###,###,###.00")), drawFont)
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False

                    Exit Sub
                End If
            Next
            e.HasMorePages = True
        End If

        If Not blnActive Then
            sTrialE(e, 900)
        End If

    End Sub

    ''' <summary>
    ''' Opens the number-range preview over whatever dsByNr holds: the rows of the last btnNr search
    ''' since number mode was chosen.
    ''' </summary>
    Private Sub btnPrintNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNr.Click
        On Error Resume Next
        Dim i As Integer

        TotalAmount = 0
        myLine = 0
        CurAmount = 0
        tRec = 0
        ' SN goes back to 1 so pdNr starts at row index 0.
        SN = 1

        For i = 0 To dsByNr.Tables(0).Rows.Count - 1
            tRec = tRec + dsByNr.Tables(0).Rows(i)("SumOffldAmount")
        Next

        '::::ZEOR THE PRINT AREA::::::
        strNo = Nothing
        strName = Nothing

        strNo = lblNo.Text
        strName = cboCus.Text


        myLine = (dsByNr.Tables(0).Rows.Count - 1)
        Dim Row As Integer
        For Row = 0 To dsByNr.Tables(0).Rows.Count - 1
            TotalAmount = TotalAmount + dsByNr.Tables(0).Rows(Row)("SumOffldAmount")
        Next

        ppd.Text = strCri

        ppd.WindowState = FormWindowState.Maximized
        ppd.ShowDialog()


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs each time focus leaves the combo, whether or not a customer was picked.
    ''' </summary>
    Private Sub cboCus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCus.LostFocus
        blnCus = True
    End Sub

    ''' <summary>
    ''' Runs each time focus leaves the user combo, whether or not a user was picked.
    ''' </summary>
    Private Sub cboUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.LostFocus
        blnUser = True
    End Sub

    ''' <summary>
    ''' Runs each time focus leaves the month combo, whether or not a month was picked.
    ''' </summary>
    Private Sub cboMonth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.LostFocus
        blnMonth = True
    End Sub
End Class
