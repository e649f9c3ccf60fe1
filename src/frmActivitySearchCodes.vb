' Lets the user view, create and delete the activity search codes of a project, working on the
' colActivityCodes collection handed to the constructor. LoadActivityCodes rebuilds the list view
' from that collection when the form loads and after each create, while deletes remove from both
' the collection and the list in place. Column clicks reorder only the displayed rows, and the
' Close button writes each row's position back into its code's DisplayIndex. Window size is held
' above a minimum captured at construction, and dialog settings are loaded on Load and saved on
' FormClosing.
Option Explicit On

Public Class frmActivitySearchCodes

    Private mProject As cDalreliaProject
    Private mActivityCodes As colActivityCodes
    Private bTextHasChanged As Boolean
    Private mMinWidth As Integer
    Private mMinHeight As Integer

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pActivityCodes As colActivityCodes)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' On a Nothing collection the constructor returns after the message, so the fields and the
        ' text and button setup below are skipped.
        If pActivityCodes Is Nothing Then
            MsgBox("Invalid Activity Codes Collection", MsgBoxStyle.Critical)
            Exit Sub
        End If
        mProject = pProject
        mActivityCodes = pActivityCodes


        txtName.Text = ""
        txtValue.Text = ""
        txtDescription.Text = ""

        btnCreate.Enabled = False
        btnDelete.Enabled = False

        ' The minimum width is whatever width the form has here, right after InitializeComponent;
        ' the minimum height is a fixed 250.
        mMinWidth = Me.Width
        mMinHeight = 250


    End Sub

    ''' <summary>
    ''' Applies the same minimum-size clamp as the Resize handler.
    ''' </summary>
    Private Sub frmActivityCodes_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Me.Width < mMinWidth Then
            Me.Width = mMinWidth
        End If
        If Me.Height < mMinHeight Then
            Me.Height = mMinHeight
        End If
    End Sub
    Private Sub frmActivityCodes_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the list view ending 5 pixels above the create group box as the form is resized.
        Me.lvwActivityCodes.Height = Me.gbxCreateActivityCode.Top - 5
        If Me.Width < mMinWidth Then
            Me.Width = mMinWidth
        End If
        If Me.Height < mMinHeight Then
            Me.Height = mMinHeight
        End If
    End Sub

    Private Sub btnCreate_Click(sender As System.Object, e As System.EventArgs) Handles btnCreate.Click
        ' Only the name is required; value and description may be blank.
        If txtName.Text = "" Then
            MsgBox("Cannot Create Activity Code with a Blank Name", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim pCode As New cActivitySearchCode(mProject, txtName.Text, txtValue.Text, txtDescription.Text)

        ' The collection is then reloaded in full rather than one row being appended, so every
        ' code's DisplayIndex is renumbered.
        pCode = mActivityCodes.Add(pCode, True)

        'Reload all the codes
        LoadActivityCodes()
        ' Create stays disabled until one of the three text boxes changes again.
        btnCreate.Enabled = False

    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Dim pAnswer As DialogResult
        Dim bDoAll As Boolean = False
        Dim iFirstIndex As Integer

        'Check the Number of ActivityCodes are still visible
        If lvwActivityCodes.Items.Count = 0 Then
            MsgBox("No ActivityCodes to Delete!" & vbCrLf, MsgBoxStyle.Information)
            Exit Sub
        End If

        'Check that a Code is Selected

        If lvwActivityCodes.SelectedItems.Count = 0 Then
            Exit Sub
        ElseIf lvwActivityCodes.SelectedItems.Count > 1 Then
            ' With several rows selected, one confirmation covers them all; with one row, the loop
            ' below asks per item instead.
            pAnswer = MsgBox("Delete the " & lvwActivityCodes.SelectedItems.Count & " Selected ActivityCodes?", _
                vbQuestion + vbOKCancel)
            If pAnswer = vbOK Then bDoAll = True
            If pAnswer <> vbOK Then Exit Sub
        End If

        For Each pLVI As ListViewItem In lvwActivityCodes.SelectedItems
            'Attempt to get the Activity Code for this item
            Dim pCode As cActivitySearchCode
            ' Rows whose Tag holds no code are skipped.
            pCode = pLVI.Tag
            If Not pCode Is Nothing Then
                If bDoAll Then
                    pAnswer = vbOK
                Else
                    pAnswer = MsgBox("Delete " & pCode.Name & " ActivityCode " & vbCrLf & _
                        "       " & pCode.ToString & "?" & vbCrLf, _
                        vbQuestion + vbOKCancel)
                    ' Cancel on a per-item prompt stops the loop; codes already removed stay
                    ' removed.
                    If pAnswer = vbCancel Then Exit For
                End If

                If pAnswer = vbOK Then
                    mActivityCodes.Remove(pCode)

                    'Remove the Listview Item and Select the next listview item
                    iFirstIndex = pLVI.Index
                    lvwActivityCodes.Items.Remove(pLVI)

                    ' After removal the old index points at the following row; if the removed row
                    ' was last it is clamped, e.g. deleting index 4 of 5 rows leaves 4 rows and
                    ' selects index 3. An emptied list gives -1 and nothing is selected.
                    If iFirstIndex >= lvwActivityCodes.Items.Count Then
                        iFirstIndex = lvwActivityCodes.Items.Count - 1
                    End If
                    If iFirstIndex >= 0 Then
                        pLVI = lvwActivityCodes.Items.Item(iFirstIndex)
                        pLVI.Selected = True
                        lvwActivityCodes.Focus()
                    End If
                    lvwActivityCodes.Refresh()
                End If
            End If
        Next
    End Sub
 
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmActivityCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres the dialog over ofMain.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        Me.Text = "P:" & mProject.ID.ToString & "-Activity Search Codes"
        ' Runs after the centring, so any position it applies takes precedence.
        LoadDialogSettingsFromFile(Me, True, False, True)
        ' The pushpin image mirrors the TopMost state, matching the toggle in btnTopmost_Click.
        If Me.TopMost Then btnTopmost.Image = My.Resources.PushpinHS2 Else btnTopmost.Image = My.Resources.PushpinHS1
        lvwActivityCodes.View = View.Details
        lvwActivityCodes.FullRowSelect = True
        LoadActivityCodes()
    End Sub

    Private Sub LoadActivityCodes()
        Dim pCode As cActivitySearchCode
        Dim pLVI As ListViewItem
        Dim cols As System.Windows.Forms.ListView.ColumnHeaderCollection

        ' Columns and rows are both rebuilt from scratch on each call; BeginUpdate holds
        ' repainting until EndUpdate.
        lvwActivityCodes.BeginUpdate()
        lvwActivityCodes.Items.Clear()
        lvwActivityCodes.Columns.Clear()

        '***
        '*** FORMAT COLUMNS
        '***
        cols = lvwActivityCodes.Columns
        With cols
            ' cColHeader columns carry the ascending flag that ColumnClick toggles.
            .Add(New cColHeader("ID", 40, HorizontalAlignment.Left, True))
            .Add(New cColHeader("Name:Value", 220, HorizontalAlignment.Left, True))
            .Add(New cColHeader("Description", 300, HorizontalAlignment.Left, True))
        End With
        cols = Nothing

        '***
        '*** LOAD LISTVIEW ROWS FROM ActivityCode COLLECTION
        '***
        For Each pCode In mActivityCodes.ActivityCodeList
            'Create the Listview items
            pLVI = New ListViewItem(New String() {pCode.ID, pCode.NameValue, pCode.Description})
            pLVI.Tag = pCode
            lvwActivityCodes.Items.Add(pLVI)
            ' DisplayIndex is the 1-based row position, e.g. the third row gets 3.
            pCode.DisplayIndex = pLVI.Index + 1
        Next pCode

        lvwActivityCodes.EndUpdate()
        lvwActivityCodes.Refresh()
    End Sub

    Private Sub txtName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtName.TextChanged, _
        txtValue.TextChanged, txtDescription.TextChanged
        ' Any edit, even one that clears a box, enables Create; btnCreate_Click does the
        ' blank-name check.
        bTextHasChanged = True
        btnCreate.Enabled = True
    End Sub

    Private Sub ColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwActivityCodes.ColumnClick
        Dim i As Integer
        Dim pCH As cColHeader

        pCH = lvwActivityCodes.Columns(e.Column)
        ' Each click on a column flips that column's own sort direction.
        pCH.ascending = Not (pCH.ascending)

        If pCH.ascending Then
            ' The direction is also stored on the project's ActivityCodes, reached through
            ' mProject rather than mActivityCodes.
            mProject.ActivityCodes.CodeSortOrder = SortOrder.Ascending
        Else
            mProject.ActivityCodes.CodeSortOrder = SortOrder.Descending
        End If
        Dim pLVI As ListViewItem
        Dim shownItems As Integer = lvwActivityCodes.Items.Count
        lvwActivityCodes.BeginUpdate()
        ' Rows are wrapped with the clicked column index, sorted with the direction-aware
        ' comparer, then the list is cleared and refilled in sorted order. The code collection
        ' itself is not reordered here.
        Dim sortWrappers As System.Collections.ArrayList = New System.Collections.ArrayList()
        For i = 0 To shownItems - 1
            sortWrappers.Add(New cSortWrapper(lvwActivityCodes.Items(i), e.Column))
        Next
        sortWrappers.Sort(0, sortWrappers.Count, New cSortWrapper.cSortComparer(pCH.ascending))
        lvwActivityCodes.Items.Clear()

        For i = 0 To shownItems - 1
            pLVI = lvwActivityCodes.Items.Add((CType(sortWrappers(i), cSortWrapper)).sortItem)
        Next i

        lvwActivityCodes.EndUpdate()
        lvwActivityCodes.Refresh()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        'Re-assigned the Display Orders for all codes
        Dim pLVI As ListViewItem
        Dim pCode As cActivitySearchCode

        ' Stores the current on-screen order as each code's 1-based DisplayIndex; closing the
        ' window another way does not run this loop.
        For Each pLVI In lvwActivityCodes.Items
            pCode = pLVI.Tag
            pCode.DisplayIndex = pLVI.Index + 1
        Next pLVI

        Me.Close()
    End Sub

    Private Sub lvwActivityCodes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvwActivityCodes.SelectedIndexChanged
        ' Delete is enabled only while at least one row is selected.
        If lvwActivityCodes.SelectedItems.Count > 0 Then btnDelete.Enabled = True Else btnDelete.Enabled = False
    End Sub

    Private Sub btnTopmost_Click(sender As System.Object, e As System.EventArgs) Handles btnTopmost.Click
        If Me.TopMost Then
            Me.TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2

        End If
    End Sub

End Class
