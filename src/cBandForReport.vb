''' <summary>
''' Exposes a single cBand as read-only properties for reporting, reading each value live from the
''' wrapped band rather than copying it. Parent values are reached through the band's ParentBand
''' link, and a band without a parent yields 0, an empty string or Nothing instead of failing.
''' ParentBandForReport wraps the parent in a new instance that shares the same project.
''' </summary>
Public Class cBandForReport
    Dim mBand As cBand
    ''' <summary>
    ''' Stored only so that ParentBandForReport can pass the same project to the wrapper it builds
    ''' for the parent.
    ''' </summary>
    Dim mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        mBand = pBand
        mProject = pProject
    End Sub

    Public ReadOnly Property BandID() As Long
        Get
            Return mBand.ID
        End Get
    End Property
    Public ReadOnly Property BandName() As String
        Get
            Return mBand.BandName.Text
        End Get
    End Property
    Public ReadOnly Property BandStart() As Date
        Get
            Return mBand.SpanStart
        End Get
    End Property
    Public ReadOnly Property BandDurationDays() As Integer
        Get
            Return mBand.SpanDays
        End Get
    End Property
    Public ReadOnly Property BandFinish() As Date
        Get
            Return mBand.SpanEnd
        End Get
    End Property

    Public ReadOnly Property IsExpanded() As Boolean
        Get
            Return mBand.IsExpanded
        End Get
    End Property

    Public ReadOnly Property SubBands() As colBands
        Get
            Return mBand.SubBands
        End Get
    End Property
    Public ReadOnly Property SubBandCount() As Integer
        Get
            Return mBand.SubBands.Count
        End Get
    End Property
    Public ReadOnly Property ParentBandID() As Long
        Get
            If mBand.ParentBand IsNot Nothing Then
                Return mBand.ParentBand.ID
            Else
                ' A top-level band reports 0 as its parent ID.
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property ParentBandName() As String
        Get
            If mBand.ParentBand IsNot Nothing Then
                Return mBand.ParentBand.Name
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property ParentBandForReport() As cBandForReport
        Get
            If mBand.ParentBand IsNot Nothing Then
                ' A new wrapper is built on each read, so two reads return different objects over
                ' the same parent band.
                Return New cBandForReport(mProject, mBand.ParentBand)
            Else
                Return Nothing
            End If
        End Get
    End Property
End Class
