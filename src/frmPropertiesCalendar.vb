' Declares the Windows Forms designer half of a calendar properties dialog. It holds the dialog's
' controls and the form's private working state. Dispose first releases the designer's component
' container and then hands off to the base Form, inside Try/Finally. The Friend WithEvents control
' fields give event handlers and other code in the assembly direct access to each control. The
' private fields below hold the project, calendar and span objects and a set of Boolean flags,
' none of which is read or written in this declaration.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPropertiesCalendar
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
    ' throws, so the form's own resources are released either way.
    Try
      ' The container is disposed only on an explicit Dispose call (disposing True), not from a
      ' finalizer. The Nothing check covers a form whose designer never created a container.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      ' Form.Dispose releases the window handle and disposes the child controls, so the control
      ' fields below need no separate disposal here.
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets Handles clauses attach handlers to these controls, and Friend exposes them to
  ''' the rest of the assembly.
  ''' </summary>
  Friend WithEvents cboCalendarID As System.Windows.Forms.ComboBox
  Friend WithEvents Label120 As System.Windows.Forms.Label
  Friend WithEvents txtProjSpanStart As System.Windows.Forms.TextBox
  Friend WithEvents Label119 As System.Windows.Forms.Label
  Friend WithEvents cmdHolidays As System.Windows.Forms.Button
  Friend WithEvents cmdApply As System.Windows.Forms.Button
  Friend WithEvents cmdExport As System.Windows.Forms.Button
  Friend WithEvents cmdImport As System.Windows.Forms.Button
  Friend WithEvents nudCalYearYOffset As System.Windows.Forms.NumericUpDown
  Friend WithEvents nudCalDayYOffset As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents nudCalWeekYOffset As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents nudCalMonthYOffset As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents nudCalQuarterYOffset As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents nudCalendarHeightInches As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtCalendarName As System.Windows.Forms.TextBox
  Friend WithEvents txtCalGUID As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents lblCalendarFill As System.Windows.Forms.Label
  Friend WithEvents pbxCalendarFill As System.Windows.Forms.PictureBox
  Friend WithEvents Label50 As System.Windows.Forms.Label
  Friend WithEvents tbarCalendarFill As System.Windows.Forms.TrackBar
  Friend WithEvents Label61 As System.Windows.Forms.Label
  Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
  Friend WithEvents rbnCalendarEditMaintainTaskSpan As System.Windows.Forms.RadioButton
  Friend WithEvents rbnCalendarEditMaintainTaskDuration As System.Windows.Forms.RadioButton
  Friend WithEvents chkDisplayedCalendar As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents chkCalendarUpdateForActivitiesOnClassCalendarChange As System.Windows.Forms.CheckBox
  Friend WithEvents btnDelete As System.Windows.Forms.Button
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents chkUseSequentialNumbering As System.Windows.Forms.CheckBox
  Friend WithEvents chkSeqYear As System.Windows.Forms.CheckBox
  Friend WithEvents chkSeqQtr As System.Windows.Forms.CheckBox
  Friend WithEvents chkSeqMonth As System.Windows.Forms.CheckBox
  Friend WithEvents chkSeqWeek As System.Windows.Forms.CheckBox
  Friend WithEvents chkSeqDay As System.Windows.Forms.CheckBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents cboSeqCalFirstDayOfWeek As System.Windows.Forms.ComboBox

  ''' <summary>
  ''' Reference fields such as mProject, mPropertiesCalendar, mProjectSpan and mCalendar start as
  ''' Nothing until assigned, so code must not use them before they are set.
  ''' </summary>
  Private mProject As cDalreliaProject
  ''' <summary>
  ''' Like the other Boolean flags below, this starts False when the form is constructed.
  ''' </summary>
  Private bFormLoaded As Boolean
  Private mPropertiesCalendar As cPropertiesCalendar
  Private bNeedToSaveChanges As Boolean
  Private bNeedToUpdateCalendarDisplay As Boolean
  Private bNeedToUpdateCalendarSpan As Boolean
  Private bCalendarTimeWorkingUpdated As Boolean
  Private mProjectSpan As cProjectSpan
  ''' <summary>
  ''' Starts at 0 when the form is created.
  ''' </summary>
  Private mCalZID As Integer
  Private mCalendar As cCalendar

  ''' <summary>
  ''' A Color field starts as Color.Empty, which is distinct from any named or ARGB color.
  ''' </summary>
  Private tCalendarFill As Color
  Private tCalendarFillTransparency As Integer

End Class
