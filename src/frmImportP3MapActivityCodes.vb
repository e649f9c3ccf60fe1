''' <summary>
''' Lets the user edit how activity codes are mapped for a P3 XML import. It works on the
''' cP3ImportMap passed to the constructor and writes to it directly, so no copy is kept to restore.
''' On Load the form is centred over ofMain and stored dialog settings are applied. The map's values
''' are then copied into the controls, unless LoadDefaultSettings already ran. Browse picks a codes
''' XML file and remembers its folder and name in both the map and My.Settings, while Save and Close
''' checks the file choice, copies the controls back into the map and returns DialogResult.OK.
''' </summary>
Public Class frmImportP3MapActivityCodes
    ''' <summary>
    ''' Set True once the controls hold the map's values. While it is False, Load fills the controls
    ''' and rbnCodesSeparate_CheckedChanged ignores the event, so radio changes made during loading
    ''' don't toggle the file controls.
    ''' </summary>
    Dim bFormLoaded As Boolean

    Public mP3ImportMap As cP3ImportMap

    Public Sub New(ByVal pP3ImportMap As cP3ImportMap)

        ' This call is required by the designer.
        InitializeComponent()

        ' Every handler reads and changes this same object, so the caller sees the edits without
        ' any return value.
        mP3ImportMap = pP3ImportMap

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        BrowseP3CodesXmlFile(mP3ImportMap)
    End Sub
    ''' <summary>
    ''' Works out the dialog's start folder and shows the dialog. On OK it stores the chosen file in
    ''' the map and in My.Settings, then puts the full path in the text box. The parameter is not
    ''' read; all access goes through mP3ImportMap.
    ''' </summary>
    Public Sub BrowseP3CodesXmlFile(ByVal pP3ImportMap As cP3ImportMap)

        Dim sStartupPath As String
        Dim oFileInfo As System.IO.FileInfo
        Dim oResult As System.Windows.Forms.DialogResult

        'Set the File path and File name
        If txtCodeXMLFileLocation.Text = "" Then
            ' With no path typed, the start folder falls back in this order: the last codes
            ' folder, then the last activities folder (which also becomes the codes folder), then
            ' the default project path. When that setting is empty, the default directory under My
            ' Documents is used instead.
            If mP3ImportMap.P3CodesLastXMLFileLocation <> "" Then
                sStartupPath = mP3ImportMap.P3CodesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    If mP3ImportMap.P3ActivitiesLastXMLFileLocation <> "" Then
                        mP3ImportMap.P3CodesLastXMLFileLocation = mP3ImportMap.P3ActivitiesLastXMLFileLocation
                        sStartupPath = mP3ImportMap.P3CodesLastXMLFileLocation
                    Else
                        sStartupPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If mP3ImportMap.P3ActivitiesLastXMLFileLocation <> "" Then
                        mP3ImportMap.P3CodesLastXMLFileLocation = mP3ImportMap.P3ActivitiesLastXMLFileLocation
                        sStartupPath = mP3ImportMap.P3CodesLastXMLFileLocation
                    Else
                        sStartupPath = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            ' A typed path wins. For C:\Data\codes.xml the map gets the name codes.xml and the
            ' folder C:\Data before the dialog opens, even if the dialog is then cancelled.
            oFileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
            mP3ImportMap.P3CodesLastXMLFileName = oFileInfo.Name
            mP3ImportMap.P3CodesLastXMLFileLocation = oFileInfo.DirectoryName
            sStartupPath = oFileInfo.DirectoryName
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sStartupPath
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = mP3ImportMap.P3CodesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters
        ' Nothing below runs unless the user confirms; on Cancel the map keeps only the changes
        ' made above.
        oResult = OpenFileDialog.ShowDialog

        If oResult = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            oFileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P3CodesLastXmlFileName = oFileInfo.Name
            mP3ImportMap.P3CodesLastXMLFileName = oFileInfo.Name
            My.Settings.P3CodesLastXmlFileLocation = oFileInfo.DirectoryName
            mP3ImportMap.P3CodesLastXMLFileLocation = oFileInfo.DirectoryName
            ' The name and folder are saved even if the file then fails the checks below, so the
            ' next Browse starts there.
            My.Settings.Save()
            ' The comparison ignores case, so Codes.XML passes; any other extension leaves the
            ' text box unchanged.
            If String.Equals(oFileInfo.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If IO.File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    ' Rebuilt from the map's folder and name, which Save and Close later splits
                    ' apart again.
                    txtCodeXMLFileLocation.Text = mP3ImportMap.P3CodesLastXMLFileLocation & "\" & mP3ImportMap.P3CodesLastXMLFileName
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Copies the map into the controls. Because it is public, it can be called before the form is
    ''' shown, and Load then skips it because bFormLoaded is already True.
    ''' </summary>
    Public Sub LoadDefaultSettings()

        ' Cleared first so the radio changes below don't reach the CheckedChanged handler.
        bFormLoaded = False
        With mP3ImportMap
            'Set the Import Activity Code Record Name fields
            txtCodeRecordName.Text = .P3CodeRecordName
            txtActivityIDName.Text = .P3CodeActivityIDName
            txtActivityCodeName.Text = .P3CodeActivityCodeName
            txtActivityCodeValueName.Text = .P3CodeActivityCodeValueName
            txtActivityCodeDescriptionName.Text = .P3CodeActivityCodeDescriptionName

            'Set the Activity Codes XML File Path and Name field
            If .P3CodesLastXMLFileLocation = "" Or .P3CodesLastXMLFileName = "" Then
                txtCodeXMLFileLocation.Text = ""
            Else
                txtCodeXMLFileLocation.Text = .P3CodesLastXMLFilePath
            End If

            'Set Activity Codes Data Location radio button 
            Select Case .P3CodesXMLDataLocation
                ' NotDefined leaves both buttons unchecked. Saving then stores SeparateXMLFile,
                ' after the same file check as the separate button.
                Case eP6XMLDataLocation.NotDefined
                    'For Primavera P3 make this option Not Supported 2013-11-12
                Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                    ' Embedded codes need no separate file, so the path box and Browse are
                    ' disabled.
                    rbnCodesEmbedded.Checked = True
                    txtCodeXMLFileLocation.Enabled = False
                    btnBrowse.Enabled = False
                Case eP6XMLDataLocation.SeparateXMLFile
                    rbnCodesSeparate.Checked = True
                    txtCodeXMLFileLocation.Enabled = True
                    btnBrowse.Enabled = True
            End Select
        End With
        bFormLoaded = True

    End Sub

    Private Sub frmImportP3MapActivityCodes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including after Save and Close, so the dialog settings are stored
        ' whether or not the map was saved.
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmImportP3MapActivityCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres the dialog over ofMain. The divisions yield Doubles, which are converted back to
        ' Integer when assigned.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)

        If bFormLoaded = False Then
            LoadDefaultSettings()
        End If
    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click

        Dim oSucFileInfo As System.IO.FileInfo

        With mP3ImportMap
            'Set the Activity Codes file fields
            If Not rbnCodesEmbedded.Checked Then
                ' Any choice other than embedded, including neither button checked, needs a file
                ' path. An empty box stops the save and leaves the map's fields below unchanged.
                If txtCodeXMLFileLocation.Text = "" Then
                    MsgBox("Invalid XML File for Successors Location" & vbCrLf & "Please select a valid file using the Browse button", MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    ' Only the name and folder are taken from the text; the file's existence is
                    ' not checked here.
                    oSucFileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
                    .P3CodesLastXMLFileName = oSucFileInfo.Name
                    .P3CodesLastXMLFileLocation = oSucFileInfo.DirectoryName
                End If
            End If

            'Set the Import Activity Codes Map fields
            .P3CodeRecordName = txtCodeRecordName.Text
            .P3CodeActivityIDName = txtActivityIDName.Text
            .P3CodeActivityCodeName = txtActivityCodeName.Text
            .P3CodeActivityCodeValueName = txtActivityCodeValueName.Text
            .P3CodeActivityCodeDescriptionName = txtActivityCodeDescriptionName.Text

            'Set the P3 Activity Codes XML Data Location
            If rbnCodesEmbedded.Checked Then
                ' Anything but embedded is stored as SeparateXMLFile.
                .P3CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                .P3CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
            End If

        End With

        ' Lets a caller using ShowDialog tell a save apart from a plain close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub rbnCodesSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCodesSeparate.CheckedChanged, rbnCodesSeparate.CheckedChanged
        ' Ignored during LoadDefaultSettings, while bFormLoaded is False.
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' The flag is cleared while the controls change and set again afterwards.
        bFormLoaded = False
        If rbnCodesSeparate.Checked Then
            txtCodeXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtCodeXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        End If
        bFormLoaded = True
    End Sub
End Class
