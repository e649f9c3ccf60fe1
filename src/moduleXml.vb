' Exports a project to the Microsoft Project 2007 XML format through one XmlTextWriter that every
' writer method in the module appends to. SaveProjectAsXML3 asks the user for a file and opens the
' writer. WriteDalreliaProjectAsXML then writes the Project element's children in sequence:
' project header, calendars, band summary rows with their tasks, resources, then assignments. Each
' writer opens an element, writes leaf values through WriteXmlStringElement and closes it, so the
' calls must stay nested and in this order. The module-level mAssignmentNumber counter is shared
' by both assignment writers, so their UIDs form one sequence.
Option Strict On
Option Explicit On


Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Xml

''' <summary>
''' Moudle holding methods for the creation of Microsoft Project 2007 XML files.
''' </summary>
Module moduleXML
    ''' <summary>
    ''' Set from the file the user picked, before anything is written. After a successful save, only
    ''' its Name is read, to remember the file name in the settings.
    ''' </summary>
    Private XMLFileInfo As FileInfo
    ''' <summary>
    ''' Running UID counter shared by progress rows and resource assignment rows. It starts at 0 and
    ''' nothing in this module resets it, so a later save in the same run continues numbering from
    ''' where the last one stopped.
    ''' </summary>
    Private mAssignmentNumber As Integer = 0

