Public Class frmUsers
End Class
