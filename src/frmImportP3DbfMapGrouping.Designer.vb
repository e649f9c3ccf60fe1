<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP3DbfMapGrouping
    Inherits System.Windows.Forms.Form
End Class
