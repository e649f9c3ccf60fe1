' Declares the controls of a form for importing activity data from XML files, which takes separate
' paths for activities, successor relationships and activity codes. Check boxes choose whether
' successors and codes are included, numeric up-downs hold start positions for four activity
' fields and an end for the fourth, and line shapes draw separators. The form carries a
' cP3ImportMap instance in a public field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportP3Map
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A PowerPacks ShapeContainer is what hosts and draws the LineShape fields that follow.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Only field 4 has both a start and an end control; fields 1 to 3 have a start alone.
    ''' </summary>
    Friend WithEvents nudActivityField1Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField2Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField3Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField4Start As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudActivityField4End As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The three text boxes each hold one XML file path, and a Map button exists for the successors
    ''' and codes files.
    ''' </summary>
    Friend WithEvents txtSuccessorsXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtActivitiesXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodesXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseActivities As System.Windows.Forms.Button
    Friend WithEvents btnMapSuccessors As System.Windows.Forms.Button
    Friend WithEvents btnMapCodes As System.Windows.Forms.Button
    ''' <summary>
    ''' These check boxes pair with the successor and code inputs.
    ''' </summary>
    Friend WithEvents chkIncludeSuccessorRelationships As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeActivityCodes As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
#End Region

    ''' <summary>
    ''' Being public, other code can set or read the map on a form instance; it is Nothing until
    ''' assigned.
    ''' </summary>
    Public mP3ImportMap As cP3ImportMap

End Class
