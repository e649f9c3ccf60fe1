<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchActivitiesByNumber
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
        Me.gbxByNumber = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNumberFrom = New System.Windows.Forms.TextBox()
        Me.txtNumberTo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbnSelectActivities = New System.Windows.Forms.RadioButton()
        Me.rbnDeSelectActivities = New System.Windows.Forms.RadioButton()
        Me.rbnCreateActivityTable = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox()
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTopmost = New System.Windows.Forms.Button()
        Me.btnClearSelected = New System.Windows.Forms.Button()
        Me.lblFound = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.gbxByNumber.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxByNumber
        '
        Me.gbxByNumber.Controls.Add(Me.Label1)
        Me.gbxByNumber.Controls.Add(Me.Label2)
        Me.gbxByNumber.Controls.Add(Me.txtNumberFrom)
        Me.gbxByNumber.Controls.Add(Me.Label3)
        Me.gbxByNumber.Controls.Add(Me.txtNumberTo)
        Me.gbxByNumber.Location = New System.Drawing.Point(8, 8)
        Me.gbxByNumber.Name = "gbxByNumber"
        Me.gbxByNumber.Size = New System.Drawing.Size(340, 76)
        Me.gbxByNumber.TabIndex = 0
        Me.gbxByNumber.TabStop = False
        Me.gbxByNumber.Text = "by Number:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Find Activities with Activity # from ... to (inclusive):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "From:"
        '
        'txtNumberFrom
        '
        Me.txtNumberFrom.Location = New System.Drawing.Point(50, 42)
        Me.txtNumberFrom.Name = "txtNumberFrom"
        Me.txtNumberFrom.Size = New System.Drawing.Size(100, 20)
        Me.txtNumberFrom.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "To:"
        '
        'txtNumberTo
        '
        Me.txtNumberTo.Location = New System.Drawing.Point(200, 42)
        Me.txtNumberTo.Name = "txtNumberTo"
        Me.txtNumberTo.Size = New System.Drawing.Size(100, 20)
        Me.txtNumberTo.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnSelectActivities)
        Me.GroupBox2.Controls.Add(Me.rbnDeSelectActivities)
        Me.GroupBox2.Controls.Add(Me.rbnCreateActivityTable)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 90)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output:"
        '
        'rbnSelectActivities
        '
        Me.rbnSelectActivities.AutoSize = True
        Me.rbnSelectActivities.Checked = True
        Me.rbnSelectActivities.Location = New System.Drawing.Point(10, 20)
        Me.rbnSelectActivities.Name = "rbnSelectActivities"
        Me.rbnSelectActivities.TabStop = True
        Me.rbnSelectActivities.Text = "Select Activities"
        '
        'rbnDeSelectActivities
        '
        Me.rbnDeSelectActivities.AutoSize = True
        Me.rbnDeSelectActivities.Location = New System.Drawing.Point(10, 42)
        Me.rbnDeSelectActivities.Name = "rbnDeSelectActivities"
        Me.rbnDeSelectActivities.Text = "De-Select Activities"
        '
        'rbnCreateActivityTable
        '
        Me.rbnCreateActivityTable.AutoSize = True
        Me.rbnCreateActivityTable.Location = New System.Drawing.Point(10, 64)
        Me.rbnCreateActivityTable.Name = "rbnCreateActivityTable"
        Me.rbnCreateActivityTable.Text = "Create Activity Table"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHideAllSelected)
        Me.GroupBox1.Controls.Add(Me.chkHideAllUnSelected)
        Me.GroupBox1.Location = New System.Drawing.Point(180, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 90)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Search Selection:"
        '
        'chkHideAllSelected
        '
        Me.chkHideAllSelected.AutoSize = True
        Me.chkHideAllSelected.Location = New System.Drawing.Point(8, 24)
        Me.chkHideAllSelected.Name = "chkHideAllSelected"
        Me.chkHideAllSelected.Text = "Hide All Search Selections"
        '
        'chkHideAllUnSelected
        '
        Me.chkHideAllUnSelected.AutoSize = True
        Me.chkHideAllUnSelected.Location = New System.Drawing.Point(8, 52)
        Me.chkHideAllUnSelected.Name = "chkHideAllUnSelected"
        Me.chkHideAllUnSelected.Text = "Hide All Search Not Selected"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnClearSelected)
        Me.Panel1.Controls.Add(Me.lblFound)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 188)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 60)
        Me.Panel1.TabIndex = 5
        '
        'btnTopmost
        '
        Me.btnTopmost.Location = New System.Drawing.Point(8, 4)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(24, 24)
        Me.btnTopmost.TabIndex = 0
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Location = New System.Drawing.Point(40, 4)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(100, 24)
        Me.btnClearSelected.TabIndex = 1
        Me.btnClearSelected.Text = "Clear Selected"
        '
        'lblFound
        '
        Me.lblFound.AutoSize = True
        Me.lblFound.Location = New System.Drawing.Point(150, 10)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Text = "0 Activities Selected"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(8, 32)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(272, 32)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        '
        'frmSearchActivitiesByNumber
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(357, 248)
        Me.Controls.Add(Me.gbxByNumber)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSearchActivitiesByNumber"
        Me.Text = "Search Activities By Number"
        Me.gbxByNumber.ResumeLayout(False)
        Me.gbxByNumber.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbxByNumber As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNumberFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberTo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDeSelectActivities As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCreateActivityTable As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideAllSelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideAllUnSelected As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
    Friend WithEvents btnClearSelected As System.Windows.Forms.Button
    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
End Class
