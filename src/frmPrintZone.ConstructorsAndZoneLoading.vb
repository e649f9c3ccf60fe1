' Builds the print-zone settings form from either a project or a single print zone, and rebuilds
' it when a different zone is chosen. The constructors and the Load/Display methods set the shared
' fields mProject, mChart, mPrintZones and mPrintZone, then call InitForm. InitForm fills the
' zone, printer and paper-size lists, reads the printer settings through LoadPrinterInfo, and
' copies the zone's flags into the check boxes. Printer problems go to PrinterError, which can
' move one zone, or every zone on the same printer, to a new printer and can turn off later error
' dialogs. InitForm does nothing until mPrintZone is set.
Partial Public Class frmPrintZone
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Project constructor: uses the chart's currently selected zone, restores the saved window
    ''' position and leaves the form hidden.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Try

            ' mProject is assigned first because the caption and every later field are read
            ' through it.
            mProject = pProject
            Me.Text = "P:" & mProject.ID.ToString & "-PrintZone"
            mChart = mProject.ProjChart
            mPrintZones = mChart.PrintZones
            mProperties = mProject.Properties

            ' If the chart has no selected zone this is Nothing, and InitForm returns without
            ' filling anything.
            mPrintZone = mChart.SelectedPrintZone
            InitForm()

            ' An empty saved location takes the form's own location, and a negative coordinate
            ' becomes 10, so a saved (-40, 120) opens at (10, 120).
            If mProject.mPrintZoneDisplayLocation.IsEmpty Then mProject.mPrintZoneDisplayLocation = Me.Location
            If mProject.mPrintZoneDisplayLocation.X < 0 Then mProject.mPrintZoneDisplayLocation.X = 10
            If mProject.mPrintZoneDisplayLocation.Y < 0 Then mProject.mPrintZoneDisplayLocation.Y = 10
            Me.Location = mProject.mPrintZoneDisplayLocation
            Me.Hide()

        Catch ex As Exception

            PrinterError("New PrintZoneError: " & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Shows the printer error dialog unless it has been turned off, and on OK applies the printer
    ''' chosen there.
    ''' </summary>
    Private Sub PrinterError(Optional ByVal pMessage As String = "")

        ' The dialog is created before the check, so the early return must dispose it too.
        Dim frmError As New frmPrinterError(mPrintZone.PrintProject, pMessage)
        Dim dlgResult As DialogResult

        If mDontShowPrinterErrorDialog Then
            frmError.Dispose()
            Return
        End If

        dlgResult = frmError.ShowDialog
        If dlgResult = Windows.Forms.DialogResult.OK Then

            Dim pz As cPrintZone
            Dim newPrinter As String = frmError.NewPrinterName
            Dim oldPrinter As String = mPrintZone.PrinterName

            ' Every zone whose printer name equals the current zone's old name is switched,
            ' including the current zone itself.
            If frmError.ChangePrinterForAllPrintZones Then

                ' An empty new name leaves all zones unchanged.
                If newPrinter <> "" Then

                    For Each pz In mPrintZones.PrintZoneList
                        If pz.PrinterName = oldPrinter Then
                            pz.PrinterName = newPrinter
                        End If
                    Next

                    ' Printer info is reloaded after the rename so the lists match the new
                    ' printer.
                    LoadPrinterInfoForPrinter()

                    ' The index counts the items before the first match, so items A, B, C with B
                    ' chosen give 1.
                    With cboPrinter
                        Dim i As Integer = 0
                        Dim item As Object
                        For Each item In .Items
                            If CStr(item) = newPrinter Then
                                Exit For
                            End If
                            i = i + 1
                        Next
                        .SelectedIndex = i
                    End With
                End If
            Else
                If newPrinter <> "" Then

                    mPrintZone.PrinterName = newPrinter
                    LoadPrinterInfoForPrinter()
                    With cboPrinter
                        Dim i As Integer = 0
                        Dim item As Object
                        For Each item In .Items
                            If CStr(item) = newPrinter Then
                                Exit For
                            End If
                            i = i + 1
                        Next
                        .SelectedIndex = i
                    End With
                End If
            End If

            ' we want to bypass any further error messages
            If frmError.DontShowErrorAgain Then
                ' The flag lasts as long as the form, so later calls dispose the dialog without
                ' showing it.
                mDontShowPrinterErrorDialog = True
            End If

        End If

        frmError.Dispose()

    End Sub
    ''' <summary>
    ''' Zone constructor: takes the project and chart from the zone itself and does not restore the
    ''' saved window position.
    ''' </summary>
    Public Sub New(ByVal pPrintZone As cPrintZone)

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Try

            mPrintZone = pPrintZone
            mProject = mPrintZone.Project
            mChart = mPrintZone.Chart
            mPrintZones = mChart.PrintZones

            InitForm()

        Catch ex As Exception

            MsgBox("New Print Zone Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' The zone argument is only checked for Nothing; Display shows whichever zone the form already
    ''' holds.
    ''' </summary>
    Public Sub DisplayPrintArea(ByVal pPrintZone As cPrintZone)
        If pPrintZone Is Nothing Then Exit Sub
        Call Display()
    End Sub

    ''' <summary>
    ''' tInit True rebuilds the form even for the current zone; otherwise it is rebuilt only when
    ''' the zone changes.
    ''' </summary>
    Public Sub DisplayPrintZone(ByVal pPrintZone As cPrintZone, ByVal tInit As Boolean)

        If pPrintZone Is Nothing Then Exit Sub
        Try

            Me.Location = mProject.mPrintZoneDisplayLocation

            ' With no zone loaded yet, the given zone becomes the chart's selected zone and the
            ' form is built for it.
            If mPrintZone Is Nothing Then
                mPrintZone = pPrintZone
                mPrintZone.Selected = True
                mChart = mPrintZone.Chart
                mChart.SelectedPrintZone = pPrintZone
                InitForm()
            Else
                If tInit Or Not (mPrintZone.Equals(pPrintZone)) Then
                    mPrintZone = pPrintZone
                    mPrintZone.Selected = True
                    mChart = mPrintZone.Chart
                    mChart.SelectedPrintZone = pPrintZone
                    InitForm()
                End If
            End If

        Catch ex As Exception

            MsgBox("Display PrintZone Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

        ' Display still runs after a caught error.
        Call Display()

    End Sub
    ''' <summary>
    ''' Same zone switch as DisplayPrintZone, but it neither moves nor shows the form.
    ''' </summary>
    Public Sub LoadPrintZone(ByVal pPrintZone As cPrintZone)

        If pPrintZone Is Nothing Then Exit Sub
        Try

            If mPrintZone Is Nothing Then
                mPrintZone = pPrintZone
                mPrintZone.Selected = True
                mChart = mPrintZone.Chart
                mChart.SelectedPrintZone = pPrintZone
                InitForm()
            Else
                If Not (mPrintZone.Equals(pPrintZone)) Then
                    mPrintZone = pPrintZone
                    mPrintZone.Selected = True
                    mChart = mPrintZone.Chart
                    mChart.SelectedPrintZone = pPrintZone
                    InitForm()
                End If
            End If

        Catch ex As Exception

            MsgBox("Load PrintZone Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Like the two-argument overload with tInit False, but it also sets the day-row scale of the
    ''' current zone before showing it.
    ''' </summary>
    Public Sub DisplayPrintZone(ByVal pPrintZone As cPrintZone)

        If pPrintZone Is Nothing Then Exit Sub
        Try

            Me.Location = mProject.mPrintZoneDisplayLocation

            If mPrintZone Is Nothing Then
                mPrintZone = pPrintZone
                mPrintZone.Selected = True
                mChart = mPrintZone.Chart
                mChart.SelectedPrintZone = pPrintZone
                InitForm()
            Else
                If Not (mPrintZone.Equals(pPrintZone)) Then
                    mPrintZone = pPrintZone
                    mPrintZone.Selected = True
                    mChart = mPrintZone.Chart
                    mChart.SelectedPrintZone = pPrintZone
                    InitForm()
                End If
            End If
            mPrintZone.SetDayRowScale()
        Catch ex As Exception

            MsgBox("Display PrintZone Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

        Call Display()

    End Sub
    Private Sub InitForm()

        If mPrintZone Is Nothing Then Exit Sub

        If mProject Is Nothing Then
            Debug.Print("Invalid Project - Print Project")
            Exit Sub
        End If

        Try

            ' Properties and the zone list are read again because the constructors and zone
            ' switches may have changed mChart or mProject.
            mProperties = mProject.Properties
            mPrintZones = mChart.PrintZones

            If mProperties Is Nothing Then
                Debug.Print("Invalid Properties - PrintZone Init")
                Exit Sub
            End If

            Call LoadPrintZonesComboBox()
            Call LoadPrinterComboBox()
            Dim tPaperName As String = mPrintZone.PageSize.PaperName
            ' The paper list comes from the zone's printer settings, and the zone's current paper
            ' name is passed in with it.
            LoadPrintSizes(mPrintZone.PageDefaults.PrinterSettings.PaperSizes, tPaperName)

            LoadPrinterInfo()

            ' Row stripes and the copy count are reset every time and are not read from the zone.
            chkPrintRowStripes.Checked = False
            chkMarginDisplay.Checked = mPrintZone.DisplayMargins
            chkPrintCalendarAtTop.Checked = mPrintZone.PrintCalendarAtTop
            chkPrintCalendarAtBottom.Checked = mPrintZone.PrintCalendarAtBottom
            chkPrintCalendarOnRows.Checked = mPrintZone.PrintCalendarOnRows
            txtCopies.Text = "1"
        Catch ex As Exception

            MsgBox("Init PrintZone Form Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub
    ''' <summary>
    ''' Loads the printer details under a wait cursor and routes an invalid printer to PrinterError.
    ''' </summary>
    Private Sub LoadPrinterInfo()
        Dim tCursor As Cursor

        If mPrintZone Is Nothing Then Exit Sub

        tCursor = Cursor

        Try
            Cursor = Cursors.WaitCursor

            ' bFormLoaded is False while the printer loads and is set True afterwards, even when
            ' loading failed.
            bFormLoaded = False
            If mPrintZone.PageDefaults.PrinterSettings.IsValid Then
                LoadPrinterInfoForPrinter()
            Else
                ' Through PrinterError the user may pick a replacement printer, which is then
                ' loaded.
                PrinterError("Error - Load Printer Info:")
            End If

        Catch ex As Exception

            PrinterError("Error - Load Printer Info:" & ex.Message)
            ' The cursor is restored here and again below, so it returns on both paths.
            Me.Cursor = tCursor

        End Try

        bFormLoaded = True
        Me.Cursor = tCursor

    End Sub

End Class
