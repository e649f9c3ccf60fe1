Partial Class frmPropertiesCalendar
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbxHideDays As System.Windows.Forms.GroupBox
    Friend WithEvents chkHideNoWorkDays As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideSunday As System.Windows.Forms.CheckBox
    Friend WithEvents gbxCalendarFonts As System.Windows.Forms.GroupBox
    Friend WithEvents txtChartCalendarTextYearFont As System.Windows.Forms.TextBox
    Friend WithEvents txtChartCalendarTextQuarterFont As System.Windows.Forms.TextBox
    Friend WithEvents txtChartCalendarTextMonthFont As System.Windows.Forms.TextBox
    Friend WithEvents txtChartCalendarTextWeekFont As System.Windows.Forms.TextBox
    Friend WithEvents txtChartCalendarTextDayFont As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarTextYearFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarTextQuarterFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarTextMonthFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarTextWeekFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarTextDayFontColor As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents gbxCalendarHeight As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDefaultWorkdayHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdaySunday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdaySaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayMonday As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCalendarSpanEnd As System.Windows.Forms.Button
    Friend WithEvents txtProjSpanEnd As System.Windows.Forms.TextBox
    Friend WithEvents btnCalendarSpanStart As System.Windows.Forms.Button
End Class
