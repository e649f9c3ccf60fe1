' Declares the controls of an import-mapping form and how it releases them. Its fields hold radio
' buttons, panels, labels, check boxes, numeric spinners, a button and PowerPacks line shapes,
' plus two public import-map objects. On disposal the component container is released before the
' base form.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone; components can also be Nothing if nothing was ever added to the
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and disposes its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses follow whichever control this field holds, so
    ''' assigning a new control moves the handlers to it.
    ''' </summary>
    Friend WithEvents rbnNameLevel3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These are declared as Panel, not GroupBox, despite their prefix, so they have no caption or
    ''' border of their own.
    ''' </summary>
    Friend WithEvents gbxLevel2 As System.Windows.Forms.Panel
    Friend WithEvents gbxPrimary As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents gbxLevel3 As System.Windows.Forms.Panel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblPrimary As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown exposes its Value as a Decimal and keeps it between its Minimum and Maximum,
    ''' so code reading these spinners may need to convert the value.
    ''' </summary>
    Friend WithEvents nudActivityField4Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUseDescriptionField As System.Windows.Forms.CheckBox
    Friend WithEvents nudDescriptionCharacters As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField4End As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents nudActivityField3End As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbxSubFieldforActivityID As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkUseActivitySubFields As System.Windows.Forms.CheckBox
    Friend WithEvents nudActivityField2End As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField1End As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBreakActivityIDInto4SubFields As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreakActivityIDInto3SubFields As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PowerPacks LineShape is not a Control and only draws when it belongs to a ShapeContainer's
    ''' Shapes collection.
    ''' </summary>
    Friend WithEvents LineShape23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape18 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' This container is the control that hosts and paints the line shapes above.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer

    ''' <summary>
    ''' As Public fields without WithEvents, any caller can set or replace these maps at any time,
    ''' and no events are wired to them; each holds Nothing until something assigns it.
    ''' </summary>
    Public mP6v2ImportMap As cP6v2ImportMap
    Public mP6v7ImportMap As cP6v7ImportMap

End Class
