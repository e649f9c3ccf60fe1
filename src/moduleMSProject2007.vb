' Imports a project schedule XML file, whose elements are in the MSP07ns namespace, into a new
' project. OpenMSP07XMLFile parses the file and hands it to one of two loaders, chosen by the
' import map's UseWbsForActivityBands flag. Both loaders read project-level work figures and
' dates, create the project padded by 30 days on each side, turn summary task records into bands,
' add the other task records as tasks and, when enabled, link predecessors. The WBS loader also
' loads calendars, resources and resource assignments. The cMSP07ImportMap is shared by every
' step: each XML record is assigned to it before its properties are read back, and it also carries
' figures computed earlier. Module fields hold the status form that every step writes to and a
' sorted list of imported tasks keyed by activity ID, which gives the imported-activity count in
' the closing summary.
Imports System.Xml

Module moduleMSProject2007

    ''' <summary>
    ''' Every element lookup in this module adds this namespace to the local name. An element in
    ''' another namespace, or in none, is not found, so the lookup returns Nothing and the value is
    ''' treated as missing.
    ''' </summary>
    Private MSP07ns As XNamespace = "http://schemas.microsoft.com/project"
    ''' <summary>
    ''' OpenMSP07XMLFile sets this before any loader runs. The loaders, the calendar routine and the
    ''' link routine append progress and error lines to its txtErrorMsg box, so it must be assigned
    ''' first.
    ''' </summary>
    Private ofImportStatus As frmImportStatus
    ''' <summary>
    ''' Maps each imported task's trimmed ActivityID to its cTask. The loaders clear it when they
    ''' build a project and AddActivityID fills it, so its Count is the Imported Activities figure.
    ''' A task rejected as a duplicate is not counted.
    ''' </summary>
    Private mActivityIDs As New SortedList(Of String, cTask)
    ''' <summary>
    ''' SortedList values are exposed as a view in key order rather than as a copy, so this list
    ''' follows every later addition to mActivityIDs and every clear.
    ''' </summary>
    Private mActivityIDList As IList(Of cTask) = mActivityIDs.Values
    ''' <summary>
    ''' Holds the number of resource elements found by the WBS loader. It is the raw element count,
    ''' so it includes records that AddMSP07ResourceRecords skips for a UID that is not positive.
    ''' </summary>
    Private mResourcesLoaded As Integer = 0

#Region " Project Constructors "

    ''' <summary>
    ''' Entry point for the import. A missing file gives a message and nothing else. Otherwise the
    ''' file is parsed and routed to the WBS loader or the plain activity loader, according to the
    ''' map's UseWbsForActivityBands flag. An exception from parsing, or one that escapes the chosen
    ''' loader, is reported both in a message box and in the status text.
    ''' </summary>
    Public Sub OpenMSP07XMLFile(ByVal pFileName As String, _
                                ByVal pMSP07XmlMap As cMSP07ImportMap, _
                                ByVal pFrmImportStatus As frmImportStatus)
        ' File existence is checked before the status form is touched, so a missing file leaves
        ' the form's text as it was.
        If System.IO.File.Exists(pFileName) = False Then
            MsgBox("Cannot Open File: " & pFileName, MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            '============================================================================
            'Create a new xdocument
            '============================================================================
            ofImportStatus = pFrmImportStatus
            ' The form goes into the module field before anything else, because every later step
            ' writes to the status form through that field and not through the parameter.
            ofImportStatus.txtErrorMsg.Text = "Import File: " _
                    & pFileName
            Dim oReaderSettings As New XmlReaderSettings()
            ' With DTD processing prohibited, a file that contains a DOCTYPE declaration makes the
            ' reader throw, and the Catch below handles it. With a null resolver, no external
            ' resource is fetched while the file is read.
            oReaderSettings.DtdProcessing = DtdProcessing.Prohibit
            oReaderSettings.XmlResolver = Nothing
            Dim xdocActivities As XDocument
            ' The Using block closes the file as soon as XDocument.Load has read the whole tree
            ' into memory, so the loaders work only on the in-memory document.
            Using oReader As XmlReader = XmlReader.Create(pFileName, oReaderSettings)
                xdocActivities = XDocument.Load(oReader)
            End Using
            ' The WBS path also loads calendars, resources and assignments and places each task
            ' under its WBS band. The other path puts every task in the first band and does not
            ' read those extra records.
            If pMSP07XmlMap.UseWbsForActivityBands = True Then
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  - " & "Using WBS for Activity Bands"
                pMSP07XmlMap.UseWbsForActivityBands = True
                LoadMSP07WbsRecords(xdocActivities, pFileName, pMSP07XmlMap)
            Else
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  - " & "Not Using WBS for Activity Bands"
                LoadMSP07ActivityRecords(xdocActivities, pFileName, pMSP07XmlMap)
            End If
        Catch ex As Exception
            ' Parse errors, a prohibited DTD and any exception that escapes the chosen loader all
            ' end here. The same text goes to the user and to the status log.
            MsgBox("Unable to Open Microsoft Project 2007 XML File:" _
                    & vbCr & pFileName _
                    & vbCr & ex.Message, _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            ofImportStatus.txtErrorMsg.Text &= "Unable to Open Microsoft Project 2007 XML File:"
            ofImportStatus.txtErrorMsg.Text &= " - " & pFileName
            ofImportStatus.txtErrorMsg.Text &= " - " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new project without calendars, resources or WBS placement. The steps run in this
    ''' order: project figures and dates, bands from summary records, all other tasks into the first
    ''' band, optional predecessor links, and a summary message. Each later step runs only if the
    ''' earlier one succeeded, because it needs what the earlier step created.
    ''' </summary>
    Private Sub LoadMSP07ActivityRecords(ByVal pXdoc As XDocument, _
                                            ByVal pFileName As String, _
                                            ByVal pMSP07XmlMap As cMSP07ImportMap)
        ' MaxValue and MinValue mark a date as not read. The date readers return these same values
        ' when an element is missing or cannot be parsed, and the check below compares against
        ' them.
        Dim dtProjectStart As DateTime = DateTime.MaxValue
        Dim dtProjectEnd As DateTime = DateTime.MinValue
        ' This path loads no calendars, so the Holidays line of the summary shows this starting
        ' value.
        Dim lHolidaysLoaded As Integer = 0
        Dim oTextFormat As cProperties = Nothing

        Try
            '============================================================================
            'Load the Project Information - Start Date
            '============================================================================
            mActivityIDs.Clear()
            ' XDocument.Element looks only at the document's root. The project record is found
            ' only when the root is a Project element in the schema namespace.
            Dim xProject As XElement = pXdoc.Element(MSP07ns + "Project")
            If xProject IsNot Nothing Then
                '--Load Project Workdays/mo and Workmin/day
                pMSP07XmlMap.ProjectWorkMinutesPerDay = MSP07ProjectWorkMinutesPerDay(xProject, pMSP07XmlMap)
                ' Each figure is stored on the shared map, where it stays available for the rest
                ' of the import. Element text that does not convert to a whole number throws and
                ' ends up in the date-format handler below.
                pMSP07XmlMap.ProjectWorkMinutesPerWeek = MSP07ProjectWorkMinutesPerWeek(xProject, pMSP07XmlMap)
                pMSP07XmlMap.ProjectWorkDaysPerMonth = MSP07ProjectWorkDaysPerMonth(xProject, pMSP07XmlMap)
                dtProjectStart = MSP07ProjectStartDate(xProject, pMSP07XmlMap)
                dtProjectEnd = MSP07ProjectEndDate(xProject, pMSP07XmlMap)
                ' Both dates must have been read. The new project reaches 30 days beyond each end,
                ' so a file whose start and finish are 100 days apart gives a 160-day span. The
                ' map keeps the project element for later reads.
                If dtProjectStart <> DateTime.MaxValue And dtProjectEnd <> DateTime.MinValue Then
                    pMSP07XmlMap.XmlProjectRec = xProject
                    ofMain.CreateNewProject(dtProjectStart.AddDays(-30), _
                                            dtProjectEnd.AddDays(30))
                    With pMSP07XmlMap
                        ' An empty ProjectName keeps whatever name the newly created project
                        ' already has.
                        If (.ProjectName <> "") Then CasProj.Name = .ProjectName
                    End With
                    ' The list is cleared again once the project exists, so the activity count
                    ' covers only tasks added to this new project.
                    mActivityIDs.Clear()
                Else
                    MsgBox("Invalid Project Start/Finish Dates", MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            ' Any exception while the project figures are read or the project is created gives
            ' this single message. The import then stops before any band or task is built.
            MsgBox("Invalid Project Date Formats", MsgBoxStyle.Critical)
            Exit Sub
        End Try


        '============================================================================
        'Load the Activity Records -- Either Activity Records -- or Assignments
        '============================================================================
        Dim xActivities As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.ActivityRecordName)
        ' The same record elements feed both the band step and the task step. The band step uses
        ' only the summary records and the task step skips them.
        If xActivities.Count > 0 Then
            ' If band creation throws, it shows its own message and returns False, so no tasks or
            ' links are added. The project reset and the summary below still run.
            If AddMSP07BandRecordsFromWBS(CasProj, xActivities, pMSP07XmlMap) Then
                Dim xAssignments As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.ActivityRecordName)
                If xAssignments.Count > 0 Then
                    If AddMSP07TaskRecordsToFirstBand(CasProj, xAssignments, pMSP07XmlMap) Then
                        ' Links are read only when the map names a location for them. Activity
                        ' codes are reset only after the links have been added.
                        If pMSP07XmlMap.PredecessorsXMLDataLocation <> DalreliaGeneral.eMSP07XMLDataLocation.None Then
                            AddMSP07PredecessorRecords(CasProj, xAssignments, pMSP07XmlMap)
                            CasProj.Tasks.ResetActivityCodesAfterImport()
                        End If
                    End If
                End If
            End If
            ' ResetProject and DalreliaAllBands run once, after every imported record is in place,
            ' so they act on the complete set.
            CasProj.ResetProject()
            CasProj.ProjChart.DalreliaAllBands(True)
            If oTextFormat IsNot Nothing Then
                CasProj.ProjChart.ResizeTaskNameTextBoxesUsingAutoSize(Nothing)
                oTextFormat.TaskNameDefault.AutoScale = True
            End If
            ' Relationships, activity codes and bands are counted from the project itself, while
            ' activities are counted from mActivityIDs. A task rejected there as a duplicate is
            ' therefore missing from the figure, even though it was added to the chart.
            MsgBox("Imported Activities:" & vbTab & vbTab & Format(mActivityIDs.Count, "#,##0") _
                    & vbCrLf & "Relationships:" & vbTab & vbTab & Format(CasProj.Relationships.Count, "#,##0") _
                    & vbCrLf & "Activity Codes:" & vbTab & vbTab & Format(CasProj.ActivityCodes.Count, "#,##0") _
                    & vbCrLf & "Holidays:" & vbTab & vbTab & vbTab & Format(lHolidaysLoaded, "#,##0") _
                    & vbCrLf & "Bands Created:" & vbTab & vbTab & Format(CasProj.Bands.Count, "#,##0") _
                    , MsgBoxStyle.Information)
        Else
            ' Reached when no element matches the map's activity record name. The start and finish
            ' shown are still the not-read values when the project element or its dates were
            ' missing.
            MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" _
                   & vbCrLf & "Start:" & dtProjectStart & "  Finish:" & dtProjectEnd _
                   , MsgBoxStyle.Critical)
        End If


    End Sub

    ''' <summary>
    ''' Builds a new project that uses the WBS structure. After the project figures it loads
    ''' calendars and resources, then bands from summary records, then tasks placed under their WBS
    ''' bands with their calendars resolved, then predecessor links and finally resource
    ''' assignments. Each value read from the project element is also echoed to the status text.
    ''' Calendars must come before tasks and resources before assignments, because the later steps
    ''' look those items up by their reference IDs.
    ''' </summary>
    Private Sub LoadMSP07WbsRecords(ByVal pXdoc As XDocument, _
                                            ByVal pFileName As String, _
                                            ByVal pMSP07XmlMap As cMSP07ImportMap)
        Dim dtProjectStart As DateTime = DateTime.MaxValue
        Dim dtProjectEnd As DateTime = DateTime.MinValue
        Dim lHolidaysLoaded As Integer = 0
        Dim oTextFormat As cProperties = Nothing

        Try
            '============================================================================
            'Load the Project Information - Start Date
            '============================================================================
            mActivityIDs.Clear()
            Dim xProject As XElement = pXdoc.Element(MSP07ns + "Project")
            If xProject IsNot Nothing Then
                '--Load Project Workdays/mo and Workmin/day
                pMSP07XmlMap.ProjectWorkMinutesPerDay = MSP07ProjectWorkMinutesPerDay(xProject, pMSP07XmlMap)
                ' Each figure is echoed right after it is read, so the status log shows the last
                ' value read before a failure when the date handler below fires.
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  Work Min / Day   :" & pMSP07XmlMap.ProjectWorkMinutesPerDay
                pMSP07XmlMap.ProjectWorkMinutesPerWeek = MSP07ProjectWorkMinutesPerWeek(xProject, pMSP07XmlMap)
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  Work Min / Week  :" & pMSP07XmlMap.ProjectWorkMinutesPerWeek
                pMSP07XmlMap.ProjectWorkDaysPerMonth = MSP07ProjectWorkDaysPerMonth(xProject, pMSP07XmlMap)
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  Work Days / Month:" & pMSP07XmlMap.ProjectWorkDaysPerMonth
                dtProjectStart = MSP07ProjectStartDate(xProject, pMSP07XmlMap)
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  Project Start Day:" & dtProjectStart.ToString
                dtProjectEnd = MSP07ProjectEndDate(xProject, pMSP07XmlMap)
                ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "  Project End Day  :" & dtProjectEnd.ToString
                ' Calendars, text format and resources are loaded only inside this check, after
                ' the new project exists, because they are attached to it.
                If dtProjectStart <> DateTime.MaxValue And dtProjectEnd <> DateTime.MinValue Then
                    pMSP07XmlMap.XmlProjectRec = xProject
                    ofMain.CreateNewProject(dtProjectStart.AddDays(-30), _
                                            dtProjectEnd.AddDays(30))
                    '============================================================================
                    'Load the Activity Calendars
                    '============================================================================
                    Dim xCalendars As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.CalendarRecordName)
                    ' This must run before tasks are created, because the task loader resolves
                    ' each task's calendar through the reference IDs set here. The holidays it
                    ' returns are counted in the summary.
                    lHolidaysLoaded = MSP07XMLLoadCalendars(xCalendars, pMSP07XmlMap).Count

                    ' Task-name autosizing is switched on in the new project's first properties
                    ' set. The same object is used again at the end, when the name boxes are
                    ' resized.
                    oTextFormat = CasProj.PropertiesCollection.Item(1)
                    If oTextFormat IsNot Nothing Then
                        oTextFormat.TaskNameDefault.AutoSize = True
                    End If

                    Dim xResource As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.ResourceRecordName)
                    ' AddMSP07ResourceRecords checks the map's ResourcesInclude flag itself, so
                    ' this counter is set even when resources are not imported.
                    If xResource.Count > 0 Then
                        AddMSP07ResourceRecords(CasProj, xResource, pMSP07XmlMap)
                        mResourcesLoaded = xResource.Count
                    End If
                End If
                With pMSP07XmlMap
                    If (.ProjectName <> "") Then CasProj.Name = .ProjectName
                End With
                mActivityIDs.Clear()
            Else
                ' Reached when the document has no Project root in the schema namespace. In that
                ' case no project is created here.
                MsgBox("Invalid Project Start/Finish Dates", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' As in the activity loader, this covers figures and dates that fail to convert. It
            ' also catches any exception thrown while resources are added, since that routine has
            ' no handler of its own.
            MsgBox("Invalid Project Date Formats", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        '============================================================================
        'Load the Activity Records
        '============================================================================
        Dim xActivities As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.ActivityRecordName)
        ' Records are found with Descendants, so task elements at any depth under the root are
        ' included.
        If xActivities.Count > 0 Then
            If AddMSP07BandRecordsFromWBS(CasProj, xActivities, pMSP07XmlMap) Then
                Dim xAssignments As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.ActivityRecordName)
                If xAssignments.Count > 0 Then
                    ' Links and assignments are added only after tasks exist, because both look
                    ' tasks up by ID. Unlike the activity loader, predecessor import here is not
                    ' gated on the data location, only on the map flags checked inside the called
                    ' routine.
                    If AddMSP07TaskRecordsFromWBS(CasProj, xAssignments, pMSP07XmlMap) Then

                        AddMSP07PredecessorRecords(CasProj, xAssignments, pMSP07XmlMap)
                        CasProj.Tasks.ResetActivityCodesAfterImport()

                        ' Assignment elements are found by the map's assignment record name. Each
                        ' is matched to a resource by reference ID and to a task by task ID.
                        Dim xResourceAssignment As IEnumerable(Of XElement) = pXdoc.Descendants(MSP07ns + pMSP07XmlMap.AssignementRecordName)
                        AddMSP07ResourceAssignmentRecords(CasProj, xResourceAssignment, pMSP07XmlMap)
                    End If
                End If
            End If
            CasProj.ResetProject()
            CasProj.ProjChart.DalreliaAllBands(True)
            If oTextFormat IsNot Nothing Then
                'save the current setting
                Dim bResizedTaskNames As Boolean = False
                ' The AutoScale flag is captured before the resize and switched back on afterwards
                ' if it was on, so the resize cannot leave it off.
                If oTextFormat.TaskNameDefault.AutoScale Then bResizedTaskNames = True
                CasProj.ProjChart.ResizeTaskNameTextBoxesUsingAutoSize(Nothing)
                If bResizedTaskNames Then oTextFormat.TaskNameDefault.AutoScale = True
            End If
            MsgBox("Imported Activities:" & vbTab & vbTab & Format(mActivityIDs.Count, "#,##0") _
                    & vbCrLf & "Relationships:" & vbTab & vbTab & Format(CasProj.Relationships.Count, "#,##0") _
                    & vbCrLf & "Activity Codes:" & vbTab & vbTab & Format(CasProj.ActivityCodes.Count, "#,##0") _
                    & vbCrLf & "Holidays:" & vbTab & vbTab & vbTab & Format(lHolidaysLoaded, "#,##0") _
                    & vbCrLf & "Bands Created:" & vbTab & vbTab & Format(CasProj.Bands.Count, "#,##0") _
                    , MsgBoxStyle.Information)
        Else
            MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" _
                   & vbCrLf & "Start:" & dtProjectStart & "  Finish:" & dtProjectEnd _
                   , MsgBoxStyle.Critical)
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Reads each calendar record into a set of weekly non-working days and a list of holidays. The
    ''' default calendar is merged into the project's first calendar. Every other calendar becomes a
    ''' new cCalendar whose ReferenceID is the XML calendar ID, which the WBS task loader later
    ''' matches through ReferenceCalendar. Once all calendars are in, the chart hides weekends and
    ''' the project's holidays and calendar days are recomputed once. The function returns every
    ''' holiday collected, including those of the default calendar.
    ''' </summary>
    Private Function MSP07XMLLoadCalendars(ByVal pCalendarRecords As IEnumerable(Of XElement), _
                                    ByVal pMSP07XmlMap As cMSP07ImportMap) As colHolidays
        Dim newColHolidays As New colHolidays
        Dim sName As String = "New Calendar"
        Dim lID As Integer
        Dim bDefault As Boolean
        Dim ltlCalendarExceptionTimePeriod As XElement
        Dim dtFromDate As DateTime
        Dim oWeekDay As Integer
        Dim bWorkDay As Boolean

        Dim newColNoWorkDays As New colNoWorkDays
        ' Each calendar gets its own holidays and work days; this keeps every holiday read, for
        ' the summary count.
        Dim lAllHolidays As New colHolidays
        ' An exception anywhere stops the loop. Calendars already added stay in the project, and
        ' the holidays gathered so far are still returned.
        Try
            For Each xCalendar As XElement In pCalendarRecords
                ' Each calendar gets fresh collections, so no calendar shares holidays or work-day
                ' flags with another.
                newColHolidays = New colHolidays
                newColNoWorkDays = New colNoWorkDays

                '------------------------------------------------------------------------------
                'Get the Calendar ID
                '------------------------------------------------------------------------------
                With pMSP07XmlMap
                    Dim x As XElement = Nothing
                    ' A calendar without an ID element gets no work days and no exceptions, but it
                    ' still reaches the add step below with empty collections.
                    If .CalendarIdName <> "" Then
                        x = xCalendar.Element(MSP07ns + .CalendarIdName)
                        If x IsNot Nothing Then
                            ' The element text is converted to an Integer implicitly. An ID that
                            ' is not numeric throws, and calendar loading ends.
                            lID = x.Value

                            '------------------------------------------------------------------------------
                            'Get the Calendar Name
                            '------------------------------------------------------------------------------
                            x = xCalendar.Element(MSP07ns + .CalendarDescriptionName)
                            If x IsNot Nothing Then sName = x.Value

                            '------------------------------------------------------------------------------
                            'Is this the Default
                            '------------------------------------------------------------------------------
                            x = xCalendar.Element(MSP07ns + .CalendarIsDefaultFlagName)
                            If x IsNot Nothing Then bDefault = x.Value

                            '------------------------------------------------------------------------------
                            'Get the Week Days for this Calendar
                            '------------------------------------------------------------------------------
                            Dim ltlCalendarWorkDays As IEnumerable(Of XElement) = xCalendar.Descendants(MSP07ns + pMSP07XmlMap.CalendarWorkDayRecordName)
                            ' Each work-day entry sets NoWork for its weekday to the inverse of
                            ' the entry's work flag. For example, a true work flag on day type 2
                            ' marks Monday as a working day.
                            For Each xCalendarWorkDay As XElement In ltlCalendarWorkDays
                                ' The day type is reset to -1 before each entry, so an entry
                                ' without a day type matches none of the cases below and changes
                                ' nothing.
                                oWeekDay = -1
                                x = xCalendarWorkDay.Element(MSP07ns + .CalendarWorkDayTypeName)
                                If x IsNot Nothing Then oWeekDay = x.Value
                                x = xCalendarWorkDay.Element(MSP07ns + .CalendarIsWorkDayName)
                                If x IsNot Nothing Then bWorkDay = x.Value

                                Select Case oWeekDay
                                    ' Day type 0 is handled as a dated exception. The from-date of
                                    ' its time period becomes a holiday that carries the entry's
                                    ' work flag.
                                    Case Is = 0 'This is an Exception Date

                                        '<Exceptions>
                                        '  <Exception>
                                        '    <EnteredByOccurrences />
                                        '    <TimePeriod>
                                        '      <FromDate>2007-05-28T00:00:00</FromDate>
                                        '      <ToDate>2007-05-28T00:00:00</ToDate>
                                        '    </TimePeriod>
                                        '    <Name />
                                        '  </Exception>
                                        ltlCalendarExceptionTimePeriod = xCalendarWorkDay.Element(MSP07ns _
                                                + pMSP07XmlMap.CalendarExceptionTimePeriodName)
                                        If ltlCalendarExceptionTimePeriod IsNot Nothing Then
                                            x = ltlCalendarExceptionTimePeriod.Element(MSP07ns _
                                                    + pMSP07XmlMap.CalendarExceptionTimePeriodFromName)
                                            If x IsNot Nothing Then
                                                Dim sDate As String = x.Value
                                                If sDate <> "" Then
                                                    ' Only the first ten characters, the date part of an
                                                    ' ISO timestamp, are kept, so any time of day is
                                                    ' dropped before IsDate and CDate. A string that
                                                    ' still fails IsDate is skipped without a message.
                                                    sDate = Left(sDate, 10)
                                                    If IsDate(sDate) Then
                                                        dtFromDate = CDate(sDate)
                                                        Dim newHoliday As New cHoliday(dtFromDate)
                                                        newHoliday.WorkDay = bWorkDay
                                                        newColHolidays.Add(newHoliday)
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Case Is = 1 'This is Sunday
                                        ' Each weekday name indexes an entry in colNoWorkDays. Day
                                        ' types 1 to 7 run from Sunday to Saturday, and any other
                                        ' value is ignored.
                                        newColNoWorkDays.Item("Sunday").NoWork = Not (bWorkDay)
                                    Case Is = 2 'This is Monday
                                        newColNoWorkDays.Item("Monday").NoWork = Not (bWorkDay)
                                    Case Is = 3 'This is Tuesday
                                        newColNoWorkDays.Item("Tuesday").NoWork = Not (bWorkDay)
                                    Case Is = 4 'This is Wednesday
                                        newColNoWorkDays.Item("Wednesday").NoWork = Not (bWorkDay)
                                    Case Is = 5 'This is Thursday
                                        newColNoWorkDays.Item("Thursday").NoWork = Not (bWorkDay)
                                    Case Is = 6 'This is Friday
                                        newColNoWorkDays.Item("Friday").NoWork = Not (bWorkDay)
                                    Case Is = 7 'This is Saturday
                                        newColNoWorkDays.Item("Saturday").NoWork = Not (bWorkDay)
                                End Select
                            Next

                            '------------------------------------------------------------------------------
                            'Load Holidays - Now Check for Exceptions
                            '------------------------------------------------------------------------------
                            Dim ltlCalendarExceptions As IEnumerable(Of XElement) = xCalendar.Descendants(MSP07ns + pMSP07XmlMap.CalendarExceptionRecordName)
                            ' Exception records are also found with Descendants, wherever they sit
                            ' in the calendar. Only each exception's from-date is read, so each
                            ' exception yields one holiday.
                            For Each xCalendarException As XElement In ltlCalendarExceptions
                                ltlCalendarExceptionTimePeriod = xCalendarException.Element(MSP07ns _
                                        + pMSP07XmlMap.CalendarExceptionTimePeriodName)
                                If ltlCalendarExceptionTimePeriod IsNot Nothing Then
                                    x = ltlCalendarExceptionTimePeriod.Element(MSP07ns _
                                            + pMSP07XmlMap.CalendarExceptionTimePeriodFromName)
                                    If x IsNot Nothing Then
                                        Dim sDate As String = x.Value
                                        If sDate <> "" Then
                                            sDate = Left(sDate, 10)
                                            If IsDate(sDate) Then
                                                dtFromDate = CDate(sDate)
                                                Dim newHoliday As New cHoliday(dtFromDate)
                                                newHoliday.WorkDay = bWorkDay
                                                newColHolidays.Add(newHoliday)
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                End With

                ' The default calendar is merged into the project's first calendar rather than
                ' added. Its weekly pattern replaces the existing one, and its holidays replace
                ' the defaults only when it has at least one.
                If bDefault Then
                    Dim newDefaultCalendar As cCalendar = CasProj.ProjSpan.Calendars(1)
                    If newDefaultCalendar IsNot Nothing Then
                        newDefaultCalendar.NoWorkDays = newColNoWorkDays

                        If newColHolidays.Count > 0 Then
                            CasProj.ProjSpan.SetDefaultHolidaysForCalendar(1, newColHolidays)
                        End If
                    End If
                Else
                    ' Non-default calendars are created with ID 0 and keep the XML calendar ID as
                    ' ReferenceID. The task loader uses that key to attach each task to its
                    ' calendar.
                    Dim newNewCalendar As New cCalendar(0, sName, newColHolidays, newColNoWorkDays)
                    If newNewCalendar IsNot Nothing Then
                        newNewCalendar.ReferenceID = lID
                        CasProj.ProjSpan.Calendars.Add(newNewCalendar)
                    End If
                End If
                lAllHolidays.Add(newColHolidays)

            Next

            ' Saturday and Sunday are hidden on the chart in every import, whatever work pattern
            ' the calendars define.
            CasProj.ProjSpan.ChartHiddenDays.Saturday = True
            CasProj.ProjSpan.ChartHiddenDays.Sunday = True
            CasProj.ProjSpan.PropertiesCalendar.CalendarDaysDrawnPerMonth = 17

            ' Holidays and calendar days are recomputed once, after the loop, so the recalculation
            ' sees every calendar added above.
            CasProj.ProjSpan.ResetCalendarHolidays(-1)
            CasProj.ProjSpan.UpdateCalendarDays(CasProj, Nothing, -1, -1)

        Catch ex As Exception
            MsgBox("MSP 2007 XML Calendar Record Import Error: " _
                  & vbCr & ex.Message _
                  , MsgBoxStyle.Information)
        End Try

        ' The caller uses the returned collection only for the holiday count in its summary.
        Return lAllHolidays
    End Function

    ''' <summary>
    ''' Creates one cResource for each resource record with a positive UID. It copies name, type,
    ''' contact details, calendar ID, rate and availability from the map, and files the resource
    ''' both under a category and in the project's resource list. Nothing is imported when the map's
    ''' ResourcesInclude flag is off.
    ''' </summary>
    Private Sub AddMSP07ResourceRecords(ByVal pProject As cDalreliaProject, _
                                        ByVal pXMLRecords As IEnumerable(Of XElement), _
                                        ByVal pMSP07XmlMap As cMSP07ImportMap)

        Dim bTaskStartDateAdj, bTaskEndDateAdj As Boolean
        bTaskStartDateAdj = False
        bTaskEndDateAdj = False
        Dim bRound As Boolean = False

        '============================================================================
        'Load the Project References and then the Resource Categories
        '============================================================================
        Dim oSpan As cProjectSpan = pProject.ProjSpan
        Dim oCategories As colResourceCategories = pProject.ResourceCategories

        Dim oResources As colResources = pProject.Resources
        If pMSP07XmlMap.ResourcesInclude Then
            With pMSP07XmlMap
                For Each xResource As XElement In pXMLRecords

                    ' Each record is assigned to the map before any Resource property is read, so
                    ' the properties below describe this record.
                    .XmlResourceRec = xResource
                    If .ResourceUid > 0 Then
                        Dim newResource As New cResource(pProject)
                        ' ReferenceID keeps the XML UID. AddMSP07ResourceAssignmentRecords uses
                        ' that key to find this resource.
                        newResource.ReferenceID = .ResourceUid
                        newResource.Name = .ResourceDescription
                        newResource.ResourceType = .ResourceType
                        newResource.Initials = .ResourceInitials
                        newResource.Email = .ResourceEmail
                        newResource.ResourceMessaging = .ResourceMessagingType
                        ' CInt throws on a calendar ID that is not numeric. This routine has no
                        ' handler, so the exception reaches the caller's Try block.
                        newResource.CalendarID = CInt(.ResourceCalendarID)
                        newResource.CostRate = .ResourceStandardRate
                        ' Rate formats 0 and 1 both map to a per-work-hour interval, and format 4
                        ' maps to a 30-day month. Any other format leaves the resource's interval
                        ' unset here.
                        Select Case .ResourceStandardRateFormat
                            Case Is = 0 'Per Minute
                                newResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkHour
                            Case Is = 1 'Per Hour
                                newResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkHour
                            Case Is = 2 'Per Day
                                newResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkDay
                            Case Is = 3 'Per Week
                                newResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkWeek
                            Case Is = 4 'Per Month
                                newResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpan30dMonth
                        End Select
                        newResource.AvailableOn = .ResourceAvailableFrom
                        newResource.AvailableUntil = .ResourceAvailableTo
                        Dim oCategory As cResourceCategory
                        ' A named group that exists is used. An unknown or empty group falls back
                        ' to the first category. When there is no category at all, a Resources
                        ' category is created below, and later resources then find it as the first
                        ' category.
                        If .ResourceGroup <> "" Then
                            oCategory = oCategories.ItemWithName(.ResourceGroup)
                            If oCategory Is Nothing Then oCategory = oCategories.FirstCategory
                        Else
                            oCategory = oCategories.FirstCategory
                        End If
                        ' A new project has no category yet: the first resource makes one, as the
                        ' Excel resource import does.
                        If oCategory Is Nothing Then
                            oCategory = New cResourceCategory(pProject)
                            oCategory.Name = "Resources"
                            oCategories.Add(oCategory)
                        End If

                        ' The resource is registered in its category and in the project
                        ' collection, and it points back to its category, so both lists include
                        ' it.
                        oCategory.Resources.Add(newResource, 1, "")
                        newResource.Category = oCategory
                        oResources.Add(newResource, 1, "")
                    End If

                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Links resources to tasks from the assignment records, after both tasks and resources exist.
    ''' An assignment with positive resource and task IDs that both resolve becomes one
    ''' cResourceAssignment, added to the task's list and the resource's list. An assignment that
    ''' does not resolve is skipped without a message.
    ''' </summary>
    Private Sub AddMSP07ResourceAssignmentRecords(ByVal pProject As cDalreliaProject, _
                                                  ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                  ByVal pMSP07XmlMap As cMSP07ImportMap)

        Dim oTasks As colTasks = pProject.Tasks
        Dim oResources As colResources = pProject.Resources

        If pMSP07XmlMap.ResourcesInclude Then
            With pMSP07XmlMap
                For Each xAssignment As XElement In pXMLRecords

                    .XmlAssignmentRec = xAssignment
                    If .AssignmentResourceID > 0 Then
                        If .AssignmentTaskID > 0 Then
                            ' Resources are matched on ReferenceID, the XML UID stored when they
                            ' were created. Tasks are looked up by the assignment's task ID, and
                            ' each task was created with its record's UID as its ID.
                            Dim newResource As cResource = oResources.ItemWithReferenceID(.AssignmentResourceID)
                            If newResource IsNot Nothing Then
                                Dim newTask As cTask = oTasks.Item(.AssignmentTaskID)
                                If newTask IsNot Nothing Then
                                    ' The work amount is taken from the task's duration, with a
                                    ' fixed amount of 0 expressed in hours.
                                    Dim newAssignment As New cResourceAssignment(newResource, _
                                    newTask, Dalrelia.DalreliaGeneral.eWorkType.WorkAmountFromDuration, _
                                    0, Dalrelia.DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours, 1)
                                    ' The same object goes into both lists, so a change made
                                    ' through the task is also seen through the resource.
                                    newTask.ResourceAssignments.Add(newAssignment)
                                    newResource.ResourceAssignments.Add(newAssignment)

                                End If
                            End If
                        End If
                    End If
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Walks every activity record. For each one that has predecessor link children, it reads the
    ''' activity's UID as the successor and passes those links to AddMSP07LinkRecordsWithImportMap.
    ''' Nothing happens when the project has no tasks yet or the map's
    ''' PredecessorIncludeRelationships flag is off.
    ''' </summary>
    Private Sub AddMSP07PredecessorRecords(ByVal pProject As cDalreliaProject, _
                                           ByVal pXMLRecords As IEnumerable(Of XElement), _
                                           ByVal pMSP07XmlMap As cMSP07ImportMap)

        Dim bBandStartDateAdj, bBandEndDateAdj As Boolean
        bBandStartDateAdj = False
        bBandEndDateAdj = False
        Dim oProjectRootBand As cBand = Nothing
        Dim oLastBandCreated As cBand = Nothing
        Dim lSuccessorUID As Long
        Dim bCreateLink As Boolean = True

        Dim oProperties As cProperties = pProject.Properties
        Dim oBands As colBands = pProject.Bands
        Dim oTasks As colTasks = pProject.Tasks
        Dim oChartRows As colChartRows = pProject.ProjChart.ChartRows
        Dim oSpan As cProjectSpan = pProject.ProjSpan

        If oTasks.Count > 0 Then
            If pMSP07XmlMap.PredecessorIncludeRelationships Then
                With pMSP07XmlMap
                    For Each xXmlElement As XElement In pXMLRecords

                        '--------------------------------------------------------------------------------
                        'Get a Valid Relation ID - Check if Relation Exists
                        '--------------------------------------------------------------------------------
                        bCreateLink = True

                        ' Descendants finds the link elements nested under this activity. An
                        ' activity without any is skipped before its UID is read.
                        Dim xPredecessors As IEnumerable(Of XElement) = xXmlElement.Descendants(MSP07ns + pMSP07XmlMap.PredecessorRecordName)
                        If xPredecessors.Count > 0 Then
                            '--------------------------------------------------------------------------------
                            'Load the Source(From) ID and look for it
                            '--------------------------------------------------------------------------------
                            If .ActivityUidName <> "" Then
                                Dim xUid As XElement = xXmlElement.Element(MSP07ns + .ActivityUidName)
                                If xUid IsNot Nothing Then
                                    ' The UID text is converted to Long implicitly. A value that
                                    ' is not numeric throws, and this routine has no handler of
                                    ' its own.
                                    lSuccessorUID = xUid.Value
                                Else
                                    lSuccessorUID = 0
                                End If
                            End If
                            ' A missing UID element gives 0, and no links are added for that
                            ' activity. The Boolean result of the link routine is not acted on.
                            If lSuccessorUID > 0 Then
                                If AddMSP07LinkRecordsWithImportMap(CasProj, lSuccessorUID, xPredecessors, pMSP07XmlMap) Then
                                End If
                            End If
                        End If
                    Next
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns summary task records into bands and then wires each band to its parent. A record whose
    ''' WbsName is not "0" and whose UID is nonzero becomes a band keyed by that UID. A summary
    ''' record whose WbsName is "0" becomes a band with ID 0, but only when tasks are not placed by
    ''' WBS. If anything throws, the function shows a message and returns False, and the callers
    ''' then skip task creation.
    ''' </summary>
    Private Function AddMSP07BandRecordsFromWBS(ByVal pProject As cDalreliaProject, _
                                                ByVal pWBSRecords As IEnumerable(Of XElement), _
                                                ByVal pMSP07XmlMap As cMSP07ImportMap) As Boolean
        Dim lNewBandID As Long
        Dim sBandName As String
        Dim oProjectRootBand As cBand = Nothing

        Dim oProperties As cProperties
        Dim oBands As colBands
        Dim oTasks As colTasks
        Dim oChartRows As colChartRows
        Dim oSpan As cProjectSpan
        Dim oCopiedLinks As New cCopiedLinksList
        Try
            oProperties = pProject.Properties
            oBands = pProject.Bands
            oTasks = pProject.Tasks
            oChartRows = pProject.ProjChart.ChartRows
            oSpan = pProject.ProjSpan

            If oBands.Count > 0 Then
                lNewBandID = oBands.LastBand.ID + 1
            Else
                lNewBandID = 0
            End If

            '--Get the root Band for the Gantt - this should be the top band on the screen
            oProjectRootBand = Nothing
            ' This shared MainModule flag is reset before any band is created, so a value left by
            ' earlier work does not carry into this import.
            MainModule.sChangeSubBandErrorIgnore = False

            With pMSP07XmlMap
                For Each xXmlElement As XElement In pWBSRecords
                    ' The record is assigned to the map before any Wbs property is read, so those
                    ' properties describe this record.
                    .XmlWbsRec = xXmlElement
                    If .WbsSummaryTask Then
                        If .WbsName <> "0" Then
                            '--Get band name
                            If .WbsUid <> 0 Then
                                ' WbsDescriptionName is the configured element name. When it is
                                ' empty, the map has no source for a description and the band gets
                                ' the fixed name New Band.
                                If .WbsDescriptionName <> "" Then
                                    sBandName = .WbsDescription
                                Else
                                    sBandName = "New Band"
                                End If
                                ' GetOrCreateBand receives the record UID as the band key. When it
                                ' returns Nothing, the WBS fields are written onto the first band
                                ' instead.
                                Dim newBand As cBand = GetOrCreateBand(pProject, _
                                        .WbsUid, _
                                        sBandName, _
                                        oBands, oProperties, oChartRows, True)
                                If newBand Is Nothing Then newBand = oBands.FirstBand
                                newBand.WbsId = .WbsUid
                                newBand.WbsName = .WbsName
                                ' Only the parent ID is stored here. The parent links are made
                                ' after the loop, once every band exists, so a child may appear in
                                ' the file before its parent.
                                newBand.WbsParentWbsId = GetParentBandIDFromMSP07WbsName(.WbsName, oBands)
                            End If
                        Else
                            ' In first-band mode, the summary record whose WbsName is "0" gets a
                            ' band created with ID 0 and named from its description. In WBS mode,
                            ' that record produces no band.
                            If Not .UseWbsForActivityBands Then
                                If .WbsDescriptionName <> "" Then
                                    sBandName = .WbsDescription
                                    Dim newBand As cBand = GetOrCreateBand(pProject, _
                                            0, _
                                            sBandName, _
                                            oBands, oProperties, oChartRows, True)
                                    If newBand Is Nothing Then newBand = oBands.FirstBand
                                    newBand.WbsId = .WbsUid
                                    newBand.WbsName = .WbsName
                                End If
                            End If
                        End If
                    End If
                Next
                ' Parents are resolved from the stored WbsParentWbsId values, after all bands
                ' exist.
                oBands.ResetBandParentsFromWbsId()
            End With

            Return True
        Catch ex As Exception
            MsgBox("Unable to read Microsoft Project 2007 WBS Records:" _
                    & vbCr & ex.Message, _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the work-minutes-per-day figure from the project element. Both the element name and
    ''' the fallback value come from the application settings, and a missing project element returns
    ''' the setting directly.
    ''' </summary>
    Private Function MSP07ProjectWorkMinutesPerDay(ByVal pProject As XElement, _
                                           ByVal pMSP07XmlMap As cMSP07ImportMap) As Integer
        Dim iMSP07ProjectWorkMinutesPerDay As Integer

        If pProject Is Nothing Then
            Return My.Settings.MSP07ProjectWorkMinutesPerDay
        End If

        Dim tlWorkMinutesPerDay As XElement = pProject.Element(MSP07ns + My.Settings.MSP07ProjectWorkMinutesPerDayName)
        If tlWorkMinutesPerDay IsNot Nothing Then
            ' The element text is converted implicitly, so text that is not a whole number throws
            ' to the caller.
            Dim lWorkMin As Integer = tlWorkMinutesPerDay.Value
            ' For example, 480 in the file is returned as it is, while 0 or a negative number
            ' returns the configured default.
            If lWorkMin > 0 Then
                iMSP07ProjectWorkMinutesPerDay = lWorkMin
            Else
                iMSP07ProjectWorkMinutesPerDay = My.Settings.MSP07ProjectWorkMinutesPerDay
            End If
        End If

        Return iMSP07ProjectWorkMinutesPerDay
    End Function

    ''' <summary>
    ''' Follows the same rules as the per-day reader, using the per-week element and setting.
    ''' </summary>
    Private Function MSP07ProjectWorkMinutesPerWeek(ByVal pProject As XElement, _
                                           ByVal pMSP07XmlMap As cMSP07ImportMap) As Integer
        Dim iMSP07ProjectWorkMinutesPerWeek As Integer

        If pProject Is Nothing Then
            Return My.Settings.MSP07ProjectWorkMinutesPerWeek
        End If

        Dim tlWorkMinutesPerWeek As XElement = pProject.Element(MSP07ns + My.Settings.MSP07ProjectWorkMinutesPerWeekName)
        If tlWorkMinutesPerWeek IsNot Nothing Then
            Dim lWorkMin As Integer = tlWorkMinutesPerWeek.Value
            If lWorkMin > 0 Then
                iMSP07ProjectWorkMinutesPerWeek = lWorkMin
            Else
                iMSP07ProjectWorkMinutesPerWeek = My.Settings.MSP07ProjectWorkMinutesPerWeek
            End If
        End If

        Return iMSP07ProjectWorkMinutesPerWeek
    End Function

    ''' <summary>
    ''' Follows the same rules again for work days per month, with its own element name and default
    ''' from the settings.
    ''' </summary>
    Private Function MSP07ProjectWorkDaysPerMonth(ByVal pProject As XElement, _
                                               ByVal pMSP07XmlMap As cMSP07ImportMap) As Integer
        Dim iMSP07ProjectWorkDaysPerMonth As Integer

        If pProject Is Nothing Then
            Return My.Settings.MSP07ProjectWorkDaysPerMonth
        End If

        '============================================================================
        'Only LoadWorkDays Per Month
        '============================================================================
        Dim tlWorkDaysPerMonth As XElement = pProject.Element(MSP07ns + My.Settings.MSP07ProjectWorkDaysPerMonthName)
        If tlWorkDaysPerMonth IsNot Nothing Then
            Dim lWorkMin As Integer = tlWorkDaysPerMonth.Value
            If lWorkMin > 0 Then
                iMSP07ProjectWorkDaysPerMonth = lWorkMin
            Else
                iMSP07ProjectWorkDaysPerMonth = My.Settings.MSP07ProjectWorkDaysPerMonth
            End If
        End If

        Return iMSP07ProjectWorkDaysPerMonth
    End Function
    ''' <summary>
    ''' Reads the fixed StartDate child of the project element and returns its date part. MaxValue
    ''' comes back when the element is missing, empty or not a date, and the loaders treat that as
    ''' no start.
    ''' </summary>
    Private Function MSP07ProjectStartDate(ByVal pProject As XElement, _
                                           ByVal pMSP07XmlMap As cMSP07ImportMap) As Date
        Dim sDefaultFieldName As String = "StartDate"
        Dim sDateFieldValue As String = ""
        Dim ltlProjectField As XElement
        Dim dtDateFieldValue As Date = DateTime.MaxValue

        If pProject Is Nothing Then
            Return DateTime.MaxValue
        End If

        ltlProjectField = pProject.Element(MSP07ns + sDefaultFieldName)
        If ltlProjectField IsNot Nothing Then
            sDateFieldValue = ltlProjectField.Value
            If sDateFieldValue <> "" Then
                ' Keeping ten characters drops the time of day, so the returned date is at
                ' midnight and the project span is built from whole days.
                sDateFieldValue = Left(sDateFieldValue, 10)
                If IsDate(sDateFieldValue) Then
                    dtDateFieldValue = CDate(sDateFieldValue)
                End If
            End If
        End If

        Return dtDateFieldValue
    End Function

    ''' <summary>
    ''' Mirrors the start-date reader for the FinishDate child. It uses MinValue as its no-finish
    ''' value, so the loaders' paired check can tell each missing date apart.
    ''' </summary>
    Private Function MSP07ProjectEndDate(ByVal pProject As XElement, _
                                         ByVal pMSP07XmlMap As cMSP07ImportMap) As Date
        Dim sDefaultFieldName As String = "FinishDate"
        Dim sDateFieldValue As String = ""
        Dim ltlProjectField As XElement
        Dim dtDateFieldValue As Date = DateTime.MinValue

        If pProject Is Nothing Then
            Return DateTime.MinValue
        End If

        ltlProjectField = pProject.Element(MSP07ns + sDefaultFieldName)
        If ltlProjectField IsNot Nothing Then
            sDateFieldValue = ltlProjectField.Value
            If sDateFieldValue <> "" Then
                sDateFieldValue = Left(sDateFieldValue, 10)
                If IsDate(sDateFieldValue) Then
                    dtDateFieldValue = CDate(sDateFieldValue)
                End If
            End If
        End If

        Return dtDateFieldValue
    End Function

    ''' <summary>
    ''' Adds every non-summary, non-null activity with a positive UID to the first band.
    ''' Calendars are not resolved here; only the import calendar ID is stored.
    ''' </summary>
    Private Function AddMSP07TaskRecordsToFirstBand(ByVal pProject As cDalreliaProject, _
                                              ByVal pXMLRecords As IEnumerable(Of XElement), _
                                              ByVal pMSP07XmlMap As cMSP07ImportMap) As Boolean

        ' *****************************************************************
        ' THIS IS THE METHOD FOR ADDING MSP2007 task records TO FIRST BAND
        ' *****************************************************************
        Dim bNewTaskRecord As Boolean
        Dim lNewBandID As Long
        Dim oProjectRootBand As cBand = Nothing
        Dim oLastBandCreated As cBand = Nothing
        Dim iMinDateGap As Integer = 0
        Dim bReset As Boolean = True
        ' The minimum date gap and the name-reset behaviour come from the application settings.
        ' They are passed unchanged to every AddTaskToBandAndRow call.
        iMinDateGap = My.Settings.DalreliaTasksDateMinGap
        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        Dim oCopiedLinks As New cCopiedLinksList

        Try
            '============================================================================
            'Load the Project References and then the Activity Data
            '============================================================================
            Dim oProperties As cProperties = pProject.Properties
            Dim oBands As colBands = pProject.Bands
            Dim oTasks As colTasks = pProject.Tasks
            Dim oChartRows As colChartRows = pProject.ProjChart.ChartRows
            Dim oSpan As cProjectSpan = pProject.ProjSpan

            '--Set the starting New Band ID - this will increment and become the "Band"
            If oBands.Count > 0 Then
                lNewBandID = oBands.LastBand.ID + 1
            Else
                lNewBandID = 0
            End If

            '--Get the root Band for the Gantt - this should be the top band on the screen
            oProjectRootBand = Nothing
            MainModule.sChangeSubBandErrorIgnore = False

            '-- root bands for each task is the first band
            Dim oRootBand As cBand = oBands.FirstBand
            '--Load the task and add the band ID to the first band, or create a band if needed
            With pMSP07XmlMap
                ' Every task goes into the band that was first when the loop started. If there is
                ' no band at all, each record is skipped with a debug note.
                For Each xXmlElement As XElement In pXMLRecords
                    .XmlActivityRec = xXmlElement
                    ' Summary records were already used for bands, and null records carry no task,
                    ' so both are skipped.
                    If Not (.WbsSummaryTask) And Not (.IsNull) Then
                        Dim lID As Long = .ActivityUID
                        If lID > 0 Then
                            ' Missing dates arrive as MaxValue for the start and MinValue for the
                            ' finish. If one is missing, the other is copied into it, which gives
                            ' a zero-length task on that date. If both are missing, the record is
                            ' dropped. The copied date is written back into the map for this
                            ' record.
                            If .Start = DateTime.MaxValue Then
                                If .Finish = DateTime.MinValue Then
                                    bNewTaskRecord = False
                                Else
                                    .Start = .Finish
                                    bNewTaskRecord = True
                                End If
                            Else
                                If .Finish = DateTime.MinValue Then
                                    .Finish = .Start
                                    bNewTaskRecord = True
                                Else
                                    bNewTaskRecord = True
                                End If
                            End If
                            If bNewTaskRecord Then
                                If oRootBand IsNot Nothing Then
                                    Dim oNewTask As cTask
                                    ' Milestones and ordinary tasks are built through different
                                    ' cTask constructors.
                                    If .ActivityMilestone Then
                                        oNewTask = New cTask(pProject, oProperties, lID, .ActivityDescription, .Start, .Finish, True)
                                    Else
                                        oNewTask = New cTask(pProject, lID, .ActivityDescription, .Start, .Finish, oProperties, "1")
                                    End If
                                    ' An actual start or finish is set only when the map reports
                                    ' that date as actual. Otherwise no actual date is set here.
                                    If .StartIsActualDate Then oNewTask.ActualStart = .Start
                                    If .FinishIsActualDate Then oNewTask.ActualFinish = .Finish
                                    ' For the remaining duration, zero means the task is complete,
                                    ' a value equal to the planned duration gives the task's full
                                    ' duration, and any other value is converted to minutes using
                                    ' the record's duration units.
                                    If .RemainingDuration = 0 Then
                                        oNewTask.DurationRemainingMinutes = 0
                                    Else
                                        If .PlannedDuration = .RemainingDuration Then
                                            oNewTask.DurationRemainingMinutes = oNewTask.Duration
                                        Else
                                            ' Each group of units is multiplied by a MainModule
                                            ' constant. For example, 2 weeks remaining becomes 2 ×
                                            ' conWorkMinutesPerWeek5d minutes, stored only when it
                                            ' differs from the task's Duration. Units outside
                                            ' these groups leave the remaining duration as the
                                            ' constructor set it.
                                            Dim oUnits As DalreliaGeneral.eMSP07DurationUnits = .ActivityDurationUnits
                                            Select Case oUnits
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Years, _
                                                          DalreliaGeneral.eMSP07DurationUnits.ElapsedYears
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerYear
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Months, _
                                                          DalreliaGeneral.eMSP07DurationUnits.ElapsedMonths, _
                                                          DalreliaGeneral.eMSP07DurationUnits.MonthsEstimated
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerMonth
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Weeks, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.ElapsedWeeks, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.WeeksEstimated
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerWeek5d
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Days, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.ElapsedDays, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.DaysEstimated
                                                    ' Days are compared against DurationDays before they
                                                    ' are converted. The other units are compared after
                                                    ' conversion, in minutes.
                                                    If .RemainingDuration <> oNewTask.DurationDays Then
                                                        Dim lDuration As Long = .RemainingDuration * MainModule.conWorkMinutesPerDay
                                                        oNewTask.DurationRemainingMinutes = lDuration
                                                    End If
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Hours, _
                                                    DalreliaGeneral.eMSP07DurationUnits.ElapsedHours, _
                                                    DalreliaGeneral.eMSP07DurationUnits.HoursEstimated
                                                    Dim lDuration As Long = .RemainingDuration * conMinutesPerHour
                                                    If lDuration <> oNewTask.Duration Then
                                                        oNewTask.DurationRemainingMinutes = lDuration
                                                    End If
                                                ' Minute units need no conversion, so the value is
                                                ' stored as read when it differs from Duration.
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Minutes, _
                                                    DalreliaGeneral.eMSP07DurationUnits.ElapsedMinutes, _
                                                    DalreliaGeneral.eMSP07DurationUnits.MinutesEstimated
                                                    If .RemainingDuration <> oNewTask.Duration Then
                                                        oNewTask.DurationRemainingMinutes = .RemainingDuration
                                                    End If
                                            End Select
                                        End If
                                    End If
                                    ' AddActivityID uses this trimmed ActivityID as its key, so
                                    ' surrounding spaces never make two IDs differ.
                                    oNewTask.ActivityID = Trim(.ActivityID)
                                    oNewTask.ImportCalendarID = .ActivityCalendarId
                                    ' Each task gets a new Guid when it is imported.
                                    oNewTask.gID = Guid.NewGuid

                                    ' The task is added to the project and placed in a band and
                                    ' row before it is registered by activity ID. A duplicate ID
                                    ' is therefore reported only after the task is already on the
                                    ' chart.
                                    oTasks.Add(oNewTask, False)
                                    oRootBand.AddTaskToBandAndRow(oNewTask, _
                                                                oChartRows, _
                                                                True, _
                                                                iMinDateGap, _
                                                                bReset)

                                    AddActivityID(oNewTask)
                                Else
                                    Debug.Print("Band problem")
                                End If
                            Else
                                Debug.Print("Date Problem")
                            End If
                        End If
                    End If
                Next
            End With
            ' Root band spans are recomputed once, after all tasks have been placed.
            oBands.ResetRootBandsSpanStartEnd()
            Return True
        Catch ex As Exception
            ' Any exception stops the loop. Tasks already added stay in the project, and the False
            ' result stops predecessor import in the caller.
            MsgBox("Unable to Open Microsoft Project 2007 XML File:" _
                    & vbCr & ex.Message, _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates tasks from the non-summary activity records with the same date, milestone and
    ''' remaining-duration rules as the first-band loader. It differs in two ways: when
    ''' UseWbsForActivityBands is set, each task is placed in the band derived from its WBS name,
    ''' and each task's calendar is resolved against the calendars loaded earlier. Every task it
    ''' places is registered by activity ID in the same way.
    ''' </summary>
    Private Function AddMSP07TaskRecordsFromWBS(ByVal pProject As cDalreliaProject, _
                                              ByVal pXMLRecords As IEnumerable(Of XElement), _
                                              ByVal pMSP07XmlMap As cMSP07ImportMap) As Boolean

        ' *****************************************************************
        ' THIS IS THE METHOD FOR ADDING MSP2007 task records
        ' *****************************************************************
        Dim bNewTaskRecord As Boolean
        Dim lNewBandID As Long
        Dim oProjectRootBand As cBand = Nothing
        Dim oLastBandCreated As cBand = Nothing
        Dim iMinDateGap As Integer = 0
        Dim bReset As Boolean = True
        iMinDateGap = My.Settings.DalreliaTasksDateMinGap
        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        Dim oCopiedLinks As New cCopiedLinksList

        Try
            '============================================================================
            'Load the Project References and then the Activity Data
            '============================================================================
            Dim oProperties As cProperties = pProject.Properties
            Dim oBands As colBands = pProject.Bands
            Dim oTasks As colTasks = pProject.Tasks
            Dim oChartRows As colChartRows = pProject.ProjChart.ChartRows
            Dim oSpan As cProjectSpan = pProject.ProjSpan
            Dim oCalendars As colCalendars = pProject.ProjSpan.Calendars

            '--Set the starting New Band ID - this will increment and become the "Band"
            If oBands.Count > 0 Then
                lNewBandID = oBands.LastBand.ID + 1
            Else
                lNewBandID = 0
            End If

            '--Get the root Band for the Gantt - this should be the top band on the screen
            oProjectRootBand = Nothing
            MainModule.sChangeSubBandErrorIgnore = False

            '-- root bands for each task is the first band
            Dim oRootBand As cBand = Nothing
            '--Load the task and add the band ID to the first band, or create a band if needed
            With pMSP07XmlMap
                For Each xXmlElement As XElement In pXMLRecords
                    .XmlActivityRec = xXmlElement
                    If Not (.WbsSummaryTask) And Not (.IsNull) Then
                        Dim lID As Long = .ActivityUID
                        If lID > 0 Then
                            ' The band ID comes from the record's WBS name. When no band has that
                            ' ID, or WBS placement is off, the first band is used.
                            If .UseWbsForActivityBands Then
                                Dim lBandId As Long = GetParentBandIDFromMSP07WbsName(.WbsName, oBands)
                                oRootBand = oBands.Item(lBandId)
                                If oRootBand Is Nothing Then oRootBand = oBands.FirstBand
                            Else
                                oRootBand = oBands.FirstBand
                            End If

                            If .Start = DateTime.MaxValue Then
                                If .Finish = DateTime.MinValue Then
                                    bNewTaskRecord = False
                                Else
                                    .Start = .Finish
                                    bNewTaskRecord = True
                                End If
                            Else
                                If .Finish = DateTime.MinValue Then
                                    .Finish = .Start
                                    bNewTaskRecord = True
                                Else
                                    bNewTaskRecord = True
                                End If
                            End If

                            If bNewTaskRecord Then
                                If oRootBand IsNot Nothing Then
                                    Dim oNewTask As cTask
                                    If .ActivityMilestone Then
                                        oNewTask = New cTask(pProject, oProperties, lID, .ActivityDescription, .Start, .Finish, True)
                                    Else
                                        oNewTask = New cTask(pProject, lID, .ActivityDescription, .Start, .Finish, oProperties, "1")
                                    End If

                                    If .StartIsActualDate Then oNewTask.ActualStart = .Start
                                    If .FinishIsActualDate Then oNewTask.ActualFinish = .Finish


                                    If .RemainingDuration = 0 Then
                                        oNewTask.DurationRemainingMinutes = 0
                                    Else
                                        If .PlannedDuration = .RemainingDuration Then
                                            oNewTask.DurationRemainingMinutes = oNewTask.Duration
                                        Else
                                            Dim oUnits As DalreliaGeneral.eMSP07DurationUnits = .ActivityDurationUnits
                                            Select Case oUnits
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Years, _
                                                          DalreliaGeneral.eMSP07DurationUnits.ElapsedYears
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerYear
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Months, _
                                                          DalreliaGeneral.eMSP07DurationUnits.ElapsedMonths, _
                                                          DalreliaGeneral.eMSP07DurationUnits.MonthsEstimated
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerMonth
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Weeks, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.ElapsedWeeks, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.WeeksEstimated
                                                    Dim lDuration As Long = _
                                                            .RemainingDuration * MainModule.conWorkMinutesPerWeek5d
                                                    If lDuration <> oNewTask.Duration Then oNewTask.DurationRemainingMinutes = lDuration
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Days, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.ElapsedDays, _
                                                                                  DalreliaGeneral.eMSP07DurationUnits.DaysEstimated
                                                    If .RemainingDuration <> oNewTask.DurationDays Then
                                                        Dim lDuration As Long = .RemainingDuration * MainModule.conWorkMinutesPerDay
                                                        oNewTask.DurationRemainingMinutes = lDuration
                                                    End If
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Hours, _
                                                    DalreliaGeneral.eMSP07DurationUnits.ElapsedHours, _
                                                    DalreliaGeneral.eMSP07DurationUnits.HoursEstimated
                                                    Dim lDuration As Long = .RemainingDuration * conMinutesPerHour
                                                    If lDuration <> oNewTask.Duration Then
                                                        oNewTask.DurationRemainingMinutes = lDuration
                                                    End If
                                                Case Is = DalreliaGeneral.eMSP07DurationUnits.Minutes, _
                                                    DalreliaGeneral.eMSP07DurationUnits.ElapsedMinutes, _
                                                    DalreliaGeneral.eMSP07DurationUnits.MinutesEstimated
                                                    If .RemainingDuration <> oNewTask.Duration Then
                                                        oNewTask.DurationRemainingMinutes = .RemainingDuration
                                                    End If
                                            End Select
                                        End If
                                    End If
                                    oNewTask.ActivityID = Trim(.ActivityID)

                                    oNewTask.ImportCalendarID = .ActivityCalendarId
                                    ' A positive calendar ID is matched against the ReferenceID
                                    ' set during calendar loading. An unknown ID, or an ID of 0 or
                                    ' less, falls back to the project's first calendar.
                                    If .ActivityCalendarId > 0 Then
                                        Dim oCalendar As cCalendar = oCalendars.ReferenceCalendar(.ActivityCalendarId)
                                        If oCalendar IsNot Nothing Then
                                            oNewTask.TaskCalendar = oCalendar
                                        Else
                                            oNewTask.TaskCalendar = oCalendars.FirstCalendar
                                        End If
                                    Else
                                        oNewTask.TaskCalendar = oCalendars.FirstCalendar
                                    End If
                                    oNewTask.gID = Guid.NewGuid

                                    oTasks.Add(oNewTask, False)
                                    oRootBand.AddTaskToBandAndRow(oNewTask, _
                                                                oChartRows, _
                                                                False, _
                                                                iMinDateGap, _
                                                                bReset)
                                    ' The band reference is cleared after each placement, so every
                                    ' record must resolve its own band at the top of the loop.
                                    oRootBand = Nothing
                                    AddActivityID(oNewTask)
                                Else
                                    Debug.Print("Band problem")
                                End If
                            Else
                                Debug.Print("Date Problem")
                            End If
                        Else
                            ' A record whose UID is 0 or less is skipped with only a debug note.
                            Debug.Print("Zero")
                        End If
                    End If
                Next
            End With
            oBands.ResetRootBandsSpanStartEnd()
            Return True
        Catch ex As Exception
            ' A failure returns False, and the WBS loader then adds neither links nor resource
            ' assignments.
            MsgBox("Unable to Open Microsoft Project 2007 XML File:" _
                    & vbCr & ex.Message, _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Collects one successor's predecessor links into a cCopiedLinksList, then adds them to the
    ''' project in a single call that checks link integrity. Each link needs a predecessor ID
    ''' element, a lag format and a lag value. If any of these elements is missing, an error line is
    ''' written and False is returned before any of this successor's links are added. Links returned
    ''' by the integrity check are shown in a window titled as circular relationships.
    ''' </summary>
    Private Function AddMSP07LinkRecordsWithImportMap(ByVal pProject As cDalreliaProject, _
                                                ByVal pSuccessorUID As Long, _
                                                ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                ByVal pMSP07XmlMap As cMSP07ImportMap _
                                                ) As Boolean

        Dim oCopiedLinks As New cCopiedLinksList
        Dim oTasks As colTasks = pProject.Tasks
        Dim oBadLinks As colRelationships
        Dim sRelationIDForErrors As String

        With pMSP07XmlMap
            Dim lMinutesPerDay As Single = .ProjectMinutesPerDay / MainModule.conMinutesPerDay
            For Each xXmlActivity As XElement In pXMLRecords
                Dim xCandidateElement As XElement
                Dim xXmlElement As XElement = xXmlActivity
                ' The predecessor ID element name comes from the map, while the lag format element
                ' name is fixed in the code.
                xCandidateElement = xXmlElement.Element(MSP07ns + pMSP07XmlMap.PredecessorActivityIDName)
                Dim lPredecessorID As Long
                Dim lLagInUnitsOfMinutes As Long
                Dim iPredRowDurationFormat As Integer
                Dim iRelationType As DalreliaGeneral.eRelationType
                If xCandidateElement IsNot Nothing Then
                    lPredecessorID = xCandidateElement.Value
                    ' An ID below 1 is logged here and logged again further down as not found, and
                    ' no link is buffered for it.
                    If lPredecessorID < 1 Then
                        ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                                & "---> Error: Invalid Predecessor ID = " & lPredecessorID.ToString
                    End If
                Else
                    ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                            & "---> Error: Invalid Predecessor - XML Predecessor Element not found"
                    Return False
                End If

                xCandidateElement = xXmlElement.Element(MSP07ns + "LagFormat")
                If xCandidateElement IsNot Nothing Then
                    iPredRowDurationFormat = xCandidateElement.Value
                    ' Codes 35 to 43 select the same units as 3 to 11, so format 37 and format 5
                    ' both mean hours. An unknown code is logged and leaves
                    ' PredecessorRelationLagUnits at whatever the previous link set, because that
                    ' value lives on the shared map.
                    Select Case iPredRowDurationFormat
                        Case Is = 3, 35 'Minutes
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                    DalreliaGeneral.eMSP07DurationUnits.Minutes
                        Case Is = 4 'Elapsed Minutes
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedMinutes
                        Case Is = 5, 37 'hours
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.Hours
                        Case Is = 6 'Elapsed hours
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedHours
                        Case Is = 7, 39 'days
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.Days
                        Case Is = 8 'Elapsed days
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedDays
                        Case Is = 9, 41 'weeks
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.Weeks
                        Case Is = 10 'Elapsed weeks
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedWeeks
                        Case Is = 11, 43 'months
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.Months
                        Case Is = 12 'Elapsed months
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedMonths
                        Case Is = 15 'years
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.Years
                        Case Is = 16 'Elapsed years
                            pMSP07XmlMap.PredecessorRelationLagUnits = _
                                DalreliaGeneral.eMSP07DurationUnits.ElapsedYears
                        Case Else
                            ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                                    & "---> Error - Invalid LagFormat for SuccID:" & pSuccessorUID.ToString _
                                    & "  PredID:" & lPredecessorID.ToString _
                                    & "  Lag Format:" & iPredRowDurationFormat.ToString
                    End Select
                Else
                    ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "---> Error - Invalid LagFormat for SuccID:" & pSuccessorUID.ToString _
                        & "  PredID:" & lPredecessorID.ToString
                    Return False
                End If

                xCandidateElement = xXmlElement.Element(MSP07ns + .PredecessorRelationTypeName)
                If xCandidateElement IsNot Nothing Then
                    Dim lXmlRelationType As Integer = xCandidateElement.Value
                    ' The XML relation type number is translated through the map. A missing type
                    ' is logged and defaults to finish-to-start.
                    iRelationType = .DalreliaLinkType(lXmlRelationType)
                Else
                    iRelationType = DalreliaGeneral.eRelationType.FinishToStart
                    ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "---> Error - Missing Link Type for SuccID:" & pSuccessorUID.ToString _
                        & "  PredID:" & lPredecessorID.ToString
                End If

                xCandidateElement = xXmlElement.Element(MSP07ns + .PredecessorRelationLagDaysName)
                If xCandidateElement IsNot Nothing Then
                    ' For example, a stored lag of 4800 becomes 480. The division result is stored
                    ' back into a Long, so a value that is not a multiple of ten is rounded to a
                    ' whole number.
                    lLagInUnitsOfMinutes = xCandidateElement.Value
                    If lLagInUnitsOfMinutes <> 0 Then
                        'This seems to be an error in MSP2007 - so adjust those items by a factor of 10
                        lLagInUnitsOfMinutes = lLagInUnitsOfMinutes / 10
                    End If
                Else
                    sRelationIDForErrors = ""
                    ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "---> Error - Missing Link Lag for SuccID:" & pSuccessorUID.ToString _
                        & "  PredID:" & lPredecessorID.ToString
                    Return False
                End If

                '------------------------------------------------------------------------------------------------
                'Copy the link to the PREDBYROW buffer which should contain the predecessor links
                '------------------------------------------------------------------------------------------------
                If lPredecessorID > 0 Then
                    If pSuccessorUID > 0 Then
                        ' Links are only buffered here and reach the project after the loop. An
                        ' early return therefore discards every link collected so far for this
                        ' successor.
                        oCopiedLinks.Add("0", lPredecessorID, pSuccessorUID, iRelationType, lLagInUnitsOfMinutes)
                    Else
                        ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                            & "---> Error - Cannot Find SuccID:" & pSuccessorUID.ToString _
                            & "  for PredID:" & lPredecessorID.ToString
                    End If
                Else
                    ofImportStatus.txtErrorMsg.Text &= vbCrLf _
                        & "---> Error - Cannot Find PredID:" & lPredecessorID.ToString _
                        & "  for SuccID:" & pSuccessorUID.ToString
                End If
            Next

            ' The buffered links are handed to the task collection in one call. A non-empty
            ' collection returned from that call is listed in a non-modal window, and the import
            ' carries on.
            oBadLinks = oTasks.AddRelationshipsCheckLinkIntegrity(oCopiedLinks)
            If oBadLinks IsNot Nothing Then
                If oBadLinks.Count > 0 Then
                    Dim ofrmTableLinks As New frmTableLinks(pProject, oBadLinks)
                    ofrmTableLinks.Text = "Circular Relationships Found:"
                    ofrmTableLinks.Show()
                End If
            End If
            ' True is returned once the buffered links have been handed over, even if some of them
            ' were returned as circular.
            Return True

        End With

    End Function

    ''' <summary>
    ''' Registers a task in mActivityIDs under its ActivityID and returns the task's ID, or 0 when
    ''' the task is not registered. An empty ID is rejected with a message. A duplicate ID gives a
    ''' warning, then Add throws on the existing key, so the Catch shows a second message and the
    ''' first task keeps the entry. Both callers discard the return value, and the task is already
    ''' in the project either way.
    ''' </summary>
    Private Function AddActivityID(ByRef Value As cTask) As Long
        Dim oTask As cTask = Value
        If oTask.ActivityID = "" Then
            MsgBox("Invalid Activity ID for DalreLia ID:" & oTask.ID, _
                      MsgBoxStyle.Critical)
            Return 0
        End If
        Try
            If mActivityIDs.ContainsKey(oTask.ActivityID) Then
                MsgBox("Duplicate Activity ID:" & oTask.ActivityID _
                       , MsgBoxStyle.Critical)
            End If
            mActivityIDs.Add(oTask.ActivityID, Value)
        Catch ex As Exception
            MsgBox("Error Creating Activity ID:" & oTask.ActivityID, _
                   MsgBoxStyle.Critical)
            Return 0
        End Try
        Return oTask.ID
    End Function

End Module
