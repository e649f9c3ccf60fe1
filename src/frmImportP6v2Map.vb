' Edits a cP6v2ImportMap that describes how a P6 activities XML file is read: the XML element
' names for activity fields and codes, where successors, codes and calendars come from, the
' activity band grouping and the duration units. LoadDefaultSettings copies the map into the
' controls when the form loads, and SaveP6Map copies the controls back and calls the map's
' SaveSettings when either save button is clicked. The data-location radio handlers write their
' location into the map as soon as the choice changes. The successors, codes, calendars and
' grouping sub-dialogs are given the same map, and after the first three close the location radios
' are re-read from it. The browse button picks the activities XML file and records its name and
' folder both in the map and in My.Settings.
Imports System.IO

Public Class frmImportP6v2Map

    'FORM MEMBER AND VARIABLE DECLARATIONS
    '**************************************************************

    Private bLoadedMapFile As Boolean = False
    ''' <summary>
    ''' Cleared while controls are being set from the map and set again afterwards;
    ''' LoadDefaultSettings, the three mapping-button handlers and the data-location radio handlers
    ''' each wrap their updates in this pair.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    Private tMaxActivityIDChars As Integer = 10
    ''' <summary>
    ''' Map being edited. Every load and save goes through this field and the sub-dialogs are handed
    ''' it, so both constructors set it before the form's Load event runs.
    ''' </summary>
    Public mP6ImportMap As cP6v2ImportMap
    '**************************************************************

    Public Sub New(ByVal pP6ImportMap As cP6v2ImportMap)
        InitializeComponent()
        mP6ImportMap = pP6ImportMap
    End Sub
    Public Sub New(ByVal pMapFile As String, ByVal pP6ImportMap As cP6v2ImportMap)
        InitializeComponent()
        LoadMapFile(pMapFile)
        mP6ImportMap = pP6ImportMap
    End Sub
#Region "Form Event Functions"
    ''' <summary>
    ''' Saves the dialog's own settings on every close, whether by a save button or by closing the
    ''' window; map values are not saved here.
    ''' </summary>
    Private Sub frmImportP6Map_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmImportP6Map_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form over ofMain. Example: ofMain.Top 100 and Height 600 with this form's
        ' Height 400 gives 100 + 300 - 200 = 200.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Controls are filled from the map only when bLoadedMapFile is False.
        If bLoadedMapFile = False Then
            LoadDefaultSettings()
        End If
    End Sub
