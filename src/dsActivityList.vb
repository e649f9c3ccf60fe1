Partial Public Class dsActivityList
    Inherits DataSet
End Class
