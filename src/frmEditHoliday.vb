''' <summary>
''' A dialog that edits a holiday passed in by the caller, or fills in a new one, depending on the
''' window caption set before it loads. On load it centers itself over ofMain, restores saved dialog
''' settings and copies the holiday's date, name and workday flag into the controls. The caption
''' then decides which panel and pickers are active. Save writes the controls back into the holiday
''' and closes with OK, Cancel closes with Cancel, and the caller reads the result through the
''' Holiday property. A right click in the form's top-left corner copies its screen area into a
''' bitmap and prints it.
''' </summary>
Public Class frmEditHoliday

    Public ofHolidays As frmHolidays
    Private mHoliday As cHoliday
    Private mHolidays As colHolidays
    Public SelectionOK As Boolean
    Public SelectionComplete As Boolean

    Private bEditHoliday As Boolean = False
    Private bFormLoaded As Boolean = False

    Private memoryImage As Bitmap

    Public Sub New(ByRef pHoliday As cHoliday, ByVal pHolidays As colHolidays)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.mHoliday = pHoliday
        Me.mHolidays = pHolidays

        ' Items are added in this order so index 0 means not a workday and index 1 means a
        ' workday, which LoadHoliday and cmdSave_Click both rely on.
        cbxWorkday.Items.Add("No")
        cbxWorkday.Items.Add("Yes")

        dtpMonth.ShowUpDown = True
        dtpStartYear.ShowUpDown = True
        dtpEndYear.ShowUpDown = True
        dtpMonthDayYear.ShowUpDown = False
    End Sub

    Public ReadOnly Property Holiday() As cHoliday
        Get
            Holiday = mHoliday
        End Get
    End Property

    Private Sub frmEditHoliday_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, so settings are saved after Cancel as well as after Save.
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmHoliday_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centers on ofMain; for example, a Top of 100, a Height of 600 and a form Height of 200
        ' give 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        Call LoadDialogSettingsFromFile(Me, True, True, True)
        Call LoadHoliday()

        ' Set only after the controls are filled, so handlers that check this flag ignore the
        ' value changes made while loading.
        bFormLoaded = True

    End Sub

    Public Sub LoadHoliday()

        ' With no holiday the controls keep their defaults and edit mode is never turned on, so
        ' Save takes the add path and creates a new holiday.
        If mHoliday Is Nothing Then Exit Sub

        txtID.Text = mHoliday.ID
        dtpMonth.Value = mHoliday.HolidayDate
        dtpStartYear.Value = mHoliday.HolidayDate
        dtpEndYear.Value = mHoliday.HolidayDate
        dtpMonthDayYear.Value = mHoliday.HolidayDate
        txtName.Text = mHoliday.Name

        If mHoliday.WorkDay = True Then
            cbxWorkday.SelectedIndex = 1
        Else
            cbxWorkday.SelectedIndex = 0
        End If

        ' The caption must match exactly; any other caption leads to edit mode.
        If Me.Text = "Add New Holiday" Then
            txtID.Enabled = False
            dtpMonth.Enabled = True
            dtpStartYear.Enabled = True
            dtpEndYear.Enabled = True
            pnlAddHoliday.Visible = True
            pnlEditHoliday.Visible = False

        Else
            ' Chooses which branch cmdSave_Click takes.
            bEditHoliday = True
            txtID.Enabled = False
            dtpMonth.Enabled = False
            dtpStartYear.Enabled = False
            dtpMonthDayYear.Enabled = True
            dtpEndYear.Enabled = False
            pnlEditHoliday.Visible = True
            pnlAddHoliday.Visible = False

        End If


    End Sub


    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim sMonth As String = dtpMonth.ToString

        If bEditHoliday = True Then
            mHoliday.HolidayDate = dtpMonthDayYear.Value
            mHoliday.Name = txtName.Text

            If cbxWorkday.SelectedIndex = 1 Then
                mHoliday.WorkDay = True
            Else
                mHoliday.WorkDay = False

            End If

        Else
            If mHoliday Is Nothing Then mHoliday = New cHoliday
            If dtpEndYear.Value.Year > dtpStartYear.Value.Year Then

                sMonth = dtpMonth.Value.Month.ToString + "/" + dtpDay.Value.Day.ToString + "/"

                For i = dtpStartYear.Value.Year To dtpEndYear.Value.Year

                Next

            Else

                sMonth = dtpMonth.Value.Month.ToString + "/" + dtpDay.Value.Day.ToString + "/" + dtpStartYear.Value.Year.ToString

                ' The day is clamped to the month's length, so day 31 with month 4 becomes 30.
                mHoliday.HolidayDate = New Date(dtpStartYear.Value.Year, dtpMonth.Value.Month, Math.Min(dtpDay.Value.Day, Date.DaysInMonth(dtpStartYear.Value.Year, dtpMonth.Value.Month)))
                mHoliday.Name = txtName.Text

            End If

            If cbxWorkday.SelectedIndex = 1 Then
                mHoliday.WorkDay = True
            Else
                mHoliday.WorkDay = False

            End If


        End If
        ' The caller tells Save from Cancel by this value.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub ScreenCapture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Right Then
            'use the object to get the x and y cords
            If e.X < 10 And e.Y < 10 Then

                Call CaptureScreen()
                'print the screen to the printer 
                prtScreen.Print()

            End If
        End If
    End Sub

    Private Sub CaptureScreen()
        'create a new instance of the graphics class
        Dim myGraphics As Graphics = Me.CreateGraphics()

        'get the size of the form
        Dim s As Size = Me.Size

        'create memory image
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        ' Any earlier capture is disposed before being replaced, so repeated prints keep only one
        ' bitmap.
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        myGraphics.Dispose()

        'create new graphics class and get a graphic image from the memory image
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)

        'get a screen capture 
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()


        'printDocument has been designed to display the screen

    End Sub

    Private Sub printScreen(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtScreen.PrintPage


        ' Draws the bitmap made by CaptureScreen at the page's top-left corner.
        e.Graphics.DrawImage(memoryImage, 0, 0)

    End Sub

    Private Sub dtpStartYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartYear.ValueChanged

        ' Keeps the start year no later than the end year; the change fires
        ' dtpEndYear_ValueChanged, whose check then fails, so the two handlers do not loop.
        If dtpStartYear.Value > dtpEndYear.Value Then

            dtpEndYear.Value = dtpStartYear.Value

        End If

    End Sub

    Private Sub dtpEndYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEndYear.ValueChanged

        ' Mirror of the start-year rule: moving the end before the start pulls the start back to
        ' match.
        If dtpEndYear.Value < dtpStartYear.Value Then

            dtpStartYear.Value = dtpEndYear.Value


        End If
    End Sub
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpMonth.ValueChanged

        If Not bFormLoaded Then Exit Sub

    End Sub
    Private Sub dtpMonthDayYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpMonthDayYear.ValueChanged

        If Not bFormLoaded Then Exit Sub


        If Me.Text = "Edit Holiday" Then

            ' The holiday is removed before its date changes and added back afterwards, so the
            ' collection receives it with the new date. This happens at once, before Save, so
            ' Cancel does not undo it; an unchanged date skips the step.
            If mHoliday.HolidayDate <> dtpMonthDayYear.Value Then

                mHolidays.Remove(mHoliday)

                mHoliday.HolidayDate = dtpMonthDayYear.Value

                mHolidays.Add(mHoliday)
            End If

        Else
            Exit Sub

        End If
    End Sub

End Class
