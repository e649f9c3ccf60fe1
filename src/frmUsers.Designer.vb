<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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
        Me.lvwUsers = New System.Windows.Forms.ListView()
        Me.colUserName = New System.Windows.Forms.ColumnHeader()
        Me.colUserRole = New System.Windows.Forms.ColumnHeader()
        Me.colUserPassword = New System.Windows.Forms.ColumnHeader()
        Me.gbxUser = New System.Windows.Forms.GroupBox()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.chkUsesPassword = New System.Windows.Forms.CheckBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.cboRole = New System.Windows.Forms.ComboBox()
        Me.btnAddUser = New System.Windows.Forms.Button()
        Me.btnDeleteUser = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbxUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwUsers
        '
        Me.lvwUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUserName, Me.colUserRole, Me.colUserPassword})
        Me.lvwUsers.FullRowSelect = True
        Me.lvwUsers.HideSelection = False
        Me.lvwUsers.Location = New System.Drawing.Point(8, 8)
        Me.lvwUsers.MultiSelect = False
        Me.lvwUsers.Name = "lvwUsers"
        Me.lvwUsers.Size = New System.Drawing.Size(384, 180)
        Me.lvwUsers.TabIndex = 0
        Me.lvwUsers.UseCompatibleStateImageBehavior = False
        Me.lvwUsers.View = System.Windows.Forms.View.Details
        '
        'colUserName
        '
        Me.colUserName.Text = "User"
        Me.colUserName.Width = 150
        '
        'colUserRole
        '
        Me.colUserRole.Text = "Role"
        Me.colUserRole.Width = 160
        '
        'colUserPassword
        '
        Me.colUserPassword.Text = "Password"
        Me.colUserPassword.Width = 70
        '
        'gbxUser
        '
        Me.gbxUser.Controls.Add(Me.lblUserName)
        Me.gbxUser.Controls.Add(Me.txtUserName)
        Me.gbxUser.Controls.Add(Me.chkUsesPassword)
        Me.gbxUser.Controls.Add(Me.txtPassword)
        Me.gbxUser.Controls.Add(Me.lblRole)
        Me.gbxUser.Controls.Add(Me.cboRole)
        Me.gbxUser.Location = New System.Drawing.Point(8, 194)
        Me.gbxUser.Name = "gbxUser"
        Me.gbxUser.Size = New System.Drawing.Size(384, 104)
        Me.gbxUser.TabIndex = 1
        Me.gbxUser.TabStop = False
        Me.gbxUser.Text = "Selected User:"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(8, 22)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Text = "Name:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(96, 19)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(200, 20)
        Me.txtUserName.TabIndex = 0
        '
        'chkUsesPassword
        '
        Me.chkUsesPassword.AutoSize = True
        Me.chkUsesPassword.Location = New System.Drawing.Point(8, 48)
        Me.chkUsesPassword.Name = "chkUsesPassword"
        Me.chkUsesPassword.TabIndex = 1
        Me.chkUsesPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(96, 46)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Location = New System.Drawing.Point(8, 76)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Text = "Role:"
        '
        'cboRole
        '
        Me.cboRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRole.Items.AddRange(New Object() {"View Only", "View Only - Can Copy", "Edit Assigned Bands", "Edit All - Project Manager", "View and Edit Accounting and Comments"})
        Me.cboRole.Location = New System.Drawing.Point(96, 73)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(240, 21)
        Me.cboRole.TabIndex = 3
        '
        'btnAddUser
        '
        Me.btnAddUser.Location = New System.Drawing.Point(8, 306)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(85, 24)
        Me.btnAddUser.TabIndex = 2
        Me.btnAddUser.Text = "Add User"
        '
        'btnDeleteUser
        '
        Me.btnDeleteUser.Location = New System.Drawing.Point(99, 306)
        Me.btnDeleteUser.Name = "btnDeleteUser"
        Me.btnDeleteUser.Size = New System.Drawing.Size(85, 24)
        Me.btnDeleteUser.TabIndex = 3
        Me.btnDeleteUser.Text = "Delete User"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(317, 306)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(236, 306)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmUsers
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 338)
        Me.Controls.Add(Me.lvwUsers)
        Me.Controls.Add(Me.gbxUser)
        Me.Controls.Add(Me.btnAddUser)
        Me.Controls.Add(Me.btnDeleteUser)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUsers"
        Me.Text = "Users"
        Me.gbxUser.ResumeLayout(False)
        Me.gbxUser.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvwUsers As System.Windows.Forms.ListView
    Friend WithEvents colUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUserRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUserPassword As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbxUser As System.Windows.Forms.GroupBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents chkUsesPassword As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblRole As System.Windows.Forms.Label
    Friend WithEvents cboRole As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteUser As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
