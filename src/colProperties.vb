' Keeps a project's cProperties sets in a sorted list keyed by their Long ID, with a cached Values
' view used for ordered loops and index access. New IDs come from the project's shared
' sMaxPropertyID counter so they stay unique across collections, and sets without a name get
' "Properties #NNN". The project reference is not serialized, so after loading, a
' Reset...AfterLoad method must hand the project, rows, bands, tasks and collections back to every
' set. Save and Load use one binary record: a type byte, an Int32 count, each set, then an Int32
' end code, which Load checks only for files of build 126 or later.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

#Region "Properties Collection"
<Serializable()> _
Public Class colProperties
    ''' <summary>
    ''' Identifier of this collection itself, not of any set: the next project sTotalProperties
    ''' value, or 1 when built without a project; used in log lines and the ID property.
    ''' </summary>
    Private mID As Long = 0
    <NonSerialized()> _
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Highest ID this collection has handed out or seen; it is the only counter GetUniqueID uses
    ''' when there is no project.
    ''' </summary>
    Private mMaxID As Long = 0
    ''' <summary>
    ''' Keyed by cProperties.ID; the SortedList keeps ascending ID order, so every loop,
    ''' ItemIndexOf, FirstPropertySet and LastPropertySet follow ID order.
    ''' </summary>
    Private mcolProperties As SortedList(Of Long, cProperties) = New SortedList(Of Long, cProperties)
    <NonSerialized()> _
    Private mPropertiesList As System.Collections.Generic.IList(Of cProperties) = mcolProperties.Values
    <OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "->Serializing Properties:" & mID.ToString & " - " & mcolProperties.Count & " properties")

    End Sub
    <OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "-<Serialized Properties:" & mID.ToString & " - " & mcolProperties.Count & " properties")
    End Sub

    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colProperties")
        End If
    End Sub

    <OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colProperties:" & mID.ToString)
        End If
        ' Without this rebinding the field stays Nothing after deserialization and every loop over
        ' mPropertiesList would throw.
        mPropertiesList = mcolProperties.Values
    End Sub


    ''' <summary>
    ''' Passes Me as the owning collection and pProjectProperties as the project-level one to each
    ''' set, then points each set at pProject. It must run after deserialization and before the sets
    ''' are used, since their project links are not restored by the serializer.
    ''' </summary>
    Public Sub ResetSettingsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pProjectProperties As colProperties)

        mProject = pProject
        For Each lProject In mPropertiesList
            lProject.ResetSettingsAfterLoad(pProject, pRows, pBands, pTasks, Me, pProjectProperties)
            lProject.DalreliaProject = pProject
        Next
        ' Reads the project's own collection, not Me, so the default becomes the lowest-ID set
        ' there, or Nothing if that collection is empty.
        pProject.DefaultTaskProperties = pProject.PropertiesCollection.FirstPropertySet
    End Sub

    ''' <summary>
    ''' Same pass as ResetSettingsAfterLoad, but each set receives pcolProperties rather than Me as
    ''' its collection.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        mProject = pProject
        For Each lProject In mPropertiesList
            lProject.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
            lProject.DalreliaProject = pProject
        Next
        pProject.DefaultTaskProperties = pProject.PropertiesCollection.FirstPropertySet
    End Sub

    ''' <summary>
    ''' Binds this collection and every set to the master project and leaves DefaultTaskProperties
    ''' untouched.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        mProject = pMasterProject
        For Each lProject In mPropertiesList
            lProject.ResetShadowCollectionsAfterLoad(pMasterProject, pRows, pBands, pTasks, pcolProperties)
            lProject.DalreliaProject = pMasterProject
        Next
    End Sub

    ''' <summary>
    ''' Only forwards to each set; unlike the other reset methods it changes neither mProject nor
    ''' any set's DalreliaProject.
    ''' </summary>
    Public Sub ResetCalendarsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        For Each lProject In mPropertiesList
            lProject.ResetCalendarsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next
    End Sub
    ''' <summary>
    ''' With a project the shared counter is bumped first: if sTotalProperties is 4 it becomes 5 and
    ''' this collection's ID is 5.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        If pProject Is Nothing Then
            mID = 1
        Else
            pProject.sTotalProperties += 1
            mID = pProject.sTotalProperties
        End If

    End Sub

    ''' <summary>
    ''' Returns the set already here with the source's GUID, or adds a clone bound to pProject.
    ''' Calling it twice with the same source therefore returns the same object the second time.
    ''' </summary>
    Public Function CopyClassProperties(ByVal pProject As cDalreliaProject, ByVal pClassPropertiesToCopy As cProperties) As cProperties
        Dim lProperties = ItemGUIDof(pClassPropertiesToCopy.gID)
        If lProperties Is Nothing Then
            lProperties = pClassPropertiesToCopy.Clone(pProject)
            ' The copy carries the source GUID so ItemGUIDof finds it on later calls; AddByGUID
            ' then gives it a fresh ID in this collection.
            lProperties.gID = pClassPropertiesToCopy.gID
            AddByGUID(lProperties)
        End If
        Return lProperties
    End Function
    Public Sub UpdateTaskProperties(ByVal pDpiX As Single)
        For Each lProperties In mPropertiesList
            lProperties.UpdateTaskProperties(pDpiX)
        Next
    End Sub

    Public Sub SetDalreliaVersionNumber(ByVal pVersion As Version)
        For Each lProperties In mPropertiesList
            lProperties.DalreliaVersionNumber = pVersion
        Next
    End Sub

    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        ' Saves this collection of Properties to the Open Binary File pBF
        Dim lClass As cProperties
        Try
            ' An empty collection writes no record at all and returns False.
            If mcolProperties.Count > 0 Then
                pBF.Write(CByte(eRecordType.recPropertiesCollection)) ' ID Code for the beginning of a PropertiesCollection
                ' Count is an Integer, so this writes four bytes, matching ReadInt32 in Load.
                pBF.Write(mcolProperties.Count)
                For Each lClass In mPropertiesList
                    ' A set that fails to save is logged, and the collection save stops and returns False.
                    If Not lClass.Save(pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save PropertyCollection - Error Saving Property:" & lClass.ID.ToString)
                        Return False
                    End If
                Next
                If DebugLevel1 > 5 Then LogMessage(LogFileName, "Saved PropertyCollection")
                ' The end code is written as an Integer, so four bytes are written, matching ReadInt32 in Load.
                pBF.Write(CInt(eEndRecordType.recPropertiesCollection)) 'end of file record
                Save = True

            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save PropertyCollection - No Properties to Save")
                Return False
            End If
        Catch ex As Exception
            ' Bytes written before the failure stay in the stream; the caller only sees False.
            MsgBox("Error Saving Properties Collections:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        ' Loads this collection of Properties from the Open Binary File pBF
        Dim lRecordType As Byte
        Dim lClass As cProperties
        Dim lNumber As Integer
        Dim lCount As Integer
        Dim lEndRecord As Integer
        Try
            mProject = pProject
            ' The type byte is consumed even when it does not match; the reader is not rewound
            ' before returning False.
            lRecordType = pBF.ReadByte
            If lRecordType = eRecordType.recPropertiesCollection Then
                lNumber = pBF.ReadInt32 'number of properties
                If lNumber > 0 Then
                    For lCount = 1 To lNumber
                        ' Each set is read into a new object and added through Add, so a stored
                        ' nonzero ID is kept and any existing entry with that ID is replaced.
                        lClass = New cProperties
                        If lClass.Load(pProject, pBF) Then
                            Add(lClass)
                        Else
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyCollection - Property Load Error")
                            Return False
                        End If
                    Next
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded PropertyCollection")
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyCollection - No Properties To Load")
                End If

                ' Files from build 126 onward end the record with the Int32 end code; older files
                ' end right after the last set.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lEndRecord = pBF.ReadInt32
                    If lEndRecord = eEndRecordType.recPropertiesCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Properties Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyCollection - Invalid Record")
            MsgBox("Error Saving Property Collections:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Load = False
        End Try
    End Function

#Region "Add, ContainsGUID, ByID, GetNextID, Remove, ItemGUID, GetByName, ByName, ItemIndexOf, List"

    ''' <summary>
    ''' Removes any entry with the same ID first, so Add replaces it. Example: ID 0 with project
    ''' counter 7 gets ID 8, and the name "Default" becomes "Properties #008". A stored ID 12 with
    ''' counter 8 raises the counter to 12, so the next fresh ID is 13. Returns 0 if the list insert
    ''' throws.
    ''' </summary>
    Public Function Add(ByRef Value As cProperties) As Long
        If mcolProperties.ContainsKey(Value.ID) Then Remove(Value)
        Dim lValue As cProperties = Value
        If lValue.ID = 0 Then
            lValue.ID = GetUniqueID()
            If lValue.Name = "Default" Then lValue.Name = "Properties #" & Format(lValue.ID, "000")
        End If
        ' Requires mProject to be set; the counter is only raised, never lowered.
        If lValue.ID > mProject.sMaxPropertyID Then
            mProject.sMaxPropertyID = lValue.ID
            mMaxID = lValue.ID
        End If
        If lValue.Name = "" Then
            lValue.Name = "Properties #" & Format(lValue.ID, "000")
        End If

        Try
            mcolProperties.Add(lValue.ID, Value)
        Catch ex As Exception
            Debug.Print("colProperties:Add: " & ex.Message)
            Return 0
        End Try
        Return lValue.ID
    End Function

    ''' <summary>
    ''' A set whose GUID is already present takes over that entry's ID and replaces it. Otherwise
    ''' any incoming ID is discarded and a fresh one is assigned. Example: the existing GUID at ID 5
    ''' means the new object is stored at 5; an unknown GUID with ID 5 and counter 9 is stored at
    ''' 10.
    ''' </summary>
    Public Function AddByGUID(ByRef Value As cProperties) As Long

        Dim lValue As cProperties = Value
        If ContainsGUID(lValue.gID) Then
            lValue.ID = ItemGUIDof(lValue.gID).ID
            ' Remove works by ID, which now equals the old entry's ID, so the previous object with
            ' this GUID leaves the list.
            Remove(lValue)
        Else
            lValue.ID = 0
        End If
        If lValue.ID = 0 Then
            lValue.ID = GetUniqueID()
        End If
        If lValue.ID > mProject.sMaxPropertyID Then
            mProject.sMaxPropertyID = lValue.ID
            mMaxID = lValue.ID
        End If
        If lValue.Name = "" Then
            lValue.Name = "Properties #" & Format(lValue.ID, "000")
        End If

        Try
            mcolProperties.Add(lValue.ID, Value)
        Catch ex As Exception
            Debug.Print("colProperties:Add: " & ex.Message)

            Return 0
        End Try
        Return lValue.ID
    End Function

    ''' <summary>
    ''' Linear scan through ItemGUIDof; cost grows with the number of sets.
    ''' </summary>
    Public Function ContainsGUID(ByVal pGUID As System.Guid) As Boolean
        If ItemGUIDof(pGUID) Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property
    ''' <summary>
    ''' With a project, the counter is shared by every collection of that project. Example: counter
    ''' 7 becomes 8, is written back to the project, and 8 is returned. Without a project only
    ''' mMaxID is used.
    ''' </summary>
    Private Function GetUniqueID() As Long
        If Not mProject Is Nothing Then
            mMaxID = mProject.sMaxPropertyID
            mMaxID += 1
            mProject.sMaxPropertyID = mMaxID
            Return mMaxID
        Else
            mMaxID += 1
            Return mMaxID
        End If
    End Function

    Private ReadOnly Property MaxID() As Long
        Get
            Return mMaxID
        End Get
    End Property

    ''' <summary>
    ''' Default indexer by name: a linear scan returning the first match in ID order, or Nothing.
    ''' </summary>
    Default Public ReadOnly Property GetProperty(ByVal pClassName As String) As cProperties
        Get
            For Each lClass In mPropertiesList
                If lClass.Name = pClassName Then Return lClass
            Next
            Return Nothing
        End Get
    End Property
    Public Property PropertiesCollection() As SortedList(Of Long, cProperties)
        Get
            Return mcolProperties
        End Get
        Set(ByVal value As SortedList(Of Long, cProperties))
            ' Rebinding the view is required; otherwise loops would keep iterating the old list's
            ' values.
            mcolProperties = value
            mPropertiesList = mcolProperties.Values
        End Set
    End Property


    Public Sub Clear()
        ' Neither mMaxID nor the project counter is reset, so cleared IDs are not handed out
        ' again.
        If mcolProperties.Count > 0 Then mcolProperties.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer 'number of items in collection
        Get
            Return mcolProperties.Count
        End Get
    End Property

    ''' <summary>
    ''' Building the result bumps the project's sTotalProperties. The same set objects are added,
    ''' not copies, and they keep their nonzero IDs.
    ''' </summary>
    Public Function ClassesAssignedToCalendarID(ByVal pCalID As Integer) As colProperties
        Dim lColProperty As New colProperties(mProject)
        For Each lProperty In mPropertiesList
            If lProperty.ClassCalendar.ID = pCalID Then
                lColProperty.Add(lProperty)
            End If
        Next
        Return lColProperty
    End Function

    Public Sub Remove(ByVal Value As cProperties)
        Try
            Dim lValue As cProperties = Value
            ' SortedList.Remove returns False for a missing key instead of throwing; clearing
            ' lValue only drops the local reference.
            mcolProperties.Remove(lValue.ID)
            lValue = Nothing
        Catch ex As Exception
            Debug.Print("colProperties:Remove: " & ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' One-based position in ID order: index 1 is the lowest ID; out-of-range indexes return
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cProperties
        Get
            Try
                Return mPropertiesList(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colProperties:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try

        End Get

    End Property

    Public ReadOnly Property Item(ByVal pKey As Long) As cProperties
        Get
            Dim lProperties As cProperties = Nothing
            ' Direct key lookup by ID; returns Nothing when absent.
            If mcolProperties.TryGetValue(pKey, lProperties) Then
                Return lProperties
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ItemGUIDof(ByVal pGUID As System.Guid) As cProperties
        Get
            For Each lProperties In mPropertiesList
                ' Compares the GUIDs' string forms, which match exactly when the GUIDs are equal.
                If lProperties.gID.ToString = pGUID.ToString Then
                    Return lProperties
                End If
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ItemNameof(ByVal pName As String) As cProperties
        Get
            For Each lProperties In mPropertiesList
                If lProperties.Name = pName Then
                    Return lProperties
                End If
            Next
            Return Nothing
        End Get
    End Property
#End Region

    Public Property PropertiesList() As System.Collections.Generic.IList(Of cProperties)
        Get
            Return mPropertiesList
        End Get
        Set(ByVal value As System.Collections.Generic.IList(Of cProperties))
            ' Replaces only the view: later loops use the given list, while Count, Item and Save's
            ' count still read mcolProperties.
            mPropertiesList = value
        End Set
    End Property

    Public ReadOnly Property FirstPropertySet() As cProperties
        Get
            If mcolProperties.Count = 0 Then
                Return Nothing
            Else
                ' The set with the lowest ID; LastPropertySet below returns the highest.
                Return mPropertiesList(0)
            End If
        End Get
    End Property
    Public ReadOnly Property LastPropertySet() As cProperties
        Get
            If mcolProperties.Count = 0 Then
                Return Nothing
            Else
                Return mPropertiesList(mcolProperties.Count - 1)
            End If
        End Get
    End Property

    Public Sub ClearDisplayActivities()

        For Each lProperty In mPropertiesList
            lProperty.DisplayActivities = False

        Next
    End Sub

    Public Sub SetDisplayActivities()

        For Each lProperty In mPropertiesList
            lProperty.DisplayActivities = True

        Next
    End Sub

    Public Sub UpdatePensAndBrushes()
        For Each lProperty In mPropertiesList
            lProperty.UpdatePensAndBrushes()
        Next
    End Sub

    Public Sub UpdateResourceNameFont(ByVal pFont As System.Drawing.Font)
        For Each lProperty In mPropertiesList
            ' Sets the font on each set's NotesDefaultResource; every set is given the same Font
            ' object.
            lProperty.NotesDefaultResource.TextFont = pFont
        Next
    End Sub


End Class
#End Region
