''' <summary>
''' A task colour (cTask.mColor, mTaskColor). Nothing calls a member of it yet.
''' </summary>
<Serializable()> Public Class cColor
End Class
