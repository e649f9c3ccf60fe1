''' <summary>
''' Shows a read-only license text in a dialog and reports the user's choice through DialogResult,
''' OK or Cancel. The constructor loads the RTF file from the project folder under Program Files, or
''' from the application's own folder. The Load handler then centers the dialog over ofMain.
''' </summary>
Public Class frmLicenseAgreement

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        rtbLicense.ReadOnly = True

        Dim lFilename As String
        lFilename = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\SoftwareLicAgtv03.rtf"
        ' The application folder is tried only when the first path is missing; if neither file
        ' exists, LoadFile throws, the message box is shown, and the dialog stays open with an
        ' empty license box.
        If Not IO.File.Exists(lFilename) Then lFilename = My.Application.Info.DirectoryPath & "\SoftwareLicAgtv03.rtf"
        Try
            rtbLicense.LoadFile(lFilename, RichTextBoxStreamType.RichText)
        Catch ex As Exception
            MsgBox("Error - Cannot find License File: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmLicenseAgreement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'center on main form
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        ' For example, with ofMain at Left 100 and Width 800 and this form 400 wide, Left becomes
        ' 100 + 400 - 200 = 300.
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
    End Sub
End Class
