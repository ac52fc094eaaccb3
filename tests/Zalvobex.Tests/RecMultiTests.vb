Imports Zalvobex

Public Class RecMultiTests
    Private ReadOnly f As frmRecMulti

    Public Sub New()
        Db.Fresh()
        ' Fresh tables holding two customers, numbered 1 and 2.
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Ali'), ('Sara')")
        Dim main As New frmMain
        main.Show()
        main.mRecMulti.PerformClick()
        f = main.MdiChildren.OfType(Of frmRecMulti).Single()
        ' Index 1, Sara, is stored as fldCus 2 in the saved row.
        f.cboName.SelectedIndex = 1
    End Sub

    <Fact>
    Public Sub SavesAReceiptWithItsLinesAndPrintsIt()
        ' The columns are amount, method, cheque date, bank and purpose; 100 plus 250.5 plus 49.5
        ' makes the 400.00 total.
        f.dtLines.Rows.Add("100", "نقدا", "", "", "rent")
        f.dtLines.Rows.Add("250.5", "3344", "2027-01-10", "ADCB", "goods")
        f.dtLines.Rows.Add("49.5", "نقدا", "", "", "fees")
        Assert.Equal("AED 400.00", f.lblTotal.Text)
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal("1|2|Admin ", Exec("SELECT fldRec || '|' || fldCus || '|' || fldUser FROM tblRec"))
        Assert.Equal(400.0, Exec("SELECT SumOffldAmount FROM QRecTotal WHERE fldRec = 1"))
        ' The cheque line's number is stored in fldMethod and its bank in fldBank.
        Assert.Equal("3344|ADCB", Exec("SELECT fldMethod || '|' || fldBank FROM QRecDetail WHERE fldNr = 1 AND fldAmount = 250.5"))
        Assert.Equal("1", f.lblRec.Text)
        Assert.Equal({"طباعة سند قبض متعدد"}, Modal(Sub() f.btnPrint.PerformClick()))
    End Sub

    <Fact>
    Public Sub TheFirstAmountTypedIntoTheNewRowIsKept()
        ' On the fresh form, then on the first line after a save.
        For Each amount As String In {"1500", "200"}
            ' Entering the grid, typing the amount and then the method, and leaving stands for
            ' keyboard entry; each save must keep the first amount typed.
            Raise(f.dg, "Enter")
            TypeInCell(f.dg, amount)
            TypeInCell(f.dg, "cash")
            Raise(f.dg, "Leave")
            Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        Next
        ' One line per save, each with its own amount.
        Assert.Equal("1500.0|200.0", Exec("SELECT group_concat(fldAmount, '|') FROM tblLine"))
    End Sub

    <Fact>
    Public Sub RefusesNoLineAndANonNumericAmount()
        ' A receipt with no lines at all gets its own refusal.
        Assert.Equal({"سطور السند"}, Modal(Sub() f.btnSave.PerformClick()))
        f.dtLines.Rows.Add("100")
        f.dtLines.Rows.Add("ten")
        ' The non-numeric line adds nothing to the total but still blocks the save.
        Assert.Equal("AED 100.00", f.lblTotal.Text)
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        f.dtLines.Rows(1)(0) = "5"
        ' The amount is now valid, so only the date refuses this save.
        f.txtDate.Text = "30/12/2026"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        ' Nothing was saved, so printing gets the plain refusal and both tables stay empty.
        Assert.Equal({"طباعة"}, Modal(Sub() f.btnPrint.PerformClick()))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblRec"))
        Assert.Equal(0L, Exec("SELECT COUNT(*) FROM tblLine"))
    End Sub
End Class
