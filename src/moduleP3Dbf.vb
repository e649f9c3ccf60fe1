' Reads P3 activity, successor and resource tables from dBase files into a project's tasks, bands,
' links and resources, and writes a prepared data set back out as P3ACT, P3SUC and P3RES dBase
' tables. Each reader opens the file's folder as an OLE DB data source, fills one DataTable from
' the whole file, checks the column names, then walks the rows. The activity import must run
' first. It clears and refills the map from activity ID to task, which the link and resource
' readers use to find their tasks, and it resets the band caches used for code and WBS grouping.
' Within each activity row, AddP3CodeSearchCodes stores the row's code values in module fields
' that GetBandFromP3SearchCode reads right after it. On export, WriteDataSetToP3Dbf removes old
' output files, creates each table and runs one INSERT per row, while the remaining functions pick
' files and folders and remember them in user settings.
#Region "Imports"
Imports System.Data.Common
Imports System.IO
Imports System.Data.OleDb
#End Region ' Imports

Module moduleP3Dbf

#Region "Objects and Variables"
   ''' <summary>
   ''' Maps each activity ID, as read from the ACT column, to the task created for it. AddActivityID
   ''' fills it during the activity import. The link and resource readers find their tasks only
   ''' through this map, so they resolve nothing unless an activity file was imported first. Keys
   ''' are case-sensitive, and padding spaces are part of the key.
   ''' </summary>
   Private mActivityIDs As New SortedList(Of String, cTask)
   ''' <summary>
   ''' A live view of the tasks held in mActivityIDs, in key order; it follows every Add and Clear
   ''' on the sorted list without being rebuilt.
   ''' </summary>
   Private mActivityIDList As IList(Of cTask) = mActivityIDs.Values
   ''' <summary>
   ''' Maps each full code band name built by GetBandFromP3SearchCode to its band, so rows that
   ''' produce the same name share one band instead of each creating a duplicate. It is cleared when
   ''' an activity import starts and filled only by GetBandFromCodeName.
   ''' </summary>
   Friend mBandNames As New SortedList(Of String, cBand)
   Private mBandNameList As IList(Of cBand) = mBandNames.Values

   ''' <summary>
   ''' Last band used at each grouping level. GetBandFromP3SearchCode keeps it while the next row
   ''' builds the same name, and only looks a band up again when the name changes. These fields are
   ''' cleared when an import starts.
   ''' </summary>
   Private oBandLevel1 As cBand = Nothing
   Private oBandLevel2 As cBand = Nothing
   Private oBandLevel3 As cBand = Nothing
   Private oBandLevel4 As cBand = Nothing
   Private oBandLevel5 As cBand = Nothing
   Private oBandLevel6 As cBand = Nothing

   ''' <summary>
   ''' Code values read from the current row by AddP3CodeSearchCodes, one per configured code
   ''' column, and passed to GetBandFromP3SearchCode right after. A field whose code column name is
   ''' empty in the settings is never refreshed, so it keeps its previous value, which starts as
   ''' empty text.
   ''' </summary>
   Private sCodeValue1 As String = ""
   Private sCodeValue2 As String = ""
   Private sCodeValue3 As String = ""
   Private sCodeValue4 As String = ""
   Private sCodeValue5 As String = ""
   Private sCodeValue6 As String = ""

   Private mDalreliaTableNames() As String
#End Region ' Objects and Variables

   ''' <summary>
   ''' Copied into locals when the row loop begins; the loop then replaces those copies with the
   ''' first and last days of the project span.
   ''' </summary>
   Private mProjectStart As Date
   Private mProjectEnd As Date

   ''' <summary>
   ''' The readers and writers get their connections from DbProviderFactories under the name
   ''' System.Data.OleDb; the provider this machine configures under that name is put in place first.
   ''' </summary>
   Sub New()
      UseConfiguredOleDbProvider()
   End Sub

#Region "Import Primavera P3 Activities from P3 DBF file"
   ''' <summary>
   ''' Entry point for the activity file. It builds a connection whose Data Source is the file's
   ''' folder and clears the activity-ID map, the band-name map and the per-level band cache. It
   ''' then hands the connection to ReadP3DbfActivities. Exceptions are shown in a message box and
   ''' are not passed to the caller.
   ''' </summary>
   Public Sub ReadP3DbfTasksDataSet(ByVal pProject As cDalreliaProject, _
                                    ByVal pFileInfo As FileInfo, _
                                    ByVal pBands As colBands, _
                                    ByVal pTasks As colTasks, _
                                    ByVal pLinks As colRelationships, _
                                    ByVal pProperties As cProperties, _
                                    ByVal pRows As colChartRows)

      ' The dBase driver treats the folder as the database and each DBF in it as a table, so only
      ' the folder goes into the connection string and the file name becomes the table name later.
      Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileInfo.DirectoryName & ";Extended Properties=dBase III;"

      Dim oDbfCn As DbConnection = Nothing
      Dim oCm As DbCommand = Nothing
      Dim oFactory As DbProviderFactory = Nothing

      Dim bHasActivityField As Boolean = False
      Dim bSuccess As Boolean = False

      Dim oBandParent As cBand = Nothing

      Try
         ' Connection, command and adapter all come from this one factory, and ReadP3DbfActivities
         ' builds its command and adapter from the same factory object.
         oFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
         oDbfCn = oFactory.CreateConnection
         oDbfCn.ConnectionString = sConnectionString

         ' Cleared before reading, so links and resources imported later resolve only against this
         ' file's activities, and code bands only against this project's bands.
         mActivityIDs.Clear()
         mBandNames.Clear()
         oBandLevel1 = Nothing : oBandLevel2 = Nothing : oBandLevel3 = Nothing : oBandLevel4 = Nothing : oBandLevel5 = Nothing : oBandLevel6 = Nothing

         ' ReadP3DbfActivities catches and reports its own errors, so control comes back here
         ' normally even when the file was rejected or a row failed.
         ReadP3DbfActivities(pProject, oDbfCn, pFileInfo, oFactory, pBands, pTasks, pRows)

         bSuccess = True

      Catch ex As Exception
         ' Reached only for failures outside the reader, such as a factory that cannot be found;
         ' the connection is closed if it was left open.
         If Not oDbfCn Is Nothing Then
            If oDbfCn.State = ConnectionState.Open Then oDbfCn.Close()
            oDbfCn = Nothing
         End If
         MsgBox("Connection Error:" & ex.Message)

      End Try

   End Sub ' ReadP3DbfTasksDataSet

