''' <summary>
''' Records one task's ID, start and finish dates, and chart row number, tagged with the move ID of
''' the change it belongs to. Both constructors fill every field: one reads the values from a live
''' task, and the other takes them as given. cUndoList restores a task by applying the saved dates
''' first and then moving the task to the saved row.
''' </summary>
Public Class cUndoTask

    Public Sub New(ByVal pMoveID As Long, ByVal pTask As cTask)

        ' Save the task
        mMoveID = pMoveID

        ' Save the task details
        With pTask
            mTaskID = .ID
            mStart = .Start
            mFinish = .Finish
            ' This reads through ChartRow, so the task must already be placed on a chart row.
            mRowID = .ChartRow.ChartRowNumber
        End With

    End Sub

    Public Sub New(ByVal pMoveID As Long, ByVal pTaskID As Long, ByVal pStart As Date, ByVal pFinish As Date, ByVal pRowID As Integer)

        ' If existing task
        mMoveID = pMoveID
        mTaskID = pTaskID
        mStart = pStart
        mFinish = pFinish
        mRowID = pRowID

    End Sub

    Private mTaskID As Long
    Public Property TaskID() As Long

        Get
            Return (mTaskID)
        End Get
        Set(ByVal Value As Long)
            mTaskID = Value
        End Set

    End Property

    Private mStart As Date
    Public Property Start() As Date

        Get
            Return (mStart)
        End Get
        Set(ByVal Value As Date)
            mStart = Value
        End Set

    End Property

    Private mFinish As Date
    Public Property Finish() As Date

        Get
            Return (mFinish)
        End Get
        Set(ByVal Value As Date)
            mFinish = Value
        End Set

    End Property

    Private mRowID As Integer
    Public Property RowID() As Long
        Get
            Return (mRowID)
        End Get
        Set(ByVal Value As Long)
            ' The row is stored as an Integer, so CInt throws for values outside that range.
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
