' Declares the designer half of a Windows Forms form that holds three tool strips: task view,
' bands and critical path. Each strip, and every button, split or drop-down button, menu item and
' text box on it, is a Friend WithEvents field. Because the fields are WithEvents, methods in any
' part of this partial class can bind to their events with Handles clauses, and assigning a new
' control to a field moves those bindings to it. Friend access lets any code in the same assembly
' read or change these controls directly. Two private fields hold a chart form and a project
' object for the class's own code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmToolBars
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsiDisplayLinksFSLimit365 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDisplayLinksHighlightNegFreeSlack As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Task view strip. The declaration order here only groups the fields by name; which strip
    ''' actually hosts each control is set where the controls are created and added.
    ''' </summary>
    Friend WithEvents tsTaskView As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbQuickEditNameOnKeyPress As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbQuickEditNoteOnKeyPress As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A separator only draws a divider between neighbouring items and has no behaviour of its own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTaskDisplayNumber As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskDisplayActivityID As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskDisplayNames As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayTaskProgress As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHideTaskComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskProgressReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskHiddenWorkDays As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMultiLineText As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskResetTextStartPosition As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskResetTextLength As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBands As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbBandDisplaySummaryBar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandDisplayLineToParent As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A split button runs its own Click action from its main part and opens a drop-down from its
    ''' arrow. The menu items declared next, one for All and one each for 1 through 9, are named as
    ''' the choices for that drop-down.
    ''' </summary>
    Friend WithEvents tsbBandDisplayMaxSubLevel As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbBandDisplayMaxBandSubLevelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayNumbers As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandDisplayNames As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandDisplayWbsId As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandHideComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDalreliaAllTasks As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDalreliaBandTasks As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Critical path strip.
    ''' </summary>
    Friend WithEvents tsCriticalPath As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEarlyStartFwdPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEarlyStartAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLateStartBkwdPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLateStartAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayCriticalTasks As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A text box hosted in a tool strip. Its Text is a String, so any code that uses it as a
    ''' number must convert it first.
    ''' </summary>
    Friend WithEvents txtDisplayNearCritical As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' Unlike the split button above, a drop-down button has no separate main part, so clicking
    ''' anywhere on it opens its list. The items named next run 01 to 10, then 15, 20 and 30.
    ''' </summary>
    Friend WithEvents tsbDisplayNearCriticalTasks As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsiDisplayNearCritical01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDisplayTotalFloat As System.Windows.Forms.ToolStripButton


    ''' <summary>
    ''' Plain Private fields rather than WithEvents, so Handles clauses cannot bind to their events
    ''' and only this class's own code can reach them. Each field stays Nothing until that code
    ''' assigns it.
    ''' </summary>
    Private mChart As frmChart
    Private mProject As cDalreliaProject

End Class
