''' <summary>
''' A bar drawn in a Gantt row (colResources declares one per band bar). Nothing calls a member of
''' it yet.
''' </summary>
Public Class cGanttBar
End Class
