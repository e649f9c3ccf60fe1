' Declares the fields of a chart form, a class deriving from System.Windows.Forms.Form and marked
' with the DesignerGenerated attribute. Its controls include toolbar buttons, menu and
' context-menu items, status labels, a split container, a picture box, a scroll bar and a
' RichTextBox with ToolStrips beside it. Its other fields hold the form's state between events:
' the loaded project and its collections, mouse positions and hover flags, current selections and
' cut items, GDI+ brushes and pens, flags for edit boxes in use, and undo bookkeeping. Fields
' declared WithEvents let handlers attach through Handles clauses. Every field holds its type
' default, False, zero or Nothing, until code assigns it.
Imports Dalrelia.DalreliaGeneral
Imports Dalrelia.SystemSettings
Imports System.Drawing.Drawing2D
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Globalization.CultureInfo
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Collections.ObjectModel
Imports System.Web
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents tsbClearImpactedTasks As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Each WithEvents control field can be named in a Handles clause, such as Handles
    ''' cmuTaskCompleteToDate.Click. When the field is assigned a new object, Visual Basic detaches
    ''' those handlers from the old object and attaches them to the new one, so replacing a control
    ''' through its field keeps its handlers wired.
    ''' </summary>
    Friend WithEvents cmuTaskCompleteToDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskSeparatorProgress As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sslTaskDurationType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuViewTableLinks As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The numbered ToolStripStatusLabel fields sit among the ssl-prefixed labels. A status label
    ''' shows only what its Text property holds, so each value label keeps its initial text until
    ''' code sets Text.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslContraintDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslConstraintType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmuChartCreateMilestone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbClearProgress As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslPropertyClass As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A ContextMenuStrip shows its items only when opened, either through a control's
    ''' ContextMenuStrip property or an explicit Show call. The cmuTextBox-prefixed fields that
    ''' follow are menu items and separators, and a separator raises no click.
    ''' </summary>
    Friend WithEvents cmuTextBox As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuTextBoxCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTextBoxCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTextBoxEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssTextBoxHideDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTextBoxDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssTextBoxDeleteAttach As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTextBoxProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssTextBoxEditHide As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTextBoxHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTextBoxAttach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTextBoxDetach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssTextBoxDetachProperties As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' cmuMarkerLine, cmuPrintZone, cmuTaskName, cmuBandName and cmuRowHeight are further
    ''' ContextMenuStrip fields. Each is a separate menu object, so opening one neither opens nor
    ''' changes the others.
    ''' </summary>
    Friend WithEvents cmuMarkerLine As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuMarkerLineDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuAddMarkerLineNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuMarkerLineProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskProgressReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuPrintZone As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuPrintZoneDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuPrintZoneProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskName As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuTaskNameProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandName As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuBandNameProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkSeparatorType As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The four link items are separate ToolStripMenuItem objects. A ToolStripMenuItem does not
    ''' uncheck its siblings by itself, so keeping only one of the four checked is up to the code
    ''' that handles them.
    ''' </summary>
    Friend WithEvents cmuLinkFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkFS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkSS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkSF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgTreeviewIcons As System.Windows.Forms.ImageList
    ''' <summary>
    ''' rtbText is a RichTextBox, which exposes its content as RTF through Rtf and as plain text
    ''' through Text. tsRtbText, with tbrFont, tbrLeft, tbrCenter and tbrRight, is a ToolStrip
    ''' distinct from tbRichText declared further down.
    ''' </summary>
    Friend WithEvents rtbText As System.Windows.Forms.RichTextBox
    Friend WithEvents tsRtbText As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuViewChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The mnuViewChart items each keep their own Checked state. The calendar line items for
    ''' no-work, day, week, month, quarter and year can therefore be checked together or in any mix.
    ''' </summary>
    Friend WithEvents mnuViewChartCalendar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesNoWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesDay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesQuarter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarLinesYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartRowBackgroundStripes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartRowNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartRowBandNames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartRowBandSummaryBackground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewChartBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartBandSummaryBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityCompleted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityMilestones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarSaturdays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarSundays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartCalendarHolidays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewChartBandName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartBandNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewChartLinkAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartLinkInSelectedBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartLinkExitingSelectedBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartLinkForSelectedActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuRowHeight As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KeyInRowHeightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeyInDayWidthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbLockDay As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandParent As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuEditResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel14 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslResources As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' spcChartResources is a SplitContainer, whose Panel1 and Panel2 divide its area at
    ''' SplitterDistance. vsBarResources, declared below, is a VScrollBar; user scrolling stops at
    ''' Maximum minus LargeChange plus one, so with Maximum 100 and LargeChange 10 the top value
    ''' reached by dragging is 91.
    ''' </summary>
    Friend WithEvents spcChartResources As System.Windows.Forms.SplitContainer
    Friend WithEvents pbxResources As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandActivities As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel19 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandSubBands As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel22 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandTotalActivities As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel25 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandLevel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuViewResources As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' tbrScale is a ToolStripDropDownButton followed by sixteen ToolStripMenuItem fields named
    ''' from 200 down to 25. tbRtfScale further down has its own sixteen items with the same name
    ''' endings, as separate objects.
    ''' </summary>
    Friend WithEvents tbrScale As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrScale200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale175 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale150 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale120 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrScale25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' pnlRichTextBox is a Panel, and any control placed inside a Panel moves and hides with it.
    ''' Setting the panel's Visible to False therefore hides all of its children as well.
    ''' </summary>
    Friend WithEvents pnlRichTextBox As System.Windows.Forms.Panel
    Friend WithEvents tbRichText As System.Windows.Forms.ToolStrip
    Friend WithEvents tbRtfScale As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbRtfScale200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale175 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale150 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale120 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbRtfScale25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbRtfFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRtfColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbRtfLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRtfCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRtfRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' tbRtfBold, tbRtfItalics and tbRtfUnderline are separate buttons. A RichTextBox stores bold,
    ''' italic and underline as combinable flags of SelectionFont.Style, so all three can apply to
    ''' one selection at once.
    ''' </summary>
    Friend WithEvents tbRtfBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRtfItalics As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRtfUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlActiveProject As System.Windows.Forms.Panel
    Friend WithEvents cmuTaskSeparatorDetails As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel18 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel21 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkType As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' ssMouseAt is a StatusStrip field. sslMouseAtRow and sslMouseAtDay are ToolStripStatusLabel
    ''' fields that display only their Text.
    ''' </summary>
    Friend WithEvents ssMouseAt As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel28 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslMouseAtRow As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel29 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslMouseAtDay As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmuLinkResetOffsets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkSeparatorOffsets As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbHideTaskComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditProjectSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTaskProgressReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbQuickEditNameOnKeyPress As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuChartDisplayMarkerLineAnchors As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' tsNoteView and tsTaskFilters are ToolStrip fields. ToolStripButton items such as
    ''' tsbNotesDisplayAll can act as toggles through Checked and CheckOnClick, each holding its own
    ''' Checked state independently of the others.
    ''' </summary>
    Friend WithEvents tsNoteView As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNotesDisplayAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNotesChartDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNotesBandDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNotesTaskDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTaskFilters As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTasksModifiedDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTasksWithNoSuccs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTasksWithNoPreds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTaskFilterByClass As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskResourceNamesDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChartRowsAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents vsBarResources As System.Windows.Forms.VScrollBar
    Friend WithEvents tsbForcePredIntegrity As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbForceSuccIntegrity As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditProjectUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewUsersAuthorized As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBandCheckIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBandCheckOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpLogFiles As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Eight ToolStripMenuItem fields share the tsiDisplayLinksFSLimit prefix, with name endings
    ''' 010, 015, 030, 060, 090, 120, 180 and 365, and a ToolStripComboBox follows them. A combo box
    ''' keeps its own Items list, and its SelectedIndex is -1 while nothing is chosen, so the
    ''' declarations do not tie it to those menu items.
    ''' </summary>
    Friend WithEvents tsiDisplayLinksFSLimit010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit030 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit060 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit090 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit120 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit365 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscDisplayLinksFSLimit As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbDisplayLinksHighlightNegFreeSlack As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditPropertiesDalrelia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTaskResetTextLength As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' txtDisplayNearCritical is a ToolStripTextBox, so it holds a string. The Integer field
    ''' mDisplayNearCritical near the end of the class can take a number from it only after parsing,
    ''' and text such as "abc" yields no number.
    ''' </summary>
    Friend WithEvents txtDisplayNearCritical As System.Windows.Forms.ToolStripTextBox

