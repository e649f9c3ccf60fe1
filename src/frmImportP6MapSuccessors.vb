Public Class frmImportP6MapSuccessors
End Class
