Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

End Class
