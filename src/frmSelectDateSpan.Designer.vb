<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectDateSpan
    Inherits System.Windows.Forms.Form
End Class