#End Region
#Region "Internal Form Functions"
    Public Sub LoadDefaultSettings()
        bFormLoaded = False
        With mP6ImportMap
            ' The band flags are tested in this order, so if both are True the WBS choice wins.
            ' Only the Custom choice enables the grouping button.
            If .UseWbsForActivityBands = True Then
                rbnBandsWBS.Checked = True
                btnDefineImportGrouping.Enabled = False
            ElseIf .UseCustomBandGroups = True Then
                rbnBandsCustom.Checked = True
                btnDefineImportGrouping.Enabled = True
            Else
                rbnBandsNone.Checked = True
                btnDefineImportGrouping.Enabled = False
            End If
            ' The path box is filled only when both folder and file name are known. If either is
            ' empty the box is blanked, and BrowseP6ActivitiesXmlFile then starts from the stored
            ' folder or the defaults.
            If .P6ActivitiesLastXMLFileLocation = "" Or .P6ActivitiesLastXMLFileName = "" Then
                txtActivitiesXMLFileLocation.Text = ""
            Else
                txtActivitiesXMLFileLocation.Text = .P6ActivitysLastXMLFilePath
            End If

            txtActivityRecordName.Text = .P6ActivityRecordName
            txtID.Text = .ActivityIDName
            txtUID.Text = .P6ActivityUidName
            txtDescription.Text = .ActivityDescriptionName
            txtGUID.Text = .P6ActivityGUIDName
            txtDurationType.Text = .P6DurationTypeName
            txtPD.Text = .PlannedDurationName
            txtRD.Text = .RemainingDurationName
            txtPS.Text = .PlannedStartName
            txtAS.Text = .ActualStartName
            txtPF.Text = .PlannedFinishName
            txtAF.Text = .ActualFinishName
            txtCalendarId.Text = .P6ActivityCalendarIdName
            txtCodeRecordName.Text = .P6ActivityCodeRecordName
            txtCodeTypeId.Text = .P6ActivityCodeTypeIdName
            txtCodeValueId.Text = .P6ActivityCodeValueIdName
            txtCodeValueName.Text = .P6ActivityCodeValueNameName
            ' Checking the location radios raises their CheckedChanged handlers, which write the
            ' same location back to the map.
            LoadXmlDataLocations()
            ' There is no Case Else: if the stored unit matches none of these, this code checks no
            ' duration radio, and if none is checked SaveP6Map's final Else stores Minutes.
            Select Case .P6ActivityDurationUnits
                Case eActivityDurationUnits.Days
                    rbnDurationUnitsDays.Checked = True
                Case eActivityDurationUnits.Hours
                    rbnDurationUnitsHours.Checked = True
                Case eActivityDurationUnits.Minutes
                    rbnDurationUnitsMinutes.Checked = True
            End Select
            bFormLoaded = True
        End With
    End Sub
    ''' <summary>
    ''' For each of successors, codes and calendars, None checks the first radio and disables its
    ''' mapping button, while Embedded or Separate checks the matching radio and enables the button.
    ''' It is also called after each mapping sub-dialog closes so the radios show the map's current
    ''' locations.
    ''' </summary>
    Private Sub LoadXmlDataLocations()
        With mP6ImportMap
            Select Case .P6SuccessorsXMLDataLocation
                Case eP6XMLDataLocation.None
                    rbnSuccessorsNone.Checked = True
                    btnMapSuccessors.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    rbnSuccessorsEmbedded.Checked = True
                    btnMapSuccessors.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    rbnSuccessorsSeparate.Checked = True
                    btnMapSuccessors.Enabled = True
            End Select
            Select Case .P6CodesXMLDataLocation
                Case eP6XMLDataLocation.None
                    rbnCodesNone.Checked = True
                    btnMapCodes.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    rbnCodesEmbedded.Checked = True
                    btnMapCodes.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    rbnCodesSeparate.Checked = True
                    btnMapCodes.Enabled = True
            End Select
            Select Case .P6CalendarsXMLDataLocation
                Case eP6XMLDataLocation.None
                    rbnCalendarsNone.Checked = True
                    btnMapCalendars.Enabled = False
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    rbnCalendarsEmbedded.Checked = True
                    btnMapCalendars.Enabled = True
                Case eP6XMLDataLocation.SeparateXMLFile
                    rbnCalendarsSeparate.Checked = True
                    btnMapCalendars.Enabled = True
            End Select
        End With
    End Sub
    Private Sub LoadMapFile(ByVal pMapFile As String)

    End Sub

