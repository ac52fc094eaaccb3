Public Class frmEditPmtE

End Class
