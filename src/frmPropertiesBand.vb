' Designer-generated half of the band properties form, declaring its input controls (track bars,
' picture boxes, line-style combo boxes, size spinners, radio buttons and a check box) and its
' disposal logic. The private fields hold the project, band collection and band being edited, plus
' per-setting working values. Colours are kept as pairs of a Color and a separate Integer
' transparency. A parallel "Custom" set of summary-bar and bar-end values sits beside the default
' set, alongside Boolean display toggles.
Option Explicit On

Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPropertiesBand
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed if disposing the component
        ' container throws.
        Try
            ' The container is touched only on an explicit Dispose, not from the finalizer, and
            ' may be Nothing when the designer created no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses. Friend gives
    ''' other code in the same assembly access to them.
    ''' </summary>
    Friend WithEvents pbxBandSummaryBarToParent As System.Windows.Forms.PictureBox
    Friend WithEvents lblWorkCompletedColor As System.Windows.Forms.Label
    Friend WithEvents tBarBandSummaryBarToParent As System.Windows.Forms.TrackBar
    Friend WithEvents tbarBandRowBackground As System.Windows.Forms.TrackBar
    Friend WithEvents lblBandRowBackground As System.Windows.Forms.Label
    Friend WithEvents pbxBandRowBackground As System.Windows.Forms.PictureBox
    Friend WithEvents tbarBandSummaryBarCustom As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pbxBandSummaryBarCustom As System.Windows.Forms.PictureBox
    Friend WithEvents lblSummaryBarCustom As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbarBandSummaryBarEndCustom As System.Windows.Forms.TrackBar
    Friend WithEvents pbxBandSummaryBarEndCustom As System.Windows.Forms.PictureBox
    Friend WithEvents lblSummaryBarEndCustom As System.Windows.Forms.Label
    Friend WithEvents rbnUseCustomColors As System.Windows.Forms.RadioButton
    Friend WithEvents rbnUseDefaultColors As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, while the matching pixel fields below are Single, so
    ''' values moving between them need a conversion.
    ''' </summary>
    Friend WithEvents nudBandSummaryBarEndCustomHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboBandSummaryBarEndCustomLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents nudBandSummaryBarEndCustomWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboBandSummaryBarCustomLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents nudBandSummaryBarCustomWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkUseBandIdforWBS As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These references start as Nothing and must be assigned before any field below can be loaded
    ''' from or saved to a band.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mBands As colBands
    Private mBand As cBand

    Private mProperties As cProperties

    ''' <summary>
    ''' Each Color is paired with its own Integer transparency instead of relying only on the
    ''' Color's alpha channel.
    ''' </summary>
    Private tBandRowBackgroundColor As System.Drawing.Color
    Private tBandRowBackgroundTransparency As Integer

    Private tBandSelectedBarColor As System.Drawing.Color
    Private tBandSelectedBarTransparency As Integer

    Private tBandActiveBarColor As System.Drawing.Color
    Private tBandActiveBarTransparency As Integer

    Private tBandSummaryBarColor As System.Drawing.Color
    Private tBandSummaryBarTransparency As Integer
    Private tBandSummaryBarLineStyle As cLineStyle

    Private tBandSummaryBarEndColor As System.Drawing.Color
    Private tBandSummaryBarEndTransparency As Integer
    Private tBandSummaryBarEndLineStyle As cLineStyle
    Private tBandSummaryBarEndHeightPixels As Single

    Private tBandSummaryBarToParentColor As System.Drawing.Color
    Private tBandSummaryBarToParentTransparency As Integer
    Private tBandSummaryBarToParentLineStyle As cLineStyle

    ''' <summary>
    ''' This group mirrors the summary-bar and bar-end fields above with a second, independent set
    ''' of line style, colour, transparency and height values. tBandUseCustomSettings is kept
    ''' alongside them.
    ''' </summary>
    Private tBandSummaryBarCustomLineStyle As cLineStyle
    Private tBandSummaryBarCustomColor As System.Drawing.Color
    Private tBandSummaryBarCustomTransparency As Integer
    Private tBandSummaryBarEndCustomLineStyle As cLineStyle
    Private tBandSummaryBarEndHeightCustomPixels As Single
    Private tBandSummaryBarEndCustomColor As System.Drawing.Color
    Private tBandSummaryBarEndCustomTransparency As Integer
    Private tBandUseCustomSettings As Boolean

    ''' <summary>
    ''' These Booleans start as False when the form is constructed, until code assigns them.
    ''' </summary>
    Private tBandNamesOnRows As Boolean
    Private tRowBackground As Boolean
    Private tBandSummaryBar As Boolean
    Private tBandSummaryBarToParent As Boolean
    Private tBandUsers As Boolean
    Private tHighlightTasksWithSelectedBand As Boolean
    Private tHideCompletedBands As Boolean
    Private tUseIdforWBS As Boolean

End Class
