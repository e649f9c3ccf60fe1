' Lets the user apply one printer and one paper size to the print zones checked in a list, and
' toggle each zone's batch flag. The constructor fills the zone list first, gathering every zone's
' custom paper sizes, then the printer combo, then the paper sizes; that order matters because
' LoadPrintSizes merges those gathered custom sizes in. Picking a printer points mPageDefaults at
' it and rebuilds mPageSizes, whose paper names are what cboPageSize shows. OK looks the chosen
' name up in mPageSizes and writes printer and size into each checked zone and its row.
Imports System.Drawing.Printing

Public Class frmPrinterChangeBatchPrinter
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zones shown in the list; rows carry the zone ID so handlers can fetch the zone back through
    ''' Item.
    ''' </summary>
    Private mPrintZones As colPrintZones
    ''' <summary>
    ''' Read by the caller; set from the combo on a printer change or OK, or to a fixed message when
    ''' no zones are passed.
    ''' </summary>
    Public NewPrinterName As String
    ''' <summary>
    ''' Page settings whose PrinterName follows the combo, so its PaperSizes are those of the
    ''' selected printer.
    ''' </summary>
    Private mPageDefaults As PageSettings
    Private mPageOrientation As Integer
    Private mPaperSource As PaperSource
    Private mPaperSize As PaperSize
    ''' <summary>
    ''' Paper name to PaperSize for the selected printer plus the custom sizes; rebuilt by each
    ''' LoadPrintSizes and read by OK.
    ''' </summary>
    Private mPageSizes As SortedList(Of String, PaperSize)
    ''' <summary>
    ''' Values view of mPageSizes, so custom sizes added after it is taken still appear when it is
    ''' enumerated.
    ''' </summary>
    Private mPageSizeList As IList(Of PaperSize)
    ''' <summary>
    ''' Custom sizes of all zones, filled by LoadPrinterListView before any call to LoadPrintSizes.
    ''' </summary>
    Private mCustomPageSizes As SortedList(Of String, PaperSize)
    Private mCustomPageSizeList As IList(Of PaperSize)
    Private WithEvents mPrintProject As System.Drawing.Printing.PrintDocument
    Sub New(ByVal pPrintZones As colPrintZones)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' With no zones nothing else is set up: the lists stay empty and NewPrinterName carries
        ' the message instead of a printer.
        If pPrintZones Is Nothing Then
            Me.Close()
            NewPrinterName = "No Printzones defined"
        ElseIf pPrintZones.Count = 0 Then
            MsgBox("No Printzones defined")
            NewPrinterName = "No Printzones defined"
            Me.Close()
        Else
            mPrintProject = New System.Drawing.Printing.PrintDocument()
            mPageDefaults = mPrintProject.DefaultPageSettings.Clone
            mCustomPageSizes = New SortedList(Of String, PaperSize)
            mCustomPageSizeList = mCustomPageSizes.Values
            mPrintZones = pPrintZones
            Call LoadPrinterListView()
            Call LoadPrinterComboBox()
            ' Selects the default printer's current paper size once the printer combo has been
            ' filled.
            Me.LoadPrintSizes(mPageDefaults.PrinterSettings.PaperSizes, CStr(mPageDefaults.PaperSize.PaperName))
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub LoadPrinterComboBox()
        '------------------------------------------------------------------
        'Purpose:   Load the list of available printers into the combobox
        'Accepts:   
        'Returns:   
        'Modify:    8/9/2010 - Initial Creation
        '           8/10/2010 - Batch Print Change Printer/PageSize
        '------------------------------------------------------------------
        Dim i As Integer = 0
        Dim PrinterName As String
        Try
            ' Setting SelectedIndex to 0 raises cboPrinter_SelectedIndexChanged, which already
            ' loads paper sizes; with no printers installed it throws and the catch below reports
            ' it.
            With cboPrinter
                .Items.Clear()
                For Each PrinterName In Drawing.Printing.PrinterSettings.InstalledPrinters()
                    .Items.Add(PrinterName.ToString)
                Next PrinterName
                ' Make the first item selected by default.
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            MsgBox("Error Loading Printer Installed Printer Information: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub LoadPrinterListView()
        Dim lvwItem As ListViewItem
        Try
            mCustomPageSizes.Clear()
            ' A failing zone is reported inside the loop and the remaining zones still load.
            For Each objPrintZone As cPrintZone In mPrintZones.PrintZoneList
                ' The list holds the custom sizes of every zone. When two custom sizes share a
                ' PaperName, only the first is kept.
                Try
                    For Each objPageSize As PaperSize In objPrintZone.CustomPageSizeList
                        If Not mCustomPageSizes.ContainsKey(objPageSize.PaperName) Then
                            mCustomPageSizes.Add(objPageSize.PaperName, objPageSize)
                        End If
                    Next
                    ' Column layout used elsewhere: 0 ID, 1 batch Yes/No, 2 name, 3 printer, 4
                    ' paper name.
                    lvwItem = Me.lvwPrintzones.Items.Add(objPrintZone.ID.ToString)
                    If objPrintZone.PrintBatch Then
                        lvwItem.SubItems.Add("Yes")
                    Else
                        lvwItem.SubItems.Add("No")
                    End If
                    lvwItem.SubItems.Add(objPrintZone.Name)
                    lvwItem.SubItems.Add(objPrintZone.PrinterName)
                    lvwItem.SubItems.Add(objPrintZone.PageSize.PaperName)
                Catch exZone As Exception
                    MsgBox("PrintZoneBatch Load Error: - " & exZone.Message, MsgBoxStyle.Exclamation)
                End Try
            Next
            lvwPrintZones.Refresh()
        Catch ex As Exception
            ' Failures outside a single zone only go to debug output, with no message to the user.
            Debug.Print("PrintZoneBatch Load Error: - " & ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboPrinter.SelectedItem IsNot Nothing Then
            NewPrinterName = cboPrinter.SelectedItem.ToString
        End If
        ' The zones are changed at once; the form stays open until closed.
        Call ChangePrintZonePrinters()
    End Sub

    Private Sub ChangePrintZonePrinters()
        '--------------------------------------------------------------------------------
        'Purpose:   Change the Printer and Logical Page Size for each printzone selected.
        'Accepts:   
        'Returns:   
        'Modified:  8/9/2010
        '           8/10/2010 - Batch Print Change Printer/PageSize
        '--------------------------------------------------------------------------------
            Try
            Dim pZoneID As Integer = 0

            Dim objPrintZone As cPrintZone
            Dim mItemList As ListView.CheckedListViewItemCollection
            Dim lvwItem As ListViewItem
            mItemList = lvwPrintzones.CheckedItems
            Dim NewPrinterName As String = cboPrinter.SelectedItem
            Dim NewPageSize As String = cboPageSize.SelectedItem
            ' In VB an unselected item (Nothing) equals "", so if either combo has no selection no
            ' zone is touched.
            If NewPrinterName <> "" Then
                If NewPageSize <> "" Then
                    ' Only checked rows are changed; a row whose text is not numeric, or whose ID
                    ' finds no zone, is skipped, so rows "3" and "x" change zone 3 only.
                    For Each lvwItem In mItemList
                        Dim pPrintZoneID As String = lvwItem.Text
                        If IsNumeric(pPrintZoneID) Then
                            pZoneID = CInt(pPrintZoneID)
                            objPrintZone = mPrintZones.Item(pZoneID)
                            If objPrintZone IsNot Nothing Then
                                objPrintZone.PrinterName = NewPrinterName
                                'Set the New Page Size stored as a Name in the Combo and lvwItem.SubItem.
                                'Get the new PageSize from the mPageSizes collection (which was loaded with both the Standard and Custom Page Sizes)
                                objPrintZone.PageSize = mPageSizes.Item(CStr(cboPageSize.SelectedItem))
                                ' As the zone dialog does on a new paper: the print area, then the spans and scales.
                                objPrintZone.ResetPrintPageArea()
                                objPrintZone.SetDayRowScale()
                                ' Keeps the row's printer and paper columns in step with the zone
                                ' just changed.
                                lvwItem.SubItems(3).Text = NewPrinterName
                                lvwItem.SubItems(4).Text = NewPageSize
                            End If
                        End If
                    Next
                    lvwPrintZones.Refresh()
                End If
            End If
        Catch ex As Exception
            ' Any exception ends the loop; zones changed before it keep their new printer and
            ' size.
            MsgBox("Change Printzone Printer Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dialog settings are saved on every close, whether through OK, Cancel or the window
        ' frame.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmPrinterError_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form on ofMain, for example Top 100, Height 600 and form Height 300 give 100
        ' + 300 - 150 = 250; saved settings are loaded after this.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

    Private Sub frmPrinterChangeBatchPrinter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps fixed margins: a 600 by 500 form gives a 578 by 337 list and a 350 wide printer
        ' combo.
        lvwPrintzones.Width = Me.Width - 22
        lvwPrintzones.Height = Me.Height - 163
        cboPrinter.Width = Me.Width - 250
    End Sub

    Private Sub lvwPrintzones_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwPrintzones.MouseClick
        Dim lvwClickedItem As ListViewItem
        Dim lvwButtonClicked As System.Windows.Forms.DialogResult
        Dim ClickedPrintZoneID As Long = 0
        Dim objPrintZone As cPrintZone
        Dim ClickedPrintZoneItems As String
        Dim intID As Integer = 0
        ' Only a right click on a row toggles batch membership, and only after the user answers
        ' Yes.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'Get the single Print Zone the user clicked on
            lvwClickedItem = Me.lvwPrintZones.GetItemAt(e.X, e.Y)
            'Get the ID and Validate that the ID is Numeric
            If Not lvwClickedItem Is Nothing Then
                ClickedPrintZoneItems = lvwClickedItem.Text
                If IsNumeric(ClickedPrintZoneItems) Then
                    intID = CInt(ClickedPrintZoneItems)
                    objPrintZone = mPrintZones.Item(intID)
                    If Not objPrintZone Is Nothing Then
                        'Toggle Batch
                        If objPrintZone.PrintBatch Then
                            lvwButtonClicked = MsgBox("Remove Printzone:" & objPrintZone.ID.ToString & " from Batch Print?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Remove From Batch?")
                            If lvwButtonClicked = Windows.Forms.DialogResult.Yes Then
                                objPrintZone.PrintBatch = False
                                ' Column 1 is the batch column; answering No leaves both zone and
                                ' row as they were.
                                lvwClickedItem.SubItems(1).Text = "No"
                            End If
                        Else
                            lvwButtonClicked = MsgBox("Add Printzone:" & objPrintZone.ID.ToString & " to Batch Print?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add to Batch?")
                            If lvwButtonClicked = Windows.Forms.DialogResult.Yes Then
                                objPrintZone.PrintBatch = True
                                lvwClickedItem.SubItems(1).Text = "Yes"
                            End If
                        End If
                        lvwPrintzones.Refresh()
                    End If
                End If
            End If
        End If

    End Sub

#Region "Page Size Information"


    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged

        ' Loading a printer's paper sizes can be slow, so a wait cursor is shown until the default
        ' cursor is restored below.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' A Nothing selection throws here and is reported by the catch, leaving the paper
            ' sizes as they were.
            NewPrinterName = cboPrinter.SelectedItem.ToString
            'Set the printer name to the selected printer here
            mPageDefaults.PrinterSettings.PrinterName = NewPrinterName
            ' The selected paper name is passed on so the same-named size is selected again for the
            ' new printer.
            Dim strPaperName As String = mPageDefaults.PaperSize.PaperName
            ' Carries the current choice over so a same-named size is selected for the new
            ' printer, for example Letter stays Letter.
            If cboPageSize.SelectedItem IsNot Nothing Then strPaperName = CStr(cboPageSize.SelectedItem)

            ' The printer name was changed just above, so these are the new printer's sizes.
            Me.LoadPrintSizes(mPageDefaults.PrinterSettings.PaperSizes, strPaperName)
        Catch ex As Exception
            MsgBox("Error:  Invalid Printer Information" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills mPageSizes and cboPageSize and selects the size named pPaperName, else Letter, else
    ''' the first entry.
    ''' </summary>
    Private Sub LoadPrintSizes(ByVal pPaperSizes As System.Drawing.Printing.PrinterSettings.PaperSizeCollection, Optional ByRef pPaperName As String = "")
        '----------------------------------------------------------------------------------------
        'Purpose:   List the Available Page Sizes 
        'Accepts:   
        'Modified:  8/6/2010
        '----------------------------------------------------------------------------------------
        Dim lngItemIndex As Integer = 0
        Try
            'Clear array of Page Sizes
            mPageSizes = New SortedList(Of String, PaperSize)
            mPageSizeList = mPageSizes.Values

            'Loads the Method Parameter pPaperSizes used by LoadPrinter (not PrintPaperSizes from frmSetupPrinter
            For Each pPaperSize As PaperSize In pPaperSizes
                ' Duplicate names are dropped, so the first size reported with a given name wins.
                If Not mPageSizes.ContainsKey(pPaperSize.PaperName) Then
                    mPageSizes.Add(pPaperSize.PaperName, pPaperSize)
                End If
            Next
            Dim localPaperSizes As PrinterSettings.PaperSizeCollection = mPageDefaults.PrinterSettings.PaperSizes
            'The Following is to catch PostScript Printers with no Paper Sizes
            '(Like Virtual FoxIt Reader Printer) or ServerSide Print Queues 
            If mPageDefaults.PrinterSettings.PaperSizes.Count < 1 Then
                ' A printer reporting no sizes leaves the combo empty and skips the custom sizes,
                ' so OK finds no paper name and changes nothing.
                cboPageSize.Items.Clear()
                Exit Sub
            Else
                cboPageSize.Items.Clear()
            End If
            Dim strDefaultPageName As String
            If pPaperName Is "" Then
                ' Letter is the default name when none is given.
                strDefaultPageName = "Letter"
            Else
                strDefaultPageName = pPaperName
            End If
            'Load Custom Page Sizes.
            For Each CustomPageSize As PaperSize In mCustomPageSizeList
                ' A custom size whose name matches one of the printer's sizes is not added; the
                ' printer's size is kept.
                If Not mPageSizes.ContainsKey(CustomPageSize.PaperName) Then
                    mPageSizes.Add(CustomPageSize.PaperName, CustomPageSize)
                End If
            Next

            ' Names come out sorted because the list is keyed by name; with A4, Legal, Letter and
            ' a default of Legal, the index is 1.
            For Each objPaperSize As PaperSize In mPageSizeList
                cboPageSize.Items.Add(objPaperSize.PaperName)
                If strDefaultPageName = objPaperSize.PaperName Then
                    lngItemIndex = cboPageSize.Items.Count - 1
                End If
            Next objPaperSize

            ' If no name matched, the index stays 0 and the first name is selected.
            cboPageSize.SelectedIndex = lngItemIndex
        Catch ex As Exception
            MsgBox("Error Loading Printer Page Sizes: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' A new size is read from the combo only when OK applies it.
    ''' </summary>
    Private Sub cboPageSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPageSize.SelectedIndexChanged
    End Sub

#End Region

End Class
