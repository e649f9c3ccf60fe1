<Serializable()> Public Class cActivitySearchCode
End Class
