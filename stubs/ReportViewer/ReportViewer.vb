' Stand-in for Microsoft.Reporting.WinForms (ReportViewer), which is not available on Linux.
Namespace Global.Microsoft.Reporting.WinForms
    Public Class ReportViewer
        Inherits UserControl
    End Class
    Public Class LocalReport
    End Class
    Public Class ReportDataSource
    End Class
    Public Class ReportParameter
    End Class
    Public Class SubreportProcessingEventArgs
        Inherits EventArgs
    End Class
End Namespace
