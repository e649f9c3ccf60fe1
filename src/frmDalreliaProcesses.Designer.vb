<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDalreliaProcesses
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDalreliaProcesses))
        Me.colProcessNumber = New System.Windows.Forms.ColumnHeader
        Me.colMachineName = New System.Windows.Forms.ColumnHeader
        Me.colSessionID = New System.Windows.Forms.ColumnHeader
        Me.lvwProcesses = New System.Windows.Forms.ListView
        Me.colProcessName = New System.Windows.Forms.ColumnHeader
        Me.colPrivMem = New System.Windows.Forms.ColumnHeader
        Me.colPagedMem = New System.Windows.Forms.ColumnHeader
        Me.colPriority = New System.Windows.Forms.ColumnHeader
        Me.colStartTime = New System.Windows.Forms.ColumnHeader
        Me.Responding = New System.Windows.Forms.ColumnHeader
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnGetProcesses = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtProcessName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblProcessesFound = New System.Windows.Forms.Label
        Me.txtMachineName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'colProcessNumber
        '
        Me.colProcessNumber.Text = "ProcessID"
        Me.colProcessNumber.Width = 70
        '
        'colMachineName
        '
        Me.colMachineName.Text = "Machine Name"
        Me.colMachineName.Width = 160
        '
        'colSessionID
        '
        Me.colSessionID.Text = "SessionID"
        Me.colSessionID.Width = 70
        '
        'lvwProcesses
        '
        Me.lvwProcesses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colProcessNumber, Me.colSessionID, Me.colProcessName, Me.colMachineName, Me.colPrivMem, Me.colPagedMem, Me.colPriority, Me.colStartTime, Me.Responding})
        Me.lvwProcesses.FullRowSelect = True
        Me.lvwProcesses.Location = New System.Drawing.Point(16, 38)
        Me.lvwProcesses.Name = "lvwProcesses"
        Me.lvwProcesses.Size = New System.Drawing.Size(868, 234)
        Me.lvwProcesses.TabIndex = 45
        Me.lvwProcesses.UseCompatibleStateImageBehavior = False
        Me.lvwProcesses.View = System.Windows.Forms.View.Details
        '
        'colProcessName
        '
        Me.colProcessName.Text = "Process Name"
        Me.colProcessName.Width = 150
        '
        'colPrivMem
        '
        Me.colPrivMem.Text = "Priv Mem"
        Me.colPrivMem.Width = 70
        '
        'colPagedMem
        '
        Me.colPagedMem.Text = "Paged Mem"
        '
        'colPriority
        '
        Me.colPriority.Text = "Priority"
        '
        'colStartTime
        '
        Me.colStartTime.Text = "Start Time"
        Me.colStartTime.Width = 125
        '
        'Responding
        '
        Me.Responding.Text = "Responding"
        Me.Responding.Width = 80
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(801, 371)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(83, 40)
        Me.btnExit.TabIndex = 44
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnGetProcesses
        '
        Me.btnGetProcesses.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetProcesses.Location = New System.Drawing.Point(491, 30)
        Me.btnGetProcesses.Name = "btnGetProcesses"
        Me.btnGetProcesses.Size = New System.Drawing.Size(75, 40)
        Me.btnGetProcesses.TabIndex = 43
        Me.btnGetProcesses.Text = "Get Processes"
        Me.btnGetProcesses.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(223, 24)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Application Processes:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Process Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProcessName
        '
        Me.txtProcessName.Location = New System.Drawing.Point(91, 28)
        Me.txtProcessName.Name = "txtProcessName"
        Me.txtProcessName.Size = New System.Drawing.Size(394, 20)
        Me.txtProcessName.TabIndex = 46
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblProcessesFound)
        Me.GroupBox1.Controls.Add(Me.txtMachineName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtProcessName)
        Me.GroupBox1.Controls.Add(Me.btnGetProcesses)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(713, 130)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Get Processes:"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.WarningHS
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(421, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 38)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "Save As DalreLia Process Name"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(88, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(310, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Caution: This will impact how DalreLia checks the License file"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Save the Process Name as the ""DalreLia Process Name"""
        '
        'lblProcessesFound
        '
        Me.lblProcessesFound.AutoSize = True
        Me.lblProcessesFound.Location = New System.Drawing.Point(572, 44)
        Me.lblProcessesFound.Name = "lblProcessesFound"
        Me.lblProcessesFound.Size = New System.Drawing.Size(92, 13)
        Me.lblProcessesFound.TabIndex = 49
        Me.lblProcessesFound.Text = "Processes Found:"
        '
        'txtMachineName
        '
        Me.txtMachineName.Location = New System.Drawing.Point(91, 55)
        Me.txtMachineName.Name = "txtMachineName"
        Me.txtMachineName.Size = New System.Drawing.Size(394, 20)
        Me.txtMachineName.TabIndex = 48
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Machine Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDalreliaProcesses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 423)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwProcesses)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDalreliaProcesses"
        Me.Text = "DalreLia Diagnostics"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents colProcessNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMachineName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSessionID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwProcesses As System.Windows.Forms.ListView
    Friend WithEvents colProcessName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrivMem As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnGetProcesses As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProcessName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMachineName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colPagedMem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPriority As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStartTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents Responding As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblProcessesFound As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
