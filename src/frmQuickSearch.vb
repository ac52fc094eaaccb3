''' <summary>
''' Looks up one receipt or payment voucher by number, shows its header in labels, opens its detail
''' lines in a grid and prints it. On load it reads the first company row into dsCo and the first
''' currency row into five string fields. The two radio buttons switch between receipt and payment
''' mode by swapping which search, details and print buttons are visible and which one Enter
''' triggers. A search fills the labels from a totals query, and a failed search starts Timer1 to
''' blink LB and P. Printing reloads the detail rows by lblNo into dsPrint or dsPrintP and picks a
''' single or multi layout by row count, and the PrintPage handlers read those datasets, the labels
''' and dsCo, so a successful search must come before printing.
''' </summary>
Public Class frmQuickSearch
    ''' <summary>
    ''' Filled once on load from tblCo and never refilled; every title painter reads its first row
    ''' for the logo path, names, address, phone, fax and email, so an empty tblCo leaves those
    ''' parts of the page blank under On Error Resume Next.
    ''' </summary>
    Dim dsCo As New DataSet
    ''' <summary>
    ''' Holds the receipt detail rows for printing; btnPrintRec_Click clears and refills it, and
    ''' pdS_PrintPage and pdM_PrintPage read it later when the page is rendered, so it must keep
    ''' those rows between the click and the page events.
    ''' </summary>
    Dim dsPrint As New DataSet
    ''' <summary>
    ''' The payment counterpart of dsPrint, filled by btnPrintPmt_Click and read by pdSP_PrintPage
    ''' and pdMP_PrintPage.
    ''' </summary>
    Dim dsPrintP As New DataSet
    Dim dsCus As New DataSet
    ''' <summary>
    ''' Words takes the latest string returned by TAF.Digital for the page being drawn; the other
    ''' five are read from the first tblCur row on load and passed unchanged to every TAF.Digital
    ''' call, and DR and DRE are also drawn beside the single-voucher amount box.
    ''' </summary>
    Dim Words, DR, DRs, FL, FLs, DRE As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Looks up a receipt total by the typed number and copies its first row into the six labels
    ''' that printing reads later. Any exception, including a number that is not found, lands in the
    ''' Catch and restarts Timer1, which then blinks LB and P until another search or a mode switch
    ''' stops it.
    ''' </summary>
    Private Sub btnRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRec.Click
        ' An empty box is refused before any query runs; txtFind_LostFocus clears non-integer text
        ' when focus leaves the box, but pressing Enter through AcceptButton keeps focus in the
        ' box.
        If txtFind.Text = "" Then
            MessageBox.Show("يرجى ادخال رقم السند", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFind.Focus()
            Exit Sub
        End If
        Try
            ' Stopping the timer and hiding both controls first means that a success leaves them
            ' hidden; only the Catch brings the blinking back.
            Timer1.Enabled = False
            LB.Visible = False
            P.Visible = False
            Dim cmdm As New OleDb.OleDbCommand
            cmdm.CommandText = "SELECT * FROM QRecTotal WHERE fldRec = ?"
            ' OLE DB parameters are positional, so the ? name is only a placeholder and the text
            ' is bound as a value rather than spliced into the SQL.
            cmdm.Parameters.AddWithValue("?", txtFind.Text)
            cmdm.Connection = Conn
            Dim adam As New OleDb.OleDbDataAdapter
            adam.SelectCommand = cmdm
            Dim dsm As New DataSet
            adam.Fill(dsm, "QRecTotal")
            ' Clearing comes after Fill, so if Fill itself throws the labels still show the
            ' previous voucher, while a missing row throws below and leaves them blank.
            lblNo.Text = ""
            lblDate.Text = ""
            lblUser.Text = ""
            lblCus.Text = ""
            lblName.Text = ""
            lblAmount.Text = ""
            ' Rows(0) on an empty result throws here, which is how an unknown number reaches the
            ' Catch.
            lblNo.Text = dsm.Tables(0).Rows(0)("fldRec")
            lblDate.Text = dsm.Tables(0).Rows(0)("fldDate")
            lblUser.Text = dsm.Tables(0).Rows(0)("fldUser")
            lblCus.Text = dsm.Tables(0).Rows(0)("fldCus")
            lblName.Text = dsm.Tables(0).Rows(0)("fldName")
            ' A DBNull sum cannot convert to Decimal, so it throws into the Catch with the other
            ' labels already filled.
            Dim Amount As Decimal = dsm.Tables(0).Rows(0)("SumOffldAmount")
            ' strCur is joined into the custom format, so its text is written ahead of the digits:
            ' 1234.5 shows as strCur then 1,234.50, and a zero sum shows only .00 because # drops
            ' leading zeros.
            lblAmount.Text = Amount.ToString(strCur & " ###,###,###.00")
        Catch ex As Exception
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form to receipt mode: it clears the labels, so the print buttons refuse until a
    ''' new search, stops the blinking, shows only the receipt search, details and print buttons,
    ''' and makes btnRec the Enter target. It does not read rbRec.Checked, so it applies this layout
    ''' whenever the event fires, including when rbRec is being unchecked.
    ''' </summary>
    Private Sub rbRec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRec.CheckedChanged
        On Error Resume Next
        lblNo.Text = ""
        lblDate.Text = ""
        lblUser.Text = ""
        lblCus.Text = ""
        lblName.Text = ""
        lblAmount.Text = ""

        btnRec.Visible = True
        btnPmt.Visible = False

        Timer1.Enabled = False
        LB.Visible = False
        P.Visible = False

        btnDetailsRec.Visible = True
        btnDetailsPmt.Visible = False

        btnPrintRec.Visible = True
        btnPrintPmt.Visible = False

        ' With AcceptButton set, pressing Enter in txtFind runs btnRec_Click without focus leaving
        ' the box.
        Me.AcceptButton = btnRec
        txtFind.Focus()
    End Sub

    ''' <summary>
    ''' Payment counterpart of btnRec_Click: the same steps against QPmtTotal keyed by fldPmt,
    ''' filling the same labels, so the print path uses whatever was found last.
    ''' </summary>
    Private Sub btnPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPmt.Click
        If txtFind.Text = "" Then
            MessageBox.Show("يرجى ادخال رقم السند", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFind.Focus()
            Exit Sub
        End If
        Try
            Timer1.Enabled = False
            LB.Visible = False
            P.Visible = False
            Dim cmdm As New OleDb.OleDbCommand
            cmdm.CommandText = "SELECT * FROM QPmtTotal WHERE fldPmt = ?"
            cmdm.Parameters.AddWithValue("?", txtFind.Text)
            cmdm.Connection = Conn
            Dim adam As New OleDb.OleDbDataAdapter
            adam.SelectCommand = cmdm
            Dim dsm As New DataSet
            adam.Fill(dsm, "QPmtTotal")
            lblNo.Text = ""
            lblDate.Text = ""
            lblUser.Text = ""
            lblCus.Text = ""
            lblName.Text = ""
            lblAmount.Text = ""
            ' lblNo takes the number from the returned row, and btnPrintPmt_Click later queries
            ' the detail lines by this value.
            lblNo.Text = dsm.Tables(0).Rows(0)("fldPmt")
            lblDate.Text = dsm.Tables(0).Rows(0)("fldDate")
            lblUser.Text = dsm.Tables(0).Rows(0)("fldUser")
            lblCus.Text = dsm.Tables(0).Rows(0)("fldCus")
            lblName.Text = dsm.Tables(0).Rows(0)("fldName")
            Dim Amount As Decimal = dsm.Tables(0).Rows(0)("SumOffldAmount")
            lblAmount.Text = Amount.ToString(strCur & " ###,###,###.00")
        Catch ex As Exception
            ' Restarting Timer1 is the only feedback a failed payment lookup gives.
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the form loads; setting rbRec.Checked applies receipt mode through
    ''' rbRec_CheckedChanged if it changes the check state, and then the company and currency tables
    ''' are read for later printing. Under On Error Resume Next a failed query or a missing row
    ''' skips only the failing statements, leaving dsCo empty or the five strings Nothing rather
    ''' than stopping the form.
    ''' </summary>
    Private Sub frmQuickSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        rbRec.Checked = True
        txtFind.Focus()

        Dim cmd As New OleDb.OleDbCommand
        cmd.CommandText = "SELECT * FROM tblCo"
        cmd.Connection = Conn
        Dim ada As New OleDb.OleDbDataAdapter
        ada.SelectCommand = cmd
        ' Company details edited while this form is open are not seen until it is opened again,
        ' since dsCo is filled only here.
        ada.Fill(dsCo, "tblCo")

        Dim cmdc As New OleDb.OleDbCommand
        cmdc.CommandText = "SELECT * FROM tblCur"
        cmdc.Connection = Conn
        Dim adac As New OleDb.OleDbDataAdapter
        adac.SelectCommand = cmdc
        Dim dsc As New DataSet
        adac.Fill(dsc, "tblCur")

        ' Only the first tblCur row is used; these five strings are handed to TAF.Digital on every
        ' voucher printed.
        DR = dsc.Tables(0).Rows(0)("fldD")
        DRs = dsc.Tables(0).Rows(0)("fldDs")
        FL = dsc.Tables(0).Rows(0)("fldF")
        FLs = dsc.Tables(0).Rows(0)("fldFs")
        DRE = dsc.Tables(0).Rows(0)("fldE")
    End Sub

    ''' <summary>
    ''' Mirror of rbRec_CheckedChanged for payment mode: it shows btnPmt, btnDetailsPmt and
    ''' btnPrintPmt and makes btnPmt the Enter target, and like it, it does not test Checked.
    ''' </summary>
    Private Sub rbPmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPmt.CheckedChanged
        On Error Resume Next
        lblNo.Text = ""
        lblDate.Text = ""
        lblUser.Text = ""
        lblCus.Text = ""
        lblName.Text = ""
        lblAmount.Text = ""

        btnRec.Visible = False
        btnPmt.Visible = True

        Timer1.Enabled = False
        LB.Visible = False
        P.Visible = False

        btnDetailsRec.Visible = False
        btnDetailsPmt.Visible = True

        btnPrintRec.Visible = False
        btnPrintPmt.Visible = True

        Me.AcceptButton = btnPmt
        txtFind.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tick inverts LB and P separately, so when both start hidden they stay in step and blink
    ''' together; Timer1 is enabled by the search Catch blocks and disabled by every search and mode
    ''' switch.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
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

    ''' <summary>
    ''' Opens a modal grid of a receipt's lines, queried by the text in txtFind rather than lblNo,
    ''' so it shows the lines of whatever number is typed even if that number was never searched.
    ''' The style is added to the grid before any column is touched, because adding a style with no
    ''' column styles to a bound grid makes the grid generate one per table column; indexes 0 to 5
    ''' therefore follow the column order of QRecDetail.
    ''' </summary>
    Private Sub btnDetailsRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsRec.Click
        On Error Resume Next
        ' Under On Error Resume Next a query failure or a missing column skips just the failing
        ' lines, so the dialog can still open with an empty or partly styled grid.
        If txtFind.Text = "" Then
            MessageBox.Show("يرجى تحديد رقم السند اولا", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cmdm As New OleDb.OleDbCommand
        cmdm.CommandText = "SELECT * FROM QRecDetail WHERE fldNr = ?"
        cmdm.Parameters.AddWithValue("?", txtFind.Text)
        cmdm.Connection = Conn
        Dim adam As New OleDb.OleDbDataAdapter
        adam.SelectCommand = cmdm
        Dim dsm As New DataSet
        adam.Fill(dsm, "QRecDetail")
        Dim f As New frmDetails
        f.Text = "تفاصيل سند قبض رقم " & txtFind.Text
        ' dg and DG name the same member because Visual Basic ignores case in identifiers.
        f.dg.DataSource = dsm
        f.DG.DataMember = "QRecDetail"
        f.DG.RightToLeft = RightToLeft.Yes
        Dim myDgTS As New DataGridTableStyle
        With myDgTS
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .RowHeadersVisible = False
            ' MappingName must equal the table name given to Fill, or the grid does not apply this
            ' style to the bound table.
            .MappingName = dsm.Tables(0).TableName
            f.DG.TableStyles.Add(myDgTS)
            ' Width 0 keeps the first column in the data but hides it from view.
            With .GridColumnStyles(0)
                .Width = 0
            End With
            With .GridColumnStyles(1)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "المبلغ"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(2)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "نقدا\شيك"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(3)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "تاريخ الشيك"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(4)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "البنك"
                .Width = 130
                .NullText = ""
            End With
            With .GridColumnStyles(5)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "التفاصيل"
                .Width = 230
                .NullText = ""
            End With
        End With
        ' A form shown with ShowDialog is not disposed when it closes, hence the explicit Dispose
        ' once it returns.
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub btnDetailsPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Payment counterpart of btnDetailsRec_Click over QPmtDetail, with the same column styling
    ''' plus a seventh column that is hidden like the first.
    ''' </summary>
    Private Sub btnDetailsPmt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsPmt.Click
        On Error Resume Next
        If txtFind.Text = "" Then
            MessageBox.Show("يرجى تحديد رقم السند اولا", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cmdm As New OleDb.OleDbCommand
        cmdm.CommandText = "SELECT * FROM QPmtDetail WHERE fldNr = ?"
        cmdm.Parameters.AddWithValue("?", txtFind.Text)
        cmdm.Connection = Conn
        Dim adam As New OleDb.OleDbDataAdapter
        adam.SelectCommand = cmdm
        Dim dsm As New DataSet
        adam.Fill(dsm, "QPmtDetail")
        Dim f As New frmDetails
        f.Text = "تفاصيل سند صرف رقم " & txtFind.Text
        f.dg.DataSource = dsm
        f.DG.DataMember = "QPmtDetail"
        f.DG.RightToLeft = RightToLeft.Yes
        Dim myDgTS As New DataGridTableStyle
        With myDgTS
            .AlternatingBackColor = Color.LightBlue
            .GridLineStyle = DataGridLineStyle.Solid
            .GridLineColor = Color.Navy
            .ReadOnly = True
            .RowHeadersVisible = False
            .MappingName = dsm.Tables(0).TableName
            f.DG.TableStyles.Add(myDgTS)
            With .GridColumnStyles(0)
                .Width = 0
            End With
            With .GridColumnStyles(1)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "المبلغ"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(2)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "نقدا\شيك"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(3)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "تاريخ الشيك"
                .Width = 90
                .NullText = ""
            End With
            With .GridColumnStyles(4)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "البنك"
                .Width = 130
                .NullText = ""
            End With
            With .GridColumnStyles(5)
                .Alignment = HorizontalAlignment.Left
                .HeaderText = "التفاصيل"
                .Width = 230
                .NullText = ""
            End With
            ' This index exists only if QPmtDetail returns at least seven columns; otherwise the
            ' access fails and On Error Resume Next skips these lines.
            With .GridColumnStyles(6)
                .Width = 0
            End With
        End With
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps only text that Convert.ToInt32 accepts: 42, -5 and " 42 " stay as typed, while 4.2,
    ''' 12a, an empty box or anything above 2147483647 throws and empties the box. The parsed value
    ''' is discarded; only the test matters.
    ''' </summary>
    Private Sub txtFind_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.LostFocus
        Try
            Dim x As Integer = Convert.ToInt32(txtFind.Text)
        Catch ex As Exception
            txtFind.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the receipt's detail lines into dsPrint and picks the layout by row count: zero or
    ''' one row goes to pdS, the single voucher, and two or more go to pdM, the lined multi voucher.
    ''' Clearing comes before the empty check, so a refused print still empties dsPrint.
    ''' </summary>
    Private Sub btnPrintRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRec.Click
        On Error Resume Next
        ' Clear removes the rows but keeps the QRecDetail table, so Fill below adds into it again
        ' and the page handlers find the current voucher's lines at Tables(0).
        dsPrint.Clear()
        If lblNo.Text = "" Then
            MessageBox.Show("يرجى تحديد رقم السند اولا", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cmdm As New OleDb.OleDbCommand
        cmdm.CommandText = "SELECT * FROM QRecDetail WHERE fldNr = ?"
        ' The lines are fetched by lblNo, the number last looked up, which the page prints too.
        cmdm.Parameters.AddWithValue("?", lblNo.Text)
        cmdm.Connection = Conn
        Dim adam As New OleDb.OleDbDataAdapter
        adam.SelectCommand = cmdm
        adam.Fill(dsPrint, "QRecDetail")
        Dim rows As Integer = dsPrint.Tables(0).Rows.Count
        ' With zero rows the standard path is taken; pdS_PrintPage then cannot read Rows(0), so
        ' its amount stays 0, prints as .00, and the detail boxes are skipped.
        If rows <= 1 Then 'Standard
            ' ppd is reused across clicks, so its Document is reassigned each time, and the chosen
            ' document's PrintPage handler does all the drawing when ppd renders it.
            ppd.Document = pdS
            ppd.Text = "طباعة سند قبض قياسي"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        ElseIf rows > 1 Then 'Multi
            ppd.Document = pdM
            ppd.Text = "طباعة سند قبض متعدد"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws the fixed frame of a single receipt voucher, which pdS_PrintPage fills at matching
    ''' positions: the company block from dsCo row 0, the titles, the field captions and the amount
    ''' box. Positions are absolute page units; for example the amount rectangle at 90,222, 160 by
    ''' 30, is filled by pdS_PrintPage at 92,227 with width 150, two units in and five down.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim g As Graphics = ev.Graphics
        Dim f As Font
        Dim borderPen As New Pen(Color.Black)
        ' DrawRectangle takes x, y, width and height: on an 850-wide page it spans x 40 to 805 and
        ' y 165 to 565, framing everything from the titles down to the timestamp line at 530.
        g.DrawRectangle(borderPen, ev.PageBounds.Left + 40, ev.PageBounds.Top + 165, ev.PageBounds.Right - 85, ev.PageBounds.Top + 400)
        ' The logo comes from the file path stored in fldLogo; Using disposes the image once it is
        ' drawn, which releases the file, and a missing file only skips the logo under On Error
        ' Resume Next.
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        f = New Font("Arial", 14, FontStyle.Bold)
        ' Each pair writes the E field at the left edge, 40 in, and the A field on the right, at
        ' 415 for the name line and 485 for the rest; each box height is the font height plus 5.
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), f)
        f = New Font("Arial", 12)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, f.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, f.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, f.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, f.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, f.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", f)
        f = New Font("Arial", 16, FontStyle.Bold)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, f.Height + 5, "سند قبض", f)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, f.Height + 5, "Receipt Voucher", f)
        f = New Font("Arial", 12, FontStyle.Regular)
        ' The values drawn later land on these dotted leaders: the number box at 90,180 next to
        ' the caption at 60, and the date at 615,180 inside the caption that starts at 570.
        ev.Graphics.DrawString("Date..........................التاريخ", f, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", f, Brushes.Black, 60, 180)
        Dim PP As New Pen(Color.Black)
        Dim RO As New Rectangle(90, 222, 160, 30)
        ev.Graphics.DrawRectangle(PP, RO)
        ev.Graphics.DrawString("Received From Mr/MS.........................................................................................استلمنا من السيد/السادة ", f, Brushes.Black, 45, 280)
        ev.Graphics.DrawString("The Amount Of .............................................................................................................. مبلغ و قدره ", f, Brushes.Black, 45, 310)
        ev.Graphics.DrawString("Cash/Chq. No.....................نقدا /شيك رقم", f, Brushes.Black, 475, 340)
        ev.Graphics.DrawString("Date........................بتاريخ", f, Brushes.Black, 285, 340)
        ev.Graphics.DrawString("Bank..................................البنك", f, Brushes.Black, 45, 340)
        ev.Graphics.DrawString("Being..................................................................................................................................وذلك عن", f, Brushes.Black, 45, 370)
        ev.Graphics.DrawString("Accountant........................المحاسب", f, Brushes.Black, 45, 440)
        ev.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", f, Brushes.Black, 385, 440)
        ' Now is printed with a trailing User: caption, and pdS_PrintPage writes strUser after it
        ' at 290,530.
        ev.Graphics.DrawString(Now & " - User: ", f, Brushes.Black, 45, 530)
    End Sub

    ''' <summary>
    ''' Draws one single receipt: the frame first, then the values from the labels set by the last
    ''' search and from row 0 of dsPrint. Only the first detail row is printed, which fits
    ''' btnPrintRec_Click sending only zero- or one-row receipts here.
    ''' </summary>
    Private Sub pdS_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdS.PrintPage
        On Error Resume Next
        PrintPageTitles(e)
        Dim amount As Decimal
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Module1.BoxRed(e, 90, 180, 80, 20, lblNo.Text, f)
        Module1.BoxCenter(e, 615, 180, 110, 20, lblDate.Text, f)
        ' The amount is read from the detail row rather than from lblAmount, and the same Decimal
        ' feeds both the figure and TAF.Digital, so the two always agree.
        amount = dsPrint.Tables(0).Rows(0)("fldAmount")
        ' No strCur prefix here: 1234.5 prints as 1,234.50 inside the box, with DR drawn to its
        ' right at 256 and DRE to its left at 38.
        Module1.BoxCenter(e, 92, 227, 150, 25, amount.ToString("###,###,###.00"), f)
        Module1.BoxEN(e, 256, 227, 100, 20, DR, f)
        Module1.BoxAR(e, 38, 227, 45, 20, DRE, f)
        Module1.BoxAR(e, 245, 275, 390, 20, lblName.Text, f)
        ' TAF.Digital gets the amount with the five tblCur strings, and its result is drawn across
        ' the amount line at 185,305.
        Words = TAF.Digital(amount, DR, DRs, FL, FLs)
        Module1.BoxAR(e, 185, 305, 500, 20, Words, f)
        Module1.BoxAR(e, 590, 340, 85, 20, dsPrint.Tables(0).Rows(0)("fldMethod"), f)
        Module1.BoxAR(e, 330, 340, 100, 20, dsPrint.Tables(0).Rows(0)("fldChqDate"), f)
        Module1.BoxAR(e, 90, 340, 150, 20, dsPrint.Tables(0).Rows(0)("fldBank"), f)
        Module1.BoxAR(e, 100, 365, 600, 20, dsPrint.Tables(0).Rows(0)("fldDetails"), f)
        Module1.BoxEN(e, 290, 530, 120, 20, strUser, f)

        If blnActive = False Then sTrial(e, 600)
    End Sub

    ''' <summary>
    ''' Draws a multi-line receipt: PrintPageTitlesB draws the header and column heads, then one row
    ''' per dsPrint row starting at y 370 and 22 apart, then a total band below the last row. For
    ''' three rows they sit at 370, 392 and 414, y ends at 436, the total bands are drawn at 456 and
    ''' 478, the signatures at 566 and the timestamp at 636.
    ''' </summary>
    Private Sub pdM_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdM.PrintPage
        On Error Resume Next
        PrintPageTitlesB(e)
        Dim amount As Decimal
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Module1.BoxRed(e, 90, 180, 80, 20, lblNo.Text, f)
        Module1.BoxCenter(e, 615, 180, 110, 20, lblDate.Text, f)
        Module1.BoxAR(e, 245, 280, 390, 20, lblName.Text, f)
        f = New Font("Arial", 10, FontStyle.Regular)
        Dim rowAmount As Decimal
        Dim P As New Pen(Color.Black)
        ' 370 clears the two header rows that PrintPageTitlesB draws at 320 and 343, each 23 high,
        ' which end at 366.
        Dim y As Integer = 370
        Dim r As Integer
        For r = 0 To dsPrint.Tables(0).Rows.Count - 1
            rowAmount = dsPrint.Tables(0).Rows(r)("fldAmount")
            ' Row x positions sit a few units inside the header boxes: 682 in the box at 680, 571
            ' in 568, 459 in 455, 301 in 296 and 50 in 48, each slightly narrower than its box.
            Module1.BoxAR(e, 682, y, 100, 19, rowAmount.ToString("###,###,###.00"), f)
            Module1.BoxCenter(e, 571, y, 100, 19, dsPrint.Tables(0).Rows(r)("fldMethod"), f)
            Module1.BoxCenter(e, 459, y, 100, 19, dsPrint.Tables(0).Rows(r)("fldChqDate"), f)
            Module1.BoxCenter(e, 301, y, 148, 19, dsPrint.Tables(0).Rows(r)("fldBank"), f)
            Module1.BoxCenter(e, 50, y, 243, 19, dsPrint.Tables(0).Rows(r)("fldDetails"), f)
            ' The total is summed from the rows as they are printed and is not taken from
            ' lblAmount.
            amount = amount + dsPrint.Tables(0).Rows(r)("fldAmount")
            ' The rule sits at y+20, two units above the next row at y+22, so it passes between
            ' the 19-high text boxes.
            e.Graphics.DrawLine(P, 50, y + 20, 780, y + 20)
            y = y + 22
        Next
        f = New Font("Arial", 12, FontStyle.Regular)
        Dim P1 As New Pen(Color.Black)
        Module1.BoxAR(e, 673, y + 22, 100, 19, ":المبلغ الاجمالي", f)
        Module1.BoxEN(e, 53, y + 22, 120, 19, "Total Amount:", f)
        ' Two stacked 730-wide bands start at y+20 and y+42: the first holds the captions and the
        ' total, the second the TAF.Digital text.
        Dim R1 As New Rectangle(50, y + 20, 730, 23)
        e.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(50, y + 42, 730, 23)
        e.Graphics.DrawRectangle(P1, R1)
        f = New Font("Arial", 12, FontStyle.Bold)
        ' Unlike the single voucher, the total here carries strCur as a plain string prefix: 1500
        ' prints as strCur, a space and 1,500.00.
        Module1.BoxAR(e, 470, y + 22, 200, 19, strCur & " " & amount.ToString("###,###,###.00"), f)
        f = New Font("Arial", 12, FontStyle.Regular)
        Words = TAF.Digital(amount, DR, DRs, FL, FLs)
        Module1.BoxAR(e, 120, y + 45, 550, 19, Words, f)
        e.Graphics.DrawString("Accountant........................المحاسب", f, Brushes.Black, 50, y + 130)
        e.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", f, Brushes.Black, 385, y + 130)

        ' Converting the short strings back to Date keeps only the time in one and only the date
        ' in the other, and Visual Basic shows a Date with no date part as the time alone and one
        ' at midnight as the date alone, so the line reads time, date, then strUser.
        Dim time As Date = CDate(Now.ToShortTimeString)
        Dim dat As Date = CDate(Now.ToShortDateString)
        Module1.BoxEN(e, 50, y + 200, 320, 20, CDate(time) & " - " & CDate(dat) & " - " & strUser, f)
        If blnActive = False Then sTrial(e, 900)
    End Sub

    ''' <summary>
    ''' Draws the header of the multi receipt: the same company block as PrintPageTitles without the
    ''' outer frame, the multi titles, the number, date and received-from captions, and a two-line
    ''' heading for the five columns that pdM_PrintPage fills. Each heading pair is at y 320 and
    ''' 343, 23 high, with boxes from x 680 down to 48, so the columns run from the amount on the
    ''' right to the details on the left.
    ''' </summary>
    Private Sub PrintPageTitlesB(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim f As Font

        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        f = New Font("Arial", 14, FontStyle.Bold)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), f)
        f = New Font("Arial", 12)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, f.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, f.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, f.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, f.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, f.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", f)
        f = New Font("Arial", 16, FontStyle.Bold)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, f.Height + 5, " سند قبض متعدد", f)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, f.Height + 5, "Multi Receipt Voucher", f)
        f = New Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", f, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", f, Brushes.Black, 60, 180)
        ev.Graphics.DrawString("Received From Mr/MS.........................................................................................استلمنا من السيد/السادة ", f, Brushes.Black, 45, 280)
        Dim P1 As New Pen(Color.Black)
        Dim R1 As New Rectangle(680, 320, 100, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(680, 320 + 23, 100, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 680 + 2, 320 + 2, 90, 19, "المبلغ", f)
        Module1.BoxCenter(ev, 680 + 2, 320 + 2 + 23, 90, 19, "Amount", f)
        R1 = New Rectangle(568, 320, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(568, 320 + 23, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 568 + 3, 320 + 2, 100, 19, "نقدا\شيك", f)
        Module1.BoxCenter(ev, 568 + 3, 320 + 2 + 23, 100, 19, "Cash/Chq.", f)
        R1 = New Rectangle(455, 320, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(455, 320 + 23, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 455 + 4, 320 + 2, 100, 19, "تاريخ الشيك", f)
        Module1.BoxCenter(ev, 455 + 4, 320 + 2 + 23, 100, 19, "Chq. Date", f)
        R1 = New Rectangle(296, 320, 155, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(296, 320 + 23, 155, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 296 + 5, 320 + 2, 148, 19, "البنك", f)
        Module1.BoxCenter(ev, 296 + 5, 320 + 2 + 23, 148, 19, "Bank", f)
        R1 = New Rectangle(48, 320, 245, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(48, 320 + 23, 245, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 50, 320 + 2, 243, 19, "التفاصيل", f)
        Module1.BoxCenter(ev, 50, 320 + 2 + 23, 243, 19, "Details", f)
        f = New Font("Arial", 25, FontStyle.Underline)
        ' With the default top margin of 100 this rule lands at y 165, across the page between the
        ' company block and the titles at 170.
        ev.Graphics.DrawLine(P1, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

    End Sub

    ''' <summary>
    ''' Payment version of pdS_PrintPage, reading dsPrintP and drawing over PrintPageTitlesC; the
    ''' payee name box starts at 225 rather than 245.
    ''' </summary>
    Private Sub pdSP_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdSP.PrintPage
        On Error Resume Next
        PrintPageTitlesC(e)
        Dim amount As Decimal
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Module1.BoxRed(e, 90, 180, 80, 20, lblNo.Text, f)
        Module1.BoxCenter(e, 615, 180, 110, 20, lblDate.Text, f)
        amount = dsPrintP.Tables(0).Rows(0)("fldAmount")
        Module1.BoxCenter(e, 92, 227, 150, 25, amount.ToString("###,###,###.00"), f)
        Module1.BoxEN(e, 256, 227, 100, 20, DR, f)
        Module1.BoxAR(e, 38, 227, 45, 20, DRE, f)
        Module1.BoxAR(e, 225, 275, 390, 20, lblName.Text, f)
        Words = TAF.Digital(amount, DR, DRs, FL, FLs)
        Module1.BoxAR(e, 185, 305, 500, 20, Words, f)
        Module1.BoxAR(e, 590, 340, 85, 20, dsPrintP.Tables(0).Rows(0)("fldMethod"), f)
        Module1.BoxAR(e, 330, 340, 100, 20, dsPrintP.Tables(0).Rows(0)("fldChqDate"), f)
        Module1.BoxAR(e, 90, 340, 150, 20, dsPrintP.Tables(0).Rows(0)("fldBank"), f)
        Module1.BoxAR(e, 100, 365, 600, 20, dsPrintP.Tables(0).Rows(0)("fldDetails"), f)
        Module1.BoxEN(e, 290, 530, 120, 20, strUser, f)

        If blnActive = False Then sTrial(e, 600)
    End Sub

    ''' <summary>
    ''' Payment version of btnPrintRec_Click: the detail lines for the number in lblNo go into
    ''' dsPrintP, and zero or one row selects pdSP while two or more select pdMP.
    ''' </summary>
    Private Sub btnPrintPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPmt.Click
        On Error Resume Next
        dsPrintP.Clear()
        If lblNo.Text = "" Then
            MessageBox.Show("يرجى تحديد رقم السند اولا", "رقم السند", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cmdm As New OleDb.OleDbCommand
        cmdm.CommandText = "SELECT * FROM QPmtDetail WHERE fldNr = ?"
        cmdm.Parameters.AddWithValue("?", lblNo.Text)
        cmdm.Connection = Conn
        Dim adam As New OleDb.OleDbDataAdapter
        adam.SelectCommand = cmdm
        adam.Fill(dsPrintP, "QPmtDetail")
        Dim rows As Integer = dsPrintP.Tables(0).Rows.Count
        If rows <= 1 Then 'Standard
            ppd.Document = pdSP
            ppd.Text = "طباعة سند صرف قياسي"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        ElseIf rows > 1 Then 'Multi
            ppd.Document = pdMP
            ppd.Text = "طباعة سند صرف متعدد"
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Payment twin of PrintPageTitlesB, differing only in the titles and the pay-to caption, with
    ''' the same column grid at 320 and 343 so the row positions in pdMP_PrintPage line up.
    ''' </summary>
    Private Sub PrintPageTitlesD(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim f As Font

        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        f = New Font("Arial", 14, FontStyle.Bold)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), f)
        f = New Font("Arial", 12)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, f.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, f.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, f.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, f.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, f.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", f)
        f = New Font("Arial", 16, FontStyle.Bold)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, f.Height + 5, " سند صرف متعدد", f)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, f.Height + 5, "Multi Payment Voucher", f)
        f = New Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", f, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", f, Brushes.Black, 60, 180)
        ev.Graphics.DrawString("Pay To Mr/MS......................................................................................................يصرف الى  السيد/السادة  ", f, Brushes.Black, 45, 280)
        Dim P1 As New Pen(Color.Black)
        Dim R1 As New Rectangle(680, 320, 100, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(680, 320 + 23, 100, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 680 + 2, 320 + 2, 90, 19, "المبلغ", f)
        Module1.BoxCenter(ev, 680 + 2, 320 + 2 + 23, 90, 19, "Amount", f)
        R1 = New Rectangle(568, 320, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(568, 320 + 23, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 568 + 3, 320 + 2, 100, 19, "نقدا\شيك", f)
        Module1.BoxCenter(ev, 568 + 3, 320 + 2 + 23, 100, 19, "Cash/Chq.", f)
        R1 = New Rectangle(455, 320, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(455, 320 + 23, 110, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 455 + 4, 320 + 2, 100, 19, "تاريخ الشيك", f)
        Module1.BoxCenter(ev, 455 + 4, 320 + 2 + 23, 100, 19, "Chq. Date", f)
        R1 = New Rectangle(296, 320, 155, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(296, 320 + 23, 155, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 296 + 5, 320 + 2, 148, 19, "البنك", f)
        Module1.BoxCenter(ev, 296 + 5, 320 + 2 + 23, 148, 19, "Bank", f)
        R1 = New Rectangle(48, 320, 245, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(48, 320 + 23, 245, 23)
        ev.Graphics.DrawRectangle(P1, R1)
        Module1.BoxCenter(ev, 50, 320 + 2, 243, 19, "التفاصيل", f)
        Module1.BoxCenter(ev, 50, 320 + 2 + 23, 243, 19, "Details", f)
        f = New Font("Arial", 25, FontStyle.Underline)
        ev.Graphics.DrawLine(P1, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

    End Sub

    ''' <summary>
    ''' Payment version of pdM_PrintPage over dsPrintP and PrintPageTitlesD with the same 22-unit
    ''' row step; for two rows y ends at 414, the total bands sit at 434 and 456, and the timestamp
    ''' at 614.
    ''' </summary>
    Private Sub pdMP_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdMP.PrintPage
        On Error Resume Next
        PrintPageTitlesD(e)
        Dim amount As Decimal
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Module1.BoxRed(e, 90, 180, 80, 20, lblNo.Text, f)
        Module1.BoxCenter(e, 615, 180, 110, 20, lblDate.Text, f)
        Module1.BoxAR(e, 245, 280, 390, 20, lblName.Text, f)
        f = New Font("Arial", 10, FontStyle.Regular)
        Dim rowAmount As Decimal
        Dim P As New Pen(Color.Black)
        Dim y As Integer = 370
        Dim r As Integer
        For r = 0 To dsPrintP.Tables(0).Rows.Count - 1
            rowAmount = dsPrintP.Tables(0).Rows(r)("fldAmount")
            Module1.BoxAR(e, 682, y, 100, 19, rowAmount.ToString("###,###,###.00"), f)
            Module1.BoxCenter(e, 571, y, 100, 19, dsPrintP.Tables(0).Rows(r)("fldMethod"), f)
            Module1.BoxCenter(e, 459, y, 100, 19, dsPrintP.Tables(0).Rows(r)("fldChqDate"), f)
            Module1.BoxCenter(e, 301, y, 148, 19, dsPrintP.Tables(0).Rows(r)("fldBank"), f)
            Module1.BoxCenter(e, 50, y, 243, 19, dsPrintP.Tables(0).Rows(r)("fldDetails"), f)
            ' Adding the raw field value to the Decimal total relies on late binding to convert
            ' it, while rowAmount above holds the same value only for formatting.
            amount = amount + dsPrintP.Tables(0).Rows(r)("fldAmount")
            e.Graphics.DrawLine(P, 50, y + 20, 780, y + 20)
            y = y + 22
        Next
        f = New Font("Arial", 12, FontStyle.Regular)
        Dim P1 As New Pen(Color.Black)
        Module1.BoxAR(e, 673, y + 22, 100, 19, ":المبلغ الاجمالي", f)
        Module1.BoxEN(e, 53, y + 22, 120, 19, "Total Amount:", f)
        Dim R1 As New Rectangle(50, y + 20, 730, 23)
        e.Graphics.DrawRectangle(P1, R1)
        R1 = New Rectangle(50, y + 42, 730, 23)
        e.Graphics.DrawRectangle(P1, R1)
        f = New Font("Arial", 12, FontStyle.Bold)
        Module1.BoxAR(e, 470, y + 22, 200, 19, strCur & " " & amount.ToString("###,###,###.00"), f)
        f = New Font("Arial", 12, FontStyle.Regular)
        Words = TAF.Digital(amount, DR, DRs, FL, FLs)
        Module1.BoxAR(e, 120, y + 45, 550, 19, Words, f)
        e.Graphics.DrawString("Accountant........................المحاسب", f, Brushes.Black, 50, y + 130)
        e.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", f, Brushes.Black, 385, y + 130)
        Dim time As Date = CDate(Now.ToShortTimeString)
        Dim dat As Date = CDate(Now.ToShortDateString)
        Module1.BoxEN(e, 50, y + 200, 320, 20, CDate(time) & " - " & CDate(dat) & " - " & strUser, f)
        If blnActive = False Then sTrial(e, 600)
    End Sub

    ''' <summary>
    ''' Payment twin of PrintPageTitles: the fixed frame for a single payment voucher, differing
    ''' only in the titles and the pay-to caption, so pdSP_PrintPage writes into the same positions
    ''' that pdS_PrintPage uses.
    ''' </summary>
    Private Sub PrintPageTitlesC(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim g As Graphics = ev.Graphics
        Dim f As Font
        Dim borderPen As New Pen(Color.Black)
        g.DrawRectangle(borderPen, ev.PageBounds.Left + 40, ev.PageBounds.Top + 165, ev.PageBounds.Right - 85, ev.PageBounds.Top + 400)
        Dim Logo As String = dsCo.Tables(0).Rows(0)("fldLogo")
        Using imgLogo As Image = Image.FromFile(Logo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        f = New Font("Arial", 14, FontStyle.Bold)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, f.Height + 5, dsCo.Tables(0).Rows(0)("fldNameA"), f)
        f = New Font("Arial", 12)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddE"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldAddA"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, f.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, f.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0)("fldTel"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, f.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, f.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0)("fldFax"), f)
        Module1.BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, f.Height + 5, "Email: " & dsCo.Tables(0).Rows(0)("fldEmail"), f)
        Module1.BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, f.Height + 5, dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل ", f)
        f = New Font("Arial", 16, FontStyle.Bold)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, f.Height + 5, "سند صرف", f)
        Module1.BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, f.Height + 5, "Payment Voucher", f)
        f = New Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString("Date..........................التاريخ", f, Brushes.Black, 570, 180)
        ev.Graphics.DrawString("No                    الرقم", f, Brushes.Black, 60, 180)
        Dim PP As New Pen(Color.Black)
        Dim RO As New Rectangle(90, 222, 160, 30)
        ev.Graphics.DrawRectangle(PP, RO)
        ev.Graphics.DrawString("Pay To Mr/MS......................................................................................................يصرف الى  السيد/السادة  ", f, Brushes.Black, 45, 280)
        ev.Graphics.DrawString("The Amount Of .............................................................................................................. مبلغ و قدره ", f, Brushes.Black, 45, 310)
        ev.Graphics.DrawString("Cash/Chq. No.....................نقدا /شيك رقم", f, Brushes.Black, 475, 340)
        ev.Graphics.DrawString("Date........................بتاريخ", f, Brushes.Black, 285, 340)
        ev.Graphics.DrawString("Bank..................................البنك", f, Brushes.Black, 45, 340)
        ev.Graphics.DrawString("Being..................................................................................................................................وذلك عن", f, Brushes.Black, 45, 370)
        ev.Graphics.DrawString("Accountant........................المحاسب", f, Brushes.Black, 45, 440)
        ev.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", f, Brushes.Black, 385, 440)
        ev.Graphics.DrawString(Now & " - User: ", f, Brushes.Black, 45, 530)
    End Sub

    Private Sub txtFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.GotFocus

    End Sub
End Class
