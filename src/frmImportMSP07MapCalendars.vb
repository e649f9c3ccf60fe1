''' <summary>
''' A dialog that edits the calendar record and field names held by a cMSP07ImportMap, along with
''' whether calendar data sits inside the activities XML file or in a separate XML file. The form
''' writes its changes straight into the map object passed to its constructor. On load it is centred
''' over ofMain and has its saved dialog settings restored. Unless LoadDefaultSettings has already
''' run, it then fills its text boxes and radio buttons from the map. Browse picks a calendar file
''' and records its name and folder in both the map and My.Settings, while Save and Close copies
''' every text box back into the map and returns OK. bFormLoaded stays False while the controls are
''' being filled, so the radio-button handler ignores those programmatic changes.
''' </summary>
Public Class frmImportMSP07MapCalendars
    ''' <summary>
    ''' False while LoadDefaultSettings is filling the controls and True afterwards; the Load
    ''' handler also checks it so that a caller who already called LoadDefaultSettings is not
    ''' overwritten.
    ''' </summary>
    Private bFormLoaded As Boolean
    Public mMSP07ImportMap As cMSP07ImportMap
    ''' <summary>
    ''' Kept for the life of the form, so the dialog object is reused on each Browse click and its
    ''' last settings persist until they are overwritten below.
    ''' </summary>
    Dim ImportFileOpenDialog As New OpenFileDialog

    Public Sub New(ByVal pMSP07ImportMap As cMSP07ImportMap)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mMSP07ImportMap = pMSP07ImportMap
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        BrowseMSP07CalendarsXmlFile(mMSP07ImportMap)
    End Sub

    ''' <summary>
    ''' Works out a starting folder, shows the open dialog and, on OK, stores the chosen file's name
    ''' and folder in the map and in My.Settings. The text box is filled only if the chosen file
    ''' ends in .xml and still exists. The folder is chosen in this order: the folder of a path
    ''' already in the text box, then the map's last calendars folder, then the map's last
    ''' activities folder, then My.Settings.DalreliaProjectDefaultPath if set, and otherwise the
    ''' DalreliaProjectDefaultDirectory folder under My Documents.
    ''' </summary>
    Public Sub BrowseMSP07CalendarsXmlFile(ByVal pMSP07ImportMap As cMSP07ImportMap)
        Dim oInfo As System.IO.FileInfo
        Dim sCalendarsLastDefaultDirectory As String
        If txtCalendarXMLFileLocation.Text = "" Then
            'no file name in the Calendars text box, so determine a default file path 
            If Not mMSP07ImportMap.CalendarsLastXMLFileLocation = "" Then
                'Default to the last Calendars file location if one is known 
                sCalendarsLastDefaultDirectory = mMSP07ImportMap.CalendarsLastXMLFileLocation
            ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
                'No last Calendars file location is known - default to the last Activities file location if that is known
                If Not mMSP07ImportMap.ActivitiesLastXMLFileLocation = "" Then
                    ' Copying the activities folder into the calendars location means later calls
                    ' find a calendars folder directly, even if the dialog is cancelled.
                    mMSP07ImportMap.CalendarsLastXMLFileLocation = mMSP07ImportMap.ActivitiesLastXMLFileLocation
                    sCalendarsLastDefaultDirectory = mMSP07ImportMap.CalendarsLastXMLFileLocation
                Else
                    'no Calendars, or Activities, files have been specified so use the Dalrelia default directory
                    sCalendarsLastDefaultDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                End If
            Else
                'default to the Dalrelia project default path if specified in the file settings
                If Not mMSP07ImportMap.ActivitiesLastXMLFileLocation = "" Then
                    mMSP07ImportMap.CalendarsLastXMLFileLocation = mMSP07ImportMap.ActivitiesLastXMLFileLocation
                    sCalendarsLastDefaultDirectory = mMSP07ImportMap.CalendarsLastXMLFileLocation
                Else
                    sCalendarsLastDefaultDirectory = My.Settings.DalreliaProjectDefaultPath
                End If
            End If
        Else
            ' GetFileInfo splits the typed path, so that for example C:\Data\cal.xml gives the
            ' name cal.xml and the folder C:\Data; the map is updated before the dialog even
            ' opens.
            oInfo = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
            mMSP07ImportMap.CalendarsLastXMLFileName = oInfo.Name
            mMSP07ImportMap.CalendarsLastXMLFileLocation = oInfo.DirectoryName
            sCalendarsLastDefaultDirectory = oInfo.DirectoryName
        End If
        ImportFileOpenDialog.Multiselect = False
        ImportFileOpenDialog.InitialDirectory = sCalendarsLastDefaultDirectory
        ImportFileOpenDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ' Preselects the last calendars file name, which can be empty if none has been chosen yet.
        ImportFileOpenDialog.FileName = mMSP07ImportMap.CalendarsLastXMLFileName
        ImportFileOpenDialog.Filter = sDalreliaXLMFileFilters
        Dim drResult As DialogResult = ImportFileOpenDialog.ShowDialog()
        If drResult = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Re-reads the chosen path so the stored name and folder match what the user picked,
            ' not what was typed earlier.
            oInfo = My.Computer.FileSystem.GetFileInfo(ImportFileOpenDialog.FileName)
            My.Settings.MSP07CalendarsLastXmlFileName = oInfo.Name
            mMSP07ImportMap.CalendarsLastXMLFileName = oInfo.Name
            My.Settings.MSP07CalendarsLastXmlFileLocation = oInfo.DirectoryName
            mMSP07ImportMap.CalendarsLastXMLFileLocation = oInfo.DirectoryName
            ' Saves the settings before the extension check, so even a rejected choice is
            ' remembered as the last file.
            My.Settings.Save()
            ' The test ignores case, so an extension such as ".XML" counts as valid.
            If String.Equals(oInfo.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If Not System.IO.File.Exists(ImportFileOpenDialog.FileName) Then
                    MsgBox("File Not Found: " & ImportFileOpenDialog.FileName, MsgBoxStyle.Information)
                Else
                    ' Fills the box from the map's path property instead of the dialog's FileName;
                    ' the map's name and folder were set from the chosen file just above.
                    txtCalendarXMLFileLocation.Text = mMSP07ImportMap.CalendarsLastXMLFilePath
                End If
            Else
                'not a valid XML file
                MsgBox("Invalid File Name: " & ImportFileOpenDialog.FileName, MsgBoxStyle.Critical)
            End If
            ' The wait cursor is restored on every OK path, including both message-box branches; a
            ' cancelled dialog never changes the cursor.
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Copies each map name into its text box, then sets the file box and the radio buttons. The
    ''' file box stays empty unless both the folder and the file name are known.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        bFormLoaded = False
        With mMSP07ImportMap
            'load MSP07 import map
            txtCalendarRecordName.Text = .CalendarRecordName
            txtCalendarUidName.Text = .CalendarIdName
            txtCalendarDescriptionName.Text = .CalendarDescriptionName
            txtCalendarIsDefaultFlagName.Text = .CalendarIsDefaultFlagName
            txtCalendarWeekDaysName.Text = .CalendarWorkWeekRecordName
            txtCalendarWeekDayName.Text = .CalendarWorkDayRecordName
            txtCalendarDayOfWeekName.Text = .CalendarWorkDayTypeName
            txtCalendarWeekDayIsWorkingName.Text = .CalendarIsWorkDayName
            txtCalendarWorkTimesName.Text = .CalendarWorkTimesRecordName
            txtCalendarWorkTimeName.Text = .CalendarWorkTimeRecordName
            txtCalendarWorkTimeStartName.Text = .CalendarWorkTimeStartName
            txtCalendarWorkTimeFinishName.Text = .CalendarWorkTimeFinishName
            txtCalendarExceptionsName.Text = .CalendarExceptionsRecordName
            txtCalendarExceptionName.Text = .CalendarExceptionRecordName
            txtCalendarExceptionTimePeriodName.Text = .CalendarExceptionTimePeriodName
            txtCalendarExceptionTimePeriodFromName.Text = .CalendarExceptionTimePeriodFromName
            txtCalendarExceptionTimePeriodToName.Text = .CalendarExceptionTimePeriodToName
            txtCalendarExceptionDescriptionName.Text = .CalendarExceptionDescriptionName
            txtCalendarExceptionTypeName.Text = .CalendarExceptionTypeName
            txtCalendarExceptionIsWorkDayName.Text = .CalendarExceptionWorkDayName
            txtCalendarExceptionWorkTimesName.Text = .CalendarExceptionWorkingTimesName
            txtCalendarExceptionWorkTimeName.Text = .CalendarExceptionWorkingTimeName
            txtCalendarExceptionWorkTimeFromName.Text = .CalendarExceptionWorkingTimeFromName
            txtCalendarExceptionWorkTimeToName.Text = .CalendarExceptionWorkingTimeToName
            If .CalendarsLastXMLFileLocation = "" Or .CalendarsLastXMLFileName = "" Then
                txtCalendarXMLFileLocation.Text = ""
            Else
                txtCalendarXMLFileLocation.Text = .CalendarsLastXMLFilePath
            End If
            ' Embedded disables the file box and Browse because no separate file is needed, while
            ' Separate enables them.
            Select Case .CalendarsXMLDataLocation
                Case eMSP07XMLDataLocation.None
                    'do nothing as radio buttons have already been cleared 
                Case eMSP07XMLDataLocation.EmbeddedInActivitiesXMLFile
                    rbnCalendarsEmbedded.Checked = True
                    txtCalendarXMLFileLocation.Enabled = False
                    btnBrowse.Enabled = False
                Case eMSP07XMLDataLocation.SeparateXMLFile
                    rbnCalendarsSeparate.Checked = True
                    txtCalendarXMLFileLocation.Enabled = True
                    btnBrowse.Enabled = True
            End Select
        End With
        ' Set only after the radio buttons are updated, so their CheckedChanged events above were
        ' ignored.
        bFormLoaded = True
    End Sub

    Private Sub frmImportMSP07MapCalendars_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Close call in btnSaveClose_Click, so the form's
        ' settings are saved whether or not the map was changed.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportMSP07MapCalendars_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The divisions give Doubles that are rounded when they are assigned. For example, with a
        ' Top of 100, an ofMain height of 600 and a form height of 301, the result is 100 + 300 -
        ' 150.5 = 249.5, which rounds to 250.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
        If bFormLoaded = False Then
            LoadDefaultSettings()
        End If
    End Sub

    ''' <summary>
    ''' Checks the file box first, so a failed check exits before any map property is written and
    ''' leaves the map unchanged.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        With mMSP07ImportMap
            ' A file path is required only for the Separate choice; with Embedded, the stored file
            ' name and folder are kept as they are.
            If rbnCalendarsSeparate.Checked = True Then
                If txtCalendarXMLFileLocation.Text = "" Then
                    MsgBox("Invalid XML File for Calendar Location" & vbNewLine & "Please select a valid file using the Browse button", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Re-splits whatever is typed in the box, so manual edits to the path are kept
                ' even if Browse was never used.
                Dim oInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
                .CalendarsLastXMLFileName = oInfo.Name
                .CalendarsLastXMLFileLocation = oInfo.DirectoryName
            End If
            .CalendarRecordName = txtCalendarRecordName.Text
            .CalendarIdName = txtCalendarUidName.Text
            .CalendarDescriptionName = txtCalendarDescriptionName.Text
            .CalendarIsDefaultFlagName = txtCalendarIsDefaultFlagName.Text
            .CalendarWorkWeekRecordName = txtCalendarWeekDaysName.Text
            .CalendarWorkDayRecordName = txtCalendarWeekDayName.Text
            .CalendarWorkDayTypeName = txtCalendarDayOfWeekName.Text
            .CalendarIsWorkDayName = txtCalendarWeekDayIsWorkingName.Text
            .CalendarWorkTimesRecordName = txtCalendarWorkTimesName.Text
            .CalendarWorkTimeRecordName = txtCalendarWorkTimeName.Text
            .CalendarWorkTimeStartName = txtCalendarWorkTimeStartName.Text
            .CalendarWorkTimeFinishName = txtCalendarWorkTimeFinishName.Text
            .CalendarExceptionsRecordName = txtCalendarExceptionsName.Text
            .CalendarExceptionRecordName = txtCalendarExceptionName.Text
            .CalendarExceptionTimePeriodName = txtCalendarExceptionTimePeriodName.Text
            .CalendarExceptionTimePeriodFromName = txtCalendarExceptionTimePeriodFromName.Text
            .CalendarExceptionTimePeriodToName = txtCalendarExceptionTimePeriodToName.Text
            .CalendarExceptionDescriptionName = txtCalendarExceptionDescriptionName.Text
            .CalendarExceptionTypeName = txtCalendarExceptionTypeName.Text
            .CalendarExceptionWorkDayName = txtCalendarExceptionIsWorkDayName.Text
            .CalendarExceptionWorkingTimesName = txtCalendarExceptionWorkTimesName.Text
            .CalendarExceptionWorkingTimeName = txtCalendarExceptionWorkTimeName.Text
            .CalendarExceptionWorkingTimeFromName = txtCalendarExceptionWorkTimeFromName.Text
            .CalendarExceptionWorkingTimeToName = txtCalendarExceptionWorkTimeToName.Text
            ' Only a checked button changes the location. If neither button is checked, the
            ' location stays as it was.
            If rbnCalendarsEmbedded.Checked = True Then
                .CalendarsXMLDataLocation = eMSP07XMLDataLocation.EmbeddedInActivitiesXMLFile
            ElseIf rbnCalendarsSeparate.Checked = True Then
                .CalendarsXMLDataLocation = eMSP07XMLDataLocation.SeparateXMLFile
            End If
        End With
        ' Setting DialogResult lets a caller using ShowDialog tell Save and Close apart from a
        ' plain close, which leaves the result at its default.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles both buttons, since unchecking one raises an event just as checking the other does;
    ''' the file controls follow the Separate button alone.
    ''' </summary>
    Private Sub rbnCalendarsSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarsEmbedded.CheckedChanged, rbnCalendarsSeparate.CheckedChanged
        If bFormLoaded = False Then Return
        If rbnCalendarsSeparate.Checked = True Then
            txtCalendarXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtCalendarXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub
End Class
