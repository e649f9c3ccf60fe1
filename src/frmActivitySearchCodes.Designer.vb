<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivitySearchCodes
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
        Me.lvwActivityCodes = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gbxCreateActivityCode = New System.Windows.Forms.GroupBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnTopmost = New System.Windows.Forms.Button()
        Me.gbxCreateActivityCode.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwActivityCodes
        '
        Me.lvwActivityCodes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwActivityCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwActivityCodes.FullRowSelect = True
        Me.lvwActivityCodes.Location = New System.Drawing.Point(0, 0)
        Me.lvwActivityCodes.Name = "lvwActivityCodes"
        Me.lvwActivityCodes.Size = New System.Drawing.Size(577, 273)
        Me.lvwActivityCodes.TabIndex = 0
        Me.lvwActivityCodes.UseCompatibleStateImageBehavior = False
        Me.lvwActivityCodes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ID"
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name:Value"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 300
        '
        'gbxCreateActivityCode
        '
        Me.gbxCreateActivityCode.Controls.Add(Me.txtDescription)
        Me.gbxCreateActivityCode.Controls.Add(Me.txtValue)
        Me.gbxCreateActivityCode.Controls.Add(Me.txtName)
        Me.gbxCreateActivityCode.Controls.Add(Me.Label3)
        Me.gbxCreateActivityCode.Controls.Add(Me.Label2)
        Me.gbxCreateActivityCode.Controls.Add(Me.Label1)
        Me.gbxCreateActivityCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxCreateActivityCode.Location = New System.Drawing.Point(0, 273)
        Me.gbxCreateActivityCode.Name = "gbxCreateActivityCode"
        Me.gbxCreateActivityCode.Size = New System.Drawing.Size(577, 62)
        Me.gbxCreateActivityCode.TabIndex = 1
        Me.gbxCreateActivityCode.TabStop = False
        Me.gbxCreateActivityCode.Text = "Create New Activity Code:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(274, 34)
        Me.txtDescription.MaxLength = 25
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(283, 20)
        Me.txtDescription.TabIndex = 5
        Me.txtDescription.Text = "AAAAAAAAAAAAAAAAAAAAAAAAA"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(143, 34)
        Me.txtValue.MaxLength = 10
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(125, 20)
        Me.txtValue.TabIndex = 4
        Me.txtValue.Text = "AAAAAAAAAA"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(12, 34)
        Me.txtName.MaxLength = 10
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(125, 20)
        Me.txtName.TabIndex = 3
        Me.txtName.Text = "AAAAAAAAAA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(271, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Description:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Value:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnCreate)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 335)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(577, 54)
        Me.Panel1.TabIndex = 2
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(166, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(74, 25)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreate.Location = New System.Drawing.Point(74, 16)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(74, 25)
        Me.btnCreate.TabIndex = 1
        Me.btnCreate.Text = "Create"
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(494, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(74, 25)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(8, 13)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmActivitySearchCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 389)
        Me.ControlBox = False
        Me.Controls.Add(Me.lvwActivityCodes)
        Me.Controls.Add(Me.gbxCreateActivityCode)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmActivitySearchCodes"
        Me.Text = "Activity Search Codes"
        Me.gbxCreateActivityCode.ResumeLayout(False)
        Me.gbxCreateActivityCode.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwActivityCodes As System.Windows.Forms.ListView
    Friend WithEvents gbxCreateActivityCode As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
