' Copies the grouping choices made on the P6 import mapping form into one of two import-map
' objects, chosen by ImportVersion: 1 writes to mP6v2ImportMap, 2 writes to mP6v7ImportMap, and
' any other value leaves both untouched. Each routine repeats the same body for both maps, so a
' change to one branch must be mirrored in the other. The six slots GroupLevel1 to GroupLevel6 are
' shared state. The description setting and each Activity ID sub-field claim a slot from their
' level radio buttons, and a later write to the same slot replaces an earlier one.
' GroupLevelSettingsClear turns the group-by flags off, and SaveActivityIDSubFields only ever
' turns the sub-field flags on, so an unchecked box ends up False only if the clear has run first.
Partial Public Class frmImportP6MapGrouping
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Resets the selected map's group-by flags and levels so a save can start from nothing chosen.
  ''' Only GroupLevel1 goes back to None. GroupLevel2 to GroupLevel6, GroupByDescription and the
  ''' stored sub-field objects keep their values, so earlier choices in those slots survive unless a
  ''' later save overwrites them.
  ''' </summary>
  Private Sub GroupLevelSettingsClear()

    ' Version 1 maps to the v2 map object and version 2 to the v7 map; with any other
    ' ImportVersion the routine does nothing.
    If ImportVersion = 1 Then
      With mP6v2ImportMap

        ' Initialize all the group by items for the P6 import map
        .GroupByCode1 = False
        ' Level 0 pairs with each False flag. The levels this file assigns elsewhere run from 1 to
        ' 6, so 0 marks an item that takes no grouping level.
        .GroupCode1Level = 0
        .GroupByCode2 = False
        .GroupCode2Level = 0
        .GroupByCode3 = False
        .GroupCode3Level = 0
        .GroupByCode4 = False
        .GroupCode4Level = 0
        .GroupByCode5 = False
        .GroupCode5Level = 0
        .GroupByCode6 = False
        .GroupCode6Level = 0
        ' Sub-field flags 1 to 4 are cleared here, although SaveActivityIDSubFields only ever sets
        ' flags 3 and 4 back to True.
        .GroupByActivityIDSubFields1 = False
        .GroupByActivityIDSubFields1Level = 0
        .GroupByActivityIDSubFields2 = False
        .GroupByActivityIDSubFields2Level = 0
        .GroupByActivityIDSubFields3 = False
        .GroupByActivityIDSubFields3Level = 0
        .GroupByActivityIDSubFields4 = False
        .GroupByActivityIDSubFields4Level = 0
        ' SaveGroupByDescription and SaveActivityIDSubField write a slot only when one of their
        ' level buttons is checked, so if none picks level 1 after this reset, GroupLevel1 stays
        ' None.
        .GroupLevel1 = eP6GroupItem.None

      End With
    ElseIf ImportVersion = 2 Then
      ' Same reset as the version 1 branch, applied to the v7 map; the two lists must stay in
      ' step.
      With mP6v7ImportMap

        ' Initialize all the group by items for the P6 import map
        .GroupByCode1 = False
        .GroupCode1Level = 0
        .GroupByCode2 = False
        .GroupCode2Level = 0
        .GroupByCode3 = False
        .GroupCode3Level = 0
        .GroupByCode4 = False
        .GroupCode4Level = 0
        .GroupByCode5 = False
        .GroupCode5Level = 0
        .GroupByCode6 = False
        .GroupCode6Level = 0
        .GroupByActivityIDSubFields1 = False
        .GroupByActivityIDSubFields1Level = 0
        .GroupByActivityIDSubFields2 = False
        .GroupByActivityIDSubFields2Level = 0
        .GroupByActivityIDSubFields3 = False
        .GroupByActivityIDSubFields3Level = 0
        .GroupByActivityIDSubFields4 = False
        .GroupByActivityIDSubFields4Level = 0
        .GroupLevel1 = eP6GroupItem.None

      End With
    End If
  End Sub

  ''' <summary>
  ''' Copies the six code-name text boxes into Code1Name to Code6Name as they stand, with no
  ''' trimming or validation. SaveCodeNames writes the same six properties from the same boxes, so
  ''' calling either one gives the same map state.
  ''' </summary>
  Private Sub SaveXMLFieldNames()
    If ImportVersion = 1 Then
      With mP6v2ImportMap
        .Code1Name = txtCode1.Text
        .Code2Name = txtCode2.Text
        .Code3Name = txtCode3.Text
        .Code4Name = txtCode4.Text
        .Code5Name = txtCode5.Text
        .Code6Name = txtCode6.Text

      End With
    ElseIf ImportVersion = 2 Then
      With mP6v7ImportMap
        .Code1Name = txtCode1.Text
        .Code2Name = txtCode2.Text
        .Code3Name = txtCode3.Text
        .Code4Name = txtCode4.Text
        .Code5Name = txtCode5.Text
        .Code6Name = txtCode6.Text

      End With
    End If
  End Sub

  ''' <summary>
  ''' Each txtCodeN.Text is stored unchanged in CodeNName for whichever map ImportVersion selects;
  ''' the two branches differ only in the target object.
  ''' </summary>
  Private Sub SaveCodeNames()

    If ImportVersion = 1 Then
      With mP6v2ImportMap
        .Code1Name = txtCode1.Text
        .Code2Name = txtCode2.Text
        .Code3Name = txtCode3.Text
        .Code4Name = txtCode4.Text
        .Code5Name = txtCode5.Text
        .Code6Name = txtCode6.Text

      End With
    ElseIf ImportVersion = 2 Then
      With mP6v7ImportMap
        .Code1Name = txtCode1.Text
        .Code2Name = txtCode2.Text
        .Code3Name = txtCode3.Text
        .Code4Name = txtCode4.Text
        .Code5Name = txtCode5.Text
        .Code6Name = txtCode6.Text
      End With
    End If
  End Sub

  ''' <summary>
  ''' Saves whether activity descriptions form a grouping level, how many characters of them to use,
  ''' and which level they take. The level radio buttons are tested from 1 to 6, and the first
  ''' checked one sets both GroupDescriptionLevel and the matching GroupLevelN slot to Description.
  ''' If no level button is checked, neither is written and both keep their earlier values.
  ''' </summary>
  Private Sub SaveGroupByDescription()

    If ImportVersion = 1 Then
      With mP6v2ImportMap
        If chkUseDescriptionField.Checked Then
          .GroupByDescription = True
          ' CInt rounds a fractional Decimal to the nearest even integer, so 2.5 would store 2; a
          ' whole-number spinner value passes through unchanged.
          .GroupDescriptionCharacters = CInt(nudDescriptionCharacters.Value)
          ' For example, with rbnNameLevel3 checked, GroupDescriptionLevel becomes 3 and
          ' GroupLevel3 becomes Description. If a sub-field had already been saved into that slot,
          ' it is replaced.
          If rbnNameLevel1.Checked Then
            .GroupDescriptionLevel = 1
            .GroupLevel1 = eP6GroupItem.Description
          ElseIf rbnNameLevel2.Checked Then
            .GroupDescriptionLevel = 2
            .GroupLevel2 = eP6GroupItem.Description
          ElseIf rbnNameLevel3.Checked Then
            .GroupDescriptionLevel = 3
            .GroupLevel3 = eP6GroupItem.Description
          ElseIf rbnNameLevel4.Checked Then
            .GroupDescriptionLevel = 4
            .GroupLevel4 = eP6GroupItem.Description
          ElseIf rbnNameLevel5.Checked Then
            .GroupDescriptionLevel = 5
            .GroupLevel5 = eP6GroupItem.Description
          ElseIf rbnNameLevel6.Checked Then
            .GroupDescriptionLevel = 6
            .GroupLevel6 = eP6GroupItem.Description
          End If
        Else
          ' Turning the option off clears only the flag and the character count.
          ' GroupDescriptionLevel and any GroupLevelN slot already set to Description are left as
          ' they are.
          .GroupByDescription = False
          .GroupDescriptionCharacters = 0
        End If

      End With
    ElseIf ImportVersion = 2 Then
      ' Mirror of the version 1 branch for the v7 map.
      With mP6v7ImportMap
        If chkUseDescriptionField.Checked Then
          .GroupByDescription = True
          .GroupDescriptionCharacters = CInt(nudDescriptionCharacters.Value)
          If rbnNameLevel1.Checked Then
            .GroupDescriptionLevel = 1
            .GroupLevel1 = eP6GroupItem.Description
          ElseIf rbnNameLevel2.Checked Then
            .GroupDescriptionLevel = 2
            .GroupLevel2 = eP6GroupItem.Description
          ElseIf rbnNameLevel3.Checked Then
            .GroupDescriptionLevel = 3
            .GroupLevel3 = eP6GroupItem.Description
          ElseIf rbnNameLevel4.Checked Then
            .GroupDescriptionLevel = 4
            .GroupLevel4 = eP6GroupItem.Description
          ElseIf rbnNameLevel5.Checked Then
            .GroupDescriptionLevel = 5
            .GroupLevel5 = eP6GroupItem.Description
          ElseIf rbnNameLevel6.Checked Then
            .GroupDescriptionLevel = 6
            .GroupLevel6 = eP6GroupItem.Description
          End If
        Else
          .GroupByDescription = False
          .GroupDescriptionCharacters = 0
        End If

      End With
    End If
  End Sub

  ''' <summary>
  ''' Builds four fresh sub-field objects, fills each through SaveActivityIDSubField, and stores all
  ''' four on the map whether or not the break-into-3 or break-into-4 boxes are checked. Each call
  ''' to SaveActivityIDSubField also writes a GroupLevelN slot. So if this runs after
  ''' SaveGroupByDescription, a sub-field can take over a level that the description also claimed.
  ''' </summary>
  Private Sub SaveActivityIDSubFields()

    Dim mSubField1 As New cP6ActivityIDSubField
    Dim mSubField2 As New cP6ActivityIDSubField
    Dim mSubField3 As New cP6ActivityIDSubField
    Dim mSubField4 As New cP6ActivityIDSubField

    ' The calls run in order from 1 to 4, so when two sub-fields pick the same level, the
    ' higher-numbered one ends up in that GroupLevelN slot. For instance, sub-fields 1 and 3 both
    ' at level 2 leave GroupLevel2 as ActivityIDSubField3.
    SaveActivityIDSubField(1, mSubField1)
    SaveActivityIDSubField(2, mSubField2)
    SaveActivityIDSubField(3, mSubField3)
    SaveActivityIDSubField(4, mSubField4)


    If ImportVersion = 1 Then
      With mP6v2ImportMap
        ' Flag 4 is set only inside the flag 3 test, so checking the 4-field box without the
        ' 3-field box leaves GroupByActivityIDSubFields4 unchanged. Neither flag is set to False
        ' here; an unchecked box relies on GroupLevelSettingsClear having run first.
        If chkBreakActivityIDInto3SubFields.Checked = True Then
          .GroupByActivityIDSubFields3 = True
          If chkBreakActivityIDInto4SubFields.Checked = True Then
            .GroupByActivityIDSubFields4 = True
          End If
        End If


        ' These assignments replace any sub-field objects the map held before with the four just
        ' filled, including the start and end positions of sub-fields 3 and 4 when those boxes are
        ' unchecked.
        .ActivitySubField1 = mSubField1
        .ActivitySubField2 = mSubField2
        .ActivitySubField3 = mSubField3
        .ActivitySubField4 = mSubField4

        ' The first checked Activity ID source button wins; if none is checked,
        ' ActivityIDFromField keeps its previous value.
        If rbnUseCompleteFieldForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.CompleteP6ActivityIDField
        ElseIf rbnSubField1ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField1
        ElseIf rbnSubField2ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField2
        ElseIf rbnSubField3ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField3
        ElseIf rbnSubField4ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField4
        End If

      End With
    ElseIf ImportVersion = 2 Then
      ' Same steps as the version 1 branch, run against the v7 map.
      With mP6v7ImportMap
        If chkBreakActivityIDInto3SubFields.Checked = True Then
          .GroupByActivityIDSubFields3 = True
          If chkBreakActivityIDInto4SubFields.Checked = True Then
            .GroupByActivityIDSubFields4 = True
          End If
        End If

        .ActivitySubField1 = mSubField1
        .ActivitySubField2 = mSubField2
        .ActivitySubField3 = mSubField3
        .ActivitySubField4 = mSubField4

        If rbnUseCompleteFieldForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.CompleteP6ActivityIDField
        ElseIf rbnSubField1ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField1
        ElseIf rbnSubField2ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField2
        ElseIf rbnSubField3ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField3
        ElseIf rbnSubField4ForActivityID.Checked Then
          .ActivityIDFromField = eP6ActivityIDFromField.SubField4
        End If
      End With
    End If

  End Sub

  ''' <summary>
  ''' Fills pSubField for sub-field pFieldNumber from that field's start and end spinners and its
  ''' level buttons. It also records the sub-field in the map's GroupLevelN slot for the chosen
  ''' level. Only numbers 1 to 4 have a Case, so any other number sets FieldNumber and nothing else.
  ''' With ImportVersion outside 1 and 2, pSubField is not touched at all.
  ''' </summary>
  Private Sub SaveActivityIDSubField(ByVal pFieldNumber As Integer, ByVal pSubField As cP6ActivityIDSubField)
    If ImportVersion = 1 Then
      With pSubField
        ' Populate the sub field data
        .FieldNumber = pFieldNumber
        ' Each Case reads its own pair of spinners and its own set of six level buttons. The
        ' buttons are tested from level 1 to 6, and the first checked one sets both Level and the
        ' slot.
        Select Case pFieldNumber
          Case 1
            ' StartPos and EndPos are stored as entered, with no check that the start is not after
            ' the end.
            .StartPos = CInt(nudActivityField1Start.Value)
            .EndPos = CInt(nudActivityField1End.Value)
            ' With no level button checked, Level keeps the value the object had when it was
            ' created, and no GroupLevelN slot is written.
            If rbnSub1ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v2ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v2ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v2ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v2ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v2ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v2ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField1
            End If
          Case 2
            ' For example, with start 4, end 6 and rbnSub2ActivityIDLevel3 checked, sub-field 2
            ' gets StartPos 4, EndPos 6 and Level 3, and GroupLevel3 becomes ActivityIDSubField2.
            .StartPos = CInt(nudActivityField2Start.Value)
            .EndPos = CInt(nudActivityField2End.Value)
            If rbnSub2ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v2ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v2ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v2ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v2ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v2ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v2ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField2
            End If
          Case 3
            .StartPos = CInt(nudActivityField3Start.Value)
            .EndPos = CInt(nudActivityField3End.Value)
            If rbnSub3ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v2ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v2ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v2ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v2ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v2ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v2ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField3
            End If
          Case 4
            .StartPos = CInt(nudActivityField4Start.Value)
            .EndPos = CInt(nudActivityField4End.Value)
            If rbnSub4ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v2ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v2ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v2ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v2ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v2ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v2ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField4
            End If
        End Select
      End With
    ElseIf ImportVersion = 2 Then
      ' Mirror of the version 1 branch that writes levels to mP6v7ImportMap instead; the sub-field
      ' object itself is filled the same way.
      With pSubField
        ' Populate the sub field data
        .FieldNumber = pFieldNumber
        Select Case pFieldNumber
          Case 1
            .StartPos = CInt(nudActivityField1Start.Value)
            .EndPos = CInt(nudActivityField1End.Value)
            If rbnSub1ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v7ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v7ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v7ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v7ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v7ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField1
            ElseIf rbnSub1ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v7ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField1
            End If
          Case 2
            .StartPos = CInt(nudActivityField2Start.Value)
            .EndPos = CInt(nudActivityField2End.Value)
            If rbnSub2ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v7ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v7ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v7ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v7ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v7ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField2
            ElseIf rbnSub2ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v7ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField2
            End If
          Case 3
            .StartPos = CInt(nudActivityField3Start.Value)
            .EndPos = CInt(nudActivityField3End.Value)
            If rbnSub3ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v7ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v7ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v7ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v7ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v7ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField3
            ElseIf rbnSub3ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v7ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField3
            End If
          Case 4
            .StartPos = CInt(nudActivityField4Start.Value)
            .EndPos = CInt(nudActivityField4End.Value)
            If rbnSub4ActivityIDLevel1.Checked Then
              .Level = 1
              mP6v7ImportMap.GroupLevel1 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel2.Checked Then
              .Level = 2
              mP6v7ImportMap.GroupLevel2 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel3.Checked Then
              .Level = 3
              mP6v7ImportMap.GroupLevel3 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel4.Checked Then
              .Level = 4
              mP6v7ImportMap.GroupLevel4 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel5.Checked Then
              .Level = 5
              mP6v7ImportMap.GroupLevel5 = eP6GroupItem.ActivityIDSubField4
            ElseIf rbnSub4ActivityIDLevel6.Checked Then
              .Level = 6
              mP6v7ImportMap.GroupLevel6 = eP6GroupItem.ActivityIDSubField4
            End If
        End Select

      End With
    End If
  End Sub

End Class
