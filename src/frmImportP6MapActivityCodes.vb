' Edits the XML element names used to read activity codes in an import map, and records whether
' those codes sit inside the activities XML file or in a separate XML file. Each constructor
' accepts one of two map types and sets ImportVersion, and every handler branches on that value to
' touch only that map. On load the form is centred over ofMain, saved dialog settings are applied,
' and LoadDefaultSettings copies map values into the controls. Browse picks the separate codes
' file, and Save and Close validates that choice before writing the controls back into the map and
' closing with OK.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Public Class frmImportP6MapActivityCodes
    ''' <summary>
    ''' False while LoadDefaultSettings fills the controls, so the radio-button handler ignores the
    ''' CheckedChanged events this causes. Only LoadDefaultSettings changes it, so if a caller runs
    ''' LoadDefaultSettings before showing the form, the Load handler does not run it again.
    ''' </summary>
    Private bFormLoaded As Boolean

    Public mP6v2ImportMap As cP6v2ImportMap
    Public mP6v7ImportMap As cP6v7ImportMap

    ''' <summary>
    ''' 1 selects mP6v2ImportMap and 2 selects mP6v7ImportMap. Each handler checks for exactly these
    ''' values, so any other value would make Browse, load and save do nothing with a map.
    ''' </summary>
    Private ImportVersion As Integer = 1

    ''' <summary>
    ''' InitializeComponent must run before any control is read or written, and the map is stored
    ''' before LoadDefaultSettings or the Load handler can use it.
    ''' </summary>
    Public Sub New(ByVal pP6ImportMap As cP6v2ImportMap)
        MyBase.New()
        InitializeComponent()
        mP6v2ImportMap = pP6ImportMap
        ImportVersion = 1
    End Sub

    Public Sub New(ByVal pP6ImportMap As cP6v7ImportMap)
        MyBase.New()
        InitializeComponent()
        mP6v7ImportMap = pP6ImportMap
        ImportVersion = 2
    End Sub

    ''' <summary>
    ''' Routes to the overload that matches the map type passed to the constructor.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If ImportVersion = 1 Then
            BrowseP6CodesXmlFile(mP6v2ImportMap)
        ElseIf ImportVersion = 2 Then
            BrowseP6CodesXmlFile(mP6v7ImportMap)
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes the field mP6v2ImportMap; the parameter only selects this overload. The
    ''' start folder comes from the first available source: the directory of the path typed in the
    ''' text box, then the map's last codes location, then the activities location (copied into the
    ''' codes location), then the default path setting, or else the Personal folder plus the default
    ''' directory setting. For example, with an empty text box, an empty codes location and an
    ''' activities location of C:\P6, the codes location becomes C:\P6 and the dialog opens there.
    ''' </summary>
    Public Sub BrowseP6CodesXmlFile(ByVal pP6ImportMap As cP6v2ImportMap)
        Dim sInitialDir As String

        If txtCodeXMLFileLocation.Text = "" Then
            If mP6v2ImportMap.P6CodesLastXMLFileLocation <> "" Then
                sInitialDir = mP6v2ImportMap.P6CodesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    If mP6v2ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                        mP6v2ImportMap.P6CodesLastXMLFileLocation = mP6v2ImportMap.P6ActivitiesLastXMLFileLocation
                        sInitialDir = mP6v2ImportMap.P6CodesLastXMLFileLocation
                    Else
                        sInitialDir = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If mP6v2ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                        mP6v2ImportMap.P6CodesLastXMLFileLocation = mP6v2ImportMap.P6ActivitiesLastXMLFileLocation
                        sInitialDir = mP6v2ImportMap.P6CodesLastXMLFileLocation
                    Else
                        sInitialDir = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            ' The map's name and location are overwritten from the typed text here, before the
            ' dialog is shown, so they change even if the user then cancels.
            Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
            mP6v2ImportMap.P6CodesLastXMLFileName = mFileinfo.Name
            mP6v2ImportMap.P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
            sInitialDir = mFileinfo.DirectoryName
        End If

        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sInitialDir
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ' Pre-fills the dialog with the last codes file name so a plain OK reselects it.
        OpenFileDialog.FileName = mP6v2ImportMap.P6CodesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        Dim DialogResult As DialogResult = OpenFileDialog.ShowDialog
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Name and location are stored in both the user settings and the map, and the settings
            ' are saved, before the extension check. A rejected non-.xml choice is therefore still
            ' remembered.
            Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P6CodesLastXmlFileName = mFileinfo.Name
            mP6v2ImportMap.P6CodesLastXMLFileName = mFileinfo.Name
            My.Settings.P6CodesLastXmlFileLocation = mFileinfo.DirectoryName
            mP6v2ImportMap.P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
            My.Settings.Save()
            ' The comparison ignores case, so Codes.XML passes while codes.txt shows the error and
            ' leaves the text box unchanged.
            If String.Equals(mFileinfo.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    ' The text box takes the map's P6CodesLastXMLFilePath property, read after the
                    ' name and location were set just above.
                    txtCodeXMLFileLocation.Text = mP6v2ImportMap.P6CodesLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same logic as the overload above, applied to mP6v7ImportMap. The two must be kept in step
    ''' when either changes.
    ''' </summary>
    Public Sub BrowseP6CodesXmlFile(ByVal pP6ImportMap As cP6v7ImportMap)
        Dim sInitialDir As String

        If txtCodeXMLFileLocation.Text = "" Then
            If mP6v7ImportMap.P6CodesLastXMLFileLocation <> "" Then
                sInitialDir = mP6v7ImportMap.P6CodesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    If mP6v7ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                        mP6v7ImportMap.P6CodesLastXMLFileLocation = mP6v7ImportMap.P6ActivitiesLastXMLFileLocation
                        sInitialDir = mP6v7ImportMap.P6CodesLastXMLFileLocation
                    Else
                        sInitialDir = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    End If
                Else
                    If mP6v7ImportMap.P6ActivitiesLastXMLFileLocation <> "" Then
                        mP6v7ImportMap.P6CodesLastXMLFileLocation = mP6v7ImportMap.P6ActivitiesLastXMLFileLocation
                        sInitialDir = mP6v7ImportMap.P6CodesLastXMLFileLocation
                    Else
                        sInitialDir = My.Settings.DalreliaProjectDefaultPath
                    End If
                End If
            End If
        Else
            Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
            mP6v7ImportMap.P6CodesLastXMLFileName = mFileinfo.Name
            mP6v7ImportMap.P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
            sInitialDir = mFileinfo.DirectoryName
        End If

        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sInitialDir
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = mP6v7ImportMap.P6CodesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        Dim DialogResult As DialogResult = OpenFileDialog.ShowDialog
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P6CodesLastXmlFileName = mFileinfo.Name
            mP6v7ImportMap.P6CodesLastXMLFileName = mFileinfo.Name
            My.Settings.P6CodesLastXmlFileLocation = mFileinfo.DirectoryName
            mP6v7ImportMap.P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
            My.Settings.Save()
            If String.Equals(mFileinfo.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    txtCodeXMLFileLocation.Text = mP6v7ImportMap.P6CodesLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen map's element names and codes location into the controls. Clearing
    ''' bFormLoaded first stops the radio-button handler from reacting while the buttons are set
    ''' here, so this method sets the enabled state of the text box and Browse button itself.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        bFormLoaded = False

        If ImportVersion = 1 Then
            With mP6v2ImportMap
                txtActivityCodeRecordName.Text = .P6CodeActivityCodeRecordName
                txtActivityCodeTypeName.Text = .P6CodeActivityTypeIDName
                txtActivityCodeIdName.Text = .P6CodeActivityCodeIDName
                txtActivityCodeValueName.Text = .P6CodeActivityCodeValueName
                txtActivityCodeDescriptionName.Text = .P6CodeActivityCodeDescriptionName

                ' Activity Codes XML File Data
                If (.P6CodesLastXMLFileLocation = "" Or .P6CodesLastXMLFileName = "") Then
                    ' The path is shown only when both the location and the name are known.
                    ' Otherwise the box is cleared, and Save then rejects the separate-file option
                    ' until a file is browsed.
                    txtCodeXMLFileLocation.Text = ""
                Else
                    txtCodeXMLFileLocation.Text = .P6CodesLastXMLFilePath
                End If
                ' NotDefined leaves the radio buttons and the enabled state of the file controls
                ' as the designer set them.
                Select Case .P6CodesXMLDataLocation
                    Case eP6XMLDataLocation.NotDefined
                        ' Do nothing
                    Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                        rbnCodesEmbedded.Checked = True
                        txtCodeXMLFileLocation.Enabled = False
                        btnBrowse.Enabled = False
                    Case eP6XMLDataLocation.SeparateXMLFile
                        rbnCodesSeparate.Checked = True
                        txtCodeXMLFileLocation.Enabled = True
                        btnBrowse.Enabled = True
                End Select
            End With
        ElseIf ImportVersion = 2 Then
            ' Same mapping as the branch above, for the second map type.
            With mP6v7ImportMap
                txtActivityCodeRecordName.Text = .P6CodeActivityCodeRecordName
                txtActivityCodeTypeName.Text = .P6CodeActivityTypeIDName
                txtActivityCodeIdName.Text = .P6CodeActivityCodeIDName
                txtActivityCodeValueName.Text = .P6CodeActivityCodeValueName
                txtActivityCodeDescriptionName.Text = .P6CodeActivityCodeDescriptionName

                ' Activity Codes XML File Data
                If (.P6CodesLastXMLFileLocation = "" Or .P6CodesLastXMLFileName = "") Then
                    txtCodeXMLFileLocation.Text = ""
                Else
                    txtCodeXMLFileLocation.Text = .P6CodesLastXMLFilePath
                End If
                Select Case .P6CodesXMLDataLocation
                    Case eP6XMLDataLocation.NotDefined
                        ' Do nothing
                    Case eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                        rbnCodesEmbedded.Checked = True
                        txtCodeXMLFileLocation.Enabled = False
                        btnBrowse.Enabled = False
                    Case eP6XMLDataLocation.SeparateXMLFile
                        rbnCodesSeparate.Checked = True
                        txtCodeXMLFileLocation.Enabled = True
                        btnBrowse.Enabled = True
                End Select
            End With
        End If

        bFormLoaded = True
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs however the form closes, including after Save and Close or a cancel.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportP6MapActivityCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Center form on Parent
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        ' Width and Height divided by 2 give Doubles that are converted when assigned. For
        ' example, ofMain.Left 100, ofMain.Width 800 and a form Width of 400 give Left = 100 + 400
        ' - 200 = 300.
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        ' Saved dialog settings are applied before the map values, so the map values fill the
        ' fields last.
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Skips refilling when a caller already ran LoadDefaultSettings before showing the form.
        If bFormLoaded = False Then
            LoadDefaultSettings()
        End If
    End Sub

    ''' <summary>
    ''' Validation comes first, so a rejected separate-file choice returns before any map property
    ''' is written and the form stays open.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        If ImportVersion = 1 Then
            With mP6v2ImportMap

                ' Activity Codes XML File Data
                If rbnCodesSeparate.Checked = True Then
                    ' Code Activity XML File
                    If txtCodeXMLFileLocation.Text = "" Then
                        MsgBox("Invalid XML File for Activity Codes Location" & vbCrLf & _
                               "Please select a valid file using the Browse button", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        ' The name and location come from the text box, so a path typed by hand is
                        ' accepted without the extension and existence checks that Browse makes.
                        Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
                        .P6CodesLastXMLFileName = mFileinfo.Name
                        .P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
                    End If
                End If

                ' Element names are copied as typed, including blank values.
                .P6CodeActivityCodeRecordName = txtActivityCodeRecordName.Text
                .P6CodeActivityTypeIDName = txtActivityCodeTypeName.Text
                .P6CodeActivityCodeIDName = txtActivityCodeIdName.Text
                .P6CodeActivityCodeValueName = txtActivityCodeValueName.Text
                .P6CodeActivityCodeDescriptionName = txtActivityCodeDescriptionName.Text
                ' Only a checked button changes the location. If neither button is checked, the
                ' location stays as it was.
                If rbnCodesEmbedded.Checked Then
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                ElseIf rbnCodesSeparate.Checked Then
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If


            End With
        ElseIf ImportVersion = 2 Then
            With mP6v7ImportMap

                ' Activity Codes XML File Data
                If rbnCodesSeparate.Checked = True Then
                    ' Code Activity XML File
                    If txtCodeXMLFileLocation.Text = "" Then
                        MsgBox("Invalid XML File for Activity Codes Location" & vbCrLf & _
                               "Please select a valid file using the Browse button", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        ' Same save path as the first branch, applied to mP6v7ImportMap.
                        Dim mFileinfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(txtCodeXMLFileLocation.Text)
                        .P6CodesLastXMLFileName = mFileinfo.Name
                        .P6CodesLastXMLFileLocation = mFileinfo.DirectoryName
                    End If
                End If

                .P6CodeActivityCodeRecordName = txtActivityCodeRecordName.Text
                .P6CodeActivityTypeIDName = txtActivityCodeTypeName.Text
                .P6CodeActivityCodeIDName = txtActivityCodeIdName.Text
                .P6CodeActivityCodeValueName = txtActivityCodeValueName.Text
                .P6CodeActivityCodeDescriptionName = txtActivityCodeDescriptionName.Text
                ' As in the first branch, the location changes only when one of the two buttons is
                ' checked.
                If rbnCodesEmbedded.Checked Then
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                ElseIf rbnCodesSeparate.Checked Then
                    .P6CodesXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                End If


            End With
        End If

        ' OK tells the caller of ShowDialog that the map was updated. Close then raises
        ' FormClosing, which saves the dialog settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Handles both buttons, so one click fires this twice, once for the button that clears and
    ''' once for the button that becomes checked. Because it reads rbnCodesEmbedded each time, both
    ''' calls give the same enabled state.
    ''' </summary>
    Private Sub rbnCodesEmbedded_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCodesEmbedded.CheckedChanged, rbnCodesSeparate.CheckedChanged
        If bFormLoaded = False Then Exit Sub

        If rbnCodesEmbedded.Checked = True Then
            txtCodeXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        Else
            txtCodeXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        End If
    End Sub
End Class
