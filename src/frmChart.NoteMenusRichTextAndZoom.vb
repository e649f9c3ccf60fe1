' Handles the chart window's note context menu, the property dialogs for bands, activities, links,
' milestones and print zones, the rich-text note editor toolbar, chart zoom, window closing and
' band creation. Most handlers share the form's selection fields (mSelectedTextBox, mSelectedTask,
' mSelectedBand and their multi-selection collections). They also use the mouse position fields
' mouseAtRow and mouseAtDay. A handler changes that state first and then repaints pbxChart, or
' pbxCalendar too, so the drawing code sees the new values. New bands go into mBands, which is
' shared with the project's band collection, and into the band list of the chart row under the
' mouse.
#Region " Imports "

Option Explicit On
Option Strict On
Imports system.drawing
Imports system.Drawing.Drawing2D
Imports system.Drawing.Printing
Imports system.Math
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Dalrelia.cGeneral

#End Region

Partial Public Class frmChart
   Inherits System.Windows.Forms.Form


#Region " Text Box Events "
   ''' <summary>
   ''' Sets which note menu items are visible just before the menu opens. A selected visible note
   ''' gets the full menu. Plain chart notes can be attached, attached notes can be detached, and
   ''' rich-text notes can do neither. A hidden selected note, or a hovered note when nothing is
   ''' selected, gets only the Hide item, relabelled "Show".
   ''' </summary>
   Private Sub cmuTextBox_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuTextBox.Opening
      ' Makes this chart's project the active one in the main form, so menu actions work on the
      ' right project.
      ofMain.SetActiveProject(mProject)
      If mSelectedTextBox IsNot Nothing Then
         With mSelectedTextBox
            If .Hide = False Then
               cmuTextBoxCut.Visible = True
               cmuTextBoxCopy.Visible = True
               cmuTextBoxEdit.Visible = True
               cmuTextBoxDelete.Visible = True
               cmuTextBoxProperties.Visible = True
               cmuTextBoxAttach.Visible = True
               cmuTextBoxDetach.Visible = True

               tssTextBoxEditHide.Visible = True
               tssTextBoxHideDelete.Visible = True
               tssTextBoxDeleteAttach.Visible = True

               If .IsChartNote Then
                  cmuTextBoxAttach.Visible = True
                  cmuTextBoxDetach.Visible = False
                  tssTextBoxDetachProperties.Visible = True
               ElseIf .IsChartNoteRTF Then
                  cmuTextBoxDetach.Visible = False
                  cmuTextBoxAttach.Visible = False
                  tssTextBoxDetachProperties.Visible = False
               Else
                  cmuTextBoxAttach.Visible = False
                  cmuTextBoxDetach.Visible = True
                  tssTextBoxDetachProperties.Visible = True
               End If
               cmuTextBoxHide.Text = "Hide"
            Else
               cmuTextBoxCut.Visible = False
               cmuTextBoxCopy.Visible = False
               cmuTextBoxEdit.Visible = False
               cmuTextBoxDelete.Visible = False
               cmuTextBoxProperties.Visible = False
               cmuTextBoxAttach.Visible = False
               cmuTextBoxDetach.Visible = False
               tssTextBoxEditHide.Visible = False
               tssTextBoxHideDelete.Visible = False
               tssTextBoxDeleteAttach.Visible = False
               tssTextBoxDetachProperties.Visible = False
               cmuTextBoxHide.Text = "Show"
            End If
         End With
      ElseIf (mHoveredNote IsNot Nothing) Then
         cmuTextBoxCut.Visible = False
         cmuTextBoxCopy.Visible = False
         cmuTextBoxEdit.Visible = False
         cmuTextBoxDelete.Visible = False
         cmuTextBoxProperties.Visible = False
         cmuTextBoxAttach.Visible = False
         cmuTextBoxDetach.Visible = False
         tssTextBoxEditHide.Visible = False
         tssTextBoxHideDelete.Visible = False
         tssTextBoxDeleteAttach.Visible = False
         tssTextBoxDetachProperties.Visible = False
         cmuTextBoxHide.Text = "Show"
      End If
      ' Repaints the whole form so selection highlights match the menu that is opening.
      Me.Refresh()

   End Sub

   ''' <summary>
   ''' Opens the editor for the selected note; with no selection the click does nothing.
   ''' </summary>
   Private Sub cmuTextBoxEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxEdit.Click
      If mSelectedTextBox IsNot Nothing Then
         TextBoxEdit(mSelectedTextBox)
      End If
   End Sub

   ''' <summary>
   ''' Toggles visibility of the selected note. Hiding also clears the selection, so no hidden note
   ''' stays selected. With no selection, a hovered hidden note is shown again and the hover
   ''' reference is dropped.
   ''' </summary>
   Private Sub cmuTextBoxHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxHide.Click
      If mSelectedTextBox IsNot Nothing Then
         If mSelectedTextBox.Hide = True Then
            mSelectedTextBox.Hide = False
         Else
            mSelectedTextBox.Hide = True
            mSelectedTextBox.IsSelected = False
            mSelectedTextBox = Nothing
         End If
      ElseIf (mHoveredNote IsNot Nothing) Then
         mHoveredNote.Hide = False
         mHoveredNote = Nothing
      End If
      pbxChart.Refresh()
   End Sub

   ''' <summary>
   ''' Removes the selected note in the way that matches its kind. Task and band notes are also
   ''' cleared from their owner's note field and deleted through the owner. A marker line note is
   ''' only deleted through its marker line and is not removed from mChartTextBoxes here. A note
   ''' that matches no kind is simply deselected.
   ''' </summary>
   Private Sub cmuTextBoxDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxDelete.Click
      If mSelectedTextBox IsNot Nothing Then
         If mSelectedTextBox.IsChartNote Then
            mChartTextBoxes.Remove(mSelectedTextBox)
         ElseIf (mSelectedTextBox.IsTaskNote) Then
            mChartTextBoxes.Remove(mSelectedTextBox)
            With mSelectedTextBox.Task
               .TaskNote = Nothing
               .DeleteNote(mSelectedTextBox)
            End With
         ElseIf (mSelectedTextBox.IsBandNote) Then
            mChartTextBoxes.Remove(mSelectedTextBox)
            With mSelectedTextBox.Band
               .BandNote = Nothing
               .DeleteNote(mSelectedTextBox)
            End With
         ElseIf (mSelectedTextBox.IsMarkerLineNote) Then
            With mSelectedTextBox.MarkerLine
               .DeleteNote(mSelectedTextBox)
            End With
         ElseIf (mSelectedTextBox.IsChartNoteRTF) Then
            mChartTextBoxes.Remove(mSelectedTextBox)
         ElseIf (mSelectedTextBox.ClassLegend) Then
            mChartTextBoxes.Remove(mSelectedTextBox)
         ElseIf (mSelectedTextBox.ResourceLegend) Then
            mChartTextBoxes.Remove(mSelectedTextBox)
         End If
         ' The selection is cleared in every case, so the menu never points at a deleted note.
         mSelectedTextBox = Nothing
         pbxChart.Refresh()
      End If
   End Sub

   Private Sub cmuTextBoxCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxCopy.Click
      If mSelectedTextBox IsNot Nothing Then
         ' Copy stores a clone built against the current project, so later edits to the original
         ' do not reach the copy.
         mCopiedTextBox = mSelectedTextBox.Clone(mProject)
      End If

   End Sub

   Private Sub cmuTextBoxCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxCut.Click
      If mSelectedTextBox IsNot Nothing Then
         ' Cut keeps the same object rather than a clone, then detaches it from its owner and
         ' drops it from the chart list.
         mCopiedTextBox = mSelectedTextBox
         mSelectedTextBox.Detach()
         mChartTextBoxes.Remove(mSelectedTextBox)
         mSelectedTextBox = Nothing
         pbxChart.Refresh()
      End If
   End Sub

   ''' <summary>
   ''' Only arms attach mode: it sets the flag, remembers which note to attach and prompts in the
   ''' main status bar. Nothing is attached inside this handler.
   ''' </summary>
   Private Sub cmuTextBoxAttach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxAttach.Click
      If mSelectedTextBox Is Nothing Then
         Exit Sub
      End If

      mCreatingNoteAttachment = True
      mAttachTextBox = mSelectedTextBox
      ofMain.sslCommand.Text = "Create Note Attachment: Select Band, Activity, or Marker Line"
   End Sub

   ''' <summary>
   ''' Detaches the selected note from its band, activity or marker line; the note stays selected.
   ''' </summary>
   Private Sub cmuTextBoxDetach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxDetach.Click
      If mSelectedTextBox Is Nothing Then
         Exit Sub
      End If

      mSelectedTextBox.Detach()
   End Sub

   ''' <summary>
   ''' Creates a note on the selected marker line at the row under the mouse. Without a row it warns
   ''' and stops. The new note becomes the selection, and the chart is repainted even when no marker
   ''' line was selected.
   ''' </summary>
   Private Sub cmuAddMarkerLineNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuAddMarkerLineNote.Click
      If mSelectedMarkerLine IsNot Nothing Then
         If mouseAtRow Is Nothing Then
            MsgBox("Must attach note at a valid row", MsgBoxStyle.Information)
            Exit Sub
         End If
         mSelectedTextBox = New cTextBox(mProject, mSelectedMarkerLine, mouseAtRow)
         mSelectedTextBox.IsSelected = True
      End If
      pbxChart.Refresh()
   End Sub

   ''' <summary>
   ''' Opens the property dialog for the selected note; it does nothing when no note is selected.
   ''' </summary>
   Private Sub cmuTextBoxProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTextBoxProperties.Click
      If mSelectedTextBox Is Nothing Then
         Exit Sub
      End If
      ShowNoteProperties(mSelectedTextBox)
   End Sub
#End Region

#Region " Class/MileStone/Link Properties Menu "

   ''' <summary>
   ''' Edits the project's default activity class properties in a modal dialog. It then reloads the
   ''' property list on the toolbar and repaints, so the chart shows any changed defaults.
   ''' </summary>
   Private Sub cmuTaskProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskPropertiesClass.Click


      Dim ofActivityClassProperties As New frmTaskClass(mProject, mProject.DefaultTaskProperties)
      ofActivityClassProperties.ShowDialog()
      LoadPropertiesCollectionToTSB(Nothing)
      pbxChart.Refresh()
   End Sub


   ''' <summary>
   ''' Opens the milestone property dialog for the selected activity. Only an OK result flags the
   ''' milestone path for recalculation.
   ''' </summary>
   Private Sub cmuMileStoneProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskPropertiesMilestone.Click
      If mSelectedTask Is Nothing Then Exit Sub
      Dim ofClassProperties As New frmPropertiesMilestone(mProject, mSelectedTask, Me, mProjSpan)
      Dim result As DialogResult = ofClassProperties.ShowDialog()
      If result = DialogResult.OK Then
         mSelectedTask.bNeedToUpdateMileStonePath = True
      End If
      ofClassProperties = Nothing
   End Sub

#End Region

#Region " Print Zone Properties Menu "


   Private Sub cmuPrintZoneProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuPrintZoneProperties.Click
      DisplayPrintZoneDialog()

   End Sub

   ''' <summary>
   ''' Shows the single print zone window, creating it when none exists or when the old one was
   ''' disposed. bNew is True only in the disposed case, not on first creation. The window is sized
   ''' 335 by 510 and placed at the mouse. It is pulled back inside the screen's working area when
   ''' it would overflow the right or bottom edge, or start at a negative coordinate.
   ''' </summary>
   Private Sub DisplayPrintZoneDialog()
      If mSelectedPrintZone Is Nothing Then Exit Sub
      Dim bNew As Boolean = False
      If ofPrintZone Is Nothing Then
         ofPrintZone = New frmPrintZone(mProject)
      ElseIf ofPrintZone.IsDisposed = True Then
         bNew = True
         ofPrintZone = New frmPrintZone(mProject)
      End If
      If ofPrintZone.WindowState = FormWindowState.Minimized Then ofPrintZone.WindowState = FormWindowState.Normal

      Dim loc As New Point()

      Dim workingArea As Rectangle = Screen.FromControl(pbxChart).WorkingArea
      ' Example: working area right edge 1920 and mouse X 1700. Since 1700 + 330 = 2030 exceeds
      ' 1920, the window starts at X = 1920 - 350 = 1570.
      If MouseScreenLocation.X + 330 > workingArea.Right Then
         loc.X = workingArea.Right - 350
      ElseIf MouseScreenLocation.X < 0 Then
         loc.X = workingArea.X
      Else
         loc.X = MouseScreenLocation.X
      End If
      If MouseScreenLocation.Y < 0 Then
         loc.Y = workingArea.Y
      ElseIf MouseScreenLocation.Y + 510 > workingArea.Bottom Then
         loc.Y = workingArea.Bottom - 530
      Else
         loc.Y = MouseScreenLocation.Y
      End If
      ofPrintZone.Location = loc
      ofPrintZone.Size = New Size(335, 510)
      ' Records the chosen position on the project before the selected zone is loaded into the
      ' window.
      mProject.mPrintZoneDisplayLocation = loc

      ofPrintZone.DisplayPrintZone(mSelectedPrintZone, bNew)
   End Sub

#End Region

#Region " Band/Task Name Properties Menu "

   ''' <summary>
   ''' Opens the name property dialog for the selected band name. It refuses when the band is user
   ''' restricted, or when the project requires checkout and the band is not checked out. Only the
   ''' primary selected band is checked. With more than one selected band, the dialog is built from
   ''' the whole selection instead of the single name.
   ''' </summary>
   Private Sub cmuBandNameProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandNameProperties.Click, cmuBandPropertiesName.Click
      Dim bMulti As Boolean
      Dim ofProperties As frmPropertiesName

      If mSelectedBandName Is Nothing Then
         Exit Sub
      End If
      If mSelectedBand Is Nothing Then
         Exit Sub
      End If
      With mSelectedBand
         If .UserRestricted Then
            MsgBox("Cannot Change Band Name Properties - User Restricted", MsgBoxStyle.Information)
            Exit Sub
         End If
         If (mProject.sProjectRequireCheckoutCheckin And Not (.CheckedOut)) Then
            MsgBox("Cannot Change Band Name Properties - Not Checked Out", MsgBoxStyle.Information)
            Exit Sub
         End If
      End With

      If mSelectedBands IsNot Nothing Then
         ' Multi-selection counts only when the collection holds two or more bands; one band or an
         ' empty collection uses the single-band dialog.
         If mSelectedBands.Count > 1 Then bMulti = True
      End If
      If bMulti = False Then


         ofProperties = New frmPropertiesName(mSelectedBandName, mSelectedBand, mProject)
         ofProperties.ShowDialog()
         ofProperties = Nothing
      Else


         ofProperties = New frmPropertiesName(mSelectedBands, mProject)
         ofProperties.ShowDialog()
         ofProperties = Nothing


         Exit Sub


      End If

   End Sub

   ''' <summary>
   ''' Opens the name property dialog for the selected activity name, or for all selected activities
   ''' when more than one is selected. The multi form still receives the primary task. No
   ''' restriction or checkout checks are made here, unlike for bands.
   ''' </summary>
   Private Sub cmuTaskNameProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskPropertiesActivityName.Click, cmuTaskNameProperties.Click
      Dim ofProperties As frmPropertiesName
      Dim bMulti As Boolean


      If mSelectedTaskName Is Nothing Then
         Exit Sub
      End If
      If mSelectedTask Is Nothing Then
         Exit Sub
      End If
      ' Multiple Selection?
      If mSelectedTasks IsNot Nothing Then
         If mSelectedTasks.Count > 1 Then bMulti = True
      End If
      If bMulti = False Then

         ofProperties = New frmPropertiesName(mSelectedTaskName, mSelectedTask, mProject)
         ofProperties.ShowDialog()
         ofProperties = Nothing

      Else

         ofProperties = New frmPropertiesName(mSelectedTasks, mSelectedTask, mProject)
         ofProperties.ShowDialog()
         ofProperties = Nothing

      End If
   End Sub

#End Region

#Region " Link Properties Menu "

   ''' <summary>
   ''' Edits the link properties held in the project properties in a modal dialog; no repaint
   ''' follows here.
   ''' </summary>
   Private Sub cmuLinkProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuLinkProperties.Click

      Dim ofProperties As New frmPropertiesLink(mProject, mProject.Properties)
      ofProperties.ShowDialog()
      ofProperties = Nothing
   End Sub
#End Region

#Region " Rich Text Events "

   ''' <summary>
   ''' Click, selection change and style change all refresh the rich-text toolbar, so its buttons
   ''' reflect the formatting at the caret.
   ''' </summary>
   Private Sub rtbText_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbText.MouseClick
      UpdateRichTextToolBar()
   End Sub

   Private Sub rtbText_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbText.SelectionChanged
      UpdateRichTextToolBar()
   End Sub

   Private Sub rtbText_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbText.StyleChanged
      UpdateRichTextToolBar()
   End Sub

   ''' <summary>
   ''' When focus leaves the rich-text editor during an edit, the editor's RTF is written into the
   ''' selected note's Text. The editing flag is then cleared and the editor panel hidden. Outside
   ''' an edit it returns before touching the panel. mEditedTextBox is set only for the moment of
   ''' the copy and cleared again.
   ''' </summary>
   Private Sub rtbText_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbText.Validated
      Dim b As RichTextBox = DirectCast(sender, RichTextBox)
      If mEditingRichTextBox = False Then Exit Sub
      If b IsNot Nothing Then

         mEditedTextBox = mSelectedTextBox
         If mEditedTextBox IsNot Nothing Then

            mEditedTextBox.Text = b.Rtf

         End If
         mEditedTextBox = Nothing
      End If
      errProvider.SetError(rtbText, "")
      mEditingRichTextBox = False
      pnlRichTextBox.Visible = False
      pbxChart.Refresh()
   End Sub

   Private Sub rtbText_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles rtbText.Validating
      Dim errMsg As String = ""
      If mEditingRichTextBox = True Then
         errProvider.SetError(txtTaskName, errMsg)
      End If
   End Sub

   ''' <summary>
   ''' Toggles bold on the current selection. The button's checked state decides the direction: when
   ''' checked, Xor strips Bold from a style that contains it; otherwise Or adds it. The button
   ''' state flips to match. A mixed-font selection has no SelectionFont, so nothing changes.
   ''' </summary>
   Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfBold.Click
      If rtbText.SelectionFont IsNot Nothing Then
         Dim oldFont As _
             System.Drawing.Font = rtbText.SelectionFont
         Dim newFontStyle As Drawing.FontStyle

         If tbRtfBold.Checked = True Then
            newFontStyle = rtbText.SelectionFont.Style Xor Drawing.FontStyle.Bold
            tbRtfBold.Checked = False
         Else
            newFontStyle = rtbText.SelectionFont.Style Or Drawing.FontStyle.Bold
            tbRtfBold.Checked = True
         End If
         ' A new Font is needed because a Font's style cannot be changed in place; family and size
         ' are kept.
         rtbText.SelectionFont = New Font(oldFont.FontFamily, oldFont.Size, newFontStyle)
      End If
   End Sub

   ''' <summary>
   ''' Same toggle scheme as bold, applied to Italic.
   ''' </summary>
   Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfItalics.Click
      If rtbText.SelectionFont IsNot Nothing Then

         ' Get current font
         Dim oldFont As _
             System.Drawing.Font = rtbText.SelectionFont

         ' Create new font, togging style
         Dim newFontStyle As Drawing.FontStyle

         If tbRtfItalics.Checked = True Then
            newFontStyle = rtbText.SelectionFont.Style Xor Drawing.FontStyle.Italic
            tbRtfItalics.Checked = False
         Else
            newFontStyle = rtbText.SelectionFont.Style Or Drawing.FontStyle.Italic
            tbRtfItalics.Checked = True
         End If
         ' Set selection font to new style
         rtbText.SelectionFont = _
             New Font(oldFont.FontFamily, oldFont.Size, newFontStyle)
      End If
   End Sub

   ''' <summary>
   ''' Same toggle scheme as bold, applied to Underline.
   ''' </summary>
   Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfUnderline.Click
      If rtbText.SelectionFont IsNot Nothing Then

         ' Get current font
         Dim oldFont As _
             System.Drawing.Font = rtbText.SelectionFont

         ' Create new font, togging style
         Dim newFontStyle As Drawing.FontStyle

         If tbRtfUnderline.Checked = True Then
            newFontStyle = rtbText.SelectionFont.Style Xor Drawing.FontStyle.Underline
            tbRtfUnderline.Checked = False
         Else
            newFontStyle = rtbText.SelectionFont.Style Or Drawing.FontStyle.Underline
            tbRtfUnderline.Checked = True
         End If
         ' Set selection font to new style
         rtbText.SelectionFont = _
             New Font(oldFont.FontFamily, oldFont.Size, newFontStyle)
      End If
   End Sub

   ''' <summary>
   ''' Sets left alignment for the selected paragraphs and keeps exactly one of the three alignment
   ''' buttons checked.
   ''' </summary>
   Private Sub tbrLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfLeft.Click
      rtbText.SelectionAlignment = HorizontalAlignment.Left
      tbRtfLeft.Checked = True
      tbRtfCenter.Checked = False
      tbRtfRight.Checked = False


   End Sub

   ''' <summary>
   ''' Centre alignment, with the same one-checked rule for the alignment buttons.
   ''' </summary>
   Private Sub tbrCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfCenter.Click
      rtbText.SelectionAlignment = HorizontalAlignment.Center
      tbRtfLeft.Checked = False
      tbRtfCenter.Checked = True
      tbRtfRight.Checked = False


   End Sub
   ''' <summary>
   ''' Right alignment, with the same one-checked rule for the alignment buttons.
   ''' </summary>
   Private Sub tbrRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfRight.Click
      rtbText.SelectionAlignment = HorizontalAlignment.Right
      tbRtfLeft.Checked = False
      tbRtfCenter.Checked = False
      tbRtfRight.Checked = True


   End Sub

   ''' <summary>
   ''' Seeds the font dialog with the selection's font, or none when the selection mixes fonts. The
   ''' chosen font is applied only when the dialog returns OK.
   ''' </summary>
   Private Sub tbRtfFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfFont.Click
      ' show the font dialog box
      If rtbText.SelectionFont IsNot Nothing Then
         FontDialog1.Font = rtbText.SelectionFont
      Else
         FontDialog1.Font = Nothing
      End If
      FontDialog1.ShowApply = True
      If FontDialog1.ShowDialog = _
          DialogResult.OK Then

         ' set the font in the selected region 
         ' to the spefified font
         rtbText.SelectionFont = FontDialog1.Font
      End If

   End Sub

   ''' <summary>
   ''' Zooms the rich-text editor to the menu item's Tag factor, relative to the selected note's
   ''' width. Example: Tag 1.5, note width 200, editor width 400. The control scale factor is (200 /
   ''' 400) * 1.5 = 0.75, the label reads "150%" and ZoomFactor becomes 1.5. It does nothing before
   ''' the form has loaded or when no note is selected.
   ''' </summary>
   Private Sub tbRtfScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfScale200.Click, _
       tbRtfScale175.Click, tbRtfScale150.Click, tbRtfScale120.Click, tbRtfScale110.Click, _
       tbRtfScale100.Click, tbRtfScale90.Click, tbRtfScale80.Click, tbRtfScale70.Click, tbRtfScale60.Click, _
       tbRtfScale50.Click, tbRtfScale45.Click, tbRtfScale40.Click, tbRtfScale35.Click, tbRtfScale30.Click, tbRtfScale25.Click
      '
      ' set the font in the selected region 
      ' to the spefified font
      '
      If bFormLoaded = False Then Exit Sub
      Dim mi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

      ' The Tag must hold a value that converts to Single, such as 1.5; otherwise CSng throws.
      Dim lRTScale As Single = CSng(mi.Tag)
      If mSelectedTextBox Is Nothing Then Exit Sub
      Dim oldW As Single = mSelectedTextBox.Width
      Dim newW As Single = lRTScale * oldW
      Dim Scale As Single = (oldW / rtbText.Width) * lRTScale

      Dim newSize As New Drawing.SizeF(Scale, Scale)

      tbRtfScale.Text = CStr(lRTScale * 100) & "%"
      rtbText.Scale(newSize)
      rtbText.ZoomFactor = lRTScale

   End Sub
   ''' <summary>
   ''' Sets the text colour of the selection from a colour dialog. The project's custom colours seed
   ''' the dialog only when there are any. After OK, the dialog's custom colours are stored back on
   ''' the project, and the toolbar button takes the chosen colour as its background.
   ''' </summary>
   Private Sub tbrFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRtfColor.Click
      Dim ofColorDialog As System.Windows.Forms.ColorDialog
      Dim ofDialogResult As DialogResult
      Dim ofColorSelected As Boolean
      Dim tb As System.Windows.Forms.ToolStripButton = DirectCast(sender, System.Windows.Forms.ToolStripButton)
      If bFormLoaded = False Then Exit Sub

      ofColorDialog = New System.Windows.Forms.ColorDialog

      If mProject.Properties.CustomColors IsNot Nothing Then
         If mProject.Properties.CustomColors.Length > 0 Then

            ofColorDialog.CustomColors = mProject.Properties.CustomColors

         End If
      End If

      ofDialogResult = ofColorDialog.ShowDialog()
      If ofDialogResult = DialogResult.OK Then
         rtbText.SelectionColor = ofColorDialog.Color
         ofColorSelected = True
         tb.BackColor = ofColorDialog.Color

         If ofColorDialog.CustomColors.Length > 0 Then
            mProject.Properties.CustomColors = ofColorDialog.CustomColors

         End If

      End If

      Me.Refresh()

   End Sub
#End Region

#Region " Form Events "

   ''' <summary>
   ''' Hides the chart's toolbars. tsTaskDefault and tsRtbText are not touched here.
   ''' </summary>
   Public Sub ToolBarsDisableAll()

      tsChartView.Visible = False
      tsTaskPropertiesMove.Visible = False
      tsChartRows.Visible = False
      tsChartScale.Visible = False
      tsBands.Visible = False
      tsFence.Visible = False
      tsLinkView.Visible = False
      tsLinkType.Visible = False
      tsTaskView.Visible = False
      tsCriticalPath.Visible = False
      tsPrintZones.Visible = False
      tsTaskSnap.Visible = False
      tsNoteView.Visible = False
      tsTaskFilters.Visible = False

   End Sub

   ''' <summary>
   ''' Before asking about saving, stores the window position, size and maximized state on the
   ''' project. It then offers to save and cancels the close on Cancel. Otherwise it saves the
   ''' toolbar layout, stops the auto-save timers and closes the open helper windows.
   ''' </summary>
   Private Sub frmChart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

      Dim ofSave As DialogResult
      ' Closing the main window asks each chart in turn; after one answer cancelled it the others stay as they are.
      If e.Cancel Then Exit Sub
      ' Position and size are recorded before the save prompt, so a chosen save includes the
      ' current window layout.
      mProject.ChartLocation = Me.Location
      mProject.ChartSize = Me.Size

      If Me.WindowState = FormWindowState.Maximized Then
         mProject.ChartMaximized = True
      Else
         mProject.ChartMaximized = False
      End If


      ofSave = CType(MsgBox("Save " & mProject.Name & " Changes?", _
          MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Information), _
          DialogResult)
      Me.Cursor = Cursors.WaitCursor

      If ofSave = DialogResult.Yes Then
         ofMain.SaveProject(mProject)

      ElseIf ofSave = Windows.Forms.DialogResult.Cancel Then
         e.Cancel = True
         Exit Sub
      End If

      ' Toolbar positions are stored under a fixed settings key, so the same key must be used when
      ' the layout is loaded.
      Windows.Forms.ToolStripManager.SaveSettings(Me, "DalreliaChartToolStrip01")

      ' Resets the main form's save button image and stops all three auto-save timers, so none
      ' fires for a closed chart.
      ofMain.tsbSave.Image = My.Resources.Resources.AutoSaveFlashOff
      tmrAutoSaveFlashOff.Stop()
      tmrAutoSaveFlashOn.Stop()
      tmrAutoSave.Stop()

      ' Each helper window is closed only if it exists and is not already disposing, which avoids
      ' closing a window twice.
      If ofPrintZone IsNot Nothing Then
         If ofPrintZone.Disposing = False Then
            ofPrintZone.Close()
         End If
      End If
      If ofTaskDetails IsNot Nothing Then
         If ofTaskDetails.Disposing = False Then
            ofTaskDetails.Close()
         End If
      End If
      If ofAccountingCost IsNot Nothing Then
         If ofAccountingCost.Disposing = False Then
            ofAccountingCost.Close()
         End If
      End If
      If ofTaskSearch IsNot Nothing Then
         If ofTaskSearch.Disposing = False Then
            ofTaskSearch.Close()
         End If
      End If
      If ofResourcesEdit IsNot Nothing Then
         If ofResourcesEdit.Disposing = False Then
            ofResourcesEdit.Close()
         End If
      End If

   End Sub
#End Region

#Region " ToolBar Menu "

   ''' <summary>
   ''' Opens the toolbar chooser for this chart and project as a modal dialog.
   ''' </summary>
   Private Sub mnuViewToolbars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewToolbars.Click
      Dim ofToolStripDialog As New frmToolBars(mProject, Me)
      ofToolStripDialog.ShowDialog()

   End Sub


   ''' <summary>
   ''' Looks up one of this form's toolbars by its control name; a name that matches none returns
   ''' Nothing.
   ''' </summary>
   Public Function GetToolStrip(ByVal pToolStripName As String) As ToolStrip
      Dim s As String = pToolStripName
      If s = tsChartView.Name Then
         Return tsChartView
      ElseIf s = tsTaskPropertiesMove.Name Then
         Return tsTaskPropertiesMove
      ElseIf s = tsChartRows.Name Then
         Return tsChartRows
      ElseIf s = tsChartScale.Name Then
         Return tsChartScale
      ElseIf s = tsChartScale.Name Then
         Return tsChartScale
      ElseIf s = tsFence.Name Then
         Return tsFence
      ElseIf s = tsLinkView.Name Then
         Return tsLinkView
      ElseIf s = tsLinkType.Name Then
         Return tsLinkType
      ElseIf s = tsTaskView.Name Then
         Return tsTaskView
      ElseIf s = tsCriticalPath.Name Then
         Return tsCriticalPath
      ElseIf s = tsTaskDefault.Name Then
         Return tsTaskDefault
      ElseIf s = tsPrintZones.Name Then
         Return tsPrintZones
      ElseIf s = tsTaskSnap.Name Then
         Return tsTaskSnap
      ElseIf s = tsRtbText.Name Then
         Return tsRtbText
      ElseIf s = tsNoteView.Name Then
         Return tsNoteView
      ElseIf s = tsTaskFilters.Name Then
         Return tsTaskFilters
      ElseIf s = tsBands.Name Then
         Return tsBands
      End If
      Return Nothing

   End Function


   ''' <summary>
   ''' Repaints the calendar and chart once the form is first displayed, so both draw at their final
   ''' size.
   ''' </summary>
   Private Sub frmChart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
      pbxCalendar.Refresh()
      pbxChart.Refresh()

   End Sub

   ''' <summary>
   ''' Enlarges the zoom by 10 percent of its current value, capped at 5.0. Example: 1.0 becomes
   ''' 1.1, shown as "110.0%". Both calendar and chart are repainted because they share the scale.
   ''' </summary>
   Private Sub tsbScalePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbScalePlus.Click
      mZoomScale = CSng(mZoomScale + mZoomScale * 0.1)
      If mZoomScale > 5.0F Then mZoomScale = 5.0F
      tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"
      pbxCalendar.Refresh()
      pbxChart.Refresh()
   End Sub

   ''' <summary>
   ''' Shrinks the zoom by 10 percent, with a floor of 0.05. Example: 0.055 becomes 0.0495, which is
   ''' clamped to 0.05 and shown as "05.0%" under the "00.0" format.
   ''' </summary>
   Private Sub tsbScaleMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbScaleMinus.Click
      mZoomScale = CSng(mZoomScale - mZoomScale * 0.1)
      If mZoomScale < 0.05 Then mZoomScale = 0.05F
      tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"
      pbxCalendar.Refresh()
      pbxChart.Refresh()
   End Sub
   ''' <summary>
   ''' Sets the zoom directly from the chosen menu item's Tag, for example 0.5 for 50 percent. It
   ''' then repaints and reapplies the project's row height to the row height track bar. It also
   ''' sets bFormLoaded, which the rich-text scale and colour handlers check.
   ''' </summary>
   Private Sub tsiZoomScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
tsiZoomScale500.Click, tsiZoomScale250.Click, tsiZoomScale200.Click, tsiZoomScale175.Click, _
       tsiZoomScale150.Click, tsiZoomScale120.Click, tsiZoomScale110.Click, tsiZoomScale100.Click, _
       tsiZoomScale90.Click, tsiZoomScale80.Click, tsiZoomScale70.Click, tsiZoomScale60.Click, _
       tsiZoomScale50.Click, tsiZoomScale45.Click, tsiZoomScale40.Click, tsiZoomScale35.Click, _
       tsiZoomScale30.Click, tsiZoomScale25.Click, _
       tsiZoomScale20.Click, tsiZoomScale15.Click, tsiZoomScale10.Click, tsiZoomScale5.Click


      Dim mi As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
      Dim scale As Single

      ' The Tag must convert to Single; the value is used as given, without the 0.05 to 5.0 limits
      ' of the plus and minus buttons.
      scale = CType(mi.Tag, Single)
      mZoomScale = scale
      tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"


      bFormLoaded = True
      pbxCalendar.Refresh()
      pbxChart.Refresh()
      ' CInt rounds the project's pixel row height to the nearest whole number for the track bar.
      setTrackBarRowHeight(CInt(mProject.mRowHeightPixels))

   End Sub
#End Region


#Region " Contextual Chart Menu "
   'cmuChartCreateBand_Click()
   '==========================
   Private Sub cmuChartCreateBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCreateBand.Click

      ' Asks for a band name and creates the band on the row under the mouse, then makes it the
      ' active band. It refuses once the activity count reaches the maximum. A cancelled dialog
      ' creates nothing.
      Dim ofBandName As frmBandNew
      Dim dr As DialogResult
      Dim ofBand As cBand


      If mTasks.Count >= DalreliaMaximumActivities Then
         MsgBox("Trial Version - Maximum Activity Count Reached")
         Exit Sub
      End If


      ofBandName = New frmBandNew
      ofBandName.Text = "Enter New Band Name:"
      dr = ofBandName.ShowDialog()

      If dr = Windows.Forms.DialogResult.OK Then
         ofBand = CreateNewBandOnChartRow(ofBandName.BandName)
         UpdateActiveBand(ofBand, True)
      End If
      ofBandName = Nothing
   End Sub


#End Region

#Region " Sizing Functions "

   'CreateNewBandOnChartRow()
   '=========================
   Public Function CreateNewBandOnChartRow(ByVal pBandName As String) As cBand
      ' Creates a named band on the row under the mouse, starting at the day under the mouse, and
      ' returns it. It returns Nothing after a warning when no row is under the mouse. The new
      ' band joins both the chart-wide collection and the row's own list.
      Dim ofBand As cBand = Nothing
      Dim ofRow As cChartRow = Nothing

      If mouseAtRow Is Nothing Then
         MsgBox("Cannot Create Band on Selected Chart Row", MsgBoxStyle.Information)
         Return Nothing
      End If

      'new tasks on diff rows btw 2 adjacent tasks are joined with a link - however if added to wrong ibject
      'they are joined to the wrong row object
      'so if the bands collection is empty (new chart) add the project band collection to it - tricky!
      If mBands Is Nothing Then
         If mProject.Bands Is Nothing Then
            mBands = New colBands(mProject, mProject.Properties)
            mBands.Name = "Master Band Collection for Chart:" & mID.ToString
            mProject.Bands = mBands 'needs to be done only once for chart, first row created

         Else
            mBands = mProject.Bands
         End If

      End If

      ofBand = New cBand(pBandName, mProject, mProject.Properties, mouseAtDay)
      ofBand.ChartRow = mouseAtRow

      'Assign 0 since its a new band
      ofBand.ID = 0
      mBands.Add(ofBand)
      ' Levels are reset only after the band is in mBands, because the reset depends on the
      ' collection the band belongs to.
      ofBand.ResetLevels()
      mouseAtRow.Bands.Add(ofBand)
      mActiveBand = ofBand
      ' The first band in the collection switches on the project properties' task flag; later
      ' bands leave it unchanged.
      If mBands.Count = 1 Then
         mProject.Properties.DalreliaTasks = True
      End If
      UpdateToolBars()

      Me.Refresh()
      Return ofBand


   End Function


   ''' <summary>
   ''' Creates a band with a fixed default name on the row with the given row number. Numbers
   ''' outside 1 to the row count, or with no matching row, do nothing. The band starts at the mouse
   ''' day, or at the project start day when no mouse day is set.
   ''' </summary>
   Public Sub CreateBandOnRow(ByVal pRowID As Integer)
      Dim ofBand As cBand
      Dim ofRow As cChartRow
      If pRowID < 1 Or pRowID > mChartRows.Count Then Exit Sub
      ofRow = mChartRows.ItemWithRowNumberOf(pRowID)
      If ofRow Is Nothing Then Exit Sub
      If mouseAtDay Is Nothing Then mouseAtDay = mProject.ProjectStartDay
      ofBand = New cBand("Activity Band 1", mProject, mProject.Properties, mouseAtDay)
      ofBand.ChartRow = ofRow

      'Assign 0 since its a new band
      ofBand.ID = 0
      ' Expects mBands to exist already, since this routine neither creates nor borrows the
      ' collection. It also does no repaint or toolbar update.
      mBands.Add(ofBand)
      ofRow.Bands.Add(ofBand)
      mActiveBand = ofBand
      If mBands.Count = 1 Then
         mProject.Properties.DalreliaTasks = True
      End If
      ofBand.ResetLevels()


   End Sub


   'CreateNewSubBandOnChartRow()
   '============================
   Public Function CreateNewSubBandOnChartRow(ByVal pParentBand As cBand, ByVal pBandName As String) As cBand
      ' Creates a band under a parent band on the row under the mouse and returns it. It returns
      ' Nothing when the parent is missing, or after a warning when no row is under the mouse. The
      ' collection setup is the same lazy sharing as in CreateNewBandOnChartRow.
      Dim ofBand As cBand = Nothing
      Dim ofRow As cChartRow = Nothing

      If pParentBand Is Nothing Then
         Return Nothing
      End If


      If mouseAtRow Is Nothing Then
         MsgBox("Cannot Create Sub-Band on Selected Chart Row", MsgBoxStyle.Information)
         Return Nothing
      End If

      'new tasks on diff rows btw 2 adjacent tasks are joined with a link - however if added to wrong ibject
      'they are joined to the wrong row object
      'so if the bands collection is empty (new chart) add the project band collection to it - tricky!
      If mBands Is Nothing Then
         If mProject.Bands Is Nothing Then
            mBands = New colBands(mProject, mProject.Properties)
            mBands.Name = "Master Band Collection for Chart:" & mID.ToString
            mProject.Bands = mBands 'needs to be done only once for chart, first row created

         Else
            mBands = mProject.Bands
         End If

      End If
      ofBand = New cBand(pBandName, mProject, mProject.Properties, mouseAtDay)
      ofBand.ID = 0

      ofBand.ChartRow = mouseAtRow
      mBands.Add(ofBand)
      mouseAtRow.Bands.Add(ofBand)

      ' Linking order: the parent reference is set and the sub-band registered before the parent's
      ' span is recomputed from the root band. The new band's levels are reset last, so they
      ' reflect the updated hierarchy.
      ofBand.ParentBand = pParentBand
      pParentBand.SubBandAdd(ofBand)
      pParentBand.ResetSpanFromRootBand()
      ofBand.ResetLevels()

      If mBands.Count = 1 Then
         mProject.Properties.DalreliaTasks = True
      End If
      UpdateToolBars()
      Me.Refresh()
      Return ofBand


   End Function


#End Region

End Class
