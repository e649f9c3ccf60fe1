Public Class cGanttBar
End Class
