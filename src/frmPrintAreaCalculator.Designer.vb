<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAreaCalculator
    Inherits System.Windows.Forms.Form
End Class
