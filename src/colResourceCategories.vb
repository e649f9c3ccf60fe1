' Holds one level of a resource category tree, indexing each category both by its numeric ID and
' by its globalID string; subcategories sit in each category's own collection of this same type.
' Add and AddGUID keep the two indexes in step and draw fresh IDs from the owning project's
' sMaxCategoryID counter, so IDs stay distinct across all collections sharing that project. Save
' and Load write and read one binary record: a type byte, an Int32 count, each category's own
' record, then an Int32 end marker. SaveResourcesToFile and LoadResourcesFromFile wrap that record
' in a file. The clone, copy, lookup and reset routines walk down the tree through each category's
' Categories collection.
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Collections
Imports System.Collections.Generic
Imports System.Runtime.Serialization


<Serializable()> Public Class colResourceCategories

    ''' <summary>
    ''' Read through the ID property and copied by Clone; nothing else in this class assigns it.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Primary index keyed by category ID, so enumeration and the zero-based index properties
    ''' follow ascending ID order.
    ''' </summary>
    Private mCategories As New SortedList(Of Long, cResourceCategory)
    ''' <summary>
    ''' SortedList.Values is a live view of mCategories, so it follows every Add, Remove and Clear;
    ''' DeleteCategories must rebind it after replacing the list.
    ''' </summary>
    Private mCategoryList As IList(Of cResourceCategory) = mCategories.Values
    ''' <summary>
    ''' Second index keyed by globalID; Add inserts here first, so a duplicate globalID throws
    ''' before the ID index is touched.
    ''' </summary>
    Private mCategoriesGUID As New SortedList(Of String, cResourceCategory)
    ''' <summary>
    ''' Local copy of the last ID handed out; used as the sole counter only when no project is
    ''' attached.
    ''' </summary>
    Private mMaxID As Long
    ''' <summary>
    ''' Not serialized, so it is restored in OnDeserializing; GetUniqueID and Add read the shared ID
    ''' counter and category total from it.
    ''' </summary>
    <NonSerialized()> Public mProject As cDalreliaProject
    ''' <summary>
    ''' When True, AddGUID counts each insertion in the project's category total; ResetProject turns
    ''' it off.
    ''' </summary>
    <NonSerialized()> Public mProjectCategories As Boolean

    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colResourceCategories")
        End If

        ' The project reference is excluded from serialization, so it is taken from CasProj before
        ' the fields are filled in.
        mProject = CasProj

    End Sub

    <OnDeserialized()> _
        Private Sub OnDeserialized(ByVal context As StreamingContext)

        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colResourceCategories:" & mID.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Builds a new collection owned by pProject, copies mID and clones each category into it
    ''' through Add. A clone whose ID is 0 or collides with one already added is renumbered, and any
    ''' ID above pProject's sMaxCategoryID raises that counter.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As colResourceCategories

        Dim mColResourceCategories As New colResourceCategories(pProject)
        Dim mCategory As cResourceCategory
        Dim mNewCategory As cResourceCategory

        With mColResourceCategories
            .mID = Me.mID
        End With

        For Each mCategory In Me.mCategoryList
            mNewCategory = mCategory.Clone(pProject)
            mColResourceCategories.Add(mNewCategory)
        Next

        Return mColResourceCategories
    End Function

    ''' <summary>
    ''' Merges this collection's root categories into pProject by globalID, searching its nested
    ''' categories too. A category that is missing there is cloned with ID 0, so the target
    ''' project assigns a new ID, and with no parent because it becomes a root. For both new and
    ''' found categories, the subcategories and resources are replaced with copies from here.
    ''' Returns the root categories as they now stand in pProject.
    ''' </summary>
    Public Function CopyRootCategories(ByVal pProject As cDalreliaProject) As colResourceCategories

        Dim mCategoryMerge As cResourceCategory
        Dim mNewCategory As cResourceCategory
        Dim mColRootCategories As New colResourceCategories(pProject)

        For Each mCategoryMerge In Me.mCategoryList
            ' Item by globalID also searches nested levels, so an existing category may be found
            ' below the root and is then reused rather than cloned.
            mNewCategory = pProject.ResourceCategories.Item(mCategoryMerge.globalID)
            If mNewCategory Is Nothing Then
                mNewCategory = mCategoryMerge.Clone(pProject)
                mNewCategory.ID = 0
                mNewCategory.Parent = Nothing
                pProject.ResourceCategories.Add(mNewCategory)
            End If

            ' Existing subcategories and resources on a found category are replaced wholesale, not
            ' merged.
            mNewCategory.Categories = CopySubCategories(pProject, mCategoryMerge.Categories, mNewCategory)
            mNewCategory.Resources = mCategoryMerge.Resources.CopyResources(pProject, mCategoryMerge.Resources, mNewCategory)
            mColRootCategories.Add(mNewCategory)
        Next

        Return mColRootCategories
    End Function

    ''' <summary>
    ''' Clones every category in pCategoriesToCopy under pNewCategoryParent, copies its resources
    ''' with the clone as owner, then recurses into its subcategories depth first. The instance it
    ''' is called on is only a host; the source is always the argument.
    ''' </summary>
    Public Function CopySubCategories(ByVal pProject As cDalreliaProject, ByVal pCategoriesToCopy As colResourceCategories, _
                                ByVal pNewCategoryParent As cResourceCategory) As colResourceCategories

        Dim mColResourceCategories As New colResourceCategories(pProject)
        Dim mCategory As cResourceCategory
        Dim mNewCategory As cResourceCategory

        For Each mCategory In pCategoriesToCopy.mCategoryList
            mNewCategory = mCategory.Clone(pProject)
            mNewCategory.Parent = pNewCategoryParent
            ' Resources are copied per category so each copy belongs to the new clone rather than
            ' to the source category.
            mNewCategory.Resources = mCategory.Resources.CopyResources(pProject, mCategory.Resources, mNewCategory)
            mColResourceCategories.Add(mNewCategory)
            mNewCategory.Categories = mCategory.Categories.CopySubCategories(pProject, mCategory.Categories, mNewCategory)
        Next

        Return mColResourceCategories
    End Function

    ''' <summary>
    ''' Writes the collection record: type byte, Int32 count, each category's record in ascending ID
    ''' order, then the Int32 end marker. Returns False as soon as any category fails to save,
    ''' leaving a partial record in the stream; other exceptions show a message box and also return
    ''' False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Dim mCategory As cResourceCategory

        Try
            pBF.Write(CByte(eRecordType.recResourceCategoryCollection))

            ' Both branches write the count as an Int32, so an empty collection still yields the 0
            ' that Load expects.
            If mCategories.Count > 0 Then
                pBF.Write(mCategories.Count)
                For Each mCategory In mCategoryList
                    If Not mCategory.Save(pBF) Then Return False
                Next
            Else
                pBF.Write(0)
            End If

            pBF.Write(CInt(eEndRecordType.recResourceCategoryCollection))

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Resource Categories:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads a record written by Save and appends each category through Add; the collection is not
    ''' cleared first, so loading twice adds categories twice or merges by ID. Returns False on a
    ''' wrong type byte, a failed category, a wrong end marker or any exception.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim mCatCount As Integer
        Dim I As Integer
        Dim mCategory As cResourceCategory
        Dim mByte As Byte
        Dim mResult As Boolean
        Dim mEndMarker As Integer

        Try
            mByte = pBF.ReadByte
            If mByte = eRecordType.recResourceCategoryCollection Then
                mProject = pProject
                ' The count is read as Int32 to match the Integer that Save writes; a count of 0
                ' or less reads no categories.
                mCatCount = pBF.ReadInt32
                If mCatCount > 0 Then
                    For I = 1 To mCatCount
                        mCategory = New cResourceCategory(pProject)
                        If mCategory.Load(pProject, pBF) Then
                            Add(mCategory)
                        Else
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Categories - Invalid Category Record")
                            Return False
                        End If
                    Next
                End If

                ' With no recorded file version the end marker is expected; files whose recorded
                ' build is below 126 are read without it.
                If pProject.sLoadFileVersion Is Nothing Then
                    mResult = True
                ElseIf pProject.sLoadFileVersion.Build >= 126 Then
                    mResult = True
                Else
                    mResult = False
                End If

                If mResult Then
                    mEndMarker = pBF.ReadInt32
                    If mEndMarker = eEndRecordType.recResourceCategoryCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Resource Category Collection Record", MsgBoxStyle.OkOnly)
                        Return False
                    End If
                Else
                    Return True
                End If

            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Categories - Invalid Record")
                Return False
            End If

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colResourceCategories - " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same record format as the other Load, but each loaded category's Parent is set to pParent
    ''' before it is added, so nested levels can be rebuilt with their links.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader, ByVal pParent As cResourceCategory) As Boolean

        Dim mCatCount As Integer
        Dim I As Integer
        Dim mCategory As cResourceCategory
        Dim mByte As Byte
        Dim mResult As Boolean
        Dim mEndMarker As Integer
        Dim mKey As Long

        Try
            mByte = pBF.ReadByte
            If mByte = eRecordType.recResourceCategoryCollection Then
                mProject = pProject
                mCatCount = pBF.ReadInt32
                If mCatCount > 0 Then
                    For I = 1 To mCatCount
                        mCategory = New cResourceCategory(pProject)
                        If mCategory.Load(pProject, pBF) Then
                            mCategory.Parent = pParent
                            If mCategory.Parent IsNot Nothing Then
                                mKey = mCategory.Parent.ID
                            Else
                                mKey = 0
                            End If
                            Add(mCategory)
                        Else
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Categories - Invalid Category Record")
                            Return False
                        End If
                    Next
                End If

                If pProject.sLoadFileVersion Is Nothing Then
                    mResult = True
                ElseIf pProject.sLoadFileVersion.Build >= 126 Then
                    mResult = True
                Else
                    mResult = False
                End If

                If mResult Then
                    mEndMarker = pBF.ReadInt32
                    If mEndMarker = eEndRecordType.recResourceCategoryCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Resource Category Collection Record", MsgBoxStyle.OkOnly)
                        Return False
                    End If
                Else
                    Return True
                End If

            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Categories - Invalid Record")
                Return False
            End If

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colResourceCategories - " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Empties both indexes while keeping the same list objects, so the mCategoryList view stays
    ''' valid; nothing is done when the ID index is already empty.
    ''' </summary>
    Public Sub Clear()
        If Me.mCategories.Count > 0 Then
            mCategories.Clear()
            mCategoriesGUID.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Lets each category rebuild its resource links against pProject, then recurses into its
    ''' subcategories. Nested levels are called with the default, so
    ''' pResetAvailabilityToProjectStartEnd applies to this level only.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, _
        Optional ByVal pResetAvailabilityToProjectStartEnd As Boolean = False)

        Dim mCategory As cResourceCategory

        For Each mCategory In Me.mCategoryList
            mCategory.ResetResourcesAfterLoad(pProject, pResetAvailabilityToProjectStartEnd, mCategory)
            mCategory.Categories.ResetCollectionsAfterLoad(pProject)
        Next

    End Sub

    ''' <summary>
    ''' Hands pResources to each category at this level only; this loop does not descend into
    ''' subcategories.
    ''' </summary>
    Public Sub ResetResourcesAfterLoad(ByVal pProject As cDalreliaProject, ByVal pResources As colResources)

        Dim mCategory As cResourceCategory

        For Each mCategory In Me.mCategoryList
            mCategory.ResetResourcesAfterFileLoad(pProject, pResources, mCategory)
        Next

    End Sub

    ''' <summary>
    ''' Same depth-first walk as ResetCollectionsAfterLoad, but for the shadow resource sets.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject)

        Dim mCategory As cResourceCategory

        For Each mCategory In Me.mCategoryList
            mCategory.ResetShadowResourcesAfterLoad(pProject, mCategory)
            mCategory.Categories.ResetShadowCollectionsAfterLoad(pProject)
        Next

    End Sub

    ''' <summary>
    ''' Saves this collection to pFileName, or when it is empty to ResourceCategories.ccf in the
    ''' default project folder under My Documents. File.Create overwrites an existing file. Returns
    ''' the file name written, or an empty string when Save fails or an exception occurs.
    ''' </summary>
    Public Function SaveResourcesToFile(Optional ByVal pFileName As String = "") As String

        Dim mBW As BinaryWriter
        Dim mFS As FileStream = Nothing
        Dim mFileName As String
        Dim mPath As String

        Try
            If pFileName = "" Then

                mPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                ' Checked before File.Create so the default folder path has been validated first.
                CheckFilePathCheckError(mPath)
                mFileName = mPath & "\ResourceCategories.ccf"
            Else
                mFileName = pFileName
            End If

            mFS = File.Create(mFileName)
            mBW = New BinaryWriter(mFS)
            If Not Save(mBW) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Resources - Invalid Record")
                mFS.Close()
                Return ""
            End If

            mFS.Close()

            Return mFileName

        Catch ex As Exception
            Debug.Print("Unable to Save Resources to File: " & ex.Message)
            MsgBox("Unable to Save Resources to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If Not mFS Is Nothing Then mFS.Close()
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Fills this collection from a file written by SaveResourcesToFile, appending to what it
    ''' already holds. Without a name it tries the My Documents default, then falls back to
    ''' ResourceCategories.ccf beside the application without checking that it exists. Failures are
    ''' only printed or logged; the caller gets no result.
    ''' </summary>
    Public Sub LoadResourcesFromFile(ByVal pProject As cDalreliaProject _
                            , Optional ByVal pFileName As String = "")

        Dim mFileName As String
        Dim mFS As FileStream = Nothing
        Dim mBR As BinaryReader

        Try
            If pFileName = "" Then

                mFileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" _
                               & My.Settings.DalreliaProjectDefaultDirectory & "\ResourceCategories.ccf"
                If Not File.Exists(mFileName) Then

                    mFileName = My.Application.Info.DirectoryPath _
                            & "\ResourceCategories.ccf"
                End If
            Else
                mFileName = pFileName
                If Not File.Exists(mFileName) Then
                    MsgBox("File Not Found: " & vbCrLf & mFileName, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            ' Opening is in its own Try so a missing or locked file exits quietly before any
            ' reader is built.
            mFS = File.OpenRead(mFileName)
        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-OpenRead: " & ex.Message)
            If Not mFS Is Nothing Then mFS.Close()
            Exit Sub
        End Try

        mBR = New BinaryReader(mFS)

        Try
            ' A failed Load still leaves whatever categories were added before the failure.
            If Not Load(pProject, mBR) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Resources - Invalid Resource Record")
            End If

            mFS.Close()
        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-Deserialize: " & ex.Message)
            If Not mFS Is Nothing Then mFS.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The project is required here because Add and GetUniqueID read and update its counters.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        mProject = pProject

    End Sub

    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property

    ''' <summary>
    ''' Reattaches this collection and each category at this level to pProject, and stops AddGUID
    ''' from counting into the project total.
    ''' </summary>
    Public Sub ResetProject(ByVal pProject As cDalreliaProject)
        Dim mCategory As cResourceCategory

        Me.mProject = pProject
        Me.mProjectCategories = False

        For Each mCategory In mCategoryList
            mCategory.ResetProject(pProject)
        Next

    End Sub

    Public Property ProjectCategoryCollection() As Boolean
        Get
            Return mProjectCategories
        End Get
        Set(value As Boolean)
            mProjectCategories = value
        End Set
    End Property

    ''' <summary>
    ''' Merges pCategories into this collection by globalID through AddGUID; Nothing is ignored.
    ''' </summary>
    Public Sub AddCollectionByGuid(ByVal pCategories As colResourceCategories)

        Dim mCategory As cResourceCategory

        If pCategories Is Nothing Then Exit Sub

        For Each mCategory In pCategories.CategoryList
            AddGUID(mCategory)
        Next

    End Sub

    ''' <summary>
    ''' Clears each incoming category's ID so Add gives it a fresh one from the project counter; the
    ''' category objects themselves are inserted, not copies.
    ''' </summary>
    Public Sub AddCollection(ByVal pCategories As colResourceCategories)

        Dim mCategory As cResourceCategory

        If pCategories Is Nothing Then Exit Sub

        For Each mCategory In pCategories.CategoryList
            mCategory.ID = 0
            Add(mCategory)
        Next

    End Sub

    ''' <summary>
    ''' Merge-style insert keyed by globalID. If the globalID is already present, the incoming
    ''' subcategories are merged into the existing category and 0 is returned. If only the ID is
    ''' taken by a different globalID, the incoming category gets a new ID, e.g. with sMaxCategoryID
    ''' at 7 it becomes 8. Returns the ID used, or 0 when merged, when Value is Nothing, or on any
    ''' exception.
    ''' </summary>
    Public Function AddGUID(ByRef Value As cResourceCategory) As Long

        Dim mMatchCategoryByGUID As cResourceCategory
        Dim mMatchCategoryByID As cResourceCategory
        Dim X As Exception
        Dim mAddCategory As cResourceCategory
        Dim mProjectBase As cDalreliaProject

        If Value Is Nothing Then Return Nothing

        mAddCategory = Value
        Try
            If mCategoriesGUID.ContainsKey(mAddCategory.globalID) Then
                mMatchCategoryByGUID = mCategoriesGUID.Item(mAddCategory.globalID)
                If mMatchCategoryByGUID IsNot Nothing Then
                    mMatchCategoryByGUID.Categories.AddCollectionByGuid(mAddCategory.Categories)
                End If
                Return 0
            End If

            ' An ID 0 category is inserted under key 0 unless that key is taken; AddGUID does not
            ' assign IDs on its own.
            If mCategories.ContainsKey(mAddCategory.ID) Then
                mMatchCategoryByID = mCategories.Item(mAddCategory.ID)
                If mMatchCategoryByID IsNot Nothing Then
                    If mMatchCategoryByID.globalID = mAddCategory.globalID Then
                        If mMatchCategoryByID IsNot Nothing Then
                            mMatchCategoryByID.Categories.AddCollectionByGuid(mAddCategory.Categories)
                        End If
                        Return 0
                    Else
                        ' Keep the Category that doesn't match and give this category a new id
                        mAddCategory.ID = GetUniqueID()

                        ' GetUniqueID has already raised the project counter, so this test only
                        ' keeps mMaxID in step.
                        If mAddCategory.ID > mProject.sMaxCategoryID Then
                            mProject.sMaxCategoryID = mAddCategory.ID
                            mMaxID = mAddCategory.ID
                        End If
                    End If
                End If
            End If

            Debug.Print("Add Cat:" & Value.Name & " GUID:" & Value.gID.ToString)
            mCategories.Add(mAddCategory.ID, Value)
            mCategoriesGUID.Add(mAddCategory.globalID, Value)

            If mProjectCategories Then
                mProjectBase = mProject
                mProjectBase.sTotalCategories = mProjectBase.sTotalCategories + 1
            End If

            mMatchCategoryByGUID = mCategoriesGUID.Item(mAddCategory.globalID)
            If mMatchCategoryByGUID IsNot Nothing Then
                mMatchCategoryByGUID.Categories.AddCollectionByGuid(mAddCategory.Categories)
            End If

        Catch ex As Exception
            X = ex
            Debug.Print("colCategories:Add Resource:{0} Err:{1}", mAddCategory.ID, X.Message)
            Return 0
        End Try

        Return mAddCategory.ID

    End Function

    ''' <summary>
    ''' Inserts a category under its ID, assigning a new one when the ID is 0. An existing entry
    ''' with the same ID and globalID is removed and replaced by Value; one with a different
    ''' globalID forces Value onto a new ID. Every successful insert adds one to the project's
    ''' category total. Returns the ID used, or 0 when insertion throws, e.g. for a globalID already
    ''' held under another ID.
    ''' </summary>
    Public Function Add(ByRef Value As cResourceCategory) As Long
        Dim X As Exception
        Dim mProjectBase As cDalreliaProject
        Dim mMatchCategoryByID As cResourceCategory
        Dim mAddCategory As cResourceCategory = Value

        If mAddCategory.ID = 0 Then
            mAddCategory.ID = GetUniqueID()
        End If

        ' Keeps the project counter at or above every ID seen, so later GetUniqueID calls cannot
        ' reuse an ID loaded from a file.
        If (mAddCategory.ID > mProject.sMaxCategoryID) Then
            mProject.sMaxCategoryID = mAddCategory.ID
            mMaxID = mAddCategory.ID
        End If

        Try
            If mCategories.ContainsKey(mAddCategory.ID) Then
                mMatchCategoryByID = mCategories.Item(mAddCategory.ID)
                If mMatchCategoryByID IsNot Nothing Then
                    If mMatchCategoryByID.globalID = mAddCategory.globalID Then
                        ' Value carries the same ID and globalID as the entry found, so this
                        ' removes that entry from both indexes before the replacement is added
                        ' below.
                        Me.Remove(Value)
                    Else
                        mAddCategory.ID = GetUniqueID()
                        If mAddCategory.ID > mProject.sMaxCategoryID Then
                            mProject.sMaxCategoryID = mAddCategory.ID
                            mMaxID = mAddCategory.ID
                        End If
                    End If
                End If
            End If

            mCategoriesGUID.Add(mAddCategory.globalID, Value)
            mCategories.Add(mAddCategory.ID, Value)
            mProjectBase = mProject
            mProjectBase.sTotalCategories += 1

        Catch ex As Exception
            X = ex
            Debug.Print("colCategories:Add Resource:{0} Err:{1}", mAddCategory.ID, X.Message)
            Return 0
        End Try

        Return mAddCategory.ID

    End Function

    ''' <summary>
    ''' Increments and returns the project-wide sMaxCategoryID so every collection in the project
    ''' draws from one sequence, e.g. 12 becomes 13 and 13 is returned. Without a project only the
    ''' local mMaxID is incremented.
    ''' </summary>
    Public Function GetUniqueID() As Long
        If mProject IsNot Nothing Then
            mMaxID = mProject.sMaxCategoryID
            mMaxID = mMaxID + 1
            mProject.sMaxCategoryID = mMaxID
            Return mMaxID
        Else
            mMaxID = mMaxID + 1
            Return mMaxID
        End If
    End Function

    Public ReadOnly Property MaxID() As Long
        Get
            MaxID = mMaxID
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mCategories.Count
        End Get
    End Property

    ''' <summary>
    ''' Removes Value from both indexes using its current ID and globalID; keys that are absent are
    ''' skipped and exceptions are only printed.
    ''' </summary>
    Public Sub Remove(ByVal Value As cResourceCategory)
        Dim X As Exception
        Dim mRemoveCategory As cResourceCategory

        Try
            mRemoveCategory = Value
            If mCategories.ContainsKey(mRemoveCategory.ID) Then mCategories.Remove(Value.ID)
            If mCategoriesGUID.ContainsKey(mRemoveCategory.globalID) Then mCategoriesGUID.Remove(mRemoveCategory.globalID)
            mRemoveCategory = Nothing
        Catch ex As Exception
            X = ex
            Debug.Print("colCategories:Remove: " & X.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Default property indexing in ascending ID order; an index out of range returns Nothing
    ''' instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cResourceCategory
        Get
            Dim mItem As cResourceCategory
            Dim X As Exception

            Try
                mItem = mCategoryList.Item(pZeroIndex)
            Catch ex As Exception
                X = ex
                Debug.Print("colCategories:ItemIndexOf: " & X.Message)
                Return Nothing
            End Try

            Return mItem

        End Get
    End Property

    ''' <summary>
    ''' Looks up this level only; nested categories are not searched by ID.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pIDKey As Long) As cResourceCategory
        Get
            Dim mCategory As cResourceCategory = Nothing
            Dim mFound As Boolean

            mFound = mCategories.TryGetValue(pIDKey, mCategory)
            If mFound Then Return mCategory

            Return Nothing

        End Get
    End Property

    ''' <summary>
    ''' Checks this level's globalID index first, then searches each category's subcategories depth
    ''' first in ascending ID order, returning the first match or Nothing.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pGUIDKey As String) As cResourceCategory
        Get
            Dim mCategory As cResourceCategory = Nothing
            Dim mSubCategory As cResourceCategory
            Dim mFound As Boolean

            mFound = mCategoriesGUID.TryGetValue(pGUIDKey, mCategory)
            If mFound Then Return mCategory

            For Each mCategory In Me.mCategoryList
                If mCategory.Categories IsNot Nothing Then
                    If mCategory.Categories.Count > 0 Then
                        mSubCategory = mCategory.Categories.Item(pGUIDKey)
                        If mSubCategory IsNot Nothing Then Return mSubCategory
                    End If
                End If
            Next

            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Depth-first search by exact, case-sensitive name: each category is tested before its own
    ''' subcategories, so a parent wins over a same-named child.
    ''' </summary>
    Public ReadOnly Property ItemWithName(ByVal pName As String) As cResourceCategory
        Get
            Dim mCategory As cResourceCategory = Nothing
            Dim mSubCategory As cResourceCategory

            For Each mCategory In Me.mCategoryList
                If mCategory.Name = pName Then
                    Return mCategory
                Else
                    mSubCategory = mCategory.Categories.ItemWithName(pName)
                    If mSubCategory IsNot Nothing Then Return mSubCategory
                End If
            Next

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Position of the category's ID in ascending ID order; IndexOfKey gives -1 when the ID is
    ''' absent, and an exception, such as a Nothing argument, also yields -1.
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pCategory As cResourceCategory) As Long
        Get
            Dim mItemIndex As Integer
            Dim X As Exception

            Try
                mItemIndex = mCategories.IndexOfKey(pCategory.ID)
            Catch ex As Exception
                X = ex
                Debug.Print("colCategories:ZeroIndexOfItem: {0}", X.Message)
                mItemIndex = -1
            End Try

            Return mItemIndex

        End Get
    End Property

    ''' <summary>
    ''' The category with the lowest ID, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property FirstCategory() As cResourceCategory
        Get
            If mCategories.Count = 0 Then Return Nothing

            Return mCategoryList.Item(0)

        End Get
    End Property

    ''' <summary>
    ''' The category with the highest ID, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property LastCategory() As cResourceCategory
        Get
            If mCategories.Count = 0 Then Return Nothing

            Return mCategoryList.Item(mCategories.Count - 1)

        End Get
    End Property

    Public ReadOnly Property CategoryList() As IList(Of cResourceCategory)
        Get
            Return mCategoryList
        End Get
    End Property

    ''' <summary>
    ''' Replaces both indexes with new lists instead of clearing them, so mCategoryList is rebound
    ''' to the new Values view to stay in step.
    ''' </summary>
    Public Sub DeleteCategories()
        Me.mCategories = New SortedList(Of Long, cResourceCategory)
        Me.mCategoryList = mCategories.Values
        Me.mCategoriesGUID = New SortedList(Of String, cResourceCategory)
    End Sub

    ''' <summary>
    ''' Truncates ToString to pMaxLen characters with an ellipsis: with the default 20 and a
    ''' 25-character list, the first 17 characters are kept and "..." is appended, giving 20.
    ''' </summary>
    Public Function CategoryNames(Optional ByVal pMaxLen As Integer = 20) As String
        Dim mName As String

        mName = ToString()
        If mName.Length > pMaxLen Then
            mName = mName.Remove(pMaxLen - 3)
            mName = mName & "..."
        End If

        Return mName
    End Function

    ''' <summary>
    ''' Joins each category's text in ascending ID order with commas and no spaces; an empty
    ''' collection gives an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String

        Dim mCategory As cResourceCategory
        Dim mResult As String = ""
        Dim mFirst As Boolean

        mFirst = True
        For Each mCategory In mCategoryList
            If mFirst Then
                mFirst = False
            Else
                mResult &= ","
            End If
            mResult &= mCategory.ToString
        Next

        Return mResult
    End Function

    ''' <summary>
    ''' Sums resource counts of the categories at this level; subcategory resources are not added
    ''' here.
    ''' </summary>
    Public Function TotalResources() As Integer
        Dim mCat As cResourceCategory
        Dim mTotal As Integer = 0

        For Each mCat In mCategoryList
            mTotal += mCat.Resources.Count
        Next

        Return mTotal
    End Function

    ''' <summary>
    ''' Sums each category's CategoryCount at this level; how far that count reaches is up to the
    ''' category.
    ''' </summary>
    Public Function TotalCategories() As Integer
        Dim mCat As cResourceCategory
        Dim mTotal As Integer = 0

        For Each mCat In mCategoryList
            mTotal += mCat.CategoryCount
        Next

        Return mTotal
    End Function

End Class
