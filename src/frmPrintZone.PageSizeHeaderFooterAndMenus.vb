' Handles the page-setup side of the print zone form: custom page size entry, copies validation,
' header and footer editing, print-to-file, and loading or saving zone settings to .cpz binary
' files. The width and height boxes are enabled by btnCreateNewSize, whose caption doubles as the
' mode flag: "Create Custom" means idle and "Accept" means editing. bFormLoaded is shared by
' several handlers, which return early while it is False, so it is cleared around selection
' changes made from code. Most actions end with Display and, when the page changes,
' mChart.pbxChartRefresh so the preview follows mPrintZone.
#Region " Imports "
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Timers
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Management

#End Region

Partial Public Class frmPrintZone
    Inherits System.Windows.Forms.Form

#Region " Member Variables "
#End Region

#Region " Controls "
#End Region

#Region " Setters "
#End Region

#Region " Constructor "

#End Region

#Region " Destructor "

#End Region

#Region " Custom Page Size Creation "
    ''' <summary>
    ''' Enter moves on to the width box. Escape puts back the zone's current height, formatted to
    ''' two decimals, and leaves custom mode. Setting Handled stops the key being processed further.
    ''' </summary>
    Private Sub txtPageHeight_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPageHeight.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtPageWidth.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            txtPageHeight.Text = Format(mPrintZone.PageBoundsHeightInches, "0.00")
            CustomPageSizeCancel()
        End If
    End Sub

    ''' <summary>
    ''' Once the height passes validation, focus goes back to the width box, so the two boxes
    ''' alternate while editing.
    ''' </summary>
    Private Sub txtPageHeight_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPageHeight.Validated
        txtPageWidth.Focus()
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box, and selecting all of its text lets the user retype
    ''' straight away.
    ''' </summary>
    Private Sub txtPageHeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPageHeight.Validating
        Dim pErrorMessage As String = ""
        If ValidPageSize(Me.txtPageHeight.Text, pErrorMessage) = False Then
            e.Cancel = True
            Me.txtPageHeight.Select(0, Me.txtPageHeight.Text.Length)
            Me.errProvider.SetError(Me.txtPageHeight, pErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: blank, then non-numeric, then below one inch. "abc" fails the second
    ''' check and "0.5" fails the third. The message is set to empty only when the value passes.
    ''' </summary>
    Private Function ValidPageSize(ByRef pPageSizeValue As String, ByRef errorMessage As String) As Boolean
        If pPageSizeValue.Length = 0 Then
            errorMessage = "Page Width/Height Cannot Be Blank, Please enter a valid number"
            Return False
        ElseIf IsNumeric(pPageSizeValue) = False Then
            errorMessage = "Page Width/Height must be a numeric value"
            Return False
        ElseIf CDbl(pPageSizeValue) < 1 Then
            errorMessage = "Page Width/Height must be >= 1"
            Return False
        Else
            errorMessage = ""
            Return True
        End If
    End Function

    ''' <summary>
    ''' The first click enters edit mode. The second click (caption "Accept") builds the PaperSize
    ''' and applies it.
    ''' </summary>
    Private Sub btnCreateNewSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateNewSize.Click
        If Me.btnCreateNewSize.Text = "Create Custom" Then
            Me.txtPageWidth.Enabled = True
            Me.txtPageHeight.Enabled = True
            Me.txtPageWidth.Focus()
            Me.txtPageWidth.Select(0, txtPageWidth.Text.Length)
            Me.btnCreateNewSize.Text = "Accept"
        Else
            Me.btnCreateNewSize.Text = "Create Custom"
            Dim pPageWidth As Single = CSng(Me.txtPageWidth.Text)
            Dim pPageHeight As Single = CSng(Me.txtPageHeight.Text)
            Dim NewPageSize As PaperSize
            ' PaperSize takes hundredths of an inch, so 8.5 x 11 becomes 850 x 1100. In landscape
            ' the typed height is used as the paper width, and the name swaps the same way.
            If Me.mPrintZone.PageOrientation = DalreliaPrinter.ePageOrientation.Portrait Then
                NewPageSize = New PaperSize("Custom: " & Format(pPageWidth, "0.00") & " x " & Format(pPageHeight, "0.00"), CInt(pPageWidth * 100), CInt(pPageHeight * 100))
            Else
                NewPageSize = New PaperSize("Custom: " & Format(pPageHeight, "0.00") & " x " & Format(pPageWidth, "0.00"), CInt(pPageHeight * 100), CInt(pPageWidth * 100))
            End If
            Dim index As Integer = Me.cboPageSize.Items.Add(NewPageSize.PaperName)
            ' bFormLoaded is cleared so that handlers which check it ignore this selection change
            ' made from code.
            Me.bFormLoaded = False
            Me.cboPageSize.SelectedIndex = index
            Me.bFormLoaded = True
            ' The zone takes the new size before the duplicate check, so it is applied even when
            ' the name is already stored.
            mPrintZone.PageSize = NewPageSize
            Try
                ' mPageSizes is keyed by PaperName, and the name is built from the two-decimal
                ' sizes, so equal dimensions give the same key.
                If Me.mPageSizes.ContainsKey(NewPageSize.PaperName) = True Then
                    MessageBox.Show("Cusom Size Already Exists: " & NewPageSize.PaperName)
                Else
                    Me.mPageSizes.Add(NewPageSize.PaperName, NewPageSize)
                End If
                ' The boxes are locked again only if no exception occurs. On failure they stay
                ' enabled and the error is only written to the debug output.
                Me.txtPageWidth.Enabled = False
                Me.txtPageHeight.Enabled = False
                mPrintZone.ResetPrintPageArea()
            Catch ex As Exception
                Debug.Print("Custom Page Size Creation Error: {0}", ex.Message)
            End Try
        End If
        ' Runs for both button states, so entering edit mode also redraws the form and chart.
        Display()
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Leaves custom mode without touching mPrintZone. Only the caller restores any box text.
    ''' </summary>
    Private Sub CustomPageSizeCancel()
        Me.btnCreateNewSize.Text = "Create Custom"
        Me.txtPageWidth.Enabled = False
        Me.txtPageHeight.Enabled = False
        Display()
    End Sub

#End Region

#Region " Copies Validation "
    Private Sub txtCopies_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCopies.Validating
        Dim pErrorMessage As String = ""
        ' Skipped during form load, so values set from code are not validated.
        If bFormLoaded = False Then Exit Sub
        Dim pTextBox As TextBox
        If TypeOf sender Is TextBox Then
            pTextBox = CType(sender, TextBox)
        Else
            Debug.Print("Invalid sender, txtCopies")
            Exit Sub
        End If
        ' Numeric text is compared as a Single against 0 and 99. "0" and "100" are rejected. Text
        ' that is not numeric gets a message naming the control.
        If IsNumeric(pTextBox.Text) = True Then
            Dim pCopies As Single = CSng(pTextBox.Text)
            If pCopies <= 0 Or pCopies > 99 Then
                pErrorMessage = "Invalid # of Copies: " & pTextBox.Text & vbNewLine & "Should be 1 to 99"
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        Else
            pErrorMessage = "Invalid " & pTextBox.Name & " # of Copies: " & pTextBox.Text
            e.Cancel = True
        End If
        ' On success pErrorMessage is still empty, and an empty string clears the provider's error
        ' for the box.
        Me.errProvider.SetError(sender, pErrorMessage)
    End Sub
#End Region

#Region " Header & Footer Dialogs "
    ''' <summary>
    ''' The dialog edits mPrintZone.Header directly. On OK, the header height is measured again with
    ''' a Graphics from the chart control, and LoadMargins then picks up the new size.
    ''' </summary>
    Private Sub btnHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeader.Click
        Dim ofHeaderFooter As New frmHeaderFooter(Me.mPrintZone.Header)
        ofHeaderFooter.Text = "PrintZone " & Me.mPrintZone.ID & " - Edit Header"
        ofHeaderFooter.gbxHeaderFooter.Text = "Header"
        Dim ofReturn As DialogResult = ofHeaderFooter.ShowDialog()
        If ofReturn = Windows.Forms.DialogResult.OK Then
            Dim pGraphics As Graphics = Me.mChart.CreateGraphics()
            mPrintZone.Header.HeightReset(pGraphics)
            LoadMargins()
            pGraphics.Dispose()
        End If
        ' Disposed whatever the dialog returned.
        ofHeaderFooter.Dispose()
        ofHeaderFooter = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as the header button, applied to mPrintZone.Footer.
    ''' </summary>
    Private Sub btnFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooter.Click
        Dim ofHeaderFooter As New frmHeaderFooter(Me.mPrintZone.Footer)
        ofHeaderFooter.Text = "PrintZone " & Me.mPrintZone.ID & " - Edit Footer"
        ofHeaderFooter.gbxHeaderFooter.Text = "Footer"
        Dim ofReturn As DialogResult = ofHeaderFooter.ShowDialog()
        If ofReturn = Windows.Forms.DialogResult.OK Then
            Dim pGraphics As Graphics = Me.mChart.CreateGraphics()
            mPrintZone.Footer.HeightReset(pGraphics)
            LoadMargins()
            pGraphics.Dispose()
        End If
        ofHeaderFooter.Dispose()
        ofHeaderFooter = Nothing
    End Sub

    ''' <summary>
    ''' Bound to Click rather than CheckedChanged. By the time Click is raised the CheckBox has
    ''' already toggled, so Checked holds the new state.
    ''' </summary>
    Private Sub chkPrintToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintToFile.Click
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub
        Try
            If chkPrintToFile.Checked Then
                With mPrintZone
                    .PrintToFile = True
                    ' A default name is made only when none is set. For example, project "Plan"
                    ' with zone 3 gives "<last path>\Plan_Zone3.prn".
                    If .PrintToFileName = "" Then .PrintToFileName = My.Settings.DalreLiaProjectLastFilePath & "\" & mProject.Name & "_Zone" & mPrintZone.ID & ".prn"
                    ' Opens the file name dialog 100 pixels right of and below this form's
                    ' top-left corner.
                    Dim pLoc As New Point(Me.Location.X + 100, Me.Location.Y + 100)
                    Dim ofPrintToFileName As New frmPrintToFileName(.PrintToFileName, pLoc)
                    ofPrintToFileName.TopMost = True
                    ofPrintToFileName.ShowDialog()
                    ' The name is read back from the dialog field whatever way the dialog closed.
                    .PrintToFileName = ofPrintToFileName.mPrintToFileName
                    ofPrintToFileName.Dispose()
                    ofPrintToFileName = Nothing
                End With
            Else
                mPrintZone.PrintToFile = False
            End If
        Catch ex As Exception
            MsgBox("PrintZone PrintToFile Error:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
        Display()
    End Sub
#End Region

#Region " PBX & Print Preview Line "
    Private Sub frmPrintZone_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If bFormLoaded = False Then Exit Sub
    End Sub
#End Region

#Region " Menu Handlers "

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click
        Dim pDefaultPath As String
        ' An empty path setting falls back to the default directory under the user's Personal
        ' folder.
        If My.Settings.DalreliaProjectDefaultPath = "" Then
            pDefaultPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
        Else
            pDefaultPath = My.Settings.DalreliaProjectDefaultPath
        End If
        OpenFileDialog.InitialDirectory = pDefaultPath
        OpenFileDialog.DefaultExt = "cpz"
        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "DalreLia Print Zone Files (*.cpz)|*.cpz|All Files (*.*)|*.*"
        Dim result As DialogResult = OpenFileDialog.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            OpenPrintZoneFile(OpenFileDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the file into a separate cPrintZone and attaches it to the project's rows, bands,
    ''' tasks and properties. Its settings are then copied into mPrintZone through
    ''' InitTemplatePrinterSettings, so the form keeps the same zone object. If Load returns False
    ''' nothing is applied and no message is shown.
    ''' </summary>
    Private Sub OpenPrintZoneFile(ByVal pFileName As String)
        If Not File.Exists(pFileName) Then
            MsgBox("Cannot Open PrintZone Settings File: " & pFileName, MsgBoxStyle.Information)
        Else
            Dim pFileStream As System.IO.FileStream = System.IO.File.OpenRead(pFileName)
            Dim pBinReader As New BinaryReader(pFileStream)
            Try
                mProject.sLoadFileVersion = My.Application.Info.Version
                ' ouch, this is messy since this form is used both for project printing and single printzone printing
                Dim ppz As New cPrintZone
                Dim ok As Boolean = ppz.Load(mProject, pBinReader)
                If ok Then
                    If Not (ppz Is Nothing) Then
                        ppz.ResetCollectionsAfterLoad(mProject, mProject.ChartRows, mProject.Bands, mProject.Tasks, mProject.PropertiesCollection)
                        mPrintZone.InitTemplatePrinterSettings(ppz)
                        InitForm()
                        Display()
                        mChart.pbxChartRefresh()
                        Me.Refresh()
                    End If
                End If
            Catch ex As Exception
                MsgBox("Unable to Open PrintZone Settings File:" & vbCr & pFileName & vbCr & ex.Message, MsgBoxStyle.Information)
                ' Closed here because Exit Sub skips the close after the Try block.
                pFileStream.Close()
                Exit Sub
            End Try
            If Not (pFileStream Is Nothing) Then pFileStream.Close()
        End If
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        SavePrintZoneToFile(mPrintZone)
    End Sub

    Public Sub SavePrintZoneToFile(ByVal pPrintZone As cPrintZone)
        ' Always starts in the Personal folder's default directory, not the saved path setting
        ' used when opening, and creates that directory if it is missing.
        Dim pDefaultPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & _
        My.Settings.DalreliaProjectDefaultDirectory
        If My.Computer.FileSystem.DirectoryExists(pDefaultPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pDefaultPath)
            If My.Computer.FileSystem.DirectoryExists(pDefaultPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pDefaultPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        SaveFileDialog.InitialDirectory = pDefaultPath
        SaveFileDialog.DefaultExt = "cpz"
        ' The suggested file name is the zone's Name with a .cpz extension.
        Dim pFileName As String = pPrintZone.Name & ".cpz"
        SaveFileDialog.FileName = pFileName
        SaveFileDialog.Filter = "Dalrelia PrintZone Files (*.cpz)|*.cpz|All Files (*.*)|*.*"
        Dim result As DialogResult = SaveFileDialog.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            pFileName = SaveFileDialog.FileName
            Dim fi As IO.FileInfo
            fi = My.Computer.FileSystem.GetFileInfo(pFileName)
            ' File.Create replaces any existing file of that name.
            Dim pFileStream As System.IO.FileStream = System.IO.File.Create(pFileName)
            Dim pBinWriter As New BinaryWriter(pFileStream)
            ' The stream is closed whether Save succeeds or not.
            If pPrintZone.Save(pBinWriter) = False Then MsgBox("Error Saving PrintZone", MsgBoxStyle.Critical)
            If Not (pFileStream Is Nothing) Then pFileStream.Close()
        End If
    End Sub

    Private Sub btnPrintAreaCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAreaCalculator.Click
        ' A new modeless calculator is made on each click, and the field keeps only the latest
        ' one.
        ofPrintAreaCalculator = New frmPrintAreaCalculator(mPrintZone)
        ofPrintAreaCalculator.Show()
    End Sub

    Private Sub mnuPushPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPushPin.Click
        If bFormLoaded = False Then Exit Sub
        ' Toggles whether the form stays on top, and swaps the pushpin image to show the state.
        If Me.TopMost = True Then
            Me.TopMost = False
            Me.mnuPushPin.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.mnuPushPin.Image = My.Resources.PushpinHS2
        End If
    End Sub
#End Region

End Class
