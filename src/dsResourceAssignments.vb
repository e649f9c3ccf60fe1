Partial Public Class dsResourceAssignments
    Inherits DataSet
End Class
