''' <summary>
''' Binds the accounting table of a passed day-accounting dataset to a grid that allows single-row
''' selection and does not auto-size its columns. On load the form centers itself over the main
''' form, restores saved dialog settings, and sets the pushpin image to match its TopMost state.
''' Closing the form saves the settings. The pin button toggles TopMost and swaps the image. The
''' grid's first paint sets a flag.
''' </summary>
Public Class frmTableAccountingByDate
    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean
    Private bGridViewLoaded As Boolean = False


    Public Sub New(ByVal pProject As cDalreliaProject, _
                   ByVal pDsAccounting As dsDayAccounting)

        InitializeComponent()
        mProject = pProject

        ' With no dataset, the grid stays unbound but the project reference is still kept.
        If pDsAccounting Is Nothing Then Exit Sub

        dgvAccounting.DataSource = pDsAccounting
        dgvAccounting.DataMember = pDsAccounting.TableAccounting.TableName
        dgvAccounting.MultiSelect = False
        dgvAccounting.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

    End Sub

    Private Sub frmTableAccountingByDate_FormClosing(ByVal sender As Object, _
                                                     ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmTableAccountingByDate_Load(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers on ofMain; for example, a main Top of 100, a main Height of 600 and a dialog
        ' Height of 200 give 100 + 300 - 100 = 300.
        Top = ofMain.Top + ofMain.Height / 2 - Height / 2
        Left = ofMain.Left + ofMain.Width / 2 - Width / 2

        ' Runs after centering, so any position it applies takes precedence.
        Call LoadDialogSettingsFromFile(Me, True, True, True)

        ' PushpinHS2 marks the pinned state and PushpinHS1 the unpinned one, the same pairing used
        ' by btnTopmost_Click.
        If Me.TopMost = True Then
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        Else
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        End If
        bFormLoaded = True


    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub dgvAccounting_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvAccounting.Paint

        ' Only set here and never reset, so it records the first paint.
        If Not bGridViewLoaded Then bGridViewLoaded = True

    End Sub

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click

        If Me.TopMost = True Then
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If

    End Sub
End Class
