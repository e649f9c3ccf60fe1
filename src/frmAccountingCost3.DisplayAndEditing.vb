Partial Public Class frmAccountingCost3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows why a typed cost or accrual date was refused, beside its box.
    ''' </summary>
    Private mErrorProvider As New ErrorProvider

#Region "Constructors"

    ''' <summary>
    ''' Opens the window for a band: only the band edit flag is turned on.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        MyBase.New()
        Me.InitializeComponent()

        Me.mProject = pProject
        Me.mBand = pBand
        Me.mEditTask = False
        Me.mEditBand = True
    End Sub

    ''' <summary>
    ''' Opens the window with neither an activity nor a band: only the project values are shown
    ''' until one is displayed.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        MyBase.New()
        Me.InitializeComponent()

        Me.mProject = pProject
        Me.mEditTask = False
        Me.mEditBand = False
    End Sub

#End Region

#Region "Display"

    ''' <summary>
    ''' Loads an activity, its band and the project into the tabs. With pSelect the activity tab is
    ''' brought up with the planned value selected, so typing replaces it.
    ''' </summary>
    Public Sub DisplayTask(ByVal pTask As cTask, ByVal pSelect As Boolean)
        If pTask Is Nothing Then Exit Sub

        ' A value still being typed belongs to the activity or band shown so far.
        If bFormLoaded Then Me.ValidateChildren()
        mTask = pTask
        mLastTask = pTask
        If pTask.Band IsNot Nothing Then
            mBand = pTask.Band
            mLastBand = mBand
        End If
        mEditTask = True
        mEditBand = False

        RecalculateAndDisplay()

        If pSelect Then
            TabControl1.SelectTab("tabActivity")
            txtTaskPlannedValue.Focus()
            txtTaskPlannedValue.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Loads a band and the project into the tabs. With pSelect the band tab is brought up with the
    ''' planned value selected.
    ''' </summary>
    Public Sub DisplayBand(ByVal pBand As cBand, ByVal pSelect As Boolean)
        If pBand Is Nothing Then Exit Sub

        If bFormLoaded Then Me.ValidateChildren()
        mBand = pBand
        mLastBand = pBand
        mEditBand = True
        mEditTask = False

        RecalculateAndDisplay()

        If pSelect Then
            TabControl1.SelectTab("tabBand")
            txtBandPlannedValue.Focus()
            txtBandPlannedValue.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Earned values and totals follow from the planned values, actual costs, accrual methods and
    ''' progress, so the project's accounting values are recalculated before the tabs are filled.
    ''' </summary>
    Private Sub RecalculateAndDisplay()
        mProject.SetAccountingValues()

        Dim bWasLoaded As Boolean = bFormLoaded
        bFormLoaded = False
        ShowTaskValues()
        ShowBandValues()
        ShowProjectValues()
        bFormLoaded = bWasLoaded
    End Sub

    ''' <summary>
    ''' A cost as text, with two decimals when its "Show Decimal Places" box is checked and in whole
    ''' units otherwise.
    ''' </summary>
    Private Function CostText(ByVal pValue As Single, ByVal pDecimal As CheckBox) As String
        If pDecimal.Checked Then
            Return pValue.ToString("#,0.00")
        Else
            Return pValue.ToString("#,0")
        End If
    End Function

    ''' <summary>
    ''' The accrual date as text; an unset date (Date.MinValue) shows empty.
    ''' </summary>
    Private Function AccrualDateText(ByVal pDate As Date) As String
        If pDate = Date.MinValue Then Return ""
        Return pDate.ToShortDateString
    End Function

    Private Sub ShowTaskValues()
        Dim bHasTask As Boolean = mTask IsNot Nothing
        gbxTaskAccountingValues.Enabled = bHasTask
        txtTaskAccountNumber.Enabled = bHasTask
        If Not bHasTask Then
            lblTaskPlannedValueTable.Visible = False
            lblTaskActualCostTable.Visible = False
            Exit Sub
        End If

        With mTask
            txtTaskName.Text = .IDstr & ": " & .Name
            txtTaskAccountNumber.Text = .AccountNumber
            txtTaskDuration.Text = .DurationDays.ToString("0.0")
            txtTaskDurationComplete.Text = .DurationCompleteDays.ToString("0.0")
            txtTaskPercentComplete.Text = .PercentComplete.ToString & "%"

            txtTaskPlannedValue.Text = CostText(.PlannedTaskValue, chkTaskPlannedValueDecimal)
            txtTaskEarnedValue.Text = CostText(.EarnedTaskValue, chkTaskEarnedValueDecimal)
            txtTaskActualCost.Text = CostText(.ActualTaskCost, chkTaskActualCostDecimal)

            txtTaskResourcePlannedValue.Text = CostText(.PlannedTaskResourceValue, chkResourcePlannedValueDecimal)
            txtTaskResourceEarnedValue.Text = CostText(.EarnedTaskResourceValue, chkResourceEarnedValueDecimal)
            txtTaskResourceActualCost.Text = CostText(.ActualTaskResourceCost, chkResourceActualCostDecimal)

            txtTaskTotalPlannedValue.Text = CostText(.PlannedTotalValue, chkTaskPlannedValueDecimal)
            txtTaskTotalEarnedValue.Text = CostText(.EarnedTotalValue, chkTaskEarnedValueDecimal)
            txtTaskTotalActualCost.Text = CostText(.ActualTotalCost, chkTaskActualCostDecimal)

            ' While itemized planned values or actual costs exist, their table gives the amount: the
            ' box is read only and the star beside the table button shows it.
            lblTaskPlannedValueTable.Visible = .PlannedValues.Count > 0
            txtTaskPlannedValue.ReadOnly = .PlannedValues.Count > 0
            lblTaskActualCostTable.Visible = .ActualCosts.Count > 0
            txtTaskActualCost.ReadOnly = .ActualCosts.Count > 0

            cboTaskEarnedOn.SelectedIndex = CInt(.AccrualMethod)
            ' The accrual date is typed only for the "Specified Date" method; the other methods
            ' take it from the activity's dates.
            txtTaskAccrualDate.ReadOnly = .AccrualMethod <> eAccrualMethod.OnSpecifiedDate
            txtTaskAccrualDate.Text = AccrualDateText(.AccountingCostAccrualDate())
        End With
        mErrorProvider.SetError(txtTaskPlannedValue, "")
        mErrorProvider.SetError(txtTaskActualCost, "")
        mErrorProvider.SetError(txtTaskResourceActualCost, "")
        mErrorProvider.SetError(txtTaskAccrualDate, "")
    End Sub

    Private Sub ShowBandValues()
        Dim bHasBand As Boolean = mBand IsNot Nothing
        gbxBandAccountingValues.Enabled = bHasBand
        txtBandAccountNumber.Enabled = bHasBand
        If Not bHasBand Then
            lblBandPlannedValueTable.Visible = False
            lblBandActualCostTable.Visible = False
            Exit Sub
        End If

        With mBand
            txtBandName.Text = .Name
            txtBandAccountNumber.Text = .AccountNumber
            txtBandDuration.Text = .DurationDays(True).ToString("0.0")
            txtBandDurationComplete.Text = .DurationDaysComplete(False).ToString("0.0")
            txtBandPercentComplete.Text = .PercentComplete(False).ToString("0%")

            txtBandPlannedValue.Text = CostText(.PlannedBandValue, chkBandPlannedValueDecimal)
            txtBandEarnedValue.Text = CostText(.EarnedBandValue, chkBandEarnedValueDecimal)
            txtBandActualCost.Text = CostText(.ActualBandCost, chkBandActualCostDecimal)

            txtBandResourcePlannedValue.Text = CostText(.PlannedBandResourceValue, chkResourcePlannedValueDecimal)
            txtBandResourceEarnedValue.Text = CostText(.EarnedBandResourceValue, chkResourceEarnedValueDecimal)
            txtBandResourceActualCost.Text = CostText(.ActualBandResourceCost, chkResourceActualCostDecimal)

            txtBandTaskPlannedValue.Text = CostText(.PlannedTasksValue, chkTaskPlannedValueDecimal)
            txtBandTaskEarnedValue.Text = CostText(.EarnedTasksValue, chkTaskEarnedValueDecimal)
            txtBandTaskActualCost.Text = CostText(.ActualTasksCost, chkTaskActualCostDecimal)

            txtBandTaskResourcePlannedValue.Text = CostText(.PlannedTasksResourceValue, chkResourcePlannedValueDecimal)
            txtBandTaskResourceEarnedValue.Text = CostText(.EarnedTasksResourceValue, chkResourceEarnedValueDecimal)
            txtBandTaskResourceActualCost.Text = CostText(.ActualTasksResourceCost, chkResourceActualCostDecimal)

            txtSubBandPlannedValue.Text = CostText(.PlannedSubBandsValue, chkBandPlannedValueDecimal)
            txtSubBandEarnedValue.Text = CostText(.EarnedSubBandsValue, chkBandEarnedValueDecimal)
            txtSubBandActualCost.Text = CostText(.ActualSubBandsCost, chkBandActualCostDecimal)

            txtBandTotalPlannedValue.Text = CostText(.PlannedTotalValue, chkBandPlannedValueDecimal)
            txtBandTotalEarnedValue.Text = CostText(.EarnedTotalValue, chkBandEarnedValueDecimal)
            txtBandTotalActualCost.Text = CostText(.ActualTotalCost, chkBandActualCostDecimal)

            lblBandPlannedValueTable.Visible = .PlannedValues.Count > 0
            txtBandPlannedValue.ReadOnly = .PlannedValues.Count > 0
            lblBandActualCostTable.Visible = .ActualCosts.Count > 0
            txtBandActualCost.ReadOnly = .ActualCosts.Count > 0

            cboBandEarnedOn.SelectedIndex = CInt(.AccrualMethod)
            txtBandAccrualDate.ReadOnly = .AccrualMethod <> eAccrualMethod.OnSpecifiedDate
            txtBandAccrualDate.Text = AccrualDateText(.AccrualDate)
        End With
        mErrorProvider.SetError(txtBandPlannedValue, "")
        mErrorProvider.SetError(txtBandActualCost, "")
        mErrorProvider.SetError(txtBandResourceActualCost, "")
        mErrorProvider.SetError(txtBandAccrualDate, "")
    End Sub

    Private Sub ShowProjectValues()
        With mProject
            txtProjectName.Text = .Name
            txtProjectAccountNumber.Text = .AccountNumber

            Dim lProgress As DurationProgress = .Bands.RootBands().Progress(True)
            txtProjectDuration.Text = lProgress.DurationDays.ToString("0")
            txtProjectDurationComplete.Text = lProgress.DurationDaysComplete.ToString("0")
            txtProjectPercentComplete.Text = lProgress.PercentComplete.ToString("0%")

            txtProjPlannedBandsValue.Text = CostText(.PlannedBandsValue, chkBandPlannedValueDecimal)
            txtProjEarnedBandsValue.Text = CostText(.EarnedBandsValue, chkBandEarnedValueDecimal)
            txtProjActualBandsCost.Text = CostText(.ActualBandsCost, chkBandActualCostDecimal)

            txtProjPlannedBandsResourceValue.Text = CostText(.PlannedBandsResourceValue, chkResourcePlannedValueDecimal)
            txtProjEarnedBandsResourceValue.Text = CostText(.EarnedBandsResourceValue, chkResourceEarnedValueDecimal)
            txtProjActualBandsResourceCost.Text = CostText(.ActualBandsResourceCost, chkResourceActualCostDecimal)

            txtProjPlannedTasksValue.Text = CostText(.PlannedTasksValue, chkTaskPlannedValueDecimal)
            txtProjEarnedTasksValue.Text = CostText(.EarnedTasksValue, chkTaskEarnedValueDecimal)
            txtProjActualTasksCost.Text = CostText(.ActualTasksCost, chkTaskActualCostDecimal)

            txtProjPlannedTasksResourceValue.Text = CostText(.PlannedTasksResourceValue, chkResourcePlannedValueDecimal)
            txtProjEarnedTasksResourceValue.Text = CostText(.EarnedTasksResourceValue, chkResourceEarnedValueDecimal)
            txtProjActualTasksResourceCost.Text = CostText(.ActualTasksResourceCost, chkResourceActualCostDecimal)

            txtProjPlannedTotalValue.Text = CostText(.PlannedTotalValue, chkBandPlannedValueDecimal)
            txtProjEarnedTotalValue.Text = CostText(.EarnedTotalValue, chkBandEarnedValueDecimal)
            txtProjActualTotalCost.Text = CostText(.ActualTotalCost, chkBandActualCostDecimal)
        End With
    End Sub

    ''' <summary>
    ''' After an edit the values are recalculated and shown again, and the chart redraws its
    ''' accounting graph.
    ''' </summary>
    Private Sub ValuesChanged()
        RecalculateAndDisplay()
        If mProject.ProjChart IsNot Nothing Then mProject.ProjChart.pbxChartRefresh()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Restores the saved window settings, sets the pushpin to the TopMost state in effect and shows
    ''' the activity or band the window was opened for.
    ''' </summary>
    Private Sub frmAccountingCost3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDialogSettingsFromFile(Me, True, True, True)
        If TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If

        If mEditTask And mTask IsNot Nothing Then
            DisplayTask(mTask, False)
            TabControl1.SelectTab("tabActivity")
        ElseIf mBand IsNot Nothing Then
            DisplayBand(mBand, False)
            TabControl1.SelectTab("tabBand")
        Else
            RecalculateAndDisplay()
            TabControl1.SelectTab("tabProject")
        End If
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' A value still being typed is validated and kept before the window closes.
    ''' </summary>
    Private Sub frmAccountingCost3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.ValidateChildren()
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Focus moving to another window (the chart, to pick another activity) does not validate the
    ''' box being typed in, so it is validated here and the typed value kept.
    ''' </summary>
    Private Sub frmAccountingCost3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.LostFocus
        If Not bFormLoaded Then Exit Sub
        Me.ValidateChildren()
    End Sub

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        If TopMost Then
            TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the planned value, earned value and actual costs of the activity or band of the tab in
    ''' front, after asking.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If TabControl1.SelectedTab Is tabActivity And mTask IsNot Nothing Then
            If MsgBox("Clear the Accounting Values of Activity " & mTask.IDstr & ": " & mTask.Name & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                mTask.ClearAccountingValues()
                ValuesChanged()
            End If
        ElseIf TabControl1.SelectedTab Is tabBand And mBand IsNot Nothing Then
            If MsgBox("Clear the Accounting Values of Band " & mBand.Name & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                mBand.ClearAccountingValues()
                ValuesChanged()
            End If
        End If
    End Sub

    Private Sub btnPropertiesAccounting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertiesAccounting.Click
        Dim lPropertiesForm As New frmPropertiesAccounting(mProject, mProject.ProjSpan.PropertiesAccounting)
        lPropertiesForm.ShowDialog(Me)
        ValuesChanged()
    End Sub

    ''' <summary>
    ''' The tab in front decides whether an activity or a band is being edited; the project tab is
    ''' shown with fresh totals.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        If TabControl1.SelectedTab Is tabActivity Then
            mEditTask = mTask IsNot Nothing
            mEditBand = False
        ElseIf TabControl1.SelectedTab Is tabBand Then
            mEditBand = mBand IsNot Nothing
            mEditTask = False
        ElseIf TabControl1.SelectedTab Is tabProject Then
            RecalculateAndDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Coming back to a tab shows the values as they are now, since the chart may have changed the
    ''' progress or dates in the meantime.
    ''' </summary>
    Private Sub tabActivity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabActivity.GotFocus
        If Not bFormLoaded Then Exit Sub
        If mTask Is Nothing Then mTask = mLastTask
        If mTask IsNot Nothing Then DisplayTask(mTask, False)
    End Sub

    Private Sub tabBand_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabBand.GotFocus
        If Not bFormLoaded Then Exit Sub
        If mBand Is Nothing Then mBand = mLastBand
        If mBand IsNot Nothing Then DisplayBand(mBand, False)
    End Sub

    ''' <summary>
    ''' The "Show Decimal Places" boxes change only how the costs are shown.
    ''' </summary>
    Private Sub chkDecimal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBandPlannedValueDecimal.CheckedChanged, chkBandEarnedValueDecimal.CheckedChanged, chkBandActualCostDecimal.CheckedChanged, chkTaskPlannedValueDecimal.CheckedChanged, chkTaskEarnedValueDecimal.CheckedChanged, chkTaskActualCostDecimal.CheckedChanged, chkResourcePlannedValueDecimal.CheckedChanged, chkResourceEarnedValueDecimal.CheckedChanged, chkResourceActualCostDecimal.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        RecalculateAndDisplay()
    End Sub

#End Region

#Region "Cost Tables"

    ''' <summary>
    ''' The tables are opened over this window; the values are shown again once they close, since
    ''' their entries replace the single amount.
    ''' </summary>
    Private Sub btnTaskActualCostTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskActualCostTable.Click
        If mTask Is Nothing Then Exit Sub
        Me.ValidateChildren()
        Dim lTable As New frmTaskActualCosts(mProject, mProject.Tasks, mTask)
        lTable.ShowDialog(Me)
        ValuesChanged()
    End Sub

    Private Sub btnTaskPlannedValueTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskPlannedValueTable.Click
        If mTask Is Nothing Then Exit Sub
        Me.ValidateChildren()
        Dim lTable As New frmTaskPlannedValues(mProject, mProject.Tasks, mTask)
        lTable.ShowDialog(Me)
        ValuesChanged()
    End Sub

    Private Sub btnBandPlannedValueTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBandPlannedValueTable.Click
        If mBand Is Nothing Then Exit Sub
        Me.ValidateChildren()
        Dim lTable As New frmBandPlannedValues(mProject, mProject.Bands, mBand)
        lTable.ShowDialog(Me)
        ValuesChanged()
    End Sub

    Private Sub btnBandActualCostTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBandActualCostTable.Click
        If mBand Is Nothing Then Exit Sub
        Me.ValidateChildren()
        Dim lTable As New frmTaskActualCosts(mProject, mBand)
        lTable.ShowDialog(Me)
        ValuesChanged()
    End Sub

#End Region

#Region "Costs"

    ''' <summary>
    ''' Enter moves on to the next box, which validates and keeps the typed value; Escape shows the
    ''' stored values again. The cost boxes take only the characters of an amount.
    ''' </summary>
    Private Sub txtBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBandAccountNumber.KeyPress, txtBandAccrualDate.KeyPress, txtBandActualCost.KeyPress, txtBandDuration.KeyPress, txtBandDurationComplete.KeyPress, txtBandEarnedValue.KeyPress, txtBandName.KeyPress, txtBandPlannedValue.KeyPress, txtBandResourceActualCost.KeyPress, txtProjectAccountNumber.KeyPress, txtTaskAccountNumber.KeyPress, txtTaskPlannedValue.KeyPress, txtTaskActualCost.KeyPress, txtTaskResourceActualCost.KeyPress, txtTaskAccrualDate.KeyPress
        Dim lTextBox As TextBox = CType(sender, TextBox)
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                e.Handled = True
                Me.SelectNextControl(lTextBox, True, True, True, True)
            Case ChrW(Keys.Escape)
                e.Handled = True
                RecalculateAndDisplay()
                lTextBox.SelectAll()
            Case Else
                If IsCostBox(lTextBox) And Not Char.IsControl(e.KeyChar) Then
                    If Not (Char.IsDigit(e.KeyChar) Or "$.,-".IndexOf(e.KeyChar) >= 0) Then e.Handled = True
                End If
        End Select
    End Sub

    Private Sub txtBandPercentComplete_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBandPercentComplete.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(txtBandPercentComplete, True, True, True, True)
        End If
    End Sub

    Private Function HasOwner(ByVal pTextBox As TextBox) As Boolean
        If pTextBox.Name.StartsWith("txtBand") Then Return mBand IsNot Nothing
        Return mTask IsNot Nothing
    End Function

    Private Function IsCostBox(ByVal pTextBox As TextBox) As Boolean
        Return pTextBox Is txtBandPlannedValue Or pTextBox Is txtBandActualCost Or pTextBox Is txtBandResourceActualCost _
            Or pTextBox Is txtTaskPlannedValue Or pTextBox Is txtTaskActualCost Or pTextBox Is txtTaskResourceActualCost
    End Function

    ''' <summary>
    ''' A planned value or actual cost must be a number; otherwise the box keeps the focus and shows
    ''' why.
    ''' </summary>
    Private Sub txtCost_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBandActualCost.Validating, txtBandPlannedValue.Validating, txtBandResourceActualCost.Validating, txtTaskPlannedValue.Validating, txtTaskActualCost.Validating, txtTaskResourceActualCost.Validating
        Dim lTextBox As TextBox = CType(sender, TextBox)
        If lTextBox.ReadOnly Or Not HasOwner(lTextBox) Then Exit Sub

        If Not IsNumeric(lTextBox.Text) Then
            If lTextBox Is txtBandPlannedValue Or lTextBox Is txtTaskPlannedValue Then
                mErrorProvider.SetError(lTextBox, "Planned Value must be numeric")
            Else
                mErrorProvider.SetError(lTextBox, "Actual Cost must be numeric")
            End If
            e.Cancel = True
        Else
            mErrorProvider.SetError(lTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Keeps a validated amount on the band or activity it belongs to.
    ''' </summary>
    Private Sub txtCost_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBandActualCost.Validated, txtBandPlannedValue.Validated, txtBandResourceActualCost.Validated, txtTaskPlannedValue.Validated, txtTaskActualCost.Validated, txtTaskResourceActualCost.Validated
        If Not bFormLoaded Then Exit Sub
        Dim lTextBox As TextBox = CType(sender, TextBox)
        ' Every box is validated when the window closes, so only an amount typed (Modified) for a
        ' shown band or activity is kept; a shown amount may be rounded to whole units.
        If lTextBox.ReadOnly Or Not lTextBox.Modified Or Not HasOwner(lTextBox) Or Not IsNumeric(lTextBox.Text) Then Exit Sub

        Dim lValue As Single = CSng(lTextBox.Text)
        Select Case lTextBox.Name
            Case "txtBandPlannedValue"
                If mBand Is Nothing OrElse mBand.PlannedBandValue = lValue Then Exit Sub
                mBand.PlannedBandValue = lValue
            Case "txtBandActualCost"
                If mBand Is Nothing OrElse mBand.ActualBandCost = lValue Then Exit Sub
                mBand.ActualBandCost = lValue
            Case "txtBandResourceActualCost"
                If mBand Is Nothing OrElse mBand.ActualBandResourceCost = lValue Then Exit Sub
                mBand.ActualBandResourceCost = lValue
            Case "txtTaskPlannedValue"
                If mTask Is Nothing OrElse mTask.PlannedTaskValue = lValue Then Exit Sub
                mTask.PlannedTaskValue = lValue
            Case "txtTaskActualCost"
                If mTask Is Nothing OrElse mTask.ActualTaskCost = lValue Then Exit Sub
                mTask.ActualTaskCost = lValue
            Case "txtTaskResourceActualCost"
                If mTask Is Nothing OrElse mTask.ActualTaskResourceCost = lValue Then Exit Sub
                mTask.ActualTaskResourceCost = lValue
            Case Else
                Exit Sub
        End Select
        ValuesChanged()
    End Sub

    ''' <summary>
    ''' Leaving a cost box shows the typed amount in the cost format. With a mouse click this comes
    ''' before validation, so the typed number itself is formatted, not the stored one: an amount
    ''' with cents keeps them, and the box stays marked as typed.
    ''' </summary>
    Private Sub txtCost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBandActualCost.LostFocus, txtBandPlannedValue.LostFocus, txtTaskPlannedValue.LostFocus, txtTaskActualCost.LostFocus
        If Not bFormLoaded Then Exit Sub
        Dim lTextBox As TextBox = CType(sender, TextBox)
        If lTextBox.ReadOnly Or Not IsNumeric(lTextBox.Text) Then Exit Sub

        Dim lDecimal As CheckBox
        Select Case lTextBox.Name
            Case "txtBandPlannedValue"
                lDecimal = chkBandPlannedValueDecimal
            Case "txtBandActualCost"
                lDecimal = chkBandActualCostDecimal
            Case "txtTaskPlannedValue"
                lDecimal = chkTaskPlannedValueDecimal
            Case Else
                lDecimal = chkTaskActualCostDecimal
        End Select

        Dim lValue As Single = CSng(lTextBox.Text)
        Dim bModified As Boolean = lTextBox.Modified
        If lValue <> Math.Round(lValue) Then
            lTextBox.Text = lValue.ToString("#,0.00")
        Else
            lTextBox.Text = CostText(lValue, lDecimal)
        End If
        lTextBox.Modified = bModified
    End Sub

#End Region

#Region "Accrual"

    ''' <summary>
    ''' The earned-on list holds the accrual methods in enum order. Choosing "Specified Date" opens
    ''' the accrual date for typing.
    ''' </summary>
    Private Sub cboEarnedOn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBandEarnedOn.SelectedIndexChanged, cboTaskEarnedOn.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        Dim lCombo As ComboBox = CType(sender, ComboBox)
        If lCombo.SelectedIndex < 0 Then Exit Sub

        Dim lMethod As eAccrualMethod = CType(lCombo.SelectedIndex, eAccrualMethod)
        If lCombo Is cboTaskEarnedOn Then
            If mTask Is Nothing OrElse mTask.AccrualMethod = lMethod Then Exit Sub
            mTask.AccrualMethod = lMethod
        Else
            If mBand Is Nothing OrElse mBand.AccrualMethod = lMethod Then Exit Sub
            mBand.AccrualMethod = lMethod
        End If
        ValuesChanged()
    End Sub

    ''' <summary>
    ''' A typed accrual date must be a date within the project; an empty box clears the date.
    ''' </summary>
    Private Sub txtAccrualDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBandAccrualDate.Validating, txtTaskAccrualDate.Validating
        Dim lTextBox As TextBox = CType(sender, TextBox)
        If lTextBox.ReadOnly Or Not HasOwner(lTextBox) Then Exit Sub

        Dim sError As String = ""
        If lTextBox.Text.Trim = "" Then
            ' No date: the accrual day is cleared.
        ElseIf Not IsDate(lTextBox.Text) Then
            sError = "Invalid Date: " & lTextBox.Text
        Else
            Dim lDate As Date = CDate(lTextBox.Text).Date
            If lDate < mProject.ProjSpan.FirstDay.DayDate Then
                sError = "Invalid Accrual Date:" & vbCr & "Accrual Date Must Be >= Project Start Date"
            ElseIf lDate > mProject.ProjSpan.Lastday.DayDate Then
                sError = "Invalid Accrual Date:" & vbCr & "Accrual Date Must Be <= Project Finish Date"
            End If
        End If

        mErrorProvider.SetError(lTextBox, sError)
        If sError <> "" Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Keeps a validated accrual date as the accrual day of the band or activity.
    ''' </summary>
    Private Sub txtAccrualDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBandAccrualDate.Validated, txtTaskAccrualDate.Validated
        If Not bFormLoaded Then Exit Sub
        Dim lTextBox As TextBox = CType(sender, TextBox)
        If lTextBox.ReadOnly Or Not lTextBox.Modified Or Not HasOwner(lTextBox) Then Exit Sub

        Dim lDay As cCalendarDay = Nothing
        If IsDate(lTextBox.Text) Then lDay = mProject.ProjSpan.Day(CDate(lTextBox.Text))

        If lTextBox Is txtTaskAccrualDate Then
            If mTask Is Nothing OrElse mTask.AccrualDay Is lDay Then Exit Sub
            mTask.AccrualDay = lDay
        Else
            If mBand Is Nothing OrElse mBand.AccrualDay Is lDay Then Exit Sub
            mBand.AccrualDay = lDay
        End If
        ValuesChanged()
    End Sub

#End Region

#Region "Account Numbers"

    ''' <summary>
    ''' Keeps the account number typed for the band, activity or project.
    ''' </summary>
    Private Sub txtAccountNumber_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBandAccountNumber.Validated, txtProjectAccountNumber.Validated, txtTaskAccountNumber.Validated
        If Not bFormLoaded Then Exit Sub
        Dim lTextBox As TextBox = CType(sender, TextBox)
        Dim sAccount As String = lTextBox.Text.Trim

        Select Case lTextBox.Name
            Case "txtBandAccountNumber"
                If mBand IsNot Nothing Then mBand.AccountNumber = sAccount
            Case "txtTaskAccountNumber"
                If mTask IsNot Nothing Then mTask.AccountNumber = sAccount
            Case "txtProjectAccountNumber"
                mProject.AccountNumber = sAccount
        End Select
    End Sub

    ''' <summary>
    ''' Leaving an account box drops the spaces around the typed account number.
    ''' </summary>
    Private Sub txtAccountNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBandAccountNumber.LostFocus, txtProjectAccountNumber.LostFocus, txtTaskAccountNumber.LostFocus
        If Not bFormLoaded Then Exit Sub
        Dim lTextBox As TextBox = CType(sender, TextBox)
        lTextBox.Text = lTextBox.Text.Trim
    End Sub

#End Region

End Class
