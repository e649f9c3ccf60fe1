' Shows a project's property classes in a checked list and writes the checked ones to a file the
' user picks. The constructor fills the list from the project's PropertiesCollection, and each
' item starts checked according to its DisplayActivities flag. Select All and Clear All set that
' flag on every item and rebuild the list. Save copies the checked items into a new colProperties
' and binary-serializes it. Window settings are loaded on Load and saved on closing.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Public Class frmPropertiesExport

    ''' <summary>
    ''' Set to False while Select All or Clear All rebuilds the list, and to True once loading or a
    ''' rebuild finishes.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    Private mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        mProject = pProject
        ' Add any initialization after the InitializeComponent() call.
        'Populate Properties Group
        Me.clbProperties.Items.Clear()
        clbProperties.SelectionMode = System.Windows.Forms.SelectionMode.One
        clbProperties.CheckOnClick = True

        Dim lProp As cProperties
        With mProject.PropertiesCollection
            For Each lProp In .PropertiesList
                ' The list holds the cProperties objects themselves, so cmdSave_Click can read the
                ' checked items straight back as cProperties.
                Me.clbProperties.Items.Add(lProp, lProp.DisplayActivities)
            Next lProp
        End With

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmViewPropertyClass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over the main form, e.g. main Top 100 and Height 600 with dialog
        ' Height 200 gives 100 + 300 - 100 = 300; the same is done horizontally.
        Me.Top = MainModule.ofMain.Top + MainModule.ofMain.Height / 2 - Me.Height / 2
        Me.Left = MainModule.ofMain.Left + MainModule.ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        Me.Text = "P:" & mProject.ID.ToString & "-" & "Properties Export"

        bFormLoaded = True
    End Sub

    Private Sub tsbSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSelectAll.Click
        Me.clbProperties.Items.Clear()
        clbProperties.SelectionMode = System.Windows.Forms.SelectionMode.One
        clbProperties.CheckOnClick = True

        Dim lProp As cProperties
        With mProject.PropertiesCollection
            bFormLoaded = False

            For Each lProp In .PropertiesList
                ' This changes the flag on the project's own objects, so the new value stays in
                ' the project even if the dialog is then cancelled.
                lProp.DisplayActivities = True
                Me.clbProperties.Items.Add(lProp, True)
            Next lProp
            bFormLoaded = True
            Me.Refresh()
        End With
    End Sub

    Private Sub tsbClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearAll.Click
        Me.clbProperties.Items.Clear()
        clbProperties.SelectionMode = System.Windows.Forms.SelectionMode.One
        clbProperties.CheckOnClick = True

        Dim lProp As cProperties
        With mProject.PropertiesCollection
            bFormLoaded = False

            For Each lProp In .PropertiesList
                lProp.DisplayActivities = False
                Me.clbProperties.Items.Add(lProp, False)
            Next lProp
            bFormLoaded = True
            Me.Refresh()
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim lPropCol As New colProperties(mProject)
        Dim lProp As cProperties
        Dim i As Integer

        ' Only checked items are taken, in list order; with nothing checked an empty collection is
        ' still passed on.
        For i = 0 To clbProperties.CheckedItems.Count - 1
            lProp = clbProperties.CheckedItems.Item(i)
            lPropCol.Add(lProp)
        Next i

        Call SavePropertiesAs(lPropCol)

    End Sub

    Sub SavePropertiesAs(ByVal pPropertiesCollection As colProperties)
        Dim lFilePath As String
        lFilePath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' The start folder is the default project directory under My Documents. It is created if
        ' missing, and the method stops with a message if it still does not exist.
        lFilePath = String.Concat(lFilePath, "\", My.Settings.DalreliaProjectDefaultDirectory)
        If Not My.Computer.FileSystem.DirectoryExists(lFilePath) Then
            My.Computer.FileSystem.CreateDirectory(lFilePath)
            If Not My.Computer.FileSystem.DirectoryExists(lFilePath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & lFilePath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveProjectFile.InitialDirectory = lFilePath
        SaveProjectFile.DefaultExt = "cpc"
        lFilePath = "PropertyClasses.cpc"
        SaveProjectFile.FileName = lFilePath
        SaveProjectFile.Filter = "Dalrelia Property Classes (*.cpc)|*.cpc|All Files (*.*)|*.*"
        Dim lDialogResult As DialogResult = SaveProjectFile.ShowDialog()
        ' If the dialog is cancelled, nothing is written.
        If lDialogResult = Windows.Forms.DialogResult.OK Then
            lFilePath = SaveProjectFile.FileName

            Dim lFav As System.IO.FileInfo
            lFav = My.Computer.FileSystem.GetFileInfo(lFilePath)
            ' File.Create replaces any existing file. Serialize needs colProperties and everything
            ' it references to be serializable; otherwise it throws, and nothing here catches the
            ' exception.
            Using myFileStream As FileStream = File.Create(lFilePath)
                Dim myBinaryFormatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                myBinaryFormatter.Serialize(myFileStream, pPropertiesCollection)
                myFileStream.Close()
            End Using
        End If
    End Sub
End Class
