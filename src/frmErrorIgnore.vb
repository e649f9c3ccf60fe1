''' <summary>
''' Shows an error message as a dialog, closed with OK or Cancel, and records whether the user
''' ticked the "don't show again" box; callers read DialogResult and DontShowErrorAgain after it
''' closes.
''' </summary>
Public Class frmErrorIgnore
    Public Sub New(ByVal pMsg As String, Optional ByVal pTitle As String = "", Optional ByVal pErrorLabel As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If pMsg <> "" Then txtErrorMsg.Text = pMsg & vbCrLf & vbCrLf
        If pTitle <> "" Then Me.Text = pTitle

        If pErrorLabel <> "" Then lblError.Text = pErrorLabel

    End Sub
    ''' <summary>
    ''' Set from the checkbox by both buttons, so it is kept whichever button closes the dialog.
    ''' </summary>
    Public DontShowErrorAgain As Boolean = False
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        DontShowErrorAgain = chkDontShow.Checked
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        DontShowErrorAgain = chkDontShow.Checked
        Me.Close()
    End Sub

    Private Sub frmErrorIgnore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres the dialog over ofMain using integer division, e.g. ofMain.Top 100, Height 600
        ' and dialog Height 200 give Top 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + ofMain.Height \ 2 - Me.Height \ 2
        Me.Left = ofMain.Left + ofMain.Width \ 2 - Me.Width \ 2
    End Sub
End Class
