Public Class frmSettingsProperties
End Class
