' Looks up one receipt or payment voucher by the number typed in txtFind, shows its header in
' labels, lists its detail lines in a grid dialog and prints it. The two radio buttons set the
' mode: each one swaps which search, detail and print buttons are visible and which button Enter
' triggers. A search fills the labels from a totals query. Printing needs lblNo to be filled, then
' reloads that voucher's detail rows into dsPrint or dsPrintP and picks a single-line or
' multi-line print document by row count. Each PrintPage handler draws a shared letterhead through
' a PrintPageTitles routine and then adds the voucher values, using company data from dsCo and
' currency words built from fields loaded when the form opens.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmQuickSearchE
    ''' <summary>
    ''' Holds the company row from tblCo, filled once in the Load handler. Every PrintPageTitles
    ''' routine reads its first row for the logo path, the names, the addresses and the contact
    ''' lines.
    ''' </summary>
    Dim dsCo As New DataSet
    ''' <summary>
    ''' Holds the receipt detail rows of the voucher being printed. btnPrintRec_Click clears and
    ''' refills it, and pdS_PrintPage and pdM_PrintPage read it while drawing.
    ''' </summary>
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' Holds the payment detail rows for printing. btnPrintPmt_Click fills it, and pdSP_PrintPage
    ''' and pdMP_PrintPage read it.
    ''' </summary>
    Dim dsPrintP As New DataSet
    Dim dsCus As New DataSet
    ''' <summary>
    ''' DR, DRs, FL and FLs come from the first tblCur row in the Load handler and are passed to
    ''' TAF.Digital when an amount is written out in words. DR is also drawn to the right of the
    ''' single-voucher amount box. Words holds the last result of TAF.Digital.
    ''' </summary>
    Dim Words As String, DR As String, DRs As String
    ''' <summary>
    ''' DRE comes from fldE of the currency row and is drawn to the left of the single-voucher
    ''' amount box.
    ''' </summary>
    Dim FL As String, FLs As String, DRE As String

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the header labels from the QPmtTotal row whose fldPmt matches txtFind. If the lookup
    ''' fails, the labels stay blank and Timer1 starts toggling LB and P.
    ''' </summary>
    Private Sub btnPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPmt.Click
        ' An empty box is refused before any query runs, so no query is ever sent with an empty
        ' parameter.
        If txtFind.Text = "" Then
            MessageBox.Show("Please Enter The Voucher Number", "Voucher Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFind.Focus()
            Exit Sub
        End If
        Try
            ' Stops the toggling left over from an earlier failed search and hides LB and P, so a
            ' successful search leaves both hidden.
            Timer1.Enabled = False
            LB.Visible = False
            P.Visible = False

            Dim cmd As New OleDbCommand
            ' OleDb binds parameters by position, not by name, so the "?" name passed to
            ' AddWithValue is only a placeholder. The single parameter fills the one marker.
            cmd.CommandText = "SELECT * FROM QPmtTotal WHERE fldPmt = ?"
            ' The text is passed as a string parameter, so the database compares it to fldPmt
            ' after its own type conversion.
            cmd.Parameters.AddWithValue("?", txtFind.Text)
            ' Conn is a shared connection opened elsewhere. Fill opens and closes it by itself
            ' when it is closed, and leaves it open when it is already open.
            cmd.Connection = Conn
            Dim adp As New OleDbDataAdapter
            adp.SelectCommand = cmd
            Dim ds As New DataSet
            adp.Fill(ds, "QPmtTotal")

            ' The labels are cleared before they are read back in. When no voucher matches,
            ' Rows(0) on the next line throws, so every label stays blank and the catch block
            ' takes over. The blank lblNo then also makes both print buttons refuse to print.
            lblNo.Text = "" : lblDate.Text = "" : lblUser.Text = "" : lblCus.Text = "" : lblName.Text = "" : lblAmount.Text = ""
            lblNo.Text = ds.Tables(0).Rows(0).Item("fldPmt")
            lblDate.Text = ds.Tables(0).Rows(0).Item("fldDate")
            lblUser.Text = ds.Tables(0).Rows(0).Item("fldUser")
            lblCus.Text = ds.Tables(0).Rows(0).Item("fldCus")
            lblName.Text = ds.Tables(0).Rows(0).Item("fldName")
            ' sum is Decimal, so 1234.5 formats as the currency text, a space and 1,234.50. The
            ' pattern has only # before the point, so 0.5 shows as .50 and 0 as .00. Any format
            ' character inside strCur would be read as part of the pattern rather than as text.
            Dim sum As Decimal = ds.Tables(0).Rows(0).Item("SumOffldAmount")
            lblAmount.Text = sum.ToString(strCur & " ###,###,###.00")

        Catch ex As Exception
            ' Any failure counts as "not found": a missing row, a DBNull in a field assigned to a
            ' label, or a connection error. The only visible sign is the LB/P toggling driven by
            ' Timer1.
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Receipt counterpart of btnPmt_Click. It reads QRecTotal by fldRec and fills the same labels,
    ''' so both modes share one display.
    ''' </summary>
    Private Sub btnRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRec.Click
        If txtFind.Text = "" Then
            MessageBox.Show("Please Enter The Voucher Number", "Voucher Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFind.Focus()
            Exit Sub
        End If
        Try
            Timer1.Enabled = False
            LB.Visible = False
            P.Visible = False

            Dim cmd As New OleDbCommand
            cmd.CommandText = "SELECT * FROM QRecTotal WHERE fldRec = ?"
            cmd.Parameters.AddWithValue("?", txtFind.Text)
            cmd.Connection = Conn
            Dim adp As New OleDbDataAdapter
            adp.SelectCommand = cmd
            Dim ds As New DataSet
            adp.Fill(ds, "QRecTotal")

            ' Clearing first means a voucher number with no matching row leaves every label empty,
            ' not showing the previous voucher.
            lblNo.Text = "" : lblDate.Text = "" : lblUser.Text = "" : lblCus.Text = "" : lblName.Text = "" : lblAmount.Text = ""
            lblNo.Text = ds.Tables(0).Rows(0).Item("fldRec")
            lblDate.Text = ds.Tables(0).Rows(0).Item("fldDate")
            lblUser.Text = ds.Tables(0).Rows(0).Item("fldUser")
            lblCus.Text = ds.Tables(0).Rows(0).Item("fldCus")
            lblName.Text = ds.Tables(0).Rows(0).Item("fldName")
            ' SumOffldAmount is formatted the same way as in the payment lookup, so the currency
            ' text comes first and a zero sum shows as .00.
            Dim sum As Decimal = ds.Tables(0).Rows(0).Item("SumOffldAmount")
            lblAmount.Text = sum.ToString(strCur & " ###,###,###.00")

        Catch ex As Exception
            ' Restarts the toggling so a failed receipt lookup is signalled the same way as a
            ' failed payment lookup.
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the initial mode and loads the company and currency data that the print handlers rely
    ''' on.
    ''' </summary>
    Private Sub frmQuickSearchE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With this in effect, a failing statement is skipped and the next one runs. If tblCo or
        ' tblCur is empty or a field is DBNull, the affected fields stay Nothing and printing
        ' later draws empty text.
        On Error Resume Next
        ' Setting rbRec.Checked fires rbRec_CheckedChanged when the value actually changes, which
        ' sets up the receipt buttons and the AcceptButton.
        rbRec.Checked = True : txtFind.Focus()

        'Load Company Info
        Dim cmdCo As New OleDbCommand
        cmdCo.CommandText = "SELECT * FROM tblCo"
        cmdCo.Connection = Conn
        Dim adpCo As New OleDbDataAdapter
        adpCo.SelectCommand = cmdCo
        ' dsCo is a field, so this single fill serves every later print. The data is not reloaded
        ' while the form is open.
        adpCo.Fill(dsCo, "tblCo")

        'Load Currency Info
        Dim cmdCur As New OleDbCommand
        cmdCur.CommandText = "SELECT * FROM tblCur"
        cmdCur.Connection = Conn
        Dim adpCur As New OleDbDataAdapter
        adpCur.SelectCommand = cmdCur
        Dim dsCur As New DataSet
        adpCur.Fill(dsCur, "tblCur")
        ' Only the first tblCur row is used. Each Item value is converted to String as it is
        ' assigned.
        DR = dsCur.Tables(0).Rows(0).Item("fldD")
        DRs = dsCur.Tables(0).Rows(0).Item("fldDs")
        FL = dsCur.Tables(0).Rows(0).Item("fldF")
        FLs = dsCur.Tables(0).Rows(0).Item("fldFs")
        DRE = dsCur.Tables(0).Rows(0).Item("fldE")

    End Sub

    ''' <summary>
    ''' Switches the form to receipt mode. Neither radio handler tests Checked, so each one runs its
    ''' setup whenever its event fires, including when its button is being cleared. The screen ends
    ''' in the state set by whichever of the two handlers runs last.
    ''' </summary>
    Private Sub rbRec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRec.CheckedChanged
        On Error Resume Next

        ' Clears the previous result so a voucher found in one mode cannot be printed or detailed
        ' in the other.
        lblNo.Text = "" : lblDate.Text = "" : lblUser.Text = "" : lblCus.Text = "" : lblName.Text = "" : lblAmount.Text = ""
        btnRec.Visible = True : btnPmt.Visible = False
        ' Stops the toggling from a failed search and hides LB and P so the new mode starts clean.
        Timer1.Enabled = False : LB.Visible = False : P.Visible = False

        btnDetailsRec.Visible = True : btnDetailsPmt.Visible = False

        btnPrintRec.Visible = True : btnPrintPmt.Visible = False

        ' Pressing Enter in txtFind now clicks btnRec, so the search runs without the mouse.
        Me.AcceptButton = btnRec : txtFind.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of rbRec_CheckedChanged that shows the payment buttons and makes btnPmt the Enter
    ''' target.
    ''' </summary>
    Private Sub rbPmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPmt.CheckedChanged
        On Error Resume Next

        lblNo.Text = "" : lblDate.Text = "" : lblUser.Text = "" : lblCus.Text = "" : lblName.Text = "" : lblAmount.Text = ""
        btnRec.Visible = False : btnPmt.Visible = True
        Timer1.Enabled = False : LB.Visible = False : P.Visible = False

        btnDetailsRec.Visible = False : btnDetailsPmt.Visible = True

        btnPrintRec.Visible = False : btnPrintPmt.Visible = True

        Me.AcceptButton = btnPmt : txtFind.Focus()
    End Sub

    ''' <summary>
    ''' Runs only while Timer1 is enabled, which happens only after a failed search. Each tick flips
    ''' LB and P separately. Since the other handlers always hide both together, they flip in step.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If LB.Visible = False Then
            LB.Visible = True
        ElseIf LB.Visible = True Then
            LB.Visible = False
        End If

        If P.Visible = False Then
            P.Visible = True
        ElseIf P.Visible = True Then
            P.Visible = False
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a modal grid of the receipt detail rows in QRecDetail whose fldNr matches txtFind. It
    ''' uses the typed number, not the last found lblNo.
    ''' </summary>
    Private Sub btnDetailsRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsRec.Click
        On Error Resume Next
        If txtFind.Text = "" Then
            MessageBox.Show("Please Specify The Voucher's Number", "Voucher's Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QRecDetail WHERE fldNr = ?"
        cmd.Parameters.AddWithValue("?", txtFind.Text)
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        Dim ds As New DataSet
        ' An unknown number gives an empty table, so the dialog still opens with no rows.
        adp.Fill(ds, "QRecDetail")

        Dim frm As New frmDetails
        frm.Text = "Details Of Receipt Voucher No.: " & txtFind.Text
        frm.dg.DataSource = ds
        frm.dg.DataMember = "QRecDetail"
        frm.dg.RightToLeft = RightToLeft.No

        ' The style is linked to the grid through MappingName matching the bound table name.
        ' Without that match the grid would ignore the style.
        Dim tblStyle As New DataGridTableStyle
        With tblStyle
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .RowHeadersVisible = False
            .MappingName = ds.Tables(0).TableName
        End With
        ' The grid builds one column style per table column when a style with no columns is added.
        ' This call must therefore come before the GridColumnStyles indexing below. Indexing
        ' earlier would find an empty collection.
        frm.dg.TableStyles.Add(tblStyle)
        With tblStyle
            'Width
            .GridColumnStyles(0).Width = 0
            .GridColumnStyles(1).Alignment = HorizontalAlignment.Right
            'Amount
            .GridColumnStyles(1).HeaderText = "Amount"
            .GridColumnStyles(1).Width = 90
            ' An empty NullText shows DBNull cells as blank.
            .GridColumnStyles(1).NullText = ""
            'Cash/Chq.
            .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(2).HeaderText = "Cash/Chq."
            .GridColumnStyles(2).Width = 90
            .GridColumnStyles(2).NullText = ""
            'Chq. Date
            .GridColumnStyles(3).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(3).HeaderText = "Chq. Date"
            .GridColumnStyles(3).Width = 90
            .GridColumnStyles(3).NullText = ""
            'Bank
            .GridColumnStyles(4).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(4).HeaderText = "Bank"
            .GridColumnStyles(4).Width = 130
            .GridColumnStyles(4).NullText = ""
            'Details
            .GridColumnStyles(5).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(5).HeaderText = "Details"
            .GridColumnStyles(5).Width = 230
            .GridColumnStyles(5).NullText = ""
        End With

        ' ShowDialog blocks until the details form closes. A form shown this way is not disposed
        ' on close, so the next line releases it.
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

    End Sub

    ''' <summary>
    ''' Payment version of the details dialog, reading QPmtDetail. Unlike the receipt version, it
    ''' also hides the seventh column.
    ''' </summary>
    Private Sub btnDetailsPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsPmt.Click
        On Error Resume Next
        If txtFind.Text = "" Then
            MessageBox.Show("Please Specify The Voucher's Number", "Voucher's Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QPmtDetail WHERE fldNr = ?"
        cmd.Parameters.AddWithValue("?", txtFind.Text)
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        Dim ds As New DataSet
        adp.Fill(ds, "QPmtDetail")

        Dim frm As New frmDetails
        frm.Text = "Details Of Payment Voucher No.: " & txtFind.Text
        frm.dg.DataSource = ds
        frm.dg.DataMember = "QPmtDetail"
        frm.dg.RightToLeft = RightToLeft.No

        Dim tblStyle As New DataGridTableStyle
        With tblStyle
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .RowHeadersVisible = False
            .MappingName = ds.Tables(0).TableName
        End With
        frm.dg.TableStyles.Add(tblStyle)
        With tblStyle
            'Width
            .GridColumnStyles(0).Width = 0
            .GridColumnStyles(1).Alignment = HorizontalAlignment.Right
            'Amount
            .GridColumnStyles(1).HeaderText = "Amount"
            .GridColumnStyles(1).Width = 90
            .GridColumnStyles(1).NullText = ""
            'Cash/Chq.
            .GridColumnStyles(2).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(2).HeaderText = "Cash/Chq."
            .GridColumnStyles(2).Width = 90
            .GridColumnStyles(2).NullText = ""
            'Chq. Date
            .GridColumnStyles(3).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(3).HeaderText = "Chq. Date"
            .GridColumnStyles(3).Width = 90
            .GridColumnStyles(3).NullText = ""
            'Bank
            .GridColumnStyles(4).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(4).HeaderText = "Bank"
            .GridColumnStyles(4).Width = 130
            .GridColumnStyles(4).NullText = ""
            'Details
            .GridColumnStyles(5).Alignment = HorizontalAlignment.Left
            .GridColumnStyles(5).HeaderText = "Details"
            .GridColumnStyles(5).Width = 230
            .GridColumnStyles(5).NullText = ""

            ' Hides the seventh column. If QPmtDetail returns fewer than seven columns, this line
            ' fails and On Error Resume Next skips it.
            .GridColumnStyles(6).Width = 0

        End With

        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps txtFind limited to text that parses as a 32-bit integer. "12a", "1.5" and "3000000000"
    ''' all throw, so the box is cleared. " 12 " and "-5" parse and are kept. An empty box throws
    ''' too, but clearing it changes nothing.
    ''' </summary>
    Private Sub txtFind_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.LostFocus
        Try
            Dim nm As Integer = Convert.ToInt32(txtFind.Text)
        Catch ex As Exception
            txtFind.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Draws the single receipt voucher layout that pdS_PrintPage fills in: the outer frame, the
    ''' logo, the bilingual letterhead, the title, the labelled dotted lines and the amount box. The
    ''' positions here must match the fixed coordinates used in pdS_PrintPage.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim fnt As Font
        Dim pen As New Pen(Color.Black)

        ' DrawRectangle takes a width and a height, not a right edge and a bottom edge. On a
        ' Letter page (PageBounds 0,0 to 850,1100 in hundredths of an inch) this draws x 40 to 805
        ' and y 165 to 565, which encloses the timestamp line at 530.
        ev.Graphics.DrawRectangle(pen, ev.PageBounds.Left + 40, ev.PageBounds.Top + 165, ev.PageBounds.Right - 85, ev.PageBounds.Top + 400)

        ' fldLogo is a file path. If the file is missing, FromFile throws and On Error Resume Next
        ' skips the drawing, so the page prints without a logo.
        Dim pic As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        ' Using disposes the image right after drawing, which releases the file before the next
        ' page or print.
        Using imgLogo As Image = Image.FromFile(pic)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fnt = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
        ' English text runs down the left column from x 40 and Arabic text down the right column.
        ' Each row is fnt.Height + 5 tall so the text fits its box.
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fnt)

        fnt = New System.Drawing.Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, fnt.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fnt)

        fnt = New System.Drawing.Font("Arial", 16, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fnt.Height + 5, "سند قبض", fnt)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, fnt.Height + 5, "Receipt Voucher", fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", fnt, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", fnt, Brushes.Black, 60, 180)
        Dim pn As New Pen(Color.Black)
        ' This box frames the numeric amount that pdS_PrintPage draws at 92,227. DR is placed just
        ' to the right of it and DRE to the left.
        ev.Graphics.DrawRectangle(pn, New Rectangle(90, 222, 160, 30))
        ev.Graphics.DrawString("Received From Mr/MS.........................................................................................استلمنا من السيد/السادة ", fnt, Brushes.Black, 45, 280)
        ev.Graphics.DrawString("The Amount Of .............................................................................................................. مبلغ و قدره ", fnt, Brushes.Black, 45, 310)
        ev.Graphics.DrawString("Cash/Chq. No.....................نقدا /شيك رقم", fnt, Brushes.Black, 475, 340)
        ev.Graphics.DrawString("Date........................بتاريخ", fnt, Brushes.Black, 285, 340)
        ev.Graphics.DrawString("Bank..................................البنك", fnt, Brushes.Black, 45, 340)
        ev.Graphics.DrawString("Being..................................................................................................................................وذلك عن", fnt, Brushes.Black, 45, 370)
        ev.Graphics.DrawString("Accountant........................المحاسب", fnt, Brushes.Black, 45, 440)
        ev.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", fnt, Brushes.Black, 385, 440)
        ' Now is converted to text with the current culture. pdS_PrintPage draws strUser after
        ' "User:" at x 290 on the same line.
        ev.Graphics.DrawString(Now & " - User: ", fnt, Brushes.Black, 45, 530)

        fnt = New System.Drawing.Font("Arial", 25, FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Letterhead for the multi receipt layout. It has no outer frame. A two-row bilingual header
    ''' spans y 320 to 366, and pdM_PrintPage draws the detail rows below it from y 370.
    ''' </summary>
    Private Sub PrintPageTitlesB(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim fnt As Font
        Dim pic As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(pic)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fnt = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fnt)

        fnt = New System.Drawing.Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, fnt.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fnt)

        fnt = New System.Drawing.Font("Arial", 16, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fnt.Height + 5, " سند قبض متعدد", fnt)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, fnt.Height + 5, "Multi Receipt Voucher", fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", fnt, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", fnt, Brushes.Black, 60, 180)
        ev.Graphics.DrawString("Received From Mr/MS.........................................................................................استلمنا من السيد/السادة ", fnt, Brushes.Black, 45, 280)

        Dim pb As New Pen(Color.Black)
        ' The column edges (680, 568, 455, 296, 48) are repeated in the BoxAR and BoxCenter calls
        ' of the row loop in pdM_PrintPage, so moving a column here means moving it there too.
        ev.Graphics.DrawRectangle(pb, New Rectangle(680, 320, 100, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(680, 343, 100, 23))
        BoxCenter(ev, 682, 322, 90, 19, "المبلغ", fnt)
        BoxCenter(ev, 682, 345, 90, 19, "Amount", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(568, 320, 110, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(568, 343, 110, 23))
        BoxCenter(ev, 571, 322, 100, 19, "نقدا\شيك", fnt)
        BoxCenter(ev, 571, 345, 100, 19, "Cash/Chq.", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(455, 320, 110, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(455, 343, 110, 23))
        BoxCenter(ev, 459, 322, 100, 19, "تاريخ الشيك", fnt)
        BoxCenter(ev, 459, 345, 100, 19, "Chq. Date", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(296, 320, 155, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(296, 343, 155, 23))
        BoxCenter(ev, 301, 322, 148, 19, "البنك", fnt)
        BoxCenter(ev, 301, 345, 148, 19, "Bank", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(48, 320, 245, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(48, 343, 245, 23))
        BoxCenter(ev, 50, 322, 243, 19, "التفاصيل", fnt)
        BoxCenter(ev, 50, 345, 243, 19, "Details", fnt)

        fnt = New System.Drawing.Font("Arial", 25, FontStyle.Underline)
        ' With the default 100-unit page margins, MarginBounds.Top + 65 puts this rule at y 165,
        ' under the letterhead and above the title.
        ev.Graphics.DrawLine(pb, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

    End Sub
    ''' <summary>
    ''' Same layout as PrintPageTitlesB with payment titles and a "Pay To" line. pdMP_PrintPage uses
    ''' it.
    ''' </summary>
    Private Sub PrintPageTitlesD(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim fnt As Font
        Dim pic As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(pic)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fnt = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fnt)

        fnt = New System.Drawing.Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, fnt.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fnt)

        fnt = New System.Drawing.Font("Arial", 16, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fnt.Height + 5, " سند صرف متعدد", fnt)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, fnt.Height + 5, "Multi Payment Voucher", fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", fnt, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", fnt, Brushes.Black, 60, 180)
        ev.Graphics.DrawString("Pay To Mr/MS......................................................................................................يصرف الى  السيد/السادة  ", fnt, Brushes.Black, 45, 280)

        Dim pb As New Pen(Color.Black)
        ev.Graphics.DrawRectangle(pb, New Rectangle(680, 320, 100, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(680, 343, 100, 23))
        BoxCenter(ev, 682, 322, 90, 19, "المبلغ", fnt)
        BoxCenter(ev, 682, 345, 90, 19, "Amount", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(568, 320, 110, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(568, 343, 110, 23))
        BoxCenter(ev, 571, 322, 100, 19, "نقدا\شيك", fnt)
        BoxCenter(ev, 571, 345, 100, 19, "Cash/Chq.", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(455, 320, 110, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(455, 343, 110, 23))
        BoxCenter(ev, 459, 322, 100, 19, "تاريخ الشيك", fnt)
        BoxCenter(ev, 459, 345, 100, 19, "Chq. Date", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(296, 320, 155, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(296, 343, 155, 23))
        BoxCenter(ev, 301, 322, 148, 19, "البنك", fnt)
        BoxCenter(ev, 301, 345, 148, 19, "Bank", fnt)

        ev.Graphics.DrawRectangle(pb, New Rectangle(48, 320, 245, 23))
        ev.Graphics.DrawRectangle(pb, New Rectangle(48, 343, 245, 23))
        BoxCenter(ev, 50, 322, 243, 19, "التفاصيل", fnt)
        BoxCenter(ev, 50, 345, 243, 19, "Details", fnt)

        fnt = New System.Drawing.Font("Arial", 25, FontStyle.Underline)
        ev.Graphics.DrawLine(pb, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

    End Sub

    ''' <summary>
    ''' Prints the voucher currently shown in the labels. It reloads the receipt detail rows for
    ''' lblNo, not for txtFind, so editing the box after a search does not change what is printed.
    ''' </summary>
    Private Sub btnPrintRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRec.Click
        On Error Resume Next

        ' Fill adds rows to an existing table. Without this Clear, a second print would hold the
        ' previous voucher's rows as well, and the row count below would be wrong.
        dsPrint.Clear()

        ' lblNo is blank until a search succeeds, because every mode switch and failed lookup
        ' clears it.
        If lblNo.Text = "" Then
            MessageBox.Show("Please Select Voucher First", "Voucher No.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QRecDetail WHERE fldNr = ?"
        cmd.Parameters.AddWithValue("?", lblNo.Text)
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dsPrint, "QRecDetail")

        ' One row (and also zero rows) selects the single layout. Two or more select the multi
        ' layout with a row table and a total. For example, three cheque lines give C = 3 and pdM.
        Dim C As Integer = dsPrint.Tables(0).Rows.Count
        If C <= 1 Then
            ppd.Document = pdS
            ppd.Text = "Print Receipt Voucher"
            ppd.WindowState = FormWindowState.Maximized
            ' The preview dialog raises the chosen document's PrintPage to render the pages, so
            ' the handlers below run from this call. Printing from the preview runs them again.
            ppd.ShowDialog()
        ElseIf C > 1 Then
            ppd.Document = pdM
            ppd.Text = "Print Multi Receipt Voucher"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Fills the single receipt layout. All amount, method, date, bank and details values come from
    ''' the first dsPrint row, and the number, date and name come from the labels.
    ''' </summary>
    Private Sub pdS_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdS.PrintPage
        ' A failing statement here is skipped. With zero detail rows, each Rows(0) read fails, Amt
        ' stays 0 and prints as .00, and the rest of the page still draws.
        On Error Resume Next

        PrintPageTitles(e)

        Dim fnt As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        BoxRed(e, 90, 180, 80, 20, lblNo.Text, fnt)
        BoxCenter(e, 615, 180, 110, 20, lblDate.Text, fnt)

        Dim Amt As Decimal = dsPrint.Tables(0).Rows(0).Item("fldAmount")
        ' The amount is printed without the currency text, because DR and DRE are drawn beside the
        ' box. The total in the multi layout puts strCur in front instead.
        BoxCenter(e, 92, 227, 150, 25, Amt.ToString("###,###,###.00"), fnt)
        BoxEN(e, 256, 227, 100, 20, DR, fnt)
        BoxAR(e, 38, 227, 45, 20, DRE, fnt)
        BoxAR(e, 245, 275, 390, 20, lblName.Text, fnt)

        ' The amount written out in words is drawn on the "The Amount Of" line at y 305, just
        ' above its dotted label at 310.
        Words = TAF.Digital(Amt, DR, DRs, FL, FLs)
        BoxAR(e, 185, 305, 500, 20, Words, fnt)
        BoxAR(e, 590, 340, 85, 20, dsPrint.Tables(0).Rows(0).Item("fldMethod"), fnt)
        BoxAR(e, 330, 340, 100, 20, dsPrint.Tables(0).Rows(0).Item("fldChqDate"), fnt)
        BoxAR(e, 90, 340, 150, 20, dsPrint.Tables(0).Rows(0).Item("fldBank"), fnt)
        BoxAR(e, 100, 365, 600, 20, dsPrint.Tables(0).Rows(0).Item("fldDetails"), fnt)

        BoxEN(e, 290, 530, 120, 20, strUser, fnt)

        ' sTrialE runs only when blnActive is False. The second argument is 600 on single-voucher
        ' pages and 900 on multi-voucher pages.
        If blnActive = False Then sTrialE(e, 600)
    End Sub

    ''' <summary>
    ''' Fills the multi receipt layout. It writes one 22-unit row per dsPrint row starting at y 370,
    ''' adds up the amounts and places the total, the words and the signatures below the last row.
    ''' </summary>
    Private Sub pdM_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdM.PrintPage
        On Error Resume Next

        PrintPageTitlesB(e)

        ' Amt starts at 0, the Decimal default, so the loop sum starts from zero on every call.
        Dim Amt As Decimal
        Dim fnt As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        BoxRed(e, 90, 180, 80, 20, lblNo.Text, fnt)
        BoxCenter(e, 615, 180, 110, 20, lblDate.Text, fnt)
        BoxAR(e, 245, 280, 390, 20, lblName.Text, fnt)

        fnt = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim pen As New Pen(Color.Black)
        Dim Y As Integer = 370
        Dim I As Integer

        ' Each row's text sits in a 19-unit box with a rule at Y + 20, and Y then grows by 22.
        ' Three rows draw at 370, 392 and 414 and leave Y at 436.
        For I = 0 To dsPrint.Tables(0).Rows.Count - 1

            Dim amount As Decimal = dsPrint.Tables(0).Rows(I).Item("fldAmount")
            BoxAR(e, 682, Y, 100, 19, amount.ToString("###,###,###.00"), fnt)
            BoxCenter(e, 571, Y, 100, 19, dsPrint.Tables(0).Rows(I).Item("fldMethod"), fnt)
            BoxCenter(e, 459, Y, 100, 19, dsPrint.Tables(0).Rows(I).Item("fldChqDate"), fnt)
            BoxCenter(e, 301, Y, 148, 19, dsPrint.Tables(0).Rows(I).Item("fldBank"), fnt)
            BoxCenter(e, 50, Y, 243, 19, dsPrint.Tables(0).Rows(I).Item("fldDetails"), fnt)
            ' The sum reads the Object field again rather than the converted amount. For 100.50
            ' and 250, Amt becomes 350.50.
            Amt = Amt + dsPrint.Tables(0).Rows(I).Item("fldAmount")
            e.Graphics.DrawLine(pen, 50, Y + 20, 780, Y + 20)

            Y = Y + 22

        Next

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        Dim pb As New Pen(Color.Black)

        BoxAR(e, 673, Y + 22, 100, 19, ":المبلغ الاجمالي", fnt)
        BoxEN(e, 53, Y + 22, 120, 19, "Total Amount:", fnt)
        ' The two total boxes start at Y + 20. With Y at 436 they span 456 to 479 and 478 to 501.
        ' The first holds the labels and the figure, the second holds the words.
        e.Graphics.DrawRectangle(pb, New Rectangle(50, Y + 20, 730, 23))
        e.Graphics.DrawRectangle(pb, New Rectangle(50, Y + 42, 730, 23))

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        ' The total is prefixed with strCur. For example, a sum of 1234.5 becomes strCur, a space
        ' and 1,234.50.
        BoxAR(e, 470, Y + 22, 200, 19, strCur & " " & Amt.ToString("###,###,###.00"), fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        Words = TAF.Digital(Amt, DR, DRs, FL, FLs)
        BoxAR(e, 120, Y + 45, 550, 19, Words, fnt)

        e.Graphics.DrawString("Accountant........................المحاسب", fnt, Brushes.Black, 50, Y + 130)
        e.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", fnt, Brushes.Black, 385, Y + 130)

        ' Turning the short strings back into Date keeps only the time in st and only the date in
        ' sd. Converting a Date to a string in VB prints only the part that is set, so the line
        ' shows the time, the date and the user.
        Dim st As Date = CType(Now.ToShortTimeString, Date)
        Dim sd As Date = CType(Now.ToShortDateString, Date)
        BoxEN(e, 50, Y + 200, 320, 20, st & " - " & sd & " - " & strUser, fnt)

        If blnActive = False Then sTrialE(e, 900)

    End Sub


    ''' <summary>
    ''' Payment counterpart of btnPrintRec_Click. It fills dsPrintP from QPmtDetail for lblNo and
    ''' picks pdSP for zero or one row and pdMP for more.
    ''' </summary>
    Private Sub btnPrintPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPmt.Click
        On Error Resume Next

        ' Like dsPrint, this must be emptied first, because Fill appends to the table kept from
        ' the previous print.
        dsPrintP.Clear()

        If lblNo.Text = "" Then
            MessageBox.Show("Please Select Voucher First", "Voucher No.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim cmd As New OleDbCommand
        cmd.CommandText = "SELECT * FROM QPmtDetail WHERE fldNr = ?"
        cmd.Parameters.AddWithValue("?", lblNo.Text)
        cmd.Connection = Conn
        Dim adp As New OleDbDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dsPrintP, "QPmtDetail")

        Dim C As Integer = dsPrintP.Tables(0).Rows.Count
        If C <= 1 Then
            ppd.Document = pdSP
            ppd.Text = "Print Payment Voucher"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        ElseIf C > 1 Then
            ppd.Document = pdMP
            ppd.Text = "Print Multi Payment Voucher"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Fills the payment layout from PrintPageTitlesC with the first dsPrintP row. Its coordinates
    ''' are those of pdS_PrintPage, except that the name starts at x 225.
    ''' </summary>
    Private Sub pdSP_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdSP.PrintPage
        On Error Resume Next

        PrintPageTitlesC(e)

        Dim fnt As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        BoxRed(e, 90, 180, 80, 20, lblNo.Text, fnt)
        BoxCenter(e, 615, 180, 110, 20, lblDate.Text, fnt)

        Dim Amt As Decimal = dsPrintP.Tables(0).Rows(0).Item("fldAmount")
        BoxCenter(e, 92, 227, 150, 25, Amt.ToString("###,###,###.00"), fnt)
        BoxEN(e, 256, 227, 100, 20, DR, fnt)
        BoxAR(e, 38, 227, 45, 20, DRE, fnt)
        BoxAR(e, 225, 275, 390, 20, lblName.Text, fnt)

        Words = TAF.Digital(Amt, DR, DRs, FL, FLs)
        BoxAR(e, 185, 305, 500, 20, Words, fnt)
        BoxAR(e, 590, 340, 85, 20, dsPrintP.Tables(0).Rows(0).Item("fldMethod"), fnt)
        BoxAR(e, 330, 340, 100, 20, dsPrintP.Tables(0).Rows(0).Item("fldChqDate"), fnt)
        BoxAR(e, 90, 340, 150, 20, dsPrintP.Tables(0).Rows(0).Item("fldBank"), fnt)
        BoxAR(e, 100, 365, 600, 20, dsPrintP.Tables(0).Rows(0).Item("fldDetails"), fnt)

        BoxEN(e, 290, 530, 120, 20, strUser, fnt)

        If blnActive = False Then sTrialE(e, 600)
    End Sub

    ''' <summary>
    ''' Multi payment version of pdM_PrintPage. It uses the same row spacing, summing and total
    ''' block over dsPrintP on the layout from PrintPageTitlesD.
    ''' </summary>
    Private Sub pdMP_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMP.PrintPage
        On Error Resume Next

        PrintPageTitlesD(e)

        Dim Amt As Decimal
        Dim fnt As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        BoxRed(e, 90, 180, 80, 20, lblNo.Text, fnt)
        BoxCenter(e, 615, 180, 110, 20, lblDate.Text, fnt)
        BoxAR(e, 245, 280, 390, 20, lblName.Text, fnt)

        fnt = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim pen As New Pen(Color.Black)
        Dim Y As Integer = 370
        Dim I As Integer

        For I = 0 To dsPrintP.Tables(0).Rows.Count - 1

            Dim amount As Decimal = dsPrintP.Tables(0).Rows(I).Item("fldAmount")
            BoxAR(e, 682, Y, 100, 19, amount.ToString("###,###,###.00"), fnt)
            BoxCenter(e, 571, Y, 100, 19, dsPrintP.Tables(0).Rows(I).Item("fldMethod"), fnt)
            BoxCenter(e, 459, Y, 100, 19, dsPrintP.Tables(0).Rows(I).Item("fldChqDate"), fnt)
            BoxCenter(e, 301, Y, 148, 19, dsPrintP.Tables(0).Rows(I).Item("fldBank"), fnt)
            BoxCenter(e, 50, Y, 243, 19, dsPrintP.Tables(0).Rows(I).Item("fldDetails"), fnt)
            ' The sum accumulates per row exactly as in pdM_PrintPage, so the printed total always
            ' matches the rows listed above it.
            Amt = Amt + dsPrintP.Tables(0).Rows(I).Item("fldAmount")
            e.Graphics.DrawLine(pen, 50, Y + 20, 780, Y + 20)

            Y = Y + 22

        Next

        ' Total

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        Dim pb As New Pen(Color.Black)

        BoxAR(e, 673, Y + 22, 100, 19, ":المبلغ الاجمالي", fnt)
        BoxEN(e, 53, Y + 22, 120, 19, "Total Amount:", fnt)
        e.Graphics.DrawRectangle(pb, New Rectangle(50, Y + 20, 730, 23))
        e.Graphics.DrawRectangle(pb, New Rectangle(50, Y + 42, 730, 23))

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        BoxAR(e, 470, Y + 22, 200, 19, strCur & " " & Amt.ToString("###,###,###.00"), fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        Words = TAF.Digital(Amt, DR, DRs, FL, FLs)
        BoxAR(e, 120, Y + 45, 550, 19, Words, fnt)

        e.Graphics.DrawString("Accountant........................المحاسب", fnt, Brushes.Black, 50, Y + 130)
        e.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", fnt, Brushes.Black, 385, Y + 130)

        ' st keeps only the time and sd only the date, so the footer reads time, date and user, as
        ' on the multi receipt page.
        Dim st As Date = CType(Now.ToShortTimeString, Date)
        Dim sd As Date = CType(Now.ToShortDateString, Date)
        BoxEN(e, 50, Y + 200, 320, 20, st & " - " & sd & " - " & strUser, fnt)
        If blnActive = False Then sTrialE(e, 900)
    End Sub

    ''' <summary>
    ''' Single payment letterhead. It matches PrintPageTitles except for the titles and the "Pay To"
    ''' line, so a layout change must be made in both routines for the two voucher types to stay
    ''' aligned.
    ''' </summary>
    Private Sub PrintPageTitlesC(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next

        Dim fnt As Font
        Dim pen As New Pen(Color.Black)

        ' Same frame as the receipt layout. On a Letter page it spans x 40 to 805 and y 165 to
        ' 565.
        ev.Graphics.DrawRectangle(pen, ev.PageBounds.Left + 40, ev.PageBounds.Top + 165, ev.PageBounds.Right - 85, ev.PageBounds.Top + 400)

        Dim pic As String = dsCo.Tables(0).Rows(0).Item("fldLogo")
        Using imgLogo As Image = Image.FromFile(pic)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        fnt = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), fnt)

        fnt = New System.Drawing.Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, fnt.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, fnt.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), fnt)
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, fnt.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), fnt)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, fnt.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", fnt)

        fnt = New System.Drawing.Font("Arial", 16, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, fnt.Height + 5, "سند صرف", fnt)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, fnt.Height + 5, "Payment Voucher", fnt)

        fnt = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", fnt, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", fnt, Brushes.Black, 60, 180)
        Dim pn As New Pen(Color.Black)
        ' Frames the numeric amount that pdSP_PrintPage draws at 92,227, with DR to the right and
        ' DRE to the left.
        ev.Graphics.DrawRectangle(pn, New Rectangle(90, 222, 160, 30))
        ev.Graphics.DrawString("Pay To Mr/MS......................................................................................................يصرف الى  السيد/السادة  ", fnt, Brushes.Black, 45, 280)
        ev.Graphics.DrawString("The Amount Of .............................................................................................................. مبلغ و قدره ", fnt, Brushes.Black, 45, 310)
        ev.Graphics.DrawString("Cash/Chq. No.....................نقدا /شيك رقم", fnt, Brushes.Black, 475, 340)
        ev.Graphics.DrawString("Date........................بتاريخ", fnt, Brushes.Black, 285, 340)
        ev.Graphics.DrawString("Bank..................................البنك", fnt, Brushes.Black, 45, 340)
        ev.Graphics.DrawString("Being..................................................................................................................................وذلك عن", fnt, Brushes.Black, 45, 370)
        ev.Graphics.DrawString("Accountant........................المحاسب", fnt, Brushes.Black, 45, 440)
        ev.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", fnt, Brushes.Black, 385, 440)
        ev.Graphics.DrawString(Now & " - User: ", fnt, Brushes.Black, 45, 530)

        fnt = New System.Drawing.Font("Arial", 25, FontStyle.Underline)

    End Sub

End Class
