''' <summary>
''' Counts how often each relationship, keyed by its ID, is passed to AddUnique, so a caller can
''' stop reprocessing a link once its count passes 20. Clear empties these counts and resets the
''' shared duplicate counter, and Count reports how many distinct IDs have been seen.
''' </summary>
Public Class colRelationshipsIntegrityCheck


    Private mID As Long = 0
    Private mMaxID As Long = 0
    Private mLinksMoved As New SortedList(Of String, cLinkMoved)

    Private mLinksMovedList As IList(Of cLinkMoved) = mLinksMoved.Values
    Private mMaxLinksIntegrityCircularCount As Integer = 2


    Public Sub Clear()
        Me.mLinksMoved.Clear()
        sLinkIntegrityCircularCheckDuplicateCount = 0
    End Sub

    ReadOnly Property ID() As Long
        Get
            Return Me.mID
        End Get
    End Property

    Function AddUnique(ByVal Value As cRelationship) As Boolean
        Dim lLinkMoved As cLinkMoved

        With Value
            ' Relationships with an empty ID are never recorded and always report False.
            If .ID = "" Then Return False

            If mLinksMoved.ContainsKey(.ID) Then
                lLinkMoved = Me.mLinksMoved(.ID)
                lLinkMoved.MoveCount += 1

                ' Example: the 21st call for one ID raises MoveCount to 21 and returns False; the
                ' entry is kept, so every later call also returns False until Clear.
                If lLinkMoved.MoveCount > 20 Then
                    Return False
                End If

            Else
                lLinkMoved = New cLinkMoved
                lLinkMoved.oLink = Value
                lLinkMoved.MoveCount = 1


                Try
                    mLinksMoved.Add(.ID, lLinkMoved)
                Catch ex As Exception
                    Debug.Print("colRelationships:AddUnique {0}: {1}", .ID, ex.Message)
                    Return False
                End Try

            End If
        End With
        Return True

    End Function

    ReadOnly Property Count() As Integer
        Get
            Count = Me.mLinksMoved.Count
        End Get
    End Property
    Private ReadOnly Property Item(ByVal pKey As String) As cLinkMoved
        Get
            Dim lLinkMoved As cLinkMoved = Nothing

            If mLinksMoved.TryGetValue(pKey, lLinkMoved) Then
                Return lLinkMoved

            Else : Return Nothing
            End If

        End Get
    End Property

    Private Class cLinkMoved
        Public oLink As cRelationship
        Public MoveCount As Integer
    End Class
    Public Sub New()
        MyBase.New()
    End Sub

End Class
