' Turns the inputs on the selected search tab into a criterion object and keeps it in two places:
' the mSearchCriteria collection and a row in lvwSearchCriteria whose Tag holds that same object.
' Each new criterion gets the next value of the mSearchCriteriaID counter.
' LoadListItemWithSearchCriteria picks a per-type loader from the row's Tag, and each loader
' appends seven subitems in a shared column order: source, three value columns, ignore-case,
' method, then Select/DeSelect. Columns that do not apply are padded with "N/A", so the
' Select/DeSelect value always lands in the same column. The move buttons reorder only the list
' rows, and the reset buttons put one tab's controls back to their defaults.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices.Marshal

Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps tabcontrolSearchAll.SelectedIndex to a criterion type: 0 number, 1 activity name, 2
    ''' class, 3 ID, 4 code, 5 band name, 6 resource name, 7 WBS name. Every case follows the same
    ''' steps: build the object, take the next ID, append it to mSearchCriteria, add a row, then
    ''' fill the row's columns. Any other index adds nothing, but RefreshEnabled still runs at the
    ''' end.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Select Case Me.tabcontrolSearchAll.SelectedIndex

            Case 0      '   activity number

                ' The first argument is true when the "All" source radio is checked, and the last
                ' is true when the "Select" result radio is checked. The three text boxes are
                ' passed as raw strings, with no parsing or range check here.
                Dim lSearch As New cSearchActNumberCriteria( _
                    Me.rbnActivityNumberSearchSourceAll.Checked, _
                    Me.txtActivityNumber.Text, _
                    Me.txtActivityNumberStartRange.Text, _
                    Me.txtActivityNumberEndRange.Text, _
                    Me.rbnActivityNumberResultSelect.Checked)

                ' The counter is increased before it is assigned, so IDs start one above the
                ' field's current value and never repeat within this method. For example, if the
                ' counter is 4, the next criterion gets ID 5 and the one after gets 6.
                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                ' Items.Add returns the new row, whose first column shows the criterion's ToString
                ' text. The Tag must be set before LoadListItemWithSearchCriteria is called,
                ' because that method chooses the loader by the Tag's type and exits when the Tag
                ' is Nothing.
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 1      '   activity name

                ' Three name fields, an ignore-case flag and a ContainingAll flag go into the
                ' criterion. The loader later shows that flag as "AND" when true and "OR" when
                ' false.
                Dim lSearch As New cSearchActNameCriteria( _
                                    Me.rbnActivityNameSearchSourceAll.Checked, _
                                    Me.txtActivityName1.Text, _
                                    Me.txtActivityName2.Text, _
                                    Me.txtActivityName3.Text, _
                                    Me.chkActivityNameIgnoreCase.Checked, _
                                    Me.rbnActivityNameContainingAll.Checked, _
                                    Me.rbnActivityNameResultSelect.Checked)

                ' Same ID, store and row steps as the other tabs; the only difference between
                ' cases is the criterion object built.
                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 2      '   activity classes

                ' Gathers the globalID of every checked class row whose Tag is a cProperties
                ' object; checked rows with no Tag contribute nothing.
                Dim lActivityClasses As New ArrayList
                For Each lItem As System.Windows.Forms.ListViewItem In Me.lvwClasses.CheckedItems
                    Dim lProperty As cProperties
                    lProperty = lItem.Tag
                    If Not lProperty Is Nothing Then
                        lActivityClasses.Add(lProperty.globalID)
                    End If
                Next lItem

                ' When no class is checked, no criterion is created, no ID is used and no row is
                ' added. For example, with zero checked classes the counter stays at its current
                ' value.
                If lActivityClasses.Count > 0 Then
                Dim lSearch As New cSearchActClassCriteria( _
                                    Me.rbnActivityClassSearchSourceAll.Checked, _
                                    lActivityClasses, _
                                    Me.rbnActivityClassResultSelect.Checked)

                ' Reached only when at least one class ID was collected, so every class criterion
                ' stored here holds one or more classes.
                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)
                End If

            Case 3      '   activity id

                ' The ID criterion takes a single "containing" text plus an ignore-case flag; it
                ' has no second or third value and no AND/OR choice.
                Dim lSearch As New cSearchActIdCriteria( _
                                    Me.rbnActivityIDSearchSourceAll.Checked, _
                                    Me.txtActivityID.Text, _
                                    Me.chkActivityIDIgnoreCase.Checked, _
                                    Me.rbnActivityIDResultSelect.Checked)

                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 4  '   activity code



                ' Each of the three codes stays Nothing unless its combo has a real choice. The
                ' criterion therefore may hold between zero and three codes.
                Dim lCode1, lCode2, lCode3 As cActivitySearchCode
                Dim lCodeSearchMode As DalreliaSearch.eSearchMethod

                ' Index 0 is treated as "no code", and -1 (nothing selected) is also below 1.
                ' Either gives Nothing, which the code loader later shows as an empty column.
                If Me.cboSearchCode1.SelectedIndex < 1 Then
                    lCode1 = Nothing
                Else : lCode1 = CType(Me.cboSearchCode1.SelectedItem, cActivitySearchCode)
                End If

                If Me.cboSearchCode2.SelectedIndex < 1 Then
                    lCode2 = Nothing
                Else : lCode2 = CType(Me.cboSearchCode2.SelectedItem, cActivitySearchCode)
                End If

                If Me.cboSearchCode3.SelectedIndex < 1 Then
                    lCode3 = Nothing
                Else : lCode3 = CType(Me.cboSearchCode3.SelectedItem, cActivitySearchCode)
                End If

                ' The radios are tested in order: InSequence first, then the "Containing" radio,
                ' which maps to ContainingAny. If neither is checked the mode falls back to
                ' ContainingAll.
                If Me.rbnActivityCodeInSequence.Checked = True Then
                    lCodeSearchMode = DalreliaSearch.eSearchMethod.InSequence
                ElseIf Me.rbnActivityCodeContaining.Checked = True Then
                    lCodeSearchMode = DalreliaSearch.eSearchMethod.ContainingAny
                Else
                    lCodeSearchMode = DalreliaSearch.eSearchMethod.ContainingAll
                End If

                ' The code criterion receives the three codes, which may be Nothing, along with
                ' the chosen mode, the source flag and the result flag.
                Dim lSearch As New cSearchActCodeCriteria( _
                                    Me.rbnActivityCodeSearchSourceAll.Checked, _
                                    lCode1, lCode2, lCode3, _
                                    lCodeSearchMode, _
                                    Me.rbnActivityCodeResultSelect.Checked)

                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 5      '   band names 

                ' Band-name criteria have the same shape as activity-name criteria: three texts,
                ' ignore-case, a ContainingAll flag, source and result flags.
                Dim lSearch As New cSearchBandNameCriteria( _
                                                    Me.rbnBandNameSearchSourceAll.Checked, _
                                                    Me.txtBandNameSearchField1.Text, _
                                                    Me.txtBandNameSearchField2.Text, _
                                                    Me.txtBandNameSearchField3.Text, _
                                                    Me.chkBandNameIgnoreCase.Checked, _
                                                    Me.rbnBandNameContainingAll.Checked, _
                                                    Me.rbnBandNameResultSelect.Checked)

                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 6      '   resource name

                ' Resource-name criteria use the same seven-argument shape, read from the
                ' resource-name tab's controls.
                Dim lSearch As New cSearchResourceNameCriteria( _
                                        Me.rbnResourceNameSearchSourceAll.Checked, _
                                        Me.txtResourceName1.Text, _
                                        Me.txtResourceName2.Text, _
                                        Me.txtResourceName3.Text, _
                                        Me.chkResourceNameIgnoreCase.Checked, _
                                        Me.rbnResourceNameContainingAll.Checked, _
                                        Me.rbnResourceNameResultSelect.Checked)

                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)

            Case 7      '   wbs name

                ' WBS-name criteria use the same shape again; their loader reads the values back
                ' through WBSName1 to WBSName3.
                Dim lSearch As New cSearchWbsNameCriteria( _
                                        Me.rbnWbsNameSearchSourceAll.Checked, _
                                        Me.txtWBSName1.Text, _
                                        Me.txtWBSName2.Text, _
                                        Me.txtWBSName3.Text, _
                                        Me.chkWbsNameIgnoreCase.Checked, _
                                        Me.rbnWbsNameContainingAll.Checked, _
                                        Me.rbnWbsNameResultSelect.Checked)

                Me.mSearchCriteriaID = Me.mSearchCriteriaID + 1
                lSearch.ID = Me.mSearchCriteriaID
                Me.mSearchCriteria.Add(lSearch)
                Dim lItem As System.Windows.Forms.ListViewItem
                lItem = Me.lvwSearchCriteria.Items.Add(lSearch.ToString)
                lItem.Tag = lSearch
                Me.LoadListItemWithSearchCriteria(lItem)


        End Select

        ' Runs after every case, including a class tab with nothing checked, so the button states
        ' match the current list and selection.
        Me.RefreshEnabled()

    End Sub
    ''' <summary>
    ''' Rebuilds lvwSearchCriteria from mSearchCriteria in collection order. Because the move
    ''' buttons reorder rows only, a rebuild shows the order in which criteria were added. Objects
    ''' of any type not tested below get no row.
    ''' </summary>
    Private Sub LoadSearchCriteria()

        ' Clearing first stops each criterion from appearing twice when this method is called
        ' again.
        Me.lvwSearchCriteria.Items.Clear()
        Dim lCount As Integer = 1

        For Each lSavedSearch As Object In Me.mSearchCriteria

            ' Each branch casts to its concrete type, adds a row with the ToString text, sets the
            ' Tag, and then fills the columns. The Tag must be set before that last call, because
            ' it decides which loader runs.
            If TypeOf lSavedSearch Is cSearchActNumberCriteria Then
                Dim lCriteria As cSearchActNumberCriteria = CType(lSavedSearch, cSearchActNumberCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchActNameCriteria Then
                Dim lCriteria As cSearchActNameCriteria = CType(lSavedSearch, cSearchActNameCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchActClassCriteria Then
                Dim lCriteria As cSearchActClassCriteria = CType(lSavedSearch, cSearchActClassCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchActIdCriteria Then
                Dim lCriteria As cSearchActIdCriteria = CType(lSavedSearch, cSearchActIdCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchActCodeCriteria Then
                Dim lCriteria As cSearchActCodeCriteria = CType(lSavedSearch, cSearchActCodeCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchBandNameCriteria Then
                Dim lCriteria As cSearchBandNameCriteria = CType(lSavedSearch, cSearchBandNameCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchResourceNameCriteria Then
                Dim lCriteria As cSearchResourceNameCriteria = CType(lSavedSearch, cSearchResourceNameCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)
            ElseIf TypeOf lSavedSearch Is cSearchWbsNameCriteria Then
                Dim lCriteria As cSearchWbsNameCriteria = CType(lSavedSearch, cSearchWbsNameCriteria)
                Dim lItem As System.Windows.Forms.ListViewItem = Me.lvwSearchCriteria.Items.Add(lCriteria.ToString)
                lItem.Tag = lCriteria
                Me.LoadListItemWithSearchCriteria(lItem)

            End If
            lCount = lCount + 1

        Next lSavedSearch

        ' Forces a repaint once all rows have been added.
        Me.lvwSearchCriteria.Refresh()

    End Sub
    ''' <summary>
    ''' Picks the loader from the row's Tag type. A Nothing row matches the empty first branch and
    ''' does nothing, a Nothing Tag exits, and an unrecognised Tag type adds no columns. Each loader
    ''' appends subitems, so calling this twice on the same row would add its columns twice.
    ''' </summary>
    Public Sub LoadListItemWithSearchCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)

        If pListItem Is Nothing Then
        ElseIf pListItem.Tag Is Nothing Then
            Exit Sub
        ElseIf TypeOf pListItem.Tag Is cSearchActNumberCriteria Then
            Me.LoadSearchActivityNumberCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchActNameCriteria Then
            Me.LoadSearchActivityNameCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchActClassCriteria Then
            Me.LoadSearchActivityClassCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchActIdCriteria Then
            Me.LoadSearchActivityIdCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchActCodeCriteria Then
            Me.LoadSearchActivityCodeCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchBandNameCriteria Then
            Me.LoadSearchBandNameCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchResourceNameCriteria Then
            Me.LoadSearchResourceNameCriteria(pListItem)
        ElseIf TypeOf pListItem.Tag Is cSearchWbsNameCriteria Then
            Me.LoadSearchWbsNameCriteria(pListItem)

        End If

    End Sub
    ''' <summary>
    ''' Number layout: source, containing number, start number, end number, two "N/A" columns, then
    ''' Select/DeSelect.
    ''' </summary>
    Private Sub LoadSearchActivityNumberCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)

        Dim lSearch As cSearchActNumberCriteria
        lSearch = CType(pListItem.Tag, cSearchActNumberCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            ' Only AllProjectActivities shows "All Act"; every other source value shows "Cur Sel".
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchNumberContaining)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchStartNumber)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchEndNumber)
            pListItem.SubItems.Add(lSubitem)
            ' These two "N/A" columns fill the ignore-case and method slots that number searches
            ' do not use, so Select/DeSelect lines up with the other criterion types.
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)
            ' The final column shows whether matching activities are selected or deselected.
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)
        End With
        lSearch = Nothing
    End Sub
    ''' <summary>
    ''' Name layout: source, the three names, ignore-case Yes/No, AND/OR, then Select/DeSelect. This
    ''' is the full seven-column pattern with no padding.
    ''' </summary>
    Private Sub LoadSearchActivityNameCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)
        Dim lSearch As cSearchActNameCriteria
        lSearch = CType(pListItem.Tag, cSearchActNameCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName1)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName2)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName3)
            pListItem.SubItems.Add(lSubitem)
            If .SearchIgnoreCase Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Yes")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "No")
            End If
            pListItem.SubItems.Add(lSubitem)
            ' SearchMethodAND true shows "AND" and false shows "OR", following the ContainingAll
            ' radio read when the criterion was added.
            If .SearchMethodAND Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "AND")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "OR")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With

        lSearch = Nothing


    End Sub
    ''' <summary>
    ''' Class layout: source, exactly five class columns, then Select/DeSelect.
    ''' </summary>
    Private Sub LoadSearchActivityClassCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)

        Dim lSearch As cSearchActClassCriteria
        lSearch = CType(pListItem.Tag, cSearchActClassCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            ' This loader compares the source with 0 instead of the enum member; 0 shows "All Act"
            ' and any other value shows "Cur Sel".
            If .SourceActivitiesToSearch = 0 Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            Dim lClassName As String
            Dim lSubItemCount As Integer = 0
            ' Shows at most five classes but counts them all; each element is read as a String.
            For Each lClassName In .SearchClasses
                If lSubItemCount < 5 Then
                    lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, lClassName)
                    pListItem.SubItems.Add(lSubitem)
                End If
                lSubItemCount = lSubItemCount + 1
            Next lClassName
            ' Pads up to five class columns. With 3 classes the count is 3, so i runs from 4 to 5
            ' and adds two "N/A" columns, giving five. With 7 classes the first five are shown,
            ' the count is 7, and the loop from 8 To 5 runs zero times.
            For i As Integer = lSubItemCount + 1 To 5
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
                pListItem.SubItems.Add(lSubitem)
            Next i
            ' Select/DeSelect always ends up in the seventh subitem because the class columns are
            ' fixed at five.
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With
        lSearch = Nothing
    End Sub
    ''' <summary>
    ''' ID layout: source, containing text, two "N/A" columns, ignore-case Yes/No, "N/A" for the
    ''' method, then Select/DeSelect.
    ''' </summary>
    Private Sub LoadSearchActivityIdCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)


        Dim lSearch As cSearchActIdCriteria
        lSearch = CType(pListItem.Tag, cSearchActIdCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchActivityIdContaining)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)

            ' Ignore-case sits in the fifth subitem, the same column as in the name layouts, which
            ' is why two "N/A" columns come before it.
            If .SearchIgnoreCase Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Yes")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "No")
            End If
            pListItem.SubItems.Add(lSubitem)
            ' ID searches have no AND/OR choice, so the method column is "N/A".
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With
        lSearch = Nothing

    End Sub
    ''' <summary>
    ''' Code layout: source, three code names, "N/A" for ignore-case, the method label, then
    ''' Select/DeSelect. The object used is the one from the Tag.
    ''' </summary>
    Private Sub LoadSearchActivityCodeCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)
        Dim lSearch As cSearchActCodeCriteria
        lSearch = New cSearchActCodeCriteria
        lSearch = CType(pListItem.Tag, cSearchActCodeCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        Dim lCode1, lCode2, lCode3 As String

        With lSearch
            ' Source is compared with 0 here too; 0 shows "All Act" and anything else shows "Cur
            ' Sel".
            If .SourceActivitiesToSearch = 0 Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            ' A missing code is shown as an empty string, not "N/A", so an unused code slot looks
            ' blank in the list.
            If Not (.SearchCode1 Is Nothing) Then
                lCode1 = .SearchCode1.NameValue
            Else : lCode1 = ""
            End If

            If Not .SearchCode2 Is Nothing Then
                lCode2 = .SearchCode2.NameValue
            Else : lCode2 = ""
            End If

            If Not .SearchCode3 Is Nothing Then
                lCode3 = .SearchCode3.NameValue
            Else : lCode3 = ""
            End If

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, lCode1)
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, lCode2)
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, lCode3)
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "N/A")
            pListItem.SubItems.Add(lSubitem)
            ' InSequence shows "InSeq" and ContainingAll shows "All". Any other value, including
            ' ContainingAny, shows "Any".
            If .SearchMethod = DalreliaSearch.eSearchMethod.InSequence Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "InSeq")
            ElseIf .SearchMethod = DalreliaSearch.eSearchMethod.ContainingAll Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Any")
            End If
            pListItem.SubItems.Add(lSubitem)

            ' Like every loader, this ends with the result action so the last column means the
            ' same for every row.
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With
        lSearch = Nothing


    End Sub
    ''' <summary>
    ''' Band-name layout matches the activity-name layout: source, three names, Yes/No, AND/OR,
    ''' Select/DeSelect.
    ''' </summary>
    Private Sub LoadSearchBandNameCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)

        Dim lSearch As cSearchBandNameCriteria
        lSearch = CType(pListItem.Tag, cSearchBandNameCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            ' Only AllProjectActivities shows "All Act"; any other source shows "Cur Sel".
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName1)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName2)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName3)
            pListItem.SubItems.Add(lSubitem)
            If .SearchIgnoreCase Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Yes")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "No")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .SearchMethodAND Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "AND")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "OR")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With

        lSearch = Nothing

    End Sub
    ''' <summary>
    ''' Resource-name layout is the same seven columns as the activity-name and band-name loaders.
    ''' </summary>
    Private Sub LoadSearchResourceNameCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)
        Dim lSearch As cSearchResourceNameCriteria
        lSearch = CType(pListItem.Tag, cSearchResourceNameCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName1)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName2)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .SearchName3)
            pListItem.SubItems.Add(lSubitem)
            If .SearchIgnoreCase Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Yes")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "No")
            End If
            pListItem.SubItems.Add(lSubitem)
            ' The AND/OR label follows SearchMethodAND, which came from the ContainingAll radio
            ' when the criterion was added.
            If .SearchMethodAND Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "AND")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "OR")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With

        lSearch = Nothing

    End Sub
    ''' <summary>
    ''' WBS-name layout is the same seven columns, reading the names through WBSName1 to WBSName3.
    ''' </summary>
    Private Sub LoadSearchWbsNameCriteria(ByVal pListItem As System.Windows.Forms.ListViewItem)

        Dim lSearch As cSearchWbsNameCriteria
        lSearch = CType(pListItem.Tag, cSearchWbsNameCriteria)
        Dim lSubitem As System.Windows.Forms.ListViewItem.ListViewSubItem

        With lSearch
            ' Source is compared with 0 here; 0 shows "All Act" and anything else shows "Cur Sel".
            If .SourceActivitiesToSearch = 0 Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "All Act")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Cur Sel")
            End If
            pListItem.SubItems.Add(lSubitem)

            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .WBSName1)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .WBSName2)
            pListItem.SubItems.Add(lSubitem)
            lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, .WBSName3)
            pListItem.SubItems.Add(lSubitem)
            If .SearchIgnoreCase Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Yes")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "No")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .SearchMethodAND Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "AND")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "OR")
            End If
            pListItem.SubItems.Add(lSubitem)
            If .OutputSelectActivities Then
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "Select")
            Else
                lSubitem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "DeSelect")
            End If
            pListItem.SubItems.Add(lSubitem)

        End With

        lSearch = Nothing


    End Sub

    ''' <summary>
    ''' Moves the first selected row up one place. Only the list changes; mSearchCriteria keeps its
    ''' order. The top row, at index 0, is left where it is.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        If lvwSearchCriteria.SelectedItems.Count > 0 Then
            Dim lItem As System.Windows.Forms.ListViewItem = lvwSearchCriteria.SelectedItems(0)
            If Not lItem Is Nothing Then
                ' The index is captured before removal because Remove changes it. For example, a
                ' row at index 2 is removed and reinserted at 1, so it swaps with the row above.
                Dim lIndex As Integer = lItem.Index
                If lIndex > 0 Then
                    Me.lvwSearchCriteria.Items.Remove(lItem)
                    Me.lvwSearchCriteria.Items.Insert(lIndex - 1, lItem)
                    Me.lvwSearchCriteria.Refresh()
                    ' The row is reselected after the reinsert so repeated clicks keep moving the
                    ' same criterion.
                    lItem.Selected = True
                End If
            End If
        End If
        Me.RefreshEnabled()
    End Sub

    ''' <summary>
    ''' Moves the first selected row down one place; the last row is left where it is.
    ''' mSearchCriteria order does not change.
    ''' </summary>
    Private Sub btnMoveDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDn.Click
        If lvwSearchCriteria.SelectedItems.Count > 0 Then
            Dim lItem As System.Windows.Forms.ListViewItem = lvwSearchCriteria.SelectedItems(0)
            If Not lItem Is Nothing Then
                Dim lIndex As Integer = lItem.Index
                ' With 4 rows, index 3 fails the test and does not move. A row at index 1 is
                ' removed, which shifts the row below it up to 1; inserting at 2 then places it
                ' just after that row.
                If lIndex < lvwSearchCriteria.Items.Count - 1 Then
                    Me.lvwSearchCriteria.Items.Remove(lItem)
                    Me.lvwSearchCriteria.Items.Insert(lIndex + 1, lItem)
                    Me.lvwSearchCriteria.Refresh()
                    lItem.Selected = True
                End If
            End If
        End If
        Me.RefreshEnabled()

    End Sub

    ''' <summary>
    ''' Restores the number tab's defaults: "All" source, "Select" result, and empty number, start
    ''' and end boxes.
    ''' </summary>
    Private Sub btnResetActivityNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetActNumber.Click
        Me.rbnActivityNumberSearchSourceAll.Checked = True
        Me.rbnActivityNumberResultSelect.Checked = True
        Me.txtActivityNumber.Text = ""
        Me.txtActivityNumberStartRange.Text = ""
        Me.txtActivityNumberEndRange.Text = ""

    End Sub

    ''' <summary>
    ''' Restores the name tab's defaults. Ignore-case goes back to checked and ContainingAll goes
    ''' back to selected, which shows later as "AND".
    ''' </summary>
    Private Sub btnResetActName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetActName.Click
        Me.rbnActivityNameSearchSourceAll.Checked = True
        Me.rbnActivityNameResultSelect.Checked = True
        Me.txtActivityName1.Text = ""
        Me.txtActivityName2.Text = ""
        Me.txtActivityName3.Text = ""
        Me.chkActivityNameIgnoreCase.Checked = True
        Me.rbnActivityNameContainingAll.Checked = True

    End Sub

    ''' <summary>
    ''' Restores "All" source and "Select" result, then unchecks every class. With nothing checked,
    ''' the Add button creates no class criterion until a class is checked again.
    ''' </summary>
    Private Sub btnResetActClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetActClass.Click
        Me.rbnActivityClassSearchSourceAll.Checked = True
        Me.rbnActivityClassResultSelect.Checked = True
        If Me.lvwClasses.Items.Count > 0 Then
            For Each lItem As System.Windows.Forms.ListViewItem In Me.lvwClasses.Items
                lItem.Checked = False
            Next lItem
        End If

    End Sub

End Class
