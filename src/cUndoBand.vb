''' <summary>
''' Records one band's ID and chart row number, tagged with the move ID of the change it belongs to,
''' so that cUndoList can later move the band back to that row.
''' </summary>
Public Class cUndoBand

    Public Sub New(ByVal pMoveID As Long, ByVal pBand As cBand)

        ' Save the band
        mMoveID = pMoveID

        ' Save the band details
        With pBand
            mBandID = .ID
            mRowID = .ChartRow.ChartRowNumber
        End With

    End Sub

    Private mBandID As Long
    Public Property BandID() As Long

        Get
            Return (mBandID)
        End Get
        Set(ByVal Value As Long)
            mBandID = Value
        End Set

    End Property

    Private mRowID As Integer
    Public Property RowID() As Long
        Get
            Return (mRowID)
        End Get
        Set(ByVal Value As Long)
            ' The row is stored as an Integer, so CInt throws OverflowException for Long values
            ' outside that range.
            mRowID = CInt(Value)
        End Set
    End Property

    Private mMoveID As Long
    Public Property MoveID() As Long

        Get
            Return (mMoveID)
        End Get
        Set(ByVal Value As Long)
            mMoveID = Value
        End Set

    End Property

End Class
