''' <summary>
''' Holds one task's scheduling data in private fields, each exposed through a plain get/set
''' property with no validation and no derived values. Clone builds a new record from a chosen
''' subset of those fields and resets the identifier to 0. The uncopied fields keep their type
''' defaults in the copy. Because the class is marked Serializable, all of its private fields are
''' included when an instance is serialized, including those that Clone leaves out.
''' </summary>
<Serializable()> _
Public Class cTextTaskRecord



#Region "Class Varibale Declarations"
    ''' <summary>
    ''' Clone never carries this value over, so a copy always starts with an ID of 0 until a caller
    ''' assigns one.
    ''' </summary>
    Dim mID As Long
    Dim mBandID As Long
    Dim mBandName As String
    Dim mParentBandID As Long
    ''' <summary>
    ''' Clone does not copy this field, so a clone holds 0 here until it is set again.
    ''' </summary>
    Dim mMspUniqueID As Long
    Dim mTaskID As Long
    Dim mTaskName As String
    Dim mRowID As Integer
    ''' <summary>
    ''' Date fields that are never assigned hold Date.MinValue. Clone copies the dates it handles
    ''' unchanged, so an unset date is still MinValue in the copy.
    ''' </summary>
    Dim mScheduledStart As Date
    Dim mScheduledFinish As Date
    Dim mDuration As Single
    ''' <summary>
    ''' Clone does not copy this field, so a clone has the enum's zero value rather than the
    ''' original's duration type.
    ''' </summary>
    Dim mDurationType As DalreliaGeneral.eDurationType
    Dim mDurationUnits As String
    Dim mDurationComplete As Single
    Dim mDurationRemaining As Single
    Dim mActualStart As Date
    Dim mActualFinish As Date
    ''' <summary>
    ''' Predecessors and Successors are stored as free-form strings. Clone copies neither of them,
    ''' so both are Nothing in a copy.
    ''' </summary>
    Dim mPredecessors As String
    Dim mSuccessors As String
    Dim mMileStone As Boolean
    Dim mConstraintType As DalreliaGeneral.eConstrainType
    Dim mConstraintDate As Date
    Dim mCreated As Date
    ''' <summary>
    ''' Clone does not copy this flag, so a clone always reports False even when the original is a
    ''' summary task.
    ''' </summary>
    Dim mSummary As Boolean

    ''' <summary>
    ''' The outline level is held as a String, not a number, so any comparison on it is textual.
    ''' Clone copies neither outline field, so both are Nothing in a copy.
    ''' </summary>
    Dim mOutlineLevel As String
    Dim mOutlineNumber As String
#End Region

