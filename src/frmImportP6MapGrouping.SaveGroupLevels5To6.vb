' Copies the grouping choices made on this form for hierarchy levels 5 and 6 into whichever import
' map object matches ImportVersion. It also keeps the description-related controls enabled only
' while the description checkbox is ticked. Each level has its own set of radio buttons, which the
' save routines read through a first-match ElseIf chain. Each result is recorded two ways: a
' per-item flag plus the level number it sits at, and a per-level field naming the chosen item.
' Both save routines write to the same per-item fields, so when one item is picked at two levels,
' the later call's level number is what remains.
Partial Public Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the level 5 choice. The chosen code or Activity ID subfield gets its flag set to
    ''' True and its level field set to 5, and GroupLevel5 names it. Flags of items not chosen are
    ''' left untouched here, so a flag already True from an earlier call stays True.
    ''' </summary>
    Private Sub SaveGroupLevel5ByCode()
        ' ImportVersion 1 writes to mP6v2ImportMap and 2 writes to mP6v7ImportMap; any other value
        ' leaves both maps unchanged.
        If ImportVersion = 1 Then
            With mP6v2ImportMap

                ' The tests run in a fixed order and the first checked button wins, so if two of
                ' these buttons were checked at once, the one listed earlier decides the result.
                If rbnCode1Level5.Checked Then
                    .GroupByCode1 = True
                    ' Example: with rbnCode1Level5 checked and ImportVersion 1, mP6v2ImportMap
                    ' ends with GroupByCode1 True, GroupCode1Level 5 and GroupLevel5 set to Code1.
                    .GroupCode1Level = 5
                    .GroupLevel5 = eP6GroupItem.Code1
                ElseIf rbnCode2Level5.Checked Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 5
                    .GroupLevel5 = eP6GroupItem.Code2
                ElseIf rbnCode3Level5.Checked Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 5
                    .GroupLevel5 = eP6GroupItem.Code3
                ElseIf rbnCode4Level5.Checked Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 5
                    .GroupLevel5 = eP6GroupItem.Code4
                ElseIf rbnCode5Level5.Checked Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 5
                    .GroupLevel5 = eP6GroupItem.Code5
                ElseIf rbnCode6Level5.Checked Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 5
                    .GroupLevel5 = eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField4
                Else
                    ' Reached when none of the ten code and subfield buttons is checked. This
                    ' includes a name button selected at this level, since those are not tested
                    ' here. The level then records None, while any flags set before are kept.
                    .GroupLevel5 = eP6GroupItem.None
                End If

            End With
        ElseIf ImportVersion = 2 Then
            ' Same ten-way chain as the version 1 branch, applied to the version 2 map. A change
            ' to the choices has to be made in both branches for the two maps to be filled alike.
            With mP6v7ImportMap

                If rbnCode1Level5.Checked Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 5
                    .GroupLevel5 = eP6GroupItem.Code1
                ElseIf rbnCode2Level5.Checked Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 5
                    .GroupLevel5 = eP6GroupItem.Code2
                ElseIf rbnCode3Level5.Checked Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 5
                    .GroupLevel5 = eP6GroupItem.Code3
                ElseIf rbnCode4Level5.Checked Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 5
                    .GroupLevel5 = eP6GroupItem.Code4
                ElseIf rbnCode5Level5.Checked Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 5
                    .GroupLevel5 = eP6GroupItem.Code5
                ElseIf rbnCode6Level5.Checked Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 5
                    .GroupLevel5 = eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel5.Checked Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 5
                    .GroupLevel5 = eP6GroupItem.ActivityIDSubField4
                Else
                    .GroupLevel5 = eP6GroupItem.None
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as SaveGroupLevel5ByCode, but it reads the level 6 buttons and writes 6 into
    ''' the level fields and GroupLevel6. For example, if Code1 was chosen at both levels and this
    ''' runs after the level 5 routine, GroupCode1Level ends as 6 while GroupLevel5 and GroupLevel6
    ''' both name Code1.
    ''' </summary>
    Private Sub SaveGroupLevel6ByCode()
        ' Same ImportVersion dispatch as level 5: 1 and 2 select the map, and anything else writes
        ' nothing.
        If ImportVersion = 1 Then
            With mP6v2ImportMap

                If rbnCode1Level6.Checked Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 6
                    .GroupLevel6 = eP6GroupItem.Code1
                ElseIf rbnCode2Level6.Checked Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 6
                    .GroupLevel6 = eP6GroupItem.Code2
                ElseIf rbnCode3Level6.Checked Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 6
                    .GroupLevel6 = eP6GroupItem.Code3
                ElseIf rbnCode4Level6.Checked Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 6
                    .GroupLevel6 = eP6GroupItem.Code4
                ElseIf rbnCode5Level6.Checked Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 6
                    .GroupLevel6 = eP6GroupItem.Code5
                ElseIf rbnCode6Level6.Checked Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 6
                    .GroupLevel6 = eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField4
                Else
                    ' No code or subfield button is checked at level 6, so the level records None
                    ' and the per-item flags stay as they were.
                    .GroupLevel6 = eP6GroupItem.None
                End If

            End With
        ElseIf ImportVersion = 2 Then
            ' Mirrors the version 1 branch above field for field, differing only in the map object
            ' written.
            With mP6v7ImportMap

                If rbnCode1Level6.Checked Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 6
                    .GroupLevel6 = eP6GroupItem.Code1
                ElseIf rbnCode2Level6.Checked Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 6
                    .GroupLevel6 = eP6GroupItem.Code2
                ElseIf rbnCode3Level6.Checked Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 6
                    .GroupLevel6 = eP6GroupItem.Code3
                ElseIf rbnCode4Level6.Checked Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 6
                    .GroupLevel6 = eP6GroupItem.Code4
                ElseIf rbnCode5Level6.Checked Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 6
                    .GroupLevel6 = eP6GroupItem.Code5
                ElseIf rbnCode6Level6.Checked Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 6
                    .GroupLevel6 = eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel6.Checked Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 6
                    .GroupLevel6 = eP6GroupItem.ActivityIDSubField4
                Else
                    .GroupLevel6 = eP6GroupItem.None
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the description checkbox changes. It sets the character-count box and the six
    ''' name radio buttons for levels 1 to 6 to the checkbox's state, so they can only be picked
    ''' while descriptions are in use. Disabling a radio button does not clear its Checked value, so
    ''' a name choice made earlier stays selected while greyed out.
    ''' </summary>
    Private Sub chkUseDescriptionField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseDescriptionField.CheckedChanged
        If chkUseDescriptionField.Checked = True Then
            'Fixup these items
            nudDescriptionCharacters.Enabled = True
            ' Each level has its own name button, so all six are switched together to keep every
            ' level's name option in step with the checkbox.
            rbnNameLevel1.Enabled = True
            rbnNameLevel2.Enabled = True
            rbnNameLevel3.Enabled = True
            rbnNameLevel4.Enabled = True
            rbnNameLevel5.Enabled = True
            rbnNameLevel6.Enabled = True
        Else
            'Fixup these items
            nudDescriptionCharacters.Enabled = False
            ' Unticking disables the same seven controls the ticked branch enables, so the two
            ' branches have to list the same controls.
            rbnNameLevel1.Enabled = False
            rbnNameLevel2.Enabled = False
            rbnNameLevel3.Enabled = False
            rbnNameLevel4.Enabled = False
            rbnNameLevel5.Enabled = False
            rbnNameLevel6.Enabled = False
        End If
    End Sub

End Class
