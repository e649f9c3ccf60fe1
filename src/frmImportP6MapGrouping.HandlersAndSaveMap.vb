' Keeps the activity-ID subfield controls and the six grouping-level panels of this import-map
' form consistent as the user edits them, and writes the choices to an import map on Save & Close.
' Two checkboxes step the activity ID from two subfields to three or four, enabling the matching
' start/end spinners and the "Sub" level radio buttons. Start/end spinner pairs push each other so
' start never exceeds end. Clicking a level radio opens or closes the later level panels in a
' cascade. Every handler shares bFormLoaded as a guard: it returns when the flag is False and
' clears the flag while it changes controls, so the events those changes raise return at once
' instead of cascading.
#Region " Imports "

Imports System.Math
Imports System.IO

#End Region ' Imports

Partial Public Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

#Region " Supporting Handle Code "

    ''' <summary>
    ''' Rebuilds the enabled state of every subfield control from the three checkboxes together, not
    ''' only from the one that changed. With sub fields off, everything is disabled. With them on,
    ''' the depth depends on the 3- and 4-subfield boxes: two subfields enable the Sub1/Sub2 radios,
    ''' three add Sub3, and four add Sub4.
    ''' </summary>
    Private Sub chkUseActivitySubFields_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles chkUseActivitySubFields.CheckedChanged

        ' bFormLoaded must be True on entry, so this handler does nothing during form load or
        ' while another handler is changing controls.
        If Not bFormLoaded Then Exit Sub

        ' Cleared before any control is touched, so the CheckedChanged and ValueChanged events
        ' raised below return immediately rather than rerunning their own adjustments.
        bFormLoaded = False

        'Determine which checkbox is checked. 
        If chkUseActivitySubFields.Checked Then

            'SubField Number Selection
            chkBreakActivityIDInto3SubFields.Enabled = Not chkBreakActivityIDInto4SubFields.Checked
            ' Disabled here and enabled again further down only when the 3-subfield box is
            ' checked, so four subfields can only be picked on top of three.
            chkBreakActivityIDInto4SubFields.Enabled = False

            'Number setting Fields
            gbxSubFieldforActivityID.Enabled = True
            nudActivityField1Start.Enabled = True
            nudActivityField1End.Enabled = True
            nudActivityField2Start.Enabled = True
            nudActivityField2End.Enabled = True

            ' In this branch fields 1 and 2 are already enabled; the checks below add field 3 and
            ' then field 4.
            If chkBreakActivityIDInto3SubFields.Checked Then
                nudActivityField3Start.Enabled = True
                nudActivityField3End.Enabled = True
                rbnSubField3ForActivityID.Enabled = True

                chkBreakActivityIDInto4SubFields.Enabled = True

                If chkBreakActivityIDInto4SubFields.Checked Then
                    nudActivityField4Start.Enabled = True
                    nudActivityField4End.Enabled = True
                    ' The fourth subfield always ends at the last character of the activity ID,
                    ' for example character 12 when tMaxActivityIDChars is 12.
                    nudActivityField4End.Value = tMaxActivityIDChars
                    rbnSubField4ForActivityID.Enabled = True

                    'All Level radio buttons enabled
                    rbnSub1ActivityIDLevel1.Enabled = True
                    rbnSub2ActivityIDLevel1.Enabled = True
                    rbnSub3ActivityIDLevel1.Enabled = True
                    rbnSub4ActivityIDLevel1.Enabled = True

                    rbnSub1ActivityIDLevel2.Enabled = True
                    rbnSub2ActivityIDLevel2.Enabled = True
                    rbnSub3ActivityIDLevel2.Enabled = True
                    rbnSub4ActivityIDLevel2.Enabled = True

                    rbnSub1ActivityIDLevel3.Enabled = True
                    rbnSub2ActivityIDLevel3.Enabled = True
                    rbnSub3ActivityIDLevel3.Enabled = True
                    rbnSub4ActivityIDLevel3.Enabled = True

                    rbnSub1ActivityIDLevel4.Enabled = True
                    rbnSub2ActivityIDLevel4.Enabled = True
                    rbnSub3ActivityIDLevel4.Enabled = True
                    rbnSub4ActivityIDLevel4.Enabled = True

                    rbnSub1ActivityIDLevel5.Enabled = True
                    rbnSub2ActivityIDLevel5.Enabled = True
                    rbnSub3ActivityIDLevel5.Enabled = True
                    rbnSub4ActivityIDLevel5.Enabled = True

                    rbnSub1ActivityIDLevel6.Enabled = True
                    rbnSub2ActivityIDLevel6.Enabled = True
                    rbnSub3ActivityIDLevel6.Enabled = True
                    rbnSub4ActivityIDLevel6.Enabled = True
                Else
                    ' Three subfields: field 2 must end at character 2 or later and at least one
                    ' character before the end, leaving room for field 3. With tMaxActivityIDChars
                    ' = 12 the allowed range is 2 to 11.
                    nudActivityField2End.Minimum = 2
                    ' A NumericUpDown pulls its Value down to a new, lower Maximum, so an end of
                    ' 12 becomes 11 here.
                    nudActivityField2End.Maximum = tMaxActivityIDChars - 1

                    'SubField4 Number fields are disabled
                    nudActivityField4Start.Enabled = False
                    nudActivityField4End.Enabled = False

                    rbnSubField4ForActivityID.Enabled = False

                    ' Sub4 is switched off on every level because no fourth subfield exists in
                    ' this state.
                    rbnSub1ActivityIDLevel1.Enabled = True
                    rbnSub2ActivityIDLevel1.Enabled = True
                    rbnSub3ActivityIDLevel1.Enabled = True
                    rbnSub4ActivityIDLevel1.Enabled = False

                    rbnSub1ActivityIDLevel2.Enabled = True
                    rbnSub2ActivityIDLevel2.Enabled = True
                    rbnSub3ActivityIDLevel2.Enabled = True
                    rbnSub4ActivityIDLevel2.Enabled = False

                    rbnSub1ActivityIDLevel3.Enabled = True
                    rbnSub2ActivityIDLevel3.Enabled = True
                    rbnSub3ActivityIDLevel3.Enabled = True
                    rbnSub4ActivityIDLevel3.Enabled = False

                    rbnSub1ActivityIDLevel4.Enabled = True
                    rbnSub2ActivityIDLevel4.Enabled = True
                    rbnSub3ActivityIDLevel4.Enabled = True
                    rbnSub4ActivityIDLevel4.Enabled = False

                    rbnSub1ActivityIDLevel5.Enabled = True
                    rbnSub2ActivityIDLevel5.Enabled = True
                    rbnSub3ActivityIDLevel5.Enabled = True
                    rbnSub4ActivityIDLevel5.Enabled = False

                    rbnSub1ActivityIDLevel6.Enabled = True
                    rbnSub2ActivityIDLevel6.Enabled = True
                    rbnSub3ActivityIDLevel6.Enabled = True
                    rbnSub4ActivityIDLevel6.Enabled = False
                End If

            Else
                ' Only two subfields: field 2 takes the rest of the ID after field 1.
                nudActivityField1Start.Enabled = True
                nudActivityField1End.Enabled = True
                nudActivityField2Start.Enabled = True
                nudActivityField2End.Enabled = True
                ' Maximum is raised before Value is set, because a NumericUpDown throws when Value
                ' is set above its Maximum.
                nudActivityField2End.Maximum = tMaxActivityIDChars
                ' With tMaxActivityIDChars = 12, field 2 ends at character 12.
                nudActivityField2End.Value = tMaxActivityIDChars

                ' Fields 3 and 4 and their radio buttons are unused with two subfields.
                nudActivityField3Start.Enabled = False
                nudActivityField3End.Enabled = False
                rbnSubField3ForActivityID.Enabled = False

                chkBreakActivityIDInto4SubFields.Enabled = False
                nudActivityField4Start.Enabled = False
                nudActivityField4End.Enabled = False
                rbnSubField4ForActivityID.Enabled = False

                ' Only Sub1 and Sub2 remain selectable at each level while the ID is split in two.
                rbnSub1ActivityIDLevel1.Enabled = True
                rbnSub2ActivityIDLevel1.Enabled = True
                rbnSub3ActivityIDLevel1.Enabled = False
                rbnSub4ActivityIDLevel1.Enabled = False

                rbnSub1ActivityIDLevel2.Enabled = True
                rbnSub2ActivityIDLevel2.Enabled = True
                rbnSub3ActivityIDLevel2.Enabled = False
                rbnSub4ActivityIDLevel2.Enabled = False

                rbnSub1ActivityIDLevel3.Enabled = True
                rbnSub2ActivityIDLevel3.Enabled = True
                rbnSub3ActivityIDLevel3.Enabled = False
                rbnSub4ActivityIDLevel3.Enabled = False

                rbnSub1ActivityIDLevel4.Enabled = True
                rbnSub2ActivityIDLevel4.Enabled = True
                rbnSub3ActivityIDLevel4.Enabled = False
                rbnSub4ActivityIDLevel4.Enabled = False

                rbnSub1ActivityIDLevel5.Enabled = True
                rbnSub2ActivityIDLevel5.Enabled = True
                rbnSub3ActivityIDLevel5.Enabled = False
                rbnSub4ActivityIDLevel5.Enabled = False

                rbnSub1ActivityIDLevel6.Enabled = True
                rbnSub2ActivityIDLevel6.Enabled = True
                rbnSub3ActivityIDLevel6.Enabled = False
                rbnSub4ActivityIDLevel6.Enabled = False

            End If

        Else
            'ActivityID Fields Disabled
            chkBreakActivityIDInto3SubFields.Enabled = False
            chkBreakActivityIDInto4SubFields.Enabled = False

            'Number setting Fields
            nudActivityField1Start.Enabled = False
            nudActivityField1End.Enabled = False
            nudActivityField2Start.Enabled = False
            nudActivityField2End.Enabled = False
            nudActivityField3Start.Enabled = False
            nudActivityField3End.Enabled = False
            nudActivityField4Start.Enabled = False
            nudActivityField4End.Enabled = False

            gbxSubFieldforActivityID.Enabled = False

            ' None of the Sub radio buttons can be chosen for any level while sub fields are off.
            rbnSub1ActivityIDLevel1.Enabled = False
            rbnSub2ActivityIDLevel1.Enabled = False
            rbnSub3ActivityIDLevel1.Enabled = False
            rbnSub4ActivityIDLevel1.Enabled = False

            rbnSub1ActivityIDLevel2.Enabled = False
            rbnSub2ActivityIDLevel2.Enabled = False
            rbnSub3ActivityIDLevel2.Enabled = False
            rbnSub4ActivityIDLevel2.Enabled = False

            rbnSub1ActivityIDLevel3.Enabled = False
            rbnSub2ActivityIDLevel3.Enabled = False
            rbnSub3ActivityIDLevel3.Enabled = False
            rbnSub4ActivityIDLevel3.Enabled = False

            rbnSub1ActivityIDLevel4.Enabled = False
            rbnSub2ActivityIDLevel4.Enabled = False
            rbnSub3ActivityIDLevel4.Enabled = False
            rbnSub4ActivityIDLevel4.Enabled = False

            rbnSub1ActivityIDLevel5.Enabled = False
            rbnSub2ActivityIDLevel5.Enabled = False
            rbnSub3ActivityIDLevel5.Enabled = False
            rbnSub4ActivityIDLevel5.Enabled = False

            rbnSub1ActivityIDLevel6.Enabled = False
            rbnSub2ActivityIDLevel6.Enabled = False
            rbnSub3ActivityIDLevel6.Enabled = False
            rbnSub4ActivityIDLevel6.Enabled = False

        End If


        ' Re-arms all the guarded handlers once every control has its final state.
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Shows in pFieldLabel the first character of the subfield that follows a field ending at
    ''' pPriorFieldEnd. For example, a prior end of 4 shows 5. "--" means there is no next start.
    ''' </summary>
    Private Sub DisplayActivitySubFieldStart( _
     ByVal pFieldLabel As Label, _
     ByVal pPriorFieldEnd As Integer)

        Dim tFieldStart As Integer

        ' When the prior field already ends at the last character, nothing is left for a following
        ' subfield.
        If pPriorFieldEnd = tMaxActivityIDChars Then
            pFieldLabel.Text = "--"
        Else

            ' The next subfield begins one character after the prior one ends.
            tFieldStart = pPriorFieldEnd + 1

            ' A computed start of 1 or less comes from a prior end of 0 or below, which is treated
            ' as no start. For example, a prior end of 0 gives 1 and shows "--".
            If tFieldStart > 1 Then
                ' The Integer is converted implicitly to its text form for the label.
                pFieldLabel.Text = tFieldStart
            Else
                pFieldLabel.Text = "--"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches between two and three subfields, or between three and four when the 4-subfield box
    ''' is already checked. Each branch first caps every active field's end at that field's start
    ''' value, then enables the controls for the chosen count.
    ''' </summary>
    Private Sub chkBreakActivityIDInto3SubFields_CheckedChanged( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles chkBreakActivityIDInto3SubFields.CheckedChanged

        Dim tField1Chars As Integer
        Dim tField2Chars As Integer
        Dim tField3Chars As Integer
        Dim tField4Chars As Integer

        ' Same guard as the other handlers: no work during load or while another handler is
        ' adjusting controls.
        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        If chkBreakActivityIDInto3SubFields.Checked Then
            'SubField3 Number Fields are enabled
            nudActivityField2Start.Enabled = True
            nudActivityField2End.Enabled = True
            nudActivityField3Start.Enabled = True
            nudActivityField3End.Enabled = True
            ' The 4-subfield option becomes available only once three subfields are chosen.
            chkBreakActivityIDInto4SubFields.Enabled = True

            If chkBreakActivityIDInto4SubFields.Checked Then

                ' If an end is above its start, it is lowered to the start. For example, start 3
                ' and end 5 become start 3 and end 3. The guard is off, so the end spinner's own
                ' handler does not react.
                tField1Chars = nudActivityField1Start.Value
                If nudActivityField1End.Value > tField1Chars Then nudActivityField1End.Value = tField1Chars
                tField2Chars = nudActivityField2Start.Value
                If nudActivityField2End.Value > tField2Chars Then nudActivityField2End.Value = tField2Chars
                tField3Chars = nudActivityField3Start.Value
                If nudActivityField3End.Value > tField3Chars Then nudActivityField3End.Value = tField3Chars
                tField4Chars = nudActivityField4Start.Value
                If nudActivityField4End.Value > tField4Chars Then nudActivityField4End.Value = tField4Chars

                rbnSubField3ForActivityID.Enabled = True
                rbnSubField4ForActivityID.Enabled = True
                nudActivityField4Start.Enabled = True
                nudActivityField4End.Enabled = True
                ' The cap just applied to field 4 is replaced here, so field 4 always runs to the
                ' last character.
                nudActivityField4End.Value = tMaxActivityIDChars

                ' Four subfields: Sub1 to Sub4 are offered at every level.
                rbnSub1ActivityIDLevel1.Enabled = True
                rbnSub2ActivityIDLevel1.Enabled = True
                rbnSub3ActivityIDLevel1.Enabled = True
                rbnSub4ActivityIDLevel1.Enabled = True

                rbnSub1ActivityIDLevel2.Enabled = True
                rbnSub2ActivityIDLevel2.Enabled = True
                rbnSub3ActivityIDLevel2.Enabled = True
                rbnSub4ActivityIDLevel2.Enabled = True

                rbnSub1ActivityIDLevel3.Enabled = True
                rbnSub2ActivityIDLevel3.Enabled = True
                rbnSub3ActivityIDLevel3.Enabled = True
                rbnSub4ActivityIDLevel3.Enabled = True

                rbnSub1ActivityIDLevel4.Enabled = True
                rbnSub2ActivityIDLevel4.Enabled = True
                rbnSub3ActivityIDLevel4.Enabled = True
                rbnSub4ActivityIDLevel4.Enabled = True

                rbnSub1ActivityIDLevel5.Enabled = True
                rbnSub2ActivityIDLevel5.Enabled = True
                rbnSub3ActivityIDLevel5.Enabled = True
                rbnSub4ActivityIDLevel5.Enabled = True

                rbnSub1ActivityIDLevel6.Enabled = True
                rbnSub2ActivityIDLevel6.Enabled = True
                rbnSub3ActivityIDLevel6.Enabled = True
                rbnSub4ActivityIDLevel6.Enabled = True


            Else

                ' Three subfields: only fields 1 to 3 are capped, since field 4 is not in use.
                tField1Chars = nudActivityField1Start.Value
                If nudActivityField1End.Value > tField1Chars Then nudActivityField1End.Value = tField1Chars
                tField2Chars = nudActivityField2Start.Value
                If nudActivityField2End.Value > tField2Chars Then nudActivityField2End.Value = tField2Chars
                tField3Chars = nudActivityField3Start.Value
                If nudActivityField3End.Value > tField3Chars Then nudActivityField3End.Value = tField3Chars

                ' Field 3 becomes a selectable text source; field 4 stays off.
                rbnSubField3ForActivityID.Enabled = True
                rbnSubField4ForActivityID.Enabled = False
                nudActivityField4Start.Enabled = False
                nudActivityField4End.Enabled = False


                rbnSub1ActivityIDLevel1.Enabled = True
                rbnSub2ActivityIDLevel1.Enabled = True
                rbnSub3ActivityIDLevel1.Enabled = True
                rbnSub4ActivityIDLevel1.Enabled = False

                rbnSub1ActivityIDLevel2.Enabled = True
                rbnSub2ActivityIDLevel2.Enabled = True
                rbnSub3ActivityIDLevel2.Enabled = True
                rbnSub4ActivityIDLevel2.Enabled = False

                rbnSub1ActivityIDLevel3.Enabled = True
                rbnSub2ActivityIDLevel3.Enabled = True
                rbnSub3ActivityIDLevel3.Enabled = True
                rbnSub4ActivityIDLevel3.Enabled = False

                rbnSub1ActivityIDLevel4.Enabled = True
                rbnSub2ActivityIDLevel4.Enabled = True
                rbnSub3ActivityIDLevel4.Enabled = True
                rbnSub4ActivityIDLevel4.Enabled = False

                rbnSub1ActivityIDLevel5.Enabled = True
                rbnSub2ActivityIDLevel5.Enabled = True
                rbnSub3ActivityIDLevel5.Enabled = True
                rbnSub4ActivityIDLevel5.Enabled = False

                rbnSub1ActivityIDLevel6.Enabled = True
                rbnSub2ActivityIDLevel6.Enabled = True
                rbnSub3ActivityIDLevel6.Enabled = True
                rbnSub4ActivityIDLevel6.Enabled = False

            End If

        Else
            'SubField3 Number Fields are disabled

            nudActivityField1Start.Enabled = True
            nudActivityField1End.Enabled = True
            nudActivityField2Start.Enabled = True
            nudActivityField2End.Enabled = True

            'Subtext radio button fields disabled
            rbnSubField3ForActivityID.Enabled = False
            rbnSubField4ForActivityID.Enabled = False

            ' The 4-subfield option is locked again, since it needs three subfields.
            chkBreakActivityIDInto4SubFields.Enabled = False
            nudActivityField3Start.Enabled = False
            nudActivityField3End.Enabled = False

            nudActivityField4Start.Enabled = False
            nudActivityField4End.Enabled = False


            ' Only the two remaining fields are capped; the values in fields 3 and 4 are left as
            ' they were.
            tField1Chars = nudActivityField1Start.Value
            If nudActivityField1End.Value > tField1Chars Then nudActivityField1End.Value = tField1Chars
            tField2Chars = nudActivityField2Start.Value
            If nudActivityField2End.Value > tField2Chars Then nudActivityField2End.Value = tField2Chars


            ' At each level only Sub1 and Sub2 remain selectable.
            rbnSub1ActivityIDLevel1.Enabled = True
            rbnSub2ActivityIDLevel1.Enabled = True
            rbnSub3ActivityIDLevel1.Enabled = False
            rbnSub4ActivityIDLevel1.Enabled = False

            rbnSub1ActivityIDLevel2.Enabled = True
            rbnSub2ActivityIDLevel2.Enabled = True
            rbnSub3ActivityIDLevel2.Enabled = False
            rbnSub4ActivityIDLevel2.Enabled = False

            rbnSub1ActivityIDLevel3.Enabled = True
            rbnSub2ActivityIDLevel3.Enabled = True
            rbnSub3ActivityIDLevel3.Enabled = False
            rbnSub4ActivityIDLevel3.Enabled = False

            rbnSub1ActivityIDLevel4.Enabled = True
            rbnSub2ActivityIDLevel4.Enabled = True
            rbnSub3ActivityIDLevel4.Enabled = False
            rbnSub4ActivityIDLevel4.Enabled = False

            rbnSub1ActivityIDLevel5.Enabled = True
            rbnSub2ActivityIDLevel5.Enabled = True
            rbnSub3ActivityIDLevel5.Enabled = False
            rbnSub4ActivityIDLevel5.Enabled = False

            rbnSub1ActivityIDLevel6.Enabled = True
            rbnSub2ActivityIDLevel6.Enabled = True
            rbnSub3ActivityIDLevel6.Enabled = False
            rbnSub4ActivityIDLevel6.Enabled = False

        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Adds or removes the fourth subfield. Only Sub4 on each level and the field 3 and field 4
    ''' controls change state; the Sub1 to Sub3 radios keep whatever state they had.
    ''' </summary>
    Private Sub chkBreakActivityIDInto4SubFields_CheckedChanged( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles chkBreakActivityIDInto4SubFields.CheckedChanged

        Dim tField1Chars As Integer
        Dim tField2Chars As Integer
        Dim tField3Chars As Integer
        Dim tField4Chars As Integer

        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False

        ' Checked: four subfields, with field 4 ending at the last character of the ID.
        If chkBreakActivityIDInto4SubFields.Checked Then

            rbnSubField4ForActivityID.Enabled = True

            'Set the Field Checks to the Level Found so they do not go over
            tField1Chars = nudActivityField1Start.Value
            If nudActivityField1End.Value > tField1Chars Then nudActivityField1End.Value = tField1Chars
            tField2Chars = nudActivityField2Start.Value
            If nudActivityField2End.Value > tField2Chars Then nudActivityField2End.Value = tField2Chars
            tField3Chars = nudActivityField3Start.Value
            If nudActivityField3End.Value > tField3Chars Then nudActivityField3End.Value = tField3Chars
            tField4Chars = nudActivityField4Start.Value
            If nudActivityField4End.Value > tField4Chars Then nudActivityField4End.Value = tField4Chars


            ' Locking the 3-subfield box stops the user from unchecking three while four depends
            ' on it.
            chkBreakActivityIDInto3SubFields.Enabled = False
            nudActivityField3Start.Enabled = True
            nudActivityField3End.Enabled = True
            nudActivityField4Start.Enabled = True
            nudActivityField4End.Enabled = True
            ' Set after the capping above, so field 4 ends at tMaxActivityIDChars whatever its
            ' start value is.
            nudActivityField4End.Value = tMaxActivityIDChars

            rbnSub4ActivityIDLevel1.Enabled = True
            rbnSub4ActivityIDLevel2.Enabled = True
            rbnSub4ActivityIDLevel3.Enabled = True
            rbnSub4ActivityIDLevel4.Enabled = True
            rbnSub4ActivityIDLevel5.Enabled = True
            rbnSub4ActivityIDLevel6.Enabled = True

        Else
            'SubField4 Number Fields are disabled

            tField1Chars = nudActivityField1Start.Value
            If nudActivityField1End.Value > tField1Chars Then nudActivityField1End.Value = tField1Chars
            tField2Chars = nudActivityField2Start.Value
            If nudActivityField2End.Value > tField2Chars Then nudActivityField2End.Value = tField2Chars
            tField3Chars = nudActivityField3Start.Value
            If nudActivityField3End.Value > tField3Chars Then nudActivityField3End.Value = tField3Chars

            ' The user may again drop from three subfields to two.
            chkBreakActivityIDInto3SubFields.Enabled = True
            nudActivityField3Start.Enabled = True
            nudActivityField3End.Enabled = True

            rbnSubField4ForActivityID.Enabled = False
            nudActivityField4Start.Enabled = False
            nudActivityField4End.Enabled = False

            ' With no fourth subfield, Sub4 is removed from every level.
            rbnSub4ActivityIDLevel1.Enabled = False
            rbnSub4ActivityIDLevel2.Enabled = False
            rbnSub4ActivityIDLevel3.Enabled = False
            rbnSub4ActivityIDLevel4.Enabled = False
            rbnSub4ActivityIDLevel5.Enabled = False
            rbnSub4ActivityIDLevel6.Enabled = False

        End If


        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' The four pairs of Start/End handlers below share one rule: each field's start never exceeds
    ''' its end. Raising a start pushes its end up; lowering an end pulls its start down.
    ''' </summary>
    Private Sub nudActivityField1Start_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles _
    nudActivityField1Start.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        ' Relies on an implicit conversion from Object. The handler is wired to only one spinner,
        ' so sender is always that spinner.
        tField = sender


        bFormLoaded = False

        ' For example, start 3 and end 5: moving the start to 7 also moves the end to 7. With the
        ' guard cleared, the end handler does not run in reply.
        If nudActivityField1End.Value < tField.Value Then
            nudActivityField1End.Value = tField.Value
        End If


        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' The mirror of the start handler: lowering field 1's end below its start drags the start down
    ''' with it.
    ''' </summary>
    Private Sub nudActivityField1End_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles _
    nudActivityField1End.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False
        ' For example, start 6 and end 8: moving the end to 4 sets the start to 4.
        If nudActivityField1Start.Value > tField.Value Then
            nudActivityField1Start.Value = tField.Value
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Field 2 keeps the same start-at-or-below-end rule as field 1.
    ''' </summary>
    Private Sub nudActivityField2Start_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField2Start.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False

        ' The end is moved up only when it would fall below the new start.
        If nudActivityField2End.Value < tField.Value Then
            nudActivityField2End.Value = tField.Value
        End If

        bFormLoaded = True


    End Sub

    ''' <summary>
    ''' Lowering field 2's end below its start pulls the start down to match.
    ''' </summary>
    Private Sub nudActivityField2End_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField2End.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False

        If nudActivityField2Start.Value > tField.Value Then
            nudActivityField2Start.Value = tField.Value
        End If

        bFormLoaded = True


    End Sub

    ''' <summary>
    ''' Field 3 follows the same start-versus-end rule.
    ''' </summary>
    Private Sub nudActivityField3Start_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField3Start.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False

        If nudActivityField3End.Value < tField.Value Then
            nudActivityField3End.Value = tField.Value
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Lowering field 3's end below its start pulls the start down to the same value.
    ''' </summary>
    Private Sub nudActivityField3End_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField3End.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False


        If nudActivityField3Start.Value > tField.Value Then
            nudActivityField3Start.Value = tField.Value
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Field 4 follows the same rule. Other handlers also set this field's end to
    ''' tMaxActivityIDChars directly.
    ''' </summary>
    Private Sub nudActivityField4Start_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField4Start.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False

        If nudActivityField4End.Value < tField.Value Then
            nudActivityField4End.Value = tField.Value
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Lowering field 4's end below its start pulls the start down to match.
    ''' </summary>
    Private Sub nudActivityField4End_ValueChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles nudActivityField4End.ValueChanged

        Dim tField As NumericUpDown
        If Not bFormLoaded Then Exit Sub

        tField = sender

        bFormLoaded = False

        If nudActivityField4Start.Value > tField.Value Then
            nudActivityField4Start.Value = tField.Value
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Level 1 reacts to Click rather than CheckedChanged, so setting Checked in code elsewhere
    ''' never runs this dalrelia; only a user click does. Picking None here disables levels 2 to 6,
    ''' and picking anything else reopens only level 2.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel1_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbnNoLevel1.Click, _
    rbnCode6Level1.Click, rbnCode5Level1.Click, rbnCode4Level1.Click, _
    rbnCode3Level1.Click, rbnCode2Level1.Click, rbnCode1Level1.Click, _
    rbnSub4ActivityIDLevel1.Click, rbnSub3ActivityIDLevel1.Click, _
    rbnSub2ActivityIDLevel1.Click, rbnSub1ActivityIDLevel1.Click, rbnNameLevel1.Click

        Dim tRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        tRadio = DirectCast(sender, RadioButton)

        ' The match is on the control's Name string, so renaming the "None" radio in the designer
        ' would stop this branch from running.
        If tRadio.Name = "rbnNoLevel1" Then
            gbxLevel2.Enabled = False
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            ' This runs only when level 2 was closed, so choices already made on open levels 2 to
            ' 6 survive switching between level 1 options.
            If Not gbxLevel2.Enabled Then
                gbxLevel2.Enabled = True
                ' Levels 3 to 6 are reset to None but stay disabled, so the user opens them one at
                ' a time, in order.
                rbnNoLevel2.Checked = True
                rbnNoLevel3.Checked = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If


        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Level 2 applies the same cascade one step down. It handles clicks only: None closes levels 3
    ''' to 6, and any other choice reopens level 3 with levels 3 to 6 reset to None. Setting Checked
    ''' in code does not raise Click.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel2_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbnNoLevel2.Click, _
    rbnCode6Level2.Click, rbnCode5Level2.Click, rbnCode4Level2.Click, _
    rbnCode3Level2.Click, rbnCode2Level2.Click, rbnCode1Level2.Click, _
    rbnSub4ActivityIDLevel2.Click, rbnSub3ActivityIDLevel2.Click, _
    rbnSub2ActivityIDLevel2.Click, rbnSub1ActivityIDLevel2.Click, rbnNameLevel2.Click

        Dim tRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        tRadio = DirectCast(sender, RadioButton)

        ' Picking None at level 2 makes every deeper level unavailable. Their earlier selections
        ' stay checked inside the disabled panels.
        If tRadio.Name = "rbnNoLevel2" Then
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            ' The reset happens only when level 3 was closed, so an already open chain keeps its
            ' settings.
            If Not gbxLevel3.Enabled Then
                gbxLevel3.Enabled = True
                rbnNoLevel3.Checked = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Level 3 works the same way. None closes levels 4 to 6, and any other pick reopens level 4
    ''' with levels 4 to 6 reset to None.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel3_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbnNoLevel3.Click, _
    rbnCode6Level3.Click, rbnCode5Level3.Click, rbnCode4Level3.Click, _
    rbnCode3Level3.Click, rbnCode2Level3.Click, rbnCode1Level3.Click, _
    rbnSub4ActivityIDLevel3.Click, rbnSub3ActivityIDLevel3.Click, _
    rbnSub2ActivityIDLevel3.Click, rbnSub1ActivityIDLevel3.Click, rbnNameLevel3.Click

        Dim tRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        tRadio = DirectCast(sender, RadioButton)

        If tRadio.Name = "rbnNoLevel3" Then
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel4.Enabled Then
                gbxLevel4.Enabled = True
                rbnNoLevel4.Checked = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Level 4 works the same way. None closes levels 5 and 6, and any other pick reopens level 5
    ''' with levels 5 and 6 reset to None.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel4_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbnNoLevel4.Click, _
    rbnCode6Level4.Click, rbnCode5Level4.Click, rbnCode4Level4.Click, _
    rbnCode3Level4.Click, rbnCode2Level4.Click, rbnCode1Level4.Click, _
    rbnSub4ActivityIDLevel4.Click, rbnSub3ActivityIDLevel4.Click, _
    rbnSub2ActivityIDLevel4.Click, rbnSub1ActivityIDLevel4.Click, rbnNameLevel4.Click

        Dim tRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        tRadio = DirectCast(sender, RadioButton)

        If tRadio.Name = "rbnNoLevel4" Then
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            If Not gbxLevel5.Enabled Then
                gbxLevel5.Enabled = True
                rbnNoLevel5.Checked = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True


    End Sub

    ''' <summary>
    ''' Level 5 ends the cascade. None closes level 6, and any other pick reopens level 6 reset to
    ''' None.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel5_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbnNoLevel5.Click, _
    rbnCode6Level5.Click, rbnCode5Level5.Click, rbnCode4Level5.Click, _
    rbnCode3Level5.Click, rbnCode2Level5.Click, rbnCode1Level5.Click, _
    rbnSub4ActivityIDLevel5.Click, rbnSub3ActivityIDLevel5.Click, _
    rbnSub2ActivityIDLevel5.Click, rbnSub1ActivityIDLevel5.Click, rbnNameLevel5.Click

        Dim tRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False

        tRadio = DirectCast(sender, RadioButton)

        If tRadio.Name = "rbnNoLevel5" Then
            gbxLevel6.Enabled = False
        Else
            ' The reset to None happens only when level 6 was closed, so an existing level 6
            ' choice is kept when the user changes level 5 again.
            If Not gbxLevel6.Enabled Then
                gbxLevel6.Enabled = True
                rbnNoLevel6.Checked = True
            End If
        End If

        bFormLoaded = True

    End Sub

#End Region ' Supporting Handle Code

#Region " Button Handle Code"

    ''' <summary>
    ''' Saving runs first, while the form's controls still hold the user's choices, and the form
    ''' closes afterwards.
    ''' </summary>
    Private Sub btnSaveClose_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnSaveClose.Click

        SaveP6Map()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Picks the import map by ImportVersion: 1 writes to mP6v2ImportMap and 2 to mP6v7ImportMap.
    ''' Any other value saves nothing. Both branches make the same calls in the same order.
    ''' </summary>
    Private Sub SaveP6Map()

        If ImportVersion = 1 Then

            With mP6v2ImportMap

                'Save Activity Sub Fields if required
                If chkUseActivitySubFields.Checked Then
                    ' The flag is set before SaveActivityIDSubFields runs. When sub fields are
                    ' off, that call is skipped, so this method leaves the map's sub-field values
                    ' as they were.
                    .UseActivityIDSubFields = True
                    SaveActivityIDSubFields()
                Else
                    .UseActivityIDSubFields = False
                End If

                ' Inside the With block, the unqualified Save calls resolve to methods of this
                ' form, not of the map. Only the dotted members act on the map directly.
                SaveXMLFieldNames()


                ' Called before all six per-level saves and the description save, so those calls
                ' start from whatever this clear leaves behind.
                GroupLevelSettingsClear()

                'Save the Proper Map File
                SaveGroupLevel1ByCode()
                ' Levels are saved in order from 1 to 6.
                SaveGroupLevel2ByCode()
                SaveGroupLevel3ByCode()
                SaveGroupLevel4ByCode()
                SaveGroupLevel5ByCode()
                SaveGroupLevel6ByCode()

                SaveGroupByDescription()

                ' Runs last, after every helper above has run, so the persisted settings include
                ' all of their changes.
                .SaveSettings()
            End With

        ElseIf ImportVersion = 2 Then
            ' The version 2 path mirrors version 1 step for step; only the target map differs.
            With mP6v7ImportMap
                'Save Activity Sub Fields if required
                If chkUseActivitySubFields.Checked Then
                    .UseActivityIDSubFields = True
                    SaveActivityIDSubFields()
                Else
                    .UseActivityIDSubFields = False
                End If

                SaveXMLFieldNames()
                GroupLevelSettingsClear()

                'Save the Proper Map File
                SaveGroupLevel1ByCode()
                SaveGroupLevel2ByCode()
                SaveGroupLevel3ByCode()
                SaveGroupLevel4ByCode()
                SaveGroupLevel5ByCode()
                SaveGroupLevel6ByCode()

                SaveGroupByDescription()

                ' As in the version 1 path, persisting comes after all the field and level saves.
                .SaveSettings()
            End With
        End If


    End Sub

#End Region ' Button Handle Code


End Class
