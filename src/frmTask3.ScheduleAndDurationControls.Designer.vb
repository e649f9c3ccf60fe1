Partial Class frmTask3
    Inherits System.Windows.Forms.Form

    Friend WithEvents tscTask As System.Windows.Forms.ToolStripContainer
    Friend WithEvents pnlTaskSchedule As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtActualFinish As System.Windows.Forms.TextBox
    Friend WithEvents txtActualStart As System.Windows.Forms.TextBox
    Friend WithEvents txtScheduledFinish As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtScheduledStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlDuration As System.Windows.Forms.Panel
    Friend WithEvents txtDurationComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtDurationScheduled As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDurationRemaining As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboDurationUnits As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboTaskCalendar As System.Windows.Forms.ComboBox
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MonthCal As System.Windows.Forms.MonthCalendar

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents prtScreen As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtEarlyFinish As System.Windows.Forms.TextBox
    Friend WithEvents txtEarlyStart As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReportedFinish As System.Windows.Forms.TextBox
    Friend WithEvents txtReportedStart As System.Windows.Forms.TextBox
    Friend WithEvents txtLateFinish As System.Windows.Forms.TextBox
    Friend WithEvents txtLateStart As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboConstraintType As System.Windows.Forms.ComboBox
    Friend WithEvents chkConstrained As System.Windows.Forms.CheckBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents chkTaskCritical As System.Windows.Forms.CheckBox
    Friend WithEvents chkMilestone As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummary As System.Windows.Forms.CheckBox
    Friend WithEvents txtConstraintDate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
