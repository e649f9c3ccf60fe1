Public Class cColor
End Class
