<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP6MapSuccessors
    Inherits System.Windows.Forms.Form
End Class
