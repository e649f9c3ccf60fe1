Public Class frmPropertiesNote
End Class
