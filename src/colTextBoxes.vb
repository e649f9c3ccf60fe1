''' <summary>
''' Keeps a project's chart text boxes (notes) in two sorted indexes, one keyed by numeric ID and
''' one keyed by GUID string, and every add and remove keeps both in step. The GUID-keyed index sets
''' the order used for enumeration, saving, positional lookup and Next/Prev navigation. New IDs are
''' drawn from the owning project's shared counter, so they stay unique across all text-box
''' collections of that project. The class writes and reads its boxes to a binary stream, merges a
''' user's check-in into a master project's boxes, and filters boxes by note type, search state and
''' hit-testing for drawing and mouse handling.
''' </summary>
<Serializable()> _
Public Class colTextBoxes

    ''' <summary>
    ''' Sequence number of this collection within its project, taken from the project's collection
    ''' counter in the constructor, or 1 when there is no project.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Highest ID this instance has handed out or raised the project maximum to; GetUniqueID
    ''' reloads it from the project before each increment.
    ''' </summary>
    Private mMaxID As Long
    ' Sorted list of cTextBox indexed by textBox ID
    Private mTextBoxIDs As New SortedList(Of Long, cTextBox)
    ''' <summary>
    ''' Live view of the ID index's values, so it always reflects adds and removes. It is not
    ''' serialized and field initializers do not run during deserialization, so OnDeserialized must
    ''' fetch it again.
    ''' </summary>
    <NonSerialized()> Private mTextBoxIDList As IList(Of cTextBox) = mTextBoxIDs.Values


    ''' <summary>
    ''' Index keyed by the GUID string. Its order (string order of GUIDs, not ID order) drives Save,
    ''' Count, the positional properties and nearly every loop in this class.
    ''' </summary>
    Private mTextBoxes As New SortedList(Of String, cTextBox)
    ''' <summary>
    ''' Live view of the GUID index's values, rebuilt in OnDeserialized for the same reason as the
    ''' ID view.
    ''' </summary>
    <NonSerialized()> Private mTextBoxList As IList(Of cTextBox) = mTextBoxes.Values


    ''' <summary>
    ''' Owning project; it supplies the shared ID counter and the display flags read by Draw.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' When True, Add drops name-type boxes other than class and resource legends, and Load skips
    ''' every box that is not a note type.
    ''' </summary>
    <NonSerialized()> Public mMasterProjectCollection As Boolean = False

    ''' <summary>
    ''' Only logs at higher debug levels; the real post-load work happens in OnDeserialized.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()>
    Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colTextBoxes")
        End If

    End Sub

    ''' <summary>
    ''' Runs after deserialization has restored both sorted lists. It rebinds the two non-serialized
    ''' views, without which every loop over TextBoxList would fail on a null list.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()>
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colTextBoxes:" & mID.ToString & "-" & mID)
        End If
        mTextBoxIDList = mTextBoxIDs.Values
        mTextBoxList = mTextBoxes.Values

    End Sub

    ''' <summary>
    ''' Hands the loaded project's rows, bands, tasks and properties to each box so it can restore
    ''' references that were not saved.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties, Optional ByVal pMasterProjectCollection As Boolean = False)


        For Each lTextBox As cTextBox In mTextBoxList
            lTextBox.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties, pMasterProjectCollection)
        Next
    End Sub
    ''' <summary>
    ''' Same pass as ResetCollectionsAfterLoad, using each box's shadow-reset routine, and with no
    ''' master-collection flag.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        For Each lTextBox As cTextBox In mTextBoxList
            lTextBox.ResetShadowCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next
    End Sub

    ''' <summary>
    ''' Increments the project's collection counter before reading it back, so the first collection
    ''' of a project gets 1, the next 2, and so on.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        If mProject Is Nothing Then
            mID = 1
        Else
            mProject.sTotalTextBoxCollections += 1
            mID = mProject.sTotalTextBoxCollections
        End If
    End Sub

    ''' <summary>
    ''' Record layout is a type byte, an Int32 count, each box's own record, then an Int32 end
    ''' marker. Load reads the fields back in this same order.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean

        Try

            With pBF
                ' The record type is written as one byte, matching Load's ReadByte.
                .Write(CByte(eRecordType.recTextBoxCollection))
                If mTextBoxes.Count > 0 Then
                    .Write(mTextBoxes.Count)
                    For Each lBand As cTextBox In mTextBoxList
                        ' Stops at the first box that fails to save. The end marker is then never
                        ' written, and the stream is left partly written.
                        If lBand.Save(pBF) = False Then
                            Return False
                        End If
                    Next
                Else
                    ' An empty collection still writes an Int32 zero count, so Load reads a count
                    ' of 0 and skips the box loop.
                    .Write(0)
                End If
                ' End marker that Load checks only for files whose build number is at least 126.
                .Write(CInt(eEndRecordType.recTextBoxCollection))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Text Boxes:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads what Save wrote and adds each box through Add, so IDs, GUIDs and the project maximum
    ''' are kept consistent while loading.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordType As eRecordType
        Dim lCount As Integer
        Dim lTextBox As cTextBox
        Dim lVerifyEndTok As Integer
        Dim i As Integer


        lRecordType = pBF.ReadByte
        ' Any other leading byte means the stream is not at a text-box collection record, and Load
        ' returns False after consuming that one byte.
        If lRecordType = eRecordType.recTextBoxCollection Then

            lCount = pBF.ReadInt32

            If lCount > 0 Then
                For i = 1 To lCount
                    lTextBox = New cTextBox(pProject)
                    If lTextBox.Load(pProject, pBF) Then
                        ' In a master project collection, boxes that are not note types are read,
                        ' so the stream stays aligned, but they are not kept.
                        If mMasterProjectCollection And Not lTextBox.IsNoteType Then
                            Debug.Print("Deleting Duplicate Task Name for Note:" & lTextBox.ID.ToString & " - " & lTextBox.Text)
                        Else
                            Add(lTextBox)
                        End If
                    Else
                        ' A box that fails to load aborts the whole collection and leaves the
                        ' boxes read so far in place.
                        Return False
                    End If

                Next
            End If
            ' Files from builds before 126 have no end marker, so reading one here would consume
            ' the next record's data.
            If pProject.sLoadFileVersion.Build >= 126 Then
                lVerifyEndTok = pBF.ReadInt32
                If lVerifyEndTok = eEndRecordType.recTextBoxCollection Then
                    Return True
                Else
                    MsgBox("Error Reading Textbox Collection Record")
                    Return False
                End If
            Else
                Return True

            End If

        Else
            Return False  'Not expecting this class
        End If


    End Function
    ''' <summary>
    ''' Returns the box IDs in GUID-index order, not in numeric order. An empty collection returns
    ''' Nothing rather than an empty array.
    ''' </summary>
    Public Function NoteNumbers() As Long()

        Dim lCount As Integer
        Dim lTextBoxesIDS() As Long
        Dim lTextBox As cTextBox

        If mTextBoxes.Count > 0 Then

            lCount = 0
            ReDim lTextBoxesIDS(0 To mTextBoxes.Count - 1)
            For Each lTextBox In mTextBoxList
                lTextBoxesIDS(lCount) = lTextBox.ID
                lCount += 1
            Next

            Return lTextBoxesIDS
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds a new collection of this project that holds the same box instances as this one, not
    ''' copies. IDs that are not found are only printed to the debug output.
    ''' </summary>
    Public Function NotesWithID(pNoteNumbers() As Long) As colTextBoxes
        Dim lTextBoxes As New colTextBoxes(mProject)
        Dim lTextBox As cTextBox
        Dim lNoteID As Long

        For Each lNoteID In pNoteNumbers

            lTextBox = Item(lNoteID)
            If lTextBox IsNot Nothing Then
                lTextBoxes.Add(lTextBox)
            Else
                Debug.Print("Error---> Unable to get Note with ID:{0}", lNoteID)

            End If

        Next
        Return lTextBoxes


    End Function

    ReadOnly Property ID As Long
        Get
            Return mID
        End Get
    End Property
    ''' <summary>
    ''' Adds each box of another collection through Add, so duplicate IDs and GUIDs are handled
    ''' there; a Nothing argument is ignored.
    ''' </summary>
    Public Sub AddCollection(ByVal pTextBoxes As colTextBoxes)
        If pTextBoxes Is Nothing Then Exit Sub '' just leave

        For Each lTextBox As cTextBox In pTextBoxes.TextBoxList
            Me.Add(lTextBox)
        Next
    End Sub
    ''' <summary>
    ''' Gives every box a fresh GUID and re-keys it in the GUID index. The loop runs over the ID
    ''' view, so changing the GUID index does not disturb the enumeration, and the ID index stays as
    ''' it was.
    ''' </summary>
    Public Sub GuidReset()
        Dim lNewGuid As Guid

        For Each lTextBox As cTextBox In mTextBoxIDList
            mTextBoxes.Remove(lTextBox.globalID)
            lTextBox.gID = Guid.NewGuid
            mTextBoxes.Add(lTextBox.globalID, lTextBox)
        Next

    End Sub
    ''' <summary>
    ''' Behaves the same as AddCollection.
    ''' </summary>
    Public Sub Add(ByVal pTextBoxes As colTextBoxes)

        If pTextBoxes Is Nothing Then Exit Sub '' just leave

        For Each lTextBox As cTextBox In pTextBoxes.TextBoxList
            Me.Add(lTextBox)
        Next
    End Sub
    ''' <summary>
    ''' Merges a user's check-in in three ordered steps: remove master boxes missing from the
    ''' check-in, add check-in boxes new to the master, then apply changes to boxes found in both.
    ''' </summary>
    Public Sub Checkin(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)

        RemoveTextBoxesDeletedByUser(pProjectUser, pMasterProject, pCheckInProject)
        AddTextBoxesCreatedByUser(pProjectUser, pMasterProject, pCheckInProject)
        UpdateTextBoxesModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)

    End Sub
    Private Sub UpdateTextBoxesModifiedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTextBoxs As colTextBoxes

        lTextBoxs = TextBoxesModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
    End Sub

    ''' <summary>
    ''' Compares by GUID. A master box takes over the check-in box's data only when both have the
    ''' same owner name, and each updated master box is gathered into the returned collection.
    ''' </summary>
    Private Function TextBoxesModifiedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject) As colTextBoxes
        Dim lTextBoxes As New colTextBoxes(pMasterProject)
        Dim lCheckInTextBox As cTextBox
        Dim lMasterTextBox As cTextBox

        For Each lCheckInTextBox In pCheckInProject.ChartTextBoxes.TextBoxList
            lMasterTextBox = Item(lCheckInTextBox.globalID)
            If lMasterTextBox IsNot Nothing Then
                ' Boxes owned by someone else keep their master state even if the check-in copy
                ' differs.
                If lMasterTextBox.Owner.Name = lCheckInTextBox.Owner.Name Then
                    lMasterTextBox.CheckIn(pMasterProject, lCheckInTextBox)
                    lTextBoxes.Add(lMasterTextBox)
                End If
            Else
                Debug.Print("colTextBoxs:TextBoxsModifiedByUser Error - Master Project TextBox Not Found:{0}", lCheckInTextBox.ID)
            End If

        Next
        Return lTextBoxes


    End Function
    ''' <summary>
    ''' Only runs AddTextBoxes when at least one check-in box has a GUID the master lacks.
    ''' </summary>
    Private Sub AddTextBoxesCreatedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTextBoxesToAdd As colTextBoxes

        lTextBoxesToAdd = TextBoxesCreatedByUser(pProjectUser, pMasterProject, pCheckInProject.ChartTextBoxes)
        If lTextBoxesToAdd.Count > 0 Then AddTextBoxes(lTextBoxesToAdd, pMasterProject)
    End Sub
    ''' <summary>
    ''' Each created box is rebuilt as a new cTextBox bound to the master project from the check-in
    ''' box, so the master never holds the check-in instance itself.
    ''' </summary>
    Public Sub AddTextBoxes(ByVal pTextBoxsCreated As colTextBoxes, ByVal pMasterProject As cDalreliaProject)
        Dim lCheckInTextBox As cTextBox
        Dim lMasterTextBox As cTextBox
        If pTextBoxsCreated Is Nothing Then Exit Sub

        For Each lCheckInTextBox In pTextBoxsCreated.TextBoxList
            lMasterTextBox = New cTextBox(pMasterProject, lCheckInTextBox)
            Me.Add(lMasterTextBox)
        Next


    End Sub


    ''' <summary>
    ''' Collects check-in boxes whose GUID this collection does not contain; the returned collection
    ''' holds those same check-in instances.
    ''' </summary>
    Private Function TextBoxesCreatedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBoxes As colTextBoxes) As colTextBoxes
        Dim lTextBoxes As New colTextBoxes(mProject)
        Dim lCheckInTextBox As cTextBox
        Dim lMasterTextBox As cTextBox

        For Each lCheckInTextBox In pCheckInTextBoxes.TextBoxList
            lMasterTextBox = Me.Item(lCheckInTextBox.gID.ToString)
            If lMasterTextBox Is Nothing Then
                lTextBoxes.Add(lCheckInTextBox)
            End If

        Next
        Return lTextBoxes


    End Function

    ''' <summary>
    ''' Master boxes whose GUID is absent from the check-in count as deleted by the user.
    ''' </summary>
    Private Sub RemoveTextBoxesDeletedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTextBoxes As colTextBoxes

        lTextBoxes = TextBoxesDeletedByUser(pProjectUser, pMasterProject, pCheckInProject.ChartTextBoxes)
        If lTextBoxes.Count > 0 Then DeleteTextBoxes(lTextBoxes, pMasterProject)
    End Sub


    ''' <summary>
    ''' Looks each box to delete up by GUID in this collection.
    ''' </summary>
    Public Sub DeleteTextBoxes(ByVal pTextBoxesToDelete As colTextBoxes, ByVal pProject As cDalreliaProject)
        Dim lTextBoxesCollection As colTextBoxes
        Dim lMasterTextBox As cTextBox
        Dim lDeleteTextBox As cTextBox
        lTextBoxesCollection = pProject.ChartTextBoxes

        For Each lDeleteTextBox In pTextBoxesToDelete.TextBoxList
            lMasterTextBox = Item(lDeleteTextBox.globalID)
            If Not lMasterTextBox Is Nothing Then
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks this (master) collection and collects every box whose GUID the check-in collection
    ''' lacks.
    ''' </summary>
    Private Function TextBoxesDeletedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBoxes As colTextBoxes) As colTextBoxes
        Dim lTextBoxes As New colTextBoxes(pMasterProject)
        Dim lCheckInTextBox As cTextBox
        Dim lMasterTextBox As cTextBox

        For Each lMasterTextBox In mTextBoxList
            lCheckInTextBox = pCheckInTextBoxes.Item(lMasterTextBox.globalID)
            If lCheckInTextBox Is Nothing Then
                lTextBoxes.Add(lMasterTextBox)
            End If

        Next
        Return lTextBoxes


    End Function
    ''' <summary>
    ''' Reading is True if any box is selected; setting applies the same value to every box.
    ''' </summary>
    Public Property IsSelected As Boolean
        Get
            For Each lTextBox As cTextBox In mTextBoxList
                If lTextBox.IsSelected Then Return True
            Next
            Return False
        End Get
        Set(ByVal value As Boolean)
            For Each lTextBox As cTextBox In mTextBoxList
                lTextBox.IsSelected = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Replaces this task's boxes in the master project with clones of the check-in boxes. The
    ''' boxes are first taken out of the project-wide collection and this one is cleared, then the
    ''' clones are rebound to the master task without applying a position delta and added back. If
    ''' the check-in set is empty, the task ends up with no boxes.
    ''' </summary>
    Public Sub Checkin(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBoxes As colTextBoxes, ByVal pMasterTask As cTask)
        Dim lTextBox As cTextBox
        Dim lMasterTextBox As cTextBox

        pMasterProject.ChartTextBoxes.Remove(Me)
        Me.Clear()
        If pCheckInTextBoxes.Count > 0 Then
            For Each lTextBox In pCheckInTextBoxes.mTextBoxList
                lMasterTextBox = lTextBox.Clone(pMasterProject)
                Me.Add(lMasterTextBox)
            Next
            Me.ChangeTask(pMasterTask, False)
            pMasterProject.ChartTextBoxes.AddCollection(Me)
        End If

    End Sub
    ''' <summary>
    ''' Same replacement as the task overload, but the clones are rebound to the master band.
    ''' </summary>
    Public Sub Checkin(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBoxes As colTextBoxes, ByVal pMasterBand As cBand)
        Dim lTextBox As cTextBox
        Dim lMasterTextBox As cTextBox

        pMasterProject.ChartTextBoxes.Remove(Me)
        Me.Clear()
        If pCheckInTextBoxes.Count > 0 Then
            For Each lTextBox In pCheckInTextBoxes.mTextBoxList
                lMasterTextBox = lTextBox.Clone(pMasterProject)
                Me.Add(lMasterTextBox)
            Next
            Me.UpdateBand(pMasterBand, False)
            pMasterProject.ChartTextBoxes.AddCollection(Me)
        End If
    End Sub

    ''' <summary>
    ''' Deep copy: each box is cloned for the given project and added through Add to a new
    ''' collection of that project.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As colTextBoxes
        Dim lTextBoxes As New colTextBoxes(pProject)
        Dim lTextBox As cTextBox
        Dim lclonedTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lclonedTextBox = lTextBox.Clone(pProject)
            lTextBoxes.Add(lclonedTextBox)
        Next
        Return lTextBoxes
    End Function

    Public Sub UpdatePostionAfterBandMove()
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lTextBox.UpdatePositionAfterBandMove()
        Next

    End Sub
    ''' <summary>
    ''' Passes the band to every box; the delta flag is handed to each box unchanged.
    ''' </summary>
    Public Sub UpdateBand(ByVal pBand As cBand, ByVal pUpdateDelta As Boolean)
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lTextBox.UpdateBand(pBand, pUpdateDelta)
        Next

    End Sub
    ''' <summary>
    ''' Rebinds every box to the task through the box's UpdateTask.
    ''' </summary>
    Public Sub ChangeTask(ByVal pTask As cTask, ByVal pUpdateDelta As Boolean)
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lTextBox.UpdateTask(pTask, pUpdateDelta)
        Next

    End Sub
    Public Sub SetProperties()
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lTextBox.SetTextBoxProperties()
        Next

    End Sub

    ''' <summary>
    ''' One failing box ends the loop, so the boxes after it are not refreshed; the error goes only
    ''' to the debug output.
    ''' </summary>
    Public Sub UpdatePensAndBrushes()
        Dim lTextBox As cTextBox
        Try
            For Each lTextBox In mTextBoxList
                lTextBox.PropertiesNote.UpdatePensAndBrushes()
            Next
        Catch ex As Exception
            Debug.Print("Error colTextBoxes.UpdatePensAndBrushes - {0}", ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Hides all boxes regardless of note type.
    ''' </summary>
    Public Sub Hide()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            lTextBox.Hide = True
        Next
    End Sub
    Public Sub HideChartNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            ' Both plain and RTF chart notes count as chart notes here and in ShowChartNotes.
            If lTextBox.NoteType = eNoteType.ChartNote Or lTextBox.NoteType = eNoteType.ChartNoteRTF Then
                lTextBox.Hide = True
            End If
        Next
    End Sub
    Public Sub HideBandNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.NoteType = eNoteType.BandNote Then
                lTextBox.Hide = True
            End If
        Next
    End Sub
    Public Sub HideTaskNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.NoteType = eNoteType.TaskNote Then
                lTextBox.Hide = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Un-hides all boxes regardless of note type.
    ''' </summary>
    Public Sub Show()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            lTextBox.Hide = False
        Next
    End Sub
    Public Sub ShowChartNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.NoteType = eNoteType.ChartNote Or lTextBox.NoteType = eNoteType.ChartNoteRTF Then
                lTextBox.Hide = False
            End If
        Next
    End Sub
    Public Sub ShowBandNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.NoteType = eNoteType.BandNote Then
                lTextBox.Hide = False
            End If
        Next
    End Sub
    Public Sub ShowTaskNotes()
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.NoteType = eNoteType.TaskNote Then
                lTextBox.Hide = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Deselects every box in this collection. Add calls this after each successful insert.
    ''' </summary>
    Public Sub ClearSelectedTextBoxes()
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            lTextBox.IsSelected = False
        Next
    End Sub
    ''' <summary>
    ''' Empties both indexes. The live views then read as empty, and the boxes themselves are left
    ''' untouched.
    ''' </summary>
    Public Sub Clear()
        mTextBoxes.Clear()
        mTextBoxIDs.Clear()
    End Sub

    ''' <summary>
    ''' Draws each box that passes the project's search and visibility filters. Band notes are
    ''' judged by their band, and task notes by their task's band and then the task itself; all
    ''' other note types are always drawn.
    ''' </summary>
    Public Sub Draw(ByVal pProperties As cProperties, ByVal pG As Graphics, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pYoffset As Integer, ByVal pHideNotes As Boolean, ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, ByVal pChartBoundsPixels As Rectangle, ByVal pChartStartDayXStartPixels As Integer)
        Dim lTextBox As cTextBox
        Dim lCount As Integer = 0
        Dim lTextBoxName As String
        Dim lOffset As Single = pProperties.TaskBarOffset
        Dim lHalfOffset As Single = pProperties.TaskBarOffsetHalf
        Try


            ' Reset so the error message can name the box that was being drawn, or fall back to
            ' its position counter.
            lTextBox = Nothing
            lCount = 0

            For Each lTextBox In mTextBoxList
                lCount += 1
                Dim lDrawItem As Boolean = True

                If lTextBox.NoteType = eNoteType.BandNote Then
                    With mProject
                        Dim lBand As cBand = lTextBox.Band
                        If lBand IsNot Nothing Then
                            ' The first matching flag wins. For example, with hiding of unselected
                            ' bands on, a band note whose band is not search-selected is skipped.
                            If .mDisplayBandHiddenBoundaries And lBand.SearchSelected Then
                                lDrawItem = False
                            ElseIf .mDisplayHideBandSearchSelected And lBand.SearchSelected Then
                                lDrawItem = False
                            ElseIf .mDisplayHideBandSearchUnSelected And Not lBand.SearchSelected Then
                                lDrawItem = False
                            End If
                        Else
                            ' A band note without a band is never drawn.
                            lDrawItem = False
                        End If

                    End With
                ElseIf lTextBox.NoteType = eNoteType.TaskNote Then
                    With mProject
                        Dim lTask As cTask = lTextBox.Task
                        If lTask IsNot Nothing Then
                            Dim lBand As cBand = lTask.Band

                            If lBand IsNot Nothing Then
                                If .mDisplayBandHiddenBoundaries And lBand.SearchSelected Then
                                    lDrawItem = False
                                ElseIf .mDisplayHideBandSearchSelected And lBand.SearchSelected Then
                                    lDrawItem = False
                                ElseIf .mDisplayHideBandSearchUnSelected And Not lBand.SearchSelected Then
                                    lDrawItem = False
                                ElseIf .mDisplayHideTaskSearchSelected And lTask.SearchSelected Then
                                    lDrawItem = False

                                ElseIf .mDisplayHideTaskSearchUnSelected And Not lTask.SearchSelected Then
                                    lDrawItem = False
                                End If
                            Else
                                ' A task note whose task has no band, or that has no task at all,
                                ' is never drawn.
                                lDrawItem = False
                            End If
                        Else
                            lDrawItem = False
                        End If

                    End With
                End If
                If lDrawItem Then lTextBox.Draw(pG, pChartStartXOffset, pChartZoomWidth, pChartBoundsPixels, pChartStartDayXStartPixels, pYoffset, pHideNotes, lOffset, lHalfOffset, False, False, False, 0.0F, Nothing)
            Next
        Catch ex As Exception
            If lTextBox IsNot Nothing Then
                lTextBoxName = lTextBox.ID & "[" & lTextBox.Text & "]"
            Else
                lTextBoxName = "#" & lCount

            End If

            MsgBox("Error in TextBox Draw " & lTextBoxName & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub


    ''' <summary>
    ''' Puts a box into both indexes and returns its ID, or 0 if an insert throws. Value is ByRef
    ''' because, when its GUID is already stored under another ID, the caller's variable is replaced
    ''' by the stored instance.
    ''' </summary>
    Public Function Add(ByRef Value As cTextBox) As Long
        Dim lTextBox As cTextBox

        With Value
            '' If the ID is not assigned - then assign one
            If .ID = 0 Then
                .ID = GetUniqueID()
            End If
            ' Keeps the project-wide maximum at least as high as any ID seen, so later GetUniqueID
            ' calls cannot reuse a loaded ID.
            If mProject IsNot Nothing AndAlso .ID > mProject.sMaxTextBoxID Then
                mProject.sMaxTextBoxID = .ID
                mMaxID = .ID
            End If
            ' A box with an empty GUID gets a new one, so it always has a GUID key.
            If .globalID = System.Guid.Empty.ToString Then
                .gID = System.Guid.NewGuid
            End If

            Try
                ' Master collections silently refuse name-type boxes, returning the ID as if the
                ' box had been added.
                If mMasterProjectCollection Then
                    If .IsNameType Then
                        If .NoteType <> eNoteType.ClassLegend And .NoteType <> eNoteType.ResourceLegend Then
                            Debug.Print("Deleting Duplicate Task name:" & .ID.ToString & "  - " & .Text)
                            Return .ID
                        End If
                    End If
                End If
                '' finally the string is unique - check the ID
                If mTextBoxIDs.ContainsKey(.ID) Then
                    lTextBox = mTextBoxIDs(.ID)
                    If Not lTextBox Is Nothing Then
                        ' The same box, matched by GUID, is already stored under this ID, so
                        ' nothing is added.
                        If lTextBox.globalID = .globalID Then
                            Return .ID

                        End If
                        ' A different box holds this ID, so the incoming box is given a new ID.
                        ' For example, if ID 5 is taken and the project maximum is 7, it becomes
                        ' 8.
                        .ID = GetUniqueID()
                        If mProject IsNot Nothing AndAlso .ID > mProject.sMaxTextBoxID Then
                            mProject.sMaxTextBoxID = .ID
                            mMaxID = .ID
                        End If
                    End If
                    ' Throws if the GUID is already present under another ID; the Catch then
                    ' returns 0.
                    mTextBoxes.Add(.globalID, Value)
                    mTextBoxIDs.Add(.ID, Value)
                Else
                    '' textBox ID doesn't eists but we have a string
                    If mTextBoxes.ContainsKey(.globalID) Then
                        lTextBox = mTextBoxes(.globalID)
                        ' Inside the With, members still refer to the box originally passed, so
                        ' the ID returned below is the incoming box's ID even after this swap.
                        Value = lTextBox
                        If Not mTextBoxIDs.ContainsKey(Value.ID) Then mTextBoxIDs.Add(Value.ID, Value)
                    Else
                        ''textBox not added yet
                        mTextBoxes.Add(.globalID, Value)
                        mTextBoxIDs.Add(.ID, Value)
                    End If
                End If
                Call ClearSelectedTextBoxes()

            Catch ex As Exception
                Debug.Print("colTextBoxes:Add Line:{0} Err:{1}", .ID, ex.Message)
                Return 0
            End Try
            Return .ID
        End With
    End Function

    ''' <summary>
    ''' Lookup uses the GUID's string form, the same form used as the key by Add.
    ''' </summary>
    Public Function ContainsGUID(ByVal pGUID As Guid) As Boolean
        If mTextBoxes.ContainsKey(pGUID.ToString) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function ContainsID(ByVal pID As Long) As Boolean
        If mTextBoxIDs.ContainsKey(pID) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' With a project, reads the shared maximum, adds one and writes it back: a maximum of 41
    ''' yields 42 and leaves 42 stored. Without a project, only this instance's counter is used.
    ''' </summary>
    Public Function GetUniqueID() As Long

        If mProject IsNot Nothing Then
            mMaxID = mProject.sMaxTextBoxID
            mMaxID += 1
            mProject.sMaxTextBoxID = mMaxID
            Return mMaxID

        Else
            mMaxID += 1
            Return mMaxID
        End If


    End Function
    ReadOnly Property MaxID As Long
        Get
            Return mMaxID
        End Get
    End Property
    ''' <summary>
    ''' Only drawn, visible, note-type boxes count as hits.
    ''' </summary>
    Public Function IsOverNote(ByVal pLoc As Point) As Boolean
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.Drawn And Not lTextBox.Hide Then
                If lTextBox.IsNoteType Then
                    If lTextBox.Contains(pLoc) Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False

    End Function
    ''' <summary>
    ''' Returns the first drawn box under the point in GUID order, even if it is hidden.
    ''' </summary>
    Public Function IsOver(ByVal pLoc As Point) As cTextBox
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.Drawn Then
                If lTextBox.Contains(pLoc) Then
                    Return lTextBox
                End If
            End If
        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Marks the first drawn box under the point as selected without deselecting the others.
    ''' </summary>
    Public Function Selected(ByVal pLoc As Point) As cTextBox
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            If lTextBox.Drawn Then
                If lTextBox.Contains(pLoc) Then
                    lTextBox.IsSelected = True
                    Return lTextBox
                End If
            End If

        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Each box decides the hit itself from the point and the hidden flag; the first box that
    ''' answers True is returned.
    ''' </summary>
    Public Function OverHidden(ByVal pLoc As Point, ByVal pHidden As Boolean) As cTextBox
        Dim lTextBox As cTextBox
        For Each lTextBox In mTextBoxList
            If lTextBox.OverHidden(pLoc, pHidden) Then
                Return lTextBox
            End If
        Next
        Return Nothing

    End Function
    Public Function SelectedTextBox() As cTextBox
        Dim lTextBox As cTextBox

        For Each lTextBox In mTextBoxList
            If lTextBox.IsSelected Then
                Return lTextBox
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Counts the GUID index; Add and Remove change both indexes together, so they normally hold
    ''' the same number.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return mTextBoxes.Count
        End Get
    End Property
    ''' <summary>
    ''' Removes each box of the given collection from this one by ID and GUID.
    ''' </summary>
    Public Sub Remove(ByVal pTextBoxes As colTextBoxes)
        Dim lTextBox As cTextBox

        For Each lTextBox In pTextBoxes.TextBoxList
            Remove(lTextBox)
        Next
    End Sub
    Public Sub Remove(ByVal Value As cTextBox)
        Try
            With Value
                ' Each index is checked on its own, so a box that is present in only one of them
                ' is still removed from that one.
                If mTextBoxIDs.ContainsKey(.ID) Then
                    mTextBoxIDs.Remove(.ID)
                End If
                If mTextBoxes.ContainsKey(.globalID) Then
                    mTextBoxes.Remove(.globalID)
                End If

            End With
        Catch ex As Exception
            Debug.Print("colTextBoxes:Remove: " & ex.Message)
        End Try
        '' The calling procedure must set the value to nothing
        '' so don't even try to set it to nothing in here.

    End Sub

    ''' <summary>
    ''' Default property that gives positions in GUID order; an out-of-range position returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cTextBox
        Get
            Dim lValue As cTextBox

            Try
                lValue = mTextBoxList(pZeroIndex)
            Catch ex As Exception

                Debug.Print("colTextBoxes:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try

            Return lValue

        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the GUID string is unknown rather than throwing.
    ''' </summary>
    Public Function Item(ByVal pGUIDKey As String) As cTextBox
        Dim lValue As cTextBox = Nothing

        If mTextBoxes.TryGetValue(pGUIDKey, lValue) Then
            Return lValue
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns Nothing when the ID is unknown.
    ''' </summary>
    Public Function Item(ByVal pID As Long) As cTextBox
        Dim lValue As cTextBox = Nothing

        If mTextBoxIDs.TryGetValue(pID, lValue) Then
            Return lValue
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' IndexOfKey gives -1 for a box that is not in the collection; a Nothing argument throws, is
    ''' caught and also yields -1.
    ''' </summary>
    ReadOnly Property ZeroIndexOfItem(ByVal pValue As cTextBox) As Integer
        Get
            Try
                Return mTextBoxes.IndexOfKey(pValue.globalID)
            Catch ex As Exception
                Debug.Print("colTextBoxes:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try
        End Get

    End Property

    ''' <summary>
    ''' Wraps around: with three boxes, the one at position 2 leads back to the first. A box that is
    ''' not in the collection (index -1) also leads to position 0.
    ''' </summary>
    Public ReadOnly Property NextTextBox(ByVal pValue As cTextBox) As cTextBox
        Get
            If mTextBoxes.Count = 0 Then Return Nothing
            Dim lIndex As Integer = ZeroIndexOfItem(pValue)
            If lIndex < mTextBoxes.Count - 1 Then
                Return ItemWithZeroIndexOf(lIndex + 1)
            Else
                Return FirstTextBox
            End If

        End Get
    End Property

    ''' <summary>
    ''' Wraps around: position 0, or a box that is not in the collection, leads to the last box.
    ''' </summary>
    Public ReadOnly Property PrevTextBox(ByVal pValue As cTextBox) As cTextBox
        Get
            If mTextBoxes.Count = 0 Then Return Nothing
            Dim lIndex As Integer = ZeroIndexOfItem(pValue)
            If lIndex > 0 Then
                Return ItemWithZeroIndexOf(lIndex - 1)
            Else
                Return LastTextBox
            End If

        End Get
    End Property

    ReadOnly Property FirstTextBox() As cTextBox
        Get
            If mTextBoxes.Count = 0 Then
                Return Nothing
            Else
                Return mTextBoxList.Item(0)
            End If

        End Get
    End Property
    ReadOnly Property LastTextBox() As cTextBox
        Get
            If mTextBoxes.Count = 0 Then
                Return Nothing
            Else
                Return mTextBoxList.Item(mTextBoxes.Count - 1)
            End If

        End Get
    End Property

    ''' <summary>
    ''' Live view in ID order, the counterpart of TextBoxList's GUID order.
    ''' </summary>
    ReadOnly Property TextBoxIDList As IList(Of cTextBox)
        Get
            Return mTextBoxIDList
        End Get
    End Property
    ReadOnly Property TextBoxList As IList(Of cTextBox)
        Get
            Return mTextBoxList
        End Get
    End Property

    ''' <summary>
    ''' Empties both indexes, just like Clear.
    ''' </summary>
    Public Sub DeleteTextBoxes()
        mTextBoxes.Clear()
        mTextBoxIDs.Clear()

    End Sub
End Class
