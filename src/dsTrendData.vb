Partial Public Class dsTrendData
    Inherits DataSet
End Class
