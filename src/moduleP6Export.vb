Imports System.IO
Imports System.Xml

''' <summary>
''' Writes a project as a Primavera P6 XML file, 6.2 or 7, in the shape moduleP6 reads back: a
''' BusinessObjects (6.2) or APIBusinessObjects (7) root in the version's namespace holding one
''' Project with its WBS, Activity and Relationship records, and a Calendar with the holidays.
''' Durations and lags are written in the units of the P6 import settings (P6ActivityDurationUnits,
''' P6RelationLagUnits), and 6.2 relation types as the numeric codes of those settings, so an
''' import with the same settings gives the same activities and links.
''' </summary>
Module moduleP6Export
    Private Const P6v2Namespace As String = "http://schemas.primavera.com/2008/API/6.2/prmbo"
    Private Const P6v7Namespace As String = "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"

    Public Sub SaveProjectAsP6v2XML(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String, ByVal pXMLDialog As FileDialog)
        SaveProjectAsP6XML(pProject, pPath, pFileName, pXMLDialog, P6v2Namespace)
    End Sub

    Public Sub SaveProjectAsP6v7XML(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String, ByVal pXMLDialog As FileDialog)
        SaveProjectAsP6XML(pProject, pPath, pFileName, pXMLDialog, P6v7Namespace)
    End Sub

    ''' <summary>
    ''' Asks for the file in pXMLDialog, starting in pPath with pFileName, and writes the project
    ''' there in the namespace given. The folder is created when missing.
    ''' </summary>
    Private Sub SaveProjectAsP6XML(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String, _
                                   ByVal pXMLDialog As FileDialog, ByVal pNamespace As String)
        Dim tFileStream As FileStream = Nothing
        Dim tXmlTextWriter As XmlTextWriter = Nothing

        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, vbInformation)
                Exit Sub
            End If
        End If
        pXMLDialog.InitialDirectory = pPath
        pXMLDialog.DefaultExt = "xml"
        pXMLDialog.FileName = pFileName
        pXMLDialog.Filter = My.Settings.DalreliaXMLFileFilters
        If pXMLDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim tFileName As String = pXMLDialog.FileName
        Try
            tFileStream = File.Create(tFileName)
            tXmlTextWriter = New XmlTextWriter(tFileStream, System.Text.Encoding.UTF8)
            tXmlTextWriter.Formatting = Formatting.Indented
            tXmlTextWriter.Indentation = 4
            tXmlTextWriter.WriteStartDocument()
            WriteDalreliaProjectAsP6XML(pProject, tXmlTextWriter, pNamespace)
            tXmlTextWriter.WriteEndDocument()
            tXmlTextWriter.Close()
            My.Settings.DalreliaXMLFileName = Path.GetFileName(tFileName)
            MsgBox("Primavera P6 XML File has been Saved" & vbCrLf & tFileName, MsgBoxStyle.Information)
        Catch tEx As Exception
            MsgBox("Unable to Save Primavera P6 XML File:" & vbCrLf & tFileName & vbCrLf & tEx.Message, MsgBoxStyle.Critical)
        Finally
            If tXmlTextWriter IsNot Nothing Then tXmlTextWriter.Close()
            If tFileStream IsNot Nothing Then tFileStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the root element. The first band is the project's own band: its
    ''' activities point to the project's WBS ObjectId and its name becomes the project Id, so the
    ''' import puts them back in its first band. Every other band is one WBS record whose ObjectId
    ''' is the band ID. Activities carry the task ID as ObjectId, which links refer to.
    ''' </summary>
    Public Sub WriteDalreliaProjectAsP6XML(ByVal pProject As cDalreliaProject, ByVal pXmlTextWriter As XmlTextWriter, ByVal pNamespace As String)
        Dim tRootBand As cBand = pProject.Bands.FirstBand
        ' The project ObjectId must differ from every WBS ObjectId, since top WBS records name it as
        ' their parent.
        Dim tProjectObjectId As Long = 0
        For Each tBand As cBand In pProject.Bands.BandList
            If tBand.ID > tProjectObjectId Then tProjectObjectId = tBand.ID
        Next
        tProjectObjectId += 1

        With pXmlTextWriter
            ' P6 7 names its root APIBusinessObjects, where 6.2 has BusinessObjects.
            If pNamespace = P6v7Namespace Then
                .WriteStartElement("APIBusinessObjects", pNamespace)
            Else
                .WriteStartElement("BusinessObjects", pNamespace)
            End If
            .WriteStartElement("Project")
            WriteXmlStringElement(pXmlTextWriter, "ObjectId", tProjectObjectId.ToString)
            If tRootBand IsNot Nothing Then
                WriteXmlStringElement(pXmlTextWriter, "Id", tRootBand.Name)
            End If
            WriteXmlStringElement(pXmlTextWriter, "GUID", P6Guid(pProject.gID))
            WriteXmlStringElement(pXmlTextWriter, "Name", pProject.Name)
            WriteXmlStringElement(pXmlTextWriter, "PlannedStartDate", P6Date(pProject.Tasks.SpanStart))
            WriteXmlStringElement(pXmlTextWriter, "ScheduledFinishDate", P6Date(pProject.Tasks.SpanEnd))

            For Each tBand As cBand In pProject.Bands.BandList
                If Not tBand Is tRootBand Then
                    .WriteStartElement("WBS")
                    WriteXmlStringElement(pXmlTextWriter, "ObjectId", tBand.ID.ToString)
                    If tBand.ParentBand Is Nothing OrElse tBand.ParentBand Is tRootBand Then
                        WriteXmlStringElement(pXmlTextWriter, "ParentObjectId", tProjectObjectId.ToString)
                    Else
                        WriteXmlStringElement(pXmlTextWriter, "ParentObjectId", tBand.ParentBand.ID.ToString)
                    End If
                    WriteXmlStringElement(pXmlTextWriter, "SequenceNumber", tBand.WbsSequenceNumber.ToString)
                    WriteXmlStringElement(pXmlTextWriter, "Name", tBand.Name)
                    WriteXmlStringElement(pXmlTextWriter, "GUID", P6Guid(tBand.gID))
                    .WriteEndElement()
                End If
            Next

            For Each tTask As cTask In pProject.Tasks.TaskList
                WriteTaskAsP6XML(tTask, tRootBand, tProjectObjectId, pXmlTextWriter)
            Next

            Dim tRelationshipObjectId As Long = 0
            For Each tLink As cRelationship In pProject.Relationships.RelationsList
                tRelationshipObjectId += 1
                .WriteStartElement("Relationship")
                WriteXmlStringElement(pXmlTextWriter, "ObjectId", tRelationshipObjectId.ToString)
                WriteXmlStringElement(pXmlTextWriter, "PredecessorActivityObjectId", tLink.Predecessor.ID.ToString)
                WriteXmlStringElement(pXmlTextWriter, "SuccessorActivityObjectId", tLink.Successor.ID.ToString)
                WriteXmlStringElement(pXmlTextWriter, "Type", P6RelationType(tLink.RelationShipType, pNamespace))
                WriteXmlStringElement(pXmlTextWriter, "Lag", P6LagValue(tLink.RelationshipLag))
                .WriteEndElement()
            Next
            .WriteEndElement()

            ' The holidays of the first calendar; the import reads an exception as a holiday when
            ' its WorkTime element is present and empty.
            .WriteStartElement("Calendar")
            WriteXmlStringElement(pXmlTextWriter, "ObjectId", "1")
            WriteXmlStringElement(pXmlTextWriter, "Name", pProject.ProjSpan.Calendars.FirstCalendar.Name)
            WriteXmlStringElement(pXmlTextWriter, "IsDefault", "true")
            .WriteStartElement("HolidayOrExceptions")
            For Each tHoliday As cHoliday In pProject.ProjSpan.Calendars.FirstCalendar.Holidays.HolidayList
                .WriteStartElement("HolidayOrException")
                WriteXmlStringElement(pXmlTextWriter, "Date", Format(tHoliday.HolidayDate, "yyyy-MM-ddT00:00:00"))
                WriteXmlStringElement(pXmlTextWriter, "WorkTime", "")
                .WriteEndElement()
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' One Activity record. A milestone is written without a finish date: the import makes an
    ''' activity with a start and no finish a milestone on its start.
    ''' </summary>
    Private Sub WriteTaskAsP6XML(ByVal pTask As cTask, ByVal pRootBand As cBand, ByVal pProjectObjectId As Long, ByVal pXmlTextWriter As XmlTextWriter)
        With pTask
            pXmlTextWriter.WriteStartElement("Activity")
            WriteXmlStringElement(pXmlTextWriter, "ObjectId", .ID.ToString)
            If .ActivityID <> "" Then
                WriteXmlStringElement(pXmlTextWriter, "Id", .ActivityID)
            Else
                WriteXmlStringElement(pXmlTextWriter, "Id", .ID.ToString)
            End If
            WriteXmlStringElement(pXmlTextWriter, "Name", .Name)
            WriteXmlStringElement(pXmlTextWriter, "GUID", P6Guid(.gID))
            If .Band Is Nothing OrElse .Band Is pRootBand Then
                WriteXmlStringElement(pXmlTextWriter, "WBSObjectId", pProjectObjectId.ToString)
            Else
                WriteXmlStringElement(pXmlTextWriter, "WBSObjectId", .Band.ID.ToString)
            End If
            If .TaskCalendar IsNot Nothing Then
                WriteXmlStringElement(pXmlTextWriter, "CalendarObjectId", .TaskCalendar.ID.ToString)
            End If
            WriteXmlStringElement(pXmlTextWriter, "PlannedDuration", P6DurationValue(.Duration))
            WriteXmlStringElement(pXmlTextWriter, "RemainingDuration", P6DurationValue(.DurationRemainingMinutes))
            If .ActualStart > Date.MinValue Then
                WriteXmlStringElement(pXmlTextWriter, "ActualStartDate", P6Date(.ActualStart))
            End If
            If .ActualFinish > Date.MinValue Then
                WriteXmlStringElement(pXmlTextWriter, "ActualFinishDate", P6Date(.ActualFinish))
            End If
            WriteXmlStringElement(pXmlTextWriter, "PlannedStartDate", P6Date(.Start))
            If Not .Milestone Then
                WriteXmlStringElement(pXmlTextWriter, "PlannedFinishDate", P6Date(.Finish))
            End If
            pXmlTextWriter.WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' P6 7 names the type in words, as DalreliaLinkFromP6RelationType reads it. P6 6.2 gets the
    ''' numeric codes of the P6RelationType settings, as the map's DalreliaLinkType reads them.
    ''' </summary>
    Private Function P6RelationType(ByVal pType As DalreliaGeneral.eRelationType, ByVal pNamespace As String) As String
        If pNamespace = P6v7Namespace Then
            Select Case pType
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return "Start to Start"
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return "Finish to Finish"
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return "Start to Finish"
                Case Else
                    Return "Finish to Start"
            End Select
        Else
            Select Case pType
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return My.Settings.P6RelationTypeSS.ToString
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return My.Settings.P6RelationTypeFF.ToString
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return My.Settings.P6RelationTypeSF.ToString
                Case Else
                    Return My.Settings.P6RelationTypeFS.ToString
            End Select
        End If
    End Function

    ''' <summary>
    ''' A duration in work minutes, in the P6ActivityDurationUnits of the import settings.
    ''' </summary>
    Private Function P6DurationValue(ByVal pMinutes As Long) As String
        Select Case CType(My.Settings.P6ActivityDurationUnits, DalreliaGeneral.eActivityDurationUnits)
            Case DalreliaGeneral.eActivityDurationUnits.Days
                Return (pMinutes / conWorkMinutesPerDay).ToString(Globalization.CultureInfo.InvariantCulture)
            Case DalreliaGeneral.eActivityDurationUnits.Hours
                Return (pMinutes / conMinutesPerHour).ToString(Globalization.CultureInfo.InvariantCulture)
            Case Else
                Return pMinutes.ToString
        End Select
    End Function

    ''' <summary>
    ''' A lag in work minutes, in the P6RelationLagUnits of the import settings.
    ''' </summary>
    Private Function P6LagValue(ByVal pMinutes As Long) As String
        Select Case CType(My.Settings.P6RelationLagUnits, DalreliaGeneral.eLinkLagDurationUnits)
            Case DalreliaGeneral.eLinkLagDurationUnits.Days
                Return (pMinutes / conWorkMinutesPerDay).ToString(Globalization.CultureInfo.InvariantCulture)
            Case DalreliaGeneral.eLinkLagDurationUnits.Hours
                Return (pMinutes / conMinutesPerHour).ToString(Globalization.CultureInfo.InvariantCulture)
            Case Else
                Return pMinutes.ToString
        End Select
    End Function

    Private Function P6Date(ByVal pDate As Date) As String
        Return Format(pDate, "yyyy-MM-ddTHH:mm:ss")
    End Function

    Private Function P6Guid(ByVal pGuid As Guid) As String
        Return "{" & pGuid.ToString.ToUpper & "}"
    End Function

End Module
