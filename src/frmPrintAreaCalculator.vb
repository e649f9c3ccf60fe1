Public Class frmPrintAreaCalculator

    Private mPrintZone As cPrintZone

    Public Sub New(ByVal pPrintZone As cPrintZone)
        mPrintZone = pPrintZone
    End Sub

End Class
