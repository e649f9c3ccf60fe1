<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAccountingCost3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its window handle and child controls even
        ' when disposing the component container throws, so a failure there never leaves the form
        ' half disposed. The DebuggerNonUserCode attribute above makes the debugger step over this
        ' method when Just My Code is on.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be finalized, so the container is only touched on an explicit
            ' Dispose. It is also Nothing when the form holds no components that need one.
            If disposing AndAlso components IsNot Nothing Then
                ' Components held by the container are disposed by this call. They are separate
                ' from the Controls collection that the base class walks in the Finally block, so
                ' this call is the only place they are released.
                components.Dispose()
            End If
        Finally
            ' This runs on both paths. The base Control disposes every control in its Controls
            ' collection, so the text boxes, group boxes, buttons and shape containers declared
            ' below need no disposal of their own here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field below is Friend, so any code in the same assembly can read or replace
    ''' it. Each is also WithEvents, so assigning a new control to a field detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one. Each field is Nothing until
    ''' a control is assigned to it, and using one earlier throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents txtTaskPercentComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskDurationComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The task group boxes are GroupBox containers. Moving, hiding or disabling one also moves,
    ''' hides or disables the controls in its Controls collection, and disposing it disposes them as
    ''' well.
    ''' </summary>
    Friend WithEvents gbxTaskAccountingValues As System.Windows.Forms.GroupBox
    Friend WithEvents gbxTaskTotalValues As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The total, resource and direct task text boxes each come as an actual cost, earned value and
    ''' planned value trio. The project groups below use the same order, which makes matching fields
    ''' easy to find across groups.
    ''' </summary>
    Friend WithEvents txtTaskTotalActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskTotalEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskTotalPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents gbxTaskResourceValues As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaskResourceActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskResourceEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskResourcePlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents gbxTaskDirectValues As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaskActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PowerPacks LineShape is not a Control, so it is drawn only when it belongs to a
    ''' ShapeContainer, which is itself a control. ShapeContainer2 and LineShape2 are declared as
    ''' such a pair.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' This field keeps its value in Text, a String, not in a date type. Any date taken from it has
    ''' to come from parsing that string.
    ''' </summary>
    Friend WithEvents txtTaskAccrualDate As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because these buttons are WithEvents fields, a method can bind to their Click event with a
    ''' Handles clause that names the field. That binding follows the field if a different button is
    ''' later assigned to it.
    ''' </summary>
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnPropertiesAccounting As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    ''' <summary>
    ''' While no entry is chosen in these combo boxes, SelectedIndex is -1 and SelectedItem is
    ''' Nothing. Code that reads the selection has to allow for that state.
    ''' </summary>
    Friend WithEvents cboBandEarnedOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboTaskEarnedOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TabPage shows only while it sits in a TabControl's TabPages collection. The controls
    ''' placed on it are disposed together with it.
    ''' </summary>
    Friend WithEvents tabProject As System.Windows.Forms.TabPage
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProjectPercentComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtProjectDurationComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtProjectDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The project text boxes are named for four sources, bands, band resources, tasks and task
    ''' resources, plus a total group. Each group holds an actual cost, earned value and planned
    ''' value field.
    ''' </summary>
    Friend WithEvents txtProjActualBandsCost As System.Windows.Forms.TextBox
    Friend WithEvents txtProjEarnedBandsValue As System.Windows.Forms.TextBox
    Friend WithEvents txtProjPlannedBandsValue As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProjActualBandsResourceCost As System.Windows.Forms.TextBox
    Friend WithEvents txtProjEarnedBandsResourceValue As System.Windows.Forms.TextBox
    Friend WithEvents txtProjPlannedBandsResourceValue As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProjActualTasksResourceCost As System.Windows.Forms.TextBox
    Friend WithEvents txtProjEarnedTasksResourceValue As System.Windows.Forms.TextBox
    Friend WithEvents txtProjPlannedTasksResourceValue As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProjActualTotalCost As System.Windows.Forms.TextBox
    Friend WithEvents txtProjEarnedTotalValue As System.Windows.Forms.TextBox
    Friend WithEvents txtProjPlannedTotalValue As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProjActualTasksCost As System.Windows.Forms.TextBox
    Friend WithEvents txtProjEarnedTasksValue As System.Windows.Forms.TextBox
    Friend WithEvents txtProjPlannedTasksValue As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShapeContainer3 and LineShape3 form a second container and line pair, separate from
    ''' ShapeContainer2 and LineShape2. A shape has a single parent container, so one line cannot be
    ''' shown in both.
    ''' </summary>
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Each actual cost and planned value table button is declared beside a lbl label with the same
    ''' name stem, one pair for band and one for task.
    ''' </summary>
    Friend WithEvents btnBandActualCostTable As System.Windows.Forms.Button
    Friend WithEvents btnTaskActualCostTable As System.Windows.Forms.Button
    Friend WithEvents lblBandActualCostTable As System.Windows.Forms.Label
    Friend WithEvents lblTaskActualCostTable As System.Windows.Forms.Label
    Friend WithEvents lblBandPlannedValueTable As System.Windows.Forms.Label
    Friend WithEvents btnBandPlannedValueTable As System.Windows.Forms.Button
    Friend WithEvents btnTaskPlannedValueTable As System.Windows.Forms.Button
    Friend WithEvents lblTaskPlannedValueTable As System.Windows.Forms.Label
    ''' <summary>
    ''' The three account number fields are TextBoxes, so an account number is held as text. Leading
    ''' zeros or letters typed there stay exactly as entered.
    ''' </summary>
    Friend WithEvents txtBandAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtTaskAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtProjectAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents tabProperties As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The nine decimal CheckBoxes cover actual cost, earned value and planned value for band, task
    ''' and resource. Checked is False by default, and CheckedChanged fires on every change,
    ''' including changes made from code.
    ''' </summary>
    Friend WithEvents chkResourceActualCostDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourceEarnedValueDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskActualCostDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskEarnedValueDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandActualCostDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandEarnedValueDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents chkBandPlannedValueDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourcePlannedValueDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskPlannedValueDecimal As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' As a WithEvents field, btnTopmost can have its Click event handled by a method with a
    ''' Handles btnTopmost.Click clause.
    ''' </summary>
    Friend WithEvents btnTopmost As System.Windows.Forms.Button

    ''' <summary>
    ''' mProject and the band, task and accrual day fields below are reference fields that start as
    ''' Nothing, so any code that reads them before they are assigned must check for Nothing first.
    ''' </summary>
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' mBand and mLastBand share a type, as do mTask and mLastTask, so a current item and an
    ''' earlier one can be held at the same time. Comparing a pair with Is tests whether both refer
    ''' to the same object.
    ''' </summary>
    Private mBand As cBand
    Private mLastBand As cBand
    Private mLastTask As cTask
    Private mTask As cTask

    ''' <summary>
    ''' The band and task accrual days live in separate fields, so they can differ. Assigning one
    ''' field leaves the other unchanged.
    ''' </summary>
    Private mBandAccrualDay As cCalendarDay
    Private mTaskAccrualDay As cCalendarDay

End Class
