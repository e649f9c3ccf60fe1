Public Class frmTableShadow
End Class
