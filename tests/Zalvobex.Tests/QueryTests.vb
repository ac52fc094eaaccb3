Imports Zalvobex

Public Class QueryTests
    <Fact>
    Public Sub ReceiptQueryByCustomerShowsTotalAndPrints()
        Db.Fresh()
        Db.Seed()
        Dim f As New frmQRec
        f.Show()
        f.btnCus.PerformClick()
        f.cboCus.SelectedIndex = 1
        f.cboCus.SelectedIndex = 0
        Assert.Equal("1", f.lblNo.Text)
        Assert.Equal(1, f.dg.BindingContext(f.dg.DataSource, f.dg.DataMember).Count)
        Raise(f.cboCus, "LostFocus")
        Dim shown As List(Of String) = Modal(Sub() f.btnPrint.PerformClick())
        Assert.Single(shown)
        Assert.Equal(150.0F, Field(f, "tRec"))
        Assert.Equal(2, Field(f, "SN"))
    End Sub
End Class
