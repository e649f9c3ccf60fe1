''' <summary>
''' Shows a project's tasks as a checkable tree ordered by outline number, then rebuilds the
''' project's bands from the user's checks. LoadMSProjTasksToTree fills the tree. TreeOutlineParent
''' and FindNodeForOutlineParent find each task's parent node and leave it in the tree's
''' SelectedNode, which the caller then inserts under. CreateBands_Click replaces the project's band
''' and task collections. Each checked root node becomes a top band, and CreateBandsForChildren
''' walks below it, turning checked tasks into sub-bands and filing unchecked tasks in the nearest
''' band above. The form centres itself on ofMain and saves its dialog settings when it closes.
''' </summary>
Public Class frmMSProjectTasks
    Dim mID As Long = 0
    Private mProject As cDalreliaProject
    Private mTasks As colTasks
    Private mLinks As colRelationships
    Private mBands As colBands
    Private mDalreliaBands As colBands
    Private mOutlineBand As cBand
    Private mProperties As cProperties
    Private bFormLoaded As Boolean
    Private mChart As frmChart
    ''' <summary>
    ''' Keeps references to the project's collections and chart. mTasks starts as a new colTasks
    ''' built from the project, and the properties object is pointed back at this project.
    ''' </summary>
    Public Sub New(ByRef pProject As cDalreliaProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        With pProject
            mProject = pProject
            mBands = .Bands
            mTasks = New colTasks(pProject)
            mLinks = .Relationships
            mProperties = .Properties
            mProperties.DalreliaProject = pProject
            mChart = .ProjChart
            Me.Text = .Name
        End With
    End Sub
    ''' <summary>
    ''' Unchecked root nodes are skipped with their whole subtree, so their tasks end up in no band.
    ''' The project's Tasks is replaced by mTasks, which then holds only the unchecked tasks found
    ''' under checked bands.
    ''' </summary>
    Private Sub CreateBands_Click(sender As Object, e As EventArgs) Handles btnCreateBands.Click
        Dim tnChecked As TreeNode
        Dim cBandTop As cBand
        bFormLoaded = False
        Dim pProperties As cProperties = mProperties
        mDalreliaBands = New colBands(mProject, pProperties)
        mTasks = New colTasks(mProject)
        mProject.Bands = mDalreliaBands
        mProject.sTotalBands = 0
        For Each tnChecked In tvwMSProjectTasks.Nodes
            If tnChecked.Checked Then
                cBandTop = New cBand(mProject, pProperties)
                cBandTop.Name = tnChecked.Text
                mDalreliaBands.Add(cBandTop)
                CreateBandsForChildren(tnChecked, cBandTop, pProperties)
            End If
        Next tnChecked
        mProject.Tasks = mTasks
        mChart.AddBandsToChart(mDalreliaBands)
        mProject.Show(Nothing, True)
    End Sub
    ''' <summary>
    ''' A checked task becomes a sub-band and is not added to mTasks, and its children go into that
    ''' sub-band. An unchecked task joins pBand and mTasks, and its children recurse into the same
    ''' pBand. Nodes whose Tag is not a cTask are skipped along with their children.
    ''' </summary>
    Private Sub CreateBandsForChildren(ByRef pNode As TreeNode, ByRef pBand As cBand, ByRef pProperties As cProperties)
        Dim tnChecked As TreeNode
        Dim tChecked As cTask
        Dim cSubBand As cBand
        For Each tnChecked In pNode.Nodes
            If TypeOf tnChecked.Tag Is cTask Then
                tChecked = tnChecked.Tag
                If tChecked Is Nothing Then Return
                If tnChecked.Checked Then
                    cSubBand = New cBand(mProject, pProperties)
                    cSubBand.ParentBand = pBand
                    cSubBand.Name = tnChecked.Text
                    pBand.SubBandAdd(cSubBand)
                    tChecked.Band = cSubBand
                    CreateBandsForChildren(tnChecked, cSubBand, pProperties)
                Else
                    tChecked.Band = pBand
                    mTasks.Add(tChecked, False)
                    pBand.TaskAdd(tChecked, True)
                    CreateBandsForChildren(tnChecked, pBand, pProperties)
                End If
            End If
        Next tnChecked
    End Sub
    Public Sub LoadMSProjTasksToTree()
        Dim tnNew As TreeNode
        Dim tTaskCurrent As cTask
        mOutlineBand = New cBand(mProject, mProperties)
        tvwMSProjectTasks.Nodes.Clear()
        tvwMSProjectTasks.CheckBoxes = True
        mTasks = mProject.Tasks
        ' Sorting by outline places parents before children. Without it, a child's parent key
        ' would not be found yet, and the child would be added at the root.
        mTasks.SortByOutline()
        With mTasks
            For Each tTaskCurrent In .TaskOutlineList
                If TreeOutlineParent(tTaskCurrent) Then
                    ' The node key is the outline number, so the Nodes.Item lookups below can find
                    ' this node later as a parent.
                    tnNew = tvwMSProjectTasks.SelectedNode.Nodes.Add(tTaskCurrent.OutlineNumber, _
                        tTaskCurrent.OutlineNumber & " (" & tTaskCurrent.IDstr & ")-" & tTaskCurrent.Name)
                Else
                    tnNew = tvwMSProjectTasks.Nodes.Add(tTaskCurrent.OutlineNumber, _
                        tTaskCurrent.OutlineNumber & " (" & tTaskCurrent.IDstr & ")-" & tTaskCurrent.Name)
                End If
                tnNew.Checked = False : tnNew.Tag = tTaskCurrent
            Next tTaskCurrent
        End With
        If tvwMSProjectTasks.Nodes.Count < 1 Then Exit Sub
        tvwMSProjectTasks.SelectedNode = tvwMSProjectTasks.Nodes(0)
        tvwMSProjectTasks.Scrollable = True
    End Sub
    ''' <summary>
    ''' Returns False for an empty parent string or when no node has that key. It checks the root
    ''' level by key first, then searches depth-first. When it finds the node, it sets SelectedNode
    ''' as a side effect.
    ''' </summary>
    Function TreeOutlineParent(pTask As cTask) As Boolean
        Dim tnCurr As TreeNode
        Dim sOutlineParent As String
        sOutlineParent = pTask.OutlineParent()
        If sOutlineParent = "" Then Return False
        tnCurr = tvwMSProjectTasks.Nodes.Item(sOutlineParent)
        If tnCurr Is Nothing Then
            For Each tnCurr In tvwMSProjectTasks.Nodes
                If FindNodeForOutlineParent(tnCurr, sOutlineParent) Then Return True
            Next tnCurr
        Else
            tvwMSProjectTasks.SelectedNode = tnCurr
            Return True
        End If
        Return False
    End Function
    Private Function FindNodeForOutlineParent(pNode As TreeNode, pOutlineParent As String) As Boolean
        Dim tnCurr As TreeNode
        tnCurr = pNode.Nodes.Item(pOutlineParent)
        If tnCurr Is Nothing Then
            For Each tnCurr In pNode.Nodes
                If FindNodeForOutlineParent(tnCurr, pOutlineParent) Then Return True
            Next tnCurr
        Else
            tvwMSProjectTasks.SelectedNode = tnCurr
            Return True
        End If
        Return False
    End Function
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmMSProjectTasks_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmMSProjectTasks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain, using integer division for the half sizes.
        Me.Top = ofMain.Top + (ofMain.Height \ 2) - (Me.Height \ 2)
        Me.Left = ofMain.Left + (ofMain.Width \ 2) - (Me.Width \ 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

End Class
