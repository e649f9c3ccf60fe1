<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

    ' Description
    ' This class manages the search all form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each tab has its own all-or-current-selection pair, so a search on one tab can draw on a
    ''' different source than a search on another.
    ''' </summary>
    Friend WithEvents rbnResourceNameSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnResourceNameSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnResetBandName As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBandNameSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandNameSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnResetActNumber As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityNumberSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityNumberSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityNameSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityNameSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityClassSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityClassSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityIDSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityIDSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnActivityCodeSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnActivityCodeSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnResetActName As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnResetActClass As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnResetActID As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnResetActCode As System.Windows.Forms.Button
    Friend WithEvents tabWBS As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents btnResetWbsName As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnWbsNameResultDeSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWbsNameResultSelect As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnWbsNameSearchSourceCurSel As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWbsNameSearchSourceAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWBSName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtWBSName2 As System.Windows.Forms.TextBox
    Friend WithEvents chkWbsNameIgnoreCase As System.Windows.Forms.CheckBox
    Friend WithEvents txtWBSName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnWbsNameContainingAny As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWbsNameContainingAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnCreateTable As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents btnTopmost As System.Windows.Forms.Button

    ''' <summary>
    ''' The bands to search are kept apart from the bands found. The source is either all bands or
    ''' the current selection, and the result set only collects the matches.
    ''' </summary>
    Private mBandsToSearch As colBands 'the bands to search during a band search
    Private mSelectedBands As colBands 'the bands that result from the band search method
    Private mChart As frmChart 'the parent control used for this form
    Private mProject As cDalreliaProject 'the project used to perform these searches
    ''' <summary>
    ''' Tasks follow the same split as bands: the set searched is never the set that receives the
    ''' matches.
    ''' </summary>
    Private mTasksToSearch As colTasks 'the tasks in which to search
    Private mSelectedTasks As colTasks 'the tasks that result from the criteria search
    Private mClasses As colProperties 'the activity classes in the current project
    Private mActivityCodes As colActivityCodes 'the activity codes in current project
    ''' <summary>
    ''' The six search code fields pair by number with the six ID fields below, TaskSearchCode1 with
    ''' TaskSearchCode1ID and so on. Keep both sets in step when one is added or removed.
    ''' </summary>
    Private TaskSearchCode1 As cActivitySearchCode 'the first set of search codes
    Private TaskSearchCode2 As cActivitySearchCode 'the second set of search codes
    Private TaskSearchCode3 As cActivitySearchCode 'the third set of search codes
    Private TaskSearchCode4 As cActivitySearchCode 'the fourth set of search codes
    Private TaskSearchCode5 As cActivitySearchCode 'the fifth set of search codes
    Private TaskSearchCode6 As cActivitySearchCode 'the sixth set of search codes
    Private TaskSearchCode1ID As Integer 'the index of the search combo field
    Private TaskSearchCode2ID As Integer 'the index of the search combo field
    Private TaskSearchCode3ID As Integer 'the index of the search combo field
    Private TaskSearchCode4ID As Integer 'the index of the search combo field
    Private TaskSearchCode5ID As Integer 'the index of the search combo field
    Private TaskSearchCode6ID As Integer 'the index of the search combo field
    Private myCheckFont As System.Drawing.Font

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws. Without it, the window handle and child controls would stay alive on
        ' that path.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is only disposed on an explicit
            ' Dispose call. The container is Nothing when the designer added no component that
            ' needed it, and AndAlso skips the call in that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on every path and passes the same disposing flag on to the base form.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
