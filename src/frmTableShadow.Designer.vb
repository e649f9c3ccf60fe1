<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableShadow
    Inherits System.Windows.Forms.Form
End Class
