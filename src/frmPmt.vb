''' <summary>
''' The standard payment voucher: frmRec's screen and work, writing tblPmt and PMT lines.
''' </summary>
Public Class frmPmt

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        strTable = "tblPmt"
        strNr = "fldPmt"
        strType = "PMT"
        strDetail = "QPmtDetail"
        strKind = "سند صرف"
        strKindE = "Payment Voucher"
        strFrom = "Pay To Mr/MS......................................................................................................يصرف الى  السيد/السادة  "
    End Sub

End Class
