' Edits the task display settings on the properties dialog. Each handler copies the user's choice
' (font, progress hatch, duration type, offset, fill flag or height) into a form-level working
' field, sets bNeedToSaveChanges, enables btnApply and usually moves focus back to btnOK. Most
' handlers exit while bFormLoaded is False, so control changes made while the form is being filled
' are not counted as user edits. The progress hatch preview is painted from
' tTaskProgressHatchBrush, which the click handler rebuilds after a confirmed selection.
Imports System.Drawing.Drawing2D

Partial Public Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

    'local variable(s) to hold property value(s)

    'local variables used internally to hold values before transffer
    '   to or from the dialog

    Private Sub pbxName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbxTaskName.Click

        Dim tOriginalFont As Drawing.Font, tNewFont As Drawing.Font
        Dim tFontDialog As FontDialog
        Dim tPbx As PictureBox
        Dim tTextBox As cPropertiesTextBox
        Dim tDialogResult As Windows.Forms.DialogResult

        If Not bFormLoaded Then Exit Sub
        tPbx = DirectCast(sender, PictureBox)

        ' The Tag links the clicked picture box to the text box whose font it edits; a box without
        ' such a Tag is ignored.
        If TypeOf (tPbx.Tag) Is cPropertiesTextBox Then
            tTextBox = DirectCast(tPbx.Tag, cPropertiesTextBox)
        Else
            Exit Sub
        End If

        tOriginalFont = tTextBox.TextFont

        'clone just to make sure the objects are not the same
        tNewFont = DirectCast(tOriginalFont.Clone, Font)

        tFontDialog = New FontDialog
        ' The dialog opens on the copy, not on the text box's own font object.
        tFontDialog.Font = tNewFont

        'Keep ShowColor and ShowEffects False (default value). 
        'Otherwise, the font dialog will be much larger, 
        '  look a lot like MS Word, and won't match the displayed font in Word
        '  and therefore in printed Word output.
        tDialogResult = tFontDialog.ShowDialog

        If tDialogResult = Windows.Forms.DialogResult.OK Then
            tTextBox.TextFont = tFontDialog.Font
        End If

        ' Set even when the dialog is cancelled, so Apply is enabled whether or not the font
        ' changed.
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()

        ' Repaints the preview so it shows the new font.
        tPbx.Refresh()

    End Sub

    Private Sub pbxTaskDisplayProgressLineHatch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbxTaskProgressLineHatch.Click

        Dim tfrmSelectLineHatch As frmBrushHatchSelect
        Dim tPbx As PictureBox
        Dim tDialogResult As Windows.Forms.DialogResult

        If Not bFormLoaded Then Exit Sub
        tPbx = DirectCast(sender, PictureBox)

        ' The current style and colors are passed in so the selector opens on the existing
        ' setting.
        tfrmSelectLineHatch = New frmBrushHatchSelect(mProject, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor, tTaskProgressHatchStyle)
        tDialogResult = tfrmSelectLineHatch.ShowDialog

        If tDialogResult = Windows.Forms.DialogResult.OK Then
            tTaskProgressHatchStyle = tfrmSelectLineHatch.SelectedHatchStyle
            tTaskProgressHatchForeColor = tfrmSelectLineHatch.SelectedForeColor
            tTaskProgressHatchBackColor = tfrmSelectLineHatch.SelectedBackColor
            ' The old brush is disposed before it is replaced, which releases its GDI+ resources;
            ' Paint always uses whichever brush is current.
            If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
            tTaskProgressHatchBrush = New Drawing2D.HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
            bNeedToSaveChanges = True
            btnApply.Enabled = True
        End If
        ' Disposed on both the OK and the cancel paths.
        tfrmSelectLineHatch.Dispose()
        pbxTaskProgressLineHatch.Refresh()
        btnOK.Focus()

    End Sub

    Private Sub pbxTaskDisplayProgressLineHatch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskProgressLineHatch.Paint

        If Not bFormLoaded Then Exit Sub

        ' Fills tTaskProgressHatchBox with the current brush; FillRectangle throws on a Nothing
        ' brush, so the brush must exist once bFormLoaded is True.
        e.Graphics.FillRectangle(tTaskProgressHatchBrush, tTaskProgressHatchBox)

    End Sub

    ''' <summary>
    ''' Only flags the form as changed; the checkbox value is not copied into a working field here.
    ''' </summary>
    Private Sub chkApplyToClassDisplaySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyToClassSettings.Click
        btnApply.Enabled = True
        bNeedToSaveChanges = True
    End Sub

    Private Sub rbnDuration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnDurationTypeSpan.Click, rbnDurationTypeWork.Click
        Dim tWhichRadio As RadioButton

        If Not bFormLoaded Then Exit Sub

        If Not bFormLoaded Then Exit Sub
        ' Both radio buttons share this handler; the sender tells which one was clicked.
        tWhichRadio = DirectCast(sender, RadioButton)

        ' Each button's Tag holds its duration type; Tag is an Object, so the value is converted
        ' implicitly to the field's type.
        tTaskDurationType = tWhichRadio.Tag

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()

    End Sub

    Private Sub nudTaskProgressLineOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskProgressLineOffset.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' NumericUpDown.Value is a Decimal, and it is stored as inches.
        tTaskLineProgressOffsetInches = nudTaskProgressLineOffset.Value

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()

    End Sub

    Private Sub chkFillEndHandle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFillEndHandle.CheckedChanged
        If Not bFormLoaded Then Exit Sub

        tTaskFillEndHandle = chkFillEndHandle.Checked

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()

    End Sub

    Private Sub nudTaskRectangleHeight_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudTaskRectangleHeight.ValueChanged
        Dim tNud As NumericUpDown

        If Not bFormLoaded Then Exit Sub
        tNud = DirectCast(sender, NumericUpDown)

        tTaskLineHeightInches = tNud.Value
        ' Both line previews depend on the height, so both are repainted.
        pbxTaskLineStyle.Refresh()
        pbxTaskProgressLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()

        tNud = Nothing

    End Sub

    Private Sub rbnTaskStyleRectangle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbnTaskStyleRectangle.CheckedChanged
        ' The height applies only to the rectangle style, so the spinner is enabled only while
        ' that style is checked. This handler has no bFormLoaded guard, so it also sets the
        ' enabled state during loading.
        If rbnTaskStyleRectangle.Checked Then
            nudTaskRectangleHeight.Enabled = True
        Else
            nudTaskRectangleHeight.Enabled = False
        End If

    End Sub


End Class
