Public Class frmEditPmt

End Class
