''' <summary>
''' A list view column header whose constructor sets its text, width and alignment and stores a
''' sort-direction flag.
''' </summary>
Public Class cColHeader
    Inherits System.Windows.Forms.ColumnHeader

    Public ascending As Boolean

    Public Sub New(ByVal text As String, ByVal width As Integer, ByVal align As HorizontalAlignment, ByVal asc As Boolean)

        Me.Text = text
        Me.Width = width
        Me.TextAlign = align
        ascending = asc

    End Sub

End Class
