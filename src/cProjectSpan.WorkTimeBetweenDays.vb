' Converts between calendar dates, work-day counts and working time for a span of calendar days,
' and steps through those days. Lookups by date go through mDays, and positional walks go through
' mDayList. The walks stop on the first day on or after a target date, so they rely on mDayList
' being in date order. Whole-day counts come from differences between two days' WorkDays numbers
' for a calendar, while the second, minute and hour methods add up per-day working time by walking
' the list. Most errors are printed to the debug output, and the property then returns its type's
' default. WorkDayNumber can add days, refresh the chart and change mSelectedDay while it is being
' read.
Partial Public Class cProjectSpan

#Region "Member Variables"
#End Region

#Region "Methods"

  ''' <summary>
  ''' Counts workdays from pStartDay up to pEndDay by stepping with NextWorkDayFromDay and testing
  ''' each day reached; a null argument gives 0. When pStartDay is not before pEndDay the loop is
  ''' skipped, so only the start day can be counted. Example: Monday to Friday with every weekday a
  ''' workday counts Monday to Thursday in the loop and Friday after it, giving 5.
  ''' </summary>
  Public Function WorkDaysBetweenDays(ByVal pCalZID As Integer, ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay) As Integer
    Dim WorkDays As Integer = 0
    Dim oDay As cCalendarDay

    If (pStartDay Is Nothing) Or (pEndDay Is Nothing) Then Return 0

    oDay = pStartDay

    ' The comparison uses cCalendarDay's own < operator; the loop ends on the first day reached
    ' that is not before pEndDay, or when no further work day exists.
    Do While oDay < pEndDay

      '-- Add a Workday
      If oDay.Workday(pCalZID) Then
        WorkDays += 1
      End If

      '-- Get the next Work Day:
      oDay = NextWorkDayFromDay(pCalZID, oDay)

      ' When the days run out, oDay is Nothing and the final check below adds nothing.
      If (oDay Is Nothing) Then Exit Do

    Loop

    ' The day the loop stopped on counts here if it is a workday; because the loop steps work day
    ' to work day, this can be a day after pEndDay when pEndDay is not itself a workday.
    If Not (oDay Is Nothing) Then
      '-- Add a Workday
      If oDay.Workday(pCalZID) Then
        WorkDays += 1
      End If
    End If

    Return WorkDays

  End Function

  ''' <summary>
  ''' Counts work days between two dates, including both ends and in either order. It subtracts the
  ''' days' WorkDays numbers for pCalZID and adds 1 when the earlier day is itself a workday.
  ''' Example: numbers 10 and 15 with the earlier day a workday give 15 - 10 + 1 = 6, whichever date
  ''' is passed first. A date missing from mDays, or any other exception, is caught and leaves the
  ''' result 0.
  ''' </summary>
  Public ReadOnly Property WorkDaysBetweenDatesInclusive(ByVal pCalZID As Integer, _
                                                         ByVal pDay1 As Date, _
                                                         ByVal pDay2 As Date) As Integer
    Get
      Dim ReturnVal As Integer
      Dim lStartDay As cCalendarDay
      Dim lEndday As cCalendarDay

      Try
        lStartDay = mDays(pDay1.Date)
        lEndday = mDays(pDay2.Date)


        ' In the reverse order lEndday is the earlier day, so its workday status decides the +1.
        If (lEndday.DayDate < lStartDay.DayDate) Then
          '-- reverse: 
          If lEndday.Workday(pCalZID) Then
            ReturnVal = (lStartDay.WorkDays(pCalZID) - lEndday.WorkDays(pCalZID)) + 1
          Else
            ReturnVal = (lStartDay.WorkDays(pCalZID) - lEndday.WorkDays(pCalZID))
          End If


        ElseIf (lEndday.DayDate > lStartDay.DayDate) Then
          '-- normal:
          If lStartDay.Workday(pCalZID) Then
            ReturnVal = (lEndday.WorkDays(pCalZID) - lStartDay.WorkDays(pCalZID)) + 1
          Else
            ReturnVal = (lEndday.WorkDays(pCalZID) - lStartDay.WorkDays(pCalZID))
          End If

        ElseIf lStartDay.Workday(pCalZID) Then
          ReturnVal = 1
        End If

      Catch ex As Exception
        Debug.Print("cProjectSpan:WorkDaysBetweenDatesInclusive - " & Err.Description)
      End Try

      Return ReturnVal
    End Get
  End Property


  ''' <summary>
  ''' Signed work-day count built from the difference of WorkDays numbers; forward ranges count both
  ''' ends and reverse ranges give a negative number. Forward example: start number 10 on a workday
  ''' and end number 14 give 14 - 10 + 1 = 5. Reverse example: start number 15 on a workday and end
  ''' 10 give 10 - 15 + 1 = -4.
  ''' </summary>
  Public ReadOnly Property WorkDaysBetweenDates(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pDay2 As Date, Optional ByVal pCalNo As Integer = 0) As Double
    Get
      '-- This function uses Work Day Numbers to make its calculation:

      '-- Added the +1 to make it count the start date as 1

      On Error GoTo ErrorHandler
      Dim StartDay As cCalendarDay
      Dim EndDay As cCalendarDay


      StartDay = mDays.Item(pDay1.Date)
      EndDay = mDays.Item(pDay2.Date)


      ' In the reverse case the later date is StartDay, so its workday status adds the +1 to the
      ' negative difference.
      If EndDay.DayDate < StartDay.DayDate Then
        '-- reverse: 
        If StartDay.Workday(pCalID) Then
          Return (EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID)) + 1
        Else
          Return (EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID))
        End If


      ElseIf EndDay.DayDate = StartDay.DayDate Then
        If StartDay.Workday(pCalID) Then Return 1
        Return 0
      End If

      Dim StartDayWorkDay As Integer
      Dim EndDayWorkDay As Integer
      Dim Days As Integer

      StartDayWorkDay = StartDay.WorkDays(pCalID)
      EndDayWorkDay = EndDay.WorkDays(pCalID)

      ' A negative WorkDays number on either day, or an end number not above the start, falls
      ' through to Exit Property and returns 0.
      If StartDayWorkDay >= 0 And EndDayWorkDay >= 0 Then
        If EndDayWorkDay > StartDayWorkDay Then
          Days = EndDayWorkDay - StartDayWorkDay
          If StartDay.Workday(pCalID) Then
            Days = Days + 1
          End If
          Return Days
        Else
          Return 0
        End If
      End If

      Exit Property

' Any runtime error, such as a date with no entry in mDays, is printed and the property returns 0.
ErrorHandler:
      Debug.Print("cProjectSpan:WorkDaysBetweenDates - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property
  ''' <summary>
  ''' Adds the calendar by its GUID, then calls UpdateCalendarDays for the project so the days
  ''' reflect the calendar list after the add; each call repeats that update.
  ''' </summary>
  Public Sub AddCalendarByGUID(ByVal pCalendar As cCalendar, _
                               Optional ByVal pFromProjSpan As cProjectSpan = Nothing)
    Calendars.AddByGUID(pCalendar)
    UpdateCalendarDays(mProject, Nothing, -1, -1)
  End Sub
  ''' <summary>
  ''' Work weeks between two dates: the end number minus the start number plus 1, divided by
  ''' conDaysPerWorkWeek. Unlike the day counts above, the +1 is added whether or not the start is a
  ''' workday. Reversed dates give a negative or zero result, for example 10 - 11 + 1 = 0.
  ''' </summary>
  Public ReadOnly Property WorkWeeks5dBetweenDates(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pday2 As Date) As Double
    Get
      '--this should add +1 for the end date.
      '  -Otherwise it's exclusive of it's start 
      '  -- and disjointed from it's end date.

      On Error GoTo ErrorEscape
      Dim StartDay As cCalendarDay
      Dim EndDay As cCalendarDay

      StartDay = mDays.Item(pDay1.Date)
      EndDay = mDays.Item(pday2.Date)

      ' Both lookups must succeed; otherwise the getter exits returning 0.
      If Not StartDay Is Nothing And Not EndDay Is Nothing Then
        Return ((EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID)) + 1) / conDaysPerWorkWeek
      End If

      Exit Property

