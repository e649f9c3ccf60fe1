''' <summary> Compares the Front to Back order of two Shapes. 
''' </summary> '''
Public Class ReverseZOrderComparer
    Implements System.Collections.IComparer

    ''' <summary>
    ''' Swaps the arguments before calling cShape.CompareTo, so a sort with this comparer yields the
    ''' reverse of the shapes' natural order. Both arguments are cast to cShape, so any other object
    ''' type makes the cast throw.
    ''' </summary>
    Public Function Compare(ByVal shapeA As Object, _
        ByVal shapeB As Object) As Integer _
        Implements System.Collections.IComparer.Compare

        Return (CType(shapeB, cShape)).CompareTo(CType(shapeA, cShape))
    End Function

End Class

''' <summary> Rectangle shape.  </summary> '''
<Global.System.SerializableAttribute()> _
Public Class RectangleShape
    Inherits cShape

    ''' <summary>
    ''' Builds a new path from the current Location and Size on each call, so a moved or resized
    ''' shape shows up the next time a path is generated.
    ''' </summary>
    Protected Overrides Function _
        GeneratePath() As System.Drawing.Drawing2D.GraphicsPath

        Dim loResult As New Drawing2D.GraphicsPath

        loResult.AddRectangle(New Rectangle(Me.Location.X, _
            Me.Location.Y, Me.Size.Width, Me.Size.Height))

        Return loResult
    End Function

End Class

''' <summary> Ellipse shape.  </summary> '''
<Global.System.SerializableAttribute()> _
Public Class EllipseShape
    Inherits cShape

    Protected Overrides Function _
        GeneratePath() As System.Drawing.Drawing2D.GraphicsPath

        Dim loResult As New Drawing2D.GraphicsPath

        ' The ellipse is inscribed in the box given by Location and Size.
        loResult.AddEllipse(Me.Location.X, Me.Location.Y, _
            Me.Size.Width, Me.Size.Height)

        Return loResult
    End Function

End Class

''' <summary> Triangle shape. </summary> '''
<Global.System.SerializableAttribute()> _
Public Class TriangleShape
    Inherits cShape

    Protected Overrides Function _
        GeneratePath() As System.Drawing.Drawing2D.GraphicsPath

        ' The apex sits at the top centre. The half width is a floating value rounded by CInt, so
        ' X = 10 and Width = 5 give 12.5, which rounds to 12.
        Dim moPoint1 As New Point(CInt(Me.Location.X + Me.Size.Width / 2), Me.Location.Y)
        Dim moPoint2 As New Point(Me.Location.X, Me.Location.Y + Me.Size.Height)
        Dim moPoint3 As New Point(Me.Location.X + Me.Size.Width, _
            Me.Location.Y + Me.Size.Height)

        Dim loResult As New Drawing2D.GraphicsPath

        loResult.AddPolygon(New Point() {moPoint1, moPoint2, moPoint3})

        Return loResult
    End Function

End Class
