<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchActivitiesByName))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnDeSelectActivities = New System.Windows.Forms.RadioButton
        Me.rbnCreateActivityTable = New System.Windows.Forms.RadioButton
        Me.rbnSelectActivities = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.gbxByName = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName3 = New System.Windows.Forms.TextBox
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.chkIgnoreCase = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button
        Me.btnClearSelected = New System.Windows.Forms.Button
        Me.lblFound = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.gbxActivityNameSearchMethod = New System.Windows.Forms.GroupBox
        Me.rbnActivityNameContainingAny = New System.Windows.Forms.RadioButton
        Me.rbnActivityNameContainingAll = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox
        Me.GroupBox2.SuspendLayout()
        Me.gbxByName.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbxActivityNameSearchMethod.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnDeSelectActivities)
        Me.GroupBox2.Controls.Add(Me.rbnCreateActivityTable)
        Me.GroupBox2.Controls.Add(Me.rbnSelectActivities)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 45)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output:"
        '
        'rbnDeSelectActivities
        '
        Me.rbnDeSelectActivities.AutoSize = True
        Me.rbnDeSelectActivities.Location = New System.Drawing.Point(104, 19)
        Me.rbnDeSelectActivities.Name = "rbnDeSelectActivities"
        Me.rbnDeSelectActivities.Size = New System.Drawing.Size(117, 17)
        Me.rbnDeSelectActivities.TabIndex = 2
        Me.rbnDeSelectActivities.TabStop = True
        Me.rbnDeSelectActivities.Text = "De-Select Activities"
        Me.rbnDeSelectActivities.UseVisualStyleBackColor = True
        '
        'rbnCreateActivityTable
        '
        Me.rbnCreateActivityTable.AutoSize = True
        Me.rbnCreateActivityTable.Location = New System.Drawing.Point(223, 19)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find Activities with Name Containing:"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(22, 36)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(309, 20)
        Me.txtName1.TabIndex = 1
        '
        'gbxByName
        '
        Me.gbxByName.Controls.Add(Me.Label3)
        Me.gbxByName.Controls.Add(Me.Label2)
        Me.gbxByName.Controls.Add(Me.Label4)
        Me.gbxByName.Controls.Add(Me.txtName3)
        Me.gbxByName.Controls.Add(Me.txtName2)
        Me.gbxByName.Controls.Add(Me.chkIgnoreCase)
        Me.gbxByName.Controls.Add(Me.txtName1)
        Me.gbxByName.Controls.Add(Me.Label1)
        Me.gbxByName.Location = New System.Drawing.Point(2, 51)
        Me.gbxByName.Name = "gbxByName"
        Me.gbxByName.Size = New System.Drawing.Size(350, 116)
        Me.gbxByName.TabIndex = 5
        Me.gbxByName.TabStop = False
        Me.gbxByName.Text = "by Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "2:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "3:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "1:"
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(22, 88)
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(309, 20)
        Me.txtName3.TabIndex = 13
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(22, 62)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(309, 20)
        Me.txtName2.TabIndex = 12
        '
        'chkIgnoreCase
        '
        Me.chkIgnoreCase.AutoSize = True
        Me.chkIgnoreCase.Location = New System.Drawing.Point(248, 16)
        Me.chkIgnoreCase.Name = "chkIgnoreCase"
        Me.chkIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkIgnoreCase.TabIndex = 6
        Me.chkIgnoreCase.Text = "Ignore Case"
        Me.chkIgnoreCase.UseVisualStyleBackColor = True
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
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 61)
        Me.Panel1.TabIndex = 7
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(6, 22)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(126, 18)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnLoadSearchSelection.TabIndex = 15
        Me.btnLoadSearchSelection.Text = "Load Selected"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(58, 18)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnSaveSearchSelection.TabIndex = 14
        Me.btnSaveSearchSelection.Text = "Save Selected"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.Location = New System.Drawing.Point(195, 18)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(68, 36)
        Me.btnClearSelected.TabIndex = 13
        Me.btnClearSelected.Text = "Clear Selected"
        Me.btnClearSelected.UseVisualStyleBackColor = True
        '
        'lblFound
        '
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(3, 2)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(103, 13)
        Me.lblFound.TabIndex = 12
        Me.lblFound.Text = "0 Activities Selected"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(288, 33)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSearch.Location = New System.Drawing.Point(288, 6)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'gbxActivityNameSearchMethod
        '
        Me.gbxActivityNameSearchMethod.Controls.Add(Me.rbnActivityNameContainingAny)
        Me.gbxActivityNameSearchMethod.Controls.Add(Me.rbnActivityNameContainingAll)
        Me.gbxActivityNameSearchMethod.Location = New System.Drawing.Point(2, 172)
        Me.gbxActivityNameSearchMethod.Name = "gbxActivityNameSearchMethod"
        Me.gbxActivityNameSearchMethod.Size = New System.Drawing.Size(350, 49)
        Me.gbxActivityNameSearchMethod.TabIndex = 12
        Me.gbxActivityNameSearchMethod.TabStop = False
        Me.gbxActivityNameSearchMethod.Text = "Search Method:"
        '
        'rbnActivityNameContainingAny
        '
        Me.rbnActivityNameContainingAny.AutoSize = True
        Me.rbnActivityNameContainingAny.Location = New System.Drawing.Point(189, 19)
        Me.rbnActivityNameContainingAny.Name = "rbnActivityNameContainingAny"
        Me.rbnActivityNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnActivityNameContainingAny.TabIndex = 2
        Me.rbnActivityNameContainingAny.TabStop = True
        Me.rbnActivityNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnActivityNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnActivityNameContainingAll
        '
        Me.rbnActivityNameContainingAll.AutoSize = True
        Me.rbnActivityNameContainingAll.Location = New System.Drawing.Point(10, 19)
        Me.rbnActivityNameContainingAll.Name = "rbnActivityNameContainingAll"
        Me.rbnActivityNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnActivityNameContainingAll.TabIndex = 1
        Me.rbnActivityNameContainingAll.TabStop = True
        Me.rbnActivityNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnActivityNameContainingAll.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHideAllUnSelected)
        Me.GroupBox1.Controls.Add(Me.chkHideAllSelected)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 223)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 49)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Search Selection:"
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
        'frmSearchActivitiesByName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 338)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbxActivityNameSearchMethod)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbxByName)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchActivitiesByName"
        Me.Text = "Search Activities By Name"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbxByName.ResumeLayout(False)
        Me.gbxByName.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbxActivityNameSearchMethod.ResumeLayout(False)
        Me.gbxActivityNameSearchMethod.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCreateActivityTable As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents gbxByName As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkIgnoreCase As System.Windows.Forms.CheckBox
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents gbxActivityNameSearchMethod As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityNameContainingAny As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityNameContainingAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDeSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents btnClearSelected As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnLoadSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
