''' <summary>
''' The container a task belongs to (cTask.mTaskCollectionContainer). Nothing calls a member of it
''' yet.
''' </summary>
<Serializable()> Public Class cTaskCollection
End Class
