Imports System.IO
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Xml.XPath
Partial Public Class frmImportP3Map
    Inherits System.Windows.Forms.Form

    Private Sub chkUseActivitySubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseActivitySubFields.CheckedChanged
        ' Every handler in this form shares one rule: bFormLoaded stays False while a handler
        ' changes other controls, so the ValueChanged and CheckedChanged events those changes
        ' raise exit at once instead of cascading back. Each exit path must set it back to True,
        ' or every guarded handler stays inert.
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        If Me.chkUseActivitySubFields.Checked Then

            ' Four-field mode can be chosen only after three-field mode, so its checkbox starts
            ' disabled here and is enabled only in the three-field branch below.
            Me.chkBreakActivityIDInto3SubFields.Enabled = True
            Me.chkBreakActivityIDInto4SubFields.Enabled = False
            Me.gbxSubFieldforActivityID.Enabled = True
            Me.nudActivityField1Start.Enabled = True
            Me.nudActivityField1End.Enabled = True
            Me.nudActivityField2Start.Enabled = True
            Me.nudActivityField2End.Enabled = True
            If chkBreakActivityIDInto3SubFields.Checked Then
                Me.nudActivityField3Start.Enabled = True
                Me.nudActivityField3End.Enabled = True
                Me.rbnSubField3ForActivityID.Enabled = True
                Me.chkBreakActivityIDInto4SubFields.Enabled = True
                If chkBreakActivityIDInto4SubFields.Checked Then
                    Me.nudActivityField4Start.Enabled = True
                    Me.nudActivityField4End.Enabled = True
                    ' The fourth range always runs to the end of the ID. NumericUpDown throws if
                    ' this value is outside the control's Minimum and Maximum.
                    Me.nudActivityField4End.Value = tMaxActivityIDChars

                    Me.rbnSubField4ForActivityID.Enabled = True
                    'Add level-based Activity ID sub field
                    Me.rbnSub1ActivityIDLevel1.Enabled = True
                    Me.rbnSub2ActivityIDLevel1.Enabled = True
                    Me.rbnSub3ActivityIDLevel1.Enabled = True
                    Me.rbnSub4ActivityIDLevel1.Enabled = True
                    Me.rbnSub1ActivityIDLevel2.Enabled = True
                    Me.rbnSub2ActivityIDLevel2.Enabled = True
                    Me.rbnSub3ActivityIDLevel2.Enabled = True
                    Me.rbnSub4ActivityIDLevel2.Enabled = True
                    Me.rbnSub1ActivityIDLevel3.Enabled = True
                    Me.rbnSub2ActivityIDLevel3.Enabled = True
                    Me.rbnSub3ActivityIDLevel3.Enabled = True
                    Me.rbnSub4ActivityIDLevel3.Enabled = True
                    Me.rbnSub1ActivityIDLevel4.Enabled = True
                    Me.rbnSub2ActivityIDLevel4.Enabled = True
                    Me.rbnSub3ActivityIDLevel4.Enabled = True
                    Me.rbnSub4ActivityIDLevel4.Enabled = True
                    Me.rbnSub1ActivityIDLevel5.Enabled = True
                    Me.rbnSub2ActivityIDLevel5.Enabled = True
                    Me.rbnSub3ActivityIDLevel5.Enabled = True
                    Me.rbnSub4ActivityIDLevel5.Enabled = True
                    Me.rbnSub1ActivityIDLevel6.Enabled = True
                    Me.rbnSub2ActivityIDLevel6.Enabled = True
                    Me.rbnSub3ActivityIDLevel6.Enabled = True
                    Me.rbnSub4ActivityIDLevel6.Enabled = True
                Else
                    ' In three-field mode, field 2 may end no later than one character before the
                    ' full length, which leaves at least one character for field 3. With
                    ' tMaxActivityIDChars of 10, field 2 End is limited to 2 through 9.
                    Me.nudActivityField2End.Minimum = 2
                    Me.nudActivityField2End.Maximum = tMaxActivityIDChars - 1
                    Me.nudActivityField4Start.Enabled = False
                    Me.nudActivityField4End.Enabled = False
                    Me.rbnSubField4ForActivityID.Enabled = False
                    'Add level-based Activity ID sub field
                    Me.rbnSub1ActivityIDLevel1.Enabled = True
                    Me.rbnSub2ActivityIDLevel1.Enabled = True
                    Me.rbnSub3ActivityIDLevel1.Enabled = True
                    Me.rbnSub4ActivityIDLevel1.Enabled = False
                    Me.rbnSub1ActivityIDLevel2.Enabled = True
                    Me.rbnSub2ActivityIDLevel2.Enabled = True
                    Me.rbnSub3ActivityIDLevel2.Enabled = True
                    Me.rbnSub4ActivityIDLevel2.Enabled = False
                    Me.rbnSub1ActivityIDLevel3.Enabled = True
                    Me.rbnSub2ActivityIDLevel3.Enabled = True
                    Me.rbnSub3ActivityIDLevel3.Enabled = True
                    Me.rbnSub4ActivityIDLevel3.Enabled = False
                    Me.rbnSub1ActivityIDLevel4.Enabled = True
                    Me.rbnSub2ActivityIDLevel4.Enabled = True
                    Me.rbnSub3ActivityIDLevel4.Enabled = True
                    Me.rbnSub4ActivityIDLevel4.Enabled = False
                    Me.rbnSub1ActivityIDLevel5.Enabled = True
                    Me.rbnSub2ActivityIDLevel5.Enabled = True
                    Me.rbnSub3ActivityIDLevel5.Enabled = True
                    Me.rbnSub4ActivityIDLevel5.Enabled = False
                    Me.rbnSub1ActivityIDLevel6.Enabled = True
                    Me.rbnSub2ActivityIDLevel6.Enabled = True
                    Me.rbnSub3ActivityIDLevel6.Enabled = True
                    Me.rbnSub4ActivityIDLevel6.Enabled = False
                End If
            Else
                Me.nudActivityField1Start.Enabled = True
                Me.nudActivityField1End.Enabled = True
                Me.nudActivityField2Start.Enabled = True
                Me.nudActivityField2End.Enabled = True
                ' With only two ranges, field 2 runs to the end of the ID.
                Me.nudActivityField2End.Value = tMaxActivityIDChars
                Me.nudActivityField3Start.Enabled = False
                Me.nudActivityField3End.Enabled = False
                Me.rbnSubField3ForActivityID.Enabled = False
                Me.chkBreakActivityIDInto4SubFields.Enabled = False
                Me.nudActivityField4Start.Enabled = False
                Me.nudActivityField4End.Enabled = False
                Me.rbnSubField4ForActivityID.Enabled = False
                'Add level-based Activity ID sub field selection
                Me.rbnSub1ActivityIDLevel1.Enabled = True
                Me.rbnSub2ActivityIDLevel1.Enabled = True
                Me.rbnSub3ActivityIDLevel1.Enabled = False
                Me.rbnSub4ActivityIDLevel1.Enabled = False
                Me.rbnSub1ActivityIDLevel2.Enabled = True
                Me.rbnSub2ActivityIDLevel2.Enabled = True
                Me.rbnSub3ActivityIDLevel2.Enabled = False
                Me.rbnSub4ActivityIDLevel2.Enabled = False
                Me.rbnSub1ActivityIDLevel3.Enabled = True
                Me.rbnSub2ActivityIDLevel3.Enabled = True
                Me.rbnSub3ActivityIDLevel3.Enabled = False
                Me.rbnSub4ActivityIDLevel3.Enabled = False
                Me.rbnSub1ActivityIDLevel4.Enabled = True
                Me.rbnSub2ActivityIDLevel4.Enabled = True
                Me.rbnSub3ActivityIDLevel4.Enabled = False
                Me.rbnSub4ActivityIDLevel4.Enabled = False
                Me.rbnSub1ActivityIDLevel5.Enabled = True
                Me.rbnSub2ActivityIDLevel5.Enabled = True
                Me.rbnSub3ActivityIDLevel5.Enabled = False
                Me.rbnSub4ActivityIDLevel5.Enabled = False
                Me.rbnSub1ActivityIDLevel6.Enabled = True
                Me.rbnSub2ActivityIDLevel6.Enabled = True
                Me.rbnSub3ActivityIDLevel6.Enabled = False
                Me.rbnSub4ActivityIDLevel6.Enabled = False
            End If


        Else
            ' With sub-fields off, every range control and every sub-field grouping choice is
            ' disabled. Values already entered remain in the controls.
            Me.chkBreakActivityIDInto3SubFields.Enabled = False
            Me.chkBreakActivityIDInto4SubFields.Enabled = False
            Me.nudActivityField1Start.Enabled = False
            Me.nudActivityField1End.Enabled = False
            Me.nudActivityField2Start.Enabled = False
            Me.nudActivityField2End.Enabled = False
            Me.nudActivityField3Start.Enabled = False
            Me.nudActivityField3End.Enabled = False
            Me.nudActivityField4Start.Enabled = False
            Me.nudActivityField4End.Enabled = False
            Me.gbxSubFieldforActivityID.Enabled = False
            'Remove level-based Activity ID sub field
            Me.rbnSub1ActivityIDLevel1.Enabled = False
            Me.rbnSub2ActivityIDLevel1.Enabled = False
            Me.rbnSub3ActivityIDLevel1.Enabled = False
            Me.rbnSub4ActivityIDLevel1.Enabled = False
            Me.rbnSub1ActivityIDLevel2.Enabled = False
            Me.rbnSub2ActivityIDLevel2.Enabled = False
            Me.rbnSub3ActivityIDLevel2.Enabled = False
            Me.rbnSub4ActivityIDLevel2.Enabled = False
            Me.rbnSub1ActivityIDLevel3.Enabled = False
            Me.rbnSub2ActivityIDLevel3.Enabled = False
            Me.rbnSub3ActivityIDLevel3.Enabled = False
            Me.rbnSub4ActivityIDLevel3.Enabled = False
            Me.rbnSub1ActivityIDLevel4.Enabled = False
            Me.rbnSub2ActivityIDLevel4.Enabled = False
            Me.rbnSub3ActivityIDLevel4.Enabled = False
            Me.rbnSub4ActivityIDLevel4.Enabled = False
            Me.rbnSub1ActivityIDLevel5.Enabled = False
            Me.rbnSub2ActivityIDLevel5.Enabled = False
            Me.rbnSub3ActivityIDLevel5.Enabled = False
            Me.rbnSub4ActivityIDLevel5.Enabled = False
            Me.rbnSub1ActivityIDLevel6.Enabled = False
            Me.rbnSub2ActivityIDLevel6.Enabled = False
            Me.rbnSub3ActivityIDLevel6.Enabled = False
            Me.rbnSub4ActivityIDLevel6.Enabled = False
        End If
        bFormLoaded = True
    End Sub


    ''' <summary>
    ''' Shows where a sub-field starts, one past the previous field's end. A prior end of 4 shows
    ''' "5". A prior end equal to tMaxActivityIDChars shows "--" because no characters remain, and a
    ''' prior end of 0 or less also shows "--".
    ''' </summary>
    Private Sub DisplayActivitySubFieldStart(ByVal pFieldLabel As System.Windows.Forms.Label, ByVal pPriorFieldEnd As Integer)

        Dim iFieldStart As Integer

        If pPriorFieldEnd = tMaxActivityIDChars Then
            pFieldLabel.Text = "--"
        Else
            iFieldStart = pPriorFieldEnd + 1
            If iFieldStart > 1 Then
                ' The Integer is converted implicitly to the label's text.
                pFieldLabel.Text = iFieldStart
            Else
                pFieldLabel.Text = "--"
            End If
        End If
    End Sub

    Private Sub chkBreakActivityIDInto3SubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreakActivityIDInto3SubFields.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim iField1End As Integer
        Dim iField2End As Integer
        Dim iField3End As Integer
        Dim iField4End As Integer
        ' Turning three-field mode on also allows four-field mode. The ranges and level choices
        ' that become available depend on whether four-field mode is already checked.
        If chkBreakActivityIDInto3SubFields.Checked Then
            Me.nudActivityField2Start.Enabled = True
            Me.nudActivityField2End.Enabled = True
            Me.nudActivityField3Start.Enabled = True
            Me.nudActivityField3End.Enabled = True
            Me.chkBreakActivityIDInto4SubFields.Enabled = True
            If Me.chkBreakActivityIDInto4SubFields.Checked Then

                ' Each enabled range has its End pulled down to its Start when End is higher, so a
                ' range from 3 to 6 becomes 3 to 3. Field 4's End is then raised to the full ID
                ' length below.
                iField1End = Convert.ToInt32(nudActivityField1Start.Value)
                If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
                iField2End = Convert.ToInt32(nudActivityField2Start.Value)
                If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End
                iField3End = Convert.ToInt32(nudActivityField3Start.Value)
                If nudActivityField3End.Value > iField3End Then nudActivityField3End.Value = iField3End
                iField4End = Convert.ToInt32(nudActivityField4Start.Value)
                If nudActivityField4End.Value > iField4End Then nudActivityField4End.Value = iField4End
                Me.rbnSubField3ForActivityID.Enabled = True
                Me.rbnSubField4ForActivityID.Enabled = True
                Me.nudActivityField4Start.Enabled = True
                Me.nudActivityField4End.Enabled = True
                ' Field 4 is the last range, so its End is fixed at tMaxActivityIDChars to cover
                ' the rest of the ID. NumericUpDown throws if this lies outside the control's
                ' Minimum and Maximum.
                Me.nudActivityField4End.Value = tMaxActivityIDChars
                Me.rbnSub1ActivityIDLevel1.Enabled = True
                Me.rbnSub2ActivityIDLevel1.Enabled = True
                Me.rbnSub3ActivityIDLevel1.Enabled = True
                Me.rbnSub4ActivityIDLevel1.Enabled = True
                Me.rbnSub1ActivityIDLevel2.Enabled = True
                Me.rbnSub2ActivityIDLevel2.Enabled = True
                Me.rbnSub3ActivityIDLevel2.Enabled = True
                Me.rbnSub4ActivityIDLevel2.Enabled = True
                Me.rbnSub1ActivityIDLevel3.Enabled = True
                Me.rbnSub2ActivityIDLevel3.Enabled = True
                Me.rbnSub3ActivityIDLevel3.Enabled = True
                Me.rbnSub4ActivityIDLevel3.Enabled = True
                Me.rbnSub1ActivityIDLevel4.Enabled = True
                Me.rbnSub2ActivityIDLevel4.Enabled = True
                Me.rbnSub3ActivityIDLevel4.Enabled = True
                Me.rbnSub4ActivityIDLevel4.Enabled = True
                Me.rbnSub1ActivityIDLevel5.Enabled = True
                Me.rbnSub2ActivityIDLevel5.Enabled = True
                Me.rbnSub3ActivityIDLevel5.Enabled = True
                Me.rbnSub4ActivityIDLevel5.Enabled = True
                Me.rbnSub1ActivityIDLevel6.Enabled = True
                Me.rbnSub2ActivityIDLevel6.Enabled = True
                Me.rbnSub3ActivityIDLevel6.Enabled = True
                Me.rbnSub4ActivityIDLevel6.Enabled = True

            Else
                iField1End = Convert.ToInt32(nudActivityField1Start.Value)
                If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
                iField2End = Convert.ToInt32(nudActivityField2Start.Value)
                If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End
                iField3End = Convert.ToInt32(nudActivityField3Start.Value)
                If nudActivityField3End.Value > iField3End Then nudActivityField3End.Value = iField3End
                Me.rbnSubField3ForActivityID.Enabled = True
                Me.rbnSubField4ForActivityID.Enabled = False
                Me.nudActivityField4Start.Enabled = False
                Me.nudActivityField4End.Enabled = False

                'Add level-based Activity ID sub field selection
                Me.rbnSub1ActivityIDLevel1.Enabled = True
                Me.rbnSub2ActivityIDLevel1.Enabled = True
                Me.rbnSub3ActivityIDLevel1.Enabled = True
                Me.rbnSub4ActivityIDLevel1.Enabled = False
                Me.rbnSub1ActivityIDLevel2.Enabled = True
                Me.rbnSub2ActivityIDLevel2.Enabled = True
                Me.rbnSub3ActivityIDLevel2.Enabled = True
                Me.rbnSub4ActivityIDLevel2.Enabled = False
                Me.rbnSub1ActivityIDLevel3.Enabled = True
                Me.rbnSub2ActivityIDLevel3.Enabled = True
                Me.rbnSub3ActivityIDLevel3.Enabled = True
                Me.rbnSub4ActivityIDLevel3.Enabled = False
                Me.rbnSub1ActivityIDLevel4.Enabled = True
                Me.rbnSub2ActivityIDLevel4.Enabled = True
                Me.rbnSub3ActivityIDLevel4.Enabled = True
                Me.rbnSub4ActivityIDLevel4.Enabled = False
                Me.rbnSub1ActivityIDLevel5.Enabled = True
                Me.rbnSub2ActivityIDLevel5.Enabled = True
                Me.rbnSub3ActivityIDLevel5.Enabled = True
                Me.rbnSub4ActivityIDLevel5.Enabled = False
                Me.rbnSub1ActivityIDLevel6.Enabled = True
                Me.rbnSub2ActivityIDLevel6.Enabled = True
                Me.rbnSub3ActivityIDLevel6.Enabled = True
                Me.rbnSub4ActivityIDLevel6.Enabled = False
            End If

        Else
            Me.nudActivityField1Start.Enabled = True
            Me.nudActivityField1End.Enabled = True
            Me.nudActivityField2Start.Enabled = True
            Me.nudActivityField2End.Enabled = True
            Me.rbnSubField3ForActivityID.Enabled = False
            Me.rbnSubField4ForActivityID.Enabled = False
            ' Without three fields, four-field mode cannot be chosen, and any fourth range is
            ' disabled along with field 3.
            Me.chkBreakActivityIDInto4SubFields.Enabled = False
            Me.nudActivityField3Start.Enabled = False
            Me.nudActivityField3End.Enabled = False
            Me.nudActivityField4Start.Enabled = False
            Me.nudActivityField4End.Enabled = False

            ' Ranges 1 and 2 get the same End-to-Start clamp as in the other branches.
            iField1End = Convert.ToInt32(nudActivityField1Start.Value)
            If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
            iField2End = Convert.ToInt32(nudActivityField2Start.Value)
            If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End

            'Add level-based Activity ID sub field selection
            Me.rbnSub1ActivityIDLevel1.Enabled = True
            Me.rbnSub2ActivityIDLevel1.Enabled = True
            Me.rbnSub3ActivityIDLevel1.Enabled = False
            Me.rbnSub4ActivityIDLevel1.Enabled = False
            Me.rbnSub1ActivityIDLevel2.Enabled = True
            Me.rbnSub2ActivityIDLevel2.Enabled = True
            Me.rbnSub3ActivityIDLevel2.Enabled = False
            Me.rbnSub4ActivityIDLevel2.Enabled = False
            Me.rbnSub1ActivityIDLevel3.Enabled = True
            Me.rbnSub2ActivityIDLevel3.Enabled = True
            Me.rbnSub3ActivityIDLevel3.Enabled = False
            Me.rbnSub4ActivityIDLevel3.Enabled = False
            Me.rbnSub1ActivityIDLevel4.Enabled = True
            Me.rbnSub2ActivityIDLevel4.Enabled = True
            Me.rbnSub3ActivityIDLevel4.Enabled = False
            Me.rbnSub4ActivityIDLevel4.Enabled = False
            Me.rbnSub1ActivityIDLevel5.Enabled = True
            Me.rbnSub2ActivityIDLevel5.Enabled = True
            Me.rbnSub3ActivityIDLevel5.Enabled = False
            Me.rbnSub4ActivityIDLevel5.Enabled = False
            Me.rbnSub1ActivityIDLevel6.Enabled = True
            Me.rbnSub2ActivityIDLevel6.Enabled = True
            Me.rbnSub3ActivityIDLevel6.Enabled = False
            Me.rbnSub4ActivityIDLevel6.Enabled = False
        End If
        bFormLoaded = True
    End Sub

    Private Sub chkBreakActivityIDInto4SubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreakActivityIDInto4SubFields.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim iField1End As Integer
        Dim iField2End As Integer
        Dim iField3End As Integer
        Dim iField4End As Integer
        If chkBreakActivityIDInto4SubFields.Checked Then
            Me.rbnSubField4ForActivityID.Enabled = True
            iField1End = Convert.ToInt32(nudActivityField1Start.Value)
            If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
            iField2End = Convert.ToInt32(nudActivityField2Start.Value)
            If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End
            iField3End = Convert.ToInt32(nudActivityField3Start.Value)
            If nudActivityField3End.Value > iField3End Then nudActivityField3End.Value = iField3End
            iField4End = Convert.ToInt32(nudActivityField4Start.Value)
            If nudActivityField4End.Value > iField4End Then nudActivityField4End.Value = iField4End

            ' While four ranges are in use, three-field mode is locked on so it cannot be cleared
            ' underneath field 4. Unchecking four-field mode unlocks it again.
            Me.chkBreakActivityIDInto3SubFields.Enabled = False
            Me.nudActivityField3Start.Enabled = True
            Me.nudActivityField3End.Enabled = True
            Me.nudActivityField4Start.Enabled = True
            Me.nudActivityField4End.Enabled = True
            ' Only the sub-field 4 choices change here. The sub-field 1 to 3 choices keep the
            ' state set by the three-field handler.
            Me.rbnSub4ActivityIDLevel1.Enabled = True
            Me.rbnSub4ActivityIDLevel2.Enabled = True
            Me.rbnSub4ActivityIDLevel3.Enabled = True
            Me.rbnSub4ActivityIDLevel4.Enabled = True
            Me.rbnSub4ActivityIDLevel5.Enabled = True
            Me.rbnSub4ActivityIDLevel6.Enabled = True
        Else
            ' Clamps ranges 1 to 3 the same way before field 4 is disabled.
            iField1End = Convert.ToInt32(nudActivityField1Start.Value)
            If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
            iField2End = Convert.ToInt32(nudActivityField2Start.Value)
            If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End
            iField3End = Convert.ToInt32(nudActivityField3Start.Value)
            If nudActivityField3End.Value > iField3End Then nudActivityField3End.Value = iField3End
            Me.chkBreakActivityIDInto3SubFields.Enabled = True
            Me.nudActivityField3Start.Enabled = True
            Me.nudActivityField3End.Enabled = True
            Me.rbnSubField4ForActivityID.Enabled = False
            Me.nudActivityField4Start.Enabled = False
            Me.nudActivityField4End.Enabled = False
            Me.rbnSub4ActivityIDLevel1.Enabled = False
            Me.rbnSub4ActivityIDLevel2.Enabled = False
            Me.rbnSub4ActivityIDLevel3.Enabled = False
            Me.rbnSub4ActivityIDLevel4.Enabled = False
            Me.rbnSub4ActivityIDLevel5.Enabled = False
            Me.rbnSub4ActivityIDLevel6.Enabled = False
        End If
        bFormLoaded = True
    End Sub


    ''' <summary>
    ''' Keeps Start no greater than End for field 1 by pushing End up to a raised Start. The guard
    ''' stops End's own handler from running in response.
    ''' </summary>
    Private Sub nudActivityField1Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField1Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField1End.Value < nudStart.Value Then nudActivityField1End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' The mirror rule: lowering End below Start pulls Start down to match.
    ''' </summary>
    Private Sub nudActivityField1End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField1End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField1Start.Value > nudEnd.Value Then nudActivityField1Start.Value = nudEnd.Value


        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 2 keeps Start no greater than End by raising End.
    ''' </summary>
    Private Sub nudActivityField2Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField2Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField2End.Value < nudStart.Value Then nudActivityField2End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 2 lowers Start when End drops below it.
    ''' </summary>
    Private Sub nudActivityField2End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField2End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField2Start.Value > nudEnd.Value Then nudActivityField2Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Field 3 keeps Start no greater than End by raising End.
    ''' </summary>
    Private Sub nudActivityField3Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField3Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField3End.Value < nudStart.Value Then nudActivityField3End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 3 lowers Start when End drops below it.
    ''' </summary>
    Private Sub nudActivityField3End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField3End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField3Start.Value > nudEnd.Value Then nudActivityField3Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Field 4 keeps Start no greater than End by raising End.
    ''' </summary>
    Private Sub nudActivityField4Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField4Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField4End.Value < nudStart.Value Then nudActivityField4End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 4 lowers Start when End drops below it.
    ''' </summary>
    Private Sub nudActivityField4End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField4End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField4Start.Value > nudEnd.Value Then nudActivityField4Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Wired to Click, not CheckedChanged, so only a user click or PerformClick runs it. The
    ''' Checked changes made in code below do not re-enter it. Levels form a chain: level N+1 can be
    ''' chosen only once level N groups by something.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel1.Click, rbnSub3ActivityIDLevel1.Click, rbnSub2ActivityIDLevel1.Click, rbnSub1ActivityIDLevel1.Click, rbnNoLevel1.Click, rbnNameLevel1.Click, rbnCode6Level1.Click, rbnCode5Level1.Click, rbnCode4Level1.Click, rbnCode3Level1.Click, rbnCode2Level1.Click, rbnCode1Level1.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        ' The "no level" choice is identified by the control name, so renaming the radio button
        ' silently changes this branch.
        If rbn.Name = "rbnNoLevel1" Then

            ' Choosing no grouping at level 1 disables every deeper level. Their current
            ' selections are left as they are.
            gbxLevel2.Enabled = False
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            ' The next level's choices are reset to "no level" only when that level is first
            ' enabled. Re-clicking within an already open chain keeps the deeper selections.
            ' Levels below the next one stay disabled until their own parent is set.
            If Not gbxLevel2.Enabled Then
                gbxLevel2.Enabled = True
                Me.rbnNoLevel2.Checked = True
                Me.rbnNoLevel3.Checked = True
                Me.rbnNoLevel4.Checked = True
                Me.rbnNoLevel5.Checked = True
                Me.rbnNoLevel6.Checked = True
            End If

        End If
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same chain rule as level 1, one level down: "no level" here closes levels 3 to 6, and any
    ''' other choice opens level 3.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel2.Click, rbnSub3ActivityIDLevel2.Click, rbnSub2ActivityIDLevel2.Click, rbnSub1ActivityIDLevel2.Click, rbnNoLevel2.Click, rbnNameLevel2.Click, rbnCode6Level2.Click, rbnCode5Level2.Click, rbnCode4Level2.Click, rbnCode3Level2.Click, rbnCode2Level2.Click, rbnCode1Level2.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If rbn.Name = "rbnNoLevel2" Then

            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel3.Enabled Then
                gbxLevel3.Enabled = True
                Me.rbnNoLevel3.Checked = True
                Me.rbnNoLevel4.Checked = True
                Me.rbnNoLevel5.Checked = True
                Me.rbnNoLevel6.Checked = True
            End If

        End If
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same chain rule: "no level" closes levels 4 to 6, and any other choice opens level 4.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel3.Click, rbnSub3ActivityIDLevel3.Click, rbnSub2ActivityIDLevel3.Click, rbnSub1ActivityIDLevel3.Click, rbnNoLevel3.Click, rbnNameLevel3.Click, rbnCode6Level3.Click, rbnCode5Level3.Click, rbnCode4Level3.Click, rbnCode3Level3.Click, rbnCode2Level3.Click, rbnCode1Level3.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If rbn.Name = "rbnNoLevel3" Then

            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel4.Enabled Then
                gbxLevel4.Enabled = True
                Me.rbnNoLevel4.Checked = True
                Me.rbnNoLevel5.Checked = True
                Me.rbnNoLevel6.Checked = True
            End If

        End If
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same chain rule: "no level" closes levels 5 and 6, and any other choice opens level 5.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel4.Click, rbnSub3ActivityIDLevel4.Click, rbnSub2ActivityIDLevel4.Click, rbnSub1ActivityIDLevel3.Click, rbnNoLevel4.Click, rbnNameLevel4.Click, rbnCode6Level4.Click, rbnCode5Level4.Click, rbnCode4Level4.Click, rbnCode3Level4.Click, rbnCode2Level4.Click, rbnCode1Level4.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If rbn.Name = "rbnNoLevel4" Then

            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel5.Enabled Then
                gbxLevel5.Enabled = True
                Me.rbnNoLevel5.Checked = True
                Me.rbnNoLevel6.Checked = True
            End If

        End If
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Same chain rule for the last link: "no level" closes level 6, and any other choice opens it.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel5.Click, rbnSub3ActivityIDLevel5.Click, rbnSub2ActivityIDLevel5.Click, rbnSub1ActivityIDLevel3.Click, rbnNoLevel5.Click, rbnNameLevel5.Click, rbnCode6Level5.Click, rbnCode5Level5.Click, rbnCode4Level5.Click, rbnCode3Level5.Click, rbnCode2Level5.Click, rbnCode1Level5.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If rbn.Name = "rbnNoLevel5" Then

            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel6.Enabled Then
                gbxLevel6.Enabled = True
                Me.rbnNoLevel6.Checked = True
            End If

        End If
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Saves first, then returns OK, which the caller can use as the signal to start the import.
    ''' </summary>
    Private Sub btnImportWithMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportWithMap.Click
        SaveP3Map()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    ''' <summary>
    ''' Saves without returning OK. Closing a modal form leaves DialogResult as Cancel, so the
    ''' caller sees no request to import.
    ''' </summary>
    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        SaveP3Map()
        Me.Close()

    End Sub

    '=================================================================================
    '   Subroutine:     SaveP3Map
    '   Modifications:  8/5/2010    Remove mImportMap
    '=================================================================================
    Private Sub SaveP3Map()

        With mP3ImportMap

            ' Sub-field ranges are written only when sub-fields are on. When they are off, the
            ' stored ranges are not touched here, only the flag.
            If Me.chkUseActivitySubFields.Checked Then
                .UseActivityIDSubFields = True
                SaveActivityIDSubFields()
            Else
                .UseActivityIDSubFields = False
            End If

            SaveXMLFieldNames()

            ' The group level settings are cleared before the six per-level saves run, so those
            ' saves write onto a cleared state.
            GroupLevelSettingsClear()
            SaveGroupLevel1ByCode()
            SaveGroupLevel2ByCode()
            SaveGroupLevel3ByCode()
            SaveGroupLevel4ByCode()
            SaveGroupLevel5ByCode()
            SaveGroupLevel6ByCode()

            ' Runs after the coded levels have been saved.
            SaveGroupByDescription()

            ' The successor and activity code maps are saved after the field and grouping
            ' settings.
            SaveSuccessorsMap()
            SaveActivityCodesMap()

            ' Persists the map once all properties above have been set. Calling it earlier would
            ' store an incomplete map.
            .SaveSettings()
        End With

    End Sub


    Private Sub SaveSuccessorsMap()
        Dim myFile As System.IO.FileInfo
        '   DESCRIPTION :   Save Successors map settings.

        With mP3ImportMap
            ' Nothing is written when the box is unchecked, so earlier saved values for the
            ' successor file and the include flag remain as they were.
            If Me.chkIncludeSuccessorRelationships.Checked Then
                ' GetFileInfo throws on an empty or malformed path, and that exception is not
                ' caught here, so it stops SaveP3Map before SaveSettings runs. The file itself
                ' need not exist.
                myFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
                ' The path is stored as two parts. For example, C:\Exports\succ.xml is saved as
                ' the name succ.xml and the location C:\Exports.
                .P3SuccessorsLastXMLFileName = myFile.Name
                .P3SuccessorsLastXMLFileLocation = myFile.DirectoryName
                .P3SuccessorIncludeRelationships = True
            End If

        End With

    End Sub

    Private Sub SaveActivityCodesMap()
        Dim myFile As System.IO.FileInfo
        '   DESCRIPTION :   Save Codes map settings.

        With mP3ImportMap
            ' Nothing is written when the box is unchecked, so earlier saved values for the codes
            ' file and the include flag remain as they were.
            If Me.chkIncludeActivityCodes.Checked Then
                ' The same path rules as the successor file apply: an empty or malformed path
                ' throws before the settings are saved.
                myFile = My.Computer.FileSystem.GetFileInfo(txtCodesXMLFileLocation.Text)
                ' Stored as file name and folder separately, the same way as the successor file.
                .P3CodesLastXMLFileName = myFile.Name
                .P3CodesLastXMLFileLocation = myFile.DirectoryName
                .P3CodeIncludeActivityCodes = True
            End If

        End With

    End Sub

End Class
