''' <summary>
''' Payment editor: ForPayments, after InitializeComponent, points the inherited receipt editor at
''' tblPmt and PMT lines.
''' </summary>
Public Class frmEditPmt

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ForPayments()
    End Sub

End Class
