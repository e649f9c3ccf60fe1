' Stand-in for Microsoft.VisualBasic.PowerPacks (Shape, LineShape, ShapeContainer, ShapeCollection),
' which is not available on Linux. Only the members the program's forms call are here: a
' ShapeContainer is a control that draws the LineShapes put into its Shapes.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Base of the shapes a ShapeContainer hosts. A shape is not a control: its container draws it.
    ''' </summary>
    Public MustInherit Class Shape
        Inherits Component

        Private mName As String = ""
        Private mCursor As Cursor = Cursors.Default
        Private mParent As ShapeContainer

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        ''' <summary>
        ''' The cursor the container shows while the mouse is over this shape.
        ''' </summary>
        Public Property Cursor() As Cursor
            Get
                Return mCursor
            End Get
            Set(ByVal value As Cursor)
                mCursor = value
            End Set
        End Property

        ''' <summary>
        ''' Sets the container that draws this shape, when the shape is added to its Shapes.
        ''' </summary>
        Friend Sub SetParent(ByVal pParent As ShapeContainer)
            mParent = pParent
        End Sub

        ''' <summary>
        ''' Draws the shape on its container's surface.
        ''' </summary>
        Friend MustOverride Sub DrawShape(ByVal g As Graphics)

        ''' <summary>
        ''' True when the point (container coordinates) lies on the shape.
        ''' </summary>
        Friend MustOverride Function HitTest(ByVal pPoint As Point) As Boolean

        ''' <summary>
        ''' Redraws the container after a property of the shape has changed.
        ''' </summary>
        Protected Sub Invalidate()
            If Not mParent Is Nothing Then mParent.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.
    ''' </summary>
    Public Class LineShape
        Inherits Shape

        Private mX1 As Integer
        Private mY1 As Integer
        Private mX2 As Integer
        Private mY2 As Integer
        Private mBorderColor As Color = Color.Black
        Private mBorderStyle As DashStyle = DashStyle.Solid
        Private mBorderWidth As Integer = 1

        Public Property X1() As Integer
            Get
                Return mX1
            End Get
            Set(ByVal value As Integer)
                mX1 = value
                Invalidate()
            End Set
        End Property

        Public Property Y1() As Integer
            Get
                Return mY1
            End Get
            Set(ByVal value As Integer)
                mY1 = value
                Invalidate()
            End Set
        End Property

        Public Property X2() As Integer
            Get
                Return mX2
            End Get
            Set(ByVal value As Integer)
                mX2 = value
                Invalidate()
            End Set
        End Property

        Public Property Y2() As Integer
            Get
                Return mY2
            End Get
            Set(ByVal value As Integer)
                mY2 = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return mBorderColor
            End Get
            Set(ByVal value As Color)
                mBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderStyle() As DashStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As DashStyle)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return mBorderWidth
            End Get
            Set(ByVal value As Integer)
                mBorderWidth = value
                Invalidate()
            End Set
        End Property

        Friend Overrides Sub DrawShape(ByVal g As Graphics)
            Using lPen As New Pen(mBorderColor, mBorderWidth)
                lPen.DashStyle = mBorderStyle
                g.DrawLine(lPen, mX1, mY1, mX2, mY2)
            End Using
        End Sub

        Friend Overrides Function HitTest(ByVal pPoint As Point) As Boolean
            Using lPath As New GraphicsPath
                lPath.AddLine(mX1, mY1, mX2, mY2)
                ' A few pixels either side of the line count, so a thin line can be reached.
                Using lPen As New Pen(Color.Black, mBorderWidth + 4)
                    Return lPath.IsOutlineVisible(pPoint, lPen)
                End Using
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The shapes of one ShapeContainer, in the order they were added.
    ''' </summary>
    Public Class ShapeCollection
        Implements IEnumerable

        Private mOwner As ShapeContainer
        Private mShapes As New List(Of Shape)

        Friend Sub New(ByVal pOwner As ShapeContainer)
            mOwner = pOwner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mShapes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Shape
            Get
                Return mShapes(index)
            End Get
        End Property

        ''' <summary>
        ''' Adds the shapes in order; a shape that is already in the collection stays where it is.
        ''' </summary>
        Public Sub AddRange(ByVal shapes() As Shape)
            For Each lShape As Shape In shapes
                If Not mShapes.Contains(lShape) Then
                    mShapes.Add(lShape)
                    lShape.SetParent(mOwner)
                End If
            Next
            mOwner.Invalidate()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mShapes.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' The control that hosts shapes on a form or container control: it paints its shapes over its
    ''' (inherited) background and shows a shape's cursor while the mouse is over it.
    ''' </summary>
    Public Class ShapeContainer
        Inherits UserControl

        Private mShapes As ShapeCollection

        Public Sub New()
            mShapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return mShapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each lShape As Shape In mShapes
                lShape.DrawShape(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim lCursor As Cursor = Cursors.Default
            ' The shape added last lies on top, so it is found first.
            For lIndex As Integer = mShapes.Count - 1 To 0 Step -1
                If mShapes(lIndex).HitTest(e.Location) Then
                    lCursor = mShapes(lIndex).Cursor
                    Exit For
                End If
            Next
            If Not Me.Cursor Is lCursor Then Me.Cursor = lCursor
        End Sub
    End Class

End Namespace
