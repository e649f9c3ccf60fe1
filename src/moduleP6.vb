''' <summary>
''' Reads a schedule export in either of two XML schemas, told apart only by the namespace each
''' lookup uses, and builds a new chart project from it. Each routine comes as a pair of overloads,
''' one for the v2 map type and one for the v7 map type. The public Open routines load the file and
''' choose one of two paths. The WBS path takes dates and holidays from the Project element, makes
''' one band per WBS element and files each activity under its WBS band. The activity path derives
''' the span from the activities and builds bands from up to six group levels. Both create tasks
''' before codes and relationships, registering each task in mActivityIDs, which is cleared per
''' import, gates the code and link steps and feeds the summary counts.
''' </summary>
Module moduleP6
    ''' <summary>
    ''' Every element name in the cP6v2ImportMap overloads is built on this namespace. Elements in
    ''' any other namespace, or in none, are simply not found, so a file of the other schema gives
    ''' empty queries and the not-found messages rather than an exception.
    ''' </summary>
    Private P6v2ns As XNamespace = "http://schemas.primavera.com/2008/API/6.2/prmbo"
    ''' <summary>
    ''' Counterpart for the cP6v7ImportMap overloads. Besides the namespace, the v7 WBS path expects
    ''' APIBusinessObjects rather than BusinessObjects as the root element. A few lookups build the
    ''' same namespace inline with XName.Get, so the two must stay identical.
    ''' </summary>
    Private P6v7ns As XNamespace = "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"
    ''' <summary>
    ''' Tasks created by the current import, keyed by their trimmed activity ID and kept in key
    ''' order. Only AddActivityID adds to it, and each load path clears it just after creating the
    ''' project. After task creation its count decides whether codes and relationships are read at
    ''' all, and it supplies the activity count in the final message. As a SortedList it holds each
    ''' key once.
    ''' </summary>
    Private mActivityIDs As New SortedList(Of String, cTask)
    ''' <summary>
    ''' Live view of the tasks above in activity ID order. SortedList.Values reflects later adds and
    ''' clears, so it never needs rebuilding.
    ''' </summary>
    Private mActivityIDList As IList(Of cTask) = mActivityIDs.Values
    ''' <summary>
    ''' Name-keyed band list with the same sorted, one-entry-per-key rules. The open routines clear
    ''' the moduleP3Dbf list of the same name, not this one.
    ''' </summary>
    Private mBandNames As New SortedList(Of String, cBand)
    ''' <summary>
    ''' Live view of the bands above in name order, following the list as it changes.
    ''' </summary>
    Private mBandNameList As IList(Of cBand) = mBandNames.Values


    '++++ P6 Band Functions
    '++++ no band record for field column
    Private Function AddP6BandRecordsFromWBS(ByVal pProject As cDalreliaProject, ByVal pWBSRecords As IEnumerable(Of XElement), _
                                             ByVal pP6XmlMap As cP6v2ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: create the bands for the WBS records
        'Inputs:  
        'Outputs: Function returns True if successful, otherwise false
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        ' Turns each WBS element into a band. The map is pointed at the record, the band with that
        ' WBS id is found or created, and the band's Wbs fields are overwritten from the record.
        ' Parents are linked only after all records are read, so a child that appears before its
        ' parent still gets linked. Returns False after a message if any step throws, and bands
        ' made before the failure stay in the project.
        Dim tCurrentBand As cBand = Nothing
        Dim tLevel1Band As cBand = Nothing
        Dim tLevel2Band As cBand = Nothing
        Dim tLevel3Band As cBand = Nothing
        Dim tLevel4Band As cBand = Nothing
        Dim tLevel5Band As cBand = Nothing
        Dim tLevel6Band As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows
        Dim tBandOfLastTask As cBand = Nothing
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tWBSName As String
        Dim tWbsBand As cBand

        Try
            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            tWbsBand = Nothing
            ' Shared flag cleared at the start of every band and task pass in this module, so a
            ' value left by an earlier import does not carry into this one.
            sChangeSubBandErrorIgnore = False


            '++++++cycle through WBS records creating bands as needed
            With pP6XmlMap
                ' Records are handled in document order. Each one either reuses the band already
                ' holding its WBS id or creates a new one, so a file may repeat a WBS element
                ' without duplicating bands.
                For Each tRec As XElement In pWBSRecords
                    ' The map's Wbs properties are read below with no record argument, so they
                    ' reflect whichever record was assigned last. This assignment must therefore
                    ' come before every .Wbs read in the loop.
                    .P6XmlWbsRec = tRec
                    ' An empty WbsName only affects the name given to a newly created band. The
                    ' band's WbsName field below still receives the empty text.
                    If Not (.WbsName = "") Then
                        tWBSName = .WbsName
                    Else
                        tWBSName = "New Band"
                    End If
                    ' Returns Nothing for WbsId 0, the existing band when one already carries this
                    ' id, or a new band otherwise. A new band's parent is not set here.
                    tCurrentBand = GetBandFromWbsID(.WbsId, tWBSName, pProject, tBands, tProperties, tRows)

                    ' A record with WbsId 0 has no band of its own. Its Wbs fields then land on
                    ' the first band, and each later record with id 0 overwrites what the previous
                    ' one wrote there.
                    If tCurrentBand Is Nothing Then
                        tCurrentBand = tBands.FirstBand
                    End If

                    ' These fields are overwritten even on a reused band. When two records share a
                    ' WbsId, the later record's name, GUID, OBS id, parent id and sequence number
                    ' are the ones that remain.
                    tCurrentBand.WbsId = .WbsId
                    tCurrentBand.WbsName = .WbsName
                    tCurrentBand.WbsGUID = .WbsGuid
                    tCurrentBand.WbsObsId = .WbsObsId
                    tCurrentBand.WbsParentWbsId = .WbsParentId
                    tCurrentBand.WbsSequenceNumber = .WbsSequenceNumber
                Next
                ' Parent links are rebuilt from the WbsParentWbsId values only after every record
                ' has been seen, so a child listed before its parent is still placed under it.
                ' Running this inside the loop would leave such children unlinked.
                tBands.ResetBandParentsFromWbsId()
            End With
            Return True
        Catch tEx As Exception
            ' Any exception from the band lookups or the map properties ends the pass here. Bands
            ' created before the failure stay, their parents are not rebuilt, and the caller skips
            ' task import because False is returned.
            MsgBox("Unable to read P6 WBS Records:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    Private Function AddP6BandRecordsFromWBS(ByVal pProject As cDalreliaProject, ByVal pWBSRecords As IEnumerable(Of XElement), _
                                             ByVal pP6XmlMap As cP6v7ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: create the bands for the WBS records
        'Inputs:  
        'Outputs: Function returns True if successful, otherwise false
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        ' Same flow as the cP6v2ImportMap overload above. Only the map type differs, and the v7
        ' map supplies the record values.
        Dim tCurrentBand As cBand = Nothing
        Dim tLevel1Band As cBand = Nothing
        Dim tLevel2Band As cBand = Nothing
        Dim tLevel3Band As cBand = Nothing
        Dim tLevel4Band As cBand = Nothing
        Dim tLevel5Band As cBand = Nothing
        Dim tLevel6Band As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows
        Dim tBandOfLastTask As cBand = Nothing
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tWBSName As String
        Dim tWbsBand As cBand

        Try
            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            tWbsBand = Nothing
            sChangeSubBandErrorIgnore = False


            '++++++cycle through WBS records creating bands as needed
            With pP6XmlMap
                For Each tRec As XElement In pWBSRecords
                    ' Setting the record first is required here too, because the Wbs reads that
                    ' follow depend on it.
                    .P6XmlWbsRec = tRec
                    If Not (.WbsName = "") Then
                        tWBSName = .WbsName
                    Else
                        tWBSName = "New Band"
                    End If
                    ' WbsId 0 yields Nothing, and the record then falls back to the first band, as
                    ' in the v2 overload.
                    tCurrentBand = GetBandFromWbsID(.WbsId, tWBSName, pProject, tBands, tProperties, tRows)

                    If tCurrentBand Is Nothing Then
                        ' The first band collects the Wbs fields of every record without an id,
                        ' with the last such record winning.
                        tCurrentBand = tBands.FirstBand
                    End If

                    tCurrentBand.WbsId = .WbsId
                    tCurrentBand.WbsName = .WbsName
                    tCurrentBand.WbsGUID = .WbsGuid
                    tCurrentBand.WbsObsId = .WbsObsId
                    tCurrentBand.WbsParentWbsId = .WbsParentId
                    tCurrentBand.WbsSequenceNumber = .WbsSequenceNumber
                Next
                ' Runs once after all records, so forward references to parents resolve.
                tBands.ResetBandParentsFromWbsId()
            End With
            Return True
        Catch tEx As Exception
            ' On failure the bands made so far stay, and the False result stops the caller's task
            ' import.
            MsgBox("Unable to read P6 WBS Records:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads activity codes and relationships after the WBS path has created tasks, and does
    ''' nothing when mActivityIDs is empty. With codes enabled and kept in a separate file,
    ''' relationships are read first and codes second. With codes embedded, codes come first from
    ''' each ActivityCodeType element, then relationships. With codes disabled, only relationships
    ''' are read. Every add call targets CasProj rather than pProject; the WBS path passes CasProj,
    ''' so both refer to the same project there.
    ''' </summary>
    Private Sub AddP6SuccessorRecords(ByVal pProject As cDalreliaProject, ByVal pFileName As String, _
                                      ByVal pXdoc As XDocument, ByVal pP6XmlMap As cP6v2ImportMap)
        '****************************************************************************************************************************
        'Purpose: add the activity codes and relationships
        'Inputs:  
        'Outputs: 
        '****************************************************************************************************************************

        '++++see if files should be opened
        Dim tIsSuccessorFile As Boolean = False
        Dim tIsCodeFile As Boolean = False
        Dim tIsLinkFileAndUsingEmbeddedLinks As Boolean = False

        If pFileName = pP6XmlMap.P6SuccessorsLastXMLFilePath Then tIsSuccessorFile = True
        If pFileName = pP6XmlMap.P6CodesLastXMLFilePath Then tIsCodeFile = True

        '---relationship ids should be loaded now
        '+++++Open Codes file, add codes and create relationships
        If mActivityIDs.Count > 0 Then
            '+++++first check if should process codes and/or links
            If pP6XmlMap.P6CodeIncludeActivityCodes Then
                ' The separate-file branch loads P6CodesLastXMLFilePath even when that path equals
                ' pFileName, so the same file may be parsed a second time.
                If pP6XmlMap.P6CodesXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                    '++++get Code Records
                    Dim tXDoc As XDocument
                    Dim tCodeRecords As IEnumerable(Of XElement)
                    Dim tSuccRecords As IEnumerable(Of XElement)
                    If pP6XmlMap.P6SuccessorIncludeRelationships Then
                        '+++++get successor records
                        If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                            tIsLinkFileAndUsingEmbeddedLinks = True
                            tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                            ' Count enumerates the lazy Descendants query once, and the add
                            ' routine enumerates it again. Skipping empty results avoids an
                            ' AddRelationshipsCheckLinkIntegrity pass over an empty list.
                            If tSuccRecords.Count > 0 Then
                                ' The result is not acted on, since AddP6LinkRecordsWithImportMap
                                ' returns True even when it skipped records.
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        Else
                            Dim tXDocSucc As XDocument
                            ' XDocument.Load throws for a missing or malformed successor file.
                            ' Nothing here catches it, so the exception leaves the routine before
                            ' the codes below are read.
                            tXDocSucc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                            Dim tSuccRecs As IEnumerable(Of XElement)
                            ' The separate successor file is searched in the v2 namespace too, so
                            ' it must use the same schema as the activity file.
                            tSuccRecs = tXDocSucc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecs.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        End If
                    End If
                    '+++++load Code File
                    tXDoc = XDocument.Load(pP6XmlMap.P6CodesLastXMLFilePath)
                    ' In a separate code file, code records are taken from anywhere in the
                    ' document. The embedded branch below reads only those nested inside
                    ' ActivityCodeType elements.
                    tCodeRecords = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6CodeActivityCodeRecordName)

                    If tCodeRecords.Count > 0 Then
                        ' Returns True for every call. Records that throw are skipped inside it
                        ' without a message.
                        If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                            '++++done with Codes
                        Else
                            '++++never mind
                        End If
                    End If

                Else
                    '+++++codes are embedded in the same file
                    Dim tCodeRecords As IEnumerable(Of XElement)
                    Dim tSuccRecords As IEnumerable(Of XElement)
                    Dim tActivityCodeTypeName As String = "ActivityCodeType"
                    Dim tActivityCodeRecs As IEnumerable(Of XElement)
                    ' Each ActivityCodeType element is handled on its own, so
                    ' AddP6CodeRecordsWithImportMap runs once per code type that holds records. A
                    ' code record outside any ActivityCodeType element is not read in this branch.
                    tActivityCodeRecs = pXdoc.Descendants(P6v2ns + tActivityCodeTypeName)
                    For Each tRec As XElement In tActivityCodeRecs
                        '***get all activity codes of the code type
                        tCodeRecords = tRec.Descendants(P6v2ns + pP6XmlMap.P6CodeActivityCodeRecordName)
                        If tCodeRecords.Count > 0 Then
                            If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                '++++done with Codes
                            Else
                                '++++never mind
                            End If
                        End If
                    Next
                    ' Here relationships follow codes, the reverse of the separate-file branch
                    ' above.
                    If pP6XmlMap.P6SuccessorIncludeRelationships Then
                        '+++++get successor records
                        If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                            tIsLinkFileAndUsingEmbeddedLinks = True
                            tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecords.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        Else
                            Dim tXDoc As XDocument
                            Dim tSuccRecs As IEnumerable(Of XElement)
                            ' A failed load of the successor file propagates from here after the
                            ' codes have already been added to the project.
                            tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                            tSuccRecs = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecs.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                '+++++codes not included
                Dim tSuccRecords As IEnumerable(Of XElement)
                ' With codes disabled, only relationships are read, and only when the map asks for
                ' them.
                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                    '+++++get successor records
                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                        Dim tXDoc As XDocument
                        Dim tSuccRecs As IEnumerable(Of XElement)
                        tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                        tSuccRecs = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                        If tSuccRecs.Count > 0 Then
                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                '++++done with successors
                            End If
                        End If
                    Else
                        tIsLinkFileAndUsingEmbeddedLinks = True
                        tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                        If tSuccRecords.Count > 0 Then
                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                '++++done with successors
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' v7 version of the routine above, with the same branch order and the same CasProj target.
    ''' Every element name is qualified with the v7 namespace, so the separate successor and code
    ''' files must also be in the v7 schema.
    ''' </summary>
    Private Sub AddP6SuccessorRecords(ByVal pProject As cDalreliaProject, ByVal pFileName As String, _
                                      ByVal pXdoc As XDocument, ByVal pP6XmlMap As cP6v7ImportMap)
        '****************************************************************************************************************************
        'Purpose: add the activity codes and relationships
        'Inputs:  
        'Outputs: 
        '****************************************************************************************************************************

        '++++see if files should be opened
        Dim tIsSuccessorFile As Boolean = False
        Dim tIsCodeFile As Boolean = False
        Dim tIsLinkFileAndUsingEmbeddedLinks As Boolean = False

        If pFileName = pP6XmlMap.P6SuccessorsLastXMLFilePath Then tIsSuccessorFile = True
        If pFileName = pP6XmlMap.P6CodesLastXMLFilePath Then tIsCodeFile = True

        '---relationship ids should be loaded now
        '+++++Open Codes file, add codes and create relationships
        If mActivityIDs.Count > 0 Then
            '+++++first check if should process codes and/or links
            If pP6XmlMap.P6CodeIncludeActivityCodes Then
                ' As in v2, a separate code file means relationships are loaded before codes.
                If pP6XmlMap.P6CodesXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                    '++++get Code Records
                    Dim tXDoc As XDocument
                    Dim tCodeRecords As IEnumerable(Of XElement)
                    Dim tSuccRecords As IEnumerable(Of XElement)
                    If pP6XmlMap.P6SuccessorIncludeRelationships Then
                        '+++++get successor records
                        If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                            tIsLinkFileAndUsingEmbeddedLinks = True
                            ' Embedded v7 relationships are taken from anywhere in the activity
                            ' document.
                            tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecords.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        Else
                            Dim tXDocSucc As XDocument
                            ' A load failure here escapes to the caller's handler with no codes
                            ' read.
                            tXDocSucc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                            Dim tSuccRecs As IEnumerable(Of XElement)
                            tSuccRecs = tXDocSucc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecs.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        End If
                    End If
                    '+++++load Code File
                    tXDoc = XDocument.Load(pP6XmlMap.P6CodesLastXMLFilePath)
                    ' Code records anywhere in the separate v7 file are read in one call.
                    tCodeRecords = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6CodeActivityCodeRecordName)

                    If tCodeRecords.Count > 0 Then
                        If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                            '++++done with Codes
                        Else
                            '++++never mind
                        End If
                    End If

                Else
                    '+++++codes are embedded in the same file
                    Dim tCodeRecords As IEnumerable(Of XElement)
                    Dim tSuccRecords As IEnumerable(Of XElement)
                    Dim tActivityCodeTypeName As String = "ActivityCodeType"
                    Dim tActivityCodeRecs As IEnumerable(Of XElement)
                    ' Only code records nested in a v7 ActivityCodeType element are read in this
                    ' branch, one call per type.
                    tActivityCodeRecs = pXdoc.Descendants(P6v7ns + tActivityCodeTypeName)
                    For Each tRec As XElement In tActivityCodeRecs
                        '***get all activity codes of the code type
                        tCodeRecords = tRec.Descendants(P6v7ns + pP6XmlMap.P6CodeActivityCodeRecordName)
                        If tCodeRecords.Count > 0 Then
                            If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                '++++done with Codes
                            Else
                                '++++never mind
                            End If
                        End If
                    Next
                    ' Relationships follow the embedded codes in this branch.
                    If pP6XmlMap.P6SuccessorIncludeRelationships Then
                        '+++++get successor records
                        If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                            tIsLinkFileAndUsingEmbeddedLinks = True
                            tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecords.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        Else
                            Dim tXDoc As XDocument
                            Dim tSuccRecs As IEnumerable(Of XElement)
                            tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                            tSuccRecs = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                            If tSuccRecs.Count > 0 Then
                                If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                    '++++done with successors
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                '+++++codes not included
                Dim tSuccRecords As IEnumerable(Of XElement)
                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                    '+++++get successor records
                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                        Dim tXDoc As XDocument
                        Dim tSuccRecs As IEnumerable(Of XElement)
                        tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                        tSuccRecs = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                        If tSuccRecs.Count > 0 Then
                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                '++++done with successors
                            End If
                        End If
                    Else
                        tIsLinkFileAndUsingEmbeddedLinks = True
                        tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                        If tSuccRecords.Count > 0 Then
                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                '++++done with successors
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds one search code per code record that has a non-empty ObjectId, skipping any code whose
    ''' key is already in the project's ActivityCodes. Each record is handled inside its own Try
    ''' with an empty Catch, so a bad record is dropped silently and the function still returns
    ''' True.
    ''' </summary>
    Private Function AddP6CodeRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                   ByVal pP6XmlMap As cP6v2ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create a Codes for the project
        'Inputs:  XMLDoc record containing the user data
        'Outputs: 
        '****************************************************************************************************************************
        Dim tTasks As colTasks = pProject.Tasks
        Dim tDalreliaActivityCodes As colActivityCodes = pProject.ActivityCodes
        Dim tP6ActitityUID As Long
        Dim tP6ActivityCodeName As String
        Dim tP6ActivityCodeType As String
        Dim tP6ActivityCodeTypeID As String
        Dim tP6ActivityCodeValue As String
        Dim tLinkRec As XElement
        Dim tRec As XElement = Nothing
        Dim tSrchCode As cActivitySearchCode
        Dim tExistingSrchCode As cActivitySearchCode
        Dim tEx As Exception

        For Each tRec0 In pXMLRecords
            tRec = tRec0
            Try
                ' The VB Value extension on the Elements sequence gives the first match's text, or
                ' Nothing when there is none. Nothing compares equal to an empty string, so a
                ' record without ObjectId is skipped by the test below.
                tP6ActivityCodeValue = tRec.Elements(XName.Get("ObjectId", "http://schemas.primavera.com/2008/API/6.2/prmbo")).Value
                If Not (tP6ActivityCodeValue = "") Then

                    ' A numeric ObjectId becomes the code's ID, and anything else becomes 0. CInt
                    ' rounds a fraction, so 7.5 gives 8, and it throws beyond the Integer range,
                    ' which the empty Catch turns into a skipped record.
                    If IsNumeric(tP6ActivityCodeValue) Then
                        tP6ActitityUID = CInt(tP6ActivityCodeValue)
                    Else
                        tP6ActitityUID = 0
                    End If

                    ' Name, value and type id are each optional. A missing element gives an empty
                    ' string rather than an error.
                    tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6CodeActivityCodeDescriptionName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeName = tLinkRec.Value
                    Else
                        tP6ActivityCodeName = ""
                    End If
                    ' The value element replaces the ObjectId text held in the same variable,
                    ' which is no longer needed once the ID has been taken from it.
                    tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6CodeActivityCodeValueName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeValue = tLinkRec.Value
                    Else
                        tP6ActivityCodeValue = ""
                    End If
                    tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6CodeActivityTypeIDName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeTypeID = tLinkRec.Value
                    Else
                        tP6ActivityCodeTypeID = ""
                    End If

                    tSrchCode = Nothing
                    tExistingSrchCode = Nothing
                    ' The third argument joins type id and value with a colon: type id 12 and
                    ' value A1 give 12:A1, and a missing type id gives :A1. The same value under
                    ' two code types therefore yields two different texts.
                    tSrchCode = New cActivitySearchCode(pProject, tP6ActivityCodeValue, tP6ActivityCodeTypeID & ":" & tP6ActivityCodeValue, tP6ActivityCodeName)
                    tSrchCode.ID = CInt(tP6ActitityUID)
                    ' TryGetValue leaves tExistingSrchCode as Nothing when the key is absent.
                    ' Otherwise the new code is discarded, so for duplicate keys the first record
                    ' read wins.
                    tDalreliaActivityCodes.ActivityCodes.TryGetValue(tSrchCode.NameValue, tExistingSrchCode)
                    If tExistingSrchCode Is Nothing Then
                        tExistingSrchCode = tDalreliaActivityCodes.Add(tSrchCode)
                    End If

                End If

            Catch tEx
            End Try
            tRec = Nothing
        Next
        Return True
    End Function
    ''' <summary>
    ''' v7 twin of the routine above. ObjectId and the three mapped fields are read in the v7
    ''' namespace, with the same key format, first-wins rule and silent skipping.
    ''' </summary>
    Private Function AddP6CodeRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                   ByVal pP6XmlMap As cP6v7ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create a Codes for the project
        'Inputs:  XMLDoc record containing the user data
        'Outputs: 
        '****************************************************************************************************************************
        Dim tTasks As colTasks = pProject.Tasks
        Dim tDalreliaActivityCodes As colActivityCodes = pProject.ActivityCodes
        Dim tP6ActitityUID As Long
        Dim tP6ActivityCodeName As String
        Dim tP6ActivityCodeType As String
        Dim tP6ActivityCodeTypeID As String
        Dim tP6ActivityCodeValue As String
        Dim tLinkRec As XElement
        Dim tRec As XElement = Nothing
        Dim tSrchCode As cActivitySearchCode
        Dim tExistingSrchCode As cActivitySearchCode
        Dim tEx As Exception

        For Each tRec0 In pXMLRecords
            tRec = tRec0
            Try
                ' The inline namespace here must stay identical to P6v7ns, or every record would
                ' read as having no ObjectId and be skipped.
                tP6ActivityCodeValue = tRec.Elements(XName.Get("ObjectId", "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects")).Value
                If Not (tP6ActivityCodeValue = "") Then

                    If IsNumeric(tP6ActivityCodeValue) Then
                        ' As in v2, a fractional id is rounded and an id beyond the Integer range
                        ' throws, dropping the record.
                        tP6ActitityUID = CInt(tP6ActivityCodeValue)
                    Else
                        tP6ActitityUID = 0
                    End If

                    tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6CodeActivityCodeDescriptionName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeName = tLinkRec.Value
                    Else
                        tP6ActivityCodeName = ""
                    End If
                    tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6CodeActivityCodeValueName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeValue = tLinkRec.Value
                    Else
                        tP6ActivityCodeValue = ""
                    End If
                    tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6CodeActivityTypeIDName)
                    If Not (tLinkRec Is Nothing) Then
                        tP6ActivityCodeTypeID = tLinkRec.Value
                    Else
                        tP6ActivityCodeTypeID = ""
                    End If

                    tSrchCode = Nothing
                    tExistingSrchCode = Nothing
                    ' The key text is type id, colon, value, so codes from different types with
                    ' equal values stay distinct.
                    tSrchCode = New cActivitySearchCode(pProject, tP6ActivityCodeValue, tP6ActivityCodeTypeID & ":" & tP6ActivityCodeValue, tP6ActivityCodeName)
                    tSrchCode.ID = CInt(tP6ActitityUID)
                    ' An existing key keeps the code already stored, and this record's name and ID
                    ' are not applied to it.
                    tDalreliaActivityCodes.ActivityCodes.TryGetValue(tSrchCode.NameValue, tExistingSrchCode)
                    If tExistingSrchCode Is Nothing Then
                        tExistingSrchCode = tDalreliaActivityCodes.Add(tSrchCode)
                    End If

                End If

            Catch tEx
            End Try
            tRec = Nothing
        Next
        Return True
    End Function
    ''' <summary>
    ''' Builds the band name for one group level from the map's current activity record. Field
    ''' levels return the sub-field's FieldValue. Code levels join code name and value with a
    ''' hyphen: name Area and value North give Area-North, and two empty parts give a lone hyphen
    ''' that still makes a band. The description level keeps the first GroupDescriptionCharacters
    ''' characters, so 8 characters of Excavate trench give Excavate. Other levels return an empty
    ''' string, which the caller treats as no band for that level.
    ''' </summary>
    Private Function GetBandNameFromGroupLevel(ByVal pGroupLevel As DalreliaGeneral.eP6GroupItem, ByVal pP6XmlMap As cP6v2ImportMap, ByVal pRec As XElement) As String
        '****************************************************************************************************************************
        'Purpose: return the band name for the group level of the current activity
        'Inputs:  group level, import map
        'Outputs: band name
        '****************************************************************************************************************************
        With pP6XmlMap
            Select Case pGroupLevel
                Case DalreliaGeneral.eP6GroupItem.Field1
                    Return .ActivitySubField1.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field2
                    Return .ActivitySubField2.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field3
                    Return .ActivitySubField3.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field4
                    Return .ActivitySubField4.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Code1
                    Return .Code1Name & "-" & .Code1Value
                Case DalreliaGeneral.eP6GroupItem.Code2
                    Return .Code2Name & "-" & .Code2Value
                Case DalreliaGeneral.eP6GroupItem.Code3
                    Return .Code3Name & "-" & .Code3Value
                Case DalreliaGeneral.eP6GroupItem.Code4
                    Return .Code4Name & "-" & .Code4Value
                Case DalreliaGeneral.eP6GroupItem.Code5
                    Return .Code5Name & "-" & .Code5Value
                Case DalreliaGeneral.eP6GroupItem.Code6
                    Return .Code6Name & "-" & .Code6Value
                Case DalreliaGeneral.eP6GroupItem.ActivityDescription
                    Return Left(.P6ActivityDescription, .GroupDescriptionCharacters)
                Case Else
                    Return ""
            End Select
        End With
    End Function
    ''' <summary>
    ''' Same mapping for the v7 map. An empty result is what lets a level be skipped for a record,
    ''' and Code levels never return empty because of the hyphen.
    ''' </summary>
    Private Function GetBandNameFromGroupLevel(ByVal pGroupLevel As DalreliaGeneral.eP6GroupItem, ByVal pP6XmlMap As cP6v7ImportMap, ByVal pRec As XElement) As String
        '****************************************************************************************************************************
        'Purpose: return the band name for the group level of the current activity
        'Inputs:  group level, import map
        'Outputs: band name
        '****************************************************************************************************************************
        With pP6XmlMap
            Select Case pGroupLevel
                Case DalreliaGeneral.eP6GroupItem.Field1
                    Return .ActivitySubField1.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field2
                    Return .ActivitySubField2.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field3
                    Return .ActivitySubField3.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Field4
                    Return .ActivitySubField4.FieldValue
                Case DalreliaGeneral.eP6GroupItem.Code1
                    Return .Code1Name & "-" & .Code1Value
                Case DalreliaGeneral.eP6GroupItem.Code2
                    Return .Code2Name & "-" & .Code2Value
                Case DalreliaGeneral.eP6GroupItem.Code3
                    Return .Code3Name & "-" & .Code3Value
                Case DalreliaGeneral.eP6GroupItem.Code4
                    Return .Code4Name & "-" & .Code4Value
                Case DalreliaGeneral.eP6GroupItem.Code5
                    Return .Code5Name & "-" & .Code5Value
                Case DalreliaGeneral.eP6GroupItem.Code6
                    Return .Code6Name & "-" & .Code6Value
                Case DalreliaGeneral.eP6GroupItem.ActivityDescription
                    Return Left(.P6ActivityDescription, .GroupDescriptionCharacters)
                Case Else
                    Return ""
            End Select
        End With
    End Function
    ''' <summary>
    ''' Looks up or creates the band for one WBS id. Id 0 returns Nothing without touching the
    ''' bands, and callers then use the first band. An existing band is returned as it is, keeping
    ''' its current name even if pBandName differs; otherwise GetOrCreateBand makes a band named
    ''' pBandName. The new band gets no Wbs fields or parent here, because AddP6BandRecordsFromWBS
    ''' sets those afterwards.
    ''' </summary>
    Private Function GetBandFromWbsID(ByVal pWbsID As Long, ByVal pBandName As String, ByVal pProject As cDalreliaProject, ByVal pBands As colBands, _
                                      ByVal pProperties As cProperties, ByVal pRows As colChartRows) As cBand
        '****************************************************************************************************************************
        'Purpose: return the band associated with the passed WBS Id. Links to parent bands done later
        'Inputs:  
        'Outputs: 
        '****************************************************************************************************************************
        Dim tWbsBand As cBand = Nothing
        Dim tTestWBSBand As cBand
        If pWbsID = 0 Then
            Return tWbsBand
        End If

        ' ItemWithWbsID searches bands already in the project, including those made earlier in the
        ' same pass, so repeated ids reuse one band.
        tTestWBSBand = pBands.ItemWithWbsID(pWbsID)

        If Not (tTestWBSBand Is Nothing) Then
            '++++already exists
            tWbsBand = tTestWBSBand
        Else
            '++++create a new band
            tWbsBand = GetOrCreateBand(pProject, 0, pBandName, pBands, pProperties, pRows, True)
        End If

        Return tWbsBand
    End Function
    '++++XML P6v2 file
    ''' <summary>
    ''' open a P6v2 XML File
    ''' </summary>
    ''' <param name="pFileName"></param>
    ''' <param name="pP6XmlMap"></param>
    ''' <remarks></remarks>
    Public Sub OpenP6v2XMLFile(ByVal pFileName As String, ByVal pP6XmlMap As cP6v2ImportMap)
        ' Entry point for a v2 file. It checks that the file exists, parses it whole into memory,
        ' then hands it to the WBS path or the activity path according to UseWbsForActivityBands.
        ' Each path creates its own new project, so nothing is created when the file is missing or
        ' fails to parse.
        Dim tXdoc As XDocument
        ' The code-named bands are looked up per import through the P3 DBF import's list, which
        ' GetBandFromCodeName reads.
        moduleP3Dbf.mBandNames.Clear()
        ' File.Exists also returns False for an empty path or one the process cannot read, so
        ' those cases get the same message and no project is created.
        If System.IO.File.Exists(pFileName) = False Then
            MsgBox("Cannot Open File: " & pFileName, MsgBoxStyle.Information)
            Exit Sub
        End If

        '-----open XML File, load into XDocument, then find Activity Records
        Try
            '------open xdcoument
            tXdoc = XDocument.Load(pFileName)


            '---are using wbs
            If pP6XmlMap.UseWbsForActivityBands Then
                pP6XmlMap.UseWbsForActivityBands = True
                ' The WBS path takes project dates and holidays from the Project element and
                ' builds bands from WBS elements; it does not use the group levels.
                LoadP6v2WbsRecords(tXdoc, pFileName, pP6XmlMap)

            Else
                '--not useing wbs


                LoadP6v2ActivityRecords(tXdoc, pFileName, pP6XmlMap)

            End If

        Catch tEx As Exception
            ' This also catches exceptions that escape the load routines. Examples are a failed
            ' load of a separate successor or code file and an unconvertible lag.
            ' The import then stops partway, with the new project already created.
            MsgBox("Unable to Open P6 XML File:" & vbCr & pFileName & vbCr & tEx.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Open a P6v7 XML File
    ''' </summary>
    ''' <param name="pFileName"></param>
    ''' <param name="pP6XmlMap"></param>
    ''' <remarks></remarks>
    Public Sub OpenP6v7XMLFile(ByVal pFileName As String, ByVal pP6XmlMap As cP6v7ImportMap)
        ' v7 entry point with the same existence check, whole-file parse and path choice as
        ' OpenP6v2XMLFile.
        Dim tXdoc As XDocument
        ' The code-named bands are looked up per import through the P3 DBF import's list, which
        ' GetBandFromCodeName reads.
        moduleP3Dbf.mBandNames.Clear()
        If System.IO.File.Exists(pFileName) = False Then
            MsgBox("Cannot Open File: " & pFileName, MsgBoxStyle.Information)
            Exit Sub
        End If

        '-----open XML File, load into XDocument, then find Activity Records
        Try
            '------open xdoccument
            tXdoc = XDocument.Load(pFileName)


            '---are using wbs
            If pP6XmlMap.UseWbsForActivityBands Then
                pP6XmlMap.UseWbsForActivityBands = True
                ' v7 WBS path, which expects an APIBusinessObjects root.
                LoadP6v7WbsRecords(tXdoc, pFileName, pP6XmlMap)

            Else
                '--not useing wbs


                LoadP6v7ActivityRecords(tXdoc, pFileName, pP6XmlMap)

            End If

        Catch tEx As Exception
            ' As in the v2 routine, errors thrown by the v7 loaders stop the import here.
            MsgBox("Unable to Open P6 XML File:" & vbCr & pFileName & vbCr & tEx.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' WBS path for v2 files. It reads the Project element directly under the BusinessObjects root,
    ''' creates a new project spanning its planned start to its scheduled finish with 30 days added
    ''' on each side, applies holidays and project names, and clears mActivityIDs. Bands then come
    ''' from every WBS element, tasks from the activity records, and codes and relationships through
    ''' AddP6SuccessorRecords, each stage running only when the one before returned True. The chart
    ''' is reset and a summary with holiday and band counts is shown.
    ''' </summary>
    Private Sub LoadP6v2WbsRecords(ByVal pXdoc As XDocument, ByVal pFileName As String, ByVal pP6XmlMap As cP6v2ImportMap)
        '++++file is P6 WBS
        Dim tProjStart As DateTime = Date.MaxValue
        Dim tProjFinish As DateTime = Date.MinValue
        Dim tTypeSubFolder As String = "P6 WBS Exchange Files"
        '---project
        Dim tProjectNode As XElement
        Dim tProjectRec As XElement
        Dim tHolidayCount As Integer = 0
        Dim tProjectProperty As cProperties = Nothing
        Try
            ' Element looks only at direct children, so the Project element must sit directly
            ' under a BusinessObjects root in the v2 namespace. Anything else leaves the start at
            ' MaxValue and leads to the message after the Catch.
            tProjectNode = pXdoc.Element(P6v2ns + "BusinessObjects")

            If Not (tProjectNode Is Nothing) Then
                tProjectRec = tProjectNode.Element(P6v2ns + "Project")
                If Not (tProjectRec Is Nothing) Then
                    tProjStart = P6ProjectStartDate(tProjectRec, pP6XmlMap)
                    tProjFinish = P6ProjectEndDate(tProjectRec, pP6XmlMap)

                    '----Create Project
                    If (tProjStart <> Date.MaxValue) And (tProjFinish <> Date.MinValue) Then
                        ' The map's project properties read further down come from this record, so
                        ' it is set before they are used.
                        pP6XmlMap.P6XmlProjectRec = tProjectRec
                        Dim tHolidays As IEnumerable(Of XElement)
                        ' Holiday records are gathered from the whole document, not only from
                        ' under the Project element.
                        tHolidays = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6CalendarHolidayRecordName)
                        ' The margin is 30 days on each side: a scheduled finish on day F gives a
                        ' chart end on day F plus 30. Every later step in this routine works on
                        ' CasProj.
                        ofMain.CreateNewProject(tProjStart.AddDays(-30), tProjFinish.AddDays(30))

                        Dim tHolidayList As colHolidays = P6XMLFileHolidays(tHolidays, pP6XmlMap)
                        ' Only a file with at least one holiday changes the calendar: weekends are
                        ' hidden, the holidays are installed on the References calendar and
                        ' calendar days are recomputed. Without holidays tProjectProperty stays
                        ' Nothing, so the task-name sizing steps after the chart reset are skipped
                        ' as well.
                        If tHolidayList.Count > 0 Then
                            '+++++set hidden days
                            CasProj.ProjSpan.ChartHiddenDays.Saturday = True
                            CasProj.ProjSpan.ChartHiddenDays.Sunday = True
                            CasProj.ProjSpan.PropertiesCalendar.CalendarDaysDrawnPerMonth = 17
                            CasProj.ProjSpan.SetDefaultHolidaysForCalendar(eCalendarIndex.References, tHolidayList)
                            CasProj.ProjSpan.ResetCalendarHolidays()
                            CasProj.ProjSpan.UpdateCalendarDays(CasProj, Nothing)

                            tProjectProperty = CasProj.PropertiesCollection.Item(CLng(1))

                            If Not (tProjectProperty Is Nothing) Then
                                tProjectProperty.TaskNameDefault.AutoSize = True
                            Else
                                '++++never mind
                            End If
                            tHolidayCount = tHolidayList.Count
                        Else
                            '++++no holidays in file, never mind
                        End If
                        '++++save project info
                        With pP6XmlMap
                            If Not (.ProjectName = "") Then CasProj.Name = .ProjectName
                            ' An empty GUID leaves the new project's id alone and skips
                            ' SetActiveProject. Any other GUID is copied to the project, which is
                            ' then made active.
                            If Not (.ProjectGUID.ToString = Guid.Empty.ToString) Then
                                CasProj.gID = .ProjectGUID
                                ofMain.SetActiveProject(CasProj)
                            End If
                            ' A non-empty project WBS id becomes the name of the first band, which
                            ' is also where WBS records with id 0 store their fields.
                            If Not (.ProjectWbsID = "") Then CasProj.Bands.FirstBand.Name = .ProjectWbsID
                        End With

                        ' Cleared only after the project is created, so a file that fails earlier
                        ' leaves the list from the previous import untouched.
                        mActivityIDs.Clear()
                    Else
                        MsgBox("Invalid Project Start/Finish Dates", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If
        Catch tEx As Exception
            ' Every exception in the block above, whatever its source, shows this date-format
            ' message and exits. The project may already exist at that point.
            MsgBox("Invalid Project Date Formats", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Reached with the sentinel start when the root or the Project element is missing, because
        ' those cases pass every branch above without a message.
        If tProjStart = Date.MaxValue Then
            MsgBox("Cannot Create Project - Unable to read Project Record in XML File", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim tWBSRecords As IEnumerable(Of XElement)
        ' WBS elements are taken from anywhere in the document, in document order.
        tWBSRecords = pXdoc.Descendants(P6v2ns + "WBS")
        ' Without any WBS element, the else branch below reports a start/finish problem and exits,
        ' even though the dates were valid and the project already exists.
        If tWBSRecords.Count > 0 Then
            ' Each stage feeds the next: tasks need the WBS bands to be placed, and codes and
            ' relationships need the activity ids registered by task import. A False from bands or
            ' tasks skips the rest of the chain but not the chart reset below.
            If AddP6BandRecordsFromWBS(CasProj, tWBSRecords, pP6XmlMap) Then
                Dim tActivityRecords As IEnumerable(Of XElement)
                tActivityRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6ActivityRecordName)
                If tActivityRecords.Count > 0 Then
                    If AddP6TaskRecordsFromWBS(CasProj, tActivityRecords, pP6XmlMap) Then
                        AddP6SuccessorRecords(CasProj, pFileName, pXdoc, pP6XmlMap)
                        ' Runs only after codes and relationships, and only when task import
                        ' succeeded.
                        CasProj.Tasks.ResetActivityCodesAfterImport()
                    End If
                End If
            End If

            '++++ update Spans
            CasProj.ResetProject()
            ' This runs, together with ResetProject just above, whenever WBS records exist, even
            ' if a stage returned False. The activity path calls the two the other way round, with
            ' DalreliaAllBands(True) first.
            CasProj.ProjChart.DalreliaAllBands()

            If Not (tProjectProperty Is Nothing) Then
                ' Runs only when the holiday branch set up the property object. Text boxes are
                ' sized first, then AutoScale is switched on.
                CasProj.ProjChart.ResizeTaskNameTextBoxesUsingAutoSize()
                tProjectProperty.TaskNameDefault.AutoScale = True
            Else
                '++++never mind
            End If
            ' The activity count is the number of tasks registered in mActivityIDs. It can be
            ' smaller than the number of tasks created, since empty or repeated activity ids are
            ' not registered.
            MsgBox("Imported Activities:" & vbTab & vbTab & Format(mActivityIDs.Count, "#,##0") & vbCrLf & _
                   "Relationships:" & vbTab & vbTab & Format(CasProj.Relationships.Count, "#,##0") & vbCrLf & _
                   "Activity Codes:" & vbTab & vbTab & Format(CasProj.ActivityCodes.Count, "#,##0") & vbCrLf & _
                   "Holidays:" & vbTab & vbTab & vbTab & Format(tHolidayCount, "#,##0") & vbCrLf & _
                   "Bands Created:" & vbTab & vbTab & Format(CasProj.Bands.Count, "#,##0"), MsgBoxStyle.Information)
        Else
            MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" & vbCrLf & _
                   "Start:" & tProjStart & "  Finish:" & tProjFinish, MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' v7 WBS path. It differs from the v2 routine only in the namespace and in expecting
    ''' APIBusinessObjects as the root element, so a v7 file with a BusinessObjects root reports
    ''' that the Project record cannot be read.
    ''' </summary>
    Private Sub LoadP6v7WbsRecords(ByVal pXdoc As XDocument, ByVal pFileName As String, ByVal pP6XmlMap As cP6v7ImportMap)
        '++++file is P6 WBS
        Dim tProjStart As DateTime = Date.MaxValue
        Dim tProjFinish As DateTime = Date.MinValue
        Dim tTypeSubFolder As String = "P6 WBS Exchange Files"
        '---project
        Dim tProjectNode As XElement
        Dim tProjectRec As XElement
        Dim tHolidayCount As Integer = 0
        Dim tProjectProperty As cProperties = Nothing
        Try
            ' The root must be APIBusinessObjects in the v7 namespace, with Project as a direct
            ' child.
            tProjectNode = pXdoc.Element(P6v7ns + "APIBusinessObjects")

            If Not (tProjectNode Is Nothing) Then
                tProjectRec = tProjectNode.Element(P6v7ns + "Project")
                ' Project dates come from PlannedStartDate and ScheduledFinishDate, with the same
                ' sentinels as in v2.
                If Not (tProjectRec Is Nothing) Then
                    tProjStart = P6ProjectStartDate(tProjectRec, pP6XmlMap)
                    tProjFinish = P6ProjectEndDate(tProjectRec, pP6XmlMap)

                    '----Create Project
                    If (tProjStart <> Date.MaxValue) And (tProjFinish <> Date.MinValue) Then
                        pP6XmlMap.P6XmlProjectRec = tProjectRec
                        Dim tHolidays As IEnumerable(Of XElement)
                        tHolidays = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6CalendarHolidayRecordName)
                        ' The same 30-day margins are applied, and everything after this works on
                        ' CasProj.
                        ofMain.CreateNewProject(tProjStart.AddDays(-30), tProjFinish.AddDays(30))

                        Dim tHolidayList As colHolidays = P6XMLFileHolidays(tHolidays, pP6XmlMap)
                        ' As in v2, only a holiday list with entries changes weekends, calendars
                        ' and name sizing.
                        If tHolidayList.Count > 0 Then
                            '+++++set hidden days
                            CasProj.ProjSpan.ChartHiddenDays.Saturday = True
                            CasProj.ProjSpan.ChartHiddenDays.Sunday = True
                            CasProj.ProjSpan.PropertiesCalendar.CalendarDaysDrawnPerMonth = 17
                            CasProj.ProjSpan.SetDefaultHolidaysForCalendar(eCalendarIndex.References, tHolidayList)
                            CasProj.ProjSpan.ResetCalendarHolidays()
                            CasProj.ProjSpan.UpdateCalendarDays(CasProj, Nothing)

                            tProjectProperty = CasProj.PropertiesCollection.Item(CLng(1))

                            If Not (tProjectProperty Is Nothing) Then
                                tProjectProperty.TaskNameDefault.AutoSize = True
                            Else
                                '++++never mind
                            End If
                            tHolidayCount = tHolidayList.Count
                        Else
                            '++++no holidays in file, never mind
                        End If
                        '++++save project info
                        With pP6XmlMap
                            If Not (.ProjectName = "") Then CasProj.Name = .ProjectName
                            If Not (.ProjectGUID.ToString = Guid.Empty.ToString) Then
                                CasProj.gID = .ProjectGUID
                                ofMain.SetActiveProject(CasProj)
                            End If
                            If Not (.ProjectWbsID = "") Then CasProj.Bands.FirstBand.Name = .ProjectWbsID
                        End With

                        ' Cleared only once the project exists, just before bands and tasks are
                        ' built.
                        mActivityIDs.Clear()
                    Else
                        MsgBox("Invalid Project Start/Finish Dates", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If
        Catch tEx As Exception
            MsgBox("Invalid Project Date Formats", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' The sentinel start here means the root or the Project element was not found.
        If tProjStart = Date.MaxValue Then
            MsgBox("Cannot Create Project - Unable to read Project Record in XML File", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim tWBSRecords As IEnumerable(Of XElement)
        tWBSRecords = pXdoc.Descendants(P6v7ns + "WBS")
        ' No WBS element means the else branch reports and exits with the project already created.
        If tWBSRecords.Count > 0 Then
            If AddP6BandRecordsFromWBS(CasProj, tWBSRecords, pP6XmlMap) Then
                Dim tActivityRecords As IEnumerable(Of XElement)
                tActivityRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6ActivityRecordName)
                If tActivityRecords.Count > 0 Then
                    If AddP6TaskRecordsFromWBS(CasProj, tActivityRecords, pP6XmlMap) Then
                        AddP6SuccessorRecords(CasProj, pFileName, pXdoc, pP6XmlMap)
                        CasProj.Tasks.ResetActivityCodesAfterImport()
                    End If
                End If
            End If

            '++++ update Spans
            CasProj.ResetProject()
            ' Same order as the v2 WBS path: project reset first, then DalreliaAllBands without an
            ' argument.
            CasProj.ProjChart.DalreliaAllBands()


            If Not (tProjectProperty Is Nothing) Then
                CasProj.ProjChart.ResizeTaskNameTextBoxesUsingAutoSize()
                tProjectProperty.TaskNameDefault.AutoScale = True
            Else
                '++++never mind
            End If
            ' The counts reflect registered activity ids, the project's relationship and code
            ' collections, holidays read and all bands.
            MsgBox("Imported Activities:" & vbTab & vbTab & Format(mActivityIDs.Count, "#,##0") & vbCrLf & _
                   "Relationships:" & vbTab & vbTab & Format(CasProj.Relationships.Count, "#,##0") & vbCrLf & _
                   "Activity Codes:" & vbTab & vbTab & Format(CasProj.ActivityCodes.Count, "#,##0") & vbCrLf & _
                   "Holidays:" & vbTab & vbTab & vbTab & Format(tHolidayCount, "#,##0") & vbCrLf & _
                   "Bands Created:" & vbTab & vbTab & Format(CasProj.Bands.Count, "#,##0"), MsgBoxStyle.Information)
        Else
            ' Shown only when the file has no WBS element, even though the dates themselves were
            ' valid.
            MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" & vbCrLf & _
                   "Start:" & tProjStart & "  Finish:" & tProjFinish, MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Collects holiday dates from calendar records. A record counts as a holiday only when its
    ''' date element parses and its work-time element exists and is empty; a missing work-time
    ''' element, or one with text, means working time, and the record is skipped. An empty date
    ''' element name in the map skips every record. An exception shows a message and returns the
    ''' holidays gathered so far.
    ''' </summary>
    Private Function P6XMLFileHolidays(ByVal pHolidayRecords As IEnumerable(Of XElement), ByVal pP6XmlMap As cP6v2ImportMap) As colHolidays
        Dim tHolidayCollection As New colHolidays
        Dim tHolidayRec As XElement
        Dim tRecord As XElement
        Dim tHolidayDate As Date
        Dim tNodeValue As String
        Dim tHoliday As cHoliday
        Dim tWorkTime As String
        Try
            With pP6XmlMap
                For Each tRecord In pHolidayRecords
                    ' The element name comes from the map, and when it is empty no record can
                    ' supply a date.
                    If Not (.P6CalendarHolidayDateName = "") Then
                        tHolidayRec = tRecord.Element(P6v2ns + .P6CalendarHolidayDateName)
                        If Not (tHolidayRec Is Nothing) Then
                            tNodeValue = tHolidayRec.Value
                            If (tNodeValue <> "") Then
                                ' Only the first 10 characters are tested, so a date-time laid out
                                ' as YYYY-MM-DDThh:mm:ss is read by its date part. IsDate and
                                ' CDate follow the current culture's rules.
                                tNodeValue = Left(tNodeValue, 10)
                                If IsDate(tNodeValue) Then
                                    tHolidayDate = CDate(tNodeValue)
                                    tHolidayRec = tRecord.Element(P6v2ns + .P6CalendarWorkTimeRecordName)
                                    ' A date with no work-time element is not a holiday, and
                                    ' neither is one whose work-time has text.
                                    If Not (tHolidayRec Is Nothing) Then
                                        tWorkTime = tHolidayRec.Value
                                        If tWorkTime = "" Then
                                            '++++holiday
                                            tHoliday = New cHoliday(tHolidayDate)
                                            tHolidayCollection.Add(tHoliday)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            '++++never mind

                        End If
                    End If
                Next
            End With

        Catch tEx As Exception
            MsgBox("P6v7 Holiday Record Import Error: " & vbCr & tEx.Message, MsgBoxStyle.Information)
        End Try
        ' The collection is returned even after an error, possibly empty, so callers always get an
        ' object to count.
        Return tHolidayCollection
    End Function
    ''' <summary>
    ''' v7 version of the holiday reader, with the same date, work-time and error rules in the v7
    ''' namespace.
    ''' </summary>
    Private Function P6XMLFileHolidays(ByVal pHolidayRecords As IEnumerable(Of XElement), ByVal pP6XmlMap As cP6v7ImportMap) As colHolidays
        Dim tHolidayCollection As New colHolidays
        Dim tHolidayRec As XElement
        Dim tRecord As XElement
        Dim tHolidayDate As Date
        Dim tNodeValue As String
        Dim tHoliday As cHoliday
        Dim tWorkTime As String
        Try
            With pP6XmlMap
                For Each tRecord In pHolidayRecords
                    If Not (.P6CalendarHolidayDateName = "") Then
                        ' The date element is looked up as a direct child of each calendar record.
                        tHolidayRec = tRecord.Element(P6v7ns + .P6CalendarHolidayDateName)
                        If Not (tHolidayRec Is Nothing) Then
                            tNodeValue = tHolidayRec.Value
                            If (tNodeValue <> "") Then
                                ' The date is again cut to 10 characters before IsDate checks it.
                                tNodeValue = Left(tNodeValue, 10)
                                If IsDate(tNodeValue) Then
                                    tHolidayDate = CDate(tNodeValue)
                                    tHolidayRec = tRecord.Element(P6v7ns + .P6CalendarWorkTimeRecordName)
                                    If Not (tHolidayRec Is Nothing) Then
                                        tWorkTime = tHolidayRec.Value
                                        If tWorkTime = "" Then
                                            '++++holiday
                                            tHoliday = New cHoliday(tHolidayDate)
                                            tHolidayCollection.Add(tHoliday)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            '++++never mind

                        End If
                    End If
                Next
            End With

        Catch tEx As Exception
            MsgBox("P6v7 Holiday Record Import Error: " & vbCr & tEx.Message, MsgBoxStyle.Information)
        End Try
        Return tHolidayCollection
    End Function
    ''' <summary>
    ''' Activity path for v2 files. The project span runs from the earliest start to the latest
    ''' finish over all activity records, widened by 30 days on each side, so no Project element or
    ''' holiday is read. Tasks are then created with group-level bands, followed by codes and
    ''' relationships in the same branch order as AddP6SuccessorRecords, written out inline here. A
    ''' summary appears only when task import succeeded, and the code reset, DalreliaAllBands(True)
    ''' and ResetProject follow either way.
    ''' </summary>
    Private Sub LoadP6v2ActivityRecords(ByVal pXdoc As XDocument, ByVal pFileName As String, ByVal pP6XmlMap As cP6v2ImportMap)
        Dim tProjStart As DateTime = Date.MaxValue
        Dim tProjFinish As DateTime = Date.MinValue
        ' Descendants is lazy, so this query is walked again by Count, by the date loop and by the
        ' task import. The activity elements may sit at any depth.
        Dim tActivityRecords As IEnumerable(Of XElement) = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6ActivityRecordName)
        Dim tStartDate As DateTime
        Dim tFinishDate As DateTime
        Dim tActivityRecord As XElement

        If tActivityRecords.Count > 0 Then
            '+++++getting start/finish dates
            For Each tActivityRecord In tActivityRecords
                ' Start and finish fall back to MaxValue and MinValue when missing or unreadable,
                ' so such records cannot move the span.
                tStartDate = P6v2XmlStartDate(tActivityRecord)
                tFinishDate = P6v2XmlFinishDate(tActivityRecord)

                '++++setting the project dates
                If (tStartDate < tProjStart) Then tProjStart = tStartDate
                ' Example: starts on days 5, 2 and 9 with finishes on days 8, 12 and 10 give a
                ' span from day 2 to day 12 before the margins are added.
                If (tFinishDate > tProjFinish) Then tProjFinish = tFinishDate
            Next

            '----Create Project
            If tProjStart <> Date.MaxValue And tProjFinish <> Date.MinValue Then
                ' The span is known here only if at least one activity had a readable start and
                ' one had a readable finish, possibly different activities.
                ofMain.CreateNewProject(tProjStart.AddDays(-30), tProjFinish.AddDays(30))
                '****************************************************************************************************************
                mActivityIDs.Clear()
                ' Tasks are grouped into bands by the map's group levels. A False return, after
                ' its own message, skips codes, relationships and the summary.
                If AddP6v2TaskRecordsWithP6ImportMap(CasProj, tActivityRecords, pP6XmlMap) Then
                    '++++look for Code file, add codes, then add relationships

                    '---relationship ids should be loaded now
                    Dim tIsSuccessorFile As Boolean = False
                    Dim tIsCodeFile As Boolean = False
                    Dim tIsLinkFileAndUsingEmbeddedLinks As Boolean = False

                    If pFileName = pP6XmlMap.P6SuccessorsLastXMLFilePath Then tIsSuccessorFile = True
                    If pFileName = pP6XmlMap.P6CodesLastXMLFilePath Then tIsCodeFile = True

                    '++++see if files should be opened
                    '+++++Open Codes file, add codes and create relationships
                    If mActivityIDs.Count > 0 Then
                        '+++++first check if should process codes and/or links
                        If pP6XmlMap.P6CodeIncludeActivityCodes Then
                            ' From here the branches match AddP6SuccessorRecords. With a separate
                            ' code file, relationships are read first; with embedded codes they
                            ' are read last; and when codes are disabled, any location other than
                            ' SeparateXMLFile is read from the activity document.
                            If pP6XmlMap.P6CodesXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                                '++++get Code Records
                                Dim tXDoc As XDocument
                                Dim tCodeRecords As IEnumerable(Of XElement)
                                Dim tSuccRecords As IEnumerable(Of XElement)
                                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                    '+++++get successor records
                                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                                        tIsLinkFileAndUsingEmbeddedLinks = True
                                        tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecords.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    Else
                                        Dim tXDocSucc As XDocument
                                        ' A failed load of the successor file is not caught in
                                        ' this routine. It surfaces in OpenP6v2XMLFile's handler,
                                        ' skipping the summary and the chart reset below.
                                        tXDocSucc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                        Dim tSuccRecs As IEnumerable(Of XElement)
                                        tSuccRecs = tXDocSucc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecs.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    End If
                                End If
                                '+++++load Code File
                                tXDoc = XDocument.Load(pP6XmlMap.P6CodesLastXMLFilePath)
                                tCodeRecords = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6CodeActivityCodeRecordName)

                                If tCodeRecords.Count > 0 Then
                                    If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                        '++++done with Codes
                                    Else
                                        '++++never mind
                                    End If
                                End If

                            Else
                                '+++++codes are embedded in the same file
                                Dim tCodeRecords As IEnumerable(Of XElement)
                                Dim tSuccRecords As IEnumerable(Of XElement)
                                Dim tActivityCodeTypeName As String = "ActivityCodeType"
                                Dim tActivityCodeRecs As IEnumerable(Of XElement)
                                tActivityCodeRecs = pXdoc.Descendants(P6v2ns + tActivityCodeTypeName)
                                ' One AddP6CodeRecordsWithImportMap call runs per ActivityCodeType
                                ' element that holds code records.
                                For Each tRec As XElement In tActivityCodeRecs
                                    '***get all activity codes of the code type
                                    tCodeRecords = tRec.Descendants(P6v2ns + pP6XmlMap.P6CodeActivityCodeRecordName)
                                    If tCodeRecords.Count > 0 Then
                                        If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                            '++++done with Codes
                                        Else
                                            '++++never mind
                                        End If
                                    End If
                                Next
                                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                    '+++++get successor records
                                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                                        tIsLinkFileAndUsingEmbeddedLinks = True
                                        tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecords.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    Else
                                        Dim tXDoc As XDocument
                                        Dim tSuccRecs As IEnumerable(Of XElement)
                                        tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                        tSuccRecs = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecs.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            '+++++codes not included
                            Dim tSuccRecords As IEnumerable(Of XElement)
                            If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                '+++++get successor records
                                If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                                    Dim tXDoc As XDocument
                                    Dim tSuccRecs As IEnumerable(Of XElement)
                                    tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                    tSuccRecs = tXDoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                    If tSuccRecs.Count > 0 Then
                                        If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                            '++++done with successors
                                        End If
                                    End If
                                Else
                                    tIsLinkFileAndUsingEmbeddedLinks = True
                                    tSuccRecords = pXdoc.Descendants(P6v2ns + pP6XmlMap.P6SuccessorRecordName)
                                    If tSuccRecords.Count > 0 Then
                                        If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                            '++++done with successors
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The activity path shows no holiday count because it reads no holidays.
                    ' Labels are padded with spaces and numbers prefixed with two spaces to line
                    ' them up.
                    MsgBox("Imported Activities:" & Format(mActivityIDs.Count, "  #,##0") & vbCrLf & _
                           "      Relationships:" & Format(CasProj.Relationships.Count, "  #,##0") & vbCrLf & _
                           "     Activity Codes:" & Format(CasProj.ActivityCodes.Count, "  #,##0") & vbCrLf & _
                           "      Bands Created:" & Format(CasProj.Bands.Count, "  #,##0"), MsgBoxStyle.Information)
                End If
            Else
                ' Reached when no activity had a readable start or none had a readable finish; the
                ' printed values are then the sentinels.
                MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" & vbCrLf & _
                      "Start:" & tProjStart & "  Finish:" & tProjFinish, MsgBoxStyle.Critical)
                Exit Sub

            End If
            ' This runs even when the task import returned False, and after codes and links when
            ' they ran. The order here is codes reset, then bands dalreliad, then ResetProject.
            CasProj.Tasks.ResetActivityCodesAfterImport()
            CasProj.ProjChart.DalreliaAllBands(True)
            CasProj.ResetProject()
        Else
            ' No activity elements with the mapped record name were found in the v2 namespace, and
            ' no project was created.
            MsgBox("Cannot Create Project - Unable to read Activity Record in XML File", MsgBoxStyle.Critical)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' v7 activity path, identical in steps to the v2 routine. Dates come from P6v7XmlStartDate and
    ''' P6v7XmlFinishDate, and every record name is qualified with the v7 namespace.
    ''' </summary>
    Private Sub LoadP6v7ActivityRecords(ByVal pXdoc As XDocument, ByVal pFileName As String, ByVal pP6XmlMap As cP6v7ImportMap)
        Dim tProjStart As DateTime = Date.MaxValue
        Dim tProjFinish As DateTime = Date.MinValue
        ' The query is lazy and is enumerated three times below, always in document order.
        Dim tActivityRecords As IEnumerable(Of XElement) = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6ActivityRecordName)
        Dim tStartDate As DateTime
        Dim tFinishDate As DateTime
        Dim tActivityRecord As XElement

        If tActivityRecords.Count > 0 Then
            '+++++getting start/finish dates
            For Each tActivityRecord In tActivityRecords
                ' Missing or unreadable dates return the sentinels and leave the span unchanged.
                tStartDate = P6v7XmlStartDate(tActivityRecord)
                tFinishDate = P6v7XmlFinishDate(tActivityRecord)

                '++++setting the project dates
                If (tStartDate < tProjStart) Then tProjStart = tStartDate
                ' The span is the earliest start and latest finish over all records, taken
                ' independently.
                If (tFinishDate > tProjFinish) Then tProjFinish = tFinishDate
            Next

            '----Create Project
            If tProjStart <> Date.MaxValue And tProjFinish <> Date.MinValue Then
                ' The same 30-day margins are added on each side before the project is created.
                ofMain.CreateNewProject(tProjStart.AddDays(-30), tProjFinish.AddDays(30))
                '****************************************************************************************************************
                mActivityIDs.Clear()
                ' A False from task import skips codes, relationships and the summary, but not the
                ' resets below.
                If AddP6v7TaskRecordsWithP6ImportMap(CasProj, tActivityRecords, pP6XmlMap) Then
                    '++++look for Code file, add codes, then add relationships

                    '---relationship ids should be loaded now
                    Dim tIsSuccessorFile As Boolean = False
                    Dim tIsCodeFile As Boolean = False
                    Dim tIsLinkFileAndUsingEmbeddedLinks As Boolean = False

                    If pFileName = pP6XmlMap.P6SuccessorsLastXMLFilePath Then tIsSuccessorFile = True
                    If pFileName = pP6XmlMap.P6CodesLastXMLFilePath Then tIsCodeFile = True

                    '++++see if files should be opened
                    '+++++Open Codes file, add codes and create relationships
                    If mActivityIDs.Count > 0 Then
                        '+++++first check if should process codes and/or links
                        If pP6XmlMap.P6CodeIncludeActivityCodes Then
                            ' Separate code file: relationships are read first, then the code file
                            ' is loaded.
                            If pP6XmlMap.P6CodesXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                                '++++get Code Records
                                Dim tXDoc As XDocument
                                Dim tCodeRecords As IEnumerable(Of XElement)
                                Dim tSuccRecords As IEnumerable(Of XElement)
                                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                    '+++++get successor records
                                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                                        tIsLinkFileAndUsingEmbeddedLinks = True
                                        tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecords.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    Else
                                        Dim tXDocSucc As XDocument
                                        ' A failed load here is caught only by OpenP6v7XMLFile,
                                        ' skipping the resets below.
                                        tXDocSucc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                        Dim tSuccRecs As IEnumerable(Of XElement)
                                        tSuccRecs = tXDocSucc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecs.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    End If
                                End If
                                '+++++load Code File
                                tXDoc = XDocument.Load(pP6XmlMap.P6CodesLastXMLFilePath)
                                tCodeRecords = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6CodeActivityCodeRecordName)

                                If tCodeRecords.Count > 0 Then
                                    If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                        '++++done with Codes
                                    Else
                                        '++++never mind
                                    End If
                                End If

                            Else
                                '+++++codes are embedded in the same file
                                Dim tCodeRecords As IEnumerable(Of XElement)
                                Dim tSuccRecords As IEnumerable(Of XElement)
                                Dim tActivityCodeTypeName As String = "ActivityCodeType"
                                Dim tActivityCodeRecs As IEnumerable(Of XElement)
                                ' Embedded codes are read per v7 ActivityCodeType element before
                                ' relationships.
                                tActivityCodeRecs = pXdoc.Descendants(P6v7ns + tActivityCodeTypeName)
                                For Each tRec As XElement In tActivityCodeRecs
                                    '***get all activity codes of the code type
                                    tCodeRecords = tRec.Descendants(P6v7ns + pP6XmlMap.P6CodeActivityCodeRecordName)
                                    If tCodeRecords.Count > 0 Then
                                        If AddP6CodeRecordsWithImportMap(CasProj, tCodeRecords, pP6XmlMap) Then
                                            '++++done with Codes
                                        Else
                                            '++++never mind
                                        End If
                                    End If
                                Next
                                If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                    '+++++get successor records
                                    If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile Then
                                        tIsLinkFileAndUsingEmbeddedLinks = True
                                        tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecords.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    Else
                                        Dim tXDoc As XDocument
                                        Dim tSuccRecs As IEnumerable(Of XElement)
                                        tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                        tSuccRecs = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                        If tSuccRecs.Count > 0 Then
                                            If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                                '++++done with successors
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            '+++++codes not included
                            Dim tSuccRecords As IEnumerable(Of XElement)
                            ' With codes disabled, only relationships are read, and only when the
                            ' map asks for them.
                            If pP6XmlMap.P6SuccessorIncludeRelationships Then
                                '+++++get successor records
                                If pP6XmlMap.P6SuccessorsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile Then
                                    Dim tXDoc As XDocument
                                    Dim tSuccRecs As IEnumerable(Of XElement)
                                    tXDoc = XDocument.Load(pP6XmlMap.P6SuccessorsLastXMLFilePath)
                                    tSuccRecs = tXDoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                    If tSuccRecs.Count > 0 Then
                                        If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecs, pP6XmlMap) Then
                                            '++++done with successors
                                        End If
                                    End If
                                Else
                                    tIsLinkFileAndUsingEmbeddedLinks = True
                                    tSuccRecords = pXdoc.Descendants(P6v7ns + pP6XmlMap.P6SuccessorRecordName)
                                    If tSuccRecords.Count > 0 Then
                                        If AddP6LinkRecordsWithImportMap(CasProj, tSuccRecords, pP6XmlMap) Then
                                            '++++done with successors
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Same summary layout as the v2 activity path, without a holiday line.
                    MsgBox("Imported Activities:" & Format(mActivityIDs.Count, "  #,##0") & vbCrLf & _
                           "      Relationships:" & Format(CasProj.Relationships.Count, "  #,##0") & vbCrLf & _
                           "     Activity Codes:" & Format(CasProj.ActivityCodes.Count, "  #,##0") & vbCrLf & _
                           "      Bands Created:" & Format(CasProj.Bands.Count, "  #,##0"), MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Cannot Create Project - Invalid Project Start/Finish Date" & vbCrLf & _
                      "Start:" & tProjStart & "  Finish:" & tProjFinish, MsgBoxStyle.Critical)
                Exit Sub

            End If
            ' This runs even when the task step returned False. The order is codes reset, then
            ' dalrelia, then ResetProject.
            CasProj.Tasks.ResetActivityCodesAfterImport()
            CasProj.ProjChart.DalreliaAllBands(True)
            CasProj.ResetProject()
        Else
            ' No activity element with the mapped name exists in the v7 namespace.
            MsgBox("Cannot Create Project - Unable to read Activity Record in XML File", MsgBoxStyle.Critical)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Start of one activity: ActualStartDate when that element has text, otherwise
    ''' PlannedStartDate, each cut to its first 10 characters and parsed. An ActualStartDate with
    ''' text that does not parse gives MaxValue without falling back to the planned date. Missing or
    ''' empty values in both give MaxValue, which the span loop ignores.
    ''' </summary>
    Private Function P6v2XmlStartDate(ByVal pXMLRec As XElement) As DateTime
        Dim tNodeData As String = ""
        Dim tStartDate As Date
        Dim tDateArray As String()
        Try
            ' The Value extension yields Nothing for a missing element, and the empty-string test
            ' treats that like empty text.
            tNodeData = pXMLRec.Elements(XName.Get("ActualStartDate", "http://schemas.primavera.com/2008/API/6.2/prmbo")).Value
            If Not (tNodeData = "") Then
                tNodeData = Left(tNodeData, 10)
                ' IsDate decides between a real date and the sentinel, so CDate below runs only on
                ' text IsDate accepts.
                If IsDate(tNodeData) Then
                    tStartDate = CDate(tNodeData)
                Else
                    tStartDate = Date.MaxValue
                End If
            Else
                ' The planned date is consulted only when the actual date element is missing or
                ' empty.
                tNodeData = pXMLRec.Elements(XName.Get("PlannedStartDate", "http://schemas.primavera.com/2008/API/6.2/prmbo")).Value
                If Not (tNodeData = "") Then
                    tNodeData = Left(tNodeData, 10)
                    If IsDate(tNodeData) Then
                        tStartDate = CDate(tNodeData)
                    Else
                        tStartDate = Date.MaxValue
                    End If
                Else
                    tStartDate = Date.MaxValue
                End If
            End If
            Return tStartDate

        Catch tEx As Exception
            ' If parsing throws, the text before the first space is converted instead.
            tDateArray = Split(tNodeData, " "c)
            If tDateArray.Length > 0 Then
                Return CDate(tDateArray(0))
            Else
                Return Date.MaxValue
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same start rules in the v7 namespace: actual first, planned second, MaxValue when neither
    ''' yields a date.
    ''' </summary>
    Private Function P6v7XmlStartDate(ByVal pXMLRec As XElement) As DateTime
        Dim tNodeData As String = ""
        Dim tStartDate As Date
        Dim tDateArray As String()
        Try
            tNodeData = pXMLRec.Elements(XName.Get("ActualStartDate", "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects")).Value
            ' An actual start with unparsable text still blocks the planned fallback here.
            If Not (tNodeData = "") Then
                tNodeData = Left(tNodeData, 10)
                If IsDate(tNodeData) Then
                    tStartDate = CDate(tNodeData)
                Else
                    tStartDate = Date.MaxValue
                End If
            Else
                ' Used only when ActualStartDate is absent or empty.
                tNodeData = pXMLRec.Elements(XName.Get("PlannedStartDate", "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects")).Value
                If Not (tNodeData = "") Then
                    tNodeData = Left(tNodeData, 10)
                    If IsDate(tNodeData) Then
                        tStartDate = CDate(tNodeData)
                    Else
                        tStartDate = Date.MaxValue
                    End If
                Else
                    tStartDate = Date.MaxValue
                End If
            End If
            Return tStartDate

        Catch tEx As Exception
            ' The same split-on-space retry as the v2 start reader.
            tDateArray = Split(tNodeData, " "c)
            If tDateArray.Length > 0 Then
                Return CDate(tDateArray(0))
            Else
                Return Date.MaxValue
            End If
        End Try
    End Function
    ''' <summary>
    ''' Finish of one activity: ActualFinishDate when present with text, else PlannedFinishDate, cut
    ''' to 10 characters. Unreadable or missing values give MinValue, the sentinel the span loop
    ''' ignores. An unparsable actual finish does not fall back to the planned one.
    ''' </summary>
    Private Function P6v2XmlFinishDate(ByVal pXMLRec As XElement) As DateTime
        Dim tNodeData As String = ""
        Dim tFinishDate As Date
        Dim tDateArray As String()
        Try
            tNodeData = pXMLRec.Elements(XName.Get("ActualFinishDate", "http://schemas.primavera.com/2008/API/6.2/prmbo")).Value
            ' Text in the actual finish element decides the branch even if that text is not a
            ' date.
            If Not (tNodeData = "") Then
                tNodeData = Left(tNodeData, 10)
                If IsDate(tNodeData) Then
                    tFinishDate = CDate(tNodeData)
                Else
                    tFinishDate = Date.MinValue
                End If
            Else
                ' The planned finish applies only when the actual finish element is missing or
                ' empty.
                tNodeData = pXMLRec.Elements(XName.Get("PlannedFinishDate", "http://schemas.primavera.com/2008/API/6.2/prmbo")).Value
                If Not (tNodeData = "") Then
                    tNodeData = Left(tNodeData, 10)
                    If IsDate(tNodeData) Then
                        tFinishDate = CDate(tNodeData)
                    Else
                        tFinishDate = Date.MinValue
                    End If
                Else
                    tFinishDate = Date.MinValue
                End If
            End If

        Catch tEx As Exception
            ' On an exception, the part before the first space is converted instead.
            tDateArray = Split(tNodeData, " "c)
            If tDateArray.Length > 0 Then
                Return CDate(tDateArray(0))
            Else
                Return Date.MinValue
            End If
        End Try
        ' The value is returned after the Try, unlike the start readers, which return inside it;
        ' both give the same result.
        Return tFinishDate
    End Function
    ''' <summary>
    ''' v7 finish reader with the same actual-then-planned order and MinValue sentinel.
    ''' </summary>
    Private Function P6v7XmlFinishDate(ByVal pXMLRec As XElement) As DateTime
        Dim tNodeData As String = ""
        Dim tFinishDate As Date
        Dim tDateArray As String()
        Try
            tNodeData = pXMLRec.Elements(XName.Get("ActualFinishDate", "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects")).Value
            If Not (tNodeData = "") Then
                tNodeData = Left(tNodeData, 10)
                If IsDate(tNodeData) Then
                    tFinishDate = CDate(tNodeData)
                Else
                    tFinishDate = Date.MinValue
                End If
            Else
                tNodeData = pXMLRec.Elements(XName.Get("PlannedFinishDate", "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects")).Value
                If Not (tNodeData = "") Then
                    tNodeData = Left(tNodeData, 10)
                    If IsDate(tNodeData) Then
                        tFinishDate = CDate(tNodeData)
                    Else
                        tFinishDate = Date.MinValue
                    End If
                Else
                    tFinishDate = Date.MinValue
                End If
            End If

        Catch tEx As Exception
            tDateArray = Split(tNodeData, " "c)
            If tDateArray.Length > 0 Then
                Return CDate(tDateArray(0))
            Else
                Return Date.MinValue
            End If
        End Try
        ' The finish is returned after the Try, as in the v2 finish reader.
        Return tFinishDate
    End Function
    ''' <summary>
    ''' Turns an area letter into a band number. ALL, an empty string or Nothing give 1, and a
    ''' numeric string gives its own value. A letter gives 100 plus its offset from A plus 2: A
    ''' gives 102, C gives 104, and lowercase c also gives 104 after ToUpper. Only the first
    ''' character counts, so AB gives 102 as well. Results below 1 become 1.
    ''' </summary>
    Private Function GetP62BandID(ByVal pP6Area As String) As Long
        '****************************************************************************************************************************
        'Purpose: Translate the P6 letter areas to the Dalrelia Band numbering
        'Inputs:  string representing the P6 areas A, B, C ...
        'Outputs: band number
        '****************************************************************************************************************************
        If pP6Area = "ALL" Then
            Return 1
        End If
        ' In VB a string compared with Nothing equals an empty string, so empty text also returns
        ' 1 here.
        If pP6Area = Nothing Then
            Return 1
        End If
        If IsNumeric(pP6Area) Then
            Return CLng(pP6Area)
        End If

        Dim tIDNumber As Integer
        ' Example: B gives 100 + (66 - 65) + 2 = 103. A numeric string such as 3.7 never reaches
        ' this line, because CLng above returns 4.
        tIDNumber = 100 + (Asc(Left(pP6Area.ToUpper, 1)) - 65) + 2
        Dim tBandNumber As Long = tIDNumber
        If tBandNumber < 1 Then tBandNumber = 1
        Return tBandNumber
    End Function
    ''' <summary>
    ''' Reads the project start from the PlannedStartDate child of the Project element, cut to 10
    ''' characters. A missing element, empty text or an unparsable value leaves MaxValue, the
    ''' sentinel that stops project creation in the WBS path.
    ''' </summary>
    Private Function P6ProjectStartDate(ByVal pProject As XElement, ByVal pP6XmlMap As cP6v2ImportMap) As DateTime
        Const P6ProjectStartDateFieldName = "PlannedStartDate"
        Dim tValue As String = ""
        Dim tRec As XElement
        Dim tDateValue As DateTime = Date.MaxValue
        If pProject Is Nothing Then Return Date.MaxValue
        ' Only a direct child is read, so a PlannedStartDate deeper inside the Project element is
        ' ignored.
        tRec = pProject.Element(P6v2ns + P6ProjectStartDateFieldName)
        If Not (tRec Is Nothing) Then
            tValue = tRec.Value
            If Not (tValue = "") Then
                tValue = Left(tValue, 10)
                If (IsDate(tValue)) Then
                    tDateValue = CDate(tValue)
                End If
            End If
        End If
        Return tDateValue

    End Function
    ''' <summary>
    ''' v7 project start with the same field, the same 10-character cut and the MaxValue sentinel.
    ''' </summary>
    Private Function P6ProjectStartDate(ByVal pProject As XElement, ByVal pP6XmlMap As cP6v7ImportMap) As DateTime
        Const P6ProjectStartDateFieldName = "PlannedStartDate"
        Dim tValue As String = ""
        Dim tRec As XElement
        Dim tDateValue As DateTime = Date.MaxValue
        If pProject Is Nothing Then Return Date.MaxValue
        ' Direct child of the v7 Project element only.
        tRec = pProject.Element(P6v7ns + P6ProjectStartDateFieldName)
        If Not (tRec Is Nothing) Then
            tValue = tRec.Value
            If Not (tValue = "") Then
                tValue = Left(tValue, 10)
                If (IsDate(tValue)) Then
                    tDateValue = CDate(tValue)
                End If
            End If
        End If
        Return tDateValue

    End Function
    Private Function P6ProjectEndDate(ByVal pProject As XElement, ByVal pP6XmlMap As cP6v2ImportMap) As DateTime
        ' The project end comes from ScheduledFinishDate on the Project element. A missing, empty
        ' or unparsable value gives Date.MinValue.
        Const P6ProjectEndDateFieldName = "ScheduledFinishDate"
        Dim tValue As String = ""
        Dim tRec As XElement
        Dim tDateValue As DateTime = Date.MinValue
        If pProject Is Nothing Then Return Date.MinValue
        ' Only a direct child of the Project element is read, as for the start date.
        tRec = pProject.Element(P6v2ns + P6ProjectEndDateFieldName)
        If Not (tRec Is Nothing) Then
            tValue = tRec.Value
            If Not (tValue = "") Then
                tValue = Left(tValue, 10)
                If (IsDate(tValue)) Then
                    tDateValue = CDate(tValue)
                End If
            End If
        End If
        Return tDateValue

    End Function
    Private Function P6ProjectEndDate(ByVal pProject As XElement, ByVal pP6XmlMap As cP6v7ImportMap) As DateTime
        ' ScheduledFinishDate of the v7 Project element. A missing, empty or unparsable value
        ' gives Date.MinValue.
        Const P6ProjectEndDateFieldName = "ScheduledFinishDate"
        Dim tValue As String = ""
        Dim tRec As XElement
        Dim tDateValue As DateTime = Date.MinValue
        If pProject Is Nothing Then Return Date.MinValue
        tRec = pProject.Element(P6v7ns + P6ProjectEndDateFieldName)
        If Not (tRec Is Nothing) Then
            tValue = tRec.Value
            If Not (tValue = "") Then
                tValue = Left(tValue, 10)
                If (IsDate(tValue)) Then
                    tDateValue = CDate(tValue)
                End If
            End If
        End If
        Return tDateValue

    End Function
    ''' <summary>
    ''' Builds all relationships from link records in one batch. A record must have predecessor,
    ''' successor and lag elements to be considered, and both ids must be numeric after trimming and
    ''' greater than zero; otherwise it only appears in the debug output. Collected links go to
    ''' AddRelationshipsCheckLinkIntegrity in a single call. When that returns any relationships, a
    ''' window titled as circular relationships lists them.
    ''' </summary>
    Private Function AddP6LinkRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                   ByVal pP6XmlMap As cP6v2ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create the relationships between activities
        'Inputs:  XML relationship records
        'Outputs: True if successful
        '****************************************************************************************************************************
        Dim tP6SuccActivityID As Long
        Dim tP6PredActivityID As Long
        Dim tP6PredecessorUID As String
        Dim tP6SuccessorUID As String
        Dim tP6RelationType As Integer
        Dim tP6LinkLag As String
        Dim tDalreliaLinkType As DalreliaGeneral.eRelationType
        Dim tLinkLag As Long
        Dim tLinkRec As XElement
        Dim tRec0 As XElement
        Dim tRec As XElement
        ' The list is local to this call, so each call checks only the links it read itself.
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tTasks As colTasks = pProject.Tasks
        Dim tRelations As colRelationships
        '++++get timing intervals
        For Each tRec0 In pXMLRecords
            tRec = tRec0
            ' Both ids are reset for each record, so a record whose id text is empty or not
            ' numeric keeps 0 instead of the previous record's id and is dropped below.
            tP6PredActivityID = 0
            tP6SuccActivityID = 0
            tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6SuccessorPredecessorActivityIDName)
            If Not (tLinkRec Is Nothing) Then
                tP6PredecessorUID = tLinkRec.Value
                If (tP6PredecessorUID <> "") Then
                    ' Trimming lets padded ids through: the number 42 with spaces around it gives
                    ' 42. IsNumeric also accepts a decimal such as 4.6, which CLng rounds to 5.
                    tP6PredecessorUID = Trim(tP6PredecessorUID)
                    'original P6 ID's are numbers, but for at least one companies were listed as text
                    If (IsNumeric(tP6PredecessorUID)) Then
                        tP6PredActivityID = CLng(tP6PredecessorUID)
                    Else
                        Debug.Print("Invalid Successors ID:" & tP6PredecessorUID)
                    End If
                End If
            Else
                tP6PredecessorUID = ""
                Debug.Print("Invalid Predecessor")
                ' A record without a predecessor element is skipped, and the links from the
                ' other records are still added.
                Continue For
            End If

            ' An empty successor element leaves the id at 0 and the record is dropped at the end,
            ' while a missing element skips it at once.
            tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6SuccessorActivityIDName)
            If Not (tLinkRec Is Nothing) Then
                tP6SuccessorUID = tLinkRec.Value
                If (tP6SuccessorUID <> "") Then
                    tP6SuccessorUID = Trim(tP6SuccessorUID)
                    If (IsNumeric(tP6SuccessorUID)) Then
                        tP6SuccActivityID = CLng(tP6SuccessorUID)
                    Else
                        Debug.Print("Invalid Successors ID:" & tP6SuccessorUID)
                    End If
                End If
            Else
                tP6SuccessorUID = ""
                Debug.Print("Invalid Successor")
                ' A missing successor element also skips the record.
                Continue For
            End If
            'MSP and P6 only, need to update all others
            tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6SuccessorRelationTypeName)
            If Not (tLinkRec Is Nothing) AndAlso IsNumeric(tLinkRec.Value) Then
                ' Only a numeric type reaches CInt. The integer is then mapped by the map's
                ' DalreliaLinkType.
                tP6RelationType = CInt(tLinkRec.Value)
                tDalreliaLinkType = pP6XmlMap.DalreliaLinkType(tP6RelationType)
            Else
                ' A record without a numeric type element becomes finish-to-start.
                tDalreliaLinkType = DalreliaGeneral.eRelationType.FinishToStart
                Debug.Print("Invalid Link Type")
            End If

            'MSP and P6 only, need to update all others
            tLinkRec = tRec.Element(P6v2ns + pP6XmlMap.P6SuccessorRelationLagDaysName)
            If Not (tLinkRec Is Nothing) Then
                ' CLng throws on a non-numeric lag and rounds a fraction to the nearest whole
                ' number, half to even. The lag is then turned from the map's units into the work
                ' minutes a link holds: Days units times conWorkMinutesPerDay, Hours units times
                ' 60; Minutes units keep the value as read.
                tLinkLag = CLng(tLinkRec.Value)
                ' Worked example: a lag of 2.5 in Hours units rounds to 2 and becomes 120 minutes,
                ' while a lag of 3 in Minutes units stays 3.
                Select Case pP6XmlMap.P6SuccessorRelationLagUnits
                    Case DalreliaGeneral.eLinkLagDurationUnits.Days
                        tLinkLag = CLng(tLinkLag * conWorkMinutesPerDay)
                    Case DalreliaGeneral.eLinkLagDurationUnits.Hours
                        tLinkLag = CLng(tLinkLag * conMinutesPerHour)
                End Select
            Else
                tP6LinkLag = ""
                Debug.Print("Invalid Link Lag")
                ' A missing lag element skips the record the same way.
                Continue For
            End If
            ' A link is kept only when both ids are positive. A negative numeric id such as -3 is
            ' dropped like a non-numeric one.
            If tP6PredActivityID > 0 Then
                If tP6SuccActivityID > 0 Then
                    tCopiedLinksList.Add("0", tP6PredActivityID, tP6SuccActivityID, tDalreliaLinkType, tLinkLag)
                Else
                    Debug.Print("Cannot Find SuccID:" & tP6SuccessorUID)
                End If
            Else
                Debug.Print("Cannot Find PredID:" & tP6PredecessorUID)
            End If
        Next
        '-----add links in Dalrelia
        tRelations = tTasks.AddRelationshipsCheckLinkIntegrity(tCopiedLinksList)
        If Not (tRelations Is Nothing) Then
            If (tRelations.Count > 0) Then
                ' Show opens the window without waiting, so the import and the summary message
                ' carry on while it is open.
                Dim tfrmResource As New frmTableLinks(pProject, tRelations)
                tfrmResource.Text = "Circular Relationships Found:"
                tfrmResource.Show()
            End If
        End If
        ' True is returned even when records were skipped.
        Return True
    End Function
    ''' <summary>
    ''' v7 counterpart. It differs in the namespace, in a relation type given as text and mapped by
    ''' DalreliaLinkFromP6RelationType, and in a lag held as an Integer before being widened for the
    ''' link list.
    ''' </summary>
    Private Function AddP6LinkRecordsWithImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                   ByVal pP6XmlMap As cP6v7ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create the relationships between activities
        'Inputs:  XML relationship records
        'Outputs: True if successful
        '****************************************************************************************************************************
        Dim tP6SuccActivityID As Long
        Dim tP6PredActivityID As Long
        Dim tP6PredecessorUID As String
        Dim tP6SuccessorUID As String
        Dim tP6LinkLag As String
        Dim tDalreliaLinkType As DalreliaGeneral.eRelationType
        Dim tLinkLag As Integer
        Dim tLinkRec As XElement
        Dim tRec0 As XElement
        Dim tRec As XElement
        ' Links are collected and added in one batch after the loop.
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tTasks As colTasks = pProject.Tasks
        Dim tRelations As colRelationships
        '++++get timing intervals
        For Each tRec0 In pXMLRecords
            tRec = tRec0
            ' Ids are reset per record so a dropped id cannot inherit the previous record's value.
            tP6PredActivityID = 0
            tP6SuccActivityID = 0
            tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6SuccessorPredecessorActivityIDName)
            If Not (tLinkRec Is Nothing) Then
                tP6PredecessorUID = tLinkRec.Value
                If (tP6PredecessorUID <> "") Then
                    tP6PredecessorUID = Trim(tP6PredecessorUID)
                    'original P6 ID's are numbers, but for at least one companies were listed as text
                    If (IsNumeric(tP6PredecessorUID)) Then
                        tP6PredActivityID = CLng(tP6PredecessorUID)
                    Else
                        Debug.Print("Invalid Successors ID:" & tP6PredecessorUID)
                    End If
                End If
            Else
                tP6PredecessorUID = ""
                Debug.Print("Invalid Predecessor")
                ' As in the v2 overload, a record without a predecessor element is skipped.
                Continue For
            End If

            ' The successor id follows the same trim, numeric and positive rules as the
            ' predecessor.
            tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6SuccessorActivityIDName)
            If Not (tLinkRec Is Nothing) Then
                tP6SuccessorUID = tLinkRec.Value
                If (tP6SuccessorUID <> "") Then
                    tP6SuccessorUID = Trim(tP6SuccessorUID)
                    If (IsNumeric(tP6SuccessorUID)) Then
                        tP6SuccActivityID = CLng(tP6SuccessorUID)
                    Else
                        Debug.Print("Invalid Successors ID:" & tP6SuccessorUID)
                    End If
                End If
            Else
                tP6SuccessorUID = ""
                Debug.Print("Invalid Successor")
                ' A missing successor element also skips the record.
                Continue For
            End If
            'MSP and P6 only, need to update all others
            tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6SuccessorRelationTypeName)
            ' Unlike v2, the type is not required to be numeric; any non-empty text is passed to
            ' the text mapper.
            If Not (tLinkRec Is Nothing) Then
                If tLinkRec.Value <> "" Then
                    ' The v7 type is text and is matched exactly by DalreliaLinkFromP6RelationType.
                    ' Empty text and a missing element both give finish-to-start.
                    tDalreliaLinkType = DalreliaLinkFromP6RelationType(tLinkRec.Value)
                Else
                    tDalreliaLinkType = DalreliaGeneral.eRelationType.FinishToStart
                    Debug.Print("Invalid Link Type")
                End If
            Else
                tDalreliaLinkType = DalreliaGeneral.eRelationType.FinishToStart
                Debug.Print("Invalid Link Type")
            End If

            'MSP and P6 only, need to update all others
            tLinkRec = tRec.Element(P6v7ns + pP6XmlMap.P6SuccessorRelationLagDaysName)
            If Not (tLinkRec Is Nothing) Then
                ' The lag is an Integer here. CInt throws on non-numeric text or a value beyond
                ' the Integer range. Units are turned into work minutes as in the v2 overload.
                tLinkLag = CInt(tLinkRec.Value)
                ' Worked example with Days units: a lag of 1.5 rounds to 2 under CInt, then
                ' becomes 2 × conWorkMinutesPerDay, converted again by CInt.
                Select Case pP6XmlMap.P6SuccessorRelationLagUnits
                    Case DalreliaGeneral.eLinkLagDurationUnits.Days
                        tLinkLag = CInt(tLinkLag * conWorkMinutesPerDay)
                    Case DalreliaGeneral.eLinkLagDurationUnits.Hours
                        tLinkLag = CInt(tLinkLag * conMinutesPerHour)
                End Select
            Else
                tP6LinkLag = ""
                Debug.Print("Invalid Link Lag")
                ' A missing lag element skips the record the same way.
                Continue For
            End If
            If tP6PredActivityID > 0 Then
                If tP6SuccActivityID > 0 Then
                    ' The Integer lag is widened with CLng for the link list, which takes the same
                    ' type of value the v2 overload passes.
                    tCopiedLinksList.Add("0", tP6PredActivityID, tP6SuccActivityID, tDalreliaLinkType, CLng(tLinkLag))
                Else
                    Debug.Print("Cannot Find SuccID:" & tP6SuccessorUID)
                End If
            Else
                Debug.Print("Cannot Find PredID:" & tP6PredecessorUID)
            End If
        Next
        '-----add links in Dalrelia
        tRelations = tTasks.AddRelationshipsCheckLinkIntegrity(tCopiedLinksList)
        ' As in v2, any relationships returned from the integrity check are listed in a window
        ' opened without waiting.
        If Not (tRelations Is Nothing) Then
            If (tRelations.Count > 0) Then
                Dim tfrmResource As New frmTableLinks(pProject, tRelations)
                tfrmResource.Text = "Circular Relationships Found:"
                tfrmResource.Show()
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Maps the four relation labels to link types. Any other text, including labels with extra or
    ''' missing spaces, becomes FinishToStart.
    ''' </summary>
    Private Function DalreliaLinkFromP6RelationType(ByVal pType As String) As DalreliaGeneral.eRelationType
        Select Case pType
            Case "Start to Start"
                Return DalreliaGeneral.eRelationType.StartToStart
            Case "Finish to Start"
                Return DalreliaGeneral.eRelationType.FinishToStart
            Case "Finish to Finish"
                Return DalreliaGeneral.eRelationType.FinishToFinish
            Case "Start to Finish"
                Return DalreliaGeneral.eRelationType.StartToFinish
            Case Else
                Return DalreliaGeneral.eRelationType.FinishToStart

        End Select
    End Function
    ''' <summary>
    ''' Numeric relation codes: 0 is finish-to-start, 1 finish-to-finish, 2 start-to-start and 3
    ''' start-to-finish. Every other number, negative ones included, gives finish-to-start. The v2
    ''' link reader calls the map's DalreliaLinkType method rather than this one.
    ''' </summary>
    Public Function DalreliaLinkType(ByVal pP6LinkType As Integer) As DalreliaGeneral.eRelationType
        Select Case pP6LinkType
            Case 2
                Return DalreliaGeneral.eRelationType.StartToStart
            Case 0
                Return DalreliaGeneral.eRelationType.FinishToStart
            Case 1
                Return DalreliaGeneral.eRelationType.FinishToFinish
            Case 3
                Return DalreliaGeneral.eRelationType.StartToFinish
            Case Else
                Return DalreliaGeneral.eRelationType.FinishToStart

        End Select
    End Function
    ''' <summary>
    ''' Returns the relation type's own enum value as an Integer for the four known types, so the
    ''' numbers follow eRelationType rather than the 0 to 3 codes of DalreliaLinkType. Any other
    ''' value gives FinishToFinish's number.
    ''' </summary>
    Public Function P6LinkType(ByVal pDalreliaLinkType As DalreliaGeneral.eRelationType) As Integer
        Select Case pDalreliaLinkType
            Case DalreliaGeneral.eRelationType.StartToFinish
                Return DalreliaGeneral.eRelationType.StartToFinish
            Case DalreliaGeneral.eRelationType.FinishToFinish
                Return DalreliaGeneral.eRelationType.FinishToFinish
            Case DalreliaGeneral.eRelationType.FinishToStart
                Return DalreliaGeneral.eRelationType.FinishToStart
            Case DalreliaGeneral.eRelationType.StartToStart
                Return DalreliaGeneral.eRelationType.StartToStart
            Case Else
                Return DalreliaGeneral.eRelationType.FinishToFinish

        End Select
    End Function
    ''' <summary>
    ''' WBS-path task pass. For each activity record it picks the band carrying the activity's WBS
    ''' id, repairs missing dates, creates the task with codes, milestone flag, actuals and
    ''' remaining duration, then adds it to the project, to its band row and to mActivityIDs. After
    ''' the loop the root band spans are recomputed. An exception shows a message and returns False,
    ''' which stops codes and relationships in the caller.
    ''' </summary>
    Private Function AddP6TaskRecordsFromWBS(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                             ByVal pP6XmlMap As cP6v2ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create tasks in  the WBS Bands, add to band rows
        'Inputs:   
        'Outputs: 
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        Dim tCurrentBand As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows

        Dim tTaskNew As cTask
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tSaveMilestone As Boolean

        '++++getting tasks - to improve performance
        '+++++adding tasks
        Dim tTaskMinGap As Integer = 0
        Dim tResetTaskNametoDefaultLength As Boolean = True
        ' Both settings are read once per call and passed to every AddTaskToBandAndRow call, so a
        ' settings change during the import has no effect on it.
        tTaskMinGap = My.Settings.DalreliaTasksDateMinGap
        tResetTaskNametoDefaultLength = My.Settings.DalreliaTasksNameResetToTaskLength
        Try


            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            Dim tBandOfLastTask As cBand = Nothing
            sChangeSubBandErrorIgnore = False

            '---start adding tasks
            With pP6XmlMap
                For Each tRec In pXMLRecords
                    ' The map's activity properties read below come from this record, so it must
                    ' be set first.
                    .P6XmlActivityRec = tRec

                    Dim tP6UID As Long = .P6ActivityUID

                    ' Activities are placed under the band carrying their WBS id. A zero or
                    ' negative id, or one that no band carries, puts the activity in the first
                    ' band.
                    If .WbsActivityWbsId > 0 Then
                        tBandOfLastTask = tBands.ItemWithWbsID(.WbsActivityWbsId)
                        If tBandOfLastTask Is Nothing Then
                            tBandOfLastTask = tBands.FirstBand
                        End If
                    Else
                        tBandOfLastTask = tBands.FirstBand
                    End If

                    '+++Code evaluates dates, etc
                    Dim tDateError As Boolean = False
                    '+++++if dates are bad, make Dalrelia task a milestone ( Activities with the same start/end should be milestones)
                    If .Start = Date.MaxValue Then
                        tDateError = True
                        If .Finish = Date.MinValue Then
                            tSaveMilestone = False
                        Else
                            .Start = .Finish
                            tSaveMilestone = True
                        End If
                    ElseIf .Finish = Date.MinValue Then
                        tDateError = True
                        .Finish = .Start
                        tSaveMilestone = True
                    Else
                        tSaveMilestone = True
                    End If

                    If tSaveMilestone Then

                        If Not (tBandOfLastTask Is Nothing) Then
                            '+++++add activity to list
                            tTaskNew = New cTask(pProject, tP6UID, .P6ActivityDescription, .Start, .Finish, tProperties, "1")
                            SaveSearchCodesForTask(pProject, tTaskNew, pP6XmlMap)

                            ' Only repaired records are flagged. An activity whose file dates
                            ' already match is not marked as a milestone here.
                            If tDateError Then tTaskNew.Milestone = True
                            '+++since calc is in days, contraint time is not relevant
                            '+++for P3, since P6 needs milestones to be one day

                            If .StartIsActualDate Then tTaskNew.ActualStart = .Start
                            ' Actual start and finish are copied only when the map reports them as
                            ' actuals, and they use the possibly repaired dates.
                            If .FinishIsActualDate Then tTaskNew.ActualFinish = .Finish
                            'Remaining Duration in Initial Hours

                            If .RemainingDuration = 0 Then
                                ' A zero remaining duration always gives zero. A remaining
                                ' duration equal to the planned one gives the task's full
                                ' Duration, and other values go through the unit switch.
                                tTaskNew.DurationRemainingMinutes = 0
                            ElseIf .PlannedDuration = .RemainingDuration Then
                                tTaskNew.DurationRemainingMinutes = tTaskNew.Duration
                            Else
                                ' Each unit converts to minutes and overrides the constructor's
                                ' value only when it differs. Hours are multiplied by 60, so 4.5
                                ' hours give 270 minutes; Minutes are taken as read, with CLng
                                ' rounding 90.5 to 90. Any other unit leaves the remaining
                                ' duration as the constructor set it.
                                Select Case .P6ActivityDurationUnits
                                    Case DalreliaGeneral.eActivityDurationUnits.Days
                                        '+++dalrelia default task is one day
                                        If (.RemainingDuration) <> tTaskNew.DurationDays Then
                                            ' The Days test compares against DurationDays, while
                                            ' the Hours and Minutes tests compare against
                                            ' Duration, so only this case compares in days.
                                            tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conWorkMinutesPerDay)
                                        End If
                                    ' The hours value is converted to minutes first, so the
                                    ' comparison with Duration is made in minutes.
                                    Case DalreliaGeneral.eActivityDurationUnits.Hours
                                        'Remaining Duration was being saved incorrectly in one XML file by adding half-days to hours, done in Option files
                                        Dim tRemainingMinutes As Long = CLng(.RemainingDuration * conMinutesPerHour)
                                        If tRemainingMinutes <> tTaskNew.Duration Then
                                            tTaskNew.DurationRemainingMinutes = tRemainingMinutes
                                        End If
                                    Case DalreliaGeneral.eActivityDurationUnits.Minutes
                                        '+++dalrelia default is one hour
                                        If (.RemainingDuration) <> tTaskNew.Duration Then
                                            tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration)
                                        End If
                                End Select
                            End If
                            ' The trimmed id is the key in mActivityIDs, so ids differing only by
                            ' surrounding spaces collide there.
                            tTaskNew.ActivityID = Trim(.P6ActivityID)
                            tTaskNew.gID = .P6ActivityGUID
                            tTaskNew.ImportCalendarID = .P6ActivityCalendarId

                            ' The task joins the project and its band row before AddActivityID. A
                            ' task whose id is rejected there still appears in the chart but is
                            ' not counted or found by id.
                            tTasks.Add(tTaskNew)
                            tBandOfLastTask.AddTaskToBandAndRow(tTaskNew, tRows, False, tTaskMinGap, tResetTaskNametoDefaultLength)
                            tBandOfLastTask = Nothing
                            AddActivityID(tTaskNew)
                        Else
                            Debug.Print("Band problem")
                        End If
                    Else
                        '+++date problem
                        Debug.Print("Date Problem")
                    End If
                Next
                '++++add 8/6/2012 to cause Band Start/Finishes to be updated
                tBands.ResetRootBandsSpanStartEnd()
            End With
            Return True
        Catch tEx As Exception
            MsgBox("Unable to Open P6 XML File:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' v7 version of the WBS task pass. Its one difference is that a finish after the project's end
    ''' day is cut back to that day before the task is created.
    ''' </summary>
    Private Function AddP6TaskRecordsFromWBS(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                             ByVal pP6XmlMap As cP6v7ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create tasks in  the WBS Bands, add to band rows
        'Inputs:   
        'Outputs: 
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        Dim tCurrentBand As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows

        Dim tTaskNew As cTask
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tSaveMilestone As Boolean

        '++++getting tasks - to improve performance
        '+++++adding tasks
        Dim tTaskMinGap As Integer = 0
        Dim tResetTaskNametoDefaultLength As Boolean = True
        tTaskMinGap = My.Settings.DalreliaTasksDateMinGap
        tResetTaskNametoDefaultLength = My.Settings.DalreliaTasksNameResetToTaskLength
        Try


            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            Dim tBandOfLastTask As cBand = Nothing
            sChangeSubBandErrorIgnore = False

            '---start adding tasks
            With pP6XmlMap
                For Each tRec In pXMLRecords
                    .P6XmlActivityRec = tRec

                    Dim tP6UID As Long = .P6ActivityUID

                    ' Band choice follows the WBS id exactly as in v2, with the first band as
                    ' fallback.
                    If .WbsActivityWbsId > 0 Then
                        tBandOfLastTask = tBands.ItemWithWbsID(.WbsActivityWbsId)
                        If tBandOfLastTask Is Nothing Then
                            tBandOfLastTask = tBands.FirstBand
                        End If
                    Else
                        tBandOfLastTask = tBands.FirstBand
                    End If

                    '+++Code evaluates dates, etc
                    Dim tDateError As Boolean = False
                    '+++++if dates are bad, make Dalrelia task a milestone ( Activities with the same start/end should be milestones)
                    If .Start = Date.MaxValue Then
                        tDateError = True
                        If .Finish = Date.MinValue Then
                            tSaveMilestone = False
                        Else
                            .Start = .Finish
                            tSaveMilestone = True
                        End If
                    ElseIf .Finish = Date.MinValue Then
                        tDateError = True
                        .Finish = .Start
                        tSaveMilestone = True
                    Else
                        tSaveMilestone = True
                    End If

                    If tSaveMilestone Then

                        If Not (tBandOfLastTask Is Nothing) Then
                            ' Clipping runs after the date repair, so a repaired point task is
                            ' clipped too. Only the finish changes: an activity finishing past
                            ' ProjectEndDay ends on it, and its actual finish, when set below, is
                            ' the clipped date.
                            If .Finish > pProject.ProjectEndDay.DayDate Then
                                .Finish = pProject.ProjectEndDay.DayDate
                            End If
                            '+++++add activity to list
                            tTaskNew = New cTask(pProject, tP6UID, .P6ActivityDescription, .Start, .Finish, tProperties, "1")
                            SaveSearchCodesForTask(pProject, tTaskNew, pP6XmlMap)

                            If tDateError Then tTaskNew.Milestone = True
                            '+++since calc is in days, contraint time is not relevant
                            '+++for P3, since P6 needs milestones to be one day

                            If .StartIsActualDate Then tTaskNew.ActualStart = .Start
                            If .FinishIsActualDate Then tTaskNew.ActualFinish = .Finish
                            'Remaining Duration in Initial Hours

                            If .RemainingDuration = 0 Then
                                tTaskNew.DurationRemainingMinutes = 0
                            ElseIf .PlannedDuration = .RemainingDuration Then
                                tTaskNew.DurationRemainingMinutes = tTaskNew.Duration
                            Else
                                ' Same unit switch as in v2: days compared in days, hours and
                                ' minutes compared in minutes.
                                Select Case .P6ActivityDurationUnits
                                    Case DalreliaGeneral.eActivityDurationUnits.Days
                                        '+++dalrelia default task is one day
                                        If (.RemainingDuration) <> tTaskNew.DurationDays Then
                                            tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conWorkMinutesPerDay)
                                        End If
                                    Case DalreliaGeneral.eActivityDurationUnits.Hours
                                        'Remaining Duration was being saved incorrectly in one XML file by adding half-days to hours, done in Option files
                                        Dim tRemainingMinutes As Long = CLng(.RemainingDuration * conMinutesPerHour)
                                        If tRemainingMinutes <> tTaskNew.Duration Then
                                            tTaskNew.DurationRemainingMinutes = tRemainingMinutes
                                        End If
                                    Case DalreliaGeneral.eActivityDurationUnits.Minutes
                                        '+++dalrelia default is one hour
                                        If (.RemainingDuration) <> tTaskNew.Duration Then
                                            tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration)
                                        End If
                                End Select
                            End If
                            tTaskNew.ActivityID = Trim(.P6ActivityID)
                            tTaskNew.gID = .P6ActivityGUID
                            tTaskNew.ImportCalendarID = .P6ActivityCalendarId

                            ' Task, band row, then id registration, in the same order as in v2.
                            tTasks.Add(tTaskNew)
                            tBandOfLastTask.AddTaskToBandAndRow(tTaskNew, tRows, False, tTaskMinGap, tResetTaskNametoDefaultLength)
                            tBandOfLastTask = Nothing
                            AddActivityID(tTaskNew)
                        Else
                            Debug.Print("Band problem")
                        End If
                    Else
                        '+++date problem
                        Debug.Print("Date Problem")
                    End If
                Next
                '++++add 8/6/2012 to cause Band Start/Finishes to be updated
                tBands.ResetRootBandsSpanStartEnd()
            End With
            Return True
        Catch tEx As Exception
            ' Tasks added before the error stay, and False stops codes and relationships in the
            ' caller.
            MsgBox("Unable to Open P6 XML File:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Activity-path task pass. For each record, up to six group levels each give a band name. A
    ''' non-empty name selects or creates that level's band, nests it under the level above and
    ''' becomes the task's band, so the task lands in the deepest level that named a band. Example
    ''' with levels Code1 then Field1: code Area with value North and field Pour give band
    ''' Area-North holding sub-band Pour, and the task goes into Pour. Remaining duration is always
    ''' taken in days.
    ''' </summary>
    Private Function AddP6v2TaskRecordsWithP6ImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                     ByVal pP6XmlMap As cP6v2ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create a Database Task record for the P6 Activity information.TEMP WBS = Activity List
        'Inputs:   
        'Outputs: 
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        Dim tCurrentBand As cBand = Nothing
        Dim tLevel1Band As cBand = Nothing
        Dim tLevel2Band As cBand = Nothing
        Dim tLevel3Band As cBand = Nothing
        Dim tLevel4Band As cBand = Nothing
        Dim tLevel5Band As cBand = Nothing
        Dim tLevel6Band As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows

        Dim tTaskNew As cTask
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tSaveMilestone As Boolean
        '++++getting tasks - to improve performance
        '+++++adding tasks

        Dim tTaskMinGap As Integer = 0
        Dim tResetTaskNametoDefaultLength As Boolean = True
        tTaskMinGap = My.Settings.DalreliaTasksDateMinGap
        tResetTaskNametoDefaultLength = My.Settings.DalreliaTasksNameResetToTaskLength
        Dim tP6ProjectBandId As String = ""
        Dim tP6UID As Long

        Try

            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            Dim tBandOfLastTask As cBand = Nothing
            sChangeSubBandErrorIgnore = False
            With pP6XmlMap
                For Each tRec In pXMLRecords
                    .P6XmlActivityRec = tRec
                    tP6UID = .P6ActivityUID

                    ' When configured, level 1 always sets the task's band. An empty name, or a
                    ' lookup returning Nothing, falls back to the band from the previous record,
                    ' or finally to the first band.
                    If Not (.GroupLevel1 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel1, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            ' Bands are cached per level and looked up again only when the name
                            ' changes, so consecutive records of one group cost a single lookup.
                            If tLevel1Band Is Nothing Then
                                tLevel1Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                ' The cache test compares band names. If GetBandFromCodeName
                                ' returns a band named differently from the requested text, it is
                                ' fetched again on every record.
                                If (tLevel1Band.Name <> tP6ProjectBandId) Then
                                    tLevel1Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                        End If
                        If tLevel1Band Is Nothing Then tLevel1Band = tBands.FirstBand

                        tBandOfLastTask = tLevel1Band

                    End If

                    If Not (.GroupLevel2 = DalreliaGeneral.eP6GroupItem.None) Then
                        ' A level whose name is empty for this record keeps its cached band from
                        ' an earlier record, and deeper levels still use that band as their
                        ' parent.
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel2, pP6XmlMap, tRec)

                        If tP6ProjectBandId <> "" Then
                            If tLevel2Band Is Nothing Then
                                tLevel2Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel2Band.Name <> tP6ProjectBandId) Then
                                    tLevel2Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' The parent link is reapplied on every record, not only when a band
                            ' is new, so the same names twice in a row repeat the same call.
                            If Not (tLevel1Band Is Nothing) And Not (tLevel2Band Is Nothing) Then
                                tLevel2Band.ChangeToSubBandofParentBand(tLevel1Band)
                            End If
                            tBandOfLastTask = tLevel2Band
                        End If
                    End If

                    If Not (.GroupLevel3 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel3, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel3Band Is Nothing Then
                                tLevel3Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel3Band.Name <> tP6ProjectBandId) Then
                                    tLevel3Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' Level 3 nests under level 2's current band, which may come from an
                            ' earlier record if level 2 was empty here.
                            If Not (tLevel2Band Is Nothing) And Not (tLevel3Band Is Nothing) Then
                                tLevel3Band.ChangeToSubBandofParentBand(tLevel2Band)
                            End If
                            tBandOfLastTask = tLevel3Band
                        End If
                    End If


                    If Not (.GroupLevel4 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel4, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel4Band Is Nothing Then
                                tLevel4Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel4Band.Name <> tP6ProjectBandId) Then
                                    tLevel4Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' Level 4 nests under the current level 3 band in the same way.
                            If Not (tLevel3Band Is Nothing) And Not (tLevel4Band Is Nothing) Then
                                tLevel4Band.ChangeToSubBandofParentBand(tLevel3Band)
                            End If
                            tBandOfLastTask = tLevel4Band
                        End If
                    End If


                    If Not (.GroupLevel5 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel5, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel5Band Is Nothing Then
                                tLevel5Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel5Band.Name <> tP6ProjectBandId) Then
                                    tLevel5Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' Level 5 nests under the current level 4 band.
                            If Not (tLevel4Band Is Nothing) And Not (tLevel5Band Is Nothing) Then
                                tLevel5Band.ChangeToSubBandofParentBand(tLevel4Band)
                            End If
                            tBandOfLastTask = tLevel5Band
                        End If
                    End If

                    If Not (.GroupLevel6 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel6, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel6Band Is Nothing Then
                                tLevel6Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel6Band.Name <> tP6ProjectBandId) Then
                                    tLevel6Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' Level 6 is the deepest level and nests under the current level 5
                            ' band.
                            If Not (tLevel5Band Is Nothing) And Not (tLevel6Band Is Nothing) Then
                                tLevel6Band.ChangeToSubBandofParentBand(tLevel5Band)
                            End If
                            tBandOfLastTask = tLevel6Band
                        End If
                    End If

                    ' With no level configured the task goes to the first band; with levels
                    ' configured, level 1 has normally set a band already.
                    If tBandOfLastTask Is Nothing Then
                        If tLevel1Band Is Nothing Then
                            tBandOfLastTask = tBands.FirstBand
                        Else
                            tBandOfLastTask = tLevel1Band
                        End If
                    End If
                    '+++Code evaluates dates, etc
                    Dim tDateError As Boolean = False
                    '+++++if dates are bad, make Dalrelia task a milestone ( Activities with the same start/end should be milestones)
                    If .Start = Date.MaxValue Then
                        tDateError = True
                        If .Finish = Date.MinValue Then
                            tSaveMilestone = False
                        Else
                            .Start = .Finish
                            tSaveMilestone = True
                        End If
                    ElseIf .Finish = Date.MinValue Then
                        tDateError = True
                        .Finish = .Start
                        tSaveMilestone = True
                    Else
                        tSaveMilestone = True
                    End If

                    If tSaveMilestone Then

                        If Not (tBandOfLastTask Is Nothing) Then
                            '+++++add activity to list
                            tTaskNew = New cTask(pProject, tP6UID, .P6ActivityDescription, .Start, .Finish, tProperties, "1")
                            SaveSearchCodesForTask(pProject, tTaskNew, pP6XmlMap)

                            If tDateError Then tTaskNew.Milestone = True

                            '+++since calc is in days, contraint time is not relevant
                            '+++for P3, since P6 needs milestones to be one day


                            If .StartIsActualDate Then tTaskNew.ActualStart = .Start
                            If .FinishIsActualDate Then tTaskNew.ActualFinish = .Finish
                            'Remaining Duration in Initial Hours

                            If .RemainingDuration = 0 Then
                                ' Unlike the WBS pass, there is no unit switch and no
                                ' planned-versus-remaining check. Any remaining value that differs
                                ' from the task's day count is read as days, so 2.5 becomes 2.5 ×
                                ' conWorkMinutesPerDay, rounded by CLng.
                                tTaskNew.DurationRemainingMinutes = 0
                            Else
                                If .RemainingDuration <> tTaskNew.DurationDays Then
                                    tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conWorkMinutesPerDay)
                                End If
                            End If
                            tTaskNew.ActivityID = Trim(.P6ActivityID)
                            tTaskNew.gID = .P6ActivityGUID
                            tTaskNew.ImportCalendarID = .P6ActivityCalendarId

                            tTasks.Add(tTaskNew)
                            ' The band receives the task in its row with the settings read at the
                            ' start. Clearing tBandOfLastTask afterwards makes the next record
                            ' choose its band afresh.
                            tBandOfLastTask.AddTaskToBandAndRow(tTaskNew, tRows, False, tTaskMinGap, tResetTaskNametoDefaultLength)
                            tBandOfLastTask = Nothing
                            AddActivityID(tTaskNew)
                        Else
                            Debug.Print("Band problem")
                        End If
                    Else
                        '+++date problem
                        Debug.Print("Date Problem")
                    End If
                Next
                '++++add 8/6/2012 to cause Band Start/Finishes to be updated
                tBands.ResetRootBandsSpanStartEnd()
            End With
            Return True
        Catch tEx As Exception
            ' A failure keeps the tasks and bands made so far, and False skips codes,
            ' relationships and the summary in the caller.
            MsgBox("Unable to Open P6 XML File:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' v7 copy of the group-level pass. Unlike the v7 WBS pass, it does not clip finishes to the
    ''' project end.
    ''' </summary>
    Private Function AddP6v7TaskRecordsWithP6ImportMap(ByVal pProject As cDalreliaProject, ByVal pXMLRecords As IEnumerable(Of XElement), _
                                                     ByVal pP6XmlMap As cP6v7ImportMap) As Boolean
        '****************************************************************************************************************************
        'Purpose: Create a Database Task record for the P6 Activity information.TEMP WBS = Activity List
        'Inputs:   
        'Outputs: 
        '****************************************************************************************************************************
        Dim tBandIndex As Long
        Dim tCurrentBand As cBand = Nothing
        Dim tLevel1Band As cBand = Nothing
        Dim tLevel2Band As cBand = Nothing
        Dim tLevel3Band As cBand = Nothing
        Dim tLevel4Band As cBand = Nothing
        Dim tLevel5Band As cBand = Nothing
        Dim tLevel6Band As cBand = Nothing
        Dim tBands As colBands
        Dim tProjectSpan As cProjectSpan
        Dim tProperties As cProperties
        Dim tRows As colChartRows

        Dim tTaskNew As cTask
        Dim tTasks As colTasks
        Dim tCopiedLinksList As New cCopiedLinksList
        Dim tSaveMilestone As Boolean
        '++++getting tasks - to improve performance
        '+++++adding tasks

        Dim tTaskMinGap As Integer = 0
        Dim tResetTaskNametoDefaultLength As Boolean = True
        tTaskMinGap = My.Settings.DalreliaTasksDateMinGap
        tResetTaskNametoDefaultLength = My.Settings.DalreliaTasksNameResetToTaskLength
        Dim tP6ProjectBandId As String = ""
        Dim tP6UID As Long

        Try

            '+++++set up project variables
            tProperties = pProject.Properties
            tBands = pProject.Bands
            tTasks = pProject.Tasks
            tRows = pProject.ProjChart.ChartRows
            tProjectSpan = pProject.ProjSpan

            '----for creating the bands, are we starting  new set of bands or adding to existing bands
            If tBands.Count > 0 Then
                tBandIndex = tBands.LastBand.ID + 1
            Else
                tBandIndex = 0
            End If

            Dim tBandOfLastTask As cBand = Nothing
            sChangeSubBandErrorIgnore = False
            With pP6XmlMap
                For Each tRec In pXMLRecords
                    .P6XmlActivityRec = tRec
                    tP6UID = .P6ActivityUID
                    ' The group levels are evaluated from 1 to 6, each overriding the task's band
                    ' when it yields a name.
                    If Not (.GroupLevel1 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel1, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel1Band Is Nothing Then
                                tLevel1Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel1Band.Name <> tP6ProjectBandId) Then
                                    tLevel1Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                        End If
                        ' Level 1 falls back to the first band when no level 1 band could be found
                        ' or made.
                        If tLevel1Band Is Nothing Then tLevel1Band = tBands.FirstBand

                        tBandOfLastTask = tLevel1Band

                    End If

                    If Not (.GroupLevel2 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel2, pP6XmlMap, tRec)

                        If tP6ProjectBandId <> "" Then
                            If tLevel2Band Is Nothing Then
                                tLevel2Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel2Band.Name <> tP6ProjectBandId) Then
                                    tLevel2Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            ' Nesting is applied on every record, as in the v2 pass.
                            If Not (tLevel1Band Is Nothing) And Not (tLevel2Band Is Nothing) Then
                                tLevel2Band.ChangeToSubBandofParentBand(tLevel1Band)
                            End If
                            tBandOfLastTask = tLevel2Band
                        End If
                    End If

                    If Not (.GroupLevel3 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel3, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel3Band Is Nothing Then
                                tLevel3Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel3Band.Name <> tP6ProjectBandId) Then
                                    tLevel3Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            If Not (tLevel2Band Is Nothing) And Not (tLevel3Band Is Nothing) Then
                                tLevel3Band.ChangeToSubBandofParentBand(tLevel2Band)
                            End If
                            tBandOfLastTask = tLevel3Band
                        End If
                    End If


                    If Not (.GroupLevel4 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel4, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel4Band Is Nothing Then
                                tLevel4Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel4Band.Name <> tP6ProjectBandId) Then
                                    tLevel4Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            If Not (tLevel3Band Is Nothing) And Not (tLevel4Band Is Nothing) Then
                                tLevel4Band.ChangeToSubBandofParentBand(tLevel3Band)
                            End If
                            tBandOfLastTask = tLevel4Band
                        End If
                    End If


                    If Not (.GroupLevel5 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel5, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel5Band Is Nothing Then
                                tLevel5Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel5Band.Name <> tP6ProjectBandId) Then
                                    tLevel5Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            If Not (tLevel4Band Is Nothing) And Not (tLevel5Band Is Nothing) Then
                                tLevel5Band.ChangeToSubBandofParentBand(tLevel4Band)
                            End If
                            tBandOfLastTask = tLevel5Band
                        End If
                    End If

                    If Not (.GroupLevel6 = DalreliaGeneral.eP6GroupItem.None) Then
                        tP6ProjectBandId = GetBandNameFromGroupLevel(.GroupLevel6, pP6XmlMap, tRec)
                        If tP6ProjectBandId <> "" Then
                            If tLevel6Band Is Nothing Then
                                tLevel6Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                            Else
                                If (tLevel6Band.Name <> tP6ProjectBandId) Then
                                    tLevel6Band = GetBandFromCodeName(tP6ProjectBandId, pProject, tBands, tProperties, tRows)
                                End If
                            End If
                            If Not (tLevel5Band Is Nothing) And Not (tLevel6Band Is Nothing) Then
                                tLevel6Band.ChangeToSubBandofParentBand(tLevel5Band)
                            End If
                            tBandOfLastTask = tLevel6Band
                        End If
                    End If

                    ' Records with no configured level land in the first band.
                    If tBandOfLastTask Is Nothing Then
                        If tLevel1Band Is Nothing Then
                            tBandOfLastTask = tBands.FirstBand
                        Else
                            tBandOfLastTask = tLevel1Band
                        End If
                    End If
                    '+++Code evaluates dates, etc
                    Dim tDateError As Boolean = False
                    '+++++if dates are bad, make Dalrelia task a milestone ( Activities with the same start/end should be milestones)
                    If .Start = Date.MaxValue Then
                        tDateError = True
                        If .Finish = Date.MinValue Then
                            tSaveMilestone = False
                        Else
                            .Start = .Finish
                            tSaveMilestone = True
                        End If
                    ElseIf .Finish = Date.MinValue Then
                        tDateError = True
                        .Finish = .Start
                        tSaveMilestone = True
                    Else
                        tSaveMilestone = True
                    End If

                    If tSaveMilestone Then

                        If Not (tBandOfLastTask Is Nothing) Then
                            '+++++add activity to list
                            tTaskNew = New cTask(pProject, tP6UID, .P6ActivityDescription, .Start, .Finish, tProperties, "1")
                            SaveSearchCodesForTask(pProject, tTaskNew, pP6XmlMap)

                            If tDateError Then tTaskNew.Milestone = True

                            '+++since calc is in days, contraint time is not relevant
                            '+++for P3, since P6 needs milestones to be one day


                            If .StartIsActualDate Then tTaskNew.ActualStart = .Start
                            If .FinishIsActualDate Then tTaskNew.ActualFinish = .Finish
                            'Remaining Duration in Initial Hours

                            If .RemainingDuration = 0 Then
                                tTaskNew.DurationRemainingMinutes = 0
                            Else
                                ' Remaining duration is always interpreted as days in this pass.
                                If .RemainingDuration <> tTaskNew.DurationDays Then
                                    tTaskNew.DurationRemainingMinutes = CLng(.RemainingDuration * conWorkMinutesPerDay)
                                End If
                            End If
                            tTaskNew.ActivityID = Trim(.P6ActivityID)
                            tTaskNew.gID = .P6ActivityGUID
                            tTaskNew.ImportCalendarID = .P6ActivityCalendarId

                            tTasks.Add(tTaskNew)
                            tBandOfLastTask.AddTaskToBandAndRow(tTaskNew, tRows, False, tTaskMinGap, tResetTaskNametoDefaultLength)
                            tBandOfLastTask = Nothing
                            ' Registration after insertion: a rejected id leaves the task in the
                            ' chart but out of the count.
                            AddActivityID(tTaskNew)
                        Else
                            Debug.Print("Band problem")
                        End If
                    Else
                        '+++date problem
                        Debug.Print("Date Problem")
                    End If
                Next
                '++++add 8/6/2012 to cause Band Start/Finishes to be updated
                tBands.ResetRootBandsSpanStartEnd()
            End With
            Return True
        Catch tEx As Exception
            MsgBox("Unable to Open P6 XML File:" & vbCr & tEx.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the six code names of the current activity into the task's search code ids. Only a
    ''' numeric name is stored: 17 gives 17 and 12.6 is rounded by CLng to 13. A name such as A7, or
    ''' an empty one, leaves that id as the task already had it.
    ''' </summary>
    Private Sub SaveSearchCodesForTask(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pP6XmlMap As cP6v2ImportMap)
        '****************************************************************************************************************************
        'Purpose: save the numeric search code ids of the activity to the task
        'Inputs:  
        'Outputs: 
        '****************************************************************************************************************************
        With pP6XmlMap
            If Not (.Code1Name = "") Then
                ' IsNumeric guards CLng, so only text that converts reaches the assignment.
                If IsNumeric(.Code1Name) Then
                    pTask.TaskSearchCode1ID = CLng(.Code1Name)
                End If
            End If
            If Not (.Code2Name = "") Then
                If IsNumeric(.Code2Name) Then
                    pTask.TaskSearchCode2ID = CLng(.Code2Name)
                End If
            End If
            If Not (.Code3Name = "") Then
                If IsNumeric(.Code3Name) Then
                    pTask.TaskSearchCode3ID = CLng(.Code3Name)
                End If
            End If
            If Not (.Code4Name = "") Then
                If IsNumeric(.Code4Name) Then
                    pTask.TaskSearchCode4ID = CLng(.Code4Name)
                End If
            End If
            If Not (.Code5Name = "") Then
                If IsNumeric(.Code5Name) Then
                    pTask.TaskSearchCode5ID = CLng(.Code5Name)
                End If
            End If
            If Not (.Code6Name = "") Then
                If IsNumeric(.Code6Name) Then
                    pTask.TaskSearchCode6ID = CLng(.Code6Name)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' v7 version with the same numeric-only rule for all six code slots.
    ''' </summary>
    Private Sub SaveSearchCodesForTask(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pP6XmlMap As cP6v7ImportMap)
        '****************************************************************************************************************************
        'Purpose: save the numeric search code ids of the activity to the task
        'Inputs:  
        'Outputs: 
        '****************************************************************************************************************************
        With pP6XmlMap
            If Not (.Code1Name = "") Then
                If IsNumeric(.Code1Name) Then
                    pTask.TaskSearchCode1ID = CLng(.Code1Name)
                End If
            End If
            If Not (.Code2Name = "") Then
                If IsNumeric(.Code2Name) Then
                    pTask.TaskSearchCode2ID = CLng(.Code2Name)
                End If
            End If
            If Not (.Code3Name = "") Then
                If IsNumeric(.Code3Name) Then
                    pTask.TaskSearchCode3ID = CLng(.Code3Name)
                End If
            End If
            If Not (.Code4Name = "") Then
                If IsNumeric(.Code4Name) Then
                    pTask.TaskSearchCode4ID = CLng(.Code4Name)
                End If
            End If
            If Not (.Code5Name = "") Then
                If IsNumeric(.Code5Name) Then
                    pTask.TaskSearchCode5ID = CLng(.Code5Name)
                End If
            End If
            If Not (.Code6Name = "") Then
                If IsNumeric(.Code6Name) Then
                    pTask.TaskSearchCode6ID = CLng(.Code6Name)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Registers a created task in mActivityIDs under its activity id and returns the task's ID, or
    ''' 0 when it is not registered. An empty id shows a message and is not registered. For a
    ''' repeated id, the duplicate message appears, then SortedList.Add throws because the key
    ''' exists, the Catch shows a second message and 0 is returned, leaving the first task under
    ''' that key.
    ''' </summary>
    Private Function AddActivityID(ByRef Value As cTask) As Long
        '****************************************************************************************************************************
        'Purpose: Add the activity to the list of activities
        'Inputs:  cTask
        'Outputs: Long
        '****************************************************************************************************************************
        With Value
            ' An empty id cannot be a key here, so the task stays in the project but is not
            ' counted.
            If .ActivityID = "" Then
                MsgBox("Invalid Activity ID for DalreLia ID:" & .ID, MsgBoxStyle.Critical)
                Return 0
            End If

            '++++now add to activity list
            Try
                If mActivityIDs.ContainsKey(.ActivityID) Then
                    MsgBox("Duplicate Activity ID:" & .ActivityID, MsgBoxStyle.Critical)
                End If

                ' Add throws on an existing key, so after the duplicate message control moves to
                ' the Catch below.
                mActivityIDs.Add(.ActivityID, Value)

            Catch tEx As Exception
                MsgBox("Error Creating Activity ID:" & .ActivityID, MsgBoxStyle.Critical)
                Return 0
            End Try
            ' Reached only for a newly registered id.
            Return .ID
        End With
    End Function
End Module