#Region " Private Chart Variables "
    ''' <summary>
    ''' mID is a Long and starts at 0 until assigned, so a 0 here cannot tell a real id of 0 from
    ''' one never set.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' mProject and the collections after it are references of the program's own types and are
    ''' Nothing until assigned. Any member access on one before then throws NullReferenceException.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mTasks As colTasks
    Private mLinks As colRelationships
    Private mBands As colBands
    Private mChartRows As colChartRows
    ''' <summary>
    ''' mDisplayedRows has the same type as mChartRows but is a separate field. It can refer to a
    ''' different colChartRows instance, or to the same one if both are assigned the same object.
    ''' </summary>
    Private mDisplayedRows As colChartRows
    Private mDalreliaBands As colBands 'collection to flag all bands that need to be dalreliad.
    Private mImages As colImages
    Private mOutlineBand As cBand
    Private mProjSpan As cProjectSpan
    Private mSavedViews As colChartViews
    Private mPrintZones As colPrintZones 'collection of project print zones
    Private mSelectedPrintZone As cPrintZone    'selected project print zone
    ''' <summary>
    ''' ofPrintZone is Public, so code outside the form can read or replace it. It is Nothing until
    ''' a frmPrintZone instance is assigned.
    ''' </summary>
    Public ofPrintZone As frmPrintZone  'form to display print zone properties
    Private mMarkerLines As colMarkerLines 'collection of project marker lines
    Private mChartTextBoxes As colTextBoxes 'collection of textboxes on chart
    Private mSelectedMarkerLine As cMarkerLine  'selected marker line
    ''' <summary>
    ''' mCurrentViewNo is an Integer and starts at 0 before any view position is stored.
    ''' </summary>
    Private mCurrentViewNo As Integer   'current position in view list
    Private mCalendarMouseDown As Boolean
    Private mChartMouseDown As Boolean
    Public mChartShiftKeyDown As Boolean
    Private mTreeViewMouseDown As Boolean
    ''' <summary>
    ''' mTrackBarX and mTrackBarY are two Integers, and mTrackBarXY is a Point. Point is a
    ''' structure, so it starts as (0, 0) rather than Nothing, and nothing in these declarations
    ''' keeps it equal to the two Integers.
    ''' </summary>
    Private mTrackBarX As Integer
    Private mTrackBarY As Integer
    Private mTrackBarXY As Point
    ''' <summary>
    ''' The pixel Integers start at 0, while mouseStartDay and mouseStartRow are class references
    ''' that stay Nothing until set. A reader must therefore not assume a day or row exists just
    ''' because the coordinates are filled.
    ''' </summary>
    Private mouseStartX As Integer
    Private mouseStartY As Integer
    Private mouseStartDay As cCalendarDay
    Private mouseStartRow As cChartRow
    ''' <summary>
    ''' Keeping mouseXPrev beside mouseX lets a horizontal change be taken as their difference. For
    ''' example, 140 minus 120 gives 20 pixels.
    ''' </summary>
    Private mouseX As Integer
    Private mouseY As Integer
    Private mouseXPrev As Integer
    Private MouseLocation As Point
    Private MouseScreenLocation As Point
    Private mouseAtDay As cCalendarDay
    Private mouseAtRow As cChartRow
    ''' <summary>
    ''' The fifteen mouseOver flags are independent Booleans, all False at start. Their declarations
    ''' do not keep only one of them True at a time.
    ''' </summary>
    Private mouseOverTaskEndHandle As Boolean
    Private mouseOverTaskBar As Boolean
    Private mouseOverBandBar As Boolean
    Private mouseOverLinkPredHandle As Boolean
    Private mouseOverLinkSuccHandle As Boolean
    Private mouseOverLinkUserStartX As Boolean
    Private mouseOverLinkUserEndX As Boolean
    Private mouseOverLinkUserXMidPt As Boolean
    Private mouseOverLinkUserYMidPt As Boolean
    Private mouseOverMarkerLine As Boolean
    Private mouseOverTextBox As Boolean
    Private mouseOverTaskName As Boolean
    Private mouseOverBandName As Boolean
    Private mouseOverMilestoneRotateHandle As Boolean   'indicates user is hovering over the milestone rotate handle
    Private mouseOverImage As Boolean
    Private mRotatingMilestone As Boolean               'indicates adjusting milestone alignment in degrees
    ''' <summary>
    ''' These four flags are Public, so code outside the form can set them. As separate Booleans,
    ''' they can be True together.
    ''' </summary>
    Public mMouseAutoScrollingRight As Boolean       'scrolling right
    Public mMouseAutoScrollingLeft As Boolean        'scrolling left
    Public mMouseAutoScrollingUp As Boolean          'scrolling up
    Public mMouseAutoScrollingDown As Boolean        'scrolling down
    Private mouseXright As Integer
    Private mouseYright As Integer
    Private mouseRightClick As Boolean
    Private mXspaceMouseMoved As Integer
    Private mYspaceMouseMoved As Integer
    Private moveX As Integer 'movement from mousedown date to mouse date
    Private moveY As Integer 'movement from mousedown row to mouse row
    Private mMovingTaskDirection As Integer
    Private mMovingBand As Boolean
    ''' <summary>
    ''' mZoomScale and mYscale are Singles starting at 0.0. A product with either stays 0 until a
    ''' scale is assigned, and dividing by either before then gives Infinity or NaN in floating
    ''' point rather than an exception.
    ''' </summary>
    Private mZoomScale As Single
    Private mYscale As Single
    ''' <summary>
    ''' mXspanEndDate is a Date and holds Date.MinValue until assigned.
    ''' </summary>
    Private mXspanEndDate As Date
    ''' <summary>
    ''' mYoffsetPixels is a Single while the mouse coordinates are Integers. A fractional offset
    ''' such as 12.5 fits here but not in mouseY.
    ''' </summary>
    Private mYoffsetPixels As Single
    Private mChangeWidth As Integer
    Private mChangeHeight As Integer
#End Region

#Region " Private extra selected task variables "
    ''' <summary>
    ''' The selection fields are Public, so other code holding a reference to this form can read or
    ''' reassign them. Single and plural pairs, such as mSelectedTask and mSelectedTasks, are
    ''' separate fields that no declaration keeps in agreement.
    ''' </summary>
    Public mSelectedCalendar As cCalendar
    Public mSelectedTasks As colTasks
    Public mSelectedTask As cTask
    Public mSelectedTaskStartVisibleDaysFromMouseLocation As Integer
    Public mSelectedTaskName As cTextBox
    Public mSelectedBandName As cTextBox
    Public mSelectedLink As cRelationship

    'Added for multiple link select
    Public mSelectedLinks As colRelationships
    Public mSelectedBand As cBand
    Public mSelectedBands As colBands
    Public mActiveBand As cBand
    Public mSelectedChartRow As cChartRow
    Public mSelectedTextBox As cTextBox
    Public mSelectedTextBoxes As colTextBoxes
    ''' <summary>
    ''' mAttachTextBox, like mEditedTextBox below, is a Private cTextBox reference among Public
    ''' selection fields. Only this class can set it.
    ''' </summary>
    Private mAttachTextBox As cTextBox
    Private mSelectedTextBoxDoNotDeSelectIfAttached As Boolean
    Public mSelectedImage As cImage
    Private mEditedTextBox As cTextBox
