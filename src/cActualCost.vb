''' <summary>
''' Keeps a project's dated actual-cost and planned-value entries in two parallel collections keyed
''' by ID, adds their amounts to calendar days and day-accounting rows, and writes and reads them in
''' the binary project file. Each collection holds a SortedList keyed by entry ID plus a live view
''' of its values, so iteration, first, last and index lookups all run in ascending ID order. Add
''' gives an ID to an entry that has none, tracks the highest ID seen and recalculates the cached
''' total. Save writes a type byte, the count, each entry's own record, the total, the highest ID
''' and an end marker, and Load reads these back in the same order.
''' </summary>
<Serializable()> Public Class colActualCosts
    ''' <summary>
    ''' Excluded from .NET serialization and set only by Load, so a collection built any other way
    ''' leaves it Nothing.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' Entries keyed by their ID; SortedList keeps keys ascending, so every traversal in this class
    ''' runs in ID order.
    ''' </summary>
    Private mActualCosts As New SortedList(Of Integer, cActualCost)
    ''' <summary>
    ''' The Values of a SortedList is a live view, so this one reference stays current through Add,
    ''' Remove and Clear and never needs reassigning.
    ''' </summary>
    Private mActualCostList As IList(Of cActualCost) = mActualCosts.Values
    ''' <summary>
    ''' Cached sum of entry costs: TotalReCalc rebuilds it, Remove lowers it, and Load and the
    ''' TotalCost setter overwrite it.
    ''' </summary>
    Private mTotalCost As Single

    ''' <summary>
    ''' Highest ID seen so far; Add numbers new entries from it, and Save and Load persist it.
    ''' </summary>
    Private mMaxID As Integer = 0

    ''' <summary>
    ''' Sums every entry's cost from scratch, stores the result in the cache and returns it; an
    ''' empty collection gives 0.
    ''' </summary>
    Public Function TotalReCalc() As Single
        Dim total As Single

        For Each c As cActualCost In mActualCostList
            total += c.ActualCost
        Next
        mTotalCost = total
        Return total
    End Function

    ''' <summary>
    ''' Adds each cost to the calendar day for its date; a cost whose date has no day in the span
    ''' (Day returns Nothing) is skipped, so only in-span amounts reach the days.
    ''' </summary>
    Public Sub AddActualCostsToCalendarDays(pProjSpan As cProjectSpan)
        For Each c As cActualCost In mActualCostList
            Dim d As cCalendarDay = pProjSpan.Day(c.CostDate)
            If Not d Is Nothing Then
                d.ActualCostAdd(c.ActualCost)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same walk as the one-argument overload, but first records an accounting row for the task on
    ''' that day under the entry's account, with the cost in the third amount slot and every other
    ''' slot zero.
    ''' </summary>
    Public Sub AddActualCostsToCalendarDays(pProjSpan As cProjectSpan, pTask As cTask, pDsAccountingByDate As dsDayAccounting)
        For Each c As cActualCost In mActualCostList
            Dim d As cCalendarDay = pProjSpan.Day(c.CostDate)
            If Not d Is Nothing Then
                pDsAccountingByDate.AddTaskAssignment(pTask, d, c.AccountNumber,
                                                      0, 0, c.ActualCost, 0, 0, 0)
                d.ActualCostAdd(c.ActualCost)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Band counterpart of the task overload: same day lookup and skip rule, with the cost in the
    ''' third amount slot of a band row.
    ''' </summary>
    Public Sub AddActualCostsToCalendarDays(pProjSpan As cProjectSpan, pBand As cBand, pDsAccountingByDate As dsDayAccounting)
        For Each c As cActualCost In mActualCostList
            Dim d As cCalendarDay = pProjSpan.Day(c.CostDate)
            If Not d Is Nothing Then
                pDsAccountingByDate.AddBandAssignment(pBand, d, c.AccountNumber,
                                                          0, 0, c.ActualCost, 0, 0, 0)
                d.ActualCostAdd(c.ActualCost)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting this only replaces the cached total; the next successful Add recalculates it from
    ''' the entries, and Save writes whatever value it holds.
    ''' </summary>
    Public Property TotalCost() As Single
        Get
            Return mTotalCost
        End Get
        Set(ByVal value As Single)
            mTotalCost = value
        End Set
    End Property
    ''' <summary>
    ''' Merges another collection by ID: an entry whose ID is already a key here is skipped and the
    ''' rest are added as the same objects, not copies. An incoming entry with ID 0 is renumbered,
    ''' and because the object is shared its ID changes in the source collection too.
    ''' </summary>
    Public Sub AddDays(pCosts As colActualCosts)
        For Each c As cActualCost In pCosts.mActualCostList
            If Not mActualCosts.ContainsKey(c.ID) Then
                Add(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empties the entries and zeroes the total but leaves mMaxID, so IDs handed out after a Clear
    ''' continue from the old highest value.
    ''' </summary>
    Public Sub Clear()
        mActualCosts.Clear()
        mTotalCost = 0
    End Sub
    ''' <summary>
    ''' Returns the entry's ID on success and 0 when Value is Nothing or the key insert fails.
    ''' </summary>
    Public Function Add(ByRef Value As cActualCost) As Integer
        '**********************************************************************************
        '*   Add Method
        '*
        '*   Parameters: Value - the item to be added
        '**********************************************************************************
        If Value Is Nothing Then
            Return 0
        End If
        ' An entry that is already held is taken out first, so it can be put back under its
        ' current ID.
        If mActualCosts.ContainsValue(Value) Then
            Remove(Value)
        End If
        ' Numbering example: with mMaxID at 5, an entry with ID 0 becomes 6 and mMaxID becomes 6;
        ' an entry arriving with ID 9 keeps 9 and raises mMaxID to 9; one arriving with ID 3
        ' leaves mMaxID at 5.
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = mMaxID
        Else
            If Value.ID > mMaxID Then mMaxID = Value.ID
        End If
        ' SortedList.Add throws when the ID is already a key held by another entry; that is
        ' caught, printed and reported as 0.
        Try
            mActualCosts.Add(Value.ID, Value)
            ' The total is rebuilt from all entries after each successful insert rather than
            ' incremented.
            TotalReCalc()
        Catch ex As Exception
            Debug.Print("colActualCosts:Add: " & ex.Message)
            Return 0
        End Try
        Return Value.ID
    End Function
    ''' <summary>
    ''' Checks the key and then looks it up again through Item; either way an absent ID gives
    ''' Nothing.
    ''' </summary>
    Public Function ActualCost(ByVal pID As Integer) As cActualCost
        '**********************************************************************************
        '*   ActualCost Method
        '*
        '*   Parameters: pID - Key in the collection
        '*
        '* Notes:
        '*      Returns the requested collection item or Nothing if not found.
        '**********************************************************************************
        If mActualCosts.ContainsKey(pID) Then Return Item(pID) Else Return Nothing
    End Function
    ''' <summary>
    ''' Exposes the live view in ID order; callers see every later change to the collection.
    ''' </summary>
    Public ReadOnly Property ActualCostList() As IList(Of cActualCost)
        Get
            Return mActualCostList
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        '**********************************************************************************
        '*   Count property
        '*
        '*   Parameters: none
        '*
        '* Notes:
        '*      Returns the number of collection items.
        '**********************************************************************************
        Get
            Return mActualCosts.Count
        End Get
    End Property

    ''' <summary>
    ''' The entry with the lowest ID, or Nothing when the collection is empty.
    ''' </summary>
    Public ReadOnly Property FirstCost() As cActualCost
        Get
            If mActualCosts.Count = 0 Then Return Nothing
            Return mActualCostList.Item(0)
        End Get
    End Property
    ''' <summary>
    ''' The entry with the highest ID, since the last position in the sorted view holds the largest
    ''' key.
    ''' </summary>
    Public ReadOnly Property LastCost() As cActualCost
        Get
            If mActualCosts.Count = 0 Then Return Nothing
            Return mActualCostList.Item(mActualCosts.Count - 1)
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal pID As Integer) As cActualCost
        '**********************************************************************************
        '*   Item Property
        '*
        '*   Parameters: pID - Key in the collection
        '*
        '* Notes:
        '*      Returns the requested collection item or Nothing if not found.
        '**********************************************************************************
        Get
            Dim result As cActualCost = Nothing
            ' TryGetValue does a single lookup and leaves result as Nothing on a miss.
            If Me.mActualCosts.TryGetValue(pID, result) Then Return result
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The index is the entry's position in ascending ID order, so it shifts when entries with
    ''' lower IDs are added or removed.
    ''' </summary>
    Public ReadOnly Property IndexOfItem(ByVal pActualCost As cActualCost) As Integer
        '**********************************************************************************
        '*   IndexOfItem property
        '*
        '*   Parameters: pActualCost - actualcost object to locate in the collection
        '*
        '* Notes:
        '*      Returns the zero-based index of the associated actualcost object, or -1 if
        '*      item is not found in the collection.
        '**********************************************************************************
        Get
            Dim i As Integer = -1

            ' A Nothing argument is printed and answered with -1 without searching.
            If pActualCost Is Nothing Then
                Debug.Print("colActualCosts:IndexOfItem: pActualCost is Nothing")
            Else
                Try
                    i = mActualCostList.IndexOf(pActualCost)
                Catch ex As Exception
                    Debug.Print("colActualCosts:IndexOfItem: " & ex.Message)
                    i = -1
                End Try
            End If
            Return i
        End Get
    End Property

    Public ReadOnly Property ItemWithInvoiceNumberOf(ByVal pInvoiceNumber As String) As cActualCost
        Get
            ' Linear scan in ID order that returns the first match, so with duplicate invoice
            ' numbers the lowest-ID entry wins. VB string equality treats Nothing and "" as equal,
            ' so searching for "" also matches entries with no invoice number.
            For Each c As cActualCost In mActualCostList
                If c.InvoiceNumber = pInvoiceNumber Then Return c
            Next
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cActualCost
        Get
            ' Any negative index, any index past the end, and every index on an empty collection
            ' give Nothing instead of an exception.
            If pIndex >= 0 And pIndex < mActualCostList.Count Then
                Try
                    Return mActualCostList(pIndex)
                Catch ex As Exception
                    Debug.Print("cProjectCalendar:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Removes by the entry's ID and lowers the cached total by its cost instead of recalculating;
    ''' a Nothing argument raises inside the Try and is only printed.
    ''' </summary>
    Public Sub Remove(ByVal Value As cActualCost)
        '**********************************************************************************
        '*   Remove method
        '*
        '*   Parameters: Value - The collection item to be removed
        '*
        '* Notes:
        '*      Removes the specified item from this collection.
        '**********************************************************************************
        Try
            mActualCosts.Remove(Value.ID)
            mTotalCost -= Value.ActualCost
        Catch ex As Exception
            Debug.Print("cProjectCalendar:Remove: " & ex.Message)
        End Try
    End Sub
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        '*************************************************************************************
        '* Records for actualcosts collection
        '* 1 byte <74>
        '* 4 bytes - Number of actualcosts
        '* n records - ActualCost Record
        '* 4 Bytes Total Cost (only if there are actualcosts)
        '* 4 Bytes Max ID
        '* 4 bytes <1073>
        '**************************************************************************************
        Dim mBF As IO.BinaryWriter = pBF
        ' Write order must match Load step for step, since the reader has no field tags to
        ' resynchronise on.
        Try
            mBF.Write(CByte(eRecordType.recActualCostCollection))
            ' An empty collection writes a zero count and no total field; Load reads a total only
            ' when the count is above zero, so the two sides must stay paired.
            If mActualCosts.Count > 0 Then
                mBF.Write(mActualCosts.Count)
                For Each oActualCost As cActualCost In mActualCostList
                    ' Each entry writes its own record; the first failure stops the save at once
                    ' with False, leaving the stream partly written.
                    If Not oActualCost.Save(pBF) Then Return False
                Next
                ' The cached total is written as it stands, not recalculated, so a value set
                ' through TotalCost is what the file keeps.
                mBF.Write(mTotalCost)
            Else
                mBF.Write(0)
            End If
            ' Written in both branches, so numbering carries on after a reload even when the
            ' collection is empty.
            mBF.Write(mMaxID)

            mBF.Write(CInt(eEndRecordType.recActualCostCollection))

            Return True
        Catch ex As Exception
            ' Write failures are shown to the user in a critical message box and reported to the
            ' caller as False.
            MsgBox("Error Saving Actual Cost Collection:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        '********************************************************************************
        '*   Load
        '*
        '*   Parameters: pProject - owning project
        '*               pBF - binary reader to load from
        '*
        '*   Notes:
        '*      loads collection from the binary project file
        '********************************************************************************
        mProject = pProject ' For efficiency when adding items to the collection
        Dim n As Integer
        ' The first byte must be the collection's type marker; otherwise nothing more is read and
        ' Load fails after consuming that one byte.
        Dim F As Byte = pBF.ReadByte
        If F = eRecordType.recActualCostCollection Then
            ' Load Actual Costs collection
            n = pBF.ReadInt32
            ' Each entry goes through Add, which keeps the file's ID and raises mMaxID; the stored
            ' total and highest ID read afterwards then replace what Add worked out.
            If n > 0 Then
                For i As Integer = 1 To n
                    Dim a As New cActualCost
                    ' A bad entry record ends the load at once with False, and the entries read
                    ' before it stay in the collection. This method has no Try, so an exception
                    ' from its own reads of count, total or highest ID reaches the caller.
                    If a.Load(mProject, pBF) Then
                        Add(a)
                    Else
                        Return False
                    End If
                Next
                mTotalCost = pBF.ReadSingle
            End If
            mMaxID = pBF.ReadInt32
            ' Files from builds before 126 carry no end marker, so only newer files are checked
            ' for one.
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim V As Integer = pBF.ReadInt32
                If V = eEndRecordType.recActualCostCollection Then
                    Return True
                Else
                    MsgBox("Error Reading Actual Cost Collection Record")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colActualCosts - Invalid Record")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Predicts the number Add would assign next but reserves nothing: two calls with no Add
    ''' between them return the same value.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mMaxID + 1
    End Function
End Class
''' <summary>
''' Mirrors colActualCosts for planned values, with the same ID-keyed sorted storage, numbering,
''' cached total and file layout. The one difference in use is that the value goes into the first
''' amount slot of accounting rows.
''' </summary>
<Serializable()> Public Class colPlannedValues
    '********************************************************************************
    '*   colPlannedValues Class
    '********************************************************************************
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' Keyed by entry ID with ascending keys, so first, last, index and all loops follow ID order.
    ''' </summary>
    Private mPlannedValues As New SortedList(Of Integer, cPlannedValue)
    ''' <summary>
    ''' Live view over the sorted values; it is never reassigned and always reflects the current
    ''' contents.
    ''' </summary>
    Private mPlannedValueList As IList(Of cPlannedValue) = mPlannedValues.Values
    ''' <summary>
    ''' Cached sum of planned values: rebuilt by TotalReCalc, lowered by Remove, overwritten by Load
    ''' and the TotalValue setter.
    ''' </summary>
    Private mTotalValue As Single

    ''' <summary>
    ''' Highest ID seen; new entries with ID 0 are numbered from it.
    ''' </summary>
    Private mMaxID As Integer = 0

    ''' <summary>
    ''' Recomputes the sum over every entry and refreshes the cache; an empty collection gives 0.
    ''' </summary>
    Public Function TotalReCalc() As Single
        Dim total As Single

        For Each v As cPlannedValue In mPlannedValueList
            total += v.PlannedValue
        Next
        mTotalValue = total
        Return total
    End Function
    ''' <summary>
    ''' Each value whose date has no day in the span is skipped; the others are added to their day.
    ''' </summary>
    Public Sub AddPlannedValuesToCalendarDays(pProjSpan As cProjectSpan)
        For Each v As cPlannedValue In mPlannedValueList
            Dim d As cCalendarDay = pProjSpan.Day(v.ValueDate)
            If Not d Is Nothing Then
                d.PlannedValueAdd(v.PlannedValue)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Records a task accounting row with the planned value in the first amount slot and zeros
    ''' elsewhere, then adds the value to the day.
    ''' </summary>
    Public Sub AddPlannedValuesToCalendarDays(pProjSpan As cProjectSpan, pTask As cTask, pDsAccountingByDate As dsDayAccounting)
        For Each v As cPlannedValue In mPlannedValueList
            Dim d As cCalendarDay = pProjSpan.Day(v.ValueDate)
            If Not d Is Nothing Then
                pDsAccountingByDate.AddTaskAssignment(pTask, d, v.AccountNumber,
                                                      v.PlannedValue, 0, 0, 0, 0, 0)
                d.PlannedValueAdd(v.PlannedValue)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Band counterpart: the same first-slot row, written through AddBandAssignment instead.
    ''' </summary>
    Public Sub AddPlannedValuesToCalendarDays(pProjSpan As cProjectSpan, pBand As cBand, pDsAccountingByDate As dsDayAccounting)
        For Each v As cPlannedValue In mPlannedValueList
            Dim d As cCalendarDay = pProjSpan.Day(v.ValueDate)
            If Not d Is Nothing Then
                pDsAccountingByDate.AddBandAssignment(pBand, d, v.AccountNumber,
                                                      v.PlannedValue, 0, 0, 0, 0, 0)
                d.PlannedValueAdd(v.PlannedValue)
            End If
        Next
    End Sub


    ''' <summary>
    ''' The setter only replaces the cached total; the next successful Add recalculates it.
    ''' </summary>
    Public Property TotalValue() As Single
        Get
            Return mTotalValue
        End Get
        Set(ByVal value As Single)
            mTotalValue = value
        End Set
    End Property

    ''' <summary>
    ''' Adds the other collection's entries whose IDs are not keys here; shared objects with ID 0
    ''' get renumbered in both collections.
    ''' </summary>
    Public Sub AddDays(pValues As colPlannedValues)
        For Each v As cPlannedValue In pValues.mPlannedValueList
            If Not mPlannedValues.ContainsKey(v.ID) Then
                Add(v)
            End If
        Next
    End Sub

    ''' <summary>
    ''' mMaxID survives a Clear, so later numbering continues above the old highest ID.
    ''' </summary>
    Public Sub Clear()
        mPlannedValues.Clear()
        mTotalValue = 0
    End Sub
    Public Function Add(ByRef Value As cPlannedValue) As Integer
        '**********************************************************************************
        '*   Add Method
        '*
        '*   Parameters: Value - the item to be added
        '**********************************************************************************
        If Value Is Nothing Then
            Return 0
        End If
        ' An entry already held is removed first and then reinserted under its current ID.
        If mPlannedValues.ContainsValue(Value) Then
            Remove(Value)
        End If
        ' An ID of 0 means unnumbered and takes mMaxID plus one; any other ID is kept and may
        ' raise mMaxID.
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = mMaxID
        Else
            If Value.ID > mMaxID Then mMaxID = Value.ID
        End If
        ' A second object carrying an ID that is already a key makes SortedList.Add throw; that
        ' shows up as a return of 0.
        Try
            mPlannedValues.Add(Value.ID, Value)
            TotalReCalc()
        Catch ex As Exception
            Debug.Print("colPlannedValues:Add: " & ex.Message)
            Return 0
        End Try
        Return Value.ID

    End Function
    ''' <summary>
    ''' Gives Nothing for an absent ID, the same as Item.
    ''' </summary>
    Public Function PlannedValue(ByVal pID As Integer) As cPlannedValue
        '**********************************************************************************
        '*   PlannedValue Method
        '*
        '*   Parameters: pID - Key in the collection
        '*
        '* Notes:
        '*      Returns the requested collection item or Nothing if not found.
        '**********************************************************************************
        If mPlannedValues.ContainsKey(pID) Then Return Item(pID) Else Return Nothing
    End Function
    Public ReadOnly Property PlannedValueList() As IList(Of cPlannedValue)
        Get
            Return mPlannedValueList
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return mPlannedValues.Count
        End Get
    End Property

    ''' <summary>
    ''' Lowest-ID entry, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property FirstValue() As cPlannedValue
        Get
            If mPlannedValues.Count = 0 Then Return Nothing
            Return mPlannedValueList.Item(0)

        End Get
    End Property
    ''' <summary>
    ''' Highest-ID entry, read from the last position of the sorted view.
    ''' </summary>
    Public ReadOnly Property LastValue() As cPlannedValue
        Get
            If mPlannedValues.Count = 0 Then Return Nothing
            Return mPlannedValueList.Item(mPlannedValues.Count - 1)

        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal pID As Integer) As cPlannedValue
        '**********************************************************************************
        '*   Item Property
        '*
        '*   Parameters: pID - Key in the collection
        '*
        '* Notes:
        '*      Returns the requested collection item or Nothing if not found.
        '**********************************************************************************
        Get
            Dim result As cPlannedValue = Nothing
            If Me.mPlannedValues.TryGetValue(pID, result) Then Return result
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property IndexOfItem(ByVal pPlannedValue As cPlannedValue) As Integer
        '**********************************************************************************
        '*   IndexOfItem property
        '*
        '*   Parameters: pPlannedValue - plannedvalue object to locate in the collection
        '*
        '* Notes:
        '*      Returns the zero-based index of the associated plannedvalue object, 
        '*        or -1 if item is not found in the collection.
        '**********************************************************************************
        Get
            Dim i As Integer = -1

            If pPlannedValue Is Nothing Then
                Debug.Print("colPlannedValues:IndexOfItem: pPlannedValue is Nothing")
            Else
                Try
                    ' Position in ascending ID order, or -1 when the entry is not held.
                    i = mPlannedValueList.IndexOf(pPlannedValue)
                Catch ex As Exception
                    Debug.Print("colPlannedValues:IndexOfItem: " & ex.Message)
                    i = -1
                End Try
            End If
            Return i
        End Get
    End Property
    Public ReadOnly Property ItemWithInvoiceNumberOf(ByVal pInvoiceNumber As String) As cPlannedValue
        '**********************************************************************************
        ' find collection item based on Invoice Number field
        '************************************************************************************
        Get
            ' The first match in ID order wins, and a search for "" also matches entries whose
            ' invoice number is Nothing.
            For Each v As cPlannedValue In mPlannedValueList
                If v.InvoiceNumber = pInvoiceNumber Then Return v
            Next
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cPlannedValue
        '**********************************************************************************
        '*   ItemWithIndexOf Property
        '*
        '*   Parameters: pIndex - zero-based position in the collection
        '*
        '* Notes:
        '*      Returns the requested collection item or Nothing if not found.
        '**********************************************************************************
        Get
            ' Indexes outside 0 to Count minus 1 give Nothing rather than an exception.
            If pIndex >= 0 And pIndex < mPlannedValueList.Count Then
                Try
                    Return mPlannedValueList(pIndex)
                Catch ex As Exception
                    Debug.Print("cProjectCalendar:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public Sub Remove(ByVal Value As cPlannedValue)
        '**********************************************************************************
        '*   Remove method
        '*
        '*   Parameters: Value - The collection item to be removed
        '*
        '* Notes:
        '*      Removes the specified item from this collection.
        '**********************************************************************************
        Try
            ' Lowers the cached total by the value without recalculating; errors, including a
            ' Nothing argument, are only printed.
            mPlannedValues.Remove(Value.ID)
            mTotalValue -= Value.PlannedValue
        Catch ex As Exception
            Debug.Print("cProjectCalendar:Remove: " & ex.Message)
        End Try
    End Sub
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        '*************************************************************************************
        '* Records for planned values collection
        '* 1 byte <78>
        '* 4 bytes - Number of planned values
        '* n records - Planned Value Record
        '* 4 Bytes Total Value (only if there are planned values)
        '* 4 Bytes Max ID
        '* 4 bytes <1077>
        '**************************************************************************************
        Dim mBF As IO.BinaryWriter = pBF
        Try
            mBF.Write(CByte(eRecordType.recPlannedValueCollection))
            ' A zero count is written without a total field, matching Load, which reads the total
            ' only for a positive count.
            If mPlannedValues.Count > 0 Then
                mBF.Write(mPlannedValues.Count)
                For Each v As cPlannedValue In mPlannedValueList
                    If Not v.Save(pBF) Then Return False
                Next
                ' Writes the cached total as stored, not a fresh sum.
                mBF.Write(mTotalValue)
            Else
                mBF.Write(0)
            End If
            ' Persisted even for an empty collection so that numbering survives a reload.
            mBF.Write(mMaxID)

            mBF.Write(CInt(eEndRecordType.recPlannedValueCollection))
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Planned Value Collection:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        '********************************************************************************
        '*   Load
        '*
        '*   Parameters: pProject - owning project
        '*               pBF - binary reader to load from
        '*
        '*   Notes:
        '*      loads collection from the binary project file
        '********************************************************************************
        mProject = pProject ' For efficiency when adding items to the collection
        Dim n As Integer
        ' The type marker must match before anything else is read.
        Dim V As Byte = pBF.ReadByte
        If V = eRecordType.recPlannedValueCollection Then
            'Load Planned Value Collection
            n = pBF.ReadInt32
            ' Entries are added through Add, then the stored total and highest ID overwrite what
            ' Add computed.
            If n > 0 Then
                For i As Integer = 1 To n
                    Dim pv As New cPlannedValue
                    ' The first bad entry record stops the load with False; earlier entries remain
                    ' in the collection.
                    If pv.Load(mProject, pBF) Then
                        Add(pv)
                    Else
                        Return False
                    End If
                Next
                mTotalValue = pBF.ReadSingle
            End If
            mMaxID = pBF.ReadInt32
            ' The end marker exists only in files from build 126 on, so older files are accepted
            ' without it.
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim Y As Integer = pBF.ReadInt32
                If Y = eEndRecordType.recPlannedValueCollection Then
                    Return True
                Else
                    MsgBox("Error Reading Planned Value Collection Record")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colPlannedValues - Invalid Record")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the next number without reserving it, so repeated calls agree until an Add happens.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mMaxID + 1
    End Function
End Class
''' <summary>
''' One dated planned-value entry with account, invoice, description and edit stamp, which writes
''' and reads its own record in the project file.
''' </summary>
<Serializable()> Public Class cPlannedValue
    '********************************************************************************
    '*   Class cPlannedValue
    '********************************************************************************
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' Stays 0 until a collection's Add numbers the entry, and the collection keys the entry by
    ''' this value.
    ''' </summary>
    Private mID As Integer
    Private mPlannedValueDate As DateTime
    Private mPlannedValue As Single
    Private mEditDate As DateTime
    Private mEditedBy As String
    Private mInvoiceNumber As String
    Private mAccountNumber As String
    Private mDescription As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Leaves ID at 0 and stamps EditDate with today's date, time part dropped.
    ''' </summary>
    Public Sub New(ByVal pPlannedValue As Single, ByVal pPlannedValueDate As Date,
                   ByVal pInvoiceNumber As String, ByVal pAccountNumber As String,
                   ByVal pDescription As String, ByVal pEditedBy As String)
        mPlannedValueDate = pPlannedValueDate
        mPlannedValue = pPlannedValue
        mInvoiceNumber = pInvoiceNumber
        mAccountNumber = pAccountNumber
        mDescription = pDescription
        mEditedBy = pEditedBy
        mEditDate = Now.Date
    End Sub
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property ValueDate() As DateTime
        Get
            Return mPlannedValueDate
        End Get
        Set(ByVal Value As DateTime)
            mPlannedValueDate = Value
        End Set
    End Property
    Public Property PlannedValue() As Single
        Get
            Return mPlannedValue
        End Get
        Set(ByVal value As Single)
            mPlannedValue = value
        End Set
    End Property
    Public Property EditDate() As DateTime
        Get
            Return mEditDate
        End Get
        Set(ByVal Value As DateTime)
            mEditDate = Value
        End Set
    End Property
    Public Property EditedBy() As String
        Get
            Return mEditedBy
        End Get
        Set(ByVal Value As String)
            mEditedBy = Value
        End Set
    End Property
    Public Property InvoiceNumber() As String
        Get
            Return mInvoiceNumber
        End Get
        Set(ByVal Value As String)
            mInvoiceNumber = Value
        End Set
    End Property
    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal Value As String)
            mAccountNumber = Value
        End Set
    End Property
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        '*************************************************************************************
        '* Planned Value Record
        '* 1 byte <77>
        '* 4 bytes - ID
        '* String - Invoice Number
        '* String - Account Number
        '* String - Description
        '* 4 Bytes Planned Value
        '* 8 bytes - Planned Value Date
        '* 8 bytes - EditDate
        '* String - Edited By
        '* 4 bytes <1076>
        '**************************************************************************************
        Try
            ' Fields go out in the order listed in the header; strings pass through SaveString,
            ' and both dates are written as their ToBinary values.
            With pBF
                .Write(CByte(eRecordType.recPlannedValue))
                .Write(mID)
                SaveString(pBF, mInvoiceNumber)
                SaveString(pBF, mAccountNumber)
                SaveString(pBF, mDescription)
                .Write(mPlannedValue)
                ' ToBinary packs the ticks and the DateTime Kind into one 8-byte value, so the
                ' date can be restored unchanged.
                .Write(mPlannedValueDate.ToBinary)
                .Write(mEditDate.ToBinary)
                SaveString(pBF, mEditedBy)
                .Write(CInt(eEndRecordType.recPlannedValue)) ' end marker
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Planned Value Record:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        '********************************************************************************
        '*   Load Method
        '********************************************************************************
        Try
            With pBF
                mProject = pProject
                ' A wrong start marker fails the record before any field is read.
                Dim F As Byte = .ReadByte ' Record Start marker
                If F = eRecordType.recPlannedValue Then
                    mID = .ReadInt32
                    mInvoiceNumber = LoadString(pBF)
                    ' The account number exists only in files from build 164 on; older files get
                    ' an empty string, and reading it from an older file would shift every later
                    ' field.
                    If pProject.sLoadFileVersion.Build >= 164 Then mAccountNumber = LoadString(pBF) Else mAccountNumber = ""
                    mDescription = LoadString(pBF)
                    mPlannedValue = .ReadSingle
                    mPlannedValueDate = LoadDate(pBF)
                    mEditDate = LoadDate(pBF)
                    mEditedBy = LoadString(pBF)
                    ' Older files end without a marker, so reaching here is enough to succeed.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim V As Integer = .ReadInt32 ' End marker
                        If V = eEndRecordType.recPlannedValue Then
                            Return True
                        Else
                            MsgBox("Error Reading Planned Value Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Planned Value - Invalid Record")
                    Return False
                End If
            End With
        Catch ex As Exception
            ' Any read failure, such as a truncated stream, is logged only when DebugLevel1 is
            ' above 2 and reported as False.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPlannedValue - " & ex.Message)
            Return False
        End Try
    End Function
End Class

''' <summary>
''' One actual cost entry. Its ID stays 0 until a collection's Add assigns one.
''' </summary>
<Serializable()> Public Class cActualCost
    '********************************************************************************
    '*   Class cActualCost
    '********************************************************************************
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' Key under which the owning collection stores the entry.
    ''' </summary>
    Private mID As Integer
    Private mCostDate As DateTime
    Private mActualCost As Single
    Private mEditDate As DateTime
    Private mEditedBy As String
    Private mInvoiceNumber As String
    Private mAccountNumber As String
    Private mDescription As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Leaves ID at 0 and stamps EditDate with today's date, time part dropped.
    ''' </summary>
    Public Sub New(ByVal pActualCost As Single, ByVal pCostDate As Date,
                   ByVal pInvoiceNumber As String, ByVal pAccountNumber As String,
                   ByVal pDescription As String, ByVal pEditedBy As String)
        mCostDate = pCostDate
        mActualCost = pActualCost
        mInvoiceNumber = pInvoiceNumber
        mAccountNumber = pAccountNumber
        mDescription = pDescription
        mEditedBy = pEditedBy
        mEditDate = Now.Date
    End Sub
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property CostDate() As DateTime
        Get
            Return mCostDate
        End Get
        Set(ByVal Value As DateTime)
            mCostDate = Value
        End Set
    End Property
    Public Property ActualCost() As Single
        Get
            Return mActualCost
        End Get
        Set(ByVal value As Single)
            mActualCost = value
        End Set
    End Property
    Public Property EditDate() As DateTime
        Get
            Return mEditDate
        End Get
        Set(ByVal Value As DateTime)
            mEditDate = Value
        End Set
    End Property
    Public Property EditedBy() As String
        Get
            Return mEditedBy
        End Get
        Set(ByVal Value As String)
            mEditedBy = Value
        End Set
    End Property
    Public Property InvoiceNumber() As String
        Get
            Return mInvoiceNumber
        End Get
        Set(ByVal Value As String)
            mInvoiceNumber = Value
        End Set
    End Property
    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal Value As String)
            mAccountNumber = Value
        End Set
    End Property
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        '*************************************************************************************
        '* Actual Cost Record
        '* 1 byte <73>
        '* 4 bytes - ID
        '* String - Invoice Number
        '* String - Account Number
        '* String - Description
        '* 4 Bytes Actual Cost
        '* 8 bytes - Cost Date
        '* 8 bytes - EditDate
        '* String - Edited By
        '* 4 bytes <1072>
        '**************************************************************************************
        Try
            ' The write order here is the read order Load expects: marker, ID, three strings,
            ' cost, two dates, editor, end marker.
            With pBF
                .Write(CByte(eRecordType.recActualCost))
                .Write(mID)
                SaveString(pBF, mInvoiceNumber)
                SaveString(pBF, mAccountNumber)
                SaveString(pBF, mDescription)
                .Write(mActualCost)
                ' ToBinary keeps both ticks and Kind, so the cost date restores exactly.
                .Write(mCostDate.ToBinary)
                .Write(mEditDate.ToBinary)
                SaveString(pBF, mEditedBy)
                .Write(CInt(eEndRecordType.recActualCost)) ' end marker
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Actual Cost Record:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        '********************************************************************************
        '*   Load Method
        '********************************************************************************
        Try
            With pBF
                mProject = pProject
                Dim F As Byte = .ReadByte ' Record Start marker
                ' A wrong start marker fails the record at once without reading further.
                If F = eRecordType.recActualCost Then
                    mID = .ReadInt32
                    mInvoiceNumber = LoadString(pBF)
                    ' Files older than build 164 have no account field; it is set to "" so the
                    ' remaining fields stay aligned.
                    If pProject.sLoadFileVersion.Build >= 164 Then mAccountNumber = LoadString(pBF) Else mAccountNumber = ""
                    mDescription = LoadString(pBF)
                    mActualCost = .ReadSingle
                    mCostDate = LoadDate(pBF)
                    mEditDate = LoadDate(pBF)
                    mEditedBy = LoadString(pBF)
                    ' The trailing marker is checked only for files from build 126 on, and a
                    ' mismatch is shown to the user as a read error.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim V As Integer = .ReadInt32 ' End marker
                        If V = eEndRecordType.recActualCost Then
                            Return True
                        Else
                            MsgBox("Error Reading Actual Cost Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Actual Cost - Invalid Record")
                    Return False
                End If
            End With
        Catch ex As Exception
            ' Exceptions from any read end as False and are logged only at debug levels above 2.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cActualCost - " & ex.Message)
            Return False
        End Try
    End Function
End Class
