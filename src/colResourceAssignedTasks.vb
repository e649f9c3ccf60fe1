''' <summary>
''' Holds resource-assigned tasks in a SortedList keyed by task ID, with TaskList as a live view of
''' the values in ascending ID order. Save and Load use a framed record: a type byte, an Int32
''' count, each task's own record, then an Int32 end marker. Load feeds each task through Add, which
''' merges a repeated ID by summing resource quantities instead of storing a second entry.
''' TaskNumbers and TasksWithID turn entries into an ID array and back into a new collection.
''' </summary>
<Serializable()> Public Class colResourceAssignedTasks
    Private mTasks As New SortedList(Of Long, cResourceAssignedTask)
    Private mTaskList As IList(Of cResourceAssignedTask) = mTasks.Values

#Region " SAVE / LOAD"
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try

            pBF.Write(CByte(eRecordType.recResourceAssignedTaskCollection))
            ' The count is written as Int32 to match ReadInt32 in Load. The empty branch writes
            ' Int32 0, so the layout is the same either way.
            If mTasks.Count > 0 Then
                pBF.Write(mTasks.Count)

                For Each o In mTaskList
                    ' A failing task save returns False at once, leaving the record without its
                    ' end marker.
                    If Not o.Save(pBF) Then
                        Return False
                    End If
                Next
            Else
                pBF.Write(0)
            End If

            ' The end marker lets Load check that it has reached the end of this collection.
            pBF.Write(CInt(eEndRecordType.recResourceAssignedTaskCollection))
            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Resources Assigned to Activities:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Try
            Dim bt = pBF.ReadByte
            ' Any other record type makes Load return False without reading further.
            If bt = eRecordType.recResourceAssignedTaskCollection Then
                Dim iCount = pBF.ReadInt32()

                If iCount > 0 Then
                    For i = 1 To iCount
                        Dim cat As New cResourceAssignedTask
                        If cat.Load(pProject, pBF) Then
                            ' Goes through Add, so two saved tasks sharing one ID become a single
                            ' entry with summed quantity.
                            Add(cat)
                        Else
                            If DebugLevel1 > 2 Then
                                LogMessage(LogFileName, "Load Resource Assigned Tasks - Invalid Category Record")
                            End If
                            Return False
                        End If
                    Next i
                End If

                ' An end marker is read only when the load version's build is 126 or later. For
                ' earlier builds, the end of the loop is taken as the end of the record.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim iLoadRecordID = pBF.ReadInt32
                    If iLoadRecordID = eEndRecordType.recResourceAssignedTaskCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Resource Assigned Task Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Resource Assigned - Invalid Record")
                End If
                Return False
            End If
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load colResourceAssignedTasks - " & ex.Message)
            End If
            Return False
        End Try
    End Function
    Public Sub ResetCollectionsAfterLoad(ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        For Each t In mTaskList
            ' Calls each entry's ResetCollectionsAfterLoad with pTasks, in ascending ID order.
            t.ResetCollectionsAfterLoad(pTasks)
        Next
    End Sub
#End Region
    Public Sub Clear()
        mTasks.Clear()
    End Sub

    Public Function Add(ByRef Value As cResourceAssignedTask) As Long
        Dim cResourceAssignedTaskTmp As cResourceAssignedTask = Value

        ' Example: a stored ID 5 with quantity 2, plus an incoming ID 5 with quantity 1, leaves
        ' one entry with quantity 3. The incoming object itself is not stored.
        If mTasks.ContainsKey(cResourceAssignedTaskTmp.ID) Then
            Dim cResourceAssignedTask As cResourceAssignedTask = mTasks.Item(cResourceAssignedTaskTmp.ID)
            cResourceAssignedTask.ResourceQuantity = cResourceAssignedTask.ResourceQuantity + cResourceAssignedTaskTmp.ResourceQuantity
            Add = cResourceAssignedTaskTmp.ID
        Else
            Try
                mTasks.Add(cResourceAssignedTaskTmp.ID, Value)
            Catch ex As Exception
                Debug.Print("colResourceAssignedDays:Add: " & ex.Message)
                ' On failure the Long result is 0, not an ID.
                Add = Nothing
                Exit Function
            End Try

            Add = cResourceAssignedTaskTmp.ID
        End If
    End Function
    Public Function Task(ByVal pTaskid As Long) As cResourceAssignedTask
        If mTasks.ContainsKey(pTaskid) Then
            Task = mTasks(pTaskid)
        Else
            Task = Nothing
        End If
    End Function

    Public ReadOnly Property TaskList() As IList(Of cResourceAssignedTask)
        Get
            TaskList = mTaskList
        End Get
    End Property

    ReadOnly Property Count() As Integer
        Get
            Count = mTasks.Count
        End Get
    End Property

    Public Function TaskNumbers() As Long()
        ' An empty collection yields Nothing, not an empty array, so callers must check before
        ' iterating. Otherwise IDs come out in ascending order.
        If mTasks.Count > 0 Then
            Dim i As Integer = 0
            Dim lTasks(mTasks.Count - 1) As Long

            For Each t In mTaskList
                lTasks(i) = t.ID
                i = i + 1
            Next
            Return lTasks
        Else
            Return Nothing
        End If
    End Function

    Public Function TasksWithID(ByVal pTaskNumbers() As Long) As colResourceAssignedTasks
        Dim colTasks As New colResourceAssignedTasks

        ' Each ID is looked up here and the entry added to the new collection. Unknown IDs are
        ' only printed to the debug output and skipped.
        For Each id In pTaskNumbers
            Dim t = Me.Item(id)
            If Not t Is Nothing Then
                colTasks.Add(t)
            Else
                Debug.Print("Error---> Unable to get Resource Assigned Task with ID:{0}", id)
            End If
        Next
        Return colTasks
    End Function

    Public ReadOnly Property FirstTask() As cResourceAssignedTask
        Get
            If mTasks.Count = 0 Then
                Return Nothing
            Else
                ' The first and last entries are the lowest and highest task IDs, because the
                ' values view follows key order.
                Return mTaskList(0)
            End If
        End Get
    End Property
    Public ReadOnly Property LastTask() As cResourceAssignedTask
        Get
            If mTasks.Count = 0 Then
                Return Nothing
            Else
                Return mTaskList(mTasks.Count - 1)
            End If
        End Get
    End Property
    Default ReadOnly Property Item(ByVal pTaskID As Long) As cResourceAssignedTask
        Get
            Dim pTask As cResourceAssignedTask = Nothing
            If mTasks.TryGetValue(pTaskID, pTask) Then
                Return pTask
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property IndexOfItem(ByVal pTask As cResourceAssignedTask) As Integer
        Get
            If pTask Is Nothing Then
                Debug.Print("colResourceAssignedDays:IndexOfItem: pTask is Nothing")
                Return -1
            Else
                Try
                    ' Gives the position in ascending ID order, or -1 when absent.
                    IndexOfItem = mTaskList.IndexOf(pTask)
                Catch ex As Exception
                    Debug.Print("colResourceAssignedTasks:IndexOfItem: " & ex.Message)
                    IndexOfItem = -1
                End Try
                Return IndexOfItem
            End If
        End Get
    End Property
    ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cResourceAssignedTask
        Get
            If pIndex >= 0 And pIndex < mTaskList.Count Then
                Try
                    ItemWithIndexOf = mTaskList(pIndex)
                Catch ex As Exception
                    Debug.Print("colResourceAssignedTasks:ItemWithIndexOf: " & ex.Message)
                    ItemWithIndexOf = Nothing
                    Exit Property
                End Try
            Else
                ItemWithIndexOf = Nothing
                Exit Property
            End If

        End Get
    End Property


    Public Sub Remove(ByVal Value As cResourceAssignedTask)
        Try
            ' Removes by ID, so any object with the same ID removes the stored entry. An unknown
            ' ID changes nothing, and a Nothing argument is caught.
            mTasks.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colResourceAssignedTasks:Remove: " & ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
