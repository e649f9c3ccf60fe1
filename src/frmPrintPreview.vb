Imports System.Math
Imports System.Drawing.Drawing2D


''' <summary>
''' Preview dialog. Page and margin bounds are computed once at construction; the scale is
''' recomputed on every paint so the page always fills the picture box.
''' </summary>
Public Class frmPrintPreview

REM PRIVATE VARIABLES

    Private mPropertiesChart As cPropertiesChart
    Private mProject As cDalreliaProject
    Private mZone As cPrintZone

    Private mPageBounds As Rectangle
    Private mMarginBounds As Rectangle


    Private mMarginLeft As Single
    Private mMarginRight As Single
    Private mMarginTop As Single
    Private mMarginBottom As Single

    Private mScaleX As Single
    Private mScaleY As Single


REM PUBLIC INTERFACE


    Public Sub New(ByVal pProject As cDalreliaProject, _
                   ByVal pPropertiesChart As cPropertiesChart, _
                   Optional ByVal pPrintZone As cPrintZone = Nothing)

        InitializeComponent()

        mPropertiesChart = pPropertiesChart
        mProject = pProject
        mZone = pPrintZone

        ' InitForm reads the fields assigned above, so it must run after them.
        InitForm()

    End Sub

    Private Sub pbxPrintPreview_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxPrintPreview.Paint

        '-----------------------------------------------------------------
        'Purpose:   Draw a preview of the document into the picture box
        '           using the WYSIWYG methodology.
        '-----------------------------------------------------------------
        'Inputs:    e       The event arguments from the Paint method
        'Returns:   N/A
        '-----------------------------------------------------------------

        Dim lOK As Boolean

        Dim lPrintDoc1 As New System.Drawing.Printing.PrintDocument
        Dim g As System.Drawing.Graphics = e.Graphics

        'Set up the scaling for displaying the preview.
        mScaleX = pbxPrintPreview.ClientRectangle.Width / mPageBounds.Width
        ' X and Y scale independently, so the page is stretched to the box rather than keeping its
        ' aspect ratio. E.g. a 683-pixel-wide box over an 850-unit page gives 0.804.
        mScaleY = pbxPrintPreview.ClientRectangle.Height / mPageBounds.Height

        txtScaleX.Text = Format(mScaleX, "0.000")
        txtScaleY.Text = Format(mScaleY, "0.000")

        txtPageSize.Text = mPropertiesChart.PrintPageSettings.PaperSize.ToString

        'Create a Matrix to represent the scaling transformation.
        Dim m As New Matrix()

        m.Scale(mScaleX, mScaleY)
        ' Matrix.Translate prepends by default, so the margin offset is applied before the scale
        ' and is scaled with the page. The /100 treats margins as hundredths of an inch: 100 at 96
        ' DPI shifts 96 pixels.
        m.Translate(mMarginLeft * g.DpiX / 100, mMarginTop * g.DpiY / 100)


        'Make the graphics use the new transformation matrix.
        g.Transform = m


        'Draw the preview of the document.
        sPrinting = True
        ' These shared flags are set only while the page is drawn and are cleared afterwards.
        sPrintRowMode = ePrintRowMode.VisibleRows

        lOK = mProject.PrintProjectPage(0, _
                                        g, _
                                        lPrintDoc1, _
                                        mPageBounds, _
                                        mMarginBounds, _
                                        mPropertiesChart.PrintPageSettings, _
                                        1, _
                                        mZone)


        sPrinting = False

        m.Dispose()
        lPrintDoc1.Dispose()
    End Sub

    ReadOnly Property PreviewGraphics() As System.Drawing.Graphics
        Get
            ' Each call returns a new Graphics that the caller must dispose.
            Return pbxPrintPreview.CreateGraphics
        End Get
    End Property

    Private Sub pbxPrintPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxPrintPreview.Resize

        '-----------------------------------------------------------------
        'Purpose:   Provide the correct scaling when the window has been 
        '           resized.
        '-----------------------------------------------------------------
        'Inputs:    e       The event arguments from the Resize event
        'Returns:   N/A
        '-----------------------------------------------------------------

        'Make the picture box fill the client area of the form.
        pbxPrintPreview.Width = Me.ClientRectangle.Width - 1
        ' The panel is docked at the bottom, so its height is taken out of the preview area.
        pbxPrintPreview.Height = Me.ClientRectangle.Height - 1 - Panel1.Height

        'Make the picture box redraw itself.
        Me.Refresh()

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmPrintPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings restored here are the ones saved on closing.
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub InitForm()
        '-----------------------------------------------------------------
        'Purpose:   Initialize the form variables.  In particular, find
        '           the mPageBounds and the mMarginBounds used for the
        '           printing.
        '-----------------------------------------------------------------

        If mPropertiesChart Is Nothing Then
            ' Without chart settings the page and margin bounds stay empty.
            Exit Sub
        End If

        'Get the page bounds from the project.
        mPageBounds = mProject.GetPrintPageBounds(New System.Drawing.Point(0, 0), _
                                                  mPropertiesChart.PrintPageSettings, _
                                                  1, mZone)


        ' Margin bounds are derived from the page bounds, so they must be computed second.
        mMarginBounds = mProject.GetMarginBounds(mPageBounds, mPropertiesChart.PrintPageSettings)

        ' Margins are copied once here; later changes are seen only by a new dialog.
        mMarginLeft = PrintingLeftMargin
        mMarginRight = PrintingRightMargin
        mMarginTop = PrintingTopMargin
        mMarginBottom = PrintingBottomMargin

    End Sub

    ''' <summary>
    ''' The margins of the chart's page settings, in hundredths of an inch.
    ''' </summary>
    Private ReadOnly Property PrintingLeftMargin() As Single
        Get
            Return mPropertiesChart.PrintPageSettings.Margins.Left
        End Get
    End Property

    Private ReadOnly Property PrintingRightMargin() As Single
        Get
            Return mPropertiesChart.PrintPageSettings.Margins.Right
        End Get
    End Property

    Private ReadOnly Property PrintingTopMargin() As Single
        Get
            Return mPropertiesChart.PrintPageSettings.Margins.Top
        End Get
    End Property

    Private ReadOnly Property PrintingBottomMargin() As Single
        Get
            Return mPropertiesChart.PrintPageSettings.Margins.Bottom
        End Get
    End Property

End Class
