<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByActivityID
    Inherits Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchActivitiesByActivityID))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button()
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button()
        Me.btnClearSelected = New System.Windows.Forms.Button()
        Me.lblFound = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.chkIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.gbxSearchResultsOutput = New System.Windows.Forms.GroupBox()
        Me.rbnDeSelectActivities = New System.Windows.Forms.RadioButton()
        Me.rbnCreateActivityTable = New System.Windows.Forms.RadioButton()
        Me.rbnSelectActivities = New System.Windows.Forms.RadioButton()
        Me.gbxByActivityID = New System.Windows.Forms.GroupBox()
        Me.txtActivityID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbxDisplaySearchSelection = New System.Windows.Forms.GroupBox()
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox()
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox()
        Me.btnTopmost = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.gbxSearchResultsOutput.SuspendLayout()
        Me.gbxByActivityID.SuspendLayout()
        Me.gbxDisplaySearchSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnLoadSearchSelection)
        Me.Panel1.Controls.Add(Me.btnSaveSearchSelection)
        Me.Panel1.Controls.Add(Me.btnClearSelected)
        Me.Panel1.Controls.Add(Me.lblFound)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 164)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(354, 64)
        Me.Panel1.TabIndex = 10
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(125, 24)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnLoadSearchSelection.TabIndex = 18
        Me.btnLoadSearchSelection.Text = "Load Selected"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(57, 24)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnSaveSearchSelection.TabIndex = 17
        Me.btnSaveSearchSelection.Text = "Save Selected"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.Location = New System.Drawing.Point(194, 24)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(68, 36)
        Me.btnClearSelected.TabIndex = 16
        Me.btnClearSelected.Text = "Clear Selected"
        Me.btnClearSelected.UseVisualStyleBackColor = True
        '
        'lblFound
        '
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(5, 7)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(103, 13)
        Me.lblFound.TabIndex = 12
        Me.lblFound.Text = "0 Activities Selected"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(294, 36)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(55, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSearch.Location = New System.Drawing.Point(294, 10)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(55, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'chkIgnoreCase
        '
        Me.chkIgnoreCase.AutoSize = True
        Me.chkIgnoreCase.Location = New System.Drawing.Point(257, 16)
        Me.chkIgnoreCase.Name = "chkIgnoreCase"
        Me.chkIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkIgnoreCase.TabIndex = 6
        Me.chkIgnoreCase.Text = "Ignore Case"
        Me.chkIgnoreCase.UseVisualStyleBackColor = True
        '
        'gbxSearchResultsOutput
        '
        Me.gbxSearchResultsOutput.Controls.Add(Me.rbnDeSelectActivities)
        Me.gbxSearchResultsOutput.Controls.Add(Me.rbnCreateActivityTable)
        Me.gbxSearchResultsOutput.Controls.Add(Me.rbnSelectActivities)
        Me.gbxSearchResultsOutput.Location = New System.Drawing.Point(2, 2)
        Me.gbxSearchResultsOutput.Name = "gbxSearchResultsOutput"
        Me.gbxSearchResultsOutput.Size = New System.Drawing.Size(351, 45)
        Me.gbxSearchResultsOutput.TabIndex = 8
        Me.gbxSearchResultsOutput.TabStop = False
        Me.gbxSearchResultsOutput.Text = "Search Result Output:"
        '
        'rbnDeSelectActivities
        '
        Me.rbnDeSelectActivities.AutoSize = True
        Me.rbnDeSelectActivities.Location = New System.Drawing.Point(104, 19)
        Me.rbnDeSelectActivities.Name = "rbnDeSelectActivities"
        Me.rbnDeSelectActivities.Size = New System.Drawing.Size(117, 17)
        Me.rbnDeSelectActivities.TabIndex = 3
        Me.rbnDeSelectActivities.TabStop = True
        Me.rbnDeSelectActivities.Text = "De-Select Activities"
        Me.rbnDeSelectActivities.UseVisualStyleBackColor = True
        '
        'rbnCreateActivityTable
        '
        Me.rbnCreateActivityTable.AutoSize = True
        Me.rbnCreateActivityTable.Location = New System.Drawing.Point(224, 19)
        Me.rbnCreateActivityTable.Name = "rbnCreateActivityTable"
        Me.rbnCreateActivityTable.Size = New System.Drawing.Size(123, 17)
        Me.rbnCreateActivityTable.TabIndex = 1
        Me.rbnCreateActivityTable.TabStop = True
        Me.rbnCreateActivityTable.Text = "Create Activity Table"
        Me.rbnCreateActivityTable.UseVisualStyleBackColor = True
        '
        'rbnSelectActivities
        '
        Me.rbnSelectActivities.AutoSize = True
        Me.rbnSelectActivities.Location = New System.Drawing.Point(4, 19)
        Me.rbnSelectActivities.Name = "rbnSelectActivities"
        Me.rbnSelectActivities.Size = New System.Drawing.Size(100, 17)
        Me.rbnSelectActivities.TabIndex = 0
        Me.rbnSelectActivities.TabStop = True
        Me.rbnSelectActivities.Text = "Select Activities"
        Me.rbnSelectActivities.UseVisualStyleBackColor = True
        '
        'gbxByActivityID
        '
        Me.gbxByActivityID.Controls.Add(Me.chkIgnoreCase)
        Me.gbxByActivityID.Controls.Add(Me.txtActivityID)
        Me.gbxByActivityID.Controls.Add(Me.Label1)
        Me.gbxByActivityID.Location = New System.Drawing.Point(2, 50)
        Me.gbxByActivityID.Name = "gbxByActivityID"
        Me.gbxByActivityID.Size = New System.Drawing.Size(351, 63)
        Me.gbxByActivityID.TabIndex = 9
        Me.gbxByActivityID.TabStop = False
        Me.gbxByActivityID.Text = "by Activity ID:"
        '
        'txtActivityID
        '
        Me.txtActivityID.Location = New System.Drawing.Point(6, 36)
        Me.txtActivityID.Name = "txtActivityID"
        Me.txtActivityID.Size = New System.Drawing.Size(341, 20)
        Me.txtActivityID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find Activities with Activity ID Containing:"
        '
        'gbxDisplaySearchSelection
        '
        Me.gbxDisplaySearchSelection.Controls.Add(Me.chkHideAllUnSelected)
        Me.gbxDisplaySearchSelection.Controls.Add(Me.chkHideAllSelected)
        Me.gbxDisplaySearchSelection.Location = New System.Drawing.Point(2, 112)
        Me.gbxDisplaySearchSelection.Name = "gbxDisplaySearchSelection"
        Me.gbxDisplaySearchSelection.Size = New System.Drawing.Size(350, 49)
        Me.gbxDisplaySearchSelection.TabIndex = 14
        Me.gbxDisplaySearchSelection.TabStop = False
        Me.gbxDisplaySearchSelection.Text = "Display Search Selection:"
        '
        'chkHideAllUnSelected
        '
        Me.chkHideAllUnSelected.AutoSize = True
        Me.chkHideAllUnSelected.Location = New System.Drawing.Point(176, 21)
        Me.chkHideAllUnSelected.Name = "chkHideAllUnSelected"
        Me.chkHideAllUnSelected.Size = New System.Drawing.Size(164, 17)
        Me.chkHideAllUnSelected.TabIndex = 8
        Me.chkHideAllUnSelected.Text = "Hide All Search Not Selected"
        Me.chkHideAllUnSelected.UseVisualStyleBackColor = True
        '
        'chkHideAllSelected
        '
        Me.chkHideAllSelected.AutoSize = True
        Me.chkHideAllSelected.Location = New System.Drawing.Point(10, 21)
        Me.chkHideAllSelected.Name = "chkHideAllSelected"
        Me.chkHideAllSelected.Size = New System.Drawing.Size(151, 17)
        Me.chkHideAllSelected.TabIndex = 7
        Me.chkHideAllSelected.Text = "Hide All Search Selections"
        Me.chkHideAllSelected.UseVisualStyleBackColor = True
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(6, 28)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmSearchActivitiesByActivityID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 228)
        Me.Controls.Add(Me.gbxDisplaySearchSelection)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbxSearchResultsOutput)
        Me.Controls.Add(Me.gbxByActivityID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchActivitiesByActivityID"
        Me.Text = "Search Activities By Activity ID"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbxSearchResultsOutput.ResumeLayout(False)
        Me.gbxSearchResultsOutput.PerformLayout()
        Me.gbxByActivityID.ResumeLayout(False)
        Me.gbxByActivityID.PerformLayout()
        Me.gbxDisplaySearchSelection.ResumeLayout(False)
        Me.gbxDisplaySearchSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkIgnoreCase As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents gbxSearchResultsOutput As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCreateActivityTable As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents gbxByActivityID As System.Windows.Forms.GroupBox
    Friend WithEvents txtActivityID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents btnLoadSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnSaveSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnClearSelected As System.Windows.Forms.Button
    Friend WithEvents rbnDeSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents gbxDisplaySearchSelection As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
