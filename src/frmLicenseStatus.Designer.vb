Imports MelvaZo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenseStatus))
        Me.txtLE = New System.Windows.Forms.TextBox
        Me.txtMLD = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnRenewLease = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpLeaseExpiration = New System.Windows.Forms.DateTimePicker
        Me.btnCheckServer = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTcpAddress = New System.Windows.Forms.TextBox
        Me.btnInstallLicense = New System.Windows.Forms.Button
        Me.txtLicenseResult = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLicenseStatus = New System.Windows.Forms.TextBox
        Me.txtProductKey = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtCheckStatusResult = New System.Windows.Forms.TextBox
        Me.txtLicenseType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbxConcurrentUser = New System.Windows.Forms.GroupBox
        Me.gbxLeaseUser = New System.Windows.Forms.GroupBox
        Me.btnCancelLease = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkValidLicense = New System.Windows.Forms.CheckBox
        Me.chkConcurrentUser = New System.Windows.Forms.CheckBox
        Me.txtServerTime = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkServerTimeout = New System.Windows.Forms.CheckBox
        Me.txtServerCheckInterval = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.gbxConcurrentUser.SuspendLayout()
        Me.gbxLeaseUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLE
        '
        Me.txtLE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLE.Location = New System.Drawing.Point(327, 18)
        Me.txtLE.Name = "txtLE"
        Me.txtLE.ReadOnly = True
        Me.txtLE.Size = New System.Drawing.Size(167, 20)
        Me.txtLE.TabIndex = 51
        '
        'txtMLD
        '
        Me.txtMLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMLD.Location = New System.Drawing.Point(139, 18)
        Me.txtMLD.Name = "txtMLD"
        Me.txtMLD.ReadOnly = True
        Me.txtMLD.Size = New System.Drawing.Size(57, 20)
        Me.txtMLD.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Max Lease Days Allowed:"
        '
        'btnRenewLease
        '
        Me.btnRenewLease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRenewLease.Location = New System.Drawing.Point(339, 54)
        Me.btnRenewLease.Name = "btnRenewLease"
        Me.btnRenewLease.Size = New System.Drawing.Size(83, 23)
        Me.btnRenewLease.TabIndex = 48
        Me.btnRenewLease.Text = "Renew Lease"
        Me.btnRenewLease.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(233, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Lease Expiration:"
        '
        'dtpLeaseExpiration
        '
        Me.dtpLeaseExpiration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLeaseExpiration.Location = New System.Drawing.Point(132, 57)
        Me.dtpLeaseExpiration.Name = "dtpLeaseExpiration"
        Me.dtpLeaseExpiration.Size = New System.Drawing.Size(200, 20)
        Me.dtpLeaseExpiration.TabIndex = 45
        '
        'btnCheckServer
        '
        Me.btnCheckServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckServer.Location = New System.Drawing.Point(357, 57)
        Me.btnCheckServer.Name = "btnCheckServer"
        Me.btnCheckServer.Size = New System.Drawing.Size(143, 33)
        Me.btnCheckServer.TabIndex = 44
        Me.btnCheckServer.Text = "Check License Server"
        Me.btnCheckServer.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "License Server TCP Address:"
        '
        'txtTcpAddress
        '
        Me.txtTcpAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTcpAddress.Location = New System.Drawing.Point(10, 34)
        Me.txtTcpAddress.Name = "txtTcpAddress"
        Me.txtTcpAddress.Size = New System.Drawing.Size(143, 20)
        Me.txtTcpAddress.TabIndex = 42
        Me.txtTcpAddress.WordWrap = False
        '
        'btnInstallLicense
        '
        Me.btnInstallLicense.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInstallLicense.Location = New System.Drawing.Point(339, 324)
        Me.btnInstallLicense.Name = "btnInstallLicense"
        Me.btnInstallLicense.Size = New System.Drawing.Size(80, 50)
        Me.btnInstallLicense.TabIndex = 41
        Me.btnInstallLicense.Text = "Install  Product License"
        Me.btnInstallLicense.UseVisualStyleBackColor = True
        '
        'txtLicenseResult
        '
        Me.txtLicenseResult.AutoSize = True
        Me.txtLicenseResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseResult.Location = New System.Drawing.Point(7, 103)
        Me.txtLicenseResult.Name = "txtLicenseResult"
        Me.txtLicenseResult.Size = New System.Drawing.Size(80, 13)
        Me.txtLicenseResult.TabIndex = 40
        Me.txtLicenseResult.Text = "License Status:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Product Key:"
        '
        'txtLicenseStatus
        '
        Me.txtLicenseStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseStatus.Location = New System.Drawing.Point(91, 100)
        Me.txtLicenseStatus.Name = "txtLicenseStatus"
        Me.txtLicenseStatus.ReadOnly = True
        Me.txtLicenseStatus.Size = New System.Drawing.Size(403, 20)
        Me.txtLicenseStatus.TabIndex = 38
        '
        'txtProductKey
        '
        Me.txtProductKey.Location = New System.Drawing.Point(93, 33)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.ReadOnly = True
        Me.txtProductKey.Size = New System.Drawing.Size(432, 20)
        Me.txtProductKey.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(162, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "License Server Port:"
        '
        'txtPort
        '
        Me.txtPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort.Location = New System.Drawing.Point(165, 34)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(100, 20)
        Me.txtPort.TabIndex = 33
        '
        'txtCheckStatusResult
        '
        Me.txtCheckStatusResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckStatusResult.Location = New System.Drawing.Point(91, 126)
        Me.txtCheckStatusResult.Name = "txtCheckStatusResult"
        Me.txtCheckStatusResult.ReadOnly = True
        Me.txtCheckStatusResult.Size = New System.Drawing.Size(403, 20)
        Me.txtCheckStatusResult.TabIndex = 52
        '
        'txtLicenseType
        '
        Me.txtLicenseType.Location = New System.Drawing.Point(93, 10)
        Me.txtLicenseType.Name = "txtLicenseType"
        Me.txtLicenseType.ReadOnly = True
        Me.txtLicenseType.Size = New System.Drawing.Size(433, 20)
        Me.txtLicenseType.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "License Type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Server Mesg:"
        '
        'gbxConcurrentUser
        '
        Me.gbxConcurrentUser.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.gbxConcurrentUser.Controls.Add(Me.Label10)
        Me.gbxConcurrentUser.Controls.Add(Me.txtServerCheckInterval)
        Me.gbxConcurrentUser.Controls.Add(Me.chkServerTimeout)
        Me.gbxConcurrentUser.Controls.Add(Me.Label9)
        Me.gbxConcurrentUser.Controls.Add(Me.txtServerTime)
        Me.gbxConcurrentUser.Controls.Add(Me.chkConcurrentUser)
        Me.gbxConcurrentUser.Controls.Add(Me.chkValidLicense)
        Me.gbxConcurrentUser.Controls.Add(Me.txtCheckStatusResult)
        Me.gbxConcurrentUser.Controls.Add(Me.Label3)
        Me.gbxConcurrentUser.Controls.Add(Me.txtLicenseStatus)
        Me.gbxConcurrentUser.Controls.Add(Me.txtLicenseResult)
        Me.gbxConcurrentUser.Controls.Add(Me.txtPort)
        Me.gbxConcurrentUser.Controls.Add(Me.Label1)
        Me.gbxConcurrentUser.Controls.Add(Me.txtTcpAddress)
        Me.gbxConcurrentUser.Controls.Add(Me.Label5)
        Me.gbxConcurrentUser.Controls.Add(Me.btnCheckServer)
        Me.gbxConcurrentUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxConcurrentUser.Location = New System.Drawing.Point(12, 63)
        Me.gbxConcurrentUser.Name = "gbxConcurrentUser"
        Me.gbxConcurrentUser.Size = New System.Drawing.Size(514, 156)
        Me.gbxConcurrentUser.TabIndex = 55
        Me.gbxConcurrentUser.TabStop = False
        Me.gbxConcurrentUser.Text = "Concurrent User License:"
        '
        'gbxLeaseUser
        '
        Me.gbxLeaseUser.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.gbxLeaseUser.Controls.Add(Me.btnCancelLease)
        Me.gbxLeaseUser.Controls.Add(Me.Label8)
        Me.gbxLeaseUser.Controls.Add(Me.txtMLD)
        Me.gbxLeaseUser.Controls.Add(Me.Label7)
        Me.gbxLeaseUser.Controls.Add(Me.txtLE)
        Me.gbxLeaseUser.Controls.Add(Me.btnRenewLease)
        Me.gbxLeaseUser.Controls.Add(Me.Label6)
        Me.gbxLeaseUser.Controls.Add(Me.dtpLeaseExpiration)
        Me.gbxLeaseUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxLeaseUser.Location = New System.Drawing.Point(12, 227)
        Me.gbxLeaseUser.Name = "gbxLeaseUser"
        Me.gbxLeaseUser.Size = New System.Drawing.Size(514, 88)
        Me.gbxLeaseUser.TabIndex = 56
        Me.gbxLeaseUser.TabStop = False
        Me.gbxLeaseUser.Text = "Leased User License:"
        '
        'btnCancelLease
        '
        Me.btnCancelLease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelLease.ForeColor = System.Drawing.Color.Red
        Me.btnCancelLease.Location = New System.Drawing.Point(426, 54)
        Me.btnCancelLease.Name = "btnCancelLease"
        Me.btnCancelLease.Size = New System.Drawing.Size(83, 23)
        Me.btnCancelLease.TabIndex = 53
        Me.btnCancelLease.Text = "Cancel Lease"
        Me.btnCancelLease.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 13)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Desired Lease Expiration:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(446, 324)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 50)
        Me.btnClose.TabIndex = 57
        Me.btnClose.Text = "OK"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkValidLicense
        '
        Me.chkValidLicense.AutoSize = True
        Me.chkValidLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValidLicense.Location = New System.Drawing.Point(10, 62)
        Me.chkValidLicense.Name = "chkValidLicense"
        Me.chkValidLicense.Size = New System.Drawing.Size(89, 17)
        Me.chkValidLicense.TabIndex = 55
        Me.chkValidLicense.Text = "License Valid"
        Me.chkValidLicense.UseVisualStyleBackColor = True
        '
        'chkConcurrentUser
        '
        Me.chkConcurrentUser.AutoSize = True
        Me.chkConcurrentUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConcurrentUser.Location = New System.Drawing.Point(114, 62)
        Me.chkConcurrentUser.Name = "chkConcurrentUser"
        Me.chkConcurrentUser.Size = New System.Drawing.Size(103, 17)
        Me.chkConcurrentUser.TabIndex = 56
        Me.chkConcurrentUser.Text = "Concurrent User"
        Me.chkConcurrentUser.UseVisualStyleBackColor = True
        '
        'txtServerTime
        '
        Me.txtServerTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerTime.Location = New System.Drawing.Point(357, 34)
        Me.txtServerTime.Name = "txtServerTime"
        Me.txtServerTime.Size = New System.Drawing.Size(143, 20)
        Me.txtServerTime.TabIndex = 57
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(355, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Last Check Time:"
        '
        'chkServerTimeout
        '
        Me.chkServerTimeout.AutoSize = True
        Me.chkServerTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkServerTimeout.Location = New System.Drawing.Point(223, 62)
        Me.chkServerTimeout.Name = "chkServerTimeout"
        Me.chkServerTimeout.Size = New System.Drawing.Size(98, 17)
        Me.chkServerTimeout.TabIndex = 59
        Me.chkServerTimeout.Text = "Server Timeout"
        Me.chkServerTimeout.UseVisualStyleBackColor = True
        '
        'txtServerCheckInterval
        '
        Me.txtServerCheckInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerCheckInterval.Location = New System.Drawing.Point(275, 34)
        Me.txtServerCheckInterval.Name = "txtServerCheckInterval"
        Me.txtServerCheckInterval.Size = New System.Drawing.Size(73, 20)
        Me.txtServerCheckInterval.TabIndex = 60
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(272, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "Check Interval:"
        '
        'frmLicenseStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 382)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbxLeaseUser)
        Me.Controls.Add(Me.gbxConcurrentUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnInstallLicense)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.txtLicenseType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLicenseStatus"
        Me.gbxConcurrentUser.ResumeLayout(False)
        Me.gbxConcurrentUser.PerformLayout()
        Me.gbxLeaseUser.ResumeLayout(False)
        Me.gbxLeaseUser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLE As System.Windows.Forms.TextBox
    Friend WithEvents txtMLD As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnRenewLease As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpLeaseExpiration As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCheckServer As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTcpAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnInstallLicense As System.Windows.Forms.Button
    Friend WithEvents txtLicenseResult As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckStatusResult As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbxConcurrentUser As System.Windows.Forms.GroupBox
    Friend WithEvents gbxLeaseUser As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCancelLease As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtServerCheckInterval As System.Windows.Forms.TextBox
    Friend WithEvents chkServerTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtServerTime As System.Windows.Forms.TextBox
    Friend WithEvents chkConcurrentUser As System.Windows.Forms.CheckBox
    Friend WithEvents chkValidLicense As System.Windows.Forms.CheckBox
End Class
