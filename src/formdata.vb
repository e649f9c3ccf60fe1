''' <summary>
''' An empty class that declares no members, fields or behaviour.
''' </summary>
Public Class Formdata


End Class
