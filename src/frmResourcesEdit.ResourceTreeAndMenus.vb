Partial Public Class frmResourcesEdit
    Inherits System.Windows.Forms.Form

#Region "Constructors"

    ''' <summary>
    ''' Opened for the selected activity: checked resources in the tree are assigned to it.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        InitializeComponent()
        ' InitializeComponent has to run first, because WireHandlers, called from
        ' InitializeResourceVariables, attaches handlers to controls that InitializeComponent
        ' creates.
        InitializeResourceVariables(pProject)
        ' Only mTask is set here, so SetFormTitle, ResourceIsAssigned, AssignResource and
        ' UnAssignResource all take their activity branch.
        mTask = pTask
        mCurrentDisplayMode = DalreliaGeneral.eResourceDisplayMode.AssignmentSetting
    End Sub

    ''' <summary>
    ''' Opened for the selected band: checked resources in the tree are assigned to the band.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        InitializeComponent()
        InitializeResourceVariables(pProject)
        ' Only mBand is set here, so the band branches are taken in SetFormTitle,
        ' ResourceIsAssigned, AssignResource and UnAssignResource.
        mBand = pBand
        mCurrentDisplayMode = DalreliaGeneral.eResourceDisplayMode.AssignmentSetting
    End Sub

    ''' <summary>
    ''' Opened with nothing selected on the chart; pMode says what the window is for.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pMode As DalreliaGeneral.eResourceDisplayMode)
        InitializeComponent()
        ' Neither mTask nor mBand is set here. Tree checks are therefore refused with a message in
        ' tvwResources_AfterCheck, and category nodes are never shown checked.
        InitializeResourceVariables(pProject)
        mCurrentDisplayMode = pMode
    End Sub

    Private Sub InitializeResourceVariables(ByVal pProject As cDalreliaProject)
        ' The resource list and the category list are cached from the project. Tree building,
        ' adding, deleting and file loading all work on these shared references.
        mProject = pProject
        mResources = pProject.Resources
        mResourceCategories = pProject.ResourceCategories
        ' The key is the node Name ("C" plus the category globalID). The entries survive each
        ' Nodes.Clear in DisplayResources, so open or closed categories stay that way across
        ' rebuilds.
        mNodeExpandedStates = New SortedList(Of String, Boolean)
        mNodeExpandedStateList = New List(Of Boolean)
        ' Every change handler that tests "Not bFormLoaded Or bFormUpdating" ignores events until
        ' frmResourcesEdit_Load has finished filling the controls.
        bFormLoaded = False
        bFormUpdating = False
        bFirstResource = True
        ' Each constructor runs this exactly once. Wiring a second time would make every listed
        ' handler run twice per event.
        WireHandlers()
    End Sub

    ''' <summary>
    ''' The handlers of the assignment quantity, resource detail and display option controls carry
    ''' no Handles clause; they are joined to their controls here.
    ''' </summary>
    Private Sub WireHandlers()
        ' Some handler names differ from their controls. nudAssignQuantity_ValueChanged serves
        ' nudDurationAssignQuantity, txtTaskAccountNumber_Validated serves txtAccountNumber, and
        ' the txtQuantityUnits handlers serve txtDurationQuantityUnits.
        AddHandler nudDurationAssignQuantity.ValueChanged, AddressOf nudAssignQuantity_ValueChanged
        AddHandler txtFixedAmtPerDay.KeyPress, AddressOf txtFixedAmtPerDay_KeyPress
        AddHandler txtFixedAmtPerDay.Validated, AddressOf txtFixedAmtPerDay_Validated
        AddHandler txtFixedAmtPerDay.Validating, AddressOf txtFixedAmtPerDay_Validating
        AddHandler txtAccountNumber.Validated, AddressOf txtTaskAccountNumber_Validated
        AddHandler txtAccountNumber.KeyPress, AddressOf txtAccountNumber_KeyPress
        AddHandler txtInfoResourceEmail.Validated, AddressOf txtInfoResourceEmail_Validated
        AddHandler txtInfoResourceEmail.KeyPress, AddressOf txtInfoResourceEmail_KeyPress
        AddHandler txtInfoResourceInitials.Validated, AddressOf txtInfoResourceInitials_Validated
        AddHandler txtInfoResourceInitials.KeyPress, AddressOf txtInfoResourceInitials_KeyPress
        AddHandler txtResourceCost.KeyPress, AddressOf txtResourceCost_KeyPress
        AddHandler txtResourceCost.Validated, AddressOf txtResourceCost_Validated
        AddHandler txtResourceCost.Validating, AddressOf txtResourceCost_Validating
        AddHandler txtDurationQuantityUnits.KeyPress, AddressOf txtQuantityUnits_KeyPress
        AddHandler txtDurationQuantityUnits.Validated, AddressOf txtQuantityUnits_Validated
        AddHandler rbnGraphSummaryNone.CheckedChanged, AddressOf rbnGraphSummaryNone_CheckedChanged
        AddHandler rbnGraph.CheckedChanged, AddressOf rbnGraph_CheckedChanged
        AddHandler rbnSummary.CheckedChanged, AddressOf rbnSummary_CheckedChanged
        AddHandler chkShowNames.CheckedChanged, AddressOf chkShowNames_CheckedChanged
        AddHandler btnShowResourceTable.Click, AddressOf btnShowResourceTable_Click
        AddHandler cboInfoResourceType.SelectedIndexChanged, AddressOf cboInfoResourceType_SelectedIndexChanged
        AddHandler cboInfoResourceAutoContactType.SelectedIndexChanged, AddressOf cboInfoResourceAutoContactType_SelectedIndexChanged
        AddHandler rbnNextAssignmentFixedWorkAmount.Click, AddressOf rbnNextAssignmentFixedWorkAmount_Click
        AddHandler rbnNextAssignmentDurationWorkAmount.Click, AddressOf rbnNextAssignmentDurationWorkAmount_Click
        AddHandler rbnWorkAmountPerDayHours.Click, AddressOf rbnWorkAmountPerDayHours_Click
        AddHandler rbnWorkAmountPerDayMinutes.Click, AddressOf rbnWorkAmountPerDayMinutes_Click
        AddHandler txtFixedAssignmentTotalWork.Validated, AddressOf txtFixedAssignmentTotalWork_Validated
        AddHandler cboFixedAssignmentTotalWorkUnits.SelectedIndexChanged, AddressOf cboFixedAssignmentTotalWorkUnits_SelectedIndexChanged
        AddHandler mnuPushPin.Click, AddressOf mnuPushPin_Click
    End Sub

