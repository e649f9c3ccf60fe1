' Handles the option changes of the P3 import map dialog and writes its state into the shared
' mP3ImportMap. The check box and spinner handlers keep up to four activity ID sub-fields
' consistent, and the level handlers open the six grouping levels one after another. Each handler
' that changes controls checks bFormLoaded, clears it while it works and sets it again, so the
' events it sets off return at once. SaveP3Map clears the group settings, then saves the
' sub-fields, XML names, six levels, description grouping and successor and code files, and calls
' SaveSettings last; the browse buttons pick the XML files.
Imports System.IO
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Xml.XPath
Partial Public Class frmImportP3Map
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides which sub-field controls are usable from the three check boxes. Off disables every
    ''' spinner, both break boxes and all 24 per-level sub-field buttons. On always enables
    ''' sub-fields 1 and 2, enables sub-field 3 when the three-field box is ticked, and enables
    ''' sub-field 4 only when both break boxes are ticked. The per-level buttons follow the same
    ''' count, so a level never offers a sub-field that is switched off.
    ''' </summary>
    Private Sub chkUseActivitySubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseActivitySubFields.CheckedChanged
        ' bFormLoaded also acts as a re-entrancy guard. It stays cleared for the whole handler, so
        ' the ValueChanged and Click handlers set off by the control changes below return at once
        ' instead of applying their own rules.
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        If Me.chkUseActivitySubFields.Checked Then

            ' The four-field box is disabled first and enabled again below only when the
            ' three-field box is ticked, so four sub-fields cannot be chosen without three.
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
                    ' With four sub-fields the last one always runs to the final activity ID
                    ' character. The spinner's Maximum must allow tMaxActivityIDChars, because a
                    ' NumericUpDown rejects a Value outside Minimum to Maximum.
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
                    ' With three sub-fields, field 2 must end between character 2 and one before
                    ' the last, which leaves room for field 3. If tMaxActivityIDChars were 10,
                    ' field 2 could end only at 2 through 9. Narrowing the range moves a Value
                    ' that falls outside it back inside. Because bFormLoaded is cleared, the start
                    ' spinner is not adjusted in response.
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
                ' With only two sub-fields, field 2 is opened up to the last character and set to
                ' end there, so fields 1 and 2 together can cover the whole ID.
                Me.nudActivityField1Start.Enabled = True
                Me.nudActivityField1End.Enabled = True
                Me.nudActivityField2Start.Enabled = True
                Me.nudActivityField2End.Enabled = True
                ' Maximum is raised before Value is set, because a Value above the current Maximum
                ' would be rejected. After a three-field layout the Maximum is one less than
                ' tMaxActivityIDChars.
                Me.nudActivityField2End.Maximum = tMaxActivityIDChars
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
            ' Turning sub-fields off disables every sub-field control but resets no spinner value
            ' and no button choice. Disabling a radio button leaves its Checked state as it was.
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
    ''' Shows in pFieldLabel where a sub-field starts, which is one past pPriorFieldEnd. It shows --
    ''' when the prior field already ends on the last ID character and leaves no room. It also shows
    ''' -- when the computed start would be 1 or less, that is, for a prior end of 0 or below. For
    ''' example, a prior end of 4 shows 5, and a prior end of 0 shows --. Visual Basic's implicit
    ''' conversion turns the integer into label text.
    ''' </summary>
    Private Sub DisplayActivitySubFieldStart(ByVal pFieldLabel As System.Windows.Forms.Label, ByVal pPriorFieldEnd As Integer)

        Dim iFieldStart As Integer

        If pPriorFieldEnd = tMaxActivityIDChars Then
            pFieldLabel.Text = "--"
        Else
            iFieldStart = pPriorFieldEnd + 1
            If iFieldStart > 1 Then
                pFieldLabel.Text = iFieldStart
            Else
                pFieldLabel.Text = "--"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the third sub-field on or off and sets the level buttons to match. In each branch,
    ''' every sub-field still in use has its end spinner lowered to its start value when the end
    ''' lies above the start. A field that spanned 3 to 7 becomes 3 to 3, and the user widens it
    ''' again from there.
    ''' </summary>
    Private Sub chkBreakActivityIDInto3SubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreakActivityIDInto3SubFields.CheckedChanged
        ' The guard is cleared while this runs, so the end-spinner changes below do not fire the
        ' start and end handlers.
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim iField1End As Integer
        Dim iField2End As Integer
        Dim iField3End As Integer
        Dim iField4End As Integer
        If chkBreakActivityIDInto3SubFields.Checked Then
            Me.nudActivityField2Start.Enabled = True
            Me.nudActivityField2End.Enabled = True
            Me.nudActivityField3Start.Enabled = True
            Me.nudActivityField3End.Enabled = True
            Me.chkBreakActivityIDInto4SubFields.Enabled = True
            If Me.chkBreakActivityIDInto4SubFields.Checked Then

                ' iField1End takes the start spinner's value. The end is set to it only when the
                ' end is larger, so an end already at or below its start is left alone.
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
                ' After the clamp above, field 4's end is moved out to the last activity ID
                ' character. The fourth sub-field therefore takes the rest of the ID, and its end
                ' must fit the spinner's Maximum.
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
                ' Only fields 1 to 3 are clamped here, because field 4 is being disabled. Field
                ' 4's spinners keep their values for a later four-field layout.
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
            ' Without the third field, fields 1 and 2 stay usable, and everything tied to fields 3
            ' and 4 is switched off, including the four-field box. The sub-field 3 and 4 level
            ' buttons are disabled but keep their Checked state.
            Me.nudActivityField1Start.Enabled = True
            Me.nudActivityField1End.Enabled = True
            Me.nudActivityField2Start.Enabled = True
            Me.nudActivityField2End.Enabled = True
            Me.rbnSubField3ForActivityID.Enabled = False
            Me.rbnSubField4ForActivityID.Enabled = False
            Me.chkBreakActivityIDInto4SubFields.Enabled = False
            Me.nudActivityField3Start.Enabled = False
            Me.nudActivityField3End.Enabled = False
            Me.nudActivityField4Start.Enabled = False
            Me.nudActivityField4End.Enabled = False

            ' Only fields 1 and 2 are clamped, as they are the only sub-fields left in use.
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

    ''' <summary>
    ''' Switches the fourth sub-field on or off. While it is on, the three-field box is disabled, so
    ''' the three-field setting it depends on cannot be unticked underneath it; unticking four
    ''' enables that box again. Only the sub-field 4 level buttons change here. The other three sets
    ''' were already enabled by the handlers that let the four-field box be ticked.
    ''' </summary>
    Private Sub chkBreakActivityIDInto4SubFields_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreakActivityIDInto4SubFields.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim iField1End As Integer
        Dim iField2End As Integer
        Dim iField3End As Integer
        Dim iField4End As Integer
        If chkBreakActivityIDInto4SubFields.Checked Then
            Me.rbnSubField4ForActivityID.Enabled = True
            ' Ends are lowered to their starts, as in the three-field handler. Unlike that
            ' handler, field 4's end is not moved out to the last character here.
            iField1End = Convert.ToInt32(nudActivityField1Start.Value)
            If nudActivityField1End.Value > iField1End Then nudActivityField1End.Value = iField1End
            iField2End = Convert.ToInt32(nudActivityField2Start.Value)
            If nudActivityField2End.Value > iField2End Then nudActivityField2End.Value = iField2End
            iField3End = Convert.ToInt32(nudActivityField3Start.Value)
            If nudActivityField3End.Value > iField3End Then nudActivityField3End.Value = iField3End
            iField4End = Convert.ToInt32(nudActivityField4Start.Value)
            If nudActivityField4End.Value > iField4End Then nudActivityField4End.Value = iField4End

            Me.chkBreakActivityIDInto3SubFields.Enabled = False
            Me.nudActivityField3Start.Enabled = True
            Me.nudActivityField3End.Enabled = True
            Me.nudActivityField4Start.Enabled = True
            Me.nudActivityField4End.Enabled = True
            Me.rbnSub4ActivityIDLevel1.Enabled = True
            Me.rbnSub4ActivityIDLevel2.Enabled = True
            Me.rbnSub4ActivityIDLevel3.Enabled = True
            Me.rbnSub4ActivityIDLevel4.Enabled = True
            Me.rbnSub4ActivityIDLevel5.Enabled = True
            Me.rbnSub4ActivityIDLevel6.Enabled = True
        Else
            ' Field 4's spinners are only disabled, not reset, so their values remain for the next
            ' time four sub-fields are chosen.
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
    ''' Keeps field 1's start at or below its end. Raising the start past the end pulls the end up
    ''' to match, so a start of 5 with an end of 3 makes the end 5. The cleared guard stops the end
    ''' handler from then adjusting the start in turn.
    ''' </summary>
    Private Sub nudActivityField1Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField1Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField1End.Value < nudStart.Value Then nudActivityField1End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' The mirror of the start handler. Lowering the end below the start pulls the start down, so
    ''' an end of 2 with a start of 4 makes the start 2.
    ''' </summary>
    Private Sub nudActivityField1End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField1End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField1Start.Value > nudEnd.Value Then nudActivityField1Start.Value = nudEnd.Value


        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 2 follows the same start-before-end rule as field 1, with the end pulled up to a
    ''' raised start.
    ''' </summary>
    Private Sub nudActivityField2Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField2Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField2End.Value < nudStart.Value Then nudActivityField2End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 2's start is pulled down to a lowered end.
    ''' </summary>
    Private Sub nudActivityField2End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField2End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField2Start.Value > nudEnd.Value Then nudActivityField2Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Field 3 follows the same start-before-end rule, with the end pulled up to a raised start.
    ''' </summary>
    Private Sub nudActivityField3Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField3Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField3End.Value < nudStart.Value Then nudActivityField3End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 3's start is pulled down to a lowered end.
    ''' </summary>
    Private Sub nudActivityField3End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField3End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField3Start.Value > nudEnd.Value Then nudActivityField3Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Field 4 follows the same start-before-end rule, with the end pulled up to a raised start.
    ''' </summary>
    Private Sub nudActivityField4Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField4Start.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudStart As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField4End.Value < nudStart.Value Then nudActivityField4End.Value = nudStart.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Field 4's start is pulled down to a lowered end.
    ''' </summary>
    Private Sub nudActivityField4End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudActivityField4End.ValueChanged
        If Not bFormLoaded Then Exit Sub
        Dim nudEnd As System.Windows.Forms.NumericUpDown = CType(sender, System.Windows.Forms.NumericUpDown)
        bFormLoaded = False
        If nudActivityField4Start.Value > nudEnd.Value Then nudActivityField4Start.Value = nudEnd.Value
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Runs on a click of any level 1 choice: the four sub-field buttons, the No button, the name
    ''' button and the six code buttons. Levels cascade. Choosing No at level 1 disables the boxes
    ''' for levels 2 to 6, and any other choice opens level 2. Disabling a box leaves the buttons
    ''' inside it checked as they were.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel1.Click, rbnSub3ActivityIDLevel1.Click, rbnSub2ActivityIDLevel1.Click, rbnSub1ActivityIDLevel1.Click, rbnNoLevel1.Click, rbnNameLevel1.Click, rbnCode6Level1.Click, rbnCode5Level1.Click, rbnCode4Level1.Click, rbnCode3Level1.Click, rbnCode2Level1.Click, rbnCode1Level1.Click
        If Not bFormLoaded Then Exit Sub
        bFormLoaded = False
        Dim rbn As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        ' The sender is identified by its control name, so renaming rbnNoLevel1 in the designer
        ' would send every click to the opening branch.
        If rbn.Name = "rbnNoLevel1" Then

            gbxLevel2.Enabled = False
            gbxLevel3.Enabled = False
            gbxLevel4.Enabled = False
            gbxLevel5.Enabled = False
            gbxLevel6.Enabled = False
        Else
            ' Level 2 is opened only if it was closed. When it opens, levels 2 to 6 are all set
            ' back to No, so choices made before the close do not carry on. For example, after No
            ' at level 1, choosing Code 1 there opens level 2 with No selected. Levels 3 to 6 stay
            ' disabled until each level above them gets a choice.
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
    ''' Applies the same cascade one level down. No at level 2 closes levels 3 to 6, and any other
    ''' choice opens level 3 and sets levels 3 to 6 back to No.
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
    ''' At level 3, No closes levels 4 to 6, and any other choice opens level 4 and sets levels 4 to
    ''' 6 back to No.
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
    ''' At level 4, No closes levels 5 and 6, and any other choice opens level 5 and sets levels 5
    ''' and 6 back to No.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel4.Click, rbnSub3ActivityIDLevel4.Click, rbnSub2ActivityIDLevel4.Click, rbnSub1ActivityIDLevel4.Click, rbnNoLevel4.Click, rbnNameLevel4.Click, rbnCode6Level4.Click, rbnCode5Level4.Click, rbnCode4Level4.Click, rbnCode3Level4.Click, rbnCode2Level4.Click, rbnCode1Level4.Click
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
    ''' At level 5, No closes level 6, and any other choice opens level 6 with No selected.
    ''' </summary>
    Private Sub rbnSub1ActivityIDLevel5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSub4ActivityIDLevel5.Click, rbnSub3ActivityIDLevel5.Click, rbnSub2ActivityIDLevel5.Click, rbnSub1ActivityIDLevel5.Click, rbnNoLevel5.Click, rbnNameLevel5.Click, rbnCode6Level5.Click, rbnCode5Level5.Click, rbnCode4Level5.Click, rbnCode3Level5.Click, rbnCode2Level5.Click, rbnCode1Level5.Click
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
    ''' Saves the map and closes with DialogResult OK, so a caller that showed this form with
    ''' ShowDialog can go on to import with the saved map.
    ''' </summary>
    Private Sub btnImportWithMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportWithMap.Click
        SaveP3Map()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    ''' <summary>
    ''' Saves the map and closes without setting DialogResult, so only the import button reports OK
    ''' to a caller.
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

        ' Writes every dialog choice into mP3ImportMap and then stores it. The order decides which
        ' write wins for the six GroupLevel slots. The sub-field save writes slots for the
        ' sub-fields' chosen levels. Each per-level save then rewrites its own slot in every case,
        ' None included. The description save runs last, so on a shared level the description
        ' replaces what the level buttons wrote.
        With mP3ImportMap

            ' The group level settings are cleared before the sub-field save and the six per-level
            ' saves run, so those saves write onto a cleared state.
            GroupLevelSettingsClear()

            ' With sub-fields off, only the flag is cleared. The map's sub-field definitions and
            ' its activity ID source keep their earlier values.
            If Me.chkUseActivitySubFields.Checked Then
                .UseActivityIDSubFields = True
                SaveActivityIDSubFields()
            Else
                .UseActivityIDSubFields = False
            End If

            SaveXMLFieldNames()

            ' Levels are saved from 1 to 6. When the same code is picked at two levels, its level
            ' field, such as GroupCode1Level, ends up holding the later level.
            SaveGroupLevel1ByCode()
            SaveGroupLevel2ByCode()
            SaveGroupLevel3ByCode()
            SaveGroupLevel4ByCode()
            SaveGroupLevel5ByCode()
            SaveGroupLevel6ByCode()

            SaveGroupByDescription()

            ' The successor and code file saves also come before SaveSettings, so their names,
            ' folders and include flags are part of what it stores.
            SaveSuccessorsMap()
            SaveActivityCodesMap()

            ' Called after all the writes above, so it acts on the complete map.
            .SaveSettings()
        End With

    End Sub


    ''' <summary>
    ''' Records the successors XML file in the map from the path in the successors box. The name and
    ''' folder are split from that text, which must not be empty when the option is ticked. A
    ''' FileInfo can describe a path whether or not the file exists.
    ''' </summary>
    Private Sub SaveSuccessorsMap()
        Dim myFile As System.IO.FileInfo
        '   DESCRIPTION :   Save Successors map settings.

        With mP3ImportMap
            ' When the box is unchecked only the include flag is cleared; the saved successor
            ' file stays as it was.
            If Me.chkIncludeSuccessorRelationships.Checked Then
                myFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
                .P3SuccessorsLastXMLFileName = myFile.Name
                .P3SuccessorsLastXMLFileLocation = myFile.DirectoryName
                .P3SuccessorIncludeRelationships = True
            Else
                .P3SuccessorIncludeRelationships = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Records the activity codes XML file in the map from the codes box, using the same rules as
    ''' the successors save. The path must not be empty when the option is ticked, and the file is
    ''' not checked for existence.
    ''' </summary>
    Private Sub SaveActivityCodesMap()
        Dim myFile As System.IO.FileInfo
        '   DESCRIPTION :   Save Codes map settings.

        With mP3ImportMap
            ' When the box is unchecked only the include flag is cleared; the saved codes file
            ' stays as it was.
            If Me.chkIncludeActivityCodes.Checked Then
                myFile = My.Computer.FileSystem.GetFileInfo(txtCodesXMLFileLocation.Text)
                .P3CodesLastXMLFileName = myFile.Name
                .P3CodesLastXMLFileLocation = myFile.DirectoryName
                .P3CodeIncludeActivityCodes = True
            Else
                .P3CodeIncludeActivityCodes = False
            End If

        End With

    End Sub

#Region "Save P3 Map Settings - Activity ID, Field Names and Group By"

    ''' <summary>
    ''' Saves the four activity ID sub-field definitions, the sub-field group-by flags and the source
    ''' of the activity ID into mP3ImportMap, the same way the P6 grouping dialog saves its map.
    ''' </summary>
    Private Sub SaveActivityIDSubFields()

        ' New sub-field objects are built on every save and handed to the map below, where they
        ' replace the sub-fields it held.
        Dim mSubField1 As New cP3ActivityIDSubField
        Dim mSubField2 As New cP3ActivityIDSubField
        Dim mSubField3 As New cP3ActivityIDSubField
        Dim mSubField4 As New cP3ActivityIDSubField

        ' Run in field order 1 to 4; each writes its item into the GroupLevel slot of its chosen
        ' level, so when two sub-fields pick the same level the later one wins.
        SaveActivityIDSubField(1, mSubField1)
        ' Each call reads its own field's spinners and level buttons. A sub-field that is switched
        ' off in the dialog is still read and stored.
        SaveActivityIDSubField(2, mSubField2)
        SaveActivityIDSubField(3, mSubField3)
        SaveActivityIDSubField(4, mSubField4)

        With mP3ImportMap
            ' The four-sub-field flag is set only when the three-sub-field box is also ticked.
            If chkBreakActivityIDInto3SubFields.Checked = True Then
                .GroupByActivityIDSubFields3 = True
                If chkBreakActivityIDInto4SubFields.Checked = True Then
                    .GroupByActivityIDSubFields4 = True
                End If
            End If

            ' The sub-fields are assigned only after all four calls have filled them.
            .ActivitySubField1 = mSubField1
            .ActivitySubField2 = mSubField2
            .ActivitySubField3 = mSubField3
            .ActivitySubField4 = mSubField4

            ' If none of these buttons is checked, ActivityIDFromField keeps the value the map held.
            If rbnUseCompleteFieldForActivityID.Checked Then
                .ActivityIDFromField = eP3ActivityIDFromField.CompleteP3ActivityIDField
            ElseIf rbnSubField1ForActivityID.Checked Then
                .ActivityIDFromField = eP3ActivityIDFromField.SubField1
            ElseIf rbnSubField2ForActivityID.Checked Then
                .ActivityIDFromField = eP3ActivityIDFromField.SubField2
            ElseIf rbnSubField3ForActivityID.Checked Then
                .ActivityIDFromField = eP3ActivityIDFromField.SubField3
            ElseIf rbnSubField4ForActivityID.Checked Then
                .ActivityIDFromField = eP3ActivityIDFromField.SubField4
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills pSubField for sub-field pFieldNumber from that field's start and end spinners and level
    ''' buttons, and records the sub-field in the map's GroupLevel slot for the chosen level.
    ''' </summary>
    Private Sub SaveActivityIDSubField(ByVal pFieldNumber As Integer, ByVal pSubField As cP3ActivityIDSubField)
        Dim lStart As System.Windows.Forms.NumericUpDown
        Dim lEnd As System.Windows.Forms.NumericUpDown
        Dim lLevels() As System.Windows.Forms.RadioButton
        Dim lItem As eP3GroupItem

        ' Picks the controls for the requested field, so that one body serves all four fields.
        ' lLevels is ordered from level 1 to 6, so index iLevel - 1 holds the button for iLevel.
        Select Case pFieldNumber
            Case 1
                lStart = nudActivityField1Start
                lEnd = nudActivityField1End
                lLevels = New System.Windows.Forms.RadioButton() {rbnSub1ActivityIDLevel1, rbnSub1ActivityIDLevel2, rbnSub1ActivityIDLevel3, rbnSub1ActivityIDLevel4, rbnSub1ActivityIDLevel5, rbnSub1ActivityIDLevel6}
                lItem = eP3GroupItem.ActivityIDSubField1
            Case 2
                lStart = nudActivityField2Start
                lEnd = nudActivityField2End
                lLevels = New System.Windows.Forms.RadioButton() {rbnSub2ActivityIDLevel1, rbnSub2ActivityIDLevel2, rbnSub2ActivityIDLevel3, rbnSub2ActivityIDLevel4, rbnSub2ActivityIDLevel5, rbnSub2ActivityIDLevel6}
                lItem = eP3GroupItem.ActivityIDSubField2
            Case 3
                lStart = nudActivityField3Start
                lEnd = nudActivityField3End
                lLevels = New System.Windows.Forms.RadioButton() {rbnSub3ActivityIDLevel1, rbnSub3ActivityIDLevel2, rbnSub3ActivityIDLevel3, rbnSub3ActivityIDLevel4, rbnSub3ActivityIDLevel5, rbnSub3ActivityIDLevel6}
                lItem = eP3GroupItem.ActivityIDSubField3
            Case 4
                lStart = nudActivityField4Start
                lEnd = nudActivityField4End
                lLevels = New System.Windows.Forms.RadioButton() {rbnSub4ActivityIDLevel1, rbnSub4ActivityIDLevel2, rbnSub4ActivityIDLevel3, rbnSub4ActivityIDLevel4, rbnSub4ActivityIDLevel5, rbnSub4ActivityIDLevel6}
                lItem = eP3GroupItem.ActivityIDSubField4
            Case Else
                ' A number outside 1 to 4 sets only FieldNumber.
                pSubField.FieldNumber = pFieldNumber
                Exit Sub
        End Select

        With pSubField
            .FieldNumber = pFieldNumber
            ' Start and end are read even while the spinners are disabled, so a switched-off field
            ' still stores its last positions.
            .StartPos = CInt(lStart.Value)
            .EndPos = CInt(lEnd.Value)
            ' With no level button checked, Level is not assigned and no GroupLevel slot is written.
            For iLevel As Integer = 1 To 6
                ' For example, for field 2 with rbnSub2ActivityIDLevel3 checked, Level becomes 3
                ' and GroupLevel3 is set to ActivityIDSubField2. Each level has its own buttons,
                ' so several may be checked; the lowest checked level wins.
                If lLevels(iLevel - 1).Checked Then
                    .Level = iLevel
                    SetGroupLevel(iLevel, lItem)
                    Exit For
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Writes pItem into the map's GroupLevel1 to GroupLevel6 slot given by pLevel.
    ''' </summary>
    Private Sub SetGroupLevel(ByVal pLevel As Integer, ByVal pItem As eP3GroupItem)
        With mP3ImportMap
            ' A level outside 1 to 6 matches no case and changes nothing.
            Select Case pLevel
                Case 1
                    .GroupLevel1 = pItem
                Case 2
                    .GroupLevel2 = pItem
                Case 3
                    .GroupLevel3 = pItem
                Case 4
                    .GroupLevel4 = pItem
                Case 5
                    .GroupLevel5 = pItem
                Case 6
                    .GroupLevel6 = pItem
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies the XML element names of the activity record, as typed, from the text boxes into the
    ''' map. These are the names LoadDefaultSettings shows.
    ''' </summary>
    Private Sub SaveXMLFieldNames()
        With mP3ImportMap
            ' The text is copied as typed, with no check, so an empty box stores an empty name.
            .ActivityIDName = txtID.Text
            .ActivityDescriptionName = txtDescription.Text
            .OriginalDurationName = txtOD.Text
            .RemainingDurationName = txtRD.Text
            .EarlyStartName = txtES.Text
            .ActualStartName = txtAS.Text
            .EarlyFinishName = txtEF.Text
            .ActualFinishName = txtAF.Text
            .Code1Name = txtCode1.Text
            .Code2Name = txtCode2.Text
            .Code3Name = txtCode3.Text
            .Code4Name = txtCode4.Text
            .Code5Name = txtCode5.Text
            .Code6Name = txtCode6.Text
        End With
    End Sub

    ''' <summary>
    ''' Resets the code and activity ID sub-field group-by flags to False and their levels to 0, and
    ''' the first group level to None, before the per-level saves write the current choices.
    ''' </summary>
    Private Sub GroupLevelSettingsClear()
        ' Only GroupLevel1 is set back to None here. GroupLevel2 to GroupLevel6 need no reset,
        ' because each per-level save writes its slot in every case. The description settings are
        ' not touched either, since SaveGroupByDescription writes its flag in both branches.
        With mP3ImportMap
            .GroupByCode1 = False
            .GroupCode1Level = 0
            .GroupByCode2 = False
            .GroupCode2Level = 0
            .GroupByCode3 = False
            .GroupCode3Level = 0
            .GroupByCode4 = False
            .GroupCode4Level = 0
            .GroupByCode5 = False
            .GroupCode5Level = 0
            .GroupByCode6 = False
            .GroupCode6Level = 0
            .GroupByActivityIDSubFields1 = False
            .GroupByActivityIDSubFields1Level = 0
            .GroupByActivityIDSubFields2 = False
            .GroupByActivityIDSubFields2Level = 0
            .GroupByActivityIDSubFields3 = False
            .GroupByActivityIDSubFields3Level = 0
            .GroupByActivityIDSubFields4 = False
            .GroupByActivityIDSubFields4Level = 0
            .GroupLevel1 = eP3GroupItem.None
        End With
    End Sub

    Private Sub SaveGroupLevel1ByCode()
        ' Hands level 1's six code buttons and four sub-field buttons to the shared routine; the
        ' level 2 to 6 wrappers below do the same with their own level's buttons. The No and name
        ' buttons are not passed, so when either is chosen the slot is written as None.
        SaveGroupLevelByCode(1, rbnCode1Level1, rbnCode2Level1, rbnCode3Level1, rbnCode4Level1, rbnCode5Level1, rbnCode6Level1, _
                             rbnSub1ActivityIDLevel1, rbnSub2ActivityIDLevel1, rbnSub3ActivityIDLevel1, rbnSub4ActivityIDLevel1)
    End Sub
    Private Sub SaveGroupLevel2ByCode()
        SaveGroupLevelByCode(2, rbnCode1Level2, rbnCode2Level2, rbnCode3Level2, rbnCode4Level2, rbnCode5Level2, rbnCode6Level2, _
                             rbnSub1ActivityIDLevel2, rbnSub2ActivityIDLevel2, rbnSub3ActivityIDLevel2, rbnSub4ActivityIDLevel2)
    End Sub
    Private Sub SaveGroupLevel3ByCode()
        SaveGroupLevelByCode(3, rbnCode1Level3, rbnCode2Level3, rbnCode3Level3, rbnCode4Level3, rbnCode5Level3, rbnCode6Level3, _
                             rbnSub1ActivityIDLevel3, rbnSub2ActivityIDLevel3, rbnSub3ActivityIDLevel3, rbnSub4ActivityIDLevel3)
    End Sub
    Private Sub SaveGroupLevel4ByCode()
        SaveGroupLevelByCode(4, rbnCode1Level4, rbnCode2Level4, rbnCode3Level4, rbnCode4Level4, rbnCode5Level4, rbnCode6Level4, _
                             rbnSub1ActivityIDLevel4, rbnSub2ActivityIDLevel4, rbnSub3ActivityIDLevel4, rbnSub4ActivityIDLevel4)
    End Sub
    Private Sub SaveGroupLevel5ByCode()
        SaveGroupLevelByCode(5, rbnCode1Level5, rbnCode2Level5, rbnCode3Level5, rbnCode4Level5, rbnCode5Level5, rbnCode6Level5, _
                             rbnSub1ActivityIDLevel5, rbnSub2ActivityIDLevel5, rbnSub3ActivityIDLevel5, rbnSub4ActivityIDLevel5)
    End Sub
    Private Sub SaveGroupLevel6ByCode()
        SaveGroupLevelByCode(6, rbnCode1Level6, rbnCode2Level6, rbnCode3Level6, rbnCode4Level6, rbnCode5Level6, rbnCode6Level6, _
                             rbnSub1ActivityIDLevel6, rbnSub2ActivityIDLevel6, rbnSub3ActivityIDLevel6, rbnSub4ActivityIDLevel6)
    End Sub

    ''' <summary>
    ''' Writes the choice of one group level into the map. For the chosen code or sub-field it makes
    ''' three writes: its GroupBy flag to True, its own level field to pLevel, and the GroupLevel slot
    ''' of pLevel to that item. With nothing checked only the slot is written, as None. The first
    ''' checked button in the order code 1 to 6, sub-field 1 to 4 wins.
    ''' </summary>
    Private Sub SaveGroupLevelByCode(ByVal pLevel As Integer, _
                                     ByVal pCode1 As System.Windows.Forms.RadioButton, ByVal pCode2 As System.Windows.Forms.RadioButton, _
                                     ByVal pCode3 As System.Windows.Forms.RadioButton, ByVal pCode4 As System.Windows.Forms.RadioButton, _
                                     ByVal pCode5 As System.Windows.Forms.RadioButton, ByVal pCode6 As System.Windows.Forms.RadioButton, _
                                     ByVal pSub1 As System.Windows.Forms.RadioButton, ByVal pSub2 As System.Windows.Forms.RadioButton, _
                                     ByVal pSub3 As System.Windows.Forms.RadioButton, ByVal pSub4 As System.Windows.Forms.RadioButton)
        With mP3ImportMap
            ' For example, at level 2 with Code 3 checked, GroupByCode3 becomes True,
            ' GroupCode3Level becomes 2 and GroupLevel2 becomes Code3. Because the tests run in
            ' ElseIf order, at most one item is recorded per level.
            If pCode1.Checked = True Then
                .GroupByCode1 = True
                .GroupCode1Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code1)
            ElseIf pCode2.Checked = True Then
                .GroupByCode2 = True
                .GroupCode2Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code2)
            ElseIf pCode3.Checked = True Then
                .GroupByCode3 = True
                .GroupCode3Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code3)
            ElseIf pCode4.Checked = True Then
                .GroupByCode4 = True
                .GroupCode4Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code4)
            ElseIf pCode5.Checked = True Then
                .GroupByCode5 = True
                .GroupCode5Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code5)
            ElseIf pCode6.Checked = True Then
                .GroupByCode6 = True
                .GroupCode6Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.Code6)
            ElseIf pSub1.Checked = True Then
                .GroupByActivityIDSubFields1 = True
                .GroupByActivityIDSubFields1Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.ActivityIDSubField1)
            ElseIf pSub2.Checked = True Then
                .GroupByActivityIDSubFields2 = True
                .GroupByActivityIDSubFields2Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.ActivityIDSubField2)
            ElseIf pSub3.Checked = True Then
                .GroupByActivityIDSubFields3 = True
                .GroupByActivityIDSubFields3Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.ActivityIDSubField3)
            ElseIf pSub4.Checked = True Then
                .GroupByActivityIDSubFields4 = True
                .GroupByActivityIDSubFields4Level = pLevel
                SetGroupLevel(pLevel, eP3GroupItem.ActivityIDSubField4)
            Else
                ' Reached when none of the ten passed buttons is checked. For a level that uses
                ' the name option, SaveGroupByDescription later replaces this None.
                SetGroupLevel(pLevel, eP3GroupItem.None)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Records grouping by activity description. When the box is ticked, the description takes the
    ''' level of the checked name button and is written into that GroupLevel slot; this runs after
    ''' the coded levels, so it wins a shared level. Unticking stores False and 0 characters.
    ''' </summary>
    Private Sub SaveGroupByDescription()
        With mP3ImportMap
            ' If the box is ticked but no name button is checked, the flag and character count are
            ' stored, while GroupDescriptionLevel and every slot keep the values they had.
            If chkUseDescriptionField.Checked Then
                .GroupByDescription = True
                ' The character count is taken from its spinner and rounded to a whole number by
                ' CInt.
                .GroupDescriptionCharacters = CInt(nudDescriptionCharacters.Value)
                If rbnNameLevel1.Checked Then
                    .GroupDescriptionLevel = 1
                    .GroupLevel1 = eP3GroupItem.Description
                ElseIf rbnNameLevel2.Checked Then
                    .GroupDescriptionLevel = 2
                    .GroupLevel2 = eP3GroupItem.Description
                ElseIf rbnNameLevel3.Checked Then
                    .GroupDescriptionLevel = 3
                    .GroupLevel3 = eP3GroupItem.Description
                ElseIf rbnNameLevel4.Checked Then
                    .GroupDescriptionLevel = 4
                    .GroupLevel4 = eP3GroupItem.Description
                ElseIf rbnNameLevel5.Checked Then
                    .GroupDescriptionLevel = 5
                    .GroupLevel5 = eP3GroupItem.Description
                ElseIf rbnNameLevel6.Checked Then
                    .GroupDescriptionLevel = 6
                    .GroupLevel6 = eP3GroupItem.Description
                End If
            Else
                ' GroupDescriptionLevel is not reset on this path and keeps its earlier value.
                .GroupByDescription = False
                .GroupDescriptionCharacters = 0
            End If
        End With
    End Sub

#End Region

#Region "P3 Map Files - Browse and Map"

    ''' <summary>
    ''' Browses for the form's own map object.
    ''' </summary>
    Private Sub btnBrowseActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseActivities.Click
        BrowseP3ActivitiesXmlFile(mP3ImportMap)
    End Sub

    ''' <summary>
    ''' Lets the user pick the P3 activities XML file. The start folder is, in order: the folder of
    ''' the path in the box, the map's last folder, the default project path, then the default
    ''' directory under My Documents. The chosen name and folder go into the map and My.Settings.
    ''' </summary>
    Public Sub BrowseP3ActivitiesXmlFile(ByVal pP3ImportMap As cP3ImportMap)
        Dim sOpenPath As String
        Dim uiP3XmlFile As System.IO.FileInfo
        Dim iReturn As System.Windows.Forms.DialogResult

        ' When the box already holds a path, the map's file name and folder are taken from it
        ' before the dialog opens, so they change even if the user then cancels.
        If txtActivitiesXMLFileLocation.Text = "" Then
            If pP3ImportMap.P3ActivitiesLastXMLFileLocation <> "" Then
                sOpenPath = pP3ImportMap.P3ActivitiesLastXMLFileLocation
            Else
                If My.Settings.DalreliaProjectDefaultPath = "" Then
                    sOpenPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                Else
                    sOpenPath = My.Settings.DalreliaProjectDefaultPath
                End If
            End If
        Else
            uiP3XmlFile = My.Computer.FileSystem.GetFileInfo(txtActivitiesXMLFileLocation.Text)
            pP3ImportMap.P3ActivitiesLastXMLFileName = uiP3XmlFile.Name
            pP3ImportMap.P3ActivitiesLastXMLFileLocation = uiP3XmlFile.DirectoryName
            sOpenPath = uiP3XmlFile.DirectoryName
        End If

        ' The dialog is set up again on each use, because the same OpenFileDialog also serves the
        ' successors browse. FileName preselects the map's last file name.
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = sOpenPath
        OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
        OpenFileDialog.FileName = pP3ImportMap.P3ActivitiesLastXMLFileName
        OpenFileDialog.Filter = sDalreliaXLMFileFilters
        iReturn = OpenFileDialog.ShowDialog()

        ' On Cancel nothing more changes. On OK, the chosen name and folder are written to the map
        ' and My.Settings and saved before the extension check, so a non-.xml pick is still
        ' remembered even though the box is not updated.
        If iReturn = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            uiP3XmlFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            My.Settings.P3ActivitiesLastXmlFileName = uiP3XmlFile.Name
            pP3ImportMap.P3ActivitiesLastXMLFileName = uiP3XmlFile.Name
            My.Settings.P3ActivitiesLastXMLFileLocation = uiP3XmlFile.DirectoryName
            pP3ImportMap.P3ActivitiesLastXMLFileLocation = uiP3XmlFile.DirectoryName
            My.Settings.Save()
            ' The extension test ignores case, so .XML passes. The box is filled only for an
            ' existing file, from the map's P3ActivitysLastXMLFilePath, which is read after the
            ' name and folder were set.
            If String.Equals(uiP3XmlFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                If Not System.IO.File.Exists(OpenFileDialog.FileName) Then
                    MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                Else
                    txtActivitiesXMLFileLocation.Text = pP3ImportMap.P3ActivitysLastXMLFilePath
                End If
            Else
                MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
            End If
            ' The cursor is restored on every OK path, including both message paths.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens the activity code map on the same map object, then shows the codes file it left in the
    ''' map, whatever the dialog returned.
    ''' </summary>
    Private Sub btnMapCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapCodes.Click
        ' The code map dialog is given the same mP3ImportMap object. ShowDialog does not dispose a
        ' modal form when it closes, so it is disposed here.
        Dim frmMapCodes As New frmImportP3MapActivityCodes(mP3ImportMap)
        frmMapCodes.ShowDialog()
        frmMapCodes.Dispose()

        ' The guard is cleared while the box is set, so handlers that check bFormLoaded ignore the
        ' text change.
        bFormLoaded = False
        With mP3ImportMap
            ' A path is shown only when both the folder and the name are present; otherwise the
            ' box is emptied.
            If .P3CodesLastXMLFileLocation = "" Or .P3CodesLastXMLFileName = "" Then
                txtCodesXMLFileLocation.Text = ""
            Else
                txtCodesXMLFileLocation.Text = .P3CodesLastXMLFilePath
            End If
        End With
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' P3 has no successor field map dialog: the successors are read from their own XML file, so
    ''' this lets the user pick that file. Its name and folder go into the map and My.Settings and
    ''' the path is shown in the successors box.
    ''' </summary>
    Private Sub btnMapSuccessors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapSuccessors.Click
        Dim sOpenPath As String
        Dim uiP3XmlFile As System.IO.FileInfo
        Dim iReturn As System.Windows.Forms.DialogResult

        ' The start folder is the first available of these, in order: the folder of the path in
        ' the box, the map's last successors folder, the activities folder, the default project
        ' path, then the default directory under My Documents.
        With mP3ImportMap
            If txtSuccessorsXMLFileLocation.Text = "" Then
                If .P3SuccessorsLastXMLFileLocation <> "" Then
                    sOpenPath = .P3SuccessorsLastXMLFileLocation
                ElseIf .P3ActivitiesLastXMLFileLocation <> "" Then
                    sOpenPath = .P3ActivitiesLastXMLFileLocation
                ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
                    sOpenPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                Else
                    sOpenPath = My.Settings.DalreliaProjectDefaultPath
                End If
            Else
                ' As in the activities browse, a typed path updates the map's name and folder
                ' before the dialog opens, even if the user then cancels.
                uiP3XmlFile = My.Computer.FileSystem.GetFileInfo(txtSuccessorsXMLFileLocation.Text)
                .P3SuccessorsLastXMLFileName = uiP3XmlFile.Name
                .P3SuccessorsLastXMLFileLocation = uiP3XmlFile.DirectoryName
                sOpenPath = uiP3XmlFile.DirectoryName
            End If

            OpenFileDialog.Multiselect = False
            OpenFileDialog.InitialDirectory = sOpenPath
            OpenFileDialog.DefaultExt = sDalreliaXLMFileDefaultExtension
            OpenFileDialog.FileName = .P3SuccessorsLastXMLFileName
            OpenFileDialog.Filter = sDalreliaXLMFileFilters
            iReturn = OpenFileDialog.ShowDialog()

            ' On OK, the name and folder are written to the map and My.Settings and saved before
            ' the extension check, the same as in the activities browse.
            If iReturn = System.Windows.Forms.DialogResult.OK Then
                uiP3XmlFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
                My.Settings.P3SuccessorsLastXmlFileName = uiP3XmlFile.Name
                .P3SuccessorsLastXMLFileName = uiP3XmlFile.Name
                My.Settings.P3SuccessorsLastXMLFileLocation = uiP3XmlFile.DirectoryName
                .P3SuccessorsLastXMLFileLocation = uiP3XmlFile.DirectoryName
                My.Settings.Save()
                If String.Equals(uiP3XmlFile.Extension, ".xml", StringComparison.OrdinalIgnoreCase) Then
                    If Not System.IO.File.Exists(OpenFileDialog.FileName) Then
                        MsgBox("File Not Found: " & OpenFileDialog.FileName, MsgBoxStyle.Information)
                    Else
                        ' The successors are marked as coming from a separate XML file only after
                        ' an existing .xml file is picked. Otherwise P3SuccessorsXMLDataLocation
                        ' keeps its earlier value.
                        .P3SuccessorsXMLDataLocation = eP6XMLDataLocation.SeparateXMLFile
                        txtSuccessorsXMLFileLocation.Text = .P3SuccessorsLastXMLFilePath
                    End If
                Else
                    MsgBox("Invalid File Name: " & OpenFileDialog.FileName, MsgBoxStyle.Critical)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The character count and the six name options are usable only while the description field
    ''' option is checked. Disabling a name option leaves its Checked state as it was.
    ''' </summary>
    Private Sub chkUseDescriptionField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseDescriptionField.CheckedChanged
        ' This handler has no bFormLoaded check, so it runs for changes made from code as well as
        ' for user clicks, and the dependent controls stay in step either way.
        Dim bUse As Boolean = chkUseDescriptionField.Checked
        nudDescriptionCharacters.Enabled = bUse
        rbnNameLevel1.Enabled = bUse
        rbnNameLevel2.Enabled = bUse
        rbnNameLevel3.Enabled = bUse
        rbnNameLevel4.Enabled = bUse
        rbnNameLevel5.Enabled = bUse
        rbnNameLevel6.Enabled = bUse
    End Sub

#End Region

End Class
