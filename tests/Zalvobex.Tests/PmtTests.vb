Imports Zalvobex

Public Class PmtTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own main window.
    ''' </summary>
    Private ReadOnly main As New frmMain

    Public Sub New()
        ' The database is not seeded, so every table starts empty and the counts below start at
        ' zero.
        Db.Fresh()
        main.Show()
    End Sub

    <Fact>
    Public Sub CustomerFormAddsACustomerAndRequiresAName()
        main.mCus.PerformClick()
        Dim f As frmCustomer = main.MdiChildren.OfType(Of frmCustomer).Single()
        f.txtTel.Text = "0401"
        ' A telephone with no name is refused and writes no row.
        Assert.Equal({"اسم العميل"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblCustomer"))
        f.txtName.Text = "Huda"
        f.txtEmail.Text = "huda@example.com"
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal("0401|huda@example.com", Exec("SELECT fldTel || '|' || fldEmail FROM tblCustomer WHERE fldName = 'Huda'"))
        ' A successful save empties the name box, and the address book then lists the single
        ' customer.
        Assert.Equal("", f.txtName.Text)
        Dim book As New frmAddressBook
        book.Show()
        Assert.Equal(1, Rows(book.dgAll))
    End Sub

    Private Function OpenPmt() As frmPmt
        ' Huda is inserted before the menu opens the form, so she is the form's only customer.
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Huda')")
        main.mPmt.PerformClick()
        Return main.MdiChildren.OfType(Of frmPmt).Single()
    End Function

    <Fact>
    Public Sub SavesCashAndChequePaymentsAndPrintsThem()
        Dim f As frmPmt = OpenPmt()
        Assert.Equal("سند صرف قياسي", f.Text)
        f.txtAmount.Text = "75"
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        f.cboMethod.SelectedIndex = 1
        f.txtChq.Text = "9001"
        f.txtAmount.Text = "25.5"
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        ' 75 plus 25.5 from the two saves.
        Assert.Equal(100.5, CDbl(Exec("SELECT SUM(SumOffldAmount) FROM QPmtTotal WHERE fldName = 'Huda'")))
        ' The cheque number is stored in fldMethod of the second payment's line.
        Assert.Equal("9001", Exec("SELECT fldMethod FROM tblLine WHERE fldType = 'PMT' AND fldNr = 2"))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblRec"))
        Assert.Equal({"طباعة سند صرف قياسي"}, Modal(Sub() f.btnPrint.PerformClick()))
        ' The words follow the last saved amount, 25.5, not the first one.
        Assert.Equal(TAF.Digital(25.5, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        Assert.True(PagesDiffer(New frmRec().pd, f.pd, New Rectangle(45, 280, 175, 17)))
    End Sub

    <Fact>
    Public Sub RefusedPaymentsLeaveNoRow()
        Dim f As frmPmt = OpenPmt()
        f.txtAmount.Text = "abc"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        ' The refused save leaves tblPmt empty.
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblPmt"))
    End Sub
End Class
