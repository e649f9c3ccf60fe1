<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByClass
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchActivitiesByClass))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnDeSelectActivities = New System.Windows.Forms.RadioButton
        Me.rbnCreateActivityTable = New System.Windows.Forms.RadioButton
        Me.rbnSelectActivities = New System.Windows.Forms.RadioButton
        Me.EventLog1 = New System.Diagnostics.EventLog
        Me.gbxByClass = New System.Windows.Forms.GroupBox
        Me.lvwClasses = New System.Windows.Forms.ListView
        Me.chNumber = New System.Windows.Forms.ColumnHeader
        Me.chID = New System.Windows.Forms.ColumnHeader
        Me.chName = New System.Windows.Forms.ColumnHeader
        Me.chGUID = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button
        Me.btnClearSelected = New System.Windows.Forms.Button
        Me.lblFound = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxByClass.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnDeSelectActivities)
        Me.GroupBox2.Controls.Add(Me.rbnCreateActivityTable)
        Me.GroupBox2.Controls.Add(Me.rbnSelectActivities)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(514, 45)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output:"
        '
        'rbnDeSelectActivities
        '
        Me.rbnDeSelectActivities.AutoSize = True
        Me.rbnDeSelectActivities.Location = New System.Drawing.Point(173, 19)
        Me.rbnDeSelectActivities.Name = "rbnDeSelectActivities"
        Me.rbnDeSelectActivities.Size = New System.Drawing.Size(117, 17)
        Me.rbnDeSelectActivities.TabIndex = 3
        Me.rbnDeSelectActivities.TabStop = True
        Me.rbnDeSelectActivities.Text = "De-Select Activities"
        Me.rbnDeSelectActivities.UseVisualStyleBackColor = True
        '
        'rbnCreateActivityTable
        '
        Me.rbnCreateActivityTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbnCreateActivityTable.AutoSize = True
        Me.rbnCreateActivityTable.Location = New System.Drawing.Point(351, 19)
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
        Me.rbnSelectActivities.Location = New System.Drawing.Point(31, 19)
        Me.rbnSelectActivities.Name = "rbnSelectActivities"
        Me.rbnSelectActivities.Size = New System.Drawing.Size(100, 17)
        Me.rbnSelectActivities.TabIndex = 0
        Me.rbnSelectActivities.TabStop = True
        Me.rbnSelectActivities.Text = "Select Activities"
        Me.rbnSelectActivities.UseVisualStyleBackColor = True
        '
        'EventLog1
        '
        Me.EventLog1.SynchronizingObject = Me
        '
        'gbxByClass
        '
        Me.gbxByClass.AutoSize = True
        Me.gbxByClass.Controls.Add(Me.lvwClasses)
        Me.gbxByClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxByClass.Location = New System.Drawing.Point(0, 45)
        Me.gbxByClass.Name = "gbxByClass"
        Me.gbxByClass.Size = New System.Drawing.Size(514, 274)
        Me.gbxByClass.TabIndex = 3
        Me.gbxByClass.TabStop = False
        Me.gbxByClass.Text = "by Class:"
        '
        'lvwClasses
        '
        Me.lvwClasses.CheckBoxes = True
        Me.lvwClasses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chNumber, Me.chID, Me.chName, Me.chGUID})
        Me.lvwClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwClasses.FullRowSelect = True
        Me.lvwClasses.Location = New System.Drawing.Point(3, 16)
        Me.lvwClasses.Name = "lvwClasses"
        Me.lvwClasses.Size = New System.Drawing.Size(508, 255)
        Me.lvwClasses.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwClasses.TabIndex = 0
        Me.lvwClasses.UseCompatibleStateImageBehavior = False
        Me.lvwClasses.View = System.Windows.Forms.View.Details
        '
        'chNumber
        '
        Me.chNumber.Text = "#"
        Me.chNumber.Width = 30
        '
        'chID
        '
        Me.chID.Text = "ID"
        Me.chID.Width = 40
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 180
        '
        'chGUID
        '
        Me.chGUID.Text = "GUID"
        Me.chGUID.Width = 240
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSearch.Location = New System.Drawing.Point(446, 44)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(59, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(446, 69)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(59, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnLoadSearchSelection)
        Me.Panel1.Controls.Add(Me.btnSaveSearchSelection)
        Me.Panel1.Controls.Add(Me.btnClearSelected)
        Me.Panel1.Controls.Add(Me.lblFound)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 319)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(514, 94)
        Me.Panel1.TabIndex = 6
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(5, 62)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHideAllUnSelected)
        Me.GroupBox1.Controls.Add(Me.chkHideAllSelected)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 42)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Search Selection:"
        '
        'chkHideAllUnSelected
        '
        Me.chkHideAllUnSelected.AutoSize = True
        Me.chkHideAllUnSelected.Location = New System.Drawing.Point(287, 18)
        Me.chkHideAllUnSelected.Name = "chkHideAllUnSelected"
        Me.chkHideAllUnSelected.Size = New System.Drawing.Size(164, 17)
        Me.chkHideAllUnSelected.TabIndex = 8
        Me.chkHideAllUnSelected.Text = "Hide All Search Not Selected"
        Me.chkHideAllUnSelected.UseVisualStyleBackColor = True
        '
        'chkHideAllSelected
        '
        Me.chkHideAllSelected.AutoSize = True
        Me.chkHideAllSelected.Location = New System.Drawing.Point(76, 18)
        Me.chkHideAllSelected.Name = "chkHideAllSelected"
        Me.chkHideAllSelected.Size = New System.Drawing.Size(151, 17)
        Me.chkHideAllSelected.TabIndex = 7
        Me.chkHideAllSelected.Text = "Hide All Search Selections"
        Me.chkHideAllSelected.UseVisualStyleBackColor = True
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(211, 52)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnLoadSearchSelection.TabIndex = 18
        Me.btnLoadSearchSelection.Text = "Load Selected"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(143, 52)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnSaveSearchSelection.TabIndex = 17
        Me.btnSaveSearchSelection.Text = "Save Selected"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.Location = New System.Drawing.Point(280, 52)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(68, 36)
        Me.btnClearSelected.TabIndex = 16
        Me.btnClearSelected.Text = "Clear Selected"
        Me.btnClearSelected.UseVisualStyleBackColor = True
        '
        'lblFound
        '
        Me.lblFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(3, 47)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(103, 13)
        Me.lblFound.TabIndex = 12
        Me.lblFound.Text = "0 Activities Selected"
        '
        'frmSearchActivitiesByClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 413)
        Me.Controls.Add(Me.gbxByClass)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchActivitiesByClass"
        Me.Text = "Search Activities By Class"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxByClass.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCreateActivityTable As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents EventLog1 As System.Diagnostics.EventLog
    Friend WithEvents gbxByClass As System.Windows.Forms.GroupBox
    Friend WithEvents lvwClasses As System.Windows.Forms.ListView
    Friend WithEvents chNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chGUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents rbnDeSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents btnLoadSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnSaveSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnClearSelected As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
