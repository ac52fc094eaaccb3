Imports Zalvobex

Public Class QueryTests
    Public Sub New()
        ' Seeded data as the assertions here read it: customer 1 Ali, customer 2 Sara, receipt 1
        ' of 150 for Ali with two lines, receipt 2 of 300 for Sara, and payment 1 of 40 for Ali.
        Db.Fresh()
        Db.Seed()
    End Sub

    <Fact>
    Public Sub ReceiptQueryByCustomerShowsTotalAndPrints()
        Dim f As New frmQRec
        f.Show()
        f.btnCus.PerformClick()
        ' Going through index 1 first makes the move to index 0 a real change, so the form reacts
        ' with Ali, number 1.
        f.cboCus.SelectedIndex = 1
        f.cboCus.SelectedIndex = 0
        Assert.Equal("1", f.lblNo.Text)
        Assert.Equal(1, Rows(f.dg))
        ' Focus leaving the combo must not undo the choice before the print.
        Raise(f.cboCus, "LostFocus")
        Assert.Single(Modal(Sub() f.btnPrint.PerformClick()))
        ' The printed total is Ali's 150, held as a Decimal; myLine at -1 shows every row was
        ' printed.
        Assert.Equal(150D, Field(f, "tRec"))
        Assert.Equal(-1, CInt(Field(f, "myLine")))
    End Sub

    <Fact>
    Public Sub ReceiptQueryRefusesAReversedNumberRange()
        Dim f As New frmQRec
        f.Show()
        f.btnNumber.PerformClick()
        f.txtFrom.Text = "2"
        f.txtTo.Text = "1"
        ' A range of 2 to 1 is reversed and refused; 1 to 2 then lists both receipts, 150 plus
        ' 300.
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnNr.PerformClick()))
        f.txtFrom.Text = "1"
        f.txtTo.Text = "2"
        f.btnNr.PerformClick()
        Assert.Equal(2, Rows(f.dg))
        Assert.Contains("450.00", f.lblTotal.Text)
    End Sub

    ' A customer, a user or a month chosen with the mouse unlocks its print, whatever the focus
    ' did; the customer and user that binding shows at load do not.
    <Fact>
    Public Sub CustomerUserAndMonthPrintsFollowTheChoice()
        For Each f As Form In New Form() {New frmQRec, New frmQRecE, New frmQPmt, New frmQPmtE}
            f.Show()
            ' Finds a control by name at any depth; Single fails the test if the form has none or
            ' several.
            Dim c As Func(Of String, Control) = Function(name) f.Controls.Find(name, True).Single()
            Dim refusals As String() = {"تحديد العميل", "تحديد المستخدم", "تحديد الشهر", "Select Customer", "Select User", "Select Month"}
            ' Payment screens name their customer print btnPrintCus, and receipt screens name it
            ' btnPrint.
            Dim printCus As Button = c(If(TypeOf f Is frmQPmt Or TypeOf f Is frmQPmtE, "btnPrintCus", "btnPrint"))
            CType(c("btnCus"), Button).PerformClick()
            ' Nothing is chosen yet, so the print is refused with one of the listed strings.
            Assert.Contains(Modal(Sub() printCus.PerformClick()).Single(), refusals)
            ' Raising the event stands for a mouse choice of the item already shown.
            Raise(c("cboCus"), "SelectedIndexChanged")
            Dim titles As List(Of String) = Modal(Sub() printCus.PerformClick())
            ' A name typed into the combo is no customer: the print is titled with the customer it
            ' lists.
            CType(c("cboCus"), ComboBox).SelectedIndex = 1
            ' This text is typed over the choice of index 1, Sara.
            c("cboCus").Text = "Zed"
            Modal(Sub() printCus.PerformClick())
            Assert.Equal("Sara", Field(f, "strName"))
            CType(c("btnUser"), Button).PerformClick()
            Assert.Contains(Modal(Sub() CType(c("btnPrintU"), Button).PerformClick()).Single(), refusals)
            Raise(c("cboUser"), "SelectedIndexChanged")
            titles.AddRange(Modal(Sub() CType(c("btnPrintU"), Button).PerformClick()))
            CType(c("btnDate"), Button).PerformClick()
            Raise(c("cboMonth"), "SelectedIndexChanged")
            ' frmQRecE names its month print btnM, and the other three screens name it btnPrintM.
            titles.AddRange(Modal(Sub() CType(c(If(TypeOf f Is frmQRecE, "btnM", "btnPrintM")), Button).PerformClick()))
            ' Except keeps only distinct values, so a count of three means the customer, user and
            ' month prints each gave a title of its own that is not a refusal.
            Assert.Equal(3, titles.Except(refusals).Count())
        Next
    End Sub

    ' 40 more receipts and payments for Ali, each of its own number's amount, and a last one of
    ' nothing: every statement of the four query screens runs over two pages, and each row prints
    ' once (myLine counts them down to -1), the last too; the serial starts again for the next
    ' rendering, a print from the preview.
    <Fact>
    Public Sub LongStatementsPrintEachRowOnceAcrossPages()
        Dim d As String = Today.ToString("yyyy-MM-dd")
        ' n runs from 4 to 44, giving 41 receipts numbered 4 to 44 and 41 payments numbered 2 to
        ' 42, all for customer 1; n Mod 44 gives amounts of 4 to 43 and 0 for the last.
        For n As Integer = 4 To 44
            Exec("INSERT INTO tblRec VALUES (?, ?, 1, 'Admin ')", n, d)
            Exec("INSERT INTO tblPmt VALUES (?, ?, 1, 'Admin ')", n - 2, d)
            Exec("INSERT INTO tblLine VALUES (?, 'REC', ?, 'Cash', '', '', ''), (?, 'PMT', ?, 'Cash', '', '', '')", n, n Mod 44, n - 2, n Mod 44)
        Next
        For Each f As Form In New Form() {New frmQRec, New frmQRecE, New frmQPmt, New frmQPmtE}
            f.Show()
            Dim c As Func(Of String, Control) = Function(name) f.Controls.Find(name, True).Single()
            ' Each print must give one string, leave myLine at -1 and set SN back to 1.
            Dim print As Action(Of String) = Sub(name)
                                                 Assert.Single(Modal(Sub() CType(c(name), Button).PerformClick()))
                                                 Assert.Equal(-1, CInt(Field(f, "myLine")))
                                                 Assert.Equal(1, CInt(Field(f, "SN")))
                                             End Sub
            ' Or, unlike OrElse, evaluates both TypeOf tests; the result is the same here.
            Dim pmt As Boolean = TypeOf f Is frmQPmt Or TypeOf f Is frmQPmtE
            CType(c("btnCus"), Button).PerformClick()
            Raise(c("cboCus"), "SelectedIndexChanged")
            print(If(pmt, "btnPrintCus", "btnPrint"))
            CType(c("btnUser"), Button).PerformClick()
            Raise(c("cboUser"), "SelectedIndexChanged")
            print("btnPrintU")
            CType(c("btnDate"), Button).PerformClick()
            ' The inserted rows carry today's date, so the current month holds them.
            CType(c("cboMonth"), ComboBox).SelectedIndex = Today.Month - 1
            print(If(TypeOf f Is frmQRecE, "btnM", "btnPrintM"))
            CType(c("btnNumber"), Button).PerformClick()
            c("txtFrom").Text = "1"
            ' The range 1 to 50 covers every receipt and payment number inserted.
            c("txtTo").Text = "50"
            CType(c("btnNr"), Button).PerformClick()
            print(If(TypeOf f Is frmQRecE, "btnNrPrint", "btnPrintNr"))
        Next
    End Sub

    <Fact>
    Public Sub EnglishReceiptQueryByMonthTotalsTheMonth()
        Dim f As New frmQRecE
        f.Show()
        f.btnDate.PerformClick()
        ' Both seeded receipts fall in this month: two rows, 150 plus 300.
        f.cboMonth.SelectedIndex = Today.Month - 1
        Assert.Equal(2, Rows(f.dg))
        Assert.Contains("450.00", f.lblTotal.Text)
        ' The print must still work after focus leaves the month box.
        Raise(f.cboMonth, "LostFocus")
        Assert.Single(Modal(Sub() f.btnM.PerformClick()))
    End Sub

    <Fact>
    Public Sub PaymentQueryByNumberPrints()
        Dim f As New frmQPmt
        f.Show()
        f.btnNumber.PerformClick()
        f.txtFrom.Text = "1"
        f.txtTo.Text = "1"
        f.btnNr.PerformClick()
        Assert.Equal(1, Rows(f.dg))
        ' Payment 1 holds the 40.
        Assert.Contains("40.00", f.lblTotal.Text)
        Assert.Single(Modal(Sub() f.btnPrintNr.PerformClick()))
    End Sub

    <Fact>
    Public Sub EnglishPaymentQueryByUserFindsTheUsersVouchers()
        Dim f As New frmQPmtE
        f.Show()
        f.btnUser.PerformClick()
        ' Selecting the user already shown lists that user's one payment.
        Raise(f.cboUser, "SelectedIndexChanged")
        Assert.Equal(1, Rows(f.dg))
        Raise(f.cboUser, "LostFocus")
        Assert.Single(Modal(Sub() f.btnPrintU.PerformClick()))
    End Sub

    <Fact>
    Public Sub QuickSearchFindsAReceiptShowsItsLinesAndPrintsItInWords()
        Dim f As New frmQuickSearch
        f.Show()
        f.txtFind.Text = "2"
        f.btnRec.PerformClick()
        ' Receipt 2 is Sara's.
        Assert.Equal("Sara", f.lblName.Text)
        Assert.Equal({"تفاصيل سند قبض رقم 2"}, Modal(Sub() f.btnDetailsRec.PerformClick()))
        Assert.Equal({"طباعة سند قبض قياسي"}, Modal(Sub() f.btnPrintRec.PerformClick()))
        ' The words are those of 300, the receipt that was found.
        Assert.Equal(TAF.Digital(300, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        ' The print is of the voucher found, whatever the box holds since.
        f.txtFind.Text = "1"
        Assert.Equal({"طباعة سند قبض قياسي"}, Modal(Sub() f.btnPrintRec.PerformClick()))
        Assert.Equal(TAF.Digital(300, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        ' Searching again loads receipt 1, whose two lines get the multi-line print and 150 in
        ' words.
        f.btnRec.PerformClick()
        Assert.Equal({"طباعة سند قبض متعدد"}, Modal(Sub() f.btnPrintRec.PerformClick()))
        Assert.Equal(TAF.Digital(150, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        ' A payment is made out to the payee, where a receipt reads received from.
        Assert.True(PagesDiffer(f.pdS, f.pdSP, New Rectangle(45, 280, 175, 17)))
    End Sub

    ' A voucher of a million and more keeps its cents on every screen that shows it and in words.
    <Fact>
    Public Sub LargeAmountsKeepTheirCents()
        Dim d As String = Today.ToString("yyyy-MM-dd")
        ' Receipt 4 and payment 2 are for customer 2, each with one line of 1234567.89.
        Exec("INSERT INTO tblRec VALUES (4, ?, 2, 'Admin ')", d)
        Exec("INSERT INTO tblPmt VALUES (2, ?, 2, 'Admin ')", d)
        Exec("INSERT INTO tblLine VALUES (4, 'REC', 1234567.89, 'Cash', '', '', ''), (2, 'PMT', 1234567.89, 'Cash', '', '', '')")
        Dim q As New frmQuickSearch
        q.Show()
        q.txtFind.Text = "4"
        q.btnRec.PerformClick()
        ' The amount shows grouped in thousands and keeps its two decimals.
        Assert.Contains("1,234,567.89", q.lblAmount.Text)
        Modal(Sub() q.btnPrintRec.PerformClick())
        Assert.Equal(TAF.Digital(1234567.89D, "درهم", "دراهم", "فلس", "فلوس"), Field(q, "Words"))
        Dim qe As New frmQuickSearchE
        qe.Show()
        qe.rbPmt.Checked = True
        qe.txtFind.Text = "2"
        qe.btnPmt.PerformClick()
        Assert.Contains("1,234,567.89", qe.lblAmount.Text)
        Dim dr As New frmQDetailedE
        dr.Show()
        ' Customer 2 and her second receipt, the new number 4.
        dr.cboName.SelectedIndex = 1
        dr.cboRec.SelectedIndex = 1
        Assert.Contains("1,234,567.89", dr.lblTotal.Text)
        Dim dp As New frmQDetailedPmtE
        dp.Show()
        dp.cboName.SelectedIndex = 1
        Assert.Contains("1,234,567.89", dp.lblTotal.Text)
        Dim l As New frmListAll
        l.Show()
        Assert.Contains("1,234,567.89", l.lvRec.Items(0).SubItems(2).Text)
        Dim p As New frmQPmt
        p.Show()
        ' Customer 2, whose only payment is the new one.
        p.cboCus.SelectedIndex = 1
        Assert.Contains("1,234,567.89", p.lblTotal.Text)
    End Sub

    <Fact>
    Public Sub QuickSearchBlinksForAnUnknownNumber()
        Dim f As New frmQuickSearchE
        f.Show()
        f.txtFind.Text = "99"
        f.btnRec.PerformClick()
        ' An unknown number starts Timer1 and leaves the number label empty.
        Assert.True(f.Timer1.Enabled)
        Assert.Equal("", f.lblNo.Text)
        f.txtFind.Text = "1"
        f.rbPmt.Checked = True
        f.btnPmt.PerformClick()
        ' A payment that is found stops the timer.
        Assert.False(f.Timer1.Enabled)
        Assert.Equal("Ali", f.lblName.Text)
        ' The box changes to an unknown number without a new search, and the print is still of
        ' payment 1's 40.
        f.txtFind.Text = "99"
        Assert.Single(Modal(Sub() f.btnPrintPmt.PerformClick()))
        Assert.Equal(TAF.Digital(40, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        Assert.True(PagesDiffer(f.pdS, f.pdSP, New Rectangle(45, 280, 175, 17)))
    End Sub

    ' A last voucher of nothing still prints, and a customer with no vouchers prints an empty
    ' statement.
    <Fact>
    Public Sub StatementTotalsReceiptsAndPayments()
        ' Adds a second payment of 0 for Ali and a customer, Zed, who has no vouchers.
        Exec("INSERT INTO tblPmt VALUES (2, ?, 1, 'Admin ')", Today.ToString("yyyy-MM-dd"))
        Exec("INSERT INTO tblLine VALUES (2, 'PMT', 0, 'Cash', '', '', '')")
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Zed')")
        Dim f As New frmAccE
        f.Show()
        f.Button1.PerformClick()
        ' Four rows, and the payment of 0 leaves the payment total at 40.
        Assert.Equal(4, f.lvRec.Items.Count)
        Assert.Contains("220.00", f.lblTRec.Text)
        Assert.Contains("40.00", f.lblTPmt.Text)
        Assert.Single(Modal(Sub() f.btnPrint.PerformClick()))
        Assert.Equal(40D, Field(f, "tPmt"))
        Assert.Equal(-1, CInt(Field(f, "myLine")))
        ' Index 2 is Zed, and his empty statement still prints once.
        f.cboName.SelectedIndex = 2
        Assert.Single(Modal(Sub() f.btnPrint.PerformClick()))
        Dim a As New frmAcc
        a.Show()
        ' frmAcc prints for the customer shown at load, without any choice being made.
        Assert.Single(Modal(Sub() a.btnPrint.PerformClick()))
        Assert.Equal(-1, CInt(Field(a, "myLine")))
        a.cboName.SelectedIndex = 2
        Assert.Single(Modal(Sub() a.btnPrint.PerformClick()))
        Assert.Equal(-1, CInt(Field(a, "myLine")))
    End Sub

    <Fact>
    Public Sub ArabicStatementPrints()
        Dim f As New frmAcc
        f.Show()
        ' Index 1 is Sara, number 2, who has one voucher.
        f.cboName.SelectedIndex = 1
        Assert.Equal("2", f.lblNo.Text)
        f.Button1.PerformClick()
        Assert.Single(f.lvRec.Items)
        Assert.Single(Modal(Sub() f.btnPrint.PerformClick()))
    End Sub

    <Fact>
    Public Sub AddressBookSearchesByNameAndTelephone()
        Dim f As New frmAddressBook
        f.Show()
        Assert.Equal(2, Rows(f.dgAll))
        ' "Sa" matches only Sara, "05" matches one telephone, and "X" in the English book matches
        ' no one.
        f.txtName.Text = "Sa"
        Assert.Equal(1, Rows(f.dgName))
        f.txtTel.Text = "05"
        Assert.Equal(1, Rows(f.dgTel))
        Dim en As New frmAddressBookE
        en.Show()
        en.txtName.Text = "X"
        Assert.Equal(0, Rows(en.dgName))
    End Sub

    <Fact>
    Public Sub ArchiveShowsTheChosenYear()
        Dim f As New frmArchive
        f.Show()
        Assert.Equal(2, Rows(f.dg))
        ' The default year lists both receipts; index 1 keeps only one, whose column 2 holds Ali.
        f.cboYearR.SelectedIndex = 1
        Assert.Equal(1, Rows(f.dg))
        Assert.Equal("Ali", f.dg(0, 2))
        Dim en As New frmArchiveE
        en.Show()
        en.cboYearP.SelectedIndex = 0
        Assert.Equal(1, Rows(en.dgP))
        Assert.Equal("Ali", en.dgP(0, 2))
    End Sub

    <Fact>
    Public Sub ListAllNamesEachVouchersCustomer()
        Dim f As New frmListAll
        f.Show()
        Assert.Equal(4, f.lvRec.Items.Count)
        ' The names are sorted before comparing, so the list's own order does not matter.
        Assert.Equal({"Ali", "Ali", "Ali", "Sara"}, f.lvRec.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub DetailedQueriesShowAVouchersLines()
        Dim f As New frmQDetailedE
        f.Show()
        ' Sara has one line of 300.
        f.cboName.SelectedIndex = 1
        Assert.Equal(1, Rows(f.dg))
        Assert.Contains("300.00", f.lblTotal.Text)
        ' Ali has two receipts in cboRec; the first, number 1, is chosen and shows its two lines.
        f.cboName.SelectedIndex = 0
        Assert.Equal(2, f.cboRec.Items.Count)
        Assert.Equal("1", f.cboRec.Text)
        Assert.Equal(2, Rows(f.dg))
        Assert.NotEqual("", f.lblDate.Text)
        ' A second payment of 60 for Ali.
        Exec("INSERT INTO tblPmt VALUES (2, ?, 1, 'Admin ')", Today.ToString("yyyy-MM-dd"))
        Exec("INSERT INTO tblLine VALUES (2, 'PMT', 60, 'Cash', '', '', 'fee')")
        Dim p As New frmQDetailedPmtE
        p.Show()
        p.cboName.SelectedIndex = 1
        ' Sara's payments must not include Ali's 40.
        Assert.DoesNotContain("40.00", p.lblTotal.Text)
        p.cboName.SelectedIndex = 0
        ' Ali's first payment is chosen, with its one line of 40 rather than the new 60.
        Assert.Equal("1", p.cboPmt.Text)
        Assert.Equal(1, Rows(p.dg))
        Assert.Contains("40.00", p.lblTotal.Text)
    End Sub
End Class

Public Class CalcTests
    <Fact>
    Public Sub SplitsAnAmountIntoDatedInstalments()
        Dim f As New frmCalc
        f.Show()
        f.txtAmount.Text = "1200"
        ' A first run with index 2 fills the fourth amount, so the second run must clear it.
        f.cboPmt.SelectedIndex = 2
        f.btnCount.PerformClick()
        f.cboPmt.SelectedIndex = 1
        ' Index 1 on 1200 gives three instalments of 400 each; counting from a January 31 start,
        ' the third date lands on September 30, the last day of a 30-day month.
        f.dtpDate.Value = New Date(2026, 1, 31)
        f.btnCount.PerformClick()
        Assert.Equal("400.00", f.lblAmt3.Text)
        Assert.Equal("", f.lblAmt4.Text)
        Assert.Equal(New Date(2026, 9, 30).ToShortDateString, f.lblDate3.Text)
    End Sub

    <Fact>
    Public Sub RefusesAnEmptyOrNonNumericAmount()
        Dim f As New frmCalcE
        f.Show()
        ' An empty amount and a non-numeric one each give one refusal and fill no amounts.
        f.txtAmount.Text = ""
        Assert.Single(Modal(Sub() f.btnCount.PerformClick()))
        f.txtAmount.Text = "abc"
        Assert.Single(Modal(Sub() f.btnCount.PerformClick()))
        Assert.Equal("", f.lblAmt1.Text)
        f.txtAmount.Text = "1000"
        f.cboPmt.SelectedIndex = 2
        f.btnCount.PerformClick()
        ' Index 2 splits 1000 into four instalments of 250.
        Assert.Equal("250.00", f.lblAmt4.Text)
    End Sub
End Class
