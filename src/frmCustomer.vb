Public Class frmCustomer

End Class
