' Models a tree of resource categories, each holding resources and child categories, plus a
' per-day record of assigned resources. A category is written and read as one binary record: a
' type byte, a version, ID, name, parent ID, its own and its parent's GUID, resource numbers,
' child categories and an end marker. After loading, the parent and the resources exist only as
' ParentID and mResourceNumbers, so the reset methods must run before those links are usable.
' Clone, ResetProject and the reset methods bind a category to a given project and pass that
' project down to the child collection.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
<Serializable()> _
Public Class cResourceCategory


#Region "Copy"

    ''' <summary>
    ''' Builds a copy bound to pProject. Resources are copied only when pProject has the same
    ''' globalID as this category's project. Otherwise the copy keeps the empty collection from New
    ''' plus mResourceNumbers, which ResetResourcesAfterLoad can later turn into the target
    ''' project's resources. The parent reference is shared with the original, not cloned.
    ''' </summary>
    Public Function Clone(pProject As cDalreliaProject) As cResourceCategory

        Dim lAC As New cResourceCategory(pProject)

        With lAC
            .mID = Me.mID
            .mName = Me.mName
            .mParent = Me.mParent
            .ParentID = Me.ParentID
            .mGUID = Me.mGUID
            ' Taken from the live collection rather than the stored array, so resources added
            ' since the last load or save are included.
            .mResourceNumbers = Me.mResources.ResourceNumbers
            .mCategories = Me.mCategories.Clone(pProject)
            If pProject.globalID = mProject.globalID Then
                .mResources = Me.mResources.Clone(pProject)
            End If

        End With

        Return lAC

    End Function

    ''' <summary>
    ''' Returns False if any write throws (after a message box) or if the child categories fail to
    ''' save. The end marker is written only when everything before it succeeded.
    ''' </summary>
    Public Function Save(pBF As System.IO.BinaryWriter) As Boolean
        'save this...

        Dim lBF As System.IO.BinaryWriter = pBF
        Try
            lBF.Write(CByte(eRecordType.recResourceCategory))
            SaveVersionNumber(pBF, Nothing)

            lBF.Write(mID)
            SaveString(pBF, mName)
            lBF.Write(ParentID)            '8
            lBF.Write(mGUID.ToByteArray)

            ' A category without a parent writes Guid.Empty in place of the parent's GUID.
            If Parent Is Nothing Then
                lBF.Write(Guid.Empty.ToByteArray)
            Else
                lBF.Write(Parent.gID.ToByteArray)
            End If

            ' Refreshes mResourceNumbers from the collection first, so the saved numbers match the
            ' current resources. Without a collection, a single Int32 zero is written in place of
            ' the array.
            If Not mResources Is Nothing Then
                mResourceNumbers = mResources.ResourceNumbers
                SaveLongArray(pBF, mResourceNumbers)
            Else
                lBF.Write(0)
            End If

            'this should be the categories
            If Not mCategories.Save(pBF) Then Return False
            lBF.Write(CInt(eEndRecordType.recResourceCategory))
            Return True


        Catch ex As Exception
            MsgBox("Error Saving Resource Category:" & mName & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Reads one record written by Save, in the same order. The record carries its own version
    ''' (from build 132 on), and the 1050 trailer is read only when that version is build 126 or
    ''' later. The parent is kept as ParentID and ParentGUID, and the resources as mResourceNumbers,
    ''' until the reset passes relink them. Child categories are read with this category as their
    ''' parent.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As System.IO.BinaryReader) As Boolean

        Dim lBF As System.IO.BinaryReader = pBF
        Dim lByte As Byte
        Dim lEnd As Integer
        Try
            lByte = lBF.ReadByte
            If lByte <> eRecordType.recResourceCategory Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Category - Invalid Record")
                Return False
            End If
            ' With no project or no known file version, the record's own version is read. Files
            ' before build 132 carry no per-record version and take the file's version instead.
            If pProject Is Nothing OrElse pProject.sLoadFileVersion Is Nothing Then
                mDalreliaVersionNumber = LoadVersionNumber(pBF)
            ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                mDalreliaVersionNumber = LoadVersionNumber(pBF)
            Else
                mDalreliaVersionNumber = pProject.sLoadFileVersion
            End If
            mProject = pProject

            mID = lBF.ReadInt64
            mName = LoadString(pBF)
            ParentID = lBF.ReadInt64
            mGUID = New Guid(lBF.ReadBytes(16))
            ParentGUID = New Guid(lBF.ReadBytes(16))

            ' Only the numbers are kept here. mResources is not touched until one of the reset
            ' methods matches these numbers against a resource collection.
            mResourceNumbers = LoadLongArray(pBF)

            mCategories = New colResourceCategories(pProject)
            If Not mCategories.Load(pProject, pBF, Me) Then Return False

            If mDalreliaVersionNumber.Build >= 126 Then
                lEnd = lBF.ReadInt32
                If lEnd <> eEndRecordType.recResourceCategory Then
                    MsgBox("Error Reading Resource Category Record")
                    Return False
                End If
            End If
            Return True

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cResourceCategory - " & ex.Message)
        End Try
        Return False

    End Function


    ''' <summary>
    ''' Restores Parent from ParentID only when the stored parent GUID is empty, looking it up in
    ''' the project's ResourceCategories. The Parent setter then rewrites ParentID to the found
    ''' category's ID, or to 0 if Item returned Nothing. The project is passed on to the child
    ''' collection only when there are children.
    ''' </summary>
    Public Sub ResetCategoriesAfterLoad(pProject As cDalreliaProject)


        If Me.ParentID > 0 Then
            ' Compares the GUIDs through their text forms; equal strings mean equal GUIDs.
            If Me.ParentGUID.ToString = Guid.Empty.ToString Then
                Me.Parent = pProject.ResourceCategories.Item(ParentID)

            End If
            If Me.Parent Is Nothing Then Debug.Print("Help Parent")
        End If

        If mCategories.Count > 0 Then
            mCategories.ResetCollectionsAfterLoad(pProject, False)
        End If

    End Sub

    ''' <summary>
    ''' Keeps mResources in line with a freshly loaded resource, matched by globalID. A match with
    ''' the same ID is left alone, a match with a different ID is replaced by pResource, and a
    ''' missing one is added.
    ''' </summary>
    Public Sub ResetResourceAfterFileLoad(pResource As cResource)
        Dim lresource = mResources.Item(pResource.globalID)
        If Not lresource Is Nothing Then
            If lresource.ID = pResource.ID Then
            Else
                mResources.Remove(lresource)
                Me.mResources.Add(pResource, 1, "")
            End If
        Else
            Me.mResources.Add(pResource, 1, "")
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds mResources from pResources, taking those whose numbers are in mResourceNumbers.
    ''' When no numbers were loaded, the current collection is left as it is.
    ''' </summary>
    Public Sub ResetResourcesAfterFileLoad(pProject As cDalreliaProject, pResources As colResources, Optional pCategory As cResourceCategory = Nothing)
        If Not mResourceNumbers Is Nothing Then
            Me.mResources = pResources.ResourcesWithID(pProject, mResourceNumbers, True, pCategory)
        End If
    End Sub


    ''' <summary>
    ''' Same rebuild, but draws from the project's own Resources and lets the caller choose the
    ''' availability flag.
    ''' </summary>
    Public Sub ResetResourcesAfterLoad(pProject As cDalreliaProject, Optional pResetAvailabilityToProjectStartEnd As Boolean = False _
                                       , Optional pCategory As cResourceCategory = Nothing)
        If Not mResourceNumbers Is Nothing Then
            Me.mResources = pProject.Resources.ResourcesWithID(pProject, mResourceNumbers _
                                                               , pResetAvailabilityToProjectStartEnd, pCategory)
        End If
    End Sub


    ''' <summary>
    ''' Draws from the shadow project's resources while still passing pProject as the owning
    ''' project.
    ''' </summary>
    Public Sub ResetShadowResourcesAfterLoad(pProject As cDalreliaProject, Optional pCategory As cResourceCategory = Nothing)
        If Not mResourceNumbers Is Nothing Then
            Me.mResources = pProject.mShadowProject.Resources.ResourcesWithID(pProject, mResourceNumbers, False, pCategory)
        End If
    End Sub

    ''' <summary>
    ''' Rebinds this category, its resources and its child categories to pProject. mResources and
    ''' mCategories must not be Nothing here.
    ''' </summary>
    Public Sub ResetProject(pProject As cDalreliaProject)
        mProject = pProject
        mResources.ResetProject(pProject)
        mCategories.ResetProject(pProject)
    End Sub

#End Region
#Region "Creation"
    ''' <summary>
    ''' Each new category gets a fresh GUID and empty collections, so Add, the counts and
    ''' ResetProject work before any load.
    ''' </summary>
    Public Sub New(pProject As cDalreliaProject)

        mGUID = Guid.NewGuid
        mCategories = New colResourceCategories(pProject)
        mResources = New colResources(pProject)
        mProject = pProject


    End Sub
#End Region

#Region "Variables"

    ''' <summary>
    ''' Stays 0 until assigned. A ParentID of 0 stands for no parent.
    ''' </summary>
    Private mID As Long = 0
    Private mGUID As Guid
    Private mName As String = "New Category"
    Private mParent As cResourceCategory
    ''' <summary>
    ''' Excluded from .NET serialization, yet still written and read by Save and Load in the binary
    ''' record. The Parent setter keeps it in step with Parent.
    ''' </summary>
    <NonSerialized()> Private ParentID As Long          ' used during loading from database
    <NonSerialized()> Private ParentGUID As Guid
    Private mResources As colResources
    ''' <summary>
    ''' The resource numbers as saved or loaded. They are the only link between a loaded record and
    ''' its resources until a reset method rebuilds mResources.
    ''' </summary>
    Private mResourceNumbers() As Long
    Private mCategories As colResourceCategories
    ''' <summary>
    ''' Version of the record being read. It decides whether Load expects the end marker.
    ''' </summary>
    Private mDalreliaVersionNumber As System.Version

    Private mProject As cDalreliaProject

#End Region
#Region "Accessors"
    Public Property gID As Guid
        Get
            Return mGUID
        End Get
        Set(value As Guid)
            mGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The GUID in text form. ResetResourceAfterFileLoad looks resources up by their globalID, and
    ''' Clone compares projects by theirs.
    ''' </summary>
    Public ReadOnly Property globalID As String
        Get
            Return mGUID.ToString
        End Get
    End Property

    Public Sub Add(pCategory As cResourceCategory)

        If pCategory Is Nothing Then Exit Sub
        mCategories.Add(pCategory)

    End Sub

    Public Sub Add(pResource As cResource)
        If pResource Is Nothing Then Exit Sub
        mResources.Add(pResource)
    End Sub


    ''' <summary> Numeric ID </summary>
    Public Property ID() As Long
        Get
            Return Me.mID
        End Get
        Set(vID As Long)
            Me.mID = vID
        End Set
    End Property

    ''' <summary>
    ''' Setting Parent also sets ParentID to the parent's ID, or to 0 for Nothing, so Save writes a
    ''' matching ID.
    ''' </summary>
    Public Property Parent() As cResourceCategory
        Get
            Return Me.mParent
        End Get
        Set(vParent As cResourceCategory)
            Me.mParent = vParent
            If Not mParent Is Nothing Then
                ParentID = mParent.ID
            Else
                ParentID = 0
            End If
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.mName
        End Get
        Set(vName As String)
            Me.mName = vName
        End Set
    End Property
    Public Property Resources As colResources
        Get
            Return mResources
        End Get
        Set(value As colResources)

            mResources = value
        End Set
    End Property
    Public Property Categories As colResourceCategories
        Get
            Return mCategories
        End Get
        Set(value As colResourceCategories)
            mCategories = value
        End Set
    End Property

