Public Class frmTaskHover
End Class
