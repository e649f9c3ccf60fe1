<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByCode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchActivitiesByCode))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbnDeSelectActivities = New System.Windows.Forms.RadioButton()
        Me.rbnCreateActivityTable = New System.Windows.Forms.RadioButton()
        Me.rbnSelectActivities = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboSearchCode6 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode5 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode4 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSearchCode3 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode2 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbnContaining = New System.Windows.Forms.RadioButton()
        Me.rbnAnySequence = New System.Windows.Forms.RadioButton()
        Me.rbnInSequence = New System.Windows.Forms.RadioButton()
        Me.lblFound = New System.Windows.Forms.Label()
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button()
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button()
        Me.btnClearSelected = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox()
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox()
        Me.btnTopmost = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnDeSelectActivities)
        Me.GroupBox2.Controls.Add(Me.rbnCreateActivityTable)
        Me.GroupBox2.Controls.Add(Me.rbnSelectActivities)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(374, 45)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output:"
        '
        'rbnDeSelectActivities
        '
        Me.rbnDeSelectActivities.AutoSize = True
        Me.rbnDeSelectActivities.Location = New System.Drawing.Point(111, 19)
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
        Me.rbnCreateActivityTable.Location = New System.Drawing.Point(238, 19)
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
        Me.rbnSelectActivities.Location = New System.Drawing.Point(6, 19)
        Me.rbnSelectActivities.Name = "rbnSelectActivities"
        Me.rbnSelectActivities.Size = New System.Drawing.Size(100, 17)
        Me.rbnSelectActivities.TabIndex = 0
        Me.rbnSelectActivities.TabStop = True
        Me.rbnSelectActivities.Text = "Select Activities"
        Me.rbnSelectActivities.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(294, 356)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSearch.Location = New System.Drawing.Point(294, 329)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboSearchCode6)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode5)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode3)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode2)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 165)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Codes:"
        '
        'cboSearchCode6
        '
        Me.cboSearchCode6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode6.FormattingEnabled = True
        Me.cboSearchCode6.Location = New System.Drawing.Point(26, 134)
        Me.cboSearchCode6.Name = "cboSearchCode6"
        Me.cboSearchCode6.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode6.TabIndex = 14
        '
        'cboSearchCode5
        '
        Me.cboSearchCode5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode5.FormattingEnabled = True
        Me.cboSearchCode5.Location = New System.Drawing.Point(26, 110)
        Me.cboSearchCode5.Name = "cboSearchCode5"
        Me.cboSearchCode5.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode5.TabIndex = 13
        '
        'cboSearchCode4
        '
        Me.cboSearchCode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode4.FormattingEnabled = True
        Me.cboSearchCode4.Location = New System.Drawing.Point(26, 87)
        Me.cboSearchCode4.Name = "cboSearchCode4"
        Me.cboSearchCode4.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode4.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "5:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "6:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "4:"
        '
        'cboSearchCode3
        '
        Me.cboSearchCode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode3.FormattingEnabled = True
        Me.cboSearchCode3.Location = New System.Drawing.Point(25, 63)
        Me.cboSearchCode3.Name = "cboSearchCode3"
        Me.cboSearchCode3.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode3.TabIndex = 8
        '
        'cboSearchCode2
        '
        Me.cboSearchCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode2.FormattingEnabled = True
        Me.cboSearchCode2.Location = New System.Drawing.Point(25, 39)
        Me.cboSearchCode2.Name = "cboSearchCode2"
        Me.cboSearchCode2.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode2.TabIndex = 7
        '
        'cboSearchCode1
        '
        Me.cboSearchCode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode1.FormattingEnabled = True
        Me.cboSearchCode1.Location = New System.Drawing.Point(25, 16)
        Me.cboSearchCode1.Name = "cboSearchCode1"
        Me.cboSearchCode1.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "3:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbnContaining)
        Me.GroupBox3.Controls.Add(Me.rbnAnySequence)
        Me.GroupBox3.Controls.Add(Me.rbnInSequence)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(374, 47)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search Method:"
        '
        'rbnContaining
        '
        Me.rbnContaining.AutoSize = True
        Me.rbnContaining.Location = New System.Drawing.Point(143, 19)
        Me.rbnContaining.Name = "rbnContaining"
        Me.rbnContaining.Size = New System.Drawing.Size(123, 17)
        Me.rbnContaining.TabIndex = 2
        Me.rbnContaining.TabStop = True
        Me.rbnContaining.Text = "Containing 1or2or3..."
        Me.rbnContaining.UseVisualStyleBackColor = True
        '
        'rbnAnySequence
        '
        Me.rbnAnySequence.AutoSize = True
        Me.rbnAnySequence.Location = New System.Drawing.Point(273, 19)
        Me.rbnAnySequence.Name = "rbnAnySequence"
        Me.rbnAnySequence.Size = New System.Drawing.Size(95, 17)
        Me.rbnAnySequence.TabIndex = 1
        Me.rbnAnySequence.TabStop = True
        Me.rbnAnySequence.Text = "Any Sequence"
        Me.rbnAnySequence.UseVisualStyleBackColor = True
        '
        'rbnInSequence
        '
        Me.rbnInSequence.AutoSize = True
        Me.rbnInSequence.Location = New System.Drawing.Point(6, 19)
        Me.rbnInSequence.Name = "rbnInSequence"
        Me.rbnInSequence.Size = New System.Drawing.Size(134, 17)
        Me.rbnInSequence.TabIndex = 0
        Me.rbnInSequence.TabStop = True
        Me.rbnInSequence.Text = "In Sequence 1->2->3..."
        Me.rbnInSequence.UseVisualStyleBackColor = True
        '
        'lblFound
        '
        Me.lblFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(4, 325)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(103, 13)
        Me.lblFound.TabIndex = 11
        Me.lblFound.Text = "0 Activities Selected"
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(131, 341)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnLoadSearchSelection.TabIndex = 18
        Me.btnLoadSearchSelection.Text = "Load Selected"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(63, 341)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnSaveSearchSelection.TabIndex = 17
        Me.btnSaveSearchSelection.Text = "Save Selected"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.Location = New System.Drawing.Point(200, 341)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(68, 36)
        Me.btnClearSelected.TabIndex = 16
        Me.btnClearSelected.Text = "Clear Selected"
        Me.btnClearSelected.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkHideAllUnSelected)
        Me.GroupBox4.Controls.Add(Me.chkHideAllSelected)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 274)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(374, 49)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Display Search Selection:"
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
        Me.btnTopmost.Location = New System.Drawing.Point(7, 345)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmSearchActivitiesByCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 383)
        Me.Controls.Add(Me.btnTopmost)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnLoadSearchSelection)
        Me.Controls.Add(Me.btnSaveSearchSelection)
        Me.Controls.Add(Me.btnClearSelected)
        Me.Controls.Add(Me.lblFound)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchActivitiesByCode"
        Me.Text = "Search Activities by Code"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCreateActivityTable As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSearchCode3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnInSequence As System.Windows.Forms.RadioButton
    Friend WithEvents rbnContaining As System.Windows.Forms.RadioButton
    Friend WithEvents rbnAnySequence As System.Windows.Forms.RadioButton
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents cboSearchCode6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnLoadSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnSaveSearchSelection As System.Windows.Forms.Button
    Friend WithEvents btnClearSelected As System.Windows.Forms.Button
    Friend WithEvents rbnDeSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