ErrorEscape:
      Debug.Print("cProjectSpan:WorkWeeks5dBetweenDates - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property


  ''' <summary>
  ''' Same inclusive work-day difference as WorkWeeks5dBetweenDates, divided by conDaysPerWeek
  ''' instead of conDaysPerWorkWeek.
  ''' </summary>
  Public ReadOnly Property WorkWeeks7dBetweenDates(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pDay2 As Date) As Double
    Get
      '--this should add +1 for the end date.
      '  -Otherwise it's exclusive of it's start 
      '  -- and disjointed from it's end date.

      On Error GoTo ErrorEscape
      Dim StartDay As cCalendarDay
      Dim EndDay As cCalendarDay

      StartDay = mDays.Item(pDay1.Date)
      EndDay = mDays.Item(pDay2.Date)

      If Not StartDay Is Nothing And Not EndDay Is Nothing Then
        Return ((EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID)) + 1) / conDaysPerWeek
      End If

      Exit Property

ErrorEscape:
      Debug.Print("cProjectSpan:WorkWeeks7dBetweenDates - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property

  ''' <summary>
  ''' Inclusive work-day difference divided by a fixed 30. Example: WorkDays numbers 10 and 19 give
  ''' (19 - 10 + 1) / 30 = 10 / 30, about 0.333.
  ''' </summary>
  Public ReadOnly Property WorkMonthsBetweenDates(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pDay2 As Date) As Double
    Get
      '--this should add +1 for the end date.
      '  -Otherwise it's exclusive of it's start date while 
      '  -- disjointed from it's end date.

      On Error GoTo ErrorEscape
      Dim StartDay As cCalendarDay
      Dim EndDay As cCalendarDay

      StartDay = mDays.Item(pDay1.Date)
      EndDay = mDays.Item(pDay2.Date)

      If Not StartDay Is Nothing And Not EndDay Is Nothing Then
        Return ((EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID)) + 1) / 30
      End If

      Exit Property

