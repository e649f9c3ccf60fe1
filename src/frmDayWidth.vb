''' <summary>
''' Dialog for editing an inches-per-day width, limited to 0.01–10.00, with the accepted value
''' exposed through NewDayWidth for the caller. Validating rejects out-of-range or non-numeric text
''' and resets the box, while Validated copies accepted text into NewDayWidth. On load the dialog is
''' centered over ofMain and its saved settings are restored, and they are saved again when it
''' closes.
''' </summary>
Public Class frmDayWidth
    ''' <summary>
    ''' Stays 0.0 until the text box passes validation.
    ''' </summary>
    Public NewDayWidth As Single = 0.0
    Dim mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pDayWidth As Single)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        txtDayWidth.Text = Format(pDayWidth, "0.00")

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub txtDayWidth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDayWidth.KeyUp

        ' Enter moves focus to OK rather than closing, so leaving the box runs Validating and
        ' Validated first.
        If e.KeyCode = 13 Then 'return
            OK_Button.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    Private Sub txtDayWidth_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDayWidth.Validated

        NewDayWidth = txtDayWidth.Text

    End Sub

    Private Sub txtDayWidth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDayWidth.Validating

        Dim sError As String = ""
        Dim fValue As Single = 0
        ' Non-numeric text keeps fValue at 0, which the range check rejects, as it does "0.004".
        If IsNumeric(txtDayWidth.Text) Then fValue = txtDayWidth.Text
        If fValue < 0.01F Or fValue > 10.0F Then
            e.Cancel = True
            ' A rejected value is replaced with the project's mRowHeightInches, not the
            ' constructor's width, and focus stays in the box.
            txtDayWidth.Text = Format(mProject.mRowHeightInches, "0.00")
            sError = "Invalid value for Inches/Day (Valid: 0.01-10.00)"
        End If
        ' An empty message clears any earlier error icon.
        ErrorProviderDayWidth.SetError(txtDayWidth, sError)

    End Sub

    Private Sub frmDayWidth_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmDayWidth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centering happens before the saved settings are loaded.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
        txtDayWidth.SelectAll()
        txtDayWidth.Focus()

    End Sub

End Class
