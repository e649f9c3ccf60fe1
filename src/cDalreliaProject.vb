<Serializable()> Public Class cDalreliaProject
End Class
