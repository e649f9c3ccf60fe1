Partial Public Class frmPropertiesCalendar
    Inherits System.Windows.Forms.Form

    ' Form level variables to track when we need to update aspects of the form

    ''' <summary>
    ''' The option controls follow the master checkbox only when this runs, so their enabled state
    ''' updates on each repaint of the form.
    ''' </summary>
    Private Sub frmPropertiesCalendar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'this section enables/disables the controls in the sequential numbering options
        If chkUseSequentialNumbering.Checked Then
            chkSeqDay.Enabled = True
            chkSeqWeek.Enabled = True
            chkSeqMonth.Enabled = True
            chkSeqQtr.Enabled = True
            chkSeqYear.Enabled = True
            cboSeqCalFirstDayOfWeek.Enabled = True
        Else
            chkSeqDay.Enabled = False
            chkSeqWeek.Enabled = False
            chkSeqMonth.Enabled = False
            chkSeqQtr.Enabled = False
            chkSeqYear.Enabled = False
            cboSeqCalFirstDayOfWeek.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This also fires when the index is set from code, so loading a starting value into the
    ''' combobox marks both flags too.
    ''' </summary>
    Private Sub cboSeqCalFirstDayOfWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeqCalFirstDayOfWeek.SelectedIndexChanged
        ' If the first day of the week combobox changes, we need to update the calendar display and recalculate the calendar spans
        bNeedToUpdateCalendarDisplay = True
        bNeedToUpdateCalendarSpan = True
    End Sub
End Class