#End Region

#Region "Load and Close"

    Private Sub frmResourcesEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' bFormUpdating is held True through the whole load. The CheckedChanged and
        ' SelectedIndexChanged events raised by the assignments below then return early instead of
        ' writing back into the project.
        bFormLoaded = False
        bFormUpdating = True

        If ofMain IsNot Nothing Then
            ' This centres the window over ofMain. For example, with ofMain.Top 100 and Height 800
            ' and this form 400 high, Top = 100 + 400 - 200 = 300.
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        SetFormTitle()

        ' Settings for the next assignment come from the saved resource defaults.
        With SettingsResource.Default
            ' The work type decides which input pair can be edited. Fixed work uses the total-work
            ' box and its units combo; work from duration uses the quantity spinner and its units
            ' box. AssignResource reads the same radio button.
            If .ResourceAssignmentDefaultWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed Then
                rbnNextAssignmentFixedWorkAmount.Checked = True
                txtFixedAssignmentTotalWork.Enabled = True
                cboFixedAssignmentTotalWorkUnits.Enabled = True
                nudDurationAssignQuantity.Enabled = False
                txtDurationQuantityUnits.Enabled = False
            Else
                rbnNextAssignmentDurationWorkAmount.Checked = True
                txtFixedAssignmentTotalWork.Enabled = False
                cboFixedAssignmentTotalWorkUnits.Enabled = False
                nudDurationAssignQuantity.Enabled = True
                txtDurationQuantityUnits.Enabled = True
            End If
            Dim lQty As Decimal = CDec(.ResourceDefaultDurationAssignmentQuantity)
            ' A stored quantity outside the spinner's Minimum..Maximum would make setting Value
            ' throw, and zero is also rejected. Both cases fall back to 1; a stored 2.5 inside the
            ' range is kept.
            If lQty < nudDurationAssignQuantity.Minimum Or lQty > nudDurationAssignQuantity.Maximum Or lQty = 0 Then lQty = 1
            nudDurationAssignQuantity.Value = lQty
            ' Tag is seeded with the loaded value, so it starts out equal to Value.
            nudDurationAssignQuantity.Tag = nudDurationAssignQuantity.Value
            txtDurationQuantityUnits.Text = .ResourceDefaultDurationAssignmentQuantityUnits
            txtFixedAssignmentTotalWork.Text = .ResourceDefaultFixedAssignmentWorkAmount.ToString
            ' A stored units index outside the combo's items would throw when assigned to
            ' SelectedIndex. In that case the combo keeps its designer selection.
            If .ResourceDefaultFixedAssignmentWorkUnits >= 0 And .ResourceDefaultFixedAssignmentWorkUnits < cboFixedAssignmentTotalWorkUnits.Items.Count Then
                cboFixedAssignmentTotalWorkUnits.SelectedIndex = .ResourceDefaultFixedAssignmentWorkUnits
            End If
        End With

        ' Order matters here. DisplayResources sets mSelectedNode from mSelectedResource, and
        ' DisplaySelectedResource then fills the tabs for that same resource.
        LoadDisplaySettings()
        DisplayResources()
        DisplaySelectedResource()

        ' Both flags are cleared only after every control is filled, so from here on user edits
        ' reach the project.
        bFormUpdating = False
        bFormLoaded = True
    End Sub

    Private Sub SetFormTitle()
        If mTask IsNot Nothing Then
            ' For example, project 3 with activity 12 named "Dig" gives the title "P:3-Resources -
            ' Activity:12-Dig".
            Me.Text = "P:" & mProject.ID.ToString & "-Resources - Activity:" & mTask.ID.ToString & "-" & mTask.Name
        ElseIf mBand IsNot Nothing Then
            Me.Text = "P:" & mProject.ID.ToString & "-Resources - Band:" & mBand.ID.ToString & "-" & mBand.Name
        Else
            Me.Text = "P:" & mProject.ID.ToString & "-Resources"
        End If
    End Sub

    ''' <summary>
    ''' The Display Settings tab shows the project's resource display flags.
    ''' </summary>
    Private Sub LoadDisplaySettings()
        With mProject
            ' The radio buttons allow only one choice, so the graph wins when both the graph and
            ' summary flags are set. The Display menu items below still mirror each flag
            ' separately.
            If .mDisplayResourceGraph Then
                rbnGraph.Checked = True
            ElseIf .mDisplayResourceSummary Then
                rbnSummary.Checked = True
            Else
                rbnGraphSummaryNone.Checked = True
            End If
            chkShowNames.Checked = .mDisplayResourceNames
            mnuDisplayNames.Checked = .mDisplayResourceNames
            mnuDisplayGraph.Checked = .mDisplayResourceGraph
            mnuDisplaySummary.Checked = .mDisplayResourceSummary
            If .mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Under Then
                rbnViewUnder.Checked = True
            Else
                rbnViewRight.Checked = True
            End If
            If .mDisplayResourcesByBand Then
                rbnByBand.Checked = True
            Else
                rbnByProject.Checked = True
            End If
            chkSummarySchDaily.Checked = .mDisplayResourceSummaryScheduledDaily
            chkSummarySchCum.Checked = .mDisplayResourceSummaryScheduledCumulative
            chkSummaryActDaily.Checked = .mDisplayResourceSummaryActualDaily
            chkSummaryActCum.Checked = .mDisplayResourceSummaryActualCumulative
        End With
    End Sub

    ''' <summary>
    ''' The Close button and File &gt; Close share this handler; FormClosing then stores the
    ''' defaults.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click, mnuFileClose.Click
        Me.Close()
    End Sub

    Private Sub frmResourcesEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pending edits in the text boxes are taken before the window goes.
        Me.ValidateChildren()
        ' These values become the next-assignment defaults that frmResourcesEdit_Load reads back
        ' the next time the window opens.
        SettingsResource.Default.ResourceDefaultDurationAssignmentQuantity = CSng(nudDurationAssignQuantity.Value)
        SettingsResource.Default.ResourceDefaultDurationAssignmentQuantityUnits = txtDurationQuantityUnits.Text
        Dim lWork As Single
        ' Text that does not parse as a Single leaves the stored fixed work amount unchanged.
        If Single.TryParse(txtFixedAssignmentTotalWork.Text, lWork) Then SettingsResource.Default.ResourceDefaultFixedAssignmentWorkAmount = lWork
        ' With no unit selected (index -1), the stored units default is kept.
        If cboFixedAssignmentTotalWorkUnits.SelectedIndex >= 0 Then SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits = cboFixedAssignmentTotalWorkUnits.SelectedIndex
        ' Without Save, the changed defaults would last only for this session.
        SettingsResource.Default.Save()
    End Sub

