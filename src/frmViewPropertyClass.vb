''' <summary>
''' Dialog that lets the user choose which property classes have their activities displayed, by
''' ticking entries in a checked list filled from the project's property list. Each tick writes
''' straight to that property's DisplayActivities flag, and the hide checkbox writes straight to the
''' project, so the Save button only closes the form. The bFormLoaded flag makes the ItemCheck
''' handler ignore events until Load finishes and while the select-all and clear-all buttons rebuild
''' the list.
''' </summary>
Public Class frmViewPropertyClass
    Private bFormLoaded As Boolean = False
    Private mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        clbProperties.Items.Clear()
        clbProperties.SelectionMode = SelectionMode.One
        clbProperties.CheckOnClick = True
        For Each lProp As cProperties In mProject.PropertiesCollection.PropertiesList
            clbProperties.Items.Add(lProp, lProp.DisplayActivities)
        Next
        chkHideTasksForClassesNotSelected.Checked = mProject.HideTasksForClassesNotSelected

    End Sub

    Private Sub clbProperties_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbProperties.ItemCheck
        ' Any ItemCheck raised while the list is being filled is ignored here.
        If bFormLoaded = False Then Return
        Dim lProp As cProperties
        Dim lBox As CheckedListBox = CType(sender, CheckedListBox)
        ' The item comes from SelectedItem rather than e.Index; with CheckOnClick and single
        ' selection, a click selects the item it toggles.
        lProp = CType(lBox.SelectedItem, cProperties)
        ' NewValue is the state the item is about to take, since ItemCheck fires before the check
        ' state changes.
        If e.NewValue = CheckState.Checked Then
            lProp.DisplayActivities = True
        Else
            lProp.DisplayActivities = False
        End If

    End Sub
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmViewPropertyClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over the main form, e.g. a main form at Top 100 with Height 600 and a
        ' dialog of Height 200 gives 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
        bFormLoaded = True
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Close()
    End Sub

    Private Sub chkHideTasksForClassesNotSelected_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHideTasksForClassesNotSelected.CheckedChanged
        Dim cb As CheckBox
        cb = CType(sender, CheckBox)
        mProject.HideTasksForClassesNotSelected = cb.Checked
    End Sub

    Private Sub tsbSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles tsbSelectAll.Click
        clbProperties.Items.Clear()
        clbProperties.SelectionMode = SelectionMode.One
        clbProperties.CheckOnClick = True
        Dim lProp As cProperties
        ' The handler is muted during the rebuild, so each property's flag is set directly in the
        ' loop instead.
        bFormLoaded = False
        For Each lProp In mProject.PropertiesCollection.PropertiesList
            lProp.DisplayActivities = True
            clbProperties.Items.Add(lProp, True)
        Next
        bFormLoaded = True
        Me.Refresh()
    End Sub

    Private Sub tsbClearAll_Click(sender As System.Object, e As System.EventArgs) Handles tsbClearAll.Click
        clbProperties.Items.Clear()
        clbProperties.SelectionMode = SelectionMode.One
        clbProperties.CheckOnClick = True
        Dim lProp As cProperties
        bFormLoaded = False
        For Each lProp In mProject.PropertiesCollection.PropertiesList
            ' Clears every flag in the same way that select-all sets them.
            lProp.DisplayActivities = False
            clbProperties.Items.Add(lProp, False)
        Next
        bFormLoaded = True
        Me.Refresh()
    End Sub
End Class
