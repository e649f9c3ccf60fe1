''' <summary>
''' A sample shape on a drawing surface (frmBrushHatchSelect). Subclasses give the outline in
''' GeneratePath; the base class keeps position, size, brushes and selection, renders, hit-tests
''' and orders shapes front to back by ZOrder.
''' </summary>
<Serializable()> Public MustInherit Class cShape
    Implements IComparable

    ''' <summary>
    ''' The grab handle of a selected shape under a point.
    ''' </summary>
    Public Enum HitSpot
        None
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

    ''' <summary>
    ''' Side of the square grab handles drawn at the corners of a selected shape, in pixels.
    ''' </summary>
    Protected Const conHandleSize As Integer = 6

    Private mName As String = ""
    Private mLocation As Point
    Private mSize As Size
    Private mForeColor As Color = Color.Black
    Private mBackColor As Color = Color.White
    <NonSerialized()> Private mHatchPatternBrush As Drawing2D.HatchBrush
    <NonSerialized()> Private mSurfaceBrush As SolidBrush
    <NonSerialized()> Private mOutlinePen As Pen
    Private mSelected As Boolean
    Friend mZOrder As Integer ' set by colShapeCollection.Add; higher is nearer the front

    Protected MustOverride Function GeneratePath() As Drawing2D.GraphicsPath

#Region " Properties "

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    ''' <summary>
    ''' Top-left corner of the bounding rectangle.
    ''' </summary>
    Public Property Location() As Point
        Get
            Return mLocation
        End Get
        Set(ByVal value As Point)
            mLocation = value
        End Set
    End Property

    Public Property Size() As Size
        Get
            Return mSize
        End Get
        Set(ByVal value As Size)
            mSize = value
        End Set
    End Property

    ''' <summary>
    ''' The hatch brush the shape is filled with. Setting it takes its colours as ForeColor and
    ''' BackColor.
    ''' </summary>
    Public Property HatchPatternBrush() As Drawing2D.HatchBrush
        Get
            Return mHatchPatternBrush
        End Get
        Set(ByVal value As Drawing2D.HatchBrush)
            mHatchPatternBrush = value
            If value IsNot Nothing Then
                mForeColor = value.ForegroundColor
                mBackColor = value.BackgroundColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hatch (foreground) colour. A HatchBrush cannot change colour, so the brush is replaced by one
    ''' of the same style with the new colour.
    ''' </summary>
    Public Property ForeColor() As Color
        Get
            Return mForeColor
        End Get
        Set(ByVal value As Color)
            mForeColor = value
            If mHatchPatternBrush IsNot Nothing Then
                Dim lOldBrush As Drawing2D.HatchBrush = mHatchPatternBrush
                mHatchPatternBrush = New Drawing2D.HatchBrush(lOldBrush.HatchStyle, mForeColor, mBackColor)
                lOldBrush.Dispose()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Background colour of the hatch and colour of the surface brush.
    ''' </summary>
    Public Property BackColor() As Color
        Get
            Return mBackColor
        End Get
        Set(ByVal value As Color)
            mBackColor = value
            If mHatchPatternBrush IsNot Nothing Then
                Dim lOldBrush As Drawing2D.HatchBrush = mHatchPatternBrush
                mHatchPatternBrush = New Drawing2D.HatchBrush(lOldBrush.HatchStyle, mForeColor, mBackColor)
                lOldBrush.Dispose()
            End If
            If mSurfaceBrush IsNot Nothing Then
                mSurfaceBrush.Dispose()
                mSurfaceBrush = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' Solid brush in BackColor that Render makes to fill a shape with no hatch brush; Nothing
    ''' until then. The owner disposes it.
    ''' </summary>
    Public ReadOnly Property SurfaceBrush() As SolidBrush
        Get
            Return mSurfaceBrush
        End Get
    End Property

    Public Property OutlinePen() As Pen
        Get
            Return mOutlinePen
        End Get
        Set(ByVal value As Pen)
            mOutlinePen = value
        End Set
    End Property

    ''' <summary>
    ''' A selected shape is drawn with a focus border and corner grab handles.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
        End Set
    End Property

#End Region

#Region " Geometry "

    ''' <summary>
    ''' The rectangle given by Location and Size.
    ''' </summary>
    Public ReadOnly Property Bounds() As Rectangle
        Get
            Return New Rectangle(mLocation, mSize)
        End Get
    End Property

    ''' <summary>
    ''' Everything Render may paint: the bounds grown by the grab handles and the outline pen, so
    ''' invalidating it repaints a selected shape whole.
    ''' </summary>
    Public Function GetLargestPossibleRegion() As Rectangle
        Dim lRect As Rectangle = Bounds
        Dim lGrow As Integer = conHandleSize
        If mOutlinePen IsNot Nothing Then lGrow += CInt(Math.Ceiling(mOutlinePen.Width))
        lRect.Inflate(lGrow, lGrow)
        Return lRect
    End Function

    ''' <summary>
    ''' True when the point lies inside the shape's outline.
    ''' </summary>
    Public Function HitTest(ByVal pPoint As Point) As Boolean
        Using lPath As Drawing2D.GraphicsPath = GeneratePath()
            Return lPath.IsVisible(pPoint)
        End Using
    End Function

    ''' <summary>
    ''' True when the point lies on one of the corner grab handles; pHitSpot tells which. Gives
    ''' False and HitSpot.None elsewhere.
    ''' </summary>
    Public Function HitTestFocusBorder(ByVal pPoint As Point, ByRef pHitSpot As HitSpot) As Boolean
        Dim lBounds As Rectangle = Bounds
        pHitSpot = HitSpot.None
        If HandleRectangle(lBounds.Left, lBounds.Top).Contains(pPoint) Then
            pHitSpot = HitSpot.TopLeft
        ElseIf HandleRectangle(lBounds.Right, lBounds.Top).Contains(pPoint) Then
            pHitSpot = HitSpot.TopRight
        ElseIf HandleRectangle(lBounds.Left, lBounds.Bottom).Contains(pPoint) Then
            pHitSpot = HitSpot.BottomLeft
        ElseIf HandleRectangle(lBounds.Right, lBounds.Bottom).Contains(pPoint) Then
            pHitSpot = HitSpot.BottomRight
        End If
        Return pHitSpot <> HitSpot.None
    End Function

    ''' <summary>
    ''' The grab handle square centred on a corner.
    ''' </summary>
    Private Function HandleRectangle(ByVal pX As Integer, ByVal pY As Integer) As Rectangle
        Return New Rectangle(pX - conHandleSize \ 2, pY - conHandleSize \ 2, conHandleSize, conHandleSize)
    End Function

