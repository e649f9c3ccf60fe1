Public Class frmSelectDateSpan

    ''' <summary>
    ''' The caller (cProcessSpan.GetSpan) sets both calendars and reads SelectionStart of each after
    ''' OK. A dragged range is cut back to its first day, so each calendar holds one date.
    ''' </summary>
    Private Sub mvwStart_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mvwStart.DateChanged
        If e.End.Date <> e.Start.Date Then mvwStart.SetDate(e.Start.Date)
    End Sub

    Private Sub mvwStop_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mvwStop.DateChanged
        If e.End.Date <> e.Start.Date Then mvwStop.SetDate(e.Start.Date)
    End Sub

    Private Sub frmSelectDateSpan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
            Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        End If
    End Sub

End Class
