' Fills an import-settings dialog from a cP3ImportMap and keeps its dependent controls enabled or
' disabled to match. A constructor stores the map in mP3ImportMap, which every loader reads. On
' Load the form is centred over ofMain, its saved dialog settings are restored, and then
' LoadDefaultSettings runs unless bLoadedMapFile is True. LoadDefaultSettings copies the map's
' file paths, field names, activity ID sub-field positions and option flags into the controls, and
' then calls LoadGroupByLevel1 to LoadGroupByLevel6 to select one radio button per grouping level.
' Each of those calls enables the next level's group box unless its own level is NotSelected, and
' FormClosing saves the dialog settings again.
Partial Public Class frmImportP3Map
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False and is checked at Load: while it stays False, the controls are filled from the
    ''' map through LoadDefaultSettings.
    ''' </summary>
    Private bLoadedMapFile As Boolean = False
    ''' <summary>
    ''' Set to False at the start of LoadDefaultSettings and back to True only at its end, so it
    ''' reads True only after a complete fill of the controls.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Used as the Maximum of the four sub-field end-position spinners, so no end position above 10
    ''' can be shown or entered there.
    ''' </summary>
    Private tMaxActivityIDChars As Byte = 10

    ''' <summary>
    ''' Stores the map reference that LoadDefaultSettings and the LoadGroupByLevel methods read
    ''' through mP3ImportMap; it must not be Nothing, because those methods dereference it on Load.
    ''' </summary>
    Public Sub New(ByVal pP3ImportMap As cP3ImportMap)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        mP3ImportMap = pP3ImportMap
    End Sub

    ''' <summary>
    ''' Variant that also takes a map file path, which is passed to LoadMapFile right after the
    ''' designer controls exist.
    ''' </summary>
    Public Sub New(ByVal pMapFile As String, ByVal pP3ImportMap As cP3ImportMap)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        LoadMapFile(pMapFile)
        mP3ImportMap = pP3ImportMap
    End Sub

    Private Sub frmImportP3Map_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pairs with the LoadDialogSettingsFromFile call in the Load handler, so the dialog
        ' settings are written each time the form closes, however it is closed.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmImportP3Map_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres vertically on ofMain, e.g. ofMain.Top 100, Height 700 and a form Height of 300
        ' give 100 + 350 - 150 = 300; CInt rounds any .5 result to the nearest even integer.
        Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
        ' Same centring horizontally, e.g. ofMain.Left 50, Width 1001 and a form Width of 400 give
        ' 50 + 500.5 - 200 = 350.5, which CInt rounds to 350.
        Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        ' Runs after the centring, so whatever this call applies to the form is set on top of the
        ' computed position.
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' LoadDefaultSettings is the only step in this handler that copies the map's values into
        ' the controls.
        If bLoadedMapFile = False Then LoadDefaultSettings()
    End Sub

    ''' <summary>
    ''' Copies every import setting from mP3ImportMap into the controls, then works out which
    ''' controls are enabled. Enabling follows a chain: sub-fields 1 and 2 need
    ''' UseActivityIDSubFields, sub-field 3 also needs GroupByActivityIDSubFields3, and sub-field 4
    ''' needs both of those plus GroupByActivityIDSubFields4.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        ' Cleared for the whole fill and set again at the end.
        bFormLoaded = False
        With mP3ImportMap
            'Activities
            If .P3ActivitiesLastXMLFileLocation = "" Or .P3ActivitiesLastXMLFileName = "" Then
                Me.txtActivitiesXMLFileLocation.Text = ""
            Else
                txtActivitiesXMLFileLocation.Text = .P3ActivitysLastXMLFilePath
            End If

            ' The fourteen text boxes take the map's field names as they are, with no checking or
            ' trimming.
            txtID.Text = .ActivityIDName
            txtDescription.Text = .ActivityDescriptionName
            txtOD.Text = .OriginalDurationName
            txtRD.Text = .RemainingDurationName
            txtES.Text = .EarlyStartName
            txtAS.Text = .ActualStartName
            txtEF.Text = .EarlyFinishName
            txtAF.Text = .ActualFinishName
            txtCode1.Text = .Code1Name
            txtCode2.Text = .Code2Name
            txtCode3.Text = .Code3Name
            txtCode4.Text = .Code4Name
            txtCode5.Text = .Code5Name
            txtCode6.Text = .Code6Name

            ' There is no Case Else, so a value outside these five leaves the radio buttons as
            ' they already were.
            Select Case .ActivityIDFromField
                Case eP3ActivityIDFromField.CompleteField
                    rbnUseCompleteFieldForActivityID.Checked = True
                Case eP3ActivityIDFromField.SubField1
                    rbnSubField1ForActivityID.Checked = True
                Case eP3ActivityIDFromField.SubField2
                    rbnSubField2ForActivityID.Checked = True
                Case eP3ActivityIDFromField.SubField3
                    rbnSubField3ForActivityID.Checked = True
                Case eP3ActivityIDFromField.SubField4
                    rbnSubField4ForActivityID.Checked = True
            End Select

            ' The bounds are set before any Value below, because NumericUpDown.Value throws
            ' ArgumentOutOfRangeException outside Minimum..Maximum; a stored EndPos of 0 or 11
            ' would fail at that assignment. The start spinners keep whatever range the designer
            ' gave them.
            nudActivityField1End.Minimum = 1
            nudActivityField1End.Maximum = tMaxActivityIDChars

            nudActivityField2End.Minimum = 1
            nudActivityField2End.Maximum = tMaxActivityIDChars

            nudActivityField3End.Minimum = 1
            nudActivityField3End.Maximum = tMaxActivityIDChars

            nudActivityField4End.Minimum = 1
            nudActivityField4End.Maximum = tMaxActivityIDChars

            ' Positions are loaded whether or not sub-fields are in use, so the spinners keep the
            ' stored numbers even when they are disabled.
            nudActivityField1Start.Value = .ActivitySubField1.StartPos
            nudActivityField1End.Value = .ActivitySubField1.EndPos

            nudActivityField2Start.Value = .ActivitySubField2.StartPos
            nudActivityField2End.Value = .ActivitySubField2.EndPos

            nudActivityField3Start.Value = .ActivitySubField3.StartPos
            nudActivityField3End.Value = .ActivitySubField3.EndPos

            nudActivityField4Start.Value = .ActivitySubField4.StartPos
            nudActivityField4End.Value = .ActivitySubField4.EndPos


            ' With sub-fields on, sub-fields 1 and 2 and their radio buttons for all six levels
            ' are always enabled; the third-field checkbox is enabled here too, and what follows
            ' depends on it.
            If .UseActivityIDSubFields = True Then
                Me.gbxSubFieldforActivityID.Enabled = True
                chkUseActivitySubFields.Checked = True
                Me.nudActivityField1Start.Enabled = True
                Me.nudActivityField1End.Enabled = True
                Me.nudActivityField2Start.Enabled = True
                Me.nudActivityField2End.Enabled = True

                Me.rbnSub1ActivityIDLevel1.Enabled = True
                Me.rbnSub2ActivityIDLevel1.Enabled = True
                Me.rbnSub1ActivityIDLevel2.Enabled = True
                Me.rbnSub2ActivityIDLevel2.Enabled = True

                Me.rbnSub1ActivityIDLevel3.Enabled = True
                Me.rbnSub2ActivityIDLevel3.Enabled = True

                Me.rbnSub1ActivityIDLevel4.Enabled = True
                Me.rbnSub2ActivityIDLevel4.Enabled = True

                Me.rbnSub1ActivityIDLevel5.Enabled = True
                Me.rbnSub2ActivityIDLevel5.Enabled = True

                Me.rbnSub1ActivityIDLevel6.Enabled = True
                Me.rbnSub2ActivityIDLevel6.Enabled = True

                chkBreakActivityIDInto3SubFields.Enabled = True
                ' The fourth-field checkbox is enabled only from inside this branch, so a fourth
                ' sub-field can only be offered once the third is in use.
                If .GroupByActivityIDSubFields3 = True Then
                    chkBreakActivityIDInto3SubFields.Checked = True
                    chkBreakActivityIDInto4SubFields.Enabled = True

                    nudActivityField3Start.Value = .ActivitySubField3.StartPos
                    nudActivityField3Start.Enabled = True
                    nudActivityField3End.Value = .ActivitySubField3.EndPos
                    nudActivityField3End.Enabled = True

                    Me.rbnSub3ActivityIDLevel1.Enabled = True
                    Me.rbnSub3ActivityIDLevel2.Enabled = True
                    Me.rbnSub3ActivityIDLevel3.Enabled = True
                    Me.rbnSub3ActivityIDLevel4.Enabled = True
                    Me.rbnSub3ActivityIDLevel5.Enabled = True
                    Me.rbnSub3ActivityIDLevel6.Enabled = True

                    ' Sub-field 4 is enabled only when both GroupByActivityIDSubFields3 and
                    ' GroupByActivityIDSubFields4 are True.
                    If .GroupByActivityIDSubFields4 = True Then
                        chkBreakActivityIDInto4SubFields.Checked = True
                        nudActivityField4Start.Value = .ActivitySubField4.StartPos
                        nudActivityField4Start.Enabled = True
                        nudActivityField4End.Value = .ActivitySubField4.EndPos
                        nudActivityField4End.Enabled = True

                        Me.rbnSub4ActivityIDLevel1.Enabled = True
                        Me.rbnSub4ActivityIDLevel2.Enabled = True
                        Me.rbnSub4ActivityIDLevel3.Enabled = True
                        Me.rbnSub4ActivityIDLevel4.Enabled = True
                        Me.rbnSub4ActivityIDLevel5.Enabled = True
                        Me.rbnSub4ActivityIDLevel6.Enabled = True
                    Else
                        ' When the fourth flag is off, its checkbox is unchecked and its spinners
                        ' and six level radio buttons are disabled; the third-field controls stay
                        ' enabled.
                        chkBreakActivityIDInto4SubFields.Checked = False
                        nudActivityField4Start.Enabled = False
                        nudActivityField4End.Enabled = False

                        Me.rbnSub4ActivityIDLevel1.Enabled = False
                        Me.rbnSub4ActivityIDLevel2.Enabled = False
                        Me.rbnSub4ActivityIDLevel3.Enabled = False
                        Me.rbnSub4ActivityIDLevel4.Enabled = False
                        Me.rbnSub4ActivityIDLevel5.Enabled = False
                        Me.rbnSub4ActivityIDLevel6.Enabled = False
                    End If

                Else
                    ' Without a third sub-field, the radio buttons for sub-fields 3 and 4 are
                    ' disabled at every level, whatever GroupByActivityIDSubFields4 holds.
                    chkBreakActivityIDInto3SubFields.Checked = False

                    Me.rbnSub3ActivityIDLevel1.Enabled = False
                    Me.rbnSub4ActivityIDLevel1.Enabled = False

                    Me.rbnSub3ActivityIDLevel2.Enabled = False
                    Me.rbnSub4ActivityIDLevel2.Enabled = False

                    Me.rbnSub3ActivityIDLevel3.Enabled = False
                    Me.rbnSub4ActivityIDLevel3.Enabled = False

                    Me.rbnSub3ActivityIDLevel4.Enabled = False
                    Me.rbnSub4ActivityIDLevel4.Enabled = False

                    Me.rbnSub3ActivityIDLevel5.Enabled = False
                    Me.rbnSub4ActivityIDLevel5.Enabled = False

                    Me.rbnSub3ActivityIDLevel6.Enabled = False
                    Me.rbnSub4ActivityIDLevel6.Enabled = False

                    nudActivityField3Start.Enabled = False
                    nudActivityField3End.Enabled = False
                End If
            Else
                'hide subfield options
                chkUseActivitySubFields.Checked = False
                ' With sub-fields off, the group box, both break-into checkboxes, all eight
                ' spinners and every sub-field radio button are disabled, and both break-into
                ' checkboxes are unchecked.
                Me.gbxSubFieldforActivityID.Enabled = False
                nudActivityField1Start.Enabled = False
                nudActivityField1End.Enabled = False
                nudActivityField2Start.Enabled = False
                nudActivityField2End.Enabled = False

                chkBreakActivityIDInto3SubFields.Checked = False
                chkBreakActivityIDInto3SubFields.Enabled = False

                nudActivityField3Start.Enabled = False
                nudActivityField3End.Enabled = False

                chkBreakActivityIDInto4SubFields.Checked = False
                chkBreakActivityIDInto4SubFields.Enabled = False

                nudActivityField4Start.Enabled = False
                nudActivityField4End.Enabled = False

                ' All 24 sub-field radio buttons (four sub-fields by six levels) are disabled;
                ' their Checked state is not changed here.
                Me.rbnSub1ActivityIDLevel1.Enabled = False
                Me.rbnSub2ActivityIDLevel1.Enabled = False
                Me.rbnSub3ActivityIDLevel1.Enabled = False
                Me.rbnSub4ActivityIDLevel1.Enabled = False

                Me.rbnSub1ActivityIDLevel2.Enabled = False
                Me.rbnSub2ActivityIDLevel2.Enabled = False
                Me.rbnSub3ActivityIDLevel2.Enabled = False
                Me.rbnSub4ActivityIDLevel2.Enabled = False

                Me.rbnSub1ActivityIDLevel3.Enabled = False
                Me.rbnSub2ActivityIDLevel3.Enabled = False
                Me.rbnSub3ActivityIDLevel3.Enabled = False
                Me.rbnSub4ActivityIDLevel3.Enabled = False

                Me.rbnSub1ActivityIDLevel4.Enabled = False
                Me.rbnSub2ActivityIDLevel4.Enabled = False
                Me.rbnSub3ActivityIDLevel4.Enabled = False
                Me.rbnSub4ActivityIDLevel4.Enabled = False

                Me.rbnSub1ActivityIDLevel5.Enabled = False
                Me.rbnSub2ActivityIDLevel5.Enabled = False
                Me.rbnSub3ActivityIDLevel5.Enabled = False
                Me.rbnSub4ActivityIDLevel5.Enabled = False

                Me.rbnSub1ActivityIDLevel6.Enabled = False
                Me.rbnSub2ActivityIDLevel6.Enabled = False
                Me.rbnSub3ActivityIDLevel6.Enabled = False
                Me.rbnSub4ActivityIDLevel6.Enabled = False
            End If

            ' One flag drives both the character-count spinner and the six description radio
            ' buttons, so they are always enabled or disabled together.
            If .GroupByDescription = True Then
                chkUseDescriptionField.Checked = True
                nudDescriptionCharacters.Enabled = True
                rbnNameLevel1.Enabled = True
                rbnNameLevel2.Enabled = True
                rbnNameLevel3.Enabled = True
                rbnNameLevel4.Enabled = True
                rbnNameLevel5.Enabled = True
                rbnNameLevel6.Enabled = True
            Else
                chkUseDescriptionField.Checked = False
                nudDescriptionCharacters.Enabled = False
                rbnNameLevel1.Enabled = False
                rbnNameLevel2.Enabled = False
                rbnNameLevel3.Enabled = False
                rbnNameLevel4.Enabled = False
                rbnNameLevel5.Enabled = False
                rbnNameLevel6.Enabled = False
            End If

            ' Runs after all enabling above, so a level can end up with a checked radio button
            ' that is disabled, e.g. a level stored as SubField3_Activity_ID while the third
            ' sub-field is off. Each call writes only its own radio buttons and the next level's
            ' group box.
            LoadGroupByLevel1()
            LoadGroupByLevel2()
            LoadGroupByLevel3()
            LoadGroupByLevel4()
            LoadGroupByLevel5()
            LoadGroupByLevel6()


            'Successors
            If .P3SuccessorsLastXMLFileLocation = "" Or .P3SuccessorsLastXMLFileName = "" Then
                ' Same rule as the activities path: both the stored location and the stored file
                ' name must be non-empty for the path to be shown.
                Me.txtSuccessorsXMLFileLocation.Text = ""
            Else
                txtSuccessorsXMLFileLocation.Text = .P3SuccessorsLastXMLFilePath
            End If
            'Codes
            If .P3CodesLastXMLFileLocation = "" Or .P3CodesLastXMLFileName = "" Then
                ' Same non-empty rule again for the codes XML path.
                Me.txtCodesXMLFileLocation.Text = ""
            Else
                txtCodesXMLFileLocation.Text = .P3CodesLastXMLFilePath
            End If

            ' These two checkboxes copy the map's flags directly, with no enabling logic attached.
            chkIncludeSuccessorRelationships.Checked = .P3SuccessorIncludeRelationships
            chkIncludeActivityCodes.Checked = .P3CodeIncludeActivityCodes


        End With
        ' Reached only after every control above has been filled, including the six grouping
        ' levels.
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Selects the level 1 grouping radio button from GroupLevel1 and sets whether level 2 can be
    ''' used. Both boxes are enabled first, so only NotSelected turns level 2 off; e.g. Code3 checks
    ''' rbnCode3Level1 and leaves gbxLevel2 enabled.
    ''' </summary>
    Private Sub LoadGroupByLevel1()
        Me.gbxPrimary.Enabled = True
        Me.gbxLevel2.Enabled = True

        With mP3ImportMap
            ' Checking one radio button clears the others in the same container under the default
            ' AutoCheck, so one stored value gives one selection per level. A value matching no
            ' case changes nothing.
            Select Case .GroupLevel1
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel1.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel1.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel1.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel1.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level1.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level1.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level1.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level1.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level1.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level1.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel1.Checked = True
                Case eP3GroupItem.NotSelected
                    ' NotSelected is the only case that disables the next level's box; the
                    ' remaining cases leave it enabled.
                    Me.rbnNoLevel1.Checked = True
                    Me.gbxLevel2.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for level 2: gbxLevel3 is enabled first and disabled again only if GroupLevel2
    ''' is NotSelected. It does not look at level 1, so gbxLevel3's enabled state depends only on
    ''' GroupLevel2.
    ''' </summary>
    Private Sub LoadGroupByLevel2()
        Me.gbxLevel3.Enabled = True

        With mP3ImportMap
            Select Case .GroupLevel2
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel2.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel2.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel2.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel2.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level2.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level2.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level2.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level2.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level2.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level2.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel2.Checked = True
                Case eP3GroupItem.NotSelected
                    Me.rbnNoLevel2.Checked = True
                    Me.gbxLevel3.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Level 3 version: gbxLevel4 follows GroupLevel3 alone, enabled unless it is NotSelected.
    ''' </summary>
    Private Sub LoadGroupByLevel3()
        Me.gbxLevel4.Enabled = True
        With mP3ImportMap
            Select Case .GroupLevel3
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel3.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel3.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel3.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel3.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level3.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level3.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level3.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level3.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level3.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level3.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel3.Checked = True
                Case eP3GroupItem.NotSelected
                    Me.rbnNoLevel3.Checked = True
                    Me.gbxLevel4.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Level 4 version: gbxLevel5 follows GroupLevel4 alone.
    ''' </summary>
    Private Sub LoadGroupByLevel4()
        Me.gbxLevel5.Enabled = True
        With mP3ImportMap
            Select Case .GroupLevel4
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel4.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel4.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel4.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel4.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level4.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level4.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level4.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level4.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level4.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level4.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel4.Checked = True
                Case eP3GroupItem.NotSelected
                    Me.rbnNoLevel4.Checked = True
                    Me.gbxLevel5.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Level 5 version: gbxLevel6 follows GroupLevel5 alone.
    ''' </summary>
    Private Sub LoadGroupByLevel5()
        Me.gbxLevel6.Enabled = True
        With mP3ImportMap
            Select Case .GroupLevel5
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel5.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel5.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel5.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel5.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level5.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level5.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level5.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level5.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level5.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level5.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel5.Checked = True
                Case eP3GroupItem.NotSelected
                    Me.rbnNoLevel5.Checked = True
                    Me.gbxLevel6.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The last level has no following group box, so NotSelected here only checks rbnNoLevel6.
    ''' </summary>
    Private Sub LoadGroupByLevel6()
        With mP3ImportMap
            Select Case .GroupLevel6
                Case eP3GroupItem.SubField1_Activity_ID
                    Me.rbnSub1ActivityIDLevel6.Checked = True
                Case eP3GroupItem.SubField2_Activity_ID
                    Me.rbnSub2ActivityIDLevel6.Checked = True
                Case eP3GroupItem.SubField3_Activity_ID
                    Me.rbnSub3ActivityIDLevel6.Checked = True
                Case eP3GroupItem.SubField4_Activity_ID
                    Me.rbnSub4ActivityIDLevel6.Checked = True
                Case eP3GroupItem.Code1
                    Me.rbnCode1Level6.Checked = True
                Case eP3GroupItem.Code2
                    Me.rbnCode2Level6.Checked = True
                Case eP3GroupItem.Code3
                    Me.rbnCode3Level6.Checked = True
                Case eP3GroupItem.Code4
                    Me.rbnCode4Level6.Checked = True
                Case eP3GroupItem.Code5
                    Me.rbnCode5Level6.Checked = True
                Case eP3GroupItem.Code6
                    Me.rbnCode6Level6.Checked = True
                Case eP3GroupItem.Activity_Description
                    Me.rbnNameLevel6.Checked = True
                Case eP3GroupItem.NotSelected
                    Me.rbnNoLevel6.Checked = True
            End Select
        End With
    End Sub

    Private Sub LoadMapFile(ByVal pMapFile As String)

    End Sub
End Class
