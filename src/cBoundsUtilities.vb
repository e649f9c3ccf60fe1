''' <summary>
''' Returns the smallest rectangle that covers both inputs. The caller's Rectangle is a value passed
''' ByVal, so it is not changed. Right and bottom edges grow Width and Height. Left and top edges
''' move X and Y and widen by the shift, so the far edges stay where they were. Example: source
''' (10,10,5,5) and new (0,0,2,2) give X=0 and Width=5+10=15, and the same for Y, so the result is
''' (0,0,15,15).
''' </summary>
Public Class cBoundsUtilities

    Public Shared Function AddBounds(ByVal sourceBounds As Rectangle, ByVal newBounds As Rectangle) As Rectangle

        If newBounds.Right > sourceBounds.Right Then
            sourceBounds.Width += (newBounds.Right - sourceBounds.Right)
        End If
        If newBounds.Bottom > sourceBounds.Bottom Then
            sourceBounds.Height += (newBounds.Bottom - sourceBounds.Bottom)
        End If
        If newBounds.Left < sourceBounds.Left Then
            sourceBounds.Width += (sourceBounds.Left - newBounds.Left)
            sourceBounds.X = newBounds.X
        End If
        If newBounds.Top < sourceBounds.Top Then
            sourceBounds.Height += (sourceBounds.Top - newBounds.Top)
            sourceBounds.Y = newBounds.Y
        End If
        Return sourceBounds

    End Function

End Class
