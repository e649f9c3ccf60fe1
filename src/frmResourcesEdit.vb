' Declares the designer half of a Windows Forms window. Its controls are a tree view with a
' context menu, a tab control holding display, assignment and resource settings pages, and a menu
' bar with file and display commands. Dispose tears the form down by first releasing the component
' container and then calling the base Form. The control fields are Friend WithEvents, so handlers
' declared with Handles clauses bind to whatever control each field holds. The trailing fields
' hold the project, collections, selection and flags the form works with, and all of them start as
' Nothing or False.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmResourcesEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if releasing the component container
        ' throws, so the form's own window handle and child controls are still released.
        Try
            ' Components are released only on an explicit Dispose (disposing True). When the
            ' finalizer calls with False, other managed objects may already be finalized and must
            ' not be touched. The components field can be Nothing, hence the check before calling
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same disposing flag on, so the base Form applies the same
            ' explicit-versus-finalizer rule to its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is Friend, so code elsewhere in the assembly can reach the controls
    ''' directly. It is also WithEvents, so storing a different control in a field moves any
    ''' Handles-bound handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    ''' <summary>
    ''' The TreeView pairs with fields below: mSelectedNode is a TreeNode, and the expanded-state
    ''' fields hold Boolean values of the same type as TreeNode.IsExpanded.
    ''' </summary>
    Friend WithEvents tvwResources As System.Windows.Forms.TreeView
    ''' <summary>
    ''' An ImageList is a component whose images a TreeView can reference by index or key through
    ''' its ImageList property.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A ContextMenuStrip opens on right-click only over controls whose ContextMenuStrip property
    ''' is set to it.
    ''' </summary>
    Friend WithEvents cmuTreeView As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuTreeViewDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTreeViewAddCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTreeViewAddResource As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Both file dialogs report the chosen path through FileName only when ShowDialog returns
    ''' DialogResult.OK. On Cancel, FileName keeps its previous value.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmuTreeViewRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' An ErrorProvider shows an icon beside any control passed to SetError with a message, and
    ''' clearing that control's message removes the icon.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Only the selected TabPage is shown, but controls on hidden pages still exist and keep their
    ''' values. Controls on the display, assignment and resource settings pages can therefore be
    ''' read whichever tab is active.
    ''' </summary>
    Friend WithEvents tabResources As System.Windows.Forms.TabControl
    Friend WithEvents tabDisplaySettings As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A MenuStrip holds top-level ToolStripMenuItems. Nested items such as the file and display
    ''' commands hang off their parent's DropDownItems collection.
    ''' </summary>
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAsDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlViewName As System.Windows.Forms.GroupBox
    Friend WithEvents rbnViewUnder As System.Windows.Forms.RadioButton
    Friend WithEvents rbnViewRight As System.Windows.Forms.RadioButton
    Friend WithEvents pnlViewSummary As System.Windows.Forms.GroupBox
    Friend WithEvents rbnByBand As System.Windows.Forms.RadioButton
    Friend WithEvents rbnByProject As System.Windows.Forms.RadioButton
    Friend WithEvents chkSummaryActCum As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummaryActDaily As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummarySchCum As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummarySchDaily As System.Windows.Forms.CheckBox
    Friend WithEvents mnuDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayNames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplaySummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNewResource As System.Windows.Forms.Button
    Friend WithEvents btnNewCategory As System.Windows.Forms.Button
    Friend WithEvents tabAssignmentSettings As System.Windows.Forms.TabPage
    Friend WithEvents pnlEditResource As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextBox.Text is always a String, so thresholds, costs and rates typed into these boxes must
    ''' be parsed before numeric use. For example, "7.5" parses to 7.5, while "abc" makes
    ''' Decimal.TryParse return False.
    ''' </summary>
    Friend WithEvents txtDailyTotalWarningThreshold As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pbxResourceColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtResourceName As System.Windows.Forms.TextBox
    Friend WithEvents txtResourceID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSummary As System.Windows.Forms.RadioButton
    Friend WithEvents rbnGraph As System.Windows.Forms.RadioButton
    Friend WithEvents rbnGraphSummaryNone As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowNames As System.Windows.Forms.CheckBox
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents tabResourceSettings As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtInfoResourceInitials As System.Windows.Forms.TextBox
    Friend WithEvents cboInfoResourceType As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfoResourceEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboInfoResourceAutoContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfoResourceName As System.Windows.Forms.TextBox
    Friend WithEvents txtInfoResourceID As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A NumericUpDown's Value is a Decimal that must lie within Minimum..Maximum. Assigning
    ''' outside that range in code throws ArgumentOutOfRangeException rather than clamping: with the
    ''' default range of 0 to 100, setting 150 throws.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnNextAssignmentFixedWorkAmount As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNextAssignmentDurationWorkAmount As System.Windows.Forms.RadioButton
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cboFixedAssignmentTotalWorkUnits As System.Windows.Forms.ComboBox
    Friend WithEvents txtFixedAssignmentTotalWork As System.Windows.Forms.TextBox
    Friend WithEvents mnuPushPin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedAssignmentTotalWorkAmount As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInfoResourceOverThreshold As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtInfoResourceTotalDaysAssigned As System.Windows.Forms.TextBox
    Friend WithEvents btnShowResourceTable As System.Windows.Forms.Button
    Friend WithEvents txtInfoResourceTotalQtyUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtInfoResourceTotalQtyAssigned As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtInfoResourceTotalQtyWorked As System.Windows.Forms.TextBox
    Friend WithEvents txtInfoResourceDailyThreshold As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnWorkAmountPerDayMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWorkAmountPerDayHours As System.Windows.Forms.RadioButton
    Friend WithEvents txtFixedAmtPerDay As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtResourceOvrTimeRate As System.Windows.Forms.TextBox
    Friend WithEvents cboOvrTimeCostInterval As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboCostInterval As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtResourceCost As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSelectedAssignmentTotalWorkUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedAssignmentQtyUnits As System.Windows.Forms.TextBox
    Friend WithEvents txtSelectedAssignmentQtyAssigned As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents rbnSelectedAssignmentDurationWorkAmount As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectedAssignmentFixedWorkAmount As System.Windows.Forms.RadioButton
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtDurationQuantityUnits As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the control above, this Value is Decimal and range-checked. Typed input is clamped to
    ''' Minimum..Maximum when validated, but code assignments outside the range throw.
    ''' </summary>
    Friend WithEvents nudDurationAssignQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds the project the form works against. Like every field in this block, it is Nothing
    ''' until assigned.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mResourceCategories As colResourceCategories
    Private mResources As colResources
    ''' <summary>
    ''' Together with mSelectedNode, this starts as Nothing, so any reader of the selection must
    ''' allow for nothing being selected.
    ''' </summary>
    Private mSelectedResource As cResource
    Private mSelectedNode As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Public fields, so callers can set mBand and mTask directly on an instance, for example
    ''' before the form is shown.
    ''' </summary>
    Public mBand As cBand
    Public mTask As cTask
    ''' <summary>
    ''' Public and writable from outside the class. It starts False until assigned.
    ''' </summary>
    Public bFormLoaded As Boolean
    ''' <summary>
    ''' Private flags start False until assigned.
    ''' </summary>
    Private bFormUpdating As Boolean
    Private bFirstResource As Boolean
    ''' <summary>
    ''' A SortedList keeps its String keys in sorted order and finds them by binary search, and
    ''' string keys compare case-sensitively by default. Add throws ArgumentException on a duplicate
    ''' key, while assigning through the indexer overwrites. Reading a missing key through the
    ''' indexer throws KeyNotFoundException, whereas TryGetValue returns False instead. The field is
    ''' Nothing until a new SortedList is assigned.
    ''' </summary>
    Private mNodeExpandedStates As SortedList(Of String, Boolean)
    ''' <summary>
    ''' An IList(Of Boolean) is addressed by position, not key. SortedList(Of String,
    ''' Boolean).Values has exactly this type and yields the Booleans in key order.
    ''' </summary>
    Private mNodeExpandedStateList As IList(Of Boolean)
    ''' <summary>
    ''' Until assigned, an enum field holds the enum's zero value.
    ''' </summary>
    Private mCurrentDisplayMode As DalreliaGeneral.eResourceDisplayMode

End Class
