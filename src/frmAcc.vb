Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class frmAcc
    ''' <summary>
    ''' Customer list loaded once in frmAcc_Load. The combo box and lblNo are both bound to its one
    ''' table, so lblNo always shows the number of the customer picked in the combo box.
    ''' </summary>
    Private dsCus As New DataSet
    ''' <summary>
    ''' Company details from tblCo. PrintPageTitles reads only row 0 for the logo path, names,
    ''' address and contact lines on every page.
    ''' </summary>
    Private dsCo As New DataSet
    ''' <summary>
    ''' Statement rows for printing. btnPrint_Click empties and refills them, and pd_PrintPage reads
    ''' them page by page.
    ''' </summary>
    Dim dsPrint As New DataSet
    Dim Words As String
    ''' <summary>
    ''' pd_PrintPage sets msngPages from the row count and compares msngCurrentPage against it
    ''' before printing any rows.
    ''' </summary>
    Dim msngCurrentPage As Single, msngPages As Single
    Dim myLine As Integer
    Dim CurAmount, TotalAmount As Single
    ''' <summary>
    ''' Receipt and payment totals. btnPrint_Click sums them before the preview, and pd_PrintPage
    ''' prints them under the last row.
    ''' </summary>
    Dim tRec, tPmt As Decimal
    ''' <summary>
    ''' SN is the 1-based number of the next row to print and carries over from one PrintPage call
    ''' to the next. strNo and strName hold the customer number and name taken when printing starts,
    ''' for the heading of each page.
    ''' </summary>
    Dim SN, strNo As Integer, strName As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the customer and company datasets that the rest of the form reads. Because On Error
    ''' Resume Next is in force, a failing step is skipped and the remaining steps still run.
    ''' </summary>
    Private Sub frmAcc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim cmdCus As New OleDbCommand
        cmdCus.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        cmdCus.Connection = Conn
        Dim daCus As New OleDbDataAdapter
        daCus.SelectCommand = cmdCus
        daCus.Fill(dsCus, "tblCustomer")
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
        ' This binding uses the same DataTable as the combo box, so both share one position and
        ' lblNo.Text follows the selected customer's fldCus.
        Dim binding As New Binding("Text", dsCus.Tables("tblCustomer"), "fldCus")
        lblNo.DataBindings.Add(binding)
        Dim cmdCo As New OleDbCommand
        cmdCo.CommandText = "SELECT * FROM tblCo"
        cmdCo.Connection = Conn
        Dim daCo As New OleDbDataAdapter
        daCo.SelectCommand = cmdCo
        daCo.Fill(dsCo, "tblCo")
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Lists every voucher of the customer shown in lblNo in lvRec and totals the receipts and
    ''' payments into the two labels.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        Dim tmp As Integer = CInt(lblNo.Text)
        Dim cmdR As New OleDbCommand
        ' The number is joined into the SQL text as an Integer, matching either the receipt side
        ' or the payment side of QAll. Each row supplies the fldType, fldNr, fldDate and
        ' SumOffldAmount fields read below.
        cmdR.CommandText = "SELECT * FROM QAll WHERE tblRec.fldCus =" & tmp & "OR tblPmt.fldCus =" & tmp
        cmdR.Connection = Conn
        Dim daR As New OleDbDataAdapter
        daR.SelectCommand = cmdR
        Dim dsR As New DataSet
        daR.Fill(dsR, "QALL")

        lvRec.Clear()
        lvRec.Columns.Add("مبلغ السند", 130, HorizontalAlignment.Right)
        lvRec.Columns.Add("تاريخ السند", 120, HorizontalAlignment.Center)
        lvRec.Columns.Add("رقم السند", 120, HorizontalAlignment.Center)
        lvRec.Columns.Add("نوع السند", 110, HorizontalAlignment.Center)
        Dim I As Integer
        ' The sums are locals, so each click starts them from zero.
        Dim curSumAmount, sumRec, sumPmt As Decimal
        For I = 0 To dsR.Tables(0).Rows.Count - 1
            curSumAmount = dsR.Tables(0).Rows(I)("SumOffldAmount")
            ' The amount is the item's own text and becomes the first column. The date, number and
            ' type follow as subitems in column order. With this format 1234.5 shows as "1,234.50"
            ' and 0.5 as ".50", since # digits print no leading zero.
            lvRec.Items.Add(curSumAmount.ToString("###,###,###.00"))
            Dim curDate As DateTime = Convert.ToDateTime(dsR.Tables(0).Rows(I)("fldDate"))
            ' ToShortDateString drops the time of day, in the current culture's date format.
            lvRec.Items(I).SubItems.Add(curDate.ToShortDateString)
            lvRec.Items(I).SubItems.Add(dsR.Tables(0).Rows(I)("fldNr"))
            ' A row whose type is neither REC nor PMT gets no type cell and is added to neither
            ' total.
            If dsR.Tables(0).Rows(I)("fldType") = "REC" Then
                lvRec.Items(I).SubItems.Add("سند قبض")
                sumRec = sumRec + dsR.Tables(0).Rows(I)("SumOffldAmount")
            ElseIf dsR.Tables(0).Rows(I)("fldType") = "PMT" Then
                lvRec.Items(I).SubItems.Add("سند صرف")
                sumPmt = sumPmt + dsR.Tables(0).Rows(I)("SumOffldAmount")
                ' Payment rows are drawn in red so they stand apart from receipts.
                lvRec.Items(I).ForeColor = Color.Red
            End If
        Next
        ' strCur becomes the start of the custom format pattern, so its text is printed as a
        ' literal before the number, as long as it contains no format characters.
        lblTRec.Text = sumRec.ToString(strCur & " ###,###,###.00")
        lblTPmt.Text = sumPmt.ToString(strCur & " ###,###,###.00")
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNo.Click

    End Sub

    ''' <summary>
    ''' Resets the print state, loads the statement rows and totals, then shows the preview. The
    ''' counters reset here are the state that pd_PrintPage reads and advances.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim tmp As Integer = CInt(lblNo.Text)
        myLine = 0
        TotalAmount = 0
        CurAmount = 0
        tRec = 0
        tPmt = 0
        SN = 1
        ' Without this Clear, Fill would add the new rows to those left from an earlier print.
        dsPrint.Clear()
        Dim cmdR As New OleDbCommand
        cmdR.CommandText = "SELECT * FROM QAll WHERE tblRec.fldCus =" & tmp & "OR tblPmt.fldCus =" & tmp
        cmdR.Connection = Conn
        Dim daR As New OleDbDataAdapter
        daR.SelectCommand = cmdR
        daR.Fill(dsPrint, "QALL")
        myLine = dsPrint.Tables(0).Rows.Count - 1
        For I As Integer = 0 To dsPrint.Tables(0).Rows.Count - 1
            ' TotalAmount covers every row of any type.
            TotalAmount = TotalAmount + dsPrint.Tables(0).Rows(I)("SumOffldAmount")
        Next
        ' Rows are split by fldType, and rows of any other type go into neither tRec nor tPmt.
        For I As Integer = 0 To dsPrint.Tables(0).Rows.Count - 1
            If dsPrint.Tables(0).Rows(I)("fldType") = "REC" Then
                tRec = tRec + dsPrint.Tables(0).Rows(I)("SumOffldAmount")
            ElseIf dsPrint.Tables(0).Rows(I)("fldType") = "PMT" Then
                tPmt = tPmt + dsPrint.Tables(0).Rows(I)("SumOffldAmount")
            End If
        Next
        strNo = Nothing
        strName = Nothing
        ' These are captured once, so every printed page repeats the same customer in its heading.
        strNo = CInt(lblNo.Text)
        strName = cboName.Text
        ppd.Text = "طباعة كشف عميل"
        ppd.WindowState = FormWindowState.Maximized
        ppd.ShowDialog()

    End Sub

    ''' <summary>
    ''' Draws the fixed heading for each page: the logo, the company details in English on the left
    ''' and Arabic on the right, the statement title, the customer lines and the two-row column
    ''' header that the data rows in pd_PrintPage line up under.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim LogoPath As String = CStr(dsCo.Tables(0).Rows(0)("fldLogo"))
        ' Using disposes the image once it is drawn, so the logo file is released after each page.
        Using imgLogo As Image = Image.FromFile(LogoPath)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using
        Dim pFont As New Font("Arial", 14, FontStyle.Bold)
        ' The name boxes span x 30 to 410 and 415 to 795 from the page's left edge. The address
        ' and contact boxes below span x 30 to 330 and 495 to 795.
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, pFont.Height + 5, CStr(dsCo.Tables(0).Rows(0)("fldNameE")), pFont)

        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, pFont.Height + 5, CStr(dsCo.Tables(0).Rows(0)("fldNameA")), pFont)
        pFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, pFont.Height + 5, CStr(dsCo.Tables(0).Rows(0)("fldAddE")), pFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, pFont.Height + 5, CStr(dsCo.Tables(0).Rows(0)("fldAddA")), pFont)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, pFont.Height + 5, CStr("Tel: " & dsCo.Tables(0).Rows(0)("fldTel")), pFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, pFont.Height + 5, CStr("هاتف: " & dsCo.Tables(0).Rows(0)("fldTel")), pFont)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, pFont.Height + 5, CStr("Fax:" & dsCo.Tables(0).Rows(0)("fldFax")), pFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, pFont.Height + 5, CStr("فاكس: " & dsCo.Tables(0).Rows(0)("fldFax")), pFont)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, pFont.Height + 5, CStr("Email: " & dsCo.Tables(0).Rows(0)("fldEmail")), pFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, pFont.Height + 5, CStr(dsCo.Tables(0).Rows(0)("fldEmail") & " :ايميل "), pFont)

        pFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, pFont.Height + 5, "كشف حساب عميل", pFont)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 187, 270, pFont.Height + 5, "Customer Statement", pFont)

        pFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, pFont.Height + 5, ":رقم العميل", pFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, pFont.Height + 5, "Customer No.:", pFont)
        pFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, pFont.Height + 5, ":اسم العميل", pFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, pFont.Height + 5, "Customer Name:", pFont)
        pFont = New Font("Arial", 10, FontStyle.Bold)
        BoxAR(ev, ev.PageBounds.Left + 637, ev.PageBounds.Top + 215, 70, pFont.Height + 5, strNo, pFont)
        BoxAR(ev, ev.PageBounds.Left + 307, ev.PageBounds.Top + 235, 400, pFont.Height + 5, strName, pFont)

        Dim Pn As New Pen(Color.Black)
        pFont = New Font("Arial", 10, FontStyle.Regular)
        ' This rule depends on the page margins, unlike the fixed coordinates around it.
        ev.Graphics.DrawLine(Pn, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)

        ' Each column gets an Arabic caption box at y 260 and an English one at y 283. Both are 23
        ' high, so the header ends at y 306, just above the first data row at 310.
        Dim rectangle As New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        rectangle = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", pFont)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", pFont)

        rectangle = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        rectangle = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        BoxCenter(ev, 571, 262, 100, 19, "نوع السند", pFont)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher Type", pFont)

        rectangle = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        rectangle = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        BoxCenter(ev, 429, 262, 130, 19, "رقم السند", pFont)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher No.", pFont)

        rectangle = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        rectangle = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        BoxCenter(ev, 300, 262, 120, 19, "تاريخ السند", pFont)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Date", pFont)

        ' The amount column is widest, running from x 46 to 294. pd_PrintPage draws the amounts at
        ' x 63 with width 222, inside this box.
        rectangle = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        rectangle = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(Pn, rectangle)
        BoxCenter(ev, 63, 262, 222, 19, "مبلغ السند", pFont)
        BoxCenter(ev, 63, 285, 222, 19, "Amount", pFont)
    End Sub

    ''' <summary>
    ''' Prints one page of rows from dsPrint, starting at row SN - 1. It writes the totals and ends
    ''' the document after the last row.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' A statement that fails is skipped and the next one runs, so one bad row field does not
        ' stop the page.
        On Error Resume Next
        PrintPageTitles(e)

        Dim pFont As Font

        Dim I, R As Integer
        Dim intSn, intRows As Integer
        intRows = 37
        ' intSn is the last row index. For example, with 80 rows, page 1 prints rows 0 to 37, page
        ' 2 prints rows 38 to 75, and page 3 has a loop limit of Min(37, 79 - 77 + 1) = 3,
        ' printing rows 76 to 79 and then the totals.
        intSn = dsPrint.Tables(0).Rows.Count - 1
        Dim curY As Integer = 310

        ' / divides as floating point, so with 80 rows this gives 79 / 37 + 1, about 3.14.
        msngPages = (intSn / intRows) + 1

        pFont = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then
            Dim rowAmount As Decimal
            ' 0 To intRows runs 38 times, so a full page holds 38 rows, 20 units apart, and none
            ' past the last row.
            For I = 0 To Math.Min(intRows, intSn - SN + 1)
                ' SN is 1-based, so R is the 0-based row index of the row being printed.
                R = SN - 1
                BoxCenter(e, 682, curY, 90, 19, CStr(SN), pFont)
                ' A row of another type leaves its type cell blank but still prints and adds to
                ' CurAmount.
                If dsPrint.Tables(0).Rows(R)("fldType") = "REC" Then
                    BoxCenter(e, 575, curY, 90, 19, "سند قبض", pFont)
                ElseIf dsPrint.Tables(0).Rows(R)("fldType") = "PMT" Then
                    BoxCenter(e, 575, curY, 90, 19, "سند صرف", pFont)
                End If
                BoxCenter(e, 429, curY, 130, 19, CStr(dsPrint.Tables(0).Rows(R)("fldNr")), pFont)
                ' CStr formats the raw date value, so the printed date may differ from the short
                ' date shown in the list view.
                BoxCenter(e, 300, curY, 120, 19, CStr(dsPrint.Tables(0).Rows(R)("fldDate")), pFont)
                rowAmount = dsPrint.Tables(0).Rows(R)("SumOffldAmount")
                BoxAR(e, 63, curY, 222, 19, rowAmount.ToString("###,###,###.00"), pFont)

                CurAmount = CurAmount + dsPrint.Tables(0).Rows(R)("SumOffldAmount")
                curY = curY + 20
                ' Advancing SN here is what makes the next page start after the last row printed
                ' on this one.
                SN = SN + 1
                myLine = myLine - 1

                ' The totals print right after the last row, whatever its amount.
                If R >= intSn Then
                    BoxAR(e, 630, curY + 20, 145, 19, " :اجمالي قيمة سندات القبض", pFont)
                    BoxEN(e, 40, curY + 20, 175, 19, "Receipt Vouchers Amount: ", pFont)
                    pFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, curY + 20, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), pFont)

                    pFont = New Font("Arial", 10, FontStyle.Regular)
                    BoxAR(e, 630, curY + 42, 145, 19, " :اجمالي قيمة سندات الصرف", pFont)
                    BoxEN(e, 40, curY + 42, 175, 19, "Payment Vouchers Amount: ", pFont)
                    pFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, curY + 42, 300, 20, strCur & tPmt.ToString(" ###,###,###.00"), pFont)
                    ' Resetting SN and CurAmount means that running the document again without
                    ' another btnPrint_Click starts over at row 0.
                    CurAmount = 0
                    SN = 1
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            ' The page filled up before the last row, so another page follows, continuing from SN. A
            ' customer with no vouchers has no rows, and the statement ends with the headings alone.
            e.HasMorePages = SN - 1 <= intSn
        End If

    End Sub

    Private Sub txtNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub ppd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ppd.Load

    End Sub
End Class
