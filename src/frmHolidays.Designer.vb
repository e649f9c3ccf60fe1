<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHolidays
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwHolidays = New System.Windows.Forms.ListView()
        Me.btnDeleteHoliday = New System.Windows.Forms.Button()
        Me.btnCloseForm = New System.Windows.Forms.Button()
        Me.btnEditHoliday = New System.Windows.Forms.Button()
        Me.btnAddHoliday = New System.Windows.Forms.Button()
        Me.prtScreen = New System.Drawing.Printing.PrintDocument()
        Me.mnu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMerge = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAsDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.mnu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwHolidays
        '
        Me.lvwHolidays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwHolidays.FullRowSelect = True
        Me.lvwHolidays.Location = New System.Drawing.Point(0, 24)
        Me.lvwHolidays.Name = "lvwHolidays"
        Me.lvwHolidays.Size = New System.Drawing.Size(501, 238)
        Me.lvwHolidays.TabIndex = 0
        Me.lvwHolidays.UseCompatibleStateImageBehavior = False
        Me.lvwHolidays.View = System.Windows.Forms.View.List
        '
        'btnDeleteHoliday
        '
        Me.btnDeleteHoliday.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteHoliday.Location = New System.Drawing.Point(17, 6)
        Me.btnDeleteHoliday.Name = "btnDeleteHoliday"
        Me.btnDeleteHoliday.Size = New System.Drawing.Size(65, 37)
        Me.btnDeleteHoliday.TabIndex = 2
        Me.btnDeleteHoliday.Text = "Delete Holiday"
        Me.btnDeleteHoliday.UseVisualStyleBackColor = True
        '
        'btnCloseForm
        '
        Me.btnCloseForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseForm.Location = New System.Drawing.Point(424, 6)
        Me.btnCloseForm.Name = "btnCloseForm"
        Me.btnCloseForm.Size = New System.Drawing.Size(65, 37)
        Me.btnCloseForm.TabIndex = 3
        Me.btnCloseForm.Text = "Save and Close"
        Me.btnCloseForm.UseVisualStyleBackColor = True
        '
        'btnEditHoliday
        '
        Me.btnEditHoliday.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditHoliday.Location = New System.Drawing.Point(241, 6)
        Me.btnEditHoliday.Name = "btnEditHoliday"
        Me.btnEditHoliday.Size = New System.Drawing.Size(65, 37)
        Me.btnEditHoliday.TabIndex = 4
        Me.btnEditHoliday.Text = "Edit Holiday"
        Me.btnEditHoliday.UseVisualStyleBackColor = True
        '
        'btnAddHoliday
        '
        Me.btnAddHoliday.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddHoliday.Location = New System.Drawing.Point(314, 6)
        Me.btnAddHoliday.Name = "btnAddHoliday"
        Me.btnAddHoliday.Size = New System.Drawing.Size(65, 37)
        Me.btnAddHoliday.TabIndex = 5
        Me.btnAddHoliday.Text = "Add Holiday"
        Me.btnAddHoliday.UseVisualStyleBackColor = True
        '
        'mnu
        '
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.mnu.Location = New System.Drawing.Point(0, 0)
        Me.mnu.Name = "mnu"
        Me.mnu.Size = New System.Drawing.Size(501, 24)
        Me.mnu.TabIndex = 7
        Me.mnu.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuMerge, Me.ToolStripSeparator1, Me.mnuSaveAs, Me.mnuSaveAsDefault, Me.ToolStripSeparator2, Me.mnuReset, Me.ToolStripSeparator3, Me.mnuClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(169, 22)
        Me.mnuOpen.Text = "&Open"
        Me.mnuOpen.ToolTipText = "Open an Existing Holiday Table to Replace any existing Holidays defined"
        '
        'mnuMerge
        '
        Me.mnuMerge.Name = "mnuMerge"
        Me.mnuMerge.Size = New System.Drawing.Size(169, 22)
        Me.mnuMerge.Text = "&Merge"
        Me.mnuMerge.ToolTipText = "Open an existing Holiday Table to merge with the currently defined Holidays"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveAs.Text = "&Save as ..."
        Me.mnuSaveAs.ToolTipText = "Save the Currently Defined Holidays to a File"
        '
        'mnuSaveAsDefault
        '
        Me.mnuSaveAsDefault.Name = "mnuSaveAsDefault"
        Me.mnuSaveAsDefault.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveAsDefault.Text = "Save as &Default"
        Me.mnuSaveAsDefault.ToolTipText = "Save the Currently Defined Holidays as the Default Holiday Table to be used when" & _
            " creating a new project"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Size = New System.Drawing.Size(169, 22)
        Me.mnuReset.Text = "&Reset to Defaults"
        Me.mnuReset.ToolTipText = "Reset the Holidays to the DalreLia Program's Default Holidays"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(166, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(169, 22)
        Me.mnuClose.Text = "&Close"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnDeleteHoliday)
        Me.Panel1.Controls.Add(Me.btnEditHoliday)
        Me.Panel1.Controls.Add(Me.btnCloseForm)
        Me.Panel1.Controls.Add(Me.btnAddHoliday)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 262)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(501, 49)
        Me.Panel1.TabIndex = 8
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'frmHolidays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 311)
        Me.Controls.Add(Me.lvwHolidays)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mnu)
        Me.MainMenuStrip = Me.mnu
        Me.Name = "frmHolidays"
        Me.Text = "Holidays"
        Me.mnu.ResumeLayout(False)
        Me.mnu.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwHolidays As System.Windows.Forms.ListView
    Friend WithEvents btnDeleteHoliday As System.Windows.Forms.Button
    Friend WithEvents btnCloseForm As System.Windows.Forms.Button
    Friend WithEvents btnEditHoliday As System.Windows.Forms.Button
    Friend WithEvents btnAddHoliday As System.Windows.Forms.Button
    Friend WithEvents prtScreen As System.Drawing.Printing.PrintDocument
    Friend WithEvents mnu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAsDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuMerge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
End Class