#Region "Publlic Properties"
    ''' <summary>
    ''' Sets the new instance's fields one by one inside a With block. Private fields of another
    ''' instance of the same class are reachable here, which is why no public setters are needed.
    ''' Every copied field is a value type, an enum or an immutable String, so the copy shares no
    ''' changeable state with the original.
    ''' </summary>
    Public Function Clone() As cTextTaskRecord
        Dim vClone As cTextTaskRecord = New cTextTaskRecord

        'exposes the protected members so we don't have to make a public interface for them
        With vClone
            ' A new instance already holds 0, so this line makes the identifier reset explicit. A
            ' caller that needs the copy stored under an ID must assign one afterwards.
            .mID = 0

            'copy over items we want to keep
            .mBandID = Me.mBandID
            .mBandName = Me.mBandName

            .mParentBandID = Me.mParentBandID
            .mTaskID = Me.mTaskID
            .mTaskName = Me.mTaskName
            .mRowID = Me.mRowID
            .mScheduledStart = Me.mScheduledStart
            .mScheduledFinish = Me.mScheduledFinish
            .mDuration = Me.mDuration
            .mDurationUnits = Me.mDurationUnits
            .mDurationComplete = Me.mDurationComplete
            .mDurationRemaining = Me.mDurationRemaining
            .mActualStart = Me.mActualStart
            .mActualFinish = Me.mActualFinish

            ' MileStone is copied, but Summary is not, even though the two are declared as a pair
            ' of flags.
            .mMileStone = Me.mMileStone
            .mConstraintType = Me.mConstraintType
            .mConstraintDate = Me.mConstraintDate
            .mCreated = Me.mCreated

        End With

        Return vClone

    End Function

    ''' <summary>
    ''' Each property below simply reads or writes its backing field with no checks. The ID setter
    ''' is the only way to give a clone a nonzero identifier.
    ''' </summary>
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property
    Public Property MspUniqueID() As Long
        Get
            Return mMspUniqueID
        End Get
        Set(ByVal Value As Long)
            mMspUniqueID = Value
        End Set
    End Property
    Public Property BandID() As Long
        Get
            Return mBandID
        End Get
        Set(ByVal Value As Long)
            mBandID = Value
        End Set
    End Property
    Public Property BandName() As String
        Get
            Return mBandName
        End Get
        Set(ByVal Value As String)
            mBandName = Value
        End Set
    End Property
    Public Property ParentBandID() As Long
        Get
            Return mParentBandID
        End Get
        Set(ByVal Value As Long)
            mParentBandID = Value
        End Set
    End Property
  
    Public Property TaskID() As Long
        Get
            Return mTaskID
        End Get
        Set(ByVal Value As Long)
            mTaskID = Value
        End Set
    End Property
    Public Property TaskName() As String
        Get
            Return mTaskName
        End Get
        Set(ByVal Value As String)
            mTaskName = Value
        End Set
    End Property
    Public Property RowID() As Integer
        Get
            Return mRowID
        End Get
        Set(ByVal Value As Integer)
            mRowID = Value
        End Set
    End Property
    Public Property ScheduledStart() As Date
        Get
            Return mScheduledStart
        End Get
        Set(ByVal Value As Date)
            mScheduledStart = Value
        End Set
    End Property
    Public Property ScheduledFinish() As Date
        Get
            Return mScheduledFinish
        End Get
        Set(ByVal Value As Date)
            mScheduledFinish = Value
        End Set
    End Property
    Public Property Duration() As Single
        Get
            Return mDuration
        End Get
        Set(ByVal Value As Single)
            mDuration = Value
        End Set
    End Property

    Public Property DurationType() As DalreliaGeneral.eDurationType
        Get
            Return mDurationType
        End Get
        Set(ByVal Value As DalreliaGeneral.eDurationType)
            mDurationType = Value
        End Set
    End Property
    Public Property DurationUnits() As String
        Get
            Return mDurationUnits
        End Get
        Set(ByVal Value As String)
            mDurationUnits = Value
        End Set
    End Property
    Public Property DurationComplete() As Single
        Get
            Return mDurationComplete
        End Get
        Set(ByVal Value As Single)
            mDurationComplete = Value
        End Set
    End Property
    Public Property DurationRemaining() As Single
        Get
            Return mDurationRemaining
        End Get
        Set(ByVal Value As Single)
            mDurationRemaining = Value
        End Set
    End Property
    Public Property ActualStart() As Date
        Get
            Return mActualStart
        End Get
        Set(ByVal Value As Date)
            mActualStart = Value
        End Set
    End Property
    Public Property ActualFinish() As Date
        Get
            Return mActualFinish
        End Get
        Set(ByVal Value As Date)
            mActualFinish = Value
        End Set
    End Property
    Public Property Predecessors() As String
        Get
            Return mPredecessors
        End Get
        Set(ByVal Value As String)
            mPredecessors = Value
        End Set
    End Property
    Public Property Successors() As String
        Get
            Return mSuccessors
        End Get
        Set(ByVal Value As String)
            mSuccessors = Value
        End Set
    End Property
    Public Property MileStone() As Boolean
        Get
            Return mMileStone
        End Get
        Set(ByVal Value As Boolean)
            mMileStone = Value
        End Set
    End Property
    Public Property Summary() As Boolean
        Get
            Return mSummary
        End Get
        Set(ByVal Value As Boolean)
            mSummary = Value
        End Set
    End Property
    Public Property ConstraintType() As DalreliaGeneral.eConstrainType
        Get
            Return mConstraintType
        End Get
        Set(ByVal Value As DalreliaGeneral.eConstrainType)
            mConstraintType = Value
        End Set
    End Property
    Public Property ConstraintDate() As Date
        Get
            Return mConstraintDate
        End Get
        Set(ByVal Value As Date)
            mConstraintDate = Value
        End Set
    End Property
    Public Property Created() As Date
        Get
            Return mCreated
        End Get
        Set(ByVal Value As Date)
            mCreated = Value
        End Set
    End Property
    Public Property OutlineNumber() As String
        Get
            Return mOutlineNumber
        End Get
        Set(ByVal Value As String)
            mOutlineNumber = Value
        End Set
    End Property
    Public Property OutlineLevel() As String
        Get
            Return mOutlineLevel
        End Get
        Set(ByVal Value As String)
            mOutlineLevel = Value
        End Set
    End Property
#End Region


End Class
