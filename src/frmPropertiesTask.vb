' Partial form class with designer-declared controls for editing one task's display settings, plus
' the form's private state. Dispose releases the designer's component container and then the base
' form. The state fields hold the task shown on the form and a collection of selected tasks. Three
' Boolean flags track loading, saving and unsaved changes. Two groups of t-prefixed fields hold
' line style, color and hatch values: one for screen and a smaller parallel group for print.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even when disposing the component
        ' container throws.
        Try
            ' Components are released only on the explicit Dispose path (disposing True), not
            ' during finalization. The Nothing check covers a form whose designer created no
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers declared with Handles clauses bind to these controls,
    ''' including handlers in the form's other partial part.
    ''' </summary>
    Friend WithEvents pbxTaskName As System.Windows.Forms.PictureBox
    Friend WithEvents nudTaskNameBorderWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTaskNameBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskNameBackColor As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents txtTaskNameFontColor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbarTaskNameBackTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents chkTaskNameAllCaps As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskNameShowBorder As System.Windows.Forms.CheckBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents rbnDurationTypeSpan As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDurationTypeWork As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBands As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboCalendars As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudTaskProgressLineOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkFillEndHandle As System.Windows.Forms.CheckBox
    Friend WithEvents lblGUID As System.Windows.Forms.Label
    Friend WithEvents nudTaskRectangleHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' All three flags start False, because Boolean fields default to False, until other code sets
    ''' them.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean
    Private bFormLoaded As Boolean
    Private bFormSaving As Boolean
    ''' <summary>
    ''' Holds one task, while mSelectedTasks holds a collection. The bMultipleTasksSelected flag
    ''' further down records whether more than one task is selected.
    ''' </summary>
    Private mDisplayedTask As cTask
    Private mSelectedTasks As colTasks
    Private mProperties As cProperties
    Private mPropertiesName As cPropertiesTextBox

    Private mMonthCalTextBox As TextBox
    Private mChart As frmChart
    Private tTaskLineHeightInches As Single
    Private tTaskRectangleHeightInches As Single
    Private tTaskDurationType As eDurationType
    Private tTaskDisplayStyle As eTaskBarStyle
    Private tTaskLineStyle As cLineStyle
    Private tTaskFillEndHandle As Boolean
    Private tTaskLineProgressStyle As cLineStyle
    Private tTaskLineProgressOffsetInches As Single
    Private tTaskLineNormalColor As Color
    Private tTaskLineCompleteColor As Color

    Private tTaskProgressHatchForeColor As Color  'foreground color
    Private tTaskProgressHatchBackColor As Color 'background color
    Private tTaskProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    ''' <summary>
    ''' HatchBrush wraps a GDI+ resource and implements IDisposable.
    ''' </summary>
    Private tTaskProgressHatchBrush As System.Drawing.Drawing2D.HatchBrush
    Private tTaskProgressHatchBox As Rectangle 'used to set hatch brush origin

    Private tPropertiesTaskName As cPropertiesTextBox

    'print
    Private tPrintTaskLineStyle As cLineStyle
    ''' <summary>
    ''' Print fields mirror only the line style, line color and hatch fields of the screen group.
    ''' They have no counterparts for the heights, duration type, bar style, fill-end flag or
    ''' progress offset.
    ''' </summary>
    Private tPrintTaskLineProgressStyle As cLineStyle
    Private tPrintTaskLineNormalColor As Color
    Private tPrintTaskLineCompleteColor As Color

    Private tPrintTaskProgressHatchForeColor As Color  'foreground color
    Private tPrintTaskProgressHatchBackColor As Color  'background color
    Private tPrintTaskProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private tPrintTaskProgressHatchBrush As System.Drawing.Drawing2D.HatchBrush
    Private tPrintTaskProgressHatchBox As Rectangle 'used to set hatch brush origin

    Private bMultipleTasksSelected As Boolean
    ''' <summary>
    ''' Project object kept alongside the task fields; its use is not in this part of the class.
    ''' </summary>
    Private mProject As cDalreliaProject

End Class
