Public Class frmPropertiesChart
End Class
