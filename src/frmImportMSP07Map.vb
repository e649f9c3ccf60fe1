Imports System.IO

''' <summary>
''' Main map dialog of the Microsoft Project 2007 XML import. It edits a cMSP07ImportMap in place:
''' the activities file, whether summary tasks (WBS) become bands or every activity goes to the
''' first band, whether relationships and resources are read, and through its sub-dialogs the
''' calendar and resource element names. Only Import XML Data Using Map answers OK.
''' </summary>
Public Class frmImportMSP07Map

    Public mMSP07ImportMap As cMSP07ImportMap

    Public Sub New(ByVal pMSP07ImportMap As cMSP07ImportMap)
        InitializeComponent()
        mMSP07ImportMap = pMSP07ImportMap
    End Sub

#Region "Form Event Functions"
    Private Sub frmImportMSP07Map_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportMSP07Map_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form over ofMain.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))
        LoadDialogSettingsFromFile(Me, True, True, True)
        LoadDefaultSettings()
    End Sub
#End Region

#Region "Internal Form Functions"
    ''' <summary>
    ''' Fills every control from the map.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        With mMSP07ImportMap
            If .ActivitiesLastXMLFileLocation = "" Or .ActivitiesLastXMLFileName = "" Then
                txtActivitiesXMLFileLocation.Text = ""
            Else
                txtActivitiesXMLFileLocation.Text = .ActivitysLastXMLFilePath
            End If
            If .UseWbsForActivityBands Then
                rbnBandsWBS.Checked = True
            Else
                rbnBandsFirstBand.Checked = True
            End If
            chkIncludeRelationships.Checked = .PredecessorIncludeRelationships
            chkIncludeResources.Checked = .ResourcesInclude
        End With
    End Sub

    ''' <summary>
    ''' Writes the controls back to the map and copies the map into My.Settings. In first-band mode
    ''' the import reads links only when the predecessors have a data location, so including
    ''' relationships also sets them embedded in the activities file.
    ''' </summary>
    Private Sub SaveMSP07Map()
        With mMSP07ImportMap
            If txtActivitiesXMLFileLocation.Text <> "" Then
                Dim tFile As FileInfo = My.Computer.FileSystem.GetFileInfo(txtActivitiesXMLFileLocation.Text)
                .ActivitiesLastXMLFileName = tFile.Name
                .ActivitiesLastXMLFileLocation = tFile.DirectoryName
            End If
            .UseWbsForActivityBands = rbnBandsWBS.Checked
            .PredecessorIncludeRelationships = chkIncludeRelationships.Checked
            If chkIncludeRelationships.Checked Then
                .PredecessorsXMLDataLocation = DalreliaGeneral.eMSP07XMLDataLocation.EmbeddedInActivitiesXMLFile
            Else
                .PredecessorsXMLDataLocation = DalreliaGeneral.eMSP07XMLDataLocation.None
            End If
            .ResourcesInclude = chkIncludeResources.Checked
            .SaveSettings()
        End With
    End Sub
#End Region

#Region "Button Click Functions"
    Private Sub btnImportWithMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportWithMap.Click
        SaveMSP07Map()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        SaveMSP07Map()
        Me.Close()
    End Sub

    Private Sub btnMapCalendars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapCalendars.Click
        Dim frmMapCalendars As New frmImportMSP07MapCalendars(mMSP07ImportMap)
        frmMapCalendars.ShowDialog()
        frmMapCalendars.Dispose()
    End Sub

    Private Sub btnMapResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapResources.Click
        Dim frmMapResources As New frmImportMSP07MapResources(mMSP07ImportMap)
        frmMapResources.ShowDialog()
        frmMapResources.Dispose()
    End Sub

    Private Sub btnBrowseActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseActivities.Click
        BrowseMSP07ActivitiesXmlFile()
    End Sub

    ''' <summary>
    ''' Starts in the folder of the path in the box, then the map's last folder, then the default
    ''' project path, then the default directory under My Documents. The pick is kept in the map
    ''' and in My.Settings.
    ''' </summary>
    Public Sub BrowseMSP07ActivitiesXmlFile()
        Dim sOpenPath As String
        Dim uiXmlFile As FileInfo

        If txtActivitiesXMLFileLocation.Text <> "" Then
            uiXmlFile = My.Computer.FileSystem.GetFileInfo(txtActivitiesXMLFileLocation.Text)
            sOpenPath = uiXmlFile.DirectoryName
        ElseIf mMSP07ImportMap.ActivitiesLastXMLFileLocation <> "" Then
            sOpenPath = mMSP07ImportMap.ActivitiesLastXMLFileLocation
        ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
            sOpenPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
        Else
            sOpenPath = My.Settings.DalreliaProjectDefaultPath
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sOpenPath
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = mMSP07ImportMap.ActivitiesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            uiXmlFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            If Not File.Exists(OpenFileDialog.FileName) Then
                MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Exit Sub
            End If
            mMSP07ImportMap.ActivitiesLastXMLFileName = uiXmlFile.Name
            mMSP07ImportMap.ActivitiesLastXMLFileLocation = uiXmlFile.DirectoryName
            My.Settings.MSP07ActivitiesLastXmlFileName = uiXmlFile.Name
            My.Settings.MSP07ActivitiesLastXMLFileLocation = uiXmlFile.DirectoryName
            txtActivitiesXMLFileLocation.Text = mMSP07ImportMap.ActivitysLastXMLFilePath
        End If
    End Sub
#End Region

End Class
