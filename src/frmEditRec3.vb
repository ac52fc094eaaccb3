Public Class frmEditRec3

End Class
