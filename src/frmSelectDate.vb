Public Class frmSelectDate
    Dim memoryImage As Bitmap

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.mvwCal.SetDate(Today.Date)

    End Sub
    Public Sub New(ByVal pDate As Date)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.mvwCal.SetDate(pDate)

    End Sub

    Private Sub mvwCal_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mvwCal.DateChanged
        ' Re-selecting only e.Start turns a dragged range into its first day, so one date is
        ' always selected. A single day is left as it is: SetDate raises DateChanged again.
        If e.End.Date <> e.Start.Date Then mvwCal.SetDate(e.Start.Date)
    End Sub


    Private Sub frmSelectDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
    End Sub

    ''' <summary>
    ''' This handles clicks on both the calendar and the form. e.X and e.Y are relative to whichever
    ''' raised it.
    ''' </summary>
    Private Sub ScreenCapture_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mvwCal.MouseDown, Me.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The capture must run before Print, because the PrintPage handler draws memoryImage.
            If e.X < 10 And e.Y < 10 Then
                ' To make the tricky screen capture
                CaptureScreen()
                ' To print the result
                prtScreen.Print()

            End If
        End If

    End Sub
    Private Sub CaptureScreen()
        ' This copies the screen at the form's outer bounds, title bar included, so any window
        ' lying over the form is captured too.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        ' Create a graphics object from the form.
        Dim s As Size = Me.Size
        ' Get the size of the form.
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        ' Create a bitmap object.
        myGraphics.Dispose()
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        ' Create the graphics object from the image
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        ' Copy screen image to the memory image.
        memoryGraphics.Dispose()
    End Sub

    Private Sub printScreen(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtScreen.PrintPage
        ' The image is drawn at the page origin. HasMorePages is left false, so only one page
        ' prints.
        e.Graphics.DrawImage(memoryImage, 0, 0)
        ' Draw the image into the graphics object for printing
    End Sub


End Class
