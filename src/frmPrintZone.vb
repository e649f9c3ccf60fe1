' Declares the designer-generated half of a form for setting up a print zone. It holds the zone
' selector, page and print-area size boxes, scale and copy fields, header and footer buttons,
' print-to-file and row-stripe options, and save, load and push-pin menu items with their file
' dialogs. Dispose frees the designer's component container before the base form is released. The
' remaining fields hold the zone being edited, its project, chart, properties and zone collection,
' and lists of paper sources, printer resolutions and page sizes.
Option Explicit On

Imports Microsoft.Reporting.WinForms
Imports System.Collections.Generic
Imports System.ComponentModel

Imports System.Xml.Serialization
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrintZone
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, where managed components must not be
        ' touched, and components stays Nothing if the designer never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container existed, so the form's own window
        ' resources are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboZone As System.Windows.Forms.ComboBox
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPageHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtPageWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnCreateNewSize As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPrintScaleX As System.Windows.Forms.TextBox
    Friend WithEvents txtPrintScaleY As System.Windows.Forms.TextBox
    Friend WithEvents txtPrintAreaHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtPrintAreaWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCopies As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnHeader As System.Windows.Forms.Button
    Friend WithEvents btnFooter As System.Windows.Forms.Button
    Friend WithEvents chkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents mnuPrintzone As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnPrintAreaCalculator As System.Windows.Forms.Button
    Friend WithEvents chkPrintRowStripes As System.Windows.Forms.CheckBox
    Friend WithEvents mnuPushPin As System.Windows.Forms.ToolStripMenuItem

    Public mPrintZone As cPrintZone
    Private mProject As cDalreliaProject
    Private mChart As frmChart
    Private mProperties As cProperties
    Private mPrintZones As colPrintZones
    ''' <summary>
    ''' A PrintController decides how printed pages are rendered, for example sent to the printer or
    ''' captured for preview.
    ''' </summary>
    Private myPrintController As Drawing.Printing.PrintController
    Public bFormLoaded As Boolean

    ''' <summary>
    ''' Each printer setting is kept twice, as a SortedList ordered by its key and as a plain IList;
    ''' SortedList.Add throws on a duplicate key.
    ''' </summary>
    Private mPaperSources As SortedList(Of String, System.Drawing.Printing.PaperSource)
    Private mPaperSourceList As IList(Of System.Drawing.Printing.PaperSource)
    Private mPrinterResolutions As SortedList(Of Integer, PrinterResolution)
    Private mPrinterResolutionList As IList(Of Drawing.Printing.PrinterResolution)
    Private mPageSizes As SortedList(Of String, PaperSize)
    Private mPageSizeList As IList(Of Drawing.Printing.PaperSize)

    Private mTreeView As TreeView
    ''' <summary>
    ''' Boolean fields start as False, so the printer error dialog is allowed until this is set.
    ''' </summary>
    Private mDontShowPrinterErrorDialog As Boolean
    ''' <summary>
    ''' Size is a structure, so this is 0 by 0 until assigned rather than Nothing.
    ''' </summary>
    Private mFormsize As Size

 
    Private ofPrintAreaCalculator As frmPrintAreaCalculator
End Class
