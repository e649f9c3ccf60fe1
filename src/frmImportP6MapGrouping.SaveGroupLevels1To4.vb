#Region " Imports "

Imports Dalrelia.DalreliaGeneral
Imports System.Runtime.InteropServices.Marshal


#End Region

Partial Public Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form


#Region " Save "


    ''' <summary>
    ''' Writes the level 1 choice into the map for the current ImportVersion. For the chosen item it
    ''' makes three writes: its GroupBy flag to True, its own level field to 1, and GroupLevel1 to
    ''' that item. For example, with rbnCode3Level1 checked, GroupByCode3 becomes True,
    ''' GroupCode3Level becomes 1 and GroupLevel1 becomes Code3.
    ''' </summary>
    Private Sub SaveGroupLevel1ByCode()

        ' Values other than 1 and 2 pass both tests, so nothing is written.
        If ImportVersion = 1 Then

            ' Inside this With block each dotted name resolves to mP6v2ImportMap, so every write
            ' in the chain lands on that map and never on mP6v7ImportMap. The version 2 branch
            ' repeats the same writes against its own map.
            With mP6v2ImportMap

                ' The chain stops at the first checked button in this order. If more than one were
                ' checked, only the earliest one listed is saved.
                If rbnCode1Level1.Checked = True Then
                    ' This only ever turns the flag on. For example, saving with Code1 at level 1
                    ' and then saving again with Code2 at level 1 leaves GroupByCode1 and
                    ' GroupByCode2 both True, while GroupLevel1 names only Code2.
                    .GroupByCode1 = True
                    ' The literal 1 matches the level this method serves. The sibling methods
                    ' write 2, 3 or 4 into this same GroupCode1Level field, so its final value
                    ' depends on which Save method ran last.
                    .GroupCode1Level = 1
                    ' Within this With block every branch writes GroupLevel1, so after the chain
                    ' it holds exactly one value: one of the ten items or None.
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level1.Checked = True Then
                    ' This branch is reached only when rbnCode1Level1 is unchecked, because the If
                    ' chain tests the buttons in order.
                    .GroupByCode2 = True
                    .GroupCode2Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level1.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code3

                ElseIf rbnCode4Level1.Checked = True Then
                    ' Code4, Code5 and Code6 keep the same three-write shape. Only the item number
                    ' in the field names and the enum value changes, and the level written stays
                    ' 1.
                    .GroupByCode4 = True
                    .GroupCode4Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level1.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level1.Checked = True Then
                    ' Code6 is the last code item tested at this level. After it come the four
                    ' Activity-ID sub-field buttons, so a checked code button always wins over a
                    ' checked sub-field button.
                    .GroupByCode6 = True
                    .GroupCode6Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel1.Checked = True Then
                    ' Activity-ID sub-field choices follow the same three writes as codes, using
                    ' GroupByActivityIDSubFieldsN and GroupByActivityIDSubFieldsNLevel.
                    .GroupByActivityIDSubFields1 = True
                    ' The sub-field level fields are named GroupByActivityIDSubFieldsNLevel rather
                    ' than following the GroupCodeNLevel pattern. A search for one naming pattern
                    ' will not find writes under the other.
                    .GroupByActivityIDSubFields1Level = 1
                    ' The enum member ActivityIDSubField1 is what GroupLevel1 holds for this
                    ' choice. Code that reads the map back matches on this value, not on the
                    ' GroupBy flag.
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1

                ElseIf rbnSub2ActivityIDLevel1.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    ' Sub-field 2 at level 1 sets GroupByActivityIDSubFields2Level to 1. Only
                    ' SaveGroupLevel4ByCode's Code5 branch ever writes a level of 0 into a
                    ' sub-field level field, and that branch touches only sub-field 4.
                    .GroupByActivityIDSubFields2Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2

                ElseIf rbnSub3ActivityIDLevel1.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3

                ElseIf rbnSub4ActivityIDLevel1.Checked = True Then
                    ' Sub-field 4 is the last button tested. When it is checked and no earlier
                    ' button is, GroupLevel1 becomes ActivityIDSubField4 and
                    ' GroupByActivityIDSubFields4Level becomes 1.
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' With nothing checked, only GroupLevel1 is written. GroupBy flags and item
                    ' levels from an earlier save or load stay as they were, since nothing in
                    ' these methods sets a flag back to False.
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.None

                End If
            End With
        ElseIf ImportVersion = 2 Then

            ' This block mirrors the version 1 block field for field. A change to one must also be
            ' made to the other, or the two planner versions will group differently.
            With mP6v7ImportMap

                ' These are the same buttons tested in the version 1 block. The same screen state
                ' therefore yields the same GroupLevel1 item whichever map ImportVersion selects.
                If rbnCode1Level1.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level1.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level1.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code3
                ElseIf rbnCode4Level1.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level1.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level1.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel1.Checked = True Then
                    ' The same sub-field field names as in mP6v2ImportMap are written here, so
                    ' both map types expose identically named members for these writes.
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel1.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel1.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel1.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 1
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' As in version 1, an empty choice writes only GroupLevel1 and leaves this
                    ' map's flags and level fields as they were.
                    .GroupLevel1 = DalreliaGeneral.eP6GroupItem.None
                End If

            End With

        End If

    End Sub


    ''' <summary>
    ''' Same rules as level 1, writing 2 into the item's level field and filling GroupLevel2. If the
    ''' same item is chosen at two levels, its GroupBy flag is simply True. Its level field holds
    ''' the level from whichever Save method ran last. For example, Code2 picked at levels 1 and 2
    ''' and saved in that order leaves GroupCode2Level at 2, while GroupLevel1 and GroupLevel2 both
    ''' name Code2.
    ''' </summary>
    Private Sub SaveGroupLevel2ByCode()

        ' ImportVersion is read again in each Save method rather than passed in. All four methods
        ' must therefore see the same value, or the levels end up split across mP6v2ImportMap and
        ' mP6v7ImportMap.
        If ImportVersion = 1 Then

            With mP6v2ImportMap

                ' Level 2 tests its own buttons, whose names end in Level2. Nothing here compares
                ' them with the Level1 buttons, so the summary's shared-item case can arise.
                If rbnCode1Level2.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level2.Checked = True Then
                    ' Worked example: with Code3 at level 1 and Code2 at level 2, the two methods
                    ' leave GroupByCode3 and GroupByCode2 True, GroupCode3Level at 1,
                    ' GroupCode2Level at 2, GroupLevel1 as Code3 and GroupLevel2 as Code2.
                    .GroupByCode2 = True
                    .GroupCode2Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level2.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code3

                ElseIf rbnCode4Level2.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level2.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level2.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel2.Checked = True Then
                    ' A sub-field chosen here gets level 2 in its own level field. If the same
                    ' sub-field was also saved at level 1, the order of the two calls decides
                    ' which number remains.
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1

                ElseIf rbnSub2ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2

                ElseIf rbnSub3ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3

                ElseIf rbnSub4ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 2
                    ' Last tested button at level 2. When no Level2 button is checked, control
                    ' falls to the Else branch.
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' As at level 1, an empty choice sets only GroupLevel2 to None.
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.None

                End If
            End With
        ElseIf ImportVersion = 2 Then

            ' Must stay in step with the version 1 block above.
            With mP6v7ImportMap

                ' Version 2 writes go to mP6v7ImportMap. A save with ImportVersion 2 leaves
                ' mP6v2ImportMap's level 2 fields unchanged.
                If rbnCode1Level2.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level2.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level2.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code3

                ElseIf rbnCode4Level2.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level2.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level2.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1

                ElseIf rbnSub2ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2

                ElseIf rbnSub3ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3

                ElseIf rbnSub4ActivityIDLevel2.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 2
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' The version 2 map gets None in GroupLevel2 under the same empty-choice rule
                    ' as version 1.
                    .GroupLevel2 = DalreliaGeneral.eP6GroupItem.None

                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for level 3, writing 3 into the chosen item's level field and filling
    ''' GroupLevel3.
    ''' </summary>
    Private Sub SaveGroupLevel3ByCode()

        ' When ImportVersion is neither 1 nor 2, this method writes nothing, and GroupLevel3 in
        ' both maps keeps its prior value.
        If ImportVersion = 1 Then

            With mP6v2ImportMap

                ' Level 3 buttons end in Level3. The test order, Code1 to Code6 and then
                ' sub-fields 1 to 4, matches levels 1 and 2, so precedence between checked buttons
                ' is the same at every level.
                If rbnCode1Level3.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level3.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level3.Checked = True Then
                    ' Example: Code3 chosen at levels 1 and 3, with SaveGroupLevel3ByCode running
                    ' after SaveGroupLevel1ByCode, leaves GroupCode3Level at 3 while GroupLevel1
                    ' and GroupLevel3 both name Code3.
                    .GroupByCode3 = True
                    .GroupCode3Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code3
                ElseIf rbnCode4Level3.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level3.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level3.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 3
                    ' Writes 3 into GroupByActivityIDSubFields1Level, overwriting any 1 or 2
                    ' written for the same sub-field by an earlier-run Save method.
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1

                ElseIf rbnSub2ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2

                ElseIf rbnSub3ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3

                ElseIf rbnSub4ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' An empty choice sets only GroupLevel3 to None and leaves every flag
                    ' unchanged.
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.None
                End If
            End With
        ElseIf ImportVersion = 2 Then

            ' Must stay in step with the version 1 block above.
            With mP6v7ImportMap

                ' The same Level3 buttons drive the version 2 map, so both maps get the same item
                ' for level 3 from one screen state.
                If rbnCode1Level3.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level3.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level3.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code3
                ElseIf rbnCode4Level3.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level3.Checked = True Then
                    .GroupByCode5 = True
                    .GroupCode5Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level3.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel3.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 3
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' Only GroupLevel3 is reset here. Flags set by levels 1, 2 or 4 in this map
                    ' are untouched.
                    .GroupLevel3 = DalreliaGeneral.eP6GroupItem.None
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for level 4, writing 4 into the chosen item's level field and filling
    ''' GroupLevel4. The Code5 branch in both versions makes one extra write.
    ''' </summary>
    Private Sub SaveGroupLevel4ByCode()

        ' The version test is the same as in the other three Save methods: 1 selects
        ' mP6v2ImportMap and 2 selects mP6v7ImportMap.
        If ImportVersion = 1 Then

            With mP6v2ImportMap

                ' Level 4 keeps the same test order as the lower levels. The Code5 branch is the
                ' only one at any level that writes a field belonging to a different item.
                If rbnCode1Level4.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level4.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level4.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code3
                ElseIf rbnCode4Level4.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level4.Checked = True Then
                    ' Worked example: with Sub4 at level 2 and Code5 at level 4, running level 2
                    ' then level 4 leaves GroupByActivityIDSubFields4 True, its level 0,
                    ' GroupLevel2 as ActivityIDSubField4 and GroupLevel4 as Code5. Running them in
                    ' the reverse order leaves the level at 2 instead.
                    .GroupByCode5 = True
                    ' GroupCode5Level becomes 4 just as in the other code branches. The extra
                    ' write follows it.
                    .GroupCode5Level = 4

                    'GroupLevel4 - DB Item is Blank Read Code (recode into encoded Sub Field)
                    .GroupByActivityIDSubFields4Level = 0
                    ' The zero written just above changes only the sub-field 4 level.
                    ' GroupByActivityIDSubFields4, and any GroupLevelN already naming
                    ' ActivityIDSubField4, keep their values.
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level4.Checked = True Then
                    ' The Code6 branch has no extra write. Only Code5 at level 4 touches a
                    ' sub-field field.
                    .GroupByCode6 = True
                    .GroupCode6Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel4.Checked = True Then
                    ' Choosing sub-field 4 itself at level 4 sets its level to 4. This is the only
                    ' branch at this level that can give GroupByActivityIDSubFields4Level a
                    ' nonzero value, since the Code5 branch writes 0 to that same field.
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' An empty choice sets only GroupLevel4 to None, as at the other levels.
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.None
                End If
            End With
        ElseIf ImportVersion = 2 Then

            ' Must stay in step with the version 1 block above, including the extra write in the
            ' Code5 branch.
            With mP6v7ImportMap

                ' Same Level4 buttons and test order as the version 1 block. The result differs
                ' only in which map receives the writes.
                If rbnCode1Level4.Checked = True Then
                    .GroupByCode1 = True
                    .GroupCode1Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code1
                ElseIf rbnCode2Level4.Checked = True Then
                    .GroupByCode2 = True
                    .GroupCode2Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code2
                ElseIf rbnCode3Level4.Checked = True Then
                    .GroupByCode3 = True
                    .GroupCode3Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code3
                ElseIf rbnCode4Level4.Checked = True Then
                    .GroupByCode4 = True
                    .GroupCode4Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code4
                ElseIf rbnCode5Level4.Checked = True Then
                    ' As in version 1, the Code5 branch turns on GroupByCode5 before the extra
                    ' sub-field write, so the flag is set even though sub-field 4's level is
                    ' cleared.
                    .GroupByCode5 = True
                    .GroupCode5Level = 4

                    'GroupLevel4 - DB Item is Blank Read Code (recode into encoded Sub Field)
                    .GroupByActivityIDSubFields4Level = 0
                    ' Kept identical to the version 1 Code5 branch, so both planner versions end
                    ' with the sub-field 4 level at 0 when Code5 fills level 4.
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code5
                ElseIf rbnCode6Level4.Checked = True Then
                    .GroupByCode6 = True
                    .GroupCode6Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.Code6
                ElseIf rbnSub1ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields1 = True
                    .GroupByActivityIDSubFields1Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField1
                ElseIf rbnSub2ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields2 = True
                    .GroupByActivityIDSubFields2Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField2
                ElseIf rbnSub3ActivityIDLevel4.Checked = True Then
                    .GroupByActivityIDSubFields3 = True
                    .GroupByActivityIDSubFields3Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField3
                ElseIf rbnSub4ActivityIDLevel4.Checked = True Then
                    ' Mirrors the version 1 sub-field 4 branch, setting
                    ' GroupByActivityIDSubFields4Level to 4 in mP6v7ImportMap.
                    .GroupByActivityIDSubFields4 = True
                    .GroupByActivityIDSubFields4Level = 4
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.ActivityIDSubField4
                Else
                    ' Resets only GroupLevel4 in the version 2 map. A sub-field 4 level zeroed by
                    ' an earlier Code5 save stays 0.
                    .GroupLevel4 = DalreliaGeneral.eP6GroupItem.None
                End If
            End With
        End If

    End Sub

#End Region

End Class