#End Region

#Region "Resource Tree"

    ''' <summary>
    ''' Rebuilds the tree: categories with their sub-categories and resources, then the resources
    ''' that belong to no category. A resource node is checked when the resource is assigned to the
    ''' activity or band the window edits; its label carries the assigned quantity. Expanded nodes
    ''' stay expanded and the selected resource stays selected.
    ''' </summary>
    Private Sub DisplayResources()
        ' The caller's flag is saved and restored rather than cleared. When Load calls this with
        ' bFormUpdating already True, it stays True for Load's remaining steps.
        Dim bWasUpdating As Boolean = bFormUpdating
        bFormUpdating = True

        ' This must run before Nodes.Clear because the states are read from the current nodes. On
        ' the first build the tree is empty, nothing is recorded, and CreateCategoryNode expands
        ' every category.
        SaveNodeExpandedStates(tvwResources.Nodes)

        ' BeginUpdate stops the tree redrawing for each node added during the rebuild; EndUpdate
        ' below draws once.
        tvwResources.BeginUpdate()
        tvwResources.Nodes.Clear()
        ' The field is cleared here and set again by CreateResourceNode when it meets the node of
        ' mSelectedResource. If that resource is gone, no node is selected.
        mSelectedNode = Nothing

        If Not mResourceCategories Is Nothing Then
            ' Each top-level category brings in its sub-categories and their resources through
            ' CreateCategoryNode's recursion.
            For Each lCategory As cResourceCategory In mResourceCategories.CategoryList
                tvwResources.Nodes.Add(CreateCategoryNode(lCategory))
            Next
        End If

        For Each lResource As cResource In mResources.ResourceList
            ' Resources that have a category were already placed under their category node. Only
            ' uncategorised ones are added at the top level, so no resource appears twice.
            If lResource.Category Is Nothing Then
                tvwResources.Nodes.Add(CreateResourceNode(lResource))
            End If
        Next

        ' The selection is set while bFormUpdating is True, so tvwResources_AfterSelect returns
        ' early and the detail tabs are not refilled.
        If mSelectedNode IsNot Nothing Then tvwResources.SelectedNode = mSelectedNode
        tvwResources.EndUpdate()

        bFormUpdating = bWasUpdating
    End Sub

    Private Function CreateCategoryNode(ByVal pCategory As cResourceCategory) As TreeNode
        Dim lNode As New TreeNode(pCategory.Name)
        lNode.Tag = pCategory
        ' The "C" prefix keeps category keys apart from resource keys ("R"). A category and a
        ' resource sharing globalID 7 become "C7" and "R7", so Nodes.Find and mNodeExpandedStates
        ' cannot mix them up.
        lNode.Name = "C" & pCategory.globalID
        ' DrawNode reads NodeFont, so setting it here is what draws categories in bold.
        lNode.NodeFont = New Font(tvwResources.Font, FontStyle.Bold)

        ' Sub-categories come first, then resources, and the recursion is as deep as the category
        ' nesting.
        For Each lSubCategory As cResourceCategory In pCategory.Categories.CategoryList
            lNode.Nodes.Add(CreateCategoryNode(lSubCategory))
        Next
        ' Only the category's direct resources count; sub-categories do not. An empty category
        ' starts False and is never shown checked. With 3 resources of which 2 are assigned, one
        ' unchecked node clears the flag.
        Dim bAllChecked As Boolean = pCategory.Resources.Count > 0
        For Each lResource As cResource In pCategory.Resources.ResourceList
            Dim lResourceNode As TreeNode = CreateResourceNode(lResource)
            lNode.Nodes.Add(lResourceNode)
            If Not lResourceNode.Checked Then bAllChecked = False
        Next
        ' With neither an activity nor a band being edited, no category is shown checked.
        lNode.Checked = bAllChecked And (mTask IsNot Nothing Or mBand IsNot Nothing)

        ' A recorded state is restored. A category never seen before, such as one just added,
        ' opens expanded so its new content is visible.
        If mNodeExpandedStates.ContainsKey(lNode.Name) Then
            If mNodeExpandedStates(lNode.Name) Then lNode.Expand()
        Else
            lNode.Expand()
        End If
        Return lNode
    End Function

    Private Function CreateResourceNode(ByVal pResource As cResource) As TreeNode
        Dim lNode As New TreeNode(pResource.Name)
        lNode.Tag = pResource
        ' The "R" prefix matches the naming scheme in CreateCategoryNode; Nodes.Find and selection
        ' lookups rely on these keys.
        lNode.Name = "R" & pResource.globalID
        lNode.ForeColor = pResource.FillColor
        ' The check mark reflects the current assignment to the edited activity or band and is
        ' recomputed on every rebuild.
        lNode.Checked = ResourceIsAssigned(pResource)
        Dim sQuantity As String = GetResourceQuantities(lNode, 0, pResource)
        ' When GetResourceQuantities returns non-empty text, the label becomes the name, a space
        ' and that text. An empty result leaves the bare name.
        If sQuantity <> "" Then lNode.Text = pResource.Name & " " & sQuantity
        If mSelectedResource IsNot Nothing Then
            ' The match is by globalID rather than by reference, and it is how DisplayResources
            ' finds the node to reselect.
            If mSelectedResource.globalID = pResource.globalID Then mSelectedNode = lNode
        End If
        Return lNode
    End Function

    ''' <summary>
    ''' A resource counts as assigned when the edited activity or band returns a non-Nothing
    ''' assignment for it. With neither set, the answer is always False.
    ''' </summary>
    Private Function ResourceIsAssigned(ByVal pResource As cResource) As Boolean
        If mTask IsNot Nothing Then
            Return mTask.ResourceAssignmentFor(pResource) IsNot Nothing
        ElseIf mBand IsNot Nothing Then
            Return mBand.ResourceAssignmentFor(pResource) IsNot Nothing
        End If
        Return False
    End Function

    Private Sub SaveNodeExpandedStates(ByVal pNodes As TreeNodeCollection)
        ' Only category nodes are recorded and descended into, since resource nodes have no
        ' children.
        For Each lNode As TreeNode In pNodes
            If TypeOf lNode.Tag Is cResourceCategory Then
                mNodeExpandedStates(lNode.Name) = lNode.IsExpanded
                SaveNodeExpandedStates(lNode.Nodes)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The tree draws its own labels (DrawMode OwnerDrawText): categories in bold, resources with a
    ''' bar of their fill colour under the name, the selected node highlighted.
    ''' </summary>
    Private Sub tvwResources_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles tvwResources.DrawNode
        ' An empty bounds rectangle gives nothing to draw, so the handler returns before painting.
        If e.Bounds.IsEmpty Then Exit Sub
        Dim lFont As Font = e.Node.NodeFont
        ' Resource nodes have no NodeFont of their own and are drawn in the tree's font.
        If lFont Is Nothing Then lFont = tvwResources.Font
        Dim lTextColor As Color = tvwResources.ForeColor
        ' State is a flag set, so the Selected bit is tested on its own.
        If (e.State And TreeNodeStates.Selected) <> 0 Then
            e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
            lTextColor = SystemColors.HighlightText
        End If
        ' NoPrefix makes an "&" in a name print as itself rather than underlining the next letter.
        TextRenderer.DrawText(e.Graphics, e.Node.Text, lFont, e.Bounds, lTextColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoPrefix)
        If TypeOf e.Node.Tag Is cResource Then
            Using lBrush As New SolidBrush(CType(e.Node.Tag, cResource).FillColor)
                ' The bar is 3 pixels high along the bottom of the label. With bounds at Y 20 and
                ' height 16 (Bottom 36), it covers y 33 to 36.
                e.Graphics.FillRectangle(lBrush, e.Bounds.X, e.Bounds.Bottom - 3, e.Bounds.Width, 3)
            End Using
        End If
    End Sub

    Private Sub tvwResources_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwResources.AfterSelect
        ' DisplayResources selects the node again while it rebuilds the tree.
        If bFormUpdating Then Exit Sub
        ' Selecting a category sets mSelectedResource to Nothing, which empties and disables the
        ' resource fields in DisplaySelectedResource.
        If e.Node Is Nothing Then Exit Sub
        If TypeOf e.Node.Tag Is cResource Then
            mSelectedResource = CType(e.Node.Tag, cResource)
        Else
            mSelectedResource = Nothing
        End If
        DisplaySelectedResource()
        ' The assignment display is refreshed only when a resource is selected.
        If mSelectedResource IsNot Nothing Then UpdateSelectedResourceAssignmentDisplay()
    End Sub

    ''' <summary>
    ''' Checking a resource assigns it to the activity or band the window edits, with the settings
    ''' for the next assignment; unchecking removes the assignment. A category passes its check to
    ''' every resource under it.
    ''' </summary>
    Private Sub tvwResources_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwResources.AfterCheck
        ' This ignores checks made during load and the programmatic changes made under
        ' bFormUpdating: the rebuild, the category cascade and the revert below.
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        ' Check changes made from code arrive with Action Unknown. Only mouse or keyboard checks
        ' go on to change assignments.
        If e.Action = TreeViewAction.Unknown Then Exit Sub

        If mTask Is Nothing And mBand Is Nothing Then
            ' The revert is done under bFormUpdating so that it does not enter this handler's
            ' assignment path again.
            bFormUpdating = True
            e.Node.Checked = False
            bFormUpdating = False
            MsgBox("Select an Activity or a Band on the chart to assign Resources", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The child check changes made in SetNodeAssignment raise AfterCheck too. With the flag
        ' set they return at once instead of assigning recursively a second time.
        bFormUpdating = True
        SetNodeAssignment(e.Node, e.Node.Checked)
        bFormUpdating = False

        ' After the assignments change, the project's resource totals are brought up to date. The
        ' tree is then rebuilt so check marks, quantity labels and derived category checks come
        ' from the new state rather than from the clicked nodes.
        mProject.Resources.UpdateAssignments()
        DisplayResources()
        DisplaySelectedResource()
        UpdateSelectedResourceAssignmentDisplay()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' The call recurses through categories. Checking a category that holds one resource plus a
    ''' sub-category with two resources assigns all three; unchecking it removes all three.
    ''' </summary>
    Private Sub SetNodeAssignment(ByVal pNode As TreeNode, ByVal pAssign As Boolean)
        If TypeOf pNode.Tag Is cResource Then
            If pAssign Then
                AssignResource(CType(pNode.Tag, cResource))
            Else
                UnAssignResource(CType(pNode.Tag, cResource))
            End If
        ElseIf TypeOf pNode.Tag Is cResourceCategory Then
            For Each lNode As TreeNode In pNode.Nodes
                ' This only keeps the visible check marks in step until the rebuild in
                ' tvwResources_AfterCheck replaces every node.
                lNode.Checked = pAssign
                SetNodeAssignment(lNode, pAssign)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one assignment of pResource to the edited activity (or band), recorded on both sides
    ''' as the imports do. A resource already assigned keeps its assignment.
    ''' </summary>
    Private Sub AssignResource(ByVal pResource As cResource)
        Dim lAssignment As cResourceAssignment
        Dim lWorkType As DalreliaGeneral.eWorkType
        ' These values are what a duration-based assignment receives: work amount 0 in hours.
        Dim lWorkAmount As Single = 0
        Dim lWorkUnits As DalreliaGeneral.eFixedWorkAmountUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours

        ' When a category is checked, resources that are already assigned are skipped. Their
        ' settings are kept and no second assignment is created.
        If ResourceIsAssigned(pResource) Then Exit Sub

        If rbnNextAssignmentFixedWorkAmount.Checked Then
            lWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed
            ' Text that does not parse leaves lWorkAmount at 0, because TryParse sets its result
            ' to zero on failure.
            Single.TryParse(txtFixedAssignmentTotalWork.Text, lWorkAmount)
            If cboFixedAssignmentTotalWorkUnits.SelectedIndex >= 0 Then
                ' The combo's item order is taken as the enum order. Index 0 maps to the first
                ' eFixedWorkAmountUnits value, and so on.
                lWorkUnits = CType(cboFixedAssignmentTotalWorkUnits.SelectedIndex, DalreliaGeneral.eFixedWorkAmountUnits)
            End If
        Else
            lWorkType = DalreliaGeneral.eWorkType.WorkAmountFromDuration
        End If

        If mTask IsNot Nothing Then
            ' The spinner quantity is passed whichever work type is chosen.
            lAssignment = New cResourceAssignment(pResource, mTask, lWorkType, lWorkAmount, lWorkUnits, CSng(nudDurationAssignQuantity.Value))
            mTask.ResourceAssignments.Add(lAssignment)
        Else
            lAssignment = New cResourceAssignment(pResource, mBand, lWorkType, lWorkAmount, lWorkUnits, CSng(nudDurationAssignQuantity.Value))
            mBand.ResourceAssignments.Add(lAssignment)
        End If
        ' The assignment is recorded on the resource as well as on the activity or band.
        ' UnAssignResource and cmuTreeViewDelete_Click remove it from both sides.
        pResource.ResourceAssignments.Add(lAssignment)
        ' When a whole category is checked, the last resource assigned ends up selected.
        mSelectedResource = pResource
    End Sub

    Private Sub UnAssignResource(ByVal pResource As cResource)
        If mTask IsNot Nothing Then
            ' Both sides of the link are removed, matching the two lists AssignResource adds to.
            mTask.ResourceAssignmentRemove(pResource)
            pResource.ResourceAssignmentRemove(mTask)
        ElseIf mBand IsNot Nothing Then
            mBand.ResourceAssignmentRemove(pResource)
            pResource.ResourceAssignmentRemove(mBand)
        End If
    End Sub

    Private Sub tvwResources_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvwResources.AfterLabelEdit
        ' LabelEdit is switched off after every edit. Labels can then only be edited through
        ' Rename, New Resource or New Category, each of which switches it on again.
        tvwResources.LabelEdit = False
        ' A Nothing label means the edit ended without new text, and the name is left alone.
        If e.Label Is Nothing Then Exit Sub
        If e.Label.Trim = "" Then
            ' Cancelling puts the old label back, so a blank name is never stored.
            e.CancelEdit = True
            Exit Sub
        End If
        If TypeOf e.Node.Tag Is cResource Then
            CType(e.Node.Tag, cResource).Name = e.Label.Trim
            DisplaySelectedResource()
        ElseIf TypeOf e.Node.Tag Is cResourceCategory Then
            CType(e.Node.Tag, cResourceCategory).Name = e.Label.Trim
        End If
        ' The chart shows resource and category names, so it is redrawn after a rename.
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub tvwResources_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwResources.NodeMouseClick
        ' A right click selects the node the context menu then works on.
        If e.Button = MouseButtons.Right Then tvwResources.SelectedNode = e.Node
    End Sub

    Private Sub cmuTreeViewRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTreeViewRename.Click
        If tvwResources.SelectedNode Is Nothing Then Exit Sub
        tvwResources.LabelEdit = True
        ' The label being edited is the bare name, without the quantity.
        If TypeOf tvwResources.SelectedNode.Tag Is cResource Then tvwResources.SelectedNode.Text = CType(tvwResources.SelectedNode.Tag, cResource).Name
        tvwResources.SelectedNode.BeginEdit()
    End Sub

    ''' <summary>
    ''' A new resource goes into the selected category (or the category of the selected resource),
    ''' and into the project's resources.
    ''' </summary>
    Private Sub btnNewResource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewResource.Click, cmuTreeViewAddResource.Click
        ' A new resource gets the name "New Resource" plus one more than sMaxResourceID. For
        ' example, a maximum of 14 gives "New Resource 15".
        Dim lResource As New cResource(mProject)
        Dim lCategory As cResourceCategory = SelectedCategory()

        lResource.Name = "New Resource " & (mProject.sMaxResourceID + 1).ToString
        ' With no category selected the resource goes into the first category, or into a new one
        ' named "Resources" when there is none, as the resource imports do.
        If lCategory Is Nothing Then lCategory = mResourceCategories.FirstCategory
        If lCategory Is Nothing Then
            lCategory = New cResourceCategory(mProject)
            lCategory.Name = "Resources"
            mResourceCategories.Add(lCategory)
        End If
        lResource.Category = lCategory
        ' The resource is added to the category's list and to the project's list. DisplayResources
        ' shows it under its category, and cmuTreeViewDelete_Click removes it from both.
        lCategory.Resources.Add(lResource, 1, "")
        mResources.Add(lResource, 1, "")
        mSelectedResource = lResource

        ' The rebuild creates the new node, and because mSelectedResource is the new resource it
        ' also sets mSelectedNode. That node is then selected and opened for renaming.
        DisplayResources()
        DisplaySelectedResource()
        If mSelectedNode IsNot Nothing Then
            tvwResources.SelectedNode = mSelectedNode
            tvwResources.LabelEdit = True
            mSelectedNode.BeginEdit()
        End If
    End Sub

    Private Sub btnNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCategory.Click, cmuTreeViewAddCategory.Click
        Dim lCategory As New cResourceCategory(mProject)
        Dim lParent As cResourceCategory = SelectedCategory()

        lCategory.Name = "New Category"
        ' With nothing selected the category goes to the top level. Otherwise it becomes a
        ' sub-category of the selected category, or of the selected resource's category.
        If lParent Is Nothing Then
            mResourceCategories.Add(lCategory)
        Else
            lCategory.Parent = lParent
            lParent.Add(lCategory)
        End If

        DisplayResources()
        ' searchAllChildren is True because a nested category's node is not among the top-level
        ' nodes.
        Dim lNodes() As TreeNode = tvwResources.Nodes.Find("C" & lCategory.globalID, True)
        If lNodes.Length > 0 Then
            tvwResources.SelectedNode = lNodes(0)
            tvwResources.LabelEdit = True
            lNodes(0).BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when no node is selected or when the selected resource has no category.
    ''' </summary>
    Private Function SelectedCategory() As cResourceCategory
        Dim lNode As TreeNode = tvwResources.SelectedNode
        If lNode Is Nothing Then Return Nothing
        If TypeOf lNode.Tag Is cResourceCategory Then Return CType(lNode.Tag, cResourceCategory)
        If TypeOf lNode.Tag Is cResource Then Return CType(lNode.Tag, cResource).Category
        Return Nothing
    End Function

    ''' <summary>
    ''' Deletes the selected resource with its assignments, or the selected category when it holds
    ''' no resources and no sub-categories.
    ''' </summary>
    Private Sub cmuTreeViewDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTreeViewDelete.Click
        Dim lNode As TreeNode = tvwResources.SelectedNode
        If lNode Is Nothing Then Exit Sub

        If TypeOf lNode.Tag Is cResource Then
            Dim lResource As cResource = CType(lNode.Tag, cResource)
            If MsgBox("Delete Resource " & lResource.Name & " and its Assignments?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' Every activity and band drops its assignment of the resource before the resource's
            ' own list is cleared. This leaves no assignment pointing at a deleted resource.
            For Each lTask As cTask In mProject.Tasks.TaskList
                lTask.ResourceAssignmentRemove(lResource)
            Next
            For Each lBand As cBand In mProject.Bands.BandList
                lBand.ResourceAssignmentRemove(lResource)
            Next
            lResource.ClearAssignments()
            ' The resource is removed from its category and from the project, the same two lists
            ' btnNewResource_Click adds to.
            If lResource.Category IsNot Nothing Then lResource.Category.Resources.Remove(lResource)
            mResources.Remove(lResource)
            ' Clearing the selection makes DisplaySelectedResource empty the tabs instead of
            ' showing the deleted resource.
            If lResource.Equals(mSelectedResource) Then mSelectedResource = Nothing
        ElseIf TypeOf lNode.Tag Is cResourceCategory Then
            Dim lCategory As cResourceCategory = CType(lNode.Tag, cResourceCategory)
            ' Only an empty category can be deleted, so no resource or sub-category is ever left
            ' without a parent.
            If lCategory.ResourceCount > 0 Or lCategory.CategoryCount > 0 Then
                MsgBox("Category " & lCategory.Name & " is not empty", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A top-level category is held by the project's category list; a nested one is held by
            ' its parent's list.
            If lCategory.Parent Is Nothing Then
                mResourceCategories.Remove(lCategory)
            Else
                lCategory.Parent.Categories.Remove(lCategory)
            End If
        End If

        ' The totals, tree and chart are refreshed for either kind of deletion.
        mProject.Resources.UpdateAssignments()
        DisplayResources()
        DisplaySelectedResource()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub mnuExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpandAll.Click
        ' ExpandAll changes IsExpanded on every category, and SaveNodeExpandedStates records it at
        ' the next rebuild.
        tvwResources.ExpandAll()
    End Sub

    Private Sub mnuCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCollapseAll.Click
        tvwResources.CollapseAll()
    End Sub

#End Region

#Region "Selected Resource"

    ''' <summary>
    ''' Fills the Assignment and Resource Settings tabs from the selected resource; with none
    ''' selected the fields are emptied and disabled.
    ''' </summary>
    Private Sub DisplaySelectedResource()
        Dim bWasUpdating As Boolean = bFormUpdating
        ' The caller's flag is restored at the end. Filling the fields below then raises no change
        ' events that would write the same values back to the resource.
        bFormUpdating = True

        Dim bHasResource As Boolean = mSelectedResource IsNot Nothing
        ' The panel stays enabled; the name box and GroupBox3 follow whether a resource is
        ' selected.
        pnlEditResource.Enabled = True
        txtResourceName.Enabled = bHasResource
        GroupBox3.Enabled = bHasResource

        If bHasResource Then
            With mSelectedResource
                txtResourceID.Text = .ID.ToString
                txtResourceName.Text = .Name
                pbxResourceColor.BackColor = .FillColor
                txtInfoResourceID.Text = .ID.ToString
                txtInfoResourceName.Text = .Name
                txtInfoResourceInitials.Text = .Initials
                txtInfoResourceEmail.Text = .Email
                txtAccountNumber.Text = .AccountNumber
                ' "#,0.00" gives grouped thousands and two decimals, so 1234.5 shows as
                ' "1,234.50".
                txtResourceCost.Text = .CostRate.ToString("#,0.00")
                ' An out-of-range stored interval leaves the combo's current selection in place
                ' instead of throwing.
                If .CostInterval >= 0 And .CostInterval < cboCostInterval.Items.Count Then cboCostInterval.SelectedIndex = .CostInterval
                txtFixedAmtPerDay.Text = .FixedAmountPerDay.ToString("#,0.")
                If .FixedAmountPerDayUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMinutes Then
                    rbnWorkAmountPerDayMinutes.Checked = True
                Else
                    rbnWorkAmountPerDayHours.Checked = True
                End If
                If .ResourceType >= 0 And .ResourceType < cboInfoResourceType.Items.Count Then cboInfoResourceType.SelectedIndex = .ResourceType
                If .ResourceMessaging >= 0 And .ResourceMessaging < cboInfoResourceAutoContactType.Items.Count Then cboInfoResourceAutoContactType.SelectedIndex = .ResourceMessaging
                txtDailyTotalWarningThreshold.Text = .DailyTotalWarningThreshold.ToString
                txtInfoResourceDailyThreshold.Text = .DailyTotalWarningThreshold.ToString
                txtInfoResourceTotalDaysAssigned.Text = .TotalDaysAssigned.ToString
                ' "0.##" drops trailing zeros: 2.5 shows as "2.5" and 3 as "3".
                txtInfoResourceTotalQtyAssigned.Text = .TotalQuantityAssigned.ToString("0.##")
                txtInfoResourceTotalQtyWorked.Text = .TotalQuantityWorked.ToString("0.##")
                txtInfoResourceTotalQtyUnits.Text = .QuantityUnits
                ' IIf returns Object, so ToString turns the chosen "Yes" or "No" back into a
                ' String.
                txtInfoResourceOverThreshold.Text = IIf(.OverThresholdWarning, "Yes", "No").ToString
            End With
        Else
            txtResourceID.Text = ""
            txtResourceName.Text = ""
            pbxResourceColor.BackColor = SystemColors.Control
            txtInfoResourceID.Text = ""
            txtInfoResourceName.Text = ""
            txtInfoResourceInitials.Text = ""
            txtInfoResourceEmail.Text = ""
            txtAccountNumber.Text = ""
            txtResourceCost.Text = ""
            txtFixedAmtPerDay.Text = ""
        End If

        bFormUpdating = bWasUpdating
    End Sub

    ''' <summary>
    ''' Both name boxes share this handler; sender tells which box was edited.
    ''' </summary>
    Private Sub txtResourceName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResourceName.Validated, txtInfoResourceName.Validated
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        If mSelectedResource Is Nothing Then Exit Sub
        Dim lName As String = CType(sender, TextBox).Text.Trim
        ' A blank or unchanged name is ignored, which avoids a needless rebuild.
        If lName = "" Or lName = mSelectedResource.Name Then Exit Sub
        mSelectedResource.Name = lName
        DisplaySelectedResource()
        ' Both name boxes and the tree label pick up the new name.
        DisplayResources()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub pbxResourceColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxResourceColor.Click
        If mSelectedResource Is Nothing Then Exit Sub
        Dim lColorDialog As New ColorDialog
        lColorDialog.Color = mSelectedResource.FillColor
        If lColorDialog.ShowDialog = DialogResult.OK Then
            mSelectedResource.FillColor = lColorDialog.Color
            pbxResourceColor.BackColor = lColorDialog.Color
            ' The rebuild recolours the node's bar and ForeColor from the new FillColor.
            DisplayResources()
            mProject.ProjChart.pbxChartRefresh()
        End If
    End Sub

    Private Sub cboCostInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCostInterval.SelectedIndexChanged
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        If mSelectedResource Is Nothing Then Exit Sub
        ' The combo's item order is taken as the eResourceCostInterval order.
        mSelectedResource.CostInterval = CType(cboCostInterval.SelectedIndex, DalreliaGeneral.eResourceCostInterval)
    End Sub

    Private Sub txtDailyTotalWarningThreshold_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDailyTotalWarningThreshold.Validated
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        If mSelectedResource Is Nothing Then Exit Sub
        Dim lThreshold As Integer
        ' Non-integer text is replaced by the stored threshold, so the box never keeps a value the
        ' resource does not have.
        If Integer.TryParse(txtDailyTotalWarningThreshold.Text, lThreshold) Then
            mSelectedResource.DailyTotalWarningThreshold = lThreshold
            mProject.ProjChart.pbxChartRefresh()
        Else
            txtDailyTotalWarningThreshold.Text = mSelectedResource.DailyTotalWarningThreshold.ToString
        End If
    End Sub

#End Region

#Region "Display Settings"

    ''' <summary>
    ''' Both radios share this handler, and switching fires it for the one unchecked and the one
    ''' checked. Either call reads rbnViewUnder, so the result is the same.
    ''' </summary>
    Private Sub rbnViewLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnViewUnder.CheckedChanged, rbnViewRight.CheckedChanged
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        If rbnViewUnder.Checked Then
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Under
        Else
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right
        End If
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub rbnByBand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnByBand.CheckedChanged, rbnByProject.CheckedChanged
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        mProject.mDisplayResourcesByBand = rbnByBand.Checked
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub chkSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSummarySchDaily.CheckedChanged, chkSummarySchCum.CheckedChanged, chkSummaryActDaily.CheckedChanged, chkSummaryActCum.CheckedChanged
        If Not bFormLoaded Or bFormUpdating Then Exit Sub
        ' All four flags are copied from their boxes on every change, whichever box raised the
        ' event.
        With mProject
            .mDisplayResourceSummaryScheduledDaily = chkSummarySchDaily.Checked
            .mDisplayResourceSummaryScheduledCumulative = chkSummarySchCum.Checked
            .mDisplayResourceSummaryActualDaily = chkSummaryActDaily.Checked
            .mDisplayResourceSummaryActualCumulative = chkSummaryActCum.Checked
            .ProjChart.pbxChartRefresh()
        End With
    End Sub

    ''' <summary>
    ''' The Display menu mirrors the Display Settings tab.
    ''' </summary>
    Private Sub mnuDisplayNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayNames.Click
        ' Changing chkShowNames raises its CheckedChanged, wired in WireHandlers, just as a click
        ' on the box would.
        chkShowNames.Checked = Not chkShowNames.Checked
        mnuDisplayNames.Checked = chkShowNames.Checked
    End Sub

    Private Sub mnuDisplayGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayGraph.Click
        ' Graph toggles between graph and none. Both menu checks are then recomputed from the
        ' radios, since only one of graph or summary can be on.
        If rbnGraph.Checked Then
            rbnGraphSummaryNone.Checked = True
        Else
            rbnGraph.Checked = True
        End If
        mnuDisplayGraph.Checked = rbnGraph.Checked
        mnuDisplaySummary.Checked = rbnSummary.Checked
    End Sub

    Private Sub mnuDisplaySummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplaySummary.Click
        If rbnSummary.Checked Then
            rbnGraphSummaryNone.Checked = True
        Else
            rbnSummary.Checked = True
        End If
        mnuDisplayGraph.Checked = rbnGraph.Checked
        mnuDisplaySummary.Checked = rbnSummary.Checked
    End Sub

    Private Sub mnuDisplayFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayFont.Click
        Dim lFontDialog As New FontDialog
        ' The dialog opens on the project's current note font; the chart is redrawn only when OK
        ' is chosen.
        lFontDialog.Font = mProject.Properties.ResourceNoteFont
        If lFontDialog.ShowDialog = DialogResult.OK Then
            mProject.Properties.ResourceNoteFont = lFontDialog.Font
            mProject.ProjChart.pbxChartRefresh()
        End If
    End Sub

#End Region

#Region "Files"

    ''' <summary>
    ''' Resources and categories saved with Save as are read back into the project; the file
    ''' saved as default (Resources.crf in the project folder) is offered first.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        OpenFileDialog.Filter = "Dalrelia Resource Files (*.crf)|*.crf|All Files (*.*)|*.*"
        ' The dialog starts in the user's Personal folder joined with the configured project
        ' subfolder.
        OpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
        OpenFileDialog.FileName = "Resources.crf"
        If OpenFileDialog.ShowDialog <> DialogResult.OK Then Exit Sub
        ' The loaded resources and categories go into the cached lists, which the rebuild then
        ' shows.
        mResources.LoadResourcesFromFile(mProject, mResourceCategories, OpenFileDialog.FileName)
        DisplayResources()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        SaveFileDialog.Filter = "Dalrelia Resource Files (*.crf)|*.crf|All Files (*.*)|*.*"
        SaveFileDialog.DefaultExt = "crf"
        SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
        ' The suggested name is the name derived from the project with "_Resources.crf" appended.
        SaveFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_Resources.crf"
        If SaveFileDialog.ShowDialog <> DialogResult.OK Then Exit Sub
        mResources.SaveResourcesToFile(mResourceCategories, SaveFileDialog.FileName)
    End Sub

    ''' <summary>
    ''' The same export as the chart's File > Export > Excel > Resources.
    ''' </summary>
    Private Sub mnuFileExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExport.Click
        ' PerformClick runs the chart menu item's Click handlers, so both menus share one export
        ' path.
        mProject.ProjChart.mnuFileExportXlsResources.PerformClick()
    End Sub

    ''' <summary>
    ''' The default resources file, which new projects can open (Resources.crf in the project folder).
    ''' </summary>
    Private Sub mnuSaveAsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAsDefault.Click
        ' Unlike Save as, no dialog is shown; the overload without a file name is used.
        mResources.SaveResourcesToFile(mResourceCategories)
    End Sub

#End Region

End Class
