Public Class frmSelectDateSpan
End Class
