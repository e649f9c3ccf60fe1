<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchBandsByName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchBandsByName))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button
        Me.btnClearSelected = New System.Windows.Forms.Button
        Me.lblFound = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.chkIgnoreCase = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnDeSelectBands = New System.Windows.Forms.RadioButton
        Me.rbnCreateBandTable = New System.Windows.Forms.RadioButton
        Me.rbnSelectBands = New System.Windows.Forms.RadioButton
        Me.gbxByName = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName3 = New System.Windows.Forms.TextBox
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbnBandNameContainingAny = New System.Windows.Forms.RadioButton
        Me.rbnBandNameContainingAll = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbxByName.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(0, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(354, 65)
        Me.Panel1.TabIndex = 10
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(6, 26)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(126, 22)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnLoadSearchSelection.TabIndex = 18
        Me.btnLoadSearchSelection.Text = "Load Selected"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(58, 22)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(65, 36)
        Me.btnSaveSearchSelection.TabIndex = 17
        Me.btnSaveSearchSelection.Text = "Save Selected"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.Location = New System.Drawing.Point(195, 22)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(68, 36)
        Me.btnClearSelected.TabIndex = 16
        Me.btnClearSelected.Text = "Clear Selected"
        Me.btnClearSelected.UseVisualStyleBackColor = True
        '
        'lblFound
        '
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(3, 5)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(91, 13)
        Me.lblFound.TabIndex = 12
        Me.lblFound.Text = "0 Bands Selected"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(291, 36)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(59, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnSearch.Location = New System.Drawing.Point(291, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(59, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'chkIgnoreCase
        '
        Me.chkIgnoreCase.AutoSize = True
        Me.chkIgnoreCase.Location = New System.Drawing.Point(261, 16)
        Me.chkIgnoreCase.Name = "chkIgnoreCase"
        Me.chkIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkIgnoreCase.TabIndex = 6
        Me.chkIgnoreCase.Text = "Ignore Case"
        Me.chkIgnoreCase.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnDeSelectBands)
        Me.GroupBox2.Controls.Add(Me.rbnCreateBandTable)
        Me.GroupBox2.Controls.Add(Me.rbnSelectBands)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 45)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output:"
        '
        'rbnDeSelectBands
        '
        Me.rbnDeSelectBands.AutoSize = True
        Me.rbnDeSelectBands.Location = New System.Drawing.Point(108, 19)
        Me.rbnDeSelectBands.Name = "rbnDeSelectBands"
        Me.rbnDeSelectBands.Size = New System.Drawing.Size(100, 17)
        Me.rbnDeSelectBands.TabIndex = 3
        Me.rbnDeSelectBands.TabStop = True
        Me.rbnDeSelectBands.Text = "De-Select Band"
        Me.rbnDeSelectBands.UseVisualStyleBackColor = True
        '
        'rbnCreateBandTable
        '
        Me.rbnCreateBandTable.AutoSize = True
        Me.rbnCreateBandTable.Location = New System.Drawing.Point(224, 19)
        Me.rbnCreateBandTable.Name = "rbnCreateBandTable"
        Me.rbnCreateBandTable.Size = New System.Drawing.Size(114, 17)
        Me.rbnCreateBandTable.TabIndex = 1
        Me.rbnCreateBandTable.TabStop = True
        Me.rbnCreateBandTable.Text = "Create Band Table"
        Me.rbnCreateBandTable.UseVisualStyleBackColor = True
        '
        'rbnSelectBands
        '
        Me.rbnSelectBands.AutoSize = True
        Me.rbnSelectBands.Location = New System.Drawing.Point(10, 19)
        Me.rbnSelectBands.Name = "rbnSelectBands"
        Me.rbnSelectBands.Size = New System.Drawing.Size(88, 17)
        Me.rbnSelectBands.TabIndex = 0
        Me.rbnSelectBands.TabStop = True
        Me.rbnSelectBands.Text = "Select Bands"
        Me.rbnSelectBands.UseVisualStyleBackColor = True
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
        Me.gbxByName.Location = New System.Drawing.Point(2, 48)
        Me.gbxByName.Name = "gbxByName"
        Me.gbxByName.Size = New System.Drawing.Size(350, 119)
        Me.gbxByName.TabIndex = 9
        Me.gbxByName.TabStop = False
        Me.gbxByName.Text = "by Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "2:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "3:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "1:"
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(23, 88)
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(321, 20)
        Me.txtName3.TabIndex = 8
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(23, 62)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(321, 20)
        Me.txtName2.TabIndex = 7
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(23, 36)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(321, 20)
        Me.txtName1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find Bands with Name Containing:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbnBandNameContainingAny)
        Me.GroupBox3.Controls.Add(Me.rbnBandNameContainingAll)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 169)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(350, 38)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search Method:"
        '
        'rbnBandNameContainingAny
        '
        Me.rbnBandNameContainingAny.AutoSize = True
        Me.rbnBandNameContainingAny.Location = New System.Drawing.Point(189, 17)
        Me.rbnBandNameContainingAny.Name = "rbnBandNameContainingAny"
        Me.rbnBandNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnBandNameContainingAny.TabIndex = 2
        Me.rbnBandNameContainingAny.TabStop = True
        Me.rbnBandNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnBandNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnBandNameContainingAll
        '
        Me.rbnBandNameContainingAll.AutoSize = True
        Me.rbnBandNameContainingAll.Location = New System.Drawing.Point(10, 17)
        Me.rbnBandNameContainingAll.Name = "rbnBandNameContainingAll"
        Me.rbnBandNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnBandNameContainingAll.TabIndex = 1
        Me.rbnBandNameContainingAll.TabStop = True
        Me.rbnBandNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnBandNameContainingAll.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHideAllUnSelected)
        Me.GroupBox1.Controls.Add(Me.chkHideAllSelected)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 209)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 49)
        Me.GroupBox1.TabIndex = 14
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
        'frmSearchBandsByName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 324)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbxByName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchBandsByName"
        Me.Text = "Search Bands by Name"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbxByName.ResumeLayout(False)
        Me.gbxByName.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkIgnoreCase As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCreateBandTable As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectBands As System.Windows.Forms.RadioButton
    Friend WithEvents gbxByName As System.Windows.Forms.GroupBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBandNameContainingAny As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandNameContainingAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDeSelectBands As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents btnLoadSearchSelection As Button
    Friend WithEvents btnSaveSearchSelection As Button
    Friend WithEvents btnClearSelected As Button
    Friend WithEvents btnTopmost As Button
End Class
