Imports Zalvobex

Public Class EditTests
    ''' <summary>
    ''' The database is rebuilt and seeded before every test, and the shared isSaved flag is
    ''' cleared, so a test's check of isSaved sees only its own save.
    ''' </summary>
    Public Sub New()
        Db.Fresh()
        Db.Seed()
        isSaved = False
    End Sub

    ''' <summary>
    ''' Returns frmEditRecA rather than a new form, so every call hands back the one editor that the
    ''' button shows; ASharedEditorReopensWithFreshData relies on that with Assert.Same.
    ''' </summary>
    Private Shared Function OpenArabic() As frmEditRec
        Dim main As New frmInterfaceA
        main.Show()
        main.btnEditRec.PerformClick()
        Return frmEditRecA
    End Function

    <Fact>
    Public Sub ArabicEditorChangesAReceiptsCustomerAndAmount()
        Dim f As frmEditRec = OpenArabic()
        ' Seeded receipt 2 belongs to Sara and has a single line of 300.
        f.txtNo.Text = "2"
        f.btnFind.PerformClick()
        Assert.Equal("Sara", f.cboName.Text)
        Assert.Equal("300", f.dtLines.Rows(0)(0))
        ' Index 0 is customer number 1, which the stored fldCus then shows.
        f.cboName.SelectedIndex = 0
        f.dtLines.Rows(0)(0) = "350"
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.True(isSaved)
        ' The sum comes back as a real, hence 350.0 and not 350.
        Assert.Equal("1|350.0", Exec("SELECT fldCus || '|' || SumOffldAmount FROM QRecTotal WHERE fldRec = 2"))
        ' Still one line: the edit rewrites receipt 2's line instead of adding a second one.
        Assert.Equal(1L, Exec("SELECT COUNT(*) FROM tblLine WHERE fldNr = 2 AND fldType = 'REC'"))
    End Sub

    <Fact>
    Public Sub ASharedEditorReopensWithFreshData()
        Dim f As frmEditRec = OpenArabic()
        f.txtNo.Text = "1"
        f.btnFind.PerformClick()
        Assert.Equal(2, f.dtLines.Rows.Count)
        ' Closing hides the editor rather than disposing it, so it can be shown again.
        f.btnClose.PerformClick()
        Assert.False(f.IsDisposed)
        ' Zaid is added while the editor is hidden, so the three names after reopening (two seeded
        ' plus Zaid) prove the reopen reloads the customers as well as clearing the number and the
        ' lines.
        Exec("INSERT INTO tblCustomer (fldName) VALUES ('Zaid')")
        Assert.Same(f, OpenArabic())
        Assert.True(f.Visible)
        Assert.Equal("", f.txtNo.Text)
        Assert.Equal(0, f.dtLines.Rows.Count)
        Assert.Equal(3, f.cboName.Items.Count)
    End Sub

    <Fact>
    Public Sub AFindShowsOnlyTheStoredLinesWhateverWasTyped()
        Dim f As frmEditRec = OpenArabic()
        ' The first pass finds receipt 2 straight after typing over receipt 1; the second pass
        ' closes and reopens between the two; either way the typed 777 must neither show under
        ' receipt 2 nor be saved.
        For Each reopen As Boolean In {False, True}
            f.txtNo.Text = "1"
            f.btnFind.PerformClick()
            f.dg.CurrentCell = New DataGridCell(0, 0)
            TypeInCell(f.dg, "777")
            ' In a single-line If, the statements after the colon also belong to Then, so both the
            ' close and the reopen happen only on the second pass.
            If reopen Then f.btnClose.PerformClick() : OpenArabic()
            f.txtNo.Text = "2"
            f.btnFind.PerformClick()
            Assert.Equal("300", f.dtLines.Rows(0)(0))
        Next
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal(300.0, Exec("SELECT SumOffldAmount FROM QRecTotal WHERE fldRec = 2"))
    End Sub

    <Fact>
    Public Sub ALineAddedAtTheEndKeepsTheFirstValueTyped()
        Dim f As frmEditRec = OpenArabic()
        f.txtNo.Text = "2"
        f.btnFind.PerformClick()
        ' The new row, left and entered again.
        f.dg.CurrentCell = New DataGridCell(1, 0)
        ' The new row is left and entered before anything is typed; the first value typed after
        ' that, 66, must still reach the save.
        Raise(f.dg, "Leave")
        Raise(f.dg, "Enter")
        TypeInCell(f.dg, "66")
        TypeInCell(f.dg, "cash")
        Raise(f.dg, "Leave")
        Assert.Equal({"حفظ"}, Modal(Sub() f.btnSave.PerformClick()))
        ' 300 from the stored line plus the 66 of the new one.
        Assert.Equal(366.0, Exec("SELECT SumOffldAmount FROM QRecTotal WHERE fldRec = 2"))
    End Sub

    <Fact>
    Public Sub RefusesAnUnknownNumberAndANonNumericAmount()
        Dim f As frmEditRec = OpenArabic()
        f.txtNo.Text = "99"
        ' Number 99 is not seeded, and Save gives the same refusal as Find because no receipt is
        ' loaded.
        Assert.Equal({"رقم السند"}, Modal(Sub() f.btnFind.PerformClick()))
        Assert.Equal({"رقم السند"}, Modal(Sub() f.btnSave.PerformClick()))
        f.txtNo.Text = "2"
        f.btnFind.PerformClick()
        f.dtLines.Rows(0)(0) = "lots"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        f.dtLines.Rows(0)(0) = "310"
        ' The amount is valid again, so only the impossible February 30 is refused here.
        f.txtDate.Text = "2026-02-30"
        Assert.Equal({"خطأ"}, Modal(Sub() f.btnSave.PerformClick()))
        ' Neither refusal saved anything: the flag stays down and the total keeps its seeded 300.
        Assert.False(isSaved)
        Assert.Equal(300.0, Exec("SELECT SumOffldAmount FROM QRecTotal WHERE fldRec = 2"))
    End Sub

    <Fact>
    Public Sub EnglishEditorChangesAPayment()
        Dim main As New frmInterfaceE
        main.Show()
        main.btnEditPmt.PerformClick()
        ' The English payment editor is the same frmEditRec class, told apart by its caption.
        Dim f As frmEditRec = frmEditPmtEn
        Assert.Equal("Edit Payment Voucher", f.Text)
        f.txtNo.Text = "1"
        f.btnFind.PerformClick()
        f.dtLines.Rows(0)(0) = "45"
        ' Index 1 is customer number 2, as the stored fldCus shows.
        f.cboName.SelectedIndex = 1
        Assert.Equal({"Save"}, Modal(Sub() f.btnSave.PerformClick()))
        Assert.Equal("2|45.0", Exec("SELECT fldCus || '|' || SumOffldAmount FROM QPmtTotal WHERE fldPmt = 1"))
        ' Receipt 2 keeps its 300: editing a payment touches only that payment's PMT lines in the
        ' shared tblLine.
        Assert.Equal(300.0, Exec("SELECT SumOffldAmount FROM QRecTotal WHERE fldRec = 2"))
    End Sub
End Class
