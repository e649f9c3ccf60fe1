''' <summary>
''' Keeps a serializable, key-sorted set of copied links, each a snapshot of one relationship's ID,
''' predecessor and successor IDs, type, lag and user-entered drawing offsets. The list is filled
''' from a colRelationships, from single cRelationship objects, from raw values, or by merging
''' another list. Every path ends in SortedList.Add, so a key already present throws inside a Try
''' and the new link is dropped with only a debug message. LinkList is a live view over the same
''' sorted storage, so it reflects later adds and Clear in key order.
''' </summary>
<Serializable()> Public Class cCopiedLinksList
    ''' <summary>
    ''' Keys are strings, so order follows string comparison: "10" sorts before "9".
    ''' </summary>
    Private mLinks As SortedList(Of String, cCopiedLink) 'relationShips with itemID or predID as key
    ''' <summary>
    ''' Bound to mLinks.Values in each constructor and not reassigned afterwards; it is a live view
    ''' that follows every change to mLinks.
    ''' </summary>
    Private mLinkList As IList(Of cCopiedLink)

#Region "Construction"
    Public Sub New()
        mLinks = New SortedList(Of String, cCopiedLink)
        mLinkList = mLinks.Values
    End Sub
    Public Sub New(ByVal pLinks As colRelationships)
        mLinks = New SortedList(Of String, cCopiedLink)
        mLinkList = mLinks.Values
        ' A Nothing collection yields an empty list rather than an error.
        If IsNothing(pLinks) Then
            Exit Sub
        Else
            Me.Add(pLinks)
        End If
    End Sub
    Public Sub Clear()
        mLinks.Clear()
    End Sub
#End Region 'Construction

    ''' <summary>
    ''' Builds a link from raw values; the ID must convert to an integer, and text that cannot
    ''' throws here and is caught, so nothing is added.
    ''' </summary>
    Public Sub Add(ByVal pLinkID As String, ByVal pPredID As Long, ByVal pSuccID As Long, ByVal pLinkType As DalreliaGeneral.eRelationType, ByVal pLinkLag As Long)
        Try
            Dim lLink As cCopiedLink, lID As Integer
            lID = CInt(pLinkID)
            ' Zero means no ID was given, so the count plus one is used: with 3 links stored, the
            ' new key becomes "4".
            If lID = 0 Then
                lID = mLinks.Count + 1
                pLinkID = CStr(lID)
            End If
            lLink = New cCopiedLink(pLinkID, pPredID, pSuccID, pLinkType, pLinkLag)
            ' A key that is already present throws here; the catch drops the new link and keeps
            ' the stored one.
            mLinks.Add(pLinkID, lLink)

        Catch ex As Exception
            Debug.Print("cCopiedLinksList:Add Link -  ", ex.Message)


        End Try
    End Sub
    Public Sub Add(ByVal pCopiedLink As cCopiedLink)
        Try
            mLinks.Add(pCopiedLink.LinkID, pCopiedLink)
        Catch ex As Exception
            Debug.Print("cCopiedLinksList:Add CopiedLink -  ", ex.Message)


        End Try
    End Sub
    ''' <summary>
    ''' Merges another list, skipping IDs already present, so existing entries win over incoming
    ''' ones.
    ''' </summary>
    Public Sub Add(ByVal pCopiedLinks As cCopiedLinksList)
        Dim lLink As cCopiedLink
        For Each lLink In pCopiedLinks.LinkList
            If Not mLinks.ContainsKey(lLink.LinkID) Then Me.Add(lLink)
        Next lLink

    End Sub
    Public ReadOnly Property LinkList() As IList(Of cCopiedLink)
        Get
            Return mLinkList
        End Get
    End Property
    ''' <summary>
    ''' Returns the underlying sorted list itself, so changes made through it also show in LinkList
    ''' and Count.
    ''' </summary>
    Public ReadOnly Property Links() As SortedList(Of String, cCopiedLink)
        Get
            Return mLinks
        End Get
    End Property

    ''' <summary>
    ''' Snapshots the relationship under the relationship's own ID; a repeated ID is dropped by the
    ''' catch.
    ''' </summary>
    Public Sub Add(ByRef pLink As cRelationship)
        Try
            Dim lLink As cCopiedLink
            lLink = New cCopiedLink(pLink)
            mLinks.Add(pLink.ID, lLink)
        Catch ex As Exception
            Debug.Print("cCopiedLinksList:Add Link -  ", ex.Message)


        End Try
    End Sub
    Public Sub Add(ByVal pLinks As colRelationships)
        Dim lLink As cRelationship
        For Each lLink In pLinks.RelationsList
            Me.Add(lLink)
        Next lLink

    End Sub
    Public ReadOnly Property Count() As Integer
        Get
            Return mLinks.Count
        End Get
    End Property
    ''' <summary>
    ''' Gives the entry with the highest key in string order, not the one added last: with keys "9"
    ''' and "10" it returns "9". Nothing when empty.
    ''' </summary>
    Public ReadOnly Property LastLink() As cCopiedLink
        Get
            If mLinks.Count = 0 Then Return Nothing
            Return mLinkList(mLinks.Count - 1)
        End Get
    End Property
End Class
''' <summary>
''' Snapshot of one relationship that stores its predecessor and successor as IDs rather than object
''' references, plus type, lag and the user offsets in inches and pixels.
''' </summary>
<Serializable()> Public Class cCopiedLink

    Private mLinkID As String
    Private mPredID As Long
    Private mSuccID As Long

    Private mLinkType As DalreliaGeneral.eRelationType
    Private mLinkLag As Long

    Private mUserXOffsetInches As Single 'saves the user-entered x offset 
    Private mUserXOffsetPixels As Single
    Private mUserStartXOffsetInches As Single 'saves the user-entered predecessor x offset 
    Private mUserStartXOffsetPixels As Single
    Private mUserEndXOffsetInches As Single 'saves the user-entered successor x offset 
    Private mUserEndXOffsetPixels As Single
    Private mUserMidPtYOffsetInches As Single 'saves the user-entered midpoint vertical offset 
    Private mUserMidPtYOffsetPixels As Single
    Private mUserOffsets As Boolean 'saves whether or not the user has entered his own offsets

#Region "Constructors"
    ''' <summary>
    ''' Copies each field from a live relationship, reducing the predecessor and successor to their
    ''' IDs.
    ''' </summary>
    Public Sub New(ByVal pLink As cRelationship)
        With pLink
            mLinkID = .ID
            mPredID = .Predecessor.ID
            mSuccID = .Successor.ID

            mLinkType = .RelationShipType
            mLinkLag = .RelationshipLag
            mUserXOffsetInches = .UserXOffsetInches
            mUserXOffsetPixels = .UserXOffsetPixels
            mUserStartXOffsetInches = .UserStartXOffsetInches
            mUserStartXOffsetPixels = .UserStartXOffsetPixels
            mUserEndXOffsetInches = .UserEndXOffsetInches
            mUserEndXOffsetPixels = .UserEndXOffsetPixels
            mUserMidPtYOffsetInches = .UserMidPtYOffsetInches
            mUserMidPtYOffsetPixels = .UserMidPtYOffsetPixels
            mUserOffsets = .UserOffsets

        End With 'pLink
    End Sub
    ''' <summary>
    ''' The offsets stay zero and UserOffsets stays False here, since no other member sets them.
    ''' </summary>
    Public Sub New(ByVal pLinkID As String, ByVal pPredID As Long, ByVal pSuccID As Long, _
                   ByVal pLinkType As DalreliaGeneral.eRelationType, ByVal pLinkLag As Long)
        mLinkID = pLinkID
        mPredID = pPredID
        mSuccID = pSuccID
        mLinkType = pLinkType
        mLinkLag = pLinkLag
    End Sub
