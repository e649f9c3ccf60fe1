<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskSpecialColors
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskSpecialColors))
        Me.lblFrozenTaskColor = New System.Windows.Forms.Label
        Me.lblImpactedTasksColor = New System.Windows.Forms.Label
        Me.lblCriticalPathColor = New System.Windows.Forms.Label
        Me.gbxTaskColors = New System.Windows.Forms.GroupBox
        Me.pbxTaskShadow = New System.Windows.Forms.PictureBox
        Me.lblTaskShadow = New System.Windows.Forms.Label
        Me.tbarTaskShadow = New System.Windows.Forms.TrackBar
        Me.Label7 = New System.Windows.Forms.Label
        Me.pbxTaskConstrained = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudTaskHighLightHeightInches = New System.Windows.Forms.NumericUpDown
        Me.lblTaskConstrained = New System.Windows.Forms.Label
        Me.tbarTaskConstrained = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTaskNoWork = New System.Windows.Forms.Label
        Me.pbxTaskNoWork = New System.Windows.Forms.PictureBox
        Me.tbarTaskNoWork = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblFrozen = New System.Windows.Forms.Label
        Me.lblImpacted = New System.Windows.Forms.Label
        Me.lblCriticalPath = New System.Windows.Forms.Label
        Me.lblNoPredecessors = New System.Windows.Forms.Label
        Me.lblSuccessor = New System.Windows.Forms.Label
        Me.lblPredecessor = New System.Windows.Forms.Label
        Me.lblSelected = New System.Windows.Forms.Label
        Me.pbxFrozen = New System.Windows.Forms.PictureBox
        Me.pbxImpactedTasks = New System.Windows.Forms.PictureBox
        Me.pbxCriticalPath = New System.Windows.Forms.PictureBox
        Me.pbxNoPredecessors = New System.Windows.Forms.PictureBox
        Me.pbxSuccessor = New System.Windows.Forms.PictureBox
        Me.pbxPredecessor = New System.Windows.Forms.PictureBox
        Me.pbxSelectedTask = New System.Windows.Forms.PictureBox
        Me.tbarFrozen = New System.Windows.Forms.TrackBar
        Me.tbarImpacted = New System.Windows.Forms.TrackBar
        Me.tbarCriticalPath = New System.Windows.Forms.TrackBar
        Me.tbarNoPreds = New System.Windows.Forms.TrackBar
        Me.tbarSuccessor = New System.Windows.Forms.TrackBar
        Me.tbarPredecessor = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbarSelected = New System.Windows.Forms.TrackBar
        Me.lblSuccessorTaskColor = New System.Windows.Forms.Label
        Me.lblNoPredTaskColor = New System.Windows.Forms.Label
        Me.lblPredecessorTaskColor = New System.Windows.Forms.Label
        Me.lblSelectedTaskColor = New System.Windows.Forms.Label
        Me.prtScreen = New System.Drawing.Printing.PrintDocument
        Me.OK_Button = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnApply = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.gbxTaskColors.SuspendLayout()
        CType(Me.pbxTaskShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTaskShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskConstrained, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskHighLightHeightInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTaskConstrained, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskNoWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTaskNoWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxFrozen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxImpactedTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxCriticalPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxNoPredecessors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxSuccessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPredecessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxSelectedTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarFrozen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarImpacted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarCriticalPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarNoPreds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarSuccessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarPredecessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFrozenTaskColor
        '
        Me.lblFrozenTaskColor.AutoSize = True
        Me.lblFrozenTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrozenTaskColor.Location = New System.Drawing.Point(48, 149)
        Me.lblFrozenTaskColor.Name = "lblFrozenTaskColor"
        Me.lblFrozenTaskColor.Size = New System.Drawing.Size(76, 13)
        Me.lblFrozenTaskColor.TabIndex = 14
        Me.lblFrozenTaskColor.Text = "Frozen Activity"
        '
        'lblImpactedTasksColor
        '
        Me.lblImpactedTasksColor.AutoSize = True
        Me.lblImpactedTasksColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpactedTasksColor.Location = New System.Drawing.Point(48, 129)
        Me.lblImpactedTasksColor.Name = "lblImpactedTasksColor"
        Me.lblImpactedTasksColor.Size = New System.Drawing.Size(96, 13)
        Me.lblImpactedTasksColor.TabIndex = 13
        Me.lblImpactedTasksColor.Text = "Impacted Activities"
        '
        'lblCriticalPathColor
        '
        Me.lblCriticalPathColor.AutoSize = True
        Me.lblCriticalPathColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriticalPathColor.Location = New System.Drawing.Point(48, 110)
        Me.lblCriticalPathColor.Name = "lblCriticalPathColor"
        Me.lblCriticalPathColor.Size = New System.Drawing.Size(63, 13)
        Me.lblCriticalPathColor.TabIndex = 11
        Me.lblCriticalPathColor.Text = "Critical Path"
        '
        'gbxTaskColors
        '
        Me.gbxTaskColors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxTaskColors.Controls.Add(Me.pbxTaskShadow)
        Me.gbxTaskColors.Controls.Add(Me.lblTaskShadow)
        Me.gbxTaskColors.Controls.Add(Me.tbarTaskShadow)
        Me.gbxTaskColors.Controls.Add(Me.Label7)
        Me.gbxTaskColors.Controls.Add(Me.pbxTaskConstrained)
        Me.gbxTaskColors.Controls.Add(Me.Label4)
        Me.gbxTaskColors.Controls.Add(Me.Label2)
        Me.gbxTaskColors.Controls.Add(Me.nudTaskHighLightHeightInches)
        Me.gbxTaskColors.Controls.Add(Me.lblTaskConstrained)
        Me.gbxTaskColors.Controls.Add(Me.tbarTaskConstrained)
        Me.gbxTaskColors.Controls.Add(Me.Label5)
        Me.gbxTaskColors.Controls.Add(Me.lblTaskNoWork)
        Me.gbxTaskColors.Controls.Add(Me.pbxTaskNoWork)
        Me.gbxTaskColors.Controls.Add(Me.tbarTaskNoWork)
        Me.gbxTaskColors.Controls.Add(Me.Label3)
        Me.gbxTaskColors.Controls.Add(Me.lblFrozen)
        Me.gbxTaskColors.Controls.Add(Me.lblImpacted)
        Me.gbxTaskColors.Controls.Add(Me.lblCriticalPath)
        Me.gbxTaskColors.Controls.Add(Me.lblNoPredecessors)
        Me.gbxTaskColors.Controls.Add(Me.lblSuccessor)
        Me.gbxTaskColors.Controls.Add(Me.lblPredecessor)
        Me.gbxTaskColors.Controls.Add(Me.lblSelected)
        Me.gbxTaskColors.Controls.Add(Me.pbxFrozen)
        Me.gbxTaskColors.Controls.Add(Me.pbxImpactedTasks)
        Me.gbxTaskColors.Controls.Add(Me.pbxCriticalPath)
        Me.gbxTaskColors.Controls.Add(Me.pbxNoPredecessors)
        Me.gbxTaskColors.Controls.Add(Me.pbxSuccessor)
        Me.gbxTaskColors.Controls.Add(Me.pbxPredecessor)
        Me.gbxTaskColors.Controls.Add(Me.pbxSelectedTask)
        Me.gbxTaskColors.Controls.Add(Me.tbarFrozen)
        Me.gbxTaskColors.Controls.Add(Me.tbarImpacted)
        Me.gbxTaskColors.Controls.Add(Me.tbarCriticalPath)
        Me.gbxTaskColors.Controls.Add(Me.tbarNoPreds)
        Me.gbxTaskColors.Controls.Add(Me.tbarSuccessor)
        Me.gbxTaskColors.Controls.Add(Me.tbarPredecessor)
        Me.gbxTaskColors.Controls.Add(Me.Label1)
        Me.gbxTaskColors.Controls.Add(Me.tbarSelected)
        Me.gbxTaskColors.Controls.Add(Me.lblSuccessorTaskColor)
        Me.gbxTaskColors.Controls.Add(Me.lblNoPredTaskColor)
        Me.gbxTaskColors.Controls.Add(Me.lblPredecessorTaskColor)
        Me.gbxTaskColors.Controls.Add(Me.lblSelectedTaskColor)
        Me.gbxTaskColors.Controls.Add(Me.lblFrozenTaskColor)
        Me.gbxTaskColors.Controls.Add(Me.lblImpactedTasksColor)
        Me.gbxTaskColors.Controls.Add(Me.lblCriticalPathColor)
        Me.gbxTaskColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxTaskColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskColors.Location = New System.Drawing.Point(0, 0)
        Me.gbxTaskColors.Name = "gbxTaskColors"
        Me.gbxTaskColors.Size = New System.Drawing.Size(347, 265)
        Me.gbxTaskColors.TabIndex = 7
        Me.gbxTaskColors.TabStop = False
        Me.gbxTaskColors.Text = "Display Colors"
        '
        'pbxTaskShadow
        '
        Me.pbxTaskShadow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxTaskShadow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskShadow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxTaskShadow.Location = New System.Drawing.Point(7, 206)
        Me.pbxTaskShadow.Name = "pbxTaskShadow"
        Me.pbxTaskShadow.Size = New System.Drawing.Size(39, 20)
        Me.pbxTaskShadow.TabIndex = 67
        Me.pbxTaskShadow.TabStop = False
        '
        'lblTaskShadow
        '
        Me.lblTaskShadow.AutoSize = True
        Me.lblTaskShadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskShadow.Location = New System.Drawing.Point(307, 206)
        Me.lblTaskShadow.Name = "lblTaskShadow"
        Me.lblTaskShadow.Size = New System.Drawing.Size(33, 13)
        Me.lblTaskShadow.TabIndex = 68
        Me.lblTaskShadow.Text = "100%"
        '
        'tbarTaskShadow
        '
        Me.tbarTaskShadow.AutoSize = False
        Me.tbarTaskShadow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarTaskShadow.LargeChange = 10
        Me.tbarTaskShadow.Location = New System.Drawing.Point(151, 209)
        Me.tbarTaskShadow.Maximum = 255
        Me.tbarTaskShadow.Name = "tbarTaskShadow"
        Me.tbarTaskShadow.Size = New System.Drawing.Size(159, 17)
        Me.tbarTaskShadow.SmallChange = 5
        Me.tbarTaskShadow.TabIndex = 66
        Me.tbarTaskShadow.TickFrequency = 25
        Me.tbarTaskShadow.Value = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Shadow Activity"
        '
        'pbxTaskConstrained
        '
        Me.pbxTaskConstrained.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxTaskConstrained.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskConstrained.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxTaskConstrained.Location = New System.Drawing.Point(7, 186)
        Me.pbxTaskConstrained.Name = "pbxTaskConstrained"
        Me.pbxTaskConstrained.Size = New System.Drawing.Size(39, 20)
        Me.pbxTaskConstrained.TabIndex = 60
        Me.pbxTaskConstrained.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "in"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(249, 13)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Activity Critical/Impacted Highlight Height:"
        '
        'nudTaskHighLightHeightInches
        '
        Me.nudTaskHighLightHeightInches.DecimalPlaces = 2
        Me.nudTaskHighLightHeightInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskHighLightHeightInches.Location = New System.Drawing.Point(262, 237)
        Me.nudTaskHighLightHeightInches.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudTaskHighLightHeightInches.Minimum = New Decimal(New Integer() {4, 0, 0, 131072})
        Me.nudTaskHighLightHeightInches.Name = "nudTaskHighLightHeightInches"
        Me.nudTaskHighLightHeightInches.Size = New System.Drawing.Size(61, 20)
        Me.nudTaskHighLightHeightInches.TabIndex = 62
        Me.nudTaskHighLightHeightInches.Value = New Decimal(New Integer() {4, 0, 0, 131072})
        '
        'lblTaskConstrained
        '
        Me.lblTaskConstrained.AutoSize = True
        Me.lblTaskConstrained.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskConstrained.Location = New System.Drawing.Point(307, 186)
        Me.lblTaskConstrained.Name = "lblTaskConstrained"
        Me.lblTaskConstrained.Size = New System.Drawing.Size(33, 13)
        Me.lblTaskConstrained.TabIndex = 61
        Me.lblTaskConstrained.Text = "100%"
        '
        'tbarTaskConstrained
        '
        Me.tbarTaskConstrained.AutoSize = False
        Me.tbarTaskConstrained.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarTaskConstrained.LargeChange = 10
        Me.tbarTaskConstrained.Location = New System.Drawing.Point(151, 189)
        Me.tbarTaskConstrained.Maximum = 255
        Me.tbarTaskConstrained.Name = "tbarTaskConstrained"
        Me.tbarTaskConstrained.Size = New System.Drawing.Size(159, 17)
        Me.tbarTaskConstrained.SmallChange = 5
        Me.tbarTaskConstrained.TabIndex = 59
        Me.tbarTaskConstrained.TickFrequency = 25
        Me.tbarTaskConstrained.Value = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Constrained"
        '
        'lblTaskNoWork
        '
        Me.lblTaskNoWork.AutoSize = True
        Me.lblTaskNoWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskNoWork.Location = New System.Drawing.Point(307, 166)
        Me.lblTaskNoWork.Name = "lblTaskNoWork"
        Me.lblTaskNoWork.Size = New System.Drawing.Size(33, 13)
        Me.lblTaskNoWork.TabIndex = 57
        Me.lblTaskNoWork.Text = "100%"
        '
        'pbxTaskNoWork
        '
        Me.pbxTaskNoWork.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxTaskNoWork.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskNoWork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxTaskNoWork.Location = New System.Drawing.Point(7, 166)
        Me.pbxTaskNoWork.Name = "pbxTaskNoWork"
        Me.pbxTaskNoWork.Size = New System.Drawing.Size(39, 20)
        Me.pbxTaskNoWork.TabIndex = 56
        Me.pbxTaskNoWork.TabStop = False
        '
        'tbarTaskNoWork
        '
        Me.tbarTaskNoWork.AutoSize = False
        Me.tbarTaskNoWork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarTaskNoWork.LargeChange = 10
        Me.tbarTaskNoWork.Location = New System.Drawing.Point(151, 169)
        Me.tbarTaskNoWork.Maximum = 255
        Me.tbarTaskNoWork.Name = "tbarTaskNoWork"
        Me.tbarTaskNoWork.Size = New System.Drawing.Size(159, 17)
        Me.tbarTaskNoWork.SmallChange = 5
        Me.tbarTaskNoWork.TabIndex = 55
        Me.tbarTaskNoWork.TickFrequency = 25
        Me.tbarTaskNoWork.Value = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "No Work Duration"
        '
        'lblFrozen
        '
        Me.lblFrozen.AutoSize = True
        Me.lblFrozen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrozen.Location = New System.Drawing.Point(307, 146)
        Me.lblFrozen.Name = "lblFrozen"
        Me.lblFrozen.Size = New System.Drawing.Size(33, 13)
        Me.lblFrozen.TabIndex = 53
        Me.lblFrozen.Text = "100%"
        '
        'lblImpacted
        '
        Me.lblImpacted.AutoSize = True
        Me.lblImpacted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpacted.Location = New System.Drawing.Point(307, 126)
        Me.lblImpacted.Name = "lblImpacted"
        Me.lblImpacted.Size = New System.Drawing.Size(33, 13)
        Me.lblImpacted.TabIndex = 52
        Me.lblImpacted.Text = "100%"
        '
        'lblCriticalPath
        '
        Me.lblCriticalPath.AutoSize = True
        Me.lblCriticalPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriticalPath.Location = New System.Drawing.Point(307, 106)
        Me.lblCriticalPath.Name = "lblCriticalPath"
        Me.lblCriticalPath.Size = New System.Drawing.Size(33, 13)
        Me.lblCriticalPath.TabIndex = 51
        Me.lblCriticalPath.Text = "100%"
        '
        'lblNoPredecessors
        '
        Me.lblNoPredecessors.AutoSize = True
        Me.lblNoPredecessors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPredecessors.Location = New System.Drawing.Point(307, 86)
        Me.lblNoPredecessors.Name = "lblNoPredecessors"
        Me.lblNoPredecessors.Size = New System.Drawing.Size(33, 13)
        Me.lblNoPredecessors.TabIndex = 50
        Me.lblNoPredecessors.Text = "100%"
        '
        'lblSuccessor
        '
        Me.lblSuccessor.AutoSize = True
        Me.lblSuccessor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuccessor.Location = New System.Drawing.Point(307, 66)
        Me.lblSuccessor.Name = "lblSuccessor"
        Me.lblSuccessor.Size = New System.Drawing.Size(33, 13)
        Me.lblSuccessor.TabIndex = 49
        Me.lblSuccessor.Text = "100%"
        '
        'lblPredecessor
        '
        Me.lblPredecessor.AutoSize = True
        Me.lblPredecessor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPredecessor.Location = New System.Drawing.Point(307, 46)
        Me.lblPredecessor.Name = "lblPredecessor"
        Me.lblPredecessor.Size = New System.Drawing.Size(33, 13)
        Me.lblPredecessor.TabIndex = 48
        Me.lblPredecessor.Text = "100%"
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.Location = New System.Drawing.Point(307, 27)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.Size = New System.Drawing.Size(33, 13)
        Me.lblSelected.TabIndex = 46
        Me.lblSelected.Text = "100%"
        '
        'pbxFrozen
        '
        Me.pbxFrozen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxFrozen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxFrozen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxFrozen.Location = New System.Drawing.Point(7, 146)
        Me.pbxFrozen.Name = "pbxFrozen"
        Me.pbxFrozen.Size = New System.Drawing.Size(39, 20)
        Me.pbxFrozen.TabIndex = 43
        Me.pbxFrozen.TabStop = False
        '
        'pbxImpactedTasks
        '
        Me.pbxImpactedTasks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxImpactedTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxImpactedTasks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxImpactedTasks.Location = New System.Drawing.Point(7, 126)
        Me.pbxImpactedTasks.Name = "pbxImpactedTasks"
        Me.pbxImpactedTasks.Size = New System.Drawing.Size(39, 20)
        Me.pbxImpactedTasks.TabIndex = 42
        Me.pbxImpactedTasks.TabStop = False
        '
        'pbxCriticalPath
        '
        Me.pbxCriticalPath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxCriticalPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxCriticalPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxCriticalPath.Location = New System.Drawing.Point(7, 106)
        Me.pbxCriticalPath.Name = "pbxCriticalPath"
        Me.pbxCriticalPath.Size = New System.Drawing.Size(39, 20)
        Me.pbxCriticalPath.TabIndex = 41
        Me.pbxCriticalPath.TabStop = False
        '
        'pbxNoPredecessors
        '
        Me.pbxNoPredecessors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxNoPredecessors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxNoPredecessors.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxNoPredecessors.Location = New System.Drawing.Point(7, 86)
        Me.pbxNoPredecessors.Name = "pbxNoPredecessors"
        Me.pbxNoPredecessors.Size = New System.Drawing.Size(39, 20)
        Me.pbxNoPredecessors.TabIndex = 40
        Me.pbxNoPredecessors.TabStop = False
        '
        'pbxSuccessor
        '
        Me.pbxSuccessor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxSuccessor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxSuccessor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxSuccessor.Location = New System.Drawing.Point(7, 66)
        Me.pbxSuccessor.Name = "pbxSuccessor"
        Me.pbxSuccessor.Size = New System.Drawing.Size(39, 20)
        Me.pbxSuccessor.TabIndex = 39
        Me.pbxSuccessor.TabStop = False
        '
        'pbxPredecessor
        '
        Me.pbxPredecessor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxPredecessor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPredecessor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxPredecessor.Location = New System.Drawing.Point(7, 46)
        Me.pbxPredecessor.Name = "pbxPredecessor"
        Me.pbxPredecessor.Size = New System.Drawing.Size(39, 20)
        Me.pbxPredecessor.TabIndex = 38
        Me.pbxPredecessor.TabStop = False
        '
        'pbxSelectedTask
        '
        Me.pbxSelectedTask.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxSelectedTask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxSelectedTask.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxSelectedTask.Location = New System.Drawing.Point(7, 26)
        Me.pbxSelectedTask.Name = "pbxSelectedTask"
        Me.pbxSelectedTask.Size = New System.Drawing.Size(39, 20)
        Me.pbxSelectedTask.TabIndex = 36
        Me.pbxSelectedTask.TabStop = False
        '
        'tbarFrozen
        '
        Me.tbarFrozen.AutoSize = False
        Me.tbarFrozen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarFrozen.LargeChange = 10
        Me.tbarFrozen.Location = New System.Drawing.Point(151, 149)
        Me.tbarFrozen.Maximum = 255
        Me.tbarFrozen.Name = "tbarFrozen"
        Me.tbarFrozen.Size = New System.Drawing.Size(159, 17)
        Me.tbarFrozen.SmallChange = 5
        Me.tbarFrozen.TabIndex = 35
        Me.tbarFrozen.TickFrequency = 25
        Me.tbarFrozen.Value = 1
        '
        'tbarImpacted
        '
        Me.tbarImpacted.AutoSize = False
        Me.tbarImpacted.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarImpacted.LargeChange = 10
        Me.tbarImpacted.Location = New System.Drawing.Point(151, 129)
        Me.tbarImpacted.Maximum = 255
        Me.tbarImpacted.Name = "tbarImpacted"
        Me.tbarImpacted.Size = New System.Drawing.Size(159, 17)
        Me.tbarImpacted.SmallChange = 5
        Me.tbarImpacted.TabIndex = 34
        Me.tbarImpacted.TickFrequency = 25
        Me.tbarImpacted.Value = 1
        '
        'tbarCriticalPath
        '
        Me.tbarCriticalPath.AutoSize = False
        Me.tbarCriticalPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarCriticalPath.LargeChange = 10
        Me.tbarCriticalPath.Location = New System.Drawing.Point(151, 109)
        Me.tbarCriticalPath.Maximum = 255
        Me.tbarCriticalPath.Name = "tbarCriticalPath"
        Me.tbarCriticalPath.Size = New System.Drawing.Size(159, 17)
        Me.tbarCriticalPath.SmallChange = 5
        Me.tbarCriticalPath.TabIndex = 33
        Me.tbarCriticalPath.TickFrequency = 25
        Me.tbarCriticalPath.Value = 1
        '
        'tbarNoPreds
        '
        Me.tbarNoPreds.AutoSize = False
        Me.tbarNoPreds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarNoPreds.LargeChange = 10
        Me.tbarNoPreds.Location = New System.Drawing.Point(151, 89)
        Me.tbarNoPreds.Maximum = 255
        Me.tbarNoPreds.Name = "tbarNoPreds"
        Me.tbarNoPreds.Size = New System.Drawing.Size(159, 17)
        Me.tbarNoPreds.SmallChange = 5
        Me.tbarNoPreds.TabIndex = 32
        Me.tbarNoPreds.TickFrequency = 25
        Me.tbarNoPreds.Value = 1
        '
        'tbarSuccessor
        '
        Me.tbarSuccessor.AutoSize = False
        Me.tbarSuccessor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarSuccessor.LargeChange = 10
        Me.tbarSuccessor.Location = New System.Drawing.Point(151, 69)
        Me.tbarSuccessor.Maximum = 255
        Me.tbarSuccessor.Name = "tbarSuccessor"
        Me.tbarSuccessor.Size = New System.Drawing.Size(159, 17)
        Me.tbarSuccessor.SmallChange = 5
        Me.tbarSuccessor.TabIndex = 31
        Me.tbarSuccessor.TickFrequency = 25
        Me.tbarSuccessor.Value = 1
        '
        'tbarPredecessor
        '
        Me.tbarPredecessor.AutoSize = False
        Me.tbarPredecessor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarPredecessor.LargeChange = 10
        Me.tbarPredecessor.Location = New System.Drawing.Point(151, 49)
        Me.tbarPredecessor.Maximum = 255
        Me.tbarPredecessor.Name = "tbarPredecessor"
        Me.tbarPredecessor.Size = New System.Drawing.Size(159, 17)
        Me.tbarPredecessor.SmallChange = 5
        Me.tbarPredecessor.TabIndex = 30
        Me.tbarPredecessor.TickFrequency = 25
        Me.tbarPredecessor.Value = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "0% - Transparency - 100%"
        '
        'tbarSelected
        '
        Me.tbarSelected.AutoSize = False
        Me.tbarSelected.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarSelected.LargeChange = 10
        Me.tbarSelected.Location = New System.Drawing.Point(151, 29)
        Me.tbarSelected.Maximum = 255
        Me.tbarSelected.Name = "tbarSelected"
        Me.tbarSelected.Size = New System.Drawing.Size(159, 17)
        Me.tbarSelected.SmallChange = 5
        Me.tbarSelected.TabIndex = 27
        Me.tbarSelected.TickFrequency = 25
        '
        'lblSuccessorTaskColor
        '
        Me.lblSuccessorTaskColor.AutoSize = True
        Me.lblSuccessorTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuccessorTaskColor.Location = New System.Drawing.Point(48, 69)
        Me.lblSuccessorTaskColor.Name = "lblSuccessorTaskColor"
        Me.lblSuccessorTaskColor.Size = New System.Drawing.Size(57, 13)
        Me.lblSuccessorTaskColor.TabIndex = 26
        Me.lblSuccessorTaskColor.Text = "Successor"
        '
        'lblNoPredTaskColor
        '
        Me.lblNoPredTaskColor.AutoSize = True
        Me.lblNoPredTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPredTaskColor.Location = New System.Drawing.Point(48, 89)
        Me.lblNoPredTaskColor.Name = "lblNoPredTaskColor"
        Me.lblNoPredTaskColor.Size = New System.Drawing.Size(101, 13)
        Me.lblNoPredTaskColor.TabIndex = 25
        Me.lblNoPredTaskColor.Text = "Activity w/No Preds"
        '
        'lblPredecessorTaskColor
        '
        Me.lblPredecessorTaskColor.AutoSize = True
        Me.lblPredecessorTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPredecessorTaskColor.Location = New System.Drawing.Point(48, 49)
        Me.lblPredecessorTaskColor.Name = "lblPredecessorTaskColor"
        Me.lblPredecessorTaskColor.Size = New System.Drawing.Size(66, 13)
        Me.lblPredecessorTaskColor.TabIndex = 24
        Me.lblPredecessorTaskColor.Text = "Predecessor"
        '
        'lblSelectedTaskColor
        '
        Me.lblSelectedTaskColor.AutoSize = True
        Me.lblSelectedTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedTaskColor.Location = New System.Drawing.Point(48, 29)
        Me.lblSelectedTaskColor.Name = "lblSelectedTaskColor"
        Me.lblSelectedTaskColor.Size = New System.Drawing.Size(86, 13)
        Me.lblSelectedTaskColor.TabIndex = 20
        Me.lblSelectedTaskColor.Text = "Selected Activity"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(256, 7)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(48, 25)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.11287!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.88713!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnApply, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 265)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(347, 40)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'btnApply
        '
        Me.btnApply.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnApply.Location = New System.Drawing.Point(136, 7)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(48, 25)
        Me.btnApply.TabIndex = 27
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(29, 7)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(48, 25)
        Me.Cancel_Button.TabIndex = 0
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmTaskSpecialColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 305)
        Me.Controls.Add(Me.gbxTaskColors)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskSpecialColors"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Activity Colors"
        Me.gbxTaskColors.ResumeLayout(False)
        Me.gbxTaskColors.PerformLayout()
        CType(Me.pbxTaskShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTaskShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskConstrained, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskHighLightHeightInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTaskConstrained, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskNoWork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTaskNoWork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxFrozen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxImpactedTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxCriticalPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxNoPredecessors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxSuccessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPredecessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxSelectedTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarFrozen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarImpacted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarCriticalPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarNoPreds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarSuccessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarPredecessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFrozenTaskColor As System.Windows.Forms.Label
    Friend WithEvents lblImpactedTasksColor As System.Windows.Forms.Label
    Friend WithEvents lblCriticalPathColor As System.Windows.Forms.Label
    Friend WithEvents gbxTaskColors As System.Windows.Forms.GroupBox
    Friend WithEvents lblSuccessorTaskColor As System.Windows.Forms.Label
    Friend WithEvents lblNoPredTaskColor As System.Windows.Forms.Label
    Friend WithEvents lblPredecessorTaskColor As System.Windows.Forms.Label
    Friend WithEvents lblSelectedTaskColor As System.Windows.Forms.Label
    Friend WithEvents prtScreen As System.Drawing.Printing.PrintDocument
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents tbarSelected As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbarFrozen As System.Windows.Forms.TrackBar
    Friend WithEvents tbarImpacted As System.Windows.Forms.TrackBar
    Friend WithEvents tbarCriticalPath As System.Windows.Forms.TrackBar
    Friend WithEvents tbarNoPreds As System.Windows.Forms.TrackBar
    Friend WithEvents tbarSuccessor As System.Windows.Forms.TrackBar
    Friend WithEvents tbarPredecessor As System.Windows.Forms.TrackBar
    Friend WithEvents pbxSelectedTask As System.Windows.Forms.PictureBox
    Friend WithEvents pbxPredecessor As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFrozen As System.Windows.Forms.PictureBox
    Friend WithEvents pbxImpactedTasks As System.Windows.Forms.PictureBox
    Friend WithEvents pbxCriticalPath As System.Windows.Forms.PictureBox
    Friend WithEvents pbxNoPredecessors As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSuccessor As System.Windows.Forms.PictureBox
    Friend WithEvents lblSelected As System.Windows.Forms.Label
    Friend WithEvents lblFrozen As System.Windows.Forms.Label
    Friend WithEvents lblImpacted As System.Windows.Forms.Label
    Friend WithEvents lblCriticalPath As System.Windows.Forms.Label
    Friend WithEvents lblNoPredecessors As System.Windows.Forms.Label
    Friend WithEvents lblSuccessor As System.Windows.Forms.Label
    Friend WithEvents lblPredecessor As System.Windows.Forms.Label
    Friend WithEvents lblTaskConstrained As System.Windows.Forms.Label
    Friend WithEvents pbxTaskConstrained As System.Windows.Forms.PictureBox
    Friend WithEvents tbarTaskConstrained As System.Windows.Forms.TrackBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTaskNoWork As System.Windows.Forms.Label
    Friend WithEvents pbxTaskNoWork As System.Windows.Forms.PictureBox
    Friend WithEvents tbarTaskNoWork As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudTaskHighLightHeightInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbxTaskShadow As System.Windows.Forms.PictureBox
    Friend WithEvents lblTaskShadow As System.Windows.Forms.Label
    Friend WithEvents tbarTaskShadow As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
