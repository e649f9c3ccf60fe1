''' <summary>
''' Dialog editing one chart picture. Changes reach mImage when Apply or OK is clicked.
''' </summary>
Public Class frmPropertiesImage
    Private mImage As cImage
    Private mProject As cDalreliaProject

    Sub New(ByVal pProject As cDalreliaProject, ByVal pImage As cImage)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mImage = pImage
        mProject = pProject

        If pImage Is Nothing Then
            ' this is creating a new image
        Else
            ' this is loading a picture

        End If

    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' be sure to save any user entered settings in this routine
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmPropertiesImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' set form start position
        Me.Top = (ofMain.Top + (ofMain.Height) / 2) - (Me.Height / 2)
        Me.Left = (ofMain.Left + (ofMain.Width) / 2) - (Me.Width / 2)

        ' load ini settings
        Call LoadDialogSettingsFromFile(Me, True, True, True)

        Me.Text = "P:" & mProject.ID.ToString & "-Image Properties"

        If mImage IsNot Nothing Then
        With mImage
            txtGuid.Text = .globalID
            txtImageFile.Text = .ImageFile
            txtImageWidth.Text = .ImageRect.Width
            txtImageHeight.Text = .ImageRect.Height

            chkDisplayBorder.Checked = .DisplayBorderLine
            ' The list index is used as the numeric line style, so the designer's item order must
            ' match the style values, with Solid as 0.
            cboBorderStyle.SelectedIndex = .ImageBorderLineStyle.LineDashStyle
            nudBorderLineWidth.Value = CDec(.ImageBorderLineStyle.LineWidthInches)

            ' Same rule for size mode: the item order must match the SizeMode values.
            cboSizeMode.SelectedIndex = .ImagePictureBox.SizeMode
            ' Must stay after the assignments above, because setting Checked and SelectedIndex
            ' fires the change handlers, which enable Apply.
            btnApply.Enabled = False
        End With
        End If
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        With mImage
            .DisplayBorderLine = chkDisplayBorder.Checked
            .ImageBorderLineStyle.LineDashStyle = cboBorderStyle.SelectedIndex
            .ImageBorderLineStyle.SetLineWidthInches(CSng(nudBorderLineWidth.Value), sPixelsXPerInch)

            ' The picture box and the stored ImageSizeMode take the same index so they stay in
            ' step.
            .ImagePictureBox.SizeMode = cboSizeMode.SelectedIndex
            .ImageSizeMode = cboSizeMode.SelectedIndex
            ' Redraw only after all values are written, so the chart shows the new settings.
            mProject.ProjChart.pbxChartRefresh()
            btnApply.Enabled = False
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Apply stays enabled while an edit is not yet written.
        If btnApply.Enabled Then btnApply_Click(sender, e)
        Me.Close()
    End Sub

    Private Sub cboSizeMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSizeMode.SelectedIndexChanged
        btnApply.Enabled = True
    End Sub

    Private Sub nudBorderLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBorderLineWidth.ValueChanged
        btnApply.Enabled = True
    End Sub

    Private Sub cboBorderStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBorderStyle.SelectedIndexChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkDisplayBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisplayBorder.CheckedChanged
        btnApply.Enabled = True
    End Sub
End Class
