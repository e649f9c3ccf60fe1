''' <summary>
''' Form class that declares no members or handlers of its own.
''' </summary>
Public Class frmImportStatus

End Class
