#Region "Options Statements"

Option Strict On
Option Explicit On
#End Region

' This is the Fence Between Chart Rows

Public Class cFenceBox
    Private mFenceBox As Rectangle
    Private mStartRow As cChartRow
    Private mStartDay As cCalendarDay
    Private mEndRow As cChartRow
    Private mEndDay As cCalendarDay

    ''' <summary>
    ''' Sets only the size and the end. X, Y, StartRow and StartDay stay as they were, so a signed
    ''' size grows the box from that fixed corner.
    ''' </summary>
    Public Sub Update( _
        ByVal pWidth As Integer, _
        ByVal pHeight As Integer, _
        ByVal pEndRow As cChartRow, _
        ByVal pEndDay As cCalendarDay)

        mFenceBox.Width = pWidth
        mFenceBox.Height = pHeight
        mEndRow = pEndRow
        mEndDay = pEndDay

    End Sub

#Region "Properties"

    Public Property Width() As Integer
        Get
            Return mFenceBox.Width
        End Get
        Set(ByVal Value As Integer)
            mFenceBox.Width = Value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return mFenceBox.Height
        End Get
        Set(ByVal Value As Integer)
            mFenceBox.Height = Value
        End Set
    End Property

    Public Property X() As Integer
        Get
            Return mFenceBox.X
        End Get
        Set(ByVal Value As Integer)
            mFenceBox.X = Value
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return mFenceBox.Y
        End Get
        Set(ByVal Value As Integer)
            mFenceBox.Y = Value
        End Set
    End Property

    Public ReadOnly Property Top() As Integer
        Get
            Return mFenceBox.Top
        End Get
    End Property
    ''' <summary>
    ''' Bottom is read from the stored rectangle. While Height is negative it is smaller than Top.
    ''' </summary>
    Public ReadOnly Property Bottom() As Integer
        Get
            Return mFenceBox.Bottom
        End Get
    End Property
    ''' <summary>
    ''' A box with zero width or height never contains any point.
    ''' </summary>
    Overloads Function Contains(ByVal pX As Integer, ByVal pY As Integer) As Boolean

        If mFenceBox.IsEmpty Then
            Return False
        End If

        If mFenceBox.Width = 0 Or mFenceBox.Height = 0 Then
            Return False
        End If

        ' Normalizes a copy, so the stored box keeps its signed size and the corner the next
        ' Update grows it from. For example, X = 100 and Width = -40 test as X = 60 and Width
        ' = 40. Rectangle.Contains treats a negative size as containing nothing.
        Dim lBox As Rectangle = mFenceBox
        If lBox.Width < 0 Then
            lBox.X += lBox.Width
            lBox.Width = -lBox.Width
        End If

        If lBox.Height < 0 Then
            lBox.Y += lBox.Height
            lBox.Height = -lBox.Height
        End If

        ' The right and bottom edges are outside the box: X = 60 and Width = 40 hit-test pX from
        ' 60 to 99.
        Return lBox.Contains(pX, pY)

    End Function

    ''' <summary>
    ''' Same rules as the integer overload, including the normalized copy.
    ''' </summary>
    Overloads Function Contains(ByVal pPt As Point) As Boolean

        If mFenceBox.IsEmpty Then
            Return False
        End If

        If mFenceBox.Width = 0 Or mFenceBox.Height = 0 Then
            Return False
        End If

        Dim lBox As Rectangle = mFenceBox
        If lBox.Width < 0 Then
            lBox.X += lBox.Width
            lBox.Width = -lBox.Width
        End If

        If lBox.Height < 0 Then
            lBox.Y += lBox.Height
            lBox.Height = -lBox.Height
        End If

        Return lBox.Contains(pPt)

    End Function

    Property FenceBox() As Rectangle
        Get
            Return mFenceBox
        End Get
        Set(ByVal Value As Rectangle)
            mFenceBox = Value
        End Set
    End Property

    Property StartRow() As cChartRow
        Get
            Return mStartRow
        End Get
        Set(ByVal Value As cChartRow)
            mStartRow = Value
        End Set
    End Property

    Property StartDay() As cCalendarDay
        Get
            Return mStartDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mStartDay = Value
        End Set
    End Property

    Property EndRow() As cChartRow
        Get
            Return mEndRow
        End Get
        Set(ByVal Value As cChartRow)
            mEndRow = Value
        End Set
    End Property

    Property EndDay() As cCalendarDay
        Get
            Return mEndDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mEndDay = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Draws nothing for a zero width or height. A negative size is flipped into a local copy, so
    ''' the stored box keeps its signed size.
    ''' </summary>
    Public Sub Draw(ByVal pG As Graphics, ByVal pPen As Pen)

        Dim mRec As Rectangle
        Dim mX As Integer
        Dim mY As Integer
        Dim mW As Integer
        Dim mH As Integer

        If mFenceBox.Width = 0 Or mFenceBox.Height = 0 Then
            Exit Sub
        End If

        If mFenceBox.Width < 0 Then
            mX = mFenceBox.X + mFenceBox.Width
            mW = -mFenceBox.Width
        Else
            mX = mFenceBox.X
            mW = mFenceBox.Width
        End If

        If mFenceBox.Height < 0 Then
            mY = mFenceBox.Y + mFenceBox.Height
            mH = -mFenceBox.Height
        Else
            mY = mFenceBox.Y
            mH = mFenceBox.Height
        End If

        mRec = New Rectangle(mX, mY, mW, mH)
        pG.DrawRectangle(pPen, mRec)

    End Sub

End Class
