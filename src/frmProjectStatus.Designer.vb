<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectStatus
    Inherits System.Windows.Forms.Form
End Class
