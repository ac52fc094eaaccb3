''' <summary>
''' Arabic main menu, whose buttons each open another screen without blocking, so the menu stays
''' usable while the opened screens run. Most buttons create a fresh form on every click, so
''' repeated clicks open several independent copies, and closing one that was opened with Show also
''' disposes it. The two editing buttons instead show Module1's shared editor instances, which keep
''' living when closed and reload their customers and clear the voucher each time they become
''' visible. The English button opens the English menu as a separate window beside this one.
''' </summary>
Public Class frmInterfaceA

    Private Sub btnMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain.Click
        ' A new window per click; Show returns at once, so nothing here waits for it or reads back
        ' its results.
        Dim dlg As New frmMain
        dlg.Show()
    End Sub

    Private Sub btnQRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQRec.Click
        Dim dlg As New frmQRec
        dlg.Show()
    End Sub

    Private Sub btnQPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQPmt.Click
        Dim dlg As New frmQPmt
        dlg.Show()
    End Sub

    Private Sub btnQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuickSearch.Click
        Dim dlg As New frmQuickSearch
        dlg.Show()
    End Sub

    Private Sub btnAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcc.Click
        Dim dlg As New frmAcc
        dlg.Show()
    End Sub

    Private Sub btnListAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListAll.Click
        Dim dlg As New frmListAll
        dlg.Show()
    End Sub

    Private Sub btnAddressBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressBook.Click
        Dim dlg As New frmAddressBook
        dlg.Show()
    End Sub

    Private Sub btnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchive.Click
        Dim dlg As New frmArchive
        dlg.Show()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim dlg As New frmCalc
        dlg.Show()
    End Sub

    Private Sub btnEditRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRec.Click
        ' The shared editor, not a new one: if it is already on screen, Show changes nothing and
        ' the voucher being edited stays.
        frmEditRecA.Show()
    End Sub

    Private Sub btnEditPmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditPmt.Click
        ' Same shared-instance rule as the receipt editor: an open payment voucher is kept until
        ' the form is hidden and shown again.
        frmEditPmtA.Show()
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim dlg As New frmActivate
        dlg.Show()
    End Sub

    Private Sub btnEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnglish.Click
        ' The English menu opens beside this one; closing it leaves the Arabic menu running.
        Dim dlg As New frmInterfaceE
        dlg.Show()
    End Sub

End Class
