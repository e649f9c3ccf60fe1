Public Class colDalreliaProjects
End Class
