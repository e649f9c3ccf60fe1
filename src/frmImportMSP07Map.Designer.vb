<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportMSP07Map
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtActivitiesXMLFileLocation = New System.Windows.Forms.TextBox
        Me.btnBrowseActivities = New System.Windows.Forms.Button
        Me.gbxBands = New System.Windows.Forms.GroupBox
        Me.rbnBandsWBS = New System.Windows.Forms.RadioButton
        Me.rbnBandsFirstBand = New System.Windows.Forms.RadioButton
        Me.chkIncludeRelationships = New System.Windows.Forms.CheckBox
        Me.chkIncludeResources = New System.Windows.Forms.CheckBox
        Me.btnMapCalendars = New System.Windows.Forms.Button
        Me.btnMapResources = New System.Windows.Forms.Button
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.btnImportWithMap = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.gbxBands.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.Text = "Microsoft Project 2007 XML File"
        '
        'txtActivitiesXMLFileLocation
        '
        Me.txtActivitiesXMLFileLocation.Location = New System.Drawing.Point(12, 30)
        Me.txtActivitiesXMLFileLocation.Name = "txtActivitiesXMLFileLocation"
        Me.txtActivitiesXMLFileLocation.Size = New System.Drawing.Size(330, 20)
        '
        'btnBrowseActivities
        '
        Me.btnBrowseActivities.Location = New System.Drawing.Point(350, 28)
        Me.btnBrowseActivities.Name = "btnBrowseActivities"
        Me.btnBrowseActivities.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseActivities.Text = "Browse..."
        Me.btnBrowseActivities.UseVisualStyleBackColor = True
        '
        'rbnBandsWBS
        '
        Me.rbnBandsWBS.AutoSize = True
        Me.rbnBandsWBS.Location = New System.Drawing.Point(12, 20)
        Me.rbnBandsWBS.Name = "rbnBandsWBS"
        Me.rbnBandsWBS.Size = New System.Drawing.Size(190, 17)
        Me.rbnBandsWBS.TabStop = True
        Me.rbnBandsWBS.Text = "Summary Tasks (WBS) as Bands"
        Me.rbnBandsWBS.UseVisualStyleBackColor = True
        '
        'rbnBandsFirstBand
        '
        Me.rbnBandsFirstBand.AutoSize = True
        Me.rbnBandsFirstBand.Location = New System.Drawing.Point(215, 20)
        Me.rbnBandsFirstBand.Name = "rbnBandsFirstBand"
        Me.rbnBandsFirstBand.Size = New System.Drawing.Size(190, 17)
        Me.rbnBandsFirstBand.TabStop = True
        Me.rbnBandsFirstBand.Text = "All Activities in the First Band"
        Me.rbnBandsFirstBand.UseVisualStyleBackColor = True
        '
        'gbxBands
        '
        Me.gbxBands.Controls.Add(Me.rbnBandsWBS)
        Me.gbxBands.Controls.Add(Me.rbnBandsFirstBand)
        Me.gbxBands.Location = New System.Drawing.Point(12, 62)
        Me.gbxBands.Name = "gbxBands"
        Me.gbxBands.Size = New System.Drawing.Size(413, 46)
        Me.gbxBands.TabStop = False
        Me.gbxBands.Text = "Activity Bands"
        '
        'chkIncludeRelationships
        '
        Me.chkIncludeRelationships.AutoSize = True
        Me.chkIncludeRelationships.Location = New System.Drawing.Point(24, 118)
        Me.chkIncludeRelationships.Name = "chkIncludeRelationships"
        Me.chkIncludeRelationships.Size = New System.Drawing.Size(150, 17)
        Me.chkIncludeRelationships.Text = "Include Relationships"
        Me.chkIncludeRelationships.UseVisualStyleBackColor = True
        '
        'chkIncludeResources
        '
        Me.chkIncludeResources.AutoSize = True
        Me.chkIncludeResources.Location = New System.Drawing.Point(227, 118)
        Me.chkIncludeResources.Name = "chkIncludeResources"
        Me.chkIncludeResources.Size = New System.Drawing.Size(150, 17)
        Me.chkIncludeResources.Text = "Include Resources"
        Me.chkIncludeResources.UseVisualStyleBackColor = True
        '
        'btnMapCalendars
        '
        Me.btnMapCalendars.Location = New System.Drawing.Point(12, 146)
        Me.btnMapCalendars.Name = "btnMapCalendars"
        Me.btnMapCalendars.Size = New System.Drawing.Size(130, 23)
        Me.btnMapCalendars.Text = "Map Calendars..."
        Me.btnMapCalendars.UseVisualStyleBackColor = True
        '
        'btnMapResources
        '
        Me.btnMapResources.Location = New System.Drawing.Point(150, 146)
        Me.btnMapResources.Name = "btnMapResources"
        Me.btnMapResources.Size = New System.Drawing.Size(130, 23)
        Me.btnMapResources.Text = "Map Resources..."
        Me.btnMapResources.UseVisualStyleBackColor = True
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(12, 184)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(130, 23)
        Me.btnSaveClose.Text = "Save Map && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'btnImportWithMap
        '
        Me.btnImportWithMap.Location = New System.Drawing.Point(245, 184)
        Me.btnImportWithMap.Name = "btnImportWithMap"
        Me.btnImportWithMap.Size = New System.Drawing.Size(180, 23)
        Me.btnImportWithMap.Text = "Import XML Data Using Map"
        Me.btnImportWithMap.UseVisualStyleBackColor = True
        '
        'frmImportMSP07Map
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 219)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtActivitiesXMLFileLocation)
        Me.Controls.Add(Me.btnBrowseActivities)
        Me.Controls.Add(Me.gbxBands)
        Me.Controls.Add(Me.chkIncludeRelationships)
        Me.Controls.Add(Me.chkIncludeResources)
        Me.Controls.Add(Me.btnMapCalendars)
        Me.Controls.Add(Me.btnMapResources)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.btnImportWithMap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportMSP07Map"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Microsoft Project 2007 XML to DalreLia Import Map"
        Me.gbxBands.ResumeLayout(False)
        Me.gbxBands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtActivitiesXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseActivities As System.Windows.Forms.Button
    Friend WithEvents gbxBands As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBandsWBS As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandsFirstBand As System.Windows.Forms.RadioButton
    Friend WithEvents chkIncludeRelationships As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeResources As System.Windows.Forms.CheckBox
    Friend WithEvents btnMapCalendars As System.Windows.Forms.Button
    Friend WithEvents btnMapResources As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents btnImportWithMap As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
