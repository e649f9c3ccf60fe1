''' <summary>
''' Lets the user choose the active band of ParentChart from a combo box, and a user choice sets
''' ParentChart.SelectedBand and redraws the chart. bFormLoaded is cleared while code fills or
''' reselects the combo, so the SelectedValueChanged handler ignores those changes. Load centres the
''' form on ofMain and fills the combo from ParentChart.Bands, so ParentChart must be assigned
''' before the form loads.
''' </summary>
Public Class frmBandActive
    Public ParentChart As frmChart
    ''' <summary>
    ''' True only while combo changes should reach the chart; code that changes items or selection
    ''' sets it False first and True afterwards.
    ''' </summary>
    Private bFormLoaded As Boolean

    Public Sub LoadBands(ByVal pBands As colBands)
        cboActiveBand.Items.Clear()
        ' With no bands the combo stays empty and bFormLoaded keeps its previous value.
        If pBands Is Nothing Then Exit Sub
        bFormLoaded = False
        Call AddBandsToCombo(pBands)
        bFormLoaded = True
    End Sub
    Private Sub AddBandsToCombo(pBands As colBands)
        For Each o As cBand In pBands.BandList
            cboActiveBand.Items.Add(o)
        Next
    End Sub
    Public Sub SelectBand(pBand As cBand)
        If pBand Is Nothing Then
            ' This branch leaves bFormLoaded as it is, so if the handler is active it pushes the
            ' first band to the chart.
            cboActiveBand.SelectedIndex = 0
        Else
            bFormLoaded = False
            If cboActiveBand.Items.Contains(pBand) = True Then
                Dim iIndex As Integer = cboActiveBand.Items.IndexOf(pBand)
                cboActiveBand.SelectedIndex = iIndex
            Else
                ' A band not in the list falls back to the first entry.
                cboActiveBand.SelectedIndex = 0
            End If
            ' The handler is muted here, so the chart is updated directly.
            ParentChart.SelectedBand = cboActiveBand.SelectedItem
            ParentChart.pbxChartRefresh()
            bFormLoaded = True
        End If
    End Sub
    ''' <summary>
    ''' Works like SelectBand, but it only moves the combo to match pBand and never touches the
    ''' chart's selection or drawing.
    ''' </summary>
    Public Sub UpdateActiveBand(pBand As cBand)
        If pBand Is Nothing Then
            cboActiveBand.SelectedIndex = 0
        Else
            bFormLoaded = False
            If cboActiveBand.Items.Contains(pBand) = True Then
                Dim iIndex As Integer = cboActiveBand.Items.IndexOf(pBand)
                cboActiveBand.SelectedIndex = iIndex
            Else
                cboActiveBand.SelectedIndex = 0
            End If
            bFormLoaded = True
        End If
    End Sub

    Private Sub frmBandActive_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set position to middle of parentform.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        If ParentChart Is Nothing Then Exit Sub
        Call LoadBands(ParentChart.Bands)
    End Sub
    Private Sub cboActiveBand_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboActiveBand.KeyPress
        ' Swallows every key so typing cannot alter the combo; bands are picked from the list
        ' only.
        e.Handled = True
    End Sub
    Private Sub cboActiveBand_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboActiveBand.SelectedValueChanged
        If bFormLoaded = False Then Exit Sub
        If ParentChart Is Nothing Then Exit Sub
        ParentChart.SelectedBand = cboActiveBand.SelectedItem
        ParentChart.pbxChartRefresh()
    End Sub
End Class
