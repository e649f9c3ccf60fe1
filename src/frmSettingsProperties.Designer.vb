<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingsProperties
    Inherits System.Windows.Forms.Form
End Class
