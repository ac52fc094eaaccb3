Imports Zalvobex

Public Class StartTests
    <Fact>
    Public Sub SplashSetsTheConnectionToTheSeededDatabase()
        Db.Fresh()
        Assert.Equal("Admin ", strUser)
        Assert.Equal("AED", strCur)
        Assert.Equal("مؤسسة المثال للبرمجيات", Exec("SELECT fldNameA FROM tblCo"))
    End Sub

    ''' <summary>
    ''' Passes only if, after the click, Opened can find a form of type T; it does not check that
    ''' this click created that form.
    ''' </summary>
    Private Shared Sub Opens(Of T As Form)(ByVal b As Button)
        b.PerformClick()
        Assert.NotNull(Opened(Of T)())
    End Sub

    <Fact>
    Public Sub ArabicMainWindowOpensEveryScreen()
        Db.Fresh()
        Dim f As New frmInterfaceA
        f.Show()
        Opens(Of frmMain)(f.btnMain)
        Opens(Of frmQRec)(f.btnQRec)
        Opens(Of frmQPmt)(f.btnQPmt)
        Opens(Of frmQuickSearch)(f.btnQuickSearch)
        Opens(Of frmAcc)(f.btnAcc)
        Opens(Of frmListAll)(f.btnListAll)
        Opens(Of frmAddressBook)(f.btnAddressBook)
        Opens(Of frmArchive)(f.btnArchive)
        Opens(Of frmCalc)(f.btnCalc)
        Opens(Of frmEditRec)(f.btnEditRec)
        Opens(Of frmEditPmt)(f.btnEditPmt)
        Opens(Of frmActivate)(f.btnActivate)
        ' The Arabic window's last button switches to the English main window, whose own screens
        ' are covered by the next test.
        Opens(Of frmInterfaceE)(f.btnEnglish)
    End Sub

    <Fact>
    Public Sub EnglishMainWindowOpensEveryScreen()
        Db.Fresh()
        Dim f As New frmInterfaceE
        f.Show()
        Opens(Of frmQRecE)(f.btnQRec)
        Opens(Of frmQPmtE)(f.btnQPmt)
        Opens(Of frmQuickSearchE)(f.btnQuickSearch)
        Opens(Of frmAccE)(f.btnAcc)
        Opens(Of frmAddressBookE)(f.btnAddressBook)
        Opens(Of frmArchiveE)(f.btnArchive)
        Opens(Of frmCalcE)(f.btnCalc)
        Opens(Of frmQDetailedE)(f.btnQDetailed)
        Opens(Of frmQDetailedPmtE)(f.btnQDetailedPmt)
        Opens(Of frmEditRecE)(f.btnEditRec)
        Opens(Of frmEditPmtE)(f.btnEditPmt)
        Opens(Of frmActivateE)(f.btnActivate)
    End Sub

    <Fact>
    Public Sub DataEntryMenusOpenChildWindowsAndToggle()
        Db.Fresh()
        Dim f As New frmMain
        f.Show()
        ' Items and kinds are parallel arrays: the menu item at index i must leave the form type
        ' at index i as the newest MDI child. For example, mRecMulti at index 2 pairs with
        ' frmRecMulti, and mCalcPmt pairs with frmCalc.
        Dim items() As MenuItem = {f.mCus, f.mRec, f.mRecMulti, f.mPmt, f.mEditRec, f.mCalcPmt}
        Dim kinds() As Type = {GetType(frmCustomer), GetType(frmRec), GetType(frmRecMulti), GetType(frmPmt), GetType(frmEditRec), GetType(frmCalc)}
        For i As Integer = 0 To items.Length - 1
            items(i).PerformClick()
            ' Only the last MDI child is checked, so each click must append a new child rather
            ' than reuse an earlier one.
            Assert.IsType(kinds(i), f.MdiChildren.Last())
        Next
        ' Button2 must host the English window as an MDI child, but Button1's Arabic window is
        ' only looked up through Opened.
        f.Button2.PerformClick()
        Assert.IsType(Of frmInterfaceE)(f.MdiChildren.Last())
        f.Button1.PerformClick()
        Assert.NotNull(Opened(Of frmInterfaceA)())
        ' Both visibilities are captured first, so the asserts check a flip whatever the starting
        ' state is.
        Dim sb As Boolean = f.SB.Visible, panel As Boolean = f.Panel1.Visible
        f.mSB.PerformClick()
        f.mPanel.PerformClick()
        Assert.NotEqual(sb, f.SB.Visible)
        Assert.NotEqual(panel, f.Panel1.Visible)
    End Sub
End Class
