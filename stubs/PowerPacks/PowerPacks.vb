' Stand-in for Microsoft.VisualBasic.PowerPacks (LineShape, ShapeContainer), which is not available on Linux.
Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component
    End Class
    Public Class LineShape
        Inherits Shape
    End Class
    Public Class ShapeContainer
        Inherits UserControl
    End Class
End Namespace
