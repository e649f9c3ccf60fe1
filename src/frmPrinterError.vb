' Builds a dialog that reports the printer and page settings of a print document and lets the user
' pick another installed printer. Each constructor stores the document's settings, then appends
' the report text, then fills the printer list, so an optional message stays at the top of the
' text box. After the form closes, the caller reads DialogResult and the public fields
' NewPrinterName, DontShowErrorAgain and ChangePrinterForAllPrintZones.
Imports System.Drawing.Printing
Public Class frmPrinterError
    Public Sub New(ByVal pPD As Printing.PrintDocument)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' With no document there are no settings to report, so the constructor returns before
        ' loading anything and mPS and mPD stay Nothing.
        If pPD Is Nothing Then
            Me.Close()
            Exit Sub
        End If
        mPS = pPD.PrinterSettings
        mPD = pPD.DefaultPageSettings
        LoadPrinterInfo()
        LoadPrinterComboBox()
    End Sub
    Public Sub New(ByVal pPD As Printing.PrintDocument, ByVal pMsg As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If pPD Is Nothing Then
            Me.Close()
            Exit Sub
        End If
        mPS = pPD.PrinterSettings
        mPD = pPD.DefaultPageSettings
        ' The message and two blank lines go in first, and LoadPrinterInfo appends after them with
        ' &=, so the report follows the message.
        If pMsg <> "" Then
            txtErrorMsg.Text = pMsg & vbCrLf & vbCrLf
        End If
        LoadPrinterInfo()
        LoadPrinterComboBox()
    End Sub
    Private mPS As Printing.PrinterSettings
    Private mPD As Printing.PageSettings
    ''' <summary>
    ''' Stays Nothing unless OK is clicked while the list has a selected printer.
    ''' </summary>
    Public NewPrinterName As String
    Public DontShowErrorAgain As Boolean = False
    Public ChangePrinterForAllPrintZones As Boolean = False

    Private Sub LoadPrinterComboBox()
        Dim printer As String
        Dim Start As Integer = 0

        If mPS Is Nothing Then
            Exit Sub
        End If
        Try
            With cboPrinter
                ' The list is rebuilt from the installed printer names on each call.
                .Items.Clear()
                For Each printer In PrinterSettings.InstalledPrinters
                    .Items.Add(printer.ToString)
                Next
                ' Selects the first installed printer, not the document's current one. With no
                ' printers installed, setting index 0 throws, and the catch shows the message box.
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            MsgBox("Error Loading Printer Installed Printer Information: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub LoadPrinterInfo()
        ' Any exception ends the report at the item that raised it. Text appended before that
        ' point stays, and no message is shown.
        Try
            txtErrorMsg.Text &= "Name:" & mPS.PrinterName
            txtErrorMsg.Text &= "  #Printers:" & PrinterSettings.InstalledPrinters.Count.ToString
            txtErrorMsg.Text &= "  #Paper Sizes:" & mPS.PaperSizes.Count.ToString
            txtErrorMsg.Text &= "  #Res:" & mPS.PrinterResolutions.Count.ToString
            txtErrorMsg.Text &= "  PaperSources:" & mPS.PaperSources.Count.ToString
            txtErrorMsg.Text &= vbCrLf
            txtErrorMsg.Text &= "PrintToFile:" & mPS.PrintToFile.ToString
            txtErrorMsg.Text &= "  PFName:" & mPS.PrintFileName
            txtErrorMsg.Text &= vbCrLf
            txtErrorMsg.Text &= "IsValid:" & mPS.IsValid.ToString
            txtErrorMsg.Text &= "  PrintRange:" & mPS.PrintRange.ToString
            txtErrorMsg.Text &= "  MaxPg:" & mPS.MaximumPage.ToString
            txtErrorMsg.Text &= "  MinPg:" & mPS.MinimumPage.ToString
            txtErrorMsg.Text &= "  FromPg:" & mPS.FromPage.ToString
            txtErrorMsg.Text &= "  ToPg:" & mPS.ToPage.ToString
            txtErrorMsg.Text &= vbCrLf
            txtErrorMsg.Text &= "  Copies:" & mPS.Copies.ToString
            txtErrorMsg.Text &= "  MaxCopies:" & mPS.MaximumCopies.ToString
            txtErrorMsg.Text &= "  IsDef:" & mPS.IsDefaultPrinter.ToString
            txtErrorMsg.Text &= "  CanDuplex:" & mPS.CanDuplex.ToString
            txtErrorMsg.Text &= "  Duplex:" & mPS.Duplex.ToString
            txtErrorMsg.Text &= vbCrLf
            txtErrorMsg.Text &= "  Collate:" & mPS.Collate.ToString
            txtErrorMsg.Text &= "  LSAngle:" & mPS.LandscapeAngle.ToString
            ' The report switches here from the printer settings in mPS to the default page
            ' settings in mPD.
            txtErrorMsg.Text &= vbCrLf & vbCrLf & "------Page Settings------------" & vbCrLf
            txtErrorMsg.Text &= "  InColor:" & mPD.Color.ToString
            txtErrorMsg.Text &= "  LS:" & mPD.Landscape.ToString
            txtErrorMsg.Text &= vbCrLf
            txtErrorMsg.Text &= "  Margins:" & mPD.Margins.ToString
            txtErrorMsg.Text &= vbCrLf
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        ' OK copies both checkbox states and, when one is selected, the chosen printer name.
        Me.DontShowErrorAgain = chkDontShow.Checked
        Me.ChangePrinterForAllPrintZones = chkChangeAllPrintZones.Checked
        If Me.cboPrinter.SelectedItem IsNot Nothing Then
            Me.NewPrinterName = Me.cboPrinter.SelectedItem.ToString
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        ' Cancel records only the don't-show choice, so NewPrinterName and
        ' ChangePrinterForAllPrintZones keep their earlier values.
        Me.DontShowErrorAgain = chkDontShow.Checked
        Me.Close()
    End Sub

    Private Sub frmPrinterError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the dialog over ofMain. For example, with ofMain at top 100 and height 600, and
        ' this form at height 200, Top is 100 + 300 - 100 = 300.
        Me.Top = CType(ofMain.Top + ofMain.Height / 2 - Me.Height / 2, Integer)
        Me.Left = CType(ofMain.Left + ofMain.Width / 2 - Me.Width / 2, Integer)

    End Sub
End Class
