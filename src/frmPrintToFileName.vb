''' <summary>
''' Dialog for editing a print-to file name: the constructor prefills the text box, and the caller
''' reads mPrintToFileName after OK.
''' </summary>
Public Class frmPrintToFileName

    Public mPrintToFileName As String
    Public mLoc As Point

    Public Sub New(ByVal pFileName As String, ByVal pLoc As System.Drawing.Point)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mPrintToFileName = pFileName
        Me.mLoc = pLoc

        Me.txtPrintToFileName.Text = pFileName


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The text is copied back only on OK, so any other close leaves the name passed to New.
        mPrintToFileName = txtPrintToFileName.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmPrintToFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt(MainModule.ofMain.Top + MainModule.ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(MainModule.ofMain.Left + MainModule.ofMain.Width / 2 - Me.Width / 2)

        ' Set last, so the passed location replaces the centring on ofMain computed above.
        Me.Location = mLoc
    End Sub
End Class
