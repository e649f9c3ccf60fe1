' Holds a duration in days, the days completed, and the percent complete.
Namespace DalreliaGeneral
    <Serializable()> Public Structure DurationProgress
        Public DurationDays As Integer
        Public DurationDaysComplete As Integer
        Public PercentComplete As Single
    End Structure
End Namespace