#Region "Import Primavera P3 Activities"
   ''' <summary>
   ''' Reads every row of the activity DBF into one DataTable, checks the column names, then turns
   ''' each row into a task. For each row it normalizes the cells into a start date, a duration in
   ''' days, a remaining duration, a cost and an optional WBS code. It pulls the start into the
   ''' project span and onto a work day, derives the finish from the duration, sets progress fields
   ''' and records search codes. It then picks a band according to P3BandGroupMethod and adds the
   ''' task to pTasks, to that band and to mActivityIDs.
   ''' </summary>
   Private Sub ReadP3DbfActivities(ByVal pProject As cDalreliaProject, _
                                   ByVal pCn As DbConnection, _
                                   ByVal pFileInfo As FileInfo, _
                                   ByVal pFactory As DbProviderFactory, _
                                   ByVal pBands As colBands, _
                                   ByVal pTasks As colTasks, _
                                   ByVal pRows As colChartRows)

      Dim oDbfCm As DbCommand = Nothing
      Dim oDbfDA As DbDataAdapter
      Dim oDbfDS As DataSet
      Dim oDbfTb As DataTable

      Dim bHasActivityField As Boolean = False
      Dim bHasTitleField As Boolean = False
      Dim bHasStartField As Boolean = False
      Dim bHasFinishField As Boolean = False
      Dim bHasDurationTotalField As Boolean = False
      Dim bHasDurationRemainingTotalField As Boolean = False
      Dim bHasPercentCompleteField As Boolean = False
      Dim bHasBudgetedCostField As Boolean = False
      Dim bSuccess As Boolean = False
      Dim bHasWbsField As Boolean = False

      Dim dTaskStart As Date
      Dim dTaskFinish As Date

      Dim oTask As cTask
      Dim oCalendarDay As cCalendarDay

      Dim nDurationTotalField As Integer

      Dim nDurationRemaining As Integer
      Dim fPercentComplete As Single
      Dim fTaskStartCost As Single

      Dim sTaskName As String
      Dim sActivityID As String

      Dim oBand As cBand = Nothing
      Dim nMinimumDays As Integer = 0
      Dim bResetTaskNameToTaskLength As Boolean = True
      Dim sWbs As String

      ' Both settings are passed unchanged to AddTaskToBandAndRow for every task placed in a band.
      nMinimumDays = My.Settings.DalreliaTasksDateMinGap
      bResetTaskNameToTaskLength = My.Settings.DalreliaTasksNameResetToTaskLength

      Dim oProperties As cProperties = pProject.Properties
      Dim vValue As Object
      Dim bNoDurationTotal As Boolean
      Dim bEmptyMilestoneForBaseline As Boolean
      Dim nDurationIntegerValue As Integer
      Dim nDurationCompleteIntegerValue As Integer

      '*
      'At this point the project span settings should be in place.
      '*

      Dim dProjectEnd As Date
      Dim dProjectStart As Date
      Dim oProjectSpan As cProjectSpan

      Dim oColumn As DataColumn
      Dim sMsgBoxText As String
      Try
         oDbfCm = pFactory.CreateCommand()
         ' With a folder as the data source, the file name is the table name, so this selects the
         ' whole DBF.
         oDbfCm.CommandText = "SELECT * FROM " & pFileInfo.Name
         oDbfCm.Connection = pCn
         oDbfDA = pFactory.CreateDataAdapter()
         oDbfDA.SelectCommand = oDbfCm
         oDbfDS = New DataSet()
         ' The connection is open only for the Fill; every later step works on the in-memory
         ' DataSet.
         pCn.Open()
         '*   Load all of the records in the DBF file.
         oDbfDA.Fill(oDbfDS)
         pCn.Close()

         '*  Load the Activities table
         oDbfTb = oDbfDS.Tables(0)

         '*  Confirm that the field names are what we expect.
         '*
         For Each oColumn In oDbfTb.Columns
            ' Column names are compared exactly here, unlike the link and resource readers, which
            ' trim them first. OD, BC and WBS are noted but not required. BC and WBS are read only
            ' when their flags are set, while OD is read from every row.
            If oColumn.ColumnName = "ACT" Then
               bHasActivityField = True

            ElseIf oColumn.ColumnName = "TITLE" Then
               bHasTitleField = True

            ElseIf oColumn.ColumnName = "ES" Then '* "ES" Early Start
               bHasStartField = True

            ElseIf oColumn.ColumnName = "EF" Then '* "EF" Early Finish
               bHasFinishField = True

            ElseIf oColumn.ColumnName = "OD" Then '* "OD" Original Duration
               bHasDurationTotalField = True

            ElseIf oColumn.ColumnName = "RD" Then '* "RD" Remaining Duration
               bHasDurationRemainingTotalField = True

            ElseIf oColumn.ColumnName = "PCT" Then
               bHasPercentCompleteField = True

            ElseIf oColumn.ColumnName = "BC" Then '* "BC" Budgeted Cost
               bHasBudgetedCostField = True

            ElseIf oColumn.ColumnName = "WBS" Then
               bHasWbsField = True

            End If

         Next


         ' Missing columns are collected into one text so a single message lists all of them.
         sMsgBoxText = ""

         If bHasActivityField = False Then

            sMsgBoxText = "Invalid name for Activity ID column header"
         End If

         If bHasTitleField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for Activity Name column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for Activity Name column header"
            End If

         End If

         If bHasStartField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for Start Date column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for Start Date column header"
            End If

         End If

         If bHasFinishField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for Finish Date column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for Finish Date column header"
            End If

         End If

         If bHasDurationRemainingTotalField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for Remaining Duration column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for Remaining Duration column header"
            End If

         End If

         If bHasPercentCompleteField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for PercentComplete column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for PercentComplete column header"
            End If

         End If

         ' Any missing required column rejects the file before a single task is created.
         If sMsgBoxText <> "" Then
            MsgBox("Unable to validate Activities DBF column header names:" & vbCrLf & sMsgBoxText, MsgBoxStyle.Critical)
            Exit Sub
         End If

      Catch ex As Exception

         ' Reached when the file cannot be opened or read; nothing has been added to the project
         ' at this point.
         If Not pCn Is Nothing Then
            If pCn.State = ConnectionState.Open Then pCn.Close()
            pCn = Nothing
         End If
         MsgBox("Unable to validate Activites DBF column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

      Try


         ' lID only carries the result of pTasks.Add for each row; this starting value is
         ' overwritten before it is tested.
         Dim lID As Long = pProject.NewTaskIDLong

         dProjectStart = mProjectStart
         dProjectEnd = mProjectEnd

         '*  project span set above
         oProjectSpan = pProject.ProjSpan
         ' Every start date is kept between these two days further on.
         dProjectStart = oProjectSpan.FirstDay.DayDate
         dProjectEnd = oProjectSpan.Lastday.DayDate

         '* type of band name based on band code option setting
         Dim oActivityCodes As colActivityCodes = pProject.ActivityCodes

         ' These setting values are DBF column names. AddP3CodeSearchCodes reads each row's code
         ' values from the columns they name, and an empty name means that column is not read.
         Dim sCode1Name As String = My.Settings.P3Code1Name
         Dim sCode2Name As String = My.Settings.P3Code2Name
         Dim sCode3Name As String = My.Settings.P3Code3Name
         Dim sCode4Name As String = My.Settings.P3Code4Name
         Dim sCode5Name As String = My.Settings.P3Code5Name
         Dim sCode6Name As String = My.Settings.P3Code6Name

         ' A value of 1 groups tasks by code bands, and 2 by WBS bands when the file has a WBS
         ' column. Any other value, or a grouping that finds no band, puts the task in the first
         ' band.
         Dim nBandCodeType As Integer = My.Settings.P3BandGroupMethod

         For Each oDataRow As DataRow In oDbfTb.Rows

            ' Both flags are per row and must be reset, because a row only ever sets them to True.
            bNoDurationTotal = False
            bEmptyMilestoneForBaseline = False

            ' A null or non-text ACT gives an empty ID. The task is still created, but
            ' AddActivityID refuses to register it, so no link or resource row can reach it.
            vValue = oDataRow("ACT")

            If TypeOf vValue Is DBNull Then
               sActivityID = ""

            ElseIf TypeOf vValue Is String Then
               sActivityID = CType(vValue, String)

            Else
               sActivityID = ""
            End If

            '-----------

            vValue = oDataRow("TITLE")
            If TypeOf vValue Is DBNull Then
               ' A null or non-text title still produces a task, named New Activity.
               sTaskName = "New Activity"

            ElseIf TypeOf vValue Is String Then
               sTaskName = CType(vValue, String)

            Else
               sTaskName = "New Activity"
            End If

            '-----------

            vValue = oDataRow("ES")
            If TypeOf vValue Is DBNull Then
               ' Date.MaxValue marks a missing early start, and the empty-milestone test below
               ' looks for exactly this value.
               dTaskStart = Date.MaxValue

            ElseIf TypeOf vValue Is Date Then

               dTaskStart = CType(vValue, Date)
            ElseIf TypeOf vValue Is String Then
               ' Text dates go through P3StringToDate, whose failure value is also Date.MaxValue,
               ' so unreadable text counts the same as a missing start.
               dTaskStart = P3StringToDate(CType(vValue, String))
            Else
               dTaskStart = Date.MaxValue

            End If

            '-----------

            vValue = oDataRow("EF")
            If TypeOf vValue Is DBNull Then
               ' For EF, a null cell gives Date.MaxValue, while unreadable text or another type
               ' gives Date.MinValue. The finish is recomputed from the duration below, so EF only
               ' matters when it becomes the start of an empty milestone. In that case both
               ' markers are moved to the project's first day by the clamping that follows.
               dTaskFinish = Date.MaxValue

            ElseIf TypeOf vValue Is Date Then

               dTaskFinish = CType(vValue, Date)
            ElseIf TypeOf vValue Is String Then
               dTaskFinish = P3StringToDate(CType(vValue, String))
               If dTaskFinish = Date.MaxValue Then dTaskFinish = Date.MinValue
            Else
               dTaskFinish = Date.MinValue
            End If

            '-----------

            vValue = oDataRow("OD")
            If TypeOf vValue Is DBNull Then
               ' A null OD marks the row as having no duration, and the If Not bNoDurationTotal
               ' block below skips it entirely, so such a row yields no task at all.
               bNoDurationTotal = True
               nDurationTotalField = 0

            ElseIf IsNumeric(vValue) Then
               ' CType to Integer rounds to the nearest whole number and sends halves to the even
               ' one: 2.5 becomes 2 and 3.5 becomes 4.
               nDurationIntegerValue = CType(vValue, Integer)
               nDurationTotalField = nDurationIntegerValue
            Else
               ' Non-numeric OD text gives a zero duration but, unlike a null cell, still lets the
               ' row create a task.
               nDurationTotalField = 0
            End If
            '0=Days/1=Hours/2=Minutes

            Select Case My.Settings.P3ActivityDurationUnits
               Case 0
                  '* leave as days
               Case 1
                  nDurationTotalField = nDurationTotalField / conWorkHoursPerDay
               Case 2
                  nDurationTotalField = nDurationTotalField / conWorkMinutesPerDay
            End Select

            '-----------
            If Not bNoDurationTotal Then
               ' RD is read only for rows that will become tasks. A null or non-numeric cell
               ' counts as nothing remaining, which marks the task finished further down.
               vValue = oDataRow("RD")
               If TypeOf vValue Is DBNull Then
                  nDurationRemaining = 0

               ElseIf IsNumeric(vValue) Then
                  nDurationIntegerValue = CType(vValue, Integer)
                  nDurationRemaining = nDurationIntegerValue
               Else
                  nDurationRemaining = 0
               End If

               ' This uses the same unit conversion and rounding as OD, so the two values stay
               ' comparable in the remaining-versus-total test.
               Select Case My.Settings.P3ActivityDurationUnits
                  Case 0
                     '* leave as days
                  Case 1
                     nDurationRemaining = nDurationRemaining / conWorkHoursPerDay
                  Case 2
                     nDurationRemaining = nDurationRemaining / conWorkMinutesPerDay
               End Select


               vValue = oDataRow("PCT")
               If TypeOf vValue Is DBNull Then
                  fPercentComplete = 0

               ElseIf IsNumeric(vValue) Then

                  fPercentComplete = CType(vValue, Single) / 100

               Else
                  fPercentComplete = 0
               End If

               ' BC is optional; without the column, every task starts with zero cost.
               If bHasBudgetedCostField Then
                  vValue = oDataRow("BC")
                  If TypeOf vValue Is DBNull Then
                     fTaskStartCost = 0

                  ElseIf IsNumeric(vValue) Then
                     fTaskStartCost = CType(vValue, Single)
                  Else
                     fTaskStartCost = 0
                  End If
               Else
                  fTaskStartCost = 0
               End If

               ' An empty milestone is a row whose duration is 0 after unit conversion and that
               ' has no usable early start.
               If nDurationTotalField = 0 And dTaskStart = Date.MaxValue Then
                  bEmptyMilestoneForBaseline = True
               End If

               '*  the P3 WBS code based band option

               If bHasWbsField Then
                  ' WBS text is read only when the column exists. Under WBS grouping, an empty
                  ' value makes GetBandFromWbsName return Nothing, which sends the task to the
                  ' first band.
                  vValue = oDataRow("WBS")
                  If TypeOf vValue Is DBNull Then
                     sWbs = ""

                  ElseIf TypeOf vValue Is String Then
                     sWbs = CType(vValue, String)

                  Else
                     sWbs = ""
                  End If
               Else
                  sWbs = ""
               End If  ' bHasWbsField

               '*  If the activity has no start date and no duration,
               '*  the milestone will be at the activity finish date
               '*  by assigning the finish date to the start date
               If bEmptyMilestoneForBaseline Then
                  ' If the finish is missing too, the start becomes Date.MaxValue or Date.MinValue
                  ' here, and the two checks below both move it to the project's first day.
                  If dTaskStart = Date.MaxValue Then
                     dTaskStart = dTaskFinish
                  End If
               End If

               ' A start before the span moves to the span's first day, and a start after the
               ' span's last day is also set to the first day.
               If dTaskStart < dProjectStart Then
                  dTaskStart = dProjectStart
               End If

               If dTaskStart > dProjectEnd Then
                  dTaskStart = dProjectStart
               End If

               ' Days returns Nothing for a date the span has no entry for; the first day of the
               ' span is used instead.
               oCalendarDay = oProjectSpan.Days(dTaskStart)
               If oCalendarDay Is Nothing Then
                  oCalendarDay = oProjectSpan.FirstDay
               End If

               ' A start on a day for which Workday(0) is False is moved to the day
               ' NextWorkDayFromDay returns, and the start date is taken from that day.
               If oCalendarDay.Workday(0) = False Then
                  oCalendarDay = oProjectSpan.NextWorkDayFromDay(0, oCalendarDay)
                  dTaskStart = oCalendarDay.DayDate
               End If

               nDurationCompleteIntegerValue = nDurationTotalField

               ' Zero or negative durations are raised to one day, so every task, milestones
               ' included, gets a finish computed from its start.
               If nDurationTotalField < 1 Then
                  nDurationTotalField = 1
               End If

               ' A one-day task finishes on its start day. Otherwise the offset passed is one less
               ' than the duration, so a 5-day task passes 4 to WorkDaysFromDate, and the start
               ' day counts as the first of the five, as in the one-day case.
               If nDurationTotalField = 1 Then
                  dTaskFinish = dTaskStart
               Else
                  dTaskFinish = oProjectSpan.WorkDaysFromDate(pProject, 0, dTaskStart, nDurationTotalField - 1)
               End If

               '* Create an instance of a task object.
               If bEmptyMilestoneForBaseline Then
                  ' Empty milestones use the overload that takes the properties before the ID and
                  ' a trailing True; all other rows use the plain overload, each with ID 0.
                  oTask = New cTask(pProject, pProject.Properties, 0, sTaskName, dTaskStart, dTaskFinish, True)
               Else
                  oTask = New cTask(pProject, 0, sTaskName, dTaskStart, dTaskFinish, pProject.Properties)
               End If

               '*
               If Not oTask Is Nothing Then

                  ' Each import gives the task a new Guid, even when the same file is imported
                  ' again.
                  oTask.gID = System.Guid.NewGuid
                  oTask.ActivityID = sActivityID


                  If bEmptyMilestoneForBaseline Then
                     oTask.Milestone = True
                  End If

                  ' Less work remaining than planned means work has begun: with OD 10 and RD 4,
                  ' the actual start is set to the start. The test uses the duration after the
                  ' one-day minimum, so OD 0 with RD 0 also counts as started.
                  If nDurationRemaining < nDurationTotalField Then
                     oTask.ActualStart = oTask.Start
                  End If


                  ' Nothing remaining marks the task finished at its computed finish. Otherwise
                  ' the remaining days are stored as minutes, so RD 3 becomes three times
                  ' conWorkMinutesPerDay.
                  If nDurationRemaining = 0 Then
                     oTask.DurationRemainingMinutes = 0
                     oTask.ActualFinish = oTask.Finish
                  Else
                     oTask.DurationRemainingMinutes = nDurationRemaining * conWorkMinutesPerDay
                  End If


                  ' The budgeted cost fills both the planned value and the actual cost.
                  ' ReadP3DbfResourcesAddToTasks can later replace PlannedTaskValue from a
                  ' resource row that has no resource name.
                  oTask.PlannedTaskValue = fTaskStartCost
                  oTask.ActualTaskCost = fTaskStartCost

                  '* Add the activity code value to search codes
                  AddP3CodeSearchCodes(pProject, oDataRow, oTask, oActivityCodes, sCode1Name, sCode2Name, sCode3Name, sCode4Name, sCode5Name, sCode6Name)


                  '**   take the option of group using activity codes here!

                  oBand = Nothing

                  ' The code values passed here were refreshed from this row by
                  ' AddP3CodeSearchCodes just above, so that call must stay ahead of this one. WBS
                  ' grouping needs both the setting and the WBS column.
                  If nBandCodeType = 1 Then
                     oBand = GetBandFromP3SearchCode(pProject, pBands, oProperties, pRows, sCodeValue1, sCodeValue2, sCodeValue3, sCodeValue4, sCodeValue5, sCodeValue6)

                  ElseIf bHasWbsField And nBandCodeType = 2 Then
                     oBand = GetBandFromWbsName(sWbs, pProject, pBands, oProperties, pRows)

                  End If
                  ' Any grouping that yields no band, and any unrecognized setting value, falls
                  ' back to the project's first band.
                  If oBand Is Nothing Then
                     oBand = pBands.FirstBand
                  End If
                  ' Add is called with False and returns the new ID. Only a positive ID places the
                  ' task in a band and registers its activity ID, so a task that Add rejects is
                  ' left out of both.
                  lID = pTasks.Add(oTask, False)
                  If lID > 0 Then

                     ' Placement uses the minimum-gap and name-reset settings read at the top of
                     ' the method.
                     oBand.AddTaskToBandAndRow(oTask, pRows, False, nMinimumDays, bResetTaskNameToTaskLength)
                     oBand = Nothing

                     ' Registration happens after the task has its ID, which AddActivityID shows
                     ' in its messages and returns.
                     AddActivityID(oTask)


                  End If  ' lID > 0

               End If ' Not oTask Is Nothing

            End If ' Not bNoDurationTotal

         Next

         ' Root band spans are recomputed once, after all rows, rather than once per task.
         pBands.ResetRootBandsSpanStartEnd()

      Catch ex As Exception
         ' A bad cell stops the loop at that row. Tasks added from earlier rows stay in pTasks, in
         ' their bands and in mActivityIDs.
         MsgBox("Invalid Activities DBF cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

      End Try

   End Sub ' ReadP3DbfActivities
#End Region ' Import Primavera P3 Activities

#Region "Import Primavera P3 Links from P3 DBF file"
   ''' <summary>
   ''' Entry point for the successor file. It builds the same folder-based connection as the
   ''' activity import and passes it to ReadP3DbfLinksAddToTasks. Activity IDs are resolved only
   ''' against mActivityIDs, so with an empty map every row is skipped as unresolved.
   ''' </summary>
   Public Sub ReadP3DbfLinksDataSet(ByVal pProject As cDalreliaProject, _
                                    ByVal pFileInfo As FileInfo, _
                                    ByVal pTasks As colTasks, _
                                    ByVal pLinks As colRelationships)

      Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileInfo.DirectoryName & ";Extended Properties=dBase III;"

      Dim oDbfCn As DbConnection = Nothing
      Dim oCm As DbCommand = Nothing
      Dim oFactory As DbProviderFactory = Nothing
      Try
         oFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
         oDbfCn = oFactory.CreateConnection
         oDbfCn.ConnectionString = sConnectionString

         '**   At this point process the successors file
         ReadP3DbfLinksAddToTasks(pProject, oDbfCn, pFileInfo, oFactory, pTasks, pLinks)

      Catch ex As Exception
         ' Failures outside the reader, such as a factory that cannot be found, are reported here
         ' after an open connection is closed.
         If Not oDbfCn Is Nothing Then
            If oDbfCn.State = ConnectionState.Open Then oDbfCn.Close()
            oDbfCn = Nothing
         End If
         MsgBox("Connection Error:" & ex.Message)

      End Try

   End Sub ' ReadP3DbfLinksDataSet

#End Region ' Import Primavera P3 Links

#Region "Import Primavera P3 Links (unused)"
   Private Sub ReadP3DbfLinks(ByVal pProject As cDalreliaProject, _
                              ByVal pCn As DbConnection, _
                              ByVal pFileInfo As FileInfo, _
                              ByVal pFactory As DbProviderFactory, _
                              ByVal pTasks As colTasks, _
                              ByVal pLinks As colRelationships)

      Dim oDbfCm As DbCommand = Nothing
      Dim oDbfDA As DbDataAdapter
      Dim oDbfDS As DataSet
      Dim oDbfTb As DataTable

      Dim bHasPredField As Boolean = False
      Dim bHasSuccField As Boolean = False
      Dim bHasRelField As Boolean = False
      Dim bHasLagField As Boolean = False

      Dim sPredID As String
      Dim sSuccID As String
      Dim sLinkType As String
      Dim nLinkLag As Integer
      Dim vValue As Object

      Dim sPredColumn As String = ""
      Dim sSuccColumn As String = ""
      Dim sRelColumn As String = ""
      Dim sLagColumn As String = ""

      Dim oLinkCopy As New cCopiedLinksList

      Dim oColumn As DataColumn
      Dim sMsgBoxText As String

      Try
         oDbfCm = pFactory.CreateCommand()
         oDbfCm.CommandText = "SELECT * FROM " & pFileInfo.Name
         oDbfCm.Connection = pCn
         oDbfDA = pFactory.CreateDataAdapter()
         oDbfDA.SelectCommand = oDbfCm
         oDbfDS = New DataSet()

         pCn.Open()
         '*   Load all of the records in the DBF file.
         oDbfDA.Fill(oDbfDS)
         pCn.Close()

         '*  Load the Links table
         oDbfTb = oDbfDS.Tables(0)

         For Each oColumn In oDbfTb.Columns

            If oColumn.ColumnName.Trim = "ACT" Then
               bHasPredField = True
               sPredColumn = oColumn.ColumnName

            ElseIf oColumn.ColumnName.Trim = "SUC" Then
               bHasSuccField = True
               sSuccColumn = oColumn.ColumnName

            ElseIf oColumn.ColumnName.Trim = "REL" Then
               bHasRelField = True
               sRelColumn = oColumn.ColumnName

            ElseIf oColumn.ColumnName.Trim = "LAG" Then
               bHasLagField = True
               sLagColumn = oColumn.ColumnName

            End If

         Next

         sMsgBoxText = ""

         If bHasPredField = False Then

            sMsgBoxText = "Invalid name for ACT column header"
         End If

         If bHasSuccField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for SUC column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for SUC column header"
            End If

         End If

         If bHasRelField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for REL column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for REL column header"
            End If

         End If

         If bHasLagField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for LAG column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for LAG column header"
            End If

         End If

         If sMsgBoxText <> "" Then
            MsgBox("Unable to validate Links DBF column header names:" & vbCrLf & sMsgBoxText, MsgBoxStyle.Critical)
            Exit Sub
         End If

      Catch ex As Exception

         If Not pCn Is Nothing Then
            If pCn.State = ConnectionState.Open Then pCn.Close()
            pCn = Nothing
         End If
         MsgBox("Unable to validate Links DBF column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

      Try

         For Each oDataRow As DataRow In oDbfTb.Rows

            vValue = oDataRow(sPredColumn)
            If TypeOf vValue Is DBNull Then
               sPredID = "0"
            ElseIf TypeOf vValue Is String Then
               sPredID = CType(vValue, String)
            Else
               sPredID = "0"
            End If

            If Not sPredID = "0" Then
               vValue = oDataRow(sSuccColumn)
               If TypeOf vValue Is DBNull Then
                  sSuccID = "0"
               ElseIf TypeOf vValue Is String Then
                  sSuccID = CType(vValue, String)
               Else
                  sSuccID = "0"
               End If

               If Not sSuccID = "0" Then
                  vValue = oDataRow(sRelColumn)
                  If TypeOf vValue Is DBNull Then
                     sLinkType = ""
                  ElseIf TypeOf vValue Is String Then
                     sLinkType = CType(vValue, String)
                     sLinkType = sLinkType.Trim
                  Else
                     sLinkType = ""
                  End If

                  If LinkType(sLinkType) >= 0 Then

                     vValue = oDataRow(sLagColumn)
                     If TypeOf vValue Is DBNull Then
                        nLinkLag = 0
                     ElseIf IsNumeric(vValue) Then
                        nLinkLag = CType(vValue, Integer)
                     Else
                        nLinkLag = 0
                     End If

                     Select Case My.Settings.P3LinkLagDurationUnits
                        Case 0
                           '* leave as days
                        Case 1
                           nLinkLag = nLinkLag / conWorkHoursPerDay
                        Case 2
                           nLinkLag = nLinkLag / conWorkMinutesPerDay
                     End Select

                     Dim oPredTask As cTask = Nothing
                     Dim oSuccTask As cTask = Nothing
                     Dim lPredID As Long
                     Dim lSuccID As Long

                     If mActivityIDs.TryGetValue(sPredID, oPredTask) Then

                        lPredID = oPredTask.ID

                        If mActivityIDs.TryGetValue(sSuccID, oSuccTask) Then
                           lSuccID = oSuccTask.ID

                           oLinkCopy.Add("0", lPredID, lSuccID, LinkType(sLinkType), nLinkLag * conWorkMinutesPerDay)
                        Else
                           Debug.Print("Cannot Find SUC:" & sSuccID)
                        End If

                     Else
                        Debug.Print("Cannot Find ACT:" & sPredID)
                     End If

                  End If
               End If
            End If
         Next

         Dim oCircularRelationships As colRelationships = pTasks.AddRelationshipsCheckLinkIntegrity(oLinkCopy)
         If Not oCircularRelationships Is Nothing Then
            If Not oCircularRelationships.Count = 0 Then
               Dim oRecursiveLinkForm As New frmTableLinks(pProject, oCircularRelationships)
               oRecursiveLinkForm.Text = "Circular Relationships Found:"
               oRecursiveLinkForm.Show()
            End If
         End If

      Catch ex As Exception
         MsgBox("Invalid Links DBF cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

   End Sub ' ReadP3DbfLinks
#End Region ' Import Primavera P3 Links (unused)

#Region "Add Links from P3 DBF data"
   ''' <summary>
   ''' Reads the whole successor DBF, checks for the ACT, SUC, REL and LAG columns, then turns each
   ''' row into a pending link between two imported tasks. A row is skipped when an end is missing,
   ''' the relation type is not recognized, an activity ID is not in mActivityIDs, or the
   ''' predecessor already has that link. The surviving links go to pTasks in one batch.
   ''' </summary>
   Private Sub ReadP3DbfLinksAddToTasks(ByVal pProject As cDalreliaProject, _
                                        ByVal pCn As DbConnection, _
                                        ByVal pFileInfo As FileInfo, _
                                        ByVal pFactory As DbProviderFactory, _
                                        ByVal pTasks As colTasks, _
                                        ByVal pLinks As colRelationships)

      Dim oDbfDA As DbDataAdapter
      Dim oDbfCm As DbCommand = Nothing
      Dim oDbfDS As DataSet
      Dim oDbfTb As DataTable

      Dim bHasPredField As Boolean = False
      Dim bHasSuccField As Boolean = False
      Dim bHasRelField As Boolean = False
      Dim bHasLagField As Boolean = False

      Dim sPredID As String
      Dim sSuccID As String
      Dim sLinkType As String
      Dim nLinkLag As Integer
      Dim vValue As Object

      Dim oLinkCopy As cCopiedLinksList

      Dim sMsgBoxText As String

      Dim sPredColumn As String = ""
      Dim sSuccColumn As String = ""
      Dim sLagColumn As String = ""
      Dim sRelColumn As String = ""

      Try
         oDbfCm = pFactory.CreateCommand()
         oDbfCm.CommandText = "SELECT * FROM " & pFileInfo.Name
         oDbfCm.Connection = pCn
         oDbfDA = pFactory.CreateDataAdapter()
         oDbfDA.SelectCommand = oDbfCm
         oDbfDS = New DataSet()
         pCn.Open()
         '*   Load all of the records in the DBF file.
         oDbfDA.Fill(oDbfDS)
         pCn.Close()

         '*  Load the Links table
         oDbfTb = oDbfDS.Tables(0)

         For Each oDbfDC As System.Data.DataColumn In oDbfTb.Columns

            ' Names are trimmed for the match, but the untrimmed name is kept because the row
            ' indexer needs the column's actual name.
            If oDbfDC.ColumnName.Trim = "ACT" Then
               bHasPredField = True
               sPredColumn = oDbfDC.ColumnName

            ElseIf oDbfDC.ColumnName.Trim = "SUC" Then
               bHasSuccField = True
               sSuccColumn = oDbfDC.ColumnName

            ElseIf oDbfDC.ColumnName.Trim = "REL" Then
               bHasRelField = True
               sRelColumn = oDbfDC.ColumnName

            ElseIf oDbfDC.ColumnName.Trim = "LAG" Then
               bHasLagField = True
               sLagColumn = oDbfDC.ColumnName

            End If

         Next

         sMsgBoxText = ""

         If bHasPredField = False Then

            sMsgBoxText = "Invalid name for ACT column header"
         End If

         If bHasSuccField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for SUC column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for SUC column header"
            End If

         End If

         If bHasRelField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for REL column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for REL column header"
            End If

         End If

         If bHasLagField = False Then

            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for LAG column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for LAG column header"
            End If

         End If

         ' All four columns are required, and a missing one rejects the file before any link is
         ' built.
         If sMsgBoxText <> "" Then
            MsgBox("Unable to validate Links DBF column header names:" & vbCrLf & sMsgBoxText, MsgBoxStyle.Critical)
            Exit Sub
         End If

      Catch ex As Exception
         ' The connection is closed if the failure left it open, so the caller's connection is not
         ' left holding the DBF.
         If Not pCn Is Nothing Then
            If pCn.State = ConnectionState.Open Then
               pCn.Close()
            End If
         End If
         MsgBox("Unable to validate Links DBF column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try


      Try

         '*  Start with an empty dictionary
         oLinkCopy = New cCopiedLinksList

         ' The text 0 stands for a missing predecessor or successor. A null cell, a non-text cell
         ' and an activity whose ID is literally 0 are therefore all skipped.
         For Each oDataRow As DataRow In oDbfTb.Rows
            vValue = oDataRow(sPredColumn)
            If TypeOf vValue Is DBNull Then
               sPredID = "0"
            ElseIf TypeOf vValue Is String Then
               sPredID = CType(vValue, String)
            Else
               sPredID = "0"
            End If

            If Not sPredID = "0" Then
               vValue = oDataRow(sSuccColumn)
               If TypeOf vValue Is DBNull Then
                  sSuccID = "0"
               ElseIf TypeOf vValue Is String Then
                  sSuccID = CType(vValue, String)
               Else
                  sSuccID = "0"
               End If

               If Not sSuccID = "0" Then

                  vValue = oDataRow(sRelColumn)
                  If TypeOf vValue Is DBNull Then
                     sLinkType = ""
                  ElseIf TypeOf vValue Is String Then
                     sLinkType = CType(vValue, String)
                     ' The relation text is trimmed here and upper-cased by LinkType, so " ff " is
                     ' read as FinishToFinish.
                     sLinkType = sLinkType.Trim
                  Else
                     sLinkType = ""
                  End If

                  ' LinkType gives LinkTypeError for anything other than FS, SS, SF or FF, and a
                  ' row is kept only when the result is 0 or more.
                  If LinkType(sLinkType) >= 0 Then

                     vValue = oDataRow(sLagColumn)
                     If TypeOf vValue Is DBNull Then
                        nLinkLag = 0
                     ElseIf IsNumeric(vValue) Then
                        ' A fractional lag is rounded to a whole number, with halves going to the
                        ' even one, before the unit conversion.
                        nLinkLag = CType(vValue, Integer)
                     Else
                        nLinkLag = 0
                     End If
                     ' Lag is converted to days and stored as an Integer, so a quotient of one
                     ' half or less becomes 0 and the link is stored with no lag.
                     Select Case My.Settings.P3LinkLagDurationUnits
                        Case 0
                           '* leave as days
                        Case 1
                           nLinkLag = nLinkLag / conWorkHoursPerDay
                        Case 2
                           nLinkLag = nLinkLag / conWorkMinutesPerDay
                     End Select

                     Dim oPredTask As cTask = Nothing
                     Dim oSuccTask As cTask = Nothing
                     Dim lPredID As Long
                     Dim lSuccID As Long


                     ' Both ends must have been registered by AddActivityID. An unresolved ID only
                     ' writes a line to the debug output, and the row adds no link.
                     If mActivityIDs.TryGetValue(sPredID, oPredTask) Then

                        lPredID = oPredTask.ID

                        If mActivityIDs.TryGetValue(sSuccID, oSuccTask) Then
                           lSuccID = oSuccTask.ID

                           ' The pair and relation type are checked against the predecessor's
                           ' existing relationships before the link is queued; the lag is not part
                           ' of the check.
                           If oPredTask.TaskRelationships.IsDuplicateLink(lPredID, lSuccID, LinkType(sLinkType)) = False Then
                              ' The lag is stored in minutes: 2 days becomes 2 times
                              ' conWorkMinutesPerDay.
                              oLinkCopy.Add("0", lPredID, lSuccID, LinkType(sLinkType), nLinkLag * conWorkMinutesPerDay)
                           End If

                        Else
                           Debug.Print("Cannot Find SUC:" & sSuccID)
                        End If

                     Else
                        Debug.Print("Cannot Find ACT:" & sPredID)
                     End If

                  End If
               End If
            End If
         Next

         ' All queued links are handed over at once. Any relationships returned are shown in a
         ' non-modal table window titled Circular Relationships Found.
         Dim oCircularRelationships As colRelationships = pTasks.AddRelationshipsCheckLinkIntegrity(oLinkCopy)
         If Not oCircularRelationships Is Nothing Then
            If Not oCircularRelationships.Count = 0 Then
               Dim oRecursiveLinkForm As New frmTableLinks(pProject, oCircularRelationships)
               oRecursiveLinkForm.Text = "Circular Relationships Found:"
               oRecursiveLinkForm.Show()
            End If
         End If

      Catch ex As Exception
         ' A bad cell inside the loop ends the import before any link is added, because links are
         ' only handed to pTasks after the whole loop.
         MsgBox("Invalid Links DBF cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

   End Sub ' ReadP3DbfLinksAddToTasks
#End Region ' Add Links from P3 DBF data

#Region "Import Primavera P3 Resources from P3 DBF file"
   ''' <summary>
   ''' Entry point for the resource file. It uses the same connection set-up as the other readers
   ''' and then calls ReadP3DbfResourcesAddToTasks. Like the link import, it finds tasks only
   ''' through mActivityIDs.
   ''' </summary>
   Public Sub ReadP3DbfResourcesDataSet(ByVal pProject As cDalreliaProject, _
                                        ByVal pFileInfo As FileInfo, _
                                        ByVal pTasks As colTasks, _
                                        ByVal pResourceCategories As colResourceCategories, _
                                        ByVal pResources As colResources)

      Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileInfo.DirectoryName & ";Extended Properties=dBase III;"

      Dim oDbfCn As DbConnection = Nothing
      Dim oDbfCm As DbCommand = Nothing
      Dim oFactory As DbProviderFactory = Nothing
      Try
         oFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
         oDbfCn = oFactory.CreateConnection
         oDbfCn.ConnectionString = sConnectionString

         '**   At this point process the resources file
         ReadP3DbfResourcesAddToTasks(pProject, oDbfCn, pFileInfo, oFactory, pTasks, pResourceCategories, pResources)

      Catch ex As Exception
         If Not oDbfCn Is Nothing Then
            If oDbfCn.State = ConnectionState.Open Then oDbfCn.Close()
            oDbfCn = Nothing
         End If
         MsgBox("Connection Error:" & ex.Message)

      End Try

   End Sub ' ReadP3DbfResourcesDataSet

#End Region ' Import Primavera P3 Resources

#Region "Assign Primavera P3 Resources from P3 DBF file"

   ''' <summary>
   ''' Reads the whole resource DBF. For each row naming a known activity, it either assigns a
   ''' resource to the task or, when the RES cell is empty, sets the task's direct cost and account.
   ''' Resources are matched by name and created once, each under a category named by the last
   ''' character of its account code. Each assignment's rate is the row's budgeted quantity divided
   ''' by the task quantity that suits the resource's units.
   ''' </summary>
   Private Sub ReadP3DbfResourcesAddToTasks(ByVal pProject As cDalreliaProject, _
                                            ByVal pCn As DbConnection, _
                                            ByVal pFileInfo As FileInfo, _
                                            ByVal pFactory As DbProviderFactory, _
                                            ByVal pTasks As colTasks, _
                                            ByVal pResourceCategories As colResourceCategories, _
                                            ByVal pResources As colResources)
      Dim oDbfDA As DbDataAdapter
      Dim oDbfCm As DbCommand = Nothing
      Dim oDbfDS As DataSet
      Dim oDbfTb As DataTable

      Dim bHasActivityField As Boolean = False
      Dim bHasResourceField As Boolean = False
      Dim bHasResourceTypeField As Boolean = False
      Dim bHasResourceIDField As Boolean = False
      Dim bHasAccountField As Boolean = False
      Dim bHasBaselineQuantityField As Boolean = False
      Dim bHasBudgetedCostField As Boolean = False

      Dim sActivityID As String
      Dim sResourceName As String
      Dim sResourceAccount As String
      Dim sResourceCategoryName As String
      Dim vValue As Object

      Dim sMsgBoxText As String

      Dim oResourceCategory As cResourceCategory
      Dim oCategory As cResourceCategory
      Dim sResourceCostUnits As String

      Dim sActivityColumn As String = ""
      Dim sResourceColumn As String = ""
      Dim sResourceTypeColumn As String = ""
      Dim sResourceRateTypeColumn As String = ""
      Dim sAccountColumn As String = ""
      Dim sBaselineQuantityColumn As String = ""
      Dim sBudgetedCostColumn As String = ""

      Try
         oDbfCm = pFactory.CreateCommand()
         oDbfCm.CommandText = "SELECT * FROM " & pFileInfo.Name
         oDbfCm.Connection = pCn
         oDbfDA = pFactory.CreateDataAdapter()
         oDbfDA.SelectCommand = oDbfCm
         oDbfDS = New DataSet()
         pCn.Open()
         '*   Load all of the records in the DBF file.
         oDbfDA.Fill(oDbfDS)
         pCn.Close()

         oDbfTb = oDbfDS.Tables(0)

         For Each oDataColumn As System.Data.DataColumn In oDbfTb.Columns

            ' ACT, RES, RUT, BQ and BC are required. RID and ACC are recorded when present but do
            ' not cause the file to be rejected.
            If oDataColumn.ColumnName.Trim = "ACT" Then
               bHasActivityField = True
               sActivityColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "RES" Then
               bHasResourceField = True
               sResourceColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "RUT" Then
               bHasResourceTypeField = True
               sResourceTypeColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "RID" Then
               bHasResourceIDField = True
               sResourceRateTypeColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "ACC" Then
               bHasAccountField = True
               sAccountColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "BQ" Then
               bHasBaselineQuantityField = True
               sBaselineQuantityColumn = oDataColumn.ColumnName

            ElseIf oDataColumn.ColumnName.Trim = "BC" Then
               bHasBudgetedCostField = True
               sBudgetedCostColumn = oDataColumn.ColumnName

            End If

         Next

         sMsgBoxText = ""

         If bHasActivityField = False Then
            sMsgBoxText = "Invalid name for ACT column header"
         End If

         If bHasResourceField = False Then
            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for RES column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for RES column header"
            End If
         End If

         If bHasResourceTypeField = False Then
            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for RUT column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for RUT column header"
            End If
         End If

         If bHasBaselineQuantityField = False Then
            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for BQ column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for BQ column header"
            End If
         End If

         If bHasBudgetedCostField = False Then
            If sMsgBoxText = "" Then
               sMsgBoxText = "Invalid name for BC column header"
            Else
               sMsgBoxText = sMsgBoxText & vbCrLf & "Invalid name for BC column header"
            End If
         End If

         If sMsgBoxText <> "" Then
            MsgBox("Unable to validate Resources DBF column header names:" & vbCrLf & sMsgBoxText, MsgBoxStyle.Critical)
            Exit Sub
         End If

      Catch ex As Exception

         If Not pCn Is Nothing Then
            If pCn.State = ConnectionState.Open Then pCn.Close()

         End If
         MsgBox("Unable to validate Resources DBF column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

      Try
         ' Categories created for new resources are parented to this category, which is fetched
         ' once before the loop.
         oResourceCategory = pResourceCategories.FirstCategory

         For Each oDataRow As DataRow In oDbfTb.Rows

            vValue = oDataRow(sActivityColumn)
            If TypeOf vValue Is DBNull Then
               sActivityID = "0"
            ElseIf TypeOf vValue Is String Then
               sActivityID = CType(vValue, String)
            Else
               sActivityID = "0"
            End If

            ' A null, non-text or literal 0 activity ID skips the whole row.
            If Not sActivityID = "0" Then

               vValue = oDataRow(sResourceColumn)
               If TypeOf vValue Is DBNull Then
                  sResourceName = "0"
               ElseIf TypeOf vValue Is String Then
                  sResourceName = CType(vValue, String)
               Else
                  sResourceName = "0"
               End If

               ' A row without a resource name goes to the direct-cost branch at the end instead
               ' of creating an assignment.
               If Not sResourceName = "0" Then

                  vValue = oDataRow(sResourceTypeColumn)
                  If TypeOf vValue Is DBNull Then
                     sResourceCostUnits = ""
                  ElseIf TypeOf vValue Is String Then
                     ' RUT, the unit text, later selects the cost interval and the task quantity
                     ' used for the rate.
                     sResourceCostUnits = CType(vValue, String)
                  Else
                     sResourceCostUnits = ""
                  End If

                  '* use only the End of the account code 
                  '* as the data conversion does not check this
                  vValue = oDataRow(sAccountColumn)
                  If TypeOf vValue Is DBNull Then
                     sResourceAccount = ""
                     sResourceCategoryName = "A"
                  ElseIf TypeOf vValue Is String Then
                     sResourceAccount = CType(vValue, String)
                     ' Only the account's last character names the category, so an account ending
                     ' in B files a new resource under category B. A null account gives category
                     ' A, and an empty account text gives an empty name.
                     sResourceCategoryName = Right(sResourceAccount, 1)
                  Else
                     sResourceCategoryName = "A"
                     sResourceAccount = ""
                  End If

                  '  need to get the quantity units from the data table
                  Dim fResourceQuantityValue As Single
                  If sBaselineQuantityColumn = "" Then
                     fResourceQuantityValue = 0
                  Else
                     vValue = oDataRow(sBaselineQuantityColumn)
                     If TypeOf vValue Is DBNull Then
                        fResourceQuantityValue = 0
                     ElseIf IsNumeric(vValue) Then
                        ' BQ, the budgeted quantity, is used both for the cost rate and for the
                        ' assignment rate below.
                        fResourceQuantityValue = CType(vValue, Single)
                     Else
                        fResourceQuantityValue = 0
                     End If
                  End If

                  '  need to get the Budgeted Cost value from the data table
                  Dim fResourceBaselineCostValue As Single
                  If sBudgetedCostColumn = "" Then
                     fResourceBaselineCostValue = 0
                  Else
                     vValue = oDataRow(sBudgetedCostColumn)
                     If TypeOf vValue Is DBNull Then
                        fResourceBaselineCostValue = 0
                     ElseIf IsNumeric(vValue) Then
                        fResourceBaselineCostValue = CType(vValue, Single)
                     Else
                        fResourceBaselineCostValue = 0
                     End If
                  End If

                  Dim oTask As cTask = Nothing
                  If mActivityIDs.TryGetValue(sActivityID, oTask) Then
                     Dim lPredID As Long = oTask.ID
                     Dim oResource As cResource = Nothing


                     ' An existing resource with this name is reused. Only a new resource is given
                     ' a category, so later rows with a different account do not move it to
                     ' another category.
                     oResource = pResources.ItemWithResourceName(sResourceName)

                     If oResource Is Nothing Then
                        oResource = New cResource(pProject)
                        oResource.Name = sResourceName

                        ' The category is looked up by name and created once. Both the category's
                        ' list and pResources then receive the new resource.
                        oCategory = pResourceCategories.ItemWithName(sResourceCategoryName)
                        If oCategory Is Nothing Then
                           oCategory = New cResourceCategory(pProject)
                           oCategory.Name = sResourceCategoryName
                           oCategory.Parent = oResourceCategory
                           pResourceCategories.Add(oCategory)
                        End If

                        oCategory.Resources.Add(oResource, 1, "")
                        oResource.Category = oCategory
                        pResources.Add(oResource, 1, "")
                     End If  ' oResource Is Nothing

                     ' Cost rate is budgeted cost per unit: BC 800 over BQ 40 gives 20, and a zero
                     ' or negative quantity gives 0. For a reused resource, each row overwrites
                     ' the rate and the units, so the last row read for that name decides both.
                     If fResourceQuantityValue > 0 Then
                        oResource.CostRate = fResourceBaselineCostValue / fResourceQuantityValue
                     Else
                        oResource.CostRate = 0
                     End If

                     oResource.QuantityUnits = sResourceCostUnits

                     Dim fTaskQuantityValue As Single

                     ' Units are matched after trimming and upper-casing. Day units use the task's
                     ' duration in days, and hour units use hours. Week and month units divide the
                     ' duration in minutes by the week or month constant. Count, length, area and
                     ' volume units treat the whole task as one unit.
                     Select Case sResourceCostUnits.ToUpper.Trim
                        Case ""
                           '* default to Hours
                           oResource.CostInterval = eResourceCostInterval.perSpanWorkHour
                           ' Empty unit text is treated the same as hours, and so is any unit text
                           ' not listed below.
                           fTaskQuantityValue = oTask.DurationHours

                        Case "D", "DA", "DAY"

                           oResource.CostInterval = eResourceCostInterval.perSpanWorkDay
                           '* No fraction day assignments
                           fTaskQuantityValue = oTask.DurationDays

                        Case "H", "HR", "HR.", "HRS", "HOUR"

                           oResource.CostInterval = eResourceCostInterval.perSpanWorkHour
                           fTaskQuantityValue = oTask.DurationHours

                        Case "E", "EA", "EACH", "ECH"
                           oResource.CostInterval = eResourceCostInterval.perActivity
                           fTaskQuantityValue = 1

                        Case "W", "WK", "WKS", "WEEK"
                           oResource.CostInterval = eResourceCostInterval.perSpanWorkWeek
                           ' A task exactly conWorkMinutesPerWeek5d minutes long counts as 1 week,
                           ' and half that length counts as 0.5.
                           fTaskQuantityValue = oTask.DurationMinutes / conWorkMinutesPerWeek5d

                        Case "M", "MTH", "MONT", "MNTH", "MON"
                           oResource.CostInterval = eResourceCostInterval.perSpan30dMonth
                           fTaskQuantityValue = oTask.DurationMinutes / conWorkMinutesPerMonth

                        Case "CLF", "LF", "F", "FT", "FEET", "SQFT", "SF"
                           oResource.CostInterval = eResourceCostInterval.perActivity
                           fTaskQuantityValue = 1

                        Case "CY", "YD", "YARD", "CUYD", "SY", "SQYD"
                           oResource.CostInterval = eResourceCostInterval.perActivity
                           fTaskQuantityValue = 1

                        Case Else
                           oResource.CostInterval = eResourceCostInterval.perSpanWorkHour
                           fTaskQuantityValue = oTask.DurationHours

                     End Select

                     Dim fResourceRate As Single

                     ' A task whose quantity is zero or less gets no assignment, and the division
                     ' by that quantity is skipped.
                     If fTaskQuantityValue > 0 Then

                        ' The rate is budgeted units per task unit: BQ 80 against a task of 40
                        ' hours gives 2.0.
                        fResourceRate = fResourceQuantityValue / fTaskQuantityValue

                        ' The same assignment object goes into both the task's and the resource's
                        ' lists, so either side can reach it.
                        Dim oResourceAssignment As New cResourceAssignment(oResource, oTask, eWorkType.WorkAmountFromDuration, _
                                                                           0, eFixedWorkAmountUnits.WorkAmountHours, fResourceRate)
                        oTask.ResourceAssignments.Add(oResourceAssignment)
                        oResource.ResourceAssignments.Add(oResourceAssignment)
                     Else
                        fResourceRate = 0
                     End If

                  Else
                     ' An unknown activity ID only produces debug output; no resource is created
                     ' for that row.
                     Debug.Print("Cannot Find ACT:" & sActivityID)
                  End If


               Else
                  '* Add cost to activity with no resource assignment:
                  vValue = oDataRow(sAccountColumn)
                  ' In this branch the account is trimmed and stored whole, unlike the resource
                  ' branch, which uses only its last character.
                  If TypeOf vValue Is DBNull Then
                     sResourceAccount = ""
                  ElseIf TypeOf vValue Is String Then
                     sResourceAccount = CType(vValue, String)
                     sResourceAccount = sResourceAccount.Trim
                  Else
                     sResourceAccount = ""
                  End If
                  Dim fBudgetedCost As Single
                  Dim vBudgetCost As Object

                  ' This BC replaces the planned value that the activity import took from the
                  ' activity file's own BC.
                  vBudgetCost = oDataRow(sBudgetedCostColumn)
                  If TypeOf vBudgetCost Is DBNull Then
                     fBudgetedCost = 0
                  ElseIf IsNumeric(vBudgetCost) Then
                     fBudgetedCost = CType(vBudgetCost, Single)
                  Else
                     fBudgetedCost = 0
                  End If

                  '*  Check non-assigned direct cost and add to task
                  Dim oTask As cTask = Nothing
                  ' Both values are set directly on the task, so several such rows for one
                  ' activity leave the last row's cost and account.
                  If mActivityIDs.TryGetValue(sActivityID, oTask) Then
                     oTask.PlannedTaskValue = fBudgetedCost
                     oTask.AccountNumber = sResourceAccount
                  Else
                     Debug.Print("Cannot Find ACT:" & sActivityID)
                  End If

               End If

            End If

         Next

      Catch ex As Exception
         ' A bad cell stops the loop; resources, categories and assignments made for earlier rows
         ' remain.
         MsgBox("Invalid Resources DBF cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
         Exit Sub

      End Try

   End Sub   'ReadP3DbfResourcesAddToTasks
#End Region ' Assign Resources to Tasks

#Region "Get Band From P3 WBS Code Name"
   ''' <summary>
   ''' Turns a WBS code into a chain of bands, one per segment, and returns the deepest. Each prefix
   ''' of the code names a band: with separator . the code 1.2.3 gives bands 1, 1.2 and 1.2.3. A
   ''' band found by name is reused; otherwise GetOrCreateBand makes it and the prefix is recorded
   ''' as its WbsName. Each band that has no parent yet becomes a sub-band of the previous segment's
   ''' band. An empty code or an empty separator setting returns Nothing.
   ''' </summary>
   Private Function GetBandFromWbsName(ByVal pBandName As String, _
                                       ByVal pProject As cDalreliaProject, _
                                       ByVal pBands As colBands, _
                                       ByVal pProperties As cProperties, _
                                       ByVal pRows As colChartRows) As cBand

      Dim oFoundBand As cBand
      Dim oCurrentBand As cBand
      Dim sBandPost As String
      Dim asBandSegment() As String
      Dim sBand As String
      Dim cSeparator As Char
      Dim chSeparator() As Char

      Dim sLeftOfColon As String

      GetBandFromWbsName = Nothing

      If Not pBandName = "" Then

         '*   Find each segment
         sLeftOfColon = ""
         oCurrentBand = Nothing
         sBandPost = ""

         ' Every character of the setting splits the code, but only the first is used to join
         ' segments back into band names, so with the setting ./ the code 1/2 gives the names 1
         ' and 1.2.
         chSeparator = My.Settings.P3BandGroupWbsSeparatorCharacter.ToCharArray

         If chSeparator Is Nothing Then
            Return Nothing
         ElseIf chSeparator.Count = 0 Then
            Return Nothing
         End If
         cSeparator = chSeparator(0)


         Try
            ' Empty segments are dropped, so doubled or trailing separators create no empty bands:
            ' 1..2 gives 1 and 1.2.
            asBandSegment = pBandName.Split(chSeparator, StringSplitOptions.RemoveEmptyEntries)
            For Each sBand In asBandSegment
               If Not sBand = "" Then

                  If sBandPost = "" Then
                     sBandPost = sBand
                  Else
                     sBandPost = sBandPost & cSeparator.ToString & sBand
                  End If

                  ' Lookup uses the full prefix, so the same segment text under different parents
                  ' still gives different bands.
                  oFoundBand = pBands.ItemWithName(sBandPost)
                  If Not oFoundBand Is Nothing Then
                     GetBandFromWbsName = oFoundBand
                  Else
                     GetBandFromWbsName = GetOrCreateBand(pProject, 0, sBandPost, pBands, _
                                                pProperties, pRows, True)
                     GetBandFromWbsName.WbsName = sBandPost
                  End If

                  ' A band that already has a parent keeps it, so a band first created under one
                  ' parent is not moved by a later code.
                  If Not oCurrentBand Is Nothing Then
                     If GetBandFromWbsName.ParentBand Is Nothing Then
                        GetBandFromWbsName.ChangeToSubBandofParentBand(oCurrentBand)
                     End If
                  End If

                  oCurrentBand = GetBandFromWbsName

               End If 'Not sBand = ""

            Next  ' sBand

         Catch ex As Exception
            ' Any failure while building the chain returns the first band, not the band reached so
            ' far.
            GetBandFromWbsName = pBands.FirstBand
         End Try

      End If 'pBandName = ""

   End Function ' GetBandFromWbsName

#End Region ' Get Band From P3 WBS Code Name

   ''' <summary>
   ''' Builds a band name from up to six activity-code levels and returns the band for the deepest
   ''' enabled level. Each enabled level adds a segment made of the code name, a dash and the row's
   ''' value, or Undefined when the row has none. Segments are joined with slashes, so the name for
   ''' level 2 already contains level 1's. Bands come from GetBandFromCodeName, and on every call
   ''' each level's band is made a sub-band of the level above.
   ''' </summary>
   Private Function GetBandFromP3SearchCode(ByVal pProject As cDalreliaProject, ByVal pBands As colBands, ByVal pProperties As cProperties, ByVal pRows As colChartRows, ByVal pCode1Value As String, ByVal pCode2Value As String, ByVal pCode3Value As String, ByVal pCode4Value As String, ByVal pCode5Value As String, ByVal pCode6Value As String) As cBand

      GetBandFromP3SearchCode = Nothing

      With My.Settings

         Dim sBandNamePrefix As String = ""

         '   * create and assign the band name for the Search Codes:
         If Not .P3GroupLevel1 = 0 Then
            If Not pCode1Value = "" Then
               ' With P3Code1Name set to AREA and a row value of N1, the level 1 name is AREA-N1;
               ' an empty value gives AREA-Undefined.
               sBandNamePrefix = .P3Code1Name & "-" & pCode1Value
            Else
               sBandNamePrefix = .P3Code1Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               ' The cache is compared on the full name, so a level 2 or deeper band is looked up
               ' again whenever a level above changes, even if that level's own value stayed the
               ' same.
               If oBandLevel1 Is Nothing Then
                  oBandLevel1 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                                                    pProperties, pRows)

               ElseIf Not oBandLevel1.Name = sBandNamePrefix Then
                  oBandLevel1 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                                                    pProperties, pRows)

               End If  'oBandLevel1 Is Nothing

            End If  ' sBandNamePrefix = ""

            ' If no band could be obtained, this level falls back to the first band.
            If oBandLevel1 Is Nothing Then
               oBandLevel1 = pBands.FirstBand
            End If

            GetBandFromP3SearchCode = oBandLevel1

         End If  ' My.Settings.P3GroupLevel1 = 0)


         If Not .P3GroupLevel2 = 0 Then
            If Not pCode2Value = "" Then
               ' With level 1 off, the prefix is still empty and the name starts with a slash, as
               ' in /DEPT-X; with level 1 on it becomes AREA-N1/DEPT-X.
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code2Name & "-" & pCode2Value
            Else
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code2Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               If oBandLevel2 Is Nothing Then
                  oBandLevel2 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                  pProperties, pRows)

               Else
                  If Not oBandLevel2.Name = sBandNamePrefix Then
                     oBandLevel2 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                     pProperties, pRows)
                  End If
               End If  'oBandLevel2 Is Nothing

            End If  ' sBandNamePrefix = ""

            ' The parent link is applied on every call, even when both bands came from the cache.
            If Not oBandLevel1 Is Nothing And Not oBandLevel2 Is Nothing Then
               oBandLevel2.ChangeToSubBandofParentBand(oBandLevel1)

            ElseIf oBandLevel2 Is Nothing Then
               oBandLevel2 = pBands.FirstBand

            End If

            ' Each enabled level overwrites the result, so the deepest enabled level decides the
            ' band that is returned.
            GetBandFromP3SearchCode = oBandLevel2


         End If 'My.Settings.P3GroupLevel2 = 0)


         If Not .P3GroupLevel3 = 0 Then
            If Not pCode3Value = "" Then
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code3Name & "-" & pCode3Value
            Else
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code3Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               If oBandLevel3 Is Nothing Then
                  oBandLevel3 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                  pProperties, pRows)

               Else
                  If Not oBandLevel3.Name = sBandNamePrefix Then
                     oBandLevel3 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                     pProperties, pRows)
                  End If
               End If  'oBandLevel3 Is Nothing

            End If  ' sBandNamePrefix = ""


            If Not oBandLevel2 Is Nothing And Not oBandLevel3 Is Nothing Then
               oBandLevel3.ChangeToSubBandofParentBand(oBandLevel2)

            ElseIf oBandLevel3 Is Nothing Then
               oBandLevel3 = pBands.FirstBand

            End If

            GetBandFromP3SearchCode = oBandLevel3

         End If  '.P3GroupLevel3 = 0)


         ' Levels 4 to 6 repeat the level 3 steps, each with its own cache field and with the
         ' level above as parent.
         If Not .P3GroupLevel4 = 0 Then

            If Not pCode4Value = "" Then
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code4Name & "-" & pCode4Value
            Else
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code4Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               If oBandLevel4 Is Nothing Then
                  oBandLevel4 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                  pProperties, pRows)

               Else
                  If Not oBandLevel4.Name = sBandNamePrefix Then
                     oBandLevel4 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                     pProperties, pRows)
                  End If
               End If  'oBandLevel4 Is Nothing

            End If  ' sBandNamePrefix = ""

            If Not oBandLevel3 Is Nothing And Not oBandLevel4 Is Nothing Then
               oBandLevel4.ChangeToSubBandofParentBand(oBandLevel3)

            ElseIf oBandLevel4 Is Nothing Then
               oBandLevel4 = pBands.FirstBand

            End If

            GetBandFromP3SearchCode = oBandLevel4

         End If  'My.Settings.P3GroupLevel4 = 0)

         If Not .P3GroupLevel5 = 0 Then
            If Not pCode5Value = "" Then
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code5Name & "-" & pCode5Value
            Else
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code5Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               If oBandLevel5 Is Nothing Then
                  oBandLevel5 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                  pProperties, pRows)

               Else
                  If Not oBandLevel5.Name = sBandNamePrefix Then
                     oBandLevel5 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                     pProperties, pRows)
                  End If
               End If  'oBandLevel5 Is Nothing

            End If  ' sBandNamePrefix = ""

            If Not oBandLevel4 Is Nothing And Not oBandLevel5 Is Nothing Then
               oBandLevel5.ChangeToSubBandofParentBand(oBandLevel4)

            ElseIf oBandLevel5 Is Nothing Then
               oBandLevel5 = pBands.FirstBand

            End If

            GetBandFromP3SearchCode = oBandLevel5


         End If 'My.Settings.P3GroupLevel5 = 0)

         If Not .P3GroupLevel6 = 0 Then
            If Not pCode6Value = "" Then
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code6Name & "-" & pCode6Value
            Else
               sBandNamePrefix = sBandNamePrefix & "/" & .P3Code6Name & "-Undefined"
            End If

            If Not sBandNamePrefix = "" Then
               If oBandLevel6 Is Nothing Then
                  oBandLevel6 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                  pProperties, pRows)

               Else
                  If Not oBandLevel6.Name = sBandNamePrefix Then
                     oBandLevel6 = GetBandFromCodeName(sBandNamePrefix, pProject, pBands, _
                     pProperties, pRows)
                  End If
               End If  'oBandLevel6 Is Nothing

            End If  ' sBandNamePrefix = ""

            If Not oBandLevel5 Is Nothing And Not oBandLevel6 Is Nothing Then
               oBandLevel6.ChangeToSubBandofParentBand(oBandLevel5)

            ElseIf oBandLevel6 Is Nothing Then
               oBandLevel6 = pBands.FirstBand

            End If

            GetBandFromP3SearchCode = oBandLevel6

         End If  ' My.Settings.P3GroupLevel6
         ' Reached only when no level is enabled, because each enabled level ends with either a
         ' band or the first band. oBandLevel1 stays Nothing throughout an import with level 1
         ' off, so the first band is returned.
         If GetBandFromP3SearchCode Is Nothing Then
            ' No band found: a search code band is necessary to assign the activity to a band
            If oBandLevel1 Is Nothing Then
               GetBandFromP3SearchCode = pBands.FirstBand

            Else
               GetBandFromP3SearchCode = oBandLevel1
            End If

         End If


      End With


   End Function ' GetBandFromP3SearchCode

   ''' <summary>
   ''' Returns the band registered under this exact name in mBandNames, or asks GetOrCreateBand for
   ''' one and registers it, so a name repeated within an import maps to one band. An empty name
   ''' returns Nothing. When GetOrCreateBand gives no band, nothing is registered, and the next row
   ''' with that name tries again.
   ''' </summary>
   Friend Function GetBandFromCodeName(ByVal pCodeName As String, _
                                        ByVal pProject As cDalreliaProject, _
                                        ByVal pBands As colBands, _
                                        ByVal pProperties As cProperties, _
                                        ByVal pRows As colChartRows) As cBand

      GetBandFromCodeName = Nothing

      If Not pCodeName = "" Then

         Dim oBand As cBand = Nothing

         '' Global band name list to avoid duplicate naming of bands by code
         If mBandNames.TryGetValue(pCodeName, oBand) Then
            GetBandFromCodeName = oBand

         Else
            GetBandFromCodeName = GetOrCreateBand(pProject, 0, pCodeName, pBands, _
                                                  pProperties, pRows, True)

            If Not GetBandFromCodeName Is Nothing Then
               mBandNames.Add(pCodeName, GetBandFromCodeName)
            End If

         End If

      End If

   End Function ' GetBandFromCodeName

   ''' <summary>
   ''' For each configured code column, reads the row's text into the matching sCodeValue field and,
   ''' when that text is not empty, links the task to a shared search code. A column missing from
   ''' the table, or a non-text cell, leaves the value empty, and GetBandFromP3SearchCode later
   ''' names that case Undefined.
   ''' </summary>
   Public Sub AddP3CodeSearchCodes(ByVal pProject As cDalreliaProject, _
                                   ByVal pRow As DataRow, _
                                   ByVal pTask As cTask, _
                                   ByVal pSearchCodes As colActivityCodes, _
                                   Optional ByVal pSearchCode1 As String = "", _
                                   Optional ByVal pSearchCode2 As String = "", _
                                   Optional ByVal pSearchCode3 As String = "", _
                                   Optional ByVal pSearchCode4 As String = "", _
                                   Optional ByVal pSearchCode5 As String = "", _
                                   Optional ByVal pSearchCode6 As String = "")

      Dim vValue As Object
      Dim oSearchRow As DataRow

      ' Without a row no field is touched, so the previous row's code values remain.
      If pRow Is Nothing Then Exit Sub

      oSearchRow = pRow

      If Not pSearchCode1 = "" Then
         ' The field is cleared first, so a value that cannot be read never carries over from the
         ' previous row.
         sCodeValue1 = ""
         Try
            ' Indexing by a column name the table lacks throws, and the empty Catch turns that
            ' into an empty value.
            vValue = pRow(pSearchCode1)
            If TypeOf vValue Is String Then
               sCodeValue1 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         ' An empty value creates no search code and links nothing to the task.
         If Not sCodeValue1 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode1, sCodeValue1, pProject, pSearchCodes, pTask)

         End If


      End If

      If Not pSearchCode2 = "" Then
         sCodeValue2 = ""
         Try
            vValue = pRow(pSearchCode2)
            If TypeOf vValue Is String Then
               sCodeValue2 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         If Not sCodeValue2 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode2, sCodeValue2, pProject, pSearchCodes, pTask)

         End If


      End If

      If Not pSearchCode3 = "" Then
         sCodeValue3 = ""
         Try
            vValue = pRow(pSearchCode3)
            If TypeOf vValue Is String Then
               sCodeValue3 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         If Not sCodeValue3 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode3, sCodeValue3, pProject, pSearchCodes, pTask)

         End If

      End If

      If Not pSearchCode4 = "" Then
         sCodeValue4 = ""
         Try
            vValue = pRow(pSearchCode4)
            If TypeOf vValue Is String Then
               sCodeValue4 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         If Not sCodeValue4 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode4, sCodeValue4, pProject, pSearchCodes, pTask)

         End If

      End If

      If Not pSearchCode5 = "" Then
         sCodeValue5 = ""
         Try
            vValue = pRow(pSearchCode5)
            If TypeOf vValue Is String Then
               sCodeValue5 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         If Not sCodeValue5 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode5, sCodeValue5, pProject, pSearchCodes, pTask)

         End If

      End If

      If Not pSearchCode6 = "" Then
         sCodeValue6 = ""
         Try
            vValue = pRow(pSearchCode6)
            If TypeOf vValue Is String Then
               sCodeValue6 = CType(vValue, String)
            End If
         Catch ex As Exception
            '*
         End Try
         If Not sCodeValue6 = "" Then

            '*  Save the Code String for later in the import process
            SaveSearchCode(pSearchCode6, sCodeValue6, pProject, pSearchCodes, pTask)

         End If

      End If

      oSearchRow = Nothing

   End Sub 'AddP3CodeSearchCodes

   ''' <summary>
   ''' Search codes are keyed as column, colon, value, for example AREA:N1. An existing code is
   ''' reused. Otherwise a new one is created with the description P3 Search Code plus the column
   ''' name and added to the project.
   ''' </summary>
   Private Sub SaveSearchCode(ByVal pSearchCode As String, ByVal pSearchCodeValue As String, ByVal pProject As cDalreliaProject, ByVal pSearchCodes As colActivityCodes, ByVal pTask As cTask)
      Dim oCode As cActivitySearchCode = Nothing

      ' The task is linked to the object that Add returns rather than the one just built, so every
      ' task with the same column and value shares one code.
      oCode = pProject.ActivityCodes.Item(pSearchCode & ":" & pSearchCodeValue)
      If oCode Is Nothing Then
         oCode = New cActivitySearchCode(pProject, pSearchCode, pSearchCodeValue, "P3 Search Code: " & pSearchCode)
         oCode = pProject.ActivityCodes.Add(oCode, True)

      End If

      pTask.AddTaskSearchCode(oCode)

   End Sub

   ''' <summary>
   ''' Parses P3 date text with the current culture's rules. If the whole text is not a date, the
   ''' text up to its last digit is tried, so a suffix such as " A" is dropped. Failure returns
   ''' Date.MaxValue, the same marker as a missing date.
   ''' </summary>
   Private Function P3StringToDate(ByVal pStringDate As String) As Date

      Dim sDate As String
      P3StringToDate = Date.MaxValue

      If IsDate(pStringDate) Then
         P3StringToDate = CType(pStringDate, Date)
      ElseIf pStringDate.Length >= 7 Then
         sDate = pStringDate.Substring(0, pStringDate.LastIndexOfAny("0123456789".ToCharArray) + 1)
         If IsDate(sDate) Then
            P3StringToDate = CType(sDate, Date)
         End If
      End If

   End Function ' P3StringToDate

#Region "Test for link relation type enumerator"
   ''' <summary>
   ''' Matches the two-letter relation codes without regard to case. Padding is not removed here, so
   ''' callers trim first, and any other text gives LinkTypeError.
   ''' </summary>
   Private Function LinkType(ByVal pLinkType As String) As eRelationType
      Dim sLinkType As String = pLinkType.ToUpper
      If sLinkType = "FS" Then
         Return eRelationType.FinishToStart
      ElseIf sLinkType = "SS" Then
         Return eRelationType.StartToStart
      ElseIf sLinkType = "SF" Then
         Return eRelationType.StartToFinish
      ElseIf sLinkType = "FF" Then
         Return eRelationType.FinishToFinish
      Else
         Return eRelationType.LinkTypeError

      End If

   End Function ' LinkType
#End Region ' Test for link relation type enumerator

#Region "Get or Create Band with UID"
   ''' <summary>
   ''' Returns the band with this ID after renaming it to pBandName. When the ID is 0 or no band has
   ''' it, the result is whatever GetOrCreateBand gives for the name with its last argument False.
   ''' </summary>
   Private Function GetOrCreateBandWithID(ByVal pID As Long, _
                                          ByVal pBandName As String, _
                                          ByVal pProject As cDalreliaProject, _
                                          ByVal pBands As colBands, _
                                          ByVal pProperties As cProperties, _
                                          ByVal pRows As colChartRows) As cBand

      Dim oProjectBand As cBand = Nothing

      GetOrCreateBandWithID = Nothing

      ' ID 0 skips the lookup, so the band always comes from GetOrCreateBand.
      If Not pID = 0 Then
         oProjectBand = pBands.Item(pID)
      End If

      If Not oProjectBand Is Nothing Then
         GetOrCreateBandWithID = oProjectBand
         GetOrCreateBandWithID.Name = pBandName
      Else
         GetOrCreateBandWithID = GetOrCreateBand(pProject, 0, pBandName, pBands, _
                                                 pProperties, pRows, False)
      End If

   End Function ' GetOrCreateBandWithID
#End Region ' Get or Create Band with UID

#Region "Add To Activity ID dictionary"
   ''' <summary>
   ''' Add Activity ID to mActivityIDs Dictionary
   ''' </summary>
   ''' <param name="Value">Task to be added</param>
   ''' <returns>ID of task added</returns>
   Private Function AddActivityID(ByRef Value As cTask) As Long

      ' Registers the task under its activity ID and returns its task ID, or 0 when it is not
      ' registered. An empty ID is refused with a message. For a duplicate ID, one message is
      ' shown, then SortedList.Add throws on the existing key, which shows a second message and
      ' returns 0. The first task keeps the ID, so later links and resources reach only that task.
      Dim oActivityID As cTask = Value

      If oActivityID.ActivityID = "" Then
         MsgBox("Invalid Activity ID for DalreLia ID:" & oActivityID.ID, MsgBoxStyle.Critical)
         Return 0

      End If

      Try
         If mActivityIDs.ContainsKey(oActivityID.ActivityID) Then
            MsgBox("Duplicate Activity ID:" & oActivityID.ActivityID, MsgBoxStyle.Critical)
         End If
         mActivityIDs.Add(oActivityID.ActivityID, Value)
      Catch ex As Exception
         MsgBox("Error Creating Activity ID:" & oActivityID.ActivityID, MsgBoxStyle.Critical)
         Return 0
      End Try

      Return oActivityID.ID

   End Function
#End Region ' Add to Activity ID dictionary
#End Region ' Import Primavera P3 Activities from P3 DBF file

#Region "Export to other formats"

#Region "Export Activities to P3 Excel file :WriteActivitiesToP3ExcelXls"
   ''' <summary>
   ''' Connects to the workbook at pSaveFileName through the OLE DB provider in the connection
   ''' string, with HDR=YES so the first sheet row holds column names. It issues CREATE TABLE
   ''' Activities with the column layout below and shows the wait cursor while it runs.
   ''' </summary>
   Public Sub WriteActivitiesToP3ExcelXls(ByVal pProject As cDalreliaProject, _
                                          ByVal pSaveFileName As String, _
                                          ByVal pBands As colBands, _
                                          ByVal pTasks As colTasks)

      Dim sConnectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
      pProject.ProjChart.Cursor = Windows.Forms.Cursors.WaitCursor

      Dim oCommand As DbCommand
      Dim oConnection As DbConnection = NewOleDbConnection(sConnectionString)
      oConnection.Open()

      Dim sCommandText As String = "CREATE TABLE Activities (ActivityID INTEGER, ActivityName TEXT(50), StartDate DATETIME, DurationDays INTEGER, DaysComplete INTEGER, PercentComplete REAL, BandID INTEGER)"
      oCommand = NewOleDbCommand(sCommandText, oConnection)
      oCommand.ExecuteNonQuery()

      oConnection.Close()
      pProject.ProjChart.Cursor = Windows.Forms.Cursors.Default

   End Sub ' WriteActivitiesToP3ExcelXls
#End Region ' Export Activities to P3 Excel file :WriteActivitiesToP3ExcelXls

#Region "Export DS to Primavera P3 Candidate format DBF file"

#Region "Export to P3 candidate DBF file :GenerateWbsFromBands"
   ''' <summary>
   ''' Write P3 WBS name based on Dalrelia Band Index
   ''' </summary>
   ''' <param name="pProject"></param>
   ''' <param name="pWbsSeparator"></param>
   ''' <remarks></remarks>
   Public Sub GenerateWbsFromBands(ByVal pProject As cDalreliaProject, _
                                   ByVal pWbsSeparator As String)

      ' Delegates to the root band collection, passing the separator to place between WBS levels.
      Dim oBands As colBands = pProject.Bands
      Dim oRootBands As colBands = oBands.RootBands
      oRootBands.SetWbsFromBandIndex(pWbsSeparator)

   End Sub ' GenerateWbsFromBands
#End Region '' Export to P3 candidate DBF file :GenerateWbsFromBands

#Region "Export to P3 DBF Export Files :WriteDataSetToP3Dbf"
   ''' <summary>
   ''' Write Activities, Successors, and Resources
   '''  DBF files
   ''' </summary>
   ''' <param name="pProject"></param>
   ''' <param name="pP3ActivityExportFile"></param>
   ''' <param name="pActivityDataSet"></param>
   ''' <param name="pTasks"></param>
   ''' <remarks></remarks>
   Public Sub WriteDataSetToP3Dbf(ByVal pProject As cDalreliaProject, _
                                  ByVal pP3ActivityExportFile As String, _
                                  ByVal pActivityDataSet As DataSet, _
                                  ByVal pTasks As colTasks)

      ' Before anything is written, the export folder is checked for earlier P3SUC and P3RES
      ' files. If the user declines to overwrite them, or the delete fails, nothing is exported.
      Dim sSuccessorsFile As String = My.Settings.P3ExportDirectory & "\P3SUC.DBF"

      If System.IO.File.Exists(sSuccessorsFile) = True Then
         Dim result1 As MsgBoxResult = MsgBox("Export Files already Exists:" & vbCrLf & "(P3ACT.DBF, P3SUC.DBF, P3RES.DBF)" & vbCrLf & vbCrLf & _
                                   "OK to Overwrite existing files?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel)

         If result1 = MsgBoxResult.Ok Then
            ' DeleteExistingDbaseExportFiles removes all three files, P3ACT included, so each
            ' CREATE TABLE below starts with no file of that name.
            If DeleteExistingDbaseExportFiles() = False Then
               Exit Sub
            End If
         Else
            Exit Sub
         End If
      End If

      Dim sResourcesFile As String = My.Settings.P3ExportDirectory & "\P3RES.DBF"

      ' If the first check already deleted the files, this test finds nothing, so the user is
      ' asked only once.
      If System.IO.File.Exists(sResourcesFile) = True Then
         Dim result1 As MsgBoxResult = MsgBox("Export Files already Exists:" & vbCrLf & "(P3ACT.DBF, P3SUC.DBF, P3RES.DBF)" & vbCrLf & vbCrLf & _
                                   "OK to Overwrite existing files?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel)

         If result1 = MsgBoxResult.Ok Then
            If DeleteExistingDbaseExportFiles() = False Then
               Exit Sub
            End If
         Else
            Exit Sub

         End If

      End If

      Dim oP3ACT_Info As FileInfo
      oP3ACT_Info = My.Computer.FileSystem.GetFileInfo(pP3ActivityExportFile)

      Dim sDbfConnectionString As String
      Dim sDbfSuccessorsConnectionString As String

      ' As with the readers, the folder is the data source, so the tables are created in the
      ' folder of pP3ActivityExportFile. The checks above look in P3ExportDirectory instead, so
      ' the two agree when the export file lies in that folder.
      sDbfConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & oP3ACT_Info.DirectoryName & ";Extended Properties=dBase III;"
      sDbfSuccessorsConnectionString = sDbfConnectionString
      Dim oDbfConnection As DbConnection
      pProject.ProjChart.Cursor = Windows.Forms.Cursors.WaitCursor

      oDbfConnection = NewOleDbConnection(sDbfSuccessorsConnectionString)

      Dim iTableCount As Integer = pActivityDataSet.Tables.Count
      ' An empty data set writes nothing and shows no summary.
      If iTableCount > 0 Then
         Dim sCommandText(iTableCount) As String
         Dim oCommand(iTableCount) As OleDbCommand

         Dim iCount As Integer = 0

         Try
            oDbfConnection.Open()

            Dim bWroteActivityData As Boolean = True
            Dim bWriteSuccessorData As Boolean = True
            Dim bWriteAssignmentData As Boolean = True
            ' Tables are picked by name, and any other table is ignored. The first writer that
            ' reports failure ends the loop and clears its own flag, and the summary lists every
            ' file whose flag is still set.
            For Each oDataTable As DataTable In pActivityDataSet.Tables
               If oDataTable.TableName = "Activities" Then
                  If Not WriteActivityTableToP3DbfConnection(oDbfConnection, "P3ACT", oDataTable) Then
                     bWroteActivityData = False
                     Exit For
                  End If
               ElseIf oDataTable.TableName = "Successors" Then
                  If Not WriteSuccessorTableToP3DbfConnection(oDbfConnection, "P3SUC", oDataTable) Then
                     bWriteSuccessorData = False
                     Exit For
                  End If
               ElseIf oDataTable.TableName = "Assignments" Then
                  If Not WriteResourceTableToP3DbfConnection(oDbfConnection, "P3RES", oDataTable, pTasks) Then
                     bWriteAssignmentData = False
                     Exit For
                  End If
               End If

            Next

            Dim sMsg As String = "The following Files were Exported: " & vbCrLf
            If bWroteActivityData Then
               sMsg = sMsg & vbCrLf & pP3ActivityExportFile
            End If


            If bWriteSuccessorData Then
               sMsg = sMsg & vbCrLf & sSuccessorsFile
            End If

            If bWriteAssignmentData Then
               sMsg = sMsg & vbCrLf & sResourcesFile
            End If

            MsgBox(sMsg)


         Catch ex As Exception
            ' An exception closes the connection and is reported; the block below then finds the
            ' connection already closed.
            If Not oDbfConnection Is Nothing Then
               If oDbfConnection.State = ConnectionState.Open Then
                  oDbfConnection.Close()
               End If
            End If
            MsgBox("Cannot Write DalreLia Data to P3 DBF Files:" & ex.Message, MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
         End Try

      End If

      Try
         ' Runs on every path, so the dBase files are released even after a failure, and the
         ' cursor is then restored.
         If Not oDbfConnection Is Nothing Then
            If oDbfConnection.State = ConnectionState.Open Then
               oDbfConnection.Close()
            End If
         End If
      Catch ex As Exception
         MsgBox("File Close Error:" & ex.Message, MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
      End Try


      pProject.ProjChart.Cursor = Windows.Forms.Cursors.Default

   End Sub ' WriteDataSetToP3Dbf
#End Region ' Export to P3 DBF Export Files :WriteDataSetToP3Dbf

#Region "Export P3 Candidate Activities DBF :WriteActivityTableToP3DbfConnection"
   ''' <summary>
   ''' Creates the P3ACT table and inserts one row for each data-table row through
   ''' WriteActivityRecordCommandForDataRow, stopping at the first row that fails. The text widths
   ''' declared here, 10 for ACT and 48 for TITLE and WBS, are the lengths the row writer cuts
   ''' values to.
   ''' </summary>
   Private Function WriteActivityTableToP3DbfConnection(ByVal pCn As DbConnection, ByVal pFileName As String, ByVal pTable As DataTable) As Boolean
      Try
         Dim sCreateCommandText As String
         sCreateCommandText = "CREATE TABLE " & pFileName & " ([ACT] TEXT(10), [TITLE] TEXT(48), [ES] DATETIME, [ESA] TEXT(1), [EF] DATETIME, [EFA] TEXT(1), [AS] DATETIME NULL, [AF] DATETIME NULL, [OD] FLOAT, [RD] FLOAT, [PCT] FLOAT, [BC] FLOAT, [WBS] TEXT(48))"

         Dim oCreateCommand As DbCommand = NewOleDbCommand(sCreateCommandText, pCn)
         oCreateCommand.ExecuteNonQuery()


         For Each oDataRow As DataRow In pTable.Rows
            If Not WriteActivityRecordCommandForDataRow(pCn, pFileName, pTable, oDataRow) Then
               Return False
            End If
         Next

         Return True

      Catch ex As Exception
         MsgBox("Error Creating P3 Activity DBF File: " & ex.Message)
         Return False
      End Try

   End Function ' WriteActivityTableToP3DbfConnection

   ''' <summary>
   ''' Builds one INSERT statement as text for an Activities row and runs it. Values go in as quoted
   ''' literals: single quotes are doubled in the text fields, and dates are written as short-date
   ''' text in the current culture. The column list changes with the actual dates, so AS and AF are
   ''' named only when they are written.
   ''' </summary>
   Private Function WriteActivityRecordCommandForDataRow(ByVal pCn As DbConnection, _
                                                         ByVal pFilename As String, _
                                                         ByVal pTable As DataTable, _
                                                         ByVal pRow As DataRow) As Boolean
      Dim sID As String = ""
      Dim sTaskNumber As String = ""
      Try
         Dim sInsertCommandText As String

         Dim oColumn As DataColumn
         oColumn = pTable.Columns("UpdatedStart")
         ' UpdatedStart and UpdatedFinish must hold Dates; a null cell makes DirectCast throw, and
         ' the row is reported as failed.
         Dim sASValue As String = DirectCast(pRow.Item(oColumn.ColumnName), Date).ToShortDateString

         oColumn = pTable.Columns("UpdatedFinish")
         Dim sAFValue As String = DirectCast(pRow.Item(oColumn.ColumnName), Date).ToShortDateString

         Dim sValue As String

         ' Date.MinValue is recognised by its short-date text in the current culture. No actual
         ' start writes neither AS nor AF; an actual start without a finish writes AS only.
         If sASValue = Date.MinValue.ToShortDateString Then
            sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [TITLE], [ES], [ESA], [EF], [EFA], [OD], [RD], [PCT], [BC], [WBS]) VALUES ('"

         ElseIf sAFValue = Date.MinValue.ToShortDateString Then
            sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [TITLE], [ES], [ESA], [EF], [EFA], [AS], [OD], [RD], [PCT], [BC], [WBS]) VALUES ('"

         Else
            sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [TITLE], [ES], [ESA], [EF], [EFA], [AS], [AF], [OD], [RD], [PCT], [BC], [WBS]) VALUES ('"

         End If

         ' TaskID is the fallback for ACT when the row has no activity ID; a null TaskID leaves
         ' the fallback empty.
         Dim oIDColumn As DataColumn = pTable.Columns("TaskID")
         If TypeOf pRow.Item(oIDColumn.ColumnName) Is DBNull Then
            sTaskNumber = ""
         Else
            Dim IDValue As Long = pRow.Item(oIDColumn.ColumnName)
            sTaskNumber = IDValue
         End If

         oColumn = pTable.Columns("ActivityID")
         sID = pRow.Item(oColumn.ColumnName).ToString
         ' ACT holds 10 characters, so a 12-character ID keeps only its first 10, and two IDs that
         ' differ only after that point become equal in the file.
         If sID.Length > 10 Then
            sID = Left(sID, 10)
         End If
         Dim sIDValue As String
         If Not sID = "" Then
            sIDValue = sID
         Else
            sIDValue = sTaskNumber
         End If


         '* ActivityID as the [ACT] field
         sInsertCommandText = sInsertCommandText & sIDValue.Replace("'", "''") & "', '"

         oColumn = pTable.Columns("TaskName")
         ' TaskName is assigned straight to a String, so a null title throws and fails the row;
         ' long titles are cut to the 48 characters of TITLE.
         sValue = pRow.Item(oColumn.ColumnName)

         If sValue.Length > 48 Then
            sValue = Left(sValue, 48)
         End If

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "', '"

         ' ES is the planned start, written as short-date text.
         oColumn = pTable.Columns("StartDate")
         sValue = DirectCast(pRow.Item(oColumn.ColumnName), Date).ToShortDateString

         sInsertCommandText = sInsertCommandText & sValue & "', '"

         ' A null DaysComplete becomes 0.0 whatever the column type, which is not the text 0, so
         ' such a row is marked with A in ESA.
         oColumn = pTable.Columns("DaysComplete")
         Dim sDurationComplete As String
         If TypeOf pRow.Item(oColumn.ColumnName) Is DBNull Then
            sDurationComplete = oColumn.DataType.ToString
            If sDurationComplete = "System.String" Then
               sValue = "0.0"
            Else
               sValue = "0.0"
            End If
         Else
            sValue = pRow.Item(oColumn.ColumnName)
         End If


         ' ESA gets "A" (actual) unless DaysComplete reads as the text "0".
         If sValue = "0" Then
            sInsertCommandText = sInsertCommandText & "', '"
         Else
            sInsertCommandText = sInsertCommandText & "A', '"
         End If


         oColumn = pTable.Columns("FinishDate")
         sValue = DirectCast(pRow.Item(oColumn.ColumnName), Date).ToShortDateString

         sInsertCommandText = sInsertCommandText & sValue & "', '"

         ' EFA is A when DaysRemaining converts to the text 0, meaning nothing remains; the same
         ' text is written to RD further on.
         oColumn = pTable.Columns("DaysRemaining")
         Dim sDurationRemaining As String = CType(pRow.Item(oColumn.ColumnName), String)
         If sDurationRemaining = "0" Then
            sInsertCommandText = sInsertCommandText & "A', '"
         Else
            sInsertCommandText = sInsertCommandText & "', '"
         End If

         ' AS and AF are appended only when they are not Date.MinValue, in the order the column
         ' list gives them.
         If Not sASValue = Date.MinValue.ToShortDateString Then
            sInsertCommandText = sInsertCommandText & sASValue & "', '"
         End If

         If Not sAFValue = Date.MinValue.ToShortDateString Then
            sInsertCommandText = sInsertCommandText & sAFValue & "', '"
         End If


         oColumn = pTable.Columns("DurationDays")
         ' OD gets DurationDays as text, and RD reuses the DaysRemaining text already read for
         ' EFA.
         sValue = CType(pRow.Item(oColumn.ColumnName), String)

         sInsertCommandText = sInsertCommandText & sValue & "', '"
         sInsertCommandText = sInsertCommandText & sDurationRemaining & "', '"
         ' PCT, the percent complete, is the field the P3 activity import requires beside RD.
         sInsertCommandText = sInsertCommandText & CType(pRow.Item("PercentComplete"), String) & "', '"

         ' BC comes from PlannedTotalValue. A null becomes a blank for a text column and 0 for any
         ' other type.
         oColumn = pTable.Columns("PlannedTotalValue")
         If TypeOf pRow.Item(oColumn.ColumnName) Is DBNull Then
            sDurationComplete = oColumn.DataType.ToString
            If sDurationComplete = "System.String" Then
               sValue = " "
            Else
               sValue = "0"
            End If
         Else
            sValue = pRow.Item(oColumn.ColumnName)
         End If

         sInsertCommandText = sInsertCommandText & sValue & "', '"

         Dim sBandWbs As String

         ' WBS method 0 exports an empty WBS. Any other method takes the row's BandWBS text, or
         ' empty text for a null, cut to 48 characters.
         If My.Settings.P3ExportWbsMethod = 0 Then
            sBandWbs = ""
         Else
            oColumn = pTable.Columns("BandWBS")
            If TypeOf pRow.Item(oColumn.ColumnName) Is DBNull Then
               sBandWbs = ""

            Else
               sBandWbs = CType(pRow.Item(oColumn.ColumnName), String)

            End If

            If sBandWbs.Length > 48 Then
               sBandWbs = Left(sBandWbs, 48)
            End If

         End If

         sValue = sBandWbs
         If sValue.Length > 48 Then
            sValue = Left(sValue, 48)
         End If

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "')"

         Dim oInsertCommand As DbCommand = NewOleDbCommand(sInsertCommandText, pCn)
         oInsertCommand.ExecuteNonQuery()

         Return True

      Catch ex As Exception
         ' The message names the task number and activity ID when they were read before the
         ' failure, and Unknown otherwise.
         Dim sActID As String = "Unknown"
         Dim sIDValue As String = "Unknown"

         If Not sTaskNumber = "" Then
            sActID = sTaskNumber
         End If

         If Not sID = "" Then
            sIDValue = sID
         End If

         MsgBox("Error Writing Activity Record: " & "Activity#:" & sActID & "  ActivityID:" & sIDValue & " - " & ex.Message)

         Return False
      End Try


   End Function ' WriteActivityRecordCommandForDataRow
#End Region ' Export P3 Candidate Activities DBF :WriteActivityTableToP3DbfConnection

#Region "Export P3 Candidate Successors :WriteSuccessorTableToP3DbfConnection"
   ''' <summary>
   ''' Creates P3SUC with ACT, SUC, REL and LAG and writes one row per relationship, stopping at the
   ''' first row that fails.
   ''' </summary>
   Private Function WriteSuccessorTableToP3DbfConnection(ByVal pCn As DbConnection, ByVal pFileName As String, ByVal pTable As DataTable) As Boolean
      Try

         Dim sCreateCommandText As String
         sCreateCommandText = "CREATE TABLE " & pFileName & " ([ACT] TEXT(10), [SUC] TEXT(10), [REL] TEXT(2), [LAG] FLOAT)"
         Dim oCreateCommand As DbCommand = NewOleDbCommand(sCreateCommandText, pCn)
         oCreateCommand.ExecuteNonQuery()

         For Each oDataRow As DataRow In pTable.Rows
            If Not WriteSuccessorRecordCommandForDataRow(pCn, pFileName, pTable, oDataRow) Then
               Return False
            End If
         Next
         Return True

      Catch ex As Exception
         MsgBox("Error Creating P3 Successor DBF File: " & ex.Message)
         Return False
      End Try

   End Function ' WriteSuccessorTableToP3DbfConnection

   ''' <summary>
   ''' Builds an INSERT for one relationship row. Each end uses the activity ID and falls back to
   ''' the numeric task ID when that is empty, and is cut to the 10 characters of ACT and SUC. The
   ''' lag is written as its string form.
   ''' </summary>
   Private Function WriteSuccessorRecordCommandForDataRow(ByVal pCn As DbConnection, _
                                                          ByVal pFilename As String, _
                                                          ByVal pTable As DataTable, _
                                                          ByVal pRow As DataRow) As Boolean
      Try
         Dim sInsertCommandText As String
         sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [SUC], [REL], [LAG]) VALUES ('"

         Dim oColumn As DataColumn
         Dim sValue As String

         oColumn = pTable.Columns("PredActID")
         sValue = pRow.Item(oColumn.ColumnName).ToString

         If sValue = "" Then
            oColumn = pTable.Columns("PredID")
            ' PredID is converted with CType, so a null there throws and fails the row; SuccID
            ' below behaves the same way.
            sValue = CType(pRow.Item(oColumn.ColumnName), String)
         End If

         If sValue.Length > 10 Then
            sValue = Left(sValue, 10)
         End If

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "', '"

         oColumn = pTable.Columns("SuccActID")
         sValue = pRow.Item(oColumn.ColumnName).ToString

         If sValue = "" Then
            oColumn = pTable.Columns("SuccID")
            sValue = CType(pRow.Item(oColumn.ColumnName), String)
         End If

         If sValue.Length > 10 Then
            sValue = Left(sValue, 10)
         End If

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "', '"

         oColumn = pTable.Columns("LinkType")
         sValue = CType(pRow.Item(oColumn.ColumnName), String)

         ' REL holds 2 characters, so a longer type text keeps only its first two letters.
         If sValue.Length > 2 Then
            sValue = Left(sValue, 2)
         End If

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "', '"

         oColumn = pTable.Columns("LinkLag")
         sValue = CType(pRow.Item(oColumn.ColumnName), String)

         sInsertCommandText = sInsertCommandText & sValue.Replace("'", "''") & "')"
         Dim oInsertCommand As DbCommand = NewOleDbCommand(sInsertCommandText, pCn)
         oInsertCommand.ExecuteNonQuery()

         Return True

      Catch ex As Exception
         MsgBox("Error Writing Successor Record: " & ex.Message)
         Return False
      End Try

   End Function ' WriteSuccessorRecordCommandForDataRow
#End Region ' Export P3 Candidate Successors :WriteSuccessorTableToP3DbfConnection

#Region "Export P3 Candidate Resources :WriteResourceTableToP3DbfConnection"
   ''' <summary>
   ''' Write the resource table in the data set to the specified DBF table
   ''' </summary>
   ''' <param name="pCn"></param>
   ''' <param name="pFileName"></param>
   ''' <param name="pTable"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Private Function WriteResourceTableToP3DbfConnection(ByVal pCn As DbConnection, ByVal pFileName As String, ByVal pTable As DataTable, ByVal pTasks As colTasks) As Boolean
      ' Creates P3RES, then writes a direct-cost row for each task that has no assignments, before
      ' any assignment rows. It stops at the first write that fails.
      Try
         Dim sCreateCommandText As String
         sCreateCommandText = "CREATE TABLE " & pFileName & " ([ACT] TEXT(10), [RES] TEXT(8), [ACC] TEXT(12), [RCP] TEXT(5), [RUT] TEXT(4), [BQ] FLOAT, [BC] FLOAT)"
         Dim oCreateCommand As DbCommand = NewOleDbCommand(sCreateCommandText, pCn)
         oCreateCommand.ExecuteNonQuery()

         ''* Write a record for all activities without resource assignments
         ''*   and associate the account number for this activity
         For Each pTask As cTask In pTasks.TaskList
            ' Only a positive planned value is written for an unassigned task; a zero or negative
            ' value produces no row.
            If pTask.ResourceAssignments.Count = 0 Then
               If pTask.PlannedTaskValue > 0 Then

                  If Not WriteActivityDirectCostRecordCommandForDataRow(pCn, pFileName, pTask) Then
                     Return False
                  End If

               End If
            End If
         Next

         '*  Write each resource assignment to the resource DBF file
         For Each oDataRow As DataRow In pTable.Rows
            If Not WriteResourceRecordCommandForDataRow(pCn, pFileName, pTable, oDataRow, pTasks) Then
               Return False
            End If
         Next


         Return True

      Catch ex As Exception
         MsgBox("Error Creating P3 Resource DBF File: " & ex.Message)
         Return False
      End Try

   End Function ' WriteResourceTableToP3DbfConnection

   ''' <summary>
   ''' Writes one P3RES row for a task's own cost. RES, RCP and RUT are empty and BQ is 0, while BC
   ''' holds the task's planned value. The account is cut to 12 characters and the activity ID to
   ''' 10.
   ''' </summary>
   Private Function WriteActivityDirectCostRecordCommandForDataRow(ByVal pCn As DbConnection, _
                                                                   ByVal pFilename As String, _
                                                                   ByVal pTask As cTask) As Boolean
      Try
         Dim sInsertCommandText As String
         sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [RES], [ACC], [RCP], [RUT], [BQ], [BC]) VALUES ('"
         ' If replaces a Nothing ID or account with empty text before its length is checked.
         Dim sID As String = If(pTask.ActivityID, "")
         If sID.Length > 10 Then
            sID = Left(sID, 10)
         End If
         Dim sActAcc As String = If(pTask.AccountNumber, "")
         If sActAcc.Length > 12 Then
            sActAcc = Left(sActAcc, 12)
         End If

         sInsertCommandText = sInsertCommandText & sID.Replace("'", "''") & "', '" '(activity ID number) [ACTIVITY_ID_NUMBER, int], coded as string 10 with Alpha user ids, first field after external import file
         sInsertCommandText = sInsertCommandText & "', '" '(Res ID) [RESOURCE_ID, string 8]
         sInsertCommandText = sInsertCommandText & sActAcc.Replace("'", "''") & "', '" ' (A/C, account code) [COST_ACCOUNT_ID, string 12]
         sInsertCommandText = sInsertCommandText & "', '" ' (RCP, resource calendar profile) [RES_CALENDAR_PROFILE_CODE, number 3]
         sInsertCommandText = sInsertCommandText & "', '" ' (RUT, rate units type {DAY, HR, LF, SF, CY, SY, MON}) [RATE_UNITS_TYPE, string 4]
         sInsertCommandText = sInsertCommandText & "0', '" ' (BQ) [BUDGETED_UNITS_QYTY, float 22-1]
         ' The cost is written in the current culture's number format.
         sInsertCommandText = sInsertCommandText & CType(pTask.PlannedTaskValue, String) & "')" '(BC budget cost) [BUDGETED_COST, float 22-1]

         Dim oInsertCommand As DbCommand = NewOleDbCommand(sInsertCommandText, pCn)
         oInsertCommand.ExecuteNonQuery()

         Return True

      Catch ex As Exception
         MsgBox("Error Writing Resource Record: " & ex.Message)
         Return False
      End Try

   End Function


   ''' <summary>
   ''' Only rows whose AssignmentType is "Activity" are written; any other row returns True without
   ''' writing. The task's own direct cost, if not 0, is written ahead of its first assignment.
   ''' </summary>
   Private Function WriteResourceRecordCommandForDataRow(ByVal pCn As DbConnection, _
                                                         ByVal pFilename As String, _
                                                         ByVal pTable As DataTable, _
                                                         ByVal pRow As DataRow, _
                                                         ByVal pTasks As colTasks) As Boolean
      ' Each row becomes one P3RES record. ACT comes from the activity ID or task ID, RES is cut
      ' to 8, ACC to 12 and RUT to 4, and RCP is left empty. BQ is scaled from the assignment
      ' quantity by the unit table, and BC comes from PlannedValue.
      Try
         Dim oColumn As DataColumn
         Dim sValue As String


         oColumn = pTable.Columns("AssignmentType")
         sValue = CType(pRow.Item(oColumn.ColumnName), String)

         If sValue = "Activity" Then

            Dim sInsertCommandText As String
            sInsertCommandText = "INSERT INTO  [" & pFilename & "] ([ACT], [RES], [ACC], [RCP], [RUT], [BQ], [BC]) VALUES ('"
            Dim lTaskID As Long
            Dim sActivityID As String

            oColumn = pTable.Columns("TaskID")
            lTaskID = pRow.Item(oColumn.ColumnName)

            oColumn = pTable.Columns("ActivityID")
            sActivityID = pRow.Item(oColumn.ColumnName).ToString
            If sActivityID = "" Then
               ' The Long task ID is converted to its decimal text here when the row has no
               ' activity ID.
               sActivityID = lTaskID
            End If
            If sActivityID.Length > 10 Then
               sActivityID = Left(sActivityID, 10)
            End If

            sInsertCommandText = sInsertCommandText & sActivityID.Replace("'", "''") & "', '"

            Dim oTask As cTask = pTasks.Item(lTaskID)
            If Not oTask Is Nothing Then
               ' First scans the whole table for the earliest Activity row with this TaskID and
               ' compares it with this row by reference. Only one row per task passes, so the
               ' direct cost is written once even for a task with several assignments.
               If Not oTask.PlannedTaskValue = 0 AndAlso pTable.Rows.Cast(Of DataRow)().First(Function(r) CStr(r("AssignmentType")) = "Activity" AndAlso CLng(r("TaskID")) = lTaskID) Is pRow Then
                  WriteActivityDirectCostRecordCommandForDataRow(pCn, pFilename, oTask)

               End If
            End If

            Dim sResourceName As String
            oColumn = pTable.Columns("ResName")
            ' ResName, AccountNumber and ResQuantityUnits are assigned straight to Strings, so a
            ' null in any of them throws and fails the export.
            sResourceName = pRow.Item(oColumn.ColumnName)

            If sResourceName.Length > 8 Then
               sResourceName = Left(sResourceName, 8)
            End If

            sInsertCommandText = sInsertCommandText & sResourceName.Replace("'", "''") & "', '"

            oColumn = pTable.Columns("AccountNumber")
            Dim sAccountNumber As String = pRow.Item(oColumn.ColumnName)
            If sAccountNumber.Length > 12 Then
               sAccountNumber = Left(sAccountNumber, 12)
            End If

            sInsertCommandText = sInsertCommandText & sAccountNumber.Replace("'", "''") & "', '"

            '* Resource Calendar is not considered.
            sInsertCommandText = sInsertCommandText & "', '"

            oColumn = pTable.Columns("ResQuantityUnits")
            Dim sResourceQuantityUnits As String = pRow.Item(oColumn.ColumnName)

            If sResourceQuantityUnits.Length > 4 Then
               sResourceQuantityUnits = Left(sResourceQuantityUnits, 4)
            End If

            sInsertCommandText = sInsertCommandText & sResourceQuantityUnits.Replace("'", "''") & "', '"

            '**   resources will have to have calendars setup in hours per day
            oColumn = pTable.Columns("DaysAssigned")
            ' iTaskDays holds the days assigned times conWorkHoursPerDay, the hour count used for
            ' hour units and unknown units.
            Dim iDaysAssigned As Integer = CType(pRow.Item(oColumn.ColumnName), Integer)
            Dim iTaskDays As Integer = iDaysAssigned * conWorkHoursPerDay

            '* The value will be in hours or days depending on units
            oColumn = pTable.Columns("AssignQuantity")
            Dim fResourceAssignmentValue As Single = CType(pRow.Item(oColumn.ColumnName), Single)
            Dim fResourceQuantityValue As Single
            ' BQ is AssignQuantity times the quantity for the units, using the same unit groups as
            ' the import. With units DAY, 5 days assigned and quantity 2, BQ is 10. Each, length,
            ' area and volume units use a factor of 1, so BQ equals the quantity.
            Select Case sResourceQuantityUnits.ToUpper.Trim
               Case "" : fResourceQuantityValue = iTaskDays
               Case "D", "DA", "DAY" : fResourceQuantityValue = iDaysAssigned
               Case "H", "HR", "HR.", "HRS", "HOUR" : fResourceQuantityValue = iTaskDays
               Case "E", "EA", "EACH", "ECH" : fResourceQuantityValue = 1
               ' Week and month units divide the assigned time in minutes by the week and month
               ' constants, as the import does.
               Case "W", "WK", "WKS", "WEEK" : fResourceQuantityValue = iDaysAssigned * conWorkMinutesPerDay / conWorkMinutesPerWeek5d
               Case "M", "MTH", "MONT", "MNTH", "MON" : fResourceQuantityValue = iDaysAssigned * conWorkMinutesPerDay / conWorkMinutesPerMonth
               Case "CLF", "LF", "F", "FT", "FEET" : fResourceQuantityValue = 1
               Case "SQFT", "SF" : fResourceQuantityValue = 1
               Case "CY", "YD", "YARD" : fResourceQuantityValue = 1
               Case "CUYD", "SY", "SQYD" : fResourceQuantityValue = 1
               Case Else : fResourceQuantityValue = iTaskDays

            End Select

            Dim fTotalAssignmentValue As Single
            fTotalAssignmentValue = fResourceQuantityValue * fResourceAssignmentValue
            sValue = CType(fTotalAssignmentValue, String)
            sInsertCommandText = sInsertCommandText & sValue & "', '"

            oColumn = pTable.Columns("PlannedValue")
            ' PlannedValue goes to BC as a Single, written as text in the current culture.
            Dim fBudgetCost As Single = CType(pRow.Item(oColumn.ColumnName), Single)
            sValue = CType(fBudgetCost, String)
            sInsertCommandText = sInsertCommandText & sValue & "')"

            Dim oInsertCommand As DbCommand = NewOleDbCommand(sInsertCommandText, pCn)
            oInsertCommand.ExecuteNonQuery()

         End If

         Return True

      Catch ex As Exception
         MsgBox("Error Writing Resource Record: " & ex.Message, MsgBoxStyle.OkOnly)
         Return False
      End Try


   End Function ' WriteResourceRecordCommandForDataRow
#End Region ' Export P3 Candidate Resources :WriteResourceTableToP3DbfConnection

#End Region ' Export DS to Primavera P3 Candidate format DBF file

#Region "Export DS to Primavera P3 DBF file"

#Region "Export to P3 DBF file :GetP3DbfActivityFilePath"
   ''' <summary>
   ''' Picks the starting folder from the last activity location, then the last project path, then
   ''' the default project path. When the default is empty, it is built from the Documents folder
   ''' and the default directory name. On OK the chosen file's name and folder are saved, and the
   ''' successor, resource and cost dialogs are pointed at the same folder. Cancel returns Nothing.
   ''' </summary>
   Public Function GetP3DbfActivityFilePath(ByVal pOpenFileDialog As OpenFileDialog) As FileInfo

      Dim oSettings As My.MySettings = My.Settings

      Dim sFolder As String
      If Not oSettings.P3ActivitiesLastDbfFileLocation = "" Then
         sFolder = oSettings.P3ActivitiesLastDbfFileLocation
      ElseIf Not oSettings.DalreLiaProjectLastFilePath = "" Then
         sFolder = oSettings.DalreLiaProjectLastFilePath
      ElseIf oSettings.DalreliaProjectDefaultPath = "" Then
         sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & oSettings.DalreliaProjectDefaultDirectory
         ' The new default is set in the in-memory settings only; it is saved only when the user
         ' confirms a file.
         oSettings.DalreliaProjectDefaultPath = sFolder
      Else
         sFolder = oSettings.DalreliaProjectDefaultPath
         ' The default folder also becomes the remembered activity location, which is likewise
         ' saved only on OK.
         oSettings.P3ActivitiesLastDbfFileLocation = sFolder
      End If

      Dim sFileName As String
      If Not oSettings.P3ActivitiesLastDbfFileName = "" Then
         sFileName = oSettings.P3ActivitiesLastDbfFileName
      Else
         sFileName = ""
      End If

      With pOpenFileDialog
         .Multiselect = False
         .InitialDirectory = sFolder
         .DefaultExt = sDalreliaDbfFileDefaultExtension
         .FileName = sFileName
         .Filter = sDalreliaDbfFileFilters
         .Title = "Select P3 DBF Activity Data File"
      End With

      Dim oDialogResult As System.Windows.Forms.DialogResult = pOpenFileDialog.ShowDialog()
      If oDialogResult = Windows.Forms.DialogResult.OK Then
         Dim oFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(pOpenFileDialog.FileName)
         oSettings.P3ActivitiesLastDbfFileName = oFileInfo.Name
         oSettings.P3ActivitiesLastDbfFileLocation = oFileInfo.DirectoryName

         ' The successor, resource and cost dialogs then open in the folder the activity file came
         ' from.
         oSettings.P3SuccessorsLastDbfFileLocation = oSettings.P3ActivitiesLastDbfFileLocation
         oSettings.P3ResourcesLastDbfFileLocation = oSettings.P3ActivitiesLastDbfFileLocation
         oSettings.P3CostsLastDbfFileLocation = oSettings.P3ActivitiesLastDbfFileLocation
         oSettings.Save()

         Return oFileInfo

      End If

      Return Nothing

   End Function ' GetP3DbfActivityFilePath
#End Region '' Export to P3 DBF file :GetP3DbfActivityFilePath

#Region "Delete existing Dbase (P3) Dbf Export Files"
   ''' <summary>
   ''' Deletes whichever of P3ACT, P3SUC and P3RES exist in P3ExportDirectory. A file that cannot be
   ''' deleted stops the rest, shows a message and returns False, and WriteDataSetToP3Dbf then
   ''' exports nothing.
   ''' </summary>
   Public Function DeleteExistingDbaseExportFiles() As Boolean
      Try

         Dim sActivitiesDbfFileName As String = My.Settings.P3ExportDirectory & "\P3ACT.dbf"
         If System.IO.File.Exists(sActivitiesDbfFileName) = True Then
            System.IO.File.Delete(sActivitiesDbfFileName)
         End If

         Dim sSuccessorsDbfFileName As String = My.Settings.P3ExportDirectory & "\P3SUC.dbf"
         If System.IO.File.Exists(sSuccessorsDbfFileName) = True Then
            System.IO.File.Delete(sSuccessorsDbfFileName)
         End If

         Dim sResourcesDbfFileName As String = My.Settings.P3ExportDirectory & "\P3RES.dbf"
         If System.IO.File.Exists(sResourcesDbfFileName) = True Then
            System.IO.File.Delete(sResourcesDbfFileName)
         End If

         Return True

      Catch ex As Exception
         MsgBox("Error Deleting File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkCancel)
         Return False
      End Try

   End Function ' DeleteExistingDbaseExportFiles
#End Region ' Delete any Existing P3 (Dbase) Dbf Files

#Region "Export to P3 DBF file :GetP3DbfSuccessorFilePath"
   ''' <summary>
   ''' Uses the same folder rules as the activity dialog but with the successor settings; on OK only
   ''' the successor name and location are saved.
   ''' </summary>
   Public Function GetP3DbfSuccessorFilePath(ByVal pOpenFileDialog As OpenFileDialog) As FileInfo


      Dim sFolder As String
      If Not My.Settings.P3SuccessorsLastDbfFileLocation = "" Then
         sFolder = My.Settings.P3SuccessorsLastDbfFileLocation
      ElseIf Not My.Settings.DalreLiaProjectLastFilePath = "" Then
         sFolder = My.Settings.DalreLiaProjectLastFilePath
      ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
         sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
         My.Settings.DalreliaProjectDefaultPath = sFolder
      Else
         sFolder = My.Settings.DalreliaProjectDefaultPath
         My.Settings.P3SuccessorsLastDbfFileLocation = sFolder
      End If

      Dim sFileName As String
      If Not My.Settings.P3SuccessorsLastDbfFileName = "" Then
         sFileName = My.Settings.P3SuccessorsLastDbfFileName
      Else
         sFileName = ""
      End If

      With pOpenFileDialog
         .Multiselect = False
         .InitialDirectory = sFolder
         .DefaultExt = sDalreliaDbfFileDefaultExtension
         .FileName = sFileName
         .Filter = sDalreliaDbfFileFilters
         .Title = "Select P3 DBF Successor Data File"
      End With

      Dim oDialogResult As DialogResult = pOpenFileDialog.ShowDialog()
      If oDialogResult = Windows.Forms.DialogResult.OK Then
         Dim oFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(pOpenFileDialog.FileName)
         My.Settings.P3SuccessorsLastDbfFileName = oFileInfo.Name
         My.Settings.P3SuccessorsLastDbfFileLocation = oFileInfo.DirectoryName
         My.Settings.Save()

         Return oFileInfo

      End If

      Return Nothing

   End Function ' GetP3DbfSuccessorFilePath
#End Region ' Export to P3 DBF file :GetP3DbfSuccessorFilePath

#Region "Export to P3 DBF file :GetP3DbfResourceFilePath"
   ''' <summary>
   ''' Uses the same folder rules as the activity dialog but with the resource settings; on OK only
   ''' the resource name and location are saved.
   ''' </summary>
   Public Function GetP3DbfResourceFilePath(ByVal pOpenFileDialog As OpenFileDialog) As FileInfo

      Dim sFolder As String
      If Not My.Settings.P3ResourcesLastDbfFileLocation = "" Then
         sFolder = My.Settings.P3ResourcesLastDbfFileLocation
      ElseIf Not My.Settings.DalreLiaProjectLastFilePath = "" Then
         sFolder = My.Settings.DalreLiaProjectLastFilePath
      ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
         sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
         My.Settings.DalreliaProjectDefaultPath = sFolder
      Else
         sFolder = My.Settings.DalreliaProjectDefaultPath
         My.Settings.P3ResourcesLastDbfFileLocation = sFolder
      End If

      Dim sFileName As String
      If Not My.Settings.P3ResourcesLastDbfFileName = "" Then
         sFileName = My.Settings.P3ResourcesLastDbfFileName
      Else
         sFileName = ""
      End If

      With pOpenFileDialog
         .Multiselect = False
         .InitialDirectory = sFolder
         .DefaultExt = sDalreliaDbfFileDefaultExtension
         .FileName = sFileName
         .Filter = sDalreliaDbfFileFilters
         .Title = "Select P3 Resource DBF Data File"
      End With

      Dim oDialogResult As DialogResult = pOpenFileDialog.ShowDialog
      If oDialogResult = Windows.Forms.DialogResult.OK Then

         Dim oFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(pOpenFileDialog.FileName)
         My.Settings.P3ResourcesLastDbfFileName = oFileInfo.Name
         My.Settings.P3ResourcesLastDbfFileLocation = oFileInfo.DirectoryName
         My.Settings.Save()

         Return oFileInfo

      End If

      Return Nothing

   End Function ' GetP3DbfResourceFilePath
#End Region ' Export to P3 DBF file Resources:GetP3DbfResourceFilePath

#Region "Export to P3 DBF file :GetP3DbfCostFilePath"
   ''' <summary>
   ''' Uses the same folder rules as the activity dialog but with the cost settings; on OK only the
   ''' cost name and location are saved.
   ''' </summary>
   Public Function GetP3DbfCostFilePath(ByVal pOpenFileDialog As OpenFileDialog) As FileInfo

      Dim sFolder As String
      If Not My.Settings.P3CostsLastDbfFileLocation = "" Then
         sFolder = My.Settings.P3CostsLastDbfFileLocation
      ElseIf Not My.Settings.DalreLiaProjectLastFilePath = "" Then
         sFolder = My.Settings.DalreLiaProjectLastFilePath
      ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
         sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
         My.Settings.DalreliaProjectDefaultPath = sFolder
      Else
         sFolder = My.Settings.DalreliaProjectDefaultPath
         My.Settings.P3CostsLastDbfFileLocation = sFolder
      End If

      Dim sFileName As String
      If Not My.Settings.P3CostsLastDbfFileName = "" Then
         sFileName = My.Settings.P3CostsLastDbfFileName
      Else
         sFileName = ""
      End If

      With pOpenFileDialog
         .Multiselect = False
         .InitialDirectory = sFolder
         .DefaultExt = sDalreliaDbfFileDefaultExtension
         .FileName = sFileName
         .Filter = sDalreliaDbfFileFilters
         .Title = "Select P3 Cost DBF Data File"
      End With

      Dim oDialogResult As DialogResult = pOpenFileDialog.ShowDialog
      If oDialogResult = Windows.Forms.DialogResult.OK Then

         Dim oFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(pOpenFileDialog.FileName)
         My.Settings.P3CostsLastDbfFileName = oFileInfo.Name
         My.Settings.P3CostsLastDbfFileLocation = oFileInfo.DirectoryName
         My.Settings.Save()

         Return oFileInfo

      End If

      Return Nothing

   End Function ' GetP3DbfCostFilePath
#End Region ' Export to P3 DBF file :GetP3DbfCostFilePath

#Region "Export to P3 candidate DBF file :GetP3DbfExportFolder"
   ''' <summary>
   ''' Lets the user choose the export folder, starting from the saved folder or from the default
   ''' project path. OK saves the choice as P3ExportDirectory and returns True; Cancel returns
   ''' False.
   ''' </summary>
   Public Function P3ExportDbfFolder() As Boolean
      Dim oFolderDialog As New FolderBrowserDialog
      Dim sFolder As String

      If Not My.Settings.P3ExportDirectory = "" Then
         sFolder = My.Settings.P3ExportDirectory
      Else
         ' The default path is built only when it is empty, and is then used either way.
         If My.Settings.DalreliaProjectDefaultPath = "" Then
            sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            My.Settings.DalreliaProjectDefaultPath = sFolder
         End If
         sFolder = My.Settings.DalreliaProjectDefaultPath
      End If

      ' A missing starting folder is created first. If it still does not exist, the dialog is not
      ' shown and False is returned.
      If Not My.Computer.FileSystem.DirectoryExists(sFolder) Then

         My.Computer.FileSystem.CreateDirectory(sFolder)

         If Not My.Computer.FileSystem.DirectoryExists(sFolder) Then
            MsgBox("Unable to Create Directory:" & vbCrLf & sFolder, MsgBoxStyle.Information)
            Return False
         End If

      End If

      oFolderDialog.SelectedPath = sFolder
      oFolderDialog.Description = "DBF Export Location:"
      Dim oReturn As Windows.Forms.DialogResult = oFolderDialog.ShowDialog

      If oReturn = System.Windows.Forms.DialogResult.OK Then
         My.Settings.P3ExportDirectory = oFolderDialog.SelectedPath
         My.Settings.Save()
         Return True
      Else
         Return False
      End If

   End Function
#End Region ' Export to P3 candidate DBF file :GetP3DbfExportFolder

#End Region ' Export DS to Primavera P3 DBF file

#End Region ' Export to other formats

End Module
