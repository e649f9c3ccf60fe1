''' <summary>
''' A dialog for editing the left, center and right text and fonts of the cHeaderFooter passed to
''' the constructor. Load fills the three text boxes from that object and then sets bFormLoaded.
''' Focusing a box records which section is being edited and enables the font button. The font
''' button applies a chosen font to both the box and the object at once, so a font change stays in
''' place even if Cancel is pressed. OK copies only the three texts back before closing with
''' DialogResult.OK.
''' </summary>
Public Class frmHeaderFooter

    ''' <summary>
    ''' Focus and font handlers exit while this is False, so focus events raised before Load
    ''' finishes neither pick a section nor enable the font button.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    Private mHeaderFooter As cHeaderFooter

    Public Sub New(ByVal pHeaderFooter As cHeaderFooter)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If pHeaderFooter Is Nothing Then
            Exit Sub
        End If

        mHeaderFooter = pHeaderFooter
    End Sub

    Private Enum eEditing
        None
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Holds the last text box that got focus. It keeps its value when focus moves to the font
    ''' button, which is how btnFont_Click knows which section to change.
    ''' </summary>
    Private mEditingText As eEditing = eEditing.None

#Region " Form Functions "

    Private Sub txtHeight_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bFormLoaded = False Then Exit Sub

        btnFont.Enabled = False

    End Sub


    Private Sub frmHeaderFooter_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Save dimensions and exit
        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmHeaderFooter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim g As Graphics
        Dim pt As Point

        'Center the form
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        ' Division with / gives a Double that is rounded back to Integer. For example, ofMain at
        ' Left 100 and Width 800 with this form 400 wide gives 100 + 400 - 200 = 300.
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        'Position "Centered" label in the center of the form
        pt = New Point(Me.Width \ 2 - lblCentered.Width \ 2, lblCentered.Location.Y)

        lblCentered.Location = pt

        'Fill the text boxes from the header / footer
        Call LoadHeaderFooter(mHeaderFooter)

        'Configure Graphics
        g = Me.CreateGraphics()

        g.PageUnit = GraphicsUnit.Inch
        g.Dispose()

        ' This is set only after the boxes are filled, so focus changes during loading are
        ' ignored.
        bFormLoaded = True

    End Sub

    Public Sub LoadHeaderFooter(ByVal pHeaderFooter As cHeaderFooter)

        If pHeaderFooter Is Nothing Then Exit Sub

        With mHeaderFooter

            txtLeft.Text = .LeftText
            txtLeft.Font = .LeftFont

            txtCenter.Text = .CenterText
            txtCenter.Font = .CenterFont

            txtRight.Text = .RightText
            Me.txtRight.Font = .RightFont

        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region " Control Functions "

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Fonts are not copied here because btnFont_Click has already stored them on the object.
        If mHeaderFooter Is Nothing = False Then

            With mHeaderFooter

                .LeftText = txtLeft.Text
                '.LeftFont [set by button click]
                .CenterText = txtCenter.Text
                '.CenterFont [set by button click]
                .RightText = txtRight.Text
                '.RightFont [set by button click]

            End With

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub txtLeft_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeft.GotFocus

        If bFormLoaded = False Then Exit Sub

        mEditingText = eEditing.Left
        btnFont.Enabled = True

    End Sub

    Private Sub txtCenter_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCenter.GotFocus

        If bFormLoaded = False Then Exit Sub

        mEditingText = eEditing.Center
        btnFont.Enabled = True

    End Sub

    Private Sub txtRight_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRight.GotFocus

        If bFormLoaded = False Then Exit Sub

        mEditingText = eEditing.Right
        btnFont.Enabled = True

    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        Dim f As Font = Nothing
        Dim fDialog As FontDialog
        Dim lR As DialogResult

        If bFormLoaded = False Then Exit Sub

        ' None means no text box has had focus yet, so there is no font to edit.
        Select Case mEditingText
            Case eEditing.None
                Exit Sub
            Case eEditing.Left

                f = mHeaderFooter.LeftFont

            Case eEditing.Center

                f = mHeaderFooter.CenterFont

            Case eEditing.Right

                f = mHeaderFooter.RightFont

        End Select

        ' The dialog starts from a copy, and the stored font is replaced only if OK is chosen.
        f = CType(f.Clone, Font)

        fDialog = New FontDialog
        fDialog.Font = f

        lR = fDialog.ShowDialog
        If lR = Windows.Forms.DialogResult.OK Then
            f = fDialog.Font

            ' The new font goes to the visible box and the header/footer object together, which
            ' keeps them matching.
            Select Case mEditingText

                Case eEditing.Left
                    Me.txtLeft.Font = f

                    mHeaderFooter.LeftFont = f

                Case eEditing.Center
                    Me.txtCenter.Font = f

                    mHeaderFooter.CenterFont = f

                Case eEditing.Right
                    Me.txtRight.Font = f

                    mHeaderFooter.RightFont = f

            End Select

        End If

    End Sub

#End Region

    Private Sub frmHeaderFooter_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        'Position "Centered" label in the center of the groupbox
        Dim pt As Point = New Point(gbxHeaderFooter.Width \ 2 - lblCentered.Width \ 2, lblCentered.Location.Y)
        Dim sz As Size

        lblCentered.Location = pt

        sz = txtLeft.Size

        ' The side boxes take 26.9% of the group box width. For example, a 500-wide group box
        ' gives 134.5, which Visual Basic rounds to the even value 134.
        sz.Width = gbxHeaderFooter.Width * 0.269

        txtLeft.Size = sz
        ' Left and right share one size, and the center box keeps its own width.
        txtRight.Size = sz

        ' The panel height follows the group box, staying 37 pixels shorter.
        Panel1.Height = gbxHeaderFooter.Height - 37

    End Sub

End Class
