''' <summary>
''' A dialog for editing the resource field names and the resource data source held in the
''' cMSP07ImportMap passed to the constructor. On load it centres itself over ofMain and restores
''' saved dialog settings. If LoadDefaultSettings has not already run, it then copies the map's
''' values into the controls. Browse picks a resource XML file and records its name and folder in
''' both the map and My.Settings. Save &amp; Close validates the path, writes every text box back
''' into the map, and closes with DialogResult.OK.
''' </summary>
Public Class frmImportMSP07MapResources
    ''' <summary>
    ''' Stays False until LoadDefaultSettings finishes. While it is False, the CheckedChanged
    ''' handler ignores radio changes, and the Load handler uses it to skip reloading when a caller
    ''' has already run LoadDefaultSettings.
    ''' </summary>
    Dim bFormLoaded As Boolean
    Public mMSP07ImportMap As cMSP07ImportMap
    ''' <summary>
    ''' Held as a field, so one dialog instance is reused across Browse clicks.
    ''' </summary>
    Private ImportFileOpenDialog As New OpenFileDialog

    Public Sub New(ByVal pMSP07ImportMap As cMSP07ImportMap)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mMSP07ImportMap = pMSP07ImportMap
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        BrowseMSP07ResourcesXmlFile(mMSP07ImportMap)
    End Sub
    ''' <summary>
    ''' Picks a starting folder in priority order: the folder of the path in the text box, then the
    ''' map's last resource folder, then the activities folder, then the default path setting, and
    ''' finally Documents plus the default directory. For example, with an empty box, no resource
    ''' folder and an activities folder of C:\Proj, the activities folder is copied into the
    ''' resource location and the dialog opens in C:\Proj.
    ''' </summary>
    Public Overloads Sub BrowseMSP07ResourcesXmlFile(ByVal pMSP07ImportMap As cMSP07ImportMap)
        Dim strTempDirectory As String
        If txtResourceXMLFileLocation.Text = "" Then
            If mMSP07ImportMap.ResourcesLastXMLFileLocation <> "" Then
                strTempDirectory = mMSP07ImportMap.ResourcesLastXMLFileLocation
            Else
                ' Both branches first try the activities folder; they differ only in the last
                ' fallback.
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    If mMSP07ImportMap.ActivitiesLastXMLFileLocation <> "" Then
                        mMSP07ImportMap.ResourcesLastXMLFileLocation = mMSP07ImportMap.ActivitiesLastXMLFileLocation
                        strTempDirectory = mMSP07ImportMap.ResourcesLastXMLFileLocation
                    Else
                        ' A default directory setting of X gives the Documents folder followed by
                        ' \X.
                        strTempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If mMSP07ImportMap.ActivitiesLastXMLFileLocation <> "" Then
                        mMSP07ImportMap.ResourcesLastXMLFileLocation = mMSP07ImportMap.ActivitiesLastXMLFileLocation
                        strTempDirectory = mMSP07ImportMap.ResourcesLastXMLFileLocation
                    Else
                        strTempDirectory = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            Dim fiCurrent As IO.FileInfo
            ' The typed path's name and folder are stored in the map, so the dialog reopens on
            ' that same file.
            fiCurrent = My.Computer.FileSystem.GetFileInfo(txtResourceXMLFileLocation.Text)
            mMSP07ImportMap.ResourcesLastXMLFileName = fiCurrent.Name
            mMSP07ImportMap.ResourcesLastXMLFileLocation = fiCurrent.DirectoryName
            strTempDirectory = fiCurrent.DirectoryName
        End If

        ImportFileOpenDialog.Multiselect = False
        ImportFileOpenDialog.InitialDirectory = strTempDirectory
        ImportFileOpenDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ImportFileOpenDialog.FileName = mMSP07ImportMap.ResourcesLastXMLFileName
        ImportFileOpenDialog.Filter = sDalreliaXLMFileFilters
        ' ShowDialog blocks until the user confirms or cancels; nothing changes on cancel.
        Dim rDialogResult As DialogResult = ImportFileOpenDialog.ShowDialog()
        If rDialogResult = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            Dim fiCurrent As IO.FileInfo
            fiCurrent = My.Computer.FileSystem.GetFileInfo(ImportFileOpenDialog.FileName)
            ' The choice is stored and saved before the extension check, so a rejected file still
            ' becomes the next starting point.
            My.Settings.MSP07ResourcesLastXmlFileName = fiCurrent.Name
            mMSP07ImportMap.ResourcesLastXMLFileName = fiCurrent.Name
            My.Settings.MSP07ResourcesLastXmlFileLocation = fiCurrent.DirectoryName
            mMSP07ImportMap.ResourcesLastXMLFileLocation = fiCurrent.DirectoryName
            My.Settings.Save()

            ' The comparison ignores case, so a file ending in ".XML" is accepted as well.
            If String.Equals(fiCurrent.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                ' Runs only for an .xml extension; a missing file shows a message and leaves the
                ' text box unchanged.
                If IO.File.Exists(ImportFileOpenDialog.FileName) = False Then
                    MsgBox("File Not Found: " & ImportFileOpenDialog.FileName, MsgBoxStyle.Information)
                Else
                    ' The box is filled from the map's path property, whose name and folder were
                    ' set just above.
                    txtResourceXMLFileLocation.Text = mMSP07ImportMap.ResourcesLastXMLFilePath
                End If

            Else
                MsgBox("Invalid File Name: " & ImportFileOpenDialog.FileName, MsgBoxStyle.Critical)
            End If

            ' The cursor is restored on every path inside the OK branch.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the map. bFormLoaded is False during this, so setting a radio button
    ''' does not trigger the handler, and the Select sets Enabled directly instead.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        bFormLoaded = False

        With mMSP07ImportMap
            txtRecordName.Text = .ResourceRecordName
            txtUIDName.Text = .ResourceIdName
            txtDescriptionName.Text = .ResourceDescriptionName
            txtTypeName.Text = .ResourceTypeName
            txtInitialsName.Text = .ResourceInitialsName
            txtEmailName.Text = .ResourceEmailName
            txtGroupName.Text = .ResourceGroupName
            txtMessagingTypeName.Text = .ResourceMessagingTypeName
            txtCalendarUIDName.Text = .ResourceCalendarIDName
            txtStandardRateName.Text = .ResourceStandardRateName
            txtStandardRateFormatName.Text = .ResourceStandardRateFormatName
            txtOvertimeRateName.Text = .ResourceOvertimeRateName
            txtOvertimeRateFormatName.Text = .ResourceOvertimeRateFormatName
            txtAvailableFromName.Text = .ResourceAvailableFromName
            txtAvailableToName.Text = .ResourceAvailableToName
            txtPlannedValueName.Text = .ResourcePlannedValueName
            txtEarnedValueName.Text = .ResourceEarnedValueName
            txtActualCostName.Text = .ResourceActualCostName
            ' Or evaluates both sides; if either the folder or the name is empty, the box is
            ' cleared.
            If .ResourcesLastXMLFileLocation = "" Or .ResourcesLastXMLFileName = "" Then
                txtResourceXMLFileLocation.Text = ""
            Else
                txtResourceXMLFileLocation.Text = .ResourcesLastXMLFilePath
            End If
            Select Case .ResourcesXMLDataLocation
                ' Undefined checks neither button and leaves the path controls in their designer
                ' state.
                Case eMSP07XMLDataLocation.Undefined
                Case eMSP07XMLDataLocation.EmbeddedInActivitiesXMLFile
                    rbnResourcesEmbedded.Checked = True
                    txtResourceXMLFileLocation.Enabled = False
                    btnBrowse.Enabled = False
                Case eMSP07XMLDataLocation.SeparateXMLFile
                    rbnResourcesSeparate.Checked = True
                    txtResourceXMLFileLocation.Enabled = True
                    btnBrowse.Enabled = True
            End Select
        End With
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Runs on every close, including cancel, so dialog settings are saved either way.
    ''' </summary>
    Private Sub frmImportMSP07MapResources_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'save dialog 
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportMSP07MapResources_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The division yields a Double, which is implicitly converted to the Integer position. For
        ' example, a Top of 100, a Height of 600 and a dialog height of 301 give 249.5, which
        ' rounds to even as 250.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Defaults load only if no earlier LoadDefaultSettings call set the flag.
        If bFormLoaded Then
        Else
            'load default settings
            LoadDefaultSettings()
        End If
    End Sub

    ''' <summary>
    ''' In separate-file mode an empty path shows an error and returns before anything is written to
    ''' the map, so the dialog stays open.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        With mMSP07ImportMap
            If rbnResourcesSeparate.Checked Then
                If txtResourceXMLFileLocation.Text = "" Then
                    MsgBox("Invalid XML File for Calendar Location" & vbCrLf & "Please select a valid file using the " & _
                           "Browse button", MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    Dim fiCurrent As IO.FileInfo
                    ' The typed path is split into name and folder; it is not checked for
                    ' existence here.
                    fiCurrent = My.Computer.FileSystem.GetFileInfo(txtResourceXMLFileLocation.Text)
                    .ResourcesLastXMLFileName = fiCurrent.Name
                    .ResourcesLastXMLFileLocation = fiCurrent.DirectoryName
                End If
            End If

            ' Field names are written back regardless of which data location is selected.
            .ResourceRecordName = txtRecordName.Text
            .ResourceIdName = txtUIDName.Text
            .ResourceDescriptionName = txtDescriptionName.Text
            .ResourceTypeName = txtTypeName.Text
            .ResourceInitialsName = txtInitialsName.Text
            .ResourceEmailName = txtEmailName.Text
            .ResourceGroupName = txtGroupName.Text
            .ResourceMessagingTypeName = txtMessagingTypeName.Text
            .ResourceCalendarIDName = txtCalendarUIDName.Text
            .ResourceStandardRateName = txtStandardRateName.Text
            .ResourceStandardRateFormatName = txtStandardRateFormatName.Text
            .ResourceOvertimeRateName = txtOvertimeRateName.Text
            .ResourceOvertimeRateFormatName = txtOvertimeRateFormatName.Text
            .ResourceAvailableFromName = txtAvailableFromName.Text
            .ResourceAvailableToName = txtAvailableToName.Text
            .ResourcePlannedValueName = txtPlannedValueName.Text
            .ResourceEarnedValueName = txtEarnedValueName.Text
            .ResourceActualCostName = txtActualCostName.Text
            ' Only a checked button changes the location. If neither button is checked, the
            ' location stays as it was.
            If rbnResourcesEmbedded.Checked Then
                .ResourcesXMLDataLocation = eMSP07XMLDataLocation.EmbeddedInActivitiesXMLFile
            ElseIf rbnResourcesSeparate.Checked Then
                .ResourcesXMLDataLocation = eMSP07XMLDataLocation.SeparateXMLFile
            End If
        End With

        ' Close then raises FormClosing, which saves the dialog settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shared by both buttons, so one switch fires it twice: once for the button being cleared and
    ''' once for the button being set. Each call reads the current state of rbnResourcesSeparate, so
    ''' both calls reach the same result.
    ''' </summary>
    Private Sub rbnResourcesSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnResourcesSeparate.CheckedChanged, rbnResourcesEmbedded.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        If rbnResourcesSeparate.Checked Then
            txtResourceXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtResourceXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub
End Class
