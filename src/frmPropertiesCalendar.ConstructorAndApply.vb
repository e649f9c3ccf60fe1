' Sets up the calendar properties dialog for one project's span and calendar, and writes edits
' back to the project. ApplyChanges saves the name and properties, then uses the dirty flags to
' decide whether to rebuild calendar days, reset the span, or recompute task end days, before
' refreshing the chart and reloading the form fields.
Imports System.Drawing.Printing
Partial Public Class frmPropertiesCalendar
    Inherits System.Windows.Forms.Form

#Region " Form Framework "

#End Region

    Public Sub New(ByVal pProject As cDalreliaProject)
        InitializeComponent()
        mProject = pProject
        mProjectSpan = pProject.ProjSpan
        mCalZID = 0
        mPropertiesCalendar = mProjectSpan.PropertiesCalendar
        ' mCalZID is zero-based and Calendars is addressed from one here, so 0 selects
        ' Calendars(1).
        mCalendar = mProjectSpan.Calendars(mCalZID + 1)
    End Sub

    Private Sub ApplyChanges()
        bFormLoaded = False
        Me.Cursor = Cursors.WaitCursor
        mCalendar.Name = txtCalendarName.Text
        SaveProperties()
        With mProject
            If bNeedToUpdateCalendarDisplay Then
                mProjectSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
                .ProjChart.pbxCalendarRefresh()
                ' Each branch clears its own flag, so a later apply repeats only work flagged
                ' since then.
                bNeedToUpdateCalendarDisplay = False
            End If
            If bNeedToUpdateCalendarSpan Then
                ResetCalendarSpan()
                .ProjChart.pbxCalendarRefresh()
                .SetChartName()
                bNeedToUpdateCalendarSpan = False
            End If
            If bCalendarTimeWorkingUpdated Then
                If .Tasks.Count > 0 Then
                    ' End days are recomputed from duration only when working time changed, tasks
                    ' exist and the project option asks for it.
                    If .mCalendarUpdateMaintainDuration Then
                        .Tasks.ResetEndDayFromDuration()
                    End If
                End If
            End If
            .Tasks.UpdateTaskSpans()
            .PrintZones.SetDayRowScale()
            .ProjChart.PrintZoneUpdateDisplay()
            .ProjChart.UpdateToolBars()
            .ProjChart.Refresh()
            LoadCalInfo()
            Me.Cursor = Cursors.Default
            bFormLoaded = True
        End With
    End Sub

    Private Sub ResetCalendarSpan()
        Dim dteEnd, dteStart As Date
        If mProjectSpan Is Nothing Then
        Else
            ' The span changes only if both boxes parse as dates; otherwise it stays as it was,
            ' with no message.
            If IsDate(txtProjSpanStart.Text) And IsDate(txtProjSpanEnd.Text) Then
                dteStart = CDate(txtProjSpanStart.Text)
                dteEnd = CDate(txtProjSpanEnd.Text)
                mProjectSpan.SpanStart = dteStart
                mProjectSpan.SpanEnd = dteEnd
                mProjectSpan.InitializeCalendarDays(mProject)
            End If
        End If
    End Sub

End Class
