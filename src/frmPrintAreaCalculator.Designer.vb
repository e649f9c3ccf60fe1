<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAreaCalculator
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
        Me.gbxDays = New System.Windows.Forms.GroupBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.lblInchesPerDay = New System.Windows.Forms.Label()
        Me.txtInchesPerDay = New System.Windows.Forms.TextBox()
        Me.lblScaleDay = New System.Windows.Forms.Label()
        Me.txtScaleDay = New System.Windows.Forms.TextBox()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.lblPagesAcross = New System.Windows.Forms.Label()
        Me.txtPagesAcross = New System.Windows.Forms.TextBox()
        Me.gbxRows = New System.Windows.Forms.GroupBox()
        Me.lblRows = New System.Windows.Forms.Label()
        Me.txtRows = New System.Windows.Forms.TextBox()
        Me.lblInchesPerRow = New System.Windows.Forms.Label()
        Me.txtInchesPerRow = New System.Windows.Forms.TextBox()
        Me.lblScaleRow = New System.Windows.Forms.Label()
        Me.txtScaleRow = New System.Windows.Forms.TextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.lblPagesDown = New System.Windows.Forms.Label()
        Me.txtPagesDown = New System.Windows.Forms.TextBox()
        Me.gbxPage = New System.Windows.Forms.GroupBox()
        Me.lblPrintAreaWidth = New System.Windows.Forms.Label()
        Me.txtPrintAreaWidth = New System.Windows.Forms.TextBox()
        Me.lblPrintAreaHeight = New System.Windows.Forms.Label()
        Me.txtPrintAreaHeight = New System.Windows.Forms.TextBox()
        Me.lblCalendarHeight = New System.Windows.Forms.Label()
        Me.txtCalendarHeight = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbxDays.SuspendLayout()
        Me.gbxRows.SuspendLayout()
        Me.gbxPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDays
        '
        Me.gbxDays.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDays, Me.txtDays, Me.lblInchesPerDay, Me.txtInchesPerDay, Me.lblScaleDay, Me.txtScaleDay, Me.lblWidth, Me.txtWidth, Me.lblPagesAcross, Me.txtPagesAcross})
        Me.gbxDays.Location = New System.Drawing.Point(6, 6)
        Me.gbxDays.Name = "gbxDays"
        Me.gbxDays.Size = New System.Drawing.Size(184, 153)
        Me.gbxDays.TabIndex = 0
        Me.gbxDays.TabStop = False
        Me.gbxDays.Text = "Days"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(6, 22)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(80, 13)
        Me.lblDays.TabIndex = 0
        Me.lblDays.Text = "Days:"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(96, 19)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(80, 20)
        Me.txtDays.TabIndex = 1
        Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInchesPerDay
        '
        Me.lblInchesPerDay.AutoSize = True
        Me.lblInchesPerDay.Location = New System.Drawing.Point(6, 48)
        Me.lblInchesPerDay.Name = "lblInchesPerDay"
        Me.lblInchesPerDay.Size = New System.Drawing.Size(80, 13)
        Me.lblInchesPerDay.TabIndex = 2
        Me.lblInchesPerDay.Text = "Inches/Day:"
        '
        'txtInchesPerDay
        '
        Me.txtInchesPerDay.Location = New System.Drawing.Point(96, 45)
        Me.txtInchesPerDay.Name = "txtInchesPerDay"
        Me.txtInchesPerDay.Size = New System.Drawing.Size(80, 20)
        Me.txtInchesPerDay.TabIndex = 3
        Me.txtInchesPerDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblScaleDay
        '
        Me.lblScaleDay.AutoSize = True
        Me.lblScaleDay.Location = New System.Drawing.Point(6, 74)
        Me.lblScaleDay.Name = "lblScaleDay"
        Me.lblScaleDay.Size = New System.Drawing.Size(80, 13)
        Me.lblScaleDay.TabIndex = 4
        Me.lblScaleDay.Text = "Scale:"
        '
        'txtScaleDay
        '
        Me.txtScaleDay.Location = New System.Drawing.Point(96, 71)
        Me.txtScaleDay.Name = "txtScaleDay"
        Me.txtScaleDay.Size = New System.Drawing.Size(80, 20)
        Me.txtScaleDay.TabIndex = 5
        Me.txtScaleDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(6, 100)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(80, 13)
        Me.lblWidth.TabIndex = 6
        Me.lblWidth.Text = "Width (in):"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(96, 97)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(80, 20)
        Me.txtWidth.TabIndex = 7
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWidth.ReadOnly = True
        Me.txtWidth.TabStop = False
        '
        'lblPagesAcross
        '
        Me.lblPagesAcross.AutoSize = True
        Me.lblPagesAcross.Location = New System.Drawing.Point(6, 126)
        Me.lblPagesAcross.Name = "lblPagesAcross"
        Me.lblPagesAcross.Size = New System.Drawing.Size(80, 13)
        Me.lblPagesAcross.TabIndex = 8
        Me.lblPagesAcross.Text = "Pages Across:"
        '
        'txtPagesAcross
        '
        Me.txtPagesAcross.Location = New System.Drawing.Point(96, 123)
        Me.txtPagesAcross.Name = "txtPagesAcross"
        Me.txtPagesAcross.Size = New System.Drawing.Size(80, 20)
        Me.txtPagesAcross.TabIndex = 9
        Me.txtPagesAcross.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPagesAcross.ReadOnly = True
        Me.txtPagesAcross.TabStop = False
        '
        'gbxRows
        '
        Me.gbxRows.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRows, Me.txtRows, Me.lblInchesPerRow, Me.txtInchesPerRow, Me.lblScaleRow, Me.txtScaleRow, Me.lblHeight, Me.txtHeight, Me.lblPagesDown, Me.txtPagesDown})
        Me.gbxRows.Location = New System.Drawing.Point(196, 6)
        Me.gbxRows.Name = "gbxRows"
        Me.gbxRows.Size = New System.Drawing.Size(184, 153)
        Me.gbxRows.TabIndex = 1
        Me.gbxRows.TabStop = False
        Me.gbxRows.Text = "Rows"
        '
        'lblRows
        '
        Me.lblRows.AutoSize = True
        Me.lblRows.Location = New System.Drawing.Point(6, 22)
        Me.lblRows.Name = "lblRows"
        Me.lblRows.Size = New System.Drawing.Size(80, 13)
        Me.lblRows.TabIndex = 0
        Me.lblRows.Text = "Rows:"
        '
        'txtRows
        '
        Me.txtRows.Location = New System.Drawing.Point(96, 19)
        Me.txtRows.Name = "txtRows"
        Me.txtRows.Size = New System.Drawing.Size(80, 20)
        Me.txtRows.TabIndex = 1
        Me.txtRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInchesPerRow
        '
        Me.lblInchesPerRow.AutoSize = True
        Me.lblInchesPerRow.Location = New System.Drawing.Point(6, 48)
        Me.lblInchesPerRow.Name = "lblInchesPerRow"
        Me.lblInchesPerRow.Size = New System.Drawing.Size(80, 13)
        Me.lblInchesPerRow.TabIndex = 2
        Me.lblInchesPerRow.Text = "Inches/Row:"
        '
        'txtInchesPerRow
        '
        Me.txtInchesPerRow.Location = New System.Drawing.Point(96, 45)
        Me.txtInchesPerRow.Name = "txtInchesPerRow"
        Me.txtInchesPerRow.Size = New System.Drawing.Size(80, 20)
        Me.txtInchesPerRow.TabIndex = 3
        Me.txtInchesPerRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblScaleRow
        '
        Me.lblScaleRow.AutoSize = True
        Me.lblScaleRow.Location = New System.Drawing.Point(6, 74)
        Me.lblScaleRow.Name = "lblScaleRow"
        Me.lblScaleRow.Size = New System.Drawing.Size(80, 13)
        Me.lblScaleRow.TabIndex = 4
        Me.lblScaleRow.Text = "Scale:"
        '
        'txtScaleRow
        '
        Me.txtScaleRow.Location = New System.Drawing.Point(96, 71)
        Me.txtScaleRow.Name = "txtScaleRow"
        Me.txtScaleRow.Size = New System.Drawing.Size(80, 20)
        Me.txtScaleRow.TabIndex = 5
        Me.txtScaleRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(6, 100)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(80, 13)
        Me.lblHeight.TabIndex = 6
        Me.lblHeight.Text = "Height (in):"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(96, 97)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(80, 20)
        Me.txtHeight.TabIndex = 7
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHeight.ReadOnly = True
        Me.txtHeight.TabStop = False
        '
        'lblPagesDown
        '
        Me.lblPagesDown.AutoSize = True
        Me.lblPagesDown.Location = New System.Drawing.Point(6, 126)
        Me.lblPagesDown.Name = "lblPagesDown"
        Me.lblPagesDown.Size = New System.Drawing.Size(80, 13)
        Me.lblPagesDown.TabIndex = 8
        Me.lblPagesDown.Text = "Pages Down:"
        '
        'txtPagesDown
        '
        Me.txtPagesDown.Location = New System.Drawing.Point(96, 123)
        Me.txtPagesDown.Name = "txtPagesDown"
        Me.txtPagesDown.Size = New System.Drawing.Size(80, 20)
        Me.txtPagesDown.TabIndex = 9
        Me.txtPagesDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPagesDown.ReadOnly = True
        Me.txtPagesDown.TabStop = False
        '
        'gbxPage
        '
        Me.gbxPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPrintAreaWidth, Me.txtPrintAreaWidth, Me.lblPrintAreaHeight, Me.txtPrintAreaHeight, Me.lblCalendarHeight, Me.txtCalendarHeight})
        Me.gbxPage.Location = New System.Drawing.Point(6, 162)
        Me.gbxPage.Name = "gbxPage"
        Me.gbxPage.Size = New System.Drawing.Size(374, 101)
        Me.gbxPage.TabIndex = 2
        Me.gbxPage.TabStop = False
        Me.gbxPage.Text = "Page Print Area"
        '
        'lblPrintAreaWidth
        '
        Me.lblPrintAreaWidth.AutoSize = True
        Me.lblPrintAreaWidth.Location = New System.Drawing.Point(6, 22)
        Me.lblPrintAreaWidth.Name = "lblPrintAreaWidth"
        Me.lblPrintAreaWidth.Size = New System.Drawing.Size(80, 13)
        Me.lblPrintAreaWidth.TabIndex = 0
        Me.lblPrintAreaWidth.Text = "Width (in):"
        '
        'txtPrintAreaWidth
        '
        Me.txtPrintAreaWidth.Location = New System.Drawing.Point(96, 19)
        Me.txtPrintAreaWidth.Name = "txtPrintAreaWidth"
        Me.txtPrintAreaWidth.Size = New System.Drawing.Size(80, 20)
        Me.txtPrintAreaWidth.TabIndex = 1
        Me.txtPrintAreaWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrintAreaWidth.ReadOnly = True
        Me.txtPrintAreaWidth.TabStop = False
        '
        'lblPrintAreaHeight
        '
        Me.lblPrintAreaHeight.AutoSize = True
        Me.lblPrintAreaHeight.Location = New System.Drawing.Point(6, 48)
        Me.lblPrintAreaHeight.Name = "lblPrintAreaHeight"
        Me.lblPrintAreaHeight.Size = New System.Drawing.Size(80, 13)
        Me.lblPrintAreaHeight.TabIndex = 2
        Me.lblPrintAreaHeight.Text = "Height (in):"
        '
        'txtPrintAreaHeight
        '
        Me.txtPrintAreaHeight.Location = New System.Drawing.Point(96, 45)
        Me.txtPrintAreaHeight.Name = "txtPrintAreaHeight"
        Me.txtPrintAreaHeight.Size = New System.Drawing.Size(80, 20)
        Me.txtPrintAreaHeight.TabIndex = 3
        Me.txtPrintAreaHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrintAreaHeight.ReadOnly = True
        Me.txtPrintAreaHeight.TabStop = False
        '
        'lblCalendarHeight
        '
        Me.lblCalendarHeight.AutoSize = True
        Me.lblCalendarHeight.Location = New System.Drawing.Point(6, 74)
        Me.lblCalendarHeight.Name = "lblCalendarHeight"
        Me.lblCalendarHeight.Size = New System.Drawing.Size(80, 13)
        Me.lblCalendarHeight.TabIndex = 4
        Me.lblCalendarHeight.Text = "Cal./Graph (in):"
        '
        'txtCalendarHeight
        '
        Me.txtCalendarHeight.Location = New System.Drawing.Point(96, 71)
        Me.txtCalendarHeight.Name = "txtCalendarHeight"
        Me.txtCalendarHeight.Size = New System.Drawing.Size(80, 20)
        Me.txtCalendarHeight.TabIndex = 5
        Me.txtCalendarHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCalendarHeight.ReadOnly = True
        Me.txtCalendarHeight.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(305, 266)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPrintAreaCalculator
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(386, 296)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbxPage)
        Me.Controls.Add(Me.gbxRows)
        Me.Controls.Add(Me.gbxDays)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrintAreaCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Area Calculator"
        Me.gbxDays.ResumeLayout(False)
        Me.gbxDays.PerformLayout()
        Me.gbxRows.ResumeLayout(False)
        Me.gbxRows.PerformLayout()
        Me.gbxPage.ResumeLayout(False)
        Me.gbxPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxDays As System.Windows.Forms.GroupBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents lblInchesPerDay As System.Windows.Forms.Label
    Friend WithEvents txtInchesPerDay As System.Windows.Forms.TextBox
    Friend WithEvents lblScaleDay As System.Windows.Forms.Label
    Friend WithEvents txtScaleDay As System.Windows.Forms.TextBox
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblPagesAcross As System.Windows.Forms.Label
    Friend WithEvents txtPagesAcross As System.Windows.Forms.TextBox
    Friend WithEvents gbxRows As System.Windows.Forms.GroupBox
    Friend WithEvents lblRows As System.Windows.Forms.Label
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents lblInchesPerRow As System.Windows.Forms.Label
    Friend WithEvents txtInchesPerRow As System.Windows.Forms.TextBox
    Friend WithEvents lblScaleRow As System.Windows.Forms.Label
    Friend WithEvents txtScaleRow As System.Windows.Forms.TextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblPagesDown As System.Windows.Forms.Label
    Friend WithEvents txtPagesDown As System.Windows.Forms.TextBox
    Friend WithEvents gbxPage As System.Windows.Forms.GroupBox
    Friend WithEvents lblPrintAreaWidth As System.Windows.Forms.Label
    Friend WithEvents txtPrintAreaWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintAreaHeight As System.Windows.Forms.Label
    Friend WithEvents txtPrintAreaHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblCalendarHeight As System.Windows.Forms.Label
    Friend WithEvents txtCalendarHeight As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
