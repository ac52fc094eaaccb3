' Shows a customer's receipt and payment vouchers in a list and prints them as a bilingual
' statement. Loading the form fills a customer table that backs both the name combo box and the
' number label, and reads the company record used in the printed header. Button1 and btnPrint run
' the same QAll query for the number in lblNo. btnPrint also fills dsPrint, computes totals and
' captures the customer number and name, then shows ppd. pd_PrintPage draws the header through
' PrintPageTitles and then the rows of dsPrint, with SN carrying the position from one page to the
' next.
Imports System.Drawing.Printing

Public Class frmAccE
    ''' <summary>
    ''' dsCus backs the combo box and label, and dsCo supplies the company header. dsPrint is
    ''' cleared and refilled on each print, so the page handler always reads the latest query.
    ''' </summary>
    Dim dsCus As New DataSet, dsCo As New DataSet, dsPrint As New DataSet
    Dim Words As String
    Dim msngCurrentPage As Single
    Dim msngPages As Single
    Dim myLine As Integer
    ''' <summary>
    ''' Running sum of the amounts printed so far. It is reset by pd_BeginPrint and after the last
    ''' row, and Button1 hides it behind a local Decimal of the same name.
    ''' </summary>
    Dim CurAmount As Single
    Dim TotalAmount As Single
    ''' <summary>
    ''' Receipt and payment totals, computed in btnPrint before printing and drawn below the last
    ''' row.
    ''' </summary>
    Dim tRec As Decimal
    Dim tPmt As Decimal
    ''' <summary>
    ''' 1-based serial of the next row to print, so the row index is SN - 1. btnPrint and
    ''' pd_BeginPrint both set it back to 1.
    ''' </summary>
    Dim SN As Integer
    ''' <summary>
    ''' Number and name taken when Print is clicked, so every page header shows the customer chosen
    ''' at that moment.
    ''' </summary>
    Dim strNo As Integer
    Dim strName As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAccE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under On Error Resume Next a failing statement is skipped and the next one runs.
        On Error Resume Next
        Dim objComm As New OleDb.OleDbCommand
        objComm.CommandText = "SELECT fldCus, fldName FROM tblCustomer ORDER BY fldName ASC"
        objComm.Connection = Conn
        Dim DA As New OleDb.OleDbDataAdapter
        DA.SelectCommand = objComm
        DA.Fill(dsCus, "tblCustomer")
        cboName.DataSource = dsCus.Tables("tblCustomer")
        cboName.DisplayMember = "fldName"
        ' The label is bound to the same DataTable object as the combo box, so both share one
        ' position, and choosing a name puts that customer's fldCus into lblNo.
        Dim binding As New Binding("Text", dsCus.Tables("tblCustomer"), "fldCus")
        lblNo.DataBindings.Add(binding)

        Dim cmdCo As New OleDb.OleDbCommand
        cmdCo.CommandText = "SELECT * FROM tblCo"
        cmdCo.Connection = Conn
        Dim daCo As New OleDb.OleDbDataAdapter
        daCo.SelectCommand = cmdCo
        ' PrintPageTitles reads only row 0 of this table.
        daCo.Fill(dsCo, "tblCo")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim CurAmount As Decimal
        Dim str_no As Integer
        ' The label text is converted implicitly to Integer before it is placed in the SQL.
        str_no = lblNo.Text
        Dim objComm As New OleDb.OleDbCommand
        ' The condition keeps a row when either its receipt side or its payment side belongs to
        ' the customer.
        objComm.CommandText = "SELECT * FROM QAll WHERE tblRec.fldCus =" & str_no & "OR tblPmt.fldCus =" & str_no
        objComm.Connection = Conn
        Dim DA As New OleDb.OleDbDataAdapter
        DA.SelectCommand = objComm
        Dim dsVch As New DataSet
        DA.Fill(dsVch, "QALL")
        ' Clear removes the columns as well as the items, so the columns are added again on every
        ' click.
        lvRec.Clear()
        lvRec.Columns.Add("Voucher Type", 110, HorizontalAlignment.Center)
        lvRec.Columns.Add("Voucher No.", 120, HorizontalAlignment.Center)
        lvRec.Columns.Add("Date", 120, HorizontalAlignment.Center)
        lvRec.Columns.Add("Amount", 130, HorizontalAlignment.Right)
        Dim PMtAmount As Decimal, RecAmount As Decimal
        Dim i As Integer
        ' REC rows add to RecAmount and PMT rows add to PMtAmount and show in red. With REC 100
        ' and PMT 40, the labels show 100.00 and 40.00 after strCur.
        For i = 0 To dsVch.Tables(0).Rows.Count - 1
            If dsVch.Tables(0).Rows(i).Item("fldType") = "REC" Then
                lvRec.Items.Add("Receipt Voucher")
                RecAmount = RecAmount + dsVch.Tables(0).Rows(i).Item("SumOffldAmount")
            ElseIf dsVch.Tables(0).Rows(i).Item("fldType") = "PMT" Then
                lvRec.Items.Add("Payment Voucher")
                PMtAmount = PMtAmount + dsVch.Tables(0).Rows(i).Item("SumOffldAmount")
                lvRec.Items.Item(i).ForeColor = Color.Red
            End If
            lvRec.Items.Item(i).SubItems.Add(dsVch.Tables(0).Rows(i).Item("fldNr"))
            Dim myDate As Date
            myDate = Convert.ToDateTime(dsVch.Tables(0).Rows(i).Item("fldDate"))
            lvRec.Items.Item(i).SubItems.Add(myDate.ToShortDateString)
            CurAmount = dsVch.Tables(0).Rows(i).Item("SumOffldAmount")
            ' With this pattern 1234.5 shows as "1,234.50" and 0.5 shows as ".50", because the #
            ' digits before the point are optional.
            lvRec.Items.Item(i).SubItems.Add(CurAmount.ToString("###,###,###.00"))
        Next
        ' strCur sits at the start of the format string, so it prints ahead of the number.
        lblTRec.Text = RecAmount.ToString(strCur & " ###,###,###.00")
        lblTPmt.Text = PMtAmount.ToString(strCur & " ###,###,###.00")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim str_no As Integer
        str_no = lblNo.Text
        myLine = 0
        TotalAmount = 0
        CurAmount = 0
        tRec = 0
        tPmt = 0
        SN = 1
        ' Clearing stops rows from an earlier print from piling up in the reused QALL table.
        dsPrint.Clear()
        '-------------------
        Dim objComm As New OleDb.OleDbCommand
        objComm.CommandText = "SELECT * FROM QAll WHERE tblRec.fldCus =" & str_no & "OR tblPmt.fldCus =" & str_no
        objComm.Connection = Conn
        Dim DA As New OleDb.OleDbDataAdapter
        DA.SelectCommand = objComm
        DA.Fill(dsPrint, "QALL")
        '-------------------
        myLine = dsPrint.Tables(0).Rows.Count - 1

        Dim i As Integer
        ' TotalAmount adds every row whatever its type, while the next loop splits rows by type.
        ' REC 100 with PMT 40 gives TotalAmount 140, tRec 100 and tPmt 40.
        For i = 0 To dsPrint.Tables(0).Rows.Count - 1
            TotalAmount = TotalAmount + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
        Next
        For i = 0 To dsPrint.Tables(0).Rows.Count - 1
            If dsPrint.Tables(0).Rows(i).Item("fldType") = "REC" Then
                tRec = tRec + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
            ElseIf dsPrint.Tables(0).Rows(i).Item("fldType") = "PMT" Then
                tPmt = tPmt + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
            End If
        Next
        strNo = Nothing
        strName = Nothing
        strNo = lblNo.Text
        strName = cboName.Text

        ppd.Text = "Customer Statement Print"
        ppd.WindowState = FormWindowState.Maximized
        ' ShowDialog blocks until the preview closes, and pd_PrintPage runs while it is open.
        ppd.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws the header on every page: the logo from the path in fldLogo, the company details with
    ''' English on the left and Arabic on the right, the title, the customer number and name, and
    ''' two rows of column headings at y 260 and 283. The heading boxes end at 283 + 23 = 306, just
    ''' above the first data row at 310.
    ''' </summary>
    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '------------------------------------------------------
        Dim strLogo As String
        Dim objImage As System.Drawing.Image
        strLogo = dsCo.Tables(0).Rows(0).Item("fldLogo")
        ' The image is loaded from its file on every page and disposed right after it is drawn.
        objImage = System.Drawing.Image.FromFile(strLogo)
        ev.Graphics.DrawImage(objImage, 360, 55, 100, 100)
        objImage.Dispose()
        Dim myFont As New Font("Arial", 14, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 25, 380, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 380, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), myFont)
        '-----------------------------------------------------------
        myFont = New Font("Arial", 12)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 50, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 50, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), myFont)

        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 75, 300, myFont.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 75, 300, myFont.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), myFont)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 95, 300, myFont.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 95, 300, myFont.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), myFont)
        BoxEN(ev, ev.PageBounds.Left + 30, ev.PageBounds.Top + 115, 300, myFont.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), myFont)
        ' The Arabic email label is placed after the value, so it reads from the right.
        BoxAR(ev, ev.PageBounds.Left + 495, ev.PageBounds.Top + 115, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", myFont)
        '-----------------------------------------------------------
        myFont = New Font("Arial", 12, FontStyle.Bold)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, myFont.Height + 5, "كشف حساب عميل", myFont)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 187, 270, myFont.Height + 5, "Customer Statement", myFont)
        '-----------------------------------------------------------
        myFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 215, 70, myFont.Height + 5, ":رقم العميل", myFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 215, 120, myFont.Height + 5, "Customer No.:", myFont)
        myFont = New Font("Arial", 10, FontStyle.Regular)
        BoxAR(ev, ev.PageBounds.Left + 710, ev.PageBounds.Top + 235, 70, myFont.Height + 5, ":اسم العميل", myFont)
        BoxEN(ev, ev.PageBounds.Left + 50, ev.PageBounds.Top + 235, 120, myFont.Height + 5, "Customer Name:", myFont)
        myFont = New Font("Arial", 10, FontStyle.Bold)
        BoxEN(ev, ev.PageBounds.Left + 175, ev.PageBounds.Top + 215, 70, myFont.Height + 5, strNo, myFont)
        BoxEN(ev, ev.PageBounds.Left + 175, ev.PageBounds.Top + 235, 400, myFont.Height + 5, strName, myFont)

        Dim mypen1 As New Pen(Color.Black)
        myFont = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawLine(mypen1, 40, ev.MarginBounds.Top + 65, 780, ev.MarginBounds.Top + 65)
        ' The columns run right to left: serial at x 680, type at 568, number at 425, date at 298
        ' and amount at 46. pd_PrintPage draws its cells at matching x positions.
        Dim myRect As Rectangle = New Rectangle(680, 260, 100, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        myRect = New Rectangle(680, 283, 100, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        BoxCenter(ev, 682, 262, 90, 19, "تسلسل", myFont)
        BoxCenter(ev, 682, 285, 90, 19, "S.N.", myFont)

        myRect = New Rectangle(568, 260, 110, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        myRect = New Rectangle(568, 283, 110, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        BoxCenter(ev, 571, 262, 100, 19, "نوع السند", myFont)
        BoxCenter(ev, 571, 285, 100, 19, "Voucher Type", myFont)


        myRect = New Rectangle(425, 260, 140, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        myRect = New Rectangle(425, 283, 140, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        BoxCenter(ev, 429, 262, 130, 19, "رقم السند", myFont)
        BoxCenter(ev, 429, 285, 130, 19, "Voucher No.", myFont)

        myRect = New Rectangle(298, 260, 123, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        myRect = New Rectangle(298, 283, 123, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        BoxCenter(ev, 300, 262, 120, 19, "تاريخ السند", myFont)
        BoxCenter(ev, 300, 285, 120, 19, "Voucher Date", myFont)

        myRect = New Rectangle(46, 260, 248, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        myRect = New Rectangle(46, 283, 248, 23)
        ev.Graphics.DrawRectangle(mypen1, myRect)
        BoxCenter(ev, 63, 262, 222, 19, "مبلغ السند", myFont)
        BoxCenter(ev, 63, 285, 222, 19, "Amount", myFont)

    End Sub

    ''' <summary>
    ''' Resetting here means each new print run starts from the first row and a zero running sum.
    ''' </summary>
    Private Sub pd_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles pd.BeginPrint
        SN = 1
        CurAmount = 0
    End Sub

    ''' <summary>
    ''' Called once per page. It draws the header, then rows from SN - 1 onward, and sets
    ''' HasMorePages to ask for another page.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        PrintPageTitles(e)
        Dim intRows As Integer = 37
        Dim LastRow As Integer = dsPrint.Tables(0).Rows.Count - 1
        ' The first row sits just below the column headings, and each row moves down 20.
        Dim curY As Integer = 310
        Dim LineAmount As Decimal
        Dim i As Integer
        ' For example, 80 rows give LastRow = 79 and 79 / 37 + 1 ≈ 3.14.
        msngPages = Convert.ToSingle(LastRow / intRows + 1)
        Dim myFont As Font = New Font("Arial", 10, FontStyle.Regular)
        If msngCurrentPage <= msngPages Then

            ' Each page draws rows SN-1 through SN-1+37, which is 38 rows, and none past the last.
            ' SN carries over between pages, so with 80 rows page one draws rows 0 to 37 and page
            ' two starts at row 38.
            For i = SN - 1 To Math.Min(SN - 1 + intRows, LastRow)
                BoxCenter(e, 682, curY, 90, 19, SN, myFont)
                If dsPrint.Tables(0).Rows(i).Item("fldType") = "REC" Then
                    BoxCenter(e, 575, curY, 90, 19, "سند قبض", myFont)
                ElseIf dsPrint.Tables(0).Rows(i).Item("fldType") = "PMT" Then
                    BoxCenter(e, 575, curY, 90, 19, "سند صرف", myFont)
                End If
                BoxCenter(e, 429, curY, 130, 19, dsPrint.Tables(0).Rows(i).Item("fldNr"), myFont)
                ' The date prints as stored, while the list view shows it in short date form.
                BoxCenter(e, 300, curY, 120, 19, dsPrint.Tables(0).Rows(i).Item("fldDate"), myFont)

                LineAmount = dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
                BoxAR(e, 63, curY, 222, 19, LineAmount.ToString("###,###,###.00"), myFont)

                CurAmount = CurAmount + dsPrint.Tables(0).Rows(i).Item("SumOffldAmount")
                curY = curY + 20
                SN = SN + 1

                myLine = myLine - 1
                ' The statement ends on the last row, whatever its amount. The totals are drawn
                ' only on that page, below it.
                If i >= LastRow Then
                    ' curY has already moved past the last row. If that row was drawn at 410, curY
                    ' is 430, the receipt total goes at 450 and the payment total at 472.
                    BoxAR(e, 630, curY + 20, 145, 19, " :اجمالي قيمة سندات القبض", myFont)
                    BoxEN(e, 40, curY + 20, 175, 19, "Receipt Vouchers Amount: ", myFont)
                    myFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 90, curY + 20, 300, 20, strCur & tRec.ToString(" ###,###,###.00"), myFont)

                    myFont = New Font("Arial", 10, FontStyle.Regular)
                    BoxAR(e, 630, curY + 42, 145, 19, " :اجمالي قيمة سندات الصرف", myFont)
                    BoxEN(e, 40, curY + 42, 175, 19, "Payment Vouchers Amount: ", myFont)
                    myFont = New Font("Arial", 10, FontStyle.Bold)
                    BoxAR(e, 320, curY + 42, 300, 20, strCur & tPmt.ToString(" ###,###,###.00"), myFont)
                    ' Resetting here, along with the Exit Sub below, skips the HasMorePages
                    ' assignment after the loop.
                    CurAmount = 0
                    e.HasMorePages = False
                    Exit Sub
                End If
            Next
            ' A full page leaves i on the next row. A customer with no vouchers has no rows, and
            ' the statement ends with the headings alone.
            e.HasMorePages = i <= LastRow
        End If
    End Sub

End Class
