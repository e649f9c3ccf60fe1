Partial Public Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control from the saved import map. Only ImportVersion 1 and 2 fill the code
    ''' names, sub-fields and description settings. Any other value skips them, and the group-level
    ''' loaders below then read 0 and select "none" at every level.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        'Populate the form with the normal settings
        bFormLoaded = False
        ' ImportVersion picks the map that fills the form: 1 reads mP6v2ImportMap and 2 reads
        ' mP6v7ImportMap. Only one branch runs on each call, so the controls always show the
        ' settings of a single map. The two branches use the same member names.
        If ImportVersion = 1 Then 'Primavera P6
            With mP6v2ImportMap
                ' The six stored code names go straight into the six text boxes. Nothing is
                ' trimmed or checked, so an empty or repeated name is shown as stored.
                txtCode1.Text = .Code1Name
                txtCode2.Text = .Code2Name
                txtCode3.Text = .Code3Name
                txtCode4.Text = .Code4Name
                txtCode5.Text = .Code5Name
                txtCode6.Text = .Code6Name
                ' Each stored value checks one of the mutually exclusive activity ID options. A
                ' value outside these five cases leaves whichever option the designer or an
                ' earlier load had checked.
                Select Case .ActivityIDFromField
                    Case DalreliaGeneral.eP6ActivityIDFromField.Full
                        rbnUseCompleteFieldForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField1
                        rbnSubField1ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField2
                        rbnSubField2ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField3
                        rbnSubField3ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField4
                        rbnSubField4ForActivityID.Checked = True
                End Select
                ' Minimum and Maximum must be set before Value below. NumericUpDown throws
                ' ArgumentOutOfRangeException when Value falls outside the current range. Only the
                ' End controls get their range here; the Start controls keep their designer range.
                nudActivityField1End.Minimum = 1
                ' NumericUpDown also clamps its current Value into a new range. A position left
                ' from an earlier load that is above tMaxActivityIDChars is pulled down before the
                ' stored positions are written.
                nudActivityField1End.Maximum = tMaxActivityIDChars
                nudActivityField2End.Minimum = 1
                nudActivityField2End.Maximum = tMaxActivityIDChars
                nudActivityField3End.Minimum = 1
                nudActivityField3End.Maximum = tMaxActivityIDChars
                nudActivityField4End.Minimum = 1
                nudActivityField4End.Maximum = tMaxActivityIDChars
                ' All four sub-fields get their saved positions even when they end up disabled.
                ' Switching a sub-field on later shows the stored positions rather than defaults.
                nudActivityField1Start.Value = .ActivitySubField1.StartPos
                nudActivityField1End.Value = .ActivitySubField1.EndPos
                nudActivityField2Start.Value = .ActivitySubField2.StartPos
                nudActivityField2End.Value = .ActivitySubField2.EndPos
                nudActivityField3Start.Value = .ActivitySubField3.StartPos
                nudActivityField3End.Value = .ActivitySubField3.EndPos
                nudActivityField4Start.Value = .ActivitySubField4.StartPos
                nudActivityField4End.Value = .ActivitySubField4.EndPos
                ''I didn't want to duplicate code so I just excluded the 3rd and 4th level for disable
                If .UseActivityIDSubFields Then
                    ' With sub-fields on, sub-fields 1 and 2 are fully usable. Their position
                    ' boxes and their options at all six levels are enabled. Sub-fields 3 and 4
                    ' depend on the nested flags that follow.
                    gbxSubFieldforActivityID.Enabled = True
                    chkUseActivitySubFields.Checked = True
                    nudActivityField1Start.Enabled = True
                    nudActivityField1End.Enabled = True
                    nudActivityField2Start.Enabled = True
                    nudActivityField2End.Enabled = True
                    rbnSub1ActivityIDLevel1.Enabled = True
                    rbnSub2ActivityIDLevel1.Enabled = True
                    rbnSub1ActivityIDLevel2.Enabled = True
                    rbnSub2ActivityIDLevel2.Enabled = True
                    rbnSub1ActivityIDLevel3.Enabled = True
                    rbnSub2ActivityIDLevel3.Enabled = True
                    rbnSub1ActivityIDLevel4.Enabled = True
                    rbnSub2ActivityIDLevel4.Enabled = True
                    rbnSub1ActivityIDLevel5.Enabled = True
                    rbnSub2ActivityIDLevel5.Enabled = True
                    rbnSub1ActivityIDLevel6.Enabled = True
                    rbnSub2ActivityIDLevel6.Enabled = True
                    chkBreakActivityIDInto3SubFields.Enabled = True
                    ' The 4-sub-field checkbox is enabled only here. It can be turned on only once
                    ' three sub-fields are in use.
                    If .GroupByActivityIDSubFields3 Then
                        chkBreakActivityIDInto3SubFields.Checked = True
                        chkBreakActivityIDInto4SubFields.Enabled = True
                        ' This writes the same stored value as the unconditional assignment above.
                        ' The step in this branch that changes the control is enabling it.
                        nudActivityField3Start.Value = .ActivitySubField3.StartPos
                        nudActivityField3Start.Enabled = True
                        nudActivityField3End.Value = .ActivitySubField3.EndPos
                        nudActivityField3End.Enabled = True
                        rbnSub3ActivityIDLevel1.Enabled = True
                        rbnSub3ActivityIDLevel2.Enabled = True
                        rbnSub3ActivityIDLevel3.Enabled = True
                        rbnSub3ActivityIDLevel4.Enabled = True
                        rbnSub3ActivityIDLevel5.Enabled = True
                        rbnSub3ActivityIDLevel6.Enabled = True
                        ' GroupByActivityIDSubFields4 is read only inside the three-sub-field
                        ' branch. A stored True for four sub-fields has no effect on the form when
                        ' GroupByActivityIDSubFields3 is False.
                        If .GroupByActivityIDSubFields4 = True Then
                            chkBreakActivityIDInto4SubFields.Checked = True
                            nudActivityField4Start.Value = .ActivitySubField4.StartPos
                            nudActivityField4Start.Enabled = True
                            nudActivityField4End.Value = .ActivitySubField4.EndPos
                            nudActivityField4End.Enabled = True
                            rbnSub4ActivityIDLevel1.Enabled = True
                            rbnSub4ActivityIDLevel2.Enabled = True
                            rbnSub4ActivityIDLevel3.Enabled = True
                            rbnSub4ActivityIDLevel4.Enabled = True
                            rbnSub4ActivityIDLevel5.Enabled = True
                            rbnSub4ActivityIDLevel6.Enabled = True
                        Else
                            ' With four sub-fields off, the checkbox is cleared, and sub-field 4's
                            ' position boxes and its six level options are disabled. The checkbox
                            ' stays enabled, so it can still be switched on while three sub-fields
                            ' are in use. The positions loaded above remain in the disabled boxes.
                            chkBreakActivityIDInto4SubFields.Checked = False
                            nudActivityField4Start.Enabled = False
                            nudActivityField4End.Enabled = False
                            rbnSub4ActivityIDLevel1.Enabled = False
                            rbnSub4ActivityIDLevel2.Enabled = False
                            rbnSub4ActivityIDLevel3.Enabled = False
                            rbnSub4ActivityIDLevel4.Enabled = False
                            rbnSub4ActivityIDLevel5.Enabled = False
                            rbnSub4ActivityIDLevel6.Enabled = False
                        End If
                    Else
                        ' With three sub-fields off, the sub-field 3 and sub-field 4 options are
                        ' disabled at all six levels. The sub-field 4 options are disabled here
                        ' without reading their own flag.
                        chkBreakActivityIDInto3SubFields.Checked = False
                        rbnSub3ActivityIDLevel1.Enabled = False
                        rbnSub4ActivityIDLevel1.Enabled = False
                        rbnSub3ActivityIDLevel2.Enabled = False
                        rbnSub4ActivityIDLevel2.Enabled = False
                        rbnSub3ActivityIDLevel3.Enabled = False
                        rbnSub4ActivityIDLevel3.Enabled = False
                        rbnSub3ActivityIDLevel4.Enabled = False
                        rbnSub4ActivityIDLevel4.Enabled = False
                        rbnSub3ActivityIDLevel5.Enabled = False
                        rbnSub4ActivityIDLevel5.Enabled = False
                        rbnSub3ActivityIDLevel6.Enabled = False
                        rbnSub4ActivityIDLevel6.Enabled = False
                        nudActivityField3Start.Enabled = False
                        nudActivityField3End.Enabled = False
                    End If
                Else
                    ' With sub-fields unused, the checkbox is cleared and the group box is
                    ' disabled. Both break-into checkboxes are cleared and disabled, so no earlier
                    ' three- or four-sub-field choice stays checked.
                    chkUseActivitySubFields.Checked = False
                    gbxSubFieldforActivityID.Enabled = False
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

                    ' Four sub-fields times six levels gives the 24 options disabled here. A saved
                    ' group level that names a sub-field is still checked later by the level
                    ' loaders, on a disabled option.
                    rbnSub1ActivityIDLevel1.Enabled = False
                    rbnSub2ActivityIDLevel1.Enabled = False
                    rbnSub3ActivityIDLevel1.Enabled = False
                    rbnSub4ActivityIDLevel1.Enabled = False
                    rbnSub1ActivityIDLevel2.Enabled = False
                    rbnSub2ActivityIDLevel2.Enabled = False
                    rbnSub3ActivityIDLevel2.Enabled = False
                    rbnSub4ActivityIDLevel2.Enabled = False
                    rbnSub1ActivityIDLevel3.Enabled = False
                    rbnSub2ActivityIDLevel3.Enabled = False
                    rbnSub3ActivityIDLevel3.Enabled = False
                    rbnSub4ActivityIDLevel3.Enabled = False
                    rbnSub1ActivityIDLevel4.Enabled = False
                    rbnSub2ActivityIDLevel4.Enabled = False
                    rbnSub3ActivityIDLevel4.Enabled = False
                    rbnSub4ActivityIDLevel4.Enabled = False
                    rbnSub1ActivityIDLevel5.Enabled = False
                    rbnSub2ActivityIDLevel5.Enabled = False
                    rbnSub3ActivityIDLevel5.Enabled = False
                    rbnSub4ActivityIDLevel5.Enabled = False
                    rbnSub1ActivityIDLevel6.Enabled = False
                    rbnSub2ActivityIDLevel6.Enabled = False
                    rbnSub3ActivityIDLevel6.Enabled = False
                    rbnSub4ActivityIDLevel6.Enabled = False
                End If

                ' The description ("Name") option at each level is usable only when the
                ' description field is used. nudDescriptionCharacters follows the same flag.
                If .GroupByDescription Then
                    ' In this method nudDescriptionCharacters only has its Enabled state set from
                    ' the flag. Its Value is not read from the map here.
                    chkUseDescriptionField.Checked = True
                    nudDescriptionCharacters.Enabled = True
                    rbnNameLevel1.Enabled = True
                    rbnNameLevel2.Enabled = True
                    rbnNameLevel3.Enabled = True
                    rbnNameLevel4.Enabled = True
                    rbnNameLevel5.Enabled = True
                    rbnNameLevel6.Enabled = True
                Else
                    ' With the description unused, every Name option is disabled. A stored level
                    ' of eP6GroupItem.Description is still checked on that disabled option by the
                    ' loaders that follow.
                    chkUseDescriptionField.Checked = False
                    nudDescriptionCharacters.Enabled = False
                    rbnNameLevel1.Enabled = False
                    rbnNameLevel2.Enabled = False
                    rbnNameLevel3.Enabled = False
                    rbnNameLevel4.Enabled = False
                    rbnNameLevel5.Enabled = False
                    rbnNameLevel6.Enabled = False
                End If
            End With
        ElseIf ImportVersion = 2 Then 'Primavera P6
            ' Same fill as the version 1 branch. Keep the two branches in step when changing
            ' either.
            With mP6v7ImportMap
                txtCode1.Text = .Code1Name
                txtCode2.Text = .Code2Name
                txtCode3.Text = .Code3Name
                txtCode4.Text = .Code4Name
                txtCode5.Text = .Code5Name
                txtCode6.Text = .Code6Name
                ' As in version 1, a value outside the five handled cases leaves the previously
                ' checked activity ID option in place.
                Select Case .ActivityIDFromField
                    Case DalreliaGeneral.eP6ActivityIDFromField.Full
                        rbnUseCompleteFieldForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField1
                        rbnSubField1ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField2
                        rbnSubField2ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField3
                        rbnSubField3ForActivityID.Checked = True
                    Case DalreliaGeneral.eP6ActivityIDFromField.SubField4
                        rbnSubField4ForActivityID.Checked = True
                End Select
                ' Range before Value, as in the version 1 branch, or assigning Value can throw.
                nudActivityField1End.Minimum = 1
                nudActivityField1End.Maximum = tMaxActivityIDChars
                nudActivityField2End.Minimum = 1
                nudActivityField2End.Maximum = tMaxActivityIDChars
                nudActivityField3End.Minimum = 1
                nudActivityField3End.Maximum = tMaxActivityIDChars
                nudActivityField4End.Minimum = 1
                nudActivityField4End.Maximum = tMaxActivityIDChars
                ' Positions for all four sub-fields are loaded regardless of which sub-fields end
                ' up enabled.
                nudActivityField1Start.Value = .ActivitySubField1.StartPos
                nudActivityField1End.Value = .ActivitySubField1.EndPos
                nudActivityField2Start.Value = .ActivitySubField2.StartPos
                nudActivityField2End.Value = .ActivitySubField2.EndPos
                nudActivityField3Start.Value = .ActivitySubField3.StartPos
                nudActivityField3End.Value = .ActivitySubField3.EndPos
                nudActivityField4Start.Value = .ActivitySubField4.StartPos
                nudActivityField4End.Value = .ActivitySubField4.EndPos
                ''I didn't want to duplicate code so I just excluded the 3rd and 4th level for disable
                If .UseActivityIDSubFields Then
                    ' Sub-fields 1 and 2 are enabled as a pair at every level. The sub-field 3 and
                    ' 4 controls are left to the nested checks below.
                    gbxSubFieldforActivityID.Enabled = True
                    chkUseActivitySubFields.Checked = True
                    nudActivityField1Start.Enabled = True
                    nudActivityField1End.Enabled = True
                    nudActivityField2Start.Enabled = True
                    nudActivityField2End.Enabled = True
                    rbnSub1ActivityIDLevel1.Enabled = True
                    rbnSub2ActivityIDLevel1.Enabled = True
                    rbnSub1ActivityIDLevel2.Enabled = True
                    rbnSub2ActivityIDLevel2.Enabled = True
                    rbnSub1ActivityIDLevel3.Enabled = True
                    rbnSub2ActivityIDLevel3.Enabled = True
                    rbnSub1ActivityIDLevel4.Enabled = True
                    rbnSub2ActivityIDLevel4.Enabled = True
                    rbnSub1ActivityIDLevel5.Enabled = True
                    rbnSub2ActivityIDLevel5.Enabled = True
                    rbnSub1ActivityIDLevel6.Enabled = True
                    rbnSub2ActivityIDLevel6.Enabled = True

                    ' Only the three-sub-field checkbox is enabled unconditionally here. The
                    ' four-sub-field checkbox is enabled further in, when
                    ' GroupByActivityIDSubFields3 holds.
                    chkBreakActivityIDInto3SubFields.Enabled = True
                    If .GroupByActivityIDSubFields3 Then
                        chkBreakActivityIDInto3SubFields.Checked = True
                        chkBreakActivityIDInto4SubFields.Enabled = True
                        ' Same stored value as the unconditional load above. Enabling the box is
                        ' what changes here.
                        nudActivityField3Start.Value = .ActivitySubField3.StartPos
                        nudActivityField3Start.Enabled = True
                        nudActivityField3End.Value = .ActivitySubField3.EndPos
                        nudActivityField3End.Enabled = True
                        rbnSub3ActivityIDLevel1.Enabled = True
                        rbnSub3ActivityIDLevel2.Enabled = True
                        rbnSub3ActivityIDLevel3.Enabled = True
                        rbnSub3ActivityIDLevel4.Enabled = True
                        rbnSub3ActivityIDLevel5.Enabled = True
                        rbnSub3ActivityIDLevel6.Enabled = True
                        ' As in version 1, the four-sub-field flag is read only when the
                        ' three-sub-field flag is set.
                        If .GroupByActivityIDSubFields4 = True Then
                            chkBreakActivityIDInto4SubFields.Checked = True
                            nudActivityField4Start.Value = .ActivitySubField4.StartPos
                            nudActivityField4Start.Enabled = True
                            nudActivityField4End.Value = .ActivitySubField4.EndPos
                            nudActivityField4End.Enabled = True
                            rbnSub4ActivityIDLevel1.Enabled = True
                            rbnSub4ActivityIDLevel2.Enabled = True
                            rbnSub4ActivityIDLevel3.Enabled = True
                            rbnSub4ActivityIDLevel4.Enabled = True
                            rbnSub4ActivityIDLevel5.Enabled = True
                            rbnSub4ActivityIDLevel6.Enabled = True
                        Else
                            ' The four-sub-field checkbox stays enabled while sub-field 4's
                            ' position boxes and six level options are disabled. The stored
                            ' positions stay in the boxes.
                            chkBreakActivityIDInto4SubFields.Checked = False
                            nudActivityField4Start.Enabled = False
                            nudActivityField4End.Enabled = False
                            rbnSub4ActivityIDLevel1.Enabled = False
                            rbnSub4ActivityIDLevel2.Enabled = False
                            rbnSub4ActivityIDLevel3.Enabled = False
                            rbnSub4ActivityIDLevel4.Enabled = False
                            rbnSub4ActivityIDLevel5.Enabled = False
                            rbnSub4ActivityIDLevel6.Enabled = False
                        End If
                    Else
                        ' The sub-field 3 and 4 options are disabled at each level, and the
                        ' sub-field 3 position boxes are disabled with their loaded positions
                        ' still in them.
                        chkBreakActivityIDInto3SubFields.Checked = False
                        rbnSub3ActivityIDLevel1.Enabled = False
                        rbnSub4ActivityIDLevel1.Enabled = False
                        rbnSub3ActivityIDLevel2.Enabled = False
                        rbnSub4ActivityIDLevel2.Enabled = False
                        rbnSub3ActivityIDLevel3.Enabled = False
                        rbnSub4ActivityIDLevel3.Enabled = False
                        rbnSub3ActivityIDLevel4.Enabled = False
                        rbnSub4ActivityIDLevel4.Enabled = False
                        rbnSub3ActivityIDLevel5.Enabled = False
                        rbnSub4ActivityIDLevel5.Enabled = False
                        rbnSub3ActivityIDLevel6.Enabled = False
                        rbnSub4ActivityIDLevel6.Enabled = False
                        nudActivityField3Start.Enabled = False
                        nudActivityField3End.Enabled = False
                    End If
                Else
                    ' With sub-fields unused, all sub-field checkboxes are cleared and disabled.
                    ' The group box and all eight position boxes are disabled.
                    chkUseActivitySubFields.Checked = False
                    gbxSubFieldforActivityID.Enabled = False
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

                    ' The same 24 options as in version 1 are disabled: four sub-fields at each of
                    ' six levels.
                    rbnSub1ActivityIDLevel1.Enabled = False
                    rbnSub2ActivityIDLevel1.Enabled = False
                    rbnSub3ActivityIDLevel1.Enabled = False
                    rbnSub4ActivityIDLevel1.Enabled = False
                    rbnSub1ActivityIDLevel2.Enabled = False
                    rbnSub2ActivityIDLevel2.Enabled = False
                    rbnSub3ActivityIDLevel2.Enabled = False
                    rbnSub4ActivityIDLevel2.Enabled = False
                    rbnSub1ActivityIDLevel3.Enabled = False
                    rbnSub2ActivityIDLevel3.Enabled = False
                    rbnSub3ActivityIDLevel3.Enabled = False
                    rbnSub4ActivityIDLevel3.Enabled = False
                    rbnSub1ActivityIDLevel4.Enabled = False
                    rbnSub2ActivityIDLevel4.Enabled = False
                    rbnSub3ActivityIDLevel4.Enabled = False
                    rbnSub4ActivityIDLevel4.Enabled = False
                    rbnSub1ActivityIDLevel5.Enabled = False
                    rbnSub2ActivityIDLevel5.Enabled = False
                    rbnSub3ActivityIDLevel5.Enabled = False
                    rbnSub4ActivityIDLevel5.Enabled = False
                    rbnSub1ActivityIDLevel6.Enabled = False
                    rbnSub2ActivityIDLevel6.Enabled = False
                    rbnSub3ActivityIDLevel6.Enabled = False
                    rbnSub4ActivityIDLevel6.Enabled = False
                End If

                ' Name options at each level follow GroupByDescription, as in the version 1
                ' branch.
                If .GroupByDescription Then
                    ' As in version 1, only the Enabled state of nudDescriptionCharacters follows
                    ' the flag.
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
            End With
        End If

        ' Runs after the enable/disable pass above, so a saved level can be checked on an option
        ' that was just disabled. Each loader decides only whether the group box of the next level
        ' is enabled.
        LoadGroupByLevel1()
        ' Each loader reads only its own stored level, so boxes do not cascade. Example:
        ' GroupLevel1 = None and GroupLevel2 = eP6GroupItem.Code2 leaves gbxLevel2 disabled with
        ' rbnCode2Level2 checked, while gbxLevel3 stays enabled.
        LoadGroupByLevel2()
        LoadGroupByLevel3()
        LoadGroupByLevel4()
        LoadGroupByLevel5()
        LoadGroupByLevel6()

        ' This is set last, after every loader. Any exception above leaves it False.
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Stored level codes: 0 none, 1 to 4 activity ID sub-fields 1 to 4, 5 description (Name), 6 to
    ''' 11 codes 1 to 6. For example, GroupLevel1 = 8 checks rbnCode3Level1.
    ''' </summary>
    Private Sub LoadGroupByLevel1()
        ' The primary box is always enabled. Level 2 starts enabled and is turned off below only
        ' when level 1 is "none".
        gbxPrimary.Enabled = True
        gbxLevel2.Enabled = True

        Dim lLevel As Integer
        ' lLevel keeps its Integer default of 0 when ImportVersion is neither 1 nor 2, so the
        ' level loads as "none".
        If ImportVersion = 1 Then
            ' Only the map that matches ImportVersion is read, the same choice LoadDefaultSettings
            ' makes. The level therefore agrees with the settings filled there.
            lLevel = mP6v2ImportMap.GroupLevel1
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel1
        End If
        ' A code outside 0 to 11 matches no case. No option is checked, and level 2 stays enabled.
        Select Case lLevel
            ' The option is checked even if LoadDefaultSettings disabled it. For example, a saved
            ' ActivityIDSubField3 level shows as checked but greyed out when
            ' GroupByActivityIDSubFields3 is False.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel1.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel1.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel1.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel1.Checked = True
            ' LoadDefaultSettings does not change whether the Code options are enabled, so a code
            ' level is checked on whatever enabled state the designer gave.
            Case eP6GroupItem.Code1 : rbnCode1Level1.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level1.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level1.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level1.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level1.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level1.Checked = True
            ' This is checked even when GroupByDescription is False and rbnNameLevel1 was disabled
            ' in LoadDefaultSettings.
            Case eP6GroupItem.Description : rbnNameLevel1.Checked = True
            Case eP6GroupItem.None 'none
                ' Only "none" disables the next box. Every other match leaves gbxLevel2 enabled
                ' from the start of this method.
                rbnNoLevel1.Checked = True
                gbxLevel2.Enabled = False 'this makes since because an "unchecked" level requires the level to be remained unchecked
        End Select
    End Sub
    ''' <summary>
    ''' Same code mapping as level 1. Level 3 is enabled unless level 2 is 0. This does not look at
    ''' level 1, so level 3 can stay enabled under a disabled level 2 box.
    ''' </summary>
    Private Sub LoadGroupByLevel2()

        ' The box is reset to enabled on every call. A box disabled by an earlier load is enabled
        ' again when level 2 is no longer "none".
        gbxLevel3.Enabled = True

        ' Defaults to 0 ("none") for an import version other than 1 or 2.
        Dim lLevel As Integer
        If ImportVersion = 1 Then
            ' This reads from the same map as the level 1 loader, chosen by the same ImportVersion
            ' test.
            lLevel = mP6v2ImportMap.GroupLevel2
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel2
        End If
        ' Codes outside 0 to 11 check nothing and leave level 3 enabled.
        Select Case lLevel
            ' Example: GroupLevel2 = eP6GroupItem.ActivityIDSubField2 checks
            ' rbnSub2ActivityIDLevel2. LoadDefaultSettings enables that option only when
            ' UseActivityIDSubFields was set.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel2.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel2.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel2.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel2.Checked = True
            Case eP6GroupItem.Code1 : rbnCode1Level2.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level2.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level2.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level2.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level2.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level2.Checked = True
            Case eP6GroupItem.Description : rbnNameLevel2.Checked = True
            ' Levels 2 to 5 test for "none" with a literal 0, where levels 1 and 6 use
            ' eP6GroupItem.None.
            Case 0
                rbnNoLevel2.Checked = True
                ' Only level 3's box is disabled here. Levels 4 to 6 are set by their own loaders,
                ' so a later level that is not "none" keeps its own next box enabled.
                gbxLevel3.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping. A level 3 of 0 disables only the level 4 box.
    ''' </summary>
    Private Sub LoadGroupByLevel3()

        ' The box is reset to enabled on each call, as in the level 2 loader.
        gbxLevel4.Enabled = True

        ' Defaults to 0 ("none") for an import version other than 1 or 2.
        Dim lLevel As Integer
        If ImportVersion = 1 Then
            ' This reads from the same map as the earlier loaders, chosen by the same
            ' ImportVersion test.
            lLevel = mP6v2ImportMap.GroupLevel3
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel3
        End If
        ' Codes outside 0 to 11 check nothing and leave level 4 enabled.
        Select Case lLevel
            ' Example: GroupLevel3 = eP6GroupItem.Description checks rbnNameLevel3 and leaves
            ' gbxLevel4 enabled.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel3.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel3.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel3.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel3.Checked = True
            Case eP6GroupItem.Code1 : rbnCode1Level3.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level3.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level3.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level3.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level3.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level3.Checked = True
            Case eP6GroupItem.Description : rbnNameLevel3.Checked = True
            Case 0
                rbnNoLevel3.Checked = True
                ' Only gbxLevel4 is turned off. gbxLevel5 and gbxLevel6 still depend on levels 4
                ' and 5 alone.
                gbxLevel4.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping. A level 4 of 0 disables only the level 5 box.
    ''' </summary>
    Private Sub LoadGroupByLevel4()

        ' The box is reset to enabled before the stored level is looked at, so only a level 4 of 0
        ' turns it off.
        gbxLevel5.Enabled = True

        ' Defaults to 0 ("none") for an import version other than 1 or 2.
        Dim lLevel As Integer
        If ImportVersion = 1 Then
            lLevel = mP6v2ImportMap.GroupLevel4
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel4
        End If

        ' Codes outside 0 to 11 check nothing and leave level 5 enabled.
        Select Case lLevel
            ' A sub-field choice is checked even when LoadDefaultSettings left its option
            ' disabled.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel4.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel4.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel4.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel4.Checked = True
            Case eP6GroupItem.Code1 : rbnCode1Level4.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level4.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level4.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level4.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level4.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level4.Checked = True
            Case eP6GroupItem.Description : rbnNameLevel4.Checked = True
            Case 0
                rbnNoLevel4.Checked = True
                ' Only gbxLevel5 is turned off. gbxLevel6 still depends on level 5 alone.
                gbxLevel5.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping. A level 5 of 0 disables only the level 6 box.
    ''' </summary>
    Private Sub LoadGroupByLevel5()

        ' The box is reset to enabled on each call, so level 6 becomes usable again when level 5
        ' is no longer "none".
        gbxLevel6.Enabled = True

        ' Defaults to 0 ("none") for an import version other than 1 or 2.
        Dim lLevel As Integer
        If ImportVersion = 1 Then
            lLevel = mP6v2ImportMap.GroupLevel5
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel5
        End If
        ' Codes outside 0 to 11 check nothing and leave level 6 enabled.
        Select Case lLevel
            ' Example: GroupLevel5 = eP6GroupItem.ActivityIDSubField4 checks
            ' rbnSub4ActivityIDLevel5. That option is enabled only when both the three- and
            ' four-sub-field flags were set.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel5.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel5.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel5.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel5.Checked = True
            Case eP6GroupItem.Code1 : rbnCode1Level5.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level5.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level5.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level5.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level5.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level5.Checked = True
            Case eP6GroupItem.Description : rbnNameLevel5.Checked = True
            Case 0
                rbnNoLevel5.Checked = True
                ' This is the last box any loader disables. Level 6 has no following box.
                gbxLevel6.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Last level: same code mapping, but there is no following box to enable or disable, so "none"
    ''' only checks its option.
    ''' </summary>
    Private Sub LoadGroupByLevel6()
        Dim lLevel As Integer
        ' As in the other loaders, lLevel stays 0 for an import version other than 1 or 2, which
        ' selects "none" here.
        If ImportVersion = 1 Then
            lLevel = mP6v2ImportMap.GroupLevel6
        ElseIf ImportVersion = 2 Then
            lLevel = mP6v7ImportMap.GroupLevel6
        End If
        ' Codes outside 0 to 11 check nothing at this level.
        Select Case lLevel
            ' The option is checked regardless of its enabled state, as at the other levels.
            Case eP6GroupItem.ActivityIDSubField1 : rbnSub1ActivityIDLevel6.Checked = True
            Case eP6GroupItem.ActivityIDSubField2 : rbnSub2ActivityIDLevel6.Checked = True
            Case eP6GroupItem.ActivityIDSubField3 : rbnSub3ActivityIDLevel6.Checked = True
            Case eP6GroupItem.ActivityIDSubField4 : rbnSub4ActivityIDLevel6.Checked = True
            Case eP6GroupItem.Code1 : rbnCode1Level6.Checked = True
            Case eP6GroupItem.Code2 : rbnCode2Level6.Checked = True
            Case eP6GroupItem.Code3 : rbnCode3Level6.Checked = True
            Case eP6GroupItem.Code4 : rbnCode4Level6.Checked = True
            Case eP6GroupItem.Code5 : rbnCode5Level6.Checked = True
            Case eP6GroupItem.Code6 : rbnCode6Level6.Checked = True
            Case eP6GroupItem.Description : rbnNameLevel6.Checked = True
            ' Here "none" only checks its option. Unlike levels 1 to 5, no box follows for it to
            ' disable.
            Case eP6GroupItem.None : rbnNoLevel6.Checked = True
        End Select
    End Sub
    Private Sub LoadMapFile(ByVal pMapFile As String)
    End Sub

End Class
