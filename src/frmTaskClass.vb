' Partial Windows Forms class holding the controls that edit task and milestone display settings:
' name sizing mode, border style, X and Y offsets in inches, progress line offset, rectangle
' height, milestone row position and a calendar update option. It also declares private working
' values for the project, property objects, calendar ID, status flags and task line, progress and
' hatch drawing settings, all shared across the class's members. Dispose frees the designer
' component container before the base form cleans up.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class frmTaskClass
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing is True) and
            ' only if it was created; on the finalizer path, managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base cleanup comes last, so the form's own container is released before the form and
            ' its controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this class's handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Task names get three sizing radio buttons (Fixed, AutoScale, AutoSize), while milestone
    ''' names get only Fixed and AutoScale.
    ''' </summary>
    Friend WithEvents rbnTaskNameFixed As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaskNameAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaskNameAutoSize As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cboTaskNameBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cboMileStoneNameBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents rbnMileStoneNameFixed As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMileStoneNameAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents nudTaskNameYOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTaskNameXOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMileStoneNameYOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMileStoneNameXOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblClassGUID As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents nudTaskProgressLineOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents nudTaskRectangleHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblCalendarGUID As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three radio buttons place the milestone at the top, center or bottom of its row.
    ''' </summary>
    Friend WithEvents rbnMilestoneLocationRowTop As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMilestoneLocationRowCenter As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMilestoneLocationRowBottom As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkCalendarUpdateForActivitiesOnClassCalendarChange As System.Windows.Forms.CheckBox

    Private mProject As cDalreliaProject
    Private tCalID As Integer
    ''' <summary>
    ''' These Boolean flags start as False and hold the form's loaded, unsaved-changes and
    ''' calendar-line-refresh state.
    ''' </summary>
    Private bFormLoaded As Boolean
    Private bNeedToSaveChanges As Boolean
    Private bNeedToUpdateCalendarVerticalLines As Boolean
    Private mProperties As cProperties
    Private mPropertiesChart As cPropertiesChart
    ''' <summary>
    ''' Heights and offsets are kept as Single values in inches, while NumericUpDown values are
    ''' Decimal.
    ''' </summary>
    Private tTaskLineHeightInches As Single
    Private tTaskRectangleHeightInches As Single
    Private tTaskDurationType As DalreliaGeneral.eDurationType
    Private tTaskDisplayStyle As DalreliaGeneral.eTaskBarStyle
    Private tTaskLineStyle As cLineStyle
    Private tTaskLineProgressStyle As cLineStyle
    Private tTaskLineProgressOffsetInches As Single
    Private tTaskLineColor As System.Drawing.Color
    Private tTaskLineNormalColor As System.Drawing.Color
    Private tTaskLineCompleteColor As System.Drawing.Color
    Private tTaskLineProgressColor As System.Drawing.Color
    Private tTaskProgressHatchForeColor As System.Drawing.Color
    Private tTaskProgressHatchBackColor As System.Drawing.Color
    Private tTaskProgressHatchBrush As System.Drawing.Drawing2D.HatchBrush
    ''' <summary>
    ''' The hatch style, fore color and back color are stored separately from the brush and
    ''' rectangle.
    ''' </summary>
    Private tTaskProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private tTaskProgressHatchBox As System.Drawing.Rectangle
    Private tPropertiesTaskName As cPropertiesTextBox
    Private tPropertiesMileStone As cPropertiesMileStone
    Private tPropertiesMileStoneName As cPropertiesTextBox
End Class
