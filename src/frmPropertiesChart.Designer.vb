<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesChart
    Inherits System.Windows.Forms.Form
End Class
