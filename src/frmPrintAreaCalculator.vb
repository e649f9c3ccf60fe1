''' <summary>
''' Print area calculator of a print zone, opened from the zone dialog: for a number of days and
''' rows at their inches per day and per row and their print scales, the printed width and height
''' of the chart (the height with the calendars the zone prints and the resource graph) and the
''' pages across and down they take on the zone's page print area, counted as the zone's page
''' layout counts them. It starts from the zone's own span, sizes and scales and changes nothing.
''' </summary>
Public Class frmPrintAreaCalculator

    Private mPrintZone As cPrintZone
    Private bFormLoaded As Boolean = False

    Public Sub New(ByVal pPrintZone As cPrintZone)

        ' This call is required by the designer.
        InitializeComponent()

        mPrintZone = pPrintZone
    End Sub

#Region " Form Methods "

    Private Sub frmPrintAreaCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, False, False)

        If mPrintZone Is Nothing Then Exit Sub
        Try
            With mPrintZone
                txtDays.Text = CStr(.SpanDays)
                txtInchesPerDay.Text = Format(.InchesPerDay, "0.000")
                txtScaleDay.Text = Format(.PrintScaleDay, "0.00")
                ' Rows are counted as the zone dialog counts them: display rows from start to end.
                txtRows.Text = CStr(.EndRow.DisplayRowNumber - .StartRow.DisplayRowNumber + 1)
                txtInchesPerRow.Text = Format(.InchesPerRow, "0.000")
                txtScaleRow.Text = Format(.PrintScaleRow, "0.00")
                txtPrintAreaWidth.Text = Format(.PrintAreaWidthInches, "0.00")
                txtPrintAreaHeight.Text = Format(.PrintAreaHeightInches, "0.00")
                txtCalendarHeight.Text = Format(FixedHeightInches(), "0.00")
            End With
        Catch ex As Exception
            MsgBox("Print Area Calculator Error:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        bFormLoaded = True
        Calculate()
    End Sub

    Private Sub frmPrintAreaCalculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDays.TextChanged, txtInchesPerDay.TextChanged, txtScaleDay.TextChanged, txtRows.TextChanged, txtInchesPerRow.TextChanged, txtScaleRow.TextChanged
        If bFormLoaded = False Then Exit Sub
        Calculate()
    End Sub

#End Region

#Region " Calculation "

    ''' <summary>
    ''' The height printed besides the rows: the calendars the zone prints at the top and bottom and
    ''' the resource graph when the chart shows it.
    ''' </summary>
    Private Function FixedHeightInches() As Single
        Dim lProject As cDalreliaProject = mPrintZone.Project
        Dim lHeight As Single = 0
        If mPrintZone.PrintCalendarAtTop Then lHeight += lProject.ProjSpan.CalendarHeightInches
        If mPrintZone.PrintCalendarAtBottom Then lHeight += lProject.ProjSpan.CalendarHeightInches
        If lProject.mDisplayResourceGraph Then lHeight += mPrintZone.Chart.ResourceGraphHeightInches
        Return lHeight
    End Function

    ''' <summary>
    ''' Width = days × inches per day × day scale; height = (calendars and graph + rows × inches
    ''' per row) × row scale. For example: 40 days of 0.25 inch at scale 1 are 10 inches, two pages
    ''' across on a 9 inch print area. A value that is not a number above 0 leaves the results empty.
    ''' </summary>
    Private Sub Calculate()
        Dim lDays, lInchesPerDay, lScaleDay As Single
        Dim lRows, lInchesPerRow, lScaleRow As Single

        txtWidth.Text = ""
        txtPagesAcross.Text = ""
        txtHeight.Text = ""
        txtPagesDown.Text = ""

        If PositiveValue(txtDays.Text, lDays) And PositiveValue(txtInchesPerDay.Text, lInchesPerDay) And PositiveValue(txtScaleDay.Text, lScaleDay) Then
            Dim lChartWidth As Single = lDays * lInchesPerDay
            txtWidth.Text = Format(lChartWidth * lScaleDay, "0.00")
            txtPagesAcross.Text = CStr(cDalreliaProject.PrintPagesFor(lChartWidth, lInchesPerDay, lScaleDay, mPrintZone.PrintAreaWidthInches))
        End If

        If PositiveValue(txtRows.Text, lRows) And PositiveValue(txtInchesPerRow.Text, lInchesPerRow) And PositiveValue(txtScaleRow.Text, lScaleRow) Then
            Dim lChartHeight As Single = FixedHeightInches() + lRows * lInchesPerRow
            txtHeight.Text = Format(lChartHeight * lScaleRow, "0.00")
            txtPagesDown.Text = CStr(cDalreliaProject.PrintPagesFor(lChartHeight, lInchesPerRow, lScaleRow, mPrintZone.PrintAreaHeightInches))
        End If
    End Sub

    Private Function PositiveValue(ByVal pText As String, ByRef pValue As Single) As Boolean
        If Not IsNumeric(pText) Then Return False
        pValue = CSng(pText)
        Return pValue > 0
    End Function

#End Region

End Class
