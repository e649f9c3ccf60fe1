<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableCategoryResources
    Inherits System.Windows.Forms.Form
End Class
