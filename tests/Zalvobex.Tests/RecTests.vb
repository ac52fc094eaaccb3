Imports Zalvobex

Public Class RecTests
    Public Sub New()
        ' The database is not seeded, so the only customers are those each test adds.
        Db.Fresh()
    End Sub

    ''' <summary>
    ''' Opens the receipt form as an MDI child from a new main window's menu.
    ''' </summary>
    Private Shared Function Open() As frmRec
        Dim main As New frmMain
        main.Show()
        main.mRec.PerformClick()
        Return main.MdiChildren.OfType(Of frmRec).Single()
    End Function

    ' Adds a customer through the form's panel and chooses it.
    Private Shared Sub AddCustomer(ByVal f As frmRec, ByVal name As String)
        ' btnFind opens the customer panel, and btnUpdateCus saves the new customer and chooses
        ' it.
        f.btnFind.PerformClick()
        f.txtName.Text = name
        f.txtTel.Text = "0501"
        f.btnUpdateCus.PerformClick()
    End Sub

    Private Shared Sub Save(ByVal f As frmRec)
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
    End Sub

    <Fact>
    Public Sub SavesCashAndChequeReceiptsAndShowsThemAgain()
        Dim f As frmRec = Open()
        AddCustomer(f, "Omar")
        ' A cash receipt first, then a cheque receipt of 100 for the same customer.
        f.txtAmount.Text = "250.5"
        f.txtFor.Text = "rent"
        Save(f)
        f.cboMethod.SelectedIndex = 1
        f.txtChq.Text = "5566"
        f.txtChqDate.Text = "2026-12-31"
        f.txtBank.Text = "ENBD"
        f.txtAmount.Text = "100"
        Save(f)
        ' 250.5 plus 100 for Omar under the user 'Admin '.
        Assert.Equal(350.5, CDbl(Exec("SELECT SUM(SumOffldAmount) FROM QRecTotal WHERE fldName = 'Omar' AND fldUser = 'Admin '")))
        Assert.Equal("5566", Exec("SELECT fldMethod FROM tblLine WHERE fldNr = 2"))
        Assert.Equal(2, f.cboRec.Items.Count)
        ' Choosing the first saved receipt loads its amount, its purpose and its cash method back.
        f.cboRec.SelectedIndex = 0
        Assert.Equal("250.5", f.txtAmount.Text)
        Assert.Equal("rent", f.txtFor.Text)
        Assert.Equal(0, f.cboMethod.SelectedIndex)
    End Sub

    <Fact>
    Public Sub PrintsTheSavedVoucherWithTheAmountInWords()
        Dim f As frmRec = Open()
        AddCustomer(f, "Omar")
        f.txtAmount.Text = "1250.75"
        ' Before any save, the print is refused.
        Assert.Equal({"طباعة"}, Modal(Sub() f.btnPrint.PerformClick()))
        Save(f)
        Assert.Equal({"طباعة سند قبض قياسي"}, Modal(Sub() f.btnPrint.PerformClick()))
        ' The words must match TAF.Digital for 1250.75 with the dirham and fils names.
        Assert.Equal(TAF.Digital(1250.75, "درهم", "دراهم", "فلس", "فلوس"), Field(f, "Words"))
        ' Three to ten whole dirhams take the plural.
        f.txtAmount.Text = "5"
        ' The voucher is saved first, so the print is of the 5.
        Save(f)
        Modal(Sub() f.btnPrint.PerformClick())
        Assert.Equal("خمسة دراهم فقط لاغير ", Field(f, "Words"))
    End Sub

    <Fact>
    Public Sub CustomerPanelAddsRefreshesAndCloses()
        Dim f As frmRec = Open()
        f.btnFind.PerformClick()
        Assert.True(f.gbCustomer.Visible)
        ' An empty name is refused.
        Assert.Equal({"اسم العميل"}, Modal(Sub() f.btnUpdateCus.PerformClick()))
        AddCustomer(f, "Omar")
        ' The new customer is chosen and gets number 1.
        Assert.Equal("Omar", f.cboName.Text)
        Assert.Equal("1", f.lblNo.Text)
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Zaid')")
        ' Refresh picks up Zaid, who was added outside the form.
        f.btnRefresh.PerformClick()
        Assert.Equal(2, f.cboName.Items.Count)
        f.btnCloseCus.PerformClick()
        Assert.False(f.gbCustomer.Visible)
    End Sub

    <Fact>
    Public Sub RefusedSavesLeaveNoRow()
        Dim f As frmRec = Open()
        ' Refused in turn: no customer, an empty amount, a non-numeric amount and a date with
        ' month 13; none of them leaves a row.
        f.txtAmount.Text = "10"
        Assert.Equal({"تحديد العميل"}, Modal(Sub() f.btnSave.PerformClick()))
        AddCustomer(f, "Omar")
        f.txtAmount.Text = ""
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        f.txtAmount.Text = "ten"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        f.txtAmount.Text = "10"
        f.txtDate.Text = "2026-13-45"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblRec"))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblLine"))
    End Sub

    <Fact>
    Public Sub TheComboOrARowClickedInThePanelsGridChoosesTheCustomerForANewVoucher()
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Omar'), ('Zaid'), ('Amal')")
        Dim f As frmRec = Open()
        ' Chosen before the panel, and so its grid, was ever shown.
        f.cboName.SelectedIndex = 1
        ' Index 1 is customer 1, Omar, as the final fldCus list shows.
        f.txtAmount.Text = "80"
        Save(f)
        f.btnFind.PerformClick()
        ' Row 2 of the grid is Zaid, number 2; choosing him this way clears the voucher number, so
        ' the print is refused.
        f.dgCus.CurrentCell = New DataGridCell(2, 1)
        Assert.Equal("Zaid", f.cboName.Text)
        Assert.Equal("2", f.lblNo.Text)
        Assert.Equal("", f.cboRec.Text)
        Assert.Equal({"طباعة"}, Modal(Sub() f.btnPrint.PerformClick()))
        ' Sorted by number, as a click on the column's header sorts it: Omar, Zaid, Amal.
        CType(f.dgCus.DataSource, DataTable).DefaultView.Sort = "fldCus"
        ' Row 0 is now Omar, number 1, with his one receipt; row 2 is Amal, number 3, and the next
        ' save records her.
        f.dgCus.CurrentCell = New DataGridCell(0, 1)
        Assert.Equal("1", f.lblNo.Text)
        Assert.Equal(1, f.cboRec.Items.Count)
        f.dgCus.CurrentCell = New DataGridCell(2, 1)
        Save(f)
        Assert.Equal("1,3", Exec("SELECT group_concat(fldCus) FROM tblRec"))
    End Sub

    <Fact>
    Public Sub CaptionsLightWhileTheirBoxHasTheFocus()
        Dim f As frmRec = Open()
        ' A caption lights while its box has the focus and returns to Lavender when the focus
        ' leaves; the next box's caption then lights in turn.
        Raise(f.txtAmount, "GotFocus")
        Assert.Equal(Color.LightSteelBlue, f.lblAmount.BackColor)
        Raise(f.txtAmount, "LostFocus")
        Raise(f.cboRec, "GotFocus")
        Assert.Equal(Color.Lavender, f.lblAmount.BackColor)
        Assert.Equal(Color.LightSteelBlue, f.lblRec.BackColor)
    End Sub
End Class
