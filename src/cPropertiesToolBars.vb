''' <summary>
''' Holds the toolbar layout collection and moves it between two storage forms: Save and Load stream
''' it through a BinaryWriter or BinaryReader inside a larger record stream, while SaveProperties
''' and RestoreProperties write and read a standalone ToolStripSettings.inf file with
''' BinaryFormatter. With no file name given, both use the default project path setting, or the
''' default directory under My Documents when that setting is empty. Restoring falls back to the
''' application directory when the file is missing. Deserialization goes through a binder that
''' admits only the listed types, and a failed restore keeps the current collection. Load always
''' starts a fresh collection; ToolBars creates one only when none exists yet.
''' </summary>
<Serializable()> Public Class cPropertiesToolBars

    Private mToolBars As colToolBars

#Region "Create Methods"

    Public Function Clone() As cPropertiesToolBars
        Dim lSource As cPropertiesToolBars
        Dim lToolBar As cToolBar

        lSource = New cPropertiesToolBars

        For Each lToolBar In ToolBars.ToolBarList
            lSource.ToolBars.Add(lToolBar)
        Next

        Clone = lSource
    End Function
#End Region

#Region "Save and Load"
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        If ToolBars.Save(pBF) Then Return True Else Return False
    End Function
    Public Function Load(pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        mToolBars = New colToolBars

        If mToolBars.Load(pProject, pBF) Then Return True Else Return False
    End Function
    Public Sub SaveProperties(Optional pFileName As String = "")
        Dim lFileName As String
        Dim lFileInfo As System.IO.FileInfo
        Dim lWriter As System.IO.FileStream
        Dim lFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim lPath As String

        If pFileName = "" Then
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                lPath = My.Settings.DalreliaProjectDefaultPath
            End If
            If Not My.Computer.FileSystem.DirectoryExists(lPath) Then
                My.Computer.FileSystem.CreateDirectory(lPath)
                If Not My.Computer.FileSystem.DirectoryExists(lPath) Then
                    MsgBox("Unable to Create Directory:" & vbCrLf & lPath, MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            lFileName = lPath & "\ToolStripSettings.inf"
        Else
            lFileName = pFileName
        End If

        lFileInfo = My.Computer.FileSystem.GetFileInfo(lFileName)
        lWriter = System.IO.File.Create(lFileName)

        lFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        lFormatter.Serialize(lWriter, mToolBars)

        lWriter.Close()
    End Sub
    Public Sub RestoreProperties(Optional pFileName As String = "")
        Dim lFileName As String
        Dim lReader As System.IO.FileStream
        Dim lFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim lToolBars As colToolBars
        Dim lError As Exception
        Dim lDirectory As String
        Dim lInfo As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo

        If pFileName = "" Then
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                lDirectory = My.Settings.DalreliaProjectDefaultPath
            End If
            lFileName = lDirectory & "\ToolStripSettings.inf"
        Else
            lFileName = pFileName
        End If

        If Not System.IO.File.Exists(lFileName) Then
            lInfo = My.Application.Info
            lFileName = lInfo.DirectoryPath & "\ToolStripSettings.inf"
            If Not System.IO.File.Exists(lFileName) Then
                MsgBox("Cannot Open Property File: " & lFileName, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        lReader = System.IO.File.OpenRead(lFileName)
        lFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        lFormatter.Binder = New ToolBarsBinder
        Try
            lToolBars = lFormatter.Deserialize(lReader)
        Catch lError
            MsgBox("Unable to Open Property File:" & vbCr & lFileName & vbCr & lError.Message, MsgBoxStyle.Information)
            lReader.Close()
            Exit Sub
        End Try
        lReader.Close()

        mToolBars = lToolBars
    End Sub
    ''' <summary>
    ''' Admits only the types SaveProperties writes: the toolbar collection, its toolbars and the
    ''' framework types they hold. A file naming any other type is refused.
    ''' </summary>
    Private Class ToolBarsBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Private Shared ReadOnly mTypes() As Type = {GetType(colToolBars), GetType(cToolBar), GetType(DalreliaGeneral.eToolStripPanelLocation), GetType(System.Drawing.Point),
            GetType(SortedList(Of String, cToolBar)), New SortedList(Of String, cToolBar)().Values.GetType(), Comparer(Of String).Default.GetType()}

        Public Overrides Function BindToType(ByVal pAssemblyName As String, ByVal pTypeName As String) As Type
            Dim lType As Type = Type.GetType(pTypeName & ", " & pAssemblyName)
            If Array.IndexOf(mTypes, lType) < 0 Then Throw New System.Runtime.Serialization.SerializationException("Type not allowed in toolbar settings: " & pTypeName)
            Return lType
        End Function
    End Class
#End Region

#Region "Generic ToolBars"
    ReadOnly Property ToolBars() As colToolBars
        Get
            If mToolBars Is Nothing Then mToolBars = New colToolBars
            ToolBars = mToolBars
        End Get
    End Property
    Default ReadOnly Property ToolBar(ByVal pName As String) As cToolBar
        Get
            ToolBar = mToolBars(pName)
        End Get
    End Property
#End Region

End Class
