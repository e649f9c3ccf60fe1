' Shows the project's calendar days in a grid bound to a supplied dataset, and writes the Holiday
' and WorkDay flags edited there back into the project's day objects. Each row is matched to a day
' by its DayDate, and its CalendarID minus one picks which calendar's flags on that day are set.
' Grid layout is restored from saved settings once, on the first paint after Load, and saved again
' on closing.
Imports System.Windows.Forms

Public Class frmTableCalendars

    Private mProject As cDalreliaProject
    Private mProjSpan As cProjectSpan
    Private mCalendars As colCalendars

    ''' <summary>
    ''' Cleared by both save routines before they copy values.
    ''' </summary>
    Dim bNeedToBeSaved As Boolean = False
    Dim bFormLoaded As Boolean
    ''' <summary>
    ''' Together with bFormLoaded, this lets the grid settings load only after Load has run, and
    ''' only once.
    ''' </summary>
    Dim bGridViewLoaded As Boolean = False

    Dim bEditing As Boolean = False    'the user is editing
    Dim bAbortEdit As Boolean = False
    Dim mRecordID As Integer

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pDsCalendars As dsCalendar)

        Dim iRow As Integer

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mProject = pProject
        mProjSpan = pProject.ProjSpan
        mCalendars = mProjSpan.Calendars

        ' With no dataset the grid stays unbound and its selection and sizing settings are
        ' skipped, though the project fields above are already set.
        If pDsCalendars Is Nothing Then
            Exit Sub
        End If

        dgvCalendars.DataSource = pDsCalendars
        dgvCalendars.DataMember = pDsCalendars.Calendars.TableName

        dgvCalendars.MultiSelect = False

        dgvCalendars.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None


    End Sub

    Private Sub frmTableAccountingByDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SaveCalendarChanges()

        Dim iPeriodIndex As Integer
        Dim dDate As Date
        Dim lNewValue As Boolean
        Dim lNewValue2 As Boolean
        Dim cCalDay As cCalendarDay

        bNeedToBeSaved = False

        For Each oRow As DataGridViewRow In dgvCalendars.Rows
            If Not oRow.IsNewRow Then
                With oRow
                    ' CalendarID is one-based, so a row with CalendarID 3 writes index 2 of the
                    ' day's flags.
                    iPeriodIndex = CType(.Cells("CalendarID").Value, Integer) - 1
                    dDate = CType(.Cells("DayDate").Value, Date)
                    lNewValue = CBool(.Cells("Holiday").Value)
                    lNewValue2 = CBool(.Cells("WorkDay").Value)
                    cCalDay = mProjSpan.Days.Item(dDate)
                    ' Rows whose date has no matching day in the project span are skipped.
                    If Not cCalDay Is Nothing Then
                        cCalDay.Holiday(iPeriodIndex) = lNewValue
                        cCalDay.Workday(iPeriodIndex) = lNewValue2
                    End If
                End With
            End If
        Next
        ' Days are recomputed only after every row is copied, then the calendar and chart are
        ' redrawn.
        mProjSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
        mProject.ProjChart.pbxCalendarRefresh()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub SaveCalendarRowChanges()

        Dim iPeriodIndex As Integer
        Dim dDate As Date
        Dim lNewValue As Boolean
        Dim lNewValue2 As Boolean
        Dim cCalDay As cCalendarDay

        bNeedToBeSaved = False

        ' Copies only the current row, with no recalculation or redraw.
        With dgvCalendars.CurrentRow
            If Not .IsNewRow Then
                iPeriodIndex = CType(.Cells("CalendarID").Value, Integer) - 1
                dDate = CType(.Cells("DayDate").Value, Date)
                lNewValue = CBool(.Cells("Holiday").Value)
                lNewValue2 = CBool(.Cells("WorkDay").Value)
                cCalDay = mProjSpan.Days.Item(dDate)
                If Not cCalDay Is Nothing Then
                    cCalDay.Holiday(iPeriodIndex) = lNewValue
                    cCalDay.Workday(iPeriodIndex) = lNewValue2
                End If
            End If
        End With
    End Sub


    Private Sub dgvCalendar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvCalendars.Paint
        If Not bFormLoaded Then
            Exit Sub
        End If
        ' Paint fires repeatedly, so the flag stops later repaints from reloading the settings.
        If Not bGridViewLoaded Then
            LoadDialogSettingsFromFile(Me, False, True, True)
            bGridViewLoaded = True
        End If
    End Sub

    Private Sub frmTableCalendars_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres on the main form: with a top of 100, a main height of 600 and a form height of
        ' 200, Top is 100 + 300 - 100 = 300.
        Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        bFormLoaded = True
    End Sub
End Class
