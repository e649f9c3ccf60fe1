<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP6MapSuccessors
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
        Me.lblSuccessorRecordName = New System.Windows.Forms.Label
        Me.txtSuccessorRecordName = New System.Windows.Forms.TextBox
        Me.lblPredecessorActivityIDName = New System.Windows.Forms.Label
        Me.txtPredecessorActivityIDName = New System.Windows.Forms.TextBox
        Me.lblSuccessorActivityIDName = New System.Windows.Forms.Label
        Me.txtSuccessorActivityIDName = New System.Windows.Forms.TextBox
        Me.lblRelationTypeName = New System.Windows.Forms.Label
        Me.txtRelationTypeName = New System.Windows.Forms.TextBox
        Me.lblRelationLagName = New System.Windows.Forms.Label
        Me.txtRelationLagName = New System.Windows.Forms.TextBox
        Me.gbxLagUnits = New System.Windows.Forms.GroupBox
        Me.rbnLagUnitsDays = New System.Windows.Forms.RadioButton
        Me.rbnLagUnitsHours = New System.Windows.Forms.RadioButton
        Me.rbnLagUnitsMinutes = New System.Windows.Forms.RadioButton
        Me.gbxRelationTypeCodes = New System.Windows.Forms.GroupBox
        Me.lblRelationTypeFS = New System.Windows.Forms.Label
        Me.nudRelationTypeFS = New System.Windows.Forms.NumericUpDown
        Me.lblRelationTypeFF = New System.Windows.Forms.Label
        Me.nudRelationTypeFF = New System.Windows.Forms.NumericUpDown
        Me.lblRelationTypeSS = New System.Windows.Forms.Label
        Me.nudRelationTypeSS = New System.Windows.Forms.NumericUpDown
        Me.lblRelationTypeSF = New System.Windows.Forms.Label
        Me.nudRelationTypeSF = New System.Windows.Forms.NumericUpDown
        Me.gbxSuccessorsLocation = New System.Windows.Forms.GroupBox
        Me.rbnSuccessorsEmbedded = New System.Windows.Forms.RadioButton
        Me.rbnSuccessorsSeparate = New System.Windows.Forms.RadioButton
        Me.txtSuccessorsXMLFileLocation = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.gbxLagUnits.SuspendLayout()
        Me.gbxRelationTypeCodes.SuspendLayout()
        Me.gbxSuccessorsLocation.SuspendLayout()
        '
        'lblSuccessorRecordName
        '
        Me.lblSuccessorRecordName.AutoSize = True
        Me.lblSuccessorRecordName.Location = New System.Drawing.Point(12, 15)
        Me.lblSuccessorRecordName.Name = "lblSuccessorRecordName"
        Me.lblSuccessorRecordName.Size = New System.Drawing.Size(150, 13)
        Me.lblSuccessorRecordName.Text = "Relationship Record"
        '
        'txtSuccessorRecordName
        '
        Me.txtSuccessorRecordName.Location = New System.Drawing.Point(180, 12)
        Me.txtSuccessorRecordName.Name = "txtSuccessorRecordName"
        Me.txtSuccessorRecordName.Size = New System.Drawing.Size(250, 20)
        '
        'lblPredecessorActivityIDName
        '
        Me.lblPredecessorActivityIDName.AutoSize = True
        Me.lblPredecessorActivityIDName.Location = New System.Drawing.Point(12, 41)
        Me.lblPredecessorActivityIDName.Name = "lblPredecessorActivityIDName"
        Me.lblPredecessorActivityIDName.Size = New System.Drawing.Size(150, 13)
        Me.lblPredecessorActivityIDName.Text = "Predecessor Activity ID"
        '
        'txtPredecessorActivityIDName
        '
        Me.txtPredecessorActivityIDName.Location = New System.Drawing.Point(180, 38)
        Me.txtPredecessorActivityIDName.Name = "txtPredecessorActivityIDName"
        Me.txtPredecessorActivityIDName.Size = New System.Drawing.Size(250, 20)
        '
        'lblSuccessorActivityIDName
        '
        Me.lblSuccessorActivityIDName.AutoSize = True
        Me.lblSuccessorActivityIDName.Location = New System.Drawing.Point(12, 67)
        Me.lblSuccessorActivityIDName.Name = "lblSuccessorActivityIDName"
        Me.lblSuccessorActivityIDName.Size = New System.Drawing.Size(150, 13)
        Me.lblSuccessorActivityIDName.Text = "Successor Activity ID"
        '
        'txtSuccessorActivityIDName
        '
        Me.txtSuccessorActivityIDName.Location = New System.Drawing.Point(180, 64)
        Me.txtSuccessorActivityIDName.Name = "txtSuccessorActivityIDName"
        Me.txtSuccessorActivityIDName.Size = New System.Drawing.Size(250, 20)
        '
        'lblRelationTypeName
        '
        Me.lblRelationTypeName.AutoSize = True
        Me.lblRelationTypeName.Location = New System.Drawing.Point(12, 93)
        Me.lblRelationTypeName.Name = "lblRelationTypeName"
        Me.lblRelationTypeName.Size = New System.Drawing.Size(150, 13)
        Me.lblRelationTypeName.Text = "Relation Type"
        '
        'txtRelationTypeName
        '
        Me.txtRelationTypeName.Location = New System.Drawing.Point(180, 90)
        Me.txtRelationTypeName.Name = "txtRelationTypeName"
        Me.txtRelationTypeName.Size = New System.Drawing.Size(250, 20)
        '
        'lblRelationLagName
        '
        Me.lblRelationLagName.AutoSize = True
        Me.lblRelationLagName.Location = New System.Drawing.Point(12, 119)
        Me.lblRelationLagName.Name = "lblRelationLagName"
        Me.lblRelationLagName.Size = New System.Drawing.Size(150, 13)
        Me.lblRelationLagName.Text = "Relation Lag"
        '
        'txtRelationLagName
        '
        Me.txtRelationLagName.Location = New System.Drawing.Point(180, 116)
        Me.txtRelationLagName.Name = "txtRelationLagName"
        Me.txtRelationLagName.Size = New System.Drawing.Size(250, 20)
        '
        'rbnLagUnitsDays
        '
        Me.rbnLagUnitsDays.AutoSize = True
        Me.rbnLagUnitsDays.Location = New System.Drawing.Point(12, 20)
        Me.rbnLagUnitsDays.Name = "rbnLagUnitsDays"
        Me.rbnLagUnitsDays.Size = New System.Drawing.Size(80, 17)
        Me.rbnLagUnitsDays.TabStop = True
        Me.rbnLagUnitsDays.Text = "Days"
        Me.rbnLagUnitsDays.UseVisualStyleBackColor = True
        '
        'rbnLagUnitsHours
        '
        Me.rbnLagUnitsHours.AutoSize = True
        Me.rbnLagUnitsHours.Location = New System.Drawing.Point(112, 20)
        Me.rbnLagUnitsHours.Name = "rbnLagUnitsHours"
        Me.rbnLagUnitsHours.Size = New System.Drawing.Size(80, 17)
        Me.rbnLagUnitsHours.TabStop = True
        Me.rbnLagUnitsHours.Text = "Hours"
        Me.rbnLagUnitsHours.UseVisualStyleBackColor = True
        '
        'rbnLagUnitsMinutes
        '
        Me.rbnLagUnitsMinutes.AutoSize = True
        Me.rbnLagUnitsMinutes.Location = New System.Drawing.Point(212, 20)
        Me.rbnLagUnitsMinutes.Name = "rbnLagUnitsMinutes"
        Me.rbnLagUnitsMinutes.Size = New System.Drawing.Size(80, 17)
        Me.rbnLagUnitsMinutes.TabStop = True
        Me.rbnLagUnitsMinutes.Text = "Minutes"
        Me.rbnLagUnitsMinutes.UseVisualStyleBackColor = True
        '
        'gbxLagUnits
        '
        Me.gbxLagUnits.Controls.Add(Me.rbnLagUnitsDays)
        Me.gbxLagUnits.Controls.Add(Me.rbnLagUnitsHours)
        Me.gbxLagUnits.Controls.Add(Me.rbnLagUnitsMinutes)
        Me.gbxLagUnits.Location = New System.Drawing.Point(12, 146)
        Me.gbxLagUnits.Name = "gbxLagUnits"
        Me.gbxLagUnits.Size = New System.Drawing.Size(418, 46)
        Me.gbxLagUnits.TabStop = False
        Me.gbxLagUnits.Text = "Relation Lag Units"
        '
        'lblRelationTypeFS
        '
        Me.lblRelationTypeFS.AutoSize = True
        Me.lblRelationTypeFS.Location = New System.Drawing.Point(12, 23)
        Me.lblRelationTypeFS.Name = "lblRelationTypeFS"
        Me.lblRelationTypeFS.Size = New System.Drawing.Size(100, 13)
        Me.lblRelationTypeFS.Text = "Finish to Start"
        '
        'nudRelationTypeFS
        '
        Me.nudRelationTypeFS.Location = New System.Drawing.Point(122, 20)
        Me.nudRelationTypeFS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudRelationTypeFS.Name = "nudRelationTypeFS"
        Me.nudRelationTypeFS.Size = New System.Drawing.Size(60, 20)
        '
        'lblRelationTypeFF
        '
        Me.lblRelationTypeFF.AutoSize = True
        Me.lblRelationTypeFF.Location = New System.Drawing.Point(215, 23)
        Me.lblRelationTypeFF.Name = "lblRelationTypeFF"
        Me.lblRelationTypeFF.Size = New System.Drawing.Size(100, 13)
        Me.lblRelationTypeFF.Text = "Finish to Finish"
        '
        'nudRelationTypeFF
        '
        Me.nudRelationTypeFF.Location = New System.Drawing.Point(325, 20)
        Me.nudRelationTypeFF.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudRelationTypeFF.Name = "nudRelationTypeFF"
        Me.nudRelationTypeFF.Size = New System.Drawing.Size(60, 20)
        '
        'lblRelationTypeSS
        '
        Me.lblRelationTypeSS.AutoSize = True
        Me.lblRelationTypeSS.Location = New System.Drawing.Point(12, 49)
        Me.lblRelationTypeSS.Name = "lblRelationTypeSS"
        Me.lblRelationTypeSS.Size = New System.Drawing.Size(100, 13)
        Me.lblRelationTypeSS.Text = "Start to Start"
        '
        'nudRelationTypeSS
        '
        Me.nudRelationTypeSS.Location = New System.Drawing.Point(122, 46)
        Me.nudRelationTypeSS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudRelationTypeSS.Name = "nudRelationTypeSS"
        Me.nudRelationTypeSS.Size = New System.Drawing.Size(60, 20)
        '
        'lblRelationTypeSF
        '
        Me.lblRelationTypeSF.AutoSize = True
        Me.lblRelationTypeSF.Location = New System.Drawing.Point(215, 49)
        Me.lblRelationTypeSF.Name = "lblRelationTypeSF"
        Me.lblRelationTypeSF.Size = New System.Drawing.Size(100, 13)
        Me.lblRelationTypeSF.Text = "Start to Finish"
        '
        'nudRelationTypeSF
        '
        Me.nudRelationTypeSF.Location = New System.Drawing.Point(325, 46)
        Me.nudRelationTypeSF.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudRelationTypeSF.Name = "nudRelationTypeSF"
        Me.nudRelationTypeSF.Size = New System.Drawing.Size(60, 20)
        '
        'gbxRelationTypeCodes
        '
        Me.gbxRelationTypeCodes.Controls.Add(Me.lblRelationTypeFS)
        Me.gbxRelationTypeCodes.Controls.Add(Me.nudRelationTypeFS)
        Me.gbxRelationTypeCodes.Controls.Add(Me.lblRelationTypeFF)
        Me.gbxRelationTypeCodes.Controls.Add(Me.nudRelationTypeFF)
        Me.gbxRelationTypeCodes.Controls.Add(Me.lblRelationTypeSS)
        Me.gbxRelationTypeCodes.Controls.Add(Me.nudRelationTypeSS)
        Me.gbxRelationTypeCodes.Controls.Add(Me.lblRelationTypeSF)
        Me.gbxRelationTypeCodes.Controls.Add(Me.nudRelationTypeSF)
        Me.gbxRelationTypeCodes.Location = New System.Drawing.Point(12, 200)
        Me.gbxRelationTypeCodes.Name = "gbxRelationTypeCodes"
        Me.gbxRelationTypeCodes.Size = New System.Drawing.Size(418, 76)
        Me.gbxRelationTypeCodes.TabStop = False
        Me.gbxRelationTypeCodes.Text = "Relation Type Codes (P6 6.2)"
        '
        'rbnSuccessorsEmbedded
        '
        Me.rbnSuccessorsEmbedded.AutoSize = True
        Me.rbnSuccessorsEmbedded.Location = New System.Drawing.Point(12, 20)
        Me.rbnSuccessorsEmbedded.Name = "rbnSuccessorsEmbedded"
        Me.rbnSuccessorsEmbedded.Size = New System.Drawing.Size(180, 17)
        Me.rbnSuccessorsEmbedded.TabStop = True
        Me.rbnSuccessorsEmbedded.Text = "Embedded in Activities XML File"
        Me.rbnSuccessorsEmbedded.UseVisualStyleBackColor = True
        '
        'rbnSuccessorsSeparate
        '
        Me.rbnSuccessorsSeparate.AutoSize = True
        Me.rbnSuccessorsSeparate.Location = New System.Drawing.Point(227, 20)
        Me.rbnSuccessorsSeparate.Name = "rbnSuccessorsSeparate"
        Me.rbnSuccessorsSeparate.Size = New System.Drawing.Size(180, 17)
        Me.rbnSuccessorsSeparate.TabStop = True
        Me.rbnSuccessorsSeparate.Text = "Separate XML File"
        Me.rbnSuccessorsSeparate.UseVisualStyleBackColor = True
        '
        'txtSuccessorsXMLFileLocation
        '
        Me.txtSuccessorsXMLFileLocation.Location = New System.Drawing.Point(12, 46)
        Me.txtSuccessorsXMLFileLocation.Name = "txtSuccessorsXMLFileLocation"
        Me.txtSuccessorsXMLFileLocation.Size = New System.Drawing.Size(310, 20)
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(330, 44)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'gbxSuccessorsLocation
        '
        Me.gbxSuccessorsLocation.Controls.Add(Me.rbnSuccessorsEmbedded)
        Me.gbxSuccessorsLocation.Controls.Add(Me.rbnSuccessorsSeparate)
        Me.gbxSuccessorsLocation.Controls.Add(Me.txtSuccessorsXMLFileLocation)
        Me.gbxSuccessorsLocation.Controls.Add(Me.btnBrowse)
        Me.gbxSuccessorsLocation.Location = New System.Drawing.Point(12, 284)
        Me.gbxSuccessorsLocation.Name = "gbxSuccessorsLocation"
        Me.gbxSuccessorsLocation.Size = New System.Drawing.Size(418, 78)
        Me.gbxSuccessorsLocation.TabStop = False
        Me.gbxSuccessorsLocation.Text = "Relationships Data Location"
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(300, 370)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(130, 23)
        Me.btnSaveClose.Text = "Save Map && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'frmImportP6MapSuccessors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 405)
        Me.Controls.Add(Me.lblSuccessorRecordName)
        Me.Controls.Add(Me.txtSuccessorRecordName)
        Me.Controls.Add(Me.lblPredecessorActivityIDName)
        Me.Controls.Add(Me.txtPredecessorActivityIDName)
        Me.Controls.Add(Me.lblSuccessorActivityIDName)
        Me.Controls.Add(Me.txtSuccessorActivityIDName)
        Me.Controls.Add(Me.lblRelationTypeName)
        Me.Controls.Add(Me.txtRelationTypeName)
        Me.Controls.Add(Me.lblRelationLagName)
        Me.Controls.Add(Me.txtRelationLagName)
        Me.Controls.Add(Me.gbxLagUnits)
        Me.Controls.Add(Me.gbxRelationTypeCodes)
        Me.Controls.Add(Me.gbxSuccessorsLocation)
        Me.Controls.Add(Me.btnSaveClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportP6MapSuccessors"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Primavera P6 to DalreLia Relationships Import Map"
        Me.gbxLagUnits.ResumeLayout(False)
        Me.gbxLagUnits.PerformLayout()
        Me.gbxRelationTypeCodes.ResumeLayout(False)
        Me.gbxRelationTypeCodes.PerformLayout()
        Me.gbxSuccessorsLocation.ResumeLayout(False)
        Me.gbxSuccessorsLocation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSuccessorRecordName As System.Windows.Forms.Label
    Friend WithEvents txtSuccessorRecordName As System.Windows.Forms.TextBox
    Friend WithEvents lblPredecessorActivityIDName As System.Windows.Forms.Label
    Friend WithEvents txtPredecessorActivityIDName As System.Windows.Forms.TextBox
    Friend WithEvents lblSuccessorActivityIDName As System.Windows.Forms.Label
    Friend WithEvents txtSuccessorActivityIDName As System.Windows.Forms.TextBox
    Friend WithEvents lblRelationTypeName As System.Windows.Forms.Label
    Friend WithEvents txtRelationTypeName As System.Windows.Forms.TextBox
    Friend WithEvents lblRelationLagName As System.Windows.Forms.Label
    Friend WithEvents txtRelationLagName As System.Windows.Forms.TextBox
    Friend WithEvents gbxLagUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rbnLagUnitsDays As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLagUnitsHours As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLagUnitsMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents gbxRelationTypeCodes As System.Windows.Forms.GroupBox
    Friend WithEvents lblRelationTypeFS As System.Windows.Forms.Label
    Friend WithEvents nudRelationTypeFS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelationTypeFF As System.Windows.Forms.Label
    Friend WithEvents nudRelationTypeFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelationTypeSS As System.Windows.Forms.Label
    Friend WithEvents nudRelationTypeSS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelationTypeSF As System.Windows.Forms.Label
    Friend WithEvents nudRelationTypeSF As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbxSuccessorsLocation As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSuccessorsEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSuccessorsSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents txtSuccessorsXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
