''' <summary>
''' The projects open in this session (MainModule.Projects), keyed by project ID. It also hands out
''' the project IDs: every new cDalreliaProject takes the next one.
''' </summary>
Public Class colDalreliaProjects
    Private mProjects As New SortedList(Of Long, cDalreliaProject)
    Private mProjectList As IList(Of cDalreliaProject) = mProjects.Values
    Private mMaxID As Long

    Public Function GetUniqueID() As Long
        mMaxID += 1
        Return mMaxID
    End Function

    ''' <summary>
    ''' Adds an opened project; a project already in the collection is not added twice.
    ''' </summary>
    Public Function Add(ByVal Value As cDalreliaProject) As Long
        If Value Is Nothing Then Return 0
        If Not mProjects.ContainsKey(Value.ID) Then mProjects.Add(Value.ID, Value)
        Return Value.ID
    End Function

    Public Sub Remove(ByVal Value As cDalreliaProject)
        If Value Is Nothing Then Exit Sub
        mProjects.Remove(Value.ID)
    End Sub

    ''' <summary>
    ''' The project with ID pID; Nothing when it is not open.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pID As Long) As cDalreliaProject
        Get
            Dim lProject As cDalreliaProject = Nothing
            mProjects.TryGetValue(pID, lProject)
            Return lProject
        End Get
    End Property

    ''' <summary>
    ''' The open project with the GUID pGlobalID (the same plan opened from its file).
    ''' </summary>
    Public Function ItemGUIDof(ByVal pGlobalID As String) As cDalreliaProject
        For Each lProject As cDalreliaProject In mProjectList
            If lProject.globalID = pGlobalID Then Return lProject
        Next
        Return Nothing
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return mProjects.Count
        End Get
    End Property

    Public ReadOnly Property ProjectList() As IList(Of cDalreliaProject)
        Get
            Return mProjectList
        End Get
    End Property
End Class
