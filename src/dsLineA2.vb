''' <summary>
''' The DataSet behind frmRec's tblLine adapter; frmRec only declares a field of this type.
''' </summary>
Public Class dsLineA2
    Inherits DataSet
End Class
