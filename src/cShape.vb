Public MustInherit Class cShape
    Public Enum HitSpot
        None
    End Enum
    Protected MustOverride Function GeneratePath() As Drawing2D.GraphicsPath
End Class

Public Class colShapeCollection
End Class
