<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByNumber
    Inherits System.Windows.Forms.Form
End Class
