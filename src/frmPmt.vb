Public Class frmPmt

End Class
