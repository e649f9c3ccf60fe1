' Draws a month grid of 42 day buttons for a project span and shows each day's calendar data on
' them. The host supplies the span and calendar ID through ProjectSpan, the date limits through
' StartDate and EndDate, and sets FormLoaded; until both FormLoaded and a span are present, the
' control and button paint handlers do nothing. Each control paint lays out six Monday-first weeks
' through SetDayButton, which stores either a cCalendarDay or a plain Date in each button's Tag.
' The focus, hover and button paint handlers read that Tag to choose colors, overlay text and
' tooltip content, and focusing a day moves DisplayDate and refreshes the parent form.
Option Strict On

Public Class MyCalendar

    ''' <summary>
    ''' Source of the cCalendarDay objects looked up by date; while it is Nothing, both paint
    ''' handlers exit without drawing.
    ''' </summary>
    Private mProjectSpan As cProjectSpan
    ''' <summary>
    ''' Calendar ID passed to every per-calendar query on a day: Holiday, Workday, HoursWorking and
    ''' WorkDays.
    ''' </summary>
    Private mCalID As Integer
    Private mDay As cCalendarDay
    ''' <summary>
    ''' mDisplayDate picks the month shown and the day highlighted; mStartDate and mEndDate bound
    ''' the days that can be enabled.
    ''' </summary>
    Private mStartDate As Date, mEndDate As Date, mDisplayDate As Date

    Private mHolidayBrush As New SolidBrush(Color.Red)
    Private mWorkHoursBrush As New SolidBrush(Color.Green)
    Private mWorkDaysBrush As New SolidBrush(Color.Blue)
    Private mSpanDaysBrush As New SolidBrush(Color.Magenta)
    Private mTextPen As New Pen(Color.Black, 1)
    Private mTextFillBrush As New SolidBrush(Color.Beige)
    Private mToolTipTextFormat As New StringFormat
    Private mTextFont As Font = New Font("Arial", 8)
    Private mTextFormat As New StringFormat(StringFormatFlags.NoWrap)
    Private mMonthDays As New SortedList(Of DateTime, cCalendarDay)
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' True only while MyCalendar_Paint is laying out the buttons, and readable from outside the
    ''' control.
    ''' </summary>
    Public bPainting As Boolean
    Private mToolTipText As String
    ''' <summary>
    ''' Fixed box at 5,5 sized 50 by 25, set by the hover handler and drawn by DrawToolTip; the
    ''' tooltip the user sees is the txtToolTip text box.
    ''' </summary>
    Private mToolTipRect As New Rectangle
    Private mMouseHovered As Boolean
    Private mHoveredDay As cCalendarDay

    Private mMouseX As Integer, mMouseY As Integer

    ''' <summary>
    ''' Month number of the grid last painted; LostFocus uses it to tell days of the displayed month
    ''' from padding days.
    ''' </summary>
    Private mDisplayedMonthNo As Integer

    Private mParentForm As frmCalendar
    Public Property ParentCalForm() As frmCalendar
        Get
            Return mParentForm
        End Get
        Set(ByVal value As frmCalendar)
            mParentForm = value
        End Set
    End Property

    ''' <summary>
    ''' Must be called before painting can show anything. The ID given here applies to all later
    ''' per-day lookups, and neither assignment triggers a repaint.
    ''' </summary>
    Public Sub ProjectSpan(ByVal pCalID As Integer, ByVal pProjectSpan As cProjectSpan)
        mCalID = pCalID
        mProjectSpan = pProjectSpan
    End Sub

    ''' <summary>
    ''' Setting the start date also moves the displayed month to it and requests a repaint.
    ''' </summary>
    Public WriteOnly Property StartDate() As Date
        Set(ByVal value As Date)
            mStartDate = value
            mDisplayDate = mStartDate
            Invalidate()
        End Set
    End Property

    Public Property DisplayDate() As Date
        Get
            Return mDisplayDate
        End Get
        Set(ByVal value As Date)
            mDisplayDate = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' No repaint here; the new limit takes effect at the next paint.
    ''' </summary>
    Public WriteOnly Property EndDate() As Date
        Set(ByVal value As Date)
            mEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' The host sets this once it is ready; while it is False, both paint handlers exit at once.
    ''' </summary>
    Public Property FormLoaded() As Boolean
        Get
            Return bFormLoaded
        End Get
        Set(ByVal value As Boolean)
            bFormLoaded = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by the control and all 42 day buttons. Only a button whose Tag is a cCalendarDay
    ''' produces a tooltip, so padding and out-of-range days show none.
    ''' </summary>
    Private Sub MyCalendar_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover, _
       btnDay1.MouseHover, btnDay2.MouseHover, btnDay3.MouseHover, btnDay4.MouseHover, btnDay5.MouseHover, btnDay6.MouseHover, btnDay7.MouseHover, _
       btnDay8.MouseHover, btnDay9.MouseHover, btnDay10.MouseHover, btnDay11.MouseHover, btnDay12.MouseHover, btnDay13.MouseHover, btnDay14.MouseHover, _
       btnDay15.MouseHover, btnDay16.MouseHover, btnDay17.MouseHover, btnDay18.MouseHover, btnDay19.MouseHover, btnDay20.MouseHover, btnDay21.MouseHover, _
       btnDay22.MouseHover, btnDay23.MouseHover, btnDay24.MouseHover, btnDay25.MouseHover, btnDay26.MouseHover, btnDay27.MouseHover, btnDay28.MouseHover, _
       btnDay29.MouseHover, btnDay30.MouseHover, btnDay31.MouseHover, btnDay32.MouseHover, btnDay33.MouseHover, btnDay34.MouseHover, btnDay35.MouseHover, _
       btnDay36.MouseHover, btnDay37.MouseHover, btnDay38.MouseHover, btnDay39.MouseHover, btnDay40.MouseHover, btnDay41.MouseHover, btnDay42.MouseHover
        If TypeOf sender Is Button Then
            Dim btnDay As Button = CType(sender, Button)
            If TypeOf btnDay.Tag Is cCalendarDay Then
                Dim oDay As cCalendarDay = CType(btnDay.Tag, cCalendarDay)
                If Not oDay Is Nothing Then
                    mToolTipRect.Y = 5
                    mToolTipRect.X = 5
                    mToolTipRect.Width = 50
                    mToolTipRect.Height = 25
                    ' The tooltip has two lines: the date and day name, then the day's holiday and
                    ' workday flags for the current calendar ID.
                    Dim sDate As String = oDay.DayDate.ToString("MM/dd/yy") & " - " & oDay.Name
                    Dim sInfo As String = "Holiday:" & oDay.Holiday(mCalID).ToString & "  Workday:" & oDay.Workday(mCalID).ToString
                    ' The tooltip opens 5 pixels right of the button and 5 above it, clamped to
                    ' the top edge. If its right side passes the client width, it moves to the left of the
                    ' button instead.
                    txtToolTip.Left = btnDay.Right + 5
                    txtToolTip.Top = btnDay.Top - 5
                    If txtToolTip.Top < 0 Then
                        txtToolTip.Top = 5
                    End If

                    ' The box is sized to the longer of the two lines, judged by character count
                    ' rather than measured width. The width is that line's measured width plus 5,
                    ' and the height is two line heights plus 5.
                    Dim textSize As SizeF
                    Dim g As Graphics = txtToolTip.CreateGraphics
                    If sDate.Length > sInfo.Length Then
                        textSize = g.MeasureString(sDate, mTextFont)
                    Else
                        textSize = g.MeasureString(sInfo, mTextFont)
                    End If
                    g.Dispose()
                    txtToolTip.Width = CType(textSize.Width + 5, Integer)
                    txtToolTip.Height = CType((textSize.Height * 2) + 5, Integer)
                    mToolTipText = sDate & Chr(13) & Chr(10) & sInfo
                    If txtToolTip.Right > Me.ClientSize.Width Then
                        txtToolTip.Left = btnDay.Left - txtToolTip.Width - 5
                    End If
                    ' The hover state is recorded first, and Refresh repaints the control before
                    ' the text box is filled and shown.
                    mMouseHovered = True
                    mHoveredDay = oDay
                    Me.Refresh()
                    txtToolTip.Text = mToolTipText
                    txtToolTip.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills and outlines mToolTipRect on the Graphics passed in, using the beige brush and the
    ''' black pen.
    ''' </summary>
    Public Sub DrawToolTip(ByVal pG As Graphics)
        Dim g As Graphics = Me.CreateGraphics
        pG.FillRectangle(mTextFillBrush, mToolTipRect)
        pG.DrawRectangle(mTextPen, mToolTipRect)
        pG.DrawString("Test", mTextFont, mTextFillBrush, mToolTipRect, mToolTipTextFormat)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Converts the pointer position from the button's own coordinates to the control's by adding
    ''' the button's Left and Top. For example, e.X 10 on a button at Left 60 stores 70. Moves over
    ''' the control itself are ignored.
    ''' </summary>
    Private Sub MyCalendar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, _
       btnDay1.MouseMove, btnDay2.MouseMove, btnDay3.MouseMove, btnDay4.MouseMove, btnDay5.MouseMove, btnDay6.MouseMove, btnDay7.MouseMove, _
       btnDay8.MouseMove, btnDay9.MouseMove, btnDay10.MouseMove, btnDay11.MouseMove, btnDay12.MouseMove, btnDay13.MouseMove, btnDay14.MouseMove, _
       btnDay15.MouseMove, btnDay16.MouseMove, btnDay17.MouseMove, btnDay18.MouseMove, btnDay19.MouseMove, btnDay20.MouseMove, btnDay21.MouseMove, _
       btnDay22.MouseMove, btnDay23.MouseMove, btnDay24.MouseMove, btnDay25.MouseMove, btnDay26.MouseMove, btnDay27.MouseMove, btnDay28.MouseMove, _
       btnDay29.MouseMove, btnDay30.MouseMove, btnDay31.MouseMove, btnDay32.MouseMove, btnDay33.MouseMove, btnDay34.MouseMove, btnDay35.MouseMove, _
       btnDay36.MouseMove, btnDay37.MouseMove, btnDay38.MouseMove, btnDay39.MouseMove, btnDay40.MouseMove, btnDay41.MouseMove, btnDay42.MouseMove
        If TypeOf sender Is Button Then
            Dim btnSender As Button = CType(sender, Button)
            mMouseX = btnSender.Left + e.X
            mMouseY = btnSender.Top + e.Y
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the whole 42-button grid on each control paint: leading days from the previous
    ''' month, the displayed month, then the next month's first days.
    ''' </summary>
    Private Sub MyCalendar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not bFormLoaded Then
            Exit Sub
        End If
        If mProjectSpan Is Nothing Then
            Exit Sub
        End If
        bPainting = True
        mMonthDays.Clear()
        Dim sDate As String = mDisplayDate.Month.ToString & "/1/" & mDisplayDate.Year.ToString
        'Create new date for 1st day of month
        Dim dDate As Date = New Date(mDisplayDate.Year, mDisplayDate.Month, 1)
        'Get number of first day in week based on 7 day week starting on Monday
        Dim iFirstDayofMonth As Integer = Weekday(dDate, FirstDayOfWeek.Monday)
        Dim diWeekDay As Integer = iFirstDayofMonth - 1  'need to adjust for 7 day week starting on Monday
        Dim dateIterate As Date
        Dim ndx, i, iMonthEnd As Integer
        mDisplayedMonthNo = mDisplayDate.Month
        ' Weekday with Monday first returns 1 for Monday through 7 for Sunday, so diWeekDay is the
        ' count of leading days. If the first of the month is a Wednesday, diWeekDay is 2, and
        ' buttons 1 and 2 get offsets -2 and -1, the previous month's last two days. If it is a
        ' Monday, this loop is skipped.
        For i = 1 To diWeekDay
            ndx = i - (diWeekDay + 1)
            dateIterate = dDate.AddDays(ndx)
            Call SetDayButton(i, dateIterate, Color.Ivory)
        Next
        ndx = i
        ' The loop variable starts from the previous loop's exit value, diWeekDay + 1, so that
        ' button shows day 1. With diWeekDay 2 and a 31-day month, this fills buttons 3 through
        ' 33.
        For i = i To diWeekDay + LastDayOfMonth()
            dateIterate = dDate.AddDays(i - (diWeekDay + 1))
            Call SetDayButton(i, dateIterate, Color.LightGray)
        Next
        ' The remaining buttons take the next month's first days. Six weeks of 42 cells always
        ' suffice, since at most 6 leading days plus 31 days use 37 buttons.
        For i = i To 42
            dateIterate = dDate.AddDays(i - (diWeekDay + 1))
            Call SetDayButton(i, dateIterate, Color.Ivory)
        Next
        bPainting = False
    End Sub

    ''' <summary>
    ''' Returns the day on the focused day button, or Nothing when no button has focus or the
    ''' focused one holds a plain Date.
    ''' </summary>
    Public ReadOnly Property Selected() As cCalendarDay
        Get
            For Each ctrl As Control In Controls
                If TypeOf ctrl Is Button Then
                    If ctrl.Focused Then
                        If TypeOf (ctrl).Tag Is cCalendarDay Then
                            Return CType((ctrl).Tag, cCalendarDay)
                        End If
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Finds the button by name and exits quietly unless exactly one control matches. Days outside
    ''' the start/end range, or missing from the project span, get their Date as Tag, are disabled
    ''' and shown pink; the other handlers tell them apart by the Tag type.
    ''' </summary>
    Public Sub SetDayButton(ByVal pDay As Integer, ByVal pDate As Date, ByVal pDefColor As Color)
        Dim btnDay As Control
        Dim ctrlList() As Control = Me.Controls.Find("btnDay" & pDay.ToString, False)
        If ctrlList.Length = 1 Then
            btnDay = ctrlList(0)
        Else
            Exit Sub
        End If
        If pDate.CompareTo(mStartDate) < 0 Then
            btnDay.Tag = pDate
            btnDay.Text = pDate.Day.ToString
            btnDay.Enabled = False
            btnDay.BackColor = Color.LightPink
            Exit Sub
        ElseIf pDate.CompareTo(mEndDate) > 0 Then
            btnDay.Tag = pDate
            btnDay.Text = pDate.Day.ToString
            btnDay.Enabled = False
            btnDay.BackColor = Color.LightPink
            Exit Sub
        End If
        ' The project span is queried only for dates inside the start/end range.
        Dim oDay As cCalendarDay = mProjectSpan.Day(pDate)
        If Not oDay Is Nothing Then
            If oDay.DayDate = #12/24/2009# Then
                Debug.Print("Cal Date 12/24/09")
            End If
            btnDay.Tag = oDay
            btnDay.Text = oDay.DayDate.Day.ToString
            btnDay.Enabled = True
            ' Equals compares date and time, so the highlight needs mDisplayDate at midnight, like
            ' pDate. The highlighted button is selected, which can raise GotFocus, and its workday
            ' and holiday flags are copied into the parent form's check boxes, so ParentCalForm
            ' must be set by then.
            If pDate.Equals(mDisplayDate) Then
                btnDay.Select()
                btnDay.BackColor = Color.LightGreen
                If oDay.Workday(mCalID) Then
                    mParentForm.chkWorkDay.Checked = True
                Else
                    mParentForm.chkWorkDay.Checked = False
                End If
                If oDay.Holiday(mCalID) Then
                    mParentForm.chkHoliday.Checked = True
                Else
                    mParentForm.chkHoliday.Checked = False
                End If
            Else
                btnDay.BackColor = pDefColor
            End If
        Else
            btnDay.Tag = pDate
            btnDay.Text = pDate.Day.ToString
            btnDay.Enabled = False
            btnDay.BackColor = Color.LightPink
        End If

    End Sub

    ''' <summary>
    ''' Full month name for the month number, from the Visual Basic MonthName function in the
    ''' current culture.
    ''' </summary>
    Public Function sMonth(ByVal piMonth As Integer) As String
        Return MonthName(piMonth)
    End Function

    ''' <summary>
    ''' The day before the next month's first date, so a 30-day display month returns 30 and a
    ''' leap-year February returns 29.
    ''' </summary>
    Public Function LastDayOfMonth() As Integer
        Return NextMonthFirstDate.AddDays(-1).Day

    End Function
    Public Function LastDateOfMonth() As Date
        Return NextMonthFirstDate.AddDays(-1)
    End Function
    ''' <summary>
    ''' Builds the first of the following month as text from the month name, "/1/" and the year,
    ''' then converts it with CType, so the conversion depends on the current culture. Month 12
    ''' rolls over to month 1 of the next year.
    ''' </summary>
    Public ReadOnly Property NextMonthFirstDate() As Date
        Get
            Dim monthNo As Integer = Month(mDisplayDate)
            Dim yearNo As Integer = Year(mDisplayDate)
            Dim nextMonth, NextYear As Integer
            If monthNo = 12 Then
                nextMonth = 1
                NextYear = yearNo + 1
            Else
                nextMonth = monthNo + 1
                NextYear = yearNo
            End If
            Dim sNext As String = sMonth(nextMonth) & "/1/" & NextYear
            Return CType(sNext, Date)

        End Get
    End Property

    ''' <summary>
    ''' Focusing a day moves the display date to it without Invalidate and refreshes the parent form
    ''' instead. The cast expects a cCalendarDay Tag, which SetDayButton stores only on enabled
    ''' buttons.
    ''' </summary>
    Private Sub btnDay_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       btnDay1.GotFocus, btnDay2.GotFocus, btnDay3.GotFocus, btnDay4.GotFocus, btnDay5.GotFocus, btnDay6.GotFocus, btnDay7.GotFocus, _
       btnDay8.GotFocus, btnDay9.GotFocus, btnDay10.GotFocus, btnDay11.GotFocus, btnDay12.GotFocus, btnDay13.GotFocus, btnDay14.GotFocus, _
       btnDay15.GotFocus, btnDay16.GotFocus, btnDay17.GotFocus, btnDay18.GotFocus, btnDay19.GotFocus, btnDay20.GotFocus, btnDay21.GotFocus, _
       btnDay22.GotFocus, btnDay23.GotFocus, btnDay24.GotFocus, btnDay25.GotFocus, btnDay26.GotFocus, btnDay27.GotFocus, btnDay28.GotFocus, _
       btnDay29.GotFocus, btnDay30.GotFocus, btnDay31.GotFocus, btnDay32.GotFocus, btnDay33.GotFocus, btnDay34.GotFocus, btnDay35.GotFocus, _
       btnDay36.GotFocus, btnDay37.GotFocus, btnDay38.GotFocus, btnDay39.GotFocus, btnDay40.GotFocus, btnDay41.GotFocus, btnDay42.GotFocus
        Dim sdBtn As Button = CType(sender, Button)
        Dim oDay As cCalendarDay = CType(sdBtn.Tag, cCalendarDay)
        If Not oDay Is Nothing Then
            mDisplayDate = oDay.DayDate
            mParentForm.Refresh()
        End If
        sdBtn.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Restores the color the grid paint would give: light gray for a day of the displayed month,
    ''' ivory for a padding day, and pink when the Tag is a plain Date. It also clears the hover
    ''' state and hides the tooltip.
    ''' </summary>
    Private Sub btnDay_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       btnDay1.LostFocus, btnDay2.LostFocus, btnDay3.LostFocus, btnDay4.LostFocus, btnDay5.LostFocus, btnDay6.LostFocus, btnDay7.LostFocus, _
       btnDay8.LostFocus, btnDay9.LostFocus, btnDay10.LostFocus, btnDay11.LostFocus, btnDay12.LostFocus, btnDay13.LostFocus, btnDay14.LostFocus, _
       btnDay15.LostFocus, btnDay16.LostFocus, btnDay17.LostFocus, btnDay18.LostFocus, btnDay19.LostFocus, btnDay20.LostFocus, btnDay21.LostFocus, _
       btnDay22.LostFocus, btnDay23.LostFocus, btnDay24.LostFocus, btnDay25.LostFocus, btnDay26.LostFocus, btnDay27.LostFocus, btnDay28.LostFocus, _
       btnDay29.LostFocus, btnDay30.LostFocus, btnDay31.LostFocus, btnDay32.LostFocus, btnDay33.LostFocus, btnDay34.LostFocus, btnDay35.LostFocus, _
       btnDay36.LostFocus, btnDay37.LostFocus, btnDay38.LostFocus, btnDay39.LostFocus, btnDay40.LostFocus, btnDay41.LostFocus, btnDay42.LostFocus

        Dim sdBtn As Button = CType(sender, Button)
        If TypeOf (sdBtn.Tag) Is cCalendarDay Then
            Dim oDay As cCalendarDay = CType(sdBtn.Tag, cCalendarDay)
            If oDay.DayDate.Month = mDisplayedMonthNo Then
                sdBtn.BackColor = Color.LightGray
            Else
                sdBtn.BackColor = Color.Ivory
            End If
        Else
            sdBtn.BackColor = Color.LightPink
        End If
        mMouseHovered = False
        txtToolTip.Visible = False
    End Sub

    ''' <summary>
    ''' Overlays day data on each enabled button: an H at the top right for holidays, then centered
    ''' rows at y 16, 27 and 38 for hours working, work days and span days. Disabled buttons hold a
    ''' Date Tag and are skipped before the cast. Any exception while drawing is swallowed, so the
    ''' button's normal painting still completes.
    ''' </summary>
    Private Sub btnDay_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _
       btnDay1.Paint, btnDay2.Paint, btnDay3.Paint, btnDay4.Paint, btnDay5.Paint, btnDay6.Paint, btnDay7.Paint, _
       btnDay8.Paint, btnDay9.Paint, btnDay10.Paint, btnDay11.Paint, btnDay12.Paint, btnDay13.Paint, btnDay14.Paint, _
       btnDay15.Paint, btnDay16.Paint, btnDay17.Paint, btnDay18.Paint, btnDay19.Paint, btnDay20.Paint, btnDay21.Paint, _
       btnDay22.Paint, btnDay23.Paint, btnDay24.Paint, btnDay25.Paint, btnDay26.Paint, btnDay27.Paint, btnDay28.Paint, _
       btnDay29.Paint, btnDay30.Paint, btnDay31.Paint, btnDay32.Paint, btnDay33.Paint, btnDay34.Paint, btnDay35.Paint, _
       btnDay36.Paint, btnDay37.Paint, btnDay38.Paint, btnDay39.Paint, btnDay40.Paint, btnDay41.Paint, btnDay42.Paint

        If Not bFormLoaded Then
            Exit Sub
        End If
        If mProjectSpan Is Nothing Then
            Exit Sub
        End If
        Dim btnDay As Button = CType(sender, Button)
        Try
            Dim g As Graphics = e.Graphics

            'Skip invalid days
            If Not btnDay.Enabled Then
                Exit Sub
            End If

            Dim oDay As cCalendarDay = CType(btnDay.Tag, cCalendarDay)
            If Not oDay Is Nothing Then
            Else
                Exit Sub
            End If
            If oDay.Holiday(mCalID) Then
                g.DrawString("H", mTextFont, mHolidayBrush, btnDay.Width - 15, 0)
            End If
            Dim rect As Rectangle = New Rectangle(0, 16, btnDay.Width, 15)
            g.DrawString(oDay.HoursWorking(mCalID).ToString, mTextFont, mWorkHoursBrush, rect, mTextFormat)
            rect = New Rectangle(0, 27, btnDay.Width, 15)
            g.DrawString(oDay.WorkDays(mCalID).ToString, mTextFont, mWorkDaysBrush, rect, mTextFormat)
            rect = New Rectangle(0, 38, btnDay.Width, 15)
            g.DrawString(oDay.SpanDays.ToString, mTextFont, mSpanDaysBrush, rect, mTextFormat)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After the designer builds the buttons, the constructor sets mTextFormat to center alignment,
    ''' which centers the overlay rows drawn by btnDay_Paint.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTextFormat.Alignment = StringAlignment.Center
    End Sub

    ''' <summary>
    ''' Leaving any day button clears the hover state and hides the tooltip, as losing focus does.
    ''' </summary>
    Private Sub btnDay1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       btnDay1.MouseLeave, btnDay2.MouseLeave, btnDay3.MouseLeave, btnDay4.MouseLeave, btnDay5.MouseLeave, btnDay6.MouseLeave, btnDay7.MouseLeave, _
       btnDay8.MouseLeave, btnDay9.MouseLeave, btnDay10.MouseLeave, btnDay11.MouseLeave, btnDay12.MouseLeave, btnDay13.MouseLeave, btnDay14.MouseLeave, _
       btnDay15.MouseLeave, btnDay16.MouseLeave, btnDay17.MouseLeave, btnDay18.MouseLeave, btnDay19.MouseLeave, btnDay20.MouseLeave, btnDay21.MouseLeave, _
       btnDay22.MouseLeave, btnDay23.MouseLeave, btnDay24.MouseLeave, btnDay25.MouseLeave, btnDay26.MouseLeave, btnDay27.MouseLeave, btnDay28.MouseLeave, _
       btnDay29.MouseLeave, btnDay30.MouseLeave, btnDay31.MouseLeave, btnDay32.MouseLeave, btnDay33.MouseLeave, btnDay34.MouseLeave, btnDay35.MouseLeave, _
       btnDay36.MouseLeave, btnDay37.MouseLeave, btnDay38.MouseLeave, btnDay39.MouseLeave, btnDay40.MouseLeave, btnDay41.MouseLeave, btnDay42.MouseLeave
        mMouseHovered = False
        txtToolTip.Visible = False
    End Sub
End Class
