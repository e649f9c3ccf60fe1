''' <summary>
''' Dialog that edits how calendar data is read from a P6 XML import. It sets the record and field
''' names for calendars, work weeks, work hours, work times and holidays, and whether calendars come
''' embedded in the activities XML file or from a separate file. The constructor used fixes
''' ImportVersion, and every handler branches on it to read and write either the v2 or the v7 map
''' held in the public fields; apart from the map used, the two branches do the same steps. On Load
''' the form is centred on ofMain, LoadDialogSettingsFromFile runs, and map values are copied into
''' the controls unless LoadDefaultSettings already ran. Browse fills the file path and records the
''' pick in My.Settings and the map, while Save &amp; Close checks the controls, copies them back
''' into the map, and closes with DialogResult.OK.
''' </summary>
Public Class frmImportP6MapCalendars
    ''' <summary>
    ''' False while LoadDefaultSettings copies map values into the controls, and True after it
    ''' finishes; the radio-button handler and the Load handler both read it. It starts False, so
    ''' Load fills the controls unless the caller has already called LoadDefaultSettings.
    ''' </summary>
    Dim bFormLoaded As Boolean
    ''' <summary>
    ''' Only one of the two map fields is set, by whichever constructor ran, and the other stays
    ''' Nothing, so code must check ImportVersion before touching either.
    ''' </summary>
    Public mP6v2ImportMap As cP6v2ImportMap
    Public mP6v7ImportMap As cP6v7ImportMap
    ''' <summary>
    ''' Selects the map the handlers use: 1 for mP6v2ImportMap, 2 for mP6v7ImportMap. For any other
    ''' value Browse and LoadDefaultSettings do nothing, and Save &amp; Close just closes with OK.
    ''' </summary>
    Dim ImportVersion As Integer = 1

    ''' <summary>
    ''' The map is only stored here; LoadDefaultSettings copies it into the controls, either when
    ''' the caller calls it or on Load. Save &amp; Close writes edits into this field, where the
    ''' caller can read them through the public member.
    ''' </summary>
    Public Sub New(ByVal pP6ImportMap As cP6v2ImportMap)

        'Provide backward compatiblity
        InitializeComponent()
        Me.mP6v2ImportMap = pP6ImportMap
        ImportVersion = 1
    End Sub

    ''' <summary>
    ''' Same as the other constructor but for the v7 map; ImportVersion 2 routes every handler to
    ''' mP6v7ImportMap.
    ''' </summary>
    Public Sub New(ByVal pP6ImportMap As cP6v7ImportMap)

        InitializeComponent()
        Me.mP6v7ImportMap = pP6ImportMap
        ImportVersion = 2
    End Sub

   
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The overload is picked at compile time from the declared type of the field passed, so
        ' each branch reaches the Browse method for its own map type.
        If ImportVersion = 1 Then
            BrowseP6CalendarsXmlFile(mP6v2ImportMap)
        ElseIf ImportVersion = 2 Then
            BrowseP6CalendarsXmlFile(mP6v7ImportMap)
        End If

    End Sub

    ''' <summary>
    ''' Opens the file picker for a separate calendars XML file and records the pick in both
    ''' My.Settings and the map. The starting folder is the first of these that applies: the folder
    ''' of the path in the text box, the last calendars folder, the last activities folder,
    ''' DalreliaProjectDefaultPath, or the Documents folder joined by a backslash to
    ''' DalreliaProjectDefaultDirectory.
    ''' </summary>
    Public Sub BrowseP6CalendarsXmlFile(ByVal pP6ImportMap As cP6v2ImportMap)
        Dim sLastFile As String
        Dim sWorkingFile As System.IO.FileInfo
        Dim RetVal As DialogResult
        ' A path already in the text box wins over every saved location. That branch also
        ' overwrites the map's file name and folder before the dialog opens, so they change even
        ' if the user then cancels.
        If txtCalendarXMLFileLocation.Text = "" Then
            If Not (mP6v2ImportMap.P6CalendarsLastXMLFileLocation = "") Then
                sLastFile = mP6v2ImportMap.P6CalendarsLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    ' Falling back to the activities folder also copies it into the map's
                    ' calendars folder, so the next Browse takes the first branch even if this
                    ' dialog is cancelled.
                    If Not (mP6v2ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                        'Use Last Activities File
                        mP6v2ImportMap.P6CalendarsLastXMLFileLocation = mP6v2ImportMap.P6ActivitiesLastXMLFileLocation
                        sLastFile = mP6v2ImportMap.P6CalendarsLastXMLFileLocation
                    Else
                        sLastFile = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If Not (mP6v2ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                        'Use Last Activities File
                        mP6v2ImportMap.P6CalendarsLastXMLFileLocation = mP6v2ImportMap.P6ActivitiesLastXMLFileLocation
                        sLastFile = mP6v2ImportMap.P6CalendarsLastXMLFileLocation
                    Else
                        sLastFile = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            ' For a text box holding C:\Data\cal.xml, Name gives cal.xml and DirectoryName gives
            ' C:\Data, so the dialog opens in C:\Data with cal.xml prefilled.
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
            mP6v2ImportMap.P6CalendarsLastXMLFileName = sWorkingFile.Name
            mP6v2ImportMap.P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName
            sLastFile = sWorkingFile.DirectoryName
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sLastFile
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ' Prefills the dialog with the map's last calendars file name, which the text-box branch
        ' above may have just set.
        OpenFileDialog.FileName = mP6v2ImportMap.P6CalendarsLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        RetVal = OpenFileDialog.ShowDialog
        If RetVal = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            ' Settings and map are updated and saved before the extension check below, so a
            ' non-XML pick is still remembered as the last file even though it is rejected.
            My.Settings.P6CalendarsLastXmlFileName = sWorkingFile.Name
            mP6v2ImportMap.P6CalendarsLastXMLFileName = sWorkingFile.Name

            My.Settings.P6CalendarsLastXmlFileLocation = sWorkingFile.DirectoryName
            mP6v2ImportMap.P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName

            My.Settings.Save()
            ' The comparison ignores case, so cal.XML passes; any other extension, or none, shows
            ' the Invalid File Name message and leaves the text box unchanged.
            If String.Equals(sWorkingFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If System.IO.File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, vbInformation)
                Else
                    ' The box is filled from the map's P6CalendarsLastXMLFilePath rather than from
                    ' the dialog's FileName, so it shows what the map reports for the name and
                    ' folder just stored.
                    txtCalendarXMLFileLocation.Text = mP6v2ImportMap.P6CalendarsLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, vbCritical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the overload above, run against mP6v7ImportMap; any change to the start-folder
    ''' order or to the checks after the dialog must be made in both.
    ''' </summary>
    Public Sub BrowseP6CalendarsXmlFile(ByVal pP6ImportMap As cP6v7ImportMap)
        Dim sLastFile As String
        Dim sWorkingFile As System.IO.FileInfo
        Dim RetVal As DialogResult
        If txtCalendarXMLFileLocation.Text = "" Then
            If Not (mP6v7ImportMap.P6CalendarsLastXMLFileLocation = "") Then
                sLastFile = mP6v7ImportMap.P6CalendarsLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    If Not (mP6v7ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                        'Use Last Activities File
                        mP6v7ImportMap.P6CalendarsLastXMLFileLocation = mP6v7ImportMap.P6ActivitiesLastXMLFileLocation
                        sLastFile = mP6v7ImportMap.P6CalendarsLastXMLFileLocation
                    Else
                        sLastFile = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If Not (mP6v7ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                        'Use Last Activities File
                        mP6v7ImportMap.P6CalendarsLastXMLFileLocation = mP6v7ImportMap.P6ActivitiesLastXMLFileLocation
                        sLastFile = mP6v7ImportMap.P6CalendarsLastXMLFileLocation
                    Else
                        sLastFile = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
            mP6v7ImportMap.P6CalendarsLastXMLFileName = sWorkingFile.Name
            mP6v7ImportMap.P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName
            sLastFile = sWorkingFile.DirectoryName
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sLastFile
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = mP6v7ImportMap.P6CalendarsLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        RetVal = OpenFileDialog.ShowDialog
        If RetVal = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P6CalendarsLastXmlFileName = sWorkingFile.Name
            mP6v7ImportMap.P6CalendarsLastXMLFileName = sWorkingFile.Name

            My.Settings.P6CalendarsLastXmlFileLocation = sWorkingFile.DirectoryName
            mP6v7ImportMap.P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName

            My.Settings.Save()
            If String.Equals(sWorkingFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If System.IO.File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, vbInformation)
                Else
                    txtCalendarXMLFileLocation.Text = mP6v7ImportMap.P6CalendarsLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, vbCritical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Public Sub LoadDefaultSettings()
        ' Clearing the flag first makes the CheckedChanged handler return at once when the Select
        ' below sets a radio button, so the Enabled states set here are the ones that stay.
        bFormLoaded = False
        If ImportVersion = 1 Then
            With mP6v2ImportMap
                txtCalendarRecordName.Text = .P6CalendarRecordName
                txtCalendarIsDefaultFlagName.Text = .P6CalendarIsDefaultFlagName
                txtCalendarIdName.Text = .P6CalendarIdName
                txtCalendarDescriptionName.Text = .P6CalendarDescriptionName
                txtCalendarWorkWeekRecordName.Text = .P6CalendarWorkWeekRecordName
                txtCalendarWorkHoursRecordName.Text = .P6CalendarWorkHoursRecordName
                txtCalendarDayOfWeekName.Text = .P6CalendarWorkHoursDayOfWeekName
                txtCalendarWorkTimeRecordName.Text = .P6CalendarWorkTimeRecordName
                txtCalendarWorkTimeStartName.Text = .P6CalendarWorkTimeStartName
                txtCalendarWorkTimeFinishName.Text = .P6CalendarWorkTimeFinishName
                txtCalendarHolidayRecordName.Text = .P6CalendarHolidayRecordName
                txtCalendarHolidayDateName.Text = .P6CalendarHolidayDateName
                ' The path is shown only when both folder and name are stored; with either one
                ' empty the box is cleared, e.g. folder C:\Data with no name gives an empty box.
                If .P6CalendarsLastXMLFileLocation = "" Or .P6CalendarsLastXMLFileName = "" Then
                    txtCalendarXMLFileLocation.Text = ""
                Else
                    txtCalendarXMLFileLocation.Text = .P6CalendarsLastXMLFilePath
                End If
                Select Case .P6CalendarsXMLDataLocation
                    ' NotDefined checks neither button and leaves the text box and Browse button
                    ' in whatever Enabled state they already had.
                    Case DalreliaGeneral.eP6XMLDataLocation.NotDefined
                    Case DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                        rbnCalendarsEmbedded.Checked = True
                        txtCalendarXMLFileLocation.Enabled = False
                        btnBrowse.Enabled = False
                    Case DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
                        rbnCalendarsSeparate.Checked = True
                        txtCalendarXMLFileLocation.Enabled = True
                        btnBrowse.Enabled = True
                End Select
            End With
        ElseIf ImportVersion = 2 Then
            With mP6v7ImportMap
                txtCalendarRecordName.Text = .P6CalendarRecordName
                txtCalendarIsDefaultFlagName.Text = .P6CalendarIsDefaultFlagName
                txtCalendarIdName.Text = .P6CalendarIdName
                txtCalendarDescriptionName.Text = .P6CalendarDescriptionName
                txtCalendarWorkWeekRecordName.Text = .P6CalendarWorkWeekRecordName
                txtCalendarWorkHoursRecordName.Text = .P6CalendarWorkHoursRecordName
                txtCalendarDayOfWeekName.Text = .P6CalendarWorkHoursDayOfWeekName
                txtCalendarWorkTimeRecordName.Text = .P6CalendarWorkTimeRecordName
                txtCalendarWorkTimeStartName.Text = .P6CalendarWorkTimeStartName
                txtCalendarWorkTimeFinishName.Text = .P6CalendarWorkTimeFinishName
                txtCalendarHolidayRecordName.Text = .P6CalendarHolidayRecordName
                txtCalendarHolidayDateName.Text = .P6CalendarHolidayDateName
                If .P6CalendarsLastXMLFileLocation = "" Or .P6CalendarsLastXMLFileName = "" Then
                    txtCalendarXMLFileLocation.Text = ""
                Else
                    txtCalendarXMLFileLocation.Text = .P6CalendarsLastXMLFilePath
                End If
                Select Case .P6CalendarsXMLDataLocation
                    Case DalreliaGeneral.eP6XMLDataLocation.NotDefined
                    Case DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                        rbnCalendarsEmbedded.Checked = True
                        txtCalendarXMLFileLocation.Enabled = False
                        btnBrowse.Enabled = False
                    Case DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
                        rbnCalendarsSeparate.Checked = True
                        txtCalendarXMLFileLocation.Enabled = True
                        btnBrowse.Enabled = True
                End Select
            End With
        End If
        ' Set last so that later radio-button clicks by the user toggle the file controls, and so
        ' Load does not reload over values already shown.
        bFormLoaded = True
    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Close at the end of Save & Close.
        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmImportP6MapCalendars_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The division gives a Double that is rounded when assigned. With ofMain.Top 100,
        ' ofMain.Height 600 and a form Height of 301, Top is 100 + 300 - 150.5 = 249.5, which
        ' rounds to the even 250.
        Me.Top = ofMain.Top + ((ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = ofMain.Left + ((ofMain.Width / 2) - (Me.Width / 2))
        ' Called before the bFormLoaded check, so it runs on every Load whether or not the caller
        ' already filled the controls.
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Skipped when the caller called LoadDefaultSettings before showing the form.
        If bFormLoaded = False Then
            LoadDefaultSettings()
        End If
    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        Dim sWorkingFile As System.IO.FileInfo
        If ImportVersion = 1 Then
            With mP6v2ImportMap
                ' The empty-path check comes before any write to the map, so Exit Sub leaves the
                ' map untouched and the form open.
                If Me.rbnCalendarsSeparate.Checked = True Then
                    If txtCalendarXMLFileLocation.Text = "" Then
                        MsgBox("Invalid XML File for Calendar Location" & vbCrLf & "Please select a valid file using the Browse button", vbCritical)
                        Exit Sub
                    End If
                    ' The map stores folder and file name separately, so the path is split again
                    ' here. A path typed by hand rather than browsed is accepted without checking
                    ' that the file exists or ends in .xml.
                    sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
                    .P6CalendarsLastXMLFileName = sWorkingFile.Name
                    .P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName
                End If

                ' Every name field is copied as typed, empty strings included; nothing here checks
                ' them.
                .P6CalendarRecordName = txtCalendarRecordName.Text
                .P6CalendarIsDefaultFlagName = txtCalendarIsDefaultFlagName.Text
                .P6CalendarIdName = txtCalendarIdName.Text
                .P6CalendarDescriptionName = txtCalendarDescriptionName.Text
                .P6CalendarWorkWeekRecordName = txtCalendarWorkWeekRecordName.Text
                .P6CalendarWorkHoursRecordName = txtCalendarWorkHoursRecordName.Text
                .P6CalendarWorkHoursDayOfWeekName = txtCalendarDayOfWeekName.Text
                .P6CalendarWorkTimeRecordName = txtCalendarWorkTimeRecordName.Text
                .P6CalendarWorkTimeStartName = txtCalendarWorkTimeStartName.Text
                .P6CalendarWorkTimeFinishName = txtCalendarWorkTimeFinishName.Text
                .P6CalendarHolidayRecordName = txtCalendarHolidayRecordName.Text
                .P6CalendarHolidayDateName = txtCalendarHolidayDateName.Text

                ' Only a checked button changes the location. If neither button is checked, the
                ' location stays as it was.
                If Me.rbnCalendarsEmbedded.Checked = True Then
                    .P6CalendarsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                ElseIf Me.rbnCalendarsSeparate.Checked = True Then
                    .P6CalendarsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
                End If
            End With
        ElseIf ImportVersion = 2 Then
            With mP6v7ImportMap
                ' Same check as the v2 branch: with Separate chosen, an empty path stops the save
                ' before the v7 map is changed.
                If Me.rbnCalendarsSeparate.Checked = True Then
                    If txtCalendarXMLFileLocation.Text = "" Then
                        MsgBox("Invalid XML File for Calendar Location" & vbCrLf & "Please select a valid file using the Browse button", vbCritical)
                        Exit Sub
                    End If
                    sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtCalendarXMLFileLocation.Text)
                    .P6CalendarsLastXMLFileName = sWorkingFile.Name
                    .P6CalendarsLastXMLFileLocation = sWorkingFile.DirectoryName
                End If

                .P6CalendarRecordName = txtCalendarRecordName.Text
                .P6CalendarIsDefaultFlagName = txtCalendarIsDefaultFlagName.Text
                .P6CalendarIdName = txtCalendarIdName.Text
                .P6CalendarDescriptionName = txtCalendarDescriptionName.Text
                .P6CalendarWorkWeekRecordName = txtCalendarWorkWeekRecordName.Text
                .P6CalendarWorkHoursRecordName = txtCalendarWorkHoursRecordName.Text
                .P6CalendarWorkHoursDayOfWeekName = txtCalendarDayOfWeekName.Text
                .P6CalendarWorkTimeRecordName = txtCalendarWorkTimeRecordName.Text
                .P6CalendarWorkTimeStartName = txtCalendarWorkTimeStartName.Text
                .P6CalendarWorkTimeFinishName = txtCalendarWorkTimeFinishName.Text
                .P6CalendarHolidayRecordName = txtCalendarHolidayRecordName.Text
                .P6CalendarHolidayDateName = txtCalendarHolidayDateName.Text

                If Me.rbnCalendarsEmbedded.Checked = True Then
                    .P6CalendarsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                ElseIf Me.rbnCalendarsSeparate.Checked = True Then
                    .P6CalendarsXMLDataLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
                End If
            End With
        End If

        ' Setting DialogResult lets a caller that used ShowDialog see OK; Close then raises
        ' FormClosing, which calls SaveDialogSettingsToFile.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Wired to both buttons, so one switch raises it twice, once for the button unchecking and
    ''' once for the button checking. Both calls read rbnCalendarsSeparate and set the same states,
    ''' so the second call changes nothing.
    ''' </summary>
    Private Sub rbnCalendarsSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarsSeparate.CheckedChanged, rbnCalendarsEmbedded.CheckedChanged
        ' Returns early during LoadDefaultSettings, which sets the Enabled states itself.
        If bFormLoaded = False Then
            Exit Sub
        End If
        If rbnCalendarsSeparate.Checked = True Then
            txtCalendarXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtCalendarXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub
End Class
