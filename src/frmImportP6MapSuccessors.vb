''' <summary>
''' Mapping dialog for the relationship (successor) field names of a P6 XML import: the record and
''' field names, the lag units, the numeric relation type codes of P6 6.2 files and where the
''' relationships are found. Each instance edits one map, the v2 or the v7 one, chosen by the
''' constructor, and every method branches on ImportVersion to reach it.
''' </summary>
Public Class frmImportP6MapSuccessors
    ''' <summary>
    ''' False while LoadDefaultSettings pushes map values into the controls, so the radio
    ''' CheckedChanged handler ignores the changes made there.
    ''' </summary>
    Dim bFormLoaded As Boolean
    Public mP6v2ImportMap As cP6v2ImportMap
    Public mP6v7ImportMap As cP6v7ImportMap
    ''' <summary>
    ''' 1 means mP6v2ImportMap is in use and 2 means mP6v7ImportMap; the other map field stays
    ''' Nothing.
    ''' </summary>
    Dim ImportVersion As Integer = 1

    Public Sub New(ByVal pP6ImportMap As cP6v2ImportMap)
        InitializeComponent()
        Me.mP6v2ImportMap = pP6ImportMap
        ImportVersion = 1
    End Sub

    Public Sub New(ByVal pP6ImportMap As cP6v7ImportMap)
        InitializeComponent()
        Me.mP6v7ImportMap = pP6ImportMap
        ImportVersion = 2
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If ImportVersion = 1 Then
            BrowseP6SuccessorsXmlFile(mP6v2ImportMap)
        ElseIf ImportVersion = 2 Then
            BrowseP6SuccessorsXmlFile(mP6v7ImportMap)
        End If
    End Sub

    ''' <summary>
    ''' Opens the file picker for a separate relationships XML file and records the pick in both
    ''' My.Settings and the map. The starting folder is the folder of the path in the text box, the
    ''' last successors folder, the last activities folder, DalreliaProjectDefaultPath, or the
    ''' Documents folder joined to DalreliaProjectDefaultDirectory, in that order.
    ''' </summary>
    Public Sub BrowseP6SuccessorsXmlFile(ByVal pP6ImportMap As cP6v2ImportMap)
        Dim sLastFile As String
        Dim sWorkingFile As System.IO.FileInfo
        Dim RetVal As DialogResult
        ' An empty path box makes the starting folder fall through the chain in the summary. For
        ' example, with no successors folder but an activities folder of D:\Plans, the picker
        ' opens in D:\Plans.
        If txtSuccessorsXMLFileLocation.Text = "" Then
            If Not (pP6ImportMap.P6SuccessorsLastXMLFileLocation = "") Then
                sLastFile = pP6ImportMap.P6SuccessorsLastXMLFileLocation
            ElseIf Not (pP6ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                sLastFile = pP6ImportMap.P6ActivitiesLastXMLFileLocation
            ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
                sLastFile = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                sLastFile = My.Settings.DalreliaProjectDefaultPath
            End If
        Else
            ' A typed or earlier picked path counts first. Its name and folder go into the map
            ' before the picker opens, so they stay in the map even if the user then cancels.
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
            pP6ImportMap.P6SuccessorsLastXMLFileName = sWorkingFile.Name
            pP6ImportMap.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            sLastFile = sWorkingFile.DirectoryName
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sLastFile
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        ' Presetting FileName from the map makes the picker suggest the last relationships file by
        ' name.
        OpenFileDialog.FileName = pP6ImportMap.P6SuccessorsLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        ' Nothing below runs unless the user answers OK; a cancel leaves My.Settings and the text
        ' box as they were.
        RetVal = OpenFileDialog.ShowDialog
        If RetVal = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            ' The name and folder are stored in My.Settings and the map, and saved, before the
            ' extension and existence checks. A pick that those checks reject is therefore still
            ' remembered as the last file.
            My.Settings.P6SuccessorsLastXmlFileName = sWorkingFile.Name
            pP6ImportMap.P6SuccessorsLastXMLFileName = sWorkingFile.Name
            My.Settings.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            pP6ImportMap.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            My.Settings.Save()
            ' OrdinalIgnoreCase lets "plan.XML" through. FileInfo.Extension takes only the last
            ' suffix, so "plan.xml.bak" gives ".bak" and is refused.
            If String.Equals(sWorkingFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If System.IO.File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, vbInformation)
                Else
                    ' The text box is filled from the map, which now holds the picked name and
                    ' folder; it changes only when the file is an existing .xml file.
                    txtSuccessorsXMLFileLocation.Text = pP6ImportMap.P6SuccessorsLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, vbCritical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the v2 overload, on the v7 map.
    ''' </summary>
    Public Sub BrowseP6SuccessorsXmlFile(ByVal pP6ImportMap As cP6v7ImportMap)
        Dim sLastFile As String
        Dim sWorkingFile As System.IO.FileInfo
        Dim RetVal As DialogResult
        ' The same fallback chain as the v2 overload, reading the v7 map's successors and
        ' activities folders.
        If txtSuccessorsXMLFileLocation.Text = "" Then
            If Not (pP6ImportMap.P6SuccessorsLastXMLFileLocation = "") Then
                sLastFile = pP6ImportMap.P6SuccessorsLastXMLFileLocation
            ElseIf Not (pP6ImportMap.P6ActivitiesLastXMLFileLocation = "") Then
                sLastFile = pP6ImportMap.P6ActivitiesLastXMLFileLocation
            ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
                sLastFile = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                sLastFile = My.Settings.DalreliaProjectDefaultPath
            End If
        Else
            ' As in the v2 overload, the typed path overwrites the v7 map's remembered name and
            ' folder even if the picker is then cancelled.
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
            pP6ImportMap.P6SuccessorsLastXMLFileName = sWorkingFile.Name
            pP6ImportMap.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            sLastFile = sWorkingFile.DirectoryName
        End If
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sLastFile
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = pP6ImportMap.P6SuccessorsLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters

        RetVal = OpenFileDialog.ShowDialog
        If RetVal = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P6SuccessorsLastXmlFileName = sWorkingFile.Name
            pP6ImportMap.P6SuccessorsLastXMLFileName = sWorkingFile.Name
            My.Settings.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            pP6ImportMap.P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
            ' My.Settings is shared by both overloads, so a v7 pick replaces the last successors
            ' file a v2 import would start from.
            My.Settings.Save()
            If String.Equals(sWorkingFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If System.IO.File.Exists(OpenFileDialog.FileName) = False Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, vbInformation)
                Else
                    txtSuccessorsXMLFileLocation.Text = pP6ImportMap.P6SuccessorsLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, vbCritical)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Copies the map into the controls. Both version branches stay in step, field for field,
    ''' with btnSaveClose_Click.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        Dim tLocation As DalreliaGeneral.eP6XMLDataLocation
        Dim tLagUnits As DalreliaGeneral.eLinkLagDurationUnits
        ' Setting bFormLoaded to True at the end also makes Load skip this method. A caller that
        ' runs it before ShowDialog therefore keeps those values and is not reloaded.
        bFormLoaded = False
        If ImportVersion = 1 Then
            With mP6v2ImportMap
                txtSuccessorRecordName.Text = .P6SuccessorRecordName
                txtPredecessorActivityIDName.Text = .P6SuccessorPredecessorActivityIDName
                txtSuccessorActivityIDName.Text = .P6SuccessorActivityIDName
                txtRelationTypeName.Text = .P6SuccessorRelationTypeName
                txtRelationLagName.Text = .P6SuccessorRelationLagDaysName
                ' NumericUpDown.Value throws ArgumentOutOfRangeException for a code outside the
                ' control's Minimum and Maximum, so the map's codes must fit the designer ranges.
                nudRelationTypeFS.Value = .P6RelationTypeFS
                nudRelationTypeFF.Value = .P6RelationTypeFF
                nudRelationTypeSS.Value = .P6RelationTypeSS
                nudRelationTypeSF.Value = .P6RelationTypeSF
                ' The path box shows a path only when both folder and name are set. Or evaluates
                ' both sides, and either one empty clears the box.
                If .P6SuccessorsLastXMLFileLocation = "" Or .P6SuccessorsLastXMLFileName = "" Then
                    txtSuccessorsXMLFileLocation.Text = ""
                Else
                    txtSuccessorsXMLFileLocation.Text = .P6SuccessorsLastXMLFilePath
                End If
                tLocation = .P6SuccessorsXMLDataLocation
                tLagUnits = .P6SuccessorRelationLagUnits
            End With
        ElseIf ImportVersion = 2 Then
            ' This branch mirrors the v2 one field for field. Anything added to one branch must be
            ' added to the other and to btnSaveClose_Click.
            With mP6v7ImportMap
                txtSuccessorRecordName.Text = .P6SuccessorRecordName
                txtPredecessorActivityIDName.Text = .P6SuccessorPredecessorActivityIDName
                txtSuccessorActivityIDName.Text = .P6SuccessorActivityIDName
                txtRelationTypeName.Text = .P6SuccessorRelationTypeName
                txtRelationLagName.Text = .P6SuccessorRelationLagDaysName
                nudRelationTypeFS.Value = .P6RelationTypeFS
                nudRelationTypeFF.Value = .P6RelationTypeFF
                nudRelationTypeSS.Value = .P6RelationTypeSS
                nudRelationTypeSF.Value = .P6RelationTypeSF
                If .P6SuccessorsLastXMLFileLocation = "" Or .P6SuccessorsLastXMLFileName = "" Then
                    txtSuccessorsXMLFileLocation.Text = ""
                Else
                    txtSuccessorsXMLFileLocation.Text = .P6SuccessorsLastXMLFilePath
                End If
                tLocation = .P6SuccessorsXMLDataLocation
                tLagUnits = .P6SuccessorRelationLagUnits
            End With
            ' P6 7 files name the relation type in words, so the numeric codes are not used.
            gbxRelationTypeCodes.Enabled = False
        End If
        ' There is no Case Else: a unit other than the three listed leaves the radios in their
        ' designer state. Saving then reads no Hours or Minutes check as Days.
        Select Case tLagUnits
            Case DalreliaGeneral.eLinkLagDurationUnits.Days
                rbnLagUnitsDays.Checked = True
            Case DalreliaGeneral.eLinkLagDurationUnits.Hours
                rbnLagUnitsHours.Checked = True
            Case DalreliaGeneral.eLinkLagDurationUnits.Minutes
                rbnLagUnitsMinutes.Checked = True
        End Select
        ' With no location chosen yet, both radios stay clear and the file box and Browse button
        ' keep their designer state.
        Select Case tLocation
            Case DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
                rbnSuccessorsEmbedded.Checked = True
                ' Embedded relationships come from the activities file itself, so the path box and
                ' Browse are switched off here. The radio handler cannot do it, because
                ' bFormLoaded is still False.
                txtSuccessorsXMLFileLocation.Enabled = False
                btnBrowse.Enabled = False
            Case DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
                rbnSuccessorsSeparate.Checked = True
                txtSuccessorsXMLFileLocation.Enabled = True
                btnBrowse.Enabled = True
        End Select
        bFormLoaded = True
    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether by Save and Close or by cancelling, so the dialog's own
        ' settings are written either way; the map is written only by btnSaveClose_Click.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportP6MapSuccessors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain.
        Me.Top = ofMain.Top + ((ofMain.Height / 2) - (Me.Height / 2))
        ' Centres over ofMain. For example, with ofMain at Top 100 and Height 800 and this dialog
        ' 400 high, Top becomes 100 + (400 − 200) = 300.
        Me.Left = ofMain.Left + ((ofMain.Width / 2) - (Me.Width / 2))
        ' The dialog settings are restored before the map values go into the controls, so
        ' LoadDefaultSettings has the last word on the fields it sets.
        LoadDialogSettingsFromFile(Me, True, True, True)
        If bFormLoaded = False Then
            LoadDefaultSettings()
        End If
    End Sub

    ''' <summary>
    ''' Writes the controls back to the map. A separate file needs a path; without one the dialog
    ''' stays open and the map is unchanged. Saving also turns relationships on, since a mapped
    ''' location is asked for.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        Dim sWorkingFile As System.IO.FileInfo = Nothing
        Dim tLocation As DalreliaGeneral.eP6XMLDataLocation
        Dim tLagUnits As DalreliaGeneral.eLinkLagDurationUnits
        ' Only the separate-file case is checked. The path box must be non-empty, but the file is
        ' not checked for existence here.
        If Me.rbnSuccessorsSeparate.Checked = True Then
            If txtSuccessorsXMLFileLocation.Text = "" Then
                MsgBox("Invalid XML File for Relationships Location" & vbCrLf & "Please select a valid file using the Browse button", vbCritical)
                Exit Sub
            End If
            ' FileInfo splits the typed path into the name and folder that the map stores below.
            sWorkingFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
            tLocation = DalreliaGeneral.eP6XMLDataLocation.SeparateXMLFile
        Else
            tLocation = DalreliaGeneral.eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        End If
        ' Hours wins over Minutes, and anything else, including no radio checked, is saved as
        ' Days.
        If rbnLagUnitsHours.Checked Then
            tLagUnits = DalreliaGeneral.eLinkLagDurationUnits.Hours
        ElseIf rbnLagUnitsMinutes.Checked Then
            tLagUnits = DalreliaGeneral.eLinkLagDurationUnits.Minutes
        Else
            tLagUnits = DalreliaGeneral.eLinkLagDurationUnits.Days
        End If
        If ImportVersion = 1 Then
            With mP6v2ImportMap
                ' sWorkingFile stays Nothing for embedded relationships, so the map's remembered
                ' separate file is kept for a later switch back.
                If Not sWorkingFile Is Nothing Then
                    .P6SuccessorsLastXMLFileName = sWorkingFile.Name
                    .P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
                End If
                .P6SuccessorRecordName = txtSuccessorRecordName.Text
                .P6SuccessorPredecessorActivityIDName = txtPredecessorActivityIDName.Text
                .P6SuccessorActivityIDName = txtSuccessorActivityIDName.Text
                .P6SuccessorRelationTypeName = txtRelationTypeName.Text
                .P6SuccessorRelationLagDaysName = txtRelationLagName.Text
                ' CInt rounds a fractional Decimal to the nearest integer, with halves going to
                ' the even one: 2.5 gives 2 and 3.5 gives 4.
                .P6RelationTypeFS = CInt(nudRelationTypeFS.Value)
                .P6RelationTypeFF = CInt(nudRelationTypeFF.Value)
                .P6RelationTypeSS = CInt(nudRelationTypeSS.Value)
                .P6RelationTypeSF = CInt(nudRelationTypeSF.Value)
                .P6SuccessorRelationLagUnits = tLagUnits
                .P6SuccessorsXMLDataLocation = tLocation
                ' Every successful save turns relationships on; nothing in this dialog turns them
                ' off.
                .P6SuccessorIncludeRelationships = True
            End With
        ElseIf ImportVersion = 2 Then
            With mP6v7ImportMap
                If Not sWorkingFile Is Nothing Then
                    .P6SuccessorsLastXMLFileName = sWorkingFile.Name
                    .P6SuccessorsLastXMLFileLocation = sWorkingFile.DirectoryName
                End If
                .P6SuccessorRecordName = txtSuccessorRecordName.Text
                .P6SuccessorPredecessorActivityIDName = txtPredecessorActivityIDName.Text
                .P6SuccessorActivityIDName = txtSuccessorActivityIDName.Text
                .P6SuccessorRelationTypeName = txtRelationTypeName.Text
                .P6SuccessorRelationLagDaysName = txtRelationLagName.Text
                ' The v7 branch still writes the numeric codes, though their group box is
                ' disabled. They go back unchanged from what LoadDefaultSettings put in.
                .P6RelationTypeFS = CInt(nudRelationTypeFS.Value)
                .P6RelationTypeFF = CInt(nudRelationTypeFF.Value)
                .P6RelationTypeSS = CInt(nudRelationTypeSS.Value)
                .P6RelationTypeSF = CInt(nudRelationTypeSF.Value)
                .P6SuccessorRelationLagUnits = tLagUnits
                .P6SuccessorsXMLDataLocation = tLocation
                .P6SuccessorIncludeRelationships = True
            End With
        End If
        ' Setting DialogResult before Close lets the caller's ShowDialog return OK. The Close also
        ' raises FormClosing, which saves the dialog settings.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Handles both location radios; only a separate file needs the path box and Browse button.
    ''' </summary>
    Private Sub rbnSuccessorsSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSuccessorsSeparate.CheckedChanged, rbnSuccessorsEmbedded.CheckedChanged
        ' Checking one radio unchecks the other, so this handler runs twice for each switch. Both
        ' runs read rbnSuccessorsSeparate, so they leave the same state.
        If bFormLoaded = False Then
            Exit Sub
        End If
        If rbnSuccessorsSeparate.Checked = True Then
            txtSuccessorsXMLFileLocation.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtSuccessorsXMLFileLocation.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub
End Class
