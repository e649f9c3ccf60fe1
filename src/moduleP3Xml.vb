''' <summary>
''' Imports a Primavera P3 XML export into a new project through a cP3ImportMap. The activities
''' file holds one Row element per activity, with no namespace, whose child elements the map names
''' (ACT, TITLE, OD, RD, ES, EF, AS, AF and the code columns). Relationships are Row records of
''' ACT, SUC, REL and LAG, in the activities file or a separate file; activity codes may come from a
''' separate codes file. Tasks are grouped into bands by the map's six group levels.
''' </summary>
Module moduleP3Xml
    ''' <summary>
    ''' Element name of one activity record in a P3 XML export.
    ''' </summary>
    Private Const P3XmlActivityRecordName As String = "Row"
    ''' <summary>
    ''' Imported tasks keyed by the trimmed P3 activity ID, which relationships and codes refer to.
    ''' Cleared at the start of each import.
    ''' </summary>
    Private mActivityIDs As New SortedList(Of String, cTask)

    ''' <summary>
    ''' Opens the activities file, creates a project spanning the activities' dates with 30 days
    ''' on each side, adds the activities, then their codes and relationships, and reports the
    ''' counts. Every failure ends in a message.
    ''' </summary>
    Public Sub OpenP3XMLFile(ByVal pFileName As String, ByVal pP3XmlMap As cP3ImportMap)
        Dim tXdoc As XDocument
        If System.IO.File.Exists(pFileName) = False Then
            MsgBox("Cannot Open File: " & pFileName, MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            tXdoc = XDocument.Load(pFileName)
            LoadP3ActivityRecords(tXdoc, pFileName, pP3XmlMap)
        Catch tEx As Exception
            MsgBox("Unable to Open P3 XML File:" & vbCr & pFileName & vbCr & tEx.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub LoadP3ActivityRecords(ByVal pXdoc As XDocument, ByVal pFileName As String, ByVal pP3XmlMap As cP3ImportMap)
        Dim tProjStart As Date = Date.MaxValue
        Dim tProjFinish As Date = Date.MinValue
        ' Relationship rows kept in the activities file carry a successor element and are left out.
        Dim tActivityRecords As New List(Of XElement)
        For Each tRec As XElement In pXdoc.Descendants(P3XmlActivityRecordName)
            If tRec.Element(pP3XmlMap.P3SuccessorActivityIDName) Is Nothing Then
                tActivityRecords.Add(tRec)
            End If
        Next
        If tActivityRecords.Count = 0 Then
            MsgBox("Cannot Create Project - Unable to read Activity Record in XML File", MsgBoxStyle.Critical)
            Exit Sub
        End If

        '+++++getting start/finish dates
        For Each tRec As XElement In tActivityRecords
            Dim tStart As Date = pP3XmlMap.P3XmlStartDate(tRec)
            Dim tFinish As Date = pP3XmlMap.P3XmlFinishDate(tRec)
            If tStart < tProjStart Then tProjStart = tStart
            If tFinish > tProjFinish Then tProjFinish = tFinish
        Next
        If tProjStart = Date.MaxValue Or tProjFinish = Date.MinValue Then
            MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" & vbCrLf & _
                   "Start:" & tProjStart & "  Finish:" & tProjFinish, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ofMain.CreateNewProject(tProjStart.AddDays(-30), tProjFinish.AddDays(30))
        mActivityIDs.Clear()
        If AddP3TaskRecordsWithImportMap(CasProj, tActivityRecords, pP3XmlMap) Then
            With pP3XmlMap
                If .P3CodeIncludeActivityCodes And .P3CodesXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                    Dim tCodeDoc As XDocument = XDocument.Load(.P3CodesLastXMLFilePath)
                    AddP3CodeRecordsWithImportMap(CasProj, tCodeDoc.Descendants(.P3CodeRecordName), pP3XmlMap)
                End If
                CasProj.Tasks.ResetActivityCodesAfterImport()
                If .P3SuccessorIncludeRelationships Then
                    Dim tSuccDoc As XDocument = pXdoc
                    If .P3SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                        tSuccDoc = XDocument.Load(.P3SuccessorsLastXMLFilePath)
                    End If
                    AddP3LinkRecordsWithImportMap(CasProj, tSuccDoc.Descendants(.P3SuccessorRecordName), pP3XmlMap)
                End If
            End With
        End If
        CasProj.ProjChart.DalreliaAllBands(True)
        CasProj.ResetProject()
        MsgBox("Imported Activities:" & Format(mActivityIDs.Count, "  #,##0") & vbCrLf & _
               "      Relationships:" & Format(CasProj.Relationships.Count, "  #,##0") & vbCrLf & _
               "     Activity Codes:" & Format(CasProj.ActivityCodes.Count, "  #,##0") & vbCrLf & _
               "      Bands Created:" & Format(CasProj.Bands.Count, "  #,##0"), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Adds one task per activity record in the band of its deepest non-empty group level, or the
    ''' first band when no level names one. A level's band is found or created by name and nested
    ''' under the band of the level above. Records without a start and a finish are skipped; one
    ''' missing date takes the other and the task becomes a milestone. Returns False after a
    ''' message if a record throws, which skips codes and relationships.
    ''' </summary>
    Private Function AddP3TaskRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                   ByVal pP3XmlMap As cP3ImportMap) As Boolean
        Dim tBands As colBands = pProject.Bands
        Dim tTasks As colTasks = pProject.Tasks
        Dim tProperties As cProperties = pProject.Properties
        Dim tRows As colChartRows = pProject.ProjChart.ChartRows
        Dim tTaskMinGap As Integer = My.Settings.DalreliaTasksDateMinGap
        Dim tResetTaskNametoDefaultLength As Boolean = My.Settings.DalreliaTasksNameResetToTaskLength
        sChangeSubBandErrorIgnore = False
        Try
            With pP3XmlMap
                For Each tRec As XElement In pXMLRecords
                    .P3XmlActivityRec = tRec

                    Dim tTaskBand As cBand = Nothing
                    Dim tGroupLevels() As DalreliaGeneral.eP3GroupItem = _
                        {.GroupLevel1, .GroupLevel2, .GroupLevel3, .GroupLevel4, .GroupLevel5, .GroupLevel6}
                    For Each tGroupLevel As DalreliaGeneral.eP3GroupItem In tGroupLevels
                        If tGroupLevel = DalreliaGeneral.eP3GroupItem.NotSelected Then Exit For
                        Dim tBandName As String = GetBandNameFromGroupLevel(tGroupLevel, pP3XmlMap)
                        If tBandName <> "" Then
                            Dim tLevelBand As cBand = GetOrCreateBandWithName(pProject, 0, tBandName, tBands, tProperties, tRows)
                            If tTaskBand IsNot Nothing AndAlso Not tLevelBand Is tTaskBand Then
                                tLevelBand.ChangeToSubBandofParentBand(tTaskBand)
                            End If
                            tTaskBand = tLevelBand
                        End If
                    Next
                    If tTaskBand Is Nothing Then tTaskBand = tBands.FirstBand

                    Dim tDateError As Boolean = False
                    Dim tSaveTask As Boolean = True
                    If .Start = Date.MaxValue Then
                        tDateError = True
                        If .Finish = Date.MinValue Then
                            tSaveTask = False
                        Else
                            .Start = .Finish
                        End If
                    ElseIf .Finish = Date.MinValue Then
                        tDateError = True
                        .Finish = .Start
                    End If

                    If tSaveTask Then
                        Dim tTaskNew As New cTask(pProject, 0, .P3ActivityDescription, .Start, .Finish, tProperties, "1")
                        If tDateError Then tTaskNew.Milestone = True
                        If .StartIsActualDate Then tTaskNew.ActualStart = .Start
                        If .FinishIsActualDate Then tTaskNew.ActualFinish = .Finish
                        ' Durations are read in the map's units and stored in work minutes. A
                        ' remaining equal to the original keeps the task's own duration.
                        If .RemainingDuration = 0 Then
                            tTaskNew.DurationRemainingMinutes = 0
                        ElseIf .RemainingDuration <> .OriginalDuration Then
                            Select Case .P3ActivityDurationUnits
                                Case DalreliaGeneral.eActivityDurationUnits.Days
                                    tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conWorkMinutesPerDay)
                                Case DalreliaGeneral.eActivityDurationUnits.Hours
                                    tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conMinutesPerHour)
                                Case DalreliaGeneral.eActivityDurationUnits.Minutes
                                    tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration)
                            End Select
                        End If
                        If .DalreliaActivityID <> "" Then
                            tTaskNew.ActivityID = Trim(.DalreliaActivityID)
                        Else
                            tTaskNew.ActivityID = Trim(.P3ActivityID)
                        End If
                        tTaskNew.gID = Guid.NewGuid
                        tTasks.Add(tTaskNew)
                        tTaskBand.AddTaskToBandAndRow(tTaskNew, tRows, False, tTaskMinGap, tResetTaskNametoDefaultLength)
                        SaveP3SearchCodes(pProject, tTaskNew, pP3XmlMap)
                        AddActivityID(Trim(.P3ActivityID), tTaskNew)
                    Else
                        Debug.Print("Date Problem")
                    End If
                Next
            End With
            tBands.ResetRootBandsSpanStartEnd()
            Return True
        Catch tEx As Exception
            MsgBox("Unable to Open P3 XML File:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The band name of one group level for the record last given to the map. Codes give
    ''' "code-value", or "code-Undefined" when the record has no value, as the P3 DBF import names
    ''' them.
    ''' </summary>
    Private Function GetBandNameFromGroupLevel(ByVal pGroupLevel As DalreliaGeneral.eP3GroupItem, ByVal pP3XmlMap As cP3ImportMap) As String
        With pP3XmlMap
            Select Case pGroupLevel
                Case DalreliaGeneral.eP3GroupItem.SubField1_Activity_ID
                    Return .ActivitySubField1.FieldValue
                Case DalreliaGeneral.eP3GroupItem.SubField2_Activity_ID
                    Return .ActivitySubField2.FieldValue
                Case DalreliaGeneral.eP3GroupItem.SubField3_Activity_ID
                    Return .ActivitySubField3.FieldValue
                Case DalreliaGeneral.eP3GroupItem.SubField4_Activity_ID
                    Return .ActivitySubField4.FieldValue
                Case DalreliaGeneral.eP3GroupItem.Activity_Description
                    Return Left(.P3ActivityDescription, .GroupDescriptionCharacters)
                Case DalreliaGeneral.eP3GroupItem.Code1
                    Return CodeBandName(.Code1Name, .Code1Value)
                Case DalreliaGeneral.eP3GroupItem.Code2
                    Return CodeBandName(.Code2Name, .Code2Value)
                Case DalreliaGeneral.eP3GroupItem.Code3
                    Return CodeBandName(.Code3Name, .Code3Value)
                Case DalreliaGeneral.eP3GroupItem.Code4
                    Return CodeBandName(.Code4Name, .Code4Value)
                Case DalreliaGeneral.eP3GroupItem.Code5
                    Return CodeBandName(.Code5Name, .Code5Value)
                Case DalreliaGeneral.eP3GroupItem.Code6
                    Return CodeBandName(.Code6Name, .Code6Value)
                Case Else
                    Return ""
            End Select
        End With
    End Function

    Private Function CodeBandName(ByVal pCodeName As String, ByVal pCodeValue As String) As String
        If pCodeName = "" Then Return ""
        If pCodeValue = "" Then Return pCodeName & "-Undefined"
        Return pCodeName & "-" & pCodeValue
    End Function

    ''' <summary>
    ''' The record's code values, read by the map from the code columns, become the task's search
    ''' codes.
    ''' </summary>
    Private Sub SaveP3SearchCodes(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pP3XmlMap As cP3ImportMap)
        With pP3XmlMap
            SaveP3SearchCode(.Code1Name, .Code1Value, "", pProject, pTask)
            SaveP3SearchCode(.Code2Name, .Code2Value, "", pProject, pTask)
            SaveP3SearchCode(.Code3Name, .Code3Value, "", pProject, pTask)
            SaveP3SearchCode(.Code4Name, .Code4Value, "", pProject, pTask)
            SaveP3SearchCode(.Code5Name, .Code5Value, "", pProject, pTask)
            SaveP3SearchCode(.Code6Name, .Code6Value, "", pProject, pTask)
        End With
    End Sub

    ''' <summary>
    ''' One search code exists per code and value, keyed "code:value" as the P3 DBF import keys
    ''' them; every task with that pair shares it. An empty code or value adds nothing.
    ''' </summary>
    Private Sub SaveP3SearchCode(ByVal pCode As String, ByVal pValue As String, ByVal pDescription As String, _
                                 ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        If pCode = "" Or pValue = "" Then Exit Sub
        Dim tCode As cActivitySearchCode = pProject.ActivityCodes.Item(pCode & ":" & pValue)
        If tCode Is Nothing Then
            If pDescription = "" Then pDescription = "P3 Search Code: " & pCode
            tCode = New cActivitySearchCode(pProject, pCode, pValue, pDescription)
            tCode = pProject.ActivityCodes.Add(tCode, True)
        End If
        pTask.AddTaskSearchCode(tCode)
    End Sub

    ''' <summary>
    ''' Code records of a separate codes file: each names an activity, a code, its value and a
    ''' description. Records whose activity was not imported are skipped.
    ''' </summary>
    Private Sub AddP3CodeRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                              ByVal pP3XmlMap As cP3ImportMap)
        With pP3XmlMap
            For Each tRec As XElement In pXMLRecords
                Dim tTask As cTask = Nothing
                If mActivityIDs.TryGetValue(Trim(tRec.Element(.P3CodeActivityIDName)?.Value), tTask) Then
                    SaveP3SearchCode(tRec.Element(.P3CodeActivityCodeName)?.Value, _
                                     tRec.Element(.P3CodeActivityCodeValueName)?.Value, _
                                     tRec.Element(.P3CodeActivityCodeDescriptionName)?.Value, pProject, tTask)
                Else
                    Debug.Print("Cannot Find Code Activity")
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Relationship records: predecessor and successor by P3 activity ID, REL as FS, SS, FF or SF
    ''' and LAG in the P3LinkLagDurationUnits setting (0 days, 1 hours, 2 minutes), taken to whole
    ''' days and stored in work minutes as the P3 DBF import does. Records without a successor
    ''' element are not relationships and are passed over; a record whose activities were not
    ''' imported or whose type is unknown is reported in the debug output and skipped.
    ''' </summary>
    Private Sub AddP3LinkRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                              ByVal pP3XmlMap As cP3ImportMap)
        Dim tCopiedLinksList As New cCopiedLinksList
        With pP3XmlMap
            For Each tRec As XElement In pXMLRecords
                Dim tSuccElement As XElement = tRec.Element(.P3SuccessorActivityIDName)
                If tSuccElement Is Nothing Then Continue For
                Dim tPredTask As cTask = Nothing
                Dim tSuccTask As cTask = Nothing
                Dim tPredID As String = Trim(tRec.Element(.P3SuccessorPredecessorActivityIDName)?.Value)
                Dim tSuccID As String = Trim(tSuccElement.Value)
                Dim tType As DalreliaGeneral.eRelationType = P3XmlLinkType(Trim(tRec.Element(.P3SuccessorRelationTypeName)?.Value))
                Dim tLag As Integer = 0
                Dim tLagElement As XElement = tRec.Element(.P3SuccessorRelationLagDaysName)
                If tLagElement IsNot Nothing AndAlso IsNumeric(tLagElement.Value) Then tLag = CInt(tLagElement.Value)
                Select Case My.Settings.P3LinkLagDurationUnits
                    Case 1
                        tLag = tLag / conWorkHoursPerDay
                    Case 2
                        tLag = tLag / conWorkMinutesPerDay
                End Select
                If tType = DalreliaGeneral.eRelationType.LinkTypeError Then
                    Debug.Print("Invalid Link Type for ACT:" & tPredID & " SUC:" & tSuccID)
                ElseIf mActivityIDs.TryGetValue(tPredID, tPredTask) And mActivityIDs.TryGetValue(tSuccID, tSuccTask) Then
                    tCopiedLinksList.Add("0", tPredTask.ID, tSuccTask.ID, tType, tLag * conWorkMinutesPerDay)
                Else
                    Debug.Print("Cannot Find ACT:" & tPredID & " or SUC:" & tSuccID)
                End If
            Next
        End With
        Dim tRelations As colRelationships = pProject.Tasks.AddRelationshipsCheckLinkIntegrity(tCopiedLinksList)
        If Not (tRelations Is Nothing) Then
            If (tRelations.Count > 0) Then
                Dim tfrmLinks As New frmTableLinks(pProject, tRelations)
                tfrmLinks.Text = "Circular Relationships Found:"
                tfrmLinks.Show()
            End If
        End If
    End Sub

    Private Function P3XmlLinkType(ByVal pLinkType As String) As DalreliaGeneral.eRelationType
        Select Case UCase(pLinkType)
            Case "FS"
                Return DalreliaGeneral.eRelationType.FinishToStart
            Case "SS"
                Return DalreliaGeneral.eRelationType.StartToStart
            Case "SF"
                Return DalreliaGeneral.eRelationType.StartToFinish
            Case "FF"
                Return DalreliaGeneral.eRelationType.FinishToFinish
            Case Else
                Return DalreliaGeneral.eRelationType.LinkTypeError
        End Select
    End Function

    ''' <summary>
    ''' Registers a task under its P3 activity ID. A blank or repeated ID is reported and the task
    ''' stays out of the list, so relationships and codes cannot reach it.
    ''' </summary>
    Private Sub AddActivityID(ByVal pP3ActivityID As String, ByVal pTask As cTask)
        If pP3ActivityID = "" Then
            MsgBox("Invalid Activity ID for DalreLia ID:" & pTask.ID, MsgBoxStyle.Critical)
        ElseIf mActivityIDs.ContainsKey(pP3ActivityID) Then
            MsgBox("Duplicate Activity ID:" & pP3ActivityID, MsgBoxStyle.Critical)
        Else
            mActivityIDs.Add(pP3ActivityID, pTask)
        End If
    End Sub

End Module
