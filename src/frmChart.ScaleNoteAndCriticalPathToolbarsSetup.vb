#Region " Option Definitions "
#End Region

#Region " Imports "

Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.StringReader
Imports System.Xml.XPath

Imports System.Collections.ArrayList
Imports System.Collections.Hashtable
Imports System.Collections.SortedList
Imports System.Collections.Queue

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Imports System.Globalization

Imports System.Data.SqlClient

Imports System.Xml.XPath.Extensions
Imports System.Xml.XPath.XPathNode
Imports System.Xml.XmlWriter

Imports System.Math

Imports Microsoft.VisualBasic.PowerPacks

#End Region

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " CONTROLS - Toolbars and Menus "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        '
        'tsbBandDisplayMaxSubLevel6
        '
        Me.tsbBandDisplayMaxSubLevel6.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel6.Tag = "6"
        Me.tsbBandDisplayMaxSubLevel6.Text = "6"
        '
        'tsbBandDisplayMaxSubLevel7
        '
        Me.tsbBandDisplayMaxSubLevel7.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel7.Image = My.Resources.Resources.BandMaxLevel7
        Me.tsbBandDisplayMaxSubLevel7.Name = "tsbBandDisplayMaxSubLevel7"
        Me.tsbBandDisplayMaxSubLevel7.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel7.Tag = "7"
        Me.tsbBandDisplayMaxSubLevel7.Text = "7"
        '
        'tsbBandDisplayMaxSubLevel8
        '
        Me.tsbBandDisplayMaxSubLevel8.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel8.Image = My.Resources.Resources.BandMaxLevel8
        Me.tsbBandDisplayMaxSubLevel8.Name = "tsbBandDisplayMaxSubLevel8"
        Me.tsbBandDisplayMaxSubLevel8.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel8.Tag = "8"
        Me.tsbBandDisplayMaxSubLevel8.Text = "8"
        '
        'tsbBandDisplayMaxSubLevel9
        '
        Me.tsbBandDisplayMaxSubLevel9.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel9.Image = My.Resources.Resources.BandMaxLevel9
        Me.tsbBandDisplayMaxSubLevel9.Name = "tsbBandDisplayMaxSubLevel9"
        Me.tsbBandDisplayMaxSubLevel9.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel9.Tag = "9"
        Me.tsbBandDisplayMaxSubLevel9.Text = "9"
        '
        'tsbBandDisplayNumbers
        '
        Me.tsbBandDisplayNumbers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayNumbers.Image = CType(resources.GetObject("tsbBandDisplayNumbers.Image"), System.Drawing.Image)
        Me.tsbBandDisplayNumbers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayNumbers.Name = "tsbBandDisplayNumbers"
        Me.tsbBandDisplayNumbers.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayNumbers.Text = "ToolStripButton1"
        Me.tsbBandDisplayNumbers.ToolTipText = "Display Band Numbers"
        '
        'tsbBandDisplayNames
        '
        Me.tsbBandDisplayNames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayNames.Image = CType(resources.GetObject("tsbBandDisplayNames.Image"), System.Drawing.Image)
        Me.tsbBandDisplayNames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayNames.Name = "tsbBandDisplayNames"
        Me.tsbBandDisplayNames.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayNames.Text = "ToolStripButton1"
        Me.tsbBandDisplayNames.ToolTipText = "Display Band Names"
        '
        'tsbBandDisplayWbsId
        '
        Me.tsbBandDisplayWbsId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayWbsId.Image = My.Resources.Resources.BandDisplayWbsId
        Me.tsbBandDisplayWbsId.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayWbsId.Name = "tsbBandDisplayWbsId"
        Me.tsbBandDisplayWbsId.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayWbsId.Text = "ToolStripButton1"
        Me.tsbBandDisplayWbsId.ToolTipText = "Display the Band Work Breakdown Structure ID"
        '
        'tsbBandHideComplete
        '
        Me.tsbBandHideComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandHideComplete.Image = CType(resources.GetObject("tsbBandHideComplete.Image"), System.Drawing.Image)
        Me.tsbBandHideComplete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandHideComplete.Name = "tsbBandHideComplete"
        Me.tsbBandHideComplete.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandHideComplete.Text = "ToolStripButton1"
        Me.tsbBandHideComplete.ToolTipText = "Hide Band when Sub-Bands and Activities are complete"
        '
        'tsbDalreliaAllTasks
        '
        Me.tsbDalreliaAllTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDalreliaAllTasks.Image = My.Resources.Resources.DalreliaAll
        Me.tsbDalreliaAllTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDalreliaAllTasks.Name = "tsbDalreliaAllTasks"
        Me.tsbDalreliaAllTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDalreliaAllTasks.ToolTipText = "Dalrelia All Activities in All Bands"
        '
        'tsbDalreliaBandTasks
        '
        Me.tsbDalreliaBandTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDalreliaBandTasks.Image = CType(resources.GetObject("tsbDalreliaBandTasks.Image"), System.Drawing.Image)
        Me.tsbDalreliaBandTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDalreliaBandTasks.Name = "tsbDalreliaBandTasks"
        Me.tsbDalreliaBandTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDalreliaBandTasks.ToolTipText = "Dalrelia All Activities in Selected Band"
        '
        'tsFence
        '
        Me.tsFence.AllowItemReorder = True
        Me.tsFence.Dock = System.Windows.Forms.DockStyle.None
        Me.tsFence.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbFence, Me.tsbViewPrevious, Me.tsbViewNext, Me.tsbViewDelete, Me.tsbViewFit})
        Me.tsFence.Location = New System.Drawing.Point(3, 150)
        Me.tsFence.Name = "tsFence"
        Me.tsFence.Size = New System.Drawing.Size(127, 25)
        Me.tsFence.TabIndex = 50
        '
        'tsbFence
        '
        Me.tsbFence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFence.Image = My.Resources.Resources.Fence
        Me.tsbFence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFence.Name = "tsbFence"
        Me.tsbFence.Size = New System.Drawing.Size(23, 22)
        Me.tsbFence.Text = "ToolStripButton1"
        Me.tsbFence.ToolTipText = "Create New Fence / Erase Existing Fence"
        '
        'tsbViewPrevious
        '
        Me.tsbViewPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewPrevious.Image = My.Resources.Resources.ViewPrevious
        Me.tsbViewPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewPrevious.Name = "tsbViewPrevious"
        Me.tsbViewPrevious.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewPrevious.Text = "ToolStripButton1"
        Me.tsbViewPrevious.ToolTipText = "Display Previous View"
        '
        'tsbViewNext
        '
        Me.tsbViewNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewNext.Image = My.Resources.Resources.ViewNext
        Me.tsbViewNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewNext.Name = "tsbViewNext"
        Me.tsbViewNext.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewNext.Text = "ToolStripButton2"
        Me.tsbViewNext.ToolTipText = "Display Next View"
        '
        'tsbViewDelete
        '
        Me.tsbViewDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewDelete.Image = My.Resources.Resources.ViewsDelete
        Me.tsbViewDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewDelete.Name = "tsbViewDelete"
        Me.tsbViewDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewDelete.Text = "ToolStripButton1"
        Me.tsbViewDelete.ToolTipText = "Delete Saved Views"
        '
        'tsbViewFit
        '
        Me.tsbViewFit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewFit.Image = My.Resources.Resources.ViewFit
        Me.tsbViewFit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewFit.Name = "tsbViewFit"
        Me.tsbViewFit.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewFit.Text = "ToolStripButton1"
        Me.tsbViewFit.ToolTipText = "Fit All Bands and Activities into View"
        '
        'tsLinkType
        '
        Me.tsLinkType.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLinkType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLinkFF, Me.tsbLinkFS, Me.tsbLinkSF, Me.tsbLinkSS})
        Me.tsLinkType.Location = New System.Drawing.Point(3, 175)
        Me.tsLinkType.Name = "tsLinkType"
        Me.tsLinkType.Size = New System.Drawing.Size(168, 25)
        Me.tsLinkType.TabIndex = 7
        Me.tsLinkType.Visible = False
        '
        'tsbLinkFF
        '
        Me.tsbLinkFF.Image = My.Resources.Resources.LinkTypeFF
        Me.tsbLinkFF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLinkFF.Name = "tsbLinkFF"
        Me.tsbLinkFF.Size = New System.Drawing.Size(39, 22)
        Me.tsbLinkFF.Tag = "0"
        Me.tsbLinkFF.Text = "FF"
        Me.tsbLinkFF.ToolTipText = "Link Type Predecessor Finish to Successor Finish"
        '
        'tsbLinkFS
        '
        Me.tsbLinkFS.Image = My.Resources.Resources.LinkTypeFS
        Me.tsbLinkFS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLinkFS.Name = "tsbLinkFS"
        Me.tsbLinkFS.Size = New System.Drawing.Size(39, 22)
        Me.tsbLinkFS.Tag = "1"
        Me.tsbLinkFS.Text = "FS"
        Me.tsbLinkFS.ToolTipText = "Link Type Predecessor Finish to Successor Start"
        '
        'tsbLinkSF
        '
        Me.tsbLinkSF.Image = My.Resources.Resources.LinkTypeSF
        Me.tsbLinkSF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLinkSF.Name = "tsbLinkSF"
        Me.tsbLinkSF.Size = New System.Drawing.Size(39, 22)
        Me.tsbLinkSF.Tag = "2"
        Me.tsbLinkSF.Text = "SF"
        Me.tsbLinkSF.ToolTipText = "Link Type Predecessor Start to Successor Finish"
        '
        'tsbLinkSS
        '
        Me.tsbLinkSS.Image = My.Resources.Resources.LinkStypeSS
        Me.tsbLinkSS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLinkSS.Name = "tsbLinkSS"
        Me.tsbLinkSS.Size = New System.Drawing.Size(39, 22)
        Me.tsbLinkSS.Tag = "3"
        Me.tsbLinkSS.Text = "SS"
        Me.tsbLinkSS.ToolTipText = "Link Type Predecessor Start to Successor Start"
        '
        'tsChartScale
        '
        Me.tsChartScale.AllowItemReorder = True
        Me.tsChartScale.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartScale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbScalePlus, Me.tsbScaleMinus, Me.tsbZoomScale, Me.tssScaleSep01, Me.tsbDayScale, Me.tsbWeekScale, Me.tsbMonthScale, Me.tsbQuarterScale, Me.tsbYearScale})
        Me.tsChartScale.Location = New System.Drawing.Point(3, 175)
        Me.tsChartScale.Name = "tsChartScale"
        Me.tsChartScale.Size = New System.Drawing.Size(181, 25)
        Me.tsChartScale.TabIndex = 48
        '
        'tsbScalePlus
        '
        Me.tsbScalePlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbScalePlus.Image = CType(resources.GetObject("tsbScalePlus.Image"), System.Drawing.Image)
        Me.tsbScalePlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbScalePlus.Name = "tsbScalePlus"
        Me.tsbScalePlus.Size = New System.Drawing.Size(23, 22)
        Me.tsbScalePlus.Text = "ToolStripButton1"
        Me.tsbScalePlus.ToolTipText = "Scale Zoom In"
        '
        'tsbScaleMinus
        '
        Me.tsbScaleMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbScaleMinus.Image = CType(resources.GetObject("tsbScaleMinus.Image"), System.Drawing.Image)
        Me.tsbScaleMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbScaleMinus.Name = "tsbScaleMinus"
        Me.tsbScaleMinus.Size = New System.Drawing.Size(23, 22)
        Me.tsbScaleMinus.Text = "ToolStripButton2"
        Me.tsbScaleMinus.ToolTipText = "Scale Zoom Out"
        '
        'tsbZoomScale
        '
        Me.tsbZoomScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbZoomScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiZoomScale500, Me.tsiZoomScale250, Me.tsiZoomScale200, Me.tsiZoomScale175, Me.tsiZoomScale150, Me.tsiZoomScale120, Me.tsiZoomScale110, Me.tsiZoomScale100, Me.tsiZoomScale90, Me.tsiZoomScale80, Me.tsiZoomScale70, Me.tsiZoomScale60, Me.tsiZoomScale50, Me.tsiZoomScale45, Me.tsiZoomScale40, Me.tsiZoomScale35, Me.tsiZoomScale30, Me.tsiZoomScale25, Me.tsiZoomScale20, Me.tsiZoomScale15, Me.tsiZoomScale10, Me.tsiZoomScale5})
        Me.tsbZoomScale.Image = CType(resources.GetObject("tsbZoomScale.Image"), System.Drawing.Image)
        Me.tsbZoomScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomScale.Name = "tsbZoomScale"
        Me.tsbZoomScale.Size = New System.Drawing.Size(48, 22)
        Me.tsbZoomScale.Text = "100%"
        Me.tsbZoomScale.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbZoomScale.ToolTipText = "Select Zoom Scale"
        '
        'tsiZoomScale500
        '
        Me.tsiZoomScale500.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale500.Name = "tsiZoomScale500"
        Me.tsiZoomScale500.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale500.Tag = "5.0"
        Me.tsiZoomScale500.Text = "500%"
        Me.tsiZoomScale500.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale250
        '
        Me.tsiZoomScale250.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale250.Name = "tsiZoomScale250"
        Me.tsiZoomScale250.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale250.Tag = "2.5"
        Me.tsiZoomScale250.Text = "250%"
        Me.tsiZoomScale250.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale200
        '
        Me.tsiZoomScale200.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale200.Name = "tsiZoomScale200"
        Me.tsiZoomScale200.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale200.Tag = "2.0"
        Me.tsiZoomScale200.Text = "200%"
        Me.tsiZoomScale200.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale175
        '
        Me.tsiZoomScale175.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale175.Name = "tsiZoomScale175"
        Me.tsiZoomScale175.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale175.Tag = "1.75"
        Me.tsiZoomScale175.Text = "175%"
        Me.tsiZoomScale175.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale150
        '
        Me.tsiZoomScale150.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale150.Name = "tsiZoomScale150"
        Me.tsiZoomScale150.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale150.Tag = "1.5"
        Me.tsiZoomScale150.Text = "150%"
        Me.tsiZoomScale150.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale120
        '
        Me.tsiZoomScale120.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale120.Name = "tsiZoomScale120"
        Me.tsiZoomScale120.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale120.Tag = "1.2"
        Me.tsiZoomScale120.Text = "120%"
        Me.tsiZoomScale120.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale110
        '
        Me.tsiZoomScale110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale110.Name = "tsiZoomScale110"
        Me.tsiZoomScale110.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale110.Tag = "1.1"
        Me.tsiZoomScale110.Text = "110%"
        Me.tsiZoomScale110.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale100
        '
        Me.tsiZoomScale100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale100.Name = "tsiZoomScale100"
        Me.tsiZoomScale100.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale100.Tag = "1.0"
        Me.tsiZoomScale100.Text = "100%"
        Me.tsiZoomScale100.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale90
        '
        Me.tsiZoomScale90.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale90.Name = "tsiZoomScale90"
        Me.tsiZoomScale90.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale90.Tag = "0.9"
        Me.tsiZoomScale90.Text = "90%"
        Me.tsiZoomScale90.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale80
        '
        Me.tsiZoomScale80.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale80.Name = "tsiZoomScale80"
        Me.tsiZoomScale80.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale80.Tag = "0.8"
        Me.tsiZoomScale80.Text = "80%"
        Me.tsiZoomScale80.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale70
        '
        Me.tsiZoomScale70.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale70.Name = "tsiZoomScale70"
        Me.tsiZoomScale70.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale70.Tag = ".70"
        Me.tsiZoomScale70.Text = "70%"
        Me.tsiZoomScale70.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale60
        '
        Me.tsiZoomScale60.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale60.Name = "tsiZoomScale60"
        Me.tsiZoomScale60.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale60.Tag = ".60"
        Me.tsiZoomScale60.Text = "60%"
        Me.tsiZoomScale60.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale50
        '
        Me.tsiZoomScale50.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale50.Name = "tsiZoomScale50"
        Me.tsiZoomScale50.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale50.Tag = ".5"
        Me.tsiZoomScale50.Text = "50%"
        Me.tsiZoomScale50.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale45
        '
        Me.tsiZoomScale45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale45.Name = "tsiZoomScale45"
        Me.tsiZoomScale45.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale45.Tag = ".45"
        Me.tsiZoomScale45.Text = "45%"
        Me.tsiZoomScale45.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale40
        '
        Me.tsiZoomScale40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale40.Name = "tsiZoomScale40"
        Me.tsiZoomScale40.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale40.Tag = ".40"
        Me.tsiZoomScale40.Text = "40%"
        Me.tsiZoomScale40.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale35
        '
        Me.tsiZoomScale35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale35.Name = "tsiZoomScale35"
        Me.tsiZoomScale35.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale35.Tag = ".35"
        Me.tsiZoomScale35.Text = "35%"
        Me.tsiZoomScale35.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale30
        '
        Me.tsiZoomScale30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale30.Name = "tsiZoomScale30"
        Me.tsiZoomScale30.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale30.Tag = ".30"
        Me.tsiZoomScale30.Text = "30%"
        Me.tsiZoomScale30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale25
        '
        Me.tsiZoomScale25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale25.Name = "tsiZoomScale25"
        Me.tsiZoomScale25.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale25.Tag = ".25"
        Me.tsiZoomScale25.Text = "25%"
        Me.tsiZoomScale25.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale20
        '
        Me.tsiZoomScale20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale20.Name = "tsiZoomScale20"
        Me.tsiZoomScale20.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale20.Tag = ".2"
        Me.tsiZoomScale20.Text = "20%"
        Me.tsiZoomScale20.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale15
        '
        Me.tsiZoomScale15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale15.Name = "tsiZoomScale15"
        Me.tsiZoomScale15.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale15.Tag = ".15"
        Me.tsiZoomScale15.Text = "15%"
        Me.tsiZoomScale15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiZoomScale15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale10
        '
        Me.tsiZoomScale10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale10.Name = "tsiZoomScale10"
        Me.tsiZoomScale10.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale10.Tag = ".10"
        Me.tsiZoomScale10.Text = "10%"
        Me.tsiZoomScale10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale5
        '
        Me.tsiZoomScale5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale5.Name = "tsiZoomScale5"
        Me.tsiZoomScale5.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale5.Tag = ".05"
        Me.tsiZoomScale5.Text = "5%"
        Me.tsiZoomScale5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tssScaleSep01
        '
        Me.tssScaleSep01.Name = "tssScaleSep01"
        Me.tssScaleSep01.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDayScale
        '
        Me.tsbDayScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDayScale.Image = CType(resources.GetObject("tsbDayScale.Image"), System.Drawing.Image)
        Me.tsbDayScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDayScale.Name = "tsbDayScale"
        Me.tsbDayScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbDayScale.Text = "ToolStripButton2"
        Me.tsbDayScale.ToolTipText = "Set Scale to Calendar Day Scale"
        Me.tsbDayScale.Visible = False
        '
        'tsbWeekScale
        '
        Me.tsbWeekScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbWeekScale.Image = CType(resources.GetObject("tsbWeekScale.Image"), System.Drawing.Image)
        Me.tsbWeekScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWeekScale.Name = "tsbWeekScale"
        Me.tsbWeekScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbWeekScale.Text = "ToolStripButton2"
        Me.tsbWeekScale.ToolTipText = "Set Scale to Calendar Week Scale"
        Me.tsbWeekScale.Visible = False
        '
        'tsbMonthScale
        '
        Me.tsbMonthScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMonthScale.Image = CType(resources.GetObject("tsbMonthScale.Image"), System.Drawing.Image)
        Me.tsbMonthScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonthScale.Name = "tsbMonthScale"
        Me.tsbMonthScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbMonthScale.Text = "ToolStripButton2"
        Me.tsbMonthScale.ToolTipText = "Set Scale to Calendar Month Scale"
        '
        'tsbQuarterScale
        '
        Me.tsbQuarterScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuarterScale.Image = CType(resources.GetObject("tsbQuarterScale.Image"), System.Drawing.Image)
        Me.tsbQuarterScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuarterScale.Name = "tsbQuarterScale"
        Me.tsbQuarterScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuarterScale.Text = "ToolStripButton2"
        Me.tsbQuarterScale.ToolTipText = "Set Scale to Calendar Quarter Scale"
        '
        'tsbYearScale
        '
        Me.tsbYearScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbYearScale.Image = CType(resources.GetObject("tsbYearScale.Image"), System.Drawing.Image)
        Me.tsbYearScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbYearScale.Name = "tsbYearScale"
        Me.tsbYearScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbYearScale.Text = "ToolStripButton2"
        Me.tsbYearScale.ToolTipText = "Set Scale to Calendar Year Scale"
        '
        'tsNoteView
        '
        Me.tsNoteView.AllowItemReorder = True
        Me.tsNoteView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsNoteView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNotesDisplayAll, Me.tsbNotesChartDisplay, Me.tsbNotesBandDisplay, Me.tsbNotesTaskDisplay})
        Me.tsNoteView.Location = New System.Drawing.Point(3, 200)
        Me.tsNoteView.Name = "tsNoteView"
        Me.tsNoteView.Size = New System.Drawing.Size(104, 25)
        Me.tsNoteView.TabIndex = 58
        '
        'tsbNotesDisplayAll
        '
        Me.tsbNotesDisplayAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesDisplayAll.Image = CType(resources.GetObject("tsbNotesDisplayAll.Image"), System.Drawing.Image)
        Me.tsbNotesDisplayAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesDisplayAll.Name = "tsbNotesDisplayAll"
        Me.tsbNotesDisplayAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesDisplayAll.Text = "ToolStripButton1"
        Me.tsbNotesDisplayAll.ToolTipText = "Show / Hide All Notes"
        '
        'tsbNotesChartDisplay
        '
        Me.tsbNotesChartDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesChartDisplay.Image = CType(resources.GetObject("tsbNotesChartDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesChartDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesChartDisplay.Name = "tsbNotesChartDisplay"
        Me.tsbNotesChartDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesChartDisplay.Text = "ToolStripButton1"
        Me.tsbNotesChartDisplay.ToolTipText = "Display / Hide Chart Notes"
        '
        'tsbNotesBandDisplay
        '
        Me.tsbNotesBandDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesBandDisplay.Image = CType(resources.GetObject("tsbNotesBandDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesBandDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesBandDisplay.Name = "tsbNotesBandDisplay"
        Me.tsbNotesBandDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesBandDisplay.Text = "ToolStripButton1"
        Me.tsbNotesBandDisplay.ToolTipText = "Display / Hide Band Notes"
        '
        'tsbNotesTaskDisplay
        '
        Me.tsbNotesTaskDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesTaskDisplay.Image = CType(resources.GetObject("tsbNotesTaskDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesTaskDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesTaskDisplay.Name = "tsbNotesTaskDisplay"
        Me.tsbNotesTaskDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesTaskDisplay.Text = "ToolStripButton1"
        Me.tsbNotesTaskDisplay.ToolTipText = "Display / Hide Activity Notes"
        '
        'tsCriticalPath
        '
        Me.tsCriticalPath.AllowItemReorder = True
        Me.tsCriticalPath.Dock = System.Windows.Forms.DockStyle.None
        Me.tsCriticalPath.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEarlyStartFwdPass, Me.tsbEarlyStartAccept, Me.tsbLateStartBkwdPass, Me.tsbLateStartAccept, Me.tsbDisplayCriticalTasks, Me.txtDisplayNearCritical, Me.tsbDisplayNearCriticalTasks, Me.tsbDisplayTotalFloat})
        Me.tsCriticalPath.Location = New System.Drawing.Point(107, 200)
        Me.tsCriticalPath.Name = "tsCriticalPath"
        Me.tsCriticalPath.Size = New System.Drawing.Size(182, 25)
        Me.tsCriticalPath.TabIndex = 57
        '
        'tsbEarlyStartFwdPass
        '
        Me.tsbEarlyStartFwdPass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEarlyStartFwdPass.Image = CType(resources.GetObject("tsbEarlyStartFwdPass.Image"), System.Drawing.Image)
        Me.tsbEarlyStartFwdPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEarlyStartFwdPass.Name = "tsbEarlyStartFwdPass"
        Me.tsbEarlyStartFwdPass.Size = New System.Drawing.Size(23, 22)
        Me.tsbEarlyStartFwdPass.Text = "ToolStripButton1"
        Me.tsbEarlyStartFwdPass.ToolTipText = "Display Early Start/Finish"
        '
        'tsbEarlyStartAccept
        '
        Me.tsbEarlyStartAccept.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEarlyStartAccept.Image = CType(resources.GetObject("tsbEarlyStartAccept.Image"), System.Drawing.Image)
        Me.tsbEarlyStartAccept.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEarlyStartAccept.Name = "tsbEarlyStartAccept"
        Me.tsbEarlyStartAccept.Size = New System.Drawing.Size(23, 22)
        Me.tsbEarlyStartAccept.Text = "ToolStripButton1"
        Me.tsbEarlyStartAccept.ToolTipText = "Accept Early Start/Finish as Scheduled Start/Finish"
        '
        'tsbLateStartBkwdPass
        '
        Me.tsbLateStartBkwdPass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLateStartBkwdPass.Image = CType(resources.GetObject("tsbLateStartBkwdPass.Image"), System.Drawing.Image)
        Me.tsbLateStartBkwdPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLateStartBkwdPass.Name = "tsbLateStartBkwdPass"
        Me.tsbLateStartBkwdPass.Size = New System.Drawing.Size(23, 22)
        Me.tsbLateStartBkwdPass.Text = "ToolStripButton1"
        Me.tsbLateStartBkwdPass.ToolTipText = "Display Late Start/Finish"
        '
        'tsbLateStartAccept
        '
        Me.tsbLateStartAccept.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLateStartAccept.Image = CType(resources.GetObject("tsbLateStartAccept.Image"), System.Drawing.Image)
        Me.tsbLateStartAccept.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLateStartAccept.Name = "tsbLateStartAccept"
        Me.tsbLateStartAccept.Size = New System.Drawing.Size(23, 22)
        Me.tsbLateStartAccept.ToolTipText = "Accept Late Start/Finish as Scheduled Start/Finish"
        '
        'tsbDisplayCriticalTasks
        '
        Me.tsbDisplayCriticalTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayCriticalTasks.Image = CType(resources.GetObject("tsbDisplayCriticalTasks.Image"), System.Drawing.Image)
        Me.tsbDisplayCriticalTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayCriticalTasks.Name = "tsbDisplayCriticalTasks"
        Me.tsbDisplayCriticalTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayCriticalTasks.Text = "ToolStripButton1"
        Me.tsbDisplayCriticalTasks.ToolTipText = "Calculate & Display Critical Activities"
        '
        'txtDisplayNearCritical
        '
        Me.txtDisplayNearCritical.AcceptsReturn = True
        Me.txtDisplayNearCritical.Name = "txtDisplayNearCritical"
        Me.txtDisplayNearCritical.Size = New System.Drawing.Size(30, 25)
        Me.txtDisplayNearCritical.ToolTipText = "Highlight Activities within #-days of the critical path total float"
        '
        'tsbDisplayNearCriticalTasks
        '
        Me.tsbDisplayNearCriticalTasks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDisplayNearCritical01, Me.tsiDisplayNearCritical02, Me.tsiDisplayNearCritical03, Me.tsiDisplayNearCritical04, Me.tsiDisplayNearCritical05, Me.tsiDisplayNearCritical06, Me.tsiDisplayNearCritical07, Me.tsiDisplayNearCritical08, Me.tsiDisplayNearCritical09, Me.tsiDisplayNearCritical10, Me.tsiDisplayNearCritical15, Me.tsiDisplayNearCritical20, Me.tsiDisplayNearCritical30})
        Me.tsbDisplayNearCriticalTasks.Image = CType(resources.GetObject("tsbDisplayNearCriticalTasks.Image"), System.Drawing.Image)
        Me.tsbDisplayNearCriticalTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayNearCriticalTasks.Name = "tsbDisplayNearCriticalTasks"
        Me.tsbDisplayNearCriticalTasks.Size = New System.Drawing.Size(42, 22)
        Me.tsbDisplayNearCriticalTasks.Tag = "3"
        Me.tsbDisplayNearCriticalTasks.Text = "3"
        Me.tsbDisplayNearCriticalTasks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbDisplayNearCriticalTasks.ToolTipText = "Highlight near critical activities"
        Me.tsbDisplayNearCriticalTasks.Visible = False
        '
        'tsiDisplayNearCritical01
        '
        Me.tsiDisplayNearCritical01.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical01.Name = "tsiDisplayNearCritical01"
        Me.tsiDisplayNearCritical01.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical01.Tag = "1"
        Me.tsiDisplayNearCritical01.Text = "1"
        Me.tsiDisplayNearCritical01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical01.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical01.ToolTipText = "Highlight Activities within 1 Day of Critical"
        '
        'tsiDisplayNearCritical02
        '
        Me.tsiDisplayNearCritical02.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical02.Name = "tsiDisplayNearCritical02"
        Me.tsiDisplayNearCritical02.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical02.Tag = "2"
        Me.tsiDisplayNearCritical02.Text = "2"
        Me.tsiDisplayNearCritical02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical02.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical02.ToolTipText = "Highlight Activities within 2 Days of Critical"
        '
        'tsiDisplayNearCritical03
        '
        Me.tsiDisplayNearCritical03.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical03.Name = "tsiDisplayNearCritical03"
        Me.tsiDisplayNearCritical03.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical03.Tag = "3"
        Me.tsiDisplayNearCritical03.Text = "3"
        Me.tsiDisplayNearCritical03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical03.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical03.ToolTipText = "Highlight Activities within 3 Days of Critical"
        '
        'tsiDisplayNearCritical04
        '
        Me.tsiDisplayNearCritical04.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical04.Name = "tsiDisplayNearCritical04"
        Me.tsiDisplayNearCritical04.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical04.Tag = "4"
        Me.tsiDisplayNearCritical04.Text = "4"
        Me.tsiDisplayNearCritical04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical04.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical04.ToolTipText = "Highlight Activities within 4 Days of Critical"
        '
        'tsiDisplayNearCritical05
        '
        Me.tsiDisplayNearCritical05.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical05.Name = "tsiDisplayNearCritical05"
        Me.tsiDisplayNearCritical05.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical05.Tag = "5"
        Me.tsiDisplayNearCritical05.Text = "5"
        Me.tsiDisplayNearCritical05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical05.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical05.ToolTipText = "Highlight Activities within 5 Days of Critical"
        '
        'tsiDisplayNearCritical06
        '
        Me.tsiDisplayNearCritical06.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical06.Name = "tsiDisplayNearCritical06"
        Me.tsiDisplayNearCritical06.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical06.Tag = "6"
        Me.tsiDisplayNearCritical06.Text = "6"
        Me.tsiDisplayNearCritical06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical06.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical06.ToolTipText = "Highlight Activities within 6 Days of Critical"
        '
        'tsiDisplayNearCritical07
        '
        Me.tsiDisplayNearCritical07.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical07.Name = "tsiDisplayNearCritical07"
        Me.tsiDisplayNearCritical07.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical07.Tag = "7"
        Me.tsiDisplayNearCritical07.Text = "7"
        Me.tsiDisplayNearCritical07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical07.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical07.ToolTipText = "Highlight Activities within 7 Days of Critical"
        '
        'tsiDisplayNearCritical08
        '
        Me.tsiDisplayNearCritical08.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical08.Name = "tsiDisplayNearCritical08"
        Me.tsiDisplayNearCritical08.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical08.Tag = "8"
        Me.tsiDisplayNearCritical08.Text = "8"
        Me.tsiDisplayNearCritical08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical08.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical08.ToolTipText = "Highlight Activities within 8 Days of Critical"
        '
        'tsiDisplayNearCritical09
        '
        Me.tsiDisplayNearCritical09.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical09.Name = "tsiDisplayNearCritical09"
        Me.tsiDisplayNearCritical09.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical09.Tag = "9"
        Me.tsiDisplayNearCritical09.Text = "9"
        Me.tsiDisplayNearCritical09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical09.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical09.ToolTipText = "Highlight Activites within 9 Days of Critical"
        '
        'tsiDisplayNearCritical10
        '
        Me.tsiDisplayNearCritical10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical10.Name = "tsiDisplayNearCritical10"
        Me.tsiDisplayNearCritical10.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical10.Tag = "10"
        Me.tsiDisplayNearCritical10.Text = "10"
        Me.tsiDisplayNearCritical10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical10.ToolTipText = "Highlight Activities within 10 Days of Critical"
        '
        'tsiDisplayNearCritical15
        '
        Me.tsiDisplayNearCritical15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical15.Name = "tsiDisplayNearCritical15"
        Me.tsiDisplayNearCritical15.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical15.Tag = "15"
        Me.tsiDisplayNearCritical15.Text = "15"
        Me.tsiDisplayNearCritical15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical15.ToolTipText = "Highlight Activities within 15 Days of Critical"
        '
        'tsiDisplayNearCritical20
        '
        Me.tsiDisplayNearCritical20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical20.Name = "tsiDisplayNearCritical20"
        Me.tsiDisplayNearCritical20.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical20.Tag = "20"
        Me.tsiDisplayNearCritical20.Text = "20"
        Me.tsiDisplayNearCritical20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical20.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical20.ToolTipText = "Highlight Activities within 20 Days of Critical"
        '
        'tsiDisplayNearCritical30
        '
        Me.tsiDisplayNearCritical30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical30.Name = "tsiDisplayNearCritical30"
        Me.tsiDisplayNearCritical30.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical30.Tag = "30"
        Me.tsiDisplayNearCritical30.Text = "30"
        Me.tsiDisplayNearCritical30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical30.ToolTipText = "Highlight Activities within 30 Days of Critical"
        '
        'tsbDisplayTotalFloat
        '
        Me.tsbDisplayTotalFloat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayTotalFloat.Image = CType(resources.GetObject("tsbDisplayTotalFloat.Image"), System.Drawing.Image)
        Me.tsbDisplayTotalFloat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayTotalFloat.Name = "tsbDisplayTotalFloat"
        Me.tsbDisplayTotalFloat.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayTotalFloat.Text = "ToolStripButton1"
        Me.tsbDisplayTotalFloat.ToolTipText = "Display Total Float for each Activity"
        '
        'imgTreeviewIcons
        '
        Me.imgTreeviewIcons.ImageStream = CType(resources.GetObject("imgTreeviewIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTreeviewIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTreeviewIcons.Images.SetKeyName(0, "BandLine2.ico")
        Me.imgTreeviewIcons.Images.SetKeyName(1, "BandRow.ico")
        Me.imgTreeviewIcons.Images.SetKeyName(2, "CalendarRow.ico")
        '
        'cmuChart
        '
        Me.cmuChart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartRestricted, Me.cmuChartCreateTask, Me.cmuChartCreateMilestone, Me.cmuChartSeparatorCreateNote, Me.cmuChartCreateBand, Me.cmuChartAddSubBand, Me.cmuChartSeparatorCreateBand, Me.cmuChartCreate, Me.cmuChartSeparatorPasteBand, Me.cmuChartPaste, Me.cmuChartSeparatorProperties, Me.cmuChartInsert, Me.cmuChartClearImpactedActivities, Me.cmuChartRemoveCalendarRow, Me.cmuChartDeleteRow, Me.cmuChartDeleteAllEmptyRowsBelow, Me.ToolStripSeparator2, Me.DisplayToolStripMenuItem1, Me.cmuChartProperties, Me.cmuChartShowPrintZones, Me.cmuChartHidePrintZones, Me.cmuChartActivityMovement})
        Me.cmuChart.Name = "ContextMenuStrip1"
        Me.cmuChart.Size = New System.Drawing.Size(211, 409)
        '
        'cmuChartRestricted
        '
        Me.cmuChartRestricted.Enabled = False
        Me.cmuChartRestricted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmuChartRestricted.ForeColor = System.Drawing.Color.Red
        Me.cmuChartRestricted.Name = "cmuChartRestricted"
        Me.cmuChartRestricted.Size = New System.Drawing.Size(110, 21)
        Me.cmuChartRestricted.Text = "USER RESTRICTED   "
        Me.cmuChartRestricted.ToolTipText = "The active band is user restricted limiting your options"
        '
        'cmuChartCreateTask
        '
        Me.cmuChartCreateTask.Image = My.Resources.Resources.TaskLine16v2
        Me.cmuChartCreateTask.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmuChartCreateTask.Name = "cmuChartCreateTask"
        Me.cmuChartCreateTask.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartCreateTask.Text = "Create Activity"
        Me.cmuChartCreateTask.ToolTipText = "Add an Activity to the Chart"
        '
        'cmuChartCreateMilestone
        '
        Me.cmuChartCreateMilestone.Image = My.Resources.Resources.MileStone2
        Me.cmuChartCreateMilestone.Name = "cmuChartCreateMilestone"
        Me.cmuChartCreateMilestone.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartCreateMilestone.Text = "Create Milestone"
        Me.cmuChartCreateMilestone.ToolTipText = "Add a MileStone to the Chart"
        '
        'cmuChartSeparatorCreateNote
        '
        Me.cmuChartSeparatorCreateNote.Name = "cmuChartSeparatorCreateNote"
        Me.cmuChartSeparatorCreateNote.Size = New System.Drawing.Size(207, 6)
        '
        'cmuChartCreateBand
        '
        Me.cmuChartCreateBand.Image = My.Resources.Resources.AddBand
        Me.cmuChartCreateBand.Name = "cmuChartCreateBand"
        Me.cmuChartCreateBand.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartCreateBand.Text = "Create Band"
        Me.cmuChartCreateBand.ToolTipText = "Create a New Band for Activities"
        '
        'cmuChartAddSubBand
        '
        Me.cmuChartAddSubBand.Image = My.Resources.Resources.AddSubBand
        Me.cmuChartAddSubBand.Name = "cmuChartAddSubBand"
        Me.cmuChartAddSubBand.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartAddSubBand.Text = "Create Sub-Band"
        Me.cmuChartAddSubBand.ToolTipText = "Create a sub-band related the the current Band"
        '
        'cmuChartSeparatorCreateBand
        '
        Me.cmuChartSeparatorCreateBand.Name = "cmuChartSeparatorCreateBand"
        Me.cmuChartSeparatorCreateBand.Size = New System.Drawing.Size(207, 6)
        '
        'cmuChartCreate
        '
        Me.cmuChartCreate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartCreateChartNote, Me.cmuChartCreateRichNote, Me.cmuChartCreateMarkerLine, Me.cmuChartCreateClassLegend, Me.cmuChartCreateResourceLegend})
        Me.cmuChartCreate.Name = "cmuChartCreate"
        Me.cmuChartCreate.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartCreate.Text = "Create..."
        '
        'cmuChartCreateChartNote
        '
        Me.cmuChartCreateChartNote.Image = My.Resources.Resources.TextboxHS
        Me.cmuChartCreateChartNote.Name = "cmuChartCreateChartNote"
        Me.cmuChartCreateChartNote.Size = New System.Drawing.Size(164, 22)
        Me.cmuChartCreateChartNote.Text = "Chart Note"
        '
        'cmuChartCreateRichNote
        '
        Me.cmuChartCreateRichNote.Image = My.Resources.Resources.RichNote
        Me.cmuChartCreateRichNote.Name = "cmuChartCreateRichNote"
        Me.cmuChartCreateRichNote.Size = New System.Drawing.Size(164, 22)
        Me.cmuChartCreateRichNote.Text = "Rich Note"
        Me.cmuChartCreateRichNote.ToolTipText = "Create a Rich Text Formatted Note"
        '
        'cmuChartCreateMarkerLine
        '
        Me.cmuChartCreateMarkerLine.Image = CType(resources.GetObject("cmuChartCreateMarkerLine.Image"), System.Drawing.Image)
        Me.cmuChartCreateMarkerLine.Name = "cmuChartCreateMarkerLine"
        Me.cmuChartCreateMarkerLine.Size = New System.Drawing.Size(164, 22)
        Me.cmuChartCreateMarkerLine.Text = "Marker Line"
        Me.cmuChartCreateMarkerLine.ToolTipText = "Create a Marker Line"
        '
        'cmuChartCreateClassLegend
        '
        Me.cmuChartCreateClassLegend.Image = CType(resources.GetObject("cmuChartCreateClassLegend.Image"), System.Drawing.Image)
        Me.cmuChartCreateClassLegend.Name = "cmuChartCreateClassLegend"
        Me.cmuChartCreateClassLegend.Size = New System.Drawing.Size(164, 22)
        Me.cmuChartCreateClassLegend.Text = "Class Legend"
        Me.cmuChartCreateClassLegend.ToolTipText = "Create a Legend for Property Classes"
        '
        'cmuChartCreateResourceLegend
        '
        Me.cmuChartCreateResourceLegend.Image = My.Resources.Resources.users
        Me.cmuChartCreateResourceLegend.Name = "cmuChartCreateResourceLegend"
        Me.cmuChartCreateResourceLegend.Size = New System.Drawing.Size(164, 22)
        Me.cmuChartCreateResourceLegend.Text = "Resource Legend"
        Me.cmuChartCreateResourceLegend.ToolTipText = "Create a Legend for Resources"
        '
        'cmuChartSeparatorPasteBand
        '
        Me.cmuChartSeparatorPasteBand.Name = "cmuChartSeparatorPasteBand"
        Me.cmuChartSeparatorPasteBand.Size = New System.Drawing.Size(207, 6)
        '
        'cmuChartPaste
        '
        Me.cmuChartPaste.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartPasteBand, Me.cmuChartPasteAsSubBand, Me.cmuChartPasteTask, Me.cmuChartPasteNote, Me.cmuChartPastePrintZone})
        Me.cmuChartPaste.Name = "cmuChartPaste"
        Me.cmuChartPaste.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartPaste.Text = "Paste..."
        '
        'cmuChartPasteBand
        '
        Me.cmuChartPasteBand.Image = My.Resources.Resources.PasteBand
        Me.cmuChartPasteBand.Name = "cmuChartPasteBand"
        Me.cmuChartPasteBand.Size = New System.Drawing.Size(138, 22)
        Me.cmuChartPasteBand.Text = "Band"
        Me.cmuChartPasteBand.ToolTipText = "Paste the Copied Bands"
        '
        'cmuChartPasteAsSubBand
        '
        Me.cmuChartPasteAsSubBand.Image = My.Resources.Resources.PasteBand
        Me.cmuChartPasteAsSubBand.Name = "cmuChartPasteAsSubBand"
        Me.cmuChartPasteAsSubBand.Size = New System.Drawing.Size(138, 22)
        Me.cmuChartPasteAsSubBand.Text = "as Sub Band"
        Me.cmuChartPasteAsSubBand.ToolTipText = "Paste the Copied Band as a Sub-Band"
        '
        'cmuChartPasteTask
        '
        Me.cmuChartPasteTask.Image = My.Resources.Resources.PasteTask
        Me.cmuChartPasteTask.Name = "cmuChartPasteTask"
        Me.cmuChartPasteTask.Size = New System.Drawing.Size(138, 22)
        Me.cmuChartPasteTask.Text = "Activities"
        Me.cmuChartPasteTask.ToolTipText = "Paste the Copied Activities"
        '
        'cmuChartPasteNote
        '
        Me.cmuChartPasteNote.Image = My.Resources.Resources.PasteTask
        Me.cmuChartPasteNote.Name = "cmuChartPasteNote"
        Me.cmuChartPasteNote.Size = New System.Drawing.Size(138, 22)
        Me.cmuChartPasteNote.Text = "Chart Note"
        Me.cmuChartPasteNote.ToolTipText = "Paste the Copied Chart Note"
        '
        'cmuChartPastePrintZone
        '
        Me.cmuChartPastePrintZone.Image = My.Resources.Resources.PrintZonePaste
        Me.cmuChartPastePrintZone.Name = "cmuChartPastePrintZone"
        Me.cmuChartPastePrintZone.Size = New System.Drawing.Size(138, 22)
        Me.cmuChartPastePrintZone.Text = "PrintZone"
        '
        'cmuChartSeparatorProperties
        '
        Me.cmuChartSeparatorProperties.Name = "cmuChartSeparatorProperties"
        Me.cmuChartSeparatorProperties.Size = New System.Drawing.Size(207, 6)

    End Sub

#End Region
End Class
