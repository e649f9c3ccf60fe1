' Event handlers and helpers for the resource editing form. They push edits from its controls into
' the selected resource, into the current task's or band's resource assignments, into project
' display flags and into saved settings. Most handlers return early until bFormLoaded is set, or
' while bFormUpdating is set; the quantity handler sets bFormUpdating itself so that its own Value
' changes do not re-enter it. Assignment reads and writes go to mTask when it is set, and
' otherwise to mBand only while that band is Selected. Text boxes follow KeyPress, then
' Validating, then Validated: KeyPress filters keys and moves focus, Validating rejects or
' reformats the text, and Validated stores it into mSelectedResource.
Imports System.ComponentModel

Partial Public Class frmResourcesEdit
    Inherits System.Windows.Forms.Form

    'Form Control Referance Variables

    'Module Level Referance

    'Resource Quantity Control by Duration.quantity
    Private Sub nudAssignQuantity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Ignore changes until the form has loaded, and while the form is changing controls
        ' itself. Setting bFormUpdating next means the Value assignments below raise ValueChanged
        ' again but leave at this line.
        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub
        bFormUpdating = True

        Dim dQtyOldValue As Decimal

        'Update the Values
        Dim fAssignedQuantity As Single
        Dim oTestNode As TreeNode
        Dim oTestCategory As cResourceCategory

        ' The Tag holds the previous Value (stored after the step logic), so comparing the two
        ' gives the step direction. If the Tag is not numeric yet, the step logic is skipped and
        ' the Tag is only seeded.
        If IsNumeric(nudDurationAssignQuantity.Tag) = True Then
            dQtyOldValue = CDec(nudDurationAssignQuantity.Tag)
            ' Stepping down: the increment is switched so the control moves in tenths below 1 and
            ' in 0.05 around the 0.25 and 0.75 points. Example: at 0.8 with Increment 0.1, one
            ' step down gives 0.7; the 0.8/0.7 branch turns that into 0.75 with Increment 0.05.
            ' The next step down gives 0.7 again, and the 0.75/0.7 branch restores Increment 0.1.
            If nudDurationAssignQuantity.Value < dQtyOldValue Then

                ' Reaching 1 from above switches to tenth steps, so the next step down lands on
                ' 0.9.
                If nudDurationAssignQuantity.Value = 1 Then
                    'Set the increment to 0.1
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                ElseIf dQtyOldValue = 1 And CDbl(nudDurationAssignQuantity.Value) = 0.1 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                    nudDurationAssignQuantity.Value = CDec(0.9)
                ElseIf CDbl(dQtyOldValue) = 0.8 And CDbl(nudDurationAssignQuantity.Value) = 0.7 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.05)
                    nudDurationAssignQuantity.Value = CDec(0.75)
                ElseIf CDbl(dQtyOldValue) = 0.75 And CDbl(nudDurationAssignQuantity.Value) = 0.7 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                    nudDurationAssignQuantity.Value = CDec(0.7)
                ElseIf CDbl(dQtyOldValue) = 0.3 And CDbl(nudDurationAssignQuantity.Value) = 0.2 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.05)
                    nudDurationAssignQuantity.Value = CDec(0.25)
                ElseIf CDbl(dQtyOldValue) = 0.25 And CDbl(nudDurationAssignQuantity.Value) = 0.2 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                    nudDurationAssignQuantity.Value = CDec(0.2)
                End If
            Else
                ' Stepping up from 1 by a tenth gives 1.1, which jumps to 2 and restores whole
                ' unit steps. As a result, stepping above 1 only reaches whole numbers.
                If CDbl(nudDurationAssignQuantity.Value) = 1.1 Then
                    nudDurationAssignQuantity.Value = CDec(2)
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(1)
                ElseIf CDbl(dQtyOldValue) = 0.2 And CDbl(nudDurationAssignQuantity.Value) = 0.3 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.05)
                    nudDurationAssignQuantity.Value = CDec(0.25)
                ElseIf CDbl(dQtyOldValue) = 0.25 And CDbl(nudDurationAssignQuantity.Value) = 0.3 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                    nudDurationAssignQuantity.Value = CDec(0.3)
                ElseIf CDbl(dQtyOldValue) = 0.7 And CDbl(nudDurationAssignQuantity.Value) = 0.8 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.05)
                    nudDurationAssignQuantity.Value = CDec(0.75)
                ElseIf CDbl(dQtyOldValue) = 0.75 And CDbl(nudDurationAssignQuantity.Value) = 0.8 Then
                    nudDurationAssignQuantity.DecimalPlaces = 2
                    nudDurationAssignQuantity.Increment = CDec(0.1)
                    nudDurationAssignQuantity.Value = CDec(0.8)
                End If
            End If
        End If

        'Store the value for next time.
        nudDurationAssignQuantity.Tag = nudDurationAssignQuantity.Value

        ' The quantity is applied only when the selected node is checked. A resource node updates
        ' that one resource; a category node updates every resource beneath it.
        oTestNode = tvwResources.SelectedNode
        If oTestNode Is Nothing Then
            'No good just leave.
        Else
            If oTestNode.Checked = True Then
                fAssignedQuantity = CSng(nudDurationAssignQuantity.Value)

                'Check if it is a resource node or a category node.
                If TypeOf (oTestNode.Tag) Is cResource Then
                    ' This also replaces mSelectedResource, which the other handlers treat as the
                    ' resource being edited.
                    mSelectedResource = CType(oTestNode.Tag, cResource)
                    AssignQuantitiesForResource(mSelectedResource, fAssignedQuantity)
                ElseIf TypeOf (oTestNode.Tag) Is cResourceCategory Then
                    oTestCategory = CType(oTestNode.Tag, cResourceCategory)
                    AssignQuantitiesForResourceCategory(oTestNode, oTestCategory, fAssignedQuantity)
                End If

                ' Redraw the tree and the project chart so the new quantities appear.
                tvwResources.Refresh()
                mProject.ProjChart.pbxChartRefresh()
            End If
        End If

        ' Only this path clears the flag; the early exit at the top returns without touching it.
        bFormUpdating = False
    End Sub

    ''' <summary>
    ''' Builds the quantity suffix shown for a resource node. It returns "" for non-resource nodes,
    ''' unchecked nodes, zero, negative values and exactly 1. Otherwise it formats the value, e.g.
    ''' 2.5 as "(2.5)", 0.75 as "(0.75)" and 3 as "(3)". A pResource argument overrides the resource
    ''' in the node's Tag.
    ''' </summary>
    Private Function GetResourceQuantities(ByVal pNode As TreeNode, Optional ByVal pAssignQuantity As Single = 0, Optional ByVal pResource As cResource = Nothing) As String

        Dim sReturn As String = ""
        Dim oNodeResource As cResource
        Dim oResourceAssignment As cResourceAssignment
        Dim oBandResourceAssignment As cResourceAssignment


        If TypeOf (pNode.Tag) Is cResource Then

            If pResource Is Nothing Then
                oNodeResource = CType(pNode.Tag, cResource)
            Else
                oNodeResource = pResource
            End If

            If pNode.Checked = True Then

                'The pAssignedQuantity = 0 so get it.
                If pAssignQuantity = 0 Then
                    If Not oNodeResource Is Nothing Then
                        If Not mTask Is Nothing Then
                            'Use the Task Quantity.
                            oResourceAssignment = mTask.ResourceAssignmentFor(oNodeResource)
                            If Not oResourceAssignment Is Nothing Then
                                ' The lookup reads AssignedQuantitySet; a resource with no
                                ' assignment counts as 0.
                                pAssignQuantity = oResourceAssignment.AssignedQuantitySet
                            Else
                                pAssignQuantity = 0
                            End If
                        ElseIf Not mBand Is Nothing Then
                            If mBand.Selected = True Then
                                oBandResourceAssignment = mBand.ResourceAssignmentFor(oNodeResource)
                                If Not oBandResourceAssignment Is Nothing Then
                                    pAssignQuantity = oBandResourceAssignment.AssignedQuantitySet
                                Else
                                    pAssignQuantity = 0
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                'Node is not checked the Quantity will be 0
                pAssignQuantity = 0
            End If

            If Not pAssignQuantity = 0 Then
                ' A quantity of exactly 1 gets no suffix, so only fractional or multiple
                ' quantities are marked in the tree.
                If pAssignQuantity > 0 And Not pAssignQuantity = 1 Then
                    sReturn = pAssignQuantity.ToString("(0.##)")
                Else
                    sReturn = ""
                End If
            End If
        End If

        Return sReturn

    End Function

    ''' <summary>
    ''' Resolves the quantity for a checked resource node using the same task-then-band precedence,
    ''' but through ResourceAssignedQuantityFor. CInt rounds the result to an Integer with banker's
    ''' rounding, e.g. 0.75 becomes 1 and 2.5 becomes 2.
    ''' </summary>
    Private Sub SetEditNameForNode(ByVal pNode As TreeNode, Optional ByVal pAssignQuantity As Integer = 0, Optional ByVal pResource As cResource = Nothing)

        Dim oNodeResource As cResource

        If TypeOf (pNode.Tag) Is cResource Then

            If pResource Is Nothing Then
                oNodeResource = CType(pNode.Tag, cResource)
            Else
                oNodeResource = pResource
            End If

            If pNode.Checked = True Then

                'The pAssignedQuantity = 0 so get it.
                If pAssignQuantity = 0 Then
                    If Not oNodeResource Is Nothing Then
                        If Not mTask Is Nothing Then
                            'Use the Task Quantity.
                            pAssignQuantity = CInt(mTask.ResourceAssignedQuantityFor(oNodeResource))
                        ElseIf Not mBand Is Nothing Then
                            If mBand.Selected = True Then
                                pAssignQuantity = CInt(mBand.ResourceAssignedQuantityFor(oNodeResource))
                            End If
                        End If
                    End If
                End If
            Else
                'Node is not checked the Quantity will be 0
                pAssignQuantity = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the quantity to the task's assignment for the resource, otherwise to the band's when
    ''' it is Selected. With no task and no selected band, nothing changes.
    ''' </summary>
    Private Sub AssignQuantitiesForResource(ByVal pResource As cResource, ByVal pAssignQuantity As Single)

        If Not mTask Is Nothing Then
            mTask.ResourceAssignedQuantityUpdate(pResource, pAssignQuantity)
        ElseIf Not mBand Is Nothing Then
            If mBand.Selected = True Then mBand.ResourceAssignedQuantityUpdate(pResource, pAssignQuantity)
        End If

    End Sub

    ''' <summary>
    ''' Walks the child nodes recursively. Each resource node gets the quantity, each category node
    ''' is descended into, and nodes with other tags are skipped. Afterwards mSelectedResource holds
    ''' the last resource visited.
    ''' </summary>
    Private Sub AssignQuantitiesForResourceCategory(ByVal pNode As TreeNode, ByVal pCategory As cResourceCategory, ByVal pAssignQuantity As Single)

        Dim oSubCategory As cResourceCategory
        Dim oNode As TreeNode

        If pNode Is Nothing Then Exit Sub

        For Each oNode In pNode.Nodes
            'Check if it is a resource node or a category node.
            If TypeOf (oNode.Tag) Is cResource Then
                mSelectedResource = CType(oNode.Tag, cResource)
                AssignQuantitiesForResource(mSelectedResource, pAssignQuantity)

            ElseIf TypeOf (oNode.Tag) Is cResourceCategory Then
                oSubCategory = CType(oNode.Tag, cResourceCategory)
                AssignQuantitiesForResourceCategory(oNode, oSubCategory, pAssignQuantity)

            End If
        Next

    End Sub

    ''' <summary>
    ''' With no resource selected, every key is swallowed and a message shown. Enter moves focus on
    ''' and Escape restores the stored FixedAmountPerDay as a whole number with group separators.
    ''' Any other non-digit is swallowed with a beep. IsNumeric on a single character rejects '.',
    ''' ',' and '-', so only whole numbers can be typed.
    ''' </summary>
    Private Sub txtFixedAmtPerDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If mSelectedResource Is Nothing Then
            e.Handled = True
            MsgBox("Please Select a Resource to Change Work Amount")
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            rbnWorkAmountPerDayHours.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            txtFixedAmtPerDay.Text = mSelectedResource.FixedAmountPerDay.ToString("#,0.")
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) = False Then
            'Not a digit
            e.Handled = True
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' This runs after Validating accepted the text. Text that is not numeric, including the empty
    ''' text Validating allows, sets FixedAmountPerDay to 0.
    ''' </summary>
    Private Sub txtFixedAmtPerDay_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsNumeric(txtFixedAmtPerDay.Text) = True Then
            If Not mSelectedResource Is Nothing Then
                mSelectedResource.FixedAmountPerDay = CSng(txtFixedAmtPerDay.Text)
            Else
                MsgBox("Cannot set Work Amount: Resource not Selected", MsgBoxStyle.Information)
            End If
        Else
            If Not mSelectedResource Is Nothing Then mSelectedResource.FixedAmountPerDay = 0
        End If

    End Sub

    ''' <summary>
    ''' Empty text is accepted. Unparsable text cancels validation, which keeps focus in the box.
    ''' Parsable text is rewritten rounded with group separators, e.g. "1234.6" becomes "1,235", and
    ''' that is the value Validated then stores.
    ''' </summary>
    Private Sub txtFixedAmtPerDay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim dTest As Double

        If txtFixedAmtPerDay.Text = "" Then
            'OK
        Else
            If Double.TryParse(txtFixedAmtPerDay.Text, dTest) = False Then
                e.Cancel = True
                MsgBox("Invalid Work Amount Value (digits only please)", MsgBoxStyle.Information)
            Else
                txtFixedAmtPerDay.Text = dTest.ToString("#,0")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies txtAccountNumber into the selected resource and also saves it in user settings as the
    ''' last account number used.
    ''' </summary>
    Private Sub txtTaskAccountNumber_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.AccountNumber = txtAccountNumber.Text
            My.Settings.AccountingLastAccountNumber = txtAccountNumber.Text
        End If

    End Sub

    ''' <summary>
    ''' Any character may be typed here. Enter moves to the cost box; Escape restores the resource's
    ''' stored account number, or clears the box when no resource is selected, then also moves focus
    ''' on.
    ''' </summary>
    Private Sub txtAccountNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtResourceCost.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            If mSelectedResource IsNot Nothing Then
                txtAccountNumber.Text = mSelectedResource.AccountNumber
            Else
                txtAccountNumber.Text = ""
            End If

            e.Handled = True
            txtResourceCost.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Stored only when a resource is selected; otherwise the typed text is not kept anywhere.
    ''' </summary>
    Private Sub txtInfoResourceEmail_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.Email = txtInfoResourceEmail.Text
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus to the initials box. Escape restores the stored email, or blanks it with
    ''' no resource, then moves on the same way.
    ''' </summary>
    Private Sub txtInfoResourceEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtInfoResourceInitials.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            If mSelectedResource IsNot Nothing Then
                txtInfoResourceEmail.Text = mSelectedResource.Email
            Else
                txtInfoResourceEmail.Text = ""
            End If

            e.Handled = True
            txtInfoResourceInitials.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Stored only when a resource is selected.
    ''' </summary>
    Private Sub txtInfoResourceInitials_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.Initials = txtInfoResourceInitials.Text
        End If

    End Sub

    ''' <summary>
    ''' Enter moves back to the email box, so Enter alternates focus between the two info fields.
    ''' Escape restores the stored initials.
    ''' </summary>
    Private Sub txtInfoResourceInitials_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtInfoResourceEmail.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            If mSelectedResource IsNot Nothing Then
                txtInfoResourceInitials.Text = mSelectedResource.Initials
            Else
                txtInfoResourceInitials.Text = ""
            End If

            e.Handled = True
            txtInfoResourceEmail.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Works like the fixed amount box: it is blocked with no resource, and Enter moves to the cost
    ''' interval combo. Escape restores CostRate with two decimals, and non-digits beep. Because '.'
    ''' is rejected, decimals come only from the two-place formatting in Validating.
    ''' </summary>
    Private Sub txtResourceCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If mSelectedResource Is Nothing Then
            e.Handled = True
            MsgBox("Please Select a Resource to Change Effort Amount")
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cboCostInterval.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            txtResourceCost.Text = mSelectedResource.CostRate.ToString("#,0.00")
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) = False Then
            'Not a digit
            e.Handled = True
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' Empty or non-numeric text sets CostRate to 0.
    ''' </summary>
    Private Sub txtResourceCost_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If mSelectedResource Is Nothing Then Exit Sub

        If IsNumeric(txtResourceCost.Text) = True Then
            If Not mSelectedResource Is Nothing Then
                mSelectedResource.CostRate = CSng(txtResourceCost.Text)
            Else
                MsgBox("Cannot set Effort Amount: Resource not Selected", MsgBoxStyle.Information)
            End If
        Else
            mSelectedResource.CostRate = 0

        End If

    End Sub

    ''' <summary>
    ''' Parsable text is reformatted with two decimals, e.g. "12.5" becomes "12.50"; unparsable text
    ''' cancels and keeps focus.
    ''' </summary>
    Private Sub txtResourceCost_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim dTest As Double

        If txtResourceCost.Text = "" Then
            'OK
        Else
            If Double.TryParse(txtResourceCost.Text, dTest) = False Then
                e.Cancel = True
                MsgBox("Invalid Effort Amount Value (digits only please)", MsgBoxStyle.Information)
            Else
                txtResourceCost.Text = dTest.ToString("#,0.00")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any character is allowed for units. Enter moves to the cost interval combo; Escape puts the
    ''' stored QuantityUnits back into txtDurationQuantityUnits.
    ''' </summary>
    Private Sub txtQuantityUnits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If mSelectedResource Is Nothing Then
            e.Handled = True
            MsgBox("Please Select a Resource to Change Quantity Units")
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cboCostInterval.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            'This can stay
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            'Restore the last value
            txtDurationQuantityUnits.Text = mSelectedResource.QuantityUnits
            e.Handled = True
        End If

    End Sub

    Private Sub txtQuantityUnits_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.QuantityUnits = txtDurationQuantityUnits.Text
        End If

    End Sub

    ''' <summary>
    ''' Clears both display flags and hides both chart views before redrawing.
    ''' </summary>
    Private Sub rbnGraphSummaryNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        With mProject
            .mDisplayResourceSummary = False
            .mDisplayResourceGraph = False

            .ProjChart.ViewResourceGraph(False)
            .ProjChart.ViewResourceSummary(False)

            .ProjChart.pbxChartRefresh()
        End With

    End Sub

    ''' <summary>
    ''' Sets the graph flag, clears the summary flag, shows the graph view and redraws.
    ''' </summary>
    Private Sub rbnGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        With mProject
            .mDisplayResourceSummary = False
            .mDisplayResourceGraph = True

            .ProjChart.ViewResourceGraph(True)
            .ProjChart.pbxChartRefresh()

        End With

    End Sub

    ''' <summary>
    ''' Sets the summary flag, clears the graph flag, shows the summary view and redraws.
    ''' </summary>
    Private Sub rbnSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        With mProject
            .mDisplayResourceSummary = True
            .mDisplayResourceGraph = False

            .ProjChart.ViewResourceSummary(True)
            .ProjChart.pbxChartRefresh()


        End With

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into the project's name display flag, then redraws the chart.
    ''' </summary>
    Private Sub chkShowNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        If chkShowNames.Checked = True Then
            mProject.mDisplayResourceNames = True
        Else
            mProject.mDisplayResourceNames = False
        End If

        mProject.ProjChart.pbxChartRefresh()

    End Sub

    ''' <summary>
    ''' Opens the resource table as a separate, non-modal window; the wait cursor covers only its
    ''' construction and Show.
    ''' </summary>
    Private Sub btnShowResourceTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oForm As frmTableCategoryResources

        Cursor = Cursors.WaitCursor

        oForm = New frmTableCategoryResources(mProject)
        oForm.Show()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The combo's SelectedIndex is cast straight to the enum, so the order of the combo's items
    ''' must match the enum values.
    ''' </summary>
    Private Sub cboInfoResourceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.ResourceType = CType(cboInfoResourceType.SelectedIndex, DalreliaGeneral.eResourceType)
        End If

    End Sub

    ''' <summary>
    ''' The same index-to-enum cast applies here, so the item order must match that enum.
    ''' </summary>
    Private Sub cboInfoResourceAutoContactType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        If Not mSelectedResource Is Nothing Then
            mSelectedResource.ResourceMessaging = CType(cboInfoResourceAutoContactType.SelectedIndex, DalreliaGeneral.eResourceMessaging)
        End If

    End Sub

    ''' <summary>
    ''' Saves the fixed work amount as the default type for the next assignment. It then enables the
    ''' total work inputs and disables the quantity inputs.
    ''' </summary>
    Private Sub rbnNextAssignmentFixedWorkAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        'Save this setting
        SettingsResource.Default.ResourceAssignmentDefaultWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed
        SettingsResource.Default.Save()

        txtFixedAssignmentTotalWork.Enabled = True
        cboFixedAssignmentTotalWorkUnits.Enabled = True
        nudDurationAssignQuantity.Enabled = False
        txtDurationQuantityUnits.Enabled = False

    End Sub

    ''' <summary>
    ''' Saves quantity-based work as the default type and enables the quantity inputs in place of
    ''' the fixed total inputs.
    ''' </summary>
    Private Sub rbnNextAssignmentDurationWorkAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Or bFormUpdating = True Then Exit Sub

        'Save this setting
        SettingsResource.Default.ResourceAssignmentDefaultWorkType = DalreliaGeneral.eWorkType.WorkQuantity
        SettingsResource.Default.Save()

        nudDurationAssignQuantity.Enabled = True
        txtFixedAssignmentTotalWork.Enabled = False
        cboFixedAssignmentTotalWorkUnits.Enabled = False
        nudDurationAssignQuantity.Enabled = True
        txtDurationQuantityUnits.Enabled = True

    End Sub

    ''' <summary>
    ''' Saves 1 as the default per-day units for the hours choice. It then looks up the selected
    ''' resource's assignment with the usual task-then-band precedence.
    ''' </summary>
    Private Sub rbnWorkAmountPerDayHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oAssignment As cResourceAssignment

        SettingsResource.Default.ResourceDefaultFixedAmountPerDayUnits = 1
        SettingsResource.Default.Save()

        If Not mSelectedResource Is Nothing Then

            oAssignment = Nothing

            If Not mTask Is Nothing Then
                oAssignment = mTask.ResourceAssignmentFor(mSelectedResource)
            ElseIf Not mBand Is Nothing Then
                If mBand.Selected = True Then
                    oAssignment = mBand.ResourceAssignmentFor(mSelectedResource)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves 0 as the default per-day units for the minutes choice, with the same assignment lookup
    ''' as the hours handler.
    ''' </summary>
    Private Sub rbnWorkAmountPerDayMinutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oAssignment As cResourceAssignment

        SettingsResource.Default.ResourceDefaultFixedAmountPerDayUnits = 0
        SettingsResource.Default.Save()

        If Not mSelectedResource Is Nothing Then

            oAssignment = Nothing

            If Not mTask Is Nothing Then
                oAssignment = mTask.ResourceAssignmentFor(mSelectedResource)
            ElseIf Not mBand Is Nothing Then
                If mBand.Selected = True Then
                    oAssignment = mBand.ResourceAssignmentFor(mSelectedResource)
                End If
            End If

        End If

    End Sub

    Private Sub txtFixedAssignmentTotalWork_Validated(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub cboFixedAssignmentTotalWorkUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A null band is ignored. mTask is left as it is, and because the refresh checks mTask first,
    ''' a task set earlier still takes precedence over this band.
    ''' </summary>
    Public Sub UpdateSelectedResourceAssignmentDisplay(ByVal pBand As cBand)

        If pBand Is Nothing Then
            Exit Sub
        End If

        mBand = pBand
        SetFormTitle()

        UpdateSelectedResourceAssignmentDisplay()
    End Sub

    ''' <summary>
    ''' A null task is ignored; otherwise the task becomes the source for assignment reads and
    ''' writes, the title is updated and the panel refreshed.
    ''' </summary>
    Public Sub UpdateSelectedResourceAssignmentDisplay(ByVal pTask As cTask)

        If pTask Is Nothing Then
            Exit Sub
        End If

        mTask = pTask
        SetFormTitle()

        UpdateSelectedResourceAssignmentDisplay()

    End Sub

    ''' <summary>
    ''' Does nothing unless a resource is selected. Otherwise it fills the selected assignment panel
    ''' from the task's or band's assignment, or blanks each field with a single space when there is
    ''' none. It then rebuilds the tree.
    ''' </summary>
    Private Sub UpdateSelectedResourceAssignmentDisplay()

        Dim oResourceAssignment As cResourceAssignment

        If Not mSelectedResource Is Nothing Then

            oResourceAssignment = Nothing

            If Not mTask Is Nothing Then
                oResourceAssignment = mTask.ResourceAssignmentFor(mSelectedResource)
            ElseIf Not mBand Is Nothing Then
                If mBand.Selected = True Then
                    oResourceAssignment = mBand.ResourceAssignmentFor(mSelectedResource)
                End If
            End If

            If Not oResourceAssignment Is Nothing Then
                ' Any work type other than the fixed amount checks the duration button.
                If oResourceAssignment.WorkType = DalreliaGeneral.eWorkType.WorkAmountFixed Then
                    rbnSelectedAssignmentFixedWorkAmount.Checked = True
                Else
                    rbnSelectedAssignmentDurationWorkAmount.Checked = True
                End If

                txtSelectedAssignmentQtyAssigned.Text = oResourceAssignment.AssignedQuantity.ToString
                txtSelectedAssignmentQtyUnits.Text = mSelectedResource.QuantityUnits
                txtSelectedAssignmentTotalWorkAmount.Text = oResourceAssignment.WorkAmount.ToString
                txtSelectedAssignmentTotalWorkUnits.Text = oResourceAssignment.WorkAmountUnits.ToString

            Else
                txtSelectedAssignmentQtyAssigned.Text = " "
                txtSelectedAssignmentQtyUnits.Text = " "
                txtSelectedAssignmentTotalWorkAmount.Text = " "
                txtSelectedAssignmentTotalWorkUnits.Text = " "

            End If

            'Update the tree display
            DisplayResources()

        End If

    End Sub


    ''' <summary>
    ''' Applies the typed total as the assignment's WorkAmount. Non-numeric, zero or negative text
    ''' is replaced by the current WorkAmount and nothing is written.
    ''' </summary>
    Private Sub UpdateResourceFixedAssignmentWorkAmount(ByVal pResourceAssignment As cResourceAssignment)

        Dim fQuantity As Single

        If pResourceAssignment Is Nothing Then
            Exit Sub
        End If

        If IsNumeric(txtFixedAssignmentTotalWork.Text) Then
            fQuantity = CSng(txtFixedAssignmentTotalWork.Text)
            If fQuantity <= 0 Then
                txtFixedAssignmentTotalWork.Text = pResourceAssignment.WorkAmount.ToString
                Exit Sub
            End If

            pResourceAssignment.WorkAmount = fQuantity
            ' Reads back AssignedQuantity and clamps it to the spin box's Minimum and Maximum
            ' before assigning. NumericUpDown throws on a Value outside that range.
            fQuantity = pResourceAssignment.AssignedQuantity
            If fQuantity < CSng(nudDurationAssignQuantity.Minimum) Then fQuantity = CSng(nudDurationAssignQuantity.Minimum)
            If fQuantity > CSng(nudDurationAssignQuantity.Maximum) Then fQuantity = CSng(nudDurationAssignQuantity.Maximum)
            nudDurationAssignQuantity.Value = CDec(fQuantity)
        Else
            txtFixedAssignmentTotalWork.Text = pResourceAssignment.WorkAmount.ToString
        End If

    End Sub
    ''' <summary>
    ''' Writes the units from the combo's SelectedIndex, cast to the enum. The total work text must
    ''' still be a positive number, or the text is reset and the units are not written.
    ''' </summary>
    Private Sub UpdateReourceFixedAssignmentWorkAmountUnits(ByVal pResourceAssignment As cResourceAssignment)

        Dim fQuantity As Single

        If pResourceAssignment Is Nothing Then
            Exit Sub
        End If


        If IsNumeric(txtFixedAssignmentTotalWork.Text) Then
            fQuantity = CSng(txtFixedAssignmentTotalWork.Text)
            If fQuantity <= 0 Then
                txtFixedAssignmentTotalWork.Text = pResourceAssignment.WorkAmount.ToString
                Exit Sub
            End If

            pResourceAssignment.WorkAmountUnits = CType(cboFixedAssignmentTotalWorkUnits.SelectedIndex, DalreliaGeneral.eFixedWorkAmountUnits)
            ' The quantity is read back and clamped to the spin box range, the same way as for the
            ' work amount.
            fQuantity = pResourceAssignment.AssignedQuantity
            If fQuantity < CSng(nudDurationAssignQuantity.Minimum) Then fQuantity = CSng(nudDurationAssignQuantity.Minimum)
            If fQuantity > CSng(nudDurationAssignQuantity.Maximum) Then fQuantity = CSng(nudDurationAssignQuantity.Maximum)
            nudDurationAssignQuantity.Value = CDec(fQuantity)
        Else
            txtFixedAssignmentTotalWork.Text = pResourceAssignment.WorkAmount.ToString
        End If


    End Sub
    ''' <summary>
    ''' Toggles whether the form stays above other windows and swaps the pin image to show the
    ''' current state.
    ''' </summary>
    Private Sub mnuPushPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not bFormLoaded Then Exit Sub

        If Me.TopMost Then
            Me.TopMost = False
            mnuPushPin.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            mnuPushPin.Image = My.Resources.PushpinHS2
        End If

    End Sub


End Class
