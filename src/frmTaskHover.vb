''' <summary>
''' Small hint window the chart shows beside the mouse while the row height track bar is dragged;
''' the chart hides it again when the mouse leaves or is released.
''' </summary>
Public Class frmTaskHover

    ''' <summary>
    ''' The hint never takes the focus from the chart control being dragged.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shows the row height in pixels and inches with its top left corner at the screen point
    ''' pX, pY.
    ''' </summary>
    Public Sub ShowHoverWindow(ByVal pRowHeightPixels As Integer, ByVal pRowHeightInches As Single, ByVal pX As Integer, ByVal pY As Integer)
        lblHover.Text = "Row Height: " & pRowHeightPixels.ToString & " px  (" & Format(pRowHeightInches, "0.00") & " in)"
        Me.Location = New Point(pX, pY)
        If Not Me.Visible Then Me.Show()
        Me.Refresh()
    End Sub

End Class
