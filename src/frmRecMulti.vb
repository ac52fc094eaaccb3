Public Class frmRecMulti

End Class