#End Region

#Region " Render "

    ''' <summary>
    ''' Fills the outline with the hatch brush (or the surface brush when there is none), draws the
    ''' outline pen, and for a selected shape the focus border and grab handles.
    ''' </summary>
    Public Sub Render(ByVal pG As Graphics)
        Using lPath As Drawing2D.GraphicsPath = GeneratePath()
            If mHatchPatternBrush IsNot Nothing Then
                pG.FillPath(mHatchPatternBrush, lPath)
            Else
                If mSurfaceBrush Is Nothing Then mSurfaceBrush = New SolidBrush(mBackColor)
                pG.FillPath(mSurfaceBrush, lPath)
            End If
            If mOutlinePen IsNot Nothing Then pG.DrawPath(mOutlinePen, lPath)
        End Using

        If mSelected Then
            Dim lBounds As Rectangle = Bounds
            Using lFocusPen As New Pen(SystemColors.Highlight, 1)
                lFocusPen.DashStyle = Drawing2D.DashStyle.Dot
                pG.DrawRectangle(lFocusPen, lBounds)
            End Using
            For Each lHandle As Rectangle In New Rectangle() {HandleRectangle(lBounds.Left, lBounds.Top), _
                HandleRectangle(lBounds.Right, lBounds.Top), HandleRectangle(lBounds.Left, lBounds.Bottom), _
                HandleRectangle(lBounds.Right, lBounds.Bottom)}
                pG.FillRectangle(SystemBrushes.Highlight, lHandle)
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Back to front order: a shape further back compares lower. Anything that is not a cShape
    ''' sorts first.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim lOther As cShape = TryCast(obj, cShape)
        If lOther Is Nothing Then Return 1
        Return mZOrder.CompareTo(lOther.mZOrder)
    End Function

End Class

''' <summary>
''' The shapes on one surface, kept back to front in the order added; For Each gives that painting
''' order.
''' </summary>
Public Class colShapeCollection
    Implements IEnumerable(Of cShape)

    Private mShapes As New List(Of cShape)
    Private mMaxZOrder As Integer

    ''' <summary>
    ''' Puts the shape in front of all shapes added before it.
    ''' </summary>
    Public Sub Add(ByVal pShape As cShape)
        mMaxZOrder += 1
        pShape.mZOrder = mMaxZOrder
        mShapes.Add(pShape)
    End Sub

    ''' <summary>
    ''' The front-most shape whose outline holds the point, or Nothing.
    ''' </summary>
    Public Function HitTest(ByVal pPoint As Point) As cShape
        Dim lFrontToBack As New ArrayList(mShapes)
        lFrontToBack.Sort(New ReverseZOrderComparer)
        For Each lShape As cShape In lFrontToBack
            If lShape.HitTest(pPoint) Then Return lShape
        Next
        Return Nothing
    End Function

    Public Function GetEnumerator() As IEnumerator(Of cShape) Implements IEnumerable(Of cShape).GetEnumerator
        Return mShapes.GetEnumerator()
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mShapes.GetEnumerator()
    End Function
End Class
