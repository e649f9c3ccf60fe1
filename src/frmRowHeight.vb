''' <summary>
''' Modal dialog for editing the inches-per-row value. The constructor shows the current height,
''' Validating keeps the text within 0.10-1.00 and otherwise resets it to the project's value, and
''' Validated and OK copy the text into NewRowHeight, which the caller reads when DialogResult is
''' OK.
''' </summary>
Public Class frmRowHeight
    Public NewRowHeight As Single = 0
    Dim mProject As cDalreliaProject

    Sub New(ByVal pProject As cDalreliaProject, ByVal pRowHeight As Single)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        Me.txtRowHeight.Text = Format(pRowHeight, "0.00")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        NewRowHeight = CSng(txtRowHeight.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtRowHeight_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRowHeight.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to the OK button, which runs validation on the text box; it
            ' does not accept the dialog.
            OK_Button.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub txtRowHeight_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRowHeight.Validated
        NewRowHeight = CSng(txtRowHeight.Text)
    End Sub

    Private Sub txtRowHeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRowHeight.Validating

        Dim tError As String = ""

        ' Starting at -1 makes text that is not numeric fail the range check below.
        Dim fValue As Single = -1
        If IsNumeric(Me.txtRowHeight.Text) Then fValue = CSng(Me.txtRowHeight.Text)
        ' For example, "1.5" fails: focus stays in the box, the text reverts to mRowHeightInches
        ' and the error icon is shown.
        If fValue < 0.1 Or fValue > 1 Then
            e.Cancel = True
            Me.txtRowHeight.Text = Format(Me.mProject.mRowHeightInches, "0.00")
            tError = "Invalid value for Inches/Row (Valid: 0.10-1.00)"
        End If
        ' An empty message clears any earlier error.
        Me.ErrorProviderRowHeight.SetError(Me.txtRowHeight, tError)
    End Sub

    Private Sub frmRowHeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        txtRowHeight.SelectAll()
        txtRowHeight.Focus()
    End Sub
End Class
