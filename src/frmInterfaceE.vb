''' <summary>
''' English main menu: each button opens its English screen without blocking, mostly as a fresh form
''' per click that is disposed when closed. The two editing buttons show Module1's shared English
''' editors instead; these only hide when closed and reload their customers, clearing the voucher,
''' each time they reappear. Nothing is passed to or read back from any opened screen.
''' </summary>
Public Class frmInterfaceE

    Private Sub btnQRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQRec.Click
        Dim dlg As New frmQRecE
        dlg.Show()
    End Sub

    Private Sub btnQPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQPmt.Click
        Dim dlg As New frmQPmtE
        dlg.Show()
    End Sub

    Private Sub btnQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuickSearch.Click
        Dim dlg As New frmQuickSearchE
        dlg.Show()
    End Sub

    Private Sub btnAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcc.Click
        Dim dlg As New frmAccE
        dlg.Show()
    End Sub

    Private Sub btnAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click
        Dim dlg As New frmAddressBookE
        dlg.Show()
    End Sub

    Private Sub btnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchive.Click
        Dim dlg As New frmArchiveE
        dlg.Show()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim dlg As New frmCalcE
        dlg.Show()
    End Sub

    Private Sub btnQDetailed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQDetailed.Click
        ' A fresh form on each click, so two clicks give two separate detailed queries.
        Dim dlg As New frmQDetailedE
        dlg.Show()
    End Sub

    Private Sub btnQDetailedPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQDetailedPmt.Click
        Dim dlg As New frmQDetailedPmtE
        dlg.Show()
    End Sub

    Private Sub btnEditRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRec.Click
        ' The shared English receipt editor; showing it while already visible keeps the voucher
        ' now on screen.
        frmEditRecEn.Show()
    End Sub

    Private Sub btnEditPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditPmt.Click
        ' The shared English payment editor, kept alive between showings like the receipt one.
        frmEditPmtEn.Show()
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim dlg As New frmActivateE
        dlg.Show()
    End Sub

End Class
