Public Class frmPrintAreaCalculator
End Class
