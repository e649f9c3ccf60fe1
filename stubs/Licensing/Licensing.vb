' Stand-in for the outside licensing library (namespace MelvaZo) that the program's start uses.
Namespace Global.MelvaZo
    Public Class AuthenticatedLicense
    End Class
    Public Class AuthenticatedLicenseProvider
    End Class
    Public Class RegistryEvaluationMonitor
    End Class
    Public Class EvaluationDialog
        Inherits Form
    End Class
    Public Class AuthenticatedLicenseInstallForm
        Inherits Form
    End Class
End Namespace
