<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyCalendar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDay1 = New System.Windows.Forms.Button
        Me.btnDay2 = New System.Windows.Forms.Button
        Me.btnDay3 = New System.Windows.Forms.Button
        Me.btnDay4 = New System.Windows.Forms.Button
        Me.btnDay7 = New System.Windows.Forms.Button
        Me.btnDay6 = New System.Windows.Forms.Button
        Me.btnDay5 = New System.Windows.Forms.Button
        Me.btnDay14 = New System.Windows.Forms.Button
        Me.btnDay13 = New System.Windows.Forms.Button
        Me.btnDay12 = New System.Windows.Forms.Button
        Me.btnDay11 = New System.Windows.Forms.Button
        Me.btnDay10 = New System.Windows.Forms.Button
        Me.btnDay9 = New System.Windows.Forms.Button
        Me.btnDay8 = New System.Windows.Forms.Button
        Me.btnDay28 = New System.Windows.Forms.Button
        Me.btnDay27 = New System.Windows.Forms.Button
        Me.btnDay26 = New System.Windows.Forms.Button
        Me.btnDay25 = New System.Windows.Forms.Button
        Me.btnDay24 = New System.Windows.Forms.Button
        Me.btnDay23 = New System.Windows.Forms.Button
        Me.btnDay22 = New System.Windows.Forms.Button
        Me.btnDay21 = New System.Windows.Forms.Button
        Me.btnDay20 = New System.Windows.Forms.Button
        Me.btnDay19 = New System.Windows.Forms.Button
        Me.btnDay18 = New System.Windows.Forms.Button
        Me.btnDay17 = New System.Windows.Forms.Button
        Me.btnDay16 = New System.Windows.Forms.Button
        Me.btnDay15 = New System.Windows.Forms.Button
        Me.btnDay42 = New System.Windows.Forms.Button
        Me.btnDay41 = New System.Windows.Forms.Button
        Me.btnDay40 = New System.Windows.Forms.Button
        Me.btnDay39 = New System.Windows.Forms.Button
        Me.btnDay38 = New System.Windows.Forms.Button
        Me.btnDay37 = New System.Windows.Forms.Button
        Me.btnDay36 = New System.Windows.Forms.Button
        Me.btnDay35 = New System.Windows.Forms.Button
        Me.btnDay34 = New System.Windows.Forms.Button
        Me.btnDay33 = New System.Windows.Forms.Button
        Me.btnDay32 = New System.Windows.Forms.Button
        Me.btnDay31 = New System.Windows.Forms.Button
        Me.btnDay30 = New System.Windows.Forms.Button
        Me.btnDay29 = New System.Windows.Forms.Button
        Me.txtToolTip = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnDay1
        '
        Me.btnDay1.BackColor = System.Drawing.Color.LightGray
        Me.btnDay1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay1.Location = New System.Drawing.Point(0, 0)
        Me.btnDay1.Name = "btnDay1"
        Me.btnDay1.Size = New System.Drawing.Size(57, 53)
        Me.btnDay1.TabIndex = 0
        Me.btnDay1.Tag = "1"
        Me.btnDay1.Text = "1"
        Me.btnDay1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay1.UseVisualStyleBackColor = False
        '
        'btnDay2
        '
        Me.btnDay2.BackColor = System.Drawing.Color.LightGray
        Me.btnDay2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay2.Location = New System.Drawing.Point(56, 0)
        Me.btnDay2.Name = "btnDay2"
        Me.btnDay2.Size = New System.Drawing.Size(57, 53)
        Me.btnDay2.TabIndex = 1
        Me.btnDay2.Tag = "2"
        Me.btnDay2.Text = "2"
        Me.btnDay2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay2.UseVisualStyleBackColor = False
        '
        'btnDay3
        '
        Me.btnDay3.BackColor = System.Drawing.Color.LightGray
        Me.btnDay3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay3.Location = New System.Drawing.Point(112, 0)
        Me.btnDay3.Name = "btnDay3"
        Me.btnDay3.Size = New System.Drawing.Size(57, 53)
        Me.btnDay3.TabIndex = 2
        Me.btnDay3.Tag = "3"
        Me.btnDay3.Text = "3"
        Me.btnDay3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay3.UseVisualStyleBackColor = False
        '
        'btnDay4
        '
        Me.btnDay4.BackColor = System.Drawing.Color.LightGray
        Me.btnDay4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay4.Location = New System.Drawing.Point(168, 0)
        Me.btnDay4.Name = "btnDay4"
        Me.btnDay4.Size = New System.Drawing.Size(57, 53)
        Me.btnDay4.TabIndex = 3
        Me.btnDay4.Tag = "4"
        Me.btnDay4.Text = "4"
        Me.btnDay4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay4.UseVisualStyleBackColor = False
        '
        'btnDay7
        '
        Me.btnDay7.BackColor = System.Drawing.Color.LightGray
        Me.btnDay7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay7.Location = New System.Drawing.Point(336, 0)
        Me.btnDay7.Name = "btnDay7"
        Me.btnDay7.Size = New System.Drawing.Size(57, 53)
        Me.btnDay7.TabIndex = 6
        Me.btnDay7.Tag = "7"
        Me.btnDay7.Text = "7"
        Me.btnDay7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay7.UseVisualStyleBackColor = False
        '
        'btnDay6
        '
        Me.btnDay6.BackColor = System.Drawing.Color.LightGray
        Me.btnDay6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay6.Location = New System.Drawing.Point(280, 0)
        Me.btnDay6.Name = "btnDay6"
        Me.btnDay6.Size = New System.Drawing.Size(57, 53)
        Me.btnDay6.TabIndex = 5
        Me.btnDay6.Tag = "6"
        Me.btnDay6.Text = "6"
        Me.btnDay6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay6.UseVisualStyleBackColor = False
        '
        'btnDay5
        '
        Me.btnDay5.BackColor = System.Drawing.Color.LightGray
        Me.btnDay5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay5.Location = New System.Drawing.Point(224, 0)
        Me.btnDay5.Name = "btnDay5"
        Me.btnDay5.Size = New System.Drawing.Size(57, 53)
        Me.btnDay5.TabIndex = 4
        Me.btnDay5.Tag = "5"
        Me.btnDay5.Text = "5"
        Me.btnDay5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay5.UseVisualStyleBackColor = False
        '
        'btnDay14
        '
        Me.btnDay14.BackColor = System.Drawing.Color.LightGray
        Me.btnDay14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay14.Location = New System.Drawing.Point(336, 52)
        Me.btnDay14.Name = "btnDay14"
        Me.btnDay14.Size = New System.Drawing.Size(57, 53)
        Me.btnDay14.TabIndex = 13
        Me.btnDay14.Tag = "14"
        Me.btnDay14.Text = "14"
        Me.btnDay14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay14.UseVisualStyleBackColor = False
        '
        'btnDay13
        '
        Me.btnDay13.BackColor = System.Drawing.Color.LightGray
        Me.btnDay13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay13.Location = New System.Drawing.Point(280, 52)
        Me.btnDay13.Name = "btnDay13"
        Me.btnDay13.Size = New System.Drawing.Size(57, 53)
        Me.btnDay13.TabIndex = 12
        Me.btnDay13.Tag = "13"
        Me.btnDay13.Text = "13"
        Me.btnDay13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay13.UseVisualStyleBackColor = False
        '
        'btnDay12
        '
        Me.btnDay12.BackColor = System.Drawing.Color.LightGray
        Me.btnDay12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay12.Location = New System.Drawing.Point(224, 52)
        Me.btnDay12.Name = "btnDay12"
        Me.btnDay12.Size = New System.Drawing.Size(57, 53)
        Me.btnDay12.TabIndex = 11
        Me.btnDay12.Tag = "12"
        Me.btnDay12.Text = "12"
        Me.btnDay12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay12.UseVisualStyleBackColor = False
        '
        'btnDay11
        '
        Me.btnDay11.BackColor = System.Drawing.Color.LightGray
        Me.btnDay11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay11.Location = New System.Drawing.Point(168, 52)
        Me.btnDay11.Name = "btnDay11"
        Me.btnDay11.Size = New System.Drawing.Size(57, 53)
        Me.btnDay11.TabIndex = 10
        Me.btnDay11.Tag = "11"
        Me.btnDay11.Text = "11"
        Me.btnDay11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay11.UseVisualStyleBackColor = False
        '
        'btnDay10
        '
        Me.btnDay10.BackColor = System.Drawing.Color.LightGray
        Me.btnDay10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay10.Location = New System.Drawing.Point(112, 52)
        Me.btnDay10.Name = "btnDay10"
        Me.btnDay10.Size = New System.Drawing.Size(57, 53)
        Me.btnDay10.TabIndex = 9
        Me.btnDay10.Tag = "10"
        Me.btnDay10.Text = "10"
        Me.btnDay10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay10.UseVisualStyleBackColor = False
        '
        'btnDay9
        '
        Me.btnDay9.BackColor = System.Drawing.Color.LightGray
        Me.btnDay9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay9.Location = New System.Drawing.Point(56, 52)
        Me.btnDay9.Name = "btnDay9"
        Me.btnDay9.Size = New System.Drawing.Size(57, 53)
        Me.btnDay9.TabIndex = 8
        Me.btnDay9.Tag = "9"
        Me.btnDay9.Text = "9"
        Me.btnDay9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay9.UseVisualStyleBackColor = False
        '
        'btnDay8
        '
        Me.btnDay8.BackColor = System.Drawing.Color.LightGray
        Me.btnDay8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay8.Location = New System.Drawing.Point(0, 52)
        Me.btnDay8.Name = "btnDay8"
        Me.btnDay8.Size = New System.Drawing.Size(57, 53)
        Me.btnDay8.TabIndex = 7
        Me.btnDay8.Tag = "8"
        Me.btnDay8.Text = "8"
        Me.btnDay8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay8.UseVisualStyleBackColor = False
        '
        'btnDay28
        '
        Me.btnDay28.BackColor = System.Drawing.Color.LightGray
        Me.btnDay28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay28.Location = New System.Drawing.Point(336, 156)
        Me.btnDay28.Name = "btnDay28"
        Me.btnDay28.Size = New System.Drawing.Size(57, 53)
        Me.btnDay28.TabIndex = 27
        Me.btnDay28.Tag = "28"
        Me.btnDay28.Text = "28"
        Me.btnDay28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay28.UseVisualStyleBackColor = False
        '
        'btnDay27
        '
        Me.btnDay27.BackColor = System.Drawing.Color.LightGray
        Me.btnDay27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay27.Location = New System.Drawing.Point(280, 156)
        Me.btnDay27.Name = "btnDay27"
        Me.btnDay27.Size = New System.Drawing.Size(57, 53)
        Me.btnDay27.TabIndex = 26
        Me.btnDay27.Tag = "27"
        Me.btnDay27.Text = "27"
        Me.btnDay27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay27.UseVisualStyleBackColor = False
        '
        'btnDay26
        '
        Me.btnDay26.BackColor = System.Drawing.Color.LightGray
        Me.btnDay26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay26.Location = New System.Drawing.Point(224, 156)
        Me.btnDay26.Name = "btnDay26"
        Me.btnDay26.Size = New System.Drawing.Size(57, 53)
        Me.btnDay26.TabIndex = 25
        Me.btnDay26.Tag = "26"
        Me.btnDay26.Text = "26"
        Me.btnDay26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay26.UseVisualStyleBackColor = False
        '
        'btnDay25
        '
        Me.btnDay25.BackColor = System.Drawing.Color.LightGray
        Me.btnDay25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay25.Location = New System.Drawing.Point(168, 156)
        Me.btnDay25.Name = "btnDay25"
        Me.btnDay25.Size = New System.Drawing.Size(57, 53)
        Me.btnDay25.TabIndex = 24
        Me.btnDay25.Tag = "25"
        Me.btnDay25.Text = "25"
        Me.btnDay25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay25.UseVisualStyleBackColor = False
        '
        'btnDay24
        '
        Me.btnDay24.BackColor = System.Drawing.Color.LightGray
        Me.btnDay24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay24.Location = New System.Drawing.Point(112, 156)
        Me.btnDay24.Name = "btnDay24"
        Me.btnDay24.Size = New System.Drawing.Size(57, 53)
        Me.btnDay24.TabIndex = 23
        Me.btnDay24.Tag = "24"
        Me.btnDay24.Text = "24"
        Me.btnDay24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay24.UseVisualStyleBackColor = False
        '
        'btnDay23
        '
        Me.btnDay23.BackColor = System.Drawing.Color.LightGray
        Me.btnDay23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay23.Location = New System.Drawing.Point(56, 156)
        Me.btnDay23.Name = "btnDay23"
        Me.btnDay23.Size = New System.Drawing.Size(57, 53)
        Me.btnDay23.TabIndex = 22
        Me.btnDay23.Tag = "23"
        Me.btnDay23.Text = "23"
        Me.btnDay23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay23.UseVisualStyleBackColor = False
        '
        'btnDay22
        '
        Me.btnDay22.BackColor = System.Drawing.Color.LightGray
        Me.btnDay22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay22.Location = New System.Drawing.Point(0, 156)
        Me.btnDay22.Name = "btnDay22"
        Me.btnDay22.Size = New System.Drawing.Size(57, 53)
        Me.btnDay22.TabIndex = 21
        Me.btnDay22.Tag = "22"
        Me.btnDay22.Text = "22"
        Me.btnDay22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay22.UseVisualStyleBackColor = False
        '
        'btnDay21
        '
        Me.btnDay21.BackColor = System.Drawing.Color.LightGray
        Me.btnDay21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay21.Location = New System.Drawing.Point(336, 104)
        Me.btnDay21.Name = "btnDay21"
        Me.btnDay21.Size = New System.Drawing.Size(57, 53)
        Me.btnDay21.TabIndex = 20
        Me.btnDay21.Tag = "21"
        Me.btnDay21.Text = "21"
        Me.btnDay21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay21.UseVisualStyleBackColor = False
        '
        'btnDay20
        '
        Me.btnDay20.BackColor = System.Drawing.Color.LightGray
        Me.btnDay20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay20.Location = New System.Drawing.Point(280, 104)
        Me.btnDay20.Name = "btnDay20"
        Me.btnDay20.Size = New System.Drawing.Size(57, 53)
        Me.btnDay20.TabIndex = 19
        Me.btnDay20.Tag = "20"
        Me.btnDay20.Text = "20"
        Me.btnDay20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay20.UseVisualStyleBackColor = False
        '
        'btnDay19
        '
        Me.btnDay19.BackColor = System.Drawing.Color.LightGray
        Me.btnDay19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay19.Location = New System.Drawing.Point(224, 104)
        Me.btnDay19.Name = "btnDay19"
        Me.btnDay19.Size = New System.Drawing.Size(57, 53)
        Me.btnDay19.TabIndex = 18
        Me.btnDay19.Tag = "19"
        Me.btnDay19.Text = "19"
        Me.btnDay19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay19.UseVisualStyleBackColor = False
        '
        'btnDay18
        '
        Me.btnDay18.BackColor = System.Drawing.Color.LightGray
        Me.btnDay18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay18.Location = New System.Drawing.Point(168, 104)
        Me.btnDay18.Name = "btnDay18"
        Me.btnDay18.Size = New System.Drawing.Size(57, 53)
        Me.btnDay18.TabIndex = 17
        Me.btnDay18.Tag = "18"
        Me.btnDay18.Text = "18"
        Me.btnDay18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay18.UseVisualStyleBackColor = False
        '
        'btnDay17
        '
        Me.btnDay17.BackColor = System.Drawing.Color.LightGray
        Me.btnDay17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay17.Location = New System.Drawing.Point(112, 104)
        Me.btnDay17.Name = "btnDay17"
        Me.btnDay17.Size = New System.Drawing.Size(57, 53)
        Me.btnDay17.TabIndex = 16
        Me.btnDay17.Tag = "17"
        Me.btnDay17.Text = "17"
        Me.btnDay17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay17.UseVisualStyleBackColor = False
        '
        'btnDay16
        '
        Me.btnDay16.BackColor = System.Drawing.Color.LightGray
        Me.btnDay16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay16.Location = New System.Drawing.Point(56, 104)
        Me.btnDay16.Name = "btnDay16"
        Me.btnDay16.Size = New System.Drawing.Size(57, 53)
        Me.btnDay16.TabIndex = 15
        Me.btnDay16.Tag = "16"
        Me.btnDay16.Text = "16"
        Me.btnDay16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay16.UseVisualStyleBackColor = False
        '
        'btnDay15
        '
        Me.btnDay15.BackColor = System.Drawing.Color.LightGray
        Me.btnDay15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay15.Location = New System.Drawing.Point(0, 104)
        Me.btnDay15.Name = "btnDay15"
        Me.btnDay15.Size = New System.Drawing.Size(57, 53)
        Me.btnDay15.TabIndex = 14
        Me.btnDay15.Tag = "15"
        Me.btnDay15.Text = "15"
        Me.btnDay15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay15.UseVisualStyleBackColor = False
        '
        'btnDay42
        '
        Me.btnDay42.BackColor = System.Drawing.Color.LightGray
        Me.btnDay42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay42.Location = New System.Drawing.Point(336, 260)
        Me.btnDay42.Name = "btnDay42"
        Me.btnDay42.Size = New System.Drawing.Size(57, 53)
        Me.btnDay42.TabIndex = 41
        Me.btnDay42.Tag = "42"
        Me.btnDay42.Text = "42"
        Me.btnDay42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay42.UseVisualStyleBackColor = False
        '
        'btnDay41
        '
        Me.btnDay41.BackColor = System.Drawing.Color.LightGray
        Me.btnDay41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay41.Location = New System.Drawing.Point(280, 260)
        Me.btnDay41.Name = "btnDay41"
        Me.btnDay41.Size = New System.Drawing.Size(57, 53)
        Me.btnDay41.TabIndex = 40
        Me.btnDay41.Tag = "41"
        Me.btnDay41.Text = "41"
        Me.btnDay41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay41.UseVisualStyleBackColor = False
        '
        'btnDay40
        '
        Me.btnDay40.BackColor = System.Drawing.Color.LightGray
        Me.btnDay40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay40.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay40.Location = New System.Drawing.Point(224, 260)
        Me.btnDay40.Name = "btnDay40"
        Me.btnDay40.Size = New System.Drawing.Size(57, 53)
        Me.btnDay40.TabIndex = 39
        Me.btnDay40.Tag = "40"
        Me.btnDay40.Text = "40"
        Me.btnDay40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay40.UseVisualStyleBackColor = False
        '
        'btnDay39
        '
        Me.btnDay39.BackColor = System.Drawing.Color.LightGray
        Me.btnDay39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay39.Location = New System.Drawing.Point(168, 260)
        Me.btnDay39.Name = "btnDay39"
        Me.btnDay39.Size = New System.Drawing.Size(57, 53)
        Me.btnDay39.TabIndex = 38
        Me.btnDay39.Tag = "39"
        Me.btnDay39.Text = "39"
        Me.btnDay39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay39.UseVisualStyleBackColor = False
        '
        'btnDay38
        '
        Me.btnDay38.BackColor = System.Drawing.Color.LightGray
        Me.btnDay38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay38.Location = New System.Drawing.Point(112, 260)
        Me.btnDay38.Name = "btnDay38"
        Me.btnDay38.Size = New System.Drawing.Size(57, 53)
        Me.btnDay38.TabIndex = 37
        Me.btnDay38.Tag = "38"
        Me.btnDay38.Text = "38"
        Me.btnDay38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay38.UseVisualStyleBackColor = False
        '
        'btnDay37
        '
        Me.btnDay37.BackColor = System.Drawing.Color.LightGray
        Me.btnDay37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay37.Location = New System.Drawing.Point(56, 260)
        Me.btnDay37.Name = "btnDay37"
        Me.btnDay37.Size = New System.Drawing.Size(57, 53)
        Me.btnDay37.TabIndex = 36
        Me.btnDay37.Tag = "37"
        Me.btnDay37.Text = "37"
        Me.btnDay37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay37.UseVisualStyleBackColor = False
        '
        'btnDay36
        '
        Me.btnDay36.BackColor = System.Drawing.Color.LightGray
        Me.btnDay36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay36.Location = New System.Drawing.Point(0, 260)
        Me.btnDay36.Name = "btnDay36"
        Me.btnDay36.Size = New System.Drawing.Size(57, 53)
        Me.btnDay36.TabIndex = 35
        Me.btnDay36.Tag = "36"
        Me.btnDay36.Text = "36"
        Me.btnDay36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay36.UseVisualStyleBackColor = False
        '
        'btnDay35
        '
        Me.btnDay35.BackColor = System.Drawing.Color.LightGray
        Me.btnDay35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay35.Location = New System.Drawing.Point(336, 208)
        Me.btnDay35.Name = "btnDay35"
        Me.btnDay35.Size = New System.Drawing.Size(57, 53)
        Me.btnDay35.TabIndex = 34
        Me.btnDay35.Tag = "35"
        Me.btnDay35.Text = "35"
        Me.btnDay35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay35.UseVisualStyleBackColor = False
        '
        'btnDay34
        '
        Me.btnDay34.BackColor = System.Drawing.Color.LightGray
        Me.btnDay34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay34.Location = New System.Drawing.Point(280, 208)
        Me.btnDay34.Name = "btnDay34"
        Me.btnDay34.Size = New System.Drawing.Size(57, 53)
        Me.btnDay34.TabIndex = 33
        Me.btnDay34.Tag = "34"
        Me.btnDay34.Text = "34"
        Me.btnDay34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay34.UseVisualStyleBackColor = False
        '
        'btnDay33
        '
        Me.btnDay33.BackColor = System.Drawing.Color.LightGray
        Me.btnDay33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay33.Location = New System.Drawing.Point(224, 208)
        Me.btnDay33.Name = "btnDay33"
        Me.btnDay33.Size = New System.Drawing.Size(57, 53)
        Me.btnDay33.TabIndex = 32
        Me.btnDay33.Tag = "33"
        Me.btnDay33.Text = "33"
        Me.btnDay33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay33.UseVisualStyleBackColor = False
        '
        'btnDay32
        '
        Me.btnDay32.BackColor = System.Drawing.Color.LightGray
        Me.btnDay32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay32.Location = New System.Drawing.Point(168, 208)
        Me.btnDay32.Name = "btnDay32"
        Me.btnDay32.Size = New System.Drawing.Size(57, 53)
        Me.btnDay32.TabIndex = 31
        Me.btnDay32.Tag = "32"
        Me.btnDay32.Text = "32"
        Me.btnDay32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay32.UseVisualStyleBackColor = False
        '
        'btnDay31
        '
        Me.btnDay31.BackColor = System.Drawing.Color.LightGray
        Me.btnDay31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay31.Location = New System.Drawing.Point(112, 208)
        Me.btnDay31.Name = "btnDay31"
        Me.btnDay31.Size = New System.Drawing.Size(57, 53)
        Me.btnDay31.TabIndex = 30
        Me.btnDay31.Tag = "31"
        Me.btnDay31.Text = "31"
        Me.btnDay31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay31.UseVisualStyleBackColor = False
        '
        'btnDay30
        '
        Me.btnDay30.BackColor = System.Drawing.Color.LightGray
        Me.btnDay30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay30.Location = New System.Drawing.Point(56, 208)
        Me.btnDay30.Name = "btnDay30"
        Me.btnDay30.Size = New System.Drawing.Size(57, 53)
        Me.btnDay30.TabIndex = 29
        Me.btnDay30.Tag = "30"
        Me.btnDay30.Text = "30"
        Me.btnDay30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay30.UseVisualStyleBackColor = False
        '
        'btnDay29
        '
        Me.btnDay29.BackColor = System.Drawing.Color.LightGray
        Me.btnDay29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDay29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDay29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay29.Location = New System.Drawing.Point(0, 208)
        Me.btnDay29.Name = "btnDay29"
        Me.btnDay29.Size = New System.Drawing.Size(57, 53)
        Me.btnDay29.TabIndex = 28
        Me.btnDay29.Tag = "29"
        Me.btnDay29.Text = "29"
        Me.btnDay29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDay29.UseVisualStyleBackColor = False
        '
        'txtToolTip
        '
        Me.txtToolTip.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToolTip.CausesValidation = False
        Me.txtToolTip.Location = New System.Drawing.Point(168, 85)
        Me.txtToolTip.Multiline = True
        Me.txtToolTip.Name = "txtToolTip"
        Me.txtToolTip.Size = New System.Drawing.Size(128, 31)
        Me.txtToolTip.TabIndex = 43
        Me.txtToolTip.TabStop = False
        Me.txtToolTip.Visible = False
        '
        'MyCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.txtToolTip)
        Me.Controls.Add(Me.btnDay42)
        Me.Controls.Add(Me.btnDay41)
        Me.Controls.Add(Me.btnDay40)
        Me.Controls.Add(Me.btnDay39)
        Me.Controls.Add(Me.btnDay38)
        Me.Controls.Add(Me.btnDay37)
        Me.Controls.Add(Me.btnDay36)
        Me.Controls.Add(Me.btnDay35)
        Me.Controls.Add(Me.btnDay34)
        Me.Controls.Add(Me.btnDay33)
        Me.Controls.Add(Me.btnDay32)
        Me.Controls.Add(Me.btnDay31)
        Me.Controls.Add(Me.btnDay30)
        Me.Controls.Add(Me.btnDay29)
        Me.Controls.Add(Me.btnDay28)
        Me.Controls.Add(Me.btnDay27)
        Me.Controls.Add(Me.btnDay26)
        Me.Controls.Add(Me.btnDay25)
        Me.Controls.Add(Me.btnDay24)
        Me.Controls.Add(Me.btnDay23)
        Me.Controls.Add(Me.btnDay22)
        Me.Controls.Add(Me.btnDay21)
        Me.Controls.Add(Me.btnDay20)
        Me.Controls.Add(Me.btnDay19)
        Me.Controls.Add(Me.btnDay18)
        Me.Controls.Add(Me.btnDay17)
        Me.Controls.Add(Me.btnDay16)
        Me.Controls.Add(Me.btnDay15)
        Me.Controls.Add(Me.btnDay14)
        Me.Controls.Add(Me.btnDay13)
        Me.Controls.Add(Me.btnDay12)
        Me.Controls.Add(Me.btnDay11)
        Me.Controls.Add(Me.btnDay10)
        Me.Controls.Add(Me.btnDay9)
        Me.Controls.Add(Me.btnDay8)
        Me.Controls.Add(Me.btnDay7)
        Me.Controls.Add(Me.btnDay6)
        Me.Controls.Add(Me.btnDay5)
        Me.Controls.Add(Me.btnDay4)
        Me.Controls.Add(Me.btnDay3)
        Me.Controls.Add(Me.btnDay2)
        Me.Controls.Add(Me.btnDay1)
        Me.Name = "MyCalendar"
        Me.Size = New System.Drawing.Size(395, 317)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDay1 As System.Windows.Forms.Button
    Friend WithEvents btnDay2 As System.Windows.Forms.Button
    Friend WithEvents btnDay3 As System.Windows.Forms.Button
    Friend WithEvents btnDay4 As System.Windows.Forms.Button
    Friend WithEvents btnDay7 As System.Windows.Forms.Button
    Friend WithEvents btnDay6 As System.Windows.Forms.Button
    Friend WithEvents btnDay5 As System.Windows.Forms.Button
    Friend WithEvents btnDay14 As System.Windows.Forms.Button
    Friend WithEvents btnDay13 As System.Windows.Forms.Button
    Friend WithEvents btnDay12 As System.Windows.Forms.Button
    Friend WithEvents btnDay11 As System.Windows.Forms.Button
    Friend WithEvents btnDay10 As System.Windows.Forms.Button
    Friend WithEvents btnDay9 As System.Windows.Forms.Button
    Friend WithEvents btnDay8 As System.Windows.Forms.Button
    Friend WithEvents btnDay28 As System.Windows.Forms.Button
    Friend WithEvents btnDay27 As System.Windows.Forms.Button
    Friend WithEvents btnDay26 As System.Windows.Forms.Button
    Friend WithEvents btnDay25 As System.Windows.Forms.Button
    Friend WithEvents btnDay24 As System.Windows.Forms.Button
    Friend WithEvents btnDay23 As System.Windows.Forms.Button
    Friend WithEvents btnDay22 As System.Windows.Forms.Button
    Friend WithEvents btnDay21 As System.Windows.Forms.Button
    Friend WithEvents btnDay20 As System.Windows.Forms.Button
    Friend WithEvents btnDay19 As System.Windows.Forms.Button
    Friend WithEvents btnDay18 As System.Windows.Forms.Button
    Friend WithEvents btnDay17 As System.Windows.Forms.Button
    Friend WithEvents btnDay16 As System.Windows.Forms.Button
    Friend WithEvents btnDay15 As System.Windows.Forms.Button
    Friend WithEvents btnDay42 As System.Windows.Forms.Button
    Friend WithEvents btnDay41 As System.Windows.Forms.Button
    Friend WithEvents btnDay40 As System.Windows.Forms.Button
    Friend WithEvents btnDay39 As System.Windows.Forms.Button
    Friend WithEvents btnDay38 As System.Windows.Forms.Button
    Friend WithEvents btnDay37 As System.Windows.Forms.Button
    Friend WithEvents btnDay36 As System.Windows.Forms.Button
    Friend WithEvents btnDay35 As System.Windows.Forms.Button
    Friend WithEvents btnDay34 As System.Windows.Forms.Button
    Friend WithEvents btnDay33 As System.Windows.Forms.Button
    Friend WithEvents btnDay32 As System.Windows.Forms.Button
    Friend WithEvents btnDay31 As System.Windows.Forms.Button
    Friend WithEvents btnDay30 As System.Windows.Forms.Button
    Friend WithEvents btnDay29 As System.Windows.Forms.Button
    Friend WithEvents txtToolTip As System.Windows.Forms.TextBox

End Class