#Region " XML Enums "
    Private Enum eXmlTimePhasedDataUnits
        Minutes = 0
        Hours = 1
        Days = 2
        Weeks = 3
        Months = 5
        Years = 8
    End Enum
    ''' <summary>
    ''' The resource Type "1" written by WriteResourcesAsXML is Work_PeopleAndEquipment in this
    ''' list.
    ''' </summary>
    Private Enum eXmlResourceType
        Material_ConsumableSupplies = 0
        Work_PeopleAndEquipment = 1
        CostResource = 2
    End Enum
    ''' <summary>
    ''' The task Type "0" written for tasks and band summary rows is FixedUnits in this list.
    ''' </summary>
    Private Enum eXmlTaskType
        FixedUnits = 0
        FixedDuration = 1
        FixedWork = 2
    End Enum
    Private Enum eXmlPredecessorLinkType
        FF = 0
        FS = 1
        SF = 2
        SS = 3
    End Enum
#End Region

    ''' <summary>
    ''' Makes sure the target folder exists, lets the user choose the file, and writes the whole
    ''' document. Errors while writing are shown to the user and not rethrown, so callers cannot
    ''' tell a failed save from a cancelled one.
    ''' </summary>
    Public Sub SaveProjectAsXML3(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String, ByVal pXMLDialog As FileDialog)
        Dim vFStream As FileStream = Nothing
        Dim vXmlTextWriter As XmlTextWriter = Nothing

        ' If the folder is still missing after CreateDirectory, the user is told and no dialog is
        ' shown.
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, vbInformation)
                Exit Sub
            End If
        End If
        ' The dialog opens in pPath with pFileName suggested and the filter list taken from the
        ' settings. The chosen name may differ from pFileName.
        pXMLDialog.InitialDirectory = pPath
        pXMLDialog.DefaultExt = "xml"
        pXMLDialog.FileName = pFileName
        pXMLDialog.Filter = My.Settings.DalreliaXMLFileFilters
        Dim vDlgResult As DialogResult = pXMLDialog.ShowDialog()

        ' Any result other than OK, such as Cancel, leaves the settings and the disk untouched.
        If vDlgResult = System.Windows.Forms.DialogResult.OK Then
            Dim vFileName As String = pXMLDialog.FileName
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(vFileName)
            Dim vSaved As Boolean = False
            Try
                ' File.Create replaces any existing file of that name with an empty one before
                ' writing starts.
                vFStream = File.Create(vFileName)
                vXmlTextWriter = New XmlTextWriter(vFStream, System.Text.Encoding.UTF8)
                vXmlTextWriter.Formatting = Formatting.Indented
                vXmlTextWriter.Indentation = 4
                vXmlTextWriter.QuoteChar = """"c
                ' Writes the XML declaration with standalone="yes" and UTF-8 encoding, ahead of
                ' the Project element.
                vXmlTextWriter.WriteStartDocument(True)
                WriteDalreliaProjectAsXML(pProject, vXmlTextWriter)
                ' WriteEndDocument closes any elements still open. This closes the Project element
                ' when WriteDalreliaProjectAsXML leaves it open after a failed assignment write.
                vXmlTextWriter.WriteEndDocument()
                vSaved = True
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                ' The writer is closed before the stream so its buffered output is flushed into
                ' the file first.
                If vXmlTextWriter IsNot Nothing Then vXmlTextWriter.Close()
                If vFStream IsNot Nothing Then vFStream.Close()
                ' The file name is stored and the confirmation shown only when the whole write
                ' returned without an exception.
                If vSaved Then
                    My.Settings.DalreliaXMLFileName = XMLFileInfo.Name
                    MsgBox("MS Project 2007 XML File has been Saved" & vbCrLf & vFileName, _
                           MsgBoxStyle.Information)
                End If
            End Try
        End If

    End Sub

#Region " Write Project as XML "
    ''' <summary>
    ''' Writes the Project root and all its children with the given writer, which must already have
    ''' had WriteStartDocument called. Exceptions are rethrown to the caller unchanged.
    ''' </summary>
    Public Sub WriteDalreliaProjectAsXML(ByVal pProject As cDalreliaProject, ByVal pXmlTextWriter As XmlTextWriter)
        Try
            ' Every element below inherits this default namespace, which MS Project and the import look
            ' elements up in.
            pXmlTextWriter.WriteStartElement("Project", "http://schemas.microsoft.com/project")
            ' The call order matches the sequence in which the schema expects the Project
            ' children. Swapping these calls would put elements out of place for the import.
            WriteDalreliaProjectInfoAsXML(pProject, pProject.Name, pXmlTextWriter)
            WriteCalendarsAsXML(pProject.ProjSpan, pXmlTextWriter)
            WriteBandsAsXML(pProject.Bands, pXmlTextWriter)
            WriteResourcesAsXML(pProject.Resources, pXmlTextWriter)
            ' The Project element is closed here only when the assignments were written
            ' completely. Otherwise it stays open for WriteEndDocument to close.
            If WriteAssignmentsAsXML(pProject, pXmlTextWriter) Then pXmlTextWriter.WriteEndElement()
        Catch ex As Exception
            Throw
        Finally

        End Try

    End Sub


#Region " Calendars "

#Region " Calendar Catergory "
    ''' <summary>
    ''' Writes one Calendar per calendar index in the span. Index 0 becomes the base calendar with
    ''' UID 1, the UID that the project header's CalendarUID refers to. It returns the loop variable
    ''' after the loop ends, which equals CalendarCount: for 3 calendars the UIDs are 1, 2 and 3 and
    ''' it returns 3. With a count of 0, an empty Calendars element is written and 0 is returned.
    ''' </summary>
    Private Function WriteCalendarsAsXML(ByVal pCalSpan As cProjectSpan, ByVal pXmlTextWriter As XmlTextWriter) As Integer
        Dim vIndex As Integer = 0
        pXmlTextWriter.WriteStartElement("Calendars")

        For vIndex = 0 To pCalSpan.CalendarCount - 1
            With pCalSpan
                pXmlTextWriter.WriteStartElement("Calendar")

                If vIndex = 0 Then     '.....base calendar
                    WriteXmlStringElement(pXmlTextWriter, "UID", "1")
                    WriteXmlStringElement(pXmlTextWriter, "Name", "Standard")
                    WriteXmlStringElement(pXmlTextWriter, "IsBaseCalendar", "1")
                Else
                    ' Inside the With block, .Name is the span's Name, so every non-base calendar
                    ' gets that same name. UIDs are the index plus one, so index 2 gets "3".
                    WriteXmlStringElement(pXmlTextWriter, "UID", Format(vIndex + 1, "0"))
                    WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                    WriteXmlStringElement(pXmlTextWriter, "IsBaseCalendar", "0")
                End If
                ' Each calendar, base or not, receives the holiday exceptions taken from the
                ' span's first calendar.
                WriteCalendarExceptionsAsXML(pCalSpan, vIndex, pXmlTextWriter)
                pXmlTextWriter.WriteEndElement()
            End With
        Next
        pXmlTextWriter.WriteEndElement()
        Return vIndex

    End Function

    ''' <summary>
    ''' Writes one non-working Exception per holiday of the span's first calendar that falls between
    ''' SpanStart and SpanEnd inclusive. If the first calendar has no holidays, no Exceptions
    ''' element is written. If it has holidays but none fall in the span, an empty Exceptions
    ''' element is written.
    ''' </summary>
    Private Sub WriteCalendarExceptionsAsXML(ByVal pCalSpan As cProjectSpan, ByVal pCalID As Integer, ByVal pXmlTextWriter As XmlTextWriter)
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
        If pCalSpan.Calendars.FirstCalendar.Holidays.Count > 0 Then
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
            pXmlTextWriter.WriteStartElement("Exceptions")
            With pCalSpan
                For Each vHoliday In pCalSpan.Calendars.FirstCalendar.Holidays.HolidayList
                    With vHoliday
                        If .HolidayDate >= pCalSpan.SpanStart And .HolidayDate <= pCalSpan.SpanEnd Then
                            pXmlTextWriter.WriteStartElement("Exception")
                            WriteXmlStringElement(pXmlTextWriter, "EnteredByOccurrences", "0")
                            WriteCalendarTimePeriodAsXml(vHoliday.HolidayDate, pXmlTextWriter)
                            WriteXmlStringElement(pXmlTextWriter, "Occurrences", "1")
                            WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                            WriteXmlStringElement(pXmlTextWriter, "Type", "1")
                            WriteXmlStringElement(pXmlTextWriter, "DayWorking", "0")
                            pXmlTextWriter.WriteEndElement()
                        End If
                    End With
                Next
            End With
            pXmlTextWriter.WriteEndElement()
        End If
    End Sub

    ''' <summary>
    ''' A holiday covers its whole day, from midnight to 23:59 of the same date. The fixed time text
    ''' comes from the literal characters in the format strings.
    ''' </summary>
    Private Sub WriteCalendarTimePeriodAsXml(ByVal pDate As Date, ByVal pXmlTextWriter As XmlTextWriter)
        pXmlTextWriter.WriteStartElement("TimePeriod")
        WriteXmlStringElement(pXmlTextWriter, "FromDate", Format(pDate, "yyyy-MM-ddT00:00:00"))
        WriteXmlStringElement(pXmlTextWriter, "ToDate", Format(pDate, "yyyy-MM-ddT23:59:00"))
        pXmlTextWriter.WriteEndElement()
    End Sub

#End Region


#End Region

#Region " Assignments "
    ''' <summary>
    ''' Opens the Assignments element and fills it with task progress rows first, then resource
    ''' assignment rows. It closes the element and returns True only when the resource assignment
    ''' write succeeded. On False the element is left open.
    ''' </summary>
    Private Function WriteAssignmentsAsXML(ByVal pProject As cDalreliaProject, ByVal pXmlTextWriter As XmlTextWriter) As Boolean
        With pProject
            pXmlTextWriter.WriteStartElement("Assignments")
            ' Resource assignments are written after the progress rows. Both kinds share the
            ' Assignments element and the mAssignmentNumber UID
            ' sequence.
            WriteTaskProgressAssignmentsAsXML(.Tasks, pXmlTextWriter)
            If WriteResourceAssignmentsAsXML(.Tasks, pXmlTextWriter) Then
                pXmlTextWriter.WriteEndElement()
                Return True
            End If
        End With
        Return False
    End Function

    ''' <summary>
    ''' Writes one Assignment per started task, meaning one whose ActualStart is above
    ''' Date.MinValue. Each row carries the task's percent complete and the fixed ResourceUID
    ''' "-65535" instead of a resource's ID. It returns the counter value after the last row, or 0
    ''' when none was written. For example, with the counter at 5 and two started tasks, the rows
    ''' get UIDs 6 and 7 and 7 is returned.
    ''' </summary>
    Private Function WriteTaskProgressAssignmentsAsXML(ByVal pTasks As colTasks, ByVal pXmlTextWriter As XmlTextWriter) As Integer
        Dim vAssignmentNumber As Integer
        vAssignmentNumber = mAssignmentNumber
        Using _TasksEnumerator As IEnumerator(Of cTask) = pTasks.TaskList.GetEnumerator()
            While _TasksEnumerator.MoveNext()
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
                With _TasksEnumerator.Current
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
                    If .ActualStart > Date.MinValue Then
                        pXmlTextWriter.WriteStartElement("Assignment")
                        ' Incremented before use, so the first row of a fresh run gets UID 1.
                        mAssignmentNumber += 1
                        WriteXmlStringElement(pXmlTextWriter, "UID", Format(mAssignmentNumber, "0"))
                        WriteXmlStringElement(pXmlTextWriter, "TaskUID", Format(.ID, "0"))
                        WriteXmlStringElement(pXmlTextWriter, "ResourceUID", "-65535")
                        WriteXmlStringElement(pXmlTextWriter, "PercentWorkComplete", CStr(.PercentComplete))
                        pXmlTextWriter.WriteEndElement()
                    End If
                End With
            End While
        End Using
        ' Comparing the counter with its value on entry shows whether this call wrote anything.
        ' The counter itself stays advanced either way.
        If mAssignmentNumber > vAssignmentNumber Then     ' crude but quick way of telling if any task progresses were written
            Return mAssignmentNumber
        Else
            Return 0
        End If
    End Function

#Region " Resources "
    ''' <summary>
    ''' Writes one work resource per entry in the resource list, with its total and remaining work
    ''' in hours. UpdateAssignments runs before any totals are read. On an error the user is told,
    ''' False is returned, and the Resources element is left open.
    ''' </summary>
    Private Function WriteResourcesAsXML(ByVal pResources As colResources, ByVal pXmlTextWriter As XmlTextWriter) As Boolean

        pResources.UpdateAssignments()
        pXmlTextWriter.WriteStartElement("Resources")

        Try
            Using _ResourceEnumerator As IEnumerator(Of cResource) = pResources.ResourceList.GetEnumerator()

                While _ResourceEnumerator.MoveNext()
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
                    With _ResourceEnumerator.Current
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
                        pXmlTextWriter.WriteStartElement("Resource")
                        WriteXmlStringElement(pXmlTextWriter, "UID", Format(.ID, "0"))
                        WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                        WriteXmlStringElement(pXmlTextWriter, "Type", "1")
                        WriteXmlStringElement(pXmlTextWriter, "IsNull", "0")
                        WriteXmlStringElement(pXmlTextWriter, "Group", .Category.ID.ToString)
                        ' Quantities are converted to hours by multiplying by conWorkHoursPerDay
                        ' and rounding with the "0" format. If that constant is 8, a quantity of
                        ' 2.5 gives 20, written as "PT20H0M0S".
                        Dim vWork As Single = (.TotalQuantityAssigned * conWorkHoursPerDay)
                        WriteXmlStringElement(pXmlTextWriter, "Work", "PT" & Format(vWork, "0") & "H0M0S")
                        ' Remaining work is the assigned quantity less the quantity worked, also
                        ' converted to hours. With 8 hours a day, 3 assigned and 1 worked gives
                        ' "PT16H0M0S".
                        Dim vRemainingWork As Single = ((.TotalQuantityAssigned - .TotalQuantityWorked) * conWorkHoursPerDay)
                        WriteXmlStringElement(pXmlTextWriter, "RemainingWork", "PT" & Format(vRemainingWork, "0") & "H0M0S")
                        WriteXmlStringElement(pXmlTextWriter, "StandardRate", .CostRate.ToString)
                        WriteXmlStringElement(pXmlTextWriter, "StandardRateFormat", "2")
                        pXmlTextWriter.WriteEndElement()
                    End With
                End While
            End Using
            pXmlTextWriter.WriteEndElement()
            Return True
        Catch ex As Exception
            MsgBox("Error Writing XML Resources:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

#End Region

#Region " Task Asignments "
    ''' <summary>
    ''' For every task, writes one Assignment per resource assignment, continuing the shared UID
    ''' counter after the progress rows. Each row gets the task's dates, percent complete, a cost
    ''' and the work derived from the task's Duration in minutes. On an error the user is told and
    ''' False is returned, so the caller leaves Assignments open.
    ''' </summary>
    Private Function WriteResourceAssignmentsAsXML(ByVal pTasks As colTasks, ByVal pXmlTextWriter As XmlTextWriter) As Boolean
        Try
            Dim vCost As Integer
            Using _TasksEnumerator As IEnumerator(Of cTask) = pTasks.TaskList.GetEnumerator()
                While _TasksEnumerator.MoveNext()
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
                    With _TasksEnumerator.Current
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
                        Using _resourceAssignmentEnumerator As IEnumerator(Of cResourceAssignment) = .ResourceAssignments.ResourceAssignmentList.GetEnumerator()
                            While _resourceAssignmentEnumerator.MoveNext()
                                With _resourceAssignmentEnumerator.Current
                                    pXmlTextWriter.WriteStartElement("Assignment")
                                    mAssignmentNumber += 1
                                    WriteXmlStringElement(pXmlTextWriter, "UID", Format(mAssignmentNumber, "0"))
                                    WriteXmlStringElement(pXmlTextWriter, "TaskUID", Format(_TasksEnumerator.Current.ID, "0"))
                                    WriteXmlStringElement(pXmlTextWriter, "ResourceUID", Format(.Resource.ID, "0"))
                                    WriteXmlStringElement(pXmlTextWriter, "PercentWorkComplete", _TasksEnumerator.Current.PercentComplete.ToString("0"))
                                    ' The cost is the resource's CostRate times the task's
                                    ' DurationHours, scaled by 100 and rounded by CInt. For
                                    ' example, a rate of 12.5 over 8 hours gives 10000.
                                    vCost = CInt((.Resource.CostRate * _TasksEnumerator.Current.DurationHours) * 100)
                                    WriteXmlStringElement(pXmlTextWriter, "Cost", vCost.ToString("0"))
                                    WriteXmlStringElement(pXmlTextWriter, "Finish", Format(_TasksEnumerator.Current.Finish, "yyyy-MM-ddT17:00:00"))
                                    ' Duration is taken as minutes. TimeSpan splits it into days,
                                    ' hours and minutes, and the days are folded back into hours
                                    ' using conHoursPerDay. For example, 90 minutes gives Days 0,
                                    ' Hours 1 and Minutes 30, so "PT1H30M0S". Seconds are always 0
                                    ' because the span is built from whole minutes.
                                    Dim vTimeSpan As New TimeSpan(0, CInt(_TasksEnumerator.Current.Duration), 0)
                                    Dim vWorkHours As Integer = vTimeSpan.Days * conHoursPerDay + vTimeSpan.Hours
                                    Dim vWork As String = "PT" & vWorkHours.ToString("0H") & vTimeSpan.Minutes.ToString("0M") & vTimeSpan.Seconds.ToString("0S")
                                    WriteXmlStringElement(pXmlTextWriter, "RegularWork", vWork)
                                    WriteXmlStringElement(pXmlTextWriter, "Start", Format(_TasksEnumerator.Current.Start, "yyyy-MM-ddT08:00:00"))
                                    ' Work and RegularWork carry the same string, since every
                                    ' assignment is written as regular work for the task's whole
                                    ' duration.
                                    WriteXmlStringElement(pXmlTextWriter, "Work", vWork)
                                    pXmlTextWriter.WriteEndElement()
                                End With
                            End While
                        End Using
                    End With
                End While
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Error Writing XML Resource Assignments:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function


#End Region

#End Region

#Region " Project Information "

    ''' <summary>
    ''' Writes the Tasks element. For each root band with tasks, in ascending start order, it writes
    ''' a summary row, then the band's own tasks, then its sub-bands. Each summary row therefore
    ''' precedes the rows under it in the outline. If there are no root bands or no sorted list,
    ''' nothing is written at all and 0 is returned.
    ''' </summary>
    Private Function WriteBandsAsXML(ByVal pBands As colBands, ByVal pXmlTextWriter As XmlTextWriter) As Integer
        Dim vTaskCount As Integer = 0
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
        Dim vRootBands As colBands = pBands.RootBands
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
        If vRootBands Is Nothing Then Return 0

        Dim vRootBandsList = vRootBands.BandsSortedByStartDateAscending
        If vRootBandsList Is Nothing Then Return 0

        pXmlTextWriter.WriteStartElement("Tasks")
        Dim vDurationTimeSpan As TimeSpan
        Dim vDuration As String
        Dim vWorkHours As Integer
        For Each _BandsEnumerator In vRootBandsList
            With _BandsEnumerator
                ' The count rises by one for every root band, including bands skipped below
                ' because they have no tasks.
                vTaskCount += 1
                If .TotalTasks > 0 Then
                    If .ParentBand Is Nothing Then
                        pXmlTextWriter.WriteStartElement("Task")
                        ' A band without an MSP unique ID gets its own ID offset by 900000, so
                        ' band ID 7 becomes UID 900007.
                        If .MspUniqueID = 0 Then
                            WriteXmlStringElement(pXmlTextWriter, "UID", Format(.ID + 900000, "0"))
                        Else
                            WriteXmlStringElement(pXmlTextWriter, "UID", Format(.MspUniqueID, "0"))
                        End If
                        WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                        WriteXmlStringElement(pXmlTextWriter, "Type", "0")
                        WriteXmlStringElement(pXmlTextWriter, "IsNull", "0")
                        WriteXmlStringElement(pXmlTextWriter, "WBS", .MspOutlineNumber)
                        WriteXmlStringElement(pXmlTextWriter, "OutlineNumber", .MspOutlineNumber)
                        WriteXmlStringElement(pXmlTextWriter, "OutlineLevel", .MspOutlineLevel.ToString)
                        WriteXmlStringElement(pXmlTextWriter, "Start", Format(.SpanStart, "yyyy-MM-ddT08:00:00"))
                        WriteXmlStringElement(pXmlTextWriter, "Finish", Format(.SpanEnd, "yyyy-MM-ddT17:00:00"))
                        ' The span is counted as conWorkHoursPerDay hours per work day and then
                        ' flattened to hours. For example, 3 work days at 8 hours gives "PT24H0M0S".
                        vDurationTimeSpan = (New TimeSpan(CInt(.SpanWorkDays * conWorkHoursPerDay), 0, 0))
                        vWorkHours = vDurationTimeSpan.Days * conHoursPerDay + vDurationTimeSpan.Hours
                        vDuration = "PT" & vWorkHours.ToString("0H") & vDurationTimeSpan.Minutes.ToString("0M") & vDurationTimeSpan.Seconds.ToString("0S")
                        WriteXmlStringElement(pXmlTextWriter, "Duration", vDuration)
                        WriteXmlStringElement(pXmlTextWriter, "Milestone", "0")
                        WriteXmlStringElement(pXmlTextWriter, "Summary", "1")
                        WriteXmlStringElement(pXmlTextWriter, "FixedCostAccrual", "3")
                        pXmlTextWriter.WriteEndElement()
                        ' The running count is passed as the starting row, then advanced by the
                        ' number of tasks just written.
                        WriteTasksAsXML(.Tasks, pXmlTextWriter, vTaskCount)
                        vTaskCount += .Tasks.Count
                    End If
                    If .SubBands.Count > 0 Then
                        WriteSubBandsAsXML(.SubBands, pXmlTextWriter, vTaskCount)
                    End If
                End If
            End With
        Next
        pXmlTextWriter.WriteEndElement()

        Return vTaskCount

    End Function

    ''' <summary>
    ''' Writes summary rows for nested bands in ascending start order, each followed by its tasks
    ''' and, recursively, its own sub-bands. Bands with no tasks are skipped together with their
    ''' sub-bands. Unlike root bands, these summary rows carry no Duration element.
    ''' </summary>
    Private Function WriteSubBandsAsXML(ByVal pBands As colBands, ByVal pXmlTextWriter As XmlTextWriter, ByVal pRow As Integer) As Integer
        Dim vTaskCount As Integer = 0
        Dim vBandList = pBands.BandsSortedByStartDateAscending
        If vBandList Is Nothing Then Return 0

        For Each _BandsEnumerator In vBandList
            With _BandsEnumerator
                If .TotalTasks > 0 Then
                    ' The running count passed on to WriteTasksAsXML and to the nested call is
                    ' built from pRow and the task counts of the bands written so far.
                    vTaskCount += pRow + 1
                    pXmlTextWriter.WriteStartElement("Task")
                    ' The UID falls back to the band ID plus 900000, as for root bands.
                    If .MspUniqueID = 0 Then
                        WriteXmlStringElement(pXmlTextWriter, "UID", Format(.ID + 900000, "0"))
                    Else
                        WriteXmlStringElement(pXmlTextWriter, "UID", Format(.MspUniqueID, "0"))
                    End If
                    WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                    WriteXmlStringElement(pXmlTextWriter, "Type", "0")
                    WriteXmlStringElement(pXmlTextWriter, "IsNull", "0")
                    WriteXmlStringElement(pXmlTextWriter, "WBS", .MspOutlineNumber)
                    WriteXmlStringElement(pXmlTextWriter, "OutlineNumber", .MspOutlineNumber)
                    WriteXmlStringElement(pXmlTextWriter, "OutlineLevel", .MspOutlineLevel.ToString)
                    WriteXmlStringElement(pXmlTextWriter, "Start", Format(.SpanStart, "yyyy-MM-ddT08:00:00"))
                    WriteXmlStringElement(pXmlTextWriter, "Finish", Format(.SpanEnd, "yyyy-MM-ddT17:00:00"))

                    WriteXmlStringElement(pXmlTextWriter, "Milestone", "0")
                    WriteXmlStringElement(pXmlTextWriter, "Summary", "1")
                    WriteXmlStringElement(pXmlTextWriter, "FixedCostAccrual", "3")
                    pXmlTextWriter.WriteEndElement()
                    WriteTasksAsXML(.Tasks, pXmlTextWriter, vTaskCount)
                    vTaskCount += .Tasks.Count
                    If .SubBands.Count > 0 Then
                        WriteSubBandsAsXML(.SubBands, pXmlTextWriter, vTaskCount)
                    End If
                End If
            End With
        Next

        Return vTaskCount

    End Function

#Region " Tasks "
    ''' <summary>
    ''' Writes each task with its dates, durations, progress, links or start constraint. Activity
    ''' codes are not written: the schema has no place for them that the import reads.
    ''' </summary>
    Private Sub WriteTasksAsXML(ByVal pTasks As colTasks, ByVal pXmlTextWriter As XmlTextWriter, Optional ByVal pRow As Integer = 1)
        ' vRow starts one past pRow and goes up by one per task written.
        Dim vRow As Integer = pRow + 1

        ' SortByStartDate is called before TaskStartDateList is read, and the rows are written in
        ' that list's order.
        pTasks.SortByStartDate()
        Dim vDurationDays As Double
        Dim vDurationValue As Integer
        For Each vTasksStartDateKey In pTasks.TaskStartDateList
            With vTasksStartDateKey
                pXmlTextWriter.WriteStartElement("Task")
                ' The task's own ID serves as both UID and ID. Assignment rows refer to it through
                ' TaskUID, and other tasks refer to it through PredecessorUID.
                WriteXmlStringElement(pXmlTextWriter, "UID", Format(.ID, "0"))
                WriteXmlStringElement(pXmlTextWriter, "ID", Format(.ID, "0"))
                WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
                WriteXmlStringElement(pXmlTextWriter, "Type", "0")
                WriteXmlStringElement(pXmlTextWriter, "IsNull", "0")
                WriteXmlStringElement(pXmlTextWriter, "WBS", .MspOutlineNumber)
                WriteXmlStringElement(pXmlTextWriter, "OutlineNumber", .MspOutlineNumber)
                WriteXmlStringElement(pXmlTextWriter, "OutlineLevel", .MspOutlineLevel().ToString)
                WriteXmlStringElement(pXmlTextWriter, "Start", Format(.Start, "yyyy-MM-ddT08:00:00"))
                WriteXmlStringElement(pXmlTextWriter, "Finish", Format(.Finish, "yyyy-MM-ddT17:00:00"))

                ' Duration is in minutes and becomes a PT string, with the TimeSpan days folded
                ' into hours by conHoursPerDay. For example, 600 minutes gives "PT10H0M0S".
                Dim vDurationTimeSpan As New TimeSpan(0, CInt(.Duration), 0)
                Dim vWorkHours As Integer = vDurationTimeSpan.Days * conHoursPerDay + vDurationTimeSpan.Hours
                Dim vDuration As String = "PT" & vWorkHours.ToString("0H") & vDurationTimeSpan.Minutes.ToString("0M") & vDurationTimeSpan.Seconds.ToString("0S")
                WriteXmlStringElement(pXmlTextWriter, "Duration", vDuration)
                WriteXmlStringElement(pXmlTextWriter, "DurationFormat", "7")
                ' The schema puts Estimated before Milestone, and PercentComplete further down.
                If .ActualStart = Date.MinValue Then WriteXmlStringElement(pXmlTextWriter, "Estimated", "0")
                If .Milestone Then
                    WriteXmlStringElement(pXmlTextWriter, "Milestone", "1")
                Else
                    WriteXmlStringElement(pXmlTextWriter, "Milestone", "0")
                End If
                If .Summary Then WriteXmlStringElement(pXmlTextWriter, "Summary", "1") Else WriteXmlStringElement(pXmlTextWriter, "Summary", "0")
                If .Critical Then WriteXmlStringElement(pXmlTextWriter, "Critical", "1") Else WriteXmlStringElement(pXmlTextWriter, "Critical", "0")
                vDurationValue = CInt(.Duration)
                vDurationDays = .DurationDays
                WriteXmlStringElement(pXmlTextWriter, "FixedCostAccrual", "3")
                ' An ActualStart above Date.MinValue marks a started task. Unstarted tasks are
                ' forced to 0 percent (and flagged not estimated above).
                If .ActualStart > Date.MinValue Then
                    WriteXmlStringElement(pXmlTextWriter, "PercentComplete", Format(.PercentComplete, "0"))
                Else
                    WriteXmlStringElement(pXmlTextWriter, "PercentComplete", "0")
                End If
                ' RegularWork reuses the Duration string, before vDuration is rebuilt for the
                ' remaining duration.
                WriteXmlStringElement(pXmlTextWriter, "RegularWork", vDuration)
                ' The remaining duration in minutes, the same way as Duration above.
                vDurationTimeSpan = New TimeSpan(0, CInt(.DurationRemainingMinutes), 0)
                vWorkHours = vDurationTimeSpan.Days * conHoursPerDay + vDurationTimeSpan.Hours
                vDuration = "PT" & vWorkHours.ToString("0H") & vDurationTimeSpan.Minutes.ToString("0M") & vDurationTimeSpan.Seconds.ToString("0S")
                WriteXmlStringElement(pXmlTextWriter, "RemainingDuration", vDuration)

                ' A task with predecessors gets its calendar and one PredecessorLink per
                ' predecessor, and no constraint. Only tasks without predecessors are pinned to
                ' their start date by the constraint below.
                If .Predecessors.Count > 0 Then
                    WriteXmlStringElement(pXmlTextWriter, "CalendarUID", .TaskCalendar.ID.ToString)
                    For Each vPred In .Predecessors.TaskList
                        pXmlTextWriter.WriteStartElement("PredecessorLink")
                        WriteXmlStringElement(pXmlTextWriter, "PredecessorUID", Format(vPred.ID, "0"))
                        ' The link's type and lag come from the predecessor's relationship list,
                        ' looked up by matching this task as the successor.
                        WriteLinkInfoAsXML(pXmlTextWriter, vPred, vTasksStartDateKey)
                        pXmlTextWriter.WriteEndElement()
                    Next
                Else
                    ' No predecessors so write a constraint on the task's start; the schema puts the
                    ' calendar between the constraint's type and date.
                    WriteXmlStringElement(pXmlTextWriter, "ConstraintType", "4")
                    WriteXmlStringElement(pXmlTextWriter, "CalendarUID", .TaskCalendar.ID.ToString)
                    ' The constraint date is the task's Start at 08:00, the same value written in
                    ' Start above.
                    WriteXmlStringElement(pXmlTextWriter, "ConstraintDate", Format(.Start, "yyyy-MM-ddT08:00:00"))
                End If

                pXmlTextWriter.WriteEndElement()
                vRow += 1
            End With
        Next
    End Sub

    ''' <summary>
    ''' Searches the predecessor's relationships for the first one whose successor is pSucc and
    ''' whose predecessor is pPred, and writes its type, lag and lag format. If no relationship
    ''' matches, the PredecessorLink holds only PredecessorUID.
    ''' </summary>
    Private Sub WriteLinkInfoAsXML(ByVal pXmlTextWriter As XmlTextWriter, ByVal pPred As cTask, ByVal pSucc As cTask)
#Disable Warning CC50 ' Code Contracts: Object creation without Dispose.
        For Each vLnk In pPred.TaskRelationships.RelationsList
#Enable Warning CC50 ' Code Contracts: Object creation without Dispose.
            With vLnk
                If .Successor.ID = pSucc.ID Then
                    If .Predecessor.ID = pPred.ID Then     'its definitly this same link
                        WriteXmlStringElement(pXmlTextWriter, "Type", CStr(CInt(.RelationShipType)))
                        ' The stored lag is written multiplied by 10, so a lag of 480 becomes
                        ' "4800".
                        WriteXmlStringElement(pXmlTextWriter, "LinkLag", CStr(.RelationshipLag * 10))
                        WriteXmlStringElement(pXmlTextWriter, "LagFormat", "7")
                        ' Jumps past the loop so only the first matching relationship is written,
                        ' even if several would match.
                        GoTo LinkInfoDone
                    End If
                End If
            End With
        Next
LinkInfoDone:
    End Sub

#End Region

    ''' <summary>
    ''' Writes the header values that come before Calendars. It takes its dates from the task span
    ''' and optional day objects, and its calendar settings from the module constants. Any exception
    ''' is shown to the user and swallowed, so the rest of the document is still written after
    ''' whatever header elements were completed.
    ''' </summary>
    Private Sub WriteDalreliaProjectInfoAsXML(ByVal pProject As cDalreliaProject, ByVal pFileName As String, ByVal pXmlTextWriter As XmlTextWriter)
        Try
            With pProject
                ' The schema fixes the order of the elements below. SaveVersion 12 is Project 2007.
                WriteXmlStringElement(pXmlTextWriter, "SaveVersion", "12")
                ' pFileName carries the project name, because WriteDalreliaProjectAsXML passes
                ' pProject.Name here.
                WriteXmlStringElement(pXmlTextWriter, "Name", pFileName)
                ' The author is the logged-on user running the export, and the creation date is
                ' the moment of export.
                WriteXmlStringElement(pXmlTextWriter, "Author", System.Environment.UserName)
                WriteXmlStringElement(pXmlTextWriter, "CreationDate", Format(Now, "yyyy-MM-ddTHH:mm:ss"))
                WriteXmlStringElement(pXmlTextWriter, "ScheduleFromStart", "1")

                ' ProjectStartDay only decides whether StartDate is written (it falls back to the
                ' span's first day when the project has no start line); the date itself comes from
                ' Tasks.SpanStart. FinishDate below follows the same pattern.
                If Not .ProjectStartDay Is Nothing Then _
                 WriteXmlStringElement(pXmlTextWriter, "StartDate", Format(.Tasks.SpanStart, "yyyy-MM-ddT08:00:00"))
                If Not .ProjectEndDay Is Nothing Then _
                 WriteXmlStringElement(pXmlTextWriter, "FinishDate", Format(.Tasks.SpanEnd, "yyyy-MM-ddT17:00:00"))
                ' The schema requires a currency code; costs are in the currency of the user's region.
                WriteXmlStringElement(pXmlTextWriter, "CurrencyCode", Globalization.RegionInfo.CurrentRegion.ISOCurrencySymbol)
                ' UID 1 is the base calendar that WriteCalendarsAsXML always writes at index 0
                ' whenever at least one calendar exists.
                WriteXmlStringElement(pXmlTextWriter, "CalendarUID", "1")
                WriteXmlStringElement(pXmlTextWriter, "MinutesPerDay", conWorkMinutesPerDay.ToString)
                ' A week is five working days, so a 480 minute day gives 2400 minutes per week.
                WriteXmlStringElement(pXmlTextWriter, "MinutesPerWeek", CStr(conWorkMinutesPerDay * 5))
                WriteXmlStringElement(pXmlTextWriter, "DurationFormat", "7")
                ' StatusDate is written only when the project has an update day, at 08:00 on that
                ' day.
                If Not .mProjectUpdateDay Is Nothing Then _
                 WriteXmlStringElement(pXmlTextWriter, "StatusDate", Format(.mProjectUpdateDay.DayDate, "yyyy-MM-ddT08:00:00"))
            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Writes one leaf element holding pValue as text. WriteString escapes characters such as &lt;
    ''' and &amp;, and the element inherits the default namespace set on Project.
    ''' </summary>
    Public Sub WriteXmlStringElement(ByVal pXmlTextWriter As XmlTextWriter, ByVal pElement As String, ByVal pValue As String)
        With pXmlTextWriter
            .WriteStartElement(pElement)
            .WriteString(pValue)
            .WriteEndElement()
        End With
    End Sub

#End Region

End Module
