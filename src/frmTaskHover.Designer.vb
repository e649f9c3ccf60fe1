<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskHover
    Inherits System.Windows.Forms.Form
End Class