#End Region

#Region " Private CutItem variables "

    ''' <summary>
    ''' Each cut field pairs a single item with a collection, such as mCutTask with mCutTasks.
    ''' mCutTextBox has no collection partner, so these fields hold at most one cut text box.
    ''' </summary>
    Private mCutBand As cBand
    Private mCutBands As colBands
    Private mCutTask As cTask
    Private mCutTasks As colTasks
    Private mCutLink As cRelationship
    Private mCutLinks As colRelationships
    Private mCutTextBox As cTextBox

#End Region

    Private mMultipleSelect As Boolean
    Private HoveredTask As cTask 'object to store task of last mousedown event
    Private mHoveredNote As cTextBox

    ''' <summary>
    ''' Font, SolidBrush and Pen wrap GDI+ objects and implement IDisposable. Each instance stored
    ''' in these fields keeps its native resource until Dispose is called, and replacing one without
    ''' disposing it leaves the release to the finalizer.
    ''' </summary>
    Private mTextFont As Font
    Private mDayBrush As SolidBrush
    Private mWeekBrush As SolidBrush
    Private mMonthBrush As SolidBrush
    Private mYearBrush As SolidBrush
    Private mRowDarkPen As Pen
    Private mRowLightPen As Pen
    Private mRowDarkBrush As SolidBrush
    Private mRowLightBrush As SolidBrush
    Private mBandLineBrush As SolidBrush
    ''' <summary>
    ''' Two separate values allow different horizontal and vertical resolutions, as Graphics.DpiX
    ''' and DpiY can report. At 96 pixels per inch, for example, 2.5 inches is 240 pixels.
    ''' </summary>
    Private mXPixelsPerInch As Single
    Private mYPixelsPerInch As Single

    ''' <summary>
    ''' mCalRtMouseDn and mCalPosBtnDn are Booleans starting False. The four mCalPosBtn Integers
    ''' that follow start at 0.
    ''' </summary>
    Private mCalRtMouseDn As Boolean
    Private mCalPosBtnDn As Boolean
    Private mCalPosBtnMouseStartX As Integer
    Private mCalPosBtnMouseX As Integer
    Private mCalPosBtnX As Integer
    Private mCalPosBtnMouseDeltaX As Integer

    'chart splitter ratio
    Private mSplitterDistanceRatio As Single

    'storage for project properties
    Private mProperties As cProperties

    'local setting
    Private mChartShowRowBackgroundStripes As Boolean
    Private mChartShowRowBandBackground As Boolean

    'local calendar bounds variable for easy access
    Public mCalBounds As RectangleF

    Private mCancelCollapse As Boolean

    Private mTreeViewRightClick As Boolean

    Private mCreatingLink As Boolean

    Private mCreatingNoteAttachment As Boolean

    Private mChangingSubBand As Boolean
    Private mChangingTaskBand As Boolean
    Private mSelectedSubBand As cBand

    Private mSelectingPredecessor As Boolean
    Private mSelectingSuccessor As Boolean

    ''' <summary>
    ''' mPredecessorLinkTask and mSuccessorLinkTask are separate cTask references, Nothing until
    ''' assigned, so one can be set while the other is still Nothing.
    ''' </summary>
    Private mPredecessorLinkTask As cTask
    Private mSuccessorLinkTask As cTask

    Private mBandTreeViewPanelWidth As Integer

    Private mCalendarHeight As Integer

    'flag for processing printing on intial redraw
    Private mPrinting As Boolean
    'private print row mode variable
    Private mPrintRowMode As ePrintRowMode

    ''' <summary>
    ''' These fields hold form instances and are Nothing until one is created. A form that has been
    ''' closed and disposed can still be referenced here, and showing it again raises
    ''' ObjectDisposedException.
    ''' </summary>
    Private ofTaskDetails As frmTask3
    Private ofAccountingCost As frmAccountingCost3
    Private ofTaskSearch As frmTaskSearchCodes

    ''' <summary>
    ''' mMonthCalTextBox is a TextBox declared without WithEvents, so no Handles clause can name it.
    ''' Handlers for its events can only be attached with AddHandler.
    ''' </summary>
    Private mMonthCalTextBox As TextBox

    'fence selection variables
    Private mFenceBox As cFenceBox
    ''' <summary>
    ''' mFencePen is one more Pen besides mRowDarkPen and mRowLightPen. Each is its own GDI+ object
    ''' with its own disposal.
    ''' </summary>
    Private mFencePen As Pen

    'Auto Scrollbar Variables 
    Friend WithEvents oVS As cVerticalScroll

    ''' <summary>
    ''' ScrollableControl.AutoScrollPosition reads back with negative coordinates but is set with
    ''' positive ones. A Point saved from it therefore needs its signs flipped before being assigned
    ''' back; for example, a saved (0, -200) is restored as (0, 200).
    ''' </summary>
    Private mTreeViewAutoScrollPosition As Point

    ''' <summary>
    ''' TaskHoverWindow is Public and typed as frmTaskHover, so code outside the form can reach or
    ''' replace the instance.
    ''' </summary>
    Public TaskHoverWindow As frmTaskHover

    'for performance testing
    Public mElapsedTime As Double
    Public mStartTime As Double

    ''' <summary>
    ''' A field declared with Dim at class level is Private in Visual Basic, so these editing flags
    ''' are as hidden as the Private fields above. Each Boolean starts False.
    ''' </summary>
    Dim mEditingDisplayNearCritical As Boolean
    Dim mEditingTaskName As Boolean 'To show that task edit window box is checked out by either the chart or treeview user.
    Dim mEditingTaskModNote As Boolean 'To show the mod note text for the active window box.
    Dim mEditingActivityID As Boolean 'To show that activity ID edit window box is checked out by either the chart or treeview user.
    Dim mEditingBandWBSNote As Boolean 'To show that the band WBS note edit window box is checked out by either the chart or treeview user.
    Dim mEditingBandName As Boolean 'To show that band edit window box is checked out by either the chart or treeview user.
    Dim mEditingTextBox As Boolean  'To show that textbox window box is checked out by either the chart or treeview user.
    Dim mEditingRichTextBox As Boolean  'To show that rich text box window box is checked out by either the chart or treeview user.
    Dim mResetMouseStart As Boolean

    ''' <summary>
    ''' Image implements IDisposable, so each image held in these two fields keeps its native
    ''' resources until disposed.
    ''' </summary>
    Private imgCalendarAddToRow As System.Drawing.Image
    Private imgCalendarRemoveFromRow As System.Drawing.Image

    'flags to dictate if chart could have been painted.
    Private bCalendarLoaded As Boolean
    ''' <summary>
    ''' The b-prefixed Booleans start False. Any check on bFormLoaded, bChartLoaded or
    ''' bCalendarLoaded reads False until code sets the flag.
    ''' </summary>
    Private bChartLoaded As Boolean
    Private ofActiveBand As frmBandActive
    Private bChartSplitterMoving As Boolean
    Private bCalendarSplitterMoving As Boolean
    Private bFormLoaded As Boolean
    Private bUpdatingHScrollBar As Boolean
    Private bVScrollVisible As Boolean
    'UNDO items
    Private currentBandMoveCursor As Cursor
    ''' <summary>
    ''' A Cursor created from a file, stream or handle implements IDisposable, the same as the GDI+
    ''' objects above.
    ''' </summary>
    Private currentTaskMoveCursor As Cursor
    ''' <summary>
    ''' mUndoMoveID and mUndoCount are Public Longs starting at 0, and mUndoList is a Public
    ''' reference that is Nothing until assigned. A Long can count past Integer.MaxValue,
    ''' 2147483647.
    ''' </summary>
    Public mUndoMoveID As Long
    Public mUndoList As cUndoList
    Public mUndoCount As Long

    Public bViewingResources As Boolean 'indicates whether we are currently in the resource view.
    Public bEditingResources As Boolean 'indicates if we are currently editing resource charts with hours.
    ''' <summary>
    ''' These four fields are declared with Dim, so they are Private. At the 96 pixels per inch
    ''' example above, a mResourceGraphHeightInches of 1.5 corresponds to 144 pixels.
    ''' </summary>
    Dim mResourceTask As cTask
    Dim mResourceBand As cBand
    Dim ofResourcesEdit As frmResourcesEdit
    Dim mResourceGraphHeightInches As Single    'stores the height of the resource graph.

    'Local variables to set flags on the vertical scroll bar.
    Dim bUpdatingVerticalScroll As Boolean

    'Local variables to keep track of tasks we move and their movement, used during action to keep track of original pre-movement position when moving with the mouse. 
    Dim tAutoMoveDeltaDays As Integer
    ''' <summary>
    ''' bLoadingCalendarIDs, bNeedToRedrawCalendar and tCalendarIDsLoaded are separate Booleans,
    ''' each starting False.
    ''' </summary>
    Dim bLoadingCalendarIDs As Boolean
    Dim bNeedToRedrawCalendar As Boolean

    Dim mDisplayNearCritical As Integer

    ''' <summary>
    ''' memoryImage is a Bitmap, which implements IDisposable and holds its pixel data in native
    ''' memory until disposed. A Bitmap keeps the size it was created with, so an image of a
    ''' different size needs a new Bitmap.
    ''' </summary>
    Dim memoryImage As Bitmap

    Dim tCalendarIDsLoaded As Boolean

End Class
