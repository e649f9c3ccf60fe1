' A dialog that applies one band, chosen from the chart's bands, to every task in a selection. The
' constructor uses the first selected task as the reference and reaches the chart through that
' task's project. It fills the combo and preselects that task's band. OK hands the chosen band to
' the collection's ChangeBand and closes the dialog, while Cancel only closes it.
Imports Dalrelia.DalreliaGeneral

Public Class frmTasksChangeBand

    Private bFormLoaded As Boolean
    Private mDisplayedTask As cTask
    Private mSelectedTasks As colTasks
    Private mProperties As cProperties
    Private mChart As frmChart

    Public Sub New(ByVal pSelectedTasks As colTasks)

        InitializeComponent()

        ' With no selection only a message is shown and the fields stay unset, so OK later does
        ' nothing because SaveProperties finds no tasks.
        If pSelectedTasks Is Nothing Then
            MsgBox("No Selected Activities", MsgBoxStyle.Information)
        Else
            mSelectedTasks = pSelectedTasks
            ' The item at index 1 stands for the selection, and its band and chart drive the whole
            ' dialog.
            mDisplayedTask = pSelectedTasks.ItemIndexOf(1)
            bFormLoaded = False

            Dim iBandFirst As cTask = mDisplayedTask
            iBandFirst = Nothing

            mChart = mDisplayedTask.Properties.DalreliaProject.ProjChart
            LoadBandsCombo(mChart.Bands)

            btnCancel.Focus()

        End If

    End Sub

    Public Sub LoadBandsCombo(ByVal pBands As colBands)
        'loads the bands combo box
        cboBands.Items.Clear()

        If pBands Is Nothing Then
            Exit Sub
        End If

        ' The flag is false while items are added and the band preselected, and true only once
        ' loading has finished.
        bFormLoaded = False

        ' Load the ComboBoxes with Bands from the Chart
        AddBandsToAvtiveBandCombo(pBands)

        cboBands.SelectedItem = mDisplayedTask.Band
        bFormLoaded = True

    End Sub

    Private Sub AddBandsToAvtiveBandCombo(ByVal pBands As colBands)
        For Each iBand As cBand In pBands.BandList
            cboBands.Items.Add(iBand)
        Next
    End Sub

    Private Sub cboBands_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBands.KeyPress
        ' Swallowing the key blocks typed input, so a band can only be picked from the list; focus
        ' then moves to OK.
        e.Handled = True
        btnOK.Focus()
    End Sub

    Private Sub cboBands_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBands.SelectedValueChanged
        btnOK.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveProperties()
        Me.Close()
    End Sub

    Private Sub SaveProperties()
        'save the changes the band of the Selected Tasks
        ' Called by OKButon Click
        Dim iBand As cBand = DirectCast(cboBands.SelectedItem, cBand)
        If mSelectedTasks Is Nothing Then Exit Sub
        mSelectedTasks.ChangeBand(iBand)
    End Sub

    Private Sub frmTasksChangeBand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centres the dialog on the main form: with the main form at Top 100 and Height 600 and
        ' this form 200 high, Top becomes 100 + 300 - 100 = 300; Left is worked out the same way.
        Me.Top = CInt(MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2))

    End Sub

End Class
