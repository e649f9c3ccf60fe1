''' <summary>
''' The accounting values one activity or band posts to one calendar day: planned value, earned
''' value and actual cost. cProjectSpan.AccountingCostAdd adds them to the AccrualDay's totals.
''' </summary>
<Serializable()> Public Class cAccountingCost
    <NonSerialized()> Private mAccrualDay As cCalendarDay
    Private mPlannedValue As Double
    Private mEarnedValue As Double
    Private mActualCost As Double

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The day the values accrue to. Nothing means the values are posted nowhere.
    ''' </summary>
    Public Property AccrualDay() As cCalendarDay
        Get
            Return mAccrualDay
        End Get
        Set(ByVal value As cCalendarDay)
            mAccrualDay = value
        End Set
    End Property
    Public Property PlannedValue() As Double
        Get
            Return mPlannedValue
        End Get
        Set(ByVal value As Double)
            mPlannedValue = value
        End Set
    End Property
    Public Property EarnedValue() As Double
        Get
            Return mEarnedValue
        End Get
        Set(ByVal value As Double)
            mEarnedValue = value
        End Set
    End Property
    Public Property ActualCost() As Double
        Get
            Return mActualCost
        End Get
        Set(ByVal value As Double)
            mActualCost = value
        End Set
    End Property
End Class

''' <summary>
''' The accounting values of a band, one entry per accrual.
''' </summary>
<Serializable()> Public Class colAccountingCosts
    Private mAccountingCosts As New List(Of cAccountingCost)

    Public Sub Add(ByVal Value As cAccountingCost)
        mAccountingCosts.Add(Value)
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return mAccountingCosts.Count
        End Get
    End Property
End Class
