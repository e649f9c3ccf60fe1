''' <summary>
''' The form edits how imported P3 activities are grouped into bands: a search-code versus WBS-code
''' choice, six code names, and a code or no code for each of six nested group levels. On load it
''' centres itself over ofMain, then LoadDefaultSettings copies My.Settings values into the check
''' box, text boxes and radio buttons. The Click handlers keep the levels cascading: choosing no
''' code at a level disables every deeper level's group box, and re-enabling a level resets the
''' deeper levels to no code. The bFormLoaded flag is shared by the loaders and handlers, so handler
''' logic is skipped while controls are being set in code. btnSaveClose writes the controls back
''' into My.Settings and closes, and every close passes the form to SaveDialogSettingsToFile.
''' </summary>
Public Class frmImportP3MapGrouping
    ''' <summary>
    ''' Guard flag: False while LoadDefaultSettings fills the controls or while a level handler is
    ''' changing other buttons, so any level handler raised during those changes exits at once. It
    ''' becomes True only once loading has finished.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    ''' <summary>
    ''' Runs on every close, whether or not btnSaveClose saved the map settings, so this call does
    ''' not depend on the user choosing Save and Close.
    ''' </summary>
    Private Sub frmImportP3MapGrouping_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmImportP3MapGrouping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'frmMain window is actived from a menu option, center it to frmMain
        Me.Top = (ofMain.Top + (ofMain.Height / 2)) - (Me.Height / 2)
        Me.Left = (ofMain.Left + (ofMain.Width / 2)) - (Me.Width / 2)

        ' Called after the centering above, so any position it applies replaces the computed one.
        LoadDialogSettingsFromFile(Me, True, True, True)

        'load all default values used for activity band details
        LoadDefaultSettings()
    End Sub

    ''' <summary>
    ''' Public, so it can be called again to reset the controls from saved settings. bFormLoaded is
    ''' held False for the whole method, which makes the level handlers do nothing while buttons are
    ''' set here, and it is set True only at the end.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        bFormLoaded = False

        ' None and P3WbsCodes uncheck the box, while P3SearchCodes and any other value check it.
        ' SaveP3Map writes only P3SearchCodes or P3WbsCodes, so a stored None comes back as
        ' P3WbsCodes after the next save.
        Select Case My.Settings.P3BandGroupMethod
            Case eP3ImportBandGroupMethod.None
                chkUseP3SearchCodes.Checked = False
            Case eP3ImportBandGroupMethod.P3SearchCodes
                chkUseP3SearchCodes.Checked = True
            Case eP3ImportBandGroupMethod.P3WbsCodes
                chkUseP3SearchCodes.Checked = False
            Case Else
                chkUseP3SearchCodes.Checked = True
        End Select

        With My.Settings
            txtCode1.Text = .P3Code1Name
            txtCode2.Text = .P3Code2Name
            txtCode3.Text = .P3Code3Name
            txtCode4.Text = .P3Code4Name
            txtCode5.Text = .P3Code5Name
            txtCode6.Text = .P3Code6Name

            ' Each loader sets only its own level's radio button and the enabled state of the next
            ' level's group box. The calls therefore do not depend on one another's results.
            LoadGroupByLevel1()
            LoadGroupByLevel2()
            LoadGroupByLevel3()
            LoadGroupByLevel4()
            LoadGroupByLevel5()
            LoadGroupByLevel6()
        End With

        bFormLoaded = True
    End Sub


