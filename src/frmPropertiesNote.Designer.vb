<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesNote
    Inherits System.Windows.Forms.Form
End Class
