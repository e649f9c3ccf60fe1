''' <summary>
''' manage a sorted collection of relationships whith predecesor task as the key and unique values
''' </summary>
Public Class colPredecessorLinks
    ''' <summary>
    ''' Keyed by the predecessor task's ID, so each predecessor holds at most one relationship.
    ''' </summary>
    Private mPredecessorLinks As SortedList(Of Long, cRelationship)
    Private mPredecessorLinkList As IList(Of cRelationship)

#Region "New and Clear"
    Public Sub New()
        mPredecessorLinks = New SortedList(Of Long, cRelationship)
        ' Live view of the stored relationships in ascending predecessor order.
        mPredecessorLinkList = mPredecessorLinks.Values
    End Sub
    Public Sub Clear()
        mPredecessorLinks.Clear()
    End Sub
#End Region 'New and Clear

#Region "Item Management"
    ''' <summary>
    ''' Returns False and keeps the stored link when one with the same predecessor is already
    ''' present; returns True once the link is added.
    ''' </summary>
    Public Function AddLinkByPredID(ByVal Value As cRelationship) As Boolean
        Dim lLink As cRelationship = Value
        ' must be an error if the key is already present
        If mPredecessorLinks.ContainsKey(Value.Predecessor.ID) Then
            Return False
        Else
            Try
                mPredecessorLinks.Add(Value.Predecessor.ID, Value)
            Catch ex As Exception
                Debug.Print("colRelationships:AddUnique {0}: {1}", lLink.ID, ex.Message)
                Return False
            End Try

            Return True
        End If

    End Function
    Public ReadOnly Property Count As Integer
        Get
            Return mPredecessorLinks.Count
        End Get

    End Property
    ''' <summary>
    ''' Looks up by predecessor ID and returns Nothing when no link has that predecessor.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pKey As Long) As cRelationship
        Get
            Dim lLink As cRelationship = Nothing
            If mPredecessorLinks.TryGetValue(pKey, lLink) Then
                Return lLink

            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' The task's ID is used as the predecessor key to pick the link to drop; an ID that is not
    ''' stored leaves the collection unchanged.
    ''' </summary>
    Public Sub Remove(ByVal Value As cTask)
        Try
            With Value
                If mPredecessorLinks.ContainsKey(.ID) Then _
                    mPredecessorLinks.Remove(.ID)
            End With
        Catch ex As Exception
            Debug.Print("colPredecessorLinks:Error Removing Link:{0} - {1}", Value.ID, ex.Message)
        End Try
    End Sub

#End Region 'Item management
End Class
