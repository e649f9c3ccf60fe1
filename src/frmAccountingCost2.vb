' Declares the controls and working fields of a Windows Forms window for cost figures, with a tab
' control holding one page per level of detail, one named for a band and one for an activity. The
' band and task controls each include text boxes for planned value, earned value and actual cost
' at several levels, fields for duration and percent complete, and radio buttons for when value
' accrues, one of them with an accrual date box. Each control is a Friend WithEvents field, so
' handlers in the other part of the class can attach through Handles clauses. Private fields hold
' the project, band, task and calendar day objects, a load flag, and two public edit flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAccountingCost2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base class dispose the window handle and child controls even
        ' if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone and only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs for both the explicit and the finalizer path, so it must stay outside the
            ' If block.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' event handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents gbxBand As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtBandEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtBandPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These radio buttons name the accrual choices for the band: on start, half complete,
    ''' complete, percent complete, and a specified date further down.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBandOnPercentComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandOnComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandOnHalfComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandOnStart As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBandName As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnPropertiesAccounting As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandPercentComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtBandDurationComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtBandDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The specified-date option sits apart from the other band choices and is paired with the
    ''' accrual date text box and its label.
    ''' </summary>
    Friend WithEvents rbnBandOnSpecifiedDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtBandAccrualDate As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The band page has planned, earned and actual cost boxes for the task level, the resource
    ''' level, the task-resource level and the sub-band level, plus a total group.
    ''' </summary>
    Friend WithEvents gbxTask As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandTaskActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTaskEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTaskPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents gbxResource As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandResourceActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtBandResourceEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtBandResourcePlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The total group uses the same three figures as the level groups above, so changes to one set
    ''' of fields usually need a matching change here.
    ''' </summary>
    Friend WithEvents gbxBandTotal As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandTotalActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTotalEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTotalPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' The middle text box of this group is named TextBox2, not with the pattern used by the other
    ''' groups, so code that looks it up by name must use that name.
    ''' </summary>
    Friend WithEvents gbxSubBand As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubBandActualCost As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSubBandPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LineShape from the Visual Basic Power Packs library can only draw when it sits in a
    ''' ShapeContainer, so these two fields are used together.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBandTaskResourceActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTaskResourceEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtBandTaskResourcePlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab control holds the band page and the activity page, and each page repeats the name,
    ''' duration and value layout for its own object.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabBand As System.Windows.Forms.TabPage
    Friend WithEvents tabActivity As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The activity page has task name, duration, duration complete and percent complete boxes that
    ''' match the band page's fields of the same kind.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaskPercentComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskDurationComplete As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The task value groups split into total, resource and direct values, each with planned value,
    ''' earned value and actual cost boxes.
    ''' </summary>
    Friend WithEvents gbxTaskTotalValues As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaskTotalActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskTotalEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskTotalPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents gbxTaskResourceValues As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaskResourceActualCost As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskResourceEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskResourcePlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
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
    ''' This is the second shape container and line, used on the activity page in the same way as
    ''' the first pair on the band page.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The activity page repeats the band's five accrual options, including its own specified date
    ''' and date text box.
    ''' </summary>
    Friend WithEvents rbnTaskOnSpecifiedDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtTaskAccrualDate As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents rbnTaskOnPercentComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaskOnComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaskOnHalfComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaskOnStart As System.Windows.Forms.RadioButton
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each page has its own identifier box, so the band and the task can show their IDs
    ''' separately.
    ''' </summary>
    Friend WithEvents txtBandID As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label

    ''' <summary>
    ''' The form holds the project object as a private field and shares it between the two pages.
    ''' </summary>
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' One band and one task reference are kept, which matches the two tab pages that show them.
    ''' </summary>
    Private mBand As cBand
    Private mTask As cTask

    ''' <summary>
    ''' A Boolean field starts as False, so any check on this flag sees the form as not loaded until
    ''' code sets it.
    ''' </summary>
    Private bFormLoaded As Boolean

    ''' <summary>
    ''' These flags are Public rather than Friend, so any code holding the form can set them; both
    ''' start as False.
    ''' </summary>
    Public mEditTask As Boolean
    Public mEditBand As Boolean

    ''' <summary>
    ''' The accrual day is kept as a calendar day object and is separate from the text held in the
    ''' two accrual date boxes.
    ''' </summary>
    Private mAccrualDay As cCalendarDay

End Class
