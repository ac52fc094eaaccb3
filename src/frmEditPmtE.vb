''' <summary>
''' English payment editor: ForPayments, after InitializeComponent, points the receipt editor at
''' tblPmt and PMT lines.
''' </summary>
Public Class frmEditPmtE

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ForPayments()
    End Sub

End Class
