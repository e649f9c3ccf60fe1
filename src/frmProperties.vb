Public Class frmProperties
End Class