#End Region 'Constructors
    Public Property LinkID() As String
        Get
            Return mLinkID
        End Get
        Set(ByVal value As String)
            mLinkID = value
        End Set
    End Property
    Public Property PredID() As Long
        Get
            Return mPredID
        End Get
        Set(ByVal value As Long)
            mPredID = value
        End Set
    End Property
    Public Property SuccID() As Long
        Get
            Return mSuccID
        End Get
        Set(ByVal value As Long)
            mSuccID = value
        End Set
    End Property
    Public Property LinkType() As DalreliaGeneral.eRelationType
        Get
            Return mLinkType
        End Get
        Set(ByVal value As DalreliaGeneral.eRelationType)
            mLinkType = value
        End Set
    End Property
    Public Property LinkLag() As Long
        Get
            Return mLinkLag
        End Get
        Set(ByVal value As Long)
            mLinkLag = value
        End Set
    End Property

    ''' <summary>
    ''' The offset values are read-only, so only the relationship constructor can give them values
    ''' other than zero.
    ''' </summary>
    Public ReadOnly Property UserXOffsetInches() As Single
        Get
            Return mUserXOffsetInches
        End Get
    End Property
    Public ReadOnly Property UserXOffsetPixels() As Single
        Get
            Return mUserXOffsetPixels
        End Get
    End Property
    Public ReadOnly Property UserStartXOffsetInches() As Single
        Get
            Return mUserStartXOffsetInches
        End Get
    End Property
    Public ReadOnly Property UserStartXOffsetPixels() As Single
        Get
            Return mUserStartXOffsetPixels
        End Get
    End Property
    Public ReadOnly Property UserEndXOffsetInches() As Single
        Get
            Return mUserEndXOffsetInches
        End Get
    End Property
    Public ReadOnly Property UserEndXOffsetPixels() As Single
        Get
            Return mUserEndXOffsetPixels
        End Get
    End Property
    Public ReadOnly Property UserMidPtYOffsetInches() As Single
        Get
            Return mUserMidPtYOffsetInches
        End Get
    End Property
    Public ReadOnly Property UserMidPtYOffsetPixels() As Single
        Get
            Return mUserMidPtYOffsetPixels
        End Get
    End Property
    Public ReadOnly Property UserOffsets() As Boolean
        Get
            Return mUserOffsets
        End Get
    End Property


End Class
