''' <summary>
''' Holds one link between two records, identified by predecessor and successor IDs, together with a
''' relation type and a lag, and is marked serializable. The relation type can be read or written
''' either as the enum or as a two-letter code through LinkTypeString, and both views share one
''' field. Clone produces a copy with the ID reset.
''' </summary>
<Serializable()> _
Public Class cTextLinkRecord
    Private mID As Long
    Private mPredID As Long
    Private mSuccID As Long
    Private mLinkType As DalreliaGeneral.eRelationType
    Private mLinkLag As Long

    ''' <summary>
    ''' Every field but the ID is copied, and the copy's ID is 0, so it does not reuse the source
    ''' record's identifier.
    ''' </summary>
    Public Function Clone() As cTextLinkRecord
        Dim n As New cTextLinkRecord

        With n
            .mID = 0
            .mPredID = mPredID
            .mSuccID = mSuccID
            .mLinkType = mLinkType
            .mLinkLag = mLinkLag
        End With

        Return n

    End Function


    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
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


    Public Property LinkTypeString() As String
        Get

            ' Any enum value outside the four listed cases reads back as "FS".
            Select Case mLinkType

                Case DalreliaGeneral.eRelationType.StartToStart
                    Return "SS"
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return "SF"
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return "FS"
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return "FF"
                Case Else
                    Return "FS"
            End Select

        End Get
        Set(ByVal linkType As String)

            ' Matching is exact and case-sensitive, so "ff", " FF" or Nothing falls to Case Else
            ' and stores FinishToStart; for example, setting "XY" and then reading gives "FS".
            Select Case linkType
                Case "SS"
                    mLinkType = DalreliaGeneral.eRelationType.StartToStart
                Case "SF"
                    mLinkType = DalreliaGeneral.eRelationType.StartToFinish
                Case "FS"
                    mLinkType = DalreliaGeneral.eRelationType.FinishToStart
                Case "FF"
                    mLinkType = DalreliaGeneral.eRelationType.FinishToFinish
                Case Else
                    mLinkType = DalreliaGeneral.eRelationType.FinishToStart
            End Select
        End Set
    End Property



    ''' <summary>
    ''' Backed by the same field as LinkTypeString, so a change through either property shows in the
    ''' other.
    ''' </summary>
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
End Class
