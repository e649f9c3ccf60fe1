' Holds the designer-managed half of a task-editing Windows Forms form: its per-instance state
' fields, the container for designer components, and WithEvents references to the form's controls.
' Dispose releases that component container when managed resources are being freed, then passes
' control to the base Form cleanup so the window itself is still released.
Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTask3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boolean fields start as False, so each of these flags is cleared when the form is
    ''' constructed.
    ''' </summary>
    Dim bNeedToSave As Boolean
    Dim bFormLoaded As Boolean
    Dim bFormSaving As Boolean
    ''' <summary>
    ''' Reference fields start as Nothing until assigned, so code that reads them must allow for
    ''' that.
    ''' </summary>
    Dim mDisplayedTask As cTask
    Dim mMonthCalTextBox As TextBox 'This is the textbox that triggered the appearance of the monthcalendar
    Private mChart As frmChart
    Private mProject As cDalreliaProject
    Private mSelectingDate As Boolean
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' The directive above turns off the IDE1006 naming-style warning for this lower-camel-case
    ''' field; with no matching restore, it stays off to the end of the file.
    ''' </summary>
    Dim memoryImage As Bitmap

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the check on components when disposing is False, which is the finalizer
        ' path where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both paths, so Form always gets to release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lvwPredecessors As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lvwSuccessors As System.Windows.Forms.ListView
    Friend WithEvents txtBand As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ErrorProvider shows an icon and message next to any control passed to its SetError
    ''' method.
    ''' </summary>
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFreeSlackDays As System.Windows.Forms.TextBox
    Friend WithEvents rbnDurationTypeSpan As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDurationTypeWork As System.Windows.Forms.RadioButton
    Friend WithEvents btnGoTo As System.Windows.Forms.Button
    Friend WithEvents cboProperties As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalFloat As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTotalSlack As System.Windows.Forms.TextBox
    Friend WithEvents txtGUID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnAccrualOnStart As System.Windows.Forms.RadioButton
    Friend WithEvents txtActualValue As System.Windows.Forms.TextBox
    Friend WithEvents txtEarnedValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPlannedValue As System.Windows.Forms.TextBox
    Friend WithEvents rbnAccrualOnPercentComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnAccrualOnHalfComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rbnAccrualOnComlete As System.Windows.Forms.RadioButton
    Friend WithEvents txtActivityID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
