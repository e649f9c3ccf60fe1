Public Class cTaskCollection
End Class