#End Region
#Region "Button Click Functions"
    ''' <summary>
    ''' Saves the map and closes with DialogResult.OK, which is the only path in this form that
    ''' returns OK.
    ''' </summary>
    Private Sub btnImportWithMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportWithMap.Click
        SaveP6Map()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the same way but leaves DialogResult unset, so a modal caller receives Cancel after
    ''' the map has still been saved.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        SaveP6Map()
        Me.Close()
    End Sub
    ''' <summary>
    ''' SaveSettings is called last so it sees every value assigned above.
    ''' </summary>
    Private Sub SaveP6Map()
        With mP6ImportMap
            SaveXMLFieldNames()
            SaveSuccessorsMap()
            SaveActivityCodesMap()
            SaveBandGroupings()
            SaveCalendarsMap()
            ' Days and Hours are tested explicitly; any other state, including no radio checked,
            ' stores Minutes.
            If rbnDurationUnitsDays.Checked = True Then
                .P6ActivityDurationUnits = eActivityDurationUnits.Days
            ElseIf rbnDurationUnitsHours.Checked = True Then
                .P6ActivityDurationUnits = eActivityDurationUnits.Hours
            Else
                .P6ActivityDurationUnits = eActivityDurationUnits.Minutes
            End If

            .SaveSettings()
        End With
    End Sub

    ''' <summary>
    ''' Unlike the radio handler, which only sets the location, this also sets the matching Include
    ''' flag: False for None, True for either Embedded or Separate.
    ''' </summary>
    Private Sub SaveSuccessorsMap()
        With mP6ImportMap
            If rbnSuccessorsNone.Checked = True Then
                .P6SuccessorIncludeRelationships = False
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnSuccessorsEmbedded.Checked = True Then
                .P6SuccessorIncludeRelationships = True
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                .P6SuccessorIncludeRelationships = True
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same rule as the successors map: P6CodeIncludeActivityCodes is True whenever the location is
    ''' Embedded or Separate.
    ''' </summary>
    Private Sub SaveActivityCodesMap()
        With mP6ImportMap
            If rbnCodesNone.Checked = True Then
                .P6CodeIncludeActivityCodes = False
                .P6CodesXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnCodesEmbedded.Checked = True Then
                .P6CodeIncludeActivityCodes = True
                .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                .P6CodeIncludeActivityCodes = True
                .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
    End Sub
    ''' <summary>
    ''' At most one of the two band flags ends up True. Custom is the fallthrough when neither None
    ''' nor WBS is checked.
    ''' </summary>
    Private Sub SaveBandGroupings()
        With mP6ImportMap
            If rbnBandsNone.Checked = True Then
                .UseCustomBandGroups = False
                .UseWbsForActivityBands = False
            ElseIf rbnBandsWBS.Checked = True Then
                .UseCustomBandGroups = False
                .UseWbsForActivityBands = True
            Else
                .UseCustomBandGroups = True
                .UseWbsForActivityBands = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' P6CalendarsInclude follows the chosen location: False only for None.
    ''' </summary>
    Private Sub SaveCalendarsMap()
        With mP6ImportMap
            If rbnCalendarsNone.Checked = True Then
                .P6CalendarsInclude = False
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnCalendarsEmbedded.Checked = True Then
                .P6CalendarsInclude = True
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                .P6CalendarsInclude = True
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies each text box to its map property as typed, with no trimming or empty check, so a
    ''' blank box stores an empty name.
    ''' </summary>
    Private Sub SaveXMLFieldNames()
        With mP6ImportMap
            .P6ActivityRecordName = txtActivityRecordName.Text
            .ActivityIDName = txtID.Text
            .P6ActivityUidName = txtUID.Text
            .ActivityDescriptionName = txtDescription.Text
            .P6ActivityGUIDName = txtGUID.Text
            .P6DurationTypeName = txtDurationType.Text
            .PlannedDurationName = txtPD.Text
            .RemainingDurationName = txtRD.Text
            .PlannedStartName = txtPS.Text
            .ActualStartName = txtAS.Text
            .PlannedFinishName = txtPF.Text
            .ActualFinishName = txtAF.Text
            .P6ActivityCalendarIdName = txtCalendarId.Text
            .P6ActivityCodeRecordName = txtCodeRecordName.Text
            .P6ActivityCodeTypeIdName = txtCodeTypeId.Text
            .P6ActivityCodeValueIdName = txtCodeValueId.Text
            .P6ActivityCodeValueNameName = txtCodeValueName.Text

        End With
    End Sub
    Private Sub btnMapSuccessors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapSuccessors.Click
        Dim iReturn As Windows.Forms.DialogResult
        ' The sub-dialog is given mP6ImportMap and is disposed as soon as ShowDialog returns,
        ' after its result has been read.
        Dim frmMapSuccessors As New frmImportP6MapSuccessors(mP6ImportMap)
        iReturn = frmMapSuccessors.ShowDialog()
        frmMapSuccessors.Dispose()
        If iReturn = Windows.Forms.DialogResult.OK Then
            'IF BUTTON OK ON MAP DIALOG CLICKED
        End If
        ' The radios are re-read whatever the result, so they show the map's successors location
        ' as the sub-dialog left it.
        bFormLoaded = False
        LoadXmlDataLocations()
        bFormLoaded = True
    End Sub
    Private Sub btnMapCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapCodes.Click
        Dim iReturn As Windows.Forms.DialogResult
        ' The codes sub-dialog works on the same map object that this form saves.
        Dim frmMapCodes As New frmImportP6MapActivityCodes(mP6ImportMap)
        iReturn = frmMapCodes.ShowDialog()
        frmMapCodes.Dispose()
        If iReturn = Windows.Forms.DialogResult.OK Then
            'IF BUTTON OK ON MAP DIALOG CLICKED
        End If
        ' Re-reading on every result keeps the codes radios and button in step with the map.
        bFormLoaded = False
        LoadXmlDataLocations()
        bFormLoaded = True
    End Sub
    Private Sub btnMapCalendars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapCalendars.Click
        Dim iReturn As Windows.Forms.DialogResult
        ' Same pattern as successors and codes: show modally, dispose, then refresh.
        Dim frmMapCalendars As New frmImportP6MapCalendars(mP6ImportMap)
        iReturn = frmMapCalendars.ShowDialog()
        frmMapCalendars.Dispose()
        If iReturn = Windows.Forms.DialogResult.OK Then
            'IF BUTTON OK ON MAP DIALOG CLICKED
        End If
        ' Calendars location is refreshed from the map even when the sub-dialog was cancelled.
        bFormLoaded = False
        LoadXmlDataLocations()
        bFormLoaded = True
    End Sub
    Private Sub btnBrowseActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseActivities.Click
        BrowseP6ActivitiesXmlFile(mP6ImportMap)
    End Sub

    Public Sub BrowseP6ActivitiesXmlFile(ByVal pP6ImportMap As cP6v2ImportMap)
        Dim sOpenPath As String
        Dim uiP6XmlFile As FileInfo
        Dim iReturn As System.Windows.Forms.DialogResult

        ' The starting folder comes from, in order: the folder of the path already in the text
        ' box, the map's last folder, the DalreliaProjectDefaultPath setting, or the Personal
        ' folder joined with DalreliaProjectDefaultDirectory.
        If txtActivitiesXMLFileLocation.Text = "" Then
            If mP6ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                sOpenPath = mP6ImportMap.P6ActivitiesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    sOpenPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                Else
                    sOpenPath = My.Settings.DalreliaProjectDefaultPath
                End If
            End If
        Else
            ' Example: a box holding C:\P6\proj.xml stores proj.xml and C:\P6 in the map before
            ' the dialog opens, so those values stay in the map even if the dialog is then
            ' cancelled.
            uiP6XmlFile = My.Computer.FileSystem.GetFileInfo(txtActivitiesXMLFileLocation.Text)
            mP6ImportMap.P6ActivitiesLastXMLFileName = uiP6XmlFile.Name
            mP6ImportMap.P6ActivitiesLastXMLFileLocation = uiP6XmlFile.DirectoryName
            sOpenPath = uiP6XmlFile.DirectoryName

        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sOpenPath
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ' Preselects the last file name, which the branch above may just have taken from the text
        ' box.
        OpenFileDialog.FileName = mP6ImportMap.P6ActivitiesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters
        iReturn = OpenFileDialog.ShowDialog()

        ' On Cancel nothing further changes and the text box keeps its old value.
        If iReturn = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            uiP6XmlFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            ' The chosen name and folder go to both My.Settings and the map and are saved before
            ' the extension is checked, so even a rejected pick is remembered as the last file.
            My.Settings.P6ActivitiesLastXmlFileName = uiP6XmlFile.Name
            mP6ImportMap.P6ActivitiesLastXMLFileName = uiP6XmlFile.Name

            My.Settings.P6ActivitiesLastXMLFileLocation = uiP6XmlFile.DirectoryName
            mP6ImportMap.P6ActivitiesLastXMLFileLocation = uiP6XmlFile.DirectoryName
            My.Settings.Save()

            ' Compared ignoring case, so a name ending in .XML is accepted.
            If String.Equals(uiP6XmlFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                ' The box is refreshed only when the picked file exists, and then from the map's
                ' P6ActivitysLastXMLFilePath, whose name and folder were just stored.
                If Not File.Exists(OpenFileDialog.FileName) Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    txtActivitiesXMLFileLocation.Text = mP6ImportMap.P6ActivitysLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If
            ' The wait cursor is restored on every branch inside this block.
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub
#End Region
#Region "Check Changed Functions"
    ''' <summary>
    ''' Shared by all three calendar radios. A change fires it for both the newly checked and the
    ''' unchecked button, and because the If reads the current state both calls give the same
    ''' result. Only the location and the button are set here; P6CalendarsInclude waits for
    ''' SaveCalendarsMap.
    ''' </summary>
    Private Sub rbnCalendarsEmbedded_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarsEmbedded.CheckedChanged, rbnCalendarsNone.CheckedChanged, rbnCalendarsSeparate.CheckedChanged
        bFormLoaded = False
        With mP6ImportMap
            If rbnCalendarsNone.Checked = True Then
                btnMapCalendars.Enabled = False
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnCalendarsEmbedded.Checked = True Then
                btnMapCalendars.Enabled = True
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                btnMapCalendars.Enabled = True
                .P6CalendarsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Same pattern for activity codes; P6CodeIncludeActivityCodes is written only by
    ''' SaveActivityCodesMap.
    ''' </summary>
    Private Sub rbnCodesNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCodesEmbedded.CheckedChanged, rbnCodesNone.CheckedChanged, rbnCodesSeparate.CheckedChanged
        bFormLoaded = False
        With mP6ImportMap
            If rbnCodesNone.Checked = True Then
                btnMapCodes.Enabled = False
                .P6CodesXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnCodesEmbedded.Checked = True Then
                btnMapCodes.Enabled = True
                .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                btnMapCodes.Enabled = True
                .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Same pattern for successors; P6SuccessorIncludeRelationships is written only by
    ''' SaveSuccessorsMap.
    ''' </summary>
    Private Sub rbnSuccessorsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSuccessorsEmbedded.CheckedChanged, rbnSuccessorsNone.CheckedChanged, rbnSuccessorsSeparate.CheckedChanged
        bFormLoaded = False
        With mP6ImportMap
            If rbnSuccessorsNone.Checked = True Then
                btnMapSuccessors.Enabled = False
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.None
            ElseIf rbnSuccessorsEmbedded.Checked = True Then
                btnMapSuccessors.Enabled = True
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                btnMapSuccessors.Enabled = True
                .P6SuccessorsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If
        End With
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Unlike the other mapping buttons, no radios are re-read after this sub-dialog closes; the
    ''' band flags are written only by SaveBandGroupings.
    ''' </summary>
    Private Sub btnDefineImportGrouping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefineImportGrouping.Click
        Dim iReturn As Windows.Forms.DialogResult
        Dim frmMapGroupings As New frmImportP6MapGrouping(mP6ImportMap)
        iReturn = frmMapGroupings.ShowDialog()
        frmMapGroupings.Dispose()
        If iReturn = Windows.Forms.DialogResult.OK Then
            'IF BUTTON OK ON MAP DIALOG CLICKED
        End If
    End Sub
    ''' <summary>
    ''' The band radios only toggle the grouping button; none of them writes to the map.
    ''' </summary>
    Private Sub rbnBandsWBS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsWBS.CheckedChanged
        If rbnBandsWBS.Checked = True Then btnDefineImportGrouping.Enabled = False
    End Sub
    Private Sub rbnBandsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsNone.CheckedChanged
        If rbnBandsNone.Checked = True Then btnDefineImportGrouping.Enabled = False
    End Sub
    ''' <summary>
    ''' Only Custom enables the grouping button; WBS and None disable it in their own handlers.
    ''' </summary>
    Private Sub rbnBandsCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBandsCustom.CheckedChanged

        If rbnBandsCustom.Checked = True Then btnDefineImportGrouping.Enabled = True
    End Sub

#End Region

End Class