ErrorEscape:
      Debug.Print("cProjectSpan:WorkMonthsBetweenDates - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property
  ''' <summary>
  ''' Inclusive work-day difference divided by a fixed 365, so a count made only of work days gives
  ''' less than 1 for a calendar year that has non-working days. Example: 260 work days give about
  ''' 0.712.
  ''' </summary>
  Public ReadOnly Property WorkYearsBetweenDates(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pDay2 As Date) As Double
    Get
      '--this should add +1 for the end date.
      '  -Otherwise it's exclusive of it's start date while 
      '  -- disjointed from it's end date.

      On Error GoTo ErrorEscape
      Dim StartDay As cCalendarDay
      Dim EndDay As cCalendarDay

      StartDay = mDays.Item(pDay1.Date)
      EndDay = mDays.Item(pDay2.Date)

      If Not StartDay Is Nothing And Not EndDay Is Nothing Then
        Return ((EndDay.WorkDays(pCalID) - StartDay.WorkDays(pCalID)) + 1) / 365
      End If

      Exit Property

ErrorEscape:
      Debug.Print("cProjectSpan:WorkYearsBetweenDates - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property

  ''' <summary>
  ''' Finds the day whose WorkDays number for pCalID equals pWorkDayNumber, and extends the span
  ''' when the number lies outside it. Numbers of 0 or below insert work days and return the first
  ''' day of the list. Larger numbers start from the day at list position pWorkDayNumber - 1, then
  ''' step forward or back through work days until the number matches. The result is Nothing when no
  ''' matching day can be reached.
  ''' </summary>
  Public ReadOnly Property WorkDayNumber(ByVal pProject As cDalreliaProject, ByVal pCalID As Integer, ByVal pWorkDayNumber As Long) As cCalendarDay
    Get
      '-- Takes the pWorkDayNumber and returns the associated day 
      '   or, if it doesn't exist, it creates it.

      '-- Check Variables
      Dim PrevWorkDay As cCalendarDay
      Dim PrevWorkDayNumber As cCalendarDay = Nothing
      Dim TargetDayNumber As cCalendarDay = Nothing
      Dim CurWorkDayNumber As Long = 0
      Dim WorkDaysAreInValid As Boolean = False
      Dim PrevNumber As Long = 0
      Dim LastNumber As Long = 0
      Dim WorkDaysToAdd As Integer
      Dim WorkDaysToDeduct As Integer = 0

      '-- Invalid Work Day Number
      If pWorkDayNumber > (mDays.Count) Or pWorkDayNumber < 1 Then
        Debug.Print("colProjectDays:WorkDayNumber - Invalid Work Day Number: " & pWorkDayNumber)
      End If

      '-- Quick Validations:

      PrevWorkDay = Nothing

      '-- If this is the first day of the project, just return the first item in the collection:
      If pWorkDayNumber <= 0 Then
        ' Inserts one more work day than the number's magnitude, so -2 inserts 3 and 0 inserts 1,
        ' then takes the first day of the list.
        WorkDaysToDeduct = (pWorkDayNumber * -1) + 1
        InsertWorkDays(pProject, pCalID, WorkDaysToDeduct)
        PrevWorkDay = mDayList.Item(0)

      Else

        '-- First, Check the Work Day at the Previous Work Day Number Location:
        PrevWorkDayNumber = mDayList.Item(pWorkDayNumber - 1)


        ' Position pWorkDayNumber - 1 is past the end of mDayList, so the search starts from the
        ' last day and adds work days if that day's number is still below the target.
        If PrevWorkDayNumber Is Nothing Then

          '-- Need to Add Days:

          '-- Get the Last Work Day:
          PrevWorkDayNumber = mDayList.Item(mDays.Count() - 1)


          If Not PrevWorkDayNumber Is Nothing Then

            '-- Check if it is less than WorkDayNumber, if it is implement Offset by two functionality:
            If PrevWorkDayNumber.WorkDays(pCalID) < pWorkDayNumber Then
              ' Adds exactly the shortfall, so a last-day number of 40 and a target of 45 add 5;
              ' the positional lookup is then retried.
              AddWorkDays(pProject, pCalID, pWorkDayNumber - PrevWorkDayNumber.WorkDays(pCalID))

              '-- Get the Previous WorkDayNumber:
              PrevWorkDayNumber = mDayList.Item(pWorkDayNumber - 1)
              If PrevWorkDayNumber Is Nothing Then
                Debug.Print("colProjectDays:WorkDayNumber - Unable to create Work Day Number: " & pWorkDayNumber)

                Exit Property
              End If
            End If
          Else
            '-- Project Doesn't have Workdays:
            Debug.Print("colProjectDays:WorkDayNumber - Work Day Number not found: " & pWorkDayNumber)
            Exit Property
          End If
        End If

        '-- Ensure Adequate Work Days beyond Previous Day Number:
        If pWorkDayNumber = PrevWorkDayNumber.WorkDays(pCalID) Then

          PrevWorkDay = PrevWorkDayNumber

        Else
          ' PrevNumber holds the last known work-day number, which sets the size of each extension
          ' below.
          PrevNumber = pWorkDayNumber - 1

          ' Walks forward one work day at a time; TargetDayNumber keeps the last day reached so
          ' the walk can resume from it after days are added.
          Do While PrevWorkDayNumber.WorkDays(pCalID) < pWorkDayNumber
            TargetDayNumber = PrevWorkDayNumber
            PrevWorkDayNumber = NextWorkDayFromDay(pCalID, PrevWorkDayNumber)

            If PrevWorkDayNumber Is Nothing Then
              LastNumber = mDays.Count()
              '--Attempt to add days if at least 1 was found:
              If pWorkDayNumber - PrevNumber < 30 Then
                WorkDaysToAdd = 30
              Else
                WorkDaysToAdd = pWorkDayNumber - PrevNumber
              End If

              If AddWorkDays(pProject, pCalID, WorkDaysToAdd) = True Then


                ' After a successful add, both ProjChart refresh methods are called and
                ' mSelectedDay moves to the next work day after TargetDayNumber.
                mProject.ProjChart.pbxCalendarRefresh()
                mProject.ProjChart.pbxChartRefresh()

                '-- Set the Next Work Day Number:
                PrevWorkDayNumber = NextWorkDayFromDay(pCalID, TargetDayNumber)
                mSelectedDay = PrevWorkDayNumber


              End If

              If PrevWorkDayNumber Is Nothing Then
                Debug.Print("colProjectDays:WorkDayNumber - Unable to create Work Day Number: " & pWorkDayNumber)
                Exit Property
              End If

              PrevNumber = PrevWorkDayNumber.WorkDays(pCalID)

            End If

          Loop

          ' If the forward walk or the positional lookup landed past the target, step back through
          ' work days until the number is no longer above it.
          Do While PrevWorkDayNumber.WorkDays(pCalID) > pWorkDayNumber
            PrevWorkDayNumber = PrevWorkDayFromDay(pCalID, PrevWorkDayNumber)

            If PrevWorkDayNumber Is Nothing Then
              ' Reaching the start of the span here shows a message box and ends the walk, leaving
              ' the result Nothing.
              MsgBox("Need to add days to beginning of project -> See MKD", MsgBoxStyle.Critical)

            End If

            If Not PrevWorkDayNumber Is Nothing Then
              PrevNumber = PrevWorkDayNumber.WorkDays(pCalID)
            Else
              Exit Do
            End If
          Loop

          ' Only an exact number match yields a day; a day whose number went past the target
          ' returns Nothing.
          If PrevWorkDayNumber Is Nothing Then
            PrevWorkDay = Nothing
          ElseIf PrevWorkDayNumber.WorkDays(pCalID) = pWorkDayNumber Then
            PrevWorkDay = PrevWorkDayNumber
          Else
            Debug.Print("colProjectDays:WorkDayNumber - Day Not Found: " & pWorkDayNumber)
            '-- Expected Case for Project Start.
            PrevWorkDayNumber = Nothing
          End If

        End If
      End If

      Return PrevWorkDay
    End Get
  End Property

  ''' <summary>
  ''' Signed count of displayed days between two days. It steps from pDay1 toward pDay2 one calendar
  ''' day at a time and counts each day reached that is not hidden, so pDay1 is excluded and pDay2
  ''' included. Hidden status combines mChartHiddenDays, the calendar's hide-non-work-days setting
  ''' and the optional pHiddenDays. Example: Monday to Thursday with Wednesday hidden counts Tuesday
  ''' and Thursday, giving 2; Thursday to Monday gives -2.
  ''' </summary>
  Public ReadOnly Property DisplayDaysBetween(ByVal pCalZID As Integer, ByVal pDay1 As cCalendarDay, ByVal pDay2 As cCalendarDay, _
                                              Optional ByVal pHiddenDays As cHiddenDays = Nothing) As Double
    Get

      Dim oStartDay As cCalendarDay

      Dim intDisplayDays As Double = 0
      Dim bHideNoWorkDays As Boolean = mPropertiesCalendar.CalendarHideNoWorkDays

      On Error GoTo ErrorHandler

      ' Null or identical days give 0.
      If pDay1 Is Nothing Or pDay2 Is Nothing Then
        Return 0
      End If
      If pDay1 = pDay2 Then
        Return 0
      End If

      oStartDay = pDay1

      If oStartDay > pDay2 Then
        ' The walk ends at pDay2, or at the start of the list, in which case it returns the count
        ' so far.
        Do While oStartDay <> pDay2
          oStartDay = PrevDayFromDay(oStartDay)
          If Not oStartDay Is Nothing Then
            If Not oStartDay.Hidden(pCalZID, mChartHiddenDays, bHideNoWorkDays, pHiddenDays) Then
              intDisplayDays -= 1
            End If
          Else
            Exit Do
          End If
        Loop
        Return intDisplayDays
      End If

      If oStartDay < pDay2 Then
        Do While oStartDay <> pDay2
          oStartDay = NextDayFromDay(oStartDay)
          If Not oStartDay Is Nothing Then
            If Not oStartDay.Hidden(pCalZID, mChartHiddenDays, bHideNoWorkDays, pHiddenDays) Then
              intDisplayDays += 1
            End If
          Else
            Exit Do
          End If
        Loop
      End If
      Return intDisplayDays

      Exit Property

' Errors leave the result at the Double default of 0.
ErrorHandler:
      Debug.Print("cProjectSpan:DisplayDaysBetween - " & Err.Description)
      Err.Clear()

    End Get
  End Property

  ''' <summary>
  ''' Returns the day pDays displayed days away from pDay, in either direction; 0 returns pDay
  ''' itself. When the list ends first, the last day reached is returned, except when not even one
  ''' step is possible, which returns Nothing.
  ''' </summary>
  Public ReadOnly Property DisplayDaysFromDay(ByVal pDay As cCalendarDay, ByVal pDays As Integer) As cCalendarDay
    Get
      Dim j As Integer
      Dim oReturnDay As cCalendarDay
      Dim oStartDay As cCalendarDay
      Dim iCount As Long

      On Error GoTo ErrorHandler

      If pDay Is Nothing Then
        Return Nothing
      End If

      iCount = 0

      ' Backward: steps one calendar day at a time and decrements iCount only on days where
      ' IsHidden() is false, stopping when iCount reaches pDays. Example: pDays -2 from Thursday
      ' with Wednesday hidden passes Wednesday, counts Tuesday (-1) and Monday (-2), and returns
      ' Monday.
      If pDays < 0 Then
        '-- End Sub is after Start Sub
        oStartDay = PrevDayFromDay(pDay)
        If oStartDay Is Nothing Then
          Return Nothing
        End If

        If Not oStartDay.IsHidden() Then iCount -= 1

        If pDays = iCount Then
          Return oStartDay

        Else
          Do While iCount > pDays
            oReturnDay = oStartDay
            oStartDay = PrevDayFromDay(oStartDay)

            '-- Check for Ending Early
            If Not oStartDay Is Nothing Then
              If Not oStartDay.IsHidden() Then iCount = iCount - 1

            Else
              ' At the start of the list the earliest day found is returned, and it may be a
              ' hidden one.
              Return oReturnDay
            End If
          Loop
        End If

      ElseIf pDays > 0 Then

        'Cant we just find the next visible day and increment?
        oStartDay = NextVisibleDayFromDay(pDay)
        '-- The next day is null, if no displayed days found.
        If oStartDay Is Nothing Then
          Return Nothing
        ElseIf pDays = 1 Then
          Return oStartDay
        End If

        '-- End Sub is before Start Sub

        For j = 2 To pDays
          ' Forward: each NextVisibleDayFromDay call is one displayed day, so pDays calls are made
          ' in total, the first above and pDays - 1 in this loop; pDays 3 makes three calls.
          oReturnDay = oStartDay
          oStartDay = NextVisibleDayFromDay(oStartDay)

          '-- Only increment the counter on a Valid Day
          If oStartDay Is Nothing Then
            ' When the visible days run out, the last visible day found is returned.
            Return oReturnDay
          End If
        Next

      Else
        ' pDays = 0 returns pDay unchanged, even if it is hidden.
        oStartDay = pDay

      End If

      oReturnDay = oStartDay

      Return oReturnDay

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:DisplayDaysFromDay - " & Err.Description)
      Err.Clear()

    End Get
  End Property

  'PERFORMANCE OPPORTUNITY HERE IF SUB-DAY PRECISION IS REQUIRED
  Public ReadOnly Property WorkSecondsBetween(ByVal pCalID As Integer, ByVal pTime1 As Date, ByVal pTime2 As Date) As Double
    Get
      ' Signed working seconds between two date-times for pCalID. For different dates, the earlier
      ' time's day gives WorkSecondsFromStartTime, each day strictly between gives its full
      ' SecondsWorking, and the later date gives WorkSecondsBeforeEndTime. The sum is negated when
      ' pTime1 is the later time. Example: a first-day share of 4 h, one middle day of 8 h and a
      ' last-day share of 1 h give 13 h = 46800 s, or -46800 with the arguments swapped.
      On Error GoTo ErrorHandler
      Dim oEndTime As Date
      Dim oStartTime As Date
      Dim oDay As cCalendarDay
      Dim intDirection As Integer
      Dim iCount As Integer
      Dim dblTime As Double

      '-- Order the Days by direction
      If pTime1.Date < pTime2.Date Then
        oStartTime = pTime1
        oEndTime = pTime2
        intDirection = 1
      ElseIf pTime1.Date > pTime2.Date Then
        oStartTime = pTime2
        oEndTime = pTime1
        intDirection = -1
      Else
        ' When both times fall on one date, the result is the work before the second time less the
        ' work before the first, a first time of midnight being the day's start and a second its end.
        ' Two midnights give the whole day, and a first time later than the second a negative result.
        oDay = mDays.Item(pTime1.Date)
        If oDay Is Nothing Then
          Debug.Print("Invalid date:" & pTime1.Date)
          Exit Property
        Else
          Return oDay.WorkSecondsBeforeEndTime(pCalID, pTime2) - If(pTime1 = pTime1.Date, 0, oDay.WorkSecondsBeforeEndTime(pCalID, pTime1))
        End If
      End If

      '--
      oDay = Day(oStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("cProjSpan.WorkSecondsBetween-Invalid StartTime :" & oStartTime.Date)
        Exit Property
      Else
        dblTime = oDay.WorkSecondsFromStartTime(pCalID, oStartTime)
        ' Walks mDayList by position from the day after the start and stops at the first day on or
        ' after the end date.
        iCount = mDayList.IndexOf(oDay) + 1
        oDay = mDayList.Item(iCount)
        Do Until oDay.DayDate >= oEndTime.Date
          dblTime += oDay.SecondsWorking(pCalID)
          iCount += 1
          oDay = mDayList.Item(iCount)
          ' Running off the end of the list stops the sum without the end-day share.
          If oDay Is Nothing Then
            Debug.Print("Invalid End Date - Index:{0}, Finish:{1}", iCount, oEndTime.Date)
            Exit Do
          End If
        Loop
        If Not oDay Is Nothing Then dblTime += oDay.WorkSecondsBeforeEndTime(pCalID, oEndTime)
        Return dblTime * intDirection
      End If

      Exit Property

' Errors, including an unknown date, give 0.
ErrorHandler:
      Debug.Print("cProjectSpan:WorkSecondsBetween - " & Err.Description)
      Err.Clear()
      Exit Property

    End Get
  End Property

  'PERFORMANCE OPPORTUNITY HERE IF SUB-DAY PRECISION IS REQUIRED
  Public ReadOnly Property WorkMinutesBetween(ByVal pCalID As Integer, ByVal pDay1 As Date, ByVal pDay2 As Date) As Double
    Get
      ' Minute counterpart of WorkSecondsBetween, with two differences. When both times share a
      ' date, it returns that day's whole working time in minutes, whatever the times of day. When
      ' the start day is the last in the list, it returns the start-day share alone, without
      ' applying intDirection.
      On Error GoTo ErrorHandler

      Dim oEndTime As Date
      Dim oStartTime As Date
      Dim oDay As cCalendarDay
      Dim intDirection As Integer
      Dim iCount As Integer
      Dim dblTime As Double

      '-- Order the Days by direction
      If pDay1.Date < pDay2.Date Then
        oStartTime = pDay1
        oEndTime = pDay2
        intDirection = 1
      ElseIf pDay1.Date > pDay2.Date Then
        oStartTime = pDay2
        oEndTime = pDay1
        intDirection = -1
      Else
        oDay = mDays.Item(pDay1.Date)
        If oDay Is Nothing Then
          Debug.Print("Invalid date:" & pDay1.Date)
          Exit Property
        Else
          Return oDay.TimeWorking(pCalID).TotalMinutes
        End If
      End If

      '--
      oDay = Day(oStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("cProjSpan.WorkMinutesBetween-Invalid StartTime:" & oStartTime.Date)
        Exit Property
      Else
        dblTime = oDay.WorkMinutesFromStartTime(pCalID, oStartTime)
        iCount = mDayList.IndexOf(oDay) + 1
        oDay = mDayList.Item(iCount)

        If oDay Is Nothing Then
          Debug.Print("Invalid Day: Index:{0}", iCount)
          Return dblTime
        End If

        Do Until oDay.DayDate >= oEndTime.Date
          dblTime += oDay.MinutesWorking(pCalID)
          iCount += 1
          oDay = mDayList.Item(iCount)
          If oDay Is Nothing Then
            Debug.Print("Invalid End Date - Index:{0}, Finish:{1}", iCount, oEndTime.Date)
            Exit Do
          End If
        Loop
        If Not oDay Is Nothing Then dblTime += oDay.WorkMinutesBeforeEndTime(pCalID, oEndTime)
        Return dblTime * intDirection
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkMinutesBetween - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property

  ''' <summary>
  ''' Hour counterpart of WorkMinutesBetween, built from cCalendarDay's hour methods and with the
  ''' same handling of a shared date and of the end of the list.
  ''' </summary>
  Public ReadOnly Property WorkHoursBetween(ByVal pCalID As Integer, ByVal pTime1 As Date, ByVal pTime2 As Date) As Double
    Get
      On Error GoTo ErrorHandler

      Dim oEndTime As Date
      Dim oStartTime As Date
      Dim oDay As cCalendarDay
      Dim intDirection As Integer
      Dim iCount As Integer
      Dim dblTime As Double

      '-- Order the Days by direction
      If pTime1.Date < pTime2.Date Then
        oStartTime = pTime1
        oEndTime = pTime2
        intDirection = 1
      ElseIf pTime1.Date > pTime2.Date Then
        oStartTime = pTime2
        oEndTime = pTime1
        intDirection = -1
      Else
        oDay = mDays.Item(pTime1.Date)
        If oDay Is Nothing Then
          Debug.Print("Invalid date:" & pTime1.Date)
          Exit Property
        Else
          Return oDay.TimeWorking(pCalID).TotalHours
        End If
      End If

      '--
      oDay = Day(oStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("cProjSpan.WorkHoursBetween-Invalid StartTime:" & oStartTime.Date)
        Exit Property
      Else
        dblTime = oDay.WorkHoursFromStartTime(pCalID, oStartTime)
        iCount = mDayList.IndexOf(oDay) + 1
        oDay = mDayList.Item(iCount)
        If oDay Is Nothing Then
          Debug.Print("Invalid Day: Index:{0}", iCount)
          Return dblTime
        End If
        Do Until oDay.DayDate >= oEndTime.Date
          dblTime += oDay.HoursWorking(pCalID)
          iCount += 1
          oDay = mDayList.Item(iCount)
          If oDay Is Nothing Then
            Debug.Print("Invalid End Date - Index:{0}, Finish:{1}", iCount, oEndTime.Date)
            Exit Do
          End If
        Loop
        If Not oDay Is Nothing Then dblTime += oDay.WorkHoursBeforeEndTime(pCalID, oEndTime)
        Return dblTime * intDirection
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkHoursBetween - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property


  ''' <summary>
  ''' Signed count of work days on the calendar dates from the earlier time to the later, both ends
  ''' included; times of day are ignored and equal dates give 0. Example: Friday to the next Monday
  ''' with the weekend off counts Friday and Monday, giving 2, or -2 when pTime1 is the Monday.
  ''' </summary>
  Public ReadOnly Property WorkDaysBetweenTimes(ByVal pCalID As Integer, ByVal pTime1 As Date, ByVal pTime2 As Date) As Double
    Get
      '-- This function uses Work Day Numbers to make its calculation:

      On Error GoTo ErrorHandler
      Dim oEndTime As Date
      Dim oStartTime As Date
      Dim oDay As cCalendarDay
      Dim intDirection As Integer
      Dim iCount As Integer
      Dim dblDays As Double

      If pTime1.Date < pTime2.Date Then
        oStartTime = pTime1
        oEndTime = pTime2
        intDirection = 1
      ElseIf pTime1.Date > pTime2.Date Then
        oStartTime = pTime2
        oEndTime = pTime1
        intDirection = -1
      Else
        Return 0
      End If

      oDay = Day(oStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("cProjSpan.WorkDaysBetween - Invalid StartTime:" & oStartTime.Date)
        Exit Property
      Else
        If oDay.Workday(pCalID) Then dblDays += 1
        iCount = mDayList.IndexOf(oDay)
        ' Stops on the end date, or earlier when the list runs out, in which case only the days
        ' found are counted.
        Do Until oDay.DayDate >= oEndTime.Date
          iCount += 1
          oDay = mDayList.Item(iCount)
          If oDay Is Nothing Then Exit Do
          If oDay.Workday(pCalID) Then dblDays += 1
        Loop
        Return dblDays * intDirection
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkDaysBetweenTimes - " & Err.Description)
      Err.Clear()
      Exit Property

    End Get
  End Property

  'PERFORMANCE OPPORTUNITY HERE IF SUB-DAY PRECISION IS REQUIRED
  Public ReadOnly Property WorkSecondsFromStartTime(ByVal pCalID As Integer, ByVal pStartTime As Date, ByVal pWorkDuration As TimeSpan) As Date
    Get
      ' Finds the date-time at which pWorkDuration of work, started at pStartTime, is finished.
      ' The start day's share from WorkSecondsFromStartTime comes first; if it falls short, whole
      ' days' SecondsWorking are added until the total reaches the duration, and the overshoot is
      ' taken off the last day. Example: a 4 h start share followed by 8 h days reaches 28 h on
      ' the third added day for a 22 h duration; the overshoot is 6 h, so the result lies 8 - 6 =
      ' 2 h of work into that day. A missing day returns Nothing, which for Date is its minimum
      ' value.
      On Error GoTo ErrorHandler
      Dim iCount As Integer
      Dim dblTime As Double
      Dim oDay As cCalendarDay
      oDay = Day(pStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("WorkSecondsFrom-Invalid StartTime:" & pStartTime.Date)
        Return Nothing
      Else
        dblTime = oDay.WorkSecondsFromStartTime(pCalID, pStartTime)
        '-- IF there is time remaining in the starting day, report it and exit:
        If dblTime >= pWorkDuration.TotalSeconds Then
          ' When the work finishes on the start day, the full pWorkDuration is passed to
          ' WorkTimeOfDayAfterSecondsWorking.
          Return oDay.WorkTimeOfDayAfterSecondsWorking(pWorkDuration)
        Else

          '-- Calculate what day it should end on:
          iCount = mDayList.IndexOf(oDay)

          Do Until pWorkDuration.TotalSeconds <= dblTime
            iCount += 1
            oDay = mDayList.Item(iCount)
            If oDay Is Nothing Then
              Exit Do
            Else
              dblTime += oDay.SecondsWorking(pCalID)
            End If
          Loop


          If oDay Is Nothing Then
            Debug.Print("WorkSecondsFromStartTime, oProjDay is nothing: {0}-{1}", pStartTime, pWorkDuration)
            Return Nothing
          ElseIf dblTime > pWorkDuration.TotalSeconds Then
            Return oDay.WorkTimeOfDayAfterSecondsWorking(TimeSpan.FromSeconds(oDay.SecondsWorking(pCalID) - (dblTime - pWorkDuration.TotalSeconds)))
          ElseIf dblTime = pWorkDuration.TotalSeconds Then
            Return oDay.WorkTimeOfDayAfterSecondsWorking(oDay.TimeWorking(pCalID))
          Else
            Debug.Print("WorkSecondsFromStartTime: {0}-{1}", pStartTime, pWorkDuration)
            Exit Property
          End If
        End If
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkSecondsFromStartTime - " & Err.Description)
      Err.Clear()
      Exit Property

    End Get
  End Property

  'PERFORMANCE OPPORTUNITY HERE IF SUB-DAY PRECISION IS REQUIRED
  Public ReadOnly Property WorkMinutesFromStartTime(ByVal pCalID As Integer, ByVal pStartTime As Date, _
                                                    ByVal pWorkDuration As TimeSpan) As Date
    Get
      ' Minute counterpart of WorkSecondsFromStartTime: the same day-by-day accumulation and
      ' overshoot step, using minute totals and cCalendarDay's minute methods.
      On Error GoTo ErrorHandler

      Dim iCount As Integer
      Dim dblTime As Double
      Dim oDay As cCalendarDay
      oDay = Day(pStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("WorkminutesFrom-Invalid StartTime:" & pStartTime.Date)
        Return Nothing
      Else
        dblTime = oDay.WorkMinutesFromStartTime(pCalID, pStartTime)
        '-- IF there is time remaining in the starting day, report it and exit:
        If dblTime >= pWorkDuration.TotalMinutes Then
          Return oDay.WorkTimeOfDayAfterMinutesWorking(pWorkDuration)
        Else

          '-- Calculate what day it should end on:
          iCount = mDayList.IndexOf(oDay)

          Do Until pWorkDuration.TotalMinutes <= dblTime
            iCount += 1
            oDay = mDayList.Item(iCount)
            If oDay Is Nothing Then
              Exit Do
            Else
              dblTime += oDay.MinutesWorking(pCalID)
            End If
          Loop


          If oDay Is Nothing Then
            Debug.Print("WorkMinutesFromStartTime, oProjDay is nothing: {0}-{1}", pStartTime, pWorkDuration)
            Return Nothing
          ElseIf dblTime > pWorkDuration.TotalMinutes Then
            Return oDay.WorkTimeOfDayAfterMinutesWorking(TimeSpan.FromMinutes(oDay.MinutesWorking(pCalID) - (dblTime - pWorkDuration.TotalMinutes)))
          ElseIf dblTime = pWorkDuration.TotalMinutes Then
            Return oDay.WorkTimeOfDayAfterMinutesWorking(oDay.TimeWorking(pCalID))
          Else
            Debug.Print("WorkMinutesFromStartTime: {0}-{1}", pStartTime, pWorkDuration)
            Exit Property
          End If
        End If
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkMinutesFromStartTime - " & Err.Description)
      Err.Clear()
      Exit Property

    End Get
  End Property

  ''' <summary>
  ''' Hour counterpart of WorkSecondsFromStartTime, accumulating HoursWorking per day and taking any
  ''' overshoot back off the last day reached.
  ''' </summary>
  Public ReadOnly Property WorkHoursFromStartTime(ByVal pCalID As Integer, ByVal pStartTime As Date, _
                                                  ByVal pWorkDuration As TimeSpan) As Date
    Get
      On Error GoTo ErrorHandler

      Dim iCount As Integer
      Dim dblTime As Double
      Dim oDay As cCalendarDay
      oDay = Day(pStartTime.Date)
      If oDay Is Nothing Then
        Debug.Print("WorkHoursFrom-Invalid StartTime:" & pStartTime.Date)
        Return Nothing
      Else
        dblTime = oDay.WorkHoursFromStartTime(pCalID, pStartTime)
        '-- IF there is time remaining in the starting day, report it and exit:
        If dblTime >= pWorkDuration.TotalHours Then
          Return oDay.WorkTimeOfDayAfterHoursWorking(pWorkDuration)
        Else

          '-- Calculate what day it should end on:
          iCount = mDayList.IndexOf(oDay)

          Do Until pWorkDuration.TotalHours <= dblTime
            iCount += 1
            oDay = mDayList.Item(iCount)
            If oDay Is Nothing Then
              Exit Do
            Else
              dblTime += oDay.HoursWorking(pCalID)
            End If
          Loop


          If oDay Is Nothing Then
            Debug.Print("WorkHoursFromStartTime, oProjDay is nothing: {0}-{1}", pStartTime, pWorkDuration)
            Return Nothing
          ElseIf dblTime > pWorkDuration.TotalHours Then
            Return oDay.WorkTimeOfDayAfterHoursWorking(TimeSpan.FromHours(oDay.HoursWorking(pCalID) - (dblTime - pWorkDuration.TotalHours)))
          ElseIf dblTime = pWorkDuration.TotalHours Then
            Return oDay.WorkTimeOfDayAfterHoursWorking(oDay.TimeWorking(pCalID))
          Else
            Debug.Print("WorkHoursFromStartTime: {0}-{1}", pStartTime, pWorkDuration)
            Exit Property
          End If
        End If
      End If

      Exit Property

ErrorHandler:
      Debug.Print("cProjectSpan:WorkHoursFromStartTime - " & Err.Description)
      Err.Clear()
      Exit Property
    End Get
  End Property


  ''' <summary>
  ''' Next day by list position, whether or not it is a workday; a null day or the last day gives
  ''' Nothing.
  ''' </summary>
  Public ReadOnly Property NextDayFromDay(ByVal pDay As cCalendarDay) As cCalendarDay
    Get
      Dim lngIndex As Integer

      If pDay Is Nothing Then
        Return Nothing
      End If
      lngIndex = mDayList.IndexOf(pDay) + 1
      If lngIndex >= mDayList.Count Then
        Return Nothing
      End If
      Return mDayList.Item(lngIndex)

    End Get
  End Property
  ''' <summary>
  ''' For a workday, the next item of mWorkDayList is returned directly; a non-workday falls back to
  ''' NextWorkDayFromDay. A null day or the last work day in the list gives Nothing.
  ''' </summary>
  Public ReadOnly Property NextWorkDayFromWorkDay(ByVal pCalID As Integer, ByVal pDay As cCalendarDay) As cCalendarDay
    Get
      'Return next Workday from Workday list (faster)
      Dim iIndex As Integer

      If pDay Is Nothing Then
        Return Nothing
      End If

      If Not pDay.Workday(pCalID) Then
        Return NextWorkDayFromDay(pCalID, pDay)
      End If

      iIndex = mWorkDayList.IndexOf(pDay) + 1
      If iIndex >= mWorkDayList.Count Then
        Return Nothing
      End If

      Return mWorkDayList.Item(iIndex)

    End Get
  End Property


#End Region

End Class