#Region "P3 Map Settings - Group By"
    ''' <summary>
    ''' gbxPrimary and gbxLevel2 are enabled first, and gbxLevel2 is disabled again only when level
    ''' 1 is None. A stored value that matches no case leaves the level 1 buttons as they are and
    ''' gbxLevel2 enabled.
    ''' </summary>
    Private Sub LoadGroupByLevel1()
        gbxPrimary.Enabled = True
        gbxLevel2.Enabled = True
        With My.Settings
            Select Case .P3GroupLevel1
                Case eP3GroupItem.Code1
                    rbnCode1Level1.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level1.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level1.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level1.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level1.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level1.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel1.Checked = True
                    gbxLevel2.Enabled = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Same pattern one level down: gbxLevel3 stays enabled unless level 2 is None. This method
    ''' does not change gbxLevel2, which LoadGroupByLevel1 controls.
    ''' </summary>
    Private Sub LoadGroupByLevel2()
        gbxLevel3.Enabled = True
        With My.Settings
            Select Case .P3GroupLevel2
                Case eP3GroupItem.Code1
                    rbnCode1Level2.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level2.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level2.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level2.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level2.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level2.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel2.Checked = True
                    gbxLevel3.Enabled = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Level 3 decides whether gbxLevel4 is enabled, following the same rule.
    ''' </summary>
    Private Sub LoadGroupByLevel3()
        gbxLevel4.Enabled = True
        With My.Settings
            Select Case .P3GroupLevel3
                Case eP3GroupItem.Code1
                    rbnCode1Level3.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level3.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level3.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level3.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level3.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level3.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel3.Checked = True
                    gbxLevel4.Enabled = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Level 4 decides whether gbxLevel5 is enabled, following the same rule.
    ''' </summary>
    Private Sub LoadGroupByLevel4()
        gbxLevel5.Enabled = True
        With My.Settings
            Select Case .P3GroupLevel4
                Case eP3GroupItem.Code1
                    rbnCode1Level4.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level4.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level4.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level4.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level4.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level4.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel4.Checked = True
                    gbxLevel5.Enabled = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Level 5 decides whether gbxLevel6 is enabled, following the same rule.
    ''' </summary>
    Private Sub LoadGroupByLevel5()
        gbxLevel6.Enabled = True
        With My.Settings
            Select Case .P3GroupLevel5
                Case eP3GroupItem.Code1
                    rbnCode1Level5.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level5.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level5.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level5.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level5.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level5.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel5.Checked = True
                    gbxLevel6.Enabled = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' The last level has no deeper group box, so it only selects its radio button.
    ''' </summary>
    Private Sub LoadGroupByLevel6()
        With My.Settings
            Select Case .P3GroupLevel6
                Case eP3GroupItem.Code1
                    rbnCode1Level6.Checked = True
                Case eP3GroupItem.Code2
                    rbnCode2Level6.Checked = True
                Case eP3GroupItem.Code3
                    rbnCode3Level6.Checked = True
                Case eP3GroupItem.Code4
                    rbnCode4Level6.Checked = True
                Case eP3GroupItem.Code5
                    rbnCode5Level6.Checked = True
                Case eP3GroupItem.Code6
                    rbnCode6Level6.Checked = True
                Case eP3GroupItem.None
                    rbnNoLevel6.Checked = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Bound to Click, not CheckedChanged, so it runs only for user clicks on the seven level 1
    ''' buttons. Choosing None disables levels 2 to 6 but leaves their selections unchanged.
    ''' Choosing a code re-enables only gbxLevel2 and resets levels 2 to 6 to None. That reset
    ''' happens only when gbxLevel2 was disabled; otherwise nothing changes.
    ''' </summary>
    Private Sub rbnGroupLevel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbnCode1Level1.Click, rbnCode2Level1.Click, rbnCode3Level1.Click, rbnCode4Level1.Click, _
        rbnCode5Level1.Click, rbnCode6Level1.Click, rbnNoLevel1.Click

        ' Clearing the flag for the duration means handlers raised by the Checked changes below
        ' exit without cascading again.
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False

        Dim rbn As RadioButton = DirectCast(sender, RadioButton)
        ' The sender is identified by its Name string, so renaming rbnNoLevel1 in the designer
        ' would send that button down the code branch.
        If rbn.Name = "rbnNoLevel1" Then
            gbxLevel2.Enabled = False
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            ' Example: the user picks None at level 1 while level 2 shows Code2, so boxes 2 to 6
            ' are disabled and Code2 stays checked. Picking Code1 then enables gbxLevel2 and
            ' resets levels 2 to 6 to None, which drops the stale Code2. gbxLevel3 to gbxLevel6
            ' stay disabled until the next level gets a code.
            If gbxLevel2.Enabled = False Then
                gbxLevel2.Enabled = True
                rbnNoLevel2.Checked = True
                rbnNoLevel3.Checked = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        ' Re-arms the handlers; without this, every later click would be ignored.
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Same rule as level 1, one level down. None disables boxes 3 to 6. A code re-enables
    ''' gbxLevel3 and resets levels 3 to 6 to None only when gbxLevel3 was disabled.
    ''' </summary>
    Private Sub rbnGroupLevel2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbnCode1Level2.Click, rbnCode2Level2.Click, rbnCode3Level2.Click, rbnCode4Level2.Click, _
        rbnCode5Level2.Click, rbnCode6Level2.Click, rbnNoLevel2.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False

        Dim rbn As RadioButton = DirectCast(sender, RadioButton)
        If rbn.Name = "rbnNoLevel2" Then
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If gbxLevel3.Enabled = False Then
                gbxLevel3.Enabled = True
                rbnNoLevel3.Checked = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' None at level 3 disables boxes 4 to 6. A code re-enables gbxLevel4 and resets levels 4 to 6
    ''' to None only when gbxLevel4 was disabled.
    ''' </summary>
    Private Sub rbnGroupLevel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbnCode1Level3.Click, rbnCode2Level3.Click, rbnCode3Level3.Click, rbnCode4Level3.Click, _
        rbnCode5Level3.Click, rbnCode6Level3.Click, rbnNoLevel3.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False

        Dim rbn As RadioButton = DirectCast(sender, RadioButton)
        If rbn.Name = "rbnNoLevel3" Then
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If gbxLevel4.Enabled = False Then
                gbxLevel4.Enabled = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' None at level 4 disables boxes 5 and 6. A code re-enables gbxLevel5 and resets levels 5 and
    ''' 6 to None only when gbxLevel5 was disabled.
    ''' </summary>
    Private Sub rbnGroupLevel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbnCode1Level4.Click, rbnCode2Level4.Click, rbnCode3Level4.Click, rbnCode4Level4.Click, _
     rbnCode5Level4.Click, rbnCode6Level4.Click, rbnNoLevel4.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False

        Dim rbn As RadioButton = DirectCast(sender, RadioButton)
        If rbn.Name = "rbnNoLevel4" Then
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If gbxLevel5.Enabled = False Then
                gbxLevel5.Enabled = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Level 5 cascades only into level 6. Level 6 buttons have no handler because no deeper level
    ''' depends on them.
    ''' </summary>
    Private Sub rbnGroupLevel5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbnCode1Level5.Click, rbnCode2Level5.Click, rbnCode3Level5.Click, rbnCode4Level5.Click, _
        rbnCode5Level5.Click, rbnCode6Level5.Click, rbnNoLevel5.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False

        Dim rbn As RadioButton = DirectCast(sender, RadioButton)
        If rbn.Name = "rbnNoLevel5" Then
            gbxLevel6.Enabled = False
        Else
            If gbxLevel6.Enabled = False Then
                gbxLevel6.Enabled = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True
    End Sub

#End Region

    ''' <summary>
    ''' Saving comes before Close, so the FormClosing handler runs after the map settings have
    ''' already been written.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        SaveP3Map()
        Close()
    End Sub

    ''' <summary>
    ''' Only assigns My.Settings properties; no Save call is made on My.Settings here.
    ''' </summary>
    Private Sub SaveP3Map()
        With My.Settings
            ' Checked maps to P3SearchCodes and unchecked maps to P3WbsCodes, so None is never
            ' written.
            If chkUseP3SearchCodes.Checked = True Then
                .P3BandGroupMethod = eP3ImportBandGroupMethod.P3SearchCodes
            Else
                .P3BandGroupMethod = eP3ImportBandGroupMethod.P3WbsCodes
            End If
            SaveCodeNames()
            ' Every level is set to None before the per-level saves write the checked choice for
            ' each level.
            GroupLevelSettingsClear()
            SaveGroupLevel1ByCode()
            SaveGroupLevel2ByCode()
            SaveGroupLevel3ByCode()
            SaveGroupLevel4ByCode()
            SaveGroupLevel5ByCode()
            SaveGroupLevel6ByCode()
        End With
    End Sub

#Region "Save P3 Map Settings - Group By"
    Private Sub GroupLevelSettingsClear()
        'make sure every group level setting is cleared before saving new option
        With My.Settings
            .P3GroupLevel1 = eP3GroupItem.None
            .P3GroupLevel2 = eP3GroupItem.None
            .P3GroupLevel3 = eP3GroupItem.None
            .P3GroupLevel4 = eP3GroupItem.None
            .P3GroupLevel5 = eP3GroupItem.None
            .P3GroupLevel6 = eP3GroupItem.None
        End With
    End Sub
    ''' <summary>
    ''' The text is copied as typed, with no trimming or empty check, so blank names are stored as
    ''' blank.
    ''' </summary>
    Private Sub SaveCodeNames()
        With My.Settings
            .P3Code1Name = txtCode1.Text
            .P3Code2Name = txtCode2.Text
            .P3Code3Name = txtCode3.Text
            .P3Code4Name = txtCode4.Text
            .P3Code5Name = txtCode5.Text
            .P3Code6Name = txtCode6.Text
        End With
    End Sub
    ''' <summary>
    ''' The checks run in order from Code1 to Code6, and the first checked button wins. rbnNoLevel1
    ''' checked, or no button checked, gives None. Buttons inside a disabled group box are read the
    ''' same way. For example, level 1 None with level 2 Code2 still checked saves level 2 as Code2.
    ''' </summary>
    Private Sub SaveGroupLevel1ByCode()
        With My.Settings
            If rbnCode1Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code1
            ElseIf rbnCode2Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code2
            ElseIf rbnCode3Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code3
            ElseIf rbnCode4Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code4
            ElseIf rbnCode5Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code5
            ElseIf rbnCode6Level1.Checked = True Then
                .P3GroupLevel1 = eP3GroupItem.Code6
            Else
                .P3GroupLevel1 = eP3GroupItem.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping for level 2, including for buttons inside a disabled gbxLevel2.
    ''' </summary>
    Private Sub SaveGroupLevel2ByCode()
        With My.Settings
            If rbnCode1Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code1
            ElseIf rbnCode2Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code2
            ElseIf rbnCode3Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code3
            ElseIf rbnCode4Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code4
            ElseIf rbnCode5Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code5
            ElseIf rbnCode6Level2.Checked = True Then
                .P3GroupLevel2 = eP3GroupItem.Code6
            Else
                .P3GroupLevel2 = eP3GroupItem.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping for level 3.
    ''' </summary>
    Private Sub SaveGroupLevel3ByCode()
        With My.Settings
            If rbnCode1Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code1
            ElseIf rbnCode2Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code2
            ElseIf rbnCode3Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code3
            ElseIf rbnCode4Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code4
            ElseIf rbnCode5Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code5
            ElseIf rbnCode6Level3.Checked = True Then
                .P3GroupLevel3 = eP3GroupItem.Code6
            Else
                .P3GroupLevel3 = eP3GroupItem.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping for level 4.
    ''' </summary>
    Private Sub SaveGroupLevel4ByCode()
        With My.Settings
            If rbnCode1Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code1
            ElseIf rbnCode2Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code2
            ElseIf rbnCode3Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code3
            ElseIf rbnCode4Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code4
            ElseIf rbnCode5Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code5
            ElseIf rbnCode6Level4.Checked = True Then
                .P3GroupLevel4 = eP3GroupItem.Code6
            Else
                .P3GroupLevel4 = eP3GroupItem.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping for level 5.
    ''' </summary>
    Private Sub SaveGroupLevel5ByCode()
        With My.Settings
            If rbnCode1Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code1
            ElseIf rbnCode2Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code2
            ElseIf rbnCode3Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code3
            ElseIf rbnCode4Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code4
            ElseIf rbnCode5Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code5
            ElseIf rbnCode6Level5.Checked = True Then
                .P3GroupLevel5 = eP3GroupItem.Code6
            Else
                .P3GroupLevel5 = eP3GroupItem.None
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping for level 6, the last level saved.
    ''' </summary>
    Private Sub SaveGroupLevel6ByCode()
        With My.Settings
            If rbnCode1Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code1
            ElseIf rbnCode2Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code2
            ElseIf rbnCode3Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code3
            ElseIf rbnCode4Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code4
            ElseIf rbnCode5Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code5
            ElseIf rbnCode6Level6.Checked = True Then
                .P3GroupLevel6 = eP3GroupItem.Code6
            Else
                .P3GroupLevel6 = eP3GroupItem.None
            End If
        End With
    End Sub

#End Region

End Class