#End Region
#Region "Shared"
    Public Overrides Function ToString() As String
        Return Me.mName
    End Function
    Public ReadOnly Property ResourceCount As Integer
        Get

            Return mResources.Count
        End Get
    End Property
    Public ReadOnly Property CategoryCount As Integer
        Get
            Return mCategories.Count
        End Get
    End Property
    ''' <summary>
    ''' Counts direct children plus what mCategories.TotalCategories reports. Example: 2 children
    ''' and a reported 3 give 5.
    ''' </summary>
    Public ReadOnly Property TotalCategories As Integer
        Get
            Dim lCount As Integer
            lCount = mCategories.Count
            lCount = lCount + mCategories.TotalCategories
            Return lCount

        End Get
    End Property
    ''' <summary>
    ''' Counts this category's own resources plus what the child collection reports. Example: 4 own
    ''' and 6 reported give 10.
    ''' </summary>
    Public ReadOnly Property TotalResources As Integer
        Get
            Dim lCount As Integer
            lCount = mResources.Count
            lCount = lCount + mCategories.TotalResources
            Return lCount
        End Get
    End Property

#End Region
End Class
''' <summary>
''' Holds one calendar day, the quantity assigned on it and the resources assigned that day.
''' </summary>
<Serializable()> _
Public Class cResourcesAssignedDay
    Private mDay As cCalendarDay
    Private mCount As Single = 0
    Private mResources As colResources

#Region "Creation"
    ''' <summary>
    ''' Seeds the day from one resource's assignment: it copies the day and its assigned quantity
    ''' and puts that resource alone in a new collection.
    ''' </summary>
    Public Sub New(pProject As cDalreliaProject, pResDay As cResourceAssignedDay, pResource As cResource)
        mDay = pResDay.Day
        mCount = pResDay.AssignedQuantity
        mResources = New colResources(pProject)
        mResources.Add(pResource)
    End Sub

#End Region
    ''' <summary>
    ''' Reads through to the day, so Day must be set.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return mDay.ID
        End Get
    End Property

    Public Property Day As cCalendarDay
        Get
            Return mDay
        End Get
        Set(value As cCalendarDay)
            mDay = value
        End Set
    End Property
    Public ReadOnly Property DayDate As Date
        Get
            Return mDay.DayDate
        End Get
    End Property

    ''' <summary>
    ''' Kept as a Single so fractional assigned quantities survive.
    ''' </summary>
    Public Property Count As Single
        Get
            Return mCount
        End Get
        Set(value As Single)
            mCount = value
        End Set
    End Property

    Public Property Resources As colResources
        Get
            Return mResources
        End Get
        Set(value As colResources)
            mResources = value
        End Set
    End Property
    Public ReadOnly Property ResourceList As IList(Of cResource)
        Get
            Return mResources.ResourceList

        End Get
    End Property
End Class
