''' <summary>
''' English twin of the receipt editor, with no code of its own here.
''' </summary>
Public Class frmEditRecE

End Class
