Public Class frmProjectStatus
End Class
