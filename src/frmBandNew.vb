''' <summary>
''' Dialog that asks for a new band name and a default empty-bar length in days. OK stores the name
''' for BandName and saves the length to My.Settings only when it is numeric and above 7. Cancel
''' leaves BandName unset. Load centres the form on ofMain and shows the saved length.
''' </summary>
Public Class frmBandNew
    Private mBandName As String
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        mBandName = txtNewBandName.Text
        If IsNumeric(txtBandEmptyLengthDays.Text) = True Then
            Dim iCurrentDefaultLength As Integer = CInt(txtBandEmptyLengthDays.Text)
            ' For example, 10 is saved, but 7, 5 or "abc" leave the setting unchanged, while the
            ' dialog still returns OK.
            If iCurrentDefaultLength > 7 Then
                My.Settings.BandDefaultNewBarLengthDays = iCurrentDefaultLength
            End If
        End If
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public ReadOnly Property BandName As String
        Get
            Return mBandName
        End Get
    End Property

    Private Sub frmBandNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set position to middle of parentform.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        txtBandEmptyLengthDays.Text = My.Settings.BandDefaultNewBarLengthDays.ToString
        txtNewBandName.Focus()
    End Sub
End Class
