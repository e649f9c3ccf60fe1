''' <summary>
''' Lets the user set up how an activities XML file is mapped for import: the XML element names,
''' where successors, activity codes and calendars are found, how activities are grouped into bands,
''' and the duration units. LoadDefaultSettings copies the values from mP6ImportMap into the
''' controls when the form loads. The CheckedChanged handlers write location choices into the map as
''' the user clicks. The Map and Define buttons open child dialogs that receive the same map object,
''' and the location radio buttons are reloaded when those dialogs close. SaveP6Map writes every
''' control back into the map and then calls SaveSettings, either from btnImportWithMap (result OK)
''' or from btnSaveClose.
''' </summary>
Public Class frmImportP6v7Map

    ''' <summary>
    ''' Read only in the Load handler: while it is False, the controls are filled from mP6ImportMap
    ''' through LoadDefaultSettings.
    ''' </summary>
    Private bLoadedMapFile As Boolean = False
    Private bFormLoaded As Boolean = False
    Private tMaxActivityIDChars As Integer = 10
    ''' <summary>
    ''' Every read and write on this form goes through this one map object, and the same object is
    ''' passed to each child mapping dialog.
    ''' </summary>
    Public mP6ImportMap As cP6v7ImportMap


    ''' <summary>
    ''' The map must be assigned before the form is shown, because the Load handler reads it through
    ''' LoadDefaultSettings.
    ''' </summary>
    Public Sub New(ByVal pP6ImportMap As cP6v7ImportMap)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mP6ImportMap = pP6ImportMap

    End Sub

    ''' <summary>
    ''' Same as the other constructor, and also calls LoadMapFile with the given path before the map
    ''' is stored.
    ''' </summary>
    Public Sub New(ByVal pMapFile As String, ByVal pP6ImportMap As cP6v7ImportMap)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        LoadMapFile(pMapFile)
        mP6ImportMap = pP6ImportMap

    End Sub

    Private Sub frmImportP6Map_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, whichever button caused it, so the dialog's saved settings are
        ' written even when the map is not saved.
        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmImportP6Map_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centres the form on ofMain. For example, ofMain.Top = 100, ofMain.Height = 800 and
        ' Me.Height = 400 give 100 + (400 - 200) = 300. The Double produced by "/" is converted
        ' back to Integer on assignment.
        Me.Top = ofMain.Top + ((ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = ofMain.Left + ((ofMain.Width / 2) - (Me.Width / 2))
        ' Runs after the centring, so any position it restores replaces the computed Top and Left.
        LoadDialogSettingsFromFile(Me, True, True, True)
        If bLoadedMapFile = False Then LoadDefaultSettings()

    End Sub

    Public Sub LoadDefaultSettings()

        bFormLoaded = False

        With mP6ImportMap

            ' The WBS option takes precedence: if both UseWbsForActivityBands and
            ' UseCustomBandGroups are True, WBS is selected and the grouping button stays
            ' disabled.
            If .UseWbsForActivityBands = True Then
                Me.rbnBandsWBS.Checked = True
                Me.btnDefineImportGrouping.Enabled = False
            Else
                If .UseCustomBandGroups = True Then
                    Me.rbnBandsCustom.Checked = True
                    Me.btnDefineImportGrouping.Enabled = True
                Else
                    Me.rbnBandsNone.Checked = True
                    Me.btnDefineImportGrouping.Enabled = False
                End If
            End If


            ' A path is shown only when both the stored folder and the stored file name are
            ' non-empty. Otherwise the box is cleared, and BrowseP6ActivitiesXmlFile then picks
            ' its starting folder from the map or from My.Settings.
            If (.P6ActivitiesLastXMLFileLocation = "" Or .P6ActivitiesLastXMLFileName = "") Then
                Me.txtActivitiesXMLFileLocation.Text = ""
            Else
                Me.txtActivitiesXMLFileLocation.Text = .P6ActivitysLastXMLFilePath
            End If

            Me.txtActivityRecordName.Text = .P6ActivityRecordName
            Me.txtID.Text = .ActivityIDName
            Me.txtUID.Text = .P6ActivityUidName
            Me.txtDescription.Text = .ActivityDescriptionName
            Me.txtGUID.Text = .P6ActivityGUIDName
            Me.txtDurationType.Text = .P6DurationTypeName
            Me.txtPD.Text = .PlannedDurationName
            Me.txtRD.Text = .RemainingDurationName
            Me.txtPS.Text = .PlannedStartName
            Me.txtAS.Text = .ActualStartName
            Me.txtPF.Text = .PlannedFinishName
            Me.txtAF.Text = .ActualFinishName
            Me.txtCalendarId.Text = .P6ActivityCalendarIdName
            Me.txtCodeRecordName.Text = .P6ActivityCodeRecordName
            Me.txtCodeTypeId.Text = .P6ActivityCodeTypeIdName
            Me.txtCodeValueId.Text = .P6ActivityCodeValueIdName
            Me.txtCodeValueName.Text = .P6ActivityCodeValueNameName

            ' Setting Checked on these radio buttons raises the location CheckedChanged handlers
            ' below, and they write the location for the checked button back into mP6ImportMap.
            LoadXmlDataLocations()

            ' A value other than the three listed leaves the duration radio buttons as they
            ' already were.
            Select Case .P6ActivityDurationUnits
                Case eActivityDurationUnits.Days
                    Me.rbnDurationUnitsDays.Checked = True
                Case eActivityDurationUnits.Hours
                    Me.rbnDurationUnitsHours.Checked = True
                Case eActivityDurationUnits.Minutes
                    Me.rbnDurationUnitsMinutes.Checked = True
            End Select

        End With

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Called at load and again after each child mapping dialog closes, so the three groups of
    ''' radio buttons and their Map buttons always follow the locations currently stored in the map.
    ''' None disables the matching Map button; Embedded and Separate enable it.
    ''' </summary>
    Private Sub LoadXmlDataLocations()
        With mP6ImportMap

            Select Case .P6SuccessorsXMLDataLocation
                Case eP6XMLDataLocation.None
                    Me.rbnSuccessorsNone.Checked = True
                    Me.btnMapSuccessors.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    Me.rbnSuccessorsEmbedded.Checked = True
                    Me.btnMapSuccessors.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    Me.rbnSuccessorsSeparate.Checked = True
                    Me.btnMapSuccessors.Enabled = True
            End Select

            Select Case .P6CodesXMLDataLocation
                Case eP6XMLDataLocation.None
                    Me.rbnCodesNone.Checked = True
                    Me.btnMapCodes.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    Me.rbnCodesEmbedded.Checked = True
                    Me.btnMapCodes.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    Me.rbnCodesSeparate.Checked = True
                    Me.btnMapCodes.Enabled = True
            End Select


            Select Case .P6CalendarsXMLDataLocation
                Case eP6XMLDataLocation.None
                    Me.rbnCalendarsNone.Checked = True
                    Me.btnMapCalendars.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    Me.rbnCalendarsEmbedded.Checked = True
                    Me.btnMapCalendars.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    Me.rbnCalendarsSeparate.Checked = True
                    Me.btnMapCalendars.Enabled = True
            End Select
        End With

    End Sub

    Private Sub LoadMapFile(ByVal pMapFile As String)

    End Sub

    Private Sub btnImportWithMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportWithMap.Click

        ' The map is saved before DialogResult is set, so the caller sees OK only after the
        ' settings have been written.
        SaveP6Map()

        ' Setting OK before Close makes the caller's ShowDialog return OK, which separates this
        ' button from btnSaveClose.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click

        SaveP6Map()

        ' No DialogResult is set here, so a modal caller gets Cancel even though the map was
        ' saved.
        Me.Close()
    End Sub

    Private Sub SaveP6Map()

        With mP6ImportMap

            ' The field names, the three location groups and the band choice are written first,
            ' then the duration units, and SaveSettings runs last so it persists everything set
            ' above.
            SaveXMLFieldNames()

            SaveSuccessorsMap()

            SaveActivityCodesMap()

            SaveBandGroupings()

            SaveCalendarsMap()

            ' Minutes is the fallback: if neither Days nor Hours is checked, Minutes is stored.
            If Me.rbnDurationUnitsDays.Checked = True Then
                .P6ActivityDurationUnits = eActivityDurationUnits.Days
            Else
                If Me.rbnDurationUnitsHours.Checked = True Then
                    .P6ActivityDurationUnits = eActivityDurationUnits.Hours
                Else
                    .P6ActivityDurationUnits = eActivityDurationUnits.Minutes
                End If
            End If
            .SaveSettings()

        End With

    End Sub

    ''' <summary>
    ''' Keeps P6SuccessorIncludeRelationships in step with the location: None gives False, and
    ''' Embedded or Separate give True. The CheckedChanged handler sets only the location, so the
    ''' include flag changes only when the map is saved.
    ''' </summary>
    Private Sub SaveSuccessorsMap()

        With mP6ImportMap

            ' Separate is the fallback branch, chosen whenever neither None nor Embedded is
            ' checked.
            If Me.rbnSuccessorsNone.Checked = True Then
                .P6SuccessorIncludeRelationships = False
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnSuccessorsEmbedded.Checked = True Then
                    .P6SuccessorIncludeRelationships = True
                    .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    .P6SuccessorIncludeRelationships = True
                    .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Works the same way as SaveSuccessorsMap: P6CodeIncludeActivityCodes is True for Embedded or
    ''' Separate and False for None. It is set only here, not in the CheckedChanged handler.
    ''' </summary>
    Private Sub SaveActivityCodesMap()

        With mP6ImportMap

            If Me.rbnCodesNone.Checked = True Then
                .P6CodeIncludeActivityCodes = False
                .P6CodesXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnCodesEmbedded.Checked = True Then
                    .P6CodeIncludeActivityCodes = True
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    .P6CodeIncludeActivityCodes = True
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' The two band flags are always written as a pair, and at most one of them ends up True.
    ''' Custom is the fallback when neither None nor WBS is checked.
    ''' </summary>
    Private Sub SaveBandGroupings()

        With mP6ImportMap

            If Me.rbnBandsNone.Checked = True Then
                .UseCustomBandGroups = False
                .UseWbsForActivityBands = False
            Else
                If Me.rbnBandsWBS.Checked = True Then
                    .UseCustomBandGroups = False
                    .UseWbsForActivityBands = True
                Else
                    .UseCustomBandGroups = True
                    .UseWbsForActivityBands = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' P6CalendarsInclude is True exactly when the calendar location is not None. Like the other
    ''' include flags, it is written only on save.
    ''' </summary>
    Private Sub SaveCalendarsMap()

        With mP6ImportMap

            If Me.rbnCalendarsNone.Checked = True Then
                .P6CalendarsInclude = False
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnCalendarsEmbedded.Checked = True Then
                    .P6CalendarsInclude = True
                    .P6CalendarsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    .P6CalendarsInclude = True
                    .P6CalendarsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Copies the text boxes back one to one, the reverse of the assignments in
    ''' LoadDefaultSettings. An empty box stores an empty name without any check.
    ''' </summary>
    Private Sub SaveXMLFieldNames()

        With mP6ImportMap

            .P6ActivityRecordName = Me.txtActivityRecordName.Text
            .ActivityIDName = Me.txtID.Text
            .P6ActivityUidName = Me.txtUID.Text
            .ActivityDescriptionName = Me.txtDescription.Text
            .P6ActivityGUIDName = Me.txtGUID.Text
            .P6DurationTypeName = Me.txtDurationType.Text
            .PlannedDurationName = Me.txtPD.Text
            .RemainingDurationName = Me.txtRD.Text
            .PlannedStartName = Me.txtPS.Text
            .ActualStartName = Me.txtAS.Text
            .PlannedFinishName = Me.txtPF.Text
            .ActualFinishName = Me.txtAF.Text
            .P6ActivityCalendarIdName = Me.txtCalendarId.Text
            .P6ActivityCodeRecordName = Me.txtCodeRecordName.Text
            .P6ActivityCodeTypeIdName = Me.txtCodeTypeId.Text
            .P6ActivityCodeValueIdName = Me.txtCodeValueId.Text
            .P6ActivityCodeValueNameName = Me.txtCodeValueName.Text

        End With

    End Sub

    Private Sub btnMapSuccessors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMapSuccessors.Click

        Dim iResult As DialogResult
        ' The child dialog works on the same map object, so whatever it changes is already in
        ' mP6ImportMap when it closes. Its result is captured before Dispose and then ignored.
        Dim frmMapSuccessors As New frmImportP6MapSuccessors(mP6ImportMap)

        iResult = frmMapSuccessors.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frmMapSuccessors.Dispose()

        If iResult = Windows.Forms.DialogResult.OK Then
            ' do nothing?
        End If

        bFormLoaded = False
        ' Reloads the location radio buttons in case the child dialog changed
        ' P6SuccessorsXMLDataLocation or the other locations.
        LoadXmlDataLocations()
        bFormLoaded = True

    End Sub

    Private Sub btnMapCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMapCodes.Click

        Dim iResult As DialogResult
        ' Same pattern as btnMapSuccessors_Click: a modal child on the shared map, then the
        ' locations are reloaded.
        Dim frmMapCodes As New frmImportP6MapActivityCodes(mP6ImportMap)

        iResult = frmMapCodes.ShowDialog()
        frmMapCodes.Dispose()

        If iResult = Windows.Forms.DialogResult.OK Then
            ' do nothing?
        End If

        bFormLoaded = False
        LoadXmlDataLocations()
        bFormLoaded = True


    End Sub

    Private Sub btnMapCalendars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMapCalendars.Click

        Dim iResult As DialogResult
        ' Same pattern as the successors and codes buttons, applied to calendars.
        Dim frmMapCalendars As New frmImportP6MapCalendars(mP6ImportMap)

        iResult = frmMapCalendars.ShowDialog()
        frmMapCalendars.Dispose()

        If iResult = Windows.Forms.DialogResult.OK Then
            ' do nothing?
        End If

        bFormLoaded = False
        LoadXmlDataLocations()
        bFormLoaded = True

    End Sub

    Private Sub btnBrowseActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseActivities.Click

        ' Always passes the form's own map. The method below reads mP6ImportMap directly, not its
        ' parameter.
        BrowseP6ActivitiesXmlFile(mP6ImportMap)

    End Sub

    Public Sub BrowseP6ActivitiesXmlFile(ByVal pP6ImportMap As cP6v7ImportMap)
        Dim sInitialDir As String
        Dim uInfo As System.IO.FileInfo
        Dim iResult As DialogResult

        ' Chooses the starting folder. An empty text box uses the map's last folder, then
        ' My.Settings.DalreliaProjectDefaultPath, and finally that setting's default directory
        ' under My Documents.
        If txtActivitiesXMLFileLocation.Text = "" Then
            If mP6ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                sInitialDir = mP6ImportMap.P6ActivitiesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    sInitialDir = (System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory)
                Else
                    sInitialDir = My.Settings.DalreliaProjectDefaultPath
                End If
            End If
        Else
            ' For a box holding C:\Proj\a.xml, the map stores name a.xml and folder C:\Proj, and
            ' the dialog opens in C:\Proj. FileInfo does not require the file to exist.
            uInfo = My.Computer.FileSystem.GetFileInfo(txtActivitiesXMLFileLocation.Text)
            mP6ImportMap.P6ActivitiesLastXMLFileName = uInfo.Name
            mP6ImportMap.P6ActivitiesLastXMLFileLocation = uInfo.DirectoryName
            sInitialDir = uInfo.DirectoryName
        End If

        With OpenFileDialog
            .Multiselect = False
            .InitialDirectory = sInitialDir
            .DefaultExt = sDalreliaXLMFileDefaultExtension
            ' Pre-fills the dialog with the last file name from the map.
            .FileName = mP6ImportMap.P6ActivitiesLastXMLFileName
            .Filter = sDalreliaXLMFileFilters
        End With


        iResult = OpenFileDialog.ShowDialog
        If iResult = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' From here on, the chosen name and folder are stored in My.Settings and in the map,
            ' and saved, before the extension check. A rejected file is still remembered as the
            ' last choice.
            uInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)

            My.Settings.P6ActivitiesLastXmlFileName = uInfo.Name
            mP6ImportMap.P6ActivitiesLastXMLFileName = uInfo.Name
            My.Settings.P6ActivitiesLastXMLFileLocation = uInfo.DirectoryName
            mP6ImportMap.P6ActivitiesLastXMLFileLocation = uInfo.DirectoryName
            My.Settings.Save()

            ' This comparison ignores case, so a file ending in ".XML" is accepted as well.
            If String.Equals(uInfo.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If Not System.IO.File.Exists(OpenFileDialog.FileName) Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    ' The text box gets the map's combined path property, read after the name and
                    ' folder above have just been updated.
                    txtActivitiesXMLFileLocation.Text = mP6ImportMap.P6ActivitysLastXMLFilePath

                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If

            ' Restored on every outcome of the checks, but only when the dialog returned OK, since
            ' the wait cursor is set only in that branch.
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Handles all three calendar buttons, so one click raises it for the button being cleared and
    ''' for the one being checked. It reads the state of the whole group rather than sender, so both
    ''' calls give the same result. Only the location is written; P6CalendarsInclude waits for
    ''' SaveCalendarsMap.
    ''' </summary>
    Private Sub rbnCalendarsEmbedded_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarsEmbedded.CheckedChanged, rbnCalendarsSeparate.CheckedChanged, rbnCalendarsNone.CheckedChanged

        bFormLoaded = False

        With mP6ImportMap
            If Me.rbnCalendarsNone.Checked Then
                Me.btnMapCalendars.Enabled = False
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnCalendarsEmbedded.Checked Then
                    Me.btnMapCalendars.Enabled = True
                    .P6CalendarsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    Me.btnMapCalendars.Enabled = True
                    .P6CalendarsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If
        End With

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same logic as the calendar handler, for the activity code location and btnMapCodes.
    ''' P6CodeIncludeActivityCodes is not touched here.
    ''' </summary>
    Private Sub rbnCodesNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCodesNone.CheckedChanged, rbnCodesEmbedded.CheckedChanged, rbnCodesSeparate.CheckedChanged

        bFormLoaded = False

        With mP6ImportMap
            If Me.rbnCodesNone.Checked Then
                Me.btnMapCodes.Enabled = False
                .P6CodesXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnCodesEmbedded.Checked Then
                    Me.btnMapCodes.Enabled = True
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    Me.btnMapCodes.Enabled = True
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If
        End With

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same logic as the calendar handler, for the successor location and btnMapSuccessors.
    ''' P6SuccessorIncludeRelationships is set only by SaveSuccessorsMap.
    ''' </summary>
    Private Sub rbnSuccessorsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSuccessorsNone.CheckedChanged, rbnSuccessorsEmbedded.CheckedChanged, rbnSuccessorsSeparate.CheckedChanged

        bFormLoaded = False

        With mP6ImportMap
            If Me.rbnSuccessorsNone.Checked Then
                Me.btnMapSuccessors.Enabled = False
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.None
            Else
                If Me.rbnSuccessorsEmbedded.Checked Then
                    Me.btnMapSuccessors.Enabled = True
                    .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                Else
                    Me.btnMapSuccessors.Enabled = True
                    .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If
            End If
        End With

        bFormLoaded = True
    End Sub

    Private Sub btnDefineImportGrouping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefineImportGrouping.Click

        Dim iResult As DialogResult
        ' The grouping dialog edits the shared map. Unlike the other Map buttons, nothing is
        ' reloaded afterwards because no band control is refreshed from the map here.
        Dim frmP6MapGrouping As New frmImportP6MapGrouping(mP6ImportMap)

        iResult = frmP6MapGrouping.ShowDialog()
        frmP6MapGrouping.Dispose()

        If iResult = Windows.Forms.DialogResult.OK Then
            ' do nothing?
        End If

    End Sub

    Private Sub rbnBandsWBS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsWBS.CheckedChanged

        ' Each band handler acts only when its own button becomes checked and ignores the event
        ' for the button being cleared. The band choice reaches the map only through
        ' SaveBandGroupings.
        If Me.rbnBandsWBS.Checked = True Then
            Me.btnDefineImportGrouping.Enabled = False
        End If

    End Sub

    Private Sub rbnBandsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsNone.CheckedChanged

        If Me.rbnBandsNone.Checked = True Then
            Me.btnDefineImportGrouping.Enabled = False
        End If

    End Sub

    Private Sub rbnBandsCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsCustom.CheckedChanged

        ' Custom is the only band option that enables btnDefineImportGrouping, matching the rule
        ' LoadDefaultSettings applies at load.
        If Me.rbnBandsCustom.Checked = True Then
            Me.btnDefineImportGrouping.Enabled = True
        End If

    End Sub


End Class
