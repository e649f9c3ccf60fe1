Public Class frmProperties

    Private mProject As cDalreliaProject
    Private mProperties As cProperties

    ''' <summary>
    ''' Edit > Project Properties: the project's name and account number, the project's default
    ''' properties (note defaults, fonts, activity bar settings; the property grid shows the
    ''' properties cProperties marks as browsable) and the auto save settings.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mProperties = pProperties
    End Sub

    Private Sub frmProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        With mProject
            Me.Text = "P:" & .ID.ToString & "-Project Properties"
            txtName.Text = .Name
            txtAccountNumber.Text = .AccountNumber
            chkAccountNumberConcatenate.Checked = .mAccountNumberConcatenate
            txtAccountNumberSeparator.Text = .mAccountNumberSeparator
            chkUseIdForWbs.Checked = .mUseIdForWbs
            If .ProjSpan IsNot Nothing Then
                lblSpan.Text = "Span: " & .ProjSpan.SpanStart.ToShortDateString & " - " & .ProjSpan.SpanEnd.ToShortDateString
            End If
            lblFile.Text = "File: " & .mOpenedFileName
        End With
        pgdProperties.SelectedObject = mProperties
        chkAutoSaveEnabled.Checked = My.Settings.DalreliaProjectAutoSaveEnabled
        Dim lMinutes As Decimal = My.Settings.DalreliaProjectAutoSaveIntervalMinutes
        If lMinutes < nudAutoSaveIntervalMinutes.Minimum Then lMinutes = nudAutoSaveIntervalMinutes.Minimum
        If lMinutes > nudAutoSaveIntervalMinutes.Maximum Then lMinutes = nudAutoSaveIntervalMinutes.Maximum
        nudAutoSaveIntervalMinutes.Value = lMinutes
    End Sub

    ''' <summary>
    ''' The property grid writes into the project's properties as they are edited; the fields above
    ''' and the auto save settings are written here. The caller restarts the auto save timer.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With mProject
            .Name = txtName.Text.Trim
            .AccountNumber = txtAccountNumber.Text.Trim
            .mAccountNumberConcatenate = chkAccountNumberConcatenate.Checked
            .mAccountNumberSeparator = txtAccountNumberSeparator.Text
            .mUseIdForWbs = chkUseIdForWbs.Checked
            .SetChartName()
        End With
        mProperties.UpdatePensAndBrushes()

        My.Settings.DalreliaProjectAutoSaveEnabled = chkAutoSaveEnabled.Checked
        My.Settings.DalreliaProjectAutoSaveIntervalMinutes = CInt(nudAutoSaveIntervalMinutes.Value)
        My.Settings.DalreLiaProjectAutoSaveInterval = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000

        If mProject.ProjChart IsNot Nothing Then mProject.ProjChart.pbxChartRefresh()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
