' Declares part of a Windows Forms form class marked as designer-generated. It holds data grid
' text columns and private state for bands, tasks, a project and an XML file's information, plus
' three flags. Every field starts at its default value: Nothing for object references and False
' for flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTableAccountingBands
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of this class handle each column's events through Handles clauses,
    ''' and Friend makes the columns reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents Code5Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Code6Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Code6Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Calendar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RowID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProjectID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These references stay Nothing until something assigns them, so code that reads them first
    ''' must allow for that.
    ''' </summary>
    Private mBands As colBands
    Private mTasks As colTasks
    Private mProject As cDalreliaProject
    Private XMLFileInfo As System.IO.FileInfo

    ''' <summary>
    ''' Visual Basic initialises Boolean fields to False, so each flag begins cleared.
    ''' </summary>
    Private bFormLoaded As Boolean
    Private bSelectionChanged As Boolean
    Private bTreeViewSelect As Boolean

End Class
